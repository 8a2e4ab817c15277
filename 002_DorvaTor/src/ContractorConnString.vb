''' <summary>
''' Builds a Jet 4.0 OLE DB connection string for a project database file.
''' </summary>
Public Class ContractorConnString
  ' constructor
  '	   check to see if file is OK
  Private mstrConnectionString As String

  Public Sub New(ByVal FilePathAndName As String)

    ' ProjectFileIsValid already shows its own error, so a missing file also brings this second
    ' warning. The string then stays Nothing, and so does ToString.
    If Not ProjectFileIsValid(FilePathAndName) Then
      MessageBox.Show("This project file cannot be loaded, or is not a valid project file.", "Invalid Project File", MessageBoxButtons.OK, MessageBoxIcon.Warning)
      Exit Sub
    End If
    ' The path goes in as given, so it must not contain a semicolon.
    mstrConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FilePathAndName & ";"
  End Sub

  Public Overrides Function ToString() As String
    Return mstrConnectionString
  End Function

  Public Shared Function ProjectFileIsValid(ByVal ProjectPathAndFile As String) As Boolean
  'Checks to see if the file exists

    ' check to see if file exists
    If Not System.IO.File.Exists(ProjectPathAndFile) Then
      MessageBox.Show("File " & ProjectPathAndFile & " does not exist or is not valid.  The file cannot be opened. Please try another Project file.", "File Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Return False
    End If

   Return True
  End Function
End Class
