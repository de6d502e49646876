<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LicencingForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LicencingForm))
        Me.PanelNaslov = New System.Windows.Forms.Panel()
        Me.RegTitleLabel = New System.Windows.Forms.Label()
        Me.PanelBtn = New System.Windows.Forms.Panel()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.TxtKey = New System.Windows.Forms.TextBox()
        Me.ActionDescriptionLabel = New System.Windows.Forms.Label()
        Me.TinLabel = New System.Windows.Forms.Label()
        Me.TinTextBox = New System.Windows.Forms.TextBox()
        Me.ExpirDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.ExpirDateLabel = New System.Windows.Forms.Label()
        Me.ExpirDatePermCheckBox = New System.Windows.Forms.CheckBox()
        Me.VipCheckBox = New System.Windows.Forms.CheckBox()
        Me.PanelNaslov.SuspendLayout()
        Me.PanelBtn.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelNaslov
        '
        Me.PanelNaslov.BackColor = System.Drawing.Color.Black
        Me.PanelNaslov.Controls.Add(Me.RegTitleLabel)
        Me.PanelNaslov.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelNaslov.ForeColor = System.Drawing.Color.White
        Me.PanelNaslov.Location = New System.Drawing.Point(0, 0)
        Me.PanelNaslov.Name = "PanelNaslov"
        Me.PanelNaslov.Size = New System.Drawing.Size(604, 80)
        Me.PanelNaslov.TabIndex = 0
        '
        'RegTitleLabel
        '
        Me.RegTitleLabel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.RegTitleLabel.AutoSize = True
        Me.RegTitleLabel.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegTitleLabel.ForeColor = System.Drawing.Color.White
        Me.RegTitleLabel.Location = New System.Drawing.Point(137, 22)
        Me.RegTitleLabel.Name = "RegTitleLabel"
        Me.RegTitleLabel.Size = New System.Drawing.Size(308, 32)
        Me.RegTitleLabel.TabIndex = 0
        Me.RegTitleLabel.Text = "Registracija programa"
        '
        'PanelBtn
        '
        Me.PanelBtn.BackColor = System.Drawing.Color.Black
        Me.PanelBtn.Controls.Add(Me.BtnOk)
        Me.PanelBtn.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBtn.Location = New System.Drawing.Point(0, 281)
        Me.PanelBtn.Name = "PanelBtn"
        Me.PanelBtn.Size = New System.Drawing.Size(604, 80)
        Me.PanelBtn.TabIndex = 1
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.BtnOk.AutoSize = True
        Me.BtnOk.BackColor = System.Drawing.Color.Black
        Me.BtnOk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnOk.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.BtnOk.FlatAppearance.BorderSize = 2
        Me.BtnOk.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnOk.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOk.ForeColor = System.Drawing.Color.White
        Me.BtnOk.Location = New System.Drawing.Point(252, 25)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(100, 33)
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.Text = "OK"
        Me.BtnOk.UseVisualStyleBackColor = False
        '
        'TxtKey
        '
        Me.TxtKey.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtKey.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtKey.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtKey.ForeColor = System.Drawing.Color.Black
        Me.TxtKey.Location = New System.Drawing.Point(55, 222)
        Me.TxtKey.MaxLength = 41
        Me.TxtKey.Name = "TxtKey"
        Me.TxtKey.Size = New System.Drawing.Size(495, 32)
        Me.TxtKey.TabIndex = 0
        '
        'ActionDescriptionLabel
        '
        Me.ActionDescriptionLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ActionDescriptionLabel.AutoSize = True
        Me.ActionDescriptionLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionDescriptionLabel.Location = New System.Drawing.Point(51, 197)
        Me.ActionDescriptionLabel.Name = "ActionDescriptionLabel"
        Me.ActionDescriptionLabel.Size = New System.Drawing.Size(147, 16)
        Me.ActionDescriptionLabel.TabIndex = 0
        Me.ActionDescriptionLabel.Text = "Vaš registracioni ključ"
        '
        'TinLabel
        '
        Me.TinLabel.AutoSize = True
        Me.TinLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TinLabel.Location = New System.Drawing.Point(54, 97)
        Me.TinLabel.Name = "TinLabel"
        Me.TinLabel.Size = New System.Drawing.Size(100, 16)
        Me.TinLabel.TabIndex = 2
        Me.TinLabel.Text = "PIB vaše firme"
        '
        'TinTextBox
        '
        Me.TinTextBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TinTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TinTextBox.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TinTextBox.ForeColor = System.Drawing.Color.Black
        Me.TinTextBox.Location = New System.Drawing.Point(55, 120)
        Me.TinTextBox.MaxLength = 9
        Me.TinTextBox.Name = "TinTextBox"
        Me.TinTextBox.Size = New System.Drawing.Size(223, 32)
        Me.TinTextBox.TabIndex = 3
        '
        'ExpirDateTimePicker
        '
        Me.ExpirDateTimePicker.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExpirDateTimePicker.CustomFormat = "dd.MM.yyyy"
        Me.ExpirDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ExpirDateTimePicker.Location = New System.Drawing.Point(426, 122)
        Me.ExpirDateTimePicker.Name = "ExpirDateTimePicker"
        Me.ExpirDateTimePicker.Size = New System.Drawing.Size(123, 26)
        Me.ExpirDateTimePicker.TabIndex = 4
        '
        'ExpirDateLabel
        '
        Me.ExpirDateLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExpirDateLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpirDateLabel.Location = New System.Drawing.Point(382, 97)
        Me.ExpirDateLabel.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.ExpirDateLabel.Name = "ExpirDateLabel"
        Me.ExpirDateLabel.Size = New System.Drawing.Size(169, 16)
        Me.ExpirDateLabel.TabIndex = 5
        Me.ExpirDateLabel.Text = "Datum dospeća"
        Me.ExpirDateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ExpirDatePermCheckBox
        '
        Me.ExpirDatePermCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExpirDatePermCheckBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpirDatePermCheckBox.Location = New System.Drawing.Point(487, 152)
        Me.ExpirDatePermCheckBox.Name = "ExpirDatePermCheckBox"
        Me.ExpirDatePermCheckBox.Size = New System.Drawing.Size(67, 22)
        Me.ExpirDatePermCheckBox.TabIndex = 6
        Me.ExpirDatePermCheckBox.Text = "Trajna"
        Me.ExpirDatePermCheckBox.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ExpirDatePermCheckBox.UseVisualStyleBackColor = True
        '
        'VipCheckBox
        '
        Me.VipCheckBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.VipCheckBox.ForeColor = System.Drawing.Color.Maroon
        Me.VipCheckBox.Location = New System.Drawing.Point(230, 97)
        Me.VipCheckBox.Margin = New System.Windows.Forms.Padding(0)
        Me.VipCheckBox.Name = "VipCheckBox"
        Me.VipCheckBox.Size = New System.Drawing.Size(55, 18)
        Me.VipCheckBox.TabIndex = 7
        Me.VipCheckBox.Text = "VIP"
        Me.VipCheckBox.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VipCheckBox.UseVisualStyleBackColor = True
        Me.VipCheckBox.Visible = False
        '
        'LicencingForm
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(604, 361)
        Me.Controls.Add(Me.VipCheckBox)
        Me.Controls.Add(Me.ExpirDatePermCheckBox)
        Me.Controls.Add(Me.ExpirDateLabel)
        Me.Controls.Add(Me.ExpirDateTimePicker)
        Me.Controls.Add(Me.TinLabel)
        Me.Controls.Add(Me.TinTextBox)
        Me.Controls.Add(Me.ActionDescriptionLabel)
        Me.Controls.Add(Me.TxtKey)
        Me.Controls.Add(Me.PanelBtn)
        Me.Controls.Add(Me.PanelNaslov)
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(640, 400)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(600, 360)
        Me.Name = "LicencingForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registracija"
        Me.PanelNaslov.ResumeLayout(False)
        Me.PanelNaslov.PerformLayout()
        Me.PanelBtn.ResumeLayout(False)
        Me.PanelBtn.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelNaslov As Panel
    Friend WithEvents RegTitleLabel As Label
    Friend WithEvents PanelBtn As Panel
    Friend WithEvents BtnOk As Button
    Friend WithEvents TxtKey As TextBox
    Friend WithEvents ActionDescriptionLabel As Label
    Friend WithEvents TinLabel As Label
    Friend WithEvents TinTextBox As TextBox
    Friend WithEvents ExpirDateTimePicker As DateTimePicker
    Friend WithEvents ExpirDateLabel As Label
    Friend WithEvents ExpirDatePermCheckBox As CheckBox
    Friend WithEvents VipCheckBox As CheckBox
End Class
