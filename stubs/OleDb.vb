' Stand-in for System.Data.OleDb, which Mono leaves unimplemented, for the Access file that
' Form4 reads through Jet OLE DB: the work goes on to ODBC over SQLite (Debian's libsqliteodbc,
' driver SQLite3). The connection string's Data Source, with "\" turned into "/", names the SQLite
' file; its other keys are not used. Only the members Form4 calls.
Imports System.Data.Odbc

Public Class OleDbConnection
    Friend ReadOnly Odbc As New OdbcConnection
    Public Property ConnectionString As String

    Public Sub Open()
        Dim keys As New Data.Common.DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
        Odbc.ConnectionString = "Driver=SQLite3;Database=" & CStr(keys("Data Source")).Replace("\", "/")
        Odbc.Open()
    End Sub

    Public Sub Close()
        Odbc.Close()
    End Sub
End Class

Public Class OleDbCommand
    Private ReadOnly command As OdbcCommand

    Public Sub New(sql As String, connection As OleDbConnection)
        command = New OdbcCommand(sql, connection.Odbc)
    End Sub

    Public ReadOnly Property Parameters As OdbcParameterCollection
        Get
            Return command.Parameters
        End Get
    End Property

    Public Function ExecuteReader() As OleDbDataReader
        Return New OleDbDataReader(command.ExecuteReader())
    End Function

    Public Function ExecuteNonQuery() As Integer
        Return command.ExecuteNonQuery()
    End Function
End Class

Public Class OleDbDataReader
    Private ReadOnly reader As OdbcDataReader

    Friend Sub New(reader As OdbcDataReader)
        Me.reader = reader
    End Sub

    Public Function Read() As Boolean
        Return reader.Read()
    End Function

    Public Function GetString(i As Integer) As String
        Return reader.GetString(i)
    End Function
End Class
