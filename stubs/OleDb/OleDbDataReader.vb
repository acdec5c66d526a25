' Stands in for System.Data.OleDb.OleDbDataReader (Jet 4.0 provider): the rows of
' OleDbCommand.ExecuteReader, read from SQLite. Only the members the program reads with.
Imports System.Data.Common

Namespace Global.System.Data.OleDb

    Public Class OleDbDataReader

        Private ReadOnly Rows As DbDataReader

        Friend Sub New(rows As DbDataReader)
            Me.Rows = rows
        End Sub

        Public Function Read() As Boolean
            Return Rows.Read()
        End Function

        Public Function GetBytes(ordinal As Integer, dataIndex As Long, buffer() As Byte, bufferIndex As Integer, length As Integer) As Long
            Return Rows.GetBytes(ordinal, dataIndex, buffer, bufferIndex, length)
        End Function

        Public Sub Close()
            Rows.Close()
        End Sub

    End Class

End Namespace
