' Stand-in for the Outlook View Control (AxMicrosoft.Office.Interop.OutlookViewCtl.AxViewCtl), an
' ActiveX control of the Outlook host program that can't run here. A plain control with the members
' DorvaTor's e-mail tab calls: it keeps the folder and view it is set to; the commands do nothing.
Namespace AxMicrosoft.Office.Interop.OutlookViewCtl
    Public Class AxViewCtl
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Public Property OcxState As System.Windows.Forms.AxHost.State
        Public Property Folder As String = ""
        Public Property View As String = ""

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Sub NewMessage()
        End Sub
        Public Sub NewAppointment()
        End Sub
        Public Sub NewMeetingRequest()
        End Sub
        Public Sub NewContact()
        End Sub
        Public Sub NewDistributionList()
        End Sub
        Public Sub NewTask()
        End Sub
        Public Sub NewJournalEntry()
        End Sub
        Public Sub NewNote()
        End Sub
        Public Sub AdvancedFind()
        End Sub
        Public Sub Forward()
        End Sub
        Public Sub Reply()
        End Sub
        Public Sub ReplyAll()
        End Sub
        Public Sub SendAndReceive()
        End Sub
        Public Sub PrintItem()
        End Sub
        Public Sub Delete()
        End Sub
        Public Sub MoveItem()
        End Sub
        Public Sub CollapseAllGroups()
        End Sub
    End Class
End Namespace
