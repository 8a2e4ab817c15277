Imports System.Reflection
Imports System.Windows.Forms

'The main window as the program starts it: its button bar and menus open the tabs and windows.
<Collection("User folder")>
Public Class MainWindowTests

    Friend Shared Function MainWindow() As DorvaTor.frmMain
        BaseDialogTests.MainWindowDatabase()
        Dim objForms As Object = GetType(DorvaTor.frmMain).Assembly.GetType("DorvaTor.My.MyProject").GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Return CType(objForms.GetType().GetProperty("frmMain").GetValue(objForms), DorvaTor.frmMain)
    End Function

    'Runs each click and returns the names of the windows it opened, closing them (modal ones as they open);
    'windows open before are left alone.
    Friend Shared Function WindowsOpenedBy(ByVal frm As Form, ByVal clicks As IEnumerable(Of Action)) As String
        Dim lstWindows As New List(Of String)
        Dim lstBefore As List(Of Form) = Application.OpenForms.Cast(Of Form)().ToList()
        Using objTimer As New Timer() With {.Interval = 200}
            AddHandler objTimer.Tick, Sub()
                                          For Each objForm As Form In Application.OpenForms.Cast(Of Form)().Except(lstBefore).ToList()
                                              If objForm.Modal Then lstWindows.Add(objForm.GetType().Name) : objForm.Close()
                                          Next
                                      End Sub
            objTimer.Start()
            For Each objClick As Action In clicks
                objClick()
                For Each objForm As Form In Application.OpenForms.Cast(Of Form)().Except(lstBefore).ToList()
                    If Not objForm.Modal Then lstWindows.Add(objForm.GetType().Name) : objForm.Close()
                Next
            Next
        End Using
        Return String.Join(" ", lstWindows)
    End Function

    <Fact>
    Public Sub ButtonBarItemsOpenTheirTabsAndWindows()
        Dim frm As DorvaTor.frmMain = MainWindow()
        Dim objClick As MethodInfo = GetType(DorvaTor.frmMain).GetMethod("buttonbarMain_ItemClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim bar As Janus.Windows.ButtonBar.ButtonBar = CType(frm.Controls.Find("buttonbarMain", True)(0), Janus.Windows.ButtonBar.ButtonBar)
        Dim tabs As Janus.Windows.UI.Tab.UITab = CType(frm.Controls.Find("tabMain", True)(0), Janus.Windows.UI.Tab.UITab)
        Dim lstClicks As New List(Of Action)
        For Each objGroup As Janus.Windows.ButtonBar.ButtonBarGroup In bar.Groups
            For Each objItem As Janus.Windows.ButtonBar.ButtonBarItem In objGroup.Items
                Dim objArgs As New Janus.Windows.ButtonBar.ItemEventArgs(objItem)
                lstClicks.Add(Sub() objClick.Invoke(frm, New Object() {bar, objArgs}))
            Next
        Next

        Dim strWindows As String = WindowsOpenedBy(frm, lstClicks)

        Assert.Equal("Notes|Documents|Clients|Hot Prospects List|Contact History|Listed|Expired Listings|Sold|Purchased|Custom|Calendar|Timeline|Task List|Completed Tasks|Appointments && Meetings|Phone Calls To Make|Emails To Send|Paperwork && Mailings|Reminders|Mailing Labels|Newsletters|Email Templates|Email|Income|Expenses|Commission|Commission This Month|Commission YTD|Commission Value|Form Editor",
                     String.Join("|", tabs.TabPages.Cast(Of Janus.Windows.UI.Tab.UITabPage)().Select(Function(p) p.Key)))
        ' Mapping, the tax rate settings, the seventeen reports (the feature sheet among them) and the PDF forms.
        Assert.Equal("frmMapping frmAccountingSettings" & String.Concat(Enumerable.Repeat(" frmReportViewer", 17)) & " frmPDFViewer", strWindows)
    End Sub

    <Fact>
    Public Sub ManageToolsAndHelpMenusOpenTheirWindows()
        Dim frm As DorvaTor.frmMain = MainWindow()
        Dim lstClicks As New List(Of Action)
        For Each strMenu As String In {"mnuManage", "mnuTools"}
            Dim objMenu As ToolStripMenuItem = CType(frm.MainMenuStrip.Items(strMenu), ToolStripMenuItem)
            For Each objItem As ToolStripMenuItem In objMenu.DropDownItems.OfType(Of ToolStripMenuItem)()
                lstClicks.Add(AddressOf objItem.PerformClick)
            Next
        Next
        For Each strItem As String In {"RegisterToolStripMenuItem", "mnuHelpAbout"}
            Dim objItem As ToolStripItem = CType(frm.MainMenuStrip.Items("mnuHelp"), ToolStripMenuItem).DropDownItems(strItem)
            lstClicks.Add(AddressOf objItem.PerformClick)
        Next

        Assert.Equal("frmContactMgr frmClientGroupMgr frmMasterClientTasksMgr frmTaskTypeMgr frmPriorityMgr frmSeverityMgr frmTemplateTypeMgr frmMailingListMgr frmCountryMgr frmProvinceMgr frmNeighbourhoodLevel1Mgr frmAccountMgr frmAccountingPeriodMgr frmStandardFeesMgr frmSettings frmMortgageCalculator frmRegister frmHelpAbout",
                     WindowsOpenedBy(frm, lstClicks))
    End Sub

    'Card View, enabled for the e-mail tab, is disabled when the last tab closes: no click reaches a missing tab.
    <Fact>
    Public Sub CardViewIsDisabledWhenTheLastTabCloses()
        Dim frm As DorvaTor.frmMain = MainWindow()
        Dim bar As Janus.Windows.ButtonBar.ButtonBar = CType(frm.Controls.Find("buttonbarMain", True)(0), Janus.Windows.ButtonBar.ButtonBar)
        Dim tabs As Janus.Windows.UI.Tab.UITab = CType(frm.Controls.Find("tabMain", True)(0), Janus.Windows.UI.Tab.UITab)
        GetType(DorvaTor.frmMain).GetMethod("buttonbarMain_ItemClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, New Object() {bar, New Janus.Windows.ButtonBar.ItemEventArgs(bar.Groups("Marketing").Items("Email"))})
        Dim objCardView As ToolStripItem = CType(frm.MainMenuStrip.Items("mnuView"), ToolStripMenuItem).DropDownItems("CardViewToolStripMenuItem")
        Assert.True(objCardView.Enabled)

        For Each objPage As Janus.Windows.UI.Tab.UITabPage In tabs.TabPages.Cast(Of Janus.Windows.UI.Tab.UITabPage)().ToList()
            GetType(DorvaTor.frmMain).GetMethod("tabMain_TabClosed", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, New Object() {tabs, New Janus.Windows.UI.Tab.TabEventArgs(objPage)})
        Next

        Assert.False(objCardView.Enabled)
        objCardView.PerformClick()
    End Sub

End Class
