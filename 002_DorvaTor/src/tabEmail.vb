' Hosts an embedded Outlook view inside a tab page, with a tree of the user's mail folders beside
' it. The constructor gets the MAPI namespace, fills the tree by walking the folders recursively,
' then opens the Inbox in the Messages view. Selecting a tree node points the Outlook control at
' that folder and switches what the New toolbar button creates, through the shared mNewAction
' field. The other toolbar and context-menu handlers each pass straight through to one ctlOutlook
' command.
Option Explicit On 

Imports System.Collections
Imports Microsoft.Office.Interop
Imports System.ComponentModel


Public Class tabEmail
    Inherits tabTabBase
#Region "Member Variables"
    Private m_dataSet As DataSet
    Private m_valueListDataSet As DataSet
    Private m_dataAdapter As System.Data.OleDb.OleDbDataAdapter
    Private m_valueListDataAdapter As System.Data.OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Set to True only when the constructor's Try block finishes without an exception.
    ''' </summary>
    Private m_blnDoneLoading As Boolean = False
    ''' <summary>
    ''' The MAPI namespace is assigned in the constructor. InitializeOutlookFolders reads
    ''' CurrentUser and Folders from it, so it must be set before that call.
    ''' </summary>
    Private m_NS As Microsoft.Office.Interop.Outlook.NameSpace

    ''' <summary>
    ''' Written by InitializeMailView and treeFolders_AfterSelect, and read by toolNew_Click to pick
    ''' which kind of item the New button opens.
    ''' </summary>
    Private mNewAction As Enumerations.OutlookNewCommandAction

    ''' <summary>
    ''' Key of the tree's root node. It is used to find that node again after the tree is built and
    ''' to ignore clicks on it. Folder nodes are keyed by their folder path instead.
    ''' </summary>
    Private Const ROOTGUID As String = "{CDFD8A23-6282-40a7-9506-4E911699765D} Root"
    ''' <summary>
    ''' Image indexes for the well-known folder names. GetFolderImage and treeFolders_AfterSelect
    ''' look images up by these numbers.
    ''' </summary>
    Private Const INBOXPIC As Integer = 2
    Private Const JUNKEMAILPIC As Integer = 9
    Private Const OUTBOXPIC As Integer = 5
    Private Const SENTITEMSPIC As Integer = 4
    Private Const SEARCHFOLDERSPIC As Integer = 10
    Private Const DRAFTSPIC As Integer = 6
    Private Const DELETEDITEMSPIC As Integer = 7
    Private Const CALENDARPIC As Integer = 3
    Private Const CONTACTSPIC As Integer = 12
    Private Const TASKSPIC As Integer = 15
    Private Const NOTESPIC As Integer = 14
    Private Const DEFAULTPIC As Integer = 1
    Private Const JOURNALPIC As Integer = 17
#End Region


    ''' <summary>
    ''' Returns the designer's tabMain. The constructor attaches the right-click menu through this
    ''' property.
    ''' </summary>
    Public Overrides ReadOnly Property TabPage() As Janus.Windows.UI.Tab.UITabPage
        Get
            Return tabMain
        End Get
    End Property
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ctlOutlook.Dock = DockStyle.Fill
        TabPage.ContextMenuStrip = tabRightClick

        Header.CenterText = "Email"
        ' Shows the load time with the full month name and a 12-hour clock with AM/PM.
        Header.LeftText = Format(Now, "MMMM-dd-yyyy hh:mm:ss tt")
        Header.RightText = ""
        Footer.LeftText = ""
        Footer.CenterText = "© Contoso Ltd. www.contoso.example"

        ' Any failure while connecting to Outlook or building the views ends the constructor here.
        ' The exception is swallowed and m_blnDoneLoading stays False.
        Try
            ' The MAPI namespace gives access to the current user and the folder hierarchy.
            m_NS = My.Application.mobjOutlookApp.GetNamespace("MAPI")
            InitializeOutlookFolders()
            InitializeMailView()


        Catch ex As Exception

            Exit Sub
        End Try

        m_blnDoneLoading = True
    End Sub

    Public Overrides ReadOnly Property CardViewImplemented() As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Sub RefreshTab()
    End Sub



    ''' <summary>
    ''' Opens the Messages view of the Inbox with its groups collapsed, and sets the New button to
    ''' create mail. These are the same New settings that treeFolders_AfterSelect uses for mail
    ''' folders.
    ''' </summary>
    Private Sub InitializeMailView()


        ctlOutlook.View = "Messages"

        ctlOutlook.Folder = "Inbox"
        ctlOutlook.CollapseAllGroups()

        'Below is executed when the email form is first instantiated.

        mNewAction = Enumerations.OutlookNewCommandAction.NewMailMessage
        toolNew.Text = "New"
        toolNew.Image = ImageList1.Images(4)
        toolNew.ToolTipText = "New Mail Message"

    End Sub

    ''' <summary>
    ''' Rebuilds the tree from scratch. It adds a root labelled with the user's name, fills it
    ''' recursively, then expands it.
    ''' </summary>
    Private Sub InitializeOutlookFolders()
        treeFolders.Nodes.Clear()


        Try
            Dim root As TreeNode


            Dim userName As String = m_NS.CurrentUser.Name
            root = treeFolders.Nodes.Add(ROOTGUID, "Mailbox: " & userName, 0)
            AddChildren(root, m_NS.Folders)
        Catch ex As Exception
            ' If this fails before the root is added, the tree holds only this text node. The
            ' lookup below then finds no root and skips expanding.
            treeFolders.Nodes.Add("Cannot Retrieve Outlook Folders")
        End Try
        Dim rootNode As TreeNode = treeFolders.Nodes(ROOTGUID)
        If rootNode IsNot Nothing Then
            ' Expands the first store under the root and then every node beneath the root.
            If rootNode.FirstNode IsNot Nothing Then rootNode.FirstNode.ExpandAll()
            rootNode.ExpandAll()
        End If


    End Sub

    ''' <summary>
    ''' Works depth-first: each folder becomes a node keyed by its FolderPath and labelled with its
    ''' Name, and then its own subfolders are added under it. An exception stops only the current
    ''' level. Nodes added before it remain, the error text goes at the tree's top level, and the
    ''' caller's loop carries on.
    ''' </summary>
    Private Sub AddChildren(ByVal root As TreeNode, ByVal list As Microsoft.Office.Interop.Outlook.Folders)
        Try
            For Each folder As Microsoft.Office.Interop.Outlook.MAPIFolder In list
                Dim added As TreeNode = root.Nodes.Add(folder.FolderPath(), folder.Name(), GetFolderImage(folder.Name))
                AddChildren(added, folder.Folders)
            Next folder
        Catch ex As Exception
            treeFolders.Nodes.Add("Cannot Retrieve Outlook Folders")

        End Try
    End Sub
    ''' <summary>
    ''' Matches the exact, case-sensitive display name. For example, "Sent Items" gives 4, while an
    ''' unlisted name such as "Archive" gets the generic image 1.
    ''' </summary>
    Private Function GetFolderImage(ByVal FolderName As String) As Integer
        Select Case FolderName
            Case "Inbox"
                Return 2
            Case "Junk E-mail"
                Return 9
            Case "Outbox"
                Return 5
            Case "Sent Items"
                Return 4
            Case "Search Folders"
                Return SEARCHFOLDERSPIC
            Case "Drafts"
                Return 6
            Case "Deleted Items"
                Return 7
            Case "Calendar"
                Return 3
            Case "Contacts"
                Return 12
            Case "Tasks"
                Return 15
            Case "Notes"
                Return 14
            Case "Journal"
                Return 17
            Case Else
                Return 1 'Generic folder Icon.
        End Select
    End Function

    ''' <summary>
    ''' Creates whatever item type the last folder selection chose. Before any selection, that is a
    ''' mail message.
    ''' </summary>
    Private Sub toolNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolNew.Click
        Select Case mNewAction
            Case Enumerations.OutlookNewCommandAction.NewMailMessage
                ctlOutlook.NewMessage()
            Case Enumerations.OutlookNewCommandAction.NewAppointment
                ctlOutlook.NewAppointment()
            Case Enumerations.OutlookNewCommandAction.NewContact
                ctlOutlook.NewContact()
            Case Enumerations.OutlookNewCommandAction.NewDistributionList
                ctlOutlook.NewDistributionList()
            Case Enumerations.OutlookNewCommandAction.NewMeetingRequest
                ctlOutlook.NewMeetingRequest()
            Case Enumerations.OutlookNewCommandAction.NewNote
                ctlOutlook.NewNote()
            Case Enumerations.OutlookNewCommandAction.NewTask
                ctlOutlook.NewTask()
            Case Enumerations.OutlookNewCommandAction.NewJournal
                ctlOutlook.NewJournalEntry()
        End Select

    End Sub

    Private Sub toolSendReceive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolSendReceive.Click
        ctlOutlook.SendAndReceive()

    End Sub

    Private Sub toolPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolPrint.Click
        ctlOutlook.PrintItem()

    End Sub

    Private Sub buttonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonDelete.Click
        ctlOutlook.Delete()

    End Sub

    Private Sub toolMoveToFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolMoveToFolder.Click
        ctlOutlook.MoveItem()

    End Sub

    ''' <summary>
    ''' Copies the image index so that a selected node keeps its folder icon. It then picks the New
    ''' action from the node's text and finally opens the folder. For example, selecting "Calendar"
    ''' sets NewAppointment, image 3 and the tooltip "New Appointment". After that, the control is
    ''' pointed at the Calendar node's folder path.
    ''' </summary>
    Private Sub treeFolders_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeFolders.AfterSelect
        e.Node.SelectedImageIndex = e.Node.ImageIndex

        ' The root is not an Outlook folder and has no folder path to open.
        If e.Node.Name = ROOTGUID Then Exit Sub    'Just ignore if root node selected.

        ' Any folder name not listed, such as a user-created folder, falls back to the mail
        ' settings.
        Select Case e.Node.Text
            Case "Inbox", "Junk E-mail", "Outbox", "Sent Items", "Search Folders", "Drafts", "Deleted Items"
                mNewAction = Enumerations.OutlookNewCommandAction.NewMailMessage
                toolNew.Image = ImageList1.Images(4)
                toolNew.ToolTipText = "New Mail Message"
            Case "Calendar"
                mNewAction = Enumerations.OutlookNewCommandAction.NewAppointment
                toolNew.Image = ImageList1.Images(3)
                toolNew.ToolTipText = "New Appointment"
            Case "Contacts"
                mNewAction = Enumerations.OutlookNewCommandAction.NewContact
                toolNew.Image = ImageList1.Images(CONTACTSPIC)
                toolNew.ToolTipText = "New Contact"
            Case "Tasks"
                mNewAction = Enumerations.OutlookNewCommandAction.NewTask
                toolNew.Image = ImageList1.Images(TASKSPIC)
                toolNew.ToolTipText = "New Task"
            Case "Notes"
                mNewAction = Enumerations.OutlookNewCommandAction.NewNote
                toolNew.Image = ImageList1.Images(NOTESPIC)
                toolNew.ToolTipText = "New Note"
            Case "Journal"
                mNewAction = Enumerations.OutlookNewCommandAction.NewJournal
                toolNew.Image = ImageList1.Images(JOURNALPIC)
                toolNew.ToolTipText = "New Journal Entry"
            Case Else
                mNewAction = Enumerations.OutlookNewCommandAction.NewMailMessage
                toolNew.Image = ImageList1.Images(4)
                toolNew.ToolTipText = "New Mail Message"

        End Select
        ' Errors from switching folders are swallowed. The New button has already been updated
        ' even if the view does not change.
        Try
            ' The node's Name holds the FolderPath stored by AddChildren.
            ctlOutlook.Folder = e.Node.Name
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Each context-menu item calls its ctlOutlook command directly, whatever mNewAction is set to.
    ''' </summary>
    Private Sub MailMessageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MailMessageToolStripMenuItem.Click
        ctlOutlook.NewMessage()

    End Sub

    Private Sub FolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FolderToolStripMenuItem.Click

    End Sub

    Private Sub AppointmentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AppointmentToolStripMenuItem.Click
        ctlOutlook.NewAppointment()
    End Sub

    Private Sub MeetingRequestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MeetingRequestToolStripMenuItem.Click
        ctlOutlook.NewMeetingRequest()

    End Sub

    Private Sub ContactToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContactToolStripMenuItem.Click
        ctlOutlook.NewContact()

    End Sub

    Private Sub DistributionListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DistributionListToolStripMenuItem.Click
        ctlOutlook.NewDistributionList()

    End Sub

    Private Sub TaskToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskToolStripMenuItem.Click
        ctlOutlook.NewTask()

    End Sub

    Private Sub JournalEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JournalEntryToolStripMenuItem.Click
        ctlOutlook.NewJournalEntry()
    End Sub

    Private Sub NoteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoteToolStripMenuItem.Click
        ctlOutlook.NewNote()

    End Sub

    ''' <summary>
    ''' Opens the Outlook control's advanced search.
    ''' </summary>
    Private Sub toolFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolFind.Click
        ctlOutlook.AdvancedFind()

    End Sub

    ''' <summary>
    ''' The Handles clause binds this to toolForward. The next two handlers are bound in the same
    ''' way to toolReply and toolReplyAll.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolForward.Click
        ctlOutlook.Forward()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolReply.Click
        ctlOutlook.Reply()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolReplyAll.Click
        ctlOutlook.ReplyAll()
    End Sub
End Class
