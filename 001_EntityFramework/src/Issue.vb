''' <summary>
''' Holds one issue record as auto-implemented properties with no behavior. Quantities and Rate are
''' Decimal. Unlike GRN, ChallanNo is an Integer here, while Invoiceno is text with its own
''' InvoiceDate. Source, UserName and HostName are free strings. Unset values stay at type defaults,
''' so dates read as DateTime.MinValue.
''' </summary>
Public Class Issue
    Public Property IssueNo() As Integer
    Public Property IssueDate() As DateTime
    Public Property MatNo() As Integer
    Public Property TaskStoreSuppNo() As Integer
    Public Property IssueType() As Integer
    Public Property IssuingStore() As Integer
    Public Property GoodQty() As Decimal
    Public Property RetainedQty() As Decimal
    Public Property RejectedQty() As Decimal
    Public Property IssueStatus() As Integer
    Public Property ProjNo() As Integer
    Public Property Invoiceno() As String
    Public Property InvoiceDate() As DateTime
    Public Property ChallanNo() As Integer
    Public Property BillId() As Integer
    Public Property Rate() As Decimal
    Public Property Remark() As String
    Public Property Brand_Id() As Integer
    Public Property ContNo() As Integer
    Public Property VehicleId() As Integer
    Public Property Source() As String
    Public Property UserName() As String
    Public Property HostName() As String
End Class
