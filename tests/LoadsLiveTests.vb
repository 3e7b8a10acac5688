Public Class LoadsLiveTests

    ' One cell as in loads.md §4: span 120, height 96, roof 10, floor 12 with 2 mud mat, walls 10,
    ' no fill (a point axle on a strip E = 96 + 1.44·10 = 110.4 in), LRFD design, 5-in steps.
    Private Function NewCulvert(Optional ByVal iNoOfCells As Integer = 1) As Classes
        Dim c As New Classes
        With c.Geometry
            .iNoOfCells = iNoOfCells : .dblCellSpan = 120 : .dblCellHeight = 96 : .dblSlabThick = 10
            .dblFloorThick = 12 : .dblMudMatThick = 2 : .dblExtWallThick = 10 : .dblIntWallThick = 10 : .dblTroughHeight = 0
        End With
        c.CulvertOptions.bIsLLDistribParallelToSpan = False
        c.LiveLoad.dblMaxStepDist = 5
        c.LiveLoad.dblMaxFillDepthIM = 96
        c.VehicleList = New Collection
        c.StructAnalysis = StructAnalysis.GetStructureGeometry(c.Geometry)
        c.JointStiffness = StructAnalysis.GetJointStiffnessMatrix(c.Materials, c.CulvertOptions, c.StructAnalysis)
        Return c
    End Function

    Private Function AddAxle(ByVal c As Classes, ByVal strName As String, ByVal dblWeight As Double, ByVal bIsCode As Boolean, ByVal bIsActive As Boolean) As cls_Vehicle
        Dim v As New cls_Vehicle With {.strVehicleName = strName, .iNoOfAxles = 1, .bIsCodeVehicle = bIsCode, .bIsLiveLoadItem = bIsActive}
        v.dblAxleWeights = {dblWeight}
        c.VehicleList.Add(v, strName)
        Return v
    End Function

    Private Sub RunLiveLoad(ByVal c As Classes)
        c.PercentIM = Loads.GetPercentIM(c.Geometry, c.LiveLoad, c.CulvertOptions)
        c.VehicleList = Loads.GetSecForcesLLIM(c.Geometry, c.Materials, c.StructAnalysis, c.JointStiffness, c.PercentIM, c.CulvertOptions, c.LiveLoad, c.VehicleList)
        c.SectionForces.dblSecForcesLLIMCode = Loads.GetSecForcesLLIM_Code(c.Geometry, c.Materials, c.StructAnalysis, c.JointStiffness, c.PercentIM, c.CulvertOptions, c.LiveLoad, c.VehicleList).dblSecForcesLLIMCode
        c.SectionForces.dblSecForcesLLIMOwner = Loads.GetSecForcesLLIM_Owner(c.Geometry, c.Materials, c.StructAnalysis, c.JointStiffness, c.PercentIM, c.CulvertOptions, c.LiveLoad, c.VehicleList).dblSecForcesLLIMOwner
    End Sub

    <Fact>
    Public Sub SingleAxleEnvelopeMatchesHandFrameAndIsSymmetric()
        Dim c = NewCulvert()
        Dim v = AddAxle(c, "A", 10, True, True)
        RunLiveLoad(c)
        Dim e = v.dblSecForcesLLIM
        ' Slope-deflection of the closed frame (L = 130, h = 106, equal I) for a unit load at
        ' midspan with a uniform floor reaction: corner -9.589, midspan +22.911 in-kip; times
        ' 10 kip · 12/110.4 · 1.33 (IM at zero fill) · 1.2 (multiple presence).
        Dim dblScale As Double = 10 * 12 / 110.4 * 1.33 * 1.2
        Assert.Equal(22.911 * dblScale, e(0, 5, 2, 1), 0.002 * 22.911 * dblScale)
        For s = 0 To 10
            For f = 0 To 2
                Assert.True(e(0, s, f, 0) <= 0 And 0 <= e(0, s, f, 1))
            Next f
            Assert.Equal(e(0, s, 2, 1), e(0, 10 - s, 2, 1), 6)
            ' The right wall mirrors the left one; its positive moment is the left wall's negative.
            Assert.Equal(e(1, s, 2, 0), -e(2, s, 2, 1), 6)
            Assert.Equal(e(1, s, 0, 0), e(2, s, 0, 0), 6)
        Next s
        Assert.True(e(1, 0, 0, 0) < 0 And e(0, 0, 2, 0) < 0)
    End Sub

    <Fact>
    Public Sub DisappearingAxleKeepsOnlyAxlesOfTheEnvelopedSign()
        Dim c = NewCulvert(3)
        Dim v = AddAxle(c, "Pair", 10, False, True)
        v.iNoOfAxles = 2 : v.dblAxleWeights = {10.0, 10.0} : v.dblAxleSpacing = {130.0}
        RunLiveLoad(c)
        Dim dblWith As Double = v.dblSecForcesLLIM(1, 5, 2, 1)
        c.CulvertOptions.bIsDisappearingAxleEffectUsed = False
        RunLiveLoad(c)
        ' With one axle at the middle span's midspan the other sits on an outer span, where it
        ' lowers that moment; the rule drops it.
        Assert.True(dblWith > 1.1 * v.dblSecForcesLLIM(1, 5, 2, 1))
    End Sub

    <Fact>
    Public Sub PercentIMFollowsFillDepthAndMethod()
        Dim c = NewCulvert()
        Dim IM = Function(dblFill As Double)
                     c.Geometry.dblFillDepth = dblFill
                     Return Loads.GetPercentIM(c.Geometry, c.LiveLoad, c.CulvertOptions).dblPercentIM
                 End Function
        Assert.Equal(24.75, IM(24), 9)
        c.LiveLoad.dblMaxFillDepthIM = 48
        Assert.Equal(0.0, IM(60))
        c.CulvertOptions.bIsProgramInDesignMode = False
        c.CulvertOptions.bIsRatingMethodLRFR = False
        Assert.Equal(30.0, IM(12))
        Assert.Equal(20.0, IM(18))
        Assert.Equal(10.0, IM(30))
        Assert.Equal(0.0, IM(36))
        c.CulvertOptions.bIsIMApplied = False
        Assert.Equal(0.0, IM(6))
    End Sub

    <Fact>
    Public Sub CodeAndOwnerEnvelopesSplitActiveVehiclesAndAddLaneToCode()
        Dim c = NewCulvert()
        Dim code = AddAxle(c, "Code", 10, True, True)
        Dim owner = AddAxle(c, "Owner", 30, False, True)
        Dim idle = AddAxle(c, "Idle", 50, True, False)
        idle.dblSecForcesLLIM(0, 5, 2, 1) = 7
        RunLiveLoad(c)
        Assert.Equal(7.0, idle.dblSecForcesLLIM(0, 5, 2, 1))
        Assert.Equal(code.dblSecForcesLLIM(0, 5, 2, 1), c.SectionForces.dblSecForcesLLIMCode(0, 5, 2, 1))
        Assert.Equal(owner.dblSecForcesLLIM(0, 0, 2, 0), c.SectionForces.dblSecForcesLLIMOwner(0, 0, 2, 0))
        Assert.Equal(3 * code.dblSecForcesLLIM(0, 5, 2, 1), owner.dblSecForcesLLIM(0, 5, 2, 1), 9)

        ' Lane load 0.064 ksf · 1.2 over the whole roof, no impact: +133.67 · 0.064/12 · 1.2 / 0.1
        ' at midspan (loads.md §4 gives 133.7 for 0.1 kip/in).
        c.CulvertOptions.bIsLaneLoadApplied = True
        RunLiveLoad(c)
        Dim dblLane As Double = c.SectionForces.dblSecForcesLLIMCode(0, 5, 2, 1) - code.dblSecForcesLLIM(0, 5, 2, 1)
        Assert.Equal(133.67 * 0.064 / 12 * 1.2 / 0.1, dblLane, 0.01)
        Assert.Equal(0.0, c.SectionForces.dblSecForcesLLIMOwner(0, 5, 2, 1) - owner.dblSecForcesLLIM(0, 5, 2, 1))

        owner.bIsLiveLoadItem = False
        RunLiveLoad(c)
        Assert.Equal(0.0, c.SectionForces.dblSecForcesLLIMOwner(0, 5, 2, 1))
    End Sub

End Class
