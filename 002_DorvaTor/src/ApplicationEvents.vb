Namespace My

    ' The Outlook session and its security manager, made as the application starts and shared by
    ' e-mail, the e-mail tab and the calendar sync.
    Partial Friend Class MyApplication
        Public mobjOutlookApp As New Microsoft.Office.Interop.Outlook.Application
        Public mSecurityManager As New OutlookSecurity.SecurityManager

        'Under Mono a message box is owned by the window it was shown over and is never disposed;
        'at the program's end the finalizer thread disposes it, and its owner is laid out again
        'with fonts already finalized, which ends the process. Every window the program shows
        'lets its message boxes go, on the window thread, once it is closed.
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            AddHandler System.Windows.Forms.Application.Idle, AddressOf WatchOpenForms
        End Sub

        Friend Shared Sub WatchOpenForms(ByVal sender As Object, ByVal e As EventArgs)
            For Each objForm As Form In System.Windows.Forms.Application.OpenForms
                RemoveHandler objForm.FormClosed, AddressOf DisposeOwnedForms
                AddHandler objForm.FormClosed, AddressOf DisposeOwnedForms
            Next
        End Sub

        Private Shared Sub DisposeOwnedForms(ByVal sender As Object, ByVal e As FormClosedEventArgs)
            For Each objOwned As Form In CType(sender, Form).OwnedForms
                objOwned.Dispose()
            Next
        End Sub
    End Class

End Namespace
