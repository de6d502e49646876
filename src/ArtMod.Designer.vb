<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArtMod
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArtMod))
        Me.PanelBtns = New System.Windows.Forms.Panel()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BarCodeLabel = New System.Windows.Forms.Label()
        Me.ArtNameLabel = New System.Windows.Forms.Label()
        Me.UnitPriceLabel = New System.Windows.Forms.Label()
        Me.TaxTypesLabel = New System.Windows.Forms.Label()
        Me.TaxesLabel = New System.Windows.Forms.Label()
        Me.TxtBarkod = New System.Windows.Forms.TextBox()
        Me.TxtNaziv = New System.Windows.Forms.TextBox()
        Me.TxtJcene = New System.Windows.Forms.TextBox()
        Me.CurrencyLabel = New System.Windows.Forms.Label()
        Me.TxtLabels = New System.Windows.Forms.TextBox()
        Me.ListLabels = New System.Windows.Forms.ListBox()
        Me.BtnLabAdd = New System.Windows.Forms.Button()
        Me.BtnClearLabs = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.QuantityLabel = New System.Windows.Forms.Label()
        Me.TxtQuantity = New System.Windows.Forms.TextBox()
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
        Me.PanelBtns.Location = New System.Drawing.Point(0, 281)
        Me.PanelBtns.Name = "PanelBtns"
        Me.PanelBtns.Size = New System.Drawing.Size(464, 80)
        Me.PanelBtns.TabIndex = 6
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.BtnClose.AutoSize = True
        Me.BtnClose.BackColor = System.Drawing.Color.Black
        Me.BtnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnClose.FlatAppearance.BorderColor = System.Drawing.Color.DarkRed
        Me.BtnClose.FlatAppearance.BorderSize = 2
        Me.BtnClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.Location = New System.Drawing.Point(282, 23)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(110, 33)
        Me.BtnClose.TabIndex = 9
        Me.BtnClose.Text = "Nazad"
        Me.ToolTip.SetToolTip(Me.BtnClose, "Zatvori prozor")
        Me.BtnClose.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.BtnSave.AutoSize = True
        Me.BtnSave.BackColor = System.Drawing.Color.Black
        Me.BtnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSave.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.BtnSave.FlatAppearance.BorderSize = 2
        Me.BtnSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.Location = New System.Drawing.Point(88, 23)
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
        Me.BarCodeLabel.Location = New System.Drawing.Point(20, 90)
        Me.BarCodeLabel.Name = "BarCodeLabel"
        Me.BarCodeLabel.Size = New System.Drawing.Size(68, 18)
        Me.BarCodeLabel.TabIndex = 2
        Me.BarCodeLabel.Text = "Bar-kod:"
        '
        'ArtNameLabel
        '
        Me.ArtNameLabel.AutoSize = True
        Me.ArtNameLabel.Location = New System.Drawing.Point(20, 30)
        Me.ArtNameLabel.Name = "ArtNameLabel"
        Me.ArtNameLabel.Size = New System.Drawing.Size(232, 18)
        Me.ArtNameLabel.TabIndex = 2
        Me.ArtNameLabel.Text = "Naziv proizvoda  i jedinica mere:"
        '
        'UnitPriceLabel
        '
        Me.UnitPriceLabel.AutoSize = True
        Me.UnitPriceLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UnitPriceLabel.Location = New System.Drawing.Point(20, 150)
        Me.UnitPriceLabel.Name = "UnitPriceLabel"
        Me.UnitPriceLabel.Size = New System.Drawing.Size(117, 18)
        Me.UnitPriceLabel.TabIndex = 2
        Me.UnitPriceLabel.Text = "Jedinična cena:"
        '
        'TaxTypesLabel
        '
        Me.TaxTypesLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaxTypesLabel.AutoSize = True
        Me.TaxTypesLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaxTypesLabel.Location = New System.Drawing.Point(310, 90)
        Me.TaxTypesLabel.Name = "TaxTypesLabel"
        Me.TaxTypesLabel.Size = New System.Drawing.Size(121, 18)
        Me.TaxTypesLabel.TabIndex = 2
        Me.TaxTypesLabel.Text = "Poreske oznake"
        Me.TaxTypesLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TaxesLabel
        '
        Me.TaxesLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaxesLabel.AutoSize = True
        Me.TaxesLabel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TaxesLabel.Location = New System.Drawing.Point(140, 235)
        Me.TaxesLabel.Name = "TaxesLabel"
        Me.TaxesLabel.Size = New System.Drawing.Size(184, 17)
        Me.TaxesLabel.TabIndex = 2
        Me.TaxesLabel.Text = "Poreske oznake proizvoda:"
        '
        'TxtBarkod
        '
        Me.TxtBarkod.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtBarkod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBarkod.Location = New System.Drawing.Point(20, 115)
        Me.TxtBarkod.MaxLength = 18
        Me.TxtBarkod.Name = "TxtBarkod"
        Me.TxtBarkod.Size = New System.Drawing.Size(179, 26)
        Me.TxtBarkod.TabIndex = 1
        Me.ToolTip.SetToolTip(Me.TxtBarkod, "Barkod artikla")
        '
        'TxtNaziv
        '
        Me.TxtNaziv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtNaziv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNaziv.Location = New System.Drawing.Point(20, 55)
        Me.TxtNaziv.MaxLength = 250
        Me.TxtNaziv.Name = "TxtNaziv"
        Me.TxtNaziv.Size = New System.Drawing.Size(409, 26)
        Me.TxtNaziv.TabIndex = 0
        Me.ToolTip.SetToolTip(Me.TxtNaziv, "Naziv artikla")
        '
        'TxtJcene
        '
        Me.TxtJcene.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtJcene.Location = New System.Drawing.Point(20, 175)
        Me.TxtJcene.MaxLength = 30
        Me.TxtJcene.Name = "TxtJcene"
        Me.TxtJcene.Size = New System.Drawing.Size(131, 26)
        Me.TxtJcene.TabIndex = 2
        Me.ToolTip.SetToolTip(Me.TxtJcene, "Cena artikla" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "po jedinici mere")
        '
        'CurrencyLabel
        '
        Me.CurrencyLabel.AutoSize = True
        Me.CurrencyLabel.Location = New System.Drawing.Point(160, 180)
        Me.CurrencyLabel.Name = "CurrencyLabel"
        Me.CurrencyLabel.Size = New System.Drawing.Size(42, 18)
        Me.CurrencyLabel.TabIndex = 2
        Me.CurrencyLabel.Text = "RSD"
        '
        'TxtLabels
        '
        Me.TxtLabels.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtLabels.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLabels.Location = New System.Drawing.Point(330, 235)
        Me.TxtLabels.MaxLength = 10
        Me.TxtLabels.Name = "TxtLabels"
        Me.TxtLabels.ReadOnly = True
        Me.TxtLabels.Size = New System.Drawing.Size(97, 26)
        Me.TxtLabels.TabIndex = 7
        Me.TxtLabels.TabStop = False
        Me.ToolTip.SetToolTip(Me.TxtLabels, "Poreske oznake " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dodato na ovaj artikal")
        '
        'ListLabels
        '
        Me.ListLabels.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListLabels.BackColor = System.Drawing.Color.Snow
        Me.ListLabels.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListLabels.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListLabels.FormattingEnabled = True
        Me.ListLabels.ItemHeight = 16
        Me.ListLabels.Location = New System.Drawing.Point(335, 110)
        Me.ListLabels.Name = "ListLabels"
        Me.ListLabels.Size = New System.Drawing.Size(91, 114)
        Me.ListLabels.TabIndex = 4
        Me.ToolTip.SetToolTip(Me.ListLabels, "Aktualne poreske stope")
        '
        'BtnLabAdd
        '
        Me.BtnLabAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnLabAdd.AutoSize = True
        Me.BtnLabAdd.BackColor = System.Drawing.Color.Black
        Me.BtnLabAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnLabAdd.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.BtnLabAdd.FlatAppearance.BorderSize = 2
        Me.BtnLabAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnLabAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLabAdd.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnLabAdd.ForeColor = System.Drawing.Color.White
        Me.BtnLabAdd.Location = New System.Drawing.Point(260, 150)
        Me.BtnLabAdd.Name = "BtnLabAdd"
        Me.BtnLabAdd.Size = New System.Drawing.Size(71, 30)
        Me.BtnLabAdd.TabIndex = 5
        Me.BtnLabAdd.Text = "< Dodaj"
        Me.ToolTip.SetToolTip(Me.BtnLabAdd, "Dodaj izabranu poresku oznaku")
        Me.BtnLabAdd.UseVisualStyleBackColor = False
        '
        'BtnClearLabs
        '
        Me.BtnClearLabs.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClearLabs.AutoSize = True
        Me.BtnClearLabs.BackColor = System.Drawing.Color.Black
        Me.BtnClearLabs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnClearLabs.FlatAppearance.BorderColor = System.Drawing.Color.DarkRed
        Me.BtnClearLabs.FlatAppearance.BorderSize = 2
        Me.BtnClearLabs.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnClearLabs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClearLabs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClearLabs.Location = New System.Drawing.Point(260, 190)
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
        'QuantityLabel
        '
        Me.QuantityLabel.AutoSize = True
        Me.QuantityLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.QuantityLabel.Location = New System.Drawing.Point(20, 210)
        Me.QuantityLabel.Name = "QuantityLabel"
        Me.QuantityLabel.Size = New System.Drawing.Size(68, 18)
        Me.QuantityLabel.TabIndex = 2
        Me.QuantityLabel.Text = "Količina:"
        '
        'TxtQuantity
        '
        Me.TxtQuantity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtQuantity.Location = New System.Drawing.Point(20, 235)
        Me.TxtQuantity.MaxLength = 20
        Me.TxtQuantity.Name = "TxtQuantity"
        Me.TxtQuantity.Size = New System.Drawing.Size(58, 26)
        Me.TxtQuantity.TabIndex = 3
        Me.TxtQuantity.Text = "1"
        '
        'ArtMod
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.CancelButton = Me.BtnClose
        Me.ClientSize = New System.Drawing.Size(464, 361)
        Me.Controls.Add(Me.BtnClearLabs)
        Me.Controls.Add(Me.BtnLabAdd)
        Me.Controls.Add(Me.ListLabels)
        Me.Controls.Add(Me.TxtLabels)
        Me.Controls.Add(Me.TxtJcene)
        Me.Controls.Add(Me.TxtQuantity)
        Me.Controls.Add(Me.TxtNaziv)
        Me.Controls.Add(Me.TxtBarkod)
        Me.Controls.Add(Me.TaxesLabel)
        Me.Controls.Add(Me.TaxTypesLabel)
        Me.Controls.Add(Me.CurrencyLabel)
        Me.Controls.Add(Me.QuantityLabel)
        Me.Controls.Add(Me.UnitPriceLabel)
        Me.Controls.Add(Me.ArtNameLabel)
        Me.Controls.Add(Me.BarCodeLabel)
        Me.Controls.Add(Me.PanelBtns)
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(640, 440)
        Me.MinimumSize = New System.Drawing.Size(480, 400)
        Me.Name = "ArtMod"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Promena podatke artikla"
        Me.PanelBtns.ResumeLayout(False)
        Me.PanelBtns.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelBtns As Panel
    Friend WithEvents BarCodeLabel As Label
    Friend WithEvents ArtNameLabel As Label
    Friend WithEvents UnitPriceLabel As Label
    Friend WithEvents TaxTypesLabel As Label
    Friend WithEvents TaxesLabel As Label
    Friend WithEvents TxtBarkod As TextBox
    Friend WithEvents TxtNaziv As TextBox
    Friend WithEvents TxtJcene As TextBox
    Friend WithEvents CurrencyLabel As Label
    Friend WithEvents TxtLabels As TextBox
    Friend WithEvents ListLabels As ListBox
    Friend WithEvents BtnClose As Button
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnLabAdd As Button
    Friend WithEvents BtnClearLabs As Button
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents QuantityLabel As Label
    Friend WithEvents TxtQuantity As TextBox
End Class
