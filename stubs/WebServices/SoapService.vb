Imports System.IO
Imports System.Net

' The part the two stand-in services share: an HTTP listener at one address that answers SOAP 1.1
' document/literal calls in the wrapped style of DorvaTor's proxies (the body holds one element named
' for the operation, its children are the parameters; the answer is <operation>Response holding the
' return value and the ByRef parameters), in the proxies' namespace. A GET is answered with a file.
Public MustInherit Class SoapService

    Protected Shared ReadOnly Soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    Protected Shared ReadOnly Tns As XNamespace = "http://www.torsavex.com/"

    Private ReadOnly m_objListener As New HttpListener()

    'The answer's elements (in Tns) to the operation called with the parameters, at the address asked.
    Protected MustOverride Function Invoke(ByVal strOperation As String, ByVal objParameters As XElement, ByVal objAddress As Uri) As XElement()

    'The file a GET of the address downloads, or Nothing.
    Protected Overridable Function FileAt(ByVal objAddress As Uri) As String
        Return Nothing
    End Function

    'Answers the calls made at the address (e.g. http://localhost:8731/), one at a time, until Close.
    Public Sub Start(ByVal strAddress As String)
        m_objListener.Prefixes.Add(strAddress)
        m_objListener.Start()
        Call New Threading.Thread(AddressOf Listen) With {.IsBackground = True}.Start()
    End Sub

    Public Sub Close()
        m_objListener.Close()
    End Sub

    Private Sub Listen()
        Do
            Dim objContext As HttpListenerContext
            Try
                objContext = m_objListener.GetContext()
            Catch ex As Exception
                Exit Do 'closed
            End Try
            Answer(objContext.Request, objContext.Response)
        Loop
    End Sub

    Private Sub Answer(ByVal objRequest As HttpListenerRequest, ByVal objResponse As HttpListenerResponse)
        Try
            If objRequest.HttpMethod = "GET" Then
                Dim strFile As String = FileAt(objRequest.Url)
                If strFile Is Nothing OrElse Not File.Exists(strFile) Then
                    objResponse.StatusCode = 404
                    objResponse.Close()
                Else
                    objResponse.ContentType = "application/octet-stream"
                    objResponse.Close(File.ReadAllBytes(strFile), False)
                End If
                Return
            End If
            Dim objCall As XElement = XDocument.Load(objRequest.InputStream).Root.Element(Soap + "Body").Elements().First()
            Reply(objResponse, 200, New XElement(Tns + (objCall.Name.LocalName & "Response"), Invoke(objCall.Name.LocalName, objCall, objRequest.Url)))
        Catch ex As Exception
            Reply(objResponse, 500, New XElement(Soap + "Fault", New XElement("faultcode", "soap:Server"), New XElement("faultstring", ex.Message)))
        End Try
    End Sub

    Private Shared Sub Reply(ByVal objResponse As HttpListenerResponse, ByVal intStatus As Integer, ByVal objBody As XElement)
        Dim objEnvelope As New XElement(Soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", Soap), New XElement(Soap + "Body", objBody))
        objResponse.StatusCode = intStatus
        objResponse.ContentType = "text/xml; charset=utf-8"
        objResponse.Close(Text.Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""utf-8""?>" & objEnvelope.ToString(SaveOptions.DisableFormatting)), False)
    End Sub

End Class
