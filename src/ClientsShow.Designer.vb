<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ClientsShow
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ClientsShow))
        Me.DataKlijenti = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KlijentiBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.MidlDatabaseDataSet = New KasaMiddle.MidlDatabaseDataSet()
        Me.PanelNaslov = New System.Windows.Forms.Panel()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.PanelBtns = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnDodaj = New System.Windows.Forms.Button()
        Me.BtnNew = New System.Windows.Forms.Button()
        Me.BtnPromeni = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TinSearchLabel = New System.Windows.Forms.Label()
        Me.TxtPoPib = New System.Windows.Forms.TextBox()
        Me.TxtPoNaziv = New System.Windows.Forms.TextBox()
        Me.MbrSearchLabel = New System.Windows.Forms.Label()
        Me.NameSearchLabel = New System.Windows.Forms.Label()
        Me.TxtPoMbr = New System.Windows.Forms.TextBox()
        Me.SearchLabel = New System.Windows.Forms.Label()
        Me.KlijentiTableAdapter = New KasaMiddle.MidlDatabaseDataSetTableAdapters.KlijentiTableAdapter()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.DataKlijenti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KlijentiBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MidlDatabaseDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNaslov.SuspendLayout()
        Me.PanelBtns.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataKlijenti
        '
        Me.DataKlijenti.AllowUserToAddRows = False
        Me.DataKlijenti.AllowUserToDeleteRows = False
        Me.DataKlijenti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataKlijenti.AutoGenerateColumns = False
        Me.DataKlijenti.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataKlijenti.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DataKlijenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataKlijenti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5})
        Me.DataKlijenti.DataSource = Me.KlijentiBindingSource
        Me.DataKlijenti.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataKlijenti.Location = New System.Drawing.Point(18, 106)
        Me.DataKlijenti.Name = "DataKlijenti"
        Me.DataKlijenti.ReadOnly = True
        Me.DataKlijenti.RowHeadersVisible = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.MediumSeaGreen
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        Me.DataKlijenti.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataKlijenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataKlijenti.Size = New System.Drawing.Size(748, 343)
        Me.DataKlijenti.TabIndex = 5
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "ID"
        Me.DataGridViewTextBoxColumn1.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Naziv"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Naziv"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Adresa"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Adresa"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "PIB"
        Me.DataGridViewTextBoxColumn4.HeaderText = "PIB/JMBG"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 83
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "MBR"
        Me.DataGridViewTextBoxColumn5.HeaderText = "MBR"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 56
        '
        'KlijentiBindingSource
        '
        Me.KlijentiBindingSource.DataMember = "Klijenti"
        Me.KlijentiBindingSource.DataSource = Me.MidlDatabaseDataSet
        '
        'MidlDatabaseDataSet
        '
        Me.MidlDatabaseDataSet.DataSetName = "MidlDatabaseDataSet"
        Me.MidlDatabaseDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'PanelNaslov
        '
        Me.PanelNaslov.BackColor = System.Drawing.Color.Black
        Me.PanelNaslov.Controls.Add(Me.TitleLabel)
        Me.PanelNaslov.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelNaslov.ForeColor = System.Drawing.Color.White
        Me.PanelNaslov.Location = New System.Drawing.Point(0, 0)
        Me.PanelNaslov.Name = "PanelNaslov"
        Me.PanelNaslov.Size = New System.Drawing.Size(784, 55)
        Me.PanelNaslov.TabIndex = 0
        '
        'TitleLabel
        '
        Me.TitleLabel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(291, 9)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(172, 29)
        Me.TitleLabel.TabIndex = 0
        Me.TitleLabel.Text = "Lista klijenata"
        '
        'PanelBtns
        '
        Me.PanelBtns.BackColor = System.Drawing.Color.Black
        Me.PanelBtns.Controls.Add(Me.TableLayoutPanel1)
        Me.PanelBtns.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBtns.ForeColor = System.Drawing.Color.White
        Me.PanelBtns.Location = New System.Drawing.Point(0, 455)
        Me.PanelBtns.Name = "PanelBtns"
        Me.PanelBtns.Size = New System.Drawing.Size(784, 106)
        Me.PanelBtns.TabIndex = 7
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.BtnDodaj, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.BtnNew, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.BtnPromeni, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.BtnExit, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.BtnDelete, 3, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 106.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(784, 106)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'BtnDodaj
        '
        Me.BtnDodaj.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnDodaj.AutoSize = True
        Me.BtnDodaj.BackColor = System.Drawing.Color.Black
        Me.BtnDodaj.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnDodaj.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.BtnDodaj.FlatAppearance.BorderSize = 2
        Me.BtnDodaj.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnDodaj.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDodaj.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDodaj.ForeColor = System.Drawing.Color.PaleGreen
        Me.BtnDodaj.Location = New System.Drawing.Point(346, 36)
        Me.BtnDodaj.Name = "BtnDodaj"
        Me.BtnDodaj.Size = New System.Drawing.Size(87, 34)
        Me.BtnDodaj.TabIndex = 2
        Me.BtnDodaj.Text = "Preuzmi"
        Me.BtnDodaj.UseVisualStyleBackColor = False
        '
        'BtnNew
        '
        Me.BtnNew.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnNew.AutoSize = True
        Me.BtnNew.BackColor = System.Drawing.Color.Black
        Me.BtnNew.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnNew.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.BtnNew.FlatAppearance.BorderSize = 2
        Me.BtnNew.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNew.ForeColor = System.Drawing.Color.White
        Me.BtnNew.Location = New System.Drawing.Point(22, 36)
        Me.BtnNew.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(111, 34)
        Me.BtnNew.TabIndex = 0
        Me.BtnNew.Text = "Novi klijent"
        Me.BtnNew.UseVisualStyleBackColor = False
        '
        'BtnPromeni
        '
        Me.BtnPromeni.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnPromeni.AutoSize = True
        Me.BtnPromeni.BackColor = System.Drawing.Color.Black
        Me.BtnPromeni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnPromeni.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.BtnPromeni.FlatAppearance.BorderSize = 2
        Me.BtnPromeni.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnPromeni.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPromeni.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPromeni.ForeColor = System.Drawing.Color.White
        Me.BtnPromeni.Location = New System.Drawing.Point(187, 36)
        Me.BtnPromeni.Name = "BtnPromeni"
        Me.BtnPromeni.Size = New System.Drawing.Size(94, 34)
        Me.BtnPromeni.TabIndex = 1
        Me.BtnPromeni.Text = "Promena"
        Me.BtnPromeni.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnExit.AutoSize = True
        Me.BtnExit.BackColor = System.Drawing.Color.Black
        Me.BtnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.FlatAppearance.BorderColor = System.Drawing.Color.DarkRed
        Me.BtnExit.FlatAppearance.BorderSize = 2
        Me.BtnExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.ForeColor = System.Drawing.Color.White
        Me.BtnExit.Location = New System.Drawing.Point(656, 36)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(95, 34)
        Me.BtnExit.TabIndex = 4
        Me.BtnExit.Text = "Odustani"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'BtnDelete
        '
        Me.BtnDelete.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnDelete.AutoSize = True
        Me.BtnDelete.BackColor = System.Drawing.Color.Black
        Me.BtnDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnDelete.FlatAppearance.BorderColor = System.Drawing.Color.DarkRed
        Me.BtnDelete.FlatAppearance.BorderSize = 2
        Me.BtnDelete.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDelete.ForeColor = System.Drawing.Color.White
        Me.BtnDelete.Location = New System.Drawing.Point(502, 36)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(88, 34)
        Me.BtnDelete.TabIndex = 3
        Me.BtnDelete.Text = "Brisanje"
        Me.BtnDelete.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.TinSearchLabel, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtPoPib, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtPoNaziv, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.MbrSearchLabel, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.NameSearchLabel, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtPoMbr, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.SearchLabel, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(18, 58)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(748, 45)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'TinSearchLabel
        '
        Me.TinSearchLabel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.TinSearchLabel.AutoSize = True
        Me.TinSearchLabel.Location = New System.Drawing.Point(251, 4)
        Me.TinSearchLabel.Name = "TinSearchLabel"
        Me.TinSearchLabel.Size = New System.Drawing.Size(82, 13)
        Me.TinSearchLabel.TabIndex = 0
        Me.TinSearchLabel.Text = "po PIB/JMBG-u"
        '
        'TxtPoPib
        '
        Me.TxtPoPib.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtPoPib.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPoPib.Location = New System.Drawing.Point(234, 22)
        Me.TxtPoPib.Margin = New System.Windows.Forms.Padding(10, 0, 0, 3)
        Me.TxtPoPib.MaxLength = 13
        Me.TxtPoPib.Name = "TxtPoPib"
        Me.TxtPoPib.Size = New System.Drawing.Size(102, 20)
        Me.TxtPoPib.TabIndex = 6
        '
        'TxtPoNaziv
        '
        Me.TxtPoNaziv.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtPoNaziv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPoNaziv.Location = New System.Drawing.Point(458, 22)
        Me.TxtPoNaziv.Margin = New System.Windows.Forms.Padding(10, 0, 0, 3)
        Me.TxtPoNaziv.MaxLength = 100
        Me.TxtPoNaziv.Name = "TxtPoNaziv"
        Me.TxtPoNaziv.Size = New System.Drawing.Size(290, 20)
        Me.TxtPoNaziv.TabIndex = 8
        '
        'MbrSearchLabel
        '
        Me.MbrSearchLabel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.MbrSearchLabel.AutoSize = True
        Me.MbrSearchLabel.Location = New System.Drawing.Point(390, 4)
        Me.MbrSearchLabel.Name = "MbrSearchLabel"
        Me.MbrSearchLabel.Size = New System.Drawing.Size(55, 13)
        Me.MbrSearchLabel.TabIndex = 0
        Me.MbrSearchLabel.Text = "po MBR-u"
        '
        'NameSearchLabel
        '
        Me.NameSearchLabel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.NameSearchLabel.AutoSize = True
        Me.NameSearchLabel.Location = New System.Drawing.Point(692, 4)
        Me.NameSearchLabel.Name = "NameSearchLabel"
        Me.NameSearchLabel.Size = New System.Drawing.Size(53, 13)
        Me.NameSearchLabel.TabIndex = 0
        Me.NameSearchLabel.Text = "po nazivu"
        '
        'TxtPoMbr
        '
        Me.TxtPoMbr.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtPoMbr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPoMbr.Location = New System.Drawing.Point(346, 22)
        Me.TxtPoMbr.Margin = New System.Windows.Forms.Padding(10, 0, 0, 3)
        Me.TxtPoMbr.MaxLength = 8
        Me.TxtPoMbr.Name = "TxtPoMbr"
        Me.TxtPoMbr.Size = New System.Drawing.Size(102, 20)
        Me.TxtPoMbr.TabIndex = 7
        '
        'SearchLabel
        '
        Me.SearchLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SearchLabel.AutoSize = True
        Me.SearchLabel.Font = New System.Drawing.Font("Arial", 12.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.SearchLabel.Location = New System.Drawing.Point(149, 22)
        Me.SearchLabel.Margin = New System.Windows.Forms.Padding(0, 0, 3, 3)
        Me.SearchLabel.Name = "SearchLabel"
        Me.TableLayoutPanel2.SetRowSpan(Me.SearchLabel, 2)
        Me.SearchLabel.Size = New System.Drawing.Size(72, 20)
        Me.SearchLabel.TabIndex = 0
        Me.SearchLabel.Text = "Pretraga"
        '
        'KlijentiTableAdapter
        '
        Me.KlijentiTableAdapter.ClearBeforeFill = True
        '
        'ClientsShow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.PanelBtns)
        Me.Controls.Add(Me.PanelNaslov)
        Me.Controls.Add(Me.DataKlijenti)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(640, 480)
        Me.Name = "ClientsShow"
        Me.Text = "Klijenti"
        CType(Me.DataKlijenti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KlijentiBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MidlDatabaseDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNaslov.ResumeLayout(False)
        Me.PanelNaslov.PerformLayout()
        Me.PanelBtns.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DataKlijenti As DataGridView
    Friend WithEvents IDDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents NazivDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents AdresaDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents PIBDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents MBRDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents PanelNaslov As Panel
    Friend WithEvents TitleLabel As Label
    Friend WithEvents PanelBtns As Panel
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents BtnDodaj As Button
    Friend WithEvents BtnNew As Button
    Friend WithEvents BtnPromeni As Button
    Friend WithEvents BtnExit As Button
    Friend WithEvents BtnDelete As Button
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents TinSearchLabel As Label
    Friend WithEvents TxtPoPib As TextBox
    Friend WithEvents TxtPoNaziv As TextBox
    Friend WithEvents MbrSearchLabel As Label
    Friend WithEvents NameSearchLabel As Label
    Friend WithEvents TxtPoMbr As TextBox
    Friend WithEvents SearchLabel As Label
    Friend WithEvents MidlDatabaseDataSet As MidlDatabaseDataSet
    Friend WithEvents KlijentiTableAdapter As MidlDatabaseDataSetTableAdapters.KlijentiTableAdapter
    Friend WithEvents KlijentiBindingSource As BindingSource
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
End Class
