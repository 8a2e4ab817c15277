' Business object for the COUNTRY table, with shared helpers that check whether a country is still
' referenced before deletion, resolve a name or abbreviation to an existing country, and create a
' new country row.
Imports System.Data.OleDb

Public Class Country
	Inherits BusinessObject

	Private Const TABLENAME As String = "COUNTRY"

	Public Sub New(ByRef argCulture As Culture)
		MyBase.New(argCulture, TABLENAME, frmMain.objCulture.DatabaseConnString)

		Me.ColumnList = "Name,Abbreviation"

	End Sub 'New

	''' <summary>
	''' Checks PROVINCE and then CUSTOMER for rows that use the country, stopping at the first hit
	''' and setting DeletionProblem to that table. On an exception it shows a message and returns
	''' False without setting DeletionProblem.
	''' </summary>
	Public Shared Function DeletionOK(ByVal arg_CountryID As String, ByVal strConnectionString As String, _
   ByRef DeletionProblem As Enumerations.CountryReferentialIntegrities) As Boolean
		Dim blnOK As Boolean = True

		Try
			If Culture.GetRecordCount("PROVINCE", "COUNTRYID = """ & Replace(arg_CountryID, """", """""") & """", strConnectionString) > 0 Then
				DeletionProblem = Enumerations.CountryReferentialIntegrities.Province
				blnOK = False
				Exit Try
			End If

			If Culture.GetRecordCount("CUSTOMER", "COUNTRYID = """ & Replace(arg_CountryID, """", """""") & """", strConnectionString) > 0 Then
				DeletionProblem = Enumerations.CountryReferentialIntegrities.Customer
				blnOK = False
				Exit Try
			End If

		Catch ex As Exception
			MessageBox.Show("An error has occurred in Country.IsDeleteOK function.", "Application Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Return False
		End Try

		Return blnOK

	End Function

   ''' <summary>
   ''' Tries the full name first, then the abbreviation; an abbreviation match rewrites the caller's
   ''' CountryName through ByRef to the stored full name.
   ''' </summary>
   Public Shared Function CountryExists(ByRef CountryName As String) As Boolean
     If Culture.GetRecordCount(TABLENAME, "NAME = """ & Replace(CountryName, """", """""") & """", frmMain.objCulture.DatabaseConnString) > 0 Then
       Return True
     End If

     If Culture.GetRecordCount(TABLENAME, "ABBREVIATION = """ & Replace(CountryName, """", """""") & """", frmMain.objCulture.DatabaseConnString) > 0 Then
       CountryName = Culture.GetTextField(TABLENAME, "NAME", "ABBREVIATION = """ & Replace(CountryName, """", """""") & """", frmMain.objCulture.DatabaseConnString, "", "")
       Return True
     End If

     Return False

   End Function

   Public Shared Sub CreateCountry(ByVal CountryName As String)
     Dim objc As Country = New Country(frmMain.objCulture)
     ' Passes the name as both quoted values, so it fills Name and Abbreviation in ColumnList
     ' order.
     objc.Save("""" & Replace(CountryName, """", """""") & """,""" & Replace(CountryName, """", """""") & """")
   End Sub
 End Class
