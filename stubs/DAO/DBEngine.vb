' Replaces DAO's DBEngine (a COM object on Windows): CompactDatabase writes a compacted copy of the
' database file through the Jet replacement (stubs/JetSqlite), which rebuilds it with SQLite's VACUUM.

Public Class DBEngine

    'Writes a compacted copy of the database SrcName to DstName; DstName must not exist yet.
    Public Sub CompactDatabase(ByVal SrcName As String, ByVal DstName As String)
        JetSqlite.JetConnection.Compact(SrcName, DstName)
    End Sub

End Class
