''' <summary>
''' A MessageBox whose text and caption go through Translate.
''' </summary>
Public Class TransMessageBox
    Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
        Return MessageBox.Show(Translate(text), Translate(caption), buttons, icon)
    End Function
End Class
