' Stand-in for the outside Janus.Windows.CalendarCombo library (CalendarCombo and the settings its
' designers give it): a Windows Forms DateTimePicker with Value, ValueChanged, the date or time
' format, and a read-only mode. Written from DorvaTor's callers (the appointment, client, listing
' and custom-field forms); only the members they use.

Public Enum DateFormat
    Time = 3
    Custom = 4
End Enum

Public Enum EditStyle
    Standard = 0
    SpinButton = 1
End Enum

Public Enum BorderStyle
    Flat = 1
End Enum

Public Enum VisualStyle
    Office2003 = 1
End Enum

''' <summary>The settings of the calendar that drops down; the designers set them, the picker's own calendar is shown.</summary>
Public Class DropDownCalendar
    Public Property FirstMonth As Date
    Public Property VisualStyle As VisualStyle
    Public Property Location As Point
    Public Property Name As String
    Public Property Size As Size
    Public Property TabIndex As Integer
End Class

Public Class CalendarCombo
    Inherits DateTimePicker

    Private mDateFormat As DateFormat
    Private mReadOnly As Boolean
    Private mShownValue As Date
    Private mReverting As Boolean

    Public Sub New()
        mShownValue = MyBase.Value
    End Sub

    Public ReadOnly Property DropDownCalendar As New DropDownCalendar
    Public Property BorderStyle As BorderStyle
    Public Property EditStyle As EditStyle
    Public Property TodayButtonText As String = ""
    Public Property ShowDropDown As Boolean = True

    ''' <summary>Time shows the time of day, Custom the CustomFormat; both keep the whole date in Value.</summary>
    Public Property DateFormat As DateFormat
        Get
            Return mDateFormat
        End Get
        Set(value As DateFormat)
            mDateFormat = value
            If value = DateFormat.Time AndAlso String.IsNullOrEmpty(CustomFormat) Then
                Format = DateTimePickerFormat.Time
            ElseIf value = DateFormat.Time OrElse value = DateFormat.Custom Then
                Format = DateTimePickerFormat.Custom
            Else
                Format = DateTimePickerFormat.Short
            End If
        End Set
    End Property

    ''' <summary>While set, the user can't change the value; code still can.</summary>
    Public Property [ReadOnly] As Boolean
        Get
            Return mReadOnly
        End Get
        Set(value As Boolean)
            mReadOnly = value
        End Set
    End Property

    Public Shadows Property Value As Date
        Get
            Return MyBase.Value
        End Get
        Set(value As Date)
            mShownValue = value
            MyBase.Value = value
        End Set
    End Property

    Protected Overrides Sub OnValueChanged(e As EventArgs)
        If mReverting Then Exit Sub
        If mReadOnly AndAlso MyBase.Value <> mShownValue Then
            ' A change made by the user while read-only is undone without an event.
            mReverting = True
            MyBase.Value = mShownValue
            mReverting = False
            Exit Sub
        End If
        mShownValue = MyBase.Value
        MyBase.OnValueChanged(e)
    End Sub

End Class
