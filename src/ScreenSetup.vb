Module ScreenSetup
    ''' <summary>
    ''' Sizes the form to the given parts of the screen's working area and centres it there.
    ''' </summary>
    Public Sub Initialize(form As Form, widthPart As Decimal, heightPart As Decimal)
        Dim area = Screen.FromControl(form).WorkingArea
        form.StartPosition = FormStartPosition.Manual
        form.Size = New Size(CInt(area.Width * widthPart), CInt(area.Height * heightPart))
        form.Location = New Point(area.Left + (area.Width - form.Width) \ 2, area.Top + (area.Height - form.Height) \ 2)
    End Sub
End Module
