' EmailTemplate is a database-backed business object for the EMAILTEMPLATES table, and it also
' provides shared helpers that copy a Janus grid's group-by columns to and from a StringCollection
' of column keys. EmailTemplate_DataFields holds four fixed lists of bracketed field codes. Parse
' scans a form-letter body for those codes and substitutes each one it finds with the value from
' GetDatabaseValue. That value comes from the CUSTOMER, PROVINCE, COUNTRY or CUSTOMFIELDS tables
' through Culture lookups, from the user settings on frmMain.objCulture, or from the current
' clock.
Option Strict On

Imports System
Imports System.Collections
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.DataView
Imports Janus.Windows.GridEX


Public Class EmailTemplate
    Inherits BusinessObject

    ''' <summary>
    ''' The table name is handed to the BusinessObject base constructor, together with the
    ''' connection string.
    ''' </summary>
    Const TABLENAME As String = "EMAILTEMPLATES"

    Private mintTemplateType As EmailTemplateType 'Form letter or rotation rule
    Private mstrTemplateName, mstrTemplateDescr As String
    'String containing the HTML of the email message
    Private mstrDocumentHTML As String
    Private mstrStyleID As String
    Private mblnUseHTML As Boolean
    Private mstrSubject As String
    Private mstrTypeID As String

    Public Property Name() As String
        Get
            Return mstrTemplateName
        End Get
        Set(ByVal Value As String)
            mstrTemplateName = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mstrTemplateDescr
        End Get
        Set(ByVal Value As String)
            mstrTemplateDescr = Value
        End Set
    End Property

    Public Property StyleID() As String
        Get
            Return mstrStyleID
        End Get
        Set(ByVal Value As String)
            mstrStyleID = Value
        End Set
    End Property

    Public Property DocumentHTML() As String
        Get
            Return mstrDocumentHTML
        End Get
        Set(ByVal Value As String)
            mstrDocumentHTML = Value
        End Set
    End Property

    Public Property UseHTML() As Boolean
        Get
            Return mblnUseHTML
        End Get
        Set(ByVal Value As Boolean)
            mblnUseHTML = Value
        End Set
    End Property

    Public Property Type() As EmailTemplateType
        Get
            Return mintTemplateType
        End Get
        Set(ByVal Value As EmailTemplateType)
            mintTemplateType = Value
        End Set
    End Property

    Public Property TypeID() As String
        Get
            Return mstrTypeID
        End Get
        Set(ByVal Value As String)
            mstrTypeID = Value
        End Set
    End Property

    Public Property Subject() As String
        Get
            Return mstrSubject
        End Get
        Set(ByVal Value As String)
            mstrSubject = Value
        End Set
    End Property

    Const HTMLHEADERDECLARATION As String = "<!DOCTYPE HTML PUBLIC '-//W3C//DTD HTML 4.01 Transitional//EN'><html>"

    ''' <summary>
    ''' The table name and the connection string both come from the shared frmMain.objCulture, not
    ''' from argCulture. The ColumnList assignment restricts the base object to the seven template
    ''' columns listed.
    ''' </summary>
    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, TABLENAME, frmMain.objCulture.DatabaseConnString)

        ColumnList = "TemplateName,TemplateDescr,TemplateTypeID,DocumentHTML,UseHTML,StyleID,Subject"
    End Sub

    ''' <summary>
    ''' The argument is appended to the WHERE text without quoting or escaping. The caller must
    ''' therefore pass it already in literal form: a bare number, or a value that already has its
    ''' own quotes.
    ''' </summary>
    Public Shared Function GetTemplateTypeID(ByVal EmailTemplateType As String) As String
        Return Culture.GetTextField("EMAILTEMPLATE_TYPE", "ID", "TemplateType = " & EmailTemplateType, frmMain.objCulture.DatabaseConnString, "", "")
    End Function

    ''' <summary>
    ''' Set up the Grid's GroupByRowBy Settings
    ''' </summary>
    ''' <param name="TabGroupSetting">Group setting collection (if called from upgrade process sets default value, else reads values from previous config sessions)</param>
    ''' <param name="argGrid">Grid to operate upon</param>
    Public Shared Sub InitializeGroupedColumnsFromConfigFile(ByRef TabGroupSetting As System.Collections.Specialized.StringCollection, ByVal argGrid As GridEX)
        ' Every exception inside this block is swallowed. If a stored key fails while its group is
        ' being built, loading simply stops, and the groups added before it stay on the grid.
        Try
            Dim strColumnKey As String
            ' TabGroupSetting is ByRef, so a Nothing collection is replaced with an empty one that
            ' the caller keeps. With an empty collection, the grid ends up with no groups at all.
            If TabGroupSetting Is Nothing Then
                TabGroupSetting = New System.Collections.Specialized.StringCollection
            End If

            ' Existing groups are cleared first, so the stored keys replace the grid's grouping
            ' instead of adding to it.
            argGrid.RootTable.Groups.Clear()
            Dim i As System.Collections.Specialized.StringEnumerator = TabGroupSetting.GetEnumerator

            While i.MoveNext
                strColumnKey = i.Current

                ' Groups are added in the order the keys were saved, which recreates the same
                ' nesting. SortOrder.None keeps the group from imposing its own sort direction.
                argGrid.RootTable.Groups.Add(New GridEXGroup(argGrid.RootTable.Columns(strColumnKey), Janus.Windows.GridEX.SortOrder.None))
            End While

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Saves the Grid's GroupByRowBy Settings
    ''' </summary>
    Public Shared Sub SaveGroupedColumnsToConfigFile(ByRef TabGroupSetting As System.Collections.Specialized.StringCollection, ByVal argGrid As GridEX)
        ' Errors are swallowed here as well, so a failure midway leaves the collection holding
        ' only the keys written before the failure.
        Try
            Dim objGroup As GridEXGroup

            If TabGroupSetting Is Nothing Then
                TabGroupSetting = New System.Collections.Specialized.StringCollection
            End If

            ' The collection is cleared and then refilled with one column key per group, in grid
            ' order. The initialize routine reads the keys back in that same order.
            TabGroupSetting.Clear()
            For Each objGroup In argGrid.RootTable.Groups
                TabGroupSetting.Add(objGroup.Column.Key)
            Next

        Catch ex As Exception

        End Try

    End Sub

End Class

Public Class EmailTemplate_DataFields
    ''' <summary>
    ''' The position of each code in these arrays is what GetDatabaseValue matches on. Reordering or
    ''' inserting entries changes which lookup a code triggers, unless the Select Case is updated to
    ''' match.
    ''' </summary>
    Public Shared ClientDataFields() As String = New String() {"[Client FName]", "[Client LName]", "[Client LName, FName]", _
                                                               "[Client Address1]", "[Client Address2]", "[Client Email]", "[Client Telephone]", "[Client Cellular]", "[Client ProvState]", "[Client Country]", "[Client PostCode]", "[Client City]", "[Employer/Company]"}

    Public Shared AppSettingsFields() As String = New String() {"[Agent Name]", "[Agent Email]", "[Agent Address]", "[Agent City]", "[Agent ProvState]", "[Agent Country]", "[Agent PostCode]", "[Agent Telephone]", "[Agent Fax]", "[Agent Cellular]"}

    Public Shared OtherDataFields() As String = New String() {"[CurrentDateYYYY-MMM-DD]", "[CurrentDateLongText]"}

    ''' <summary>
    ''' As a shared field initializer, this array is built once, from the custom field labels set
    ''' when the class is first used. Labels changed later are not reflected until the program
    ''' restarts.
    ''' </summary>
    Public Shared CustomFields() As String = New String() {"[" & frmMain.objCulture.CustomFields.Text1 & "]", "[" & frmMain.objCulture.CustomFields.Text2 & "]", "[" & frmMain.objCulture.CustomFields.Text3 & "]", "[" & frmMain.objCulture.CustomFields.Text4 & "]", _
                                                           "[" & frmMain.objCulture.CustomFields.Text5 & "]", "[" & frmMain.objCulture.CustomFields.Date1 & "]", "[" & frmMain.objCulture.CustomFields.Date2 & "]", "[" & frmMain.objCulture.CustomFields.Date3 & "]"}

    ''' <summary>
    ''' Parses form letter body for supported field codes/custom fields, etc and runs the appropriate code.
    ''' </summary>
    Public Shared Function Parse(ByVal arg_strEmailBody As String, ByVal arg_ClientID As String, ByVal blnUseHTML As Boolean) As String
        ' Substitutions build up in strParseString, while every presence test runs against the
        ' untouched original body. A code that appears only because an earlier replacement value
        ' contained it is therefore never looked up.
        Dim strParseString As String = arg_strEmailBody
        Dim strClientDataFields, strAppSettingsFields, strOtherDataFields, strCustomFields As String

        For Each strClientDataFields In ClientDataFields
            ' InStr with CompareMethod.Text finds the code regardless of case, but String.Replace
            ' matches case exactly. Only occurrences spelled with the array's exact casing are
            ' actually substituted.
            If InStr(arg_strEmailBody, strClientDataFields, CompareMethod.Text) <> 0 Then
                strParseString = strParseString.Replace(strClientDataFields, GetDatabaseValue(strClientDataFields, arg_ClientID, blnUseHTML))
            End If
        Next

        For Each strAppSettingsFields In AppSettingsFields
            If InStr(arg_strEmailBody, strAppSettingsFields, CompareMethod.Text) <> 0 Then
                strParseString = strParseString.Replace(strAppSettingsFields, GetDatabaseValue(strAppSettingsFields, arg_ClientID, blnUseHTML))
            End If
        Next

        For Each strOtherDataFields In OtherDataFields
            If InStr(arg_strEmailBody, strOtherDataFields, CompareMethod.Text) <> 0 Then
                strParseString = strParseString.Replace(strOtherDataFields, GetDatabaseValue(strOtherDataFields, arg_ClientID, blnUseHTML))

                'If in like the above situation, we are aware that blnUseHTML needs to be figured into
                'the returned equation. For example, if a field is encountered [client telephone] then a text version
                'of the phone number would be returned for a regular email, if it's an HTML email, in order to have a
                'hyperlink to the phone number by clicking on it from the email, that formatted value needs to be returned.
            End If
        Next

        ' Custom codes are processed last. When a custom label equals an earlier code, that
        ' earlier code has already been replaced, and GetDatabaseValue would resolve it by its
        ' first match anyway.
        For Each strCustomFields In CustomFields
            If InStr(arg_strEmailBody, strCustomFields, CompareMethod.Text) <> 0 Then
                strParseString = strParseString.Replace(strCustomFields, GetDatabaseValue(strCustomFields, arg_ClientID, blnUseHTML))
            End If
        Next

        Return strParseString
    End Function

    ''' <summary>
    ''' Gets appropriate DB value for each field in the form Document
    ''' </summary>
    Private Shared Function GetDatabaseValue(ByVal arg_strField As String, ByVal arg_ClientID As String, ByVal blnUseHTML As Boolean) As String
        Dim ConnectionString As String = frmMain.objCulture.DatabaseConnString
        ' Double quotes in the client ID are doubled because the ID is embedded inside a
        ' double-quoted literal in each WHERE clause. For example, an ID written as ab"c becomes
        ' ab""c.
        arg_ClientID = Replace(arg_ClientID, """", """""")

        ' Select Case takes the first matching entry in the order written: client, then agent,
        ' then date, then custom codes. A custom label that duplicates a fixed code never reaches
        ' its custom lookup.
        Select Case arg_strField
            Case ClientDataFields(0).ToString
                Return Culture.GetTextField("CUSTOMER", "FirstName", "ID = """ & arg_ClientID & """", ConnectionString, "", "")
            Case ClientDataFields(1).ToString
                Return Culture.GetTextField("CUSTOMER", "LastName", "ID = """ & arg_ClientID & """", ConnectionString, "", "")
            Case ClientDataFields(2).ToString
                ' A computed expression is selected under the alias ClientName, and that alias is
                ' passed in the argument the other lookups leave empty. This yields the text
                ' "LastName, FirstName" from a single query.
                Return Culture.GetTextField("CUSTOMER", "LastName & ', ' & FirstName As ClientName", "ID = """ & arg_ClientID & """", ConnectionString, "ClientName", "")
            Case ClientDataFields(3).ToString
                Return Culture.GetTextField("CUSTOMER", "Address1", "ID = """ & arg_ClientID & """", ConnectionString, "", "")
            Case ClientDataFields(4).ToString
                Return Culture.GetTextField("CUSTOMER", "Address2", "ID = """ & arg_ClientID & """", ConnectionString, "", "")
            Case ClientDataFields(5).ToString
                Return Culture.GetTextField("CUSTOMER", "EmailAddress", "ID = """ & arg_ClientID & """", ConnectionString, "", "")
            Case ClientDataFields(6).ToString
                Dim strTempVal As String = Culture.GetTextField("CUSTOMER", "Telephone", "ID = """ & arg_ClientID & """", ConnectionString, "", "")

                ' The literal "(   )    -" is treated as having no number and is returned as an
                ' empty string, so the letter shows nothing rather than blank punctuation.
                If strTempVal = "(   )    -" Then
                    Return ""
                Else
                    Return strTempVal
                End If
            Case ClientDataFields(7).ToString
                Dim strTempVal As String = Culture.GetTextField("CUSTOMER", "Cellular", "ID = """ & arg_ClientID & """", ConnectionString, "", "")

                If strTempVal = "(   )    -" Then
                    Return ""
                Else
                    Return strTempVal
                End If
            Case ClientDataFields(8).ToString
                ' This is a two-step lookup. The customer row supplies ProvStateID, which is then
                ' used as the key into PROVINCE to get the display name. The country branch below
                ' follows the same pattern with COUNTRY.
                Dim strTempProvValue As String = Culture.GetTextField("CUSTOMER", "ProvStateID", "ID = """ & arg_ClientID & """", ConnectionString, "", "")
                Return Culture.GetTextField("PROVINCE", "Name", "ID = """ & strTempProvValue & """", ConnectionString, "", "")
            Case ClientDataFields(9).ToString
                Dim strTempCountryValue As String = Culture.GetTextField("CUSTOMER", "CountryID", "ID = """ & arg_ClientID & """", ConnectionString, "", "")
                Return Culture.GetTextField("COUNTRY", "Name", "ID = """ & strTempCountryValue & """", ConnectionString, "", "")
            Case ClientDataFields(10).ToString
                Return Culture.GetTextField("CUSTOMER", "PostCode", "ID = """ & arg_ClientID & """", ConnectionString, "", "")
            Case ClientDataFields(11).ToString
                Return Culture.GetTextField("CUSTOMER", "City", "ID = """ & arg_ClientID & """", ConnectionString, "", "")
            Case ClientDataFields(12).ToString
                Return Culture.GetTextField("CUSTOMER", "EmployerCompany", "ID = """ & arg_ClientID & """", ConnectionString, "", "")

            ' The agent codes do not touch the database. They read the current user's settings
            ' straight from frmMain.objCulture, so every client receives the same values.
            Case AppSettingsFields(0).ToString
                Return frmMain.objCulture.UserName
            Case AppSettingsFields(1).ToString
                Return frmMain.objCulture.UserEmail
            Case AppSettingsFields(2).ToString
                Return frmMain.objCulture.UserAddress
            Case AppSettingsFields(3).ToString
                Return frmMain.objCulture.UserCity
            Case AppSettingsFields(4).ToString
                Return frmMain.objCulture.UserProvinceAsText
            Case AppSettingsFields(5).ToString
                Return frmMain.objCulture.UserCountryAsText
            Case AppSettingsFields(6).ToString
                Return frmMain.objCulture.UserPostCode
            Case AppSettingsFields(7).ToString
                ' The agent phone, fax and cellular values get the same empty-placeholder check
                ' that is applied to client phone numbers.
                If frmMain.objCulture.UserTelephone = "(   )    -" Then
                    Return ""
                Else
                    Return frmMain.objCulture.UserTelephone
                End If
            Case AppSettingsFields(8).ToString
                If frmMain.objCulture.UserFax = "(   )    -" Then
                    Return ""
                Else
                    Return frmMain.objCulture.UserFax
                End If
            Case AppSettingsFields(9).ToString
                If frmMain.objCulture.UserCellular = "(   )    -" Then
                    Return ""
                Else
                    Return frmMain.objCulture.UserCellular
                End If

            ' Both date codes use the moment of parsing, formatted with the current culture's
            ' month names. The first gives a four-digit year, an abbreviated month and a two-digit
            ' day joined by hyphens. The second gives the full month name, the day, a comma and
            ' the year.
            Case OtherDataFields(0).ToString
                Return Now.ToString("yyyy-MMM-dd")
            Case OtherDataFields(1).ToString
                Return Now.ToString("MMMM dd, yyyy")

            Case CustomFields(0).ToString
                ' Custom values are keyed by ClientID in CUSTOMFIELDS, not by ID as in CUSTOMER.
                Return Culture.GetTextField("CUSTOMFIELDS", "Text1", "ClientID = """ & arg_ClientID & """", ConnectionString, "", "")
            Case CustomFields(1).ToString
                Return Culture.GetTextField("CUSTOMFIELDS", "Text2", "ClientID = """ & arg_ClientID & """", ConnectionString, "", "")
            Case CustomFields(2).ToString
                Return Culture.GetTextField("CUSTOMFIELDS", "Text3", "ClientID = """ & arg_ClientID & """", ConnectionString, "", "")
            Case CustomFields(3).ToString
                Return Culture.GetTextField("CUSTOMFIELDS", "Text4", "ClientID = """ & arg_ClientID & """", ConnectionString, "", "")
            Case CustomFields(4).ToString
                Return Culture.GetTextField("CUSTOMFIELDS", "Text5", "ClientID = """ & arg_ClientID & """", ConnectionString, "", "")
            Case CustomFields(5).ToString
                ' Date custom fields are rendered with the current culture's long date pattern
                ' rather than the formats used for the current-date codes.
                Return Culture.GetDateField("CUSTOMFIELDS", "Date1", "ClientID = """ & arg_ClientID & """", ConnectionString, "").ToLongDateString
            Case CustomFields(6).ToString
                Return Culture.GetDateField("CUSTOMFIELDS", "Date2", "ClientID = """ & arg_ClientID & """", ConnectionString, "").ToLongDateString
            Case CustomFields(7).ToString
                Return Culture.GetDateField("CUSTOMFIELDS", "Date3", "ClientID = """ & arg_ClientID & """", ConnectionString, "").ToLongDateString
        End Select
        ' Any code not matched above results in an empty string, so Parse removes that code from
        ' the body instead of leaving it in place.
        Return ""
    End Function
End Class
