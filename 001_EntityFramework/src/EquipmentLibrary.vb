''' <summary>
''' Holds one equipment record as auto-implemented properties: integer numbers, names, Double costs
''' and quantities, and a string tree id. Nothing validates assigned values, and unset numeric
''' properties stay at zero.
''' </summary>
Public Class EquipmentLibrary
    Public Property EquipNo As Integer
    Public Property EquipName As String
    Public Property EquipTypeNo As Integer
    Public Property LibChildNo As Integer
    Public Property MinimumQty As Integer 'not nullable
    Public Property LibNo As Integer
    Public Property EquipCost As Double
    Public Property RunCost As Double
    Public Property Hired_Cost As Double
    Public Property Unit_No As Integer
    Public Property TreeId As String
    Public Property TaskNo As Integer
    Public Property QuantityRequired As Double
    Public Property UnitName As String
End Class
