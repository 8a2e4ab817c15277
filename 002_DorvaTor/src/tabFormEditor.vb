' Hosts a contract editor control inside a tab and fills a client combo box from the CUSTOMER
' table. Client selection, clear, reset and print all pass to the IContract object given to the
' constructor. The constructor fills the combo and mobjClientIDs together, then sets
' m_blnDoneLoading so selection events raised during that fill are ignored.
#Region " Imports "

Option Explicit On
Option Strict On
Imports System.Drawing.Printing
Imports DataDynamics.ActiveReports
Imports FormsContracts

#End Region

Public Class tabFormEditor
    Inherits tabTabBase

#Region " TabPage Declarations "

    Private mstrConnString As String
    Private Const TABSAVEMESSAGE As String = "Notes Saved"
    Private Const TABERRORMESSAGE As String = "Error: "

#End Region

#Region " Tab Overides "

    ''' <summary>
    ''' Stays False until the constructor ends, so SelectedIndexChanged events raised while
    ''' cboClients is being filled do nothing.
    ''' </summary>
    Private m_blnDoneLoading As Boolean = False

    ''' <summary>
    ''' Holds client IDs that the selection handler reads at cboClients.SelectedIndex, so its order
    ''' must match the combo's items.
    ''' </summary>
    Private mobjClientIDs As New ArrayList
    Private mobjContract As IContract

#Region " Required Tab Procedures "

    Public Overrides ReadOnly Property TabPage() As Janus.Windows.UI.Tab.UITabPage
        Get
            Return Me.tabMain
        End Get
    End Property

    Public Overrides Sub SaveTab()
    End Sub

#End Region

#Region " Form Code "

    Private Sub cboClient_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboClients.SelectedIndexChanged
        If Not m_blnDoneLoading Then
            Exit Sub
        End If

        ' Turns the selected combo position into its client ID and asks the contract to reload
        ' data for that client.
        mobjContract.RefreshDataForSpecificClient(CType(mobjClientIDs.Item(cboClients.SelectedIndex), String))
    End Sub

    Private Sub btnClearAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearAll.Click
        mobjContract.ClearAllFields()
    End Sub

#End Region

#Region " Constructors "


    Public Sub New(ByRef ContractUI As IContract)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.Header.CenterText = "Contract"

        Me.Footer.CenterText = "©  2008 Torsavex Software Development."

        Me.tabMain.ContextMenuStrip = Me.tabRightClick

        mobjContract = ContractUI

        'This is the titlebar of the tab.
        lblTitle.Text = ContractUI.Title

        ' The contract object must also be a Windows Forms Control, because CType throws if it
        ' cannot make that conversion.
        panelMain.Controls.Add(CType(ContractUI, System.Windows.Forms.Control))

        Dim objBusinessObject As New BusinessObject(frmMain.objCulture, "CUSTOMER", frmMain.objCulture.DatabaseConnString)

        ' Shows each client as "LastName, FirstName" sorted by last name, then first name, while
        ' the ID column goes into mobjClientIDs.
        objBusinessObject.InitListUI("SELECT ID, LastName & ', ' & FirstName As ClientName FROM CUSTOMER ORDER BY LastName, FirstName;", "ClientName",
                                     cboClients, mobjClientIDs, frmMain.objCulture.DatabaseConnString, True)

        objBusinessObject = Nothing

        ' Set last so that only user selections made after loading reach the contract.
        m_blnDoneLoading = True

    End Sub

#End Region

#End Region

#Region " Toolbar Methods "

    Private Sub Print()

        ' Sizes the preview window to this tab's bounds.
        Dim rectangle As Rectangle = Me.Bounds

        PrintPreviewDialog1.SetDesktopBounds(rectangle.Left, rectangle.Top, rectangle.Width, rectangle.Height)

        PrintPreviewDialog1.UseAntiAlias = True

        PrintPreviewDialog1.Document = Me.PrintDocument1

        Me.GridEXPrintDocument1.DocumentName = "Notes"

        ' A printer error shows a warning and closes the preview instead of propagating.
        Try
            PrintPreviewDialog1.ShowDialog(Me)
        Catch ex As System.Drawing.Printing.InvalidPrinterException
            MessageBox.Show("An error occurred while attempting to print: " & ex.Message, "Printing Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            PrintPreviewDialog1.Close()

        End Try

    End Sub


    Private Sub toolPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolPrint.Click

        Dim objReportViewer As frmReportViewer

        ' Prints the report that the contract builds and shows it in a modeless viewer.
        objReportViewer = New frmReportViewer(False, False, mobjContract.GetReport(), "Document", True, False)
        objReportViewer.Show()

    End Sub

#End Region


    Public Overrides ReadOnly Property CardViewImplemented() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Sub CardView()
    End Sub

    Public Overrides Sub DefaultView()
    End Sub

    Private Sub toolReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolReset.Click
        mobjContract.ResetAllFieldsToDefaultValues()
    End Sub
End Class
