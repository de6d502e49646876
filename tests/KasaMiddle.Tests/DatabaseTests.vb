Imports KasaMiddle.MidlDatabaseDataSetTableAdapters

Public Class DatabaseTests
    <Fact>
    Public Sub DecliningTheClientTableLeavesItOut()
        ' File.Delete does nothing when the file is absent, so this runs the upgrade on a missing
        ' database whether or not an earlier test left one behind.
        File.Delete("MidlDatabase.accdb")
        ' Starting at True means the later Assert.False proves the upgrade itself returned False,
        ' not that the variable kept its default.
        Dim result As Boolean = True
        ' The answers are used in order: "No" declines creating the client table, and "OK"
        ' dismisses the notice that follows. The captions of both dialogs come back in the order
        ' they appeared.
        Assert.Equal({"Kreiranje tabele 'Klijenti'", "Tabela nije kreirana"}, Answering(Sub() result = New SQLControl().DbUpgradeToVersion3(), "No", "OK"))
        Assert.False(result)
        Dim sql As New SQLControl
        sql.ExecQuery("SELECT * FROM Klijenti")
        ' The query fails because the table was never created.
        Assert.True(sql.HasException())
    End Sub

    <Fact>
    Public Sub ReportQueryWithDateLiteralsReturnsTheRowsInRange()
        NewDatabase()
        Dim racuni As New RacuniTableAdapter
        ' Three invoices: mid-morning on the first day, late evening on the second, and half past
        ' midnight on the third. Only the first two fall inside the range queried below.
        racuni.Insert("{}", "{}", #12/1/2026 10:00:00 AM#, "A-A-1", 100, "ПП", "j1")
        racuni.Insert("{}", "{}", #12/2/2026 11:30:00 PM#, "A-A-2", 200, "ПП", "j2")
        racuni.Insert("{}", "{}", #12/3/2026 12:30:00 AM#, "A-A-3", 300, "ПП", "j3")
        Dim sql As New SQLControl
        ' Access reads #...# literals as month/day/year. The range runs from one second after
        ' midnight on the first day to 23:59:59 on the second, so the third invoice is left out.
        sql.ExecQuery("SELECT * FROM Racuni WHERE DATUM BETWEEN #12/1/2026 0:0:1# AND #12/2/2026 23:59:59#;")
        ' sql.Exc is passed as the failure message, so a broken query shows its error text.
        Assert.False(sql.HasException(), sql.Exc)
        Assert.Equal(2, sql.RecordCount)
        Assert.Equal({"A-A-1", "A-A-2"}, sql.DBDT.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("RACNUM"))))
        ' The late-evening time survives the round trip, so the time part is stored and compared,
        ' not only the date.
        Assert.Equal(#12/2/2026 11:30:00 PM#, sql.DBDT.Rows(1)("DATUM"))
    End Sub

    <Fact>
    Public Sub InvoicesAreFoundByNumberAndAmountWithinTheDay()
        NewDatabase()
        Dim racuni As New RacuniTableAdapter
        racuni.Insert("{}", "{}", #12/5/2026 9:00:00 AM#, "X-X-7", 150.5, "ПП", "")
        ' The second row has no number, and the third is on the next day with the same amount, so
        ' it must be excluded by the day range.
        racuni.Insert("{}", "{}", #12/5/2026 8:00:00 AM#, "", 99, "ОП", "")
        racuni.Insert("{}", "{}", #12/6/2026 8:00:00 AM#, "X-X-8", 150.5, "ПП", "")
        Dim ds As New MidlDatabaseDataSet
        Dim dayFrom = #12/5/2026 12:00:01 AM#, dayTo = #12/5/2026 11:59:59 PM#
        racuni.Broj(ds.Racuni, dayFrom, dayTo, "")
        Assert.Equal({"", "X-X-7"}, ds.Racuni.Rows.Cast(Of DataRow).Select(Function(r) r("RACNUM").ToString()))
        ' "X-7" is only part of "X-X-7", so Broj matches on a fragment of the number.
        racuni.Broj(ds.Racuni, dayFrom, dayTo, "X-7")
        Assert.Equal(1, ds.Racuni.Rows.Count)
        ' The amount is passed as text with a decimal comma. The same amount on the next day is
        ' outside the range, which leaves a single row.
        racuni.Iznos(ds.Racuni, dayFrom, dayTo, "150,5")
        Assert.Equal("X-X-7", ds.Racuni.Rows.Cast(Of DataRow).Single()("RACNUM"))
        ds.Racuni.Rows(0).Delete()
        ' Update writes the deletion to the database, so the fresh Broj below returns only the
        ' unnumbered row of that day.
        racuni.Update(ds)
        racuni.Broj(ds.Racuni, dayFrom, dayTo, "")
        Assert.Equal(1, ds.Racuni.Rows.Count)
    End Sub

    <Fact>
    Public Sub ClientsAreStoredEditedDeletedAndSearched()
        NewDatabase()
        Dim klijenti As New KlijentiTableAdapter
        Dim ds As New MidlDatabaseDataSet
        klijenti.Fill(ds.Klijenti)
        ' Nothing in the first position leaves that column to the table's own default instead of a
        ' value from the test.
        ds.Klijenti.Rows.Add(Nothing, "Alfa", "Ulica 1", "123456789", "12345678")
        ds.Klijenti.Rows.Add(Nothing, "Beta", "", "987654321", "")
        ' Each Update sends only the pending change: first the two inserts, then the name edit,
        ' then the deletion.
        klijenti.Update(ds.Klijenti)
        ds.Klijenti.Rows(0)("Naziv") = "Alfa Plus"
        klijenti.Update(ds.Klijenti)
        ds.Klijenti.Rows(1).Delete()
        klijenti.Update(ds.Klijenti)
        Dim stored As New MidlDatabaseDataSet
        klijenti.Fill(stored.Klijenti)
        Assert.Equal({"Alfa Plus"}, stored.Klijenti.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Naziv"))))
        ' "4567" is part of "123456789". The other tax number belonged to the deleted client.
        klijenti.PoPib(stored.Klijenti, "4567")
        Assert.Equal(1, stored.Klijenti.Rows.Count)
        klijenti.PoMbr(stored.Klijenti, "999")
        Assert.Equal(0, stored.Klijenti.Rows.Count)
        ' An empty name filter returns every stored client, here the single remaining one.
        klijenti.PoNaziv(stored.Klijenti, "")
        Assert.Equal(1, stored.Klijenti.Rows.Count)
    End Sub

    <Fact>
    Public Sub ArticleIsFoundByItsBarcode()
        NewDatabase()
        Dim sifar As New SifarTableAdapter
        Dim ds As New MidlDatabaseDataSet
        ds.Sifar.Rows.Add(Nothing, "8600000000017", "Hleb", "kom", 55.5, "Ђ", "")
        ds.Sifar.Rows.Add(Nothing, "8600000000024", "Mleko", "l", 120, "Е", "")
        sifar.Update(ds.Sifar)
        sifar.Barkod(ds.Sifar, "8600000000024")
        Assert.Equal("Mleko", ds.Sifar.Rows.Cast(Of DataRow).Single()("naziv"))
    End Sub
End Class
