Partial Class ManualniRacun
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ManualniRacun))
        Me.AccountNumLabel = New System.Windows.Forms.Label()
        Me.TxtBrRac = New System.Windows.Forms.TextBox()
        Me.CashierNameLabel = New System.Windows.Forms.Label()
        Me.TxtNazivRadnika = New System.Windows.Forms.TextBox()
        Me.CashierNumLabel = New System.Windows.Forms.Label()
        Me.TxtBrKasa = New System.Windows.Forms.TextBox()
        Me.BuyerIdLabel = New System.Windows.Forms.Label()
        Me.TxtKupacId = New System.Windows.Forms.TextBox()
        Me.CBIdSifra = New System.Windows.Forms.ComboBox()
        Me.CBIdDoc = New System.Windows.Forms.ComboBox()
        Me.BuyerOptFieldLabel = New System.Windows.Forms.Label()
        Me.TxtKupacDoc = New System.Windows.Forms.TextBox()
        Me.GroupKupac = New System.Windows.Forms.GroupBox()
        Me.LabelClient = New System.Windows.Forms.Label()
        Me.ClientTextBox = New System.Windows.Forms.TextBox()
        Me.BtnClient = New System.Windows.Forms.Button()
        Me.BtnModifyArt = New System.Windows.Forms.Button()
        Me.SavePictureBox = New System.Windows.Forms.PictureBox()
        Me.LoadPictureBox = New System.Windows.Forms.PictureBox()
        Me.PFRGroupBox = New System.Windows.Forms.GroupBox()
        Me.ArticleGroupBox = New System.Windows.Forms.GroupBox()
        Me.GroupInvType = New System.Windows.Forms.GroupBox()
        Me.AvanceDateLabel = New System.Windows.Forms.Label()
        Me.TxtDatAvans = New System.Windows.Forms.TextBox()
        Me.RBAvans = New System.Windows.Forms.RadioButton()
        Me.RBKopija = New System.Windows.Forms.RadioButton()
        Me.RBObuka = New System.Windows.Forms.RadioButton()
        Me.RBPred = New System.Windows.Forms.RadioButton()
        Me.RBPromet = New System.Windows.Forms.RadioButton()
        Me.GroupTransType = New System.Windows.Forms.GroupBox()
        Me.RBRefund = New System.Windows.Forms.RadioButton()
        Me.RBProdaja = New System.Windows.Forms.RadioButton()
        Me.PFRInvoiceNumLabel = New System.Windows.Forms.Label()
        Me.TxtRefDocBr = New System.Windows.Forms.TextBox()
        Me.PFRDateLabel = New System.Windows.Forms.Label()
        Me.PFRDateFormatLabel = New System.Windows.Forms.Label()
        Me.GroupItem = New System.Windows.Forms.GroupBox()
        Me.BtnDodajOzn = New System.Windows.Forms.Button()
        Me.BtnBrisiOzn = New System.Windows.Forms.Button()
        Me.TxtJmere = New System.Windows.Forms.TextBox()
        Me.BtnArtikli = New System.Windows.Forms.Button()
        Me.ListLabels = New System.Windows.Forms.ListBox()
        Me.BtnDelArt = New System.Windows.Forms.Button()
        Me.BtnAddArt = New System.Windows.Forms.Button()
        Me.DataArtikla = New System.Windows.Forms.DataGridView()
        Me.BarCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.naz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Jcen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.quant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lab = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TxtLabels = New System.Windows.Forms.TextBox()
        Me.TaxLabel = New System.Windows.Forms.Label()
        Me.TaxTypesLabel = New System.Windows.Forms.Label()
        Me.Txtkol = New System.Windows.Forms.TextBox()
        Me.QuantityLabel = New System.Windows.Forms.Label()
        Me.TxtJcena = New System.Windows.Forms.TextBox()
        Me.UnitNameLabel = New System.Windows.Forms.Label()
        Me.UnitPriceLabel = New System.Windows.Forms.Label()
        Me.TxtNaziv = New System.Windows.Forms.TextBox()
        Me.ArticleNameLabel = New System.Windows.Forms.Label()
        Me.TxtBarkod = New System.Windows.Forms.TextBox()
        Me.BarCodeLabel = New System.Windows.Forms.Label()
        Me.TxtUkupNapl = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupNaplata = New System.Windows.Forms.GroupBox()
        Me.BtnAddDrugi = New System.Windows.Forms.Button()
        Me.BtnAddVou = New System.Windows.Forms.Button()
        Me.BtnAddVir = New System.Windows.Forms.Button()
        Me.BtnAddInst = New System.Windows.Forms.Button()
        Me.CheckAvans = New System.Windows.Forms.CheckBox()
        Me.BtnAddCek = New System.Windows.Forms.Button()
        Me.BtnAddKart = New System.Windows.Forms.Button()
        Me.BtnAddGot = New System.Windows.Forms.Button()
        Me.CheckDrugi = New System.Windows.Forms.CheckBox()
        Me.CheckInstant = New System.Windows.Forms.CheckBox()
        Me.CheckCek = New System.Windows.Forms.CheckBox()
        Me.CheckKartica = New System.Windows.Forms.CheckBox()
        Me.CheckVoucer = New System.Windows.Forms.CheckBox()
        Me.CheckVirman = New System.Windows.Forms.CheckBox()
        Me.CheckGotovina = New System.Windows.Forms.CheckBox()
        Me.TxtAvans = New System.Windows.Forms.TextBox()
        Me.TxtDrugi = New System.Windows.Forms.TextBox()
        Me.TxtInstant = New System.Windows.Forms.TextBox()
        Me.TxtCek = New System.Windows.Forms.TextBox()
        Me.TxtKartica = New System.Windows.Forms.TextBox()
        Me.TxtVoucer = New System.Windows.Forms.TextBox()
        Me.TxtVirman = New System.Windows.Forms.TextBox()
        Me.TxtGotovina = New System.Windows.Forms.TextBox()
        Me.CashBackTextLabel = New System.Windows.Forms.Label()
        Me.CashBackValueLabel = New System.Windows.Forms.Label()
        Me.BtnNaplati = New System.Windows.Forms.Button()
        Me.BtnReprint = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnRacuni = New System.Windows.Forms.Button()
        Me.Txthelp = New System.Windows.Forms.TextBox()
        Me.DataArts = New System.Windows.Forms.DataGridView()
        Me.IDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GtinDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NazivDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JmereDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JcenaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LabelsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OpisDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SifarBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.MidlDatabaseDataSet = New KasaMiddle.MidlDatabaseDataSet()
        Me.SifarTableAdapter = New KasaMiddle.MidlDatabaseDataSetTableAdapters.SifarTableAdapter()
        Me.DateTimePickerRefDocDt = New System.Windows.Forms.DateTimePicker()
        Me.BtnReset = New System.Windows.Forms.Button()
        Me.GroupKupac.SuspendLayout()
        Me.GroupInvType.SuspendLayout()
        Me.GroupTransType.SuspendLayout()
        Me.GroupItem.SuspendLayout()
        CType(Me.DataArtikla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupNaplata.SuspendLayout()
        CType(Me.DataArts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SifarBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MidlDatabaseDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AccountNumLabel
        '
        Me.AccountNumLabel.AutoSize = True
        Me.AccountNumLabel.Location = New System.Drawing.Point(12, 17)
        Me.AccountNumLabel.Name = "AccountNumLabel"
        Me.AccountNumLabel.Size = New System.Drawing.Size(78, 16)
        Me.AccountNumLabel.TabIndex = 0
        Me.AccountNumLabel.Text = "Broj računa:"
        '
        'TxtBrRac
        '
        Me.TxtBrRac.BackColor = System.Drawing.Color.FloralWhite
        Me.TxtBrRac.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBrRac.ForeColor = System.Drawing.Color.Black
        Me.TxtBrRac.Location = New System.Drawing.Point(95, 15)
        Me.TxtBrRac.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TxtBrRac.Name = "TxtBrRac"
        Me.TxtBrRac.Size = New System.Drawing.Size(80, 22)
        Me.TxtBrRac.TabIndex = 0
        Me.TxtBrRac.TabStop = False
        Me.ToolTip.SetToolTip(Me.TxtBrRac, "Broj računa")
        '
        'CashierNameLabel
        '
        Me.CashierNameLabel.AutoSize = True
        Me.CashierNameLabel.Location = New System.Drawing.Point(198, 17)
        Me.CashierNameLabel.Name = "CashierNameLabel"
        Me.CashierNameLabel.Size = New System.Drawing.Size(65, 16)
        Me.CashierNameLabel.TabIndex = 0
        Me.CashierNameLabel.Text = "Blagajnik:"
        '
        'TxtNazivRadnika
        '
        Me.TxtNazivRadnika.BackColor = System.Drawing.Color.White
        Me.TxtNazivRadnika.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNazivRadnika.ForeColor = System.Drawing.Color.Black
        Me.TxtNazivRadnika.Location = New System.Drawing.Point(270, 15)
        Me.TxtNazivRadnika.Name = "TxtNazivRadnika"
        Me.TxtNazivRadnika.Size = New System.Drawing.Size(166, 22)
        Me.TxtNazivRadnika.TabIndex = 1
        Me.ToolTip.SetToolTip(Me.TxtNazivRadnika, "Ime ili ID radnika")
        '
        'CashierNumLabel
        '
        Me.CashierNumLabel.AutoSize = True
        Me.CashierNumLabel.Location = New System.Drawing.Point(446, 17)
        Me.CashierNumLabel.Name = "CashierNumLabel"
        Me.CashierNumLabel.Size = New System.Drawing.Size(67, 16)
        Me.CashierNumLabel.TabIndex = 0
        Me.CashierNumLabel.Text = "Broj kase:"
        '
        'TxtBrKasa
        '
        Me.TxtBrKasa.BackColor = System.Drawing.Color.White
        Me.TxtBrKasa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBrKasa.ForeColor = System.Drawing.Color.Black
        Me.TxtBrKasa.Location = New System.Drawing.Point(515, 15)
        Me.TxtBrKasa.Name = "TxtBrKasa"
        Me.TxtBrKasa.Size = New System.Drawing.Size(46, 22)
        Me.TxtBrKasa.TabIndex = 2
        Me.ToolTip.SetToolTip(Me.TxtBrKasa, "Broj kase")
        '
        'BuyerIdLabel
        '
        Me.BuyerIdLabel.AutoSize = True
        Me.BuyerIdLabel.Location = New System.Drawing.Point(5, 25)
        Me.BuyerIdLabel.Name = "BuyerIdLabel"
        Me.BuyerIdLabel.Size = New System.Drawing.Size(63, 16)
        Me.BuyerIdLabel.TabIndex = 0
        Me.BuyerIdLabel.Text = "Kupac Id:"
        '
        'TxtKupacId
        '
        Me.TxtKupacId.BackColor = System.Drawing.Color.White
        Me.TxtKupacId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtKupacId.ForeColor = System.Drawing.Color.Black
        Me.TxtKupacId.Location = New System.Drawing.Point(510, 23)
        Me.TxtKupacId.Name = "TxtKupacId"
        Me.TxtKupacId.Size = New System.Drawing.Size(175, 22)
        Me.TxtKupacId.TabIndex = 7
        Me.ToolTip.SetToolTip(Me.TxtKupacId, "Broj identifikacije kupca")
        '
        'CBIdSifra
        '
        Me.CBIdSifra.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CBIdSifra.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBIdSifra.ForeColor = System.Drawing.Color.Black
        Me.CBIdSifra.FormattingEnabled = True
        Me.CBIdSifra.Items.AddRange(New Object() {"10: PIB kupca", "11: JMBG", "12: PIB i JBKJS kupca", "13: Penzionerska kartica", "14: PIB poljop. gazdinstva", "15: JMBG poljop. gazdinstva", "16: BPG - broj poljop. gazdinstva", "20: Broj lične karte", "21: Broj izbegličke legitimacije", "22: EBS", "23: Broj pasoša (domaće fizičko lice)", "30: Broj pasoša (strano fizičko lice)", "31: Broj diplomatske legitimacije / LK", "32: Broj lične karte Makedonija", "33: Broj lične karte Crna Gora", "34: Broj lične karte Albanija", "35: Broj lične karte Bosna i Hercegovina", "36: Broj lične karte po Odluci", "40: Poreski ID iz strane države (TIN)"})
        Me.CBIdSifra.Location = New System.Drawing.Point(117, 21)
        Me.CBIdSifra.Name = "CBIdSifra"
        Me.CBIdSifra.Size = New System.Drawing.Size(387, 24)
        Me.CBIdSifra.TabIndex = 6
        Me.ToolTip.SetToolTip(Me.CBIdSifra, "Kod za identifikaciju kupca")
        '
        'CBIdDoc
        '
        Me.CBIdDoc.BackColor = System.Drawing.Color.White
        Me.CBIdDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBIdDoc.ForeColor = System.Drawing.Color.Black
        Me.CBIdDoc.FormattingEnabled = True
        Me.CBIdDoc.Items.AddRange(New Object() {"20: Broj SNPDV", "21: Broj LNPDV", "30: Broj PPO-PDV", "31: Broj ZPPO-PDV", "32: Broj MPPO-PDV", "33: Broj IPPO-PDV", "50: Broj korporacijske kartice", "60: Vremenski period storniranja prometa ddmmgggg_ddmmgggg"})
        Me.CBIdDoc.Location = New System.Drawing.Point(117, 51)
        Me.CBIdDoc.Name = "CBIdDoc"
        Me.CBIdDoc.Size = New System.Drawing.Size(387, 24)
        Me.CBIdDoc.TabIndex = 8
        Me.ToolTip.SetToolTip(Me.CBIdDoc, "Identifikacija dokumenta")
        '
        'BuyerOptFieldLabel
        '
        Me.BuyerOptFieldLabel.AutoSize = True
        Me.BuyerOptFieldLabel.Location = New System.Drawing.Point(5, 54)
        Me.BuyerOptFieldLabel.Name = "BuyerOptFieldLabel"
        Me.BuyerOptFieldLabel.Size = New System.Drawing.Size(110, 16)
        Me.BuyerOptFieldLabel.TabIndex = 0
        Me.BuyerOptFieldLabel.Text = "Opc. polje kupca:"
        '
        'TxtKupacDoc
        '
        Me.TxtKupacDoc.BackColor = System.Drawing.Color.White
        Me.TxtKupacDoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtKupacDoc.ForeColor = System.Drawing.Color.Black
        Me.TxtKupacDoc.Location = New System.Drawing.Point(510, 52)
        Me.TxtKupacDoc.Name = "TxtKupacDoc"
        Me.TxtKupacDoc.Size = New System.Drawing.Size(175, 22)
        Me.TxtKupacDoc.TabIndex = 9
        Me.ToolTip.SetToolTip(Me.TxtKupacDoc, "Broj ili naziv dokumenta. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Samo za promet prodaje" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ili kopiju tog računa " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'GroupKupac
        '
        Me.GroupKupac.BackColor = System.Drawing.Color.Transparent
        Me.GroupKupac.Controls.Add(Me.CBIdSifra)
        Me.GroupKupac.Controls.Add(Me.CBIdDoc)
        Me.GroupKupac.Controls.Add(Me.TxtKupacDoc)
        Me.GroupKupac.Controls.Add(Me.TxtKupacId)
        Me.GroupKupac.Controls.Add(Me.BuyerIdLabel)
        Me.GroupKupac.Controls.Add(Me.BuyerOptFieldLabel)
        Me.GroupKupac.Controls.Add(Me.LabelClient)
        Me.GroupKupac.Controls.Add(Me.ClientTextBox)
        Me.GroupKupac.Controls.Add(Me.BtnClient)
        Me.GroupKupac.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupKupac.ForeColor = System.Drawing.Color.White
        Me.GroupKupac.Location = New System.Drawing.Point(12, 45)
        Me.GroupKupac.Name = "GroupKupac"
        Me.GroupKupac.Size = New System.Drawing.Size(690, 112)
        Me.GroupKupac.TabIndex = 5
        Me.GroupKupac.TabStop = False
        Me.GroupKupac.Text = "Identifikacija kupca"
        '
        'LabelClient
        '
        Me.LabelClient.AutoSize = True
        Me.LabelClient.Location = New System.Drawing.Point(5, 84)
        Me.LabelClient.Name = "LabelClient"
        Me.LabelClient.Size = New System.Drawing.Size(50, 16)
        Me.LabelClient.Text = "Klijent"
        '
        'ClientTextBox
        '
        Me.ClientTextBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientTextBox.ForeColor = System.Drawing.Color.Black
        Me.ClientTextBox.Location = New System.Drawing.Point(117, 81)
        Me.ClientTextBox.Name = "ClientTextBox"
        Me.ClientTextBox.ReadOnly = True
        Me.ClientTextBox.Size = New System.Drawing.Size(387, 22)
        Me.ClientTextBox.TabStop = False
        '
        'BtnClient
        '
        Me.BtnClient.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnClient.FlatAppearance.BorderColor = System.Drawing.Color.Goldenrod
        Me.BtnClient.FlatAppearance.BorderSize = 2
        Me.BtnClient.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClient.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.BtnClient.Location = New System.Drawing.Point(510, 78)
        Me.BtnClient.Name = "BtnClient"
        Me.BtnClient.Size = New System.Drawing.Size(175, 28)
        Me.BtnClient.Text = "Klijent"
        Me.BtnClient.UseVisualStyleBackColor = False
        '
        'PFRGroupBox
        '
        Me.PFRGroupBox.ForeColor = System.Drawing.Color.White
        Me.PFRGroupBox.Location = New System.Drawing.Point(4, 158)
        Me.PFRGroupBox.Name = "PFRGroupBox"
        Me.PFRGroupBox.Size = New System.Drawing.Size(562, 45)
        Me.PFRGroupBox.TabStop = False
        Me.PFRGroupBox.Text = "PFR podaci"
        '
        'SavePictureBox
        '
        Me.SavePictureBox.BackColor = System.Drawing.Color.DimGray
        Me.SavePictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SavePictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SavePictureBox.Location = New System.Drawing.Point(585, 8)
        Me.SavePictureBox.Name = "SavePictureBox"
        Me.SavePictureBox.Size = New System.Drawing.Size(30, 30)
        '
        'LoadPictureBox
        '
        Me.LoadPictureBox.BackColor = System.Drawing.Color.DimGray
        Me.LoadPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LoadPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LoadPictureBox.Location = New System.Drawing.Point(625, 8)
        Me.LoadPictureBox.Name = "LoadPictureBox"
        Me.LoadPictureBox.Size = New System.Drawing.Size(30, 30)
        '
        'GroupInvType
        '
        Me.GroupInvType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupInvType.Controls.Add(Me.AvanceDateLabel)
        Me.GroupInvType.Controls.Add(Me.TxtDatAvans)
        Me.GroupInvType.Controls.Add(Me.RBAvans)
        Me.GroupInvType.Controls.Add(Me.RBKopija)
        Me.GroupInvType.Controls.Add(Me.RBObuka)
        Me.GroupInvType.Controls.Add(Me.RBPred)
        Me.GroupInvType.Controls.Add(Me.RBPromet)
        Me.GroupInvType.ForeColor = System.Drawing.Color.White
        Me.GroupInvType.Location = New System.Drawing.Point(716, 10)
        Me.GroupInvType.Name = "GroupInvType"
        Me.GroupInvType.Size = New System.Drawing.Size(248, 106)
        Me.GroupInvType.TabIndex = 10
        Me.GroupInvType.TabStop = False
        Me.GroupInvType.Text = "Tip računa"
        '
        'AvanceDateLabel
        '
        Me.AvanceDateLabel.AutoSize = True
        Me.AvanceDateLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AvanceDateLabel.Location = New System.Drawing.Point(79, 87)
        Me.AvanceDateLabel.Name = "AvanceDateLabel"
        Me.AvanceDateLabel.Size = New System.Drawing.Size(108, 14)
        Me.AvanceDateLabel.TabIndex = 6
        Me.AvanceDateLabel.Text = "Datum uplate avansa"
        '
        'TxtDatAvans
        '
        Me.TxtDatAvans.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtDatAvans.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDatAvans.ForeColor = System.Drawing.Color.Black
        Me.TxtDatAvans.Location = New System.Drawing.Point(78, 65)
        Me.TxtDatAvans.Name = "TxtDatAvans"
        Me.TxtDatAvans.ReadOnly = True
        Me.TxtDatAvans.Size = New System.Drawing.Size(131, 22)
        Me.TxtDatAvans.TabIndex = 16
        Me.ToolTip.SetToolTip(Me.TxtDatAvans, "Ako je avans uplaćen virmanski na dan koji je pre datuma izdavanja" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " računa, ovde treba u" &
        "pisati datum uplate avansa.")
        '
        'RBAvans
        '
        Me.RBAvans.AutoSize = True
        Me.RBAvans.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBAvans.Location = New System.Drawing.Point(15, 69)
        Me.RBAvans.Name = "RBAvans"
        Me.RBAvans.Size = New System.Drawing.Size(57, 18)
        Me.RBAvans.TabIndex = 15
        Me.RBAvans.TabStop = True
        Me.RBAvans.Text = "Avans"
        Me.RBAvans.UseVisualStyleBackColor = True
        '
        'RBKopija
        '
        Me.RBKopija.AutoSize = True
        Me.RBKopija.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBKopija.Location = New System.Drawing.Point(155, 21)
        Me.RBKopija.Name = "RBKopija"
        Me.RBKopija.Size = New System.Drawing.Size(54, 18)
        Me.RBKopija.TabIndex = 12
        Me.RBKopija.TabStop = True
        Me.RBKopija.Text = "Kopija"
        Me.RBKopija.UseVisualStyleBackColor = True
        '
        'RBObuka
        '
        Me.RBObuka.AutoSize = True
        Me.RBObuka.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBObuka.Location = New System.Drawing.Point(155, 44)
        Me.RBObuka.Name = "RBObuka"
        Me.RBObuka.Size = New System.Drawing.Size(56, 18)
        Me.RBObuka.TabIndex = 14
        Me.RBObuka.TabStop = True
        Me.RBObuka.Text = "Obuka"
        Me.RBObuka.UseVisualStyleBackColor = True
        '
        'RBPred
        '
        Me.RBPred.AutoSize = True
        Me.RBPred.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBPred.Location = New System.Drawing.Point(15, 45)
        Me.RBPred.Name = "RBPred"
        Me.RBPred.Size = New System.Drawing.Size(75, 18)
        Me.RBPred.TabIndex = 13
        Me.RBPred.TabStop = True
        Me.RBPred.Text = "Predračun"
        Me.RBPred.UseVisualStyleBackColor = True
        '
        'RBPromet
        '
        Me.RBPromet.AutoSize = True
        Me.RBPromet.Checked = True
        Me.RBPromet.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBPromet.Location = New System.Drawing.Point(15, 21)
        Me.RBPromet.Name = "RBPromet"
        Me.RBPromet.Size = New System.Drawing.Size(58, 18)
        Me.RBPromet.TabIndex = 11
        Me.RBPromet.TabStop = True
        Me.RBPromet.Text = "Promet"
        Me.RBPromet.UseVisualStyleBackColor = True
        '
        'GroupTransType
        '
        Me.GroupTransType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupTransType.Controls.Add(Me.RBRefund)
        Me.GroupTransType.Controls.Add(Me.RBProdaja)
        Me.GroupTransType.ForeColor = System.Drawing.Color.White
        Me.GroupTransType.Location = New System.Drawing.Point(716, 122)
        Me.GroupTransType.Name = "GroupTransType"
        Me.GroupTransType.Size = New System.Drawing.Size(248, 80)
        Me.GroupTransType.TabIndex = 20
        Me.GroupTransType.TabStop = False
        Me.GroupTransType.Text = "Tip transakcije"
        '
        'RBRefund
        '
        Me.RBRefund.AutoSize = True
        Me.RBRefund.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBRefund.Location = New System.Drawing.Point(62, 43)
        Me.RBRefund.Name = "RBRefund"
        Me.RBRefund.Size = New System.Drawing.Size(117, 18)
        Me.RBRefund.TabIndex = 22
        Me.RBRefund.TabStop = True
        Me.RBRefund.Text = "Refundacija/Storno"
        Me.ToolTip.SetToolTip(Me.RBRefund, "Refundacija/Storniranje računa")
        Me.RBRefund.UseVisualStyleBackColor = True
        '
        'RBProdaja
        '
        Me.RBProdaja.AutoSize = True
        Me.RBProdaja.Checked = True
        Me.RBProdaja.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBProdaja.Location = New System.Drawing.Point(62, 19)
        Me.RBProdaja.Name = "RBProdaja"
        Me.RBProdaja.Size = New System.Drawing.Size(61, 18)
        Me.RBProdaja.TabIndex = 21
        Me.RBProdaja.TabStop = True
        Me.RBProdaja.Text = "Prodaja"
        Me.ToolTip.SetToolTip(Me.RBProdaja, "Prodaja")
        Me.RBProdaja.UseVisualStyleBackColor = True
        '
        'PFRInvoiceNumLabel
        '
        Me.PFRInvoiceNumLabel.AutoSize = True
        Me.PFRInvoiceNumLabel.Location = New System.Drawing.Point(8, 177)
        Me.PFRInvoiceNumLabel.Name = "PFRInvoiceNumLabel"
        Me.PFRInvoiceNumLabel.Size = New System.Drawing.Size(106, 16)
        Me.PFRInvoiceNumLabel.TabIndex = 0
        Me.PFRInvoiceNumLabel.Text = "PFR broj računa:"
        '
        'TxtRefDocBr
        '
        Me.TxtRefDocBr.BackColor = System.Drawing.Color.White
        Me.TxtRefDocBr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRefDocBr.ForeColor = System.Drawing.Color.Black
        Me.TxtRefDocBr.Location = New System.Drawing.Point(120, 175)
        Me.TxtRefDocBr.MaxLength = 26
        Me.TxtRefDocBr.Name = "TxtRefDocBr"
        Me.TxtRefDocBr.Size = New System.Drawing.Size(190, 22)
        Me.TxtRefDocBr.TabIndex = 17
        Me.TxtRefDocBr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip.SetToolTip(Me.TxtRefDocBr, "Broj računa " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "za koji se vezuje ovaj račun")
        '
        'PFRDateLabel
        '
        Me.PFRDateLabel.AutoSize = True
        Me.PFRDateLabel.Location = New System.Drawing.Point(320, 177)
        Me.PFRDateLabel.Name = "PFRDateLabel"
        Me.PFRDateLabel.Size = New System.Drawing.Size(76, 16)
        Me.PFRDateLabel.TabIndex = 0
        Me.PFRDateLabel.Text = "PFR vreme:"
        '
        'PFRDateFormatLabel
        '
        Me.PFRDateFormatLabel.AutoSize = True
        Me.PFRDateFormatLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PFRDateFormatLabel.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.PFRDateFormatLabel.Location = New System.Drawing.Point(402, 200)
        Me.PFRDateFormatLabel.Name = "PFRDateFormatLabel"
        Me.PFRDateFormatLabel.Size = New System.Drawing.Size(116, 14)
        Me.PFRDateFormatLabel.TabIndex = 0
        Me.PFRDateFormatLabel.Text = "gggg/MM/dd SS:mm:ss"
        Me.PFRDateFormatLabel.Visible = False
        '
        'GroupItem
        '
        Me.GroupItem.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupItem.BackColor = System.Drawing.Color.Transparent
        Me.GroupItem.Controls.Add(Me.BtnDodajOzn)
        Me.GroupItem.Controls.Add(Me.BtnBrisiOzn)
        Me.GroupItem.Controls.Add(Me.TxtJmere)
        Me.GroupItem.Controls.Add(Me.BtnArtikli)
        Me.GroupItem.Controls.Add(Me.ListLabels)
        Me.GroupItem.Controls.Add(Me.BtnDelArt)
        Me.GroupItem.Controls.Add(Me.BtnAddArt)
        Me.GroupItem.Controls.Add(Me.BtnModifyArt)
        Me.GroupItem.Controls.Add(Me.DataArtikla)
        Me.GroupItem.Controls.Add(Me.TxtLabels)
        Me.GroupItem.Controls.Add(Me.TaxLabel)
        Me.GroupItem.Controls.Add(Me.TaxTypesLabel)
        Me.GroupItem.Controls.Add(Me.Txtkol)
        Me.GroupItem.Controls.Add(Me.QuantityLabel)
        Me.GroupItem.Controls.Add(Me.TxtJcena)
        Me.GroupItem.Controls.Add(Me.UnitNameLabel)
        Me.GroupItem.Controls.Add(Me.UnitPriceLabel)
        Me.GroupItem.Controls.Add(Me.TxtNaziv)
        Me.GroupItem.Controls.Add(Me.ArticleNameLabel)
        Me.GroupItem.Controls.Add(Me.TxtBarkod)
        Me.GroupItem.Controls.Add(Me.BarCodeLabel)
        Me.GroupItem.Controls.Add(Me.ArticleGroupBox)
        Me.GroupItem.ForeColor = System.Drawing.Color.White
        Me.GroupItem.Location = New System.Drawing.Point(12, 205)
        Me.GroupItem.Name = "GroupItem"
        Me.GroupItem.Size = New System.Drawing.Size(952, 270)
        Me.GroupItem.TabIndex = 25
        Me.GroupItem.TabStop = False
        Me.GroupItem.Text = "Lista artikala pripremljenih za fiskalizaciju"
        '
        'ArticleGroupBox
        '
        Me.ArticleGroupBox.ForeColor = System.Drawing.Color.White
        Me.ArticleGroupBox.Location = New System.Drawing.Point(577, 10)
        Me.ArticleGroupBox.Name = "ArticleGroupBox"
        Me.ArticleGroupBox.Size = New System.Drawing.Size(371, 232)
        Me.ArticleGroupBox.TabStop = False
        Me.ArticleGroupBox.Text = "Artikal"
        '
        'BtnModifyArt
        '
        Me.BtnModifyArt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnModifyArt.BackColor = System.Drawing.Color.Black
        Me.BtnModifyArt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnModifyArt.FlatAppearance.BorderColor = System.Drawing.Color.Goldenrod
        Me.BtnModifyArt.FlatAppearance.BorderSize = 2
        Me.BtnModifyArt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnModifyArt.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnModifyArt.Location = New System.Drawing.Point(121, 225)
        Me.BtnModifyArt.Name = "BtnModifyArt"
        Me.BtnModifyArt.Size = New System.Drawing.Size(142, 33)
        Me.BtnModifyArt.Text = "Modifikuj listu"
        Me.BtnModifyArt.UseVisualStyleBackColor = False
        '
        'BtnDodajOzn
        '
        Me.BtnDodajOzn.BackColor = System.Drawing.Color.Black
        Me.BtnDodajOzn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnDodajOzn.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.BtnDodajOzn.FlatAppearance.BorderSize = 2
        Me.BtnDodajOzn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnDodajOzn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDodajOzn.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDodajOzn.Location = New System.Drawing.Point(875, 202)
        Me.BtnDodajOzn.Name = "BtnDodajOzn"
        Me.BtnDodajOzn.Size = New System.Drawing.Size(28, 28)
        Me.BtnDodajOzn.TabIndex = 34
        Me.BtnDodajOzn.Text = "+"
        Me.ToolTip.SetToolTip(Me.BtnDodajOzn, "Dodaj poresku oznaku")
        Me.BtnDodajOzn.UseVisualStyleBackColor = False
        '
        'BtnBrisiOzn
        '
        Me.BtnBrisiOzn.BackColor = System.Drawing.Color.Black
        Me.BtnBrisiOzn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBrisiOzn.FlatAppearance.BorderColor = System.Drawing.Color.DarkRed
        Me.BtnBrisiOzn.FlatAppearance.BorderSize = 2
        Me.BtnBrisiOzn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnBrisiOzn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBrisiOzn.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBrisiOzn.Location = New System.Drawing.Point(915, 202)
        Me.BtnBrisiOzn.Name = "BtnBrisiOzn"
        Me.BtnBrisiOzn.Size = New System.Drawing.Size(28, 28)
        Me.BtnBrisiOzn.TabIndex = 35
        Me.BtnBrisiOzn.Text = "-"
        Me.ToolTip.SetToolTip(Me.BtnBrisiOzn, "Izbriši poresku oznaku artikla")
        Me.BtnBrisiOzn.UseVisualStyleBackColor = False
        '
        'TxtJmere
        '
        Me.TxtJmere.BackColor = System.Drawing.Color.White
        Me.TxtJmere.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtJmere.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtJmere.ForeColor = System.Drawing.Color.Black
        Me.TxtJmere.Location = New System.Drawing.Point(798, 152)
        Me.TxtJmere.MaxLength = 5
        Me.TxtJmere.Name = "TxtJmere"
        Me.TxtJmere.Size = New System.Drawing.Size(71, 26)
        Me.TxtJmere.TabIndex = 30
        Me.ToolTip.SetToolTip(Me.TxtJmere, "Jedinica mere artikla " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "max. 5 karaktera (kom, kg, lit, m2, m3...)")
        '
        'BtnArtikli
        '
        Me.BtnArtikli.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnArtikli.BackColor = System.Drawing.Color.Black
        Me.BtnArtikli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnArtikli.FlatAppearance.BorderColor = System.Drawing.Color.Goldenrod
        Me.BtnArtikli.FlatAppearance.BorderSize = 2
        Me.BtnArtikli.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnArtikli.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnArtikli.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnArtikli.Location = New System.Drawing.Point(10, 225)
        Me.BtnArtikli.Name = "BtnArtikli"
        Me.BtnArtikli.Size = New System.Drawing.Size(105, 33)
        Me.BtnArtikli.TabIndex = 37
        Me.BtnArtikli.Text = "Artikli"
        Me.ToolTip.SetToolTip(Me.BtnArtikli, "Izaberi i preuzmi artikal iz šifarnika")
        Me.BtnArtikli.UseVisualStyleBackColor = False
        '
        'ListLabels
        '
        Me.ListLabels.BackColor = System.Drawing.Color.Black
        Me.ListLabels.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListLabels.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListLabels.ForeColor = System.Drawing.Color.White
        Me.ListLabels.FormattingEnabled = True
        Me.ListLabels.ItemHeight = 16
        Me.ListLabels.Location = New System.Drawing.Point(875, 77)
        Me.ListLabels.Name = "ListLabels"
        Me.ListLabels.Size = New System.Drawing.Size(70, 114)
        Me.ListLabels.TabIndex = 33
        Me.ListLabels.TabStop = False
        Me.ToolTip.SetToolTip(Me.ListLabels, "Trenutno aktivne labele i njihove vrednosti")
        '
        'BtnDelArt
        '
        Me.BtnDelArt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnDelArt.BackColor = System.Drawing.Color.Black
        Me.BtnDelArt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnDelArt.FlatAppearance.BorderColor = System.Drawing.Color.DarkRed
        Me.BtnDelArt.FlatAppearance.BorderSize = 2
        Me.BtnDelArt.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnDelArt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDelArt.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnDelArt.Location = New System.Drawing.Point(269, 225)
        Me.BtnDelArt.Name = "BtnDelArt"
        Me.BtnDelArt.Size = New System.Drawing.Size(150, 33)
        Me.BtnDelArt.TabIndex = 38
        Me.BtnDelArt.Text = "Izbriši artikal"
        Me.ToolTip.SetToolTip(Me.BtnDelArt, "Izbriši artikal sa liste za fiskalizaciju")
        Me.BtnDelArt.UseVisualStyleBackColor = False
        '
        'BtnAddArt
        '
        Me.BtnAddArt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAddArt.BackColor = System.Drawing.Color.Black
        Me.BtnAddArt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAddArt.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.BtnAddArt.FlatAppearance.BorderSize = 2
        Me.BtnAddArt.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnAddArt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAddArt.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnAddArt.Location = New System.Drawing.Point(426, 225)
        Me.BtnAddArt.Name = "BtnAddArt"
        Me.BtnAddArt.Size = New System.Drawing.Size(150, 33)
        Me.BtnAddArt.TabIndex = 36
        Me.BtnAddArt.Text = "Dodaj artikal"
        Me.ToolTip.SetToolTip(Me.BtnAddArt, "Dodaj artikal na listu pripremljenu za fiskalizaciju")
        Me.BtnAddArt.UseVisualStyleBackColor = False
        '
        'DataArtikla
        '
        Me.DataArtikla.AllowUserToAddRows = False
        Me.DataArtikla.AllowUserToDeleteRows = False
        Me.DataArtikla.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DataArtikla.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataArtikla.BackgroundColor = System.Drawing.Color.FloralWhite
        Me.DataArtikla.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataArtikla.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BarCode, Me.naz, Me.Jcen, Me.quant, Me.lab, Me.tot})
        Me.DataArtikla.GridColor = System.Drawing.Color.Gray
        Me.DataArtikla.Location = New System.Drawing.Point(6, 22)
        Me.DataArtikla.Name = "DataArtikla"
        Me.DataArtikla.ReadOnly = True
        Me.DataArtikla.RowHeadersVisible = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.OliveDrab
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        Me.DataArtikla.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataArtikla.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataArtikla.Size = New System.Drawing.Size(570, 195)
        Me.DataArtikla.TabIndex = 26
        Me.ToolTip.SetToolTip(Me.DataArtikla, "Lista artikala koji su već dodati na račun")
        '
        'BarCode
        '
        Me.BarCode.FillWeight = 15.0!
        Me.BarCode.HeaderText = "Barkod"
        Me.BarCode.Name = "BarCode"
        Me.BarCode.ReadOnly = True
        '
        'naz
        '
        Me.naz.FillWeight = 34.0!
        Me.naz.HeaderText = "Naziv"
        Me.naz.Name = "naz"
        Me.naz.ReadOnly = True
        '
        'Jcen
        '
        Me.Jcen.FillWeight = 16.0!
        Me.Jcen.HeaderText = "Jed. cena"
        Me.Jcen.Name = "Jcen"
        Me.Jcen.ReadOnly = True
        '
        'quant
        '
        Me.quant.FillWeight = 10.0!
        Me.quant.HeaderText = "Količ."
        Me.quant.Name = "quant"
        Me.quant.ReadOnly = True
        '
        'lab
        '
        Me.lab.FillWeight = 10.0!
        Me.lab.HeaderText = "Porez"
        Me.lab.Name = "lab"
        Me.lab.ReadOnly = True
        '
        'tot
        '
        Me.tot.FillWeight = 15.0!
        Me.tot.HeaderText = "Ukupno"
        Me.tot.Name = "tot"
        Me.tot.ReadOnly = True
        '
        'TxtLabels
        '
        Me.TxtLabels.BackColor = System.Drawing.Color.White
        Me.TxtLabels.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLabels.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLabels.ForeColor = System.Drawing.Color.Black
        Me.TxtLabels.Location = New System.Drawing.Point(826, 202)
        Me.TxtLabels.MaxLength = 30
        Me.TxtLabels.Name = "TxtLabels"
        Me.TxtLabels.ReadOnly = True
        Me.TxtLabels.Size = New System.Drawing.Size(43, 26)
        Me.TxtLabels.TabIndex = 32
        Me.TxtLabels.TabStop = False
        Me.ToolTip.SetToolTip(Me.TxtLabels, "Poreske oznake za navedeni proizvod")
        '
        'TaxLabel
        '
        Me.TaxLabel.AutoSize = True
        Me.TaxLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaxLabel.Location = New System.Drawing.Point(737, 182)
        Me.TaxLabel.Name = "TaxLabel"
        Me.TaxLabel.Size = New System.Drawing.Size(138, 19)
        Me.TaxLabel.TabIndex = 0
        Me.TaxLabel.Text = "Poreske oznake:"
        Me.TaxLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TaxTypesLabel
        '
        Me.TaxTypesLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaxTypesLabel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TaxTypesLabel.Location = New System.Drawing.Point(872, 29)
        Me.TaxTypesLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.TaxTypesLabel.Name = "TaxTypesLabel"
        Me.TaxTypesLabel.Size = New System.Drawing.Size(75, 43)
        Me.TaxTypesLabel.TabIndex = 0
        Me.TaxTypesLabel.Text = "Poreske oznake"
        Me.TaxTypesLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txtkol
        '
        Me.Txtkol.BackColor = System.Drawing.Color.FloralWhite
        Me.Txtkol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtkol.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtkol.ForeColor = System.Drawing.Color.Black
        Me.Txtkol.Location = New System.Drawing.Point(582, 202)
        Me.Txtkol.MaxLength = 30
        Me.Txtkol.Name = "Txtkol"
        Me.Txtkol.Size = New System.Drawing.Size(88, 26)
        Me.Txtkol.TabIndex = 31
        Me.ToolTip.SetToolTip(Me.Txtkol, "Količina kupljenog artikla")
        '
        'QuantityLabel
        '
        Me.QuantityLabel.AutoSize = True
        Me.QuantityLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuantityLabel.Location = New System.Drawing.Point(580, 182)
        Me.QuantityLabel.Name = "QuantityLabel"
        Me.QuantityLabel.Size = New System.Drawing.Size(77, 19)
        Me.QuantityLabel.TabIndex = 0
        Me.QuantityLabel.Text = "Količina:"
        '
        'TxtJcena
        '
        Me.TxtJcena.BackColor = System.Drawing.Color.White
        Me.TxtJcena.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtJcena.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtJcena.ForeColor = System.Drawing.Color.Black
        Me.TxtJcena.Location = New System.Drawing.Point(581, 152)
        Me.TxtJcena.MaxLength = 30
        Me.TxtJcena.Name = "TxtJcena"
        Me.TxtJcena.Size = New System.Drawing.Size(95, 26)
        Me.TxtJcena.TabIndex = 29
        Me.ToolTip.SetToolTip(Me.TxtJcena, "Cena proizvoda po jedinici mere")
        '
        'UnitNameLabel
        '
        Me.UnitNameLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitNameLabel.Location = New System.Drawing.Point(719, 132)
        Me.UnitNameLabel.Name = "UnitNameLabel"
        Me.UnitNameLabel.Size = New System.Drawing.Size(157, 19)
        Me.UnitNameLabel.TabIndex = 0
        Me.UnitNameLabel.Text = "Jedinica mere:"
        Me.UnitNameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UnitPriceLabel
        '
        Me.UnitPriceLabel.AutoSize = True
        Me.UnitPriceLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitPriceLabel.Location = New System.Drawing.Point(580, 132)
        Me.UnitPriceLabel.Name = "UnitPriceLabel"
        Me.UnitPriceLabel.Size = New System.Drawing.Size(130, 19)
        Me.UnitPriceLabel.TabIndex = 0
        Me.UnitPriceLabel.Text = "Jedinična cena:"
        '
        'TxtNaziv
        '
        Me.TxtNaziv.BackColor = System.Drawing.Color.White
        Me.TxtNaziv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNaziv.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNaziv.ForeColor = System.Drawing.Color.Black
        Me.TxtNaziv.Location = New System.Drawing.Point(580, 102)
        Me.TxtNaziv.MaxLength = 30
        Me.TxtNaziv.Name = "TxtNaziv"
        Me.TxtNaziv.Size = New System.Drawing.Size(290, 26)
        Me.TxtNaziv.TabIndex = 28
        Me.ToolTip.SetToolTip(Me.TxtNaziv, "Naziv proizvoda")
        '
        'ArticleNameLabel
        '
        Me.ArticleNameLabel.AutoSize = True
        Me.ArticleNameLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ArticleNameLabel.Location = New System.Drawing.Point(580, 82)
        Me.ArticleNameLabel.Name = "ArticleNameLabel"
        Me.ArticleNameLabel.Size = New System.Drawing.Size(108, 19)
        Me.ArticleNameLabel.TabIndex = 0
        Me.ArticleNameLabel.Text = "Naziv artikla:"
        '
        'TxtBarkod
        '
        Me.TxtBarkod.BackColor = System.Drawing.Color.White
        Me.TxtBarkod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBarkod.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBarkod.ForeColor = System.Drawing.Color.Black
        Me.TxtBarkod.Location = New System.Drawing.Point(580, 52)
        Me.TxtBarkod.MaxLength = 18
        Me.TxtBarkod.Name = "TxtBarkod"
        Me.TxtBarkod.Size = New System.Drawing.Size(289, 26)
        Me.TxtBarkod.TabIndex = 27
        Me.ToolTip.SetToolTip(Me.TxtBarkod, "Barkod")
        '
        'BarCodeLabel
        '
        Me.BarCodeLabel.AutoSize = True
        Me.BarCodeLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarCodeLabel.Location = New System.Drawing.Point(580, 32)
        Me.BarCodeLabel.Name = "BarCodeLabel"
        Me.BarCodeLabel.Size = New System.Drawing.Size(76, 19)
        Me.BarCodeLabel.TabIndex = 0
        Me.BarCodeLabel.Text = "Bar-kod:"
        '
        'TxtUkupNapl
        '
        Me.TxtUkupNapl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtUkupNapl.BackColor = System.Drawing.Color.DimGray
        Me.TxtUkupNapl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtUkupNapl.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtUkupNapl.ForeColor = System.Drawing.SystemColors.Window
        Me.TxtUkupNapl.Location = New System.Drawing.Point(630, 492)
        Me.TxtUkupNapl.Name = "TxtUkupNapl"
        Me.TxtUkupNapl.ReadOnly = True
        Me.TxtUkupNapl.Size = New System.Drawing.Size(280, 50)
        Me.TxtUkupNapl.TabIndex = 70
        Me.TxtUkupNapl.TabStop = False
        Me.TxtUkupNapl.Text = "0,00"
        Me.TxtUkupNapl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip.SetToolTip(Me.TxtUkupNapl, "Ukupan iznos")
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(913, 507)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(54, 24)
        Me.Label15.TabIndex = 71
        Me.Label15.Text = "RSD"
        '
        'GroupNaplata
        '
        Me.GroupNaplata.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupNaplata.BackColor = System.Drawing.Color.Transparent
        Me.GroupNaplata.Controls.Add(Me.BtnAddDrugi)
        Me.GroupNaplata.Controls.Add(Me.BtnAddVou)
        Me.GroupNaplata.Controls.Add(Me.BtnAddVir)
        Me.GroupNaplata.Controls.Add(Me.BtnAddInst)
        Me.GroupNaplata.Controls.Add(Me.CheckAvans)
        Me.GroupNaplata.Controls.Add(Me.BtnAddCek)
        Me.GroupNaplata.Controls.Add(Me.BtnAddKart)
        Me.GroupNaplata.Controls.Add(Me.BtnAddGot)
        Me.GroupNaplata.Controls.Add(Me.CheckDrugi)
        Me.GroupNaplata.Controls.Add(Me.CheckInstant)
        Me.GroupNaplata.Controls.Add(Me.CheckCek)
        Me.GroupNaplata.Controls.Add(Me.CheckKartica)
        Me.GroupNaplata.Controls.Add(Me.CheckVoucer)
        Me.GroupNaplata.Controls.Add(Me.CheckVirman)
        Me.GroupNaplata.Controls.Add(Me.CheckGotovina)
        Me.GroupNaplata.Controls.Add(Me.TxtAvans)
        Me.GroupNaplata.Controls.Add(Me.TxtDrugi)
        Me.GroupNaplata.Controls.Add(Me.TxtInstant)
        Me.GroupNaplata.Controls.Add(Me.TxtCek)
        Me.GroupNaplata.Controls.Add(Me.TxtKartica)
        Me.GroupNaplata.Controls.Add(Me.TxtVoucer)
        Me.GroupNaplata.Controls.Add(Me.TxtVirman)
        Me.GroupNaplata.Controls.Add(Me.TxtGotovina)
        Me.GroupNaplata.Controls.Add(Me.CashBackTextLabel)
        Me.GroupNaplata.Controls.Add(Me.CashBackValueLabel)
        Me.GroupNaplata.ForeColor = System.Drawing.Color.White
        Me.GroupNaplata.Location = New System.Drawing.Point(9, 488)
        Me.GroupNaplata.Name = "GroupNaplata"
        Me.GroupNaplata.Size = New System.Drawing.Size(610, 152)
        Me.GroupNaplata.TabIndex = 40
        Me.GroupNaplata.TabStop = False
        Me.GroupNaplata.Text = "Naplata"
        '
        'BtnAddDrugi
        '
        Me.BtnAddDrugi.BackColor = System.Drawing.Color.Black
        Me.BtnAddDrugi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAddDrugi.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.BtnAddDrugi.FlatAppearance.BorderSize = 2
        Me.BtnAddDrugi.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnAddDrugi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAddDrugi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAddDrugi.Location = New System.Drawing.Point(4, 117)
        Me.BtnAddDrugi.Name = "BtnAddDrugi"
        Me.BtnAddDrugi.Size = New System.Drawing.Size(25, 25)
        Me.BtnAddDrugi.TabIndex = 50
        Me.BtnAddDrugi.Text = "+"
        Me.ToolTip.SetToolTip(Me.BtnAddDrugi, "Sve na drugi bezgotovinski")
        Me.BtnAddDrugi.UseVisualStyleBackColor = False
        '
        'BtnAddVou
        '
        Me.BtnAddVou.BackColor = System.Drawing.Color.Black
        Me.BtnAddVou.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAddVou.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.BtnAddVou.FlatAppearance.BorderSize = 2
        Me.BtnAddVou.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnAddVou.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAddVou.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAddVou.Location = New System.Drawing.Point(4, 83)
        Me.BtnAddVou.Name = "BtnAddVou"
        Me.BtnAddVou.Size = New System.Drawing.Size(25, 25)
        Me.BtnAddVou.TabIndex = 47
        Me.BtnAddVou.Text = "+"
        Me.ToolTip.SetToolTip(Me.BtnAddVou, "Sve na vaučer")
        Me.BtnAddVou.UseVisualStyleBackColor = False
        '
        'BtnAddVir
        '
        Me.BtnAddVir.BackColor = System.Drawing.Color.Black
        Me.BtnAddVir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAddVir.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.BtnAddVir.FlatAppearance.BorderSize = 2
        Me.BtnAddVir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnAddVir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAddVir.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAddVir.Location = New System.Drawing.Point(4, 48)
        Me.BtnAddVir.Name = "BtnAddVir"
        Me.BtnAddVir.Size = New System.Drawing.Size(25, 25)
        Me.BtnAddVir.TabIndex = 44
        Me.BtnAddVir.Text = "+"
        Me.ToolTip.SetToolTip(Me.BtnAddVir, "Sve na virman")
        Me.BtnAddVir.UseVisualStyleBackColor = False
        '
        'BtnAddInst
        '
        Me.BtnAddInst.BackColor = System.Drawing.Color.Black
        Me.BtnAddInst.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAddInst.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.BtnAddInst.FlatAppearance.BorderSize = 2
        Me.BtnAddInst.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnAddInst.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAddInst.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAddInst.Location = New System.Drawing.Point(223, 84)
        Me.BtnAddInst.Name = "BtnAddInst"
        Me.BtnAddInst.Size = New System.Drawing.Size(25, 25)
        Me.BtnAddInst.TabIndex = 59
        Me.BtnAddInst.Text = "+"
        Me.ToolTip.SetToolTip(Me.BtnAddInst, "Sve na instant")
        Me.BtnAddInst.UseVisualStyleBackColor = False
        '
        'CheckAvans
        '
        Me.CheckAvans.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckAvans.AutoSize = True
        Me.CheckAvans.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckAvans.ForeColor = System.Drawing.Color.White
        Me.CheckAvans.Location = New System.Drawing.Point(515, 122)
        Me.CheckAvans.Name = "CheckAvans"
        Me.CheckAvans.Size = New System.Drawing.Size(88, 20)
        Me.CheckAvans.TabIndex = 63
        Me.CheckAvans.Text = "Od avansa"
        Me.ToolTip.SetToolTip(Me.CheckAvans, "Postoji avansna uplata za navedeni račun")
        Me.CheckAvans.UseVisualStyleBackColor = True
        '
        'BtnAddCek
        '
        Me.BtnAddCek.BackColor = System.Drawing.Color.Black
        Me.BtnAddCek.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAddCek.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.BtnAddCek.FlatAppearance.BorderSize = 2
        Me.BtnAddCek.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnAddCek.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAddCek.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAddCek.Location = New System.Drawing.Point(223, 49)
        Me.BtnAddCek.Name = "BtnAddCek"
        Me.BtnAddCek.Size = New System.Drawing.Size(25, 25)
        Me.BtnAddCek.TabIndex = 56
        Me.BtnAddCek.Text = "+"
        Me.ToolTip.SetToolTip(Me.BtnAddCek, "Sve na ček")
        Me.BtnAddCek.UseVisualStyleBackColor = False
        '
        'BtnAddKart
        '
        Me.BtnAddKart.BackColor = System.Drawing.Color.Black
        Me.BtnAddKart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAddKart.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.BtnAddKart.FlatAppearance.BorderSize = 2
        Me.BtnAddKart.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnAddKart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAddKart.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAddKart.Location = New System.Drawing.Point(223, 16)
        Me.BtnAddKart.Name = "BtnAddKart"
        Me.BtnAddKart.Size = New System.Drawing.Size(25, 25)
        Me.BtnAddKart.TabIndex = 53
        Me.BtnAddKart.Text = "+"
        Me.ToolTip.SetToolTip(Me.BtnAddKart, "Sve na karticu")
        Me.BtnAddKart.UseVisualStyleBackColor = False
        '
        'BtnAddGot
        '
        Me.BtnAddGot.BackColor = System.Drawing.Color.Black
        Me.BtnAddGot.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAddGot.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.BtnAddGot.FlatAppearance.BorderSize = 2
        Me.BtnAddGot.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnAddGot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAddGot.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAddGot.Location = New System.Drawing.Point(4, 16)
        Me.BtnAddGot.Name = "BtnAddGot"
        Me.BtnAddGot.Size = New System.Drawing.Size(25, 25)
        Me.BtnAddGot.TabIndex = 41
        Me.BtnAddGot.Text = "+"
        Me.ToolTip.SetToolTip(Me.BtnAddGot, "Sve na gotovinu")
        Me.BtnAddGot.UseVisualStyleBackColor = False
        '
        'CheckDrugi
        '
        Me.CheckDrugi.AutoSize = True
        Me.CheckDrugi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckDrugi.Location = New System.Drawing.Point(125, 121)
        Me.CheckDrugi.Name = "CheckDrugi"
        Me.CheckDrugi.Size = New System.Drawing.Size(139, 20)
        Me.CheckDrugi.TabIndex = 52
        Me.CheckDrugi.Text = "Drugi bezgotovinski"
        Me.ToolTip.SetToolTip(Me.CheckDrugi, "Izbor plaćanja: drugi")
        Me.CheckDrugi.UseVisualStyleBackColor = True
        '
        'CheckInstant
        '
        Me.CheckInstant.AutoSize = True
        Me.CheckInstant.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckInstant.Location = New System.Drawing.Point(341, 88)
        Me.CheckInstant.Name = "CheckInstant"
        Me.CheckInstant.Size = New System.Drawing.Size(66, 20)
        Me.CheckInstant.TabIndex = 61
        Me.CheckInstant.Text = "Instant"
        Me.ToolTip.SetToolTip(Me.CheckInstant, "Izbor plaćanja: instant")
        Me.CheckInstant.UseVisualStyleBackColor = True
        '
        'CheckCek
        '
        Me.CheckCek.AutoSize = True
        Me.CheckCek.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckCek.Location = New System.Drawing.Point(341, 53)
        Me.CheckCek.Name = "CheckCek"
        Me.CheckCek.Size = New System.Drawing.Size(50, 20)
        Me.CheckCek.TabIndex = 58
        Me.CheckCek.Text = "Ček"
        Me.ToolTip.SetToolTip(Me.CheckCek, "Izbor plaćanja: ček")
        Me.CheckCek.UseVisualStyleBackColor = True
        '
        'CheckKartica
        '
        Me.CheckKartica.AutoSize = True
        Me.CheckKartica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckKartica.Location = New System.Drawing.Point(341, 21)
        Me.CheckKartica.Name = "CheckKartica"
        Me.CheckKartica.Size = New System.Drawing.Size(68, 20)
        Me.CheckKartica.TabIndex = 55
        Me.CheckKartica.Text = "Kartica"
        Me.ToolTip.SetToolTip(Me.CheckKartica, "Izbor plaćanja: kartica")
        Me.CheckKartica.UseVisualStyleBackColor = True
        '
        'CheckVoucer
        '
        Me.CheckVoucer.AutoSize = True
        Me.CheckVoucer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckVoucer.Location = New System.Drawing.Point(125, 88)
        Me.CheckVoucer.Name = "CheckVoucer"
        Me.CheckVoucer.Size = New System.Drawing.Size(67, 20)
        Me.CheckVoucer.TabIndex = 49
        Me.CheckVoucer.Text = "Vaučer"
        Me.ToolTip.SetToolTip(Me.CheckVoucer, "Izbor plaćanja: vaučer")
        Me.CheckVoucer.UseVisualStyleBackColor = True
        '
        'CheckVirman
        '
        Me.CheckVirman.AutoSize = True
        Me.CheckVirman.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckVirman.Location = New System.Drawing.Point(125, 53)
        Me.CheckVirman.Name = "CheckVirman"
        Me.CheckVirman.Size = New System.Drawing.Size(68, 20)
        Me.CheckVirman.TabIndex = 46
        Me.CheckVirman.Text = "Virman"
        Me.ToolTip.SetToolTip(Me.CheckVirman, "Izbor plaćanja: virman")
        Me.CheckVirman.UseVisualStyleBackColor = True
        '
        'CheckGotovina
        '
        Me.CheckGotovina.AutoSize = True
        Me.CheckGotovina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckGotovina.Location = New System.Drawing.Point(125, 21)
        Me.CheckGotovina.Name = "CheckGotovina"
        Me.CheckGotovina.Size = New System.Drawing.Size(77, 20)
        Me.CheckGotovina.TabIndex = 43
        Me.CheckGotovina.Text = "Gotovina"
        Me.ToolTip.SetToolTip(Me.CheckGotovina, "Izbor plaćanja: gotovina")
        Me.CheckGotovina.UseVisualStyleBackColor = True
        '
        'TxtAvans
        '
        Me.TxtAvans.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtAvans.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtAvans.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAvans.ForeColor = System.Drawing.Color.Black
        Me.TxtAvans.Location = New System.Drawing.Point(423, 119)
        Me.TxtAvans.MaxLength = 18
        Me.TxtAvans.Name = "TxtAvans"
        Me.TxtAvans.ReadOnly = True
        Me.TxtAvans.Size = New System.Drawing.Size(81, 22)
        Me.TxtAvans.TabIndex = 62
        Me.ToolTip.SetToolTip(Me.TxtAvans, "Uplaćen avans")
        '
        'TxtDrugi
        '
        Me.TxtDrugi.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtDrugi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDrugi.ForeColor = System.Drawing.Color.Black
        Me.TxtDrugi.Location = New System.Drawing.Point(33, 120)
        Me.TxtDrugi.MaxLength = 18
        Me.TxtDrugi.Name = "TxtDrugi"
        Me.TxtDrugi.ReadOnly = True
        Me.TxtDrugi.Size = New System.Drawing.Size(81, 22)
        Me.TxtDrugi.TabIndex = 51
        Me.ToolTip.SetToolTip(Me.TxtDrugi, "Drugi bezgotovinski ")
        '
        'TxtInstant
        '
        Me.TxtInstant.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtInstant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtInstant.ForeColor = System.Drawing.Color.Black
        Me.TxtInstant.Location = New System.Drawing.Point(253, 86)
        Me.TxtInstant.MaxLength = 18
        Me.TxtInstant.Name = "TxtInstant"
        Me.TxtInstant.ReadOnly = True
        Me.TxtInstant.Size = New System.Drawing.Size(81, 22)
        Me.TxtInstant.TabIndex = 60
        Me.ToolTip.SetToolTip(Me.TxtInstant, "Instant")
        '
        'TxtCek
        '
        Me.TxtCek.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtCek.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCek.ForeColor = System.Drawing.Color.Black
        Me.TxtCek.Location = New System.Drawing.Point(253, 51)
        Me.TxtCek.MaxLength = 18
        Me.TxtCek.Name = "TxtCek"
        Me.TxtCek.ReadOnly = True
        Me.TxtCek.Size = New System.Drawing.Size(81, 22)
        Me.TxtCek.TabIndex = 57
        Me.ToolTip.SetToolTip(Me.TxtCek, "Ček")
        '
        'TxtKartica
        '
        Me.TxtKartica.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtKartica.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtKartica.ForeColor = System.Drawing.Color.Black
        Me.TxtKartica.Location = New System.Drawing.Point(253, 19)
        Me.TxtKartica.MaxLength = 18
        Me.TxtKartica.Name = "TxtKartica"
        Me.TxtKartica.ReadOnly = True
        Me.TxtKartica.Size = New System.Drawing.Size(81, 22)
        Me.TxtKartica.TabIndex = 54
        Me.ToolTip.SetToolTip(Me.TxtKartica, "Kartica")
        '
        'TxtVoucer
        '
        Me.TxtVoucer.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtVoucer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtVoucer.ForeColor = System.Drawing.Color.Black
        Me.TxtVoucer.Location = New System.Drawing.Point(33, 86)
        Me.TxtVoucer.MaxLength = 18
        Me.TxtVoucer.Name = "TxtVoucer"
        Me.TxtVoucer.ReadOnly = True
        Me.TxtVoucer.Size = New System.Drawing.Size(81, 22)
        Me.TxtVoucer.TabIndex = 48
        Me.ToolTip.SetToolTip(Me.TxtVoucer, "Vaučer")
        '
        'TxtVirman
        '
        Me.TxtVirman.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtVirman.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtVirman.ForeColor = System.Drawing.Color.Black
        Me.TxtVirman.Location = New System.Drawing.Point(33, 51)
        Me.TxtVirman.MaxLength = 18
        Me.TxtVirman.Name = "TxtVirman"
        Me.TxtVirman.ReadOnly = True
        Me.TxtVirman.Size = New System.Drawing.Size(81, 22)
        Me.TxtVirman.TabIndex = 45
        Me.ToolTip.SetToolTip(Me.TxtVirman, "Virman")
        '
        'TxtGotovina
        '
        Me.TxtGotovina.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtGotovina.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtGotovina.ForeColor = System.Drawing.Color.Black
        Me.TxtGotovina.Location = New System.Drawing.Point(33, 19)
        Me.TxtGotovina.MaxLength = 18
        Me.TxtGotovina.Name = "TxtGotovina"
        Me.TxtGotovina.ReadOnly = True
        Me.TxtGotovina.Size = New System.Drawing.Size(81, 22)
        Me.TxtGotovina.TabIndex = 42
        Me.ToolTip.SetToolTip(Me.TxtGotovina, "Gotovina")
        '
        'CashBackTextLabel
        '
        Me.CashBackTextLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CashBackTextLabel.AutoSize = True
        Me.CashBackTextLabel.BackColor = System.Drawing.Color.Transparent
        Me.CashBackTextLabel.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.CashBackTextLabel.Location = New System.Drawing.Point(543, 13)
        Me.CashBackTextLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.CashBackTextLabel.Name = "CashBackTextLabel"
        Me.CashBackTextLabel.Size = New System.Drawing.Size(69, 17)
        Me.CashBackTextLabel.TabIndex = 0
        Me.CashBackTextLabel.Text = "Povraćaj:"
        Me.CashBackTextLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CashBackTextLabel.Visible = False
        '
        'CashBackValueLabel
        '
        Me.CashBackValueLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CashBackValueLabel.BackColor = System.Drawing.Color.Transparent
        Me.CashBackValueLabel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CashBackValueLabel.ForeColor = System.Drawing.Color.Gold
        Me.CashBackValueLabel.Location = New System.Drawing.Point(410, 30)
        Me.CashBackValueLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.CashBackValueLabel.Name = "CashBackValueLabel"
        Me.CashBackValueLabel.Size = New System.Drawing.Size(200, 31)
        Me.CashBackValueLabel.TabIndex = 0
        Me.CashBackValueLabel.Text = "0,00 RSD"
        Me.CashBackValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CashBackValueLabel.Visible = False
        '
        'BtnNaplati
        '
        Me.BtnNaplati.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnNaplati.AutoSize = True
        Me.BtnNaplati.BackColor = System.Drawing.Color.Black
        Me.BtnNaplati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnNaplati.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.BtnNaplati.FlatAppearance.BorderSize = 2
        Me.BtnNaplati.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnNaplati.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnNaplati.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNaplati.ForeColor = System.Drawing.Color.PaleGreen
        Me.BtnNaplati.Location = New System.Drawing.Point(636, 555)
        Me.BtnNaplati.Name = "BtnNaplati"
        Me.BtnNaplati.Size = New System.Drawing.Size(175, 44)
        Me.BtnNaplati.TabIndex = 72
        Me.BtnNaplati.Text = "Fiskalizuj"
        Me.ToolTip.SetToolTip(Me.BtnNaplati, "Fiskalizuj ovaj račun")
        Me.BtnNaplati.UseVisualStyleBackColor = False
        '
        'BtnReprint
        '
        Me.BtnReprint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnReprint.AutoSize = True
        Me.BtnReprint.BackColor = System.Drawing.Color.Black
        Me.BtnReprint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnReprint.FlatAppearance.BorderColor = System.Drawing.Color.LightGoldenrodYellow
        Me.BtnReprint.FlatAppearance.BorderSize = 2
        Me.BtnReprint.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnReprint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnReprint.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnReprint.Location = New System.Drawing.Point(820, 610)
        Me.BtnReprint.Name = "BtnReprint"
        Me.BtnReprint.Size = New System.Drawing.Size(150, 33)
        Me.BtnReprint.TabIndex = 75
        Me.BtnReprint.Text = "Štampaj ponovo"
        Me.ToolTip.SetToolTip(Me.BtnReprint, "Štampanje zadnjeg računa ponovo")
        Me.BtnReprint.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.AutoSize = True
        Me.BtnExit.BackColor = System.Drawing.Color.Black
        Me.BtnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExit.FlatAppearance.BorderColor = System.Drawing.Color.DarkRed
        Me.BtnExit.FlatAppearance.BorderSize = 2
        Me.BtnExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExit.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.Location = New System.Drawing.Point(819, 555)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(150, 44)
        Me.BtnExit.TabIndex = 73
        Me.BtnExit.Text = "Odustani"
        Me.ToolTip.SetToolTip(Me.BtnExit, "Odustani od fiskalizacije i zatvori prozor")
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'ToolTip
        '
        Me.ToolTip.AutoPopDelay = 15000
        Me.ToolTip.InitialDelay = 500
        Me.ToolTip.IsBalloon = True
        Me.ToolTip.ReshowDelay = 100
        '
        'BtnRacuni
        '
        Me.BtnRacuni.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnRacuni.BackColor = System.Drawing.Color.Black
        Me.BtnRacuni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnRacuni.FlatAppearance.BorderColor = System.Drawing.Color.LightGoldenrodYellow
        Me.BtnRacuni.FlatAppearance.BorderSize = 2
        Me.BtnRacuni.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnRacuni.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnRacuni.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRacuni.Location = New System.Drawing.Point(575, 155)
        Me.BtnRacuni.Name = "BtnRacuni"
        Me.BtnRacuni.Size = New System.Drawing.Size(126, 36)
        Me.BtnRacuni.TabIndex = 19
        Me.BtnRacuni.Text = "Izbor računa"
        Me.ToolTip.SetToolTip(Me.BtnRacuni, "Izaberi račun")
        Me.BtnRacuni.UseVisualStyleBackColor = False
        '
        'Txthelp
        '
        Me.Txthelp.BackColor = System.Drawing.Color.Black
        Me.Txthelp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txthelp.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txthelp.ForeColor = System.Drawing.Color.Green
        Me.Txthelp.Location = New System.Drawing.Point(666, 8)
        Me.Txthelp.MaxLength = 1
        Me.Txthelp.Name = "Txthelp"
        Me.Txthelp.ReadOnly = True
        Me.Txthelp.Size = New System.Drawing.Size(28, 41)
        Me.Txthelp.TabIndex = 4
        Me.Txthelp.TabStop = False
        Me.Txthelp.Text = "?"
        Me.Txthelp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip.SetToolTip(Me.Txthelp, resources.GetString("Txthelp.ToolTip"))
        Me.Txthelp.Visible = False
        '
        'DataArts
        '
        Me.DataArts.AllowUserToAddRows = False
        Me.DataArts.AllowUserToDeleteRows = False
        Me.DataArts.AutoGenerateColumns = False
        Me.DataArts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataArts.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDDataGridViewTextBoxColumn, Me.GtinDataGridViewTextBoxColumn, Me.NazivDataGridViewTextBoxColumn, Me.JmereDataGridViewTextBoxColumn, Me.JcenaDataGridViewTextBoxColumn, Me.LabelsDataGridViewTextBoxColumn, Me.OpisDataGridViewTextBoxColumn})
        Me.DataArts.DataSource = Me.SifarBindingSource
        Me.DataArts.Location = New System.Drawing.Point(595, 17)
        Me.DataArts.Name = "DataArts"
        Me.DataArts.ReadOnly = True
        Me.DataArts.Size = New System.Drawing.Size(53, 20)
        Me.DataArts.TabIndex = 3
        Me.DataArts.TabStop = False
        Me.DataArts.Visible = False
        '
        'IDDataGridViewTextBoxColumn
        '
        Me.IDDataGridViewTextBoxColumn.DataPropertyName = "ID"
        Me.IDDataGridViewTextBoxColumn.HeaderText = "ID"
        Me.IDDataGridViewTextBoxColumn.Name = "IDDataGridViewTextBoxColumn"
        Me.IDDataGridViewTextBoxColumn.ReadOnly = True
        '
        'GtinDataGridViewTextBoxColumn
        '
        Me.GtinDataGridViewTextBoxColumn.DataPropertyName = "gtin"
        Me.GtinDataGridViewTextBoxColumn.HeaderText = "gtin"
        Me.GtinDataGridViewTextBoxColumn.Name = "GtinDataGridViewTextBoxColumn"
        Me.GtinDataGridViewTextBoxColumn.ReadOnly = True
        '
        'NazivDataGridViewTextBoxColumn
        '
        Me.NazivDataGridViewTextBoxColumn.DataPropertyName = "naziv"
        Me.NazivDataGridViewTextBoxColumn.HeaderText = "naziv"
        Me.NazivDataGridViewTextBoxColumn.Name = "NazivDataGridViewTextBoxColumn"
        Me.NazivDataGridViewTextBoxColumn.ReadOnly = True
        '
        'JmereDataGridViewTextBoxColumn
        '
        Me.JmereDataGridViewTextBoxColumn.DataPropertyName = "jmere"
        Me.JmereDataGridViewTextBoxColumn.HeaderText = "jmere"
        Me.JmereDataGridViewTextBoxColumn.Name = "JmereDataGridViewTextBoxColumn"
        Me.JmereDataGridViewTextBoxColumn.ReadOnly = True
        '
        'JcenaDataGridViewTextBoxColumn
        '
        Me.JcenaDataGridViewTextBoxColumn.DataPropertyName = "jcena"
        Me.JcenaDataGridViewTextBoxColumn.HeaderText = "jcena"
        Me.JcenaDataGridViewTextBoxColumn.Name = "JcenaDataGridViewTextBoxColumn"
        Me.JcenaDataGridViewTextBoxColumn.ReadOnly = True
        '
        'LabelsDataGridViewTextBoxColumn
        '
        Me.LabelsDataGridViewTextBoxColumn.DataPropertyName = "labels"
        Me.LabelsDataGridViewTextBoxColumn.HeaderText = "labels"
        Me.LabelsDataGridViewTextBoxColumn.Name = "LabelsDataGridViewTextBoxColumn"
        Me.LabelsDataGridViewTextBoxColumn.ReadOnly = True
        '
        'OpisDataGridViewTextBoxColumn
        '
        Me.OpisDataGridViewTextBoxColumn.DataPropertyName = "opis"
        Me.OpisDataGridViewTextBoxColumn.HeaderText = "opis"
        Me.OpisDataGridViewTextBoxColumn.Name = "OpisDataGridViewTextBoxColumn"
        Me.OpisDataGridViewTextBoxColumn.ReadOnly = True
        '
        'SifarBindingSource
        '
        Me.SifarBindingSource.DataMember = "Sifar"
        Me.SifarBindingSource.DataSource = Me.MidlDatabaseDataSet
        '
        'MidlDatabaseDataSet
        '
        Me.MidlDatabaseDataSet.DataSetName = "MidlDatabaseDataSet"
        Me.MidlDatabaseDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SifarTableAdapter
        '
        Me.SifarTableAdapter.ClearBeforeFill = True
        '
        'DateTimePickerRefDocDt
        '
        Me.DateTimePickerRefDocDt.CalendarForeColor = System.Drawing.Color.Black
        Me.DateTimePickerRefDocDt.CalendarMonthBackground = System.Drawing.Color.White
        Me.DateTimePickerRefDocDt.CalendarTitleBackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DateTimePickerRefDocDt.CalendarTitleForeColor = System.Drawing.Color.Black
        Me.DateTimePickerRefDocDt.CalendarTrailingForeColor = System.Drawing.Color.DimGray
        Me.DateTimePickerRefDocDt.CustomFormat = "dd/MM/yyyy HH:mm:ss"
        Me.DateTimePickerRefDocDt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerRefDocDt.Location = New System.Drawing.Point(399, 175)
        Me.DateTimePickerRefDocDt.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.DateTimePickerRefDocDt.Name = "DateTimePickerRefDocDt"
        Me.DateTimePickerRefDocDt.Size = New System.Drawing.Size(160, 22)
        Me.DateTimePickerRefDocDt.TabIndex = 18
        '
        'BtnReset
        '
        Me.BtnReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnReset.AutoSize = True
        Me.BtnReset.BackColor = System.Drawing.Color.Black
        Me.BtnReset.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnReset.FlatAppearance.BorderColor = System.Drawing.Color.LightGoldenrodYellow
        Me.BtnReset.FlatAppearance.BorderSize = 2
        Me.BtnReset.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.BtnReset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnReset.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnReset.Location = New System.Drawing.Point(661, 610)
        Me.BtnReset.Name = "BtnReset"
        Me.BtnReset.Size = New System.Drawing.Size(150, 33)
        Me.BtnReset.TabIndex = 74
        Me.BtnReset.Text = "Reset"
        Me.BtnReset.UseVisualStyleBackColor = False
        '
        'ManualniRacun
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(979, 650)
        Me.Controls.Add(Me.DateTimePickerRefDocDt)
        Me.Controls.Add(Me.Txthelp)
        Me.Controls.Add(Me.BtnRacuni)
        Me.Controls.Add(Me.DataArts)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.TxtUkupNapl)
        Me.Controls.Add(Me.BtnReset)
        Me.Controls.Add(Me.BtnReprint)
        Me.Controls.Add(Me.BtnNaplati)
        Me.Controls.Add(Me.GroupKupac)
        Me.Controls.Add(Me.GroupNaplata)
        Me.Controls.Add(Me.GroupItem)
        Me.Controls.Add(Me.GroupTransType)
        Me.Controls.Add(Me.GroupInvType)
        Me.Controls.Add(Me.TxtBrKasa)
        Me.Controls.Add(Me.TxtNazivRadnika)
        Me.Controls.Add(Me.CashierNumLabel)
        Me.Controls.Add(Me.CashierNameLabel)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.TxtRefDocBr)
        Me.Controls.Add(Me.TxtBrRac)
        Me.Controls.Add(Me.PFRDateFormatLabel)
        Me.Controls.Add(Me.PFRDateLabel)
        Me.Controls.Add(Me.PFRInvoiceNumLabel)
        Me.Controls.Add(Me.AccountNumLabel)
        Me.Controls.Add(Me.SavePictureBox)
        Me.Controls.Add(Me.LoadPictureBox)
        Me.Controls.Add(Me.PFRGroupBox)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.Name = "ManualniRacun"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Izdavanje računa"
        Me.GroupKupac.ResumeLayout(False)
        Me.GroupKupac.PerformLayout()
        Me.GroupInvType.ResumeLayout(False)
        Me.GroupInvType.PerformLayout()
        Me.GroupTransType.ResumeLayout(False)
        Me.GroupTransType.PerformLayout()
        Me.GroupItem.ResumeLayout(False)
        Me.GroupItem.PerformLayout()
        CType(Me.DataArtikla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupNaplata.ResumeLayout(False)
        Me.GroupNaplata.PerformLayout()
        CType(Me.DataArts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SifarBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MidlDatabaseDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
