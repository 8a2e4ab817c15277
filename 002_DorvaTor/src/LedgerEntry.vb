' Models an accounting ledger entry and saves it to the table chosen by a subclass. LedgerEntry
' holds the common fields and a Save method that builds a parameterized UPDATE or INSERT from
' ColumnList. IncomeLedgerEntry and ExpenseLedgerEntry fix the table name and column list in their
' constructors, which run after the base constructor has set ColumnList to empty.
' ExpenseLedgerEntry also maps expense effort IDs to names and back through the EXPENSEEFFORT
' table.
Option Explicit On 

Public Class LedgerEntry
    Inherits BusinessObject

    Private Const TABLENAME As String = ""

    Private mstrDescription As String
    Private mdblAmount As Double
    Private mdtmEntryDate As Date
    Private mstrAccountID As String
    Private mstrSubAccountID As String
    Private mstrEntryMemo As String
    Private mstrAccountingPeriodID As String
    Private mstrCheckNum As String

    'constructor
    Public Sub New(ByRef argCulture As Culture, ByVal TableName As String, ByVal ConnectionString As String)
        ' The base receives frmMain.objCulture.DatabaseConnString; the ConnectionString argument
        ' does not reach it.
        MyBase.New(argCulture, TableName, frmMain.objCulture.DatabaseConnString)
        ' Subclass constructors overwrite this after MyBase.New returns, so Save depends on a
        ' subclass having set a real column list.
        ColumnList = ""
    End Sub


    Public Property Description() As String
        Get
            Return mstrDescription
        End Get
        Set(ByVal Value As String)
            mstrDescription = Value
        End Set
    End Property

    Public Property Amount() As Double
        Get
            Return mdblAmount
        End Get
        Set(ByVal Value As Double)
            mdblAmount = Value
        End Set
    End Property

    Public Property EntryDate() As Date
        Get
            Return mdtmEntryDate
        End Get
        Set(ByVal Value As Date)
            mdtmEntryDate = Value
        End Set
    End Property

    Public Property AccountID() As String
        Get
            Return mstrAccountID
        End Get
        Set(ByVal Value As String)
            mstrAccountID = Value
        End Set
    End Property

    Public Property SubAccountID() As String
        Get
            Return mstrSubAccountID
        End Get
        Set(ByVal Value As String)
            mstrSubAccountID = Value
        End Set
    End Property

    Public Property EntryMemo() As String
        Get
            Return mstrEntryMemo
        End Get
        Set(ByVal Value As String)
            mstrEntryMemo = Value
        End Set
    End Property

    Public Property AccountingPeriodID() As String
        Get
            Return mstrAccountingPeriodID
        End Get
        Set(ByVal Value As String)
            mstrAccountingPeriodID = Value
        End Set
    End Property

    Public Property CheckNum() As String
        Get
            Return mstrCheckNum
        End Get
        Set(ByVal Value As String)
            mstrCheckNum = Value
        End Set
    End Property

    ''' <summary>
    ''' Writes the entry's row with a value for each column of ColumnList (Null for one argValues
    ''' lacks), as parameters: a new row under ObjectID when argIsNew, else the row ObjectID names.
    ''' </summary>
    Public Overloads Function Save(ByVal argValues As Dictionary(Of String, Object), ByVal argIsNew As Boolean) As Boolean
        Dim strColumns() As String = ColumnList.Split(","c)
        ' OleDb binds "?" placeholders by position. For ColumnList "A,B" this gives UPDATE T SET A
        ' = ?, B = ? WHERE ID = ?, so the parameters below must be added in column order with the
        ' ID last.
        Dim strSQL As String = "UPDATE " & DatabaseTable & " SET " & String.Join(" = ?, ", strColumns) & " = ? WHERE ID = ?"
        ' For the same "A,B" list the insert becomes INSERT INTO T (A,B,ID) VALUES (?,?,?): one
        ' placeholder per column plus one for ID, so the same parameter order serves both
        ' statements.
        If argIsNew Then strSQL = "INSERT INTO " & DatabaseTable & " (" & ColumnList & ",ID) VALUES (" & String.Join(",", Enumerable.Repeat("?", strColumns.Length + 1)) & ")"
        Using cn As New OleDb.OleDbConnection(DataAccObject.DBConnString)
            Dim objCommand As New OleDb.OleDbCommand(strSQL, cn)
            For Each strColumn As String In strColumns
                Dim objValue As Object = Nothing
                ' A column absent from argValues leaves objValue as Nothing, which the next line
                ' sends as DBNull. Keys are matched with the dictionary's own comparer.
                argValues.TryGetValue(strColumn, objValue)
                objCommand.Parameters.AddWithValue("?", If(objValue, DBNull.Value))
            Next
            objCommand.Parameters.AddWithValue("?", ObjectID)
            cn.Open()
            ' Returns True only when exactly one row changed, so an update whose ObjectID matches
            ' no row returns False. Database errors are not caught here and reach the caller,
            ' while Using closes the connection either way.
            Return objCommand.ExecuteNonQuery() = 1
        End Using
    End Function

End Class

' define an income ledger entry
Public Class IncomeLedgerEntry
    Inherits LedgerEntry
    Private Const TABLENAME As String = "ACCOUNTINGENTRY_INCOME"
    Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, "ACCOUNTINGENTRY_INCOME", frmMain.objCulture.DatabaseConnString)
        ' These names are the keys Save looks up in argValues, and their order fixes the parameter
        ' order.
        ColumnList = "AccountingPeriodID,EntryDate,CheckNum,Description,AccountID,EntryMemo,Amount,SubAccountID,ClientID,GST,ProvStateTax,ListingID"
    End Sub

End Class

' define an expense ledger entry
Public Class ExpenseLedgerEntry
    Inherits LedgerEntry
    Private Const TABLENAME As String = "ACCOUNTINGENTRY_EXPENSE"
    Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, "ACCOUNTINGENTRY_EXPENSE", frmMain.objCulture.DatabaseConnString)
        ' Same as the income list with ExpenseEffortId added before GST.
        ColumnList = "AccountingPeriodID,EntryDate,CheckNum,Description,AccountID,EntryMemo,Amount,SubAccountID,ClientID,ExpenseEffortId,GST,ProvStateTax,ListingID"
    End Sub

    'returns the name of the expense effort for a given ID
    Public Shared Function GetExpenseEffortType(ByVal argID As String) As String
        ' Returns the Name of the EXPENSEEFFORT row whose ID matches argID, with double quotes in
        ' the ID doubled.
        GetExpenseEffortType = DorvaTor.Culture.GetTextField("EXPENSEEFFORT", "Name", "ID=""" & Replace(argID, """", """""") & """", frmMain.objCulture.DatabaseConnString, "", "")
    End Function

    'returns the ID of the expense effort for a given name
    Public Shared Function GetExpenseEffortID(ByVal argType As String) As String
        ' Reverse lookup: the ID of the EXPENSEEFFORT row whose Name equals argType.
        GetExpenseEffortID = DorvaTor.Culture.GetTextField("EXPENSEEFFORT", "ID", "Name=""" & Replace(argType, """", """""") & """", frmMain.objCulture.DatabaseConnString, "", "")
    End Function

End Class
