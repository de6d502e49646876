<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClientData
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ClientData))
        Me.PanelBtns = New System.Windows.Forms.Panel()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.TxtMbr = New System.Windows.Forms.TextBox()
        Me.TxtPib = New System.Windows.Forms.TextBox()
        Me.TxtAdresa = New System.Windows.Forms.TextBox()
        Me.TxtNaziv = New System.Windows.Forms.TextBox()
        Me.AddressLabel = New System.Windows.Forms.Label()
        Me.MbrLabel = New System.Windows.Forms.Label()
        Me.PibJmbgLabel = New System.Windows.Forms.Label()
        Me.CliNameLabel = New System.Windows.Forms.Label()
        Me.ClientsTableLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelBtns.SuspendLayout()
        Me.ClientsTableLayoutPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelBtns
        '
        Me.PanelBtns.BackColor = System.Drawing.Color.Black
        Me.PanelBtns.Controls.Add(Me.BtnClose)
        Me.PanelBtns.Controls.Add(Me.BtnSave)
        Me.PanelBtns.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBtns.ForeColor = System.Drawing.Color.White
        Me.PanelBtns.Location = New System.Drawing.Point(0, 435)
        Me.PanelBtns.Name = "PanelBtns"
        Me.PanelBtns.Size = New System.Drawing.Size(610, 85)
        Me.PanelBtns.TabIndex = 0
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
        Me.BtnClose.Location = New System.Drawing.Point(420, 25)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(110, 33)
        Me.BtnClose.TabIndex = 5
        Me.BtnClose.Text = "Nazad"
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
        Me.BtnSave.Location = New System.Drawing.Point(89, 25)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(110, 33)
        Me.BtnSave.TabIndex = 4
        Me.BtnSave.Text = "Zapamti"
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'TxtMbr
        '
        Me.TxtMbr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMbr.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtMbr.Location = New System.Drawing.Point(3, 353)
        Me.TxtMbr.MaxLength = 8
        Me.TxtMbr.Name = "TxtMbr"
        Me.TxtMbr.Size = New System.Drawing.Size(97, 26)
        Me.TxtMbr.TabIndex = 3
        '
        'TxtPib
        '
        Me.TxtPib.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPib.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtPib.Location = New System.Drawing.Point(3, 253)
        Me.TxtPib.MaxLength = 13
        Me.TxtPib.Name = "TxtPib"
        Me.TxtPib.Size = New System.Drawing.Size(131, 26)
        Me.TxtPib.TabIndex = 2
        '
        'TxtAdresa
        '
        Me.TxtAdresa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtAdresa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAdresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtAdresa.Location = New System.Drawing.Point(3, 153)
        Me.TxtAdresa.MaxLength = 250
        Me.TxtAdresa.Name = "TxtAdresa"
        Me.TxtAdresa.Size = New System.Drawing.Size(580, 26)
        Me.TxtAdresa.TabIndex = 1
        '
        'TxtNaziv
        '
        Me.TxtNaziv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtNaziv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNaziv.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtNaziv.Location = New System.Drawing.Point(3, 53)
        Me.TxtNaziv.MaxLength = 100
        Me.TxtNaziv.Name = "TxtNaziv"
        Me.TxtNaziv.Size = New System.Drawing.Size(580, 26)
        Me.TxtNaziv.TabIndex = 0
        '
        'AddressLabel
        '
        Me.AddressLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AddressLabel.AutoSize = True
        Me.AddressLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.AddressLabel.Location = New System.Drawing.Point(0, 130)
        Me.AddressLabel.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.AddressLabel.Name = "AddressLabel"
        Me.AddressLabel.Size = New System.Drawing.Size(64, 20)
        Me.AddressLabel.TabIndex = 0
        Me.AddressLabel.Text = "Adresa:"
        Me.AddressLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MbrLabel
        '
        Me.MbrLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MbrLabel.AutoSize = True
        Me.MbrLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.MbrLabel.Location = New System.Drawing.Point(0, 330)
        Me.MbrLabel.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.MbrLabel.Name = "MbrLabel"
        Me.MbrLabel.Size = New System.Drawing.Size(143, 20)
        Me.MbrLabel.TabIndex = 0
        Me.MbrLabel.Text = "Matični broj (MBR):"
        '
        'PibJmbgLabel
        '
        Me.PibJmbgLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PibJmbgLabel.AutoSize = True
        Me.PibJmbgLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.75!)
        Me.PibJmbgLabel.Location = New System.Drawing.Point(0, 230)
        Me.PibJmbgLabel.Margin = New System.Windows.Forms.Padding(0, 0, 1, 0)
        Me.PibJmbgLabel.Name = "PibJmbgLabel"
        Me.PibJmbgLabel.Size = New System.Drawing.Size(531, 20)
        Me.PibJmbgLabel.TabIndex = 0
        Me.PibJmbgLabel.Text = "Poreski identifikacioni broj (PIB) / Jedinstveni matični broj građana (JMBG):"
        Me.PibJmbgLabel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'CliNameLabel
        '
        Me.CliNameLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CliNameLabel.AutoSize = True
        Me.CliNameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CliNameLabel.Location = New System.Drawing.Point(0, 30)
        Me.CliNameLabel.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CliNameLabel.Name = "CliNameLabel"
        Me.CliNameLabel.Size = New System.Drawing.Size(51, 20)
        Me.CliNameLabel.TabIndex = 0
        Me.CliNameLabel.Text = "Naziv:"
        '
        'ClientsTableLayoutPanel
        '
        Me.ClientsTableLayoutPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ClientsTableLayoutPanel.ColumnCount = 1
        Me.ClientsTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.ClientsTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.ClientsTableLayoutPanel.Controls.Add(Me.TxtMbr, 0, 7)
        Me.ClientsTableLayoutPanel.Controls.Add(Me.CliNameLabel, 0, 0)
        Me.ClientsTableLayoutPanel.Controls.Add(Me.TxtNaziv, 0, 1)
        Me.ClientsTableLayoutPanel.Controls.Add(Me.TxtAdresa, 0, 3)
        Me.ClientsTableLayoutPanel.Controls.Add(Me.AddressLabel, 0, 2)
        Me.ClientsTableLayoutPanel.Controls.Add(Me.TxtPib, 0, 5)
        Me.ClientsTableLayoutPanel.Controls.Add(Me.MbrLabel, 0, 6)
        Me.ClientsTableLayoutPanel.Controls.Add(Me.PibJmbgLabel, 0, 4)
        Me.ClientsTableLayoutPanel.Location = New System.Drawing.Point(12, 12)
        Me.ClientsTableLayoutPanel.Name = "ClientsTableLayoutPanel"
        Me.ClientsTableLayoutPanel.RowCount = 8
        Me.ClientsTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.ClientsTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.ClientsTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.ClientsTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.ClientsTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.ClientsTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.ClientsTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.ClientsTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.ClientsTableLayoutPanel.Size = New System.Drawing.Size(586, 407)
        Me.ClientsTableLayoutPanel.TabIndex = 0
        '
        'ClientData
        '
        Me.AcceptButton = Me.BtnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.CancelButton = Me.BtnClose
        Me.ClientSize = New System.Drawing.Size(610, 520)
        Me.Controls.Add(Me.ClientsTableLayoutPanel)
        Me.Controls.Add(Me.PanelBtns)
        Me.ForeColor = System.Drawing.Color.White
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(640, 640)
        Me.MinimumSize = New System.Drawing.Size(480, 480)
        Me.Name = "ClientData"
        Me.Text = "Podaci klijenta"
        Me.PanelBtns.ResumeLayout(False)
        Me.PanelBtns.PerformLayout()
        Me.ClientsTableLayoutPanel.ResumeLayout(False)
        Me.ClientsTableLayoutPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelBtns As Panel
    Friend WithEvents BtnClose As Button
    Friend WithEvents BtnSave As Button
    Friend WithEvents TxtMbr As TextBox
    Friend WithEvents TxtPib As TextBox
    Friend WithEvents TxtAdresa As TextBox
    Friend WithEvents TxtNaziv As TextBox
    Friend WithEvents AddressLabel As Label
    Friend WithEvents MbrLabel As Label
    Friend WithEvents PibJmbgLabel As Label
    Friend WithEvents CliNameLabel As Label
    Friend WithEvents ClientsTableLayoutPanel As TableLayoutPanel
End Class
