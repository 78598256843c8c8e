''' <summary>
''' Carries one material record as a plain property bag, with no methods, so callers fill and read
''' every value directly. Codes, categories, periods and statuses are Integers; quantities and stock
''' levels are Doubles; Price and TransportCharges are Decimal to keep exact money values.
''' Yes/no-style values such as LotControl, IsHazardous and the QA and inspection fields are stored
''' as Strings, so their allowed values are set only by whoever writes them. Nothing in the class
''' links ConversionFactor to the two unit fields or checks stock levels against each other, and
''' unset properties stay zero or Nothing.
''' </summary>
Public Class MaterialLibrary
    Public Property LibraryNo As Integer
    Public Property MaterialNo As Integer
    Public Property MaterialName As String
    Public Property TypeNo As Integer
    Public Property Librarychildpresent As Integer
    Public Property UnitCommercial As Integer
    Public Property UnitTechnical As Integer
    Public Property ConversionFactor As Double
    Public Property SeasonalMapping As String
    Public Property Price As Decimal
    Public Property TransportCharges As Decimal
    Public Property SmallOrdQty As Double
    Public Property PayPeriod As Integer
    Public Property MCat1Id As Integer
    Public Property MCat2Id As Integer
    Public Property TreeId As String
    Public Property MasterNo As Integer
    Public Property MaterialStatus As Integer
    Public Property MaterialRecordStatus As Integer
    Public Property MaxIssueQty As Double
    Public Property MaxStock As Double
    Public Property SafetyStock As Double
    Public Property ReorderStock As Double
    Public Property InspectionLeadTime As Integer
    Public Property DefaultStockingLoc As Integer
    Public Property Mode As Integer
    Public Property Mcat3Id As Integer
    Public Property Mcat4Id As Integer
    Public Property Mcat5Id As Integer
    Public Property MaterialLife As Integer
    Public Property LotControl As String
    Public Property CompetitiveBids As Integer
    Public Property ReconciliationFreq As Integer
    Public Property QACertRequired As String
    Public Property InspectionRequired As String
    Public Property QAProcedures As Integer
    Public Property IsHazardous As String
    Public Property UnitName As String
    Public Property TaskNo As Integer
    Public Property QuantityRequired As Double
End Class
