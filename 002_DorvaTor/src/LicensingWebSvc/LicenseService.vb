Option Strict On
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols

Namespace LicensingWebSvc

    ''' <summary>
    ''' SOAP client of the licensing web service, in the namespace of the service's data types
    ''' beside it. Its address is the application setting DorvaTor_LicensingWebSvc_LicenseService.
    ''' </summary>
    <System.Web.Services.WebServiceBindingAttribute(Name:="LicenseServiceSoap", [Namespace]:="http://www.torsavex.com/")> _
    Public Class LicenseService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        Public Sub New()
            MyBase.New()
            Me.Url = My.MySettings.Default.DorvaTor_LicensingWebSvc_LicenseService
        End Sub

        ''' <summary>
        ''' The text of the licence file for this key, user and computer; empty when the service
        ''' refuses the key.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://www.torsavex.com/GenerateLicenseFileText", RequestNamespace:="http://www.torsavex.com/", ResponseNamespace:="http://www.torsavex.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function GenerateLicenseFileText(ByVal RegisteredName As String, ByVal LicenseKey As String, ByVal ComputerID As String) As String
            Dim results() As Object = Me.Invoke("GenerateLicenseFileText", New Object() {RegisteredName, LicenseKey, ComputerID})
            Return CType(results(0), String)
        End Function
    End Class
End Namespace
