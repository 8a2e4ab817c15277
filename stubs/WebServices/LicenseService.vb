' Stand-in for the licensing service (proxy LicensingWebSvc.LicenseService). A licence server is not
' rebuilt here: this one refuses every key, answering an empty licence text whatever it is asked, so
' Register tells the user the key was not accepted and DorvaTor stays the trial.
Public Class LicenseService
    Inherits SoapService

    Protected Overrides Function Invoke(ByVal strOperation As String, ByVal objParameters As XElement, ByVal objAddress As Uri) As XElement()
        If strOperation <> "GenerateLicenseFileText" Then Throw New NotSupportedException("No operation " & strOperation)
        Return {New XElement(Tns + "GenerateLicenseFileTextResult", "")}
    End Function

End Class
