<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StructAnalysisTests
    <Fact>
    Public Sub OneCellFrameHasFourMembers()
        Dim g As New cls_Geometry
        Dim sa = StructAnalysis.GetStructureGeometry(g)
        Assert.Equal(4, sa.iNoOfMembers)
    End Sub
End Class
