' Declares the form's state, set when the form is created: a timestamp and the culture's decimal
' separator are fixed then, and Dispose releases the designer components before the base form.
Imports System.Globalization
Imports System.IO

Partial Public Class ManualniRacun
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Public BrRac As Integer = 1
    ''' <summary>
    ''' Read once when the form is created, so a later culture change is not picked up; it is ","
    ''' under many European cultures.
    ''' </summary>
    Private separator As String = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator

    ' === ESDC fields ===
    Private Req As New ReqToFisk
    ''' <summary>
    ''' InvariantCulture keeps "/" and ":" literal; some cultures would substitute their own date
    ''' separator.
    ''' </summary>
    Friend RefDocPlaceholder As String = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss", CultureInfo.InvariantCulture)

    Friend EsdcLink As String = ""
    Friend VsdcData As String = ""
    Friend IsVirtual As Boolean = False

    Private CurrentClient As New Klijent
    Private LastClient As New Klijent


    Private ExcludedControls As HashSet(Of String) = New HashSet(Of String) From {
            "TxtBrRac",
            "TxtNazivRadnika",
            "TxtBrKasa"
    }

    ''' <summary>
    ''' Shared, so it is computed once for all instances; nothing here creates the folder.
    ''' </summary>
    Private Shared SavedInvoicesFolder As String = Path.Combine(
    Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments),
    "Saved Invoices")

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
