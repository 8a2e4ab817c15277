' Holds one grid filter condition as plain data: the key of the column to test, the Janus GridEX
' ConditionOperator to apply and the value to compare against. None of the three values is
' checked.
Option Strict On
Option Explicit On 

Imports Janus.Windows.GridEX

Public Class ListTabFilterCondition

    Private mstrColumnKey As String
    Private mobjJanusGridOperator As ConditionOperator
    ''' <summary>
    ''' Typed as Object so a value of any column type can be held.
    ''' </summary>
    Private mobjValue As Object

    Public Property ColumnKey() As String
        Get
            ColumnKey = mstrColumnKey
        End Get
        Set(ByVal Value As String)
            mstrColumnKey = Value
        End Set
    End Property

    Public Property JanusConditionOperator() As ConditionOperator
        Get
            JanusConditionOperator = mobjJanusGridOperator
        End Get
        Set(ByVal Value As ConditionOperator)
            mobjJanusGridOperator = Value
        End Set
    End Property

    Public Property Value() As Object
        Get
            Value = mobjValue
        End Get
        Set(ByVal Value As Object)
            mobjValue = Value
        End Set
    End Property

End Class
