Partial Class ManualniRacun
    Inherits System.Windows.Forms.Form

    Friend WithEvents PFRDateFormatLabel As Label
End Class
