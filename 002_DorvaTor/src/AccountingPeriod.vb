' Represents one accounting period row in the ACCOUNTINGPERIOD table and offers shared helpers
' that act on that table by period ID. Instances carry the period's fields through properties,
' while the base BusinessObject receives the table name and ColumnList. DeletionOK looks for rows
' naming the period in the two ledger-entry tables. MakePeriodActive and MakePeriodInActive
' rewrite the IsActive flag through a short-lived DataAccess object. Each ID is placed inside a
' double-quoted SQL literal, with any double quote in it doubled.
Option Explicit On
Public Class AccountingPeriod
    Inherits BusinessObject

    Private Const TABLENAME As String = "ACCOUNTINGPERIOD"

    Private mstrID As String
    Private mdtmPeriodStart As Date
    Private mdtmPeriodEnding As Date
    Private mstrPeriodName As String
    Private mstrPeriodDescription As String

    'constructor
    Public Sub New(ByRef argCulture As Culture)
        ' The connection string comes from frmMain.objCulture rather than from argCulture, so
        ' frmMain.objCulture must be set before any period is built.
        MyBase.New(argCulture, "ACCOUNTINGPERIOD", frmMain.objCulture.DatabaseConnString)
        ' IsActive is one of the listed columns even though this class keeps no field for it.
        ColumnList = "PeriodName,PeriodDescr,StartDate,EndDate,IsActive"
    End Sub
    'check whether the given accounting period can be deleted
    Public Shared Function DeletionOK(ByVal arg_PeriodID As String, ByVal strConnectionString As String, ByRef DeletionProblem As Enumerations.AccountingPeriodReferentialIntegrities) As Boolean
        Dim blnResult As Boolean = True
        Try
            'is accounting period used by any income accounting entries?
            If Culture.GetRecordCount("ACCOUNTINGENTRY_INCOME", "ACCOUNTINGPERIODID = """ & Replace(arg_PeriodID, """", """""") & """", strConnectionString) > 0 Then
                DeletionProblem = Enumerations.AccountingPeriodReferentialIntegrities.AccountingEntryIncome
                blnResult = False
            End If

            'is accounting period used by any expense accounting entries?
            If Culture.GetRecordCount("ACCOUNTINGENTRY_EXPENSE", "ACCOUNTINGPERIODID = """ & Replace(arg_PeriodID, """", """""") & """", strConnectionString) > 0 Then
                DeletionProblem = Enumerations.AccountingPeriodReferentialIntegrities.AccountingEntryExpense
                blnResult = False
            End If
        Catch ex As Exception
            MessageBox.Show("An error has occurred in AccountingPeriod.IsDeleteOK function.", "Application Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        Return blnResult

    End Function

    'sets the given accounting period as 'active' and sets all other periods to inactive
    Public Shared Sub MakePeriodActive(ByVal argDataConnString As String, ByVal argPeriodID As String)
        Dim mobjData As New DataAccess(argDataConnString)
        'mark all periods as deactive
        mobjData.blnExecuteSQL("UPDATE ACCOUNTINGPERIOD SET ISACTIVE=FALSE", False)
        'mark the requested period as active
        mobjData.blnExecuteSQL("UPDATE ACCOUNTINGPERIOD SET ISACTIVE=TRUE WHERE ID = """ & Replace(argPeriodID, """", """""") & """", False)

        mobjData.Close()
        mobjData = Nothing
    End Sub

    'makes given ID period InActive
    Public Shared Sub MakePeriodInActive(ByVal argDataConnString As String, ByVal argPeriodID As String)
        Dim mobjData As New DataAccess(argDataConnString)
        mobjData.blnExecuteSQL("UPDATE ACCOUNTINGPERIOD SET ISACTIVE=FALSE WHERE ID = """ & Replace(argPeriodID, """", """""") & """", False)
        mobjData.Close()
        mobjData = Nothing
    End Sub


    Public Property ID() As String
        Get
            Return mstrID
        End Get
        Set(ByVal Value As String)
            mstrID = Value
        End Set
    End Property

    Public Property PeriodStart() As Date
        Get
            Return mdtmPeriodStart
        End Get
        Set(ByVal value As Date)
            mdtmPeriodStart = value
        End Set
    End Property


    Public Property PeriodEnding() As Date
        Get
            Return mdtmPeriodEnding
        End Get
        Set(ByVal Value As Date)
            mdtmPeriodEnding = Value
        End Set
    End Property

    Public Property PeriodName() As String
        Get
            Return mstrPeriodName
        End Get
        Set(ByVal Value As String)
            mstrPeriodName = Value
        End Set
    End Property

    Public Property PeriodDescription() As String
        Get
            Return mstrPeriodDescription
        End Get
        Set(ByVal Value As String)
            mstrPeriodDescription = Value
        End Set
    End Property

End Class
