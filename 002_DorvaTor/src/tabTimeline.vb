Public Class tabTimeline
    Inherits tabTabBase
    Private mobjCulture As DorvaTor.Culture
    Private mstrConnString As String
    Private Const TABSAVEMESSAGE As String = "Timeline Saved"
    Private Const TABERRORMESSAGE As String = "Error: "
    Private m_blnDoneLoading As Boolean = False
    Private mobjTimeLineIDs As New ArrayList
    Private mintDefaultIndex As Integer = -1
    Private mblnLoadFailed As Boolean = False

    '*******************************************************************************
    'Tab: Timeline
    'Tab Key: Timeline
    'Created: 07/25/06
    'Function:
    '   To implement a timeline view of schedule-type items
    'Parameters:
    '   
    'Returns:
    '   N/A
    '*******************************************************************************

    Public Overrides ReadOnly Property TabPage() As Janus.Windows.UI.Tab.UITabPage
        Get
            Return tabMain
        End Get
    End Property

    Public Sub New(ByRef argCulture As Culture)
        InitializeComponent()

        'add the base tab right click menu events
        Me.tabMain.ContextMenuStrip = MyBase.tabRightClick

        'we need the application's culture object
        mobjCulture = argCulture
        'and the connection string
        mstrConnString = argCulture.DatabaseConnString

        'initialize the timeline settings
        InitializeTimelineSettings()

        'go to today's date automatically
        GoToToday()

        'show events
        Me.ShowEvents()

        'we finished initializing, tab is loaded
        m_blnDoneLoading = True

    End Sub

    Public Sub GoToToday()

        Timeline1.FirstDate = Today.Date

    End Sub

    Private Sub InitializeTimelineSettings()

        Timeline1.WorkStartTime = mobjCulture.ScheduleStartTime
        Timeline1.WorkEndTime = mobjCulture.ScheduleEndTime

    End Sub


    Private Function GetTimeSpan(ByVal TimeString As String) As TimeSpan

        Dim tsTime As TimeSpan
        If TimeSpan.TryParse(TimeString, tsTime) Then
            Return tsTime
        Else
            Return TimeSpan.Zero
        End If

    End Function

    Public Overrides Sub SaveTab()
        'we have to save the timeline this way

        Me.Save()

    End Sub

    Public Overrides Sub RefreshMe()

        'setup the toolbar
        SetupToolbar(mobjCulture)

        'initialize the timeline settings
        InitializeTimelineSettings()

        'refresh
        Me.ShowEvents()

    End Sub

    Private Sub Save()

        'a timeline that failed to load must not overwrite the stored one
        If mblnLoadFailed Then Exit Sub
        'this is our data access object
        Dim conTimeline As New DataAccess(mstrConnString)
        Dim strSaveString As String

        'if the record exists, update it, otherwise, insert it
        If (TimelineExists()) Then

            Try

                'update
                strSaveString = "UPDATE TIMELINE " & _
                                "SET TIMELINE.TimeLineDataXML = """ & _
                                Me.RemoveDblQuotes(Me.ToXML) & _
                                """;"

                conTimeline.blnExecuteSQL(strSaveString, False)

                Me.statusText.Visible = True
                Me.statusText.Text = TABSAVEMESSAGE

            Catch ex As Exception
                MessageBox.Show("An error occurred while saving the Timeline data.", "Save Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.statusText.Visible = True
                Me.statusText.Text = "Error: Could not save Timeline data"
            Finally
                conTimeline.Close()
                conTimeline = Nothing
            End Try
        Else

            Try

                'insert
                strSaveString = "INSERT INTO TIMELINE (ID, TimeLineDataXML) VALUES (""" & _
                                Guid.NewGuid.ToString & """, """ & _
                                Me.RemoveDblQuotes(Me.ToXML) & _
                                """);"

                conTimeline.blnExecuteSQL(strSaveString, False)

                Me.statusText.Visible = True
                Me.statusText.Text = TABSAVEMESSAGE

            Catch ex As Exception
                MessageBox.Show("An error occurred while saving the Timeline data.", "Save Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.statusText.Visible = True
                Me.statusText.Text = "Error: Could not save Timeline data"
            Finally
                conTimeline.Close()
                conTimeline = Nothing
            End Try

        End If

    End Sub

    Private Function TimelineExists() As Boolean

        Dim objData As New DataAccess(mobjCulture.DatabaseConnString)
        Return objData.RecordExists("TIMELINE", "ID", "")

    End Function


    Private Function RemoveDblQuotes(ByVal strXML As String) As String

        Return strXML.Replace(Chr(34), "||&quot;||")

    End Function

    Private Function AddDblQuotes(ByVal strXML As String) As String

        Return strXML.Replace("||&quot;||", Chr(34))

    End Function

    ''' <summary>
    ''' stores timeline contents in XML format
    ''' </summary>
    ''' <remarks></remarks>
    Private Function ToXML() As String

        'we save the timeline contents to a stream
        Dim memstream As New System.IO.MemoryStream
        Dim reader As System.IO.StreamReader
        Dim strXML As String

        Me.Cursor = Cursors.WaitCursor

        'save the timeline items to the stream
        Timeline1.SaveItems(memstream)

        'set the position to the beginning of the stream
        memstream.Seek(0, IO.SeekOrigin.Begin)
        'and we need a streamreader to read the lines
        reader = New System.IO.StreamReader(memstream)
        'read the XML
        strXML = reader.ReadToEnd

        memstream.Close()

        Me.Cursor = Cursors.Default

        Return strXML

    End Function

    Private Sub ShowEvents()

        'this is our data access object
        Dim conTimeline As New DataAccess(mstrConnString)
        Dim readTimeline As Data.OleDb.OleDbDataReader
        Dim arrAdded As New ArrayList
        mblnLoadFailed = False

        Try
            'get records from the TIMELINE entries table
            readTimeline = conTimeline.blnExecuteSQL("SELECT TimeLineDataXML FROM TIMELINE;", False)

            'make sure we have something before we proceed
            If readTimeline Is Nothing Then
                mblnLoadFailed = True
                Exit Sub
            End If

            'read from the data reader and load the items into the timeline control
            While readTimeline.Read

                Me.Cursor = Cursors.WaitCursor
                'we are going to load it in the timeline control using a stream
                Timeline1.LoadItems(GetXMLStream(Me.AddDblQuotes(DataAccess.DBNz(readTimeline.Item("TimeLineDataXML")))))
                Me.Cursor = Cursors.Default

            End While

        Catch ex As Exception

            mblnLoadFailed = True
            'probably revoked row(s)
            Me.Cursor = Cursors.Default
            Me.statusText.Visible = True
            Me.statusText.Text = TABERRORMESSAGE & ex.Message

        Finally
            conTimeline.Close()
            conTimeline = Nothing
        End Try

    End Sub

    Private Function GetXMLStream(ByVal xmlData As String) As System.IO.Stream

        ' Create a byte array of the XML data.
        Dim encoding As New System.Text.UTF8Encoding
        Dim data() As Byte = encoding.GetBytes(xmlData)
        ' Use a MemoryStream to read the data.
        Dim memStream As New System.IO.MemoryStream(data)
        Return memStream

    End Function

    Public Overrides ReadOnly Property CardViewImplemented() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Sub CardView()


    End Sub

    Public Overrides Sub DefaultView()


    End Sub

    Private Sub SetupToolbar(ByRef argCulture As Culture)


    End Sub

    Private Sub toolNewAppointment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolNewAppointment.Click

        'show new item form
        ShowNewItemForm(Nothing, Timeline1.FirstDate, Timeline1.FirstDate.AddMinutes(5))
        'and save it, as the calendar saves a new appointment
        Me.Save()

    End Sub

    Private Sub ShowNewItemForm(ByVal item As Janus.Windows.TimeLine.TimeLineItem, ByVal startDate As Date, ByVal endDate As Date)

        Me.Cursor = Cursors.WaitCursor
        Dim newForm As New NewItemForm
        newForm.ShowNewItemForm(Timeline1, startDate, endDate, item)
        Me.Cursor = Cursors.Default

    End Sub

End Class
