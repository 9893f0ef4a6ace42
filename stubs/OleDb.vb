' Stand-in for Jet OLE DB (System.Data.OleDb), which is Windows-only. Declared in the program's own
' source, these types are taken over the ones of the same name in System.Data.dll. They hand the
' work on to SQLite through Mono.Data.Sqlite: the connection opens the file named by "Data Source",
' and the SQL is taken in Jet's way of writing it.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend ReadOnly Sqlite As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            ' Only "Data Source" means something to SQLite; Provider and the Jet keys are dropped.
            Dim source = Regex.Match(connectionString, "Data Source=([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value
            Sqlite = New SqliteConnection("Data Source=" & source)
        End Sub

        Public Sub Open()
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly adapter As SqliteDataAdapter

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            adapter = New SqliteDataAdapter(sql, connection.Sqlite)
        End Sub

        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Return adapter.Fill(dataSet)
        End Function
    End Class

    Public Class OleDbCommand
        Private ReadOnly command As SqliteCommand

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            ' Jet takes a bare number as a column name in "SET 1 = ..."; SQLite needs it quoted.
            command = New SqliteCommand(Regex.Replace(sql, "(\bSET\s+|,\s*)(\d+)(\s*=)", "$1""$2""$3", RegexOptions.IgnoreCase), connection.Sqlite)
            Me.Connection = connection
            Parameters = New OleDbParameterCollection(command)
        End Sub

        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As OleDbParameterCollection

        Public Function ExecuteNonQuery() As Integer
            Return command.ExecuteNonQuery()
        End Function
    End Class

    Public Class OleDbParameterCollection
        Private ReadOnly command As SqliteCommand

        Friend Sub New(ByVal command As SqliteCommand)
            Me.command = command
        End Sub

        ' Jet binds "?" marks by position, in the order the parameters are added, whatever their
        ' names: an unnamed SQLite parameter is bound the same way.
        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            command.Parameters.Add(New SqliteParameter() With {.Value = value})
        End Sub
    End Class

End Namespace
