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
    Private components As System.ComponentModel.IContainer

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
        Me.ToLabel = New System.Windows.Forms.Label()
        Me.FromLabel = New System.Windows.Forms.Label()
        Me.TxtStatus = New System.Windows.Forms.TextBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.FromDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.ToDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.DatesTableLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelTop.SuspendLayout()
        Me.PanelBtns.SuspendLayout()
        Me.IzvChoice.SuspendLayout()
        Me.PanelDatums.SuspendLayout()
        Me.TableLayoutPanel.SuspendLayout()
        Me.DatesTableLayoutPanel.SuspendLayout()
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
        Me.PanelTop.Size = New System.Drawing.Size(464, 60)
        Me.PanelTop.TabIndex = 0
        '
        'TitleLabel
        '
        Me.TitleLabel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(178, 10)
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
        Me.PanelBtns.Location = New System.Drawing.Point(0, 371)
        Me.PanelBtns.Name = "PanelBtns"
        Me.PanelBtns.Size = New System.Drawing.Size(464, 70)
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
        Me.BtnClose.Location = New System.Drawing.Point(316, 15)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(142, 34)
        Me.BtnClose.TabIndex = 10
        Me.BtnClose.Text = "Odustani"
        Me.ToolTip.SetToolTip(Me.BtnClose, "Zatvori prozor")
        Me.BtnClose.UseVisualStyleBackColor = False
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = System.Windows.Forms.AnchorStyles.Left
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
        Me.IzvChoice.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IzvChoice.BackColor = System.Drawing.Color.WhiteSmoke
        Me.IzvChoice.Controls.Add(Me.RBDatum)
        Me.IzvChoice.Controls.Add(Me.RBDanas)
        Me.IzvChoice.Location = New System.Drawing.Point(10, 10)
        Me.IzvChoice.Margin = New System.Windows.Forms.Padding(10)
        Me.IzvChoice.Name = "IzvChoice"
        Me.IzvChoice.Size = New System.Drawing.Size(444, 57)
        Me.IzvChoice.TabIndex = 0
        Me.IzvChoice.TabStop = False
        Me.IzvChoice.Text = "Tip izveštaja"
        '
        'RBDatum
        '
        Me.RBDatum.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.RBDatum.AutoSize = True
        Me.RBDatum.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RBDatum.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBDatum.Location = New System.Drawing.Point(263, 26)
        Me.RBDatum.Name = "RBDatum"
        Me.RBDatum.Size = New System.Drawing.Size(90, 21)
        Me.RBDatum.TabIndex = 2
        Me.RBDatum.Text = "Periodični"
        Me.ToolTip.SetToolTip(Me.RBDatum, "Uradi izveštaj za " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "zadati period")
        Me.RBDatum.UseVisualStyleBackColor = True
        '
        'RBDanas
        '
        Me.RBDanas.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.RBDanas.AutoSize = True
        Me.RBDanas.Checked = True
        Me.RBDanas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RBDanas.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBDanas.Location = New System.Drawing.Point(75, 26)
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
        Me.PanelDatums.Controls.Add(Me.DatesTableLayoutPanel)
        Me.PanelDatums.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelDatums.Location = New System.Drawing.Point(3, 80)
        Me.PanelDatums.Name = "PanelDatums"
        Me.PanelDatums.Size = New System.Drawing.Size(458, 149)
        Me.PanelDatums.TabIndex = 2
        '
        'ToLabel
        '
        Me.ToLabel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.ToLabel.AutoSize = True
        Me.ToLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToLabel.Location = New System.Drawing.Point(152, 103)
        Me.ToLabel.Name = "ToLabel"
        Me.ToLabel.Size = New System.Drawing.Size(28, 16)
        Me.ToLabel.TabIndex = 0
        Me.ToLabel.Text = "Do:"
        '
        'FromLabel
        '
        Me.FromLabel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.FromLabel.AutoSize = True
        Me.FromLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromLabel.Location = New System.Drawing.Point(151, 29)
        Me.FromLabel.Name = "FromLabel"
        Me.FromLabel.Size = New System.Drawing.Size(29, 16)
        Me.FromLabel.TabIndex = 0
        Me.FromLabel.Text = "Od:"
        '
        'TxtStatus
        '
        Me.TxtStatus.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TxtStatus.BackColor = System.Drawing.Color.White
        Me.TxtStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtStatus.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TxtStatus.ForeColor = System.Drawing.Color.Black
        Me.TxtStatus.Location = New System.Drawing.Point(14, 235)
        Me.TxtStatus.Multiline = True
        Me.TxtStatus.Name = "TxtStatus"
        Me.TxtStatus.ReadOnly = True
        Me.TxtStatus.Size = New System.Drawing.Size(436, 73)
        Me.TxtStatus.TabIndex = 0
        Me.TxtStatus.TabStop = False
        Me.TxtStatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ToolTip
        '
        Me.ToolTip.IsBalloon = True
        '
        'TableLayoutPanel
        '
        Me.TableLayoutPanel.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel.ColumnCount = 1
        Me.TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel.Controls.Add(Me.PanelDatums, 0, 1)
        Me.TableLayoutPanel.Controls.Add(Me.IzvChoice, 0, 0)
        Me.TableLayoutPanel.Controls.Add(Me.TxtStatus, 0, 2)
        Me.TableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel.Location = New System.Drawing.Point(0, 60)
        Me.TableLayoutPanel.Name = "TableLayoutPanel"
        Me.TableLayoutPanel.RowCount = 3
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel.Size = New System.Drawing.Size(464, 311)
        Me.TableLayoutPanel.TabIndex = 3
        '
        'FromDateTimePicker
        '
        Me.FromDateTimePicker.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.FromDateTimePicker.CustomFormat = "dd.MM.yyyy"
        Me.FromDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FromDateTimePicker.Location = New System.Drawing.Point(186, 24)
        Me.FromDateTimePicker.Name = "FromDateTimePicker"
        Me.FromDateTimePicker.Size = New System.Drawing.Size(200, 26)
        Me.FromDateTimePicker.TabIndex = 9
        '
        'ToDateTimePicker
        '
        Me.ToDateTimePicker.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ToDateTimePicker.CustomFormat = "dd.MM.yyyy"
        Me.ToDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ToDateTimePicker.Location = New System.Drawing.Point(186, 98)
        Me.ToDateTimePicker.Name = "ToDateTimePicker"
        Me.ToDateTimePicker.Size = New System.Drawing.Size(200, 26)
        Me.ToDateTimePicker.TabIndex = 9
        '
        'DatesTableLayoutPanel
        '
        Me.DatesTableLayoutPanel.ColumnCount = 2
        Me.DatesTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.DatesTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.DatesTableLayoutPanel.Controls.Add(Me.FromDateTimePicker, 1, 0)
        Me.DatesTableLayoutPanel.Controls.Add(Me.ToLabel, 0, 1)
        Me.DatesTableLayoutPanel.Controls.Add(Me.ToDateTimePicker, 1, 1)
        Me.DatesTableLayoutPanel.Controls.Add(Me.FromLabel, 0, 0)
        Me.DatesTableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DatesTableLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.DatesTableLayoutPanel.Name = "DatesTableLayoutPanel"
        Me.DatesTableLayoutPanel.RowCount = 2
        Me.DatesTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.DatesTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.DatesTableLayoutPanel.Size = New System.Drawing.Size(458, 149)
        Me.DatesTableLayoutPanel.TabIndex = 10
        '
        'IzvestajChoice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.CancelButton = Me.BtnClose
        Me.ClientSize = New System.Drawing.Size(464, 441)
        Me.Controls.Add(Me.TableLayoutPanel)
        Me.Controls.Add(Me.PanelBtns)
        Me.Controls.Add(Me.PanelTop)
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(480, 480)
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
        Me.TableLayoutPanel.ResumeLayout(False)
        Me.TableLayoutPanel.PerformLayout()
        Me.DatesTableLayoutPanel.ResumeLayout(False)
        Me.DatesTableLayoutPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelTop As Panel
    Friend WithEvents PanelBtns As Panel
    Friend WithEvents IzvChoice As GroupBox
    Friend WithEvents RBDatum As RadioButton
    Friend WithEvents RBDanas As RadioButton
    Friend WithEvents PanelDatums As Panel
    Friend WithEvents ToLabel As Label
    Friend WithEvents FromLabel As Label
    Friend WithEvents TitleLabel As Label
    Friend WithEvents BtnClose As Button
    Friend WithEvents BtnOk As Button
    Friend WithEvents TxtStatus As TextBox
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents TableLayoutPanel As TableLayoutPanel
    Friend WithEvents ToDateTimePicker As DateTimePicker
    Friend WithEvents FromDateTimePicker As DateTimePicker
    Friend WithEvents DatesTableLayoutPanel As TableLayoutPanel
End Class
