Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ManualniRacun
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets handlers in this class bind to these controls with Handles clauses,
    ''' and Friend scope lets other code in the same assembly read or change the controls directly.
    ''' </summary>
    Friend WithEvents TxtUkupNapl As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents BtnNaplati As Button
    Friend WithEvents BtnReprint As Button
    Friend WithEvents BtnExit As Button
    Friend WithEvents CheckAvans As CheckBox
    Friend WithEvents TxtAvans As TextBox
    ''' <summary>
    ''' One ToolTip component serves every control that has a tip: each control's tip text is
    ''' registered on this component, not stored on the control itself.
    ''' </summary>
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ListLabels As ListBox
    Friend WithEvents BtnArtikli As Button
    ''' <summary>
    ''' The typed dataset holds no rows until a table adapter fills it, so anything bound through
    ''' the binding source shows an empty list until that fill has run.
    ''' </summary>
    Friend WithEvents MidlDatabaseDataSet As KasaMiddle.MidlDatabaseDataSet
    Friend WithEvents SifarBindingSource As BindingSource
    Friend WithEvents SifarTableAdapter As KasaMiddle.MidlDatabaseDataSetTableAdapters.SifarTableAdapter
    Friend WithEvents TxtJmere As TextBox
    Friend WithEvents UnitNameLabel As Label
    Friend WithEvents BtnDodajOzn As Button
    Friend WithEvents BtnBrisiOzn As Button
    Friend WithEvents BtnAddDrugi As Button
    Friend WithEvents BtnAddVou As Button
    Friend WithEvents BtnAddVir As Button
    Friend WithEvents BtnAddGot As Button
    Friend WithEvents BtnAddInst As Button
    Friend WithEvents BtnAddCek As Button
    Friend WithEvents BtnAddKart As Button
    Friend WithEvents TxtDatAvans As TextBox
    Friend WithEvents AvanceDateLabel As Label
    Friend WithEvents TaxLabel As Label
    Friend WithEvents CashBackTextLabel As Label
    Friend WithEvents CashBackValueLabel As Label
    Friend WithEvents BtnReset As Button
    Friend WithEvents IssueInvoiceLayoutPanel As TableLayoutPanel
    Friend WithEvents BuyerIdLayoutPanel As TableLayoutPanel
    ''' <summary>
    ''' Keeping grid columns as named fields lets code reach cells through the column object rather
    ''' than a numeric index, so reordering columns in the designer does not shift which value is
    ''' read.
    ''' </summary>
    Friend WithEvents BarCode As DataGridViewTextBoxColumn
    Friend WithEvents naz As DataGridViewTextBoxColumn
    Friend WithEvents Jcen As DataGridViewTextBoxColumn
    Friend WithEvents quant As DataGridViewTextBoxColumn
    Friend WithEvents lab As DataGridViewTextBoxColumn
    Friend WithEvents tot As DataGridViewTextBoxColumn
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents PFRGroupBox As GroupBox
    Friend WithEvents PFRLayoutPanel As TableLayoutPanel
    Friend WithEvents PFRInvoiceNumLabel As Label
    Friend WithEvents TxtRefDocBr As TextBox
    Friend WithEvents PFRDateLabel As Label
    Friend WithEvents DateTimePickerRefDocDt As DateTimePicker
    Friend WithEvents BtnRacuni As Button
    Friend WithEvents GroupTransType As GroupBox
    Friend WithEvents RBRefund As RadioButton
    Friend WithEvents RBProdaja As RadioButton
    Friend WithEvents TransactionTypeLayoutPanel As TableLayoutPanel
    Friend WithEvents InvoiceTypeLayoutPanel As TableLayoutPanel
    Friend WithEvents ArticleGroupBox As GroupBox
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents BtnClient As Button
    Friend WithEvents ClientTextBox As TextBox
    Friend WithEvents LabelClient As Label
    Friend WithEvents BtnModifyArt As Button
    Friend WithEvents SavePictureBox As PictureBox
    Friend WithEvents LoadPictureBox As PictureBox

    ''' <summary>
    ''' As a public field, this stays Nothing until some caller assigns it, and any member that
    ''' dereferences it before then throws a NullReferenceException.
    ''' </summary>
    Public Par As Main
    ''' <summary>
    ''' This starts as Nothing rather than an empty string; comparing it with = to "" in Visual
    ''' Basic gives True, but calling a String method on it throws.
    ''' </summary>
    Public AktLabel As String
    ''' <summary>
    ''' This list also starts as Nothing rather than as an empty list, so it must be created before
    ''' any items are added or it is enumerated.
    ''' </summary>
    Public LabelHelper As List(Of String)

End Class
