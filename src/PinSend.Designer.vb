<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PinSend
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PinSend))
        Me.PanelNaslov = New System.Windows.Forms.Panel()
        Me.WarningLabel = New System.Windows.Forms.Label()
        Me.PinTitle = New System.Windows.Forms.Label()
        Me.PanelBtns = New System.Windows.Forms.Panel()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.TxtPin = New System.Windows.Forms.TextBox()
        Me.EnterPinLabel = New System.Windows.Forms.Label()
        Me.PanelNaslov.SuspendLayout()
        Me.PanelBtns.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelNaslov
        '
        Me.PanelNaslov.BackColor = System.Drawing.Color.Black
        Me.PanelNaslov.Controls.Add(Me.PinTitle)
        Me.PanelNaslov.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelNaslov.Location = New System.Drawing.Point(0, 0)
        Me.PanelNaslov.Name = "PanelNaslov"
        Me.PanelNaslov.Size = New System.Drawing.Size(344, 68)
        Me.PanelNaslov.TabIndex = 0
        '
        'WarningLabel
        '
        Me.WarningLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.WarningLabel.ForeColor = System.Drawing.Color.Red
        Me.WarningLabel.Location = New System.Drawing.Point(-3, 189)
        Me.WarningLabel.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.WarningLabel.Name = "WarningLabel"
        Me.WarningLabel.Size = New System.Drawing.Size(350, 16)
        Me.WarningLabel.TabIndex = 0
        Me.WarningLabel.Text = "5 pogrešnih pokušaja će blokirati vašu karticu."
        Me.WarningLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PinTitle
        '
        Me.PinTitle.AutoSize = True
        Me.PinTitle.ForeColor = System.Drawing.Color.White
        Me.PinTitle.Location = New System.Drawing.Point(81, 19)
        Me.PinTitle.Name = "PinTitle"
        Me.PinTitle.Size = New System.Drawing.Size(173, 27)
        Me.PinTitle.TabIndex = 0
        Me.PinTitle.Text = "Unos PIN koda"
        '
        'PanelBtns
        '
        Me.PanelBtns.BackColor = System.Drawing.Color.Black
        Me.PanelBtns.Controls.Add(Me.BtnCancel)
        Me.PanelBtns.Controls.Add(Me.BtnOk)
        Me.PanelBtns.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBtns.Location = New System.Drawing.Point(0, 217)
        Me.PanelBtns.Name = "PanelBtns"
        Me.PanelBtns.Size = New System.Drawing.Size(344, 64)
        Me.PanelBtns.TabIndex = 1
        '
        'BtnCancel
        '
        Me.BtnCancel.AutoSize = True
        Me.BtnCancel.BackColor = System.Drawing.Color.Black
        Me.BtnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.FlatAppearance.BorderColor = System.Drawing.Color.DarkRed
        Me.BtnCancel.FlatAppearance.BorderSize = 2
        Me.BtnCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCancel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCancel.ForeColor = System.Drawing.Color.White
        Me.BtnCancel.Location = New System.Drawing.Point(215, 19)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(92, 33)
        Me.BtnCancel.TabIndex = 1
        Me.BtnCancel.Text = "Odustani"
        Me.BtnCancel.UseVisualStyleBackColor = False
        '
        'BtnOk
        '
        Me.BtnOk.AutoSize = True
        Me.BtnOk.BackColor = System.Drawing.Color.Black
        Me.BtnOk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.None
        Me.BtnOk.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.BtnOk.FlatAppearance.BorderSize = 2
        Me.BtnOk.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnOk.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOk.ForeColor = System.Drawing.Color.White
        Me.BtnOk.Location = New System.Drawing.Point(32, 19)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(92, 33)
        Me.BtnOk.TabIndex = 1
        Me.BtnOk.Text = "Ok"
        Me.BtnOk.UseVisualStyleBackColor = False
        '
        'TxtPin
        '
        Me.TxtPin.BackColor = System.Drawing.Color.White
        Me.TxtPin.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPin.ForeColor = System.Drawing.Color.Black
        Me.TxtPin.Location = New System.Drawing.Point(86, 134)
        Me.TxtPin.MaxLength = 4
        Me.TxtPin.Name = "TxtPin"
        Me.TxtPin.Size = New System.Drawing.Size(160, 39)
        Me.TxtPin.TabIndex = 0
        Me.TxtPin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtPin.UseSystemPasswordChar = True
        '
        'EnterPinLabel
        '
        Me.EnterPinLabel.AutoSize = True
        Me.EnterPinLabel.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.EnterPinLabel.ForeColor = System.Drawing.Color.Black
        Me.EnterPinLabel.Location = New System.Drawing.Point(99, 91)
        Me.EnterPinLabel.Name = "EnterPinLabel"
        Me.EnterPinLabel.Size = New System.Drawing.Size(130, 24)
        Me.EnterPinLabel.TabIndex = 0
        Me.EnterPinLabel.Text = "Ukucajte PIN"
        '
        'PinSend
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(14.0!, 27.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnCancel
        Me.ClientSize = New System.Drawing.Size(344, 281)
        Me.Controls.Add(Me.EnterPinLabel)
        Me.Controls.Add(Me.WarningLabel)
        Me.Controls.Add(Me.TxtPin)
        Me.Controls.Add(Me.PanelBtns)
        Me.Controls.Add(Me.PanelNaslov)
        Me.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PinSend"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Provera PIN koda"
        Me.PanelNaslov.ResumeLayout(False)
        Me.PanelNaslov.PerformLayout()
        Me.PanelBtns.ResumeLayout(False)
        Me.PanelBtns.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelNaslov As Panel
    Friend WithEvents WarningLabel As Label
    Friend WithEvents PinTitle As Label
    Friend WithEvents PanelBtns As Panel
    Friend WithEvents BtnOk As Button
    Friend WithEvents TxtPin As TextBox
    Friend WithEvents BtnCancel As Button
    Friend WithEvents EnterPinLabel As Label
End Class
