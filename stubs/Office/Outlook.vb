' Stand-in for Microsoft Outlook driven through its interop library (Microsoft.Office.Interop.Outlook),
' a host program that can't run here. Only the members DorvaTor calls. The mailbox is the folder
' Outlook under the stand-in folder (OFFICE_STANDIN_DIR): each Outlook folder is a directory there
' (Contacts, Calendar, Drafts, Outbox, ...) and each item one XML file in it, named by its EntryID.
' A run feeds contacts and appointments by putting files there; saved appointments and e-mails
' shown or sent are written there.
Imports System.Text.RegularExpressions
Imports System.Xml.Serialization

Namespace Microsoft.Office.Interop.Outlook

    Public Enum OlItemType
        olMailItem
        olAppointmentItem
    End Enum

    Public Enum OlDefaultFolders
        olFolderCalendar
        olFolderContacts
    End Enum

    Public Enum OlBodyFormat
        olFormatPlain
        olFormatHTML
    End Enum

    Public Enum OlRecurrenceType
        olRecursDaily
        olRecursWeekly
        olRecursMonthly
        olRecursMonthNth
        olRecursYearly
        olRecursYearNth
    End Enum

    ''' <summary>Days as bits of a mask.</summary>
    <Flags> Public Enum OlDaysOfWeek
        olSunday = 1
        olMonday = 2
        olTuesday = 4
        olWednesday = 8
        olThursday = 16
        olFriday = 32
        olSaturday = 64
    End Enum

    Public Class Application
        Public Function GetNamespace(ByVal Type As String) As [NameSpace]
            Return New [NameSpace]
        End Function

        Public Function CreateItem(ByVal ItemType As OlItemType) As Object
            If ItemType = OlItemType.olAppointmentItem Then Return New AppointmentItem
            Return New MailItem
        End Function
    End Class

    Public Class [NameSpace]
        Public ReadOnly Property CurrentUser As New Recipient With {.Name = Environment.UserName}

        ''' <summary>The stores: one, the stand-in's mailbox.</summary>
        Public ReadOnly Property Folders As Folders
            Get
                Return New Folders(New String() {Mailbox.RootPath()})
            End Get
        End Property

        Public Function GetDefaultFolder(ByVal FolderType As OlDefaultFolders) As MAPIFolder
            Return New MAPIFolder(Mailbox.FolderPath(If(FolderType = OlDefaultFolders.olFolderContacts, "Contacts", "Calendar")))
        End Function
    End Class

    Public Class Recipient
        Public Property Name As String
    End Class

    Public Class MAPIFolder
        Private ReadOnly mstrPath As String

        Friend Sub New(ByVal path As String)
            mstrPath = path
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return IO.Path.GetFileName(mstrPath)
            End Get
        End Property

        ''' <summary>The path from the store down, as "\\Store\Folder".</summary>
        Public ReadOnly Property FolderPath As String
            Get
                Dim strRelative As String = mstrPath.Substring(Directory.GetParent(Mailbox.RootPath()).FullName.Length)
                Return "\" & strRelative.Replace(IO.Path.DirectorySeparatorChar, "\"c)
            End Get
        End Property

        Public ReadOnly Property Folders As Folders
            Get
                Dim subfolders As String() = Directory.GetDirectories(mstrPath)
                Array.Sort(subfolders, StringComparer.OrdinalIgnoreCase)
                Return New Folders(subfolders)
            End Get
        End Property

        Public ReadOnly Property Items As Items
            Get
                Dim list As New List(Of Object)
                Dim files As String() = Directory.GetFiles(mstrPath, "*.xml")
                Array.Sort(files, StringComparer.Ordinal)
                For Each strFile As String In files
                    list.Add(Mailbox.Load(strFile, Name))
                Next
                Return New Items(list)
            End Get
        End Property
    End Class

    Public Class Folders
        Implements IEnumerable

        Private ReadOnly mstrPaths As String()

        Friend Sub New(ByVal paths As String())
            mstrPaths = paths
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Array.ConvertAll(mstrPaths, Function(p) New MAPIFolder(p)).GetEnumerator()
        End Function
    End Class

    Public Class Items
        Private ReadOnly mlstItems As List(Of Object)

        Friend Sub New(ByVal items As List(Of Object))
            mlstItems = items
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mlstItems.Count
            End Get
        End Property

        ''' <summary>The item at Index, counted from 1.</summary>
        Public Function Item(ByVal Index As Integer) As Object
            Return mlstItems(Index - 1)
        End Function

        ''' <summary>
        ''' The items that meet every condition of Filter, written as [Property] op 'value' joined by
        ''' AND, with op one of = &lt;&gt; &lt; &gt; &lt;= &gt;=; the value is read as the property's type.
        ''' </summary>
        Public Function Restrict(ByVal Filter As String) As Items
            Dim conditions As New List(Of Match)
            For Each strCondition As String In Regex.Split(Filter, "\s+AND\s+", RegexOptions.IgnoreCase)
                Dim m As Match = Regex.Match(strCondition.Trim, "^\[(\w+)\]\s*(<=|>=|<>|=|<|>)\s*'(.*)'$")
                If Not m.Success Then Throw New ArgumentException("Cannot parse the condition: " & strCondition)
                conditions.Add(m)
            Next
            Return New Items(mlstItems.FindAll(Function(item) conditions.TrueForAll(Function(m) Meets(item, m))))
        End Function

        Private Shared Function Meets(ByVal item As Object, ByVal condition As Match) As Boolean
            Dim value As Object = CallByName(item, condition.Groups(1).Value, CallType.Get)
            Dim intCompare As Integer = Comparer.Default.Compare(value, Convert.ChangeType(condition.Groups(3).Value, value.GetType))
            Select Case condition.Groups(2).Value
                Case "=" : Return intCompare = 0
                Case "<>" : Return intCompare <> 0
                Case "<" : Return intCompare < 0
                Case ">" : Return intCompare > 0
                Case "<=" : Return intCompare <= 0
                Case Else : Return intCompare >= 0
            End Select
        End Function
    End Class

    Public Class ContactItem
        Public Property FileAs As String
        Public Property FullName As String
        Public Property FirstName As String
        Public Property LastName As String
        Public Property CompanyName As String
        Public Property AssistantName As String
        Public Property Email1Address As String
        Public Property WebPage As String
        Public Property HomeTelephoneNumber As String
        Public Property BusinessTelephoneNumber As String
        Public Property BusinessFaxNumber As String
        Public Property MobileTelephoneNumber As String
        Public Property MailingAddress As String
        Public Property MailingAddressStreet As String
        Public Property MailingAddressCity As String
        Public Property MailingAddressState As String
        Public Property MailingAddressPostalCode As String
        Public Property MailingAddressCountry As String
        Public Property BusinessAddress As String
        Public Property BusinessAddressCity As String
        Public Property BusinessAddressState As String
        Public Property BusinessAddressPostalCode As String
        Public Property BusinessAddressCountry As String
    End Class

    Public Class AppointmentItem
        <XmlIgnore> Public Property EntryID As String
        Public Property Subject As String
        Public Property Body As String
        Public Property Location As String
        Public Property Start As Date
        Public Property [End] As Date
        Public Property AllDayEvent As Boolean
        Public Property ReminderSet As Boolean
        Public Property ReminderMinutesBeforeStart As Integer
        ''' <summary>The pattern of a recurring appointment; Nothing for a single one.</summary>
        Public Property RecurrencePattern As RecurrencePattern

        Public ReadOnly Property IsRecurring As Boolean
            Get
                Return RecurrencePattern IsNot Nothing
            End Get
        End Property

        Public Function GetRecurrencePattern() As RecurrencePattern
            If RecurrencePattern Is Nothing Then RecurrencePattern = New RecurrencePattern
            Return RecurrencePattern
        End Function

        ''' <summary>Writes the appointment into the Calendar folder; a new one gets its EntryID here.</summary>
        Public Sub Save()
            If String.IsNullOrEmpty(EntryID) Then EntryID = Guid.NewGuid.ToString("N")
            Mailbox.Store(Me, "Calendar", EntryID)
        End Sub
    End Class

    Public Class RecurrencePattern
        Public Property RecurrenceType As OlRecurrenceType
        Public Property DayOfWeekMask As OlDaysOfWeek
        Public Property DayOfMonth As Integer
        Public Property MonthOfYear As Integer
        Public Property Interval As Integer = 1
        Public Property PatternStartDate As Date
        Public Property PatternEndDate As Date
        Public Property NoEndDate As Boolean
        Public Property Occurrences As Integer
        Public Property StartTime As Date
        Public Property EndTime As Date
        ''' <summary>Minutes.</summary>
        Public Property Duration As Integer
    End Class

    Public Class MailItem
        Public Property [To] As String
        Public Property Subject As String
        Public Property Body As String
        Public Property HTMLBody As String
        Public Property BodyFormat As OlBodyFormat

        ''' <summary>Shown for the user to edit: the stand-in keeps it in Drafts.</summary>
        Public Sub Display()
            Mailbox.Store(Me, "Drafts", Guid.NewGuid.ToString("N"))
        End Sub

        Public Sub Send()
            Mailbox.Store(Me, "Outbox", Guid.NewGuid.ToString("N"))
        End Sub
    End Class

    ''' <summary>The mailbox's directories and the reading and writing of item files.</summary>
    Friend Module Mailbox
        Public Function RootPath() As String
            Return FolderPath("")
        End Function

        Public Function FolderPath(ByVal FolderName As String) As String
            Dim strPath As String = Path.Combine(OfficeStandIn.FolderPath(), "Outlook", "Personal Folders", FolderName)
            Directory.CreateDirectory(strPath)
            Return strPath.TrimEnd(Path.DirectorySeparatorChar)
        End Function

        Public Function Load(ByVal FileName As String, ByVal FolderName As String) As Object
            Dim itemType As Type = If(FolderName = "Contacts", GetType(ContactItem), If(FolderName = "Calendar", GetType(AppointmentItem), GetType(MailItem)))
            Using reader As New StreamReader(FileName)
                Dim item As Object = New XmlSerializer(itemType).Deserialize(reader)
                If TypeOf item Is AppointmentItem Then CType(item, AppointmentItem).EntryID = Path.GetFileNameWithoutExtension(FileName)
                Return item
            End Using
        End Function

        Public Sub Store(ByVal Item As Object, ByVal FolderName As String, ByVal EntryID As String)
            Using writer As New StreamWriter(Path.Combine(FolderPath(FolderName), EntryID & ".xml"))
                Call New XmlSerializer(Item.GetType).Serialize(writer, Item)
            End Using
        End Sub
    End Module

End Namespace

Namespace OutlookSecurity
    ''' <summary>
    ''' Stand-in for an Outlook security manager, which switches off Outlook's object-model guard
    ''' prompts. The stand-in Outlook has no such prompts: it only keeps the setting.
    ''' </summary>
    Public Class SecurityManager
        Public Property DisableOOMWarnings As Boolean
    End Class
End Namespace
