Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field initializers run before the body of New, so this is ready for the licence checks
    ''' there. The same instance is passed to the tabs and forms opened here.
    ''' </summary>
    Friend objCulture As New Culture

End Class
