''' <summary>
''' Wraps the ACCOUNTLEVEL2 table, whose rows carry a ParentAccountID, and checks whether a row may
''' be deleted by counting income and expense entries whose SubAccountID equals its ID.
''' </summary>
Public Class AccountLevel2 : Inherits BusinessObject
	Const TABLENAME As String = "ACCOUNTLEVEL2"

	'Create a new object instance with the specified culture object.
	Public Sub New(ByRef argCulture As Culture)
		MyBase.New(argCulture, TABLENAME, frmMain.objCulture.DatabaseConnString)
		Me.ColumnList = "AccountName,Description,GLCode,ParentAccountID"
	End Sub

	''' <summary>
	''' Both counts always run, so if both tables refer to the ID, DeletionProblem reports the
	''' expense table; it is left as passed in when True is returned, and errors show a message box
	''' and give False.
	''' </summary>
	Public Shared Function DeletionOK(ByVal arg_AccountLevel2ID As String, ByVal strConnectionString As String, ByRef DeletionProblem As Enumerations.AccountingPeriodReferentialIntegrities) As Boolean
		Dim blnResult As Boolean = True

		Try
			If Culture.GetRecordCount("ACCOUNTINGENTRY_INCOME", "SubAccountID = """ & Replace(arg_AccountLevel2ID, """", """""") & """", strConnectionString) > 0 Then
				DeletionProblem = Enumerations.AccountingPeriodReferentialIntegrities.AccountingEntryIncome
				blnResult = False
			End If

			If Culture.GetRecordCount("ACCOUNTINGENTRY_EXPENSE", "SubAccountID = """ & Replace(arg_AccountLevel2ID, """", """""") & """", strConnectionString) > 0 Then
				DeletionProblem = Enumerations.AccountingPeriodReferentialIntegrities.AccountingEntryExpense
				blnResult = False
			End If
		Catch ex As Exception
			MessageBox.Show("An error has occurred in AccountLevel2.IsDeleteOK function.", "Application Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Return False
		End Try

		Return blnResult
	End Function

End Class
