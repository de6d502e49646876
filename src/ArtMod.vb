' A dialog for entering or editing one article. The caller fills the public fields (barcode, name,
' unit price, tax labels and quantity) and the list of tax rates, shows the form, and reads the
' same fields back on an OK result. Load hides and sizes the form; Shown applies colors and
' translated captions, copies the fields into the text boxes, fills the rate list and only then
' makes the form visible. Key handlers chain focus with Enter and limit the numeric boxes to
' digits and the culture's decimal separator. Save runs IsValid and writes the boxes back to the
' fields only when every check passes.
Imports System.Globalization
Imports System.Text.RegularExpressions


Public Class ArtMod
    ''' <summary>
    ''' These fields are the dialog's input and output. They are set before showing and are
    ''' overwritten from the text boxes only by a successful save, so Cancel leaves them as the
    ''' caller set them.
    ''' </summary>
    Public Barcode As String = ""
    Public Naziv As String = ""
    Public Jcena As Double = 0.0
    Public Labels As String = ""
    Public Quantity As Double = 0
    ''' <summary>
    ''' Tax rates shown in ListLabels. The part of each entry before its first '-' is the label code
    ''' that gets appended to TxtLabels.
    ''' </summary>
    Public Tarifs As New List(Of String)
    Private separator As String = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator

    Private Sub ArtMod_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The form stays fully transparent until the end of ArtMod_Shown, so colors, captions and
        ' values are all set before it is seen.
        Me.Opacity = 0.0
        ScreenSetup.Initialize(Me, 0.75D, 0.75D)
    End Sub

    Private Sub ArtMod_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        SetColors()
        Me.Text = TextConversion.Translate(Me.Text, Nothing)
        BarCodeLabel.Text = TextConversion.Translate(BarCodeLabel.Text, Nothing)
        ArtNameLabel.Text = TextConversion.Translate(ArtNameLabel.Text, Nothing)
        UnitPriceLabel.Text = TextConversion.Translate(UnitPriceLabel.Text, Nothing)
        TaxesLabel.Text = TextConversion.Translate(TaxesLabel.Text, Nothing)
        QuantityLabel.Text = TextConversion.Translate(QuantityLabel.Text, Nothing)
        TaxTypesLabel.Text = TextConversion.Translate(TaxTypesLabel.Text, Nothing)
        BtnLabAdd.Text = TextConversion.Translate(BtnLabAdd.Text, Nothing)
        BtnClearLabs.Text = TextConversion.Translate(BtnClearLabs.Text, Nothing)
        BtnSave.Text = TextConversion.Translate(BtnSave.Text, Nothing)
        BtnClose.Text = TextConversion.Translate(BtnClose.Text, Nothing)

        ToolTip.SetToolTip(TxtBarkod, TextConversion.Translate("Barkod artikla", Nothing))
        ToolTip.SetToolTip(TxtNaziv, TextConversion.Translate("Naziv artikla sa skraćenicom jedinice mere artikla", Nothing))
        ToolTip.SetToolTip(TxtJcene, TextConversion.Translate("Cena artikla po jedinici mere", Nothing))
        ToolTip.SetToolTip(TxtLabels, TextConversion.Translate("Poreske oznake dodate na ovaj artikal", Nothing))
        ToolTip.SetToolTip(TxtQuantity, TextConversion.Translate("Količina artikla", Nothing))
        ToolTip.SetToolTip(ListLabels, TextConversion.Translate("Aktualne poreske stope" & Environment.NewLine & "Dodajte duplim klikom ili " & Environment.NewLine & "klikom na dugme Dodaj", Nothing))
        ToolTip.SetToolTip(BtnLabAdd, TextConversion.Translate("Dodaj izabranu poresku oznaku", Nothing))
        ToolTip.SetToolTip(BtnClearLabs, TextConversion.Translate("Briši sve dodate poreske oznake", Nothing))
        ToolTip.SetToolTip(BtnSave, TextConversion.Translate("Zapamti podatke", Nothing))
        ToolTip.SetToolTip(BtnClose, TextConversion.Translate("Zatvori prozor bez pamćenja podataka", Nothing))

        TxtBarkod.Text = Barcode
        TxtNaziv.Text = Naziv
        ' Like format "n", this adds group separators and at least two decimals (under en-US,
        ' 1234.5 shows as "1,234.50"), but keeps further decimals, so 0.125 saves back unchanged.
        TxtJcene.Text = Jcena.ToString("#,0.00##########")
        TxtQuantity.Text = Quantity.ToString("#,0.00##########")
        TxtLabels.Text = Labels

        ' With no rates the list stays empty and has no selection, so adding a label by button or
        ' double click does nothing.
        If Tarifs.Count > 0 Then
            For Each tarif As String In Tarifs
                ListLabels.Items.Add(tarif)
            Next
            ' Preselecting the first rate lets the Add button work without a click in the list
            ' first.
            ListLabels.SelectedIndex = 0
        End If

        Me.Opacity = 100.0
        TxtBarkod.Focus()
    End Sub
    Private Sub SetColors()
        Me.BackColor = AppSettings.MainBackgrColor
        Me.ForeColor = AppSettings.MainForeColor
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
    ''' <summary>
    ''' Focus starts on the barcode, and Enter then moves barcode to price to quantity. Enter in the
    ''' name box jumps back to the barcode.
    ''' </summary>
    Private Sub TxtNaziv_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtNaziv.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            TxtBarkod.Focus()
        End If
    End Sub
    Private Sub TxtBarkod_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBarkod.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            TxtJcene.Focus()
        End If
    End Sub
    Private Sub TxtJcene_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtJcene.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            TxtQuantity.Focus()
        End If
        ' Only digits, '.', ',' and backspace get through. Enter has already moved focus above
        ' and is then swallowed here too.
        Dim reg As New Regex("[0-9.,]")
        ' Under a culture with a comma separator, both keys put ',' in the box, so typing 12.5
        ' shows as 12,5.
        If e.KeyChar = "." Or e.KeyChar = "," Then
            e.KeyChar = CChar(separator)
        End If
        If Asc(e.KeyChar) <> Keys.Back Then
            If reg.Matches(e.KeyChar.ToString).Count <> 1 Then
                e.Handled = True
            End If
        End If
    End Sub
    Private Sub BtnClearLabs_Click(sender As Object, e As EventArgs) Handles BtnClearLabs.Click
        TxtLabels.Clear()
    End Sub
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub BtnLabAdd_Click(sender As Object, e As EventArgs) Handles BtnLabAdd.Click
        ' Example: selecting 'A-20%' appends 'A'. Contains tests the whole text, so a code that
        ' already occurs anywhere in TxtLabels, even inside a longer string, is not added again.
        If ListLabels.Items.Count > 0 And ListLabels.SelectedIndex <> -1 Then
            Dim item As String = ListLabels.SelectedItem.ToString
            Dim arr() As String = item.Split("-"c)
            If Not TxtLabels.Text.Contains(arr(0)) Then
                TxtLabels.Text += arr(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same steps as BtnLabAdd_Click, so double-clicking a rate adds its code the same way.
    ''' </summary>
    Private Sub ListLabels_DoubleClick(sender As Object, e As EventArgs) Handles ListLabels.DoubleClick
        If ListLabels.Items.Count > 0 And ListLabels.SelectedIndex <> -1 Then
            Dim item As String = ListLabels.SelectedItem.ToString
            Dim arr() As String = item.Split("-"c)
            If Not TxtLabels.Text.Contains(arr(0)) Then
                TxtLabels.Text += arr(0)
            End If
        End If
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If IsValid() = True Then
            ' Values are copied into the public fields before ClearFields empties the boxes, so
            ' the caller still reads what was entered after the dialog returns OK.
            Barcode = TxtBarkod.Text
            Naziv = TxtNaziv.Text
            Jcena = Convert.ToDouble(TxtJcene.Text)
            Labels = TxtLabels.Text
            Quantity = Convert.ToDouble(TxtQuantity.Text)
            Me.DialogResult = DialogResult.OK
            Me.Close()
            ClearFields()
            TxtBarkod.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Checks name, price, quantity and labels in that order and stops at the first failure. Only
    ''' that box is painted pink and focused, and the TextChanged handlers below remove the pink as
    ''' soon as the box is edited.
    ''' </summary>
    Private Function IsValid()
        ' Only an empty name or a single space is refused; longer runs of spaces pass.
        If TxtNaziv.Text = "" Or TxtNaziv.Text = " " Then
            TxtNaziv.BackColor = Color.Pink
            TxtNaziv.Focus()
            Return False
        End If
        If TxtJcene.Text = "" Then
            TxtJcene.BackColor = Color.Pink
            TxtJcene.Focus()
            Return False
        Else
            Try
                ' CDbl parses with the current culture and throws on text it cannot read, such as
                ' a lone separator, which lands in the Catch. A price of exactly zero is refused
                ' as well.
                Dim price As Double = CDbl(TxtJcene.Text)
                If price = 0.0 Then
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
        If TxtQuantity.Text = "" Or TxtQuantity.Text = " " Then
            TxtQuantity.BackColor = Color.Pink
            TxtQuantity.Focus()
            Return False
        Else
            Try
                ' This local Quantity shadows the field, so the check leaves the value returned to
                ' the caller untouched. Zero is refused just like unparseable text.
                Dim Quantity As Double = CDbl(TxtQuantity.Text)
                If Quantity = 0.0 Then
                    TxtQuantity.BackColor = Color.Pink
                    TxtQuantity.Focus()
                    Return False
                End If
            Catch ex As Exception
                TxtQuantity.BackColor = Color.Pink
                TxtQuantity.Focus()
                Return False
            End Try
        End If
        If TxtLabels.Text = "" Then
            TxtLabels.BackColor = Color.Pink
            ' Labels are added from the list, so focus goes there rather than to the pink box.
            ListLabels.Focus()
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Empties the boxes after a save, with price and quantity reset to starting values rather than
    ''' blank.
    ''' </summary>
    Private Sub ClearFields()
        TxtBarkod.Clear()
        TxtNaziv.Clear()
        TxtJcene.Text = "0,00"
        TxtQuantity.Text = "1"
        TxtLabels.Clear()
    End Sub
    Private Sub TxtNaziv_TextChanged(sender As Object, e As EventArgs) Handles TxtNaziv.TextChanged
        ' Editing a box clears the pink mark left by IsValid.
        TxtNaziv.BackColor = Color.White
    End Sub

    Private Sub TxtBarkod_TextChanged(sender As Object, e As EventArgs) Handles TxtBarkod.TextChanged
        TxtBarkod.BackColor = Color.White
    End Sub

    Private Sub TxtJcene_TextChanged(sender As Object, e As EventArgs) Handles TxtJcene.TextChanged
        TxtJcene.BackColor = Color.White
    End Sub

    Private Sub TxtQuantity_TextChanged(sender As Object, e As EventArgs) Handles TxtQuantity.TextChanged
        TxtQuantity.BackColor = Color.White
    End Sub

    Private Sub TxtLabels_TextChanged(sender As Object, e As EventArgs) Handles TxtLabels.TextChanged
        ' The labels box goes back to light gray rather than white.
        TxtLabels.BackColor = Color.LightGray
    End Sub

    ''' <summary>
    ''' Same filter as TxtJcene_KeyPress but without the Enter step, so Enter in the quantity box
    ''' moves focus nowhere and is dropped.
    ''' </summary>
    Private Sub TxtQuantity_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtQuantity.KeyPress
        Dim reg As New Regex("[0-9.,]")
        If e.KeyChar = "." Or e.KeyChar = "," Then
            e.KeyChar = CChar(separator)
        End If
        If Asc(e.KeyChar) <> Keys.Back Then
            If reg.Matches(e.KeyChar.ToString).Count <> 1 Then
                e.Handled = True
            End If
        End If
    End Sub


End Class
