' STAND-IN for Microsoft's ReportViewer (Microsoft.Reporting.WinForms), a report renderer that no
' package registry reached here serves. It reads no .rdlc: RefreshReport shows, in the control,
' each parameter with its value and each data source as a plain table of its rows' properties, so
' that a report's figures can be read on the screen. Only the members IzvestajReport uses are here.
Imports System.Collections
Imports System.Text

Namespace Global.Microsoft.Reporting.WinForms

    Public Class ReportViewer
        Inherits UserControl

        Public ReadOnly Property LocalReport As New LocalReport
        Public ReadOnly Property ServerReport As New ServerReport
        Private ReadOnly View As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both,
            .Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 9), .WordWrap = False}

        Public Sub New()
            Controls.Add(View)
        End Sub

        Public Sub RefreshReport()
            Dim text As New StringBuilder
            For Each parameter In LocalReport.Parameters
                text.AppendLine(parameter.Name & ": " & parameter.Value)
            Next
            For Each source In LocalReport.DataSources
                text.AppendLine().AppendLine("[" & source.Name & "]")
                For Each row In CType(source.Value, IEnumerable)
                    text.AppendLine(String.Join(" | ", row.GetType().GetProperties().Select(Function(p) p.Name & ": " & Convert.ToString(p.GetValue(row)))))
                Next
            Next
            View.Text = text.ToString()
        End Sub
    End Class

    Public Class LocalReport
        Public Property ReportEmbeddedResource As String
        Public Property ReportPath As String
        Public ReadOnly Property DataSources As New List(Of ReportDataSource)
        Friend ReadOnly Parameters As New List(Of ReportParameter)

        Public Sub SetParameters(parameters As IEnumerable(Of ReportParameter))
            Me.Parameters.AddRange(parameters)
        End Sub
    End Class

    Public Class ServerReport
        Public Property BearerToken As String
    End Class

    Public Class ReportDataSource
        Public ReadOnly Property Name As String
        Public ReadOnly Property Value As Object

        Public Sub New(name As String, value As Object)
            Me.Name = name
            Me.Value = value
        End Sub
    End Class

    Public Class ReportParameter
        Public ReadOnly Property Name As String
        Public ReadOnly Property Value As String

        Public Sub New(name As String, value As String)
            Me.Name = name
            Me.Value = value
        End Sub
    End Class
End Namespace
