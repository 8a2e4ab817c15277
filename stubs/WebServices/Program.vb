' Stand-in servers for the two web services that DorvaTor calls and that can't be had here: the update
' service (its proxy AppUpdateSvc.AppUpdate) and the licensing service (LicensingWebSvc.LicenseService),
' listening at the addresses that DorvaTor's settings name.
'   mono WebServices.exe <releases folder>
Module Program

    Sub Main(ByVal args() As String)
        If args.Length = 0 Then
            Console.Error.WriteLine("usage: WebServices.exe <releases folder>")
            Environment.Exit(1)
        End If
        Call New UpdateService(args(0)).Start("http://localhost:8731/")
        Call New LicenseService().Start("http://localhost:8732/")
        Console.WriteLine("Update service at http://localhost:8731/ (releases in " & args(0) & "), licensing service at http://localhost:8732/. Ctrl+C ends.")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

End Module
