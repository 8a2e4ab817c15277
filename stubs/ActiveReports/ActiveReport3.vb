' Plain stand-in for ActiveReports 3 (DataDynamics.ActiveReports.ActiveReport3): the base class of
' the reports. Run() drives the report's own handlers in the order they rely on: DataInitialize;
' FetchData until the handler (or, for a bound report, the data source) sets EOF, each row followed
' by the group breaks it causes, Detail.Format and the detail's printing, with DataField text boxes
' taking their values and summary text boxes their totals; then the footers and ReportEnd. What
' prints goes, section by section, onto the pages of Document.

Imports System.Globalization
Imports DataDynamics.ActiveReports.Document

Public Class ActiveReport3
    Inherits System.ComponentModel.Component

    Public Class FetchEventArgs
        Inherits EventArgs

        Public Property EOF As Boolean = True
    End Class

    Public Delegate Sub FetchEventHandler(ByVal sender As Object, ByVal eArgs As FetchEventArgs)

    Public Event DataInitialize As EventHandler
    Public Event FetchData As FetchEventHandler
    Public Event ReportEnd As EventHandler

    Public ReadOnly Property PageSettings As New PageSettings
    Public ReadOnly Property Sections As New SectionCollection
    Public ReadOnly Property Fields As New FieldCollection
    Public Property PrintWidth As Single = 6.5!
    Public Property DataSource As Object

    Private m_objDocument As Global.DataDynamics.ActiveReports.Document.Document
    ' The values of the current row and of the one before it (group footers show the one before).
    Private m_colValues As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
    Private m_colPreviousValues As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly m_colTotals As New Dictionary(Of TextBox, Double)
    ' Page layout while the report runs, in inches.
    Private m_objPage As Page
    Private m_sngY As Single
    Private m_sngPageWidth As Single
    Private m_sngPageHeight As Single

    Public ReadOnly Property Document As Global.DataDynamics.ActiveReports.Document.Document
        Get
            If m_objDocument Is Nothing Then m_objDocument = New Global.DataDynamics.ActiveReports.Document.Document()
            Return m_objDocument
        End Get
    End Property

    Public Sub Run()
        m_objDocument = New Global.DataDynamics.ActiveReports.Document.Document()
        m_colTotals.Clear()
        m_colValues.Clear()
        m_colPreviousValues.Clear()
        m_objPage = Nothing
        m_sngPageWidth = If(PageSettings.Orientation = PageOrientation.Landscape, Math.Max(PageSettings.PaperWidth, PageSettings.PaperHeight), PageSettings.PaperWidth)
        m_sngPageHeight = If(PageSettings.Orientation = PageOrientation.Landscape, Math.Min(PageSettings.PaperWidth, PageSettings.PaperHeight), PageSettings.PaperHeight)
        Dim datRunTime As Date = Date.Now

        RaiseEvent DataInitialize(Me, EventArgs.Empty)
        Dim objData As DataSources.OleDBDataSource = TryCast(DataSource, DataSources.OleDBDataSource)
        Dim colRows As IList(Of Object()) = Nothing
        Dim colNames As IList(Of String) = Nothing
        If objData IsNot Nothing Then
            objData.Load(colNames, colRows)
            For Each strName As String In colNames
                Fields.Add(strName)
            Next
        End If

        Dim colGroups As List(Of GroupHeader) = SectionsOf(Of GroupHeader)()
        Dim colFooters As List(Of GroupFooter) = SectionsOf(Of GroupFooter)()
        colFooters.Reverse()
        Dim objDetail As Detail = SectionsOf(Of Detail)().FirstOrDefault()
        Dim objKeys(colGroups.Count - 1) As Object
        Dim intRow As Integer = 0
        Dim blnFirst As Boolean = True

        NewPage()
        PrintSections(Of ReportHeader)()
        Do
            Dim eArgs As New FetchEventArgs()
            If colRows IsNot Nothing Then
                eArgs.EOF = intRow >= colRows.Count
                If Not eArgs.EOF Then
                    For intColumn As Integer = 0 To colNames.Count - 1
                        Fields(colNames(intColumn)).Value = colRows(intRow)(intColumn)
                    Next
                End If
            End If
            RaiseEvent FetchData(Me, eArgs)
            If eArgs.EOF Then Exit Do
            intRow += 1
            m_colPreviousValues = m_colValues
            m_colValues = New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            For Each objField As Field In Fields
                m_colValues(objField.Name) = objField.Value
            Next

            ' The outermost group whose value changed closes the groups inside it, and they open again.
            Dim intBreak As Integer = -1
            For intGroup As Integer = 0 To colGroups.Count - 1
                Dim objKey As Object = FieldValue(m_colValues, colGroups(intGroup).DataField)
                If blnFirst OrElse Not Object.Equals(objKey, objKeys(intGroup)) Then
                    intBreak = intGroup
                    Exit For
                End If
            Next
            If intBreak >= 0 Then
                If Not blnFirst Then PrintFooters(colFooters, colGroups.Count - 1, intBreak)
                For intGroup As Integer = intBreak To colGroups.Count - 1
                    objKeys(intGroup) = FieldValue(m_colValues, colGroups(intGroup).DataField)
                    ResetTotals(colGroups(intGroup).Name)
                    PrintSection(colGroups(intGroup), m_colValues)
                Next
            End If
            blnFirst = False

            AddToTotals()
            If objDetail IsNot Nothing Then
                objDetail.OnFormat()
                PrintSection(objDetail, m_colValues)
                If objDetail.NewPage = Global.DataDynamics.ActiveReports.NewPage.After OrElse objDetail.NewPage = Global.DataDynamics.ActiveReports.NewPage.BeforeAfter Then NewPage()
            End If
        Loop
        m_colPreviousValues = m_colValues
        If Not blnFirst Then PrintFooters(colFooters, colGroups.Count - 1, 0)
        PrintSections(Of ReportFooter)()
        FinishPage()
        ' A page opened by the last detail's page break and left empty is not kept.
        If m_objDocument.Pages.Count > 1 AndAlso Not m_blnBodyPrinted Then m_objDocument.Pages.RemoveAt(m_objDocument.Pages.Count - 1)
        m_objDocument.FillReportInfo(datRunTime)
        RaiseEvent ReportEnd(Me, EventArgs.Empty)
    End Sub

    Private m_blnBodyPrinted As Boolean

    Private Function SectionsOf(Of T As Section)() As List(Of T)
        Return Sections.OfType(Of T)().ToList()
    End Function

    Private Sub PrintSections(Of T As Section)()
        For Each objSection As T In SectionsOf(Of T)()
            PrintSection(objSection, m_colPreviousValues)
        Next
    End Sub

    ' Footers of the groups from the innermost one out to the group that broke; they show the rows before.
    Private Sub PrintFooters(ByVal footers As List(Of GroupFooter), ByVal fromGroup As Integer, ByVal toGroup As Integer)
        For intGroup As Integer = fromGroup To toGroup Step -1
            If intGroup < footers.Count Then PrintSection(footers(intGroup), m_colPreviousValues)
        Next
    End Sub

    Private Shared Function FieldValue(ByVal values As Dictionary(Of String, Object), ByVal name As String) As Object
        If String.IsNullOrEmpty(name) Then Return Nothing
        Dim objValue As Object = Nothing
        If values.TryGetValue(name, objValue) Then Return objValue
        ' A field named without its table ("AccountName" for "ACCOUNTLEVEL1.AccountName").
        For Each objPair As KeyValuePair(Of String, Object) In values
            If objPair.Key.EndsWith("." & name, StringComparison.OrdinalIgnoreCase) Then Return objPair.Value
        Next
        Return Nothing
    End Function

    Private Iterator Function SummaryBoxes() As IEnumerable(Of TextBox)
        For Each objSection As Section In Sections
            For Each objBox As TextBox In objSection.Controls.OfType(Of TextBox)()
                If objBox.SummaryType <> SummaryType.None AndAlso objBox.DataField <> "" Then Yield objBox
            Next
        Next
    End Function

    Private Sub AddToTotals()
        For Each objBox As TextBox In SummaryBoxes()
            Dim dblTotal As Double = 0
            m_colTotals.TryGetValue(objBox, dblTotal)
            Dim objValue As Object = FieldValue(m_colValues, objBox.DataField)
            Dim dblValue As Double
            If objValue IsNot Nothing AndAlso Not IsDBNull(objValue) AndAlso Double.TryParse(Convert.ToString(objValue, CultureInfo.CurrentCulture), NumberStyles.Any, CultureInfo.CurrentCulture, dblValue) Then dblTotal += dblValue
            m_colTotals(objBox) = dblTotal
        Next
    End Sub

    ' A subtotal starts again with its group; a grand total runs over the whole report.
    Private Sub ResetTotals(ByVal groupName As String)
        For Each objBox As TextBox In SummaryBoxes()
            If objBox.SummaryType = SummaryType.SubTotal AndAlso String.Equals(objBox.SummaryGroup, groupName, StringComparison.OrdinalIgnoreCase) Then m_colTotals(objBox) = 0
        Next
    End Sub

    Private Sub BindControls(ByVal section As Section, ByVal values As Dictionary(Of String, Object))
        For Each objBox As TextBox In section.Controls.OfType(Of TextBox)()
            If objBox.DataField = "" Then Continue For
            If objBox.SummaryType <> SummaryType.None Then
                Dim dblTotal As Double = 0
                m_colTotals.TryGetValue(objBox, dblTotal)
                objBox.SetValue(dblTotal)
            Else
                objBox.SetValue(FieldValue(values, objBox.DataField))
            End If
        Next
    End Sub

    Private ReadOnly Property BodyBottom As Single
        Get
            Dim sngFooter As Single = 0
            For Each objFooter As PageFooter In SectionsOf(Of PageFooter)()
                If objFooter.Visible Then sngFooter += objFooter.PrintHeight()
            Next
            Return m_sngPageHeight - PageSettings.Margins.Bottom - sngFooter
        End Get
    End Property

    ' A section that does not fit the page goes on from the next one; so do the controls below a page break.
    Private Sub PrintSection(ByVal section As Section, ByVal values As Dictionary(Of String, Object))
        If Not section.Visible Then Return
        BindControls(section, values)
        Dim sngHeight As Single = section.PrintHeight()
        If m_sngY + sngHeight > BodyBottom AndAlso m_blnBodyPrinted Then NewPage()
        m_blnBodyPrinted = True
        Dim colControls As List(Of ARControl) = section.Controls.Where(Function(c) c.Visible).ToList()
        Dim sngOffset As Single = 0
        Do
            Dim sngBreak As Single = sngOffset + BodyBottom - m_sngY
            For Each objBreak As PageBreak In colControls.OfType(Of PageBreak)()
                If objBreak.Location.Y > sngOffset Then sngBreak = Math.Min(sngBreak, objBreak.Location.Y)
            Next
            Dim colRest As New List(Of ARControl)
            For Each objControl As ARControl In colControls
                If objControl.Location.Y > sngOffset AndAlso objControl.Location.Y + objControl.Size.Height > sngBreak Then
                    colRest.Add(objControl)
                Else
                    AddItem(objControl, New PointF(PageSettings.Margins.Left, m_sngY - sngOffset))
                End If
            Next
            If colRest.Count = 0 Then Exit Do
            NewPage()
            m_blnBodyPrinted = True
            sngOffset = Math.Min(sngBreak, colRest.Min(Function(c) c.Location.Y))
            colControls = colRest
        Loop
        m_sngY += sngHeight - sngOffset
    End Sub

    Private Sub AddItem(ByVal control As ARControl, ByVal origin As PointF)
        Dim objItem As PageItem = control.ToPageItem(origin)
        If objItem IsNot Nothing Then m_objPage.Items.Add(objItem)
    End Sub

    Private Sub FinishPage()
        If m_objPage Is Nothing Then Return
        m_sngY = BodyBottom
        PrintPageSections(Of PageFooter)()
    End Sub

    Private Sub NewPage()
        FinishPage()
        m_objPage = New Page(m_sngPageWidth, m_sngPageHeight)
        m_objDocument.Pages.Add(m_objPage)
        m_sngY = PageSettings.Margins.Top
        PrintPageSections(Of PageHeader)()
        m_blnBodyPrinted = False
    End Sub

    ' Page headers and footers print on every page, whatever room the body has left.
    Private Sub PrintPageSections(Of T As Section)()
        For Each objSection As T In SectionsOf(Of T)()
            If Not objSection.Visible Then Continue For
            BindControls(objSection, m_colValues)
            For Each objControl As ARControl In objSection.Controls
                If objControl.Visible Then AddItem(objControl, New PointF(PageSettings.Margins.Left, m_sngY))
            Next
            m_sngY += objSection.PrintHeight()
        Next
    End Sub
End Class
