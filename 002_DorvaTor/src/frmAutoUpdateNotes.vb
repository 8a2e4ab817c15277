''' <summary>
''' Tells the user that a new version is available, with its release notes. Update closes with OK
''' (download and install); Later closes with Cancel and is hidden for a mandatory update.
''' </summary>
Public Class frmAutoUpdateNotes

    Public Sub New(ByVal title As String, ByVal intro As String, ByVal releaseNotes As String, ByVal mandatory As Boolean)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.Text = title
        lblIntro.Text = intro
        txtReleaseNotes.Text = releaseNotes
        btnLater.Visible = Not mandatory
        Me.ControlBox = Not mandatory
    End Sub

End Class
