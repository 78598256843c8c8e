''' <summary>
''' Holds one receipt record as auto-implemented properties with no logic or validation. It has
''' integer numbers for order, material, supplier or store, project, brand, vehicle and work order.
''' Good, retained and rejected quantities and Rate are Decimal, while ChallanQty is Double. Challan
''' and gate register details are text and dates. Unset properties keep their type defaults: 0,
''' Nothing or DateTime.MinValue.
''' </summary>
Public Class GRN
    Public Property GRNNo() As Integer
    Public Property GRNDate() As DateTime
    Public Property PONo() As Integer
    Public Property MatNo() As Integer
    Public Property SuppOrStoreNo() As Integer
    Public Property GRNType() As Integer
    Public Property ReceivingStore() As Integer
    Public Property GoodQty() As Decimal
    Public Property RetainedQty() As Decimal
    Public Property RejectedQty() As Decimal
    Public Property GRNStatus() As Integer
    Public Property ProjNo() As Integer
    Public Property ChallanNo() As String
    Public Property Rate() As Decimal
    Public Property Remark() As String
    Public Property Brand_Id() As Integer
    Public Property ChDate() As DateTime
    Public Property VehicleId() As Integer
    Public Property GateRegNo() As String
    Public Property ChallanQty() As Double
    Public Property GateRegDate() As DateTime
    Public Property WONo() As Integer
    Public Property localBody() As Integer
    Public Property User_Name() As String
    Public Property Comp_Name() As String
End Class
