' Stand-in for the Jet OLE DB engine (System.Data.OleDb with Microsoft.Jet.OLEDB.4.0), which is
' Windows' own and which Mono's OleDb cannot reach. It hands the work on to SQLite through
' Mono.Data.Sqlite. The connection string's Data Source names the database file in the working
' folder; when there is none yet, it is made from cards.sql beside the program. Only the members
' that processor.vb calls are here, and they give its SQL what Jet gives it: ? parameters bound in
' the order they were added, UCase(x), LAST(x) with GROUP BY (the value of the group's most
' recently stored row), and dates kept as text but ordered as dates (the JETDATE collation).
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Public Property ConnectionString As String
        Friend sqlite As SqliteConnection

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(JetUCase))
            SqliteFunction.RegisterFunction(GetType(JetLast))
            SqliteFunction.RegisterFunction(GetType(JetDate))
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                If sqlite Is Nothing Then Return ConnectionState.Closed
                Return sqlite.State
            End Get
        End Property

        Public Sub Open()
            Dim file As String = Regex.Match(ConnectionString, "Data Source=([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value
            Dim made As Boolean = Not IO.File.Exists(file)
            sqlite = New SqliteConnection("Data Source=" & file)
            sqlite.Open()
            If made Then
                Using schema As New SqliteCommand(IO.File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "cards.sql")), sqlite)
                    schema.ExecuteNonQuery()
                End Using
            End If
        End Sub

        Public Sub Close()
            sqlite.Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Public Property Connection As OleDbConnection
        Public Property CommandText As String
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        ' LAST(x) becomes LAST(x, rowid), so that the aggregate knows which row was stored last.
        Friend Function sqlite_command() As SqliteCommand
            Dim command As New SqliteCommand(Regex.Replace(CommandText, "\bLAST\(([^()]*)\)", "LAST($1, rowid)", RegexOptions.IgnoreCase), Connection.sqlite)
            For Each value As Object In Parameters.values
                command.Parameters.Add(New SqliteParameter With {.Value = value})
            Next
            Return command
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using command As SqliteCommand = sqlite_command()
                Return command.ExecuteNonQuery()
            End Using
        End Function
    End Class

    ' Jet binds ? parameters by position; their names do not count.
    Public Class OleDbParameterCollection
        Friend ReadOnly values As New List(Of Object)

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            values.Add(value)
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Using command As SqliteCommand = SelectCommand.sqlite_command(), adapter As New SqliteDataAdapter(command)
                Return adapter.Fill(dataSet)
            End Using
        End Function
    End Class

    <SqliteFunction(Name:="UCase", Arguments:=1, FuncType:=FunctionType.Scalar)> _
    Friend Class JetUCase
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return UCase(args(0).ToString)
        End Function
    End Class

    ' LAST(value, rowid): the value of the row with the highest rowid in the group.
    <SqliteFunction(Name:="LAST", Arguments:=2, FuncType:=FunctionType.Aggregate)> _
    Friend Class JetLast
        Inherits SqliteFunction

        Public Overrides Sub [Step](ByVal args() As Object, ByVal stepNumber As Integer, ByRef contextData As Object)
            If contextData Is Nothing OrElse CLng(args(1)) > CLng(contextData(1)) Then
                contextData = args.Clone()
            End If
        End Sub

        Public Overrides Function Final(ByVal contextData As Object) As Object
            Return contextData(0)
        End Function
    End Class

    ' Dates are stored as the program writes them, text in the current culture, and compared as dates.
    <SqliteFunction(Name:="JETDATE", FuncType:=FunctionType.Collation)> _
    Friend Class JetDate
        Inherits SqliteFunction

        Public Overrides Function Compare(ByVal param1 As String, ByVal param2 As String) As Integer
            Dim date1, date2 As DateTime
            If DateTime.TryParse(param1, date1) AndAlso DateTime.TryParse(param2, date2) Then
                Return DateTime.Compare(date1, date2)
            End If
            Return String.CompareOrdinal(param1, param2)
        End Function
    End Class

End Namespace
