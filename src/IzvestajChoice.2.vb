' Lets the user choose between a report for today and one for a typed day range, then loads the
' stored invoices for that range, totals them and opens an IzvestajReport window with the results.
' Shown translates the captions and fills all six date boxes with today's date. BtnOk_Click checks
' the boxes through DatumsGood, builds a range from 00:00:00 to 23:59:59 and calls
' ReadAndConvertFromDatabase, which turns each Racuni row's SEND and RESPOND JSON into an IzvModel
' pair. MakeReport sorts those pairs into sale and storno lines and payments, merges them by name
' or payment id, computes the totals and Pazar, hands everything to the report and closes this
' form. The key handlers accept only digits in the date boxes and move focus forward as each box
' fills.
Imports Newtonsoft.Json
Imports System.Text.RegularExpressions

Public Class IzvestajChoice

    ''' <summary>
    ''' Closing here builds no report and leaves nothing behind.
    ''' </summary>
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each caption and tooltip goes through TextConversion.Translate before display, so the
    ''' Serbian literals here are what that method receives.
    ''' </summary>
    Private Sub IzvestajChoice_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        SetColors()
        Me.Text = TextConversion.Translate("Izveštaj", vbNullString)
        TitleLabel.Text = TextConversion.Translate("Izveštaj", vbNullString)
        IzvChoice.Text = TextConversion.Translate("Tip izveštaja", vbNullString)
        RBDanas.Text = TextConversion.Translate("Današnji", vbNullString)
        RBDatum.Text = TextConversion.Translate("Periodični", vbNullString)
        FromLabel.Text = TextConversion.Translate("Od", vbNullString)
        ToLabel.Text = TextConversion.Translate("Do", vbNullString)
        MonthLabel.Text = TextConversion.Translate("Mesec", vbNullString)
        DayLabel.Text = TextConversion.Translate("Dan", vbNullString)
        YearLabel.Text = TextConversion.Translate("Godina", vbNullString)
        BtnOk.Text = TextConversion.Translate("Izrada", vbNullString)
        BtnClose.Text = TextConversion.Translate("Odustani", vbNullString)
        ToolTip.SetToolTip(RBDanas, TextConversion.Translate("Napravi izveštaj o danas izdatim računima", vbNullString))
        ToolTip.SetToolTip(RBDatum, TextConversion.Translate("Uradi izveštaj za zadati period", vbNullString))
        ToolTip.SetToolTip(BtnOk, TextConversion.Translate("Formiraj i prikaži izveštaj po zadatim kriterijumima", vbNullString))
        ToolTip.SetToolTip(BtnClose, TextConversion.Translate("Zatvori prozor", vbNullString))
        ' Both the From and To boxes start at today's date, so switching to RBDatum without
        ' editing gives a one-day period matching today's report. Day and month are written
        ' without padding, for example 5 rather than 05.
        Dim dta As DateTime = DateTime.Now
        TxtDoDan.Text = dta.Day.ToString
        TxtOdDan.Text = dta.Day.ToString
        TxtDoMesec.Text = dta.Month.ToString
        TxtOdMesec.Text = dta.Month.ToString
        TxtOdGodina.Text = dta.Year.ToString
        TxtDoGodina.Text = dta.Year.ToString
        ' Date entry stays locked until RBDatum is checked; only RBDatum_CheckedChanged turns the
        ' panel back on.
        PanelDatums.Enabled = False
        BtnOk.Focus()
    End Sub
    ''' <summary>
    ''' Colors come from AppSettings. The buttons also get a hover color through FlatAppearance.
    ''' </summary>
    Private Sub SetColors()
        Me.BackColor = AppSettings.WorkPanelColor
        PanelTop.BackColor = AppSettings.MainBackgrColor
        PanelBtns.BackColor = AppSettings.MainBackgrColor
        BtnOk.BackColor = AppSettings.ButtonBackColor
        BtnOk.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
        BtnClose.BackColor = AppSettings.ButtonBackColor
        BtnClose.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
    End Sub

    ''' <summary>
    ''' Only the newly checked button acts, so the unchecked event of the other radio button changes
    ''' nothing.
    ''' </summary>
    Private Sub RBDanas_CheckedChanged(sender As Object, e As EventArgs) Handles RBDanas.CheckedChanged
        If RBDanas.Checked = True Then
            PanelDatums.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Focusing TxtOdDan lets the user type the start day at once; its KeyUp handler then chains
    ''' focus through the other five boxes.
    ''' </summary>
    Private Sub RBDatum_CheckedChanged(sender As Object, e As EventArgs) Handles RBDatum.CheckedChanged
        If RBDatum.Checked = True Then
            PanelDatums.Enabled = True
            TxtOdDan.Focus()
        End If
    End Sub

    ''' <summary>
    ''' ReportList starts empty, so when DatumsGood fails the Count check below skips MakeReport and
    ''' the form stays open with the faulty boxes tinted pink.
    ''' </summary>
    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Dim OdDate As DateTime
        Dim DoDate As DateTime
        Dim ReportList As New List(Of IzvModel)

        If RBDanas.Checked = True Then
            Dim dta As DateTime = DateTime.Now
            ' Today's range runs from 00:00:00 to 23:59:59, the same bounds used for a custom
            ' period.
            OdDate = New DateTime(dta.Year, dta.Month, dta.Day, 0, 0, 0)
            DoDate = New DateTime(dta.Year, dta.Month, dta.Day, 23, 59, 59)
            ReportList = ReadAndConvertFromDatabase(OdDate, DoDate)

        Else
            If DatumsGood() = True Then
                ' DatumsGood has already built these same dates from these boxes without an
                ' exception, so the conversions here get non-empty digit text that forms real
                ' dates.
                OdDate = New DateTime(CInt(TxtOdGodina.Text), CInt(TxtOdMesec.Text), CInt(TxtOdDan.Text), 0, 0, 0)
                ' The 23:59:59 end makes the To day inclusive: From day 1 to day 3 of one month
                ' covers three whole days.
                DoDate = New DateTime(CInt(TxtDoGodina.Text), CInt(TxtDoMesec.Text), CInt(TxtDoDan.Text), 23, 59, 59)
                ReportList = ReadAndConvertFromDatabase(OdDate, DoDate)

            End If

        End If


        ' An empty result leaves this form open. That covers no matching rows, a query error or
        ' failed validation, and in the first two cases TxtStatus already shows the reason.
        If ReportList.Count > 0 Then
            MakeReport(ReportList, OdDate, DoDate)
        End If
    End Sub

    ''' <summary>
    ''' Makes one pass over the invoices and splits them on transactionType and invoiceType. A
    ''' Normal sale adds its items, taxes and payments. An Advance sale adds one line for its paid
    ''' amount. Every other transaction type is treated as storno and fills the refund side. Lines
    ''' and payments are merged only after all the totals are summed.
    ''' </summary>
    Private Sub MakeReport(Racuns As List(Of IzvModel), OdDate As DateTime, DoDate As DateTime)
        Dim IzlazList As New List(Of RacIzvModel)
        Dim StornoList As New List(Of RacIzvModel)
        Dim UplataTips As New List(Of RacIzvPayModel)
        Dim RefundTips As New List(Of RacIzvPayModel)
        ' IzlUkup and IzlPDV total the sale side, StornUkup and StornPDV the storno side.
        ' UplataTotal sums sale payments only and drives the change adjustment further down.
        Dim IzlUkup As Double = 0.0
        Dim IzlPDV As Double = 0.0
        Dim StornUkup As Double = 0.0
        Dim StornPDV As Double = 0.0
        Dim Promet As Double
        Dim PrometPDV As Double
        Dim Pazar As Double
        Dim UplataTotal As Double = 0.0


        For Each rac In Racuns
            ' Any transaction type other than Sale falls to the Else branch and is counted as
            ' storno.
            If rac.Rac.transactionType = TransactionType.Sale Then
                If rac.Rac.invoiceType = InvoiceType.Normal Then
                    ' A Normal sale that names a reference document settles an earlier advance.
                    ' That advance's tax amounts are subtracted from IzlPDV, offsetting what the
                    ' Advance branch adds when it counts an advance.
                    If String.IsNullOrEmpty(rac.Rac.referentDocumentNumber) = False Then
                        If String.IsNullOrEmpty(rac.Rac.referentDocumentDT) = False Then
                            Try
                                ' The referenced invoice is found by querying the whole day of
                                ' referentDocumentDT again and matching the response's
                                ' invoiceNumber. Any exception from the parse or the lookup is
                                ' caught and only skips this deduction. The lookup also rewrites
                                ' TxtStatus, because ReadAndConvertFromDatabase sets it on every
                                ' call.
                                Dim res As DateTime = DateTime.Parse(rac.Rac.referentDocumentDT)
                                Dim resOD As DateTime = New DateTime(res.Year, res.Month, res.Day, 0, 0, 0)
                                Dim resDO As DateTime = New DateTime(res.Year, res.Month, res.Day, 23, 59, 59)
                                Dim avansList As New List(Of IzvModel)
                                avansList = ReadAndConvertFromDatabase(resOD, resDO)
                                If avansList.Count > 0 Then
                                    For Each avrac In avansList
                                        If avrac.Odg.invoiceNumber = rac.Rac.referentDocumentNumber Then
                                            ' Only an Advance invoice with that number is
                                            ' deducted; other invoice types sharing the number are
                                            ' ignored.
                                            If avrac.Rac.invoiceType = InvoiceType.Advance Then
                                                If avrac.Odg.taxItems.Count > 0 Then
                                                    For Each tax In avrac.Odg.taxItems
                                                        IzlPDV -= tax.amount
                                                    Next
                                                End If
                                            End If
                                        End If

                                    Next
                                End If

                            Catch ex As Exception

                            End Try
                        End If
                    End If

                    ' Each item becomes its own line here, and repeats are combined later by name
                    ' in MergeRacIzv. Vrednost stays 0 until the unit price is computed after
                    ' merging.
                    If rac.Rac.items.Count > 0 Then
                        For Each itm In rac.Rac.items
                            Dim Riz As New RacIzvModel
                            ' A missing GTIN is stored as a single space instead of an empty
                            ' value.
                            If String.IsNullOrEmpty(itm.GTIN) = True Then
                                Riz.Sifra = " "
                            Else
                                Riz.Sifra = itm.GTIN
                            End If
                            Riz.NazivArtikla = itm.name
                            Riz.Kolicina = itm.quantity
                            Riz.Ukup = itm.totalAmount
                            Riz.Vrednost = 0.0
                            IzlUkup += itm.totalAmount
                            IzlazList.Add(Riz)
                        Next
                    End If

                    ' Tax amounts are read from the response object Odg, not from the request Rac.
                    If rac.Odg.taxItems.Count > 0 Then
                        For Each tax In rac.Odg.taxItems
                            IzlPDV += tax.amount
                        Next
                    End If

                    ' Payment names come from WichPay. Entries of the same paymentType are summed
                    ' later in MergeRacIzvPays.
                    If rac.Rac.payment.Count > 0 Then
                        For Each pay In rac.Rac.payment
                            Dim payRiz As New RacIzvPayModel
                            payRiz.IdPay = pay.paymentType
                            payRiz.UkupPay = pay.amount
                            payRiz.NazivPay = WichPay(pay.paymentType)
                            UplataTips.Add(payRiz)
                            UplataTotal += payRiz.UkupPay
                        Next
                    End If

                ElseIf rac.Rac.invoiceType = InvoiceType.Advance Then
                    ' An advance has no item lines, so its paid amount becomes one synthetic
                    ' "Uplata Avansa" line with Kolicina 1. The same amount goes into both IzlUkup
                    ' and UplataTotal, so an advance alone never triggers the change adjustment.
                    Dim advPays As Double = 0
                    If rac.Rac.payment.Count > 0 Then
                        For Each pay In rac.Rac.payment
                            Dim payRiz As New RacIzvPayModel
                            payRiz.IdPay = pay.paymentType
                            payRiz.UkupPay = pay.amount
                            payRiz.NazivPay = WichPay(pay.paymentType)
                            IzlUkup += pay.amount
                            advPays += pay.amount
                            UplataTotal += payRiz.UkupPay
                            UplataTips.Add(payRiz)
                        Next

                        ' Tax and the synthetic line are added only when the advance has at least
                        ' one payment; an advance with no payments adds nothing at all.
                        If rac.Odg.taxItems.Count > 0 Then
                            For Each tax In rac.Odg.taxItems
                                IzlPDV += tax.amount
                            Next
                        End If

                        Dim Riz As New RacIzvModel
                        Riz.Sifra = " "
                        Riz.NazivArtikla = "Uplata Avansa"
                        Riz.Kolicina = 1
                        Riz.Ukup = advPays
                        Riz.Vrednost = 0.0
                        IzlazList.Add(Riz)
                    End If

                End If

            Else    'Storno
                ' A Normal storno mirrors a Normal sale, but its payments go to RefundTips and are
                ' kept out of UplataTotal.
                If rac.Rac.invoiceType = InvoiceType.Normal Then
                    If rac.Rac.items.Count > 0 Then
                        For Each itm In rac.Rac.items
                            Dim Riz As New RacIzvModel
                            If String.IsNullOrEmpty(itm.GTIN) = True Then
                                Riz.Sifra = " "
                            Else
                                Riz.Sifra = itm.GTIN
                            End If
                            Riz.NazivArtikla = itm.name
                            Riz.Kolicina = itm.quantity
                            Riz.Ukup = itm.totalAmount
                            Riz.Vrednost = 0.0
                            StornUkup += itm.totalAmount
                            StornoList.Add(Riz)
                        Next
                    End If

                    If rac.Odg.taxItems.Count > 0 Then
                        For Each tax In rac.Odg.taxItems
                            StornPDV += tax.amount
                        Next
                    End If

                    If rac.Rac.payment.Count > 0 Then
                        For Each pay In rac.Rac.payment
                            Dim payRiz As New RacIzvPayModel
                            payRiz.IdPay = pay.paymentType
                            payRiz.UkupPay = pay.amount
                            payRiz.NazivPay = WichPay(pay.paymentType)
                            RefundTips.Add(payRiz)
                        Next
                    End If



                ElseIf rac.Rac.invoiceType = InvoiceType.Advance Or rac.Rac.invoiceType = InvoiceType.ProForma Then
                    ' Each Advance or ProForma storno collapses into one refund line named by its
                    ' type. MergeRacIzv then sums all ProForma refunds into one line and all
                    ' advance refunds into another. The names set here must match the strings
                    ' checked further down when Vrednost is set.
                    Dim advPays As Double = 0
                    If rac.Rac.payment.Count > 0 Then
                        For Each pay In rac.Rac.payment
                            Dim payRiz As New RacIzvPayModel
                            payRiz.IdPay = pay.paymentType
                            payRiz.UkupPay = pay.amount
                            payRiz.NazivPay = WichPay(pay.paymentType)
                            advPays += pay.amount
                            RefundTips.Add(payRiz)
                        Next

                        Dim Riz As New RacIzvModel
                        Riz.Sifra = " "
                        If rac.Rac.invoiceType = InvoiceType.ProForma Then
                            Riz.NazivArtikla = "Refundacija uplaćenih predračuna"
                        Else
                            Riz.NazivArtikla = "Refundacija avansa"
                        End If
                        Riz.Kolicina = 1
                        Riz.Ukup = advPays
                        Riz.Vrednost = 0.0
                        StornUkup += advPays
                        StornoList.Add(Riz)
                    End If

                    ' Unlike the sale Advance branch, this tax is added even when the invoice has
                    ' no payments.
                    If rac.Odg.taxItems.Count > 0 Then
                        For Each tax In rac.Odg.taxItems
                            StornPDV += tax.amount
                        Next
                    End If
                End If
            End If
        Next

        ' Net figures are sale totals minus storno totals: sales of 1200 and storno of 200 give
        ' Promet 1000.
        Promet = IzlUkup - StornUkup
        PrometPDV = IzlPDV - StornPDV

        ' Merging runs after all totals are summed, so IzlUkup and the other totals come from the
        ' unmerged values.
        Dim MergedIzlist = MergeRacIzv(IzlazList)
        Dim MergedStorno = MergeRacIzv(StornoList)
        Dim MergedUplatas = MergeRacIzvPays(UplataTips)
        Dim MergedRefunds = MergeRacIzvPays(RefundTips)

        ' Sale payments can exceed the sales total when the customer hands over more than the
        ' bill. The difference is then taken off every merged entry named "Gotovina". For example,
        ' with IzlUkup 950 and UplataTotal 1000, the cash entry drops by 50. This must run after
        ' MergeRacIzvPays and before PazarAmount, because Pazar is read from these adjusted
        ' entries.
        If IzlUkup < UplataTotal Then
            'treba oduzeti klincine
            If MergedUplatas.Count > 0 Then
                For Each itm In MergedUplatas
                    If itm.NazivPay = "Gotovina" Then
                        ' Only entries whose NazivPay is exactly "Gotovina" are reduced. Through
                        ' WichPay's fallback, that can include unknown payment ids as well as id
                        ' 1.
                        itm.UkupPay = itm.UkupPay - (UplataTotal - IzlUkup)
                    End If
                Next
            End If
        End If

        ' PazarAmount gets the adjusted payment entries. The result is rounded to two decimals
        ' with midpoints away from zero, so 10.125 becomes 10.13.
        Pazar = Math.Round(PazarAmount(MergedUplatas, MergedRefunds), 2, MidpointRounding.AwayFromZero)

        ' The unit price is computed after merging, so it is summed Ukup over summed Kolicina. For
        ' example, lines of 2 at 300 and 1 at 150 merge to 3 and 450, giving Vrednost 150. "Uplata
        ' Avansa" shows its whole amount instead, because its Kolicina counts advance invoices,
        ' not goods.
        If MergedIzlist.Count > 0 Then
            For Each rac In MergedIzlist
                If rac.NazivArtikla = "Uplata Avansa" Then
                    rac.Vrednost = rac.Ukup
                    Continue For
                End If

                rac.Vrednost = Math.Round(rac.Ukup / rac.Kolicina, 2, MidpointRounding.AwayFromZero)
            Next
        End If

        ' The refund lines are skipped for the same reason as above; their names must equal the
        ' ones assigned in the storno branch.
        If MergedStorno.Count > 0 Then
            For Each rac In MergedStorno
                If rac.NazivArtikla = "Refundacija uplaćenih predračuna" Or rac.NazivArtikla = "Refundacija avansa" Then
                    rac.Vrednost = rac.Ukup
                    Continue For
                End If

                rac.Vrednost = Math.Round(rac.Ukup / rac.Kolicina, 2, MidpointRounding.AwayFromZero)
            Next
        End If

        ' The report receives the merged lists and the unmerged totals.
        Dim IzvRep As New IzvestajReport
        IzvRep.IzlazList = MergedIzlist
        IzvRep.StornoList = MergedStorno
        IzvRep.UplataTips = MergedUplatas
        IzvRep.RefundTips = MergedRefunds
        IzvRep.IzlUkup = IzlUkup
        IzvRep.IzlPDV = IzlPDV
        IzvRep.StornUkup = StornUkup
        IzvRep.StornPDV = StornPDV
        IzvRep.Promet = Promet
        IzvRep.PrometPDV = PrometPDV
        IzvRep.Pazar = Pazar
        ' Dates are written day.month.year without padding, so day 5 of month 3 begins "5.3.".
        IzvRep.OdDate = OdDate.Day.ToString + "." + OdDate.Month.ToString + "." + OdDate.Year.ToString
        IzvRep.DoDate = DoDate.Day.ToString + "." + DoDate.Month.ToString + "." + DoDate.Year.ToString

        ' The report opens non-modally and this form closes; apart from BtnClose, this is the only
        ' path that closes it.
        IzvRep.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' The first entry with a given NazivArtikla keeps its place, and later entries with the same
    ''' name add their Kolicina and Ukup to it.
    ''' </summary>
    Private Function MergeRacIzv(Unmerged As List(Of RacIzvModel)) As List(Of RacIzvModel)
        Dim retList As New List(Of RacIzvModel)
        For Each rac In Unmerged
            If retList.Count > 0 Then
                Dim dospio As Boolean = False
                Dim FoundAt As Integer = -1
                For i = 0 To retList.Count - 1
                    If retList(i).NazivArtikla = rac.NazivArtikla Then
                        dospio = True
                        FoundAt = i
                        Exit For
                    End If
                Next

                ' Matching compares names as whole strings. Two items with the same name but
                ' different GTINs therefore merge into one line that keeps the first entry's
                ' Sifra.
                If dospio = True Then
                    retList(FoundAt).Kolicina += rac.Kolicina
                    retList(FoundAt).Ukup += rac.Ukup
                Else
                    retList.Add(rac)
                End If
            Else
                retList.Add(rac)
            End If
        Next

        Return retList
    End Function

    ''' <summary>
    ''' Works like MergeRacIzv but is keyed on IdPay, and only UkupPay is summed, so the first
    ''' entry's NazivPay is kept. For example, payments of 500 and 300 with IdPay 1 merge into one
    ''' entry of 800.
    ''' </summary>
    Private Function MergeRacIzvPays(Unmerged As List(Of RacIzvPayModel)) As List(Of RacIzvPayModel)
        Dim retList As New List(Of RacIzvPayModel)
        For Each pay In Unmerged
            If retList.Count > 0 Then
                Dim dospio As Boolean = False
                Dim FoundAt As Integer = -1
                For i = 0 To retList.Count - 1
                    If retList(i).IdPay = pay.IdPay Then
                        dospio = True
                        FoundAt = i
                        Exit For
                    End If
                Next

                If dospio = True Then
                    retList(FoundAt).UkupPay += pay.UkupPay
                Else
                    retList.Add(pay)
                End If
            Else
                retList.Add(pay)
            End If
        Next

        Return retList
    End Function

    ''' <summary>
    ''' Counts only IdPay 1: cash received on sales minus cash refunded, floored at zero. For
    ''' example, 800 received and 1000 refunded give 0, not -200.
    ''' </summary>
    Private Function PazarAmount(UplataTips As List(Of RacIzvPayModel), StornoTips As List(Of RacIzvPayModel)) As Double
        Dim Pazar As Double = 0.0

        For Each pay In UplataTips
            If pay.IdPay = 1 Then
                Pazar += pay.UkupPay
            End If
        Next

        For Each pay In StornoTips
            If pay.IdPay = 1 Then
                Pazar -= pay.UkupPay
            End If
        Next

        If Pazar < 0.0 Then Pazar = 0.0

        Return Pazar
    End Function

    ''' <summary>
    ''' Unknown ids fall back to "Gotovina" while IdPay keeps the original id. Such entries are
    ''' therefore reduced by the change adjustment, which checks NazivPay, but not counted by
    ''' PazarAmount, which checks IdPay.
    ''' </summary>
    Private Function WichPay(Id As Integer) As String
        Dim ret As String = "Gotovina"
        If Id = 0 Then ret = "Drugi bezgotovinski"
        If Id = 1 Then ret = "Gotovina"
        If Id = 2 Then ret = "Kartica"
        If Id = 3 Then ret = "Ček"
        If Id = 4 Then ret = "Virman"
        If Id = 5 Then ret = "Vaučer"
        If Id = 6 Then ret = "Instant plaćanje"
        Return ret
    End Function

    ''' <summary>
    ''' Builds a query with #-delimited date literals in month/day/year order from plain integers,
    ''' so the text does not depend on the machine's culture. BETWEEN includes both ends, which is
    ''' why the callers pass 00:00:00 and 23:59:59.
    ''' </summary>
    Private Function ReadAndConvertFromDatabase(OdDate As DateTime, DoDate As DateTime) As List(Of IzvModel)
        Dim RetList As New List(Of IzvModel)

        Dim sel As New SQLControl
        Dim selquery As String = "SELECT * FROM Racuni WHERE DATUM BETWEEN #"
        selquery += OdDate.Month & "/" & OdDate.Day & "/" & OdDate.Year & " " & OdDate.Hour & ":" & OdDate.Minute & ":" & OdDate.Second & "#" & " AND #" & DoDate.Month & "/" & DoDate.Day & "/" & DoDate.Year & " " & DoDate.Hour & ":" & DoDate.Minute & ":" & DoDate.Second & "#" & ";"
        sel.ExecQuery(selquery)
        ' Each row's SEND column holds the request JSON and its RESPOND column the response JSON.
        ' Newtonsoft deserializes them into RacunModel and OdgovorModel, and the two New objects
        ' just before are replaced by the results.
        If sel.RecordCount > 0 Then
            ' The status line shows how many rows were found while the report is being built.
            TxtStatus.Text = TextConversion.Translate("Našli smo ", vbNullString) + sel.RecordCount.ToString + TextConversion.Translate(" račun za izveštaj. Molim vas sačekajte dok završimo izveštaj", vbNullString)
            For i = 0 To sel.RecordCount - 1
                Dim newRac As New IzvModel
                newRac.Rac = New RacunModel
                newRac.Odg = New OdgovorModel
                newRac.Rac = JsonConvert.DeserializeObject(Of RacunModel)(sel.DBDT(i)("SEND").ToString)
                newRac.Odg = JsonConvert.DeserializeObject(Of OdgovorModel)(sel.DBDT(i)("RESPOND").ToString)
                RetList.Add(newRac)
            Next
        Else
            ' An empty Exception text means the query ran and matched nothing; otherwise the error
            ' text is shown as it is.
            If sel.Exception = "" Then
                TxtStatus.Text = TextConversion.Translate("Nismo našli promet za zadati vremenski period.", vbNullString)
            Else
                TxtStatus.Text = sel.Exception
            End If

        End If

        Return RetList
    End Function

    ''' <summary>
    ''' Checks the boxes in order: From day, month and year, then To day, month and year. The first
    ''' empty box, or a year shorter than four characters, is tinted pink and focused, and the check
    ''' stops there. The six values are then turned into dates: an impossible combination such as
    ''' day 31 of month 4 throws, and all six boxes are tinted. The TextChanged handlers clear the
    ''' tint once the user edits a box.
    ''' </summary>
    Private Function DatumsGood() As Boolean
        If TxtOdDan.Text = "" Then
            TxtOdDan.BackColor = Color.Pink
            TxtOdDan.Focus()
            Return False
        End If

        If TxtOdMesec.Text = "" Then
            TxtOdMesec.BackColor = Color.Pink
            TxtOdMesec.Focus()
            Return False
        End If

        If TxtOdGodina.Text = "" Or TxtOdGodina.Text.Length < 4 Then
            TxtOdGodina.BackColor = Color.Pink
            TxtOdGodina.Focus()
            Return False
        End If

        If TxtDoDan.Text = "" Then
            TxtDoDan.BackColor = Color.Pink
            TxtDoDan.Focus()
            Return False
        End If

        If TxtDoMesec.Text = "" Then
            TxtDoMesec.BackColor = Color.Pink
            TxtDoMesec.Focus()
            Return False
        End If

        If TxtDoGodina.Text = "" Or TxtDoGodina.Text.Length < 4 Then
            TxtDoGodina.BackColor = Color.Pink
            TxtDoGodina.Focus()
            Return False
        End If

        Try
            Dim test1 As New DateTime(CInt(TxtOdGodina.Text), CInt(TxtOdMesec.Text), CInt(TxtOdDan.Text))
            Dim test2 As New DateTime(CInt(TxtDoGodina.Text), CInt(TxtDoMesec.Text), CInt(TxtDoDan.Text))
            ' Both dates carry no time, so the same day at both ends passes; only a From date
            ' later than the To date fails, and only the To boxes are tinted.
            If DateTime.Compare(test1, test2) > 0 Then
                TxtDoDan.BackColor = Color.Pink
                TxtDoMesec.BackColor = Color.Pink
                TxtDoGodina.BackColor = Color.Pink
                TxtDoDan.Focus()
                Return False
            End If
        Catch ex As Exception
            TxtOdDan.BackColor = Color.Pink
            TxtOdMesec.BackColor = Color.Pink
            TxtOdGodina.BackColor = Color.Pink
            TxtDoDan.BackColor = Color.Pink
            TxtDoMesec.BackColor = Color.Pink
            TxtDoGodina.BackColor = Color.Pink
            TxtOdDan.Focus()
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Enter moves focus to the next box. Any character other than Backspace that is not a single
    ''' digit is dropped through e.Handled, and Enter is dropped the same way after moving focus.
    ''' Keys.Enter and Keys.Back match the Asc codes of carriage return and backspace.
    ''' </summary>
    Private Sub TxtOdDan_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtOdDan.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            TxtOdMesec.Focus()
        End If
        Dim r As New Regex("[0-9]")
        If Not Asc(e.KeyChar) = Keys.Back Then
            If Not r.Matches(e.KeyChar.ToString).Count = 1 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Focus jumps on at two characters. Because KeyUp fires for any key, a box already holding two
    ''' digits also passes focus on when, for example, an arrow key is released in it.
    ''' </summary>
    Private Sub TxtOdDan_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtOdDan.KeyUp
        If TxtOdDan.Text.Length = 2 Then
            TxtOdMesec.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same digit filter as the day box; Enter passes focus to the From year.
    ''' </summary>
    Private Sub TxtOdMesec_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtOdMesec.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            TxtOdGodina.Focus()
        End If
        Dim r As New Regex("[0-9]")
        If Not Asc(e.KeyChar) = Keys.Back Then
            If Not r.Matches(e.KeyChar.ToString).Count = 1 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TxtOdMesec_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtOdMesec.KeyUp
        If TxtOdMesec.Text.Length = 2 Then
            TxtOdGodina.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The year box passes focus to the To day, closing the From group.
    ''' </summary>
    Private Sub TxtOdGodina_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtOdGodina.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            TxtDoDan.Focus()
        End If
        Dim r As New Regex("[0-9]")
        If Not Asc(e.KeyChar) = Keys.Back Then
            If Not r.Matches(e.KeyChar.ToString).Count = 1 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Years move on at four characters, matching the minimum length DatumsGood requires.
    ''' </summary>
    Private Sub TxtOdGodina_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtOdGodina.KeyUp
        If TxtOdGodina.Text.Length = 4 Then
            TxtDoDan.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same digit filter; Enter passes focus to the To month.
    ''' </summary>
    Private Sub TxtDoDan_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtDoDan.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            TxtDoMesec.Focus()
        End If
        Dim r As New Regex("[0-9]")
        If Not Asc(e.KeyChar) = Keys.Back Then
            If Not r.Matches(e.KeyChar.ToString).Count = 1 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TxtDoDan_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtDoDan.KeyUp
        If TxtDoDan.Text.Length = 2 Then
            TxtDoMesec.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same digit filter; Enter passes focus to the To year.
    ''' </summary>
    Private Sub TxtDoMesec_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtDoMesec.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            TxtDoGodina.Focus()
        End If
        Dim r As New Regex("[0-9]")
        If Not Asc(e.KeyChar) = Keys.Back Then
            If Not r.Matches(e.KeyChar.ToString).Count = 1 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TxtDoMesec_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtDoMesec.KeyUp
        If TxtDoMesec.Text.Length = 2 Then
            TxtDoGodina.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The last box sends focus to BtnOk, so Enter after the To year leaves the user one keypress
    ''' from building the report.
    ''' </summary>
    Private Sub TxtDoGodina_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtDoGodina.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            BtnOk.Focus()
        End If
        Dim r As New Regex("[0-9]")
        If Not Asc(e.KeyChar) = Keys.Back Then
            If Not r.Matches(e.KeyChar.ToString).Count = 1 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Four year digits also move focus to BtnOk.
    ''' </summary>
    Private Sub TxtDoGodina_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtDoGodina.KeyUp
        If TxtDoGodina.Text.Length = 4 Then
            BtnOk.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Any edit resets the pink tint DatumsGood applied; the same holds for the five handlers
    ''' below.
    ''' </summary>
    Private Sub TxtOdDan_TextChanged(sender As Object, e As EventArgs) Handles TxtOdDan.TextChanged
        TxtOdDan.BackColor = Color.White
    End Sub

    Private Sub TxtOdMesec_TextChanged(sender As Object, e As EventArgs) Handles TxtOdMesec.TextChanged
        TxtOdMesec.BackColor = Color.White
    End Sub

    Private Sub TxtOdGodina_TextChanged(sender As Object, e As EventArgs) Handles TxtOdGodina.TextChanged
        TxtOdGodina.BackColor = Color.White
    End Sub

    Private Sub TxtDoDan_TextChanged(sender As Object, e As EventArgs) Handles TxtDoDan.TextChanged
        TxtDoDan.BackColor = Color.White
    End Sub

    Private Sub TxtDoMesec_TextChanged(sender As Object, e As EventArgs) Handles TxtDoMesec.TextChanged
        TxtDoMesec.BackColor = Color.White
    End Sub

    Private Sub TxtDoGodina_TextChanged(sender As Object, e As EventArgs) Handles TxtDoGodina.TextChanged
        TxtDoGodina.BackColor = Color.White
    End Sub
End Class
