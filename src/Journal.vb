''' <summary>
''' Set RacBr and JournalText before showing; Shown reads them once.
''' </summary>
Public Class Journal
    ''' <summary>
    ''' Becomes the window caption.
    ''' </summary>
    Public RacBr As String
    ''' <summary>
    ''' Becomes the text of the RT control.
    ''' </summary>
    Public JournalText As String

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub Journal_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The theme colours are applied on Shown, not Load.
        Me.BackColor = AppSettings.MainBackgrColor
        Me.ForeColor = AppSettings.MainForeColor
        BtnClose.BackColor = AppSettings.ButtonBackColor
        BtnClose.FlatAppearance.MouseOverBackColor = AppSettings.ButtonMouseOverBackColor

        ' This translated caption is replaced below by RacBr, so the window shows RacBr alone.
        Me.Text = TextConversion.Translate("Žurnal", Nothing)
        BtnClose.Text = TextConversion.Translate("Zatvori", Nothing)

        Me.Text = RacBr
        RT.Text = JournalText
    End Sub
End Class
