' Shows a local report built from data that the caller puts into the public fields before the form
' loads. Load binds the four lists to named report datasets, turns the totals and date strings
' into report parameters, refreshes the viewer and applies the theme colours. Shown then sets the
' translated caption and button text. IzvModel is a plain pair of a RacunModel and an
' OdgovorModel.
Imports Microsoft.Reporting.WinForms

Public Class IzvestajReport
    Public IzlazList As List(Of RacIzvModel)
    Public StornoList As List(Of RacIzvModel)
    Public UplataTips As List(Of RacIzvPayModel)
    Public RefundTips As List(Of RacIzvPayModel)
    Public IzlUkup As Double
    Public IzlPDV As Double
    Public StornUkup As Double
    Public StornPDV As Double
    Public Promet As Double
    Public PrometPDV As Double
    Public DoDate As String
    Public OdDate As String
    Public Pazar As Double

    Private Sub IzvestajReport_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Each ReportDataSource name must match a dataset name in the report definition. The names
        ' don't follow the field names: StornoList is bound as "RefunUkup" and RefundTips as
        ' "StornoTip".
        Dim rsIzlazUkup As New ReportDataSource("IzlazUkup", IzlazList)
        ReportViewer.LocalReport.DataSources.Add(rsIzlazUkup)

        Dim rsStornoUkup As New ReportDataSource("RefunUkup", StornoList)
        ReportViewer.LocalReport.DataSources.Add(rsStornoUkup)

        Dim rsUplata As New ReportDataSource("IzlazTip", UplataTips)
        ReportViewer.LocalReport.DataSources.Add(rsUplata)

        Dim rsStorno As New ReportDataSource("StornoTip", RefundTips)
        ReportViewer.LocalReport.DataSources.Add(rsStorno)

        ' Amounts use the current culture's "n" format, so under en-US 1234.5 becomes "1,234.50".
        ' The turnover, turnover VAT and takings values also get " RSD" appended, giving "1,234.50
        ' RSD". The dates are passed on as the strings given.
        Dim paraList As New List(Of ReportParameter) From {
            New ReportParameter("OdDate", OdDate),
            New ReportParameter("DoDate", DoDate),
            New ReportParameter("IzUkup", IzlUkup.ToString("n")),
            New ReportParameter("IzUkupPDV", IzlPDV.ToString("n")),
            New ReportParameter("StornUkup", StornUkup.ToString("n")),
            New ReportParameter("StornPDV", StornPDV.ToString("n")),
            New ReportParameter("PrometUkup", Promet.ToString("n") & " RSD"),
            New ReportParameter("PrometPDV", PrometPDV.ToString("n") & " RSD"),
            New ReportParameter("Pazar", Pazar.ToString("n") & " RSD")
        }
        ReportViewer.LocalReport.SetParameters(paraList)

        ' Data sources and parameters are all set before the refresh so that the render uses them.
        ReportViewer.RefreshReport()
        ReportViewer.RefreshReport()
        ReportViewer.RefreshReport()
        ReportViewer.RefreshReport()

        Me.BackColor = AppSettings.MainBackgrColor
        Me.ForeColor = AppSettings.MainForeColor
        Me.BtnClose.BackColor = AppSettings.ButtonBackColor
        Me.BtnClose.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor
    End Sub
    Private Sub IzvestajReport_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Text = TextConversion.Translate("Izveštaj", Nothing) & " (Report)"
        Me.BtnClose.Text = TextConversion.Translate("Odustani", Nothing)

    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
End Class
Public Class IzvModel
    Public Property Rac As RacunModel
    Public Property Odg As OdgovorModel
End Class
