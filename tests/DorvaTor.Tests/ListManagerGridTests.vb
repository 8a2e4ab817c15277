Imports System.Reflection
Imports System.Windows.Forms
Imports Janus.Windows.GridEX

''' <summary>The list managers' grids: rows from the database, the selected row's ID, in-grid edits
''' saved through the manager, the tab base's saved layout, and printing the list.</summary>
<Collection("User folder")>
Public Class ListManagerGridTests

    Friend Shared Function FriendMember(ByVal target As Object, ByVal name As String) As Object
        Dim flags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Dim p = target.GetType().GetProperty(name, flags)
        If p IsNot Nothing Then Return p.GetValue(target)
        Return target.GetType().GetField(name, flags).GetValue(target)
    End Function

    Friend Shared Function CallFriend(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, args)
    End Function

    ''' <summary>The program's culture (frmMain.objCulture), pointed at a fresh copy of the shipped database.</summary>
    Private Shared Function CultureOnFreshDatabase() As DorvaTor.Culture
        BaseDialogTests.MainWindowDatabase()
        Dim forms = GetType(DorvaTor.frmMain).Assembly.GetType("DorvaTor.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Return CType(FriendMember(forms.GetType().GetProperty("frmMain").GetValue(forms), "objCulture"), DorvaTor.Culture)
    End Function

    Private Shared Function Rows(ByVal connection As String, ByVal sql As String) As List(Of String)
        Dim list As New List(Of String)
        Dim data As New DorvaTor.DataAccess(connection)
        Dim rdr = data.blnExecuteSQL(sql)
        While rdr.Read()
            list.Add(rdr(0).ToString())
        End While
        rdr.Close()
        data.Close()
        Return list
    End Function

    Private Shared Function View(ByVal grid As GridEX) As DataGridView
        Return grid.Controls.OfType(Of DataGridView)().First()
    End Function

    <Fact>
    Public Sub PriorityManagerShowsTheRowsEditsTheSelectedIdAndSavesInGridEdits()
        Dim culture = CultureOnFreshDatabase()
        Dim data As New DorvaTor.DataAccess(culture.DatabaseConnString)
        data.blnExecuteSQL("INSERT INTO PRIORITY (ID, Priority, SortOrdinal) VALUES (""u1"", ""Urgent"", 2)")
        data.Close()
        Dim ids = Rows(culture.DatabaseConnString, "SELECT ID FROM PRIORITY ORDER BY SortOrdinal")
        Using frm As New DorvaTor.frmPriorityMgr(culture)
            frm.Show()
            Application.DoEvents()
            Dim grid = CType(FriendMember(frm, "gridManage"), GridEX)
            Assert.Equal(ids.Count, grid.RowCount)
            Assert.StartsWith("Manage", frm.Text)

            ' Edit opens the priority dialog on the selected row's ID (the hidden Cells(0)).
            grid.Row = 1
            Dim shownCode As String = Nothing
            Using timer As New Timer() With {.Interval = 100}
                AddHandler timer.Tick, Sub()
                                           For Each f In Application.OpenForms.OfType(Of DorvaTor.frmPriority)().ToList()
                                               shownCode = CType(FriendMember(f, "txtCode"), TextBox).Text
                                               f.Close()
                                           Next
                                       End Sub
                timer.Start()
                CallFriend(frm, "EditRecord")
            End Using
            Assert.Equal(Rows(culture.DatabaseConnString, "SELECT Priority FROM PRIORITY WHERE ID = """ & ids(1) & """")(0), shownCode)

            ' A cell typed in the grid goes into the bound row; the manager's save writes it.
            Dim v = View(grid)
            v.CurrentCell = v.Rows(1).Cells("Priority Code")
            v.BeginEdit(True)
            v.EditingControl.Text = "Right away"
            v.EndEdit()
            CallFriend(frm, "SaveAllData", False)
            Assert.Equal("Right away", Rows(culture.DatabaseConnString, "SELECT Priority FROM PRIORITY WHERE ID = """ & ids(1) & """")(0))
        End Using
    End Sub

    <Fact>
    Public Sub TabBaseRestoresTheSavedGroupingSortAndFilterAfterARefresh()
        Dim culture = CultureOnFreshDatabase()
        Dim data As New DorvaTor.DataAccess(culture.DatabaseConnString)
        data.blnExecuteSQL("INSERT INTO PRIORITY (ID, Priority, SortOrdinal) VALUES (""z1"", ""Later"", 90)")
        data.blnExecuteSQL("INSERT INTO PRIORITY (ID, Priority, SortOrdinal) VALUES (""z2"", ""Lowest"", 90)")
        data.Close()
        Using frm As New DorvaTor.frmPriorityMgr(culture), tab As New DorvaTor.tabTabBase()
            frm.Show()
            Application.DoEvents()
            Dim grid = CType(FriendMember(frm, "gridManage"), GridEX)
            grid.RootTable.Groups.Add(New GridEXGroup(grid.RootTable.Columns("Order")))
            grid.RootTable.SortKeys.Add(New GridEXSortKey(grid.RootTable.Columns("Priority Code"), Janus.Windows.GridEX.SortOrder.Descending))
            Dim filter As New GridEXFilterCondition()
            filter.AddCondition(New GridEXFilterCondition(grid.RootTable.Columns("Priority Code"), ConditionOperator.BeginsWith, "L"))
            grid.RootTable.ApplyFilter(filter)

            Dim groups As System.Collections.Specialized.StringCollection = Nothing
            Dim sort As String = Nothing
            tab.SaveGroupedColumnsToConfigFile(groups, grid)
            tab.SaveSortColumnToConfigFile(sort, grid)
            tab.RememberFilters(grid)

            ' The manager's refresh rebuilds the grid from the table, without groups, sort or filter.
            CallFriend(frm, "RefreshList")
            Assert.Equal(0, grid.RootTable.Groups.Count)
            Assert.True(grid.RecordCount > 2)

            tab.InitializeGroupedColumnsFromConfigFile(groups, grid)
            tab.InitializeSortColumnFromConfigFile(sort, grid)
            tab.RestoreFilters(grid)
            Dim shown As New List(Of String)
            For i As Integer = 0 To grid.RowCount - 1
                grid.Row = i
                Dim item = grid.SelectedItems(0)
                shown.Add(If(item.RowType = RowType.Record, item.GetRow.Cells("Priority Code").Text, "group"))
            Next
            Assert.Equal(New String() {"group", "Lowest", "Later"}, shown.ToArray())
            Assert.Equal("L", grid.FilterRow.Cells("Priority Code").Text)
        End Using
    End Sub

    <Fact>
    Public Sub PrintListPrintsEveryRowOfTheGridOnNumberedPages()
        Dim culture = CultureOnFreshDatabase()
        Dim data As New DorvaTor.DataAccess(culture.DatabaseConnString)
        For i As Integer = 1 To 120
            data.blnExecuteSQL("INSERT INTO PRIORITY (ID, Priority, SortOrdinal) VALUES (""p" & i & """, ""Level " & i & """, " & (100 + i) & ")")
        Next
        data.Close()
        Using frm As New DorvaTor.frmPriorityMgr(culture)
            frm.Show()
            Application.DoEvents()
            Dim doc = CType(FriendMember(frm, "GridEXPrintDocument1"), GridEXPrintDocument)
            Dim pages As New List(Of String)
            AddHandler doc.PrintPage, Sub(sender, e) pages.Add(doc.Page & "/" & doc.TotalPages)
            Using timer As New Timer() With {.Interval = 300}
                AddHandler timer.Tick, Sub()
                                           Dim preview = CType(FriendMember(frm, "PrintPreviewDialog1"), PrintPreviewDialog)
                                           If preview.Visible AndAlso pages.Count > 0 Then preview.Close()
                                       End Sub
                timer.Start()
                CallFriend(frm, "PrintList", "Priorities")
            End Using
            Assert.Equal("Priorities", doc.PageHeaderCenter)
            Assert.True(pages.Count > 1)
            Assert.Equal(Enumerable.Range(1, pages.Count).Select(Function(n) n & "/" & pages.Count).ToArray(), pages.ToArray())
        End Using
    End Sub

End Class
