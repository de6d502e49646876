' Windows form that builds its designer controls on construction, records the culture's decimal
' separator and a creation timestamp, and frees its components on disposal.
Partial Public Class ManualniRacun
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private separator As String = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator

    ''' <summary>
    ''' Set once per instance; invariant formatting keeps slashes and colons whatever the user's
    ''' culture.
    ''' </summary>
    Friend RefDocPlaceholder As String = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss", System.Globalization.DateTimeFormatInfo.InvariantInfo)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so base cleanup still runs if component disposal throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
