Option Explicit On 

Imports System.Data.OleDb
Imports System.Windows.Forms
Imports Janus.Windows.EditControls
Imports Janus.Windows.GridEX.EditControls

''' <summary>
''' Base for records stored in one table and keyed by a string ID column. Subclasses set ColumnList.
''' Delete, ReSave, Save and CopyRow run on the shared DataAccess and close it after their
''' statement. GetRecord and GetChildRecord leave it open for the reader they return.
''' </summary>
Public Class BusinessObject
    Implements IBusinessObject

    ''' <summary>
    ''' Table name joined into every statement this class builds, unquoted, as an identifier.
    ''' </summary>
    Private m_strDatabaseTable As String
    ''' <summary>
    ''' Holds the last statement built by Delete, ReSave or Save; nothing in this class reads it
    ''' back.
    ''' </summary>
    Private m_strSQL As String
    Private m_objCulture As Culture
    ''' <summary>
    ''' Key used by Delete, Save and CopyRow, and written as the ID value on insert; a fresh GUID
    ''' string per instance until ObjectID is assigned.
    ''' </summary>
    Private m_strObjectId As String
    ''' <summary>
    ''' Shared by the record methods; the InitListUI overloads, InitMultiListUI and RecordExists use
    ''' their own connections instead.
    ''' </summary>
    Private m_objDA As DataAccess 'Set in constructor. Usually set to the current customers database

    'This is the list of columns used in the save and update statements; public so that the child class can set it
    Private mstrColumnList As String

    ''' <summary>
    ''' Every instance starts with a new GUID, so a new object can be inserted without asking the
    ''' database for a key; working with an existing record means assigning ObjectID afterwards.
    ''' Each instance builds its own DataAccess on ConnectionString.
    ''' </summary>
    Public Sub New(ByRef argCulture As Culture, TableName As String, ConnectionString As String)
        With Me
            m_strObjectId = Guid.NewGuid.ToString()
            m_objCulture = argCulture
            m_strDatabaseTable = TableName
            m_objDA = New DataAccess(ConnectionString)
        End With
    End Sub 'New

    'Returns the value as a double-quoted SQL string literal
    Private Shared Function SqlString(ByVal value As String) As String
        ' Nothing becomes an empty literal and embedded quotes are doubled, e.g. ab"c becomes
        ' "ab""c".
        Return """" & If(value, String.Empty).Replace("""", """""") & """"
    End Function

    Public Property DataAccObject() As DataAccess Implements IBusinessObject.DataAccObject
        Get
            Return m_objDA
        End Get
        Set(ByVal value As DataAccess)
            m_objDA = value
        End Set
    End Property

    'Column list for save and update, and for copy
    Public Property ColumnList() As String
        Get
            Return mstrColumnList
        End Get
        Set(value As String)
            mstrColumnList = value
        End Set
    End Property 'ColumnList
    Protected Property CultureObject() As Culture
        Get
            Return m_objCulture
        End Get
        Set(ByVal Value As Culture)
            m_objCulture = Value
        End Set
    End Property
    Protected Property DatabaseTable() As String
        Get
            Return m_strDatabaseTable
        End Get
        Set(ByVal Value As String)
            m_strDatabaseTable = Value
        End Set
    End Property
    Public Property ObjectID() As String Implements IBusinessObject.ObjectID
        Get
            Return m_strObjectId
        End Get
        Set(ByVal Value As String)
            m_strObjectId = Value
        End Set
    End Property

    Public Overridable Function Delete() As Boolean Implements IBusinessObject.Delete
        'This is a real basic delete, which should work for just about any table

        'Delete the object itself
        m_strSQL = "DELETE FROM " & m_strDatabaseTable & " WHERE ID = " & SqlString(ObjectID) & ";"

        ' Success means blnExecuteSQL returned a reader rather than Nothing; the result is
        ' captured before Close runs.
        Dim blnSuccessful As Boolean = m_objDA.blnExecuteSQL(m_strSQL, False) IsNot Nothing

        'Close reader and open objects
        m_objDA.Close()
        Return blnSuccessful

    End Function

    'Saves object if it has been changed by another user (and is still valid)
    Public Overridable Function ReSave(ByVal UpdateSQL As String) As Boolean Implements IBusinessObject.ReSave
        Dim blnSuccessful As Boolean = True

        ' UpdateSQL is appended straight after the table name, so the caller supplies the whole
        ' SET ... WHERE ... tail; e.g. SET City = "X" WHERE ID = "g" gives UPDATE CUSTOMER SET
        ' City = "X" WHERE ID = "g";.
        m_strSQL = "UPDATE " & m_strDatabaseTable & " " & UpdateSQL & ";"

        ' Only DatabaseOperationFailedException turns into False; any other exception propagates,
        ' with Finally still closing the connection. The value blnExecuteSQL returns is not
        ' checked here.
        Try
            m_objDA.blnExecuteSQL(m_strSQL, False)
        Catch dbofe As DatabaseOperationFailedException
            blnSuccessful = False
        Finally
            m_objDA.Close()
        End Try
        Return blnSuccessful
    End Function

    'Returns true if the record in DB is newer than the in-memory record
    Public Overridable Function SharedRecordIsNewer(ByVal ObjectID As String) As Boolean

    End Function

    ''' <summary>
    ''' ValueList must hold already formatted SQL literals in ColumnList order, because the ID value
    ''' is put in front of both lists.
    ''' </summary>
    Public Overridable Function Save(ByVal ValueList As String) As Boolean Implements IBusinessObject.Save
        Dim blnSuccessful As Boolean = True

        ' With ColumnList "A,B" and ValueList "x",1 this gives INSERT INTO T(ID,A,B) VALUES
        ' ("guid","x",1);.
        m_strSQL = "INSERT INTO " & DatabaseTable & "(ID," & ColumnList & ") VALUES (" & SqlString(ObjectID) & "," & ValueList & ");"

        Try
            'blnExecuteSQL gives Nothing when the insert failed.
            If m_objDA.blnExecuteSQL(m_strSQL, False) Is Nothing Then blnSuccessful = False
        Catch dbofe As DatabaseOperationFailedException
            blnSuccessful = False
        Finally
            m_objDA.Close()
        End Try
        Return blnSuccessful
    End Function
    ''' <summary>
    ''' Duplicates the current row under a new GUID with INSERT ... SELECT, copying only the
    ''' ColumnList columns, then points this object at the copy.
    ''' </summary>
    Public Overridable Sub CopyRow()
        Dim strNewID As String
        Dim objNewId As System.Guid
        Dim strSQL As System.Text.StringBuilder

        objNewId = System.Guid.NewGuid()
        strNewID = objNewId.ToString()
        strSQL = New System.Text.StringBuilder()

        strSQL.Append("INSERT INTO " + DatabaseTable + "( ID," + ColumnList + ") ")
        ' The new ID is emitted as a literal aliased NewId, so the SELECT yields ID followed by
        ' ColumnList in the INSERT's column order.
        strSQL.Append("SELECT """ + strNewID + """ AS NewId," + ColumnList)
        strSQL.Append(" FROM " + DatabaseTable)
        strSQL.Append(" WHERE " + DatabaseTable + ".ID = " & SqlString(ObjectID))

        Try
            m_objDA.blnExecuteSQL(strSQL.ToString(), False)
            ' ObjectID moves to the copy only when the statement did not throw; the catch rethrows
            ' so callers see the failure, while Finally still closes.
            ObjectID = strNewID
        Catch ex As Exception
            Throw
        Finally
            m_objDA.Close()
        End Try
    End Sub

    'Return a datareader that can be used to access field values.
    Public Function GetRecord(ByVal arg_strObjectID As String) As OleDbDataReader 'Make binding flexible
        Dim strSQL As String

        strSQL = "SELECT * FROM " & m_strDatabaseTable & " WHERE ID = " & SqlString(arg_strObjectID) & ";"
        Return m_objDA.blnExecuteSQL(strSQL, False)

    End Function

    'Should be overridden in business objects that store shared values
    Public Overridable Function GetSharedRecord(ByVal arg_strObjectId As String) As IDataReader
        Return Nothing
    End Function

    Public Function RecordExists(ByVal arg_strObjectID As String) As Boolean

        ' Counts through Culture.GetRecordCount on CultureObject's connection string rather than
        ' m_objDA, so it checks the culture's database even if the constructor was given another
        ' connection.
        If Culture.GetRecordCount(DatabaseTable, "ID = " & SqlString(arg_strObjectID), CultureObject.DatabaseConnString) > 0 Then
            Return True
        End If
        Return False
    End Function

    'Return a data reader filtered by child
    Public Function GetChildRecord(ByVal arg_strForeignKeyColumnName As String, ByVal arg_strParentID As String) As OleDbDataReader 'Make binding flexible
        Dim strSQL As String

        ' The foreign key column name goes in unquoted as an identifier; only the parent ID is
        ' quoted.
        strSQL = "SELECT * FROM " & m_strDatabaseTable & " WHERE " & arg_strForeignKeyColumnName & " = " & SqlString(arg_strParentID) & ";"
        Return m_objDA.blnExecuteSQL(strSQL, False)

    End Function

    'Initializes the User interface object by populating it with values and returning
    'an array of IDs that correspond to the values shown on screen.

    Public Sub InitListUI(ByVal SelectStmtSQL As String, _
                          ByVal DisplayColumnName As String, _
                          ByRef DisplayUI As Janus.Windows.EditControls.UIComboBox, _
                          ByRef IDsList As System.Collections.ArrayList, _
                          ByVal DataConnectionString As String, _
                          Optional ByVal IncludeBlankFirstRow As Boolean = False)

        ' Each call opens its own DataAccess on DataConnectionString, independent of m_objDA, and
        ' Finally closes it.
        Dim objData As DataAccess = New DataAccess(DataConnectionString)
        Dim rdr As System.Data.OleDb.OleDbDataReader
        Dim arrDisplayValues As New System.Collections.ArrayList
        If (DisplayUI Is Nothing) Then
            Throw New System.ArgumentNullException("DisplayUI")
        End If

        If (IDsList Is Nothing) Then
            Throw New System.ArgumentNullException("IDsList")
        End If

        ' Clearing before the query means a failed or empty query leaves the control and IDsList
        ' empty rather than holding values from an earlier call.
        IDsList.Clear()
        DisplayUI.DataSource = Nothing
        DisplayUI.Items.Clear()

        Try
            rdr = objData.blnExecuteSQL(SelectStmtSQL, False)
            ' Nothing means the query failed; Exit Sub still runs the Finally block.
            If rdr Is Nothing Then
                Exit Sub
            End If

            ' The blank entry goes into both lists so that item i of the control always pairs with
            ' IDsList(i).
            If IncludeBlankFirstRow Then
                arrDisplayValues.Add("")
                IDsList.Add("")
            End If

            Do While rdr.Read
                arrDisplayValues.Add(DataAccess.DBNz(rdr(DisplayColumnName)))
                ' IDs are stored as raw field values, so the SELECT must return a column named ID
                ' as well as DisplayColumnName.
                IDsList.Add(rdr("ID"))
            Loop

            ' Bound in one assignment after the loop. The first item is then selected, so with a
            ' blank row the blank becomes the default.
            DisplayUI.DataSource = arrDisplayValues
            If DisplayUI.Items.Count > 0 Then
                DisplayUI.SelectedItem = DisplayUI.Items(0)
            End If

        Catch objEx As Exception
            ' Errors are shown in a message box and swallowed; callers get no exception and can
            ' only tell from IDsList being empty.
            MessageBox.Show("Error: " & objEx.Message, "Cannot initialize list box", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            objData.Close()
            objData = Nothing
        End Try
    End Sub

    Public Sub InitListUI(ByVal SelectStmtSQL As String, _
                         ByVal DisplayColumnName As String, _
                         ByRef DisplayUI As ToolStripComboBox, _
                         ByRef IDsList As System.Collections.ArrayList, _
                         ByVal DataConnectionString As String, _
                         Optional ByVal IncludeBlankFirstRow As Boolean = False)

        Dim objData As DataAccess = New DataAccess(DataConnectionString)
        Dim rdr As System.Data.OleDb.OleDbDataReader
        If (DisplayUI Is Nothing) Then
            Throw New System.ArgumentNullException("DisplayUI")
        End If

        If (IDsList Is Nothing) Then
            Throw New System.ArgumentNullException("IDsList")
        End If

        IDsList.Clear()
        DisplayUI.Items.Clear()
        ' BeginUpdate comes before Try and EndUpdate sits in Finally, so painting resumes even
        ' after the early exit or an error.
        DisplayUI.BeginUpdate()

        Try
            rdr = objData.blnExecuteSQL(SelectStmtSQL, False)
            If rdr Is Nothing Then
                Exit Sub
            End If
            If IncludeBlankFirstRow Then
                ' Items are added directly rather than bound. Unlike the UIComboBox overload, no
                ' item is selected afterwards.
                DisplayUI.Items.Add("")
                IDsList.Add("")
            End If

            Do While rdr.Read
                DisplayUI.Items.Add(DataAccess.DBNz(rdr(DisplayColumnName)))
                IDsList.Add(rdr("ID"))
            Loop
        Catch objEx As Exception
            MessageBox.Show("Error: " & objEx.Message, "Cannot initialize combo box", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            DisplayUI.EndUpdate()
            objData.Close()
            objData = Nothing
        End Try
    End Sub

    'THIS IS A MultiColumnCombo box control in the new Janus
    Public Sub InitMultiListUI(ByVal SelectStmtSQL As String, _
                          ByVal IDColumnName As String, _
                          ByVal DisplayColumnName As String, _
                          ByRef DisplayUI As Janus.Windows.GridEX.EditControls.MultiColumnCombo, _
                          ByRef IDsList As System.Collections.ArrayList, _
                          ByVal DataConnectionString As String, _
                          Optional ByVal IncludeBlankFirstRow As Boolean = False)

        Dim objData As DataAccess = New DataAccess(DataConnectionString)
        Dim dsData As System.Data.DataSet
        Dim drCurr As DataRow

        If (DisplayUI Is Nothing) Then
            Throw New System.ArgumentNullException("DisplayUI")
        End If
        If (IDsList Is Nothing) Then
            Throw New System.ArgumentNullException("IDsList")
        End If
        IDsList.Clear()
        DisplayUI.DataSource = Nothing
        DisplayUI.Text = ""
        DisplayUI.Value = ""

        Try
            ' Loads the whole result into a DataSet and binds its table, so the control shows
            ' DisplayColumnName and yields IDColumnName as its value.
            dsData = objData.GetDataSet(SelectStmtSQL, "Table1")

            DisplayUI.DataSource = dsData.Tables(0)
            DisplayUI.DisplayMember = DisplayColumnName
            DisplayUI.ValueMember = IDColumnName

            For Each drCurr In dsData.Tables(0).Rows
                ' Unlike the other overloads, IDs come from IDColumnName and are stored as
                ' strings.
                IDsList.Add(drCurr(IDColumnName).ToString)
            Next

            ' Here IncludeBlankFirstRow adds no row. It only skips selecting the first record,
            ' leaving Value as the "" set above.
            If Not IncludeBlankFirstRow Then
                If DisplayUI.DropDownList.RecordCount > 0 Then
                    DisplayUI.SelectedIndex = 0
                End If
            End If
        Catch objEx As Exception
            MessageBox.Show("Error: " & objEx.Message, "Cannot initialize list box", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            objData.Close()
            objData = Nothing
        End Try
    End Sub

    'Overloaded methods

    Public Sub InitListUI(ByVal SelectStmtSQL As String, _
                          ByVal DisplayColumnName As String, _
                          ByRef DisplayUI As System.Windows.Forms.ListBox, _
                          ByRef IDsList As System.Collections.ArrayList, _
                          ByVal DataConnectionString As String, _
                          Optional ByVal IncludeBlankFirstRow As Boolean = False)

        Dim objData As DataAccess = New DataAccess(DataConnectionString)
        Dim rdr As System.Data.OleDb.OleDbDataReader
        Dim arrDisplayValues As New System.Collections.ArrayList
        If (DisplayUI Is Nothing) Then
            Throw New System.ArgumentNullException("DisplayUI")
        End If

        If (IDsList Is Nothing) Then
            Throw New System.ArgumentNullException("IDsList")
        End If

        IDsList.Clear()
        DisplayUI.DataSource = Nothing
        DisplayUI.Items.Clear()

        Try
            rdr = objData.blnExecuteSQL(SelectStmtSQL, False)
            If rdr Is Nothing Then
                Exit Sub
            End If

            If IncludeBlankFirstRow Then
                arrDisplayValues.Add("")
                IDsList.Add("")
            End If

            Do While rdr.Read
                arrDisplayValues.Add(DataAccess.DBNz(rdr(DisplayColumnName)))
                IDsList.Add(rdr("ID"))
            Loop
            ' Bound after the loop between BeginUpdate and EndUpdate; no item is selected
            ' explicitly.
            DisplayUI.BeginUpdate()
            DisplayUI.DataSource = arrDisplayValues
            DisplayUI.EndUpdate()
        Catch objEx As Exception
            MessageBox.Show("Error: " & objEx.Message, "Cannot initialize list box", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            objData.Close()
            objData = Nothing
        End Try
    End Sub

    Public Sub InitListUI(ByVal SelectStmtSQL As String, _
                          ByVal DisplayColumnName As String, _
                          ByRef DisplayUI As System.Windows.Forms.ComboBox, _
                          ByRef IDsList As System.Collections.ArrayList, _
                          ByVal DataConnectionString As String, _
                          Optional ByVal IncludeBlankFirstRow As Boolean = False)

        Dim objData As DataAccess = New DataAccess(DataConnectionString)
        Dim rdr As System.Data.OleDb.OleDbDataReader
        Dim arrDisplayValues As New System.Collections.ArrayList
        If (DisplayUI Is Nothing) Then
            Throw New System.ArgumentNullException("DisplayUI")
        End If

        If (IDsList Is Nothing) Then
            Throw New System.ArgumentNullException("IDsList")
        End If

        IDsList.Clear()
        DisplayUI.DataSource = Nothing
        DisplayUI.Items.Clear()

        Try
            rdr = objData.blnExecuteSQL(SelectStmtSQL, False)
            If rdr Is Nothing Then
                Exit Sub
            End If

            If IncludeBlankFirstRow Then
                arrDisplayValues.Add("")
                IDsList.Add("")
            End If

            Do While rdr.Read
                arrDisplayValues.Add(DataAccess.DBNz(rdr(DisplayColumnName)))
                IDsList.Add(rdr("ID"))
            Loop
            DisplayUI.BeginUpdate()
            ' Same binding as the ListBox overload; the selection is left to the control's own
            ' default after binding.
            DisplayUI.DataSource = arrDisplayValues
            DisplayUI.EndUpdate()
        Catch objEx As Exception
            MessageBox.Show("Error: " & objEx.Message, "Cannot initialize combo box", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            objData.Close()
            objData = Nothing
        End Try
    End Sub
End Class 'End Of Class
