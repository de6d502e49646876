' A Windows Forms dialog for adding a new article or editing an existing one. The caller sets the
' public fields (Par, IsNew, Index and the article values) before showing it, and the Shown
' handler copies them into the text boxes and translates all captions. Enter moves focus from
' field to field, the price box accepts only digits and the culture's decimal separator, and tax
' labels are built by appending the prefix of a chosen tariff entry. On save, IsValid checks the
' fields and the values go to Par.PromeniArt; a new entry clears the form for the next article,
' while an edit closes the window.
Imports System.Text.RegularExpressions
Public Class SifarAdd
    Public Barcode As String = ""
    Public Naziv As String = ""
    Public Jmere As String = ""
    Public Jcena As Double = 0.00
    Public Labels As String = ""
    Public Opis As String = ""
    ''' <summary>
    ''' Each entry is split at "-", and only the text before the first hyphen is used as the tax
    ''' label appended to TxtLabels.
    ''' </summary>
    Public Tarifs As New List(Of String)
    ''' <summary>
    ''' Must be set before Save is clicked, since BtnSave_Click calls PromeniArt on it.
    ''' </summary>
    Public Par As SifarShow
    Public IsNew As Boolean = True
    ''' <summary>
    ''' Passed unchanged to PromeniArt together with IsNew.
    ''' </summary>
    Public Index As Integer = -1
    ''' <summary>
    ''' Read once from the current culture. It is used to replace typed '.' or ',' in the price box
    ''' and to build the zero price in ClearFields, so the text stays parseable by CDbl, which also
    ''' uses the current culture.
    ''' </summary>
    Dim separator As String = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
    Private Sub SifarAdd_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        SetColors()
        If IsNew = True Then
            Text = TextConversion.Translate("Novi unos artikla", Nothing)
        Else
            Text = TextConversion.Translate("Promena podataka artikla", Nothing)
        End If

        BarCodeLabel.Text = TextConversion.Translate(BarCodeLabel.Text, Nothing)
        ArtNameLabel.Text = TextConversion.Translate(ArtNameLabel.Text, Nothing)
        UnitLabel.Text = TextConversion.Translate(UnitLabel.Text, Nothing)
        UnitPriceLabel.Text = TextConversion.Translate(UnitPriceLabel.Text, Nothing)
        TaxesLabel.Text = TextConversion.Translate(TaxesLabel.Text, Nothing)
        DescrLabel.Text = TextConversion.Translate(DescrLabel.Text, Nothing)
        TaxTypesLabel.Text = TextConversion.Translate(TaxTypesLabel.Text, Nothing)
        BtnLabAdd.Text = TextConversion.Translate(BtnLabAdd.Text, Nothing)
        BtnClearLabs.Text = TextConversion.Translate(BtnClearLabs.Text, Nothing)
        BtnSave.Text = TextConversion.Translate(BtnSave.Text, Nothing)
        BtnClose.Text = TextConversion.Translate(BtnClose.Text, Nothing)

        ToolTip.SetToolTip(TxtBarkod, TextConversion.Translate("Barkod artikla", Nothing))
        ToolTip.SetToolTip(TxtNaziv, TextConversion.Translate("Naziv artikla", Nothing))
        ToolTip.SetToolTip(TxtJmere, TextConversion.Translate("Skraćenica jedinice mere artikla " & Environment.NewLine &
                                               "(max. 3 karaktera) " & Environment.NewLine &
                                               "kao što su: " & Environment.NewLine &
                                               "kom, " & Environment.NewLine &
                                               "kg, " & Environment.NewLine &
                                               "l, " & Environment.NewLine &
                                               "m3," & Environment.NewLine &
                                               "itd.", Nothing))
        ToolTip.SetToolTip(TxtJcene, TextConversion.Translate("Cena artikla po jedinici mere", Nothing))
        ToolTip.SetToolTip(TxtLabels, TextConversion.Translate("Poreske oznake dodate na ovaj artikal", Nothing))
        ToolTip.SetToolTip(TxtOpis, TextConversion.Translate("Opis artikla", Nothing))
        ToolTip.SetToolTip(ListLabels, TextConversion.Translate("Aktualne poreske stope" & Environment.NewLine &
                                                 "Dodajte duplim klikom ili " & Environment.NewLine &
                                                 "klikom na dugme Dodaj", Nothing))
        ToolTip.SetToolTip(BtnLabAdd, TextConversion.Translate("Dodaj izabranu poresku oznaku", Nothing))
        ToolTip.SetToolTip(BtnClearLabs, TextConversion.Translate("Briši sve dodate poreske oznake", Nothing))
        ToolTip.SetToolTip(BtnSave, TextConversion.Translate("Zapamti podatke", Nothing))
        ToolTip.SetToolTip(BtnClose, TextConversion.Translate("Zatvori prozor bez pamćenja podataka", Nothing))


        ' The fields are copied only here, so the caller must set them before the form is shown.
        TxtBarkod.Text = Barcode
        TxtNaziv.Text = Naziv
        TxtJmere.Text = Jmere
        ' The "n" format gives two decimals with culture grouping, e.g. 1234.5 shows as "1,234.50"
        ' under en-US.
        TxtJcene.Text = Jcena.ToString("n")
        TxtLabels.Text = Labels
        TxtOpis.Text = Opis
        If Tarifs.Count > 0 Then
            For Each t As String In Tarifs
                ListLabels.Items.Add(t)
            Next
            ' Selecting the first tariff lets BtnLabAdd work at once without a click in the list.
            ListLabels.SelectedIndex = 0
        End If
        TxtBarkod.Focus()
    End Sub
    Private Sub SetColors()
        ' All colours come from AppSettings, so the dialog follows the main window's theme.
        BackColor = AppSettings.MainBackgrColor
        ForeColor = AppSettings.MainForeColor
        PanelBtns.BackColor = AppSettings.MainBackgrColor
        BtnLabAdd.BackColor = AppSettings.ButtonBackColor
        BtnLabAdd.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
        BtnClearLabs.BackColor = AppSettings.ButtonBackColor
        BtnClearLabs.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
        BtnSave.BackColor = AppSettings.ButtonBackColor
        BtnSave.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
        BtnClose.BackColor = AppSettings.ButtonBackColor
        BtnClose.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
    End Sub
    ' Preview Key Events
    Private Sub TxtBarkod_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBarkod.KeyPress
        ' Enter chain: barcode, name, unit, price, then the add-label button. Description jumps to
        ' Save.
        If Asc(e.KeyChar) = Keys.Enter Then TxtNaziv.Focus()
    End Sub
    Private Sub TxtNaziv_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtNaziv.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then TxtJmere.Focus()
    End Sub
    Private Sub TxtJcene_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtJcene.KeyPress
        ' Focus moves before the filter below runs. Enter itself is still marked handled because
        ' it is not a digit.
        If Asc(e.KeyChar) = Keys.Enter Then BtnLabAdd.Focus()
        Dim re As New Regex("[0-9.,]")
        ' Both '.' and ',' become the culture separator, so typing "12.5" under a comma culture
        ' gives "12,5".
        If e.KeyChar = "." Or e.KeyChar = "," Then e.KeyChar = CChar(separator)
        ' Backspace must pass, or the price could not be edited. Every other key, Enter
        ' included, is dropped unless it is a digit or a separator.
        If Asc(e.KeyChar) <> Keys.Back Then
            ' A one-character string yields exactly one match only for a digit, '.' or ','.
            If re.Matches(e.KeyChar.ToString).Count <> 1 Then e.Handled = True
        End If

    End Sub
    Private Sub TxtJmere_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtJmere.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then TxtJcene.Focus()
    End Sub
    Private Sub BtnClearLabs_Click(sender As Object, e As EventArgs) Handles BtnClearLabs.Click
        ' After clearing, IsValid rejects the form until a label is added again.
        TxtLabels.Clear()
    End Sub
    Private Sub TxtOpis_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtOpis.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then BtnSave.Focus()
    End Sub
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
    Private Sub BtnLabAdd_Click(sender As Object, e As EventArgs) Handles BtnLabAdd.Click
        If ListLabels.Items.Count > 0 And ListLabels.SelectedIndex <> -1 Then

            ' Example: a selected item "A-20%" splits into "A" and "20%", and "A" is appended
            ' unless TxtLabels already contains it, so adding "A" then "B" gives "AB".
            Dim taxitem As String = ListLabels.SelectedItem.ToString
            Dim parts() As String = taxitem.Split("-"c)
            If Not TxtLabels.Text.Contains(parts(0)) Then TxtLabels.Text &= parts(0)

        End If
    End Sub
    ''' <summary>
    ''' Does the same as BtnLabAdd_Click, so a double click adds the selected tariff's label.
    ''' </summary>
    Private Sub ListLabels_DoubleClick(sender As Object, e As EventArgs) Handles ListLabels.DoubleClick
        If ListLabels.Items.Count > 0 And ListLabels.SelectedIndex <> -1 Then

            Dim taxitem As String = ListLabels.SelectedItem.ToString
            Dim parts() As String = taxitem.Split("-"c)
            If Not TxtLabels.Text.Contains(parts(0)) Then TxtLabels.Text &= parts(0)

        End If
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If IsValid() = True Then
            ' The price is rounded to two decimals with midpoints away from zero, e.g. 1.125
            ' becomes 1.13.
            Par.PromeniArt(Index,
                           TxtBarkod.Text,
                           TxtNaziv.Text,
                           TxtJmere.Text,
                           Math.Round(CDbl(TxtJcene.Text), 2, MidpointRounding.AwayFromZero),
                           TxtLabels.Text,
                           TxtOpis.Text,
                           IsNew)
            ' In new mode the form stays open and is cleared, so several articles can be entered
            ' in a row.
            If IsNew = True Then
                ClearFields()
                TxtBarkod.Focus()
            Else
                Me.Close()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Checks run in order and stop at the first failure. The bad box turns pink and gets focus,
    ''' and its TextChanged handler removes the colour once edited. Name and unit reject only "" or
    ''' a single space. Barcode and description are not checked.
    ''' </summary>
    Private Function IsValid()
        If TxtNaziv.Text = "" Or TxtNaziv.Text = " " Then
            TxtNaziv.BackColor = Color.Pink
            TxtNaziv.Focus()
            Return False
        End If
        If TxtJmere.Text = "" Or TxtJmere.Text = " " Then
            TxtJmere.BackColor = Color.Pink
            TxtJmere.Focus()
            Return False
        End If
        If TxtJcene.Text = "" Then
            TxtJcene.BackColor = Color.Pink
            TxtJcene.Focus()
            Return False
        Else
            Try
                ' CDbl throws on text it cannot parse, such as a lone separator. The Catch marks
                ' the field instead of letting the exception escape.
                Dim d As Double = CDbl(TxtJcene.Text)
                ' A zero price is refused, so the "0.00" left by ClearFields must be replaced
                ' before saving.
                If d = 0 Then
                    TxtJcene.BackColor = Color.Pink
                    TxtJcene.Focus()
                    Return False
                End If
            Catch ex As Exception
                TxtJcene.BackColor = Color.Pink
                TxtJcene.Focus()
                Return False
            End Try


        End If

        ' Labels are added from the list, not typed, so focus goes to ListLabels while TxtLabels
        ' is marked.
        If TxtLabels.Text = "" Then

            TxtLabels.BackColor = Color.Pink
            ListLabels.Focus()
            Return False
        End If

        Return True
    End Function
    Private Sub ClearFields()
        TxtBarkod.Clear()
        TxtNaziv.Clear()
        TxtJmere.Clear()
        ' Resets to a zero price in culture format, e.g. "0,00" when the separator is a comma.
        TxtJcene.Text = "0" & separator & "00"
        TxtLabels.Clear()

        TxtOpis.Clear()
    End Sub

    Private Sub TxtBarkod_TextChanged(sender As Object, e As EventArgs) Handles TxtBarkod.TextChanged
        ' Any edit clears the pink error marking set by IsValid.
        TxtBarkod.BackColor = Color.White
    End Sub

    Private Sub TxtNaziv_TextChanged(sender As Object, e As EventArgs) Handles TxtNaziv.TextChanged
        TxtNaziv.BackColor = Color.White
    End Sub

    Private Sub TxtJmere_TextChanged(sender As Object, e As EventArgs) Handles TxtJmere.TextChanged
        TxtJmere.BackColor = Color.White
    End Sub

    Private Sub TxtJcene_TextChanged(sender As Object, e As EventArgs) Handles TxtJcene.TextChanged
        TxtJcene.BackColor = Color.White
    End Sub

    Private Sub TxtLabels_TextChanged(sender As Object, e As EventArgs) Handles TxtLabels.TextChanged
        ' Returns to LightGray rather than white, the box's normal colour.
        TxtLabels.BackColor = Color.LightGray
    End Sub

End Class
