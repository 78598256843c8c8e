''' <summary>
''' Holds one record as public auto-properties: Integer keys and counters, Description and Remark
''' text, and Double measures, with no logic, validation or defaults beyond zero and Nothing.
''' </summary>
Public Class MB
    Public Property RefRowID As Integer
    Public Property SrNo As Integer
    Public Property MBId As Integer
    Public Property WCId As Integer
    Public Property Description As String
    Public Property Number As Integer
    Public Property Length As Double
    Public Property Breadth As Double
    Public Property Depth As Double
    Public Property Qty As Double
    Public Property Remark As String
    Public Property Status As Integer
    Public Property TaskNo As Integer
    Public Property DPRdetail_Id As Integer
End Class
