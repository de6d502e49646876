''' <summary>
''' Integer-backed codes for transaction and invoice kinds, explicitly numbered from zero.
''' </summary>
Public Enum TransactionType As Integer
    Sale = 0
    Refund = 1
End Enum

Public Enum InvoiceType As Integer
    Normal = 0
    ProForma = 1
    Copy = 2
    Training = 3
    Advance = 4
End Enum
