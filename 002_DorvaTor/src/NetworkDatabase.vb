Option Strict On
Option Explicit On 

Imports System.Text
'CLASS:  Network Database
'METHOD:  CopyLocalDatabaseToNetworkLocation - Copies the rag database to a network location.
''' <summary>
''' Copies or creates the database at a shared path and writes a UDL file that points to it.
''' </summary>
Public Class NetworkDatabase
    Private mobjCulture As DorvaTor.Culture

    ''' <summary>
    ''' How the network file is produced: a copy of the current local data, or a copy of the blank
    ''' database.mdb.
    ''' </summary>
    Friend Enum DATABASECOPYTYPE
        TYPE_COPY_EXISTING_DATA = 1
        TYPE_CREATE_BLANK_NETWORK_FILE = 2
    End Enum

    Private mNetworkDatabaseCopyType As DATABASECOPYTYPE = DATABASECOPYTYPE.TYPE_COPY_EXISTING_DATA
    Friend Property NetworkDBCopyType() As DATABASECOPYTYPE
        Get
            NetworkDBCopyType = mNetworkDatabaseCopyType
        End Get
        Set(ByVal Value As DATABASECOPYTYPE)
            mNetworkDatabaseCopyType = Value
        End Set
    End Property

    Private mNetworkDatabaseFile As String
    Friend Property NetworkDatabaseFile() As String
        Get
            NetworkDatabaseFile = mNetworkDatabaseFile
        End Get
        Set(ByVal Value As String)
            mNetworkDatabaseFile = Value
        End Set
    End Property

    Public Sub New(ByVal arg_objCulture As DorvaTor.Culture)
        mobjCulture = arg_objCulture
    End Sub
    ''' <summary>
    ''' The local database is closed first so the file can be copied. File.Copy overwrites any file
    ''' already at the network path. Returns False when the local database cannot be closed or an
    ''' exception is thrown.
    ''' </summary>
    Friend Function CopyLocalDatabaseToNetworkLocation(ByVal arg_strNetworkFile As String) As Boolean
        Dim objLocalDB As New DorvaTor.DataAccess(mobjCulture.DatabaseConnString)
        Dim strLocalPath As String = objLocalDB.DatabasePath

        Try
            'Attempt to Close the Access DB
            If objLocalDB.Close = True Then

                'Then copy the files over themselves.
                System.IO.File.Copy(strLocalPath, arg_strNetworkFile, True)
            Else
                'If it is not successful, alert the user.
                MessageBox.Show("The DorvaTor Accelerator database is still open by the program.  This operation cannot be performed.", "File Copy Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        Catch Excep As Exception
            MessageBox.Show("An error occurred while copying the new network database file: " & Excep.Message, "Network Copy Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        Return True
    End Function
    Friend Shared Function UpdateUDLConnString(ByVal arg_strNetworkFile As String, ByVal arg_strUDLFilePath As String) As Boolean
        ' Share Deny None lets several machines open the shared Jet file at the same time.
        Dim strConnString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & arg_strNetworkFile & ";Mode=ReadWrite|Share Deny None;Persist Security Info=False"

        ' UDL layout: an [oledb] header line, then the comment line, then the init string.
        Dim strTempVar As Object = CObj("[oledb]" & vbCrLf & "; Everything after this line is an OLE DB initstring" & vbCrLf & strConnString)
        Dim booOverwriteExistingFile As Boolean = False
        Dim swNewUDLFile As System.IO.StreamWriter

        Try
            ' The second argument is StreamWriter's append flag, so False replaces any existing
            ' content. UDL files are read as Unicode, which is why Encoding.Unicode is used.
            swNewUDLFile = New System.IO.StreamWriter(arg_strUDLFilePath, booOverwriteExistingFile, System.Text.Encoding.Unicode)
            swNewUDLFile.Write(strTempVar)

            swNewUDLFile.Close()
        Catch Excep As Exception
            MessageBox.Show("An error occurred while updating the UDL config file.", "Data Configuration Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        Return True
    End Function
    Friend Function CreateBlankNetworkDatabase(ByVal argNetworkFile As Object) As Boolean

        Try
            ' Copies the blank template from the application directory and overwrites any existing
            ' target. On failure it returns False and shows no message.
            System.IO.File.Copy((mobjCulture.ApplicationDirectory & "\database.mdb"), CStr(argNetworkFile), True)
        Catch Excep As Exception
            Return False
        End Try

        Return True
    End Function

End Class
