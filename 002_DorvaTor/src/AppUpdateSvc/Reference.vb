Option Strict On
Option Explicit On

Imports System
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel

Namespace AppUpdateSvc
    
    ''' <summary>
    ''' SOAP client for the update service. The binding name and namespace must match the service
    ''' description, or calls are rejected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="AppUpdateSoap", [Namespace]:="http://www.torsavex.com/")>  _
    Public Class AppUpdate
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Private GetNextVersionAvailableOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDownloadURLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' When the configured endpoint counts as local, default credentials are switched on. They
        ''' are marked as not chosen by the caller, so the Url setter can turn them off again.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.DorvaTor_AppUpdateSvc_AppUpdate
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, not Overrides: code holding this object as SoapHttpClientProtocol sets the base
        ''' Url directly and skips the credential reset below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are cleared only when all three hold: they were switched on
                ' automatically, the old endpoint was local, and the new one is not. A caller's
                ' explicit choice is never undone.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' Assigned last because the check above reads the old MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment counts as explicit, even one that repeats the current value, and
                ' it permanently stops the automatic reset.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event GetNextVersionAvailableCompleted As GetNextVersionAvailableCompletedEventHandler
        
        Public Event GetDownloadURLCompleted As GetDownloadURLCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torsavex.com/GetNextVersionAvailable", RequestNamespace:="http://www.torsavex.com/", ResponseNamespace:="http://www.torsavex.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetNextVersionAvailable(ByVal CurrentVersion As String, ByRef MandatoryUpdateFlag As Boolean, ByRef ReleaseNotes As String, ByVal AppCode As String) As String
            ' Argument order must match the service's parameters. The ByRef values are sent out
            ' and replaced from the reply: index 0 is the return value, then the flag, then the
            ' notes.
            Dim results() As Object = Me.Invoke("GetNextVersionAvailable", New Object() {CurrentVersion, MandatoryUpdateFlag, ReleaseNotes, AppCode})
            MandatoryUpdateFlag = CType(results(1),Boolean)
            ReleaseNotes = CType(results(2),String)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Here the flag and notes are ByVal. The updated values arrive through the completed
        ''' event's MandatoryUpdateFlag and ReleaseNotes.
        ''' </summary>
        Public Overloads Sub GetNextVersionAvailableAsync(ByVal CurrentVersion As String, ByVal MandatoryUpdateFlag As Boolean, ByVal ReleaseNotes As String, ByVal AppCode As String)
            Me.GetNextVersionAvailableAsync(CurrentVersion, MandatoryUpdateFlag, ReleaseNotes, AppCode, Nothing)
        End Sub
        
        Public Overloads Sub GetNextVersionAvailableAsync(ByVal CurrentVersion As String, ByVal MandatoryUpdateFlag As Boolean, ByVal ReleaseNotes As String, ByVal AppCode As String, ByVal userState As Object)
            ' The callback delegate is created on first use and then reused for every later call.
            If (Me.GetNextVersionAvailableOperationCompleted Is Nothing) Then
                Me.GetNextVersionAvailableOperationCompleted = AddressOf Me.OnGetNextVersionAvailableOperationCompleted
            End If
            Me.InvokeAsync("GetNextVersionAvailable", New Object() {CurrentVersion, MandatoryUpdateFlag, ReleaseNotes, AppCode}, Me.GetNextVersionAvailableOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetNextVersionAvailableOperationCompleted(ByVal arg As Object)
            ' With no subscriber the completion is dropped, including any error from the call.
            If (Not (Me.GetNextVersionAvailableCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetNextVersionAvailableCompleted(Me, New GetNextVersionAvailableCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torsavex.com/GetDownloadURL", RequestNamespace:="http://www.torsavex.com/", ResponseNamespace:="http://www.torsavex.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDownloadURL(ByVal VersionToDownload As String, ByVal AppCode As String) As String
            ' Index 0 holds the returned download address; Nothing passes through unchanged.
            Dim results() As Object = Me.Invoke("GetDownloadURL", New Object() {VersionToDownload, AppCode})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetDownloadURLAsync(ByVal VersionToDownload As String, ByVal AppCode As String)
            Me.GetDownloadURLAsync(VersionToDownload, AppCode, Nothing)
        End Sub
        
        Public Overloads Sub GetDownloadURLAsync(ByVal VersionToDownload As String, ByVal AppCode As String, ByVal userState As Object)
            If (Me.GetDownloadURLOperationCompleted Is Nothing) Then
                Me.GetDownloadURLOperationCompleted = AddressOf Me.OnGetDownloadURLOperationCompleted
            End If
            Me.InvokeAsync("GetDownloadURL", New Object() {VersionToDownload, AppCode}, Me.GetDownloadURLOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDownloadURLOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDownloadURLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDownloadURLCompleted(Me, New GetDownloadURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels only the pending call started with the same userState object.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address makes the Uri constructor throw. That exception
            ' escapes from both the constructor and the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetNextVersionAvailableCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Index 0 is the version string, 1 the mandatory flag and 2 the release notes, in the same
        ''' order as the synchronous call.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Like every getter here, this rethrows the call's error or reports cancellation before
        ''' reading the array.
        ''' </summary>
        Public ReadOnly Property MandatoryUpdateFlag() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property ReleaseNotes() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetDownloadURLCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub GetNextVersionAvailableCompletedEventHandler(ByVal sender As Object, ByVal e As GetNextVersionAvailableCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub GetDownloadURLCompletedEventHandler(ByVal sender As Object, ByVal e As GetDownloadURLCompletedEventArgs)
    
End Namespace
