' Stand-in for the Access engine behind System.Data.OleDb, which can't be had off Windows.
' Compiled into the program off Windows; these classes hand the work to SQLite through
' Mono.Data.Sqlite. tiku.mdb is then an SQLite file, made by the build from tiku.sql.
Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend ReadOnly Inner As New SqliteConnection

        ''' <summary>Takes the file after "data source=" (leading space, backslashes allowed).</summary>
        Public Property ConnectionString As String
            Get
                Return mConnectionString
            End Get
            Set(value As String)
                mConnectionString = value
                Dim file As String = Regex.Match(value, "data source=([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value
                Inner.ConnectionString = "Data Source=" & file.Trim().Replace("\", "/")
            End Set
        End Property
        Private mConnectionString As String

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        ''' <summary>The SQLite command for this text, with the ? values bound by position.</summary>
        Friend Function ToSqlite() As SqliteCommand
            Dim sql As String = Regex.Replace(CommandText, "^\s*delete\s+\*\s+from", "DELETE FROM", RegexOptions.IgnoreCase)
            Dim cmd As New SqliteCommand(sql, Connection.Inner)
            For Each value As Object In Parameters.Values
                cmd.Parameters.Add(New SqliteParameter With {.Value = value})
            Next
            Return cmd
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = ToSqlite()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Values As New List(Of Object)

        ''' <summary>The name is kept by OLE DB only for show; the value binds by its position.</summary>
        Public Sub AddWithValue(name As String, value As Object)
            Values.Add(value)
        End Sub

        Public Sub Clear()
            Values.Clear()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        ''' <summary>Runs the command (opening a closed connection for the call) into the table.</summary>
        Public Function Fill(table As DataTable) As Integer
            Using cmd As SqliteCommand = SelectCommand.ToSqlite(), ada As New SqliteDataAdapter(cmd)
                Return ada.Fill(table)
            End Using
        End Function
    End Class

    Public Class OleDbDataReader
    End Class

End Namespace
