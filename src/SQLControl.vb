Imports System.Data.OleDb

Public Class SQLControl
    ''' <summary>
    ''' Every method shares this one connection and opens and closes it per call, so calls must not
    ''' overlap. The relative Data Source depends on the working directory.
    ''' </summary>
    Dim DBCon As OleDbConnection = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=MidlDatabase.accdb;Persist Security Info=False;")
    Dim DBCmd As OleDbCommand
    Public DBDA As OleDbDataAdapter
    Public DBDT As DataTable
    Public RecordCount As Integer
    Public Exc As String

    ''' <summary>
    ''' Errors are never thrown from here. They are stored in Exc, so callers must check
    ''' HasException after each call.
    ''' </summary>
    Public Sub ExecQuery(Query As String)
        ' Reset first so a failed call cannot report the previous count. If opening fails, DBDT
        ' may still hold the previous table.
        RecordCount = 0 'Set Record Count
        Exc = "" 'Set Error Message to Empty

        Try
            DBCon.Open() 'Open Connection
            DBCmd = New OleDbCommand(Query, DBCon) 'Set Query
            DBDT = New DataTable
            DBDA = New OleDbDataAdapter(DBCmd)
            RecordCount = DBDA.Fill(DBDT)
        Catch ex As Exception
            Exc = "ExcQuery Error: " & ex.Message
        Finally
            ' This is guarded because the connection stays closed when Open itself failed.
            If DBCon.State = ConnectionState.Open Then DBCon.Close()
        End Try
    End Sub

    ' Executes a scalar query to get the next available ID
    Public Function GetNextRecordId(Query As String) As Integer
        ' Results are -1 when the query yields no value, for example MAX over an empty table, and
        ' -2 after any error.
        Dim NewRecordId As Integer = 0

        Try
            DBCon.Open() ' Open the database connection

            ' Prepare and execute the scalar query
            DBCmd = New OleDbCommand(Query, DBCon)
            Dim result As Object = DBCmd.ExecuteScalar()

            ' Check if the result is DBNull.Value or Nothing and handle accordingly
            If IsDBNull(result) OrElse result Is Nothing Then
                NewRecordId = -1 ' Indicate error or empty result
            Else
                ' A value outside the Int32 range throws here and ends up returning -2.
                NewRecordId = Convert.ToInt32(result) ' Convert the result to integer
            End If
        Catch ex As Exception
            Dim caption As String = TextConversion.Translate("Greška", Nothing)
            MessageBox.Show($"{caption}: " & ex.Message, caption, MessageBoxButtons.OK, MessageBoxIcon.Error)
            NewRecordId = -2 ' Indicate error
        Finally
            If DBCon.State = ConnectionState.Open Then DBCon.Close() ' Ensure the connection is closed
        End Try

        ' Return the next available ID
        Return NewRecordId
    End Function

    ''' <summary>
    ''' This reflects only ExecQuery, because the other methods never set Exc.
    ''' </summary>
    Public Function HasException() As Boolean
        If String.IsNullOrEmpty(Exc) Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Returns True if the table exists or was created. Returns False if the user declines or
    ''' creation fails.
    ''' </summary>
    Public Function DbUpgradeToVersion3()
        ' Check if the 'Klijenti' table exists
        Using conn As New OleDbConnection(DBCon.ConnectionString)
            conn.Open()
            ' The restrictions are catalog, schema, table name and type. "TABLE" excludes views
            ' and system tables.
            Dim schemaTable As DataTable = conn.GetSchema("Tables", {Nothing, Nothing, "Klijenti", "TABLE"})

            ' If the table exists, exit the function
            If schemaTable.Rows.Count > 0 Then
                Return True
            End If
        End Using

        ' Ask user if they want to create the missing 'Klijenti' table
        Dim result As DialogResult = MessageBox.Show(
                TextConversion.Translate("Aplikacija detektovala da tabela klijenata još ne postoji u vašoj bazi podataka. Da funkcija za dodavanje i ažuriranje klijenata radi, ova tabela mora da se kreira. Da li želite da Vam aplikacija kreira ovu tabelu?", Nothing),
                $"{TextConversion.Translate("Kreiranje tabele", Nothing)} 'Klijenti'",
                MessageBoxButtons.YesNo,
                MessageBoxIcon.Question
            )


        If result = DialogResult.No Then
            MessageBox.Show(
                TextConversion.Translate("Po zahtevu korisnika tabela", Nothing) & " 'Klijenti' " & TextConversion.Translate("nije kreirana. Funkcija za klijente neće funkcionisati.", Nothing), "Tabela nije kreirana",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Error
                )
            Return False
        End If

        ' Upgrade the database by creating the table
        Dim createTableSQL As String = "CREATE TABLE Klijenti (ID AUTOINCREMENT PRIMARY KEY, Naziv TEXT(255), Adresa TEXT(255), PIB TEXT(50), MBR TEXT(50))"

        Try
            DBCon.Open() ' Open the database connection

            DBCmd = New OleDbCommand(createTableSQL, DBCon)
            DBCmd.ExecuteNonQuery() ' Execute the command to create the table

            MessageBox.Show(TextConversion.Translate("Tabela", Nothing) & " 'Klijenti' " & TextConversion.Translate("uspešno kreirana.", Nothing), "Tabela kreirana", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(TextConversion.Translate("Došlo je do neočekivane greške tokom kreiranja tabele", Nothing) & " 'Klijenti': " & ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Finally
            If DBCon.State = ConnectionState.Open Then DBCon.Close() ' Ensure the connection is closed
        End Try

        ' Return True if the table was created successfully
        Return True
    End Function
End Class
