''' <summary>
''' A form for entering a new client or editing an existing one, where the caller sets Naziv,
''' Adresa, Pib, Mbr, Id, IsNew and Par before showing it. On Shown it applies the colour settings,
''' translates its captions and copies those fields into the text boxes. Save runs IsValid and, only
''' when it passes, hands the box values with Id and IsNew to Par.PromeniKlijenta. A failing box
''' turns pink, and its TextChanged handler turns it white again.
''' </summary>
Public Class ClientData
    Public Naziv As String = ""
    Public Adresa As String = ""
    Public Pib As String = ""
    Public Mbr As String = ""
    ''' <summary>
    ''' Every passing save calls Par without a check, so it must be assigned before the form is
    ''' shown.
    ''' </summary>
    Public Par As ClientsShow
    Public IsNew As Boolean = True
    ''' <summary>
    ''' Id and IsNew go to Par exactly as set; the form itself never changes them.
    ''' </summary>
    Public Id As Integer = -1
    Private Sub ClientData_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If AppSettings.MaximizedWindows Then
            Me.WindowState = FormWindowState.Maximized
        Else
            ScreenSetup.Initialize(Me, 0.75D, 0.75D)
        End If
    End Sub
    Private Sub ClientData_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        SetColors()
        Me.Text = TextConversion.Translate(Me.Text, Nothing)
        Me.CliNameLabel.Text = TextConversion.Translate(Me.CliNameLabel.Text, Nothing)
        Me.AddressLabel.Text = TextConversion.Translate(Me.AddressLabel.Text, Nothing)
        ' Only when LanguageIndex is 0 does the label get this fixed text; under other indices it
        ' keeps its designer text untranslated.
        If AppSettings.LanguageIndex = 0 Then
            Me.PibJmbgLabel.Text = TextConversion.Translate("Poreski identifikacioni broj (PIB) ili JMBG", Nothing)
        End If
        Me.MbrLabel.Text = TextConversion.Translate(Me.MbrLabel.Text, Nothing)
        Me.BtnSave.Text = TextConversion.Translate(Me.BtnSave.Text, Nothing)
        Me.BtnClose.Text = TextConversion.Translate(Me.BtnClose.Text, Nothing)
        ' Filling the boxes raises their TextChanged handlers, which leaves each one white; later
        ' changes to these fields do not reach the boxes.
        TxtNaziv.Text = Naziv
        TxtAdresa.Text = Adresa
        TxtPib.Text = Pib
        TxtMbr.Text = Mbr
    End Sub
    ''' <summary>
    ''' Checks the fields in order and stops at the first failure, which is coloured pink and
    ''' focused, so only one field is flagged per attempt.
    ''' </summary>
    Private Function IsValid()
        ' An empty name or one single space fails.
        If TxtNaziv.Text = "" Or TxtNaziv.Text = " " Then
            TxtNaziv.BackColor = Color.Pink
            TxtNaziv.Focus()
            Return False
        Else
            ' Only the length is checked: 9 or 13 characters pass, while 10 fails.
            If Not TxtPib.Text.Length = 13 And Not TxtPib.Text.Length = 9 Then
                TxtPib.BackColor = Color.Pink
                TxtPib.Focus()
                Return False
            Else
                ' Mbr may be left empty; 1 to 7 characters fail, and 8 or more pass.
                If TxtMbr.Text.Length > 0 And TxtMbr.Text.Length < 8 Then
                    TxtMbr.BackColor = Color.Pink
                    TxtMbr.Focus()
                    Return False
                Else
                    Return True
                End If
            End If
        End If
    End Function
    Private Sub SetColors()
        Me.BackColor = AppSettings.MainBackgrColor
        Me.ForeColor = AppSettings.MainForeColor
        Me.PanelBtns.BackColor = AppSettings.MainBackgrColor
        Me.BtnSave.BackColor = AppSettings.ButtonBackColor
        Me.BtnSave.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
        Me.BtnClose.BackColor = AppSettings.ButtonBackColor
        Me.BtnClose.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If IsValid() = True Then
            Par.PromeniKlijenta(Id, TxtNaziv.Text, TxtAdresa.Text, TxtPib.Text, TxtMbr.Text, IsNew)
            ' An edit closes after one save. A new entry keeps the dialog open and cleared, with
            ' Id and IsNew unchanged, so the next save also adds.
            If Not IsNew Then
                Me.Close()
            Else
                ClearFields()
                TxtNaziv.Focus()
            End If
        End If
    End Sub
    Private Sub ClearFields()
        TxtNaziv.Clear()
        TxtAdresa.Clear()
        TxtPib.Clear()
        TxtMbr.Clear()
    End Sub
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Typing clears the pink mark left by IsValid.
    ''' </summary>
    Private Sub TxtNaziv_TextChanged(sender As Object, e As EventArgs) Handles TxtNaziv.TextChanged
        TxtNaziv.BackColor = Color.White
    End Sub
    Private Sub TxtAdresa_TextChanged(sender As Object, e As EventArgs) Handles TxtAdresa.TextChanged
        TxtAdresa.BackColor = Color.White
    End Sub
    Private Sub TxtPib_TextChanged(sender As Object, e As EventArgs) Handles TxtPib.TextChanged
        TxtPib.BackColor = Color.White
    End Sub
    Private Sub TxtMbr_TextChanged(sender As Object, e As EventArgs) Handles TxtMbr.TextChanged
        TxtMbr.BackColor = Color.White
    End Sub
End Class
