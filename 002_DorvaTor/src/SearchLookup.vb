''' <summary>
''' A search box user control that suggests entries from a caller's autocomplete collection and
''' starts with the tab's current FilterText; on Enter or on losing focus it writes its text back to
''' that tab's FilterText and destroys its own window handle.
''' </summary>
Public Class SearchLookup : Inherits System.Windows.Forms.UserControl
	Private mcolAutoCompleteStrings As New Windows.Forms.AutoCompleteStringCollection()
	Private mobjTab As tabTabBase

	Public Sub New(ByVal argCompleteSource As AutoCompleteStringCollection, ByRef objTab As tabTabBase)
		'This call is required by the Windows Form Designer.
		Me.InitializeComponent()

		'Add any initialization after the InitializeComponent() call.
		Me.mcolAutoCompleteStrings = argCompleteSource
		Me.txtSearch.AutoCompleteCustomSource = Me.mcolAutoCompleteStrings
		Me.txtSearch.Text = objTab.FilterText
		mobjTab = objTab
	End Sub

	Private Sub frmClientSearch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' Focus goes to the box on load so typing lands there at once.
		txtSearch.Select()
	End Sub

	Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
		' Character 13 is the carriage return that Enter sends.
		If Asc(e.KeyChar) = 13 Then
			mobjTab.FilterText = Me.txtSearch.Text
			Me.DestroyHandle()
		End If
	End Sub

	Private Sub txtSearch_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.Leave
		mobjTab.FilterText = Me.txtSearch.Text
		Me.DestroyHandle()
	End Sub
End Class
