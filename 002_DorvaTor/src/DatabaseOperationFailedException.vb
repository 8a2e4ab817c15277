''' <summary>
''' Exception whose message puts a fixed database-failure label before the inner exception's
''' message.
''' </summary>
Public Class DatabaseOperationFailedException
    Inherits Exception

    Public Overrides ReadOnly Property Message() As String
        Get
            Return "Database Operation Failed: " + InnerException.Message
        End Get
    End Property
End Class
