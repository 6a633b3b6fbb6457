' Stand-in for the System.Data.OleDb members that the program calls. Mono has no OLE DB and the
' Jet engine behind it is a Windows component, so the SQL is handed on to SQLite through
' Mono.Data.Sqlite, on the file named by the connection string's Data Source. Jet's workgroup
' sign-in (System database, User ID, Password) is not rebuilt and is left aside.
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Public ConnectionString As String
        Friend Connection As SqliteConnection

        Public Sub Open()
            Dim settings As New DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
            Dim file As String = CStr(settings("Data Source")).Replace("\"c, Path.DirectorySeparatorChar)
            Connection = New SqliteConnection("Data Source=" & file)
            Connection.Open()
        End Sub
    End Class

    Public Class OleDbCommand
        Public Connection As OleDbConnection
        Public CommandType As CommandType
        Public CommandText As String
        Private ReadOnly Command As New SqliteCommand

        Public ReadOnly Property Parameters As SqliteParameterCollection
            Get
                Return Command.Parameters
            End Get
        End Property

        Public Function ExecuteNonQuery() As Integer
            Return Prepared().ExecuteNonQuery()
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader With {.Reader = Prepared().ExecuteReader()}
        End Function

        Private Function Prepared() As SqliteCommand
            Command.Connection = Connection.Connection
            Command.CommandType = CommandType
            Command.CommandText = CommandText
            Return Command
        End Function
    End Class

    Public Class OleDbDataReader
        Friend Reader As SqliteDataReader

        Public Function Read() As Boolean
            Return Reader.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return Reader(name)
            End Get
        End Property

        Public Sub Close()
            Reader.Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly Adapter As SqliteDataAdapter

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            Adapter = New SqliteDataAdapter(selectCommandText, selectConnection.Connection)
        End Sub

        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Return Adapter.Fill(dataSet)
        End Function
    End Class

End Namespace
