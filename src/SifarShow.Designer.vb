<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SifarShow
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MidlDatabaseDataSet = New KasaMiddle.MidlDatabaseDataSet()
        Me.SifarBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SifarTableAdapter = New KasaMiddle.MidlDatabaseDataSetTableAdapters.SifarTableAdapter()
        Me.DataSifar = New System.Windows.Forms.DataGridView()
        Me.PanelBtns = New System.Windows.Forms.FlowLayoutPanel()
        Me.BtnDodaj = New System.Windows.Forms.Button()
        Me.BtnNew = New System.Windows.Forms.Button()
        Me.BtnPromeni = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        CType(Me.SifarBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSifar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SifarBindingSource
        '
        Me.SifarBindingSource.DataMember = "Sifar"
        Me.SifarBindingSource.DataSource = Me.MidlDatabaseDataSet
        '
        'DataSifar
        '
        Me.DataSifar.AllowUserToAddRows = False
        Me.DataSifar.AllowUserToDeleteRows = False
        Me.DataSifar.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataSifar.DataSource = Me.SifarBindingSource
        Me.DataSifar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataSifar.MultiSelect = False
        Me.DataSifar.Name = "DataSifar"
        Me.DataSifar.ReadOnly = True
        Me.DataSifar.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'PanelBtns
        '
        Me.PanelBtns.Controls.AddRange(New System.Windows.Forms.Control() {Me.BtnDodaj, Me.BtnNew, Me.BtnPromeni, Me.BtnDelete, Me.BtnExit})
        Me.PanelBtns.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBtns.Name = "PanelBtns"
        Me.PanelBtns.Padding = New System.Windows.Forms.Padding(6)
        Me.PanelBtns.Size = New System.Drawing.Size(800, 56)
        For Each btn In New System.Windows.Forms.Button() {Me.BtnDodaj, Me.BtnNew, Me.BtnPromeni, Me.BtnDelete, Me.BtnExit}
            btn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            btn.FlatAppearance.BorderColor = System.Drawing.Color.LightGoldenrodYellow
            btn.FlatAppearance.BorderSize = 2
            btn.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
            btn.ForeColor = System.Drawing.Color.White
            btn.Size = New System.Drawing.Size(140, 40)
        Next
        Me.BtnDodaj.Name = "BtnDodaj"
        Me.BtnDodaj.Text = "Preuzmi"
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Text = "Novi"
        Me.BtnPromeni.Name = "BtnPromeni"
        Me.BtnPromeni.Text = "Promeni"
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Text = "Izbriši"
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Text = "Zatvori"
        '
        'SifarShow
        '
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.DataSifar)
        Me.Controls.Add(Me.PanelBtns)
        Me.Name = "SifarShow"
        Me.ShowInTaskbar = False
        CType(Me.SifarBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSifar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents MidlDatabaseDataSet As KasaMiddle.MidlDatabaseDataSet
    Friend WithEvents SifarBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SifarTableAdapter As KasaMiddle.MidlDatabaseDataSetTableAdapters.SifarTableAdapter
    Friend WithEvents DataSifar As System.Windows.Forms.DataGridView
    Friend WithEvents PanelBtns As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BtnDodaj As System.Windows.Forms.Button
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents BtnPromeni As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
