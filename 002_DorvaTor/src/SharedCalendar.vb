''' <summary>
''' Holds the details of one calendar share: its ID, the owner and sharer usernames as byte arrays,
''' their full names, the sharer's email address, the share status, and read-only and
''' must-synchronize flags. The properties store and return their fields without checks. SharedTo
''' and ToString derive display text from the status, and ToString also depends on two flags:
''' ShowOwnersInUI puts the owner's name in place of the sharer's, and UseVerboseToString appends
''' status and permissions.
''' </summary>
Public Class SharedCalendar

#Region "Class Declarations"

    ''' <summary>
    ''' The defaults make ToString verbose and show the sharer rather than the owner until a caller
    ''' changes them.
    ''' </summary>
    Private mblnVerboseToString As Boolean = True
    Private mblnShowOwnersInUI As Boolean = False
    Private mstrID As String
    ''' <summary>
    ''' The byte-array properties hand back this same array reference, so changes a caller makes to
    ''' the returned array change the stored username.
    ''' </summary>
    Private mbytOwnerUsername() As Byte
    Private mstrOwnerFullName As String
    Private mbytSharerUsername() As Byte
    Private mstrSharerFullName As String
    Private mstrSharerEmailAddress As String
    Private mStatus As Enumerations.SharedStatus
    Private mblnReadOnly As Boolean
    Private mblnMustSynchronize As Boolean

#End Region

#Region "Public Properties"

    Public Property UseVerboseToString() As Boolean
        Get
            Return mblnVerboseToString
        End Get
        Set(ByVal Value As Boolean)
            mblnVerboseToString = Value
        End Set
    End Property

    Public Property ShowOwnersInUI() As Boolean
        Get
            Return mblnShowOwnersInUI
        End Get
        Set(ByVal Value As Boolean)
            mblnShowOwnersInUI = Value
        End Set
    End Property

    Public Property ID() As String
        Get
            Return mstrID
        End Get
        Set(ByVal Value As String)
            mstrID = Value
        End Set
    End Property

    Public Property OwnerUsername() As Byte()
        Get
            Return mbytOwnerUsername
        End Get
        Set(ByVal Value As Byte())
            mbytOwnerUsername = Value
        End Set
    End Property

    Public Property OwnerFullName() As String
        Get
            Return mstrOwnerFullName
        End Get
        Set(ByVal Value As String)
            mstrOwnerFullName = Value
        End Set
    End Property

    Public Property SharerUsername() As Byte()
        Get
            Return mbytSharerUsername
        End Get
        Set(ByVal Value As Byte())
            mbytSharerUsername = Value
        End Set
    End Property

    Public Property SharerFullName() As String
        Get
            Return mstrSharerFullName
        End Get
        Set(ByVal Value As String)
            mstrSharerFullName = Value
        End Set
    End Property

    Public Property SharerEmailAddress() As String
        Get
            Return mstrSharerEmailAddress
        End Get
        Set(ByVal Value As String)
            mstrSharerEmailAddress = Value
        End Set
    End Property

    Public Property Status() As Enumerations.SharedStatus
        Get
            Return mStatus
        End Get
        Set(ByVal Value As Enumerations.SharedStatus)
            mStatus = Value
        End Set
    End Property

    Public Property ReadOnlyCalendar() As Boolean
        Get
            Return mblnReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mblnReadOnly = Value
        End Set
    End Property

    Public Property MustSynchronize() As Boolean
        Get
            Return mblnMustSynchronize
        End Get
        Set(ByVal Value As Boolean)
            mblnMustSynchronize = Value
        End Set
    End Property

    ''' <summary>
    ''' A share in the IsShared state is named by the sharer's full name; IsPending and every other
    ''' status use the sharer's email address.
    ''' </summary>
    ReadOnly Property SharedTo() As String
        Get
            Select Case mStatus
                Case Enumerations.SharedStatus.IsShared
                    Return mstrSharerFullName
                Case Enumerations.SharedStatus.IsPending
                    Return mstrSharerEmailAddress
                Case Else
                    Return mstrSharerEmailAddress
            End Select
        End Get
    End Property

#End Region

#Region "Class Overrides"
    ''' <summary>
    ''' For example, with IsShared status, read-only set, ShowOwnersInUI off and verbose on, the
    ''' result is the sharer's full name followed by " (shared,read-only)".
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim strStatus As String = ""
        Dim strUsername As String = ""
        Dim strPermissions As String = ""


        If mblnReadOnly Then strPermissions = "read-only" Else strPermissions = "editable"

        ' Any status other than IsShared is labelled "pending".
        Select Case mStatus
            Case Enumerations.SharedStatus.IsPending
                strStatus = "pending"
            Case Enumerations.SharedStatus.IsShared
                strStatus = "shared"
            Case Else
                strStatus = "pending"
        End Select


        Dim strDisplayUsername As String = ""
        ' When ShowOwnersInUI is set, the owner's full name is shown in both branches. Otherwise,
        ' a status other than IsPending takes the second branch and shows the sharer's full name.
        If mStatus = Enumerations.SharedStatus.IsPending Then
            If mblnShowOwnersInUI Then
                strDisplayUsername = mstrOwnerFullName
            Else
                strDisplayUsername = mstrSharerEmailAddress
            End If
        Else
            If mblnShowOwnersInUI Then
                strDisplayUsername = mstrOwnerFullName
            Else
                strDisplayUsername = mstrSharerFullName
            End If
        End If


        If Not mblnVerboseToString Then Return strDisplayUsername
        ' VB's & treats an unset name as empty, so a pending share with no email address gives "
        ' (pending,editable)".
        Return strDisplayUsername & " (" & strStatus & "," & strPermissions & ")"

    End Function
#End Region

End Class
