Option Explicit On 

''' <summary>
''' One row of a client or other-contact history log. The item type picks the table and column list,
''' so it has to be known before TableName or ClientHistoryAction are used.
''' </summary>
Public Class HistoryItem
    Inherits BusinessObject

    ''' <summary>
    ''' Holds the enumeration's default value until ClientHistoryAction is assigned. RecordItem
    ''' writes the text form of this value into the [Action] column, so an item whose action was
    ''' never set records whatever GetClientActionTypeDescr returns for that default.
    ''' </summary>
    Private m_ClientHistoryActionType As Enumerations.ClientHistoryActions
    ''' <summary>
    ''' Neither constructor sets this field, so it keeps Date's default value until a caller assigns
    ''' EntryDate. RecordItem writes it into DateEntered as it stands.
    ''' </summary>
    Private m_EntryDate As Date
    ''' <summary>
    ''' Set in both constructors before the table is chosen. Reassigning Type later does not re-run
    ''' that choice, so TableName stays as it was.
    ''' </summary>
    Private m_historyItemType As Enumerations.HistoryItemType
    Private m_strTableName As String
    Private m_strFKId As String
    Private m_strDescription As String
    ''' <summary>
    ''' The connection string that RecordItem opens. The setter below changes only this field and
    ''' does not touch the value handed to the base class.
    ''' </summary>
    Private m_strConnString As String

    Public Property ClientHistoryAction() As Enumerations.ClientHistoryActions
        Get
            Return m_ClientHistoryActionType
        End Get
        Set(ByVal ClientActionType As Enumerations.ClientHistoryActions)
            ' The action is kept only for client and other-contact items. Any other type stores
            ' NotApplicable. Type must be set before this property, because the check reads Type
            ' at the moment of assignment.
            If Type = Enumerations.HistoryItemType.ClientHistoryItem Or Type = Enumerations.HistoryItemType.OtherContactHistoryItem Then
                m_ClientHistoryActionType = ClientActionType
            Else
                m_ClientHistoryActionType = Enumerations.ClientHistoryActions.NotApplicable
            End If

        End Set
    End Property


    Public Property EntryDate() As Date
        Get
            Return m_EntryDate
        End Get
        Set(ByVal Value As Date)
            m_EntryDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Changing Type after construction affects only later assignments to ClientHistoryAction. The
    ''' table and column list picked in the constructor stay the same.
    ''' </summary>
    Public Property Type() As Enumerations.HistoryItemType
        Get
            Return m_historyItemType
        End Get
        Set(ByVal value As Enumerations.HistoryItemType)
            m_historyItemType = value
        End Set
    End Property

    Public Property TableName() As String
        Get
            Return m_strTableName
        End Get
        Set(ByVal Value As String)
            m_strTableName = Value
            ' Keeps the base class table in step with this one. Writing m_strTableName directly
            ' would leave DatabaseTable pointing at the old table.
            DatabaseTable = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored in the ChildRecID column. RecordItem doubles any double quote inside this value
    ''' before it builds the INSERT.
    ''' </summary>
    Public Property FKId() As String
        Get
            Return m_strFKId
        End Get
        Set(ByVal Value As String)
            m_strFKId = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored in the [Description] column. Embedded double quotes are doubled in the same way as
    ''' for FKId.
    ''' </summary>
    Public Property Description() As String
        Get
            Return m_strDescription
        End Get
        Set(ByVal Value As String)
            m_strDescription = Value
        End Set
    End Property

    ''' <summary>
    ''' Reassigning this redirects only RecordItem. The base class was constructed with the
    ''' culture's connection string, and this setter leaves that alone.
    ''' </summary>
    Public Property ConnString() As String
        Get
            Return m_strConnString
        End Get
        Set(ByVal Value As String)
            m_strConnString = Value
        End Set
    End Property

    'constructor
    Public Sub New(ByRef argCulture As Culture, ByVal ItemType As Enumerations.HistoryItemType, ByVal FKID As String, ByVal Description As String)
        ' The base starts with no table. The Select below fills it through the TableName property.
        ' For a type other than the two listed, TableName and ColumnList stay unset.
        MyBase.New(argCulture, "", argCulture.DatabaseConnString)

        ' Type is stored before the Select so the table choice follows the requested type.
        m_historyItemType = ItemType
        ' Both history types share one column list, and only the table differs. ClientHistoryItem
        ' gives CLIENTHISTORY and OtherContactHistoryItem gives OTHERCONTACTHISTORY. These columns
        ' match the INSERT in RecordItem apart from ID.
        Select Case m_historyItemType
            Case Enumerations.HistoryItemType.ClientHistoryItem
                TableName = "CLIENTHISTORY"
                ColumnList = "ChildRecID, DateEntered, [Description], [Action]"

            Case Enumerations.HistoryItemType.OtherContactHistoryItem
                TableName = "OTHERCONTACTHISTORY"
                ColumnList = "ChildRecID, DateEntered, [Description], [Action]"
        End Select
        ' These fields are written directly rather than through their properties. ConnString takes
        ' the same culture string that was passed to the base, so RecordItem can run without
        ' further setup.
        m_strDescription = Description
        m_strFKId = FKID
        m_strConnString = argCulture.DatabaseConnString
    End Sub

    'constructor
    Public Sub New(ByRef argCulture As Culture, ByVal ItemType As Enumerations.HistoryItemType)
        ' Unlike the other constructor, this leaves FKId, Description and ConnString unset.
        ' RecordItem opens its connection from ConnString, so set it before recording.
        MyBase.New(argCulture, "", argCulture.DatabaseConnString)

        m_historyItemType = ItemType
        ' Makes the same table choice as the other constructor. If a type or column is added, the
        ' two Select blocks have to be changed together.
        Select Case m_historyItemType
            Case Enumerations.HistoryItemType.ClientHistoryItem
                TableName = "CLIENTHISTORY"
                ColumnList = "ChildRecID, DateEntered, [Description], [Action]"
            Case Enumerations.HistoryItemType.OtherContactHistoryItem
                TableName = "OTHERCONTACTHISTORY"
                ColumnList = "ChildRecID, DateEntered, [Description], [Action]"
        End Select
    End Sub

    'records the history item to its history table
    Public Function RecordItem(Optional ByVal ObjectID As String = "") As Boolean
        ' Opens its own DataAccess on ConnString, runs a single INSERT and then closes it. It
        ' returns True when nothing threw. The Boolean that blnExecuteSQL returns is not checked.
        Dim objData As DataAccess

        Try
            objData = New DataAccess(m_strConnString)
            ' Values are wrapped in double quotes, and any quote inside FKId or Description is
            ' doubled, so 5" lot becomes "5"" lot". ID is ObjectID, or a new GUID when ObjectID is
            ' empty. EntryDate is passed through Date.ToString, which follows the current culture,
            ' into CDATE. [Action] receives the phrase from GetClientActionTypeDescr, so SentFax
            ' is stored as "Sent fax to".
            objData.blnExecuteSQL("INSERT INTO " & TableName & " (ID, ChildRecID, DateEntered, [Description], [Action]) VALUES (""" & IIf(ObjectID = "", System.Guid.NewGuid.ToString(), ObjectID) & """, """ & "" & Replace(FKId, """", """""") & """, CDATE(""" & EntryDate.ToString & """), """ & Replace(Description, """", """""") & """, """ & HistoryItem.GetClientActionTypeDescr(Me.ClientHistoryAction) & """);")
            objData.Close()
            objData = Nothing
        Catch ex As Exception
            ' Any exception ends up here, including one thrown while the DataAccess is being
            ' created. The caller sees only False and gets no details of the failure.
            Return False
        End Try

        Return True

    End Function


    'returns the description for a client action type enumeration
    Public Shared Function GetClientActionTypeDescr(ByVal argType As Enumerations.ClientHistoryActions) As String
        ' Turns each listed action into the phrase stored in the [Action] column, and
        ' GetClientActionType reverses it. A value with no case here gives "". GetClientActionType
        ' maps "" to NotApplicable, so that round trip does not return the original value.
        Select Case argType
            Case Enumerations.ClientHistoryActions.LeftVoiceMail
                Return "Left voice mail"
            Case Enumerations.ClientHistoryActions.MetWithClient
                Return "Met with"
            Case Enumerations.ClientHistoryActions.NotApplicable
                Return "(none)"
            Case Enumerations.ClientHistoryActions.PhoneCallFromClient
                Return "Received phone call from"
            Case Enumerations.ClientHistoryActions.PhoneCallToClient
                Return "Phone call to"
            Case Enumerations.ClientHistoryActions.ReceievedMail
                Return "Received mail from"
            Case Enumerations.ClientHistoryActions.ReceivedEmail
                Return "Received e-mail from"
            Case Enumerations.ClientHistoryActions.ReceivedFax
                Return "Received fax from"
            Case Enumerations.ClientHistoryActions.ReceivedVoiceMail
                Return "Received voice mail from"
            Case Enumerations.ClientHistoryActions.SentEmail
                Return "Sent e-mail to"
            Case Enumerations.ClientHistoryActions.SentFax
                Return "Sent fax to"
            Case Enumerations.ClientHistoryActions.SentMail
                Return "Sent mail to"
            Case Enumerations.ClientHistoryActions.VisitedClient
                Return "Visited"
            Case Enumerations.ClientHistoryActions.AppointmentWith
                Return "Appointment with"
            Case Enumerations.ClientHistoryActions.Administrative
                Return "Administrative"
            Case Enumerations.ClientHistoryActions.Personal
                Return "Personal"
            Case Enumerations.ClientHistoryActions.MetForPropertyViewing
                Return "Met for property viewing with"
            Case Enumerations.ClientHistoryActions.MetForOpenHouse
                Return "Met for open house with"
            Case Enumerations.ClientHistoryActions.SentPaperwork
                Return "Sent paperwork to"
            Case Enumerations.ClientHistoryActions.ReceivedPaperwork
                Return "Received paperwork from"
            Case Enumerations.ClientHistoryActions.SentMailing
                Return "Sent mailing to"
            Case Enumerations.ClientHistoryActions.ReceivedMailing
                Return "Received mailing from"
            Case Else
                Return ""
        End Select
    End Function

    'returns the client action type enumeration for a given action description
    Public Shared Function GetClientActionType(ByVal argTypeDescr As String) As Enumerations.ClientHistoryActions
        ' Reverses GetClientActionTypeDescr and needs an exact match on the same phrases, so a
        ' change to one list means the same change to the other. Both "(none)" and "" give
        ' NotApplicable. There is no Case Else, so a string that matches nothing falls out of the
        ' Select and the function returns the enumeration's default (zero) value.
        Select Case argTypeDescr
            Case "Left voice mail"
                Return Enumerations.ClientHistoryActions.LeftVoiceMail
            Case "Met with"
                Return Enumerations.ClientHistoryActions.MetWithClient
            Case "(none)"
                Return Enumerations.ClientHistoryActions.NotApplicable
            Case "Received phone call from"
                Return Enumerations.ClientHistoryActions.PhoneCallFromClient
            Case "Phone call to"
                Return Enumerations.ClientHistoryActions.PhoneCallToClient
            Case "Received mail from"
                Return Enumerations.ClientHistoryActions.ReceievedMail
            Case "Received e-mail from"
                Return Enumerations.ClientHistoryActions.ReceivedEmail
            Case "Received fax from"
                Return Enumerations.ClientHistoryActions.ReceivedFax
            Case "Received voice mail from"
                Return Enumerations.ClientHistoryActions.ReceivedVoiceMail
            Case "Sent e-mail to"
                Return Enumerations.ClientHistoryActions.SentEmail
            Case "Sent fax to"
                Return Enumerations.ClientHistoryActions.SentFax
            Case "Sent mail to"
                Return Enumerations.ClientHistoryActions.SentMail
            Case "Visited"
                Return Enumerations.ClientHistoryActions.VisitedClient
            ' Empty text is read as NotApplicable. GetClientActionTypeDescr produces empty text
            ' for any action it does not list.
            Case ""
                Return Enumerations.ClientHistoryActions.NotApplicable
            Case "Appointment with"
                Return Enumerations.ClientHistoryActions.AppointmentWith
            Case "Administrative"
                Return Enumerations.ClientHistoryActions.Administrative
            Case "Personal"
                Return Enumerations.ClientHistoryActions.Personal
            Case "Met for property viewing with"
                Return Enumerations.ClientHistoryActions.MetForPropertyViewing
            Case "Met for open house with"
                Return Enumerations.ClientHistoryActions.MetForOpenHouse
            Case "Sent paperwork to"
                Return Enumerations.ClientHistoryActions.SentPaperwork
            Case "Received paperwork from"
                Return Enumerations.ClientHistoryActions.ReceivedPaperwork
            Case "Sent mailing to"
                Return Enumerations.ClientHistoryActions.SentMailing
            Case "Received mailing from"
                Return Enumerations.ClientHistoryActions.ReceivedMailing
        End Select
    End Function

    'converts system task type description to corresponding client action type enumeration
    Public Shared Function SystemTaskTypeToClientActionType(ByVal argSystemTypeDescr As String) As Enumerations.ClientHistoryActions
        ' Maps task-type labels to actions, and these labels are not the stored phrases used
        ' above. For example, "Letter To" gives SentMailing, which is described as "Sent mailing
        ' to", and "Fax From" gives ReceivedFax. "Other" maps to NotApplicable. A label that
        ' matches nothing returns the enumeration's default value, as in GetClientActionType.
        Select Case argSystemTypeDescr
            Case "Appointment"
                Return Enumerations.ClientHistoryActions.AppointmentWith
            Case "Call To"
                Return Enumerations.ClientHistoryActions.PhoneCallToClient
            Case "Visit"
                Return Enumerations.ClientHistoryActions.VisitedClient
            Case "Meet"
                Return Enumerations.ClientHistoryActions.MetWithClient
            Case "Administrative"
                Return Enumerations.ClientHistoryActions.Administrative
            Case "Personal"
                Return Enumerations.ClientHistoryActions.Personal
            Case "Call From"
                Return Enumerations.ClientHistoryActions.PhoneCallFromClient
            Case "Email To"
                Return Enumerations.ClientHistoryActions.SentEmail
            Case "Email From"
                Return Enumerations.ClientHistoryActions.ReceivedEmail
            Case "Property Viewing"
                Return Enumerations.ClientHistoryActions.MetForPropertyViewing
            Case "Open House"
                Return Enumerations.ClientHistoryActions.MetForOpenHouse
            ' "Other" has no action of its own, so a record made from it stores "(none)" in the
            ' [Action] column.
            Case "Other"
                Return Enumerations.ClientHistoryActions.NotApplicable
            Case "Paperwork To"
                Return Enumerations.ClientHistoryActions.SentPaperwork
            Case "Paperwork From"
                Return Enumerations.ClientHistoryActions.ReceivedPaperwork
            Case "Letter To"
                Return Enumerations.ClientHistoryActions.SentMailing
            Case "Letter From"
                Return Enumerations.ClientHistoryActions.ReceivedMailing
            Case "Fax To"
                Return Enumerations.ClientHistoryActions.SentFax
            Case "Fax From"
                Return Enumerations.ClientHistoryActions.ReceivedFax
        End Select
    End Function



End Class
