<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataForm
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DataForm))
        Me.PanelBtns = New System.Windows.Forms.Panel()
        Me.BtnTransferData = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.BtnJournal = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.DataGridView = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RACNUMDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AMDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TIPDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JOURDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RacuniBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.MidlDatabaseDataSet = New KasaMiddle.MidlDatabaseDataSet()
        Me.GP = New System.Windows.Forms.GroupBox()
        Me.RBIznos = New System.Windows.Forms.RadioButton()
        Me.RBBr = New System.Windows.Forms.RadioButton()
        Me.TxtSearch = New System.Windows.Forms.TextBox()
        Me.fromLabel = New System.Windows.Forms.Label()
        Me.toLabel = New System.Windows.Forms.Label()
        Me.RacuniTableAdapter = New KasaMiddle.MidlDatabaseDataSetTableAdapters.RacuniTableAdapter()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.FromDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.ToDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.SearchLabel = New System.Windows.Forms.Label()
        Me.PanelBtns.SuspendLayout()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RacuniBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MidlDatabaseDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GP.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelBtns
        '
        Me.PanelBtns.BackColor = System.Drawing.Color.Black
        Me.PanelBtns.Controls.Add(Me.BtnTransferData)
        Me.PanelBtns.Controls.Add(Me.BtnDelete)
        Me.PanelBtns.Controls.Add(Me.BtnJournal)
        Me.PanelBtns.Controls.Add(Me.BtnClose)
        Me.PanelBtns.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBtns.ForeColor = System.Drawing.Color.White
        Me.PanelBtns.Location = New System.Drawing.Point(0, 673)
        Me.PanelBtns.Name = "PanelBtns"
        Me.PanelBtns.Size = New System.Drawing.Size(830, 60)
        Me.PanelBtns.TabIndex = 0
        '
        'BtnTransferData
        '
        Me.BtnTransferData.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.BtnTransferData.AutoSize = True
        Me.BtnTransferData.BackColor = System.Drawing.Color.Black
        Me.BtnTransferData.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnTransferData.Enabled = False
        Me.BtnTransferData.FlatAppearance.BorderColor = System.Drawing.Color.LightGoldenrodYellow
        Me.BtnTransferData.FlatAppearance.BorderSize = 2
        Me.BtnTransferData.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnTransferData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnTransferData.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnTransferData.ForeColor = System.Drawing.Color.Silver
        Me.BtnTransferData.Location = New System.Drawing.Point(344, 10)
        Me.BtnTransferData.Name = "BtnTransferData"
        Me.BtnTransferData.Size = New System.Drawing.Size(135, 33)
        Me.BtnTransferData.TabIndex = 9
        Me.BtnTransferData.Text = "Preuzmi"
        Me.ToolTip.SetToolTip(Me.BtnTransferData, "Preuzmi podatke izabranog računa")
        Me.BtnTransferData.UseVisualStyleBackColor = False
        Me.BtnTransferData.Visible = False
        '
        'BtnDelete
        '
        Me.BtnDelete.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.BtnDelete.AutoSize = True
        Me.BtnDelete.BackColor = System.Drawing.Color.Black
        Me.BtnDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnDelete.Enabled = False
        Me.BtnDelete.FlatAppearance.BorderColor = System.Drawing.Color.OrangeRed
        Me.BtnDelete.FlatAppearance.BorderSize = 2
        Me.BtnDelete.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDelete.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDelete.ForeColor = System.Drawing.Color.White
        Me.BtnDelete.Location = New System.Drawing.Point(344, 10)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(135, 33)
        Me.BtnDelete.TabIndex = 8
        Me.BtnDelete.Text = "Obriši"
        Me.ToolTip.SetToolTip(Me.BtnDelete, "Brisanje izabranog računa")
        Me.BtnDelete.UseVisualStyleBackColor = False
        Me.BtnDelete.Visible = False
        '
        'BtnJournal
        '
        Me.BtnJournal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnJournal.AutoSize = True
        Me.BtnJournal.BackColor = System.Drawing.Color.Black
        Me.BtnJournal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnJournal.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.BtnJournal.FlatAppearance.BorderSize = 2
        Me.BtnJournal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnJournal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnJournal.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnJournal.Location = New System.Drawing.Point(18, 10)
        Me.BtnJournal.Name = "BtnJournal"
        Me.BtnJournal.Size = New System.Drawing.Size(135, 33)
        Me.BtnJournal.TabIndex = 7
        Me.BtnJournal.Text = "Prikaži račun"
        Me.ToolTip.SetToolTip(Me.BtnJournal, "Prikaži  izabrani račun (žurnal) na ekranu bez mogućnosti štampanja")
        Me.BtnJournal.UseVisualStyleBackColor = False
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.AutoSize = True
        Me.BtnClose.BackColor = System.Drawing.Color.Black
        Me.BtnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnClose.FlatAppearance.BorderColor = System.Drawing.Color.DarkRed
        Me.BtnClose.FlatAppearance.BorderSize = 2
        Me.BtnClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.Location = New System.Drawing.Point(670, 10)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(135, 33)
        Me.BtnClose.TabIndex = 10
        Me.BtnClose.Text = "Odustani"
        Me.ToolTip.SetToolTip(Me.BtnClose, "Zatvori")
        Me.BtnClose.UseVisualStyleBackColor = False
        '
        'DataGridView
        '
        Me.DataGridView.AllowUserToAddRows = False
        Me.DataGridView.AllowUserToDeleteRows = False
        Me.DataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView.AutoGenerateColumns = False
        Me.DataGridView.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.RACNUMDataGridViewTextBoxColumn, Me.AMDataGridViewTextBoxColumn, Me.TIPDataGridViewTextBoxColumn, Me.JOURDataGridViewTextBoxColumn})
        Me.DataGridView.DataSource = Me.RacuniBindingSource
        Me.DataGridView.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView.GridColor = System.Drawing.Color.Gray
        Me.DataGridView.Location = New System.Drawing.Point(10, 76)
        Me.DataGridView.Margin = New System.Windows.Forms.Padding(0)
        Me.DataGridView.MultiSelect = False
        Me.DataGridView.Name = "DataGridView"
        Me.DataGridView.ReadOnly = True
        Me.DataGridView.RowHeadersVisible = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        Me.DataGridView.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView.Size = New System.Drawing.Size(809, 577)
        Me.DataGridView.TabIndex = 6
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "ID"
        Me.DataGridViewTextBoxColumn1.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "SEND"
        Me.DataGridViewTextBoxColumn2.HeaderText = "SEND"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "RESPOND"
        Me.DataGridViewTextBoxColumn3.HeaderText = "RESPOND"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "DATUM"
        Me.DataGridViewTextBoxColumn4.FillWeight = 25.0!
        Me.DataGridViewTextBoxColumn4.HeaderText = "Datum izdavanja"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'RACNUMDataGridViewTextBoxColumn
        '
        Me.RACNUMDataGridViewTextBoxColumn.DataPropertyName = "RACNUM"
        Me.RACNUMDataGridViewTextBoxColumn.FillWeight = 40.0!
        Me.RACNUMDataGridViewTextBoxColumn.HeaderText = "Broj računa"
        Me.RACNUMDataGridViewTextBoxColumn.Name = "RACNUMDataGridViewTextBoxColumn"
        Me.RACNUMDataGridViewTextBoxColumn.ReadOnly = True
        '
        'AMDataGridViewTextBoxColumn
        '
        Me.AMDataGridViewTextBoxColumn.DataPropertyName = "AM"
        Me.AMDataGridViewTextBoxColumn.FillWeight = 25.0!
        Me.AMDataGridViewTextBoxColumn.HeaderText = "Iznos računa"
        Me.AMDataGridViewTextBoxColumn.Name = "AMDataGridViewTextBoxColumn"
        Me.AMDataGridViewTextBoxColumn.ReadOnly = True
        '
        'TIPDataGridViewTextBoxColumn
        '
        Me.TIPDataGridViewTextBoxColumn.DataPropertyName = "TIP"
        Me.TIPDataGridViewTextBoxColumn.FillWeight = 10.0!
        Me.TIPDataGridViewTextBoxColumn.HeaderText = "Tip"
        Me.TIPDataGridViewTextBoxColumn.Name = "TIPDataGridViewTextBoxColumn"
        Me.TIPDataGridViewTextBoxColumn.ReadOnly = True
        '
        'JOURDataGridViewTextBoxColumn
        '
        Me.JOURDataGridViewTextBoxColumn.DataPropertyName = "JOUR"
        Me.JOURDataGridViewTextBoxColumn.HeaderText = "JOUR"
        Me.JOURDataGridViewTextBoxColumn.Name = "JOURDataGridViewTextBoxColumn"
        Me.JOURDataGridViewTextBoxColumn.ReadOnly = True
        Me.JOURDataGridViewTextBoxColumn.Visible = False
        '
        'RacuniBindingSource
        '
        Me.RacuniBindingSource.DataMember = "Racuni"
        Me.RacuniBindingSource.DataSource = Me.MidlDatabaseDataSet
        '
        'MidlDatabaseDataSet
        '
        Me.MidlDatabaseDataSet.DataSetName = "MidlDatabaseDataSet"
        Me.MidlDatabaseDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GP
        '
        Me.GP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GP.Controls.Add(Me.RBIznos)
        Me.GP.Controls.Add(Me.RBBr)
        Me.GP.Location = New System.Drawing.Point(654, 2)
        Me.GP.Name = "GP"
        Me.GP.Size = New System.Drawing.Size(164, 39)
        Me.GP.TabIndex = 0
        Me.GP.TabStop = False
        Me.GP.Text = "Uslov pretrage"
        '
        'RBIznos
        '
        Me.RBIznos.AutoSize = True
        Me.RBIznos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RBIznos.Location = New System.Drawing.Point(84, 15)
        Me.RBIznos.Name = "RBIznos"
        Me.RBIznos.Size = New System.Drawing.Size(72, 18)
        Me.RBIznos.TabIndex = 4
        Me.RBIznos.Text = "Po iznosu"
        Me.ToolTip.SetToolTip(Me.RBIznos, "Pretraga po vrednosti računa")
        Me.RBIznos.UseVisualStyleBackColor = True
        '
        'RBBr
        '
        Me.RBBr.AutoSize = True
        Me.RBBr.Checked = True
        Me.RBBr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RBBr.Location = New System.Drawing.Point(6, 15)
        Me.RBBr.Name = "RBBr"
        Me.RBBr.Size = New System.Drawing.Size(64, 18)
        Me.RBBr.TabIndex = 3
        Me.RBBr.TabStop = True
        Me.RBBr.Text = "Po broju"
        Me.ToolTip.SetToolTip(Me.RBBr, "Pretraga po broju računa")
        Me.RBBr.UseVisualStyleBackColor = True
        '
        'TxtSearch
        '
        Me.TxtSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSearch.BackColor = System.Drawing.Color.Snow
        Me.TxtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSearch.ForeColor = System.Drawing.Color.Black
        Me.TxtSearch.Location = New System.Drawing.Point(654, 49)
        Me.TxtSearch.MaxLength = 100
        Me.TxtSearch.Name = "TxtSearch"
        Me.TxtSearch.Size = New System.Drawing.Size(164, 20)
        Me.TxtSearch.TabIndex = 5
        Me.ToolTip.SetToolTip(Me.TxtSearch, "Za pretragu kucajte ovde")
        '
        'fromLabel
        '
        Me.fromLabel.AutoSize = True
        Me.fromLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fromLabel.Location = New System.Drawing.Point(15, 20)
        Me.fromLabel.Name = "fromLabel"
        Me.fromLabel.Size = New System.Drawing.Size(30, 16)
        Me.fromLabel.TabIndex = 3
        Me.fromLabel.Text = "Od:"
        '
        'toLabel
        '
        Me.toLabel.AutoSize = True
        Me.toLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toLabel.Location = New System.Drawing.Point(15, 49)
        Me.toLabel.Name = "toLabel"
        Me.toLabel.Size = New System.Drawing.Size(29, 16)
        Me.toLabel.TabIndex = 3
        Me.toLabel.Text = "Do:"
        '
        'RacuniTableAdapter
        '
        Me.RacuniTableAdapter.ClearBeforeFill = True
        '
        'ToolTip
        '
        Me.ToolTip.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ToolTip.ForeColor = System.Drawing.Color.Black
        Me.ToolTip.IsBalloon = True
        '
        'FromDateTimePicker
        '
        Me.FromDateTimePicker.CustomFormat = "dd.MM.yyyy"
        Me.FromDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FromDateTimePicker.Location = New System.Drawing.Point(51, 17)
        Me.FromDateTimePicker.Name = "FromDateTimePicker"
        Me.FromDateTimePicker.Size = New System.Drawing.Size(150, 20)
        Me.FromDateTimePicker.TabIndex = 1
        '
        'ToDateTimePicker
        '
        Me.ToDateTimePicker.CustomFormat = "dd.MM.yyyy"
        Me.ToDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ToDateTimePicker.Location = New System.Drawing.Point(50, 46)
        Me.ToDateTimePicker.Name = "ToDateTimePicker"
        Me.ToDateTimePicker.Size = New System.Drawing.Size(150, 20)
        Me.ToDateTimePicker.TabIndex = 2
        '
        'SearchLabel
        '
        Me.SearchLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SearchLabel.AutoSize = True
        Me.SearchLabel.Font = New System.Drawing.Font("Arial", 12.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.SearchLabel.Location = New System.Drawing.Point(566, 46)
        Me.SearchLabel.Margin = New System.Windows.Forms.Padding(0, 0, 3, 3)
        Me.SearchLabel.Name = "SearchLabel"
        Me.SearchLabel.Size = New System.Drawing.Size(72, 20)
        Me.SearchLabel.TabIndex = 7
        Me.SearchLabel.Text = "Pretraga"
        '
        'DataForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.BtnClose
        Me.ClientSize = New System.Drawing.Size(830, 733)
        Me.Controls.Add(Me.SearchLabel)
        Me.Controls.Add(Me.ToDateTimePicker)
        Me.Controls.Add(Me.FromDateTimePicker)
        Me.Controls.Add(Me.toLabel)
        Me.Controls.Add(Me.fromLabel)
        Me.Controls.Add(Me.TxtSearch)
        Me.Controls.Add(Me.GP)
        Me.Controls.Add(Me.DataGridView)
        Me.Controls.Add(Me.PanelBtns)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(480, 480)
        Me.Name = "DataForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Računi izdati preko aplikacije"
        Me.PanelBtns.ResumeLayout(False)
        Me.PanelBtns.PerformLayout()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RacuniBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MidlDatabaseDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GP.ResumeLayout(False)
        Me.GP.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PanelBtns As Panel
    Friend WithEvents IdDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents SENDDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents RESPONDDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents DATUMDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents BtnClose As Button
    Friend WithEvents DataGridView As DataGridView
    Friend WithEvents MidlDatabaseDataSet As MidlDatabaseDataSet
    Friend WithEvents RacuniBindingSource As BindingSource
    Friend WithEvents RacuniTableAdapter As MidlDatabaseDataSetTableAdapters.RacuniTableAdapter
    Friend WithEvents GP As GroupBox
    Friend WithEvents RBIznos As RadioButton
    Friend WithEvents RBBr As RadioButton
    Friend WithEvents TxtSearch As TextBox
    Friend WithEvents fromLabel As Label
    Friend WithEvents toLabel As Label
    Friend WithEvents BtnJournal As Button
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents RACNUMDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents AMDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents TIPDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents JOURDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents BtnTransferData As Button
    Friend WithEvents BtnDelete As Button
    Friend WithEvents FromDateTimePicker As DateTimePicker
    Friend WithEvents ToDateTimePicker As DateTimePicker
    Friend WithEvents SearchLabel As Label
End Class
