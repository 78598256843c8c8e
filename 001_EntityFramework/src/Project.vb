''' <summary>
''' Holds one project record as independent auto-implemented properties with no validation or
''' derived values, so each field keeps whatever a caller assigns. Implementing IDisposable lets it
''' sit in a Using block.
''' </summary>
Public Class Project
    Implements IDisposable

    ''' <summary>
    ''' Int32 and Integer name the same 32-bit type, so CompanyNo, LibraryNo and Builtup behave
    ''' exactly like the Integer properties.
    ''' </summary>
    Public Property CompanyNo As Int32
    Public Property LibraryNo As Int32
    Public Property ProjectNo As Integer
    Public Property ProjectName As String
    Public Property Address As String
    ''' <summary>
    ''' Unassigned Date properties hold Date.MinValue, so an unset Startdt, ProjSanctionDate or
    ''' FinishDate cannot be told apart from a stored minimum value.
    ''' </summary>
    Public Property Startdt As Date
    Public Property EngineerInCharge As String
    Public Property ScheduleType As String
    Public Property ScheduleStatus As Integer
    Public Property SalesacntNo As Integer
    Public Property PurchaseacntNo As Integer
    Public Property ExtrasalesacntNo As Integer
    Public Property PriorityNo As Integer
    Public Property Complete As Integer
    Public Property Dayslag As Integer
    Public Property LevelCount As Integer
    Public Property Architect1 As String
    Public Property Architect2 As String
    Public Property Structural1 As String
    Public Property Structural2 As String
    Public Property LegalAdv As String
    Public Property ProjStatus As Integer
    Public Property CostCentreNo As Integer
    Public Property Builtup As Int32
    Public Property MPDPath As String
    Public Property LegalAddress As String
    Public Property SiteContactNo As String
    Public Property PlotSpecification As String
    Public Property JobNo As String
    Public Property CSTNo As String
    Public Property VATNo As String
    Public Property ECCNo As String
    ''' <summary>
    ''' No property links BuiltupArea, SaleableArea, CarpetArea, PlotArea or FSI, so any consistency
    ''' among them rests with the caller.
    ''' </summary>
    Public Property BuiltupArea As Decimal
    Public Property SaleableArea As Decimal
    Public Property CarpetArea As Decimal
    Public Property TDRArea As Decimal
    Public Property ProjCatId1 As Integer
    Public Property ProjCatId2 As Integer
    Public Property PlotArea As Decimal
    Public Property FSI As Decimal
    Public Property ProjSanctionDate As Date
    Public Property ProjSanctionNo As String
    Public Property FinishDate As Date

    Public Sub New()

    End Sub
    ''' <summary>
    ''' Dispose does no work and keeps no flag, so calling it twice or not at all changes nothing.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose

    End Sub
End Class
