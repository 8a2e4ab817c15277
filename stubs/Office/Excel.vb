' Stand-in for Microsoft Excel driven through its interop library (Microsoft.Office.Interop.Excel), a
' host program that can't run here. Only the members SQLToExcel's RecordsetToExcel calls. It keeps the
' cells, fonts, borders, fills and page setup the code writes; when the code makes the application
' visible, the active sheet is written as a plain file BookN.txt to the stand-in folder
' (OFFICE_STANDIN_DIR): the page setup, the cells tab-separated, then the formats set per range.
Imports System.Linq
Imports System.Text

Namespace Microsoft.Office.Interop.Excel

    Public Enum Constants
        xlNone
        xlAutomatic
        xlSolid
    End Enum

    Public Enum XlBordersIndex
        xlDiagonalDown
        xlDiagonalUp
        xlEdgeLeft
        xlEdgeTop
        xlEdgeBottom
        xlEdgeRight
        xlInsideVertical
    End Enum

    Public Enum XlBorderWeight
        xlThin
    End Enum

    Public Enum XlLineStyle
        xlContinuous
    End Enum

    Public Enum XlCalculation
        xlCalculationAutomatic
        xlCalculationManual
    End Enum

    Public Enum XlPageOrientation
        xlPortrait
        xlLandscape
    End Enum

    Public Class Application
        Private mblnVisible As Boolean
        Public ReadOnly Property Workbooks As New Workbooks(Me)
        Public Property ActiveSheet As Worksheet
        Public Property ScreenUpdating As Boolean = True
        Public Property Calculation As XlCalculation
        Public Property AutoFormatAsYouTypeReplaceHyperlinks As Boolean
        Public Property AlertBeforeOverwriting As Boolean
        Public Property DisplayAlerts As Boolean = True

        ''' <summary>Showing the application writes the active sheet to the stand-in folder.</summary>
        Public Property Visible As Boolean
            Get
                Return mblnVisible
            End Get
            Set(ByVal value As Boolean)
                mblnVisible = value
                If value AndAlso ActiveSheet IsNot Nothing Then ActiveSheet.Save()
            End Set
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(ActiveSheet, "Cells")
            End Get
        End Property

        Public ReadOnly Property Rows(ByVal RowIndex As String) As Range
            Get
                Return New Range(ActiveSheet, RowIndex)
            End Get
        End Property

        Public ReadOnly Property Range(ByVal Cell1 As String) As Range
            Get
                Return New Range(ActiveSheet, Cell1)
            End Get
        End Property

        ''' <summary>The block from Cell1 to Cell2, addressed "A2:C9".</summary>
        Public ReadOnly Property Range(ByVal Cell1 As Range, ByVal Cell2 As Range) As Range
            Get
                Return New Range(ActiveSheet, Cell1.mstrAddress & ":" & Cell2.mstrAddress)
            End Get
        End Property

        Public ReadOnly Property Selection As Range
            Get
                Return ActiveSheet.Selection
            End Get
        End Property

        ''' <summary>Closes the workbook unsaved; nothing is written.</summary>
        Public Sub Quit()
            ActiveSheet = Nothing
        End Sub
    End Class

    Public Class Workbooks
        Private ReadOnly mobjApplication As Application

        Friend Sub New(ByVal application As Application)
            mobjApplication = application
        End Sub

        ''' <summary>A new workbook of one empty sheet, which becomes the active sheet.</summary>
        Public Sub Add()
            mobjApplication.ActiveSheet = New Worksheet
        End Sub
    End Class

    Public Class Worksheet
        Private ReadOnly mobjCells As New SortedDictionary(Of Integer, SortedDictionary(Of Integer, Object))
        Private mintColumnCount As Integer
        Public ReadOnly Property PageSetup As New PageSetup
        Public ReadOnly Property Formats As New Dictionary(Of String, RangeFormat)
        Public Property Selection As Range

        Friend Sub SetValue(ByVal Row As Integer, ByVal Column As Integer, ByVal Value As Object)
            If Not mobjCells.ContainsKey(Row) Then mobjCells(Row) = New SortedDictionary(Of Integer, Object)
            mobjCells(Row)(Column) = Value
            mintColumnCount = Math.Max(mintColumnCount, Column)
        End Sub

        Friend Function FormatOf(ByVal Target As String) As RangeFormat
            If Not Formats.ContainsKey(Target) Then Formats(Target) = New RangeFormat
            Return Formats(Target)
        End Function

        Public Function Text(ByVal Row As Integer, ByVal Column As Integer) As String
            If Not mobjCells.ContainsKey(Row) OrElse Not mobjCells(Row).ContainsKey(Column) Then Return ""
            Return CStr(mobjCells(Row)(Column))
        End Function

        Friend Sub Save()
            Dim sb As New StringBuilder
            sb.AppendLine("[PageSetup]")
            With PageSetup
                sb.AppendLine("LeftHeader" & vbTab & .LeftHeader).AppendLine("CenterHeader" & vbTab & .CenterHeader)
                sb.AppendLine("RightHeader" & vbTab & .RightHeader).AppendLine("LeftFooter" & vbTab & .LeftFooter)
                sb.AppendLine("CenterFooter" & vbTab & .CenterFooter).AppendLine("RightFooter" & vbTab & .RightFooter)
                sb.AppendLine("PrintArea" & vbTab & .PrintArea).AppendLine("Orientation" & vbTab & .Orientation.ToString)
            End With
            sb.AppendLine("[Cells]")
            For intRow As Integer = 1 To If(mobjCells.Count = 0, 0, mobjCells.Keys.Max)
                Dim cells(mintColumnCount - 1) As String
                For intColumn As Integer = 1 To mintColumnCount
                    cells(intColumn - 1) = Text(intRow, intColumn)
                Next
                sb.AppendLine(String.Join(vbTab, cells))
            Next
            sb.AppendLine("[Formats]")
            For Each entry In Formats
                For Each setting In GetType(RangeFormat).GetProperties()
                    Dim value As Object = setting.GetValue(entry.Value)
                    If value IsNot Nothing Then sb.AppendLine(entry.Key & "." & setting.Name & vbTab & value.ToString)
                Next
            Next
            Dim strFile As String
            Dim n As Integer = 1
            Do
                strFile = Path.Combine(OfficeStandIn.FolderPath(), "Book" & n & ".txt")
                n += 1
            Loop While File.Exists(strFile)
            File.WriteAllText(strFile, sb.ToString)
        End Sub
    End Class

    Public Class PageSetup
        Public Property LeftHeader As String = ""
        Public Property CenterHeader As String = ""
        Public Property RightHeader As String = ""
        Public Property LeftFooter As String = ""
        Public Property CenterFooter As String = ""
        Public Property RightFooter As String = ""
        Public Property PrintArea As String = ""
        Public Property Orientation As XlPageOrientation
    End Class

    ''' <summary>
    ''' A range of the sheet by its address ("Cells" for the whole sheet, "1:1" for a row, "B2" for a
    ''' cell). Formats set through it are kept on the sheet under the address.
    ''' </summary>
    Public Class Range
        Private ReadOnly mobjSheet As Worksheet
        Friend ReadOnly mstrAddress As String

        Friend Sub New(ByVal sheet As Worksheet, ByVal address As String)
            mobjSheet = sheet
            mstrAddress = address
        End Sub

        ''' <summary>The cell at Row, Column (both from 1); setting it writes the cell's value.</summary>
        Default Public Property Item(ByVal Row As Integer, ByVal Column As Integer) As Object
            Get
                Return New Range(mobjSheet, ColumnLetters(Column) & Row)
            End Get
            Set(ByVal value As Object)
                mobjSheet.SetValue(Row, Column, value)
            End Set
        End Property

        Public ReadOnly Property Font As RangeFormat
            Get
                Return mobjSheet.FormatOf(mstrAddress & " Font")
            End Get
        End Property

        Public ReadOnly Property Interior As RangeFormat
            Get
                Return mobjSheet.FormatOf(mstrAddress & " Interior")
            End Get
        End Property

        Public ReadOnly Property Borders(ByVal Index As XlBordersIndex) As RangeFormat
            Get
                Return mobjSheet.FormatOf(mstrAddress & " Borders(" & Index.ToString & ")")
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(mobjSheet, mstrAddress & " Columns")
            End Get
        End Property

        Public Sub [Select]()
            mobjSheet.Selection = Me
        End Sub

        ''' <summary>Column widths are not kept: the sheet is written as text.</summary>
        Public Sub AutoFit()
        End Sub

        Private Shared Function ColumnLetters(ByVal Column As Integer) As String
            Dim strLetters As String = ""
            Do While Column > 0
                strLetters = Chr(Asc("A") + (Column - 1) Mod 26) & strLetters
                Column = (Column - 1) \ 26
            Loop
            Return strLetters
        End Function
    End Class

    ''' <summary>A font, border or fill of a range, kept on the sheet; Nothing where not set.</summary>
    Public Class RangeFormat
        Public Property Bold As Object
        Public Property Color As Object
        Public Property Name As Object
        Public Property Size As Object
        Public Property LineStyle As Object
        Public Property Weight As Object
        Public Property ColorIndex As Object
        Public Property Pattern As Object
        Public Property PatternColorIndex As Object
    End Class

End Namespace
