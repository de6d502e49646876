''' <summary>
''' The article list (Sifar): add, edit and delete articles through SifarAdd, and, when opened from
''' ManualniRacun (FromMan), pick one into the invoice.
''' </summary>
Public Class SifarShow
    Public Par As ManualniRacun
    Public Tarifs As New List(Of String)
    Public FromMan As Boolean = False

    Private Sub SifarShow_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SifarTableAdapter.Fill(MidlDatabaseDataSet.Sifar)
        If AppSettings.MaximizedWindows Then
            WindowState = FormWindowState.Maximized
        Else
            ScreenSetup.Initialize(Me, 0.75D, 0.75D)
        End If
    End Sub

    Private Sub SifarShow_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        BackColor = AppSettings.WorkPanelColor
        PanelBtns.BackColor = AppSettings.MainBackgrColor
        Text = Translate("Lista artikala")
        Dim headers() As String = {"ID", "Bar-kod", "Naziv", "Jedinica mere", "Jedinična cena", "Poreske oznake", "Opis"}
        For i As Integer = 0 To headers.Length - 1
            DataSifar.Columns(i).HeaderText = Translate(headers(i))
        Next
        For Each btn As Button In PanelBtns.Controls
            btn.Text = Translate(btn.Text)
            btn.BackColor = AppSettings.ButtonBackColor
            btn.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
        Next
        ' Picking is offered only to the invoice screen.
        BtnDodaj.Visible = FromMan
    End Sub

    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        OpenSifarAdd(True)
    End Sub

    Private Sub BtnPromeni_Click(sender As Object, e As EventArgs) Handles BtnPromeni.Click
        OpenSifarAdd(False)
    End Sub

    ''' <summary>
    ''' An edit hands SifarAdd the current article and its ID, which still names it after a
    ''' delete has moved the list.
    ''' </summary>
    Private Sub OpenSifarAdd(isNew As Boolean)
        Dim frm As New SifarAdd With {.Par = Me, .Tarifs = Tarifs, .IsNew = isNew}
        If Not isNew Then
            If SifarBindingSource.Count <= 0 Then Exit Sub
            Dim row As DataRowView = SifarBindingSource.Current
            frm.Id = CInt(row("ID"))
            frm.Barcode = row("gtin").ToString
            frm.Naziv = row("naziv").ToString
            frm.Jmere = row("jmere").ToString
            frm.Jcena = CDbl(row("jcena"))
            frm.Labels = row("labels").ToString
            frm.Opis = row("opis").ToString
        End If
        frm.Show()
    End Sub

    ''' <summary>
    ''' Adds the article (isNew) or changes the one whose ID is index, and stores it. A deleted one
    ''' is left as it is.
    ''' </summary>
    Public Sub PromeniArt(index As Integer, gtin As String, naziv As String, jmere As String, jcena As Double, labels As String, opis As String, isNew As Boolean)
        Dim position = SifarBindingSource.Find("ID", index)
        If Not isNew AndAlso position < 0 Then Exit Sub
        Dim row = If(isNew, MidlDatabaseDataSet.Sifar.NewRow(), CType(SifarBindingSource(position), DataRowView).Row)
        row("gtin") = gtin
        row("naziv") = naziv
        row("jmere") = jmere
        row("jcena") = jcena
        row("labels") = labels
        row("opis") = opis
        If isNew Then MidlDatabaseDataSet.Sifar.Rows.Add(row)
        SifarTableAdapter.Update(MidlDatabaseDataSet.Sifar)
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        If SifarBindingSource.Count <= 0 Then Exit Sub
        If TransMessageBox.Show("Da li ste sigurni da želite izbrisati izabrani artikal?", "Napomena", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            SifarBindingSource.RemoveCurrent()
            SifarTableAdapter.Update(MidlDatabaseDataSet.Sifar)
        End If
    End Sub

    Private Sub BtnDodaj_Click(sender As Object, e As EventArgs) Handles BtnDodaj.Click
        PreuzmiArtikal()
    End Sub

    Private Sub DataSifar_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataSifar.CellDoubleClick
        If FromMan Then
            PreuzmiArtikal()
        Else
            OpenSifarAdd(False)
        End If
    End Sub

    ''' <summary>
    ''' Hands the current article to the invoice screen and closes.
    ''' </summary>
    Private Sub PreuzmiArtikal()
        If SifarBindingSource.Count <= 0 Then Exit Sub
        Dim row As DataRowView = SifarBindingSource.Current
        Par.AddArtFromList(row("gtin").ToString, row("naziv").ToString, row("jmere").ToString, CDbl(row("jcena")), row("labels").ToString)
        Close()
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Close()
    End Sub
End Class
