Imports System.ComponentModel
Imports System.Data.OleDb

''' <summary>
''' The program's database as a DataSet: the tables Racuni, Sifar and Klijenti, their columns in
''' the order the screens read them by position. ID counts down from -1 until a row is stored.
''' </summary>
Public Class MidlDatabaseDataSet
    Inherits DataSet

    ''' <summary>
    ''' Each table adapter builds its own OleDbConnection from this string, so the adapters share
    ''' the database file but never a connection object.
    ''' </summary>
    Friend Const ConnectionString As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=MidlDatabase.accdb;Persist Security Info=False;"

    ''' <summary>
    ''' The column names here must match the lists passed to the adapter constructors, because every
    ''' command parameter reads its row value by SourceColumn name; ID is always column 0, so SEND
    ''' is column 1.
    ''' </summary>
    Public ReadOnly Property Racuni As DataTable = NewTable("Racuni", "SEND", GetType(String), "RESPOND", GetType(String), "DATUM", GetType(Date), "RACNUM", GetType(String), "AM", GetType(Double), "TIP", GetType(String), "JOUR", GetType(String))
    Public ReadOnly Property Sifar As DataTable = NewTable("Sifar", "gtin", GetType(String), "naziv", GetType(String), "jmere", GetType(String), "jcena", GetType(Double), "labels", GetType(String), "opis", GetType(String))
    Public ReadOnly Property Klijenti As DataTable = NewTable("Klijenti", "Naziv", GetType(String), "Adresa", GetType(String), "PIB", GetType(String), "MBR", GetType(String))

    ''' <summary>
    ''' columns alternates a column name and its type.
    ''' </summary>
    Private Function NewTable(name As String, ParamArray columns() As Object) As DataTable
        ' DataTableCollection.Add throws when the DataSet already holds a table of that name, so
        ' each name may be used once.
        Dim table = Tables.Add(name)
        ' The negative seed and step give locally added rows IDs of -1, -2 and so on until Update
        ' stores them.
        With table.Columns.Add("ID", GetType(Integer))
            .AutoIncrement = True
            .AutoIncrementSeed = -1
            .AutoIncrementStep = -1
        End With
        ' The loop walks name and type pairs: for Klijenti the eight values give i = 0, 2, 4, 6
        ' and four columns after ID. An odd count makes columns(i + 1) go out of range.
        For i As Integer = 0 To columns.Length - 1 Step 2
            table.Columns.Add(CStr(columns(i)), CType(columns(i + 1), Type))
        Next
        Return table
    End Function
End Class

Namespace MidlDatabaseDataSetTableAdapters

    ''' <summary>
    ''' Fills a table of MidlDatabaseDataSet and stores its inserts, edits and deletes by ID.
    ''' </summary>
    Public MustInherit Class TableAdapterBase
        Inherits Component

        ''' <summary>
        ''' With False, FillBy appends the selected rows. No table sets a PrimaryKey, so a row
        ''' already present is added a second time rather than refreshed.
        ''' </summary>
        Public Property ClearBeforeFill As Boolean = True
        Protected ReadOnly Connection As New OleDbConnection(MidlDatabaseDataSet.ConnectionString)
        ''' <summary>
        ''' The insert, update and delete commands are fixed by the constructor, while FillBy
        ''' replaces SelectCommand on every query.
        ''' </summary>
        Protected ReadOnly Adapter As New OleDbDataAdapter

        ''' <summary>
        ''' columns lists every column but ID, and its order becomes the order of the ? marks. The
        ''' table and column names are placed into the SQL unquoted.
        ''' </summary>
        Protected Sub New(table As String, ParamArray columns() As String)
            ' For Klijenti this gives INSERT INTO Klijenti (Naziv, Adresa, PIB, MBR) VALUES (?, ?,
            ' ?, ?). ID is left out, so the database assigns it.
            Adapter.InsertCommand = Bound($"INSERT INTO {table} ({String.Join(", ", columns)}) VALUES ({String.Join(", ", columns.Select(Function(c) "?"))})", columns)
            ' The UPDATE writes every column and adds ID as the last parameter, for the WHERE
            ' clause.
            Adapter.UpdateCommand = Bound($"UPDATE {table} SET {String.Join(", ", columns.Select(Function(c) c & " = ?"))} WHERE ID = ?", columns.Concat({"ID"}).ToArray())
            ' The index columns.Length is the trailing ID parameter (4 for Klijenti), read from
            ' the Original version, so the row is matched by the ID it was loaded with.
            Adapter.UpdateCommand.Parameters(columns.Length).SourceVersion = DataRowVersion.Original
            Adapter.DeleteCommand = Bound($"DELETE FROM {table} WHERE ID = ?", "ID")
            ' A deleted DataRow has no Current version, so the ID must come from Original.
            Adapter.DeleteCommand.Parameters(0).SourceVersion = DataRowVersion.Original
        End Sub

        Private Function Bound(sql As String, ParamArray columns() As String) As OleDbCommand
            Dim cmd As New OleDbCommand(sql, Connection)
            For Each column In columns
                ' Parameters bind by position. The name only sets SourceColumn, from which the
                ' adapter copies each row's value over the DBNull placeholder.
                cmd.Parameters.AddWithValue(column, DBNull.Value).SourceColumn = column
            Next
            Return cmd
        End Function

        ''' <summary>
        ''' The values fill the ? marks in order. The result is the number of rows Fill added to the
        ''' table.
        ''' </summary>
        Protected Function FillBy(table As DataTable, sql As String, ParamArray values() As Object) As Integer
            If ClearBeforeFill Then table.Clear()
            Adapter.SelectCommand = New OleDbCommand(sql, Connection)
            For Each value In values
                Adapter.SelectCommand.Parameters.AddWithValue("?", value)
            Next
            Return Adapter.Fill(table)
        End Function

        Public Function Update(table As DataTable) As Integer
            Return Adapter.Update(table)
        End Function
    End Class

    Public Class RacuniTableAdapter
        Inherits TableAdapterBase

        Public Sub New()
            MyBase.New("Racuni", "SEND", "RESPOND", "DATUM", "RACNUM", "AM", "TIP", "JOUR")
        End Sub

        ''' <summary>
        ''' The invoices issued between the two instants whose number contains text, oldest first;
        ''' with an empty text, those without a number too.
        ''' </summary>
        Public Function Broj(table As DataTable, from As Date, [to] As Date, text As String) As Integer
            ' text is bound twice: once for the empty test and once as the pattern. Text "12"
            ' becomes "%12%" and matches a RACNUM of "A-120". BETWEEN includes both ends.
            Return FillBy(table, "SELECT * FROM Racuni WHERE DATUM BETWEEN ? AND ? AND (? = '' OR RACNUM LIKE ?) ORDER BY DATUM", from, [to], text, "%" & text & "%")
        End Function

        ''' <summary>
        ''' As Broj, on the total AM.
        ''' </summary>
        Public Function Iznos(table As DataTable, from As Date, [to] As Date, text As String) As Integer
            ' AM is a Double, so LIKE matches its text form: text "5" turns into "%5%" and matches
            ' 15.5 or 250.
            Return FillBy(table, "SELECT * FROM Racuni WHERE DATUM BETWEEN ? AND ? AND (? = '' OR AM LIKE ?) ORDER BY DATUM", from, [to], text, "%" & text & "%")
        End Function

        Public Overloads Function Update(dataSet As MidlDatabaseDataSet) As Integer
            Return Update(dataSet.Racuni)
        End Function

        ''' <summary>
        ''' Insert writes straight to the database and leaves the DataTable untouched, so a later
        ''' fill is needed to see the row. The values must follow the constructor's column order.
        ''' </summary>
        Public Function Insert(send As String, respond As String, datum As Date, racnum As String, am As Double, tip As String, jour As String) As Integer
            Dim values() As Object = {send, respond, datum, racnum, am, tip, jour}
            For i As Integer = 0 To values.Length - 1
                Adapter.InsertCommand.Parameters(i).Value = values(i)
            Next
            ' ExecuteNonQuery needs an open connection, and Open throws if the connection is
            ' already open. Finally closes it even when the insert fails.
            Connection.Open()
            Try
                Return Adapter.InsertCommand.ExecuteNonQuery()
            Finally
                Connection.Close()
            End Try
        End Function
    End Class

    Public Class SifarTableAdapter
        Inherits TableAdapterBase

        Public Sub New()
            MyBase.New("Sifar", "gtin", "naziv", "jmere", "jcena", "labels", "opis")
        End Sub

        Public Function Fill(table As DataTable) As Integer
            Return FillBy(table, "SELECT * FROM Sifar")
        End Function

        Public Function Barkod(table As DataTable, gtin As String) As Integer
            Return FillBy(table, "SELECT * FROM Sifar WHERE gtin = ?", gtin)
        End Function
    End Class

    Public Class KlijentiTableAdapter
        Inherits TableAdapterBase

        Public Sub New()
            MyBase.New("Klijenti", "Naziv", "Adresa", "PIB", "MBR")
        End Sub

        Public Function Fill(table As DataTable) As Integer
            Return FillBy(table, "SELECT * FROM Klijenti")
        End Function

        Public Function PoNaziv(table As DataTable, text As String) As Integer
            ' PoNaziv, PoPib and PoMbr match a substring: text "ab" becomes "%ab%". A null value
            ' never matches LIKE.
            Return FillBy(table, "SELECT * FROM Klijenti WHERE Naziv LIKE ?", "%" & text & "%")
        End Function

        Public Function PoPib(table As DataTable, text As String) As Integer
            Return FillBy(table, "SELECT * FROM Klijenti WHERE PIB LIKE ?", "%" & text & "%")
        End Function

        Public Function PoMbr(table As DataTable, text As String) As Integer
            Return FillBy(table, "SELECT * FROM Klijenti WHERE MBR LIKE ?", "%" & text & "%")
        End Function
    End Class
End Namespace
