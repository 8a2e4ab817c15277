''' <summary>
''' Base of the modal add/edit dialogs. It keeps the dialog's mode, captions the window after the
''' item it edits ("Add New Client Group", "Edit Client Group") and holds the error and hint
''' providers the field validation writes to. Each dialog overrides Save.
''' </summary>
Public Class dlgBaseDialog
    Inherits System.Windows.Forms.Form

    Private mMode As Enumerations.DialogMode = Enumerations.DialogMode.NewRecord
    Protected Friend WithEvents ErrorProvider1 As New ErrorProvider
    Protected Friend WithEvents InfoProvider As New ErrorProvider

    Public Sub New()
        ErrorProvider1.ContainerControl = Me
        InfoProvider.ContainerControl = Me
        InfoProvider.Icon = SystemIcons.Information
    End Sub

    Public Sub New(ByVal argMode As Enumerations.DialogMode, ByVal argItemName As String)
        Me.New()
        mMode = argMode
        If argMode = Enumerations.DialogMode.NewRecord Then
            Me.Text = "Add New " & argItemName
        Else
            Me.Text = "Edit " & argItemName
        End If
    End Sub

    Public Property Mode() As Enumerations.DialogMode
        Get
            Return mMode
        End Get
        Set(ByVal value As Enumerations.DialogMode)
            mMode = value
        End Set
    End Property

    Protected Overridable Function Save() As Boolean
        Return False
    End Function

    'Under Mono a button's DialogResult closes the modal dialog before the button's Click handler
    'runs, so the dialog would ask to save what OK is about to save, and save it twice. OK buttons
    'give the dialog their result after their Click handlers instead, as on Windows. Cancel buttons
    'leave it to their Click handlers, which close the dialog, so its save question comes once.
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        GiveOKAfterClick(Me)
        MyBase.OnLoad(e)
    End Sub

    Private Sub GiveOKAfterClick(ByVal argParent As Control)
        For Each objControl As Control In argParent.Controls
            Dim objButton As Button = TryCast(objControl, Button)
            If objButton IsNot Nothing AndAlso objButton.DialogResult = DialogResult.OK Then
                objButton.DialogResult = DialogResult.None
                AddHandler objButton.Click, Sub() If DialogResult = DialogResult.None Then DialogResult = DialogResult.OK
            ElseIf objButton IsNot Nothing AndAlso objButton.DialogResult = DialogResult.Cancel Then
                objButton.DialogResult = DialogResult.None
            End If
            GiveOKAfterClick(objControl)
        Next
    End Sub

    'Mono validates the fields when a window closes and refuses the closing when one fails its
    'check; Windows doesn't for a modal dialog, whose Cancel buttons close it whatever the fields
    'hold. The dialog's own Closing handlers still decide.
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        If Modal Then e.Cancel = False
        MyBase.OnClosing(e)
    End Sub
End Class
