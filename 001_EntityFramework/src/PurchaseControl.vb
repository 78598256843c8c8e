''' <summary>
''' Carries one material's stock-control settings as unchecked auto-properties, so nothing enforces
''' an order among Safety_Stock, Reorder_Stock and Max_Stock.
''' </summary>
Public Class PurchaseControl

    Public Property Material_Type_No As Integer
    Public Property Lib_No As Integer
    Public Property MaterialNo As Integer
    Public Property ProjNo As Integer
    Public Property Mode As Integer
    Public Property Safety_Stock As Decimal
    Public Property Reorder_Stock As Decimal
    Public Property Max_IssueQty As Decimal
    Public Property Max_Stock As Decimal
    Public Property Inspection_Lead_Time As Integer
    Public Property Default_Stocking_Loc As Integer
    Public Property Po_LeadTime As Integer
    Public Property User_Name As String
    Public Property Comp_Name As String
    Public Property Edit_Date As Date
    Public Property LBT_Per As Decimal
    Public Property Rate As Decimal
    Public Property Mat_Supp_Lead_Time As Integer
    ''' <summary>
    ''' The empty constructor leaves Edit_Date at Date.MinValue and User_Name and Comp_Name as
    ''' Nothing until assigned.
    ''' </summary>
    Public Sub New()

    End Sub

End Class
