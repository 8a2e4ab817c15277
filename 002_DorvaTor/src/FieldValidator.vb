''' <summary>
''' Stores the database connection string passed to its constructor.
''' </summary>
Public Class FieldValidator

    Private mstrDatabaseConnString As String = ""

    'constructor
    Public Sub New(ByVal DatabaseConnString As String)
        mstrDatabaseConnString = DatabaseConnString
    End Sub


End Class
