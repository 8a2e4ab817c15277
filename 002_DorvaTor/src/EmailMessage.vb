Option Strict On

Imports System.Net.Mail
Imports Microsoft.Office.Interop

''' <summary>
''' Holds one outgoing email and delivers it either through the local Outlook installation or
''' over SMTP using the program's server settings.
''' </summary>
Public Class EmailMessage

    Private mblnIsHTMLEmail As Boolean

    Private mstrSubject, mstrFrom, mstrRecipient, mstrCC, mstrBCC, mstrBody As String

    Public Property IsHTMLEmail() As Boolean
        Get
            Return mblnIsHTMLEmail
        End Get
        Set(ByVal Value As Boolean)
            mblnIsHTMLEmail = Value
        End Set
    End Property

    Public Property Subject() As String
        Get
            Return mstrSubject
        End Get
        Set(ByVal Value As String)
            mstrSubject = Value
        End Set
    End Property

    Public Property From() As String
        Get
            Return mstrFrom
        End Get
        Set(ByVal Value As String)
            mstrFrom = Value
        End Set
    End Property

    Public Property Recipient() As String
        Get
            Return mstrRecipient
        End Get
        Set(ByVal Value As String)
            mstrRecipient = Value
        End Set
    End Property

    Public Property CC() As String
        Get
            Return mstrCC
        End Get
        Set(ByVal Value As String)
            mstrCC = Value
        End Set
    End Property

    Public Property BCC() As String
        Get
            Return mstrBCC
        End Get
        Set(ByVal Value As String)
            mstrBCC = Value
        End Set
    End Property

    Public Property Body() As String
        Get
            Return mstrBody
        End Get
        Set(ByVal Value As String)
            mstrBody = Value
        End Set
    End Property

    ''' <summary>
    ''' CC and BCC are not set here. They stay Nothing until assigned, which SendWeb treats the
    ''' same as empty.
    ''' </summary>
    Public Sub New(ByVal Subject As String, ByVal Recipient As String, ByVal From As String, ByVal Body As String, ByVal IsHTML As Boolean)
        mstrSubject = Subject
        mstrRecipient = Recipient
        mstrFrom = From
        mstrBody = Body
        mblnIsHTMLEmail = IsHTML
    End Sub

    ''' <summary>
    ''' Opens the email message in Outlook.
    ''' </summary>
    ''' <param name="SendImmediately">0 if being opened from the Email Log (Tools menu>email log)</param>
    ''' <returns>false if canceled</returns>
    Public Function OpenInOutlook(ByVal SendImmediately As Boolean) As Boolean

        If Not Culture.OutlookIsInstalled Then
            MessageBox.Show("Your program options are configured to use Microsoft Outlook, but Outlook does not appear to be installed on this machine.  Outlook is required for this feature.  Either install Outlook and re-try this operation, or click Tools | Options | Email and select SMTP mail.", "Outlook Not Detected", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        ' The installed version is matched as an exact ProgID string, so any value other than
        ' these three falls through to the unsupported-version message and returns False.
        If Culture.OutlookVersion = "Outlook.Application.11" Then
            Return OpenInOutlook11(SendImmediately)
        ElseIf Culture.OutlookVersion = "Outlook.Application.12" Then
            Return OpenInOutlook12(SendImmediately)
        ElseIf Culture.OutlookVersion = "Outlook.Application.10" Then
            ' COM errors raised while sending reach the caller unchanged, as they do for the
            ' other two versions.
            Try
                Return OpenInOutlook10(SendImmediately)
            Catch ex As System.Runtime.InteropServices.COMException
                Throw
            End Try
        Else
            MessageBox.Show("An unsupported Outlook version is installed. Outlook 2002 (Office XP) or higher is required for this feature.", "Incompatible Outlook Version", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

    End Function

    ''' <summary>
    ''' Sends through the configured SMTP server and port. Recipient, CC and BCC are
    ''' comma-separated lists. Returns False when an address cannot be parsed or the server
    ''' rejects the send, and True otherwise. The sender is always the configured default From
    ''' address; the From property is not used here.
    ''' </summary>
    Public Function SendWeb() As Boolean

        Dim SMTP As New SmtpClient(frmMain.objCulture.SMTPOutServerName, frmMain.objCulture.SMTPPort)

        SMTP.DeliveryMethod = SmtpDeliveryMethod.Network

        ' An upper bound of -1 makes these empty arrays, so the loops below run zero times
        ' when a field is Nothing or empty.
        Dim aBlindCarbonCopyAddresses(-1) As String
        Dim aCarbonCopyAddresses(-1) As String
        Dim aTOAddresses(-1) As String

        If BCC IsNot Nothing AndAlso BCC.Length <> 0 Then
            ' Splitting is on commas only. A doubled or trailing comma yields an empty entry,
            ' which the length tests below skip. Spaces after a comma stay part of the next
            ' entry.
            aBlindCarbonCopyAddresses = BCC.Split(CChar(","))
        End If

        If CC IsNot Nothing AndAlso CC.Length <> 0 Then
            aCarbonCopyAddresses = CC.Split(CChar(","))
        End If

        If Recipient IsNot Nothing AndAlso Recipient.Length <> 0 Then
            aTOAddresses = Recipient.Split(CChar(","))
        End If

        Dim Msg As MailMessage

        With frmMain.objCulture

            ' A single malformed address raises FormatException and aborts the whole message
            ' before the server is contacted.
            Try
                Msg = New MailMessage
                Msg.Subject = Subject

                Msg.From = New MailAddress(.EmailFromAddressDefault)

                Dim strTO, strBC, strCC As String

                'Add TO addresses
                For Each strTO In aTOAddresses
                    ' Entries from Split are never Nothing, so reading Length here cannot fail
                    ' even though And evaluates both sides.
                    If strTO IsNot Nothing And strTO.Length <> 0 Then Msg.To.Add(strTO)
                Next

                'Add Bcc addresses
                For Each strBC In aBlindCarbonCopyAddresses
                    If strBC IsNot Nothing And strBC.Length <> 0 Then Msg.Bcc.Add(strBC)
                Next

                'Add CC addresses
                For Each strCC In aCarbonCopyAddresses
                    If strCC IsNot Nothing And strCC.Length <> 0 Then Msg.CC.Add(strCC)
                Next
            Catch ex As FormatException
                MessageBox.Show("This message does not appear to be addressed to a valid email address. Re-type the address(es) and try sending the email again.", "Invalid Email Address(es)", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End Try

            If IsHTMLEmail Then
                Msg.IsBodyHtml = True 'This property needs to be set so Outlook knows to display this message in HTML format.
                Msg.Body = Body
            Else
                Msg.IsBodyHtml = False
                Msg.Body = Body
            End If
        End With

        If Msg IsNot Nothing Then
            'Try to send the message
            Try
                'Change the cursor to an hourglass
                Windows.Forms.Cursor.Current = Cursors.WaitCursor
                ' Send blocks the UI thread until the server answers, hence the wait cursor.
                ' Recipient and SMTP failures return False without showing a message; other
                ' exceptions propagate to the caller.
                SMTP.Send(Msg)
            Catch ex As SmtpFailedRecipientException
                Windows.Forms.Cursor.Current = Cursors.Default
                Return False
            Catch ex As SmtpException
                Windows.Forms.Cursor.Current = Cursors.Default
                Return False
            End Try
        End If


        'Change the cursor back to a pointer
        Windows.Forms.Cursor.Current = Cursors.Default
        Return True
    End Function

    ''' <summary>
    ''' Opens the SMTP compose form for this message and returns at once, since Show is
    ''' modeless. CC and BCC are handed to the form separately from the message object.
    ''' </summary>
    Public Sub OpenNewWebMessage(ByVal CC As String, ByVal BCC As String)
        Dim myfrmMessage As New frmSMTPMsg(Me, CC, BCC)

        myfrmMessage.Show()
    End Sub
    ''' <summary>
    ''' Handles Outlook objects dealing with sending of emails in version 2002 (Version 10.4 of the Outlook type library).
    ''' </summary>
    Private Function OpenInOutlook10(ByVal SendImmediately As Boolean) As Boolean
        Dim NewMsg As Outlook.MailItem
        ' Uses the shared Outlook application object kept on My.Application. It has to exist
        ' before this call, because the code dereferences it directly.
        NewMsg = CType(My.Application.mobjOutlookApp.CreateItem(Outlook.OlItemType.olMailItem), Outlook.MailItem)

        With NewMsg
            .Subject = Subject
            .To = Recipient
            ' HTML text goes to HTMLBody and plain text to Body, so the IsHTMLEmail flag
            ' decides which property receives the message text.
            If IsHTMLEmail Then
                .BodyFormat = Outlook.OlBodyFormat.olFormatHTML 'This property needs to be set so Outlook knows to display this message in HTML format.
                .HTMLBody = Body
            Else
                .BodyFormat = Outlook.OlBodyFormat.olFormatPlain
                .Body = Body
            End If

            'Display a new email
            If SendImmediately = False Then
                ' Display only shows the message for the user to edit and send. Nothing is
                ' sent here, and True is still returned.
                .Display()
                'Send the email immediately
            Else
                Try
                    'Change the cursor to an hourglass
                    Cursor.Current = Cursors.WaitCursor
                    ' Send posts the message through Outlook. A COM error resets the cursor
                    ' and is rethrown to the caller.
                    .Send()
                Catch ex As System.Runtime.InteropServices.COMException
                    Cursor.Current = Cursors.Default
                    Throw
                Finally 'Release the object references.
                    ' Clearing the variable only drops the managed reference; the underlying
                    ' COM object is released when its runtime wrapper is collected.
                    NewMsg = Nothing
                End Try
            End If
        End With

        'Release the object references.
        NewMsg = Nothing

        'Change the cursor back to a pointer
        Cursor.Current = Cursors.Default
        ' This method never returns False; failures surface only as exceptions.
        Return True
    End Function

    ''' <summary>
    ''' Handles Outlook objects dealing with sending of emails in version 2003 (Version 11.0 of the Outlook type library).
    ''' </summary>
    Private Function OpenInOutlook11(ByVal SendImmediately As Boolean) As Boolean
        ' Same steps as the version 10 handler. The three handlers are identical, so a change
        ' to one belongs in all three.
        Dim NewMsg As Outlook.MailItem
        NewMsg = CType(My.Application.mobjOutlookApp.CreateItem(Outlook.OlItemType.olMailItem), Outlook.MailItem)

        With NewMsg
            .Subject = Subject
            .To = Recipient
            If IsHTMLEmail Then
                .BodyFormat = Outlook.OlBodyFormat.olFormatHTML 'This property needs to be set so Outlook knows to display this message in HTML format.
                .HTMLBody = Body
            Else
                .BodyFormat = Outlook.OlBodyFormat.olFormatPlain
                .Body = Body
            End If

            'Display a new email
            If SendImmediately = False Then
                .Display()
                'Send the email immediately
            Else
                Try
                    'Change the cursor to an hourglass
                    Cursor.Current = Cursors.WaitCursor
                    .Send()
                Catch ex As System.Runtime.InteropServices.COMException
                    Cursor.Current = Cursors.Default
                    Throw
                Finally 'Release the object references.
                    NewMsg = Nothing
                End Try
            End If
        End With

        'Release the object references.
        NewMsg = Nothing

        'Change the cursor back to a pointer
        Cursor.Current = Cursors.Default
        Return True
    End Function


    ''' <summary>
    ''' Handles Outlook objects dealing with sending of emails in Office 2007 (Version 12.0 of the Outlook type library).
    ''' </summary>
    Private Function OpenInOutlook12(ByVal SendImmediately As Boolean) As Boolean
        ' Same steps as the version 10 and 11 handlers; keep the three in step when changing
        ' any of them.
        Dim NewMsg As Outlook.MailItem
        NewMsg = CType(My.Application.mobjOutlookApp.CreateItem(Outlook.OlItemType.olMailItem), Outlook.MailItem)

        With NewMsg
            .Subject = Subject
            .To = Recipient
            If IsHTMLEmail Then
                .BodyFormat = Outlook.OlBodyFormat.olFormatHTML 'This property needs to be set so Outlook knows to display this message in HTML format.
                .HTMLBody = Body
            Else
                .BodyFormat = Outlook.OlBodyFormat.olFormatPlain
                .Body = Body
            End If

            'Display a new email
            If SendImmediately = False Then
                .Display()
                'Send the email immediately
            Else
                Try
                    'Change the cursor to an hourglass
                    Cursor.Current = Cursors.WaitCursor
                    .Send()
                Catch ex As System.Runtime.InteropServices.COMException
                    Cursor.Current = Cursors.Default
                    Throw
                Finally 'Release the object references.
                    NewMsg = Nothing
                End Try
            End If
        End With

        'Release the object references.
        NewMsg = Nothing

        'Change the cursor back to a pointer
        Cursor.Current = Cursors.Default
        Return True
    End Function

End Class
