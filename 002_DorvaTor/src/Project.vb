''' <summary>
''' Holds the connection string of the open project and an unsaved-changes flag. The flag is
''' mirrored in the main form's title by a trailing asterisk.
''' </summary>
Public Class Project
    Private mstrProjectConnString As String = ""
    Private mblnDirty As Boolean = False

    Public Property ProjectIsUnSaved() As Boolean
        Get
            Return mblnDirty
        End Get
        Set(ByVal value As Boolean)
            ' Clearing the flag trims every trailing asterisk, so "Listings*" becomes "Listings".
            ' Setting it adds an asterisk only when one is missing, so repeated sets never stack
            ' them.
            If value = False Then
                If Not frmMain Is Nothing Then
                    If frmMain.Text.EndsWith("*") Then
                        frmMain.Text = frmMain.Text.TrimEnd(New Char() {CChar("*")})
                    End If
                End If
            ElseIf value = True Then
                If Not frmMain Is Nothing Then
                    If Not frmMain.Text.EndsWith("*") Then
                        frmMain.Text = frmMain.Text & "*"
                    End If
                End If
            End If
            ' The flag is stored even when there is no main form to update.
            mblnDirty = value
        End Set
    End Property

    Public Property ProjectConnString() As String
        Get
            Return mstrProjectConnString
        End Get
        Set(ByVal value As String)
            mstrProjectConnString = value
        End Set
    End Property


    Public Sub New(ByVal ProjectConnString As String)
        mstrProjectConnString = ProjectConnString
    End Sub
End Class
