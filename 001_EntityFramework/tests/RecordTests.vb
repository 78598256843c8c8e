Imports Xunit

Public Class RecordTests
    <Fact>
    Public Sub CallerFillsAndReadsRecords()
        Dim leaf As New Task With {.TaskNo = 12, .tasknm = "Slab casting", .Task_Type = 4, .VolOfWork = 2.5}
        ' Task_Type stores the enum's integer, so this passes only while TaskTypes.LeafNode is 4
        ' and NonLeafNode is not.
        Assert.Equal(CInt(Task.TaskTypes.LeafNode), leaf.Task_Type)
        Assert.NotEqual(CInt(Task.TaskTypes.NonLeafNode), leaf.Task_Type)

        Using project As New Project With {.ProjectNo = 3, .ProjectName = "Tower A", .FSI = 1.5D}
            Assert.Equal("Tower A", project.ProjectName)
            ' FinishDate was never set, so it should read as Date.MinValue.
            Assert.Equal(Date.MinValue, project.FinishDate)
        End Using

        Dim grn As New GRN With {.GRNNo = 7, .GoodQty = 9.5D, .ChallanNo = "CH-1"}
        ' The issue copies its material number and good quantity from the receipt.
        Dim issue As New Issue With {.MatNo = grn.MatNo, .GoodQty = grn.GoodQty}
        Assert.Equal(9.5D, issue.GoodQty)
        Assert.Equal("CH-1", grn.ChallanNo)
    End Sub
End Class
