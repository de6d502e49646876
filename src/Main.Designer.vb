<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Main
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ButtonsPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.BtnRacun = New System.Windows.Forms.Button()
        Me.BtnArtikli = New System.Windows.Forms.Button()
        Me.BtnKlijenti = New System.Windows.Forms.Button()
        Me.BtnRacuni = New System.Windows.Forms.Button()
        Me.BtnIzvestaj = New System.Windows.Forms.Button()
        Me.BtnOProgramu = New System.Windows.Forms.Button()
        Me.ButtonsPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonsPanel
        '
        Me.ButtonsPanel.Controls.AddRange(New System.Windows.Forms.Control() {Me.BtnRacun, Me.BtnArtikli, Me.BtnKlijenti, Me.BtnRacuni, Me.BtnIzvestaj, Me.BtnOProgramu})
        Me.ButtonsPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonsPanel.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.ButtonsPanel.Padding = New System.Windows.Forms.Padding(20)
        Me.ButtonsPanel.Name = "ButtonsPanel"
        '
        'Buttons
        '
        For Each btn In New System.Windows.Forms.Button() {Me.BtnRacun, Me.BtnArtikli, Me.BtnKlijenti, Me.BtnRacuni, Me.BtnIzvestaj, Me.BtnOProgramu}
            btn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            btn.FlatAppearance.BorderColor = System.Drawing.Color.LightGoldenrodYellow
            btn.FlatAppearance.BorderSize = 2
            btn.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
            btn.Size = New System.Drawing.Size(300, 44)
            btn.Cursor = System.Windows.Forms.Cursors.Hand
        Next
        Me.BtnRacun.Name = "BtnRacun"
        Me.BtnRacun.Text = "Izdavanje računa"
        Me.BtnArtikli.Name = "BtnArtikli"
        Me.BtnArtikli.Text = "Artikli"
        Me.BtnKlijenti.Name = "BtnKlijenti"
        Me.BtnKlijenti.Text = "Klijenti"
        Me.BtnRacuni.Name = "BtnRacuni"
        Me.BtnRacuni.Text = "Računi"
        Me.BtnIzvestaj.Name = "BtnIzvestaj"
        Me.BtnIzvestaj.Text = "Izveštaj"
        Me.BtnOProgramu.Name = "BtnOProgramu"
        Me.BtnOProgramu.Text = "O programu"
        '
        'Main
        '
        Me.ClientSize = New System.Drawing.Size(340, 360)
        Me.Controls.Add(Me.ButtonsPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ButtonsPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents ButtonsPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BtnRacun As System.Windows.Forms.Button
    Friend WithEvents BtnArtikli As System.Windows.Forms.Button
    Friend WithEvents BtnKlijenti As System.Windows.Forms.Button
    Friend WithEvents BtnRacuni As System.Windows.Forms.Button
    Friend WithEvents BtnIzvestaj As System.Windows.Forms.Button
    Friend WithEvents BtnOProgramu As System.Windows.Forms.Button
End Class
