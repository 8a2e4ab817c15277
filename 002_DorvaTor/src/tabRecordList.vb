''' <summary>
''' The page beneath the task, reminder, document and dashboard tabs: a title, a toolbar (New,
''' Edit, Delete, Refresh, Print, Export) and a grid of rows. The toolbar, the grid's double-click
''' and the right-click menu call the tab base's overridables, which each tab fills in.
''' </summary>
Public Class tabRecordList
    Inherits tabTabBase

    Public Overrides ReadOnly Property TabPage() As Janus.Windows.UI.Tab.UITabPage
        Get
            Return tabMain
        End Get
    End Property

    ''' <summary>
    ''' The caption is the page key too: the one other code looks a tab up by.
    ''' </summary>
    Protected Sub New(ByVal argCaption As String)
        InitializeComponent()
        tabMain.Key = argCaption
        tabMain.Tag = argCaption
        tabMain.Text = argCaption
        tabMain.ToolTipText = argCaption
        lblTitle.Text = argCaption.Replace("&&", "&")

        Header.CenterText = lblTitle.Text
        Header.LeftText = Format(Now, "MMMM-dd-yyyy hh:mm:ss tt")
        Footer.CenterText = Application.ProductName

        tabMain.ContextMenuStrip = tabRightClick
        gridRecords.ContextMenuStrip = rightClick
    End Sub

    ''' <summary>
    ''' Asks before a delete; No is the default button.
    ''' </summary>
    Protected Shared Function ConfirmDelete(ByVal argWhat As String) As Boolean
        Return MessageBox.Show("Really delete the " & argWhat & "?", "Confirm Delete", MessageBoxButtons.YesNo, _
                               MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes
    End Function

    Public Overrides Sub RefreshTab()
        RefreshGrid()
    End Sub

    Public Overrides Function DoRightClick() As Boolean
        Return SelectedIDs(gridRecords).Count > 0
    End Function

    Public Overrides Sub NewTab()
        NewRecord()
    End Sub

    Public Overrides Sub PrintTab()
        PrintTabBase(lblTitle.Text, gridRecords, Header, Footer)
    End Sub

    Public Overrides Sub ExportTab()
        ExportToExcel()
    End Sub

    Public Overrides Sub SelectAllRecords()
        SelectAll(gridRecords)
    End Sub

    Private Sub gridRecords_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles gridRecords.RowDoubleClick
        EditTab()
    End Sub

    Private Sub toolNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolNew.Click
        NewRecord()
    End Sub

    Private Sub toolEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolEdit.Click
        EditTab()
    End Sub

    Private Sub toolDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolDelete.Click
        DeleteTab()
    End Sub

    Private Sub toolRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolRefresh.Click
        RefreshTab()
    End Sub

    Private Sub toolPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolPrint.Click
        PrintTab()
    End Sub

    Private Sub toolExportToExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolExportToExcel.Click
        ExportTab()
    End Sub

End Class
