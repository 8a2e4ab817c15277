' Reminder business object for the REMINDER table, plus shared helpers that drive the reminder
' popups. DisplayReminders opens a modal popup for each reminder that is due and not yet
' displayed. ResetReminder, SnoozeReminder and DeleteReminder change one row by ID, which decides
' whether it turns up in that query again. GetSnoozeLevel turns snooze choice text into a time
' span.
#Region " IMPORTS STATEMENTS "
Imports System.Data.OleDb
Imports DorvaTor.DataOperations
#End Region

Public Class Reminder
    Inherits BusinessObject

#Region "Private Constants"
    Private Const TABLENAME As String = "REMINDER"
#End Region

#Region " REGION: NEW_INSTANCE "
    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, TABLENAME, frmMain.objCulture.DatabaseConnString)
        ' Column order for saves. RealRemind.CreateReminder passes its positional values in
        ' exactly this order.
        ColumnList = "Title,Description,ClientID,DisplayDate,PlaySound,Displayed,IsAutoCreated,MasterTaskID,TaskID"
    End Sub
#End Region

#Region "Overriden Methods"
    ''' <summary>
    ''' Picks reminders whose DisplayDate has passed and whose Displayed flag is False. ShowDialog
    ''' blocks, so popups appear one at a time while the reader stays open.
    ''' </summary>
    Public Shared Sub DisplayReminders()
        Dim objDA As New DataAccess(frmMain.objCulture.DatabaseConnString)
        Dim rs As OleDbDataReader
        rs = objDA.blnExecuteSQL("SELECT * FROM REMINDER" + _
                                " WHERE REMINDER.DisplayDate <= Now() " + _
                                "And Displayed=False", False)

        ' A null reader means the query gave no result set. The connection is closed and no popup
        ' is shown.
        If rs Is Nothing Then
            objDA.Close()
            objDA = Nothing
            Exit Sub
        End If

        Do While rs.Read()
            ' DBNz is applied to each field before it is passed to the popup.
            Dim ReminderPopup As New frmReminderPopup(DataAccess.DBNz(rs("ID")), _
                                                      DataAccess.DBNz(rs("Title")), _
                                                      DataAccess.DBNz(rs("Description")), _
                                                      DataAccess.DBNz(rs("ClientID")), _
                                                      DataAccess.DBNz(rs("PlaySound")), _
                                                      DorvaTor.frmMain.tabBaseCollection)
            ReminderPopup.ShowDialog()
        Loop
        rs.Close()
        rs = Nothing
        objDA.Close()
        objDA = Nothing
    End Sub
#End Region

#Region "Business-Class Specific Methods"
    Public Shared Sub DeleteReminder(ByVal argID As String)
        Dim objDA As New DataAccess(frmMain.objCulture.DatabaseConnString)
        objDA.blnExecuteSQL("DELETE FROM REMINDER WHERE REMINDER.ID = """ + Replace(argID, """", """""") + """", False)
        objDA.Close()
        objDA = Nothing
    End Sub
    Public Shared Sub ResetReminder(ByVal argID As String)
        Dim objDA As New DataAccess(frmMain.objCulture.DatabaseConnString)
        ' Setting Displayed to True drops the reminder out of DisplayReminders' query without
        ' deleting it.
        objDA.blnExecuteSQL("UPDATE REMINDER SET REMINDER.Displayed = True WHERE REMINDER.ID = """ + Replace(argID, """", """""") + """", False)
        objDA.Close()
        objDA = Nothing
    End Sub
    Public Shared Sub SnoozeReminder(ByVal argID As String, ByVal argNewDueDate As Date)
        Dim objDA As New DataAccess(frmMain.objCulture.DatabaseConnString)
        ' Clearing Displayed and moving DisplayDate makes the reminder come back once the new time
        ' passes.
        objDA.blnExecuteSQL("UPDATE REMINDER SET REMINDER.Displayed = False, " + _
                            "REMINDER.DisplayDate = CDATE(""" + argNewDueDate + """) WHERE REMINDER.ID = """ + Replace(argID, """", """""") + """", False)
        objDA.Close()
        objDA = Nothing
    End Sub

    ''' <summary>
    ''' Maps snooze text to an interval. "1 week" gives 7 days. Unknown text gives a zero span, so
    ''' adding it to the current time changes nothing.
    ''' </summary>
    Public Shared Function GetSnoozeLevel(ByVal argSnoozeText As String) As System.TimeSpan
        Select Case argSnoozeText
            Case "5 minutes"
                GetSnoozeLevel = New TimeSpan(0, 5, 0)
            Case "15 minutes"
                GetSnoozeLevel = New TimeSpan(0, 15, 0)
            Case "30 minutes"
                GetSnoozeLevel = New TimeSpan(0, 30, 0)
            Case "1 hour"
                GetSnoozeLevel = New TimeSpan(1, 0, 0)
            Case "1 day"
                GetSnoozeLevel = New TimeSpan(1, 0, 0, 0)
            Case "1 week"
                GetSnoozeLevel = New TimeSpan(1 * 7, 0, 0, 0)
            Case "30 days"
                GetSnoozeLevel = New TimeSpan(30, 0, 0, 0)
            Case Else
                GetSnoozeLevel = New TimeSpan(0, 0, 0)
        End Select
    End Function
#End Region

End Class
