' Runs a SQL statement through ADO and copies the result into a new Excel workbook, then formats
' the sheet for printing. Rec2Excel opens the connection and a static read-only recordset, writes
' the field names to row 1 and each record to the rows below, and converts each value by its ADO
' type. It then passes the still-hidden Excel instance to FormatHeader, which styles row 1, draws
' borders, sets the page headers and footers and fits the column widths. Excel stays hidden with
' screen updating and automatic calculation off until formatting succeeds. On any error Excel is
' quit and the exception is rethrown, and the recordset and connection are closed in every case.
Imports ADODB
Imports ADODB.DataTypeEnum
Imports EXCEL = Microsoft.Office.Interop.Excel

Public Class RecordsetToExcel

    ''' <summary>
    ''' xRecordSet is the SQL text to run, not a recordset, and the color values are passed straight
    ''' to Excel font colors.
    ''' </summary>
    Public Sub Rec2Excel(ByVal xRecordSet As String, _
                          ByVal ConnectionString As String, _
                          ByVal HeaderColor As Long, _
                          ByVal HeaderSize As Integer, _
                          ByVal HeaderFont As String, _
                          ByVal BoldHeader As Boolean, _
                          ByVal DataRowColor As Long, _
                          ByVal DataRowSize As Integer, _
                          ByVal DataRowFont As String, _
                          argPropertyName As String, _
                          argTitle As String, _
                          argAppName As String)
        

        Dim i As Integer, j As Integer

        Dim Cn As New ADODB.Connection
        Dim Rs As New ADODB.Recordset
        ' Starts as Nothing so the Catch block can tell whether Excel was ever created before it
        ' tries to quit it.
        Dim ExcelApp As Excel.Application = Nothing

        Try
            '=========== Connect to the database.===========
            Cn.Open(ConnectionString)

            '=========== Open the recordset using the customized SQL statement.===========
            Rs.Open(xRecordSet, Cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

            '=========== Copy to Excel. ===========
            ExcelApp = New Excel.Application
            ' FormatHeader works on the active sheet and the current selection, so it relies on
            ' this new workbook being the active one.
            ExcelApp.Workbooks.Add()

            ' These settings stay in force while cells are written one at a time and are reversed
            ' only on success.
            ExcelApp.Visible = False
            ExcelApp.ScreenUpdating = False
            ExcelApp.AutoFormatAsYouTypeReplaceHyperlinks = False
            ExcelApp.AlertBeforeOverwriting = False
            ExcelApp.Calculation = Excel.XlCalculation.xlCalculationManual
        
            With ExcelApp
                '========== Start with the header row.===========
                For i = 0 To Rs.Fields.Count - 1
                    ' ADO fields are numbered from 0 and Excel columns from 1, so field i goes to
                    ' column i + 1.
                    .Cells(1, i + 1) = Rs.Fields(i).Name
                Next i

                '========== Add the data rows.===========
                i = 1
                ' i holds the last row written. With three records it ends at 4, and with none it
                ' stays 1.
                Do While Rs.EOF = False
                    i = i + 1
                    For j = 0 To Rs.Fields.Count - 1
                        ' Fields whose type matches no branch, such as adChar or adBigInt, get no
                        ' value, so their cells stay empty.
                        If (Rs.Fields(j).Type = adVarChar) Or _
                           (Rs.Fields(j).Type = adVarWChar) Or _
                           (Rs.Fields(j).Type = adLongVarWChar) _
                           Then
                            If IsDBNull(Rs.Fields(j).Value) = True Then
                                .Cells(i, j + 1) = ""
                            Else
                                ' Trim removes leading and trailing spaces before the text is
                                ' written.
                                .Cells(i, j + 1) = Trim(Rs.Fields(j).Value)
                            End If
                        ElseIf (Rs.Fields(j).Type = ADODB.DataTypeEnum.adDecimal) Or _
                               (Rs.Fields(j).Type = ADODB.DataTypeEnum.adNumeric) Or _
                               (Rs.Fields(j).Type = ADODB.DataTypeEnum.adDouble) Or _
                               (Rs.Fields(j).Type = adCurrency) Or _
                               (Rs.Fields(j).Type = ADODB.DataTypeEnum.adInteger) Or _
                               (Rs.Fields(j).Type = ADODB.DataTypeEnum.adSingle) Or _
                               (Rs.Fields(j).Type = ADODB.DataTypeEnum.adSmallInt) Then
                            If IsDBNull(Rs.Fields(j).Value) = True Then
                                .Cells(i, j + 1) = ""
                            Else
                                .Cells(i, j + 1) = CStr(Rs.Fields(j).Value)
                            End If
                        ElseIf Rs.Fields(j).Type = adDate Or _
                                Rs.Fields(j).Type = adDBDate Then
                            If IsDBNull(Rs.Fields(j).Value) = True Then
                                .Cells(i, j + 1) = ""
                            Else
                                .Cells(i, j + 1) = CStr(Rs.Fields(j).Value)
                            End If
                        ElseIf Rs.Fields(j).Type = adBoolean Then
                            ' AndAlso skips the comparison when the value is DBNull, so a null
                            ' flag shows "No", the same as False.
                            If Not IsDBNull(Rs.Fields(j).Value) AndAlso Rs.Fields(j).Value = True Then
                                .Cells(i, j + 1) = "Yes"
                            Else
                                .Cells(i, j + 1) = "No"
                            End If
                        End If
                    Next j
                    ' Without MoveNext, EOF never becomes True and the loop never ends.
                    Rs.MoveNext()
                Loop
            
                '========== Set the font of the data rows.===========
                If i > 1 Then
                    ' With three records this styles the range from Cells(2, 1) to Cells(4, field
                    ' count). Row 1 is left for FormatHeader.
                    With .Range(.Cells(2, 1), .Cells(i, Rs.Fields.Count)).Font
                        .Color = DataRowColor
                        .Name = DataRowFont
                        .Size = DataRowSize
                    End With
                End If
            
            End With

            '========== Format Header.===========
            FormatHeader(ExcelApp, HeaderColor, HeaderSize, HeaderFont, _
                                  BoldHeader, DataRowColor, DataRowSize, DataRowFont, _
                                  argPropertyName, argTitle, argAppName)

            ' This restores the settings that were turned off before filling. Excel is made
            ' visible only after everything has been written and formatted.
            ExcelApp.Calculation = Excel.XlCalculation.xlCalculationAutomatic
            ExcelApp.ScreenUpdating = True
            ExcelApp.Visible = True
        Catch
            ' DisplayAlerts is turned off so Quit closes the unsaved workbook without a save
            ' prompt. Throw then rethrows the original exception.
            If ExcelApp IsNot Nothing Then
                ExcelApp.DisplayAlerts = False
                ExcelApp.Quit()
            End If
            Throw
        Finally
            '========== Release the recordset and connection.===========
            If Rs.State <> ObjectStateEnum.adStateClosed Then Rs.Close()
            ' The state checks cover failures before either object was opened. The recordset is
            ' closed before the connection it uses.
            If Cn.State <> ObjectStateEnum.adStateClosed Then Cn.Close()
            Rs = Nothing
            Cn = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Only the header, title and application-name arguments are read here. Everything acts on
    ''' ExcelApp's active sheet through Select and Selection.
    ''' </summary>
    Private Sub FormatHeader(ByRef ExcelApp As EXCEL.Application, _
                            ByVal HeaderColor As Long, _
                            ByVal HeaderSize As Integer, _
                            ByVal HeaderFont As String, _
                            ByVal BoldHeader As Boolean, _
                            ByVal DataRowColor As Long, _
                            ByVal DataRowSize As Integer, _
                            ByVal DataRowFont As String, _
                            argPropertyName As String, _
                            argTitle As String, _
                            argAppName As String)


        '========== Set the font of the header row.===========
        With ExcelApp
            ' These font settings cover the whole of row 1, not just the columns holding field
            ' names.
            .Rows("1:1").Font.Bold = BoldHeader
            .Rows("1:1").Font.Color = HeaderColor
            .Rows("1:1").Font.Size = HeaderSize
            .Rows("1:1").Font.Name = HeaderFont

            ' Header Row
            .Rows("1:1").Select
            ' Row 1 keeps only a thin bottom border. Every other edge of the selection is cleared.
            .Selection.Borders(EXCEL.XlBordersIndex.xlDiagonalDown).LineStyle = EXCEL.Constants.xlNone
            .Selection.Borders(EXCEL.XlBordersIndex.xlDiagonalUp).LineStyle = EXCEL.Constants.xlNone
            .Selection.Borders(EXCEL.XlBordersIndex.xlEdgeLeft).LineStyle = EXCEL.Constants.xlNone
            .Selection.Borders(EXCEL.XlBordersIndex.xlEdgeTop).LineStyle = EXCEL.Constants.xlNone
            With .Selection.Borders(EXCEL.XlBordersIndex.xlEdgeBottom)
                .LineStyle = EXCEL.XlLineStyle.xlContinuous
                .Weight = EXCEL.XlBorderWeight.xlThin
                .ColorIndex = EXCEL.Constants.xlAutomatic
            End With
            .Selection.Borders(EXCEL.XlBordersIndex.xlEdgeRight).LineStyle = EXCEL.Constants.xlNone
            .Selection.Borders(EXCEL.XlBordersIndex.xlInsideVertical).LineStyle = EXCEL.Constants.xlNone

            With .Selection.Interior
                ' ColorIndex indexes the workbook palette. A solid pattern makes the fill show.
                .ColorIndex = 15
                .Pattern = EXCEL.Constants.xlSolid
                .PatternColorIndex = EXCEL.Constants.xlAutomatic
            End With

            ' With the whole sheet selected, the inside vertical borders draw a thin line between
            ' every pair of columns. The outer edges stay clear.
            .Cells.Select()

            .Selection.Borders(EXCEL.XlBordersIndex.xlDiagonalDown).LineStyle = EXCEL.Constants.xlNone
            .Selection.Borders(EXCEL.XlBordersIndex.xlDiagonalUp).LineStyle = EXCEL.Constants.xlNone
            .Selection.Borders(EXCEL.XlBordersIndex.xlEdgeLeft).LineStyle = EXCEL.Constants.xlNone
            .Selection.Borders(EXCEL.XlBordersIndex.xlEdgeTop).LineStyle = EXCEL.Constants.xlNone
            .Selection.Borders(EXCEL.XlBordersIndex.xlEdgeRight).LineStyle = EXCEL.Constants.xlNone
            
            With .Selection.Borders(EXCEL.XlBordersIndex.xlInsideVertical)
                .LineStyle = EXCEL.XlLineStyle.xlContinuous
                .Weight = EXCEL.XlBorderWeight.xlThin
                .ColorIndex = EXCEL.Constants.xlAutomatic
            End With

            .ActiveSheet.PageSetup.PrintArea = ""
            
            With .ActiveSheet.PageSetup
                ' Header codes: &"font,style" sets the font, a number after & sets the point size,
                ' &D prints the date, and &P and &N print the page number and page count. A size code
                ' takes every digit after it, so text starting with a digit gets the size before the font.
                .LeftHeader = If(argPropertyName Like "#*", "&12&""Tahoma,Regular""", "&""Tahoma,Regular""&12") & argPropertyName
                ' For a title of "5 Sites", the size code goes first, giving &14&"Tahoma,Regular"5
                ' Sites. The other order would read the size as 145.
                .CenterHeader = If(argTitle Like "#*", "&14&""Tahoma,Regular""", "&""Tahoma,Regular""&14") & argTitle
                ' The right header shows the print date in the header font at 12 points.
                .RightHeader = "&""Tahoma,Regular""&12&D"

                .LeftFooter = If(argAppName Like "#*", "&9&""Tahoma,Regular""", "&""Tahoma,Regular""&9") & argAppName
                .CenterFooter = "&""Tahoma,Regular""&9www.vendor.example"
                ' &P and &N are filled in per page when printing, giving "Page 1 of 3" on the
                ' first of three pages.
                .RightFooter = "&""Tahoma,Regular""Page &P of &N"
                .Orientation = EXCEL.XlPageOrientation.xlLandscape
            End With

            .Cells.Select()
            ' AutoFit runs after all font changes, so column widths account for the header size
            ' and font.
            .Selection.Columns.AutoFit()
            ' Selecting A1 leaves a single cell selected instead of the whole sheet when Excel is
            ' shown.
            .Range("A1").Select()
        End With


    End Sub

End Class
