''' <summary>
''' Wraps the ACCOUNTLEVEL1 table as a business object and decides whether a row may be deleted by
''' counting rows that refer to its ID: ACCOUNTLEVEL2 by ParentAccountID, and the income and expense
''' entry tables by AccountID.
''' </summary>
Public Class AccountLevel1 : Inherits BusinessObject
	Const TABLENAME As String = "ACCOUNTLEVEL1"

	'Create a new object instance with the specified culture object.
	Public Sub New(ByRef argCulture As Culture)
		MyBase.New(argCulture, TABLENAME, frmMain.objCulture.DatabaseConnString)
		Me.ColumnList = "AccountName,AccountTypeID,Description,GLCode"
	End Sub

	''' <summary>
	''' All three counts always run, so with several referrers DeletionProblem ends as the last
	''' match (expense over income over level 2); it is left as passed in when True is returned, and
	''' any exception shows a message box and returns False.
	''' </summary>
	Public Shared Function DeletionOK(ByVal arg_AccountLevel1ID As String, ByVal strConnectionString As String, ByRef DeletionProblem As Enumerations.AccountingPeriodReferentialIntegrities) As Boolean
		Dim blnResult As Boolean = True

		Try
			' Double quotes in the ID are doubled to fit inside the quoted literal: ab"c becomes
			' "ab""c".
			If Culture.GetRecordCount("ACCOUNTLEVEL2", "ParentAccountID = """ & Replace(arg_AccountLevel1ID, """", """""") & """", strConnectionString) > 0 Then
				DeletionProblem = Enumerations.AccountingPeriodReferentialIntegrities.AccountingLevel2
				blnResult = False
			End If

			If Culture.GetRecordCount("ACCOUNTINGENTRY_INCOME", "AccountID = """ & Replace(arg_AccountLevel1ID, """", """""") & """", strConnectionString) > 0 Then
				DeletionProblem = Enumerations.AccountingPeriodReferentialIntegrities.AccountingEntryIncome
				blnResult = False
			End If

			If Culture.GetRecordCount("ACCOUNTINGENTRY_EXPENSE", "AccountID = """ & Replace(arg_AccountLevel1ID, """", """""") & """", strConnectionString) > 0 Then
				DeletionProblem = Enumerations.AccountingPeriodReferentialIntegrities.AccountingEntryExpense
				blnResult = False
			End If
		Catch ex As Exception
			MessageBox.Show("An error has occurred in AccountLevel1.IsDeleteOK function.", "Application Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Return False
		End Try

		Return blnResult
	End Function

End Class
