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
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OProgram))
        Me.VipLabel = New System.Windows.Forms.Label()
        Me.RegisteredLabel = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.CoverImageBox = New System.Windows.Forms.PictureBox()
        Me.DesignerLabel = New System.Windows.Forms.Label()
        Me.ProgrammerLabel = New System.Windows.Forms.Label()
        Me.DirectorLabel = New System.Windows.Forms.Label()
        Me.V1CreatorLabel = New System.Windows.Forms.Label()
        Me.RegNameLabel = New System.Windows.Forms.Label()
        Me.RegNumLabel = New System.Windows.Forms.Label()
        Me.VersionLabel = New System.Windows.Forms.Label()
        Me.HqLocationLabel = New System.Windows.Forms.Label()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.CompanyLabel = New System.Windows.Forms.Label()
        Me.RegisteredTinLabel = New System.Windows.Forms.Label()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.RegisterButton = New System.Windows.Forms.Button()
        Me.TableLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.RegTinLabel = New System.Windows.Forms.Label()
        Me.RegName = New System.Windows.Forms.Label()
        Me.Version = New System.Windows.Forms.Label()
        Me.Regnum = New System.Windows.Forms.Label()
        Me.RegDateLabel = New System.Windows.Forms.Label()
        Me.DirectorNameLabel = New System.Windows.Forms.Label()
        Me.ProgrammerNameLabel = New System.Windows.Forms.Label()
        Me.V1CreatorNameLabel = New System.Windows.Forms.Label()
        Me.DesignerNameLabel = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoverImageBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'VipLabel
        '
        Me.VipLabel.BackColor = System.Drawing.Color.Gold
        Me.VipLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VipLabel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.VipLabel.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.VipLabel.ForeColor = System.Drawing.Color.Black
        Me.VipLabel.Location = New System.Drawing.Point(373, 176)
        Me.VipLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.VipLabel.Name = "VipLabel"
        Me.TableLayoutPanel.SetRowSpan(Me.VipLabel, 2)
        Me.VipLabel.Size = New System.Drawing.Size(43, 27)
        Me.VipLabel.TabIndex = 0
        Me.VipLabel.Text = "VIP"
        Me.VipLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.VipLabel.Visible = False
        '
        'RegisteredLabel
        '
        Me.RegisteredLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.RegisteredLabel.AutoSize = True
        Me.RegisteredLabel.BackColor = System.Drawing.Color.Transparent
        Me.RegisteredLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RegisteredLabel.ForeColor = System.Drawing.Color.LightYellow
        Me.RegisteredLabel.Location = New System.Drawing.Point(46, 156)
        Me.RegisteredLabel.Name = "RegisteredLabel"
        Me.RegisteredLabel.Size = New System.Drawing.Size(120, 18)
        Me.RegisteredLabel.TabIndex = 5
        Me.RegisteredLabel.Text = "Vaša registracija:"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = My.Resources.Resources.ZalvoLix_Logo_100x100px_300dpi
        Me.PictureBox1.Location = New System.Drawing.Point(152, 355)
        Me.PictureBox1.Name = "PictureBox1"
        Me.TableLayoutPanel.SetRowSpan(Me.PictureBox1, 3)
        Me.PictureBox1.Size = New System.Drawing.Size(75, 60)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'CoverImageBox
        '
        Me.TableLayoutPanel.SetColumnSpan(Me.CoverImageBox, 2)
        Me.CoverImageBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CoverImageBox.Image = My.Resources.Resources.esir_cover_by_melroto_400x600px
        Me.CoverImageBox.Location = New System.Drawing.Point(435, 66)
        Me.CoverImageBox.Margin = New System.Windows.Forms.Padding(0)
        Me.CoverImageBox.Name = "CoverImageBox"
        Me.TableLayoutPanel.SetRowSpan(Me.CoverImageBox, 12)
        Me.CoverImageBox.Size = New System.Drawing.Size(189, 264)
        Me.CoverImageBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.CoverImageBox.TabIndex = 3
        Me.CoverImageBox.TabStop = False
        '
        'DesignerLabel
        '
        Me.DesignerLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.DesignerLabel.AutoSize = True
        Me.DesignerLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DesignerLabel.ForeColor = System.Drawing.Color.LightYellow
        Me.DesignerLabel.Location = New System.Drawing.Point(45, 310)
        Me.DesignerLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DesignerLabel.Name = "DesignerLabel"
        Me.DesignerLabel.Size = New System.Drawing.Size(134, 18)
        Me.DesignerLabel.TabIndex = 1
        Me.DesignerLabel.Text = "Cover i logo dizajn:"
        '
        'ProgrammerLabel
        '
        Me.ProgrammerLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ProgrammerLabel.AutoSize = True
        Me.ProgrammerLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ProgrammerLabel.ForeColor = System.Drawing.Color.LightYellow
        Me.ProgrammerLabel.Location = New System.Drawing.Point(45, 266)
        Me.ProgrammerLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ProgrammerLabel.Name = "ProgrammerLabel"
        Me.ProgrammerLabel.Size = New System.Drawing.Size(172, 18)
        Me.ProgrammerLabel.TabIndex = 1
        Me.ProgrammerLabel.Text = "Reprogramiranje (v1.1+):"
        '
        'DirectorLabel
        '
        Me.DirectorLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.DirectorLabel.AutoSize = True
        Me.DirectorLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DirectorLabel.ForeColor = System.Drawing.Color.LightYellow
        Me.DirectorLabel.Location = New System.Drawing.Point(45, 244)
        Me.DirectorLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DirectorLabel.Name = "DirectorLabel"
        Me.DirectorLabel.Size = New System.Drawing.Size(129, 18)
        Me.DirectorLabel.TabIndex = 1
        Me.DirectorLabel.Text = "Projekt menadžer:"
        '
        'V1CreatorLabel
        '
        Me.V1CreatorLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.V1CreatorLabel.AutoSize = True
        Me.V1CreatorLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.V1CreatorLabel.ForeColor = System.Drawing.Color.LightYellow
        Me.V1CreatorLabel.Location = New System.Drawing.Point(45, 288)
        Me.V1CreatorLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.V1CreatorLabel.Name = "V1CreatorLabel"
        Me.V1CreatorLabel.Size = New System.Drawing.Size(137, 18)
        Me.V1CreatorLabel.TabIndex = 1
        Me.V1CreatorLabel.Text = "Osnovni kod (v1.0):"
        '
        'RegNameLabel
        '
        Me.RegNameLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.RegNameLabel.AutoSize = True
        Me.RegNameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RegNameLabel.ForeColor = System.Drawing.Color.LightYellow
        Me.RegNameLabel.Location = New System.Drawing.Point(45, 68)
        Me.RegNameLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.RegNameLabel.Name = "RegNameLabel"
        Me.RegNameLabel.Size = New System.Drawing.Size(132, 18)
        Me.RegNameLabel.TabIndex = 1
        Me.RegNameLabel.Text = "Registrovani naziv:"
        '
        'RegNumLabel
        '
        Me.RegNumLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.RegNumLabel.AutoSize = True
        Me.RegNumLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RegNumLabel.ForeColor = System.Drawing.Color.LightYellow
        Me.RegNumLabel.Location = New System.Drawing.Point(45, 112)
        Me.RegNumLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.RegNumLabel.Name = "RegNumLabel"
        Me.RegNumLabel.Size = New System.Drawing.Size(114, 18)
        Me.RegNumLabel.TabIndex = 1
        Me.RegNumLabel.Text = "Broj registracije:"
        '
        'VersionLabel
        '
        Me.VersionLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.VersionLabel.AutoSize = True
        Me.VersionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.VersionLabel.ForeColor = System.Drawing.Color.LightYellow
        Me.VersionLabel.Location = New System.Drawing.Point(45, 90)
        Me.VersionLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.VersionLabel.Name = "VersionLabel"
        Me.VersionLabel.Size = New System.Drawing.Size(56, 18)
        Me.VersionLabel.TabIndex = 1
        Me.VersionLabel.Text = "Verzija:"
        '
        'HqLocationLabel
        '
        Me.HqLocationLabel.AutoSize = True
        Me.TableLayoutPanel.SetColumnSpan(Me.HqLocationLabel, 2)
        Me.HqLocationLabel.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.HqLocationLabel.Location = New System.Drawing.Point(232, 374)
        Me.HqLocationLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.HqLocationLabel.Name = "HqLocationLabel"
        Me.HqLocationLabel.Size = New System.Drawing.Size(92, 22)
        Me.HqLocationLabel.TabIndex = 0
        Me.HqLocationLabel.Text = "Subotica"
        '
        'TitleLabel
        '
        Me.TitleLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel.SetColumnSpan(Me.TitleLabel, 6)
        Me.TitleLabel.Font = New System.Drawing.Font("Arial", 18.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(64, 6)
        Me.TitleLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(496, 32)
        Me.TitleLabel.TabIndex = 0
        Me.TitleLabel.Text = "Elektronski Sistem Izdavanja Računa (ESIR)"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CompanyLabel
        '
        Me.CompanyLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CompanyLabel.AutoSize = True
        Me.TableLayoutPanel.SetColumnSpan(Me.CompanyLabel, 3)
        Me.CompanyLabel.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CompanyLabel.Location = New System.Drawing.Point(232, 350)
        Me.CompanyLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.CompanyLabel.Name = "CompanyLabel"
        Me.TableLayoutPanel.SetRowSpan(Me.CompanyLabel, 2)
        Me.CompanyLabel.Size = New System.Drawing.Size(157, 24)
        Me.CompanyLabel.TabIndex = 0
        Me.CompanyLabel.Text = "ZalvoLix d.o.o."
        '
        'RegisteredTinLabel
        '
        Me.RegisteredTinLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.RegisteredTinLabel.AutoSize = True
        Me.RegisteredTinLabel.BackColor = System.Drawing.Color.Transparent
        Me.RegisteredTinLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RegisteredTinLabel.ForeColor = System.Drawing.Color.Orange
        Me.RegisteredTinLabel.Location = New System.Drawing.Point(230, 178)
        Me.RegisteredTinLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.RegisteredTinLabel.Name = "RegisteredTinLabel"
        Me.RegisteredTinLabel.Size = New System.Drawing.Size(80, 18)
        Me.RegisteredTinLabel.TabIndex = 5
        Me.RegisteredTinLabel.Text = "123456789"
        Me.RegisteredTinLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RegisteredTinLabel.Visible = False
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.BtnClose.AutoSize = True
        Me.BtnClose.BackColor = System.Drawing.Color.Black
        Me.BtnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnClose.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.BtnClose.FlatAppearance.BorderSize = 2
        Me.BtnClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.Location = New System.Drawing.Point(529, 399)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(0, 0, 5, 5)
        Me.BtnClose.Name = "BtnClose"
        Me.TableLayoutPanel.SetRowSpan(Me.BtnClose, 2)
        Me.BtnClose.Size = New System.Drawing.Size(90, 33)
        Me.BtnClose.TabIndex = 0
        Me.BtnClose.Text = "OK"
        Me.BtnClose.UseVisualStyleBackColor = False
        '
        'RegisterButton
        '
        Me.RegisterButton.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.RegisterButton.AutoSize = True
        Me.RegisterButton.BackColor = System.Drawing.Color.Black
        Me.RegisterButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RegisterButton.FlatAppearance.BorderColor = System.Drawing.Color.DarkGoldenrod
        Me.RegisterButton.FlatAppearance.BorderSize = 2
        Me.RegisterButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.RegisterButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RegisterButton.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegisterButton.Location = New System.Drawing.Point(506, 355)
        Me.RegisterButton.Margin = New System.Windows.Forms.Padding(0, 0, 5, 5)
        Me.RegisterButton.Name = "RegisterButton"
        Me.TableLayoutPanel.SetRowSpan(Me.RegisterButton, 2)
        Me.RegisterButton.Size = New System.Drawing.Size(113, 33)
        Me.RegisterButton.TabIndex = 0
        Me.RegisterButton.Text = "Registracija"
        Me.RegisterButton.UseVisualStyleBackColor = False
        Me.RegisterButton.Visible = False
        '
        'TableLayoutPanel
        '
        Me.TableLayoutPanel.ColumnCount = 6
        Me.TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.0!))
        Me.TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.0!))
        Me.TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel.Controls.Add(Me.TitleLabel, 0, 0)
        Me.TableLayoutPanel.Controls.Add(Me.CoverImageBox, 4, 2)
        Me.TableLayoutPanel.Controls.Add(Me.BtnClose, 5, 17)
        Me.TableLayoutPanel.Controls.Add(Me.RegisterButton, 5, 15)
        Me.TableLayoutPanel.Controls.Add(Me.RegNameLabel, 1, 2)
        Me.TableLayoutPanel.Controls.Add(Me.VersionLabel, 1, 3)
        Me.TableLayoutPanel.Controls.Add(Me.RegNumLabel, 1, 4)
        Me.TableLayoutPanel.Controls.Add(Me.DesignerLabel, 1, 13)
        Me.TableLayoutPanel.Controls.Add(Me.V1CreatorLabel, 1, 12)
        Me.TableLayoutPanel.Controls.Add(Me.ProgrammerLabel, 1, 11)
        Me.TableLayoutPanel.Controls.Add(Me.DirectorLabel, 1, 10)
        Me.TableLayoutPanel.Controls.Add(Me.PictureBox1, 1, 15)
        Me.TableLayoutPanel.Controls.Add(Me.RegTinLabel, 1, 7)
        Me.TableLayoutPanel.Controls.Add(Me.RegisteredLabel, 1, 6)
        Me.TableLayoutPanel.Controls.Add(Me.RegName, 2, 2)
        Me.TableLayoutPanel.Controls.Add(Me.Version, 2, 3)
        Me.TableLayoutPanel.Controls.Add(Me.Regnum, 2, 4)
        Me.TableLayoutPanel.Controls.Add(Me.RegDateLabel, 2, 6)
        Me.TableLayoutPanel.Controls.Add(Me.DirectorNameLabel, 2, 10)
        Me.TableLayoutPanel.Controls.Add(Me.ProgrammerNameLabel, 2, 11)
        Me.TableLayoutPanel.Controls.Add(Me.V1CreatorNameLabel, 2, 12)
        Me.TableLayoutPanel.Controls.Add(Me.DesignerNameLabel, 2, 13)
        Me.TableLayoutPanel.Controls.Add(Me.CompanyLabel, 2, 14)
        Me.TableLayoutPanel.Controls.Add(Me.HqLocationLabel, 2, 16)
        Me.TableLayoutPanel.Controls.Add(Me.LinkLabel1, 2, 17)
        Me.TableLayoutPanel.Controls.Add(Me.RegisteredTinLabel, 2, 7)
        Me.TableLayoutPanel.Controls.Add(Me.VipLabel, 3, 7)
        Me.TableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel.Margin = New System.Windows.Forms.Padding(5)
        Me.TableLayoutPanel.Name = "TableLayoutPanel"
        Me.TableLayoutPanel.RowCount = 19
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel.Size = New System.Drawing.Size(624, 441)
        Me.TableLayoutPanel.TabIndex = 1
        '
        'RegTinLabel
        '
        Me.RegTinLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.RegTinLabel.AutoSize = True
        Me.RegTinLabel.BackColor = System.Drawing.Color.Transparent
        Me.RegTinLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RegTinLabel.ForeColor = System.Drawing.Color.LightYellow
        Me.RegTinLabel.Location = New System.Drawing.Point(46, 178)
        Me.RegTinLabel.Name = "RegTinLabel"
        Me.RegTinLabel.Size = New System.Drawing.Size(138, 18)
        Me.RegTinLabel.TabIndex = 5
        Me.RegTinLabel.Text = "Registrovan za PIB:"
        '
        'RegName
        '
        Me.RegName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.RegName.AutoSize = True
        Me.TableLayoutPanel.SetColumnSpan(Me.RegName, 2)
        Me.RegName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RegName.Location = New System.Drawing.Point(232, 68)
        Me.RegName.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.RegName.Name = "RegName"
        Me.RegName.Size = New System.Drawing.Size(157, 18)
        Me.RegName.TabIndex = 1
        Me.RegName.Text = "Telnovex_MidleWare_Esir "
        '
        'Version
        '
        Me.Version.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Version.AutoSize = True
        Me.TableLayoutPanel.SetColumnSpan(Me.Version, 2)
        Me.Version.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Version.Location = New System.Drawing.Point(232, 90)
        Me.Version.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Version.Name = "Version"
        Me.Version.Size = New System.Drawing.Size(68, 18)
        Me.Version.TabIndex = 1
        Me.Version.Text = "499/2.3.0"
        '
        'Regnum
        '
        Me.Regnum.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Regnum.AutoSize = True
        Me.TableLayoutPanel.SetColumnSpan(Me.Regnum, 2)
        Me.Regnum.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Regnum.Location = New System.Drawing.Point(232, 112)
        Me.Regnum.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Regnum.Name = "Regnum"
        Me.Regnum.Size = New System.Drawing.Size(200, 18)
        Me.Regnum.TabIndex = 1
        Me.Regnum.Text = "000-092-00-00129/2022-0000"
        '
        'RegDateLabel
        '
        Me.RegDateLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.RegDateLabel.AutoSize = True
        Me.RegDateLabel.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel.SetColumnSpan(Me.RegDateLabel, 2)
        Me.RegDateLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RegDateLabel.Location = New System.Drawing.Point(233, 156)
        Me.RegDateLabel.Name = "RegDateLabel"
        Me.RegDateLabel.Size = New System.Drawing.Size(86, 18)
        Me.RegDateLabel.TabIndex = 5
        Me.RegDateLabel.Text = "dd.MM.yyyy"
        '
        'DirectorNameLabel
        '
        Me.DirectorNameLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.DirectorNameLabel.AutoSize = True
        Me.TableLayoutPanel.SetColumnSpan(Me.DirectorNameLabel, 2)
        Me.DirectorNameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DirectorNameLabel.Location = New System.Drawing.Point(232, 244)
        Me.DirectorNameLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DirectorNameLabel.Name = "DirectorNameLabel"
        Me.DirectorNameLabel.Size = New System.Drawing.Size(96, 18)
        Me.DirectorNameLabel.TabIndex = 1
        Me.DirectorNameLabel.Text = "Petar Petrović"
        '
        'ProgrammerNameLabel
        '
        Me.ProgrammerNameLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ProgrammerNameLabel.AutoSize = True
        Me.TableLayoutPanel.SetColumnSpan(Me.ProgrammerNameLabel, 2)
        Me.ProgrammerNameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ProgrammerNameLabel.Location = New System.Drawing.Point(232, 266)
        Me.ProgrammerNameLabel.Margin = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.ProgrammerNameLabel.Name = "ProgrammerNameLabel"
        Me.ProgrammerNameLabel.Size = New System.Drawing.Size(110, 18)
        Me.ProgrammerNameLabel.TabIndex = 1
        Me.ProgrammerNameLabel.Text = "Jovan Jovanović"
        '
        'V1CreatorNameLabel
        '
        Me.V1CreatorNameLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.V1CreatorNameLabel.AutoSize = True
        Me.TableLayoutPanel.SetColumnSpan(Me.V1CreatorNameLabel, 2)
        Me.V1CreatorNameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.V1CreatorNameLabel.Location = New System.Drawing.Point(232, 288)
        Me.V1CreatorNameLabel.Margin = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.V1CreatorNameLabel.Name = "V1CreatorNameLabel"
        Me.V1CreatorNameLabel.Size = New System.Drawing.Size(136, 18)
        Me.V1CreatorNameLabel.TabIndex = 1
        Me.V1CreatorNameLabel.Text = "Milan Milić"
        '
        'DesignerNameLabel
        '
        Me.DesignerNameLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.DesignerNameLabel.AutoSize = True
        Me.TableLayoutPanel.SetColumnSpan(Me.DesignerNameLabel, 2)
        Me.DesignerNameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DesignerNameLabel.Location = New System.Drawing.Point(232, 310)
        Me.DesignerNameLabel.Margin = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.DesignerNameLabel.Name = "DesignerNameLabel"
        Me.DesignerNameLabel.Size = New System.Drawing.Size(131, 18)
        Me.DesignerNameLabel.TabIndex = 1
        Me.DesignerNameLabel.Text = "Ana Anić"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.DeepSkyBlue
        Me.LinkLabel1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LinkLabel1.AutoSize = True
        Me.TableLayoutPanel.SetColumnSpan(Me.LinkLabel1, 3)
        Me.LinkLabel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(232, 398)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(123, 18)
        Me.LinkLabel1.TabIndex = 6
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.esir.example"
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.Indigo
        '
        'OProgram
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.[Dpi]
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(624, 441)
        Me.Controls.Add(Me.TableLayoutPanel)
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1024, 768)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(640, 480)
        Me.Name = "OProgram"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "O programu ESIR"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoverImageBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel.ResumeLayout(False)
        Me.TableLayoutPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents HqLocationLabel As Label
    Friend WithEvents CompanyLabel As Label
    Friend WithEvents BtnClose As Button
    Friend WithEvents VersionLabel As Label
    Friend WithEvents TitleLabel As Label
    Friend WithEvents RegNumLabel As Label
    Friend WithEvents CoverImageBox As PictureBox
    Friend WithEvents RegNameLabel As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents DesignerLabel As Label
    Friend WithEvents ProgrammerLabel As Label
    Friend WithEvents DirectorLabel As Label
    Friend WithEvents V1CreatorLabel As Label
    Friend WithEvents RegisteredLabel As Label
    Friend WithEvents RegisterButton As Button
    Friend WithEvents RegisteredTinLabel As Label
    Private WithEvents VipLabel As Label
    Friend WithEvents TableLayoutPanel As TableLayoutPanel
    Friend WithEvents DirectorNameLabel As Label
    Friend WithEvents V1CreatorNameLabel As Label
    Friend WithEvents ProgrammerNameLabel As Label
    Friend WithEvents DesignerNameLabel As Label
    Friend WithEvents RegName As Label
    Friend WithEvents Version As Label
    Friend WithEvents Regnum As Label
    Friend WithEvents RegDateLabel As Label
    Friend WithEvents RegTinLabel As Label
    Friend WithEvents LinkLabel1 As LinkLabel
End Class
