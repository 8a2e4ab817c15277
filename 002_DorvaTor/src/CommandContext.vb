''' <summary>
''' Holds a CommandContextType that can be read and changed through Type, and declares a
''' parameterless ExecuteCommand delegate type.
''' </summary>
Public Class CommandContext

    Private _Type As Enumerations.CommandContextType

    Public Delegate Sub ExecuteCommand()

    Public Sub New(ByVal Type As Enumerations.CommandContextType)
        _Type = Type
    End Sub

    Public Property Type() As Enumerations.CommandContextType
        Get
            Return _Type
        End Get
        Set(ByVal Value As Enumerations.CommandContextType)
            _Type = Value
        End Set
    End Property

End Class
