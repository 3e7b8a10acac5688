<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StructAnalysisTests
    ' One cell of loads.md §4: span 120, height 96, slab 10, floor 12, mud mat 2, walls 10 (in).
    Friend Shared Function OneCellGeometry() As cls_Geometry
        ' The geometry is given directly in inches rather than through the input-unit fields.
        Dim g As New cls_Geometry With {.iNoOfCells = 1, .dblCellSpan = 120, .dblCellHeight = 96,
            .dblSlabThick = 10, .dblFloorThick = 12, .dblMudMatThick = 2, .dblExtWallThick = 10, .dblIntWallThick = 10, .dblTroughHeight = 0, .dblHaunch = 0}
        Return g
    End Function

    <Fact>
    Public Sub UniformRoofLoadGoesHalfIntoEachWallWithFixedEndMoments()
        Dim sa = StructAnalysis.GetStructureGeometry(OneCellGeometry())
        Dim opts As New cls_CulvOptions
        Dim js = StructAnalysis.GetJointStiffnessMatrix(New cls_Materials, opts, sa)
        Dim trans(9, 0, 3) As Double, axial(9, 0, 2) As Double, point(9, 0, 1) As Double
        ' Roof member 0 carries 0.1 per inch, and floor member 3 carries an equal and opposite
        ' load, so the frame is in balance.
        trans(0, 0, 0) = 0.1 : trans(0, 0, 2) = 0.1 : trans(0, 0, 3) = 1
        trans(3, 0, 0) = -0.1 : trans(3, 0, 2) = -0.1 : trans(3, 0, 3) = 1
        Dim f = StructAnalysis.GetSectionForces(trans, axial, point, opts, sa, js).dblSectionForces
        ' The centreline span is 120 + 10 = 130. The simple-span moment is 0.1 × 130² / 8 =
        ' 211.25, and 211.25 - 77.6 = 133.7 at midspan.
        Assert.Equal(-77.6, f(0, 0, 2), 1)
        Assert.Equal(133.7, f(0, 5, 2), 1)
        ' Each wall takes half the roof load: 0.1 × 130 / 2 = 6.5.
        Assert.Equal(-6.5, f(1, 5, 0), 1)
        Assert.Equal(f(1, 5, 0), f(2, 5, 0), 6)
        Assert.Equal(77.6, f(1, 0, 2), 1)
    End Sub
End Class
