''' <summary>
''' Marketing / Labels: the label sheet layouts of the MailingLabel table. New and Edit open the label
''' designer (frmMailingLabel), which refreshes this tab after it saves. Print Labels fills the
''' selected layout with every client's data, from the sheet position frmLabelPrintStartSettings
''' asks for.
''' </summary>
Public Class tabMailingLabels
    Inherits tabRecordList

    Private mobjPrintLabel As MailingLabel
    ''' <summary>The merged text of each client's label and the labels to leave blank first; each print
    ''' run (the preview, then the printer) works through a copy.</summary>
    Private mcolMergedTexts As New List(Of String)
    Private mintStartSkip As Integer
    Private mcolLabelTexts As List(Of String)
    Private mintLabelsToSkip As Integer

    Public Sub New()
        MyBase.New("Mailing Labels")
        InitializeComponent()
        RefreshGrid(True)
    End Sub

    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        ListSQL = "SELECT ID, ProductCategory AS [Category], ProductNumber AS [Product Number], ProductType AS [Type], " & _
                  "Description, NumberAcross AS [Across], NumberDown AS [Down], Width, Height " & _
                  "FROM MailingLabel ORDER BY ProductCategory, ProductNumber"
        FillGrid(gridRecords, ListSQL, "Label")
    End Sub

    Public Overrides Sub NewRecord()
        Dim frm As New frmMailingLabel(Me, Enumerations.DialogMode.NewRecord)
        frm.ShowDialog()
    End Sub

    Public Overrides Sub EditTab()
        Dim colIDs As List(Of String) = SelectedIDs(gridRecords)
        If colIDs.Count = 0 Then Exit Sub
        Dim frm As New frmMailingLabel(Me, Enumerations.DialogMode.EditRecord, GetLabel(colIDs(0)))
        frm.ShowDialog()
    End Sub

    Public Overrides Sub DeleteTab()
        Dim colIDs As List(Of String) = SelectedIDs(gridRecords)
        If colIDs.Count = 0 OrElse Not ConfirmDelete(colIDs.Count & " selected label(s)") Then Exit Sub
        Dim objLabel As New MailingLabel(frmMain.objCulture)
        For Each strID As String In colIDs
            objLabel.ObjectID = strID
            objLabel.Delete()
        Next
        RefreshGrid()
    End Sub

    ''' <summary>The label as the designer shows it, read from its row (the columns are named apart from the properties).</summary>
    Private Function GetLabel(ByVal ID As String) As MailingLabel
        Dim objRow As DataRow = QueryTable("SELECT * FROM MailingLabel WHERE ID = ?", ID).Rows(0)
        Dim objLabel As New MailingLabel(frmMain.objCulture)
        objLabel.ObjectID = ID
        objLabel.ProductCategory = DataAccess.DBNz(objRow("ProductCategory"))
        objLabel.ProductNumber = DataAccess.DBNz(objRow("ProductNumber"))
        objLabel.ProductType = DataAccess.DBNz(objRow("ProductType"))
        objLabel.Description = DataAccess.DBNz(objRow("Description"))
        objLabel.PageWidth = CSng(Val(DataAccess.DBNz(objRow("PageWidth"))))
        objLabel.PageHeight = CSng(Val(DataAccess.DBNz(objRow("PageHeight"))))
        objLabel.SideMargin = CSng(Val(DataAccess.DBNz(objRow("PageSideMargin"))))
        objLabel.TopMargin = CSng(Val(DataAccess.DBNz(objRow("PageTopMargin"))))
        objLabel.LabelWidth = CSng(Val(DataAccess.DBNz(objRow("Width"))))
        objLabel.LabelHeight = CSng(Val(DataAccess.DBNz(objRow("Height"))))
        objLabel.NumCols = CInt(Val(DataAccess.DBNz(objRow("NumberAcross"))))
        objLabel.NumRows = CInt(Val(DataAccess.DBNz(objRow("NumberDown"))))
        objLabel.VertPitch = CSng(Val(DataAccess.DBNz(objRow("VerticalPitch"))))
        objLabel.HorizPitch = CSng(Val(DataAccess.DBNz(objRow("HorizontalPitch"))))
        objLabel.LabelText = DataAccess.DBNz(objRow("LabelText"))
        Return objLabel
    End Function

    ''' <summary>
    ''' Asks where on the sheet to start, merges the label's text (its data fields are the template
    ''' fields) with each client's data, and shows the sheets in the print preview.
    ''' </summary>
    Private Sub PrintLabels()
        Dim colIDs As List(Of String) = SelectedIDs(gridRecords)
        If colIDs.Count = 0 Then Exit Sub
        mobjPrintLabel = GetLabel(colIDs(0))
        If mobjPrintLabel.NumRows < 1 Or mobjPrintLabel.NumCols < 1 Then Exit Sub
        Dim frmStart As New frmLabelPrintStartSettings(mobjPrintLabel, 1, 1)
        frmStart.ShowDialog()
        mintStartSkip = (frmStart.StartRow - 1) * mobjPrintLabel.NumCols + frmStart.StartCol - 1

        Dim strText As String
        Using rtf As New RichTextBox()
            Try
                rtf.Rtf = mobjPrintLabel.LabelText
            Catch ex As ArgumentException
                rtf.Text = mobjPrintLabel.LabelText
            End Try
            strText = rtf.Text
        End Using
        mcolMergedTexts.Clear()
        For Each objClient As DataRow In QueryTable("SELECT ID FROM CUSTOMER ORDER BY LastName, FirstName").Rows
            mcolMergedTexts.Add(EmailTemplate_DataFields.Parse(strText, CStr(objClient("ID")), False))
        Next
        PrintPreviewDialog1.Document = LabelDocument
        PrintPreviewDialog1.ShowDialog(Me)
    End Sub

    Private Sub LabelDocument_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles LabelDocument.BeginPrint
        mcolLabelTexts = New List(Of String)(mcolMergedTexts)
        mintLabelsToSkip = mintStartSkip
    End Sub

    ''' <summary>One sheet: labels across then down, in hundredths of an inch from the layout's inches.</summary>
    Private Sub LabelDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles LabelDocument.PrintPage
        Dim objLabel As MailingLabel = mobjPrintLabel
        Dim intPosition As Integer = mintLabelsToSkip
        mintLabelsToSkip = 0
        While intPosition < objLabel.NumRows * objLabel.NumCols AndAlso mcolLabelTexts.Count > 0
            Dim sngLeft As Single = (objLabel.SideMargin + (intPosition Mod objLabel.NumCols) * objLabel.HorizPitch) * 100
            Dim sngTop As Single = (objLabel.TopMargin + (intPosition \ objLabel.NumCols) * objLabel.VertPitch) * 100
            e.Graphics.DrawString(mcolLabelTexts(0), Font, Brushes.Black, New RectangleF(sngLeft, sngTop, objLabel.LabelWidth * 100, objLabel.LabelHeight * 100))
            mcolLabelTexts.RemoveAt(0)
            intPosition += 1
        End While
        e.HasMorePages = mcolLabelTexts.Count > 0
    End Sub

    Private Sub toolPrintLabels_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolPrintLabels.Click
        PrintLabels()
    End Sub

End Class
