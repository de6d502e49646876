' STAND-IN for System.Data.OleDb with the Microsoft Access engine (provider
' Microsoft.ACE.OLEDB.12.0), which does not exist under Mono. It is compiled into the program
' when it is built off Windows and hands the work on to SQLite through Mono.Data.Sqlite. Only the
' members that the program calls are here. The SQL runs as written, but for what SQLite lacks:
' #M/D/YYYY H:M:S# date literals and "AUTOINCREMENT PRIMARY KEY" columns. Dates are stored as
' 'yyyy-MM-dd HH:mm:ss' text, so BETWEEN compares them as dates. A number compared with LIKE is
' turned into text as the Access engine does, with the current culture's decimal separator.
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' "Data Source" names the database file, relative to the working directory. A file that does
    ''' not exist yet is created from the schema MidlDatabase.sql beside the program.
    ''' </summary>
    Public Class OleDbConnection
        Implements IDisposable

        Friend ReadOnly Inner As SqliteConnection
        Private ReadOnly FileName As String
        Public ReadOnly Property ConnectionString As String

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
            FileName = Regex.Match(connectionString, "Data Source=([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value
            Inner = New SqliteConnection("Data Source=" & FileName)
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Sub Open()
            Dim isNew = Not File.Exists(FileName)
            Inner.Open()
            If isNew Then
                Dim schema = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MidlDatabase.sql"))
                For Each statement In schema.Split(";"c).Where(Function(s) s.Trim() <> "")
                    Call New OleDbCommand(statement, Me).ExecuteNonQuery()
                Next
            End If
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        ''' <summary>
        ''' Only the "Tables" collection, restricted by table name (restrictions(2)).
        ''' </summary>
        Public Function GetSchema(collectionName As String, restrictions As String()) As DataTable
            Dim table As New DataTable
            Using cmd As New SqliteCommand("SELECT name AS TABLE_NAME FROM sqlite_master WHERE type = 'table' AND name = ?", Inner)
                cmd.Parameters.Add(New SqliteParameter With {.Value = restrictions(2)})
                table.Load(cmd.ExecuteReader())
            End Using
            Return table
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    Public Class OleDbParameter
        Public Property ParameterName As String
        Public Property Value As Object
        Public Property SourceColumn As String = ""
        Public Property SourceVersion As DataRowVersion = DataRowVersion.Current
    End Class

    ''' <summary>
    ''' As in OleDb, parameters bind by position to the ? marks; their names are not read.
    ''' </summary>
    Public Class OleDbParameterCollection
        Inherits List(Of OleDbParameter)

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Dim parameter As New OleDbParameter With {.ParameterName = parameterName, .Value = value}
            Add(parameter)
            Return parameter
        End Function
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New(commandText As String, connection As OleDbConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        Public Function ExecuteScalar() As Object
            Using cmd = ToSqlite()
                Return cmd.ExecuteScalar()
            End Using
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using cmd = ToSqlite()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Friend Function ToSqlite() As SqliteCommand
            Dim sql = Regex.Replace(CommandText, "#(\d{1,2})/(\d{1,2})/(\d{4})(?: (\d{1,2}):(\d{1,2}):(\d{1,2}))?#",
                Function(m) "'" & Stored(New Date(CInt(m.Groups(3).Value), CInt(m.Groups(1).Value), CInt(m.Groups(2).Value),
                                                  CInt(Val(m.Groups(4).Value)), CInt(Val(m.Groups(5).Value)), CInt(Val(m.Groups(6).Value)))) & "'")
            sql = Regex.Replace(sql, "\bAUTOINCREMENT\s+PRIMARY\s+KEY\b", "INTEGER PRIMARY KEY AUTOINCREMENT", RegexOptions.IgnoreCase)
            Dim point = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator.Replace("'", "''")
            sql = Regex.Replace(sql, "\b(\w+)\s+LIKE\b", Function(m) String.Format("(CASE WHEN typeof({0}) IN ('integer', 'real') THEN replace(printf('%.15g', {0}), '.', '{1}') ELSE {0} END) LIKE", m.Groups(1).Value, point), RegexOptions.IgnoreCase)
            Dim cmd As New SqliteCommand(sql, Connection.Inner)
            For Each parameter In Parameters
                cmd.Parameters.Add(New SqliteParameter With {.Value = Stored(parameter.Value)})
            Next
            Return cmd
        End Function

        Private Shared Function Stored(value As Object) As Object
            If TypeOf value Is Date Then Return CDate(value).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
            Return If(value, DBNull.Value)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>
    ''' Fill and Update open a closed connection for the call and close it again, as OleDb does.
    ''' </summary>
    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand
        Public Property InsertCommand As OleDbCommand
        Public Property UpdateCommand As OleDbCommand
        Public Property DeleteCommand As OleDbCommand

        Public Sub New(Optional selectCommand As OleDbCommand = Nothing)
            Me.SelectCommand = selectCommand
        End Sub

        Public Function Fill(table As DataTable) As Integer
            Return Opened(SelectCommand.Connection,
                Function()
                    Using cmd = SelectCommand.ToSqlite(), adapter As New SqliteDataAdapter(cmd)
                        Return adapter.Fill(table)
                    End Using
                End Function)
        End Function

        ''' <summary>
        ''' Runs InsertCommand, UpdateCommand or DeleteCommand for each added, changed or deleted row,
        ''' its parameters taken from their SourceColumn. An added row gets the ID the database gave it.
        ''' </summary>
        Public Function Update(table As DataTable) As Integer
            Return Opened(InsertCommand.Connection,
                Function()
                    Dim count = 0
                    For Each row In table.Select("", "", DataViewRowState.Added Or DataViewRowState.ModifiedCurrent Or DataViewRowState.Deleted)
                        Dim state = row.RowState
                        Dim cmd = If(state = DataRowState.Added, InsertCommand, If(state = DataRowState.Modified, UpdateCommand, DeleteCommand))
                        For Each parameter In cmd.Parameters
                            parameter.Value = row(parameter.SourceColumn, If(state = DataRowState.Deleted, DataRowVersion.Original, parameter.SourceVersion))
                        Next
                        count += cmd.ExecuteNonQuery()
                        If state = DataRowState.Added Then row("ID") = New OleDbCommand("SELECT last_insert_rowid()", cmd.Connection).ExecuteScalar()
                        row.AcceptChanges()
                    Next
                    Return count
                End Function)
        End Function

        Private Shared Function Opened(connection As OleDbConnection, work As Func(Of Integer)) As Integer
            Dim wasClosed = connection.State = ConnectionState.Closed
            If wasClosed Then connection.Open()
            Try
                Return work()
            Finally
                If wasClosed Then connection.Close()
            End Try
        End Function
    End Class
End Namespace
