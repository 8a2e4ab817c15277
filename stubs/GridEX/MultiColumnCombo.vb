' Replacement for the Janus GridEX multi-column combo box (Janus.Windows.GridEX.EditControls.MultiColumnCombo),
' built on a ComboBox whose drop-down draws the DataTable's columns side by side.
Imports System.Windows.Forms

Namespace EditControls

    Public Class MultiColumnCombo
        Inherits UserControl

        Private WithEvents mCombo As New ComboBox
        Private mDataSource As Object
        Private mDisplayMember As String = ""
        Private mValueMember As String = ""

        Public Sub New()
            mCombo.Dock = DockStyle.Fill
            mCombo.DropDownStyle = ComboBoxStyle.DropDownList
            mCombo.DrawMode = DrawMode.OwnerDrawFixed
            Controls.Add(mCombo)
            DropDownList = New MultiColumnComboDropDown(Me)
            Height = mCombo.Height
        End Sub

        Public ReadOnly Property DropDownList() As MultiColumnComboDropDown
        Public ReadOnly Property ControlStyle() As New MultiColumnComboControlStyle
        Public Property DesignTimeLayout() As GridEXLayout
        Public Property TextAlignment() As TextAlignment

        ''' <summary>A DataTable (or DataView) whose rows are the items.</summary>
        Public Property DataSource() As Object
            Get
                Return mDataSource
            End Get
            Set(ByVal value As Object)
                mDataSource = value
                Fill()
            End Set
        End Property

        Public Property DisplayMember() As String
            Get
                Return mDisplayMember
            End Get
            Set(ByVal value As String)
                mDisplayMember = If(value, "")
                mCombo.Refresh()
            End Set
        End Property

        Public Property ValueMember() As String
            Get
                Return mValueMember
            End Get
            Set(ByVal value As String)
                mValueMember = If(value, "")
            End Set
        End Property

        Friend ReadOnly Property Rows() As List(Of DataRowView)
            Get
                Dim list As New List(Of DataRowView)
                For Each item As Object In mCombo.Items
                    list.Add(CType(item, DataRowView))
                Next
                Return list
            End Get
        End Property

        Private Sub Fill()
            mCombo.Items.Clear()
            Dim view As DataView = Nothing
            If TypeOf mDataSource Is DataTable Then view = CType(mDataSource, DataTable).DefaultView
            If TypeOf mDataSource Is DataView Then view = CType(mDataSource, DataView)
            If view Is Nothing Then Return
            For Each drv As DataRowView In view
                mCombo.Items.Add(drv)
            Next
        End Sub

        Public Property SelectedIndex() As Integer
            Get
                Return mCombo.SelectedIndex
            End Get
            Set(ByVal value As Integer)
                mCombo.SelectedIndex = value
            End Set
        End Property

        Public Property SelectedItem() As Object
            Get
                Return mCombo.SelectedItem
            End Get
            Set(ByVal value As Object)
                mCombo.SelectedItem = value
            End Set
        End Property

        ''' <summary>The selected row's ValueMember value; setting it selects the row that holds it.</summary>
        Public Property Value() As Object
            Get
                Dim drv As DataRowView = TryCast(mCombo.SelectedItem, DataRowView)
                If drv Is Nothing OrElse mValueMember = "" Then Return Nothing
                Return drv(mValueMember)
            End Get
            Set(ByVal value As Object)
                For i As Integer = 0 To mCombo.Items.Count - 1
                    Dim drv As DataRowView = CType(mCombo.Items(i), DataRowView)
                    If mValueMember <> "" AndAlso value IsNot Nothing AndAlso Object.Equals(drv(mValueMember).ToString(), value.ToString()) Then
                        mCombo.SelectedIndex = i
                        Return
                    End If
                Next
                mCombo.SelectedIndex = -1
            End Set
        End Property

        Public Overrides Property Text() As String
            Get
                Dim drv As DataRowView = TryCast(mCombo.SelectedItem, DataRowView)
                If drv Is Nothing Then Return ""
                Return ItemText(drv)
            End Get
            Set(ByVal value As String)
                If String.IsNullOrEmpty(value) Then mCombo.SelectedIndex = -1 : Return
                For i As Integer = 0 To mCombo.Items.Count - 1
                    If ItemText(CType(mCombo.Items(i), DataRowView)) = value Then mCombo.SelectedIndex = i : Return
                Next
            End Set
        End Property

        Private Function ItemText(ByVal drv As DataRowView) As String
            If mDisplayMember = "" OrElse Not drv.Row.Table.Columns.Contains(mDisplayMember) Then Return drv.Row(0).ToString()
            Return drv(mDisplayMember).ToString()
        End Function

        Private Sub mCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mCombo.SelectedIndexChanged
            OnTextChanged(EventArgs.Empty)
        End Sub

        Private Sub mCombo_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles mCombo.DropDown
            mCombo.DropDownWidth = Math.Max(Width, DropDownList.Width)
        End Sub

        ''' <summary>The box shows the display text; the drop-down shows each DropDownList column that names a data column, side by side.</summary>
        Private Sub mCombo_DrawItem(ByVal sender As Object, ByVal e As DrawItemEventArgs) Handles mCombo.DrawItem
            e.DrawBackground()
            If e.Index < 0 OrElse e.Index >= mCombo.Items.Count Then Return
            Dim drv As DataRowView = CType(mCombo.Items(e.Index), DataRowView)
            Dim fore As Color = If((e.State And DrawItemState.Selected) <> 0, SystemColors.HighlightText, If(ControlStyle.WindowTextColor.IsEmpty, e.ForeColor, ControlStyle.WindowTextColor))
            Using brush As New SolidBrush(fore)
                Dim x As Integer = e.Bounds.Left
                Dim shown As Boolean = False
                If (e.State And DrawItemState.ComboBoxEdit) = 0 Then
                    For i As Integer = 0 To DropDownList.Columns.Count - 1
                        Dim col As GridEXColumn = DropDownList.Columns(i)
                        If Not col.Visible OrElse col.DataMember = "" OrElse Not drv.Row.Table.Columns.Contains(col.DataMember) OrElse col.DataMember = mValueMember Then Continue For
                        e.Graphics.DrawString(drv(col.DataMember).ToString(), e.Font, brush, New RectangleF(x, e.Bounds.Top, col.Width, e.Bounds.Height))
                        x += col.Width
                        shown = True
                    Next
                End If
                If Not shown Then e.Graphics.DrawString(ItemText(drv), e.Font, brush, e.Bounds.Left, e.Bounds.Top)
            End Using
        End Sub
    End Class

    ''' <summary>The drop-down list of a MultiColumnCombo: its columns (made when first asked for) and rows.</summary>
    Public Class MultiColumnComboDropDown
        Private ReadOnly mOwner As MultiColumnCombo

        Friend Sub New(ByVal owner As MultiColumnCombo)
            mOwner = owner
            Columns = New GridEXColumnCollection(Nothing, True)
        End Sub

        Public ReadOnly Property Columns() As GridEXColumnCollection
        Public Property Width() As Integer = 400

        Public ReadOnly Property RecordCount() As Integer
            Get
                Return mOwner.Rows.Count
            End Get
        End Property
    End Class

    Public Class MultiColumnComboControlStyle
        Public Property WindowColor() As Color = Color.Empty
        Public Property WindowTextColor() As Color = Color.Empty
    End Class

End Namespace
