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
        Assert.Equal(0.11, ConcreteDesign.GetShrinkAndTempReinf(12, 12, mat), 6)
        Assert.Equal(0.6, ConcreteDesign.GetShrinkAndTempReinf(12, 1000, New cls_Materials With {.dblReinfYieldStr = 1}), 6)
        Assert.Equal(1.3 * 12 * 120 / (2 * 132 * 60), ConcreteDesign.GetShrinkAndTempReinf(12, 120, mat), 6)
    End Sub
End Class
