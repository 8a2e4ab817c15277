''' <summary>
''' Acts as a toolbar for the main form's calendar tab, where it creates appointments, steps the
''' date back or forward, and switches between day, work week, week and month views. On
''' HandleCreated it finds the host frmMain three container levels up, stores it, and applies the
''' culture's saved default view. Until that form is stored, every button handler returns without
''' acting, and each one works only while the current tab's key is "Calendar". The chosen view is
''' kept in mintView, and VisibleChanged writes it back into the culture settings when the toolbar
''' is hidden.
''' </summary>
Public Class toolbarSchedule

#Region "Variables & Constants"
    ''' <summary>
    ''' This is set only in HandleCreated. Until then the button handlers return without acting.
    ''' </summary>
    Private mobjfrmMain As frmMain
	''' <summary>
	''' Holds the view to save back. SetupToolbar assigns it straight after mobjfrmMain is set, so
	''' by the time VisibleChanged can write it, it already holds at least the culture's default.
	''' </summary>
	Private mintView As Janus.Windows.Schedule.ScheduleView
#End Region

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Passes the request to the calendar tab, which does the actual work of creating the
    ''' appointment.
    ''' </summary>
    Private Sub toolNewAppointment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolNewAppointment.Click
        If mobjfrmMain Is Nothing Then Return
        Dim objSchedule As tabSchedule
        ' The tab key is the only check before the cast. A tab keyed "Calendar" that is not a
        ' tabSchedule makes CType throw InvalidCastException.
        If mobjfrmMain.CurrentTab.TabPage.Key = "Calendar" Then
            objSchedule = CType(frmMain.CurrentTab, tabSchedule)
            objSchedule.NewAppointment()
        End If
    End Sub

    ''' <summary>
    ''' Previous and next only delegate to the tab's date navigation. The toolbar keeps no date of
    ''' its own.
    ''' </summary>
    Private Sub toolPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolPrev.Click
        If mobjfrmMain Is Nothing Then Return
        Dim objSchedule As tabSchedule
        If mobjfrmMain.CurrentTab.TabPage.Key = "Calendar" Then
            objSchedule = CType(frmMain.CurrentTab, tabSchedule)
            objSchedule.GoToPreviousDate()
        End If
    End Sub

    Private Sub toolNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolNext.Click
        If mobjfrmMain Is Nothing Then Return
        Dim objSchedule As tabSchedule
        If mobjfrmMain.CurrentTab.TabPage.Key = "Calendar" Then
            objSchedule = CType(frmMain.CurrentTab, tabSchedule)
            objSchedule.GoToNextDate()
        End If
    End Sub

    Private Sub toolbarObject_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolbarObject.HandleCreated
        ' The exact runtime type must equal frmMain, so a derived form does not match. If the form
        ' is not found, mobjfrmMain stays Nothing and every handler does nothing.
        If toolbarObject.Parent.Parent.Parent.GetType Is frmMain.GetType Then
            mobjfrmMain = CType(toolbarObject.Parent.Parent.Parent, frmMain)
            ' The culture object comes from the form, so the default view cannot be applied before
            ' the form is found.
            SetupToolbar(mobjfrmMain.objCulture)
        End If
    End Sub

#Region " Private Methods "
    ''' <summary>
    ''' Each view handler sets the schedule's view, records it in mintView, and checks only its own
    ''' button, so exactly one of the four stays checked. If the tab is not the calendar, neither
    ''' the view nor mintView changes.
    ''' </summary>
    Private Sub toolWorkWeekView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolWorkWeekView.Click
        If mobjfrmMain Is Nothing Then Return
		If mobjfrmMain.CurrentTab.TabPage.Key = "Calendar" Then
			Dim objSchedule As tabSchedule
			objSchedule = CType(frmMain.CurrentTab, tabSchedule)
			objSchedule.Schedule.View = Janus.Windows.Schedule.ScheduleView.WorkWeek
            mintView = Janus.Windows.Schedule.ScheduleView.WorkWeek
			toolWorkWeekView.Checked = True
			toolWeekView.Checked = False
			toolDayView.Checked = False
			toolMonthView.Checked = False
        End If

    End Sub

    Private Sub toolDayView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolDayView.Click
        If mobjfrmMain Is Nothing Then Return
		If mobjfrmMain.CurrentTab.TabPage.Key = "Calendar" Then
			Dim objSchedule As tabSchedule
			objSchedule = CType(frmMain.CurrentTab, tabSchedule)
			objSchedule.Schedule.View = Janus.Windows.Schedule.ScheduleView.Day
			mintView = Janus.Windows.Schedule.ScheduleView.Day
			toolDayView.Checked = True
			toolWeekView.Checked = False
			toolWorkWeekView.Checked = False
			toolMonthView.Checked = False
        End If

    End Sub

    Private Sub toolWeekView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolWeekView.Click
        If mobjfrmMain Is Nothing Then Return
		If mobjfrmMain.CurrentTab.TabPage.Key = "Calendar" Then
			Dim objSchedule As tabSchedule
			objSchedule = CType(frmMain.CurrentTab, tabSchedule)
			objSchedule.Schedule.View = Janus.Windows.Schedule.ScheduleView.Week
			mintView = Janus.Windows.Schedule.ScheduleView.Week
			toolWeekView.Checked = True
			toolDayView.Checked = False
			toolWorkWeekView.Checked = False
			toolMonthView.Checked = False
        End If

    End Sub

    Private Sub toolMonthView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolMonthView.Click
        If mobjfrmMain Is Nothing Then Return
		If mobjfrmMain.CurrentTab.TabPage.Key = "Calendar" Then
			Dim objSchedule As tabSchedule
			objSchedule = CType(frmMain.CurrentTab, tabSchedule)
			objSchedule.Schedule.View = Janus.Windows.Schedule.ScheduleView.Month
			mintView = Janus.Windows.Schedule.ScheduleView.Month
			toolMonthView.Checked = True
			toolWeekView.Checked = False
			toolWorkWeekView.Checked = False
			toolDayView.Checked = False
		End If
    End Sub

    ''' <summary>
    ''' mintView takes the default even when the calendar tab is not current. Only the schedule and
    ''' the button states depend on the tab check.
    ''' </summary>
    Private Sub SetupToolbar(ByRef argCulture As Culture)
        mintView = argCulture.ScheduleToolbarSettings.DefaultView
		If mobjfrmMain.CurrentTab.TabPage.Key = "Calendar" Then
			Dim objSchedule As tabSchedule
			objSchedule = CType(frmMain.CurrentTab, tabSchedule)
			objSchedule.Schedule.View = argCulture.ScheduleToolbarSettings.DefaultView
			' A default outside these four views leaves every button's check state as it was.
			Select Case argCulture.ScheduleToolbarSettings.DefaultView
				Case Janus.Windows.Schedule.ScheduleView.Day
					toolDayView.Checked = True
					toolWeekView.Checked = False
					toolWorkWeekView.Checked = False
					toolMonthView.Checked = False

				Case Janus.Windows.Schedule.ScheduleView.Month
					toolMonthView.Checked = True
					toolWeekView.Checked = False
					toolWorkWeekView.Checked = False
					toolDayView.Checked = False

				Case Janus.Windows.Schedule.ScheduleView.Week
					toolWeekView.Checked = True
					toolDayView.Checked = False
					toolWorkWeekView.Checked = False
					toolMonthView.Checked = False

				Case Janus.Windows.Schedule.ScheduleView.WorkWeek
					toolWorkWeekView.Checked = True
					toolWeekView.Checked = False
					toolDayView.Checked = False
					toolMonthView.Checked = False
			End Select
        End If

    End Sub

#End Region

	''' <summary>
	''' Showing the toolbar again does not reapply the saved view. Only HandleCreated calls
	''' SetupToolbar.
	''' </summary>
	Private Sub toolbarObject_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolbarObject.VisibleChanged
		' The view is written back only when the toolbar is hidden, and only once the host form is
		' known. mintView holds the saved default view or the last view chosen through the view buttons.
		If Not toolbarObject.Visible AndAlso mobjfrmMain IsNot Nothing Then
			' bug#1550 - Only reset the settings if we can correctly detect the visibility of the whole toolbar
			' If the user drag and drop a toolbar as a floating window there will be no way to dock back the toolbar
			mobjfrmMain.objCulture.ScheduleToolbarSettings.DefaultView = mintView
		End If
	End Sub
End Class
