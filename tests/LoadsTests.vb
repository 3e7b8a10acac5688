Public Class LoadsTests
    ' Span 10 ft, height 8 ft, slab 10, floor 12 (mud mat 2), walls 10 in, no haunch or trough.
    ' With a fill deeper than the live-load limit the program skips live load.
    Private Function NewBox(ByVal iCells As Integer, ByVal dblFillFt As Double, ByVal bRun As Boolean) As Classes
        Dim c As New Classes
        Dim pr As New ProgRoutine
        With c.Geometry
            .iNoOfCells = iCells : .dblCellSpanIO = 10 : .dblCellHeightIO = 8 : .dblFillDepthIO = dblFillFt
            .dblSlabThick = 10 : .dblFloorThick = 12 : .dblExtWallThick = 10 : .dblIntWallThick = 10
            .dblHaunch = 0 : .dblTroughHeight = 0
        End With
        pr.ConvertInput(c)
        c.StructAnalysis = StructAnalysis.GetStructureGeometry(c.Geometry)
        If bRun Then pr.PerformStructAnalysis(c)
        Return c
    End Function

    <Fact>
    Public Sub OneCellOwnWeightAndFillMatchHandStatics()
        Dim c = NewBox(1, 12, True)
        Dim ev = c.SectionForces.dblSecForcesEV, dc = c.SectionForces.dblSecForcesDC
        ' Fe = 1 + 0.2·144/140 is capped at 1.15 (compacted); w = 12·Fe·γs·H on L = 130.
        Dim w As Double = 12 * 1.15 * 0.12 / 1728 * 144, P As Double = w * 130
        Assert.Equal(1.15, c.MembLoadsEV.dblSoilStructFactor, 6)
        Assert.Equal(-P / 2, ev(1, 0, 0), 6)
        Assert.Equal(-P / 2, ev(2, 0, 0), 6)
        Assert.Equal(-P / 2, ev(3, 0, 1), 6)
        Assert.Equal(P / 2, ev(3, 10, 1), 6)
        Assert.Equal(ev(0, 0, 2), ev(0, 10, 2), 6)
        Assert.Equal(w * 130 ^ 2 / 8, ev(0, 5, 2) - ev(0, 0, 2), 6)
        ' Joint equilibrium at the top left node (fails without the local member stiffness).
        Assert.Equal(0, ev(0, 0, 2) + ev(1, 0, 2), 6)
        ' Own weight: each wall takes half the slab; the floor reaction is slab plus walls.
        Dim g As Double = 12 * 0.15 / 1728
        Assert.Equal(-g * c.XSArea.dblAreaSlab / 2, dc(1, 0, 0), 6)
        Assert.Equal(-g * (c.XSArea.dblAreaSlab + c.XSArea.dblAreaWalls) / 2, dc(3, 0, 1), 6)
        Assert.Equal(dc(1, 10, 0), dc(3, 0, 1), 6)
    End Sub

    <Fact>
    Public Sub StrengthOneCaseAFollowsItsFactorsAndEnvelopes()
        Dim c = NewBox(1, 12, True)
        Dim s = c.SectionForces
        Dim q As Double = 1.25 * s.dblSecForcesDC(0, 5, 2) + 1.5 * s.dblSecForcesDW(0, 5, 2) + 1.3 * 1.05 * s.dblSecForcesEV(0, 5, 2) _
            + 0.5 * s.dblSecForcesEH(0, 5, 2) + s.dblSecForcesWA(0, 5, 2)
        Assert.Equal(q, s.dblSecForcesStr1a(0, 5, 2, 0), 6)
        Assert.Equal(q, s.dblSecForcesStr1a(0, 5, 2, 1), 6)
        Assert.Equal(Math.Max(q, Math.Max(s.dblSecForcesStr1b(0, 5, 2, 1), s.dblSecForcesStr1c(0, 5, 2, 1))), s.dblSecForcesStr1(0, 5, 2, 1), 6)
        Assert.Equal(Math.Min(s.dblSecForcesStr1(1, 0, 2, 0), s.dblSecForcesStr2(1, 0, 2, 0)), s.dblSecForcesStr(1, 0, 2, 0), 6)
    End Sub

    <Fact>
    Public Sub TwoCellFillLoadIsSharedSymmetrically()
        Dim c = NewBox(2, 22, True)
        Dim ev = c.SectionForces.dblSecForcesEV
        Dim W As Double = 12 * 1.15 * 0.12 / 1728 * 264 * 260
        Assert.Equal(ev(2, 0, 0), ev(4, 0, 0), 6)
        Assert.Equal(-W, ev(2, 0, 0) + ev(3, 0, 0) + ev(4, 0, 0), 6)
        Assert.True(ev(3, 0, 0) < 2 * ev(2, 0, 0))
        Assert.Equal(0, ev(3, 5, 2), 6)
        Assert.Equal(ev(0, 10, 2), ev(1, 0, 2), 6)
        Assert.Equal(ev(0, 0, 2), ev(1, 10, 2), 6)
    End Sub

    <Fact>
    Public Sub EarthLoadRulesFollowTheMethod()
        Dim c = NewBox(1, 2, False)
        Dim o = c.CulvertOptions
        ' LRFD 12.11.2.2.1: uncompacted embankment 1 + 0.2·24/140; trench takes the input factor.
        o.bIsBacfillCompacted = False
        Assert.Equal(1 + 0.2 * 24 / 140, Loads.GetMembLoadsEV(c.Geometry, c.Materials, c.StructAnalysis, o).dblSoilStructFactor, 6)
        o.bIsInstallConditionEmbank = False : c.Materials.dblSoilStructFactorTrench = 1.3
        Assert.Equal(1.3, Loads.GetMembLoadsEV(c.Geometry, c.Materials, c.StructAnalysis, o).dblSoilStructFactor, 6)
        ' LRFD Table 3.11.6.4-1 at a height of (24 + 10 + 96 + 12)/12 ft; k0 = 1 - sin 30°.
        Dim ls = Loads.GetMembLoadsLS(c.Geometry, c.Materials, c.StructAnalysis, o)
        Assert.Equal(12 * (3 - 0.1 * (142 / 12 - 10)), ls.dblEqHeight, 6)
        Assert.Equal(-12 * 0.5 * 0.12 / 1728 * ls.dblEqHeight, ls.dblDistribTransLoadsLS(1, 0, 0), 6)
        Assert.Equal(-ls.dblDistribTransLoadsLS(1, 0, 2), ls.dblDistribTransLoadsLS(2, 0, 2), 6)
        ' LFR rating: Fe = 1, office soil weight 0.140 kcf, 2-ft surcharge.
        o.bIsProgramInDesignMode = False : o.bIsRatingMethodLRFR = False : o.bIsOfficeLoadingUsed = True : c.Materials.dblSoilWt = 0
        Dim ev = Loads.GetMembLoadsEV(c.Geometry, c.Materials, c.StructAnalysis, o)
        Assert.Equal(1.0, ev.dblSoilStructFactor, 6)
        Assert.Equal(12 * 0.14 / 1728 * 24, ev.dblDistribTransLoadsEV(0, 0, 0), 6)
        Assert.Equal(24.0, Loads.GetMembLoadsLS(c.Geometry, c.Materials, c.StructAnalysis, o).dblEqHeight, 6)
    End Sub
End Class
