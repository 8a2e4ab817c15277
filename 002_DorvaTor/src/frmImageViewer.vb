''' <summary>
''' Shows one photo at a size that fits the window (the listing's Zoom button). A path whose file
''' is missing shows an empty window with the path as its caption.
''' </summary>
Public Class frmImageViewer

    Public Sub New(ByVal imagePath As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.Text = imagePath
        If IO.File.Exists(imagePath) Then
            ' A copy in memory, so the file is not kept locked while the window is open.
            Using objImage As Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(imagePath)))
                picImage.Image = New Bitmap(objImage)
            End Using
        End If
    End Sub

End Class
