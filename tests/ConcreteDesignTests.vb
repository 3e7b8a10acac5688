''' <summary>
''' Unit tests that check concrete section formulas against hand arithmetic. They cover flexural
''' capacity from the rectangular stress block, shrinkage and temperature steel clamped between a
''' lower and an upper area, and the longitudinal steel check. That check returns the given point
''' unchanged when demand is within capacity and a negative value when it is not. A second class
''' checks that the shrinkage design check fails only the bar whose provided area falls short.
''' </summary>
Public Class ConcreteDesignTests
    <Fact>
    Public Sub MomentCapacityFollowsTheRectangularStressBlock()
        Dim mat As New cls_Materials With {.dblReinfYieldStr = 60, .dblConcCompStr = 4}
        Dim phi As New cls_ResistFactors With {.dblPhiTens = 0.9}
        ' a = 1.0 x 60 / (0.85 x 12 x 4) = 1.47 in; Mr = 0.9 x 60 x (10 - a / 2) = 500.3 in-kip.
        Assert.Equal(500.3, ConcreteDesign.GetMomentCapacity(1.0, 10, 12, phi, mat), 1)
    End Sub

    <Fact>
    Public Sub ShrinkageAndTemperatureSteelIsHeldBetweenItsLimits()
        Dim mat As New cls_Materials With {.dblReinfYieldStr = 60}
        ' For a 12 by 12 section the formula gives 1.3 x 12 x 12 / (2 x 24 x 60) = 0.065, so the
        ' result is raised to the lower limit 0.11; with a yield of 1 and 1000 the formula gives
        ' about 7.7, cut to the upper limit 0.6.
        Assert.Equal(0.11, ConcreteDesign.GetShrinkAndTempReinf(12, 12, mat), 6)
        Assert.Equal(0.6, ConcreteDesign.GetShrinkAndTempReinf(12, 1000, New cls_Materials With {.dblReinfYieldStr = 1}), 6)
        ' Here 1.3 x 12 x 120 / (2 x 132 x 60) = 0.118 lies between the limits and passes through
        ' unchanged.
        Assert.Equal(1.3 * 12 * 120 / (2 * 132 * 60), ConcreteDesign.GetShrinkAndTempReinf(12, 120, mat), 6)
    End Sub

    <Fact>
    Public Sub LongitudinalSteelCheckDividesTheMomentMagnitudeByDv()
        Dim mat As New cls_Materials With {.dblReinfYieldStr = 60}
        Dim phi As New cls_ResistFactors With {.dblPhiTens = 0.9, .dblPhiComp = 0.75, .dblPhiShear = 0.9}
        Dim forces As New cls_SectionForces
        ' Points 0 to 10 of member 0 all get the same value, so the result does not depend on
        ' which point the check reads.
        For i = 0 To 10
            forces.dblSecForcesStr1a(0, i, 0, 1) = -900
        Next
        ' Capacity is 1.0 x 60 = 60 kip. A -900 in-kip moment needs 900 / (10 x 0.9) = 100 kip, so
        ' the point steps from 0.3 past the corner.
        Assert.True(ConcreteDesign.GetLongitReinfCheck(phi, mat, forces, New Collection, 0.3, 1.0, 10, 0) < 0)
        ' 200 in-kip needs 22 kip, so the point stays.
        For i = 0 To 10
            forces.dblSecForcesStr1a(0, i, 0, 1) = 200
        Next
        Assert.Equal(0.3, ConcreteDesign.GetLongitReinfCheck(phi, mat, forces, New Collection, 0.3, 1.0, 10, 0))
    End Sub
End Class

''' <summary>
''' Every bar starts with a generous area of 1.0 at spacing 6, so k1's lowered area is the only
''' possible failure; the log must name k1 and leave out m1.
''' </summary>
Public Class DesignCheckTests
    <Fact>
    Public Sub ShrinkageCheckFailsABarShortOfAreaWhoseSpacingIsWithinTheLimit()
        Dim geo As New cls_Geometry With {.dblSlabThick = 12, .dblFloorThick = 12, .dblExtWallThick = 12, .dblCellSpan = 120, .dblCellHeight = 72, .dblFillDepth = 2}
        Dim bars As New cls_ReinfTable
        ' Reflection sets every str_ReinfData field of the table, so no bar is left at its
        ' default.
        For Each f In GetType(cls_ReinfTable).GetFields()
            If f.FieldType Is GetType(str_ReinfData) Then f.SetValue(bars, New str_ReinfData With {.dblAsProv = 1.0, .dblSpacing = 6})
        Next
        bars.k1.dblAsProv = 0.01
        Dim result = DesignCheck.GetShrinkAndTempDesignCheck(geo, New cls_Materials With {.dblReinfYieldStr = 60}, bars)
        Assert.False(result.bIsDesignAdequate)
        Assert.Contains("k1 size and/or spacing", result.strNonCompliantLog)
        Assert.DoesNotContain("m1", result.strNonCompliantLog)
    End Sub
End Class
