' Prepares the manual invoice form when it is first shown and drives keyboard entry through its
' fields. The Shown handler makes sure the saved-invoices folder exists, applies colors and
' translated texts, seeds the invoice number, total and combo selections, and loads tax labels. It
' then restricts client entry and the invoice type depending on program state, and finally places
' focus. SetFocus picks the starting field from settings, and several Enter handlers return to it,
' so the header fields lead back into item entry. The KeyPress handlers move focus on Enter, and
' for numeric fields they drop every key except digits, backspace and the decimal characters.
Imports System.IO
Imports System.Drawing.Printing
Imports System.Text.RegularExpressions
Imports Newtonsoft.Json

Partial Public Class ManualniRacun
    Inherits System.Windows.Forms.Form

    Private Sub ManualniRacun_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' The folder is created before any save or load of invoices can use it, so those paths can
        ' assume it exists.
        If Not Directory.Exists(SavedInvoicesFolder) Then Directory.CreateDirectory(SavedInvoicesFolder)

        SetColors()
        SetLabels()
        'Init items
        TxtBrRac.Text = BrRac.ToString()
        ' The zero total is built from the current separator, giving for example "0,00" when
        ' separator is ",", the same decimal character the numeric fields insert.
        TxtUkupNapl.Text = "0" & separator & "00"
        CBIdDoc.SelectedIndex = 0
        CBIdSifra.SelectedIndex = 0
        ' Load existing labels
        If LabelHelper.Count > 0 Then
            ' Each stored label is copied into the list box, and index 0 is selected only when at
            ' least one exists, since selecting index 0 in an empty list throws.
            For Each labTest In LabelHelper
                ListLabels.Items.Add(labTest)
            Next
            ListLabels.SelectedIndex = 0
        End If

        Call DatePickerAvailablity()
        ' When the main form reports the client table as not updated, the client button and box
        ' are disabled and the box shows a placeholder text instead of a client.
        If Not Main.ClientTableUpdated Then
            BtnClient.Enabled = False
            ClientTextBox.Enabled = False
            ClientTextBox.Text = " --- Aktivacija potrebna --- "
        End If
        LastClient.ClearData()

        ' Form.Opacity is a fraction from 0 to 1 and values above 1 are treated as 1, so this
        ' shows the form fully opaque.
        Me.Opacity = 100

        ' An unregistered program forces the Obuka invoice type and shows a notice on every show;
        ' the two messages differ only in naming the L-PFR or V-PFR depending on IsVirtual.
        If AppSettings.IsProgramRegistered = False Then
            RBObuka.Checked = True
            If Not IsVirtual Then
                TransMessageBox.Show("L-PFR funkcioniše u demo verziji Esir-a samo sa tipom računa 'Obuka'.", "Limitirani L-PFR u demo verziji van sandboksa", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                TransMessageBox.Show("V-PFR funkcioniše u demo verziji Esir-a samo sa tipom računa 'Obuka'.", "Limitirani V-PFR u demo verziji van sandboksa", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
        ' The quantity is reset to 1 on each show, and SetFocus case "1" selects it so typing
        ' replaces the default.
        Txtkol.Text = "1"
        ' Must come after program activation
        If TxtNazivRadnika.Text = "" Then
            TxtNazivRadnika.Focus()
        Else
            SetFocus()
        End If

    End Sub

    ''' <summary>
    ''' Maps the IssueInvoiceStartFocus setting string to a field: "2" article name, "1" quantity
    ''' with its text selected, and "0" or any other value, including empty, the barcode box. It is
    ''' called from Shown, from Enter in the cashier name and reference date, and from Enter in
    ''' quantity when no article name is set.
    ''' </summary>
    Private Sub SetFocus()
        Select Case AppSettings.IssueInvoiceStartFocus
            Case "2"
                TxtNaziv.Focus()
            Case "1"
                ' SelectAll runs before Focus so the default "1" is highlighted and the next
                ' keystroke overwrites it.
                Txtkol.SelectAll()
                Txtkol.Focus()
            Case "0"
                TxtBarkod.Focus()
            Case Else
                TxtBarkod.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Applies the AppSettings palette; every button shown here gets ButtonBackColor as its normal
    ''' color and ButtonMouseOverBackColor as its hover color, so a new button needs the same pair
    ''' of lines to match.
    ''' </summary>
    Private Sub SetColors()

        Me.BackColor = AppSettings.MainBackgrColor
        Me.ForeColor = AppSettings.MainForeColor

        ListLabels.BackColor = AppSettings.WorkPanelColor
        ' The label list draws its text in the main background color on the work panel color,
        ' reversing the form's own scheme.
        ListLabels.ForeColor = AppSettings.MainBackgrColor

        ' The total box uses the button hover color as its background rather than the form
        ' background.
        TxtUkupNapl.BackColor = AppSettings.ButtonMouseOverBackColor
        TxtUkupNapl.ForeColor = AppSettings.MainForeColor

        BtnRacuni.BackColor = AppSettings.ButtonBackColor
        BtnRacuni.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
        BtnArtikli.BackColor = AppSettings.ButtonBackColor
        BtnArtikli.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
        BtnDelArt.BackColor = AppSettings.ButtonBackColor
        BtnDelArt.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
        BtnAddArt.BackColor = AppSettings.ButtonBackColor
        BtnAddArt.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
        BtnModifyArt.BackColor = AppSettings.ButtonBackColor
        BtnModifyArt.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
        BtnDodajOzn.BackColor = AppSettings.ButtonBackColor
        BtnDodajOzn.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
        BtnBrisiOzn.BackColor = AppSettings.ButtonBackColor
        BtnBrisiOzn.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor

        BtnAddGot.BackColor = AppSettings.ButtonBackColor
        BtnAddGot.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
        BtnAddVir.BackColor = AppSettings.ButtonBackColor
        BtnAddVir.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
        BtnAddVou.BackColor = AppSettings.ButtonBackColor
        BtnAddVou.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
        BtnAddDrugi.BackColor = AppSettings.ButtonBackColor
        BtnAddDrugi.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
        BtnAddKart.BackColor = AppSettings.ButtonBackColor
        BtnAddKart.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
        BtnAddCek.BackColor = AppSettings.ButtonBackColor
        BtnAddCek.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
        BtnAddInst.BackColor = AppSettings.ButtonBackColor
        BtnAddInst.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor

        BtnNaplati.BackColor = AppSettings.ButtonBackColor
        BtnNaplati.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor

        BtnClient.BackColor = AppSettings.ButtonBackColor
        BtnClient.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor

        BtnReset.BackColor = AppSettings.ButtonBackColor
        BtnReset.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor

        BtnReprint.BackColor = AppSettings.ButtonBackColor
        BtnReprint.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
        BtnExit.BackColor = AppSettings.ButtonBackColor
        BtnExit.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor

    End Sub

    ''' <summary>
    ''' Every visible text passes through Translate, so changing a source string here also changes
    ''' the key Translate receives.
    ''' </summary>
    Private Sub SetLabels()

        ' Set text based on language choice
        Me.Text = Translate("Izdavanje računa")
        AccountNumLabel.Text = Translate("Broj računa:")
        CashierNameLabel.Text = Translate("Blagajnik:")
        CashierNumLabel.Text = Translate("Broj kase:")

        GroupInvType.Text = Translate("Tip računa")
        RBPromet.Text = Translate("Promet")
        RBPred.Text = Translate("Predračun")
        RBKopija.Text = Translate("Kopija")
        RBObuka.Text = Translate("Obuka")
        RBAvans.Text = Translate("Avans")
        AvanceDateLabel.Text = Translate("Datum uplate avansa")
        PFRInvoiceNumLabel.Text = Translate("PFR broj računa:")
        PFRDateLabel.Text = Translate("PFR vreme:")

        GroupTransType.Text = Translate("Tip transakcije")
        RBProdaja.Text = Translate("Prodaja")
        RBRefund.Text = Translate("Refundacija/Storno")

        GroupKupac.Text = Translate("Identifikacija kupca")
        PFRGroupBox.Text = Translate("PFR podaci")
        BuyerIdLabel.Text = Translate("Kupac Id:")
        BuyerOptFieldLabel.Text = Translate("Opc. polje kupca:")

        GroupItem.Text = Translate("Lista artikala pripremljenih za fiskalizaciju")

        TaxTypesLabel.Text = Translate("Poreske oznake proizvoda")
        BarCodeLabel.Text = Translate("Bar-kod:")
        ArticleNameLabel.Text = Translate("Naziv artikla:")
        UnitPriceLabel.Text = Translate("Jedinična cena:")
        UnitNameLabel.Text = Translate("Jedinica mere:")
        QuantityLabel.Text = Translate("Količina:")
        TaxLabel.Text = Translate("Poreske oznake:")

        ' Headers are set by column index, so they rely on the grid order barcode, name, unit
        ' price, quantity, tax, total; reordering the grid columns would mislabel them.
        DataArtikla.Columns(0).HeaderText = Translate("Bar-kod")
        DataArtikla.Columns(1).HeaderText = Translate("Naziv")
        DataArtikla.Columns(2).HeaderText = Translate("Jedinična cena")
        DataArtikla.Columns(3).HeaderText = Translate("Količina")
        DataArtikla.Columns(4).HeaderText = Translate("Porez")
        DataArtikla.Columns(5).HeaderText = Translate("Ukupno")

        GroupNaplata.Text = Translate("Naplata")
        CheckGotovina.Text = Translate("Gotovina")
        CheckKartica.Text = Translate("Kartica")
        CheckVirman.Text = Translate("Virman")
        CheckCek.Text = Translate("Ček")
        CheckVoucer.Text = Translate("Vaučer")
        CheckInstant.Text = Translate("Instant")
        CheckAvans.Text = Translate("Od avansa")
        CashBackTextLabel.Text = Translate("Povraćaj:")
        CheckDrugi.Text = Translate("Drugi bezgotovinski")

        BtnArtikli.Text = Translate("Artikli")
        BtnModifyArt.Text = Translate("Modifikuj listu")
        BtnDelArt.Text = Translate("Izbriši artikal")
        BtnAddArt.Text = Translate("Dodaj artikal")
        BtnRacuni.Text = Translate("Izbor računa")
        BtnReset.Text = Translate("Reset")
        BtnReprint.Text = Translate("Štampaj ponovo")
        BtnNaplati.Text = Translate("Fiskalizuj")
        BtnExit.Text = Translate("Odustani")

        LabelClient.Text = Translate("Klijent")
        BtnClient.Text = Translate("Klijent")

        ArticleGroupBox.Text = Translate("Artikal")

        ' Each entry is translated separately and " (TIN)" is appended after translation, so that
        ' suffix stays the same in every language; each entry starts with its numeric code before
        ' the colon.
        Dim CBIdSifraList As String() = {Translate("10: PIB kupca"), Translate("11: JMBG"), Translate("12: PIB i JBKJS kupca"), Translate("13: Penzionerska kartica"), Translate("14: PIB poljop. gazdinstva"),
                        Translate("15: JMBG poljop. gazdinstva"), Translate("16: BPG - broj poljop. gazdinstva"), Translate("20: Broj lične karte"), Translate("21: Broj izbegličke legitimacije"), Translate("22: EBS"),
                        Translate("23: Broj pasoša (domaće fizičko lice)"), Translate("30: Broj pasoša (strano fizičko lice)"), Translate("31: Broj diplomatske legitimacije / LK"),
                        Translate("32: Broj lične karte Makedonija"), Translate("33: Broj lične karte Crna Gora"), Translate("34: Broj lične karte Albanija"), Translate("35: Broj lične karte Bosna i Hercegovina"), Translate("36: Broj lične karte po Odluci"),
                        Translate("40: Poreski ID iz strane države") & " (TIN)"}
        ' Clearing first means a repeated call replaces the items instead of appending duplicates,
        ' and index 0 set in Shown then selects the "10:" entry.
        CBIdSifra.Items.Clear()
        For Each IdSifra In CBIdSifraList
            CBIdSifra.Items.Add(IdSifra)
        Next

        ' Unlike the list above, these strings are passed through Translate when they are added,
        ' not while the array is built; the result is the same per entry.
        Dim CBIdDocList As String() = {"20: Broj SNPDV", "21: Broj LNPDV", "30: Broj PPO - PDV", "31: Broj ZPPO - PDV", "32: Broj MPPO - PDV", "33: Broj IPPO - PDV", "50: Broj korporacijske kartice", "60: Vremenski period storniranja prometa ddmmgggg_ddmmgggg"}
        CBIdDoc.Items.Clear()
        For Each IdDoc In CBIdDocList
            CBIdDoc.Items.Add(Translate(IdDoc))
        Next

        'Tooltips
        ToolTip.SetToolTip(TxtBrRac, Translate("Broj računa (dodeljuje se automatski)"))
        ToolTip.SetToolTip(TxtNazivRadnika, Translate("Ime ili ID radnika koji radi u blagajni"))
        ToolTip.SetToolTip(TxtBrKasa, Translate("Broj kase"))
        ' The text is concatenated before Translate is called, so the lookup string includes the
        ' line break; the same holds for the multi-line tooltips below.
        ToolTip.SetToolTip(TxtDatAvans, Translate("Ako je avans uplaćen virmanski na dan koji je pre datuma izdavanja" & vbCrLf & " računa, ovde treba upisati datum uplate avansa."))
        'Tab item 1
        ToolTip.SetToolTip(CBIdSifra, Translate("Kod za identifikaciju kupca"))
        ToolTip.SetToolTip(CBIdDoc, Translate("Identifikacija dokumenta"))
        ToolTip.SetToolTip(TxtKupacId, Translate("Broj identifikacije kupca"))
        ToolTip.SetToolTip(TxtKupacDoc, Translate($"Broj ili naziv dokumenta {Environment.NewLine}Samo za promet prodaje ili kopiju tog računa."))
        'Tab item 2
        ToolTip.SetToolTip(TxtRefDocBr, Translate("Broj računa za koji se vezuje ovaj račun"))
        ToolTip.SetToolTip(DateTimePickerRefDocDt, Translate($"Datum izdavanja referentnog računa{Environment.NewLine}Format: gggg/MM/dd SS:mm:ss"))
        ToolTip.SetToolTip(RBProdaja, Translate("Prodaja"))
        ToolTip.SetToolTip(RBRefund, Translate("Refundacija/Storniranje računa"))

        ToolTip.SetToolTip(TxtBarkod, Translate("Barkod"))
        ToolTip.SetToolTip(TxtNaziv, Translate("Naziv proizvoda"))
        ToolTip.SetToolTip(TxtJcena, Translate("Cena proizvoda po jedinici mere"))
        ' The unit tooltip is one concatenated string with a line break before each example unit,
        ' translated as a whole.
        ToolTip.SetToolTip(TxtJmere, Translate("Jedinica mere artikla " & Environment.NewLine & "(max. 5 karaktera) " & Environment.NewLine & "kao što su: " & Environment.NewLine & "kom, " & Environment.NewLine & "kg, " &
                                                               Environment.NewLine & "lit, " & Environment.NewLine & "m2, " &
                                                               Environment.NewLine & "m3 " & Environment.NewLine & "itd."))
        ToolTip.SetToolTip(Txtkol, Translate("Količina kupljenog artikla"))
        ToolTip.SetToolTip(TxtLabels, Translate("Poreske oznake za navedeni proizvod"))

        ToolTip.SetToolTip(ListLabels, Translate($"Trenutno aktivne labele i njihove vrednosti{Environment.NewLine}Dodajte labelu duplim klikom ili klikom na dugme +"))
        ToolTip.SetToolTip(BtnDodajOzn, Translate("Dodaj poresku oznaku"))
        ToolTip.SetToolTip(BtnBrisiOzn, Translate("Izbriši poresku oznaku artikla"))

        ToolTip.SetToolTip(BtnAddGot, Translate("Sve na gotovinu"))
        ToolTip.SetToolTip(BtnAddKart, Translate("Sve na karticu"))
        ToolTip.SetToolTip(BtnAddVir, Translate("Sve na virman"))
        ToolTip.SetToolTip(BtnAddCek, Translate("Sve na ček"))
        ToolTip.SetToolTip(BtnAddVou, Translate("Sve na vaučer"))
        ToolTip.SetToolTip(BtnAddInst, Translate("Sve na instant"))
        ToolTip.SetToolTip(BtnAddDrugi, Translate("Sve na drugi bezgotovinski"))
        ToolTip.SetToolTip(TxtGotovina, Translate("Gotovina"))
        ToolTip.SetToolTip(TxtKartica, Translate("Kartica"))
        ToolTip.SetToolTip(TxtVirman, Translate("Virman"))
        ToolTip.SetToolTip(TxtCek, Translate("Ček"))
        ToolTip.SetToolTip(TxtVoucer, Translate("Vaučer"))
        ToolTip.SetToolTip(TxtInstant, Translate("Instant"))
        ToolTip.SetToolTip(TxtDrugi, Translate("Drugi bezgotovinski"))
        ToolTip.SetToolTip(TxtAvans, Translate("Uplaćen avans"))
        ToolTip.SetToolTip(CheckGotovina, Translate("Izbor plaćanja: gotovina"))
        ToolTip.SetToolTip(CheckKartica, Translate("Izbor plaćanja: kartica"))
        ToolTip.SetToolTip(CheckVirman, Translate("Izbor plaćanja: virman"))
        ToolTip.SetToolTip(CheckCek, Translate("Izbor plaćanja: ček"))
        ToolTip.SetToolTip(CheckVoucer, Translate("Izbor plaćanja: vaučer"))
        ToolTip.SetToolTip(CheckInstant, Translate("Izbor plaćanja: instant"))
        ToolTip.SetToolTip(CheckDrugi, Translate("Izbor plaćanja: drugi"))
        ToolTip.SetToolTip(CheckAvans, Translate("Postoji avansna uplata za navedeni račun"))
        ToolTip.SetToolTip(TxtUkupNapl, Translate("Ukupan iznos"))


        ToolTip.SetToolTip(BtnAddArt, Translate("Dodaj artikal na listu pripremljenu za fiskalizaciju"))
        ToolTip.SetToolTip(BtnModifyArt, Translate("Modifikuj artikal na listi za fiskalizaciju"))
        ToolTip.SetToolTip(BtnDelArt, Translate("Izbriši artikal sa liste za fiskalizaciju"))
        ToolTip.SetToolTip(BtnArtikli, Translate("Izaberi i preuzmi artikal iz šifarnika"))
        ToolTip.SetToolTip(BtnRacuni, Translate("Izbor računa"))

        ToolTip.SetToolTip(BtnNaplati, Translate("Fiskalizuj ovaj račun"))
        ToolTip.SetToolTip(BtnReset, Translate("Pražnjenje svih podataka u poljima obrasca"))
        ToolTip.SetToolTip(BtnClient, Translate("Dodavanje podatke klijenta"))
        ToolTip.SetToolTip(BtnReprint, Translate("Štampanje zadnjeg računa ponovo"))
        ToolTip.SetToolTip(SavePictureBox, Translate("Snimanje računa za kasniju upotrebu"))
        ToolTip.SetToolTip(LoadPictureBox, Translate("Učitavanje ranije snimljenog računa"))
        ToolTip.SetToolTip(BtnExit, Translate("Odustani od fiskalizacije i zatvori prozor"))

    End Sub

    ''' <summary>
    ''' Enter moves focus to the cashier name. The filter then lets backspace through via the empty
    ''' branch and discards any other key that is not a single digit, including Enter itself
    ''' (character 13), so no control character is inserted.
    ''' </summary>
    Private Sub TxtBrRac_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBrRac.KeyPress

        If Asc(e.KeyChar) = Keys.Enter Then
            TxtNazivRadnika.Focus()
        End If
        Dim regex As Regex
        regex = New Regex("[0-9]")
        If Asc(e.KeyChar) = Keys.Back Then
        ElseIf regex.Matches(e.KeyChar.ToString()).Count <> 1 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter from the cashier name goes straight to the configured start field, not to the cash
    ''' register number box.
    ''' </summary>
    Private Sub TxtNazivRadnika_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtNazivRadnika.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            SetFocus()
        End If
    End Sub

    ''' <summary>
    ''' Same digit-only filter as the invoice number box; Enter jumps to the buyer ID, starting the
    ''' buyer and reference field chain.
    ''' </summary>
    Private Sub TxtBrKasa_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBrKasa.KeyPress

        If Asc(e.KeyChar) = Keys.Enter Then
            TxtKupacId.Focus()
        End If
        Dim regex As Regex
        regex = New Regex("[0-9]")
        If Asc(e.KeyChar) = Keys.Back Then
        ElseIf regex.Matches(e.KeyChar.ToString()).Count <> 1 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The Enter chain runs buyer ID, buyer document, reference number, reference date, then
    ''' SetFocus back into item entry.
    ''' </summary>
    Private Sub TxtKupacId_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtKupacId.KeyPress

        If Asc(e.KeyChar) = Keys.Enter Then
            TxtKupacDoc.Focus()
        End If
    End Sub

    Private Sub TxtKupacDoc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtKupacDoc.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            TxtRefDocBr.Focus()
        End If
    End Sub

    Private Sub TxtRefDocBr_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtRefDocBr.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            DateTimePickerRefDocDt.Focus()
        End If
    End Sub

    Private Sub DateTimePickerRefDocDt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DateTimePickerRefDocDt.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            SetFocus()
        End If
    End Sub

    ''' <summary>
    ''' Enter with an empty barcode does nothing. Otherwise the Barkod query fills the Sifar table
    ''' for that code, and ShowArt and DodajArtikla run next; an exception from the query is
    ''' swallowed, so those two calls still run afterwards.
    ''' </summary>
    Private Sub TxtBarkod_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBarkod.KeyPress

        If Asc(e.KeyChar) = Keys.Enter Then
            If TxtBarkod.Text <> "" Then
                Try
                    SifarTableAdapter.Barkod(Me.MidlDatabaseDataSet.Sifar, TxtBarkod.Text)
                Catch ex As Exception
                End Try

                ShowArt()
                DodajArtikla()
            End If

        End If
    End Sub

    Private Sub TxtNaziv_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtNaziv.KeyPress

        If Asc(e.KeyChar) = Keys.Enter Then
            TxtJcena.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Enter moves to quantity. The filter accepts digits and the decimal characters only, and
    ''' Enter itself fails the digit check and is discarded.
    ''' </summary>
    Private Sub TxtJcena_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtJcena.KeyPress

        If Asc(e.KeyChar) = Keys.Enter Then
            Txtkol.Focus()
        End If
        Dim regex As Regex
        regex = New Regex("[0-9.,]")
        ' Assigning e.KeyChar changes the character the box inserts, so with separator "," typing
        ' "12.5" produces "12,5".
        If e.KeyChar = "." Or e.KeyChar = "," Then e.KeyChar = CChar(separator)
        If Asc(e.KeyChar) = Keys.Back Then
        ElseIf regex.Matches(e.KeyChar.ToString()).Count <> 1 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter with no article name returns to the start field; otherwise focus moves to the add
    ''' button, where the next Enter activates it. The input filter matches the unit price box.
    ''' </summary>
    Private Sub Txtkol_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Txtkol.KeyPress

        If Asc(e.KeyChar) = Keys.Enter Then
            If TxtNaziv.Text = "" Then
                SetFocus()
            Else
                BtnAddArt.Focus()
            End If
        End If

        Dim regex As Regex
        regex = New Regex("[0-9.,]")
        If e.KeyChar = "." Or e.KeyChar = "," Then e.KeyChar = CChar(separator)
        If Asc(e.KeyChar) = Keys.Back Then
        ElseIf regex.Matches(e.KeyChar.ToString()).Count <> 1 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus to the fiscalize button so a second Enter triggers it; the amount filter
    ''' matches the unit price box.
    ''' </summary>
    Private Sub TxtGotovina_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtGotovina.KeyPress

        If Asc(e.KeyChar) = Keys.Enter Then
            BtnNaplati.Focus()
        End If
        Dim regex As Regex
        regex = New Regex("[0-9.,]")
        If e.KeyChar = "." Or e.KeyChar = "," Then e.KeyChar = CChar(separator)
        If Asc(e.KeyChar) = Keys.Back Then
        ElseIf regex.Matches(e.KeyChar.ToString()).Count <> 1 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same Enter behavior and amount filter as the cash field, applied to the bank transfer
    ''' amount.
    ''' </summary>
    Private Sub TxtVirman_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtVirman.KeyPress

        If Asc(e.KeyChar) = Keys.Enter Then
            BtnNaplati.Focus()
        End If
        Dim regex As Regex
        regex = New Regex("[0-9.,]")
        If e.KeyChar = "." Or e.KeyChar = "," Then e.KeyChar = CChar(separator)
        If Asc(e.KeyChar) = Keys.Back Then
        ElseIf regex.Matches(e.KeyChar.ToString()).Count <> 1 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same Enter behavior and amount filter as the cash field, applied to the voucher amount.
    ''' </summary>
    Private Sub TxtVoucer_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtVoucer.KeyPress

        If Asc(e.KeyChar) = Keys.Enter Then
            BtnNaplati.Focus()
        End If
        Dim regex As Regex
        regex = New Regex("[0-9.,]")
        If e.KeyChar = "." Or e.KeyChar = "," Then e.KeyChar = CChar(separator)
        If Asc(e.KeyChar) = Keys.Back Then
        ElseIf regex.Matches(e.KeyChar.ToString()).Count <> 1 Then
            e.Handled = True
        End If
    End Sub

End Class
