Imports KasaMiddle.MidlDatabaseDataSetTableAdapters

Public Class ListTests
    ''' <summary>
    ''' Opened runs the action, pumps messages so the new form is created, and returns the newest
    ''' open form of type T. Last throws if none opened, which fails the test.
    ''' </summary>
    Private Shared Function Opened(Of T As Form)(action As Action) As T
        action()
        Pump()
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    <Fact>
    Public Sub ArticlesAreAddedEditedDeletedAndPickedIntoAnInvoice()
        NewDatabase()
        StartDevice()
        Dim main As New Main
        main.Show()
        Dim list = Opened(Of SifarShow)(Sub() main.BtnArtikli.PerformClick())
        ' Opened from the main window, the list hides the pick button. It is shown when opened
        ' from the invoice screen.
        Assert.False(list.BtnDodaj.Visible)
        Dim add = Opened(Of SifarAdd)(Sub() list.BtnNew.PerformClick())
        add.TxtNaziv.Text = ""
        add.BtnSave.PerformClick()
        ' An empty name is refused and its box marked pink.
        Assert.Equal(Color.Pink, add.TxtNaziv.BackColor)
        add.TxtNaziv.Text = "Hleb"
        add.TxtJmere.Text = "kom"
        add.TxtJcene.Text = "0"
        add.BtnSave.PerformClick()
        Assert.Equal(Color.Pink, add.TxtJcene.BackColor)
        ' A zero price is refused too, and nothing reaches the list.
        Assert.Equal(0, list.DataSifar.Rows.Count)
        ' ToString uses the current culture, so the text parses back under whichever culture runs
        ' the test.
        add.TxtJcene.Text = 55.5.ToString()
        add.ListLabels.SelectedIndex = 0
        add.BtnLabAdd.PerformClick()
        ' Save stores the article and keeps SifarAdd open, so the same form is reused for the next
        ' one.
        add.BtnSave.PerformClick()
        add.TxtNaziv.Text = "Mleko"
        add.TxtJmere.Text = "l"
        add.TxtJcene.Text = "120"
        add.ListLabels.SelectedIndex = 1
        add.BtnLabAdd.PerformClick()
        add.BtnSave.PerformClick()
        add.Close()
        ' Cell 5 holds the label, the one chosen at index 0 and index 1 of ListLabels.
        Assert.Equal({"Ђ", "Е"}, list.DataSifar.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(5).Value)))

        ' The binding position chooses which row BtnPromeni opens for editing.
        list.SifarBindingSource.Position = 0
        Dim edit = Opened(Of SifarAdd)(Sub() list.BtnPromeni.PerformClick())
        Assert.Equal("Hleb", edit.TxtNaziv.Text)
        edit.TxtNaziv.Text = "Hleb beli"
        edit.BtnSave.PerformClick()
        ' Position 1 is the milk article, which the delete removes after "Yes".
        list.SifarBindingSource.Position = 1
        Answering(Sub() list.BtnDelete.PerformClick(), "Yes")
        list.Close()

        ' A fresh list reads from the database, so the rename and deletion were stored.
        list = Opened(Of SifarShow)(Sub() main.BtnArtikli.PerformClick())
        Assert.Equal({"Hleb beli"}, list.DataSifar.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(2).Value)))
        list.Close()

        Dim frm = OpenInvoiceScreen(main)
        Dim pick = Opened(Of SifarShow)(Sub() frm.BtnArtikli.PerformClick())
        Assert.True(pick.BtnDodaj.Visible)
        pick.BtnDodaj.PerformClick()
        ' BtnDodaj copies the article into the invoice screen's entry fields, with the price
        ' formatted with "n".
        Assert.Equal({"Hleb beli", "kom", 55.5.ToString("n"), "Ђ"}, {frm.TxtNaziv.Text, frm.TxtJmere.Text, frm.TxtJcena.Text, frm.TxtLabels.Text})
        frm.Close()

        ' With a decimal point, the price box starts the next new article from the zero it began with.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' CurrentCulture belongs to the thread, so it is restored in Finally for the tests that
        ' follow.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            list = Opened(Of SifarShow)(Sub() main.BtnArtikli.PerformClick())
            add = Opened(Of SifarAdd)(Sub() list.BtnNew.PerformClick())
            add.TxtNaziv.Text = "Sir"
            add.TxtJmere.Text = "kg"
            add.TxtJcene.Text = "1000"
            add.BtnLabAdd.PerformClick()
            add.BtnSave.PerformClick()
            ' Under en-US, 0.0.ToString("n") is "0.00".
            Assert.Equal(0.0.ToString("n"), add.TxtJcene.Text)
            add.Close()
            list.Close()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        main.Close()
    End Sub

    <Fact>
    Public Sub ClientsAreKeptSearchedAndPickedOntoTheReceipt()
        NewDatabase()
        StartDevice()
        Dim main As New Main
        main.Show()
        Dim list = Opened(Of ClientsShow)(Sub() main.BtnKlijenti.PerformClick())
        Dim data = Opened(Of ClientData)(Sub() list.BtnNew.PerformClick())
        ' Beta has a thirteen-digit tax number and no registration number. Both are accepted,
        ' unlike the five-digit one below.
        For Each client In {({"Alfa doo", "Ulica 1", "123456789", "12345678"}), ({"Beta doo", "", "1234567890123", ""}), ({"Gama doo", "", "987654321", "87654321"})}
            data.TxtNaziv.Text = client(0)
            data.TxtAdresa.Text = client(1)
            data.TxtPib.Text = client(2)
            data.TxtMbr.Text = client(3)
            data.BtnSave.PerformClick()
        Next
        data.TxtNaziv.Text = "Delta"
        data.TxtPib.Text = "12345"
        data.BtnSave.PerformClick()
        ' The five-digit tax number is refused, and the list keeps three clients.
        Assert.Equal(Color.Pink, data.TxtPib.BackColor)
        data.Close()
        Assert.Equal(3, list.DataKlijenti.Rows.Count)

        list.KlijentiBindingSource.Position = 1
        Dim edit = Opened(Of ClientData)(Sub() list.BtnPromeni.PerformClick())
        edit.TxtNaziv.Text = "Beta plus"
        list.TxtPoNaziv.Text = "Gama"
        ' The name filter is set before saving the edit. The final list of two shows the renamed
        ' client kept and the third client removed.
        edit.BtnSave.PerformClick()
        list.KlijentiBindingSource.Position = 2
        Answering(Sub() list.BtnDelete.PerformClick(), "Yes")
        list.TxtPoNaziv.Text = "plus"
        Assert.Equal(1, list.DataKlijenti.Rows.Count)
        list.TxtPoPib.Text = "1234"
        ' "1234" matches both nine- and thirteen-digit tax numbers. Two rows means the name filter
        ' set just before no longer narrows the list.
        Assert.Equal(2, list.DataKlijenti.Rows.Count)
        list.TxtPoMbr.Text = "1234567"
        ' "1234567" is part of only the first client's registration number.
        Assert.Equal("Alfa doo", list.DataKlijenti.Rows.Cast(Of DataGridViewRow).Single().Cells(1).Value)
        list.Close()
        list = Opened(Of ClientsShow)(Sub() main.BtnKlijenti.PerformClick())
        Assert.Equal({"Alfa doo", "Beta plus"}, list.DataKlijenti.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)))
        list.Close()

        Dim frm = OpenInvoiceScreen(main)
        Dim pickAlfa As Action(Of Form) = Sub(f)
                                              CType(f, ClientsShow).KlijentiBindingSource.Position = 0
                                              CType(f, ClientsShow).BtnDodaj.PerformClick()
                                          End Sub
        ' The pick answer selects the first client in the list that opens and clicks its add
        ' button. "OK" then dismisses the next dialog.
        Answering(Sub() frm.BtnClient.PerformClick(), pickAlfa, "OK")
        Assert.StartsWith("Alfa doo, Ulica 1", frm.ClientTextBox.Text)
        Assert.Equal("123456789", frm.TxtKupacId.Text)
        frm.TxtNazivRadnika.Text = "Ana"
        frm.TxtNaziv.Text = "Sok"
        frm.TxtJmere.Text = "kom"
        frm.TxtJcena.Text = "80"
        frm.TxtLabels.Text = "Ђ"
        frm.BtnAddArt.PerformClick()
        frm.BtnAddGot.PerformClick()
        ' Going back one second lets a receipt printed in the same second still be found.
        Dim printedAfter = Date.Now.AddSeconds(-1)
        Assert.Empty(Answering(Sub() frm.BtnNaplati.PerformClick(), "OK"))
        ' The receipt is searched for the client's name, and its tax number must be printed with
        ' it.
        Dim receipt = Ui.ReceiptText(printedAfter, "Alfa doo")
        Assert.Contains("Alfa doo", receipt)
        Assert.Contains("123456789", receipt)
        frm.Close()
        main.Close()
    End Sub

    <Fact>
    Public Sub InvoiceListShowsSearchesJournalsDeletesAndFeedsARefund()
        NewDatabase()
        StartDevice()
        Dim main As New Main
        main.Show()
        Dim req = DeviceTests.Sale(3, 0, DeviceTests.Art("Hleb", 50, 2, "Ђ"))
        req.print = 0
        Assert.True(main.FromManualRac(req))
        ' The second invoice is inserted directly, with no number and an amount of 33. The
        ' fiscalized one is printed with print = 0.
        Call New RacuniTableAdapter().Insert("{}", "{}", Date.Now, "", 33, "ОП", "")

        Dim list = Opened(Of DataForm)(Sub() main.BtnRacuni.PerformClick())
        Assert.Equal(2, list.DataGridView.Rows.Count)
        Dim number = CStr(list.DataGridView.Rows(0).Cells(4).Value)
        ' Searching by the last four characters of the number leaves only the fiscalized invoice.
        list.TxtSearch.Text = number.Substring(number.Length - 4)
        Assert.Equal(1, list.DataGridView.Rows.Count)
        list.RBIznos.Checked = True
        list.TxtSearch.Text = "33"
        Assert.Equal(1, list.DataGridView.Rows.Count)
        Assert.True(list.BtnDelete.Visible = False)
        list.DataGridView.Rows(0).Selected = True
        ' The row without a number can be deleted; the fiscalized one cannot, as the check after
        ' clearing the search shows.
        Assert.True(list.BtnDelete.Enabled)
        Answering(Sub() list.BtnDelete.PerformClick(), "Yes")
        list.TxtSearch.Text = ""
        Assert.Equal(1, list.DataGridView.Rows.Count)
        list.DataGridView.Rows(0).Selected = True
        Assert.False(list.BtnDelete.Enabled)
        Dim journal = Opened(Of Journal)(Sub() list.BtnJournal.PerformClick())
        ' The journal window is titled with the invoice number and shows its items.
        Assert.Equal(number, journal.Text)
        Assert.Contains("Hleb", journal.RT.Text)
        journal.Close()
        list.Close()

        Dim frm = OpenInvoiceScreen(main)
        Dim pick As Action(Of Form) = Sub(f)
                                          CType(f, DataForm).DataGridView.Rows(0).Selected = True
                                          CType(f, DataForm).BtnTransferData.PerformClick()
                                      End Sub
        ' Picking the invoice and transferring it opens a refund, so the captions end with the
        ' refund notice.
        Assert.Equal({"Računi izdati preko aplikacije", "Storno"}, Answering(Sub() frm.BtnRacuni.PerformClick(), pick, "OK"))
        Assert.True(frm.RBRefund.Checked)
        Assert.Equal(number, frm.TxtRefDocBr.Text)
        Assert.Equal("Hleb", frm.DataArtikla.Rows(0).Cells(1).Value)
        Assert.True(frm.CheckGotovina.Checked)
        frm.TxtNazivRadnika.Text = "Ana"
        frm.TxtKupacId.Text = "123456789"
        Assert.Empty(Answering(Sub() frm.BtnNaplati.PerformClick(), "OK"))
        frm.Close()
        Dim ds As New MidlDatabaseDataSet
        Call New RacuniTableAdapter().Broj(ds.Racuni, Date.Today, Date.Today.AddDays(1), "")
        ' The stored types are the original sale and its refund, in that order.
        Assert.Equal({"ОП", "ОР"}, ds.Racuni.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("TIP"))))
        main.Close()
    End Sub
End Class
