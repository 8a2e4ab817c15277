Namespace My

    ' The Outlook session and its security manager, made as the application starts and shared by
    ' e-mail, the e-mail tab and the calendar sync.
    Partial Friend Class MyApplication
        Public mobjOutlookApp As New Microsoft.Office.Interop.Outlook.Application
        Public mSecurityManager As New OutlookSecurity.SecurityManager
    End Class

End Namespace
