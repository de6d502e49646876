' Sets up the look and keyboard behaviour of the manual invoice form. It applies colours from
' AppSettings and fills translated captions, combo items and tooltips. An Enter-key chain moves
' focus through the header, buyer and article fields, and per-keystroke filters keep numeric boxes
' to digits and a decimal mark. Payment check boxes unlock or clear their amount boxes. All
' numeric filters share the class field separator, which replaces any typed '.' or ',' before the
' character is tested, and barcode entry fills the Sifar table of MidlDatabaseDataSet before
' handing off to ShowArt and DodajArtikla.
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Text.RegularExpressions
Imports Microsoft.Reporting.WinForms
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports QRCoder
Imports System.Net.Http

Partial Public Class ManualniRacun
    Inherits System.Windows.Forms.Form

#Region "SetProperties"

    ''' <summary>
    ''' Only assigns colour properties from AppSettings, so calling it again after the settings
    ''' change recolours the form with the new values. Every button gets the same base colour and
    ''' the same hover colour.
    ''' </summary>
    Private Sub SetColors()
        'Set GUI colors
        Me.BackColor = AppSettings.MainBackgrColor
        Me.ForeColor = AppSettings.MainForeColor
        ' ListLabels takes WorkPanelColor as its fill and MainBackgrColor as its text colour, the
        ' reverse of the form's own background.
        ListLabels.BackColor = AppSettings.WorkPanelColor
        ListLabels.ForeColor = AppSettings.MainBackgrColor
        ' The total box uses the button hover colour as its background instead of a panel colour.
        TxtUkupNapl.BackColor = AppSettings.ButtonMouseOverBackColor
        TxtUkupNapl.ForeColor = AppSettings.MainForeColor
        'Buttons
        BtnRacuni.BackColor = AppSettings.ButtonBackColor
        ' FlatAppearance.MouseOverBackColor has a visible effect only on buttons whose FlatStyle
        ' is Flat.
        BtnRacuni.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
        BtnArtikli.BackColor = AppSettings.ButtonBackColor
        BtnArtikli.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
        BtnDelArt.BackColor = AppSettings.ButtonBackColor
        BtnDelArt.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
        BtnAddArt.BackColor = AppSettings.ButtonBackColor
        BtnAddArt.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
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
        BtnReset.BackColor = AppSettings.ButtonBackColor
        BtnReset.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
        BtnReprint.BackColor = AppSettings.ButtonBackColor
        BtnReprint.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
        BtnExit.BackColor = AppSettings.ButtonBackColor
        BtnExit.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
    End Sub

    ''' <summary>
    ''' Passes every caption, grid header, combo item and tooltip through Translate, so the form's
    ''' text is whatever Translate returns for each Serbian source string.
    ''' </summary>
    Private Sub SetLabels()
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
        BuyerIdLabel.Text = Translate("Kupac Id:")
        BuyerOptFieldLabel.Text = Translate("Opc. polje kupca:")
        GroupItem.Text = Translate("Lista artikala pripremljenih za fiskalizaciju")
        TaxTypesLabel.Text = Translate("Poreske oznake")
        BarCodeLabel.Text = Translate("Bar-kod:")
        ArticleNameLabel.Text = Translate("Naziv artikla:")
        UnitPriceLabel.Text = Translate("Jedinična cena:")
        UnitNameLabel.Text = Translate("Jedinica mere:")
        QuantityLabel.Text = Translate("Količina:")
        TaxLabel.Text = Translate("Poreske oznake:")
        ' Headers are set by column index, so the grid needs at least six columns in this order:
        ' barcode, name, unit price, quantity, tax, total. Reordering the columns in the designer
        ' would shift these captions onto the wrong data.
        DataArtikla.Columns(0).HeaderText = Translate("Barkod")
        DataArtikla.Columns(1).HeaderText = Translate("Naziv")
        DataArtikla.Columns(2).HeaderText = Translate("Jed. cena")
        DataArtikla.Columns(3).HeaderText = Translate("Količ.")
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
        BtnDelArt.Text = Translate("Izbriši artikal")
        BtnAddArt.Text = Translate("Dodaj artikal")
        BtnRacuni.Text = Translate("Izbor računa")
        BtnReset.Text = Translate("Reset")
        BtnReprint.Text = Translate("Štampaj ponovo")
        BtnNaplati.Text = Translate("Fiskalizuj")
        BtnExit.Text = Translate("Odustani")
        ' Each buyer ID entry starts with its numeric code and a colon, e.g. '10: PIB kupca'. The
        ' last entry appends ' (TIN)' after Translate has run, so that suffix is never looked up.
        Dim KupacIDItems As String() = {Translate("10: PIB kupca"), Translate("11: JMBG"), Translate("12: PIB i JBKJS kupca"), Translate("13: Penzionerska kartica"), Translate("14: PIB poljop. gazdinstva"), Translate("15: JMBG poljop. gazdinstva"), Translate("16: BPG - broj poljop. gazdinstva"), Translate("20: Broj lične karte"), Translate("21: Broj izbegličke legitimacije"),
            Translate("22: EBS"), Translate("23: Broj pasoša (domaće fizičko lice)"), Translate("30: Broj pasoša (strano fizičko lice)"), Translate("31: Broj diplomatske legitimacije / LK"), Translate("32: Broj lične karte Makedonija"), Translate("33: Broj lične karte Crna Gora"),
            Translate("34: Broj lične karte Albanija"), Translate("35: Broj lične karte Bosna i Hercegovina"), Translate("36: Broj lične karte po Odluci"), Translate("40: Poreski ID iz strane države") + " (TIN)"}
        ' Unlike the array above, these strings are stored untranslated and go through Translate
        ' one at a time as they are added below.
        Dim KupacDocs As String() = {"20: Broj SNPDV", "21: Broj LNPDV", "30: Broj PPO - PDV", "31: Broj ZPPO - PDV", "32: Broj MPPO - PDV", "33: Broj IPPO - PDV", "50: Broj korporacijske kartice", "60: Vremenski period storniranja prometa ddmmgggg_ddmmgggg"}
        'Combo Box 1 fill
        CBIdSifra.Items.Clear()
        ' Clearing first means a repeated call replaces the list instead of appending a second
        ' copy of every code.
        For Each s In KupacIDItems
            CBIdSifra.Items.Add(s)
        Next
        'Combo Box 2 fill
        CBIdDoc.Items.Clear()
        For Each s In KupacDocs
            ' Translate gets the full code-and-text string, so the lookup key includes the numeric
            ' prefix such as '20: '.
            CBIdDoc.Items.Add(Translate(s))
        Next
        'Tooltips
        ToolTip.SetToolTip(TxtBrRac, Translate("Broj računa (dodeljuje se automatski)"))
        ToolTip.SetToolTip(TxtNazivRadnika, Translate("Ime ili ID radnika koji radi u blagajni"))
        ToolTip.SetToolTip(TxtBrKasa, Translate("Broj kase"))
        ' The whole multi-line text, including the vbCrLf break, goes to Translate as one string,
        ' so the break is part of the lookup key.
        ToolTip.SetToolTip(TxtDatAvans, Translate("Ako je avans uplaćen virmanski na dan koji je pre datuma izdavanja" & vbCrLf & " računa, ovde treba upisati datum uplate avansa."))
        ToolTip.SetToolTip(CBIdSifra, Translate("Kod za identifikaciju kupca"))
        ToolTip.SetToolTip(CBIdDoc, Translate("Identifikacija dokumenta"))
        ToolTip.SetToolTip(TxtKupacId, Translate("Broj identifikacije kupca"))
        ToolTip.SetToolTip(TxtKupacDoc, Translate("Broj ili naziv dokumenta " & Environment.NewLine & "Samo za promet prodaje ili kopiju tog računa."))
        ToolTip.SetToolTip(TxtRefDocBr, Translate("Broj računa za koji se vezuje ovaj račun"))
        ToolTip.SetToolTip(DateTimePickerRefDocDt, Translate("Datum izdavanja referentnog računa" & Environment.NewLine & "Format: gggg/MM/dd SS:mm:ss"))
        ToolTip.SetToolTip(RBProdaja, Translate("Prodaja"))
        ToolTip.SetToolTip(RBRefund, Translate("Refundacija/Storniranje računa"))
        ToolTip.SetToolTip(TxtBarkod, Translate("Barkod"))
        ToolTip.SetToolTip(TxtNaziv, Translate("Naziv proizvoda"))
        ToolTip.SetToolTip(TxtJcena, Translate("Cena proizvoda po jedinici mere"))
        ' The unit tooltip is built from many pieces joined with Environment.NewLine and then
        ' translated as a single string.
        ToolTip.SetToolTip(TxtJmere, Translate("Jedinica mere artikla " & Environment.NewLine & "(max. 5 karaktera) " & Environment.NewLine & "kao što su: " & Environment.NewLine & "kom, " & Environment.NewLine & "kg, " & Environment.NewLine & "lit, " & Environment.NewLine & "m2, " & Environment.NewLine & "m3 " & Environment.NewLine & "itd."))
        ToolTip.SetToolTip(Txtkol, Translate("Količina kupljenog artikla"))
        ToolTip.SetToolTip(TxtLabels, Translate("Poreske oznake za navedeni proizvod"))
        ToolTip.SetToolTip(ListLabels, Translate("Trenutno aktivne labele i njihove vrednosti" & Environment.NewLine & "Dodajte labelu duplim klikom ili klikom na dugme +"))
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
        ToolTip.SetToolTip(BtnDelArt, Translate("Izbriši artikal sa liste za fiskalizaciju"))
        ToolTip.SetToolTip(BtnArtikli, Translate("Izaberi i preuzmi artikal iz šifarnika"))
        ToolTip.SetToolTip(BtnRacuni, Translate("Izbor računa"))
        ToolTip.SetToolTip(BtnNaplati, Translate("Fiskalizuj ovaj račun"))
        ToolTip.SetToolTip(BtnReset, Translate("Pražnjenje svih podataka u poljima obrasca"))
        ToolTip.SetToolTip(BtnReprint, Translate("Štampanje zadnjeg računa ponovo"))
        ToolTip.SetToolTip(BtnExit, Translate("Odustani od fiskalizacije i zatvori prozor"))
    End Sub

#End Region

#Region "KeyEvents"

    Private Sub TxtBrRac_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBrRac.KeyPress
        ' Enter moves focus and then falls through to the digit filter below. That filter rejects
        ' Enter, so the Enter key itself never reaches this text box.
        If Asc(e.KeyChar) = Keys.Enter Then
            TxtNazivRadnika.Focus()
        End If
        'sprecavanje unosa karaktera
        ' ensure that numeric characters entered in a text box
        Dim regexItem As New Regex("[0-9]")
        ' Backspace is let through so typed digits can still be erased. Any
        ' other character that is not a single ASCII digit is dropped.
        If Asc(e.KeyChar) <> Keys.Back Then
            ' Matches on a one-character string returns exactly one match only when that character
            ' is 0 to 9. Letters, signs, spaces and control keys such as Enter (13) give zero
            ' matches and are cancelled by setting Handled.
            If Not regexItem.Matches(e.KeyChar.ToString()).Count = 1 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter skips from the cashier name straight to the barcode box. This box has no character
    ''' filter, so any text is accepted.
    ''' </summary>
    Private Sub TxtNazivRadnika_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtNazivRadnika.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            TxtBarkod.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same digit-only rule as TxtBrRac, with Enter jumping to the buyer ID. Enter (13)
    ''' fails the digit test, so the key is marked handled after focus has already moved.
    ''' </summary>
    Private Sub TxtBrKasa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBrKasa.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            TxtKupacId.Focus()
        End If
        'sprecavanje unosa karaktera
        ' ensure that numeric characters entered in a text box
        Dim regexItem As New Regex("[0-9]")
        If Asc(e.KeyChar) <> Keys.Back Then
            If Not regexItem.Matches(e.KeyChar.ToString()).Count = 1 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The buyer ID, document and reference number boxes accept free text. Enter only steps focus
    ''' from TxtKupacId to TxtKupacDoc, then TxtRefDocBr, then the date picker.
    ''' </summary>
    Private Sub TxtKupacId_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtKupacId.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            TxtKupacDoc.Focus()
        End If
    End Sub

    Private Sub TxtKupacDoc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtKupacDoc.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            TxtRefDocBr.Focus()
        End If
    End Sub

    Private Sub TxtRefDocBr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtRefDocBr.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            DateTimePickerRefDocDt.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Ends the header chain: Enter in the reference date picker sends focus to the barcode box.
    ''' </summary>
    Private Sub DateTimePickerRefDocDt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) = Keys.Enter Then
            TxtBarkod.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter with a non-empty barcode loads the matching Sifar rows through the table adapter's
    ''' Barkod query, then runs ShowArt and DodajArtikla. With an empty box nothing happens, and the
    ''' Enter key is not marked handled.
    ''' </summary>
    Private Sub TxtBarkod_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBarkod.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            If TxtBarkod.Text <> "" Then
                Try
                    ' Any exception from the lookup is caught and dropped, so ShowArt and
                    ' DodajArtikla still run against whatever the Sifar table holds afterwards.
                    Me.SifarTableAdapter.Barkod(Me.MidlDatabaseDataSet.Sifar, TxtBarkod.Text)
                Catch ex As System.Exception
                End Try
                ShowArt()
                DodajArtikla()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter moves from article name to unit price; the name itself is not filtered.
    ''' </summary>
    Private Sub TxtNaziv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtNaziv.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            TxtJcena.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Unit price: Enter moves to quantity, and only digits, the separator and Backspace reach the
    ''' box.
    ''' </summary>
    Private Sub TxtJcena_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtJcena.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            Txtkol.Focus()
        End If
        Dim regexItem As New Regex("[0-9.,]")
        ' Both '.' and ',' are rewritten to the separator field before the test. The rewritten
        ' character must still match [0-9.,], so it is kept only if separator itself is a digit,
        ' '.' or ','. For example, if separator is '.', typing '12,5' leaves '12.5' in the box.
        If e.KeyChar = "." Or e.KeyChar = "," Then
            e.KeyChar = separator
        End If
        If Asc(e.KeyChar) <> Keys.Back Then
            If Not regexItem.Matches(e.KeyChar.ToString()).Count = 1 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub Txtkol_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txtkol.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            ' Without an article name the row is not ready, so Enter returns to the barcode box.
            ' Otherwise focus goes to the add-article button.
            If TxtNaziv.Text = "" Then
                TxtBarkod.Focus()
            Else
                BtnAddArt.Focus()
            End If
        End If
        ' Uses the same character rule as the unit price box, so quantities may be fractional,
        ' e.g. 1.5 kg.
        Dim regexItem As New Regex("[0-9.,]")
        If e.KeyChar = "." Or e.KeyChar = "," Then
            e.KeyChar = separator
        End If
        If Asc(e.KeyChar) <> Keys.Back Then
            If Not regexItem.Matches(e.KeyChar.ToString()).Count = 1 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TxtGotovina_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtGotovina.KeyPress
    End Sub

    ''' <summary>
    ''' Each payment amount box follows this pattern: Enter moves focus to the fiscalize button, and
    ''' the price-box filter allows only digits, the separator and Backspace.
    ''' </summary>
    Private Sub TxtVirman_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) = Keys.Enter Then
            BtnNaplati.Focus()
        End If
        Dim regexItem As New Regex("[0-9.,]")
        If e.KeyChar = "." Or e.KeyChar = "," Then
            e.KeyChar = separator
        End If
        If Asc(e.KeyChar) <> Keys.Back Then
            If Not regexItem.Matches(e.KeyChar.ToString()).Count = 1 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TxtVoucer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) = Keys.Enter Then
            BtnNaplati.Focus()
        End If
        Dim regexItem As New Regex("[0-9.,]")
        If e.KeyChar = "." Or e.KeyChar = "," Then
            e.KeyChar = separator
        End If
        If Asc(e.KeyChar) <> Keys.Back Then
            If Not regexItem.Matches(e.KeyChar.ToString()).Count = 1 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' TxtDrugi applies the same rules as the other payment boxes, so the other non-cash amount is
    ''' entered the same way.
    ''' </summary>
    Private Sub TxtDrugi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDrugi.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            BtnNaplati.Focus()
        End If
        Dim regexItem As New Regex("[0-9.,]")
        If e.KeyChar = "." Or e.KeyChar = "," Then
            e.KeyChar = separator
        End If
        If Asc(e.KeyChar) <> Keys.Back Then
            If Not regexItem.Matches(e.KeyChar.ToString()).Count = 1 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TxtKartica_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) = Keys.Enter Then
            BtnNaplati.Focus()
        End If
        Dim regexItem As New Regex("[0-9.,]")
        If e.KeyChar = "." Or e.KeyChar = "," Then
            e.KeyChar = separator
        End If
        If Asc(e.KeyChar) <> Keys.Back Then
            If Not regexItem.Matches(e.KeyChar.ToString()).Count = 1 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TxtCek_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) = Keys.Enter Then
            BtnNaplati.Focus()
        End If
        Dim regexItem As New Regex("[0-9.,]")
        If e.KeyChar = "." Or e.KeyChar = "," Then
            e.KeyChar = separator
        End If
        If Asc(e.KeyChar) <> Keys.Back Then
            If Not regexItem.Matches(e.KeyChar.ToString()).Count = 1 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TxtInstant_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) = Keys.Enter Then
            BtnNaplati.Focus()
        End If
        Dim regexItem As New Regex("[0-9.,]")
        If e.KeyChar = "." Or e.KeyChar = "," Then
            e.KeyChar = separator
        End If
        If Asc(e.KeyChar) <> Keys.Back Then
            If Not regexItem.Matches(e.KeyChar.ToString()).Count = 1 Then
                e.Handled = True
            End If
        End If
    End Sub

#End Region

#Region "KeyboardShortcuts"

    ''' <summary>
    ''' Cash is the only payment method here that calls IsValidSum when ticked and HideCashBack when
    ''' unticked. The other toggles only unlock or clear their boxes.
    ''' </summary>
    Private Sub CheckGotovina_CheckedChanged(sender As Object, e As EventArgs) Handles CheckGotovina.CheckedChanged
        If CheckGotovina.Checked = True Then
            ' ReadOnly, not Enabled, is switched, so the box stays focusable. The White versus
            ' WhiteSmoke background is the visual cue for whether it is editable.
            TxtGotovina.ReadOnly = False
            TxtGotovina.BackColor = Color.White
            IsValidSum()
            TxtGotovina.Focus()
        Else
            TxtGotovina.ReadOnly = True
            ' Clearing the amount on untick means a deselected method leaves an empty string
            ' rather than a leftover amount. Setting Text raises TextChanged before HideCashBack
            ' runs.
            TxtGotovina.Text = ""
            TxtGotovina.BackColor = Color.WhiteSmoke
            HideCashBack()
        End If
    End Sub

    ''' <summary>
    ''' Card, transfer and cheque toggles follow the cash pattern: ticking unlocks and focuses the
    ''' amount box, and unticking locks and empties it.
    ''' </summary>
    Private Sub CheckKartica_CheckedChanged(sender As Object, e As EventArgs) Handles CheckKartica.CheckedChanged
        If CheckKartica.Checked = True Then
            TxtKartica.ReadOnly = False
            TxtKartica.BackColor = Color.White
            TxtKartica.Focus()
        Else
            TxtKartica.ReadOnly = True
            TxtKartica.Text = ""
            TxtKartica.BackColor = Color.WhiteSmoke
        End If
    End Sub

    Private Sub CheckVirman_CheckedChanged(sender As Object, e As EventArgs) Handles CheckVirman.CheckedChanged
        If CheckVirman.Checked = True Then
            TxtVirman.ReadOnly = False
            TxtVirman.BackColor = Color.White
            TxtVirman.Focus()
        Else
            TxtVirman.ReadOnly = True
            TxtVirman.Text = ""
            TxtVirman.BackColor = Color.WhiteSmoke
        End If
    End Sub

    Private Sub CheckCek_CheckedChanged(sender As Object, e As EventArgs) Handles CheckCek.CheckedChanged
        If CheckCek.Checked = True Then
            TxtCek.ReadOnly = False
            TxtCek.BackColor = Color.White
            TxtCek.Focus()
        Else
            TxtCek.ReadOnly = True
            TxtCek.Text = ""
            TxtCek.BackColor = Color.WhiteSmoke
        End If
    End Sub

#End Region

End Class
