Imports QRCoder
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports Microsoft.Reporting.WinForms
Imports Newtonsoft.Json
Imports System.Net.Http
Imports PdfiumViewer

Partial Public Class ManualniRacun
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Friend WithEvents DataArts As DataGridView
    Friend WithEvents IDDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents GtinDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents NazivDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents JmereDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents JcenaDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents LabelsDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents OpisDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents Txthelp As TextBox

    REM HELPFUL FOR REFUND INVOICE TYPES ONLY
    REM NAMEDPIPE IDENTIFIER FOR ESDC SERVER
    REM VSDC DATA FOR BASIC CONTENTS ON INVOICE FOR EXAMPLE DATETIME IN/OUT, INVOICENUMBER, TRANSACTION TYPE
    REM VIRTUAL FLAG FOR VIRTUAL INVOICE PRINTING
End Class
