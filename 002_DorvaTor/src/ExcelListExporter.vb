' Exports the rows of an SQL query to an Excel workbook through the SQLToExcel library's
' RecordsetToExcel. The query and connection string are kept in fields, set by the constructor or
' replaced by the longer ExportSQLToExcel overload. That overload then hands the formatting
' arguments to the shorter one. The shorter overload checks that Excel is installed, shows a wait
' cursor, runs the export and reports any failure in a message box.
Option Explicit On 
Imports SQLToExcel
Public Class ExcelListExporter

    Private mstrSQL As String = ""
    Private mstrConnString As String = ""

    ''' <summary>
    ''' Colors use the &amp;HBBGGRR layout, so red sits in the low byte (&amp;HFF) and blue in the
    ''' high byte (&amp;HFF0000).
    ''' </summary>
    Public vbBlack As Long = &H0
    Public vbBlue As Long = &HFF0000
    Public vbCyan As Long = &HFFFF00
    Public vbGreen As Long = &HFF00
    Public vbRed As Long = &HFF
    Public vbWhite As Long = &HFFFFFF
    Public vbYellow As Long = &HFFFF

    'constructor
    Public Sub New(ByVal arg_strSQL, ByVal arg_strConnectionString)
        mstrSQL = arg_strSQL
        mstrConnString = arg_strConnectionString
    End Sub

    Public Sub ExportSQLToExcel(ByVal arg_strSQL As String, ByVal arg_strConnectionString As String, _
        ByVal HeaderFont As String, ByVal HeaderFontSize As Integer, ByVal HeaderFontColor As Long, _
        ByVal HeaderFontBold As Boolean, ByVal DataRowFont As String, ByVal DataRowFontSize As Integer, _
        ByVal DataRowFontColor As Long, ByVal argCompanyName As String, ByVal argTitle As String, ByVal argAppName As String)

        mstrSQL = arg_strSQL
        mstrConnString = arg_strConnectionString

        ' argCompanyName is passed on as the other overload's argPropertyName.
        ExportSQLToExcel(HeaderFont, HeaderFontSize, HeaderFontColor, _
        HeaderFontBold, DataRowFont, DataRowFontSize, DataRowFontColor, argCompanyName, argTitle, _
        argAppName)

    End Sub

    ''' <summary>
    ''' Works with the SQL and connection string last stored in the fields. When Excel is not
    ''' installed it returns before the cursor changes. Otherwise the cursor goes back to default
    ''' after both success and error, because the catch block does not rethrow.
    ''' </summary>
    Public Sub ExportSQLToExcel(ByVal HeaderFont As String, ByVal HeaderFontSize As Integer, ByVal HeaderFontColor As Long, _
        ByVal HeaderFontBold As Boolean, ByVal DataRowFont As String, ByVal DataRowFontSize As Integer, _
        ByVal DataRowFontColor As Long, ByVal argPropertyName As String, ByVal argTitle As String, ByVal argAppName As String)
        Dim mobjSQL2Excel As RecordsetToExcel

        If Not Culture.IsApplicationInstalled("Excel.Application") Then
            MessageBox.Show("You must have Microsoft Excel installed to use this feature.  Excel was not detected.", "Excel not found", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        ' DoEvents lets the form repaint, so the wait cursor appears before the export blocks the
        ' UI thread.
        System.Windows.Forms.Application.DoEvents()

        Try
            mobjSQL2Excel = New RecordsetToExcel

            'call with all parameters specified
            mobjSQL2Excel.Rec2Excel(mstrSQL, mstrConnString, HeaderFontColor, HeaderFontSize, HeaderFont, _
                    HeaderFontBold, DataRowFontColor, DataRowFontSize, DataRowFont, argPropertyName, argTitle, _
                    argAppName)
            mobjSQL2Excel = Nothing
            System.GC.Collect()

        Catch ex As Exception
            MessageBox.Show("An error occurred while attempting to export to Excel: " & ex.Message, "Export Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Cursor.Current = Cursors.Default
        System.Windows.Forms.Application.DoEvents()


    End Sub

End Class
