<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class OProgram
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OProgram))
        Me.PanelContent = New System.Windows.Forms.Panel()
        Me.VipLabel = New System.Windows.Forms.Label()
        Me.RegisteredLabel = New System.Windows.Forms.Label()
        Me.Bu1Label = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.CoverImageBox = New System.Windows.Forms.PictureBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Bu1EmailLabel = New System.Windows.Forms.Label()
        Me.Bu2EmailLabel = New System.Windows.Forms.Label()
        Me.Bu2TelMobLabel = New System.Windows.Forms.Label()
        Me.Bu1TelMobLabel = New System.Windows.Forms.Label()
        Me.DesignerLabel = New System.Windows.Forms.Label()
        Me.ProgrammerLabel = New System.Windows.Forms.Label()
        Me.DirectorLabel = New System.Windows.Forms.Label()
        Me.CreatorLabel = New System.Windows.Forms.Label()
        Me.RegNameLabel = New System.Windows.Forms.Label()
        Me.RegNumLabel = New System.Windows.Forms.Label()
        Me.VersionLabel = New System.Windows.Forms.Label()
        Me.Bu2Label = New System.Windows.Forms.Label()
        Me.HqLocationLabel = New System.Windows.Forms.Label()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.CompanyLabel = New System.Windows.Forms.Label()
        Me.RegisteredTinLabel = New System.Windows.Forms.Label()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.RegisterButton = New System.Windows.Forms.Button()
        Me.PanelContent.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoverImageBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelContent
        '
        Me.PanelContent.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelContent.BackColor = System.Drawing.Color.Black
        Me.PanelContent.Controls.Add(Me.VipLabel)
        Me.PanelContent.Controls.Add(Me.RegisteredLabel)
        Me.PanelContent.Controls.Add(Me.Bu1Label)
        Me.PanelContent.Controls.Add(Me.PictureBox1)
        Me.PanelContent.Controls.Add(Me.CoverImageBox)
        Me.PanelContent.Controls.Add(Me.LinkLabel1)
        Me.PanelContent.Controls.Add(Me.Bu1EmailLabel)
        Me.PanelContent.Controls.Add(Me.Bu2EmailLabel)
        Me.PanelContent.Controls.Add(Me.Bu2TelMobLabel)
        Me.PanelContent.Controls.Add(Me.Bu1TelMobLabel)
        Me.PanelContent.Controls.Add(Me.DesignerLabel)
        Me.PanelContent.Controls.Add(Me.ProgrammerLabel)
        Me.PanelContent.Controls.Add(Me.DirectorLabel)
        Me.PanelContent.Controls.Add(Me.CreatorLabel)
        Me.PanelContent.Controls.Add(Me.RegNameLabel)
        Me.PanelContent.Controls.Add(Me.RegNumLabel)
        Me.PanelContent.Controls.Add(Me.VersionLabel)
        Me.PanelContent.Controls.Add(Me.Bu2Label)
        Me.PanelContent.Controls.Add(Me.HqLocationLabel)
        Me.PanelContent.Controls.Add(Me.TitleLabel)
        Me.PanelContent.Controls.Add(Me.CompanyLabel)
        Me.PanelContent.Controls.Add(Me.RegisteredTinLabel)
        Me.PanelContent.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelContent.Location = New System.Drawing.Point(10, 10)
        Me.PanelContent.Margin = New System.Windows.Forms.Padding(2)
        Me.PanelContent.Name = "PanelContent"
        Me.PanelContent.Size = New System.Drawing.Size(605, 380)
        Me.PanelContent.TabIndex = 0
        '
        'VipLabel
        '
        Me.VipLabel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.VipLabel.BackColor = System.Drawing.Color.Gold
        Me.VipLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VipLabel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.VipLabel.Font = New System.Drawing.Font("Arial", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VipLabel.ForeColor = System.Drawing.Color.Black
        Me.VipLabel.Location = New System.Drawing.Point(344, 42)
        Me.VipLabel.Name = "VipLabel"
        Me.VipLabel.Size = New System.Drawing.Size(54, 27)
        Me.VipLabel.TabIndex = 0
        Me.VipLabel.Text = "VIP"
        Me.VipLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.VipLabel.Visible = False
        '
        'RegisteredLabel
        '
        Me.RegisteredLabel.AutoSize = True
        Me.RegisteredLabel.BackColor = System.Drawing.Color.Transparent
        Me.RegisteredLabel.Location = New System.Drawing.Point(134, 80)
        Me.RegisteredLabel.Name = "RegisteredLabel"
        Me.RegisteredLabel.Size = New System.Drawing.Size(207, 18)
        Me.RegisteredLabel.TabIndex = 5
        Me.RegisteredLabel.Text = "(Registrovan do dd.MM.zzzz)"
        '
        'Bu1Label
        '
        Me.Bu1Label.AutoSize = True
        Me.Bu1Label.Location = New System.Drawing.Point(0, 259)
        Me.Bu1Label.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Bu1Label.Name = "Bu1Label"
        Me.Bu1Label.Size = New System.Drawing.Size(332, 18)
        Me.Bu1Label.TabIndex = 1
        Me.Bu1Label.Text = "PJ ""CENTAR"", Glavna 1, Novi Grad"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.KasaMiddle.My.Resources.Resources.ZalvoLix_Logo_100x100px_300dpi
        Me.PictureBox1.Location = New System.Drawing.Point(11, 188)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(75, 75)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'CoverImageBox
        '
        Me.CoverImageBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoverImageBox.Image = Global.KasaMiddle.My.Resources.Resources.esir_cover_by_melroto_400x600px
        Me.CoverImageBox.Location = New System.Drawing.Point(405, 42)
        Me.CoverImageBox.Margin = New System.Windows.Forms.Padding(0)
        Me.CoverImageBox.Name = "CoverImageBox"
        Me.CoverImageBox.Size = New System.Drawing.Size(200, 300)
        Me.CoverImageBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.CoverImageBox.TabIndex = 3
        Me.CoverImageBox.TabStop = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.DeepSkyBlue
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(240, 361)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(123, 18)
        Me.LinkLabel1.TabIndex = 1
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.nord.example"
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.Indigo
        '
        'Bu1EmailLabel
        '
        Me.Bu1EmailLabel.AutoSize = True
        Me.Bu1EmailLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bu1EmailLabel.Location = New System.Drawing.Point(0, 294)
        Me.Bu1EmailLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Bu1EmailLabel.Name = "Bu1EmailLabel"
        Me.Bu1EmailLabel.Size = New System.Drawing.Size(387, 16)
        Me.Bu1EmailLabel.TabIndex = 1
        Me.Bu1EmailLabel.Text = "Email: direktor@mail.example, office@nord.example, info@nord.example"
        '
        'Bu2EmailLabel
        '
        Me.Bu2EmailLabel.AutoSize = True
        Me.Bu2EmailLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bu2EmailLabel.Location = New System.Drawing.Point(0, 351)
        Me.Bu2EmailLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Bu2EmailLabel.Name = "Bu2EmailLabel"
        Me.Bu2EmailLabel.Size = New System.Drawing.Size(156, 16)
        Me.Bu2EmailLabel.TabIndex = 1
        Me.Bu2EmailLabel.Text = "Email: pj2@nord.example"
        '
        'Bu2TelMobLabel
        '
        Me.Bu2TelMobLabel.AutoSize = True
        Me.Bu2TelMobLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bu2TelMobLabel.Location = New System.Drawing.Point(0, 336)
        Me.Bu2TelMobLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Bu2TelMobLabel.Name = "Bu2TelMobLabel"
        Me.Bu2TelMobLabel.Size = New System.Drawing.Size(240, 16)
        Me.Bu2TelMobLabel.TabIndex = 1
        Me.Bu2TelMobLabel.Text = "Tel: 011/000-003    Mobil: 060/000-0003"
        '
        'Bu1TelMobLabel
        '
        Me.Bu1TelMobLabel.AutoSize = True
        Me.Bu1TelMobLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bu1TelMobLabel.Location = New System.Drawing.Point(0, 277)
        Me.Bu1TelMobLabel.Margin = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.Bu1TelMobLabel.Name = "Bu1TelMobLabel"
        Me.Bu1TelMobLabel.Size = New System.Drawing.Size(396, 16)
        Me.Bu1TelMobLabel.TabIndex = 1
        Me.Bu1TelMobLabel.Text = "Tel: 011/000-001, 011/000-002  Mobil: 060/000-0001, 060/000-0002"
        '
        'DesignerLabel
        '
        Me.DesignerLabel.AutoSize = True
        Me.DesignerLabel.Location = New System.Drawing.Point(5, 162)
        Me.DesignerLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DesignerLabel.Name = "DesignerLabel"
        Me.DesignerLabel.Size = New System.Drawing.Size(245, 18)
        Me.DesignerLabel.TabIndex = 1
        Me.DesignerLabel.Text = "Cover i logo dizajn: Ana Anić"
        '
        'ProgrammerLabel
        '
        Me.ProgrammerLabel.AutoSize = True
        Me.ProgrammerLabel.Location = New System.Drawing.Point(5, 143)
        Me.ProgrammerLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ProgrammerLabel.Name = "ProgrammerLabel"
        Me.ProgrammerLabel.Size = New System.Drawing.Size(349, 18)
        Me.ProgrammerLabel.TabIndex = 1
        Me.ProgrammerLabel.Text = "Reprogramiranje i redizajn (v2.0): Petar Petrović"
        '
        'DirectorLabel
        '
        Me.DirectorLabel.AutoSize = True
        Me.DirectorLabel.Location = New System.Drawing.Point(5, 106)
        Me.DirectorLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DirectorLabel.Name = "DirectorLabel"
        Me.DirectorLabel.Size = New System.Drawing.Size(230, 18)
        Me.DirectorLabel.TabIndex = 1
        Me.DirectorLabel.Text = "Projekt menadžer: Milan Milić"
        '
        'CreatorLabel
        '
        Me.CreatorLabel.AutoSize = True
        Me.CreatorLabel.Location = New System.Drawing.Point(5, 125)
        Me.CreatorLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.CreatorLabel.Name = "CreatorLabel"
        Me.CreatorLabel.Size = New System.Drawing.Size(306, 18)
        Me.CreatorLabel.TabIndex = 1
        Me.CreatorLabel.Text = "Programiranje (v1.0): Jovan Jovanović"
        '
        'RegNameLabel
        '
        Me.RegNameLabel.AutoSize = True
        Me.RegNameLabel.Location = New System.Drawing.Point(4, 40)
        Me.RegNameLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.RegNameLabel.Name = "RegNameLabel"
        Me.RegNameLabel.Size = New System.Drawing.Size(300, 18)
        Me.RegNameLabel.TabIndex = 1
        Me.RegNameLabel.Text = "Registrovani naziv: Nord_Kasa_Pos "
        '
        'RegNumLabel
        '
        Me.RegNumLabel.AutoSize = True
        Me.RegNumLabel.Location = New System.Drawing.Point(4, 60)
        Me.RegNumLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.RegNumLabel.Name = "RegNumLabel"
        Me.RegNumLabel.Size = New System.Drawing.Size(338, 18)
        Me.RegNumLabel.TabIndex = 1
        Me.RegNumLabel.Text = "Broj registracije: 000-000-00-00000/0000-0000"
        '
        'VersionLabel
        '
        Me.VersionLabel.AutoSize = True
        Me.VersionLabel.Location = New System.Drawing.Point(4, 80)
        Me.VersionLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.VersionLabel.Name = "VersionLabel"
        Me.VersionLabel.Size = New System.Drawing.Size(129, 18)
        Me.VersionLabel.TabIndex = 1
        Me.VersionLabel.Text = "Verzija: 499/2.0.0"
        '
        'Bu2Label
        '
        Me.Bu2Label.AutoSize = True
        Me.Bu2Label.Location = New System.Drawing.Point(0, 317)
        Me.Bu2Label.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Bu2Label.Name = "Bu2Label"
        Me.Bu2Label.Size = New System.Drawing.Size(309, 18)
        Me.Bu2Label.TabIndex = 1
        Me.Bu2Label.Text = "PJ ""ISTOK"", Dunavska 2, Stari Grad"
        '
        'HqLocationLabel
        '
        Me.HqLocationLabel.AutoSize = True
        Me.HqLocationLabel.Font = New System.Drawing.Font("Arial", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HqLocationLabel.Location = New System.Drawing.Point(88, 225)
        Me.HqLocationLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.HqLocationLabel.Name = "HqLocationLabel"
        Me.HqLocationLabel.Size = New System.Drawing.Size(93, 24)
        Me.HqLocationLabel.TabIndex = 0
        Me.HqLocationLabel.Text = "Novi Grad"
        '
        'TitleLabel
        '
        Me.TitleLabel.Font = New System.Drawing.Font("Arial", 18.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(12, 0)
        Me.TitleLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(591, 32)
        Me.TitleLabel.TabIndex = 0
        Me.TitleLabel.Text = "Elektronski Sistem Izdavanja Računa (ESIR)"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CompanyLabel
        '
        Me.CompanyLabel.AutoSize = True
        Me.CompanyLabel.Font = New System.Drawing.Font("Arial", 18.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CompanyLabel.Location = New System.Drawing.Point(87, 198)
        Me.CompanyLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.CompanyLabel.Name = "CompanyLabel"
        Me.CompanyLabel.Size = New System.Drawing.Size(185, 30)
        Me.CompanyLabel.TabIndex = 0
        Me.CompanyLabel.Text = "Nordika d.o.o."
        '
        'RegisteredTinLabel
        '
        Me.RegisteredTinLabel.BackColor = System.Drawing.Color.Transparent
        Me.RegisteredTinLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegisteredTinLabel.ForeColor = System.Drawing.Color.Orange
        Me.RegisteredTinLabel.Location = New System.Drawing.Point(306, 98)
        Me.RegisteredTinLabel.Name = "RegisteredTinLabel"
        Me.RegisteredTinLabel.Size = New System.Drawing.Size(95, 18)
        Me.RegisteredTinLabel.TabIndex = 5
        Me.RegisteredTinLabel.Text = "PIB: 123456789"
        Me.RegisteredTinLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RegisteredTinLabel.Visible = False
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.BtnClose.AutoSize = True
        Me.BtnClose.BackColor = System.Drawing.Color.Black
        Me.BtnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnClose.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.BtnClose.FlatAppearance.BorderSize = 2
        Me.BtnClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.Location = New System.Drawing.Point(271, 397)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(90, 33)
        Me.BtnClose.TabIndex = 0
        Me.BtnClose.Text = "OK"
        Me.BtnClose.UseVisualStyleBackColor = False
        '
        'RegisterButton
        '
        Me.RegisterButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.RegisterButton.AutoSize = True
        Me.RegisterButton.BackColor = System.Drawing.Color.Black
        Me.RegisterButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RegisterButton.FlatAppearance.BorderColor = System.Drawing.Color.DarkGoldenrod
        Me.RegisterButton.FlatAppearance.BorderSize = 2
        Me.RegisterButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.RegisterButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RegisterButton.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegisterButton.Location = New System.Drawing.Point(483, 397)
        Me.RegisterButton.Margin = New System.Windows.Forms.Padding(2)
        Me.RegisterButton.Name = "RegisterButton"
        Me.RegisterButton.Size = New System.Drawing.Size(132, 33)
        Me.RegisterButton.TabIndex = 0
        Me.RegisterButton.Text = "Registracija"
        Me.RegisterButton.UseVisualStyleBackColor = False
        Me.RegisterButton.Visible = False
        '
        'OProgram
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(624, 441)
        Me.Controls.Add(Me.RegisterButton)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.PanelContent)
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OProgram"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "O programu ESIR"
        Me.PanelContent.ResumeLayout(False)
        Me.PanelContent.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoverImageBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelContent As Panel
    Friend WithEvents Bu1EmailLabel As Label
    Friend WithEvents Bu2EmailLabel As Label
    Friend WithEvents Bu2TelMobLabel As Label
    Friend WithEvents Bu1TelMobLabel As Label
    Friend WithEvents Bu2Label As Label
    Friend WithEvents Bu1Label As Label
    Friend WithEvents CreatorLabel As Label
End Class
