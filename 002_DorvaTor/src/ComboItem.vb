''' <summary>
''' Pairs a display string with a value of any type, so a list entry shows its text while code reads
''' its value.
''' </summary>
Public Class ComboItem
	Private mValue As Object
	Private mText As String

	Public Sub New(ByVal text As String, ByVal value As Object)
		mText = text
		mValue = value
	End Sub

	Public Property Value() As Object
		Get
			Return mValue
		End Get
		Set(ByVal Value As Object)
			mValue = Value
		End Set
	End Property

	Public Property Text() As String
		Get
			Return mText
		End Get
		Set(ByVal Value As String)
			Me.mText = Value
		End Set
	End Property
End Class
