<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SplashScreen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SplashScreen))
        MainLayoutPanel = New TableLayoutPanel()
        DetailsLayoutPanel = New TableLayoutPanel()
        Copyright = New Label()
        ApplicationTitle = New Label()
        Version = New Label()
        MainLayoutPanel.SuspendLayout()
        DetailsLayoutPanel.SuspendLayout()
        SuspendLayout()
        ' 
        ' MainLayoutPanel
        ' 
        MainLayoutPanel.BackgroundImage = My.Resources.Resources.esir_cover_by_eszter_400x600px
        MainLayoutPanel.BackgroundImageLayout = ImageLayout.None
        MainLayoutPanel.ColumnCount = 3
        MainLayoutPanel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 10F))
        MainLayoutPanel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 80F))
        MainLayoutPanel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 10F))
        MainLayoutPanel.Controls.Add(DetailsLayoutPanel, 1, 1)
        MainLayoutPanel.Dock = DockStyle.Fill
        MainLayoutPanel.Location = New Point(0, 0)
        MainLayoutPanel.Name = "MainLayoutPanel"
        MainLayoutPanel.RowStyles.Add(New RowStyle(SizeType.Percent, 40F))
        MainLayoutPanel.RowStyles.Add(New RowStyle(SizeType.Percent, 60F))
        MainLayoutPanel.Size = New Size(401, 600)
        MainLayoutPanel.TabIndex = 0
        ' 
        ' DetailsLayoutPanel
        ' 
        DetailsLayoutPanel.Anchor = AnchorStyles.Top
        DetailsLayoutPanel.AutoSize = True
        DetailsLayoutPanel.BackColor = Color.Transparent
        DetailsLayoutPanel.ColumnCount = 1
        DetailsLayoutPanel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100F))
        DetailsLayoutPanel.Controls.Add(Copyright, 1, 1)
        DetailsLayoutPanel.Controls.Add(ApplicationTitle, 0, 0)
        DetailsLayoutPanel.Controls.Add(Version, 1, 1)
        DetailsLayoutPanel.Location = New Point(104, 240)
        DetailsLayoutPanel.Margin = New Padding(0)
        DetailsLayoutPanel.Name = "DetailsLayoutPanel"
        DetailsLayoutPanel.RowStyles.Add(New RowStyle(SizeType.Percent, 50F))
        DetailsLayoutPanel.RowStyles.Add(New RowStyle(SizeType.Percent, 50F))
        DetailsLayoutPanel.RowStyles.Add(New RowStyle(SizeType.Absolute, 20F))
        DetailsLayoutPanel.Size = New Size(192, 78)
        DetailsLayoutPanel.TabIndex = 1
        ' 
        ' Copyright
        ' 
        Copyright.Anchor = AnchorStyles.None
        Copyright.AutoSize = True
        Copyright.BackColor = Color.Transparent
        Copyright.Font = New Font("Microsoft Sans Serif", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Copyright.ForeColor = Color.Black
        Copyright.Location = New Point(53, 58)
        Copyright.Name = "Copyright"
        Copyright.Size = New Size(85, 20)
        Copyright.TabIndex = 2
        Copyright.Text = "Copyright"
        ' 
        ' ApplicationTitle
        ' 
        ApplicationTitle.Anchor = AnchorStyles.Top
        ApplicationTitle.AutoSize = True
        ApplicationTitle.BackColor = Color.Transparent
        ApplicationTitle.Font = New Font("Microsoft Sans Serif", 18F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        ApplicationTitle.ForeColor = Color.Black
        ApplicationTitle.Location = New Point(3, 0)
        ApplicationTitle.Name = "ApplicationTitle"
        ApplicationTitle.Size = New Size(186, 29)
        ApplicationTitle.TabIndex = 0
        ApplicationTitle.Text = "Application Title"
        ApplicationTitle.TextAlign = ContentAlignment.BottomLeft
        ' 
        ' Version
        ' 
        Version.Anchor = AnchorStyles.None
        Version.AutoSize = True
        Version.BackColor = Color.Transparent
        Version.Font = New Font("Microsoft Sans Serif", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Version.ForeColor = Color.Black
        Version.Location = New Point(26, 33)
        Version.Margin = New Padding(0)
        Version.Name = "Version"
        Version.Size = New Size(139, 20)
        Version.TabIndex = 1
        Version.Text = "Version {0}.{1:0}"
        Version.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' SplashScreen
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(401, 600)
        ControlBox = False
        Controls.Add(MainLayoutPanel)
        FormBorderStyle = FormBorderStyle.FixedSingle
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        MaximizeBox = False
        MinimizeBox = False
        Name = "SplashScreen"
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterScreen
        MainLayoutPanel.ResumeLayout(False)
        MainLayoutPanel.PerformLayout()
        DetailsLayoutPanel.ResumeLayout(False)
        DetailsLayoutPanel.PerformLayout()
        ResumeLayout(False)
    End Sub
    Friend WithEvents MainLayoutPanel As TableLayoutPanel
    Friend WithEvents ApplicationTitle As Label
    Friend WithEvents DetailsLayoutPanel As TableLayoutPanel
    Friend WithEvents Copyright As Label
    Friend WithEvents Version As Label

End Class
