' Describes what a license tier allows. The constructor fixes the trial and pro flags, a client
' limit and a display label from a LicenseType, and read-only properties expose them.
Option Explicit On 
Public Class Licensing
    ' A simple authorization 
    ' checks if Demo features are to be used
    Private _BLNVERSIONISDEMO As Boolean
    Private _BLNVERSIONISPRO As Boolean
    Private _MAXCLIENTS As Integer
    Private _VersionDescription As String

    'ONE PRO VERSION WITH UNLIMITED CLIENTS

    Enum LicenseType
        PRO
        TRIAL

    End Enum

    ''' <summary>
    ''' PRO and TRIAL set opposite flags. A value outside the enum matches neither case and leaves
    ''' both flags False, MaxClients at 0 and Description as Nothing.
    ''' </summary>
    Public Sub New(ByVal argLicenseType As LicenseType)
        Select Case argLicenseType
            Case LicenseType.PRO
                _BLNVERSIONISDEMO = False
                _BLNVERSIONISPRO = True
                ' -1 stands for the unlimited client count noted above, unlike TRIAL's limit of 2.
                _MAXCLIENTS = -1
                _VersionDescription = "PRO"
            Case LicenseType.TRIAL
                _BLNVERSIONISDEMO = True
                _BLNVERSIONISPRO = False
                _MAXCLIENTS = 2
                _VersionDescription = "TRIAL"
        End Select
    End Sub

    Public ReadOnly Property Description() As String
        Get
            Return _VersionDescription
        End Get
    End Property

    Public ReadOnly Property IsVersionTrial() As Boolean
        Get
            Return _BLNVERSIONISDEMO
        End Get
    End Property

    Public ReadOnly Property IsVersionPro() As Boolean
        Get
            Return _BLNVERSIONISPRO
        End Get
    End Property

    Public ReadOnly Property MaxClients() As Integer
        Get
            Return _MAXCLIENTS
        End Get
    End Property


End Class
