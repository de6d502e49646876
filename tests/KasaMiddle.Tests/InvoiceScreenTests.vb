Imports KasaMiddle.MidlDatabaseDataSetTableAdapters

Public Class InvoiceScreenTests
    ''' <summary>
    ''' Typing joins several steps into one answer and runs them in order on the same dialog.
    ''' </summary>
    Private Shared Function Typing(ParamArray steps() As Action(Of Form)) As Action(Of Form)
        Return Sub(f) Array.ForEach(steps, Sub(s) s(f))
    End Function

    ''' <summary>
    ''' CType fails the test if a form other than PinSend comes up when the PIN is expected.
    ''' </summary>
    Private Shared Function EnterPin(pin As String) As Action(Of Form)
        Return Sub(f)
                   Dim dialog = CType(f, PinSend)
                   dialog.TxtPin.Text = pin
                   dialog.BtnOk.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub PinIsAskedUntilTheRightOneIsEntered()
        NewDatabase()
        ' The device is started locked, so opening the invoice screen first asks for the PIN.
        StartDevice("http://127.0.0.1:7565/api/v3", unlocked:=False)
        Dim main As New Main
        Try
            main.Show()
            Pump()
            ' The answers are used in order: a wrong PIN, "OK" to the warning, the right PIN, then
            ' "OK" to the demo notice.
            Dim captions = Answering(Sub() main.BtnRacun.PerformClick(), EnterPin("1111"), "OK", EnterPin("1234"), "OK")
            Assert.Equal({"Provera PIN koda", "Opomena", "Provera PIN koda", "Limitirani L-PFR u demo verziji van sandboksa"}, captions)
            Dim frm = Application.OpenForms.OfType(Of ManualniRacun)().Last()
            Assert.Equal(3, frm.ListLabels.Items.Count)
            ' AktLabel joins the labels the device offers, one per entry in ListLabels.
            Assert.Equal("ЂЕГ", frm.AktLabel)
            frm.Close()
        Finally
            main.Close()
            ' Restarting the device with default settings in Finally leaves it unlocked for the
            ' other tests.
            StartDevice()
        End Try
    End Sub

    ''' <summary>
    ''' AddByHand fills all five fields before the click. An invalid field leaves the grid unchanged
    ''' and marks that box pink.
    ''' </summary>
    Private Shared Sub AddByHand(frm As ManualniRacun, name As String, unit As String, price As String, quantity As String, labels As String)
        frm.TxtNaziv.Text = name
        frm.TxtJmere.Text = unit
        frm.TxtJcena.Text = price
        frm.Txtkol.Text = quantity
        frm.TxtLabels.Text = labels
        frm.BtnAddArt.PerformClick()
    End Sub

    <Fact>
    Public Sub ArticlesAreAddedByHandAndByBarcodeModifiedAndDeleted()
        NewDatabase()
        StartDevice()
        Dim ds As New MidlDatabaseDataSet
        ds.Sifar.Rows.Add(Nothing, "8600000000017", "Hleb", "kom", 55.5, "Ђ", "")
        Call New SifarTableAdapter().Update(ds.Sifar)
        Dim main As New Main
        main.Show()
        Dim frm = OpenInvoiceScreen(main)
        Try
            AddByHand(frm, "Mleko", "l", "120", "2", "Е")
            frm.TxtBarkod.Text = "8600000000017"
            ' Pressing Enter in the barcode box looks the article up and adds it as a line.
            Press(frm.TxtBarkod, ChrW(13))
            Assert.Equal(2, frm.DataArtikla.Rows.Count)
            Assert.Equal({"Mleko/l", "Hleb/kom"}, frm.DataArtikla.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)))
            ' 120 × 2 + 55.5 = 295.5, formatted with "n" in the current culture as the screen
            ' does.
            Assert.Equal(295.5.ToString("n"), frm.TxtUkupNapl.Text)

            ' The button stands below the grown list, in front of it; an invalid entry keeps ArtMod open; a valid one changes the line.
            Dim center = frm.BtnModifyArt.Location + New Size(frm.BtnModifyArt.Width \ 2, frm.BtnModifyArt.Height \ 2)
            ' The hit test at the button's centre fails if another control overlaps it there.
            Assert.True(frm.BtnModifyArt.Top >= frm.DataArtikla.Bottom AndAlso frm.GroupItem.GetChildAtPoint(center) Is frm.BtnModifyArt)
            frm.DataArtikla.Rows(0).Selected = True
            Dim stillOpen As Boolean
            ' The steps clear the quantity, save (which must not close ArtMod), record visibility,
            ' then enter 3 and save again.
            Answering(Sub() frm.BtnModifyArt.PerformClick(),
                      Typing(Sub(f) CType(f, ArtMod).TxtQuantity.Text = "",
                             Sub(f) CType(f, ArtMod).BtnSave.PerformClick(),
                             Sub(f) stillOpen = f.Visible,
                             Sub(f) CType(f, ArtMod).TxtQuantity.Text = "3",
                             Sub(f) CType(f, ArtMod).BtnSave.PerformClick()))
            Assert.True(stillOpen)
            Assert.Equal(3.0, CDbl(frm.DataArtikla.Rows(0).Cells(3).Value))
            ' 120 × 3 + 55.5 = 415.5.
            Assert.Equal(415.5.ToString("n"), frm.TxtUkupNapl.Text)

            ' Moving CurrentCell to the second row selects the bread line for deletion.
            frm.DataArtikla.CurrentCell = frm.DataArtikla.Rows(1).Cells(1)
            Assert.Equal({"Brisanje stavke"}, Answering(Sub() frm.BtnDelArt.PerformClick(), "Yes"))
            Assert.Equal(1, frm.DataArtikla.Rows.Count)

            ' A quantity with three decimals is saved back unchanged when only another field is edited.
            AddByHand(frm, "Sir", "kg", "1000", "0,125", "Е")
            frm.DataArtikla.Rows(1).Selected = True
            Answering(Sub() frm.BtnModifyArt.PerformClick(), Typing(Sub(f) CType(f, ArtMod).TxtNaziv.Text = "Sir/kg", Sub(f) CType(f, ArtMod).BtnSave.PerformClick()))
            ' Reading back 0.125 shows the quantity was not rounded to fewer decimals on save.
            Assert.Equal(0.125, CDbl(frm.DataArtikla.Rows(1).Cells(3).Value))
        Finally
            frm.Close()
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub InvalidInvoiceGetsTheProgramsMessageAndAValidOneIsFiscalized()
        NewDatabase()
        StartDevice()
        Dim main As New Main
        main.Show()
        Dim frm = OpenInvoiceScreen(main)
        Try
            ' An unknown label adds nothing and marks the label box pink.
            AddByHand(frm, "Sok", "kom", "80", "1", "X")
            Assert.Equal(0, frm.DataArtikla.Rows.Count)
            Assert.Equal(Color.Pink, frm.TxtLabels.BackColor)
            ' A price of a lone comma is not a number, so the price box is marked instead.
            AddByHand(frm, "Sok", "kom", ",", "1", "Ђ")
            Assert.Equal(0, frm.DataArtikla.Rows.Count)
            Assert.Equal(Color.Pink, frm.TxtJcena.BackColor)

            ' Card and cheque amounts that add up to the total pay it exactly.
            AddByHand(frm, "Guma", "kom", "0,3", "1", "Ђ")
            frm.CheckKartica.Checked = True
            frm.TxtKartica.Text = "0,1"
            frm.CheckCek.Checked = True
            frm.TxtCek.Text = "0,2"
            ' In doubles, 0.1 + 0.2 is 0.30000000000000004, not 0.3, so IsValidSum must still
            ' accept this split.
            Assert.True(frm.IsValidSum())
            ' RefreshRacun starts a fresh invoice before the next case.
            frm.RefreshRacun()

            AddByHand(frm, "Sok", "kom", "80", "1", "Ђ")
            ' BtnAddGot ticks cash and fills it with the whole total.
            frm.BtnAddGot.PerformClick()
            Assert.True(frm.CheckGotovina.Checked)
            Assert.Equal(frm.TxtUkupNapl.Text, frm.TxtGotovina.Text)
            frm.TxtNazivRadnika.Text = ""
            ' An empty worker name makes the invoice invalid before anything is sent.
            Assert.Equal({"Nevalidan račun"}, Answering(Sub() frm.BtnNaplati.PerformClick(), "OK"))

            ' Unregistered, a sale is sent as a training invoice.
            frm.TxtNazivRadnika.Text = "Ana"
            frm.RBPromet.Checked = True
            Assert.Empty(Answering(Sub() frm.BtnNaplati.PerformClick(), "OK"))
            ' The invoice counter moves to 2 and the lines are cleared after a successful sale.
            Assert.Equal("2", frm.TxtBrRac.Text)
            Assert.Equal(0, frm.DataArtikla.Rows.Count)
            Dim ds As New MidlDatabaseDataSet
            Call New RacuniTableAdapter().Broj(ds.Racuni, Date.Today, Date.Today.AddDays(1), "")
            Assert.Equal("ОП", ds.Racuni.Rows(0)("TIP"))
            ' The worker name typed on the screen is kept as the cashier name in AppSettings.
            Assert.Equal("Ana", AppSettings.CashierName)
        Finally
            frm.Close()
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DraftIsSavedToAFileAndLoadedBack()
        NewDatabase()
        StartDevice()
        Dim main As New Main
        main.Show()
        Dim frm = OpenInvoiceScreen(main)
        Dim file = Path.GetFullPath("draft.inv")
        ' Removing an old file first means Exists below proves this save wrote it.
        IO.File.Delete(file)
        Try
            AddByHand(frm, "Sok", "kom", "80", "2", "Ђ")
            frm.TxtKupacId.Text = "123456789"
            ' BtnAddKart puts the total on the card, which the load check compares afterwards.
            frm.BtnAddKart.PerformClick()
            ' The answers confirm with "Yes", pick the file, and dismiss the closing notice.
            Answering(Sub() Click(frm.SavePictureBox), "Yes", ChooseFile(file), "OK")
            Assert.True(IO.File.Exists(file))
            frm.RefreshRacun()
            Assert.Equal(0, frm.DataArtikla.Rows.Count)
            Answering(Sub() Click(frm.LoadPictureBox), "Yes", ChooseFile(file), "OK")
            Assert.Equal("Sok/kom", frm.DataArtikla.Rows(0).Cells(1).Value)
            Assert.Equal("123456789", frm.TxtKupacId.Text)
            Assert.True(frm.CheckKartica.Checked)
            ' After loading, the card amount again equals the total, so payments are restored with
            ' the lines and buyer.
            Assert.Equal(frm.TxtUkupNapl.Text, frm.TxtKartica.Text)
        Finally
            frm.Close()
            main.Close()
        End Try
    End Sub
End Class
