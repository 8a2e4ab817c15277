Imports Microsoft.VisualBasic.FileIO
Imports System.IO

Public Class ActImporter
	Private m_strACTFile As String
	''' <summary>
	''' Import adds to this list without clearing it, so a second call returns every row twice.
	''' </summary>
	Private mACTRecords As ArrayList = New ArrayList()

	Public Sub New(ByVal arg_strACTExportTabDelimFile As String)
		If arg_strACTExportTabDelimFile = "" Or Not File.Exists(arg_strACTExportTabDelimFile) Then
			Throw New Exception("Filename does not exist or is not valid.")
		Else
			m_strACTFile = arg_strACTExportTabDelimFile
		End If
	End Sub

	Public Function Import() As ArrayList
		Dim strFileContents As String = My.Computer.FileSystem.ReadAllText(Me.m_strACTFile)

		Dim strArrDelimiters() As String
		' A single tab anywhere in the file makes the whole file tab-delimited; otherwise commas
		' are used.
		If InStr(strFileContents, vbTab) <> 0 Then
			strArrDelimiters = {vbTab}
		Else
			strArrDelimiters = {","}
		End If

		'Load the next row from csv file into a string array
		Try
			' Create an instance of the TextFieldParser class and 
			' specify the file to open and the delimiter.
			Dim strArrFields() As String
			Using parser As New TextFieldParser(Me.m_strACTFile)
				parser.SetDelimiters(strArrDelimiters)
				While Not parser.EndOfData
					Try
						' Process the current record.
						strArrFields = parser.ReadFields()
					Catch ex As Exception
						MessageBox.Show("Cannot read the export file.  Ensure that the file is indeed a csv file that is properly comma-delimited.", "Cannot read CSV file", MessageBoxButtons.OK, MessageBoxIcon.Error)
						' A malformed line yields Nothing rather than the rows read so far.
						Return Nothing
					End Try
					mACTRecords.Add(strArrFields)
				End While
			End Using

		Catch ex As Exception
			Throw
		End Try

		Return mACTRecords
	End Function

End Class
