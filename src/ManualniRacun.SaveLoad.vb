' Lets a manual invoice form be saved to and restored from a pipe-delimited ".inv" text file, and
' keeps its dependent controls in step with user input. Text changes in the payment fields rerun
' the sum check, the reference-document radio buttons switch the reference date and number fields
' on or off, and entering a filled client box offers to clear the current client. Saving writes
' one CLIENT line, then one line per input control found by walking the whole control tree, then
' the grid rows between DGV_BEGIN and DGV_END. Loading reads the same layout back in file order.
Imports System.IO

Partial Public Class ManualniRacun
    Inherits System.Windows.Forms.Form

#Region "Validations"
    ''' <summary>
    ''' Only changes to RBObuka are handled here, and they re-run the same enable/disable rule used
    ''' for the reference-document fields.
    ''' </summary>
    Private Sub RBObuka_CheckedChanged(sender As Object, e As EventArgs) Handles RBObuka.CheckedChanged
        DatePickerAvailablity()
    End Sub

    ''' <summary>
    ''' Each payment-method box shares one handler body, so any keystroke in any of them re-runs
    ''' IsValidSum.
    ''' </summary>
    Private Sub TxtGotovina_TextChanged(sender As Object, e As EventArgs) Handles TxtGotovina.TextChanged
        IsValidSum()
    End Sub

    Private Sub TxtVirman_TextChanged(sender As Object, e As EventArgs) Handles TxtVirman.TextChanged
        IsValidSum()
    End Sub

    Private Sub TxtVoucer_TextChanged(sender As Object, e As EventArgs) Handles TxtVoucer.TextChanged
        IsValidSum()
    End Sub

    Private Sub TxtDrugi_TextChanged(sender As Object, e As EventArgs) Handles TxtDrugi.TextChanged
        IsValidSum()
    End Sub

    Private Sub TxtKartica_TextChanged(sender As Object, e As EventArgs) Handles TxtKartica.TextChanged
        IsValidSum()
    End Sub

    Private Sub TxtCek_TextChanged(sender As Object, e As EventArgs) Handles TxtCek.TextChanged
        IsValidSum()
    End Sub

    Private Sub TxtInstant_TextChanged(sender As Object, e As EventArgs) Handles TxtInstant.TextChanged
        IsValidSum()
    End Sub

    Private Sub DatePickerAvailablity()
        ' In VB And binds tighter than Or, so this evaluates as RBRefund OR (RBProdaja AND
        ' (RBKopija OR CheckAvans)). A refund always enables the reference fields, while a sale
        ' needs copy or advance as well.
        If RBRefund.Checked = True Or RBProdaja.Checked = True And (RBKopija.Checked = True Or CheckAvans.Checked = True) Then

            DateTimePickerRefDocDt.CustomFormat = "dd/MM/yyyy HH:mm:ss"
            DateTimePickerRefDocDt.Enabled = True
            TxtRefDocBr.Enabled = True
        Else

            ' A single space as CustomFormat makes the disabled picker show a blank instead of a
            ' date.
            DateTimePickerRefDocDt.CustomFormat = " "
            DateTimePickerRefDocDt.Enabled = False
            TxtRefDocBr.Enabled = False
        End If
    End Sub
#End Region
#Region "ClientExistingDataCause"
    Private Sub ClientTextBox_Enter(sender As Object, e As EventArgs) Handles ClientTextBox.Enter
        ClearClient()
    End Sub

    Private Sub ClientTextBox_MouseUp(sender As Object, e As MouseEventArgs) Handles ClientTextBox.MouseUp
        ClearClient()
    End Sub

    ''' <summary>
    ''' Both Enter and MouseUp call this, so the prompt can appear when the box gains focus and
    ''' again on a click. DeselectAll runs whether or not the box was cleared.
    ''' </summary>
    Private Sub ClearClient()
        If ClientTextBox.Text.Length > 0 Then
            Dim user As DialogResult = MessageBox.Show("Da li želite isprazniti polje klijenta?", "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If user = DialogResult.Yes Then
                ' The stored client is cleared together with the visible text, so the form does
                ' not keep a client the user can no longer see.
                Main.CurrentClient.ClearData()
                ClientTextBox.Clear()
            End If
        End If
        ClientTextBox.DeselectAll()
    End Sub
#End Region

    ''' <summary>
    ''' A value is written only when it differs from the cached one, and the in-memory AppSettings
    ''' copy is updated at the same time so later comparisons stay accurate.
    ''' </summary>
    Private Sub SaveNameIfPermanentlyStored()
        If Main.CheckIfStringValueIsTrue(AppSettings.StoreCashdeskData, True) = True Then
            If TxtNazivRadnika.Text <> AppSettings.CashierName Then
                AppSettings.SetStringAppSetting("CashierName", TxtNazivRadnika.Text)
                AppSettings.CashierName = TxtNazivRadnika.Text
            End If

            If TxtBrKasa.Text <> AppSettings.CashdeskNumber Then
                AppSettings.SetStringAppSetting("CashdeskNumber", TxtBrKasa.Text)
                AppSettings.CashdeskNumber = TxtBrKasa.Text
            End If
        End If
    End Sub

#Region "SAVE/LOAD"
    Private Sub SavePictureBox_Click(sender As Object, e As EventArgs) Handles SavePictureBox.Click
        Dim user As DialogResult = MessageBox.Show(TextConversion.Translate("Da li želite snimiti neizdati račun za kasniju upotrebu?", Nothing), TextConversion.Translate("Opcija snimanja", Nothing), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If user <> DialogResult.Yes Then Exit Sub

        Dim dialog As New SaveFileDialog With {
            .Title = "Snimanje računa",
            .Filter = "Invoice Save Files|*.inv",
            .InitialDirectory = SavedInvoicesFolder,
            .FileName = Date.Now.ToString("ddMMyyyy_HHmm"),
            .RestoreDirectory = True
        }

        ' Any exception from SaveFormState, including I/O failures, ends in the generic error box
        ' rather than escaping the handler.
        Try
            If dialog.ShowDialog() = DialogResult.OK Then

                SaveFormState(dialog.FileName)
                MessageBox.Show(TextConversion.Translate("Snimanje računa za kasniju upotrebu uspešan.", Nothing), TextConversion.Translate("Uspešno snimanje", Nothing), MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        Catch
            MessageBox.Show(TextConversion.Translate("Greška tokom snimanja.", Nothing), TextConversion.Translate("Greška", Nothing), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub LoadPictureBox_Click(sender As Object, e As EventArgs) Handles LoadPictureBox.Click
        Dim user As DialogResult = MessageBox.Show(TextConversion.Translate("Da li želite učitati ranije snimljeni račun?" & vbCrLf & vbCrLf & "PAŽNJA! Učitavanje će prepisati trenutno ispunjene podatke!", Nothing), TextConversion.Translate("Učitavanje ranijeg računa", Nothing), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If user <> DialogResult.Yes Then Exit Sub

        Dim dialog As New OpenFileDialog With {
            .Title = "Učitavanje računa",
            .InitialDirectory = SavedInvoicesFolder,
            .Filter = "Invoice Save Files|*.inv",
            .RestoreDirectory = True
        }

        ' Values are applied to the form line by line as they are read, so a parse or I/O failure
        ' partway through leaves the earlier lines already applied before the error box appears.
        Try
            If dialog.ShowDialog() = DialogResult.OK Then

                LoadFormState(dialog.FileName)
                MessageBox.Show(TextConversion.Translate("Učitavanje ranije snimljenog računa uspešan.", Nothing), TextConversion.Translate("Uspešno učitavanje", Nothing), MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        Catch
            MessageBox.Show(TextConversion.Translate("Greška tokom učitavanja.", Nothing), TextConversion.Translate("Greška", Nothing), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub SaveFormState(fileName As String)

        Using writer As New StreamWriter(fileName)
            ' The five client fields are written in the fixed order Id, Naziv, Adresa, Pib, Mbr,
            ' and LoadFormState reads them back by position 1 to 5.
            writer.WriteLine("CLIENT|" & String.Join("|", CurrentClient.Id, CurrentClient.Naziv, CurrentClient.Adresa, CurrentClient.Pib, CurrentClient.Mbr))
            SaveControls(Me.Controls, writer)

            writer.WriteLine("DGV_BEGIN")
            For Each row As DataGridViewRow In DataArtikla.Rows
                If Not row.IsNewRow Then
                    Dim rowData As New List(Of String)
                    For Each cell As DataGridViewCell In row.Cells
                        ' A Nothing cell value stays Nothing here, and String.Join writes it as an
                        ' empty field, so column positions are preserved.
                        rowData.Add(cell.Value?.ToString())
                    Next
                    writer.WriteLine(String.Join("|", rowData))
                End If
            Next
            writer.WriteLine("DGV_END")
        End Using
    End Sub

    Private Sub SaveControls(ctrls As Control.ControlCollection, writer As StreamWriter)
        For Each ctrl As Control In ctrls
            ' The exclusion check comes before the recursion, so excluding a container also skips
            ' every control inside it.
            If ExcludedControls.Contains(ctrl.Name) Then Continue For

            If TypeOf ctrl Is TextBox Then writer.WriteLine(ctrl.Name & "|TXT|" & ctrl.Text)
            ' A ComboBox with no selection writes -1, and loading -1 back leaves it unselected.
            If TypeOf ctrl Is ComboBox Then writer.WriteLine(ctrl.Name & "|CMB|" & CType(ctrl, ComboBox).SelectedIndex)
            ' Booleans are written as "True" or "False", which Boolean.Parse accepts when loading.
            If TypeOf ctrl Is CheckBox Then writer.WriteLine(ctrl.Name & "|CHK|" & CType(ctrl, CheckBox).Checked)
            If TypeOf ctrl Is RadioButton Then writer.WriteLine(ctrl.Name & "|RAD|" & CType(ctrl, RadioButton).Checked)

            ' Rekurzivno pozivanje za poddelove
            If ctrl.HasChildren Then SaveControls(ctrl.Controls, writer)
        Next
    End Sub

    Private Sub LoadFormState(fileName As String)
        Dim lines = File.ReadAllLines(fileName)
        Dim loadingGrid As Boolean = False
        ' The grid is emptied before reading, so loaded rows replace existing ones instead of
        ' being appended.
        DataArtikla.Rows.Clear()

        For Each line In lines
            If line = "DGV_BEGIN" Then
                loadingGrid = True
            ElseIf line = "DGV_END" Then
                loadingGrid = False
            ElseIf loadingGrid Then
                Dim rowData = line.Split("|"c)
                ' The split fields fill the cells left to right in column order, matching the
                ' order in which SaveFormState wrote them.
                DataArtikla.Rows.Add(rowData)
            Else
                Dim parts = line.Split("|"c)

                If parts(0) = "CLIENT" Then
                    CurrentClient.Id = Integer.Parse(parts(1))
                    CurrentClient.Naziv = parts(2)
                    CurrentClient.Adresa = parts(3)
                    CurrentClient.Pib = parts(4)
                    CurrentClient.Mbr = parts(5)
                    Continue For
                End If

                ' Find searches all nested children, which mirrors the recursive walk in
                ' SaveControls. Names with no matching control are skipped.
                Dim ctrl = Me.Controls.Find(parts(0), True).FirstOrDefault()
                If ctrl Is Nothing Then Continue For

                Select Case parts(1)
                    ' For example, "TxtGotovina|TXT|150" splits into name, kind and value, and
                    ' setting Text to "150" also fires that box's TextChanged, so IsValidSum runs
                    ' during loading.
                    Case "TXT" : ctrl.Text = parts(2)
                    Case "CMB" : CType(ctrl, ComboBox).SelectedIndex = Integer.Parse(parts(2))
                    Case "CHK" : CType(ctrl, CheckBox).Checked = Boolean.Parse(parts(2))
                    ' Setting Checked raises the usual change events, so restoring RBObuka also
                    ' re-evaluates which reference fields are enabled.
                    Case "RAD" : CType(ctrl, RadioButton).Checked = Boolean.Parse(parts(2))
                End Select
            End If
        Next
    End Sub

#End Region
End Class
