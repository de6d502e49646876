<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IzvestajChoice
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IzvestajChoice))
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.PanelBtns = New System.Windows.Forms.Panel()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.IzvChoice = New System.Windows.Forms.GroupBox()
        Me.RBDatum = New System.Windows.Forms.RadioButton()
        Me.RBDanas = New System.Windows.Forms.RadioButton()
        Me.PanelDatums = New System.Windows.Forms.Panel()
        Me.TxtOdGodina = New System.Windows.Forms.TextBox()
        Me.TxtDoGodina = New System.Windows.Forms.TextBox()
        Me.TxtDoMesec = New System.Windows.Forms.TextBox()
        Me.TxtDoDan = New System.Windows.Forms.TextBox()
        Me.TxtOdMesec = New System.Windows.Forms.TextBox()
        Me.TxtOdDan = New System.Windows.Forms.TextBox()
        Me.ToLabel = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.YearLabel = New System.Windows.Forms.Label()
        Me.MonthLabel = New System.Windows.Forms.Label()
        Me.DayLabel = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FromLabel = New System.Windows.Forms.Label()
        Me.TxtStatus = New System.Windows.Forms.TextBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.PanelTop.SuspendLayout()
        Me.PanelBtns.SuspendLayout()
        Me.IzvChoice.SuspendLayout()
        Me.PanelDatums.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.BackColor = System.Drawing.Color.Black
        Me.PanelTop.Controls.Add(Me.TitleLabel)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.ForeColor = System.Drawing.Color.White
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(304, 60)
        Me.PanelTop.TabIndex = 0
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(93, 13)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(114, 32)
        Me.TitleLabel.TabIndex = 0
        Me.TitleLabel.Text = "Izveštaj"
        '
        'PanelBtns
        '
        Me.PanelBtns.BackColor = System.Drawing.Color.Black
        Me.PanelBtns.Controls.Add(Me.BtnClose)
        Me.PanelBtns.Controls.Add(Me.BtnOk)
        Me.PanelBtns.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBtns.ForeColor = System.Drawing.Color.White
        Me.PanelBtns.Location = New System.Drawing.Point(0, 331)
        Me.PanelBtns.Name = "PanelBtns"
        Me.PanelBtns.Size = New System.Drawing.Size(304, 70)
        Me.PanelBtns.TabIndex = 0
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
        Me.BtnClose.Location = New System.Drawing.Point(156, 15)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(142, 34)
        Me.BtnClose.TabIndex = 10
        Me.BtnClose.Text = "Odustani"
        Me.ToolTip.SetToolTip(Me.BtnClose, "Zatvori prozor")
        Me.BtnClose.UseVisualStyleBackColor = False
        '
        'BtnOk
        '
        Me.BtnOk.AutoSize = True
        Me.BtnOk.BackColor = System.Drawing.Color.Black
        Me.BtnOk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnOk.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.BtnOk.FlatAppearance.BorderSize = 2
        Me.BtnOk.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnOk.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOk.Location = New System.Drawing.Point(7, 15)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(144, 34)
        Me.BtnOk.TabIndex = 9
        Me.BtnOk.Text = "Izradi izveštaj"
        Me.ToolTip.SetToolTip(Me.BtnOk, "Formiraj i prikaži izveštaj po zadatim kriterijumima")
        Me.BtnOk.UseVisualStyleBackColor = False
        '
        'IzvChoice
        '
        Me.IzvChoice.Controls.Add(Me.RBDatum)
        Me.IzvChoice.Controls.Add(Me.RBDanas)
        Me.IzvChoice.Location = New System.Drawing.Point(15, 70)
        Me.IzvChoice.Name = "IzvChoice"
        Me.IzvChoice.Size = New System.Drawing.Size(275, 65)
        Me.IzvChoice.TabIndex = 0
        Me.IzvChoice.TabStop = False
        Me.IzvChoice.Text = "Tip izveštaja"
        '
        'RBDatum
        '
        Me.RBDatum.AutoSize = True
        Me.RBDatum.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RBDatum.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBDatum.Location = New System.Drawing.Point(150, 25)
        Me.RBDatum.Name = "RBDatum"
        Me.RBDatum.Size = New System.Drawing.Size(90, 21)
        Me.RBDatum.TabIndex = 2
        Me.RBDatum.Text = "Periodični"
        Me.ToolTip.SetToolTip(Me.RBDatum, "Uradi izveštaj za " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "zadati period")
        Me.RBDatum.UseVisualStyleBackColor = True
        '
        'RBDanas
        '
        Me.RBDanas.AutoSize = True
        Me.RBDanas.Checked = True
        Me.RBDanas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RBDanas.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBDanas.Location = New System.Drawing.Point(30, 25)
        Me.RBDanas.Name = "RBDanas"
        Me.RBDanas.Size = New System.Drawing.Size(83, 21)
        Me.RBDanas.TabIndex = 1
        Me.RBDanas.TabStop = True
        Me.RBDanas.Text = "Današnji"
        Me.ToolTip.SetToolTip(Me.RBDanas, "Napravi izveštaj" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "o danas izdatim računima")
        Me.RBDanas.UseVisualStyleBackColor = True
        '
        'PanelDatums
        '
        Me.PanelDatums.Controls.Add(Me.TxtOdGodina)
        Me.PanelDatums.Controls.Add(Me.TxtDoGodina)
        Me.PanelDatums.Controls.Add(Me.TxtDoMesec)
        Me.PanelDatums.Controls.Add(Me.TxtDoDan)
        Me.PanelDatums.Controls.Add(Me.TxtOdMesec)
        Me.PanelDatums.Controls.Add(Me.TxtOdDan)
        Me.PanelDatums.Controls.Add(Me.ToLabel)
        Me.PanelDatums.Controls.Add(Me.Label6)
        Me.PanelDatums.Controls.Add(Me.Label4)
        Me.PanelDatums.Controls.Add(Me.Label5)
        Me.PanelDatums.Controls.Add(Me.YearLabel)
        Me.PanelDatums.Controls.Add(Me.MonthLabel)
        Me.PanelDatums.Controls.Add(Me.DayLabel)
        Me.PanelDatums.Controls.Add(Me.Label3)
        Me.PanelDatums.Controls.Add(Me.FromLabel)
        Me.PanelDatums.Location = New System.Drawing.Point(15, 150)
        Me.PanelDatums.Name = "PanelDatums"
        Me.PanelDatums.Size = New System.Drawing.Size(275, 115)
        Me.PanelDatums.TabIndex = 2
        '
        'TxtOdGodina
        '
        Me.TxtOdGodina.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOdGodina.Location = New System.Drawing.Point(181, 21)
        Me.TxtOdGodina.MaxLength = 4
        Me.TxtOdGodina.Name = "TxtOdGodina"
        Me.TxtOdGodina.Size = New System.Drawing.Size(79, 26)
        Me.TxtOdGodina.TabIndex = 5
        '
        'TxtDoGodina
        '
        Me.TxtDoGodina.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDoGodina.Location = New System.Drawing.Point(181, 75)
        Me.TxtDoGodina.MaxLength = 4
        Me.TxtDoGodina.Name = "TxtDoGodina"
        Me.TxtDoGodina.Size = New System.Drawing.Size(79, 26)
        Me.TxtDoGodina.TabIndex = 8
        '
        'TxtDoMesec
        '
        Me.TxtDoMesec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDoMesec.Location = New System.Drawing.Point(118, 75)
        Me.TxtDoMesec.MaxLength = 2
        Me.TxtDoMesec.Name = "TxtDoMesec"
        Me.TxtDoMesec.Size = New System.Drawing.Size(39, 26)
        Me.TxtDoMesec.TabIndex = 7
        '
        'TxtDoDan
        '
        Me.TxtDoDan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDoDan.Location = New System.Drawing.Point(55, 75)
        Me.TxtDoDan.MaxLength = 2
        Me.TxtDoDan.Name = "TxtDoDan"
        Me.TxtDoDan.Size = New System.Drawing.Size(39, 26)
        Me.TxtDoDan.TabIndex = 6
        '
        'TxtOdMesec
        '
        Me.TxtOdMesec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOdMesec.Location = New System.Drawing.Point(118, 21)
        Me.TxtOdMesec.MaxLength = 2
        Me.TxtOdMesec.Name = "TxtOdMesec"
        Me.TxtOdMesec.Size = New System.Drawing.Size(39, 26)
        Me.TxtOdMesec.TabIndex = 4
        '
        'TxtOdDan
        '
        Me.TxtOdDan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOdDan.Location = New System.Drawing.Point(55, 21)
        Me.TxtOdDan.MaxLength = 2
        Me.TxtOdDan.Name = "TxtOdDan"
        Me.TxtOdDan.Size = New System.Drawing.Size(39, 26)
        Me.TxtOdDan.TabIndex = 3
        '
        'ToLabel
        '
        Me.ToLabel.AutoSize = True
        Me.ToLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToLabel.Location = New System.Drawing.Point(5, 77)
        Me.ToLabel.Name = "ToLabel"
        Me.ToLabel.Size = New System.Drawing.Size(28, 16)
        Me.ToLabel.TabIndex = 0
        Me.ToLabel.Text = "Do:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(163, 77)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(12, 18)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "/"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(163, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(12, 18)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "/"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(100, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(12, 18)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "/"
        '
        'YearLabel
        '
        Me.YearLabel.AutoSize = True
        Me.YearLabel.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.YearLabel.ForeColor = System.Drawing.Color.DimGray
        Me.YearLabel.Location = New System.Drawing.Point(182, 52)
        Me.YearLabel.Name = "YearLabel"
        Me.YearLabel.Size = New System.Drawing.Size(54, 16)
        Me.YearLabel.TabIndex = 0
        Me.YearLabel.Text = "Godina"
        '
        'MonthLabel
        '
        Me.MonthLabel.AutoSize = True
        Me.MonthLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MonthLabel.ForeColor = System.Drawing.Color.DimGray
        Me.MonthLabel.Location = New System.Drawing.Point(111, 52)
        Me.MonthLabel.Name = "MonthLabel"
        Me.MonthLabel.Size = New System.Drawing.Size(47, 16)
        Me.MonthLabel.TabIndex = 0
        Me.MonthLabel.Text = "Mesec"
        '
        'DayLabel
        '
        Me.DayLabel.AutoSize = True
        Me.DayLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DayLabel.ForeColor = System.Drawing.Color.DimGray
        Me.DayLabel.Location = New System.Drawing.Point(55, 52)
        Me.DayLabel.Name = "DayLabel"
        Me.DayLabel.Size = New System.Drawing.Size(31, 16)
        Me.DayLabel.TabIndex = 0
        Me.DayLabel.Text = "Dan"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(100, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(12, 18)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "/"
        '
        'FromLabel
        '
        Me.FromLabel.AutoSize = True
        Me.FromLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromLabel.Location = New System.Drawing.Point(5, 24)
        Me.FromLabel.Name = "FromLabel"
        Me.FromLabel.Size = New System.Drawing.Size(29, 16)
        Me.FromLabel.TabIndex = 0
        Me.FromLabel.Text = "Od:"
        '
        'TxtStatus
        '
        Me.TxtStatus.BackColor = System.Drawing.Color.White
        Me.TxtStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtStatus.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TxtStatus.ForeColor = System.Drawing.Color.Black
        Me.TxtStatus.Location = New System.Drawing.Point(15, 270)
        Me.TxtStatus.Multiline = True
        Me.TxtStatus.Name = "TxtStatus"
        Me.TxtStatus.ReadOnly = True
        Me.TxtStatus.Size = New System.Drawing.Size(275, 55)
        Me.TxtStatus.TabIndex = 0
        Me.TxtStatus.TabStop = False
        Me.TxtStatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ToolTip
        '
        Me.ToolTip.IsBalloon = True
        '
        'IzvestajChoice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.CancelButton = Me.BtnClose
        Me.ClientSize = New System.Drawing.Size(304, 401)
        Me.Controls.Add(Me.TxtStatus)
        Me.Controls.Add(Me.PanelDatums)
        Me.Controls.Add(Me.IzvChoice)
        Me.Controls.Add(Me.PanelBtns)
        Me.Controls.Add(Me.PanelTop)
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(320, 440)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(320, 440)
        Me.Name = "IzvestajChoice"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Izveštaj"
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        Me.PanelBtns.ResumeLayout(False)
        Me.PanelBtns.PerformLayout()
        Me.IzvChoice.ResumeLayout(False)
        Me.IzvChoice.PerformLayout()
        Me.PanelDatums.ResumeLayout(False)
        Me.PanelDatums.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TxtOdGodina As TextBox
    Friend WithEvents TxtDoGodina As TextBox
    Friend WithEvents TxtDoMesec As TextBox
    Friend WithEvents TxtDoDan As TextBox
    Friend WithEvents TxtOdMesec As TextBox
    Friend WithEvents TxtOdDan As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents YearLabel As Label
    Friend WithEvents MonthLabel As Label
    Friend WithEvents DayLabel As Label
End Class
