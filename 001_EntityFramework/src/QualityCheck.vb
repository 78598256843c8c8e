''' <summary>
''' Holds one quality-check record as plain auto-properties, using the default empty constructor.
''' </summary>
Public Class QualityCheck

    Public Property DocumentId As String
    Public Property Description As String
    Public Property QCName As String
    Public Property QCTypeId As Integer
    Public Property QCParentNo As Integer
    Public Property QCLibId As Integer
    Public Property QCId As Integer
    ''' <summary>
    ''' Isapplicable and IsApproved are Strings, not Booleans, so any text or Nothing can be stored.
    ''' </summary>
    Public Property Isapplicable As String
    Public Property InspectedBy As String
    Public Property InspectionDate As Date
    Public Property IsApproved As String
    Public Property Remark As String
    Public Property TaskNo As Integer
    Public Property TreeId As String

End Class
