Option Explicit On

Imports System.Xml
Imports System.Text


Public Class ArtVandelayImporterExporter

    'ArtVandelayImporterExporter
    '-Serializes DorvaTor's intuitively organized database to and from flat XML files.  
    'DorvaTor Accelerator 1.0.52 Dev. Track


    Private mstrAppConnString As String = ""
    Private mstrFileName As String = ""
    Private mobjTableReader As DataTableReader

    Sub New(ByVal argProgramDatabaseConnString As String, ByVal FileNameToReadOrWrite As String)
        mstrAppConnString = argProgramDatabaseConnString
        mstrFileName = FileNameToReadOrWrite
    End Sub

    'Export
    'Converts a relational database table and/or a SQL View result set into flat XML files. 
    'DorvaTor Accelerator 1.0.52 Dev. Track


    Public Sub Export(ByVal SQLQuery As String, ByVal LabelForData As String)

        Dim objDAO As New DataAccess(mstrAppConnString)
        Dim objDS As DataSet = objDAO.GetDataSet(SQLQuery, LabelForData)

        Try
            'Write the dataset to an XML file.
            objDS.WriteXml(mstrFileName)

        Catch ex As Exception
            MessageBox.Show("An error occurred while attempting to export this data set to a file. Error: " & ex.Message, _
                            "Export Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            'Cleanup.
            objDS = Nothing
            objDAO.Close()
            objDAO = Nothing
        End Try

    End Sub


    Public Sub Import()

        Dim objDS As New DataSet()

        'Get the XML content into a datareader
        objDS.ReadXml(mstrFileName)
        mobjTableReader = objDS.CreateDataReader()

    End Sub


    'Import Sub/Functions
    'Identifies specific nodes and objects to import from an exported file, then imports them.
    'DorvaTor Accelerator 1.0.52 Dev. Track


    Public Function DataExists(ByVal LabelForData As String) As Boolean

        Dim ReturnValue As Boolean = False
        Dim objXMLDoc As New XmlDocument
        Dim objNodeList As XmlNodeList

        Try
            objXMLDoc.Load(mstrFileName)
        Catch ex As Exception
            MessageBox.Show("The selected file does not appear to be a valid format.", "Invalid File", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        
        'Get the list of selected nodes
        objNodeList = objXMLDoc.GetElementsByTagName(LabelForData)
        If objNodeList.Count > 0 Then
            ReturnValue = True
        Else
            ReturnValue = False
        End If

        Return ReturnValue

    End Function

    Public Sub UpdateNewslettersData()

        If mobjTableReader Is Nothing Then Exit Sub

        Dim objDAO As New DataAccess(mstrAppConnString)

        'Check if records exist in DorvaTor already and do not insert the record if it is already present.
        While mobjTableReader.Read
            If (Not objDAO.RecordExists("NEWSLETTERS", "ID", "WHERE ID=" & QuoteText(mobjTableReader.Item("ID")))) Then
                'Insert the record if it does not exist in DorvaTor.
                Dim sbSQL As New StringBuilder
                'Bug 4, dated 11/19/07
                sbSQL.Append("INSERT INTO NEWSLETTERS(ID, TemplateName, TemplateDescr, DocumentHTML, UseHTML, StyleID, Subject) VALUES(")
                sbSQL.Append(QuoteText(mobjTableReader.Item("ID")) & ", ")
                sbSQL.Append(QuoteText(mobjTableReader.Item("TemplateName")) & ", ")
                sbSQL.Append(QuoteText(mobjTableReader.Item("TemplateDescr")) & ", ")
                sbSQL.Append(QuoteText(mobjTableReader.Item("DocumentHTML")) & ", ")
                sbSQL.Append(LiteralText(mobjTableReader.Item("UseHTML")) & ", ")
                sbSQL.Append(Chr(34) & "" & Chr(34) & ", ")
                sbSQL.Append(QuoteText(mobjTableReader.Item("Subject")) & ");")
                objDAO.blnExecuteSQL(sbSQL.ToString, False)
            End If
        End While

        'Cleanup.
        mobjTableReader.Close()
        mobjTableReader = Nothing
        objDAO.Close()
        objDAO = Nothing

    End Sub

    Public Sub UpdateEmailTemplatesData()

        If mobjTableReader Is Nothing Then Exit Sub

        Dim objDAO As New DataAccess(mstrAppConnString)

        'Check if records exist in DorvaTor already and do not insert the record if it is already present.
        'Note: Email Template Types MUST come before EMAILTEMPLATES to prevent errors about adding child rows without foreign key
        'relationships.
        While mobjTableReader.Read

            Dim sbSQL As StringBuilder

            If (Not objDAO.RecordExists("EMAILTEMPLATE_TYPE", "ID", "WHERE ID=" & QuoteText(mobjTableReader.Item("EMAILTEMPLATE_TYPE.ID")))) Then
                'Insert the record if it does not exist in DorvaTor.
                sbSQL = New StringBuilder
                'Bug 4, dated 11/19/07
                sbSQL.Append("INSERT INTO EMAILTEMPLATE_TYPE (ID, TYPECODE, TEMPLATETYPE, ISREADONLY) VALUES (")
                sbSQL.Append(QuoteText(mobjTableReader.Item("EMAILTEMPLATE_TYPE.ID")) & ", ")
                sbSQL.Append(LiteralText(mobjTableReader.Item("TypeCode")) & ", ")
                sbSQL.Append(QuoteText(mobjTableReader.Item("TemplateType")) & ", ")
                sbSQL.Append(LiteralText(mobjTableReader.Item("IsReadOnly")) & "); ")
                objDAO.blnExecuteSQL(sbSQL.ToString, False)
            End If

            If (Not objDAO.RecordExists("EMAILTEMPLATES", "ID", "WHERE ID=" & QuoteText(mobjTableReader.Item("EMAILTEMPLATES.ID")))) Then
                'Insert the record if it does not exist in DorvaTor.
                sbSQL = New StringBuilder
                'Bug 4, dated 11/19/07
                sbSQL.Append("INSERT INTO EMAILTEMPLATES (ID, TemplateName, TemplateDescr, TemplateTypeID, DocumentHTML, UseHTML, StyleID, Subject) VALUES(")
                sbSQL.Append(QuoteText(mobjTableReader.Item("EMAILTEMPLATES.ID")) & ", ")
                sbSQL.Append(QuoteText(mobjTableReader.Item("TemplateName")) & ", ")
                sbSQL.Append(QuoteText(mobjTableReader.Item("TemplateDescr")) & ", ")
                sbSQL.Append(QuoteText(mobjTableReader.Item("TemplateTypeID")) & ", ")
                sbSQL.Append(QuoteText(mobjTableReader.Item("DocumentHTML")) & ", ")
                sbSQL.Append(LiteralText(mobjTableReader.Item("UseHTML")) & ", ")
                sbSQL.Append(Chr(34) & "" & Chr(34) & ", ")
                sbSQL.Append(QuoteText(mobjTableReader.Item("Subject")) & ");")
                objDAO.blnExecuteSQL(sbSQL.ToString, False)
            End If

        End While

        'Cleanup.
        mobjTableReader.Close()
        mobjTableReader = Nothing
        objDAO.Close()
        objDAO = Nothing

    End Sub

    'Wraps a value in double quotes for SQL, doubling any embedded double quotes.
    Private Shared Function QuoteText(ByVal Value As Object) As String
        Return Chr(34) & Convert.ToString(Value).Replace(Chr(34), Chr(34) & Chr(34)) & Chr(34)
    End Function

    'Returns a boolean or numeric value as an unquoted SQL literal; an empty value (a null, which
    'the export leaves out) gives Null.
    Private Shared Function LiteralText(ByVal Value As Object) As String
        Dim strValue As String = Convert.ToString(Value).Trim()
        Dim blnParsed As Boolean
        Dim decParsed As Decimal
        If strValue = "" Then Return "Null"
        If Boolean.TryParse(strValue, blnParsed) OrElse _
           Decimal.TryParse(strValue, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, decParsed) Then
            Return strValue
        End If
        Throw New FormatException("The value '" & strValue & "' is not a valid boolean or numeric value.")
    End Function

End Class
