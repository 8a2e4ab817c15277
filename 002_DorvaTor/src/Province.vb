''' <summary>
''' Business object for the PROVINCE table with Name, Abbreviation and CountryID. Its shared helpers
''' check whether customers still refer to a province before deletion, resolve a typed name or
''' abbreviation to its display form, and add a new province under a named country.
''' </summary>
Public Class Province
    Inherits BusinessObject

    Private Const TABLENAME As String = "PROVINCE"

    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, Province.TABLENAME, frmMain.objCulture.DatabaseConnString)
        ColumnList = "Name,Abbreviation,CountryID"
    End Sub


    ''' <summary>
    ''' Returns False and sets DeletionProblem to Customer when any CUSTOMER row has this
    ''' PROVSTATEID. On an exception it shows a message and returns False without setting
    ''' DeletionProblem.
    ''' </summary>
    Public Shared Function DeletionOK(ByVal arg_ProvinceID As String, ByVal strConnectionString As String, ByRef DeletionProblem As Enumerations.ProvinceReferentialIntegrities) As Boolean
        Dim blnDeletionOK As Boolean = True
        Try
            'Find all fields with their value = the prov to be deleted and see if any fields are dependant on the record to be deleted
            'Customer
            If (Culture.GetRecordCount("CUSTOMER", "PROVSTATEID = " & Chr(34) & Replace(arg_ProvinceID, Chr(34), Chr(34) & Chr(34)) & Chr(34), strConnectionString) > 0) Then
                DeletionProblem = Enumerations.ProvinceReferentialIntegrities.Customer
                blnDeletionOK = False
            End If
        Catch ex As System.Exception
            MessageBox.Show("An error has occurred in Province.IsDeleteOK function.", "Application Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        Return blnDeletionOK
    End Function

    ''' <summary>
    ''' Matches by name first, then by abbreviation. On a match, the ByRef argument is replaced with
    ''' "ABBREVIATION - NAME" built in the SQL, so "Alberta" or "AB" both become "AB - Alberta".
    ''' With no match the argument is left unchanged and False is returned.
    ''' </summary>
    Public Shared Function ProvExists(ByRef ProvStateName As String) As Boolean
        If Culture.GetRecordCount(Province.TABLENAME, "NAME = " & Chr(34) & Replace(ProvStateName, Chr(34), Chr(34) & Chr(34)) & Chr(34), frmMain.objCulture.DatabaseConnString) > 0 Then
            ProvStateName = Culture.GetTextField(Province.TABLENAME, "ABBREVIATION & " & Chr(39) & " - " & Chr(39) & " & NAME AS PrvName", "NAME = " & Chr(34) & Replace(ProvStateName, Chr(34), Chr(34) & Chr(34)) & Chr(34), frmMain.objCulture.DatabaseConnString, "PrvName", "")
            Return True

        ElseIf Culture.GetRecordCount(Province.TABLENAME, "ABBREVIATION = " & Chr(34) & Replace(ProvStateName, Chr(34), Chr(34) & Chr(34)) & Chr(34), frmMain.objCulture.DatabaseConnString) > 0 Then
            ProvStateName = Culture.GetTextField(Province.TABLENAME, "ABBREVIATION & " & Chr(39) & " - " & Chr(39) & " & NAME AS PrvName", "ABBREVIATION=" & Chr(34) & Replace(ProvStateName, Chr(34), Chr(34) & Chr(34)) & Chr(34), frmMain.objCulture.DatabaseConnString, "PrvName", "")

            Return True
        Else
            Return False
        End If

    End Function

    Public Shared Sub CreateProvince(ByVal ProvName As String, ByVal CountryName As String)
        Dim strCountryID As String = ""
        Dim objProvince As Province

        ' The country ID is looked up by name before the province is saved.
        strCountryID = Culture.GetTextField("COUNTRY", "ID", "NAME = " & Chr(34) & Replace(CountryName, Chr(34), Chr(34) & Chr(34)) & Chr(34), frmMain.objCulture.DatabaseConnString, "", "")

        objProvince = New Province(frmMain.objCulture)

        ' Values are passed as a comma-separated list in ColumnList order: Name, Abbreviation,
        ' CountryID. The province name fills both the name and the abbreviation, each quoted with
        ' inner double quotes doubled.
        objProvince.Save(Chr(34) & Replace(ProvName, Chr(34), Chr(34) & Chr(34)) & Chr(34) & "," & Chr(34) & Replace(ProvName, Chr(34), Chr(34) & Chr(34)) & Chr(34) & "," & Chr(34) & strCountryID & Chr(34))

    End Sub

End Class
