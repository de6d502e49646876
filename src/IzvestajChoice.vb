' Builds a sales report for either today or a picked date range from stored fiscal receipts, then
' opens it in an IzvestajReport window. When Shown runs, it translates and colours the form and
' limits both date pickers to today. The two pickers then keep each other in order. BtnOk_Click
' turns the chosen period into a full-day window and loads the receipts through
' ReadAndConvertFromDatabase. MakeReport sorts each receipt into sales or refund totals, tax sums
' and payment lines, merges equal lines, works out the cash figure and hands everything to the
' report form.
Imports Newtonsoft.Json

Public Class IzvestajChoice
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub IzvestajChoice_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The form stays fully transparent until the Shown handler has finished setting texts,
        ' colours and date limits; Shown then raises Opacity again.
        Me.Opacity = 0
    End Sub
    Private Sub IzvestajChoice_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        SetColors()

        Me.Text = Translate("Izveštaj", Nothing)
        Me.TitleLabel.Text = Translate("Izveštaj", Nothing)
        Me.IzvChoice.Text = Translate("Tip izveštaja", Nothing)
        Me.RBDanas.Text = Translate("Današnji", Nothing)
        Me.RBDatum.Text = Translate("Periodični", Nothing)
        Me.FromLabel.Text = Translate("Od", Nothing)
        Me.ToLabel.Text = Translate("Do", Nothing)
        Me.BtnOk.Text = Translate("Izrada", Nothing)
        Me.BtnClose.Text = Translate("Odustani", Nothing)

        Me.ToolTip.SetToolTip(Me.RBDanas, Translate("Napravi izveštaj o danas izdatim računima", Nothing))
        Me.ToolTip.SetToolTip(Me.RBDatum, Translate("Uradi izveštaj za zadati period", Nothing))
        Me.ToolTip.SetToolTip(Me.BtnOk, Translate("Formiraj i prikaži izveštaj po zadatim kriterijumima", Nothing))
        Me.ToolTip.SetToolTip(Me.BtnClose, Translate("Zatvori prozor", Nothing))

        ' Both pickers start on today and cannot go past it, so a period report can never ask for
        ' future receipts.
        Dim CurrentDate As Date = Date.Today
        Me.FromDateTimePicker.MaxDate = CurrentDate
        Me.FromDateTimePicker.Value = CurrentDate
        Me.ToDateTimePicker.MaxDate = CurrentDate
        Me.ToDateTimePicker.Value = CurrentDate
        ' RBDanas is presumably the default choice, so the date panel starts disabled to match it;
        ' RBDatum_CheckedChanged enables it again.
        Me.PanelDatums.Enabled = False

        Me.Opacity = 100

        Me.BtnOk.Focus()

    End Sub
    Private Sub SetColors()

        Me.BackColor = WorkPanelColor

        Me.PanelTop.BackColor = MainBackgrColor
        Me.PanelBtns.BackColor = MainBackgrColor

        Me.BtnOk.BackColor = ButtonBackColor
        Me.BtnOk.FlatAppearance.MouseOverBackColor = ButtonMouseOverBackColor

        Me.BtnClose.BackColor = ButtonBackColor
        Me.BtnClose.FlatAppearance.MouseOverBackColor = ButtonMouseOverBackColor
    End Sub

    Private Sub RBDanas_CheckedChanged(sender As Object, e As EventArgs) Handles RBDanas.CheckedChanged
        ' CheckedChanged fires both when a button is checked and when it is unchecked, so each
        ' handler acts only on the checked side. The panel is switched by whichever button became
        ' checked.
        If Me.RBDanas.Checked = True Then Me.PanelDatums.Enabled = False
    End Sub

    Private Sub RBDatum_CheckedChanged(sender As Object, e As EventArgs) Handles RBDatum.CheckedChanged
        If Me.RBDatum.Checked = True Then Me.PanelDatums.Enabled = True
    End Sub

    ''' <summary>
    ''' Nothing is shown when no receipts are found: the form stays open and TxtStatus keeps the
    ''' message that ReadAndConvertFromDatabase wrote.
    ''' </summary>
    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click

        Dim OdDate, DoDate As Date
        Dim RList As List(Of IzvModel) = New List(Of IzvModel)

        If Me.RBDanas.Checked = True Then
            ' The today report uses the clock rather than the pickers, so it ignores any dates the
            ' user has set.
            Dim Curent As Date = Date.Now
            ' The day window runs from 00:00:00 to 23:59:59.
            OdDate = New Date(Curent.Year, Curent.Month, Curent.Day, 0, 0, 0)
            DoDate = New Date(Curent.Year, Curent.Month, Curent.Day, 23, 59, 59)
            RList = ReadAndConvertFromDatabase(OdDate, DoDate)
        Else
            ' The period spans from the start of the From day to the last second of the To day; a
            ' From of the 3rd and a To of the 5th gives 3rd 00:00:00 through 5th 23:59:59.
            OdDate = New Date(Me.FromDateTimePicker.Value.Year, Me.FromDateTimePicker.Value.Month, Me.FromDateTimePicker.Value.Day, 0, 0, 0)
            DoDate = New Date(Me.ToDateTimePicker.Value.Year, Me.ToDateTimePicker.Value.Month, Me.ToDateTimePicker.Value.Day, 23, 59, 59)
            RList = ReadAndConvertFromDatabase(OdDate, DoDate)
        End If

        If RList.Count > 0 Then
            MakeReport(RList, OdDate, DoDate)
        End If
    End Sub
    ''' <summary>
    ''' MakeReport walks every receipt once, splitting it by transaction type and invoice type into
    ''' the sales side (IzlList, IzlUkup, PDVUplat, UplataTips) or the refund side (StornoList,
    ''' StornoUkup, PDVRefund, RefundTips). It then merges the lists, works out net turnover and the
    ''' cash figure, and passes the results to the report form. Sale receipts that are neither
    ''' Normal nor Advance are skipped, and so are non-sale receipts that are neither Normal,
    ''' Advance nor ProForma.
    ''' </summary>
    Private Sub MakeReport(Racuns As List(Of IzvModel), OdDate As Date, DoDate As Date)

        Dim IzlList As List(Of RacIzvModel) = New List(Of RacIzvModel)
        Dim StornoList As List(Of RacIzvModel) = New List(Of RacIzvModel)
        Dim UplataTips As List(Of RacIzvPayModel) = New List(Of RacIzvPayModel)
        Dim RefundTips As List(Of RacIzvPayModel) = New List(Of RacIzvPayModel)
        Dim IzlUkup As Double = 0
        Dim PDVUplat As Double = 0
        Dim StornoUkup As Double = 0
        Dim PDVRefund As Double = 0
        Dim Promet, PrometPDV, Pazar As Double
        Dim UplataTotal As Double = 0

        For Each Rn As IzvModel In Racuns
            If Rn.Rac.transactionType = TransactionType.Sale Then
                If Rn.Rac.invoiceType = InvoiceType.Normal Then
                    'normal ili avansni poreski
                    If Not String.IsNullOrEmpty(Rn.Rac.referentDocumentNumber) AndAlso Not String.IsNullOrEmpty(Rn.Rac.referentDocumentDT) Then
                        'ovo znaci da se radi o konacnom racunu sa avansnim i oduzmemo njegov pdv od ukupnog pdv
                        Try
                            ' The linked advance is looked for only among receipts stored on the
                            ' referenced day. It is matched by the response invoiceNumber and must
                            ' itself be of type Advance. If parsing or the lookup throws, the
                            ' catch skips the rest of this deduction and the receipt is still
                            ' counted below.
                            Dim RefDT As Date = Date.Parse(Rn.Rac.referentDocumentDT)
                            Dim RefOdDate As New Date(RefDT.Year, RefDT.Month, RefDT.Day, 0, 0, 0)
                            Dim RefDoDate As New Date(RefDT.Year, RefDT.Month, RefDT.Day, 23, 59, 59)
                            Dim AvRList As List(Of IzvModel) = ReadAndConvertFromDatabase(RefOdDate, RefDoDate)
                            If AvRList.Count > 0 Then
                                For Each ChRn As IzvModel In AvRList
                                    If ChRn.Odg.invoiceNumber = Rn.Rac.referentDocumentNumber Then
                                        'nasli smo avansni koji je povezan sa zakljucnim
                                        If ChRn.Rac.invoiceType = InvoiceType.Advance Then
                                            If ChRn.Odg.taxItems.Count > 0 Then
                                                For Each Tx As OdgovorModel.TaxItem In ChRn.Odg.taxItems
                                                    ' The advance's tax was already added to PDVUplat
                                                    ' when that advance was paid, so it is taken off
                                                    ' here before the final invoice adds its own tax
                                                    ' items.
                                                    PDVUplat = PDVUplat - Tx.amount
                                                Next
                                            End If
                                        End If
                                    End If
                                Next
                            End If
                        Catch ex As Exception

                        End Try
                    End If

                    If Rn.Rac.items.Count > 0 Then
                        For Each Itm As Item In Rn.Rac.items
                            Dim Jed As New RacIzvModel
                            ' An empty GTIN becomes a single space so the code column is never
                            ' empty.
                            If String.IsNullOrEmpty(Itm.GTIN) Then
                                Jed.Sifra = " "
                            Else
                                Jed.Sifra = Itm.GTIN
                            End If

                            Jed.NazivArtikla = Itm.name
                            Jed.Kolicina = Itm.quantity
                            Jed.Ukup = Itm.totalAmount
                            ' Vrednost is filled in only after merging, once quantities and totals
                            ' have been added up.
                            Jed.Vrednost = 0
                            IzlUkup = IzlUkup + Itm.totalAmount
                            IzlList.Add(Jed)
                        Next
                    End If
                    If Rn.Odg.taxItems.Count > 0 Then
                        For Each Txx As OdgovorModel.TaxItem In Rn.Odg.taxItems
                            PDVUplat = PDVUplat + Txx.amount
                        Next
                    End If
                    If Rn.Rac.payment.Count > 0 Then
                        For Each Pay As PaymentModel In Rn.Rac.payment
                            Dim Tip As New RacIzvPayModel
                            Tip.IdPay = Pay.paymentType
                            Tip.UkupPay = Pay.amount
                            Tip.NazivPay = WichPay(Pay.paymentType)
                            UplataTips.Add(Tip)
                            ' UplataTotal counts every payment, including any overpayment; it is
                            ' compared with IzlUkup later to correct the Gotovina line.
                            UplataTotal = UplataTotal + Tip.UkupPay
                        Next
                    End If

                ElseIf Rn.Rac.invoiceType = InvoiceType.Advance Then
                    'uplata avansa ne puni pazar vec tek zakljucni poreski na refund
                    Dim DeltaUplate As Double = 0
                    ' An advance contributes nothing unless it carries payments; its tax items are
                    ' also read only inside this block.
                    If Rn.Rac.payment.Count > 0 Then

                        For Each Pay As PaymentModel In Rn.Rac.payment
                            Dim AvTip As New RacIzvPayModel
                            AvTip.IdPay = Pay.paymentType
                            AvTip.UkupPay = Pay.amount
                            AvTip.NazivPay = WichPay(Pay.paymentType)
                            IzlUkup = IzlUkup + Pay.amount

                            DeltaUplate = DeltaUplate + Pay.amount
                            UplataTotal = UplataTotal + AvTip.UkupPay
                            UplataTips.Add(AvTip)

                        Next
                        If Rn.Odg.taxItems.Count > 0 Then
                            For Each Txx As OdgovorModel.TaxItem In Rn.Odg.taxItems
                                PDVUplat = PDVUplat + Txx.amount
                            Next
                        End If

                        ' An advance has no item lines. Its paid sum appears as one line named
                        ' Uplata Avansa with quantity 1, and the merge step later adds all such
                        ' lines together under that name.
                        Dim AvJed As New RacIzvModel
                        AvJed.Sifra = " "
                        AvJed.NazivArtikla = "Uplata Avansa"
                        AvJed.Kolicina = 1
                        AvJed.Ukup = DeltaUplate
                        AvJed.Vrednost = 0
                        IzlList.Add(AvJed)

                    End If
                End If

            Else
                If Rn.Rac.invoiceType = InvoiceType.Normal Then
                    'nije prodaja vec neki oblik storna, a tip je normalni dakle u pitanju je obicno storno
                    If Rn.Rac.items.Count > 0 Then
                        For Each Itm As Item In Rn.Rac.items
                            Dim Jed As New RacIzvModel
                            If String.IsNullOrEmpty(Itm.GTIN) Then
                                Jed.Sifra = " "
                            Else
                                Jed.Sifra = Itm.GTIN
                            End If

                            Jed.NazivArtikla = Itm.name
                            Jed.Kolicina = Itm.quantity
                            Jed.Ukup = Itm.totalAmount
                            Jed.Vrednost = 0
                            StornoUkup = StornoUkup + Itm.totalAmount
                            StornoList.Add(Jed)
                        Next
                    End If
                    If Rn.Odg.taxItems.Count > 0 Then
                        For Each Txx As OdgovorModel.TaxItem In Rn.Odg.taxItems
                            PDVRefund = PDVRefund + Txx.amount
                        Next
                    End If
                    If Rn.Rac.payment.Count > 0 Then
                        ' Refund payments go only into RefundTips and are not added to
                        ' UplataTotal, so they do not take part in the overpayment check.
                        For Each Pay As PaymentModel In Rn.Rac.payment
                            Dim Tip As New RacIzvPayModel
                            Tip.IdPay = Pay.paymentType
                            Tip.UkupPay = Pay.amount
                            Tip.NazivPay = WichPay(Pay.paymentType)
                            RefundTips.Add(Tip)
                        Next
                    End If

                ElseIf Rn.Rac.invoiceType = InvoiceType.Advance Or Rn.Rac.invoiceType = InvoiceType.ProForma Then
                    'tipa je avansni racun ili proforma
                    Dim DeltaRefund As Double = 0
                    ' Advance and proforma refunds also become one synthetic line, with the name
                    ' telling the two kinds apart. Their tax items are added to PDVRefund even
                    ' when the receipt has no payments.
                    If Rn.Rac.payment.Count > 0 Then
                        For Each Pay As PaymentModel In Rn.Rac.payment
                            Dim AvTip As New RacIzvPayModel
                            AvTip.IdPay = Pay.paymentType
                            AvTip.UkupPay = Pay.amount
                            AvTip.NazivPay = WichPay(Pay.paymentType)
                            DeltaRefund = DeltaRefund + Pay.amount
                            RefundTips.Add(AvTip)
                        Next
                        Dim AvJed As New RacIzvModel
                        AvJed.Sifra = " "
                        If Rn.Rac.invoiceType = InvoiceType.ProForma Then
                            AvJed.NazivArtikla = "Refundacija uplaćenih predračuna"
                        Else
                            AvJed.NazivArtikla = "Refundacija avansa"
                        End If

                        AvJed.Kolicina = 1
                        AvJed.Ukup = DeltaRefund
                        AvJed.Vrednost = 0
                        StornoUkup = StornoUkup + DeltaRefund
                        StornoList.Add(AvJed)
                    End If
                    If Rn.Odg.taxItems.Count > 0 Then
                        For Each Txx As OdgovorModel.TaxItem In Rn.Odg.taxItems
                            PDVRefund = PDVRefund + Txx.amount
                        Next
                    End If
                End If
            End If

        Next

        ' Both net figures are sales minus refunds: for example, 1000 sold and 150 refunded gives
        ' a Promet of 850.
        Promet = IzlUkup - StornoUkup
        PrometPDV = PDVUplat - PDVRefund
        Dim IzlMerged As List(Of RacIzvModel) = MergeRacIzv(IzlList)
        Dim StornoMerged As List(Of RacIzvModel) = MergeRacIzv(StornoList)
        Dim UplMerged As List(Of RacIzvPayModel) = MergeRacIzvPays(UplataTips)
        Dim RefMerged As List(Of RacIzvPayModel) = MergeRacIzvPays(RefundTips)

        ' When payments exceed sales, the excess is taken off the merged Gotovina line. For
        ' example, sales of 1000 paid with 700 Gotovina and 500 Kartica give a total of 1200, so
        ' Gotovina drops to 500. This runs before PazarAmount so the cash figure reflects the
        ' correction.
        If IzlUkup < UplataTotal Then
            If UplMerged.Count > 0 Then
                For Each UpTip As RacIzvPayModel In UplMerged
                    If UpTip.NazivPay = "Gotovina" Then
                        UpTip.UkupPay = UpTip.UkupPay - (UplataTotal - IzlUkup)
                    End If
                Next
            End If
        End If

        ' Pazar is rounded to two decimals, with halves rounded away from zero.
        Pazar = Math.Round(PazarAmount(UplMerged, RefMerged), 2, MidpointRounding.AwayFromZero)

        If IzlMerged.Count > 0 Then
            For Each Izl As RacIzvModel In IzlMerged
                If Izl.NazivArtikla = "Uplata Avansa" Then
                    Izl.Vrednost = Izl.Ukup
                Else
                    ' The unit price is derived from the merged totals: 3 pieces totalling 100
                    ' give 33.33. Synthetic advance lines keep their total as the value, since
                    ' their quantity only counts lines.
                    Izl.Vrednost = Math.Round(Izl.Ukup / Izl.Kolicina, 2, MidpointRounding.AwayFromZero)
                End If
            Next
        End If
        If StornoMerged.Count > 0 Then
            For Each Storn As RacIzvModel In StornoMerged
                If Storn.NazivArtikla = "Refundacija uplaćenih predračuna" Or Storn.NazivArtikla = "Refundacija avansa" Then
                    Storn.Vrednost = Storn.Ukup
                Else
                    Storn.Vrednost = Math.Round(Storn.Ukup / Storn.Kolicina, 2, MidpointRounding.AwayFromZero)
                End If

            Next
        End If

        Dim IzvestajReport As New IzvestajReport
        IzvestajReport.IzlazList = IzlMerged
        IzvestajReport.StornoList = StornoMerged
        IzvestajReport.UplataTips = UplMerged
        IzvestajReport.RefundTips = RefMerged
        IzvestajReport.IzlUkup = IzlUkup
        IzvestajReport.IzlPDV = PDVUplat
        IzvestajReport.StornUkup = StornoUkup
        IzvestajReport.StornPDV = PDVRefund
        IzvestajReport.Promet = Promet
        IzvestajReport.PrometPDV = PrometPDV
        IzvestajReport.Pazar = Pazar
        ' Dates are written as day.month.year with no leading zeros, so the fifth of March becomes
        ' 5.3 followed by the year.
        IzvestajReport.OdDate = OdDate.Day.ToString & "." & OdDate.Month.ToString & "." & OdDate.Year.ToString
        IzvestajReport.DoDate = DoDate.Day.ToString & "." & DoDate.Month.ToString & "." & DoDate.Year.ToString
        IzvestajReport.Show()
        ' The report window is opened before this form closes, and the report form now holds the
        ' merged lists.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lines with the same article name are merged into the first one seen, adding quantity and
    ''' total, and first-seen order is kept. The first instance is changed in place and keeps its
    ''' Sifra, so items with different GTINs but equal names become one line.
    ''' </summary>
    Private Function MergeRacIzv(Unmerged As List(Of RacIzvModel)) As List(Of RacIzvModel)
        Dim Merged As List(Of RacIzvModel) = New List(Of RacIzvModel)
        For Each Un As RacIzvModel In Unmerged
            If Merged.Count > 0 Then

                Dim Found As Boolean = False
                Dim Pos As Integer = -1
                For I = 0 To Merged.Count - 1
                    If Merged(I).NazivArtikla = Un.NazivArtikla Then
                        Found = True
                        Pos = I
                        Exit For
                    End If
                Next

                If Found Then
                    'vec smo ubacili ovaj artikl i potrebno je da mu uvecamo kolicinu i ukupan iznos
                    Merged(Pos).Kolicina += Un.Kolicina
                    Merged(Pos).Ukup += Un.Ukup
                Else
                    Merged.Add(Un)
                End If

            Else
                Merged.Add(Un)
            End If
        Next
        Return Merged
    End Function
    ''' <summary>
    ''' Payment lines are merged by IdPay, not by name, adding UkupPay into the first instance seen.
    ''' That instance is changed in place, so the object in the source list changes too.
    ''' </summary>
    Private Function MergeRacIzvPays(Unmerged As List(Of RacIzvPayModel)) As List(Of RacIzvPayModel)
        Dim Merged As List(Of RacIzvPayModel) = New List(Of RacIzvPayModel)
        For Each Un As RacIzvPayModel In Unmerged
            If Merged.Count > 0 Then

                Dim Found As Boolean = False
                Dim Pos As Integer = -1
                For I = 0 To Merged.Count - 1
                    If Merged(I).IdPay = Un.IdPay Then
                        Found = True
                        Pos = I
                        Exit For
                    End If
                Next

                If Found Then
                    'vec smo ubacili ovaj tip placanja i potrebno je da mu uvecamo ukupan iznos
                    Merged(Pos).UkupPay += Un.UkupPay

                Else
                    Merged.Add(Un)
                End If

            Else
                Merged.Add(Un)
            End If
        Next
        Return Merged
    End Function
    ''' <summary>
    ''' Only payment type 1 is counted: those payments minus those refunds, never below zero. For
    ''' example, 500 paid and 120 refunded gives 380, while 500 paid and 600 refunded gives 0.
    ''' </summary>
    Private Function PazarAmount(UplataTips As List(Of RacIzvPayModel), StornoTips As List(Of RacIzvPayModel)) As Double
        Dim Pazar As Double = 0
        For Each Up As RacIzvPayModel In UplataTips
            If Up.IdPay = 1 Then
                Pazar = Pazar + Up.UkupPay
            End If
        Next
        For Each Str As RacIzvPayModel In StornoTips
            If Str.IdPay = 1 Then
                'gotovina
                Pazar = Pazar - Str.UkupPay
            End If
        Next
        If Pazar < 0 Then Pazar = 0
        Return Pazar
    End Function
    ''' <summary>
    ''' Ids 0 to 6 map to display names, and any other id falls back to Gotovina. These names are
    ''' shown on the report, and MakeReport matches the text Gotovina when it corrects overpayments.
    ''' </summary>
    Private Function WichPay(Id As Integer) As String
        Dim RetVal As String = "Gotovina"

        If Id = 0 Then RetVal = "Drugi bezgotovinski"
        If Id = 1 Then RetVal = "Gotovina"
        If Id = 2 Then RetVal = "Kartica"
        If Id = 3 Then RetVal = "Ček"
        If Id = 4 Then RetVal = "Virman"
        If Id = 5 Then RetVal = "Vaučer"
        If Id = 6 Then RetVal = "Instant plaćanje"

        Return RetVal
    End Function
    ''' <summary>
    ''' Loads every receipt row whose DATUM lies in the window. Each row's SEND column is
    ''' deserialized as the request (RacunModel) and its RESPOND column as the response
    ''' (OdgovorModel). On no rows it returns an empty list. MakeReport also calls it to look up
    ''' linked advances, and each call overwrites TxtStatus.
    ''' </summary>
    Private Function ReadAndConvertFromDatabase(OdDate As Date, DoDate As Date) As List(Of IzvModel)
        Dim IzvList As List(Of IzvModel) = New List(Of IzvModel)

        Dim SQL As SQLControl = New SQLControl
        ' The date literals are written month first in #...# form, whatever the machine's culture.
        ' BETWEEN includes both ends, so a receipt stamped exactly 00:00:00 or 23:59:59 is in the
        ' range.
        Dim Query As String = "SELECT * FROM Racuni WHERE DATUM BETWEEN #"
        Query = Query & OdDate.Month & "/" & OdDate.Day & "/" & OdDate.Year & " " & OdDate.Hour & ":" & OdDate.Minute & ":" & OdDate.Second & "#" &
            " AND #" & DoDate.Month & "/" & DoDate.Day & "/" & DoDate.Year & " " & DoDate.Hour & ":" & DoDate.Minute & ":" & DoDate.Second & "#;"
        SQL.ExecQuery(Query)
        If SQL.RecordCount > 0 Then

            Me.TxtStatus.Text = Translate("Našli smo ", Nothing) & SQL.RecordCount.ToString() & Translate(" račun za izveštaj. Molim vas sačekajte dok završimo izveštaj", Nothing)

            For I = 0 To SQL.RecordCount - 1
                Dim Izv As IzvModel = New IzvModel
                Izv.Rac = New RacunModel
                Izv.Odg = New OdgovorModel

                Izv.Rac = JsonConvert.DeserializeObject(Of RacunModel)(SQL.DBDT.Rows(I).Item("SEND").ToString)
                Izv.Odg = JsonConvert.DeserializeObject(Of OdgovorModel)(SQL.DBDT.Rows(I).Item("RESPOND").ToString)
                IzvList.Add(Izv)
            Next

        Else
            ' With no rows, an empty SQL.Exc means the query ran but found nothing; otherwise the
            ' error text is shown instead.
            If SQL.Exc = "" Then
                Me.TxtStatus.Text = Translate("Nismo našli promet za zadati vremenski period.", Nothing)

            Else
                Me.TxtStatus.Text = SQL.Exc
            End If
        End If


        Return IzvList
    End Function

    Private Sub FromDateTimePicker_ValueChanged(sender As Object, e As EventArgs) Handles FromDateTimePicker.ValueChanged
        ' Moving From past To pulls To forward, and To can then never be set earlier than From.
        If Me.ToDateTimePicker.Value < Me.FromDateTimePicker.Value Then Me.ToDateTimePicker.Value = Me.FromDateTimePicker.Value
        Me.ToDateTimePicker.MinDate = Me.FromDateTimePicker.Value
    End Sub

    Private Sub ToDateTimePicker_ValueChanged(sender As Object, e As EventArgs) Handles ToDateTimePicker.ValueChanged
        ' Moving To before From pulls From back, and From's upper limit follows To. The two
        ' handlers together keep From no later than To.
        If Me.FromDateTimePicker.Value > Me.ToDateTimePicker.Value Then Me.FromDateTimePicker.Value = Me.ToDateTimePicker.Value
        Me.FromDateTimePicker.MaxDate = Me.ToDateTimePicker.Value

    End Sub
End Class
