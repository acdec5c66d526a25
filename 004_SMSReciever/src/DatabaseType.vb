''' <summary>
''' The kinds of database that DatabaseConnection.Type names; stored as the integer value.
''' </summary>
Public Enum DatabaseType
    MsAccess = 0
    Oracle = 1
End Enum

Namespace framework
    ''' <summary>
    ''' Data providers, compared with DatabaseConnection.Type: OleDb is the Access database.
    ''' </summary>
    Public Enum Provider
        OleDb = 0
    End Enum
End Namespace
