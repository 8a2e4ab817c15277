Imports System.Security.AccessControl
Imports System.IO

''' <summary>
''' Compacts the database file by copying it out, compacting the copy with DAO and copying the
''' result back.
''' </summary>
Public Class DatabaseCompacter
    Public Shared Sub Compact(ByVal argDatabaseConnString As String)
        ' The wait cursor is reset on the error path and after compaction.
        Cursor.Current = Cursors.WaitCursor

        Dim objDataAccess As New DataAccess(argDatabaseConnString)
        ' Read from the connection's data source, so the path is the .mdb file itself; this
        ' connection is never opened here.
        Dim strCurrentDatabasePath As String = objDataAccess.DatabasePath

        'close the database to ensure no one is connected
        If (objDataAccess.Close) Then
            'copy the current database to a backup for compaction 
            File.Copy(strCurrentDatabasePath, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\database_bak.mdb", True)
        Else
            ' Only a warning is shown on this branch; the method does not exit here.
            MessageBox.Show("The database is improperly locked by the application.  Compression cannot be performed.", "Data Compression Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        Try
            'instantiate a new database engine for the compaction
            Dim objDBEngine As New dao.DBEngine
            ' The source is the backup copy in the user's application-data DorvaTor folder, not
            ' the live file. The result is written to a second file beside it.
            objDBEngine.CompactDatabase(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\database_bak.mdb", _
                                        Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\DorvaTor\database_comp.mdb")
        Catch ex As Exception
            ' On failure both temporary files are removed and the method exits before anything is
            ' copied back, leaving the original file as it was.
            If File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\database_comp.mdb") Then
                My.Computer.FileSystem.DeleteFile(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\database_comp.mdb")
            End If
            If File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\database_bak.mdb") Then
                My.Computer.FileSystem.DeleteFile(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\database_bak.mdb")
            End If

            Cursor.Current = Cursors.Default

            MessageBox.Show("Cannot compress database: " & ex.Message, "Cannot compress database.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        Cursor.Current = Cursors.Default

        'delete the backup file
        Try
            ' A failed delete of the backup only warns, and the copy-back still proceeds.
            My.Computer.FileSystem.DeleteFile(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\database_bak.mdb")
        Catch ex As Exception
            MessageBox.Show("Could not remove database temp files: " & ex.Message, "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try


        Try
            If (objDataAccess.Close) Then
                ' Overwrites the original database with the compacted copy only if the connection
                ' reports closed.
                File.Copy(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\database_comp.mdb", strCurrentDatabasePath, True)
                MessageBox.Show("Successfully compressed data.", "Compression complete", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("The database is improperly locked by the application.  Compression cannot be performed.", "Data Compression Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As Exception
            MessageBox.Show("Cannot compress database: " & ex.Message, "Cannot compress database.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Try
            ' The compacted temp file is removed whether or not the copy-back succeeded.
            My.Computer.FileSystem.DeleteFile(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\database_comp.mdb")
        Catch ex As Exception
            MessageBox.Show("Could not remove database temp files: " & ex.Message, "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub


End Class
