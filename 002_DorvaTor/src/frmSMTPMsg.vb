''' <summary>
''' Shows an email message in an editable compose form and sends it after checking the fields. The
''' constructor copies the recipient, subject and body from the passed message into the controls,
''' using the HTML editor or the plain text box depending on whether the message is HTML, and keeps
''' the message object. The Send button checks recipients, subject and body, writes the edited
''' values back into that object, and closes the form only when its send call reports success.
''' </summary>
Public Class frmSMTPMsg
    ''' <summary>
    ''' Set at the end of the constructor; Send reads IsHTMLEmail from it and writes the edits back
    ''' into it.
    ''' </summary>
    Private mEmailMessage As EmailMessage

    Public Sub New(ByVal EmailMessageObject As EmailMessage, ByVal CC As String, ByVal BCC As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        txtTo.Text = EmailMessageObject.Recipient
        txtCC.Text = CC
        txtBCC.Text = BCC
        txtSubject.Text = EmailMessageObject.Subject
        ' The hidden control is emptied so only the visible one holds body text.
        If EmailMessageObject.IsHTMLEmail Then
            txtBody.Visible = False
            txtBody.Text = ""
            htmlEditor.Visible = True
            htmlEditor.InnerHtml = EmailMessageObject.Body
        Else
            htmlEditor.Visible = False
            htmlEditor.InnerHtml = ""
            txtBody.Visible = True
            txtBody.Text = EmailMessageObject.Body
        End If
        mEmailMessage = EmailMessageObject
    End Sub

    Private Sub toolSend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolSend.Click
        ' A single filled To, CC or BCC field is enough to pass this check.
        If txtTo.Text.Length = 0 And txtBCC.Text.Length = 0 And txtCC.Text.Length = 0 Then
            MessageBox.Show("No recipients are specified. Type an email address in either the To, CC, or BCC fields.", "No Recipients", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf txtSubject.Text.Length = 0 Then
            MessageBox.Show("Type a subject for this email message.", "No Subject", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf (mEmailMessage.IsHTMLEmail AndAlso String.IsNullOrEmpty(htmlEditor.InnerHtml)) OrElse (Not mEmailMessage.IsHTMLEmail AndAlso txtBody.Text.Length = 0) Then
            MessageBox.Show("Type a body for this email message.", "No Body", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If mEmailMessage.IsHTMLEmail Then
                mEmailMessage.Body = htmlEditor.InnerHtml
            Else
                mEmailMessage.Body = txtBody.Text
            End If
            mEmailMessage.Subject = txtSubject.Text
            ' Semicolon separators become commas, so "a@x;b@y" becomes "a@x,b@y".
            mEmailMessage.Recipient = txtTo.Text.Replace(";", ",")
            mEmailMessage.CC = txtCC.Text.Replace(";", ",")
            mEmailMessage.BCC = txtBCC.Text.Replace(";", ",")

            ' If sending fails, the form stays open and keeps the edits.
            If mEmailMessage.SendWeb() Then
                Me.Close()
            End If
        End If
    End Sub

End Class
