<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SifarAdd
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Potreban za Windows Form Designer

    'NAPOMENA: sledeća procedura je obavezna za Windows Forms Designer
    'Može se modifikovati korišćenjem Windows Forms Designer.  
    'Nemojte menjati pomoću uređivača koda.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SifarAdd))
        Me.PanelBtns = New System.Windows.Forms.Panel()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BarCodeLabel = New System.Windows.Forms.Label()
        Me.ArtNameLabel = New System.Windows.Forms.Label()
        Me.UnitPriceLabel = New System.Windows.Forms.Label()
        Me.UnitLabel = New System.Windows.Forms.Label()
        Me.TaxTypesLabel = New System.Windows.Forms.Label()
        Me.TaxesLabel = New System.Windows.Forms.Label()
        Me.DescrLabel = New System.Windows.Forms.Label()
        Me.TxtBarkod = New System.Windows.Forms.TextBox()
        Me.TxtNaziv = New System.Windows.Forms.TextBox()
        Me.TxtJmere = New System.Windows.Forms.TextBox()
        Me.TxtJcene = New System.Windows.Forms.TextBox()
        Me.CurrencyLabel = New System.Windows.Forms.Label()
        Me.TxtLabels = New System.Windows.Forms.TextBox()
        Me.ListLabels = New System.Windows.Forms.ListBox()
        Me.TxtOpis = New System.Windows.Forms.TextBox()
        Me.BtnLabAdd = New System.Windows.Forms.Button()
        Me.BtnClearLabs = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.PanelBtns.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelBtns
        '
        Me.PanelBtns.BackColor = System.Drawing.Color.Black
        Me.PanelBtns.Controls.Add(Me.BtnClose)
        Me.PanelBtns.Controls.Add(Me.BtnSave)
        Me.PanelBtns.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBtns.ForeColor = System.Drawing.Color.White
        Me.PanelBtns.Location = New System.Drawing.Point(0, 417)
        Me.PanelBtns.Name = "PanelBtns"
        Me.PanelBtns.Size = New System.Drawing.Size(474, 64)
        Me.PanelBtns.TabIndex = 6
        '
        'BtnClose
        '
        Me.BtnClose.AutoSize = True
        Me.BtnClose.BackColor = System.Drawing.Color.Black
        Me.BtnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnClose.FlatAppearance.BorderColor = System.Drawing.Color.DarkRed
        Me.BtnClose.FlatAppearance.BorderSize = 2
        Me.BtnClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.Location = New System.Drawing.Point(304, 15)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(110, 33)
        Me.BtnClose.TabIndex = 9
        Me.BtnClose.Text = "Nazad"
        Me.ToolTip.SetToolTip(Me.BtnClose, "Zatvori prozor")
        Me.BtnClose.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        Me.BtnSave.AutoSize = True
        Me.BtnSave.BackColor = System.Drawing.Color.Black
        Me.BtnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSave.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.BtnSave.FlatAppearance.BorderSize = 2
        Me.BtnSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.Location = New System.Drawing.Point(62, 15)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(110, 33)
        Me.BtnSave.TabIndex = 8
        Me.BtnSave.Text = "Zapamti"
        Me.ToolTip.SetToolTip(Me.BtnSave, "Zapamti")
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'BarCodeLabel
        '
        Me.BarCodeLabel.AutoSize = True
        Me.BarCodeLabel.Location = New System.Drawing.Point(20, 36)
        Me.BarCodeLabel.Name = "BarCodeLabel"
        Me.BarCodeLabel.Size = New System.Drawing.Size(68, 18)
        Me.BarCodeLabel.TabIndex = 2
        Me.BarCodeLabel.Text = "Bar-kod:"
        '
        'ArtNameLabel
        '
        Me.ArtNameLabel.AutoSize = True
        Me.ArtNameLabel.Location = New System.Drawing.Point(20, 72)
        Me.ArtNameLabel.Name = "ArtNameLabel"
        Me.ArtNameLabel.Size = New System.Drawing.Size(50, 18)
        Me.ArtNameLabel.TabIndex = 2
        Me.ArtNameLabel.Text = "Naziv:"
        '
        'UnitPriceLabel
        '
        Me.UnitPriceLabel.AutoSize = True
        Me.UnitPriceLabel.Location = New System.Drawing.Point(20, 144)
        Me.UnitPriceLabel.Name = "UnitPriceLabel"
        Me.UnitPriceLabel.Size = New System.Drawing.Size(80, 18)
        Me.UnitPriceLabel.TabIndex = 2
        Me.UnitPriceLabel.Text = "Jed. cena:"
        '
        'UnitLabel
        '
        Me.UnitLabel.AutoSize = True
        Me.UnitLabel.Location = New System.Drawing.Point(20, 108)
        Me.UnitLabel.Name = "UnitLabel"
        Me.UnitLabel.Size = New System.Drawing.Size(82, 18)
        Me.UnitLabel.TabIndex = 2
        Me.UnitLabel.Text = "Jed. mere:"
        '
        'TaxTypesLabel
        '
        Me.TaxTypesLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaxTypesLabel.Location = New System.Drawing.Point(351, 98)
        Me.TaxTypesLabel.Name = "TaxTypesLabel"
        Me.TaxTypesLabel.Size = New System.Drawing.Size(95, 38)
        Me.TaxTypesLabel.TabIndex = 2
        Me.TaxTypesLabel.Text = "Poreske oznake"
        Me.TaxTypesLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TaxesLabel
        '
        Me.TaxesLabel.Location = New System.Drawing.Point(20, 184)
        Me.TaxesLabel.Name = "TaxesLabel"
        Me.TaxesLabel.Size = New System.Drawing.Size(72, 39)
        Me.TaxesLabel.TabIndex = 2
        Me.TaxesLabel.Text = "Poreske oznake:"
        '
        'DescrLabel
        '
        Me.DescrLabel.AutoSize = True
        Me.DescrLabel.Location = New System.Drawing.Point(20, 276)
        Me.DescrLabel.Name = "DescrLabel"
        Me.DescrLabel.Size = New System.Drawing.Size(45, 18)
        Me.DescrLabel.TabIndex = 2
        Me.DescrLabel.Text = "Opis:"
        '
        'TxtBarkod
        '
        Me.TxtBarkod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBarkod.Location = New System.Drawing.Point(103, 34)
        Me.TxtBarkod.MaxLength = 18
        Me.TxtBarkod.Name = "TxtBarkod"
        Me.TxtBarkod.Size = New System.Drawing.Size(184, 26)
        Me.TxtBarkod.TabIndex = 0
        Me.ToolTip.SetToolTip(Me.TxtBarkod, "Barkod artikla")
        '
        'TxtNaziv
        '
        Me.TxtNaziv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNaziv.Location = New System.Drawing.Point(103, 70)
        Me.TxtNaziv.MaxLength = 250
        Me.TxtNaziv.Name = "TxtNaziv"
        Me.TxtNaziv.Size = New System.Drawing.Size(339, 26)
        Me.TxtNaziv.TabIndex = 1
        Me.ToolTip.SetToolTip(Me.TxtNaziv, "Naziv artikla")
        '
        'TxtJmere
        '
        Me.TxtJmere.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtJmere.Location = New System.Drawing.Point(103, 106)
        Me.TxtJmere.MaxLength = 3
        Me.TxtJmere.Name = "TxtJmere"
        Me.TxtJmere.Size = New System.Drawing.Size(58, 26)
        Me.TxtJmere.TabIndex = 2
        Me.ToolTip.SetToolTip(Me.TxtJmere, "Skraćenica jedinice mere artikla" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & ", max. 3 karaktera")
        '
        'TxtJcene
        '
        Me.TxtJcene.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtJcene.Location = New System.Drawing.Point(103, 142)
        Me.TxtJcene.MaxLength = 30
        Me.TxtJcene.Name = "TxtJcene"
        Me.TxtJcene.Size = New System.Drawing.Size(131, 26)
        Me.TxtJcene.TabIndex = 3
        Me.ToolTip.SetToolTip(Me.TxtJcene, "Cena artikla" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "po jedinici mere")
        '
        'CurrencyLabel
        '
        Me.CurrencyLabel.AutoSize = True
        Me.CurrencyLabel.Location = New System.Drawing.Point(240, 145)
        Me.CurrencyLabel.Name = "CurrencyLabel"
        Me.CurrencyLabel.Size = New System.Drawing.Size(42, 18)
        Me.CurrencyLabel.TabIndex = 2
        Me.CurrencyLabel.Text = "RSD"
        '
        'TxtLabels
        '
        Me.TxtLabels.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLabels.Location = New System.Drawing.Point(103, 194)
        Me.TxtLabels.MaxLength = 10
        Me.TxtLabels.Name = "TxtLabels"
        Me.TxtLabels.ReadOnly = True
        Me.TxtLabels.Size = New System.Drawing.Size(97, 26)
        Me.TxtLabels.TabIndex = 4
        Me.TxtLabels.TabStop = False
        Me.ToolTip.SetToolTip(Me.TxtLabels, "Poreske oznake " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dodato na ovaj artikal")
        '
        'ListLabels
        '
        Me.ListLabels.BackColor = System.Drawing.Color.Snow
        Me.ListLabels.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListLabels.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListLabels.FormattingEnabled = True
        Me.ListLabels.ItemHeight = 16
        Me.ListLabels.Location = New System.Drawing.Point(351, 134)
        Me.ListLabels.Name = "ListLabels"
        Me.ListLabels.Size = New System.Drawing.Size(91, 114)
        Me.ListLabels.TabIndex = 4
        Me.ToolTip.SetToolTip(Me.ListLabels, "Aktualne poreske stope")
        '
        'TxtOpis
        '
        Me.TxtOpis.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOpis.Location = New System.Drawing.Point(103, 274)
        Me.TxtOpis.MaxLength = 254
        Me.TxtOpis.Multiline = True
        Me.TxtOpis.Name = "TxtOpis"
        Me.TxtOpis.Size = New System.Drawing.Size(339, 126)
        Me.TxtOpis.TabIndex = 7
        Me.ToolTip.SetToolTip(Me.TxtOpis, "Opis artikla")
        '
        'BtnLabAdd
        '
        Me.BtnLabAdd.AutoSize = True
        Me.BtnLabAdd.BackColor = System.Drawing.Color.Black
        Me.BtnLabAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnLabAdd.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.BtnLabAdd.FlatAppearance.BorderSize = 2
        Me.BtnLabAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnLabAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLabAdd.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnLabAdd.ForeColor = System.Drawing.Color.White
        Me.BtnLabAdd.Location = New System.Drawing.Point(267, 195)
        Me.BtnLabAdd.Name = "BtnLabAdd"
        Me.BtnLabAdd.Size = New System.Drawing.Size(71, 30)
        Me.BtnLabAdd.TabIndex = 5
        Me.BtnLabAdd.Text = "< Dodaj"
        Me.ToolTip.SetToolTip(Me.BtnLabAdd, "Dodaj izabranu poresku oznaku")
        Me.BtnLabAdd.UseVisualStyleBackColor = False
        '
        'BtnClearLabs
        '
        Me.BtnClearLabs.AutoSize = True
        Me.BtnClearLabs.BackColor = System.Drawing.Color.Black
        Me.BtnClearLabs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnClearLabs.FlatAppearance.BorderColor = System.Drawing.Color.DarkRed
        Me.BtnClearLabs.FlatAppearance.BorderSize = 2
        Me.BtnClearLabs.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnClearLabs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClearLabs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClearLabs.Location = New System.Drawing.Point(267, 230)
        Me.BtnClearLabs.Name = "BtnClearLabs"
        Me.BtnClearLabs.Size = New System.Drawing.Size(70, 30)
        Me.BtnClearLabs.TabIndex = 6
        Me.BtnClearLabs.Text = "> Briši"
        Me.ToolTip.SetToolTip(Me.BtnClearLabs, "Briši sve dodate poreske oznake" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.BtnClearLabs.UseVisualStyleBackColor = False
        '
        'ToolTip
        '
        Me.ToolTip.IsBalloon = True
        '
        'SifarAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.CancelButton = Me.BtnClose
        Me.ClientSize = New System.Drawing.Size(474, 481)
        Me.Controls.Add(Me.BtnClearLabs)
        Me.Controls.Add(Me.BtnLabAdd)
        Me.Controls.Add(Me.TxtOpis)
        Me.Controls.Add(Me.ListLabels)
        Me.Controls.Add(Me.TxtLabels)
        Me.Controls.Add(Me.TxtJcene)
        Me.Controls.Add(Me.TxtJmere)
        Me.Controls.Add(Me.TxtNaziv)
        Me.Controls.Add(Me.TxtBarkod)
        Me.Controls.Add(Me.UnitLabel)
        Me.Controls.Add(Me.DescrLabel)
        Me.Controls.Add(Me.TaxesLabel)
        Me.Controls.Add(Me.TaxTypesLabel)
        Me.Controls.Add(Me.CurrencyLabel)
        Me.Controls.Add(Me.UnitPriceLabel)
        Me.Controls.Add(Me.ArtNameLabel)
        Me.Controls.Add(Me.BarCodeLabel)
        Me.Controls.Add(Me.PanelBtns)
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(490, 520)
        Me.MinimumSize = New System.Drawing.Size(490, 520)
        Me.Name = "SifarAdd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Novi artikal /promena artikla"
        Me.PanelBtns.ResumeLayout(False)
        Me.PanelBtns.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
