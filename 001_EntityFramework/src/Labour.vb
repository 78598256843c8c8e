''' <summary>
''' Describes one labour entry as auto-implemented properties with no behavior. It has integer type,
''' child, library, unit, master, category, task and Parent numbers, a Decimal LabourRate, Double
''' minimum and required quantities, and string name, TreeID and UnitName. Nothing here links Parent
''' or TreeID to other entries.
''' </summary>
Public Class Labour
    Public Property LabourNo() As Integer
    Public Property LabourName() As String
    Public Property LabourTypeNo() As Integer
    Public Property LabourChildNo() As Integer
    Public Property MinimumWorkQuantity() As Double
    Public Property TypeOfEmp() As Integer
    Public Property LibraryNo() As Integer
    Public Property LabourRate() As Decimal
    Public Property UnitNo() As Integer
    Public Property TreeID() As String
    Public Property MasterNo() As Integer
    Public Property LabourStatus() As Integer
    Public Property LabourCategory1() As Integer
    Public Property LabourCategory2() As Integer
    Public Property TaskNo() As Integer
    Public Property QuantityRequired() As Double
    Public Property UnitName() As String
    Public Property Parent() As Integer
End Class
