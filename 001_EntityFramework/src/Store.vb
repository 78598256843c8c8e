''' <summary>
''' Holds one store record as auto-properties with no logic. The empty parameterless constructor
''' lets callers create an instance and then fill properties one by one.
''' </summary>
Public Class Store
    Public Sub New()

    End Sub

    Public Property StoreId As Integer
    Public Property StoreName As String
    Public Property StoreKeeper As String
    Public Property ProjectId As Integer
    Public Property StoreCapacity As Integer
    Public Property Is_Shelttered As Integer
    Public Property Is_Secured As Integer
    Public Property OwnershipType As Integer
    Public Property OwnershipId As Integer
    Public Property Remark As String
    Public Property StoreTypeId As Integer
End Class
