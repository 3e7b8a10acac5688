' Assembles a reinforcing bar schedule and a concrete quantity summary from results already
' produced by the exterior wall, interior wall, roof slab and floor designs, plus the geometry and
' cover. Each bar group is filled in a fixed order, and later groups take their counts, spacings
' or leg lengths from groups filled before them. Every filled group adds its weight to one running
' total on the returned table. Cell counts of 1 to 3 choose which groups are filled.
' GetMomentCapacity computes a flexural resistance with a rectangular stress block.
Option Strict On
Option Explicit On

Imports System.Math

Partial Module ConcreteDesign

#Region "2. Wall Reinforcing Design ----------------------------------------------------"

#Region "2.2 Reinforcing Bar Schedule --------------------------------------------------"

    ''' <summary>
    ''' Gets Reinforcing Bar Schedule
    ''' </summary>
    Public Function GetReinfSch(ByVal MyGeometry As cls_Geometry, ByVal MyConcreteCover As cls_ConcreteCover, ByVal MyMaterials As cls_Materials, ByVal MyXSArea As cls_XSArea, ByVal MyExtWallDesign As cls_ExtWallDesign, ByVal MySlabDesign As cls_SlabDesign, ByVal MyFloorDesign As cls_FloorDesign, ByVal MyIntWallDesign As cls_IntWallDesign) As cls_ReinfTable
        ' A new table is built on every call, so any group that the cell-count branches below skip
        ' keeps whatever default cls_ReinfTable gives it.
        Dim MyReinfSch As New cls_ReinfTable
        Dim dblBL As Double = MyGeometry.dblBarrelLength
        Dim intNoOfCells As Integer = MyGeometry.iNoOfCells
        Dim dblCellHt As Double = MyGeometry.dblCellHeight
        Dim dblCellSpan As Double = MyGeometry.dblCellSpan
        Dim dblExtWallThick As Double = MyGeometry.dblExtWallThick
        Dim dblIntWallThick As Double = MyGeometry.dblIntWallThick
        Dim dblFloorExten As Double = MyGeometry.dblFloorExtension
        Dim dblECTransvBar As Double = MyConcreteCover.dblEndClTransvBar
        Dim dblBar As Double
        Dim iBarSize As Integer
        Dim dblReqBars As Double() = New Double() {0, 0, 0, 0.11, 0.2, 0.31, 0.44, 0.6, 0.79, 0, 0}
        dblReqBars(9) = 1.0
        Dim dblShrinkageTemp As Double
        'A-1 Exterior wall circumferential bar
        With MyReinfSch.a1
            ' Bar size, spacing and length come unchanged from the final exterior wall design;
            ' only the count, last space and weight are worked out here.
            .iBarSize = MyExtWallDesign.FinalDsn.aBar.iBarSize
            .dblSpacing = MyExtWallDesign.FinalDsn.aBar.dblSpacing
            .iFullLength = MyExtWallDesign.FinalDsn.aBar.iFullLength
            ' The test checks whether the barrel length less 6 is an exact multiple of the
            ' spacing. Example: length 120 and spacing 6 gives 114/6 = 19, so the count is
            ' 2*(19+1) = 40 and the last space equals the spacing. Spacing 8 gives 14.25, so the
            ' other branch applies.
            If System.Math.IEEERemainder((dblBL - 6.0), .dblSpacing) = 0 Then
                .iNumber = CInt(2.0 * (((dblBL - 6.0) / .dblSpacing) + 1))
                .dblLastSpace = .dblSpacing
            Else
                ' When the length does not divide evenly, one extra bar per row is added and the
                ' leftover is split into two end spaces. For length 120 and spacing 8: 2*(14+2) =
                ' 32 bars, and last space = (114 - (16-3)*8)/2 = 5.
                .iNumber = CInt(2.0 * (System.Math.Floor((dblBL - 6.0) / .dblSpacing) + 2.0))
                .dblLastSpace = (dblBL - 6.0 - ((.iNumber / 2.0) - 3.0) * .dblSpacing) / 2.0
            End If
            ' The weight is BarWeight times the length divided by 12 times the count. CInt rounds
            ' to the nearest integer, and exact halves go to the even integer. Dividing by 12
            ' matches the inch-to-foot factor used for the per-foot weight at the end.
            .iWeight = CInt(BarWeight(.iBarSize) * .iFullLength / 12 * .iNumber)
            ' This is a plain assignment, not an addition, so it starts the running total. A-1
            ' must stay the first group added.
            MyReinfSch.iTotalReinfWt = .iWeight
        End With
        'A-2 Interior wall circumferential bar
        If intNoOfCells >= 2 And intNoOfCells <= 3 Then
            ' Interior walls are filled only for 2 or 3 cells, and the per-wall count is
            ' multiplied by the number of interior walls, cells - 1.
            With MyReinfSch.a2
                .iBarSize = MyIntWallDesign.aBar.iBarSize
                .dblSpacing = MyIntWallDesign.aBar.dblSpacing
                ' The full length is copied from the exterior wall's aBar, not from the interior
                ' wall design.
                .iFullLength = MyExtWallDesign.FinalDsn.aBar.iFullLength
                If System.Math.IEEERemainder((dblBL - 6.0), .dblSpacing) = 0 Then
                    .iNumber = CInt((intNoOfCells - 1) * (((dblBL - 6.0) / .dblSpacing) + 1))
                    .dblLastSpace = .dblSpacing
                Else
                    .iNumber = CInt((intNoOfCells - 1) * (System.Math.Floor((dblBL - 6.0) / .dblSpacing) + 2.0))
                    ' Dividing the count by cells - 1 recovers the per-wall count before the end
                    ' spaces are found. For 3 cells, length 120 and spacing 8: count 2*16 = 32,
                    ' per wall 16, last space (114 - 13*8)/2 = 5.
                    .dblLastSpace = (dblBL - 6.0 - ((.iNumber / (intNoOfCells - 1)) - 3.0) * .dblSpacing) / 2.0
                End If
                .iWeight = CInt(BarWeight(.iBarSize) * .iFullLength / 12 * .iNumber)
                MyReinfSch.iTotalReinfWt += .iWeight
            End With
        End If
        '2.2.2 Bar Size And Spacing - Circumferential Bar
        '1. Exterior wall temperature and shrinkage reinforcing
        dblShrinkageTemp = GetShrinkAndTempReinf(MyGeometry.dblExtWallThick, MyGeometry.dblCellHeight, MyMaterials)
        ' The spacing is fixed at 6 before the size search, because the loop reads it.
        MyReinfSch.b1.dblSpacing = 6.0
        iBarSize = 4
        ' The size starts at 4 and rises while the area per foot per face, BarArea*12/(2*spacing),
        ' is below the required value. The loop stops at size 10 even if that size is still short,
        ' so the result is never above 10.
        Do While (BarArea(iBarSize) * 12.0 / (2.0 * MyReinfSch.b1.dblSpacing) < dblShrinkageTemp) And (iBarSize <> 10)
            iBarSize += 1
        Loop
        MyReinfSch.b1.iBarSize = iBarSize
        'B-1 Exterior wall vertical bar
        With MyReinfSch.b1
            ' The bar runs the barrel length less the end cover at both ends, rounded down. For
            ' example, 120 - 2*2 = 116.
            .iFullLength = CInt(Floor(dblBL - 2.0 * dblECTransvBar))
            ' The count uses (cell height - 12)/spacing rounded down plus 2, doubled. Height 72 at
            ' spacing 6 gives 2*(10+2) = 24.
            .iNumber = CInt(2.0 * (System.Math.Floor((dblCellHt - 12.0) / .dblSpacing) + 2.0))
            .iWeight = CInt(BarWeight(.iBarSize) * .iFullLength / 12 * .iNumber)
            MyReinfSch.iTotalReinfWt += .iWeight
        End With
        If intNoOfCells >= 2 And intNoOfCells <= 3 Then
            '2. Interior wall temperature and shrinkage reinforcing
            dblShrinkageTemp = GetShrinkAndTempReinf(MyGeometry.dblIntWallThick, MyGeometry.dblCellHeight, MyMaterials)
            MyReinfSch.b2.dblSpacing = 6.0
            iBarSize = 4
            ' This is the same capped size search as B-1, but driven by the interior wall
            ' thickness.
            Do While (BarArea(iBarSize) * 12.0 / (2.0 * MyReinfSch.b2.dblSpacing) < dblShrinkageTemp) And (iBarSize <> 10)
                iBarSize += 1
            Loop
            MyReinfSch.b2.iBarSize = iBarSize
            'B-2 Interior wall vertical bar
            With MyReinfSch.b2
                .iFullLength = CInt(Floor(dblBL - 2.0 * dblECTransvBar))
                ' Interior walls get 3 extra bars per wall instead of 2, with no doubling, times
                ' the number of interior walls. Height 72, spacing 6 and 3 cells gives 2*(10+3) =
                ' 26.
                .iNumber = CInt((intNoOfCells - 1) * (System.Math.Floor((dblCellHt - 12) / .dblSpacing) + 3.0))
                .iWeight = CInt(BarWeight(.iBarSize) * .iFullLength / 12 * .iNumber)
                MyReinfSch.iTotalReinfWt += .iWeight
            End With
        End If
        '2.2.6 Bar Size And Spacing - Side Wall Vertical Bar
        '1. Temperature and shrinkage reinforcing
        dblShrinkageTemp = GetShrinkAndTempReinf(MyGeometry.dblSlabThick, MyGeometry.dblCellSpan, MyMaterials)
        ' The fill-depth check applies only when the fill is 24 or less. It can raise the slab
        ' requirement used for E-1 below.
        If MyGeometry.dblFillDepth <= 24 Then
            ' The requirement becomes the larger of the shrinkage value and a fraction of the
            ' primary slab steel provided. The fraction is 1/sqrt(span/12), capped at 0.5. A span
            ' of 144 gives 1/sqrt(12), about 0.289; a span of 36 gives 0.577, capped to 0.5. Two
            ' cells sum k1 and k2, three cells sum k1 and k3, and other counts leave the value
            ' unchanged.
            Select Case MyGeometry.iNoOfCells
                Case 1
                    dblShrinkageTemp = Max(dblShrinkageTemp, Min(1 / Sqrt(MyGeometry.dblCellSpan / 12), 0.5) * (MySlabDesign.k1Bar.dblAsProv))
                Case 2
                    dblShrinkageTemp = Max(dblShrinkageTemp, Min(1 / Sqrt(MyGeometry.dblCellSpan / 12), 0.5) * (MySlabDesign.k1Bar.dblAsProv + MySlabDesign.k2Bar.dblAsProv))
                Case 3
                    dblShrinkageTemp = Max(dblShrinkageTemp, Min(1 / Sqrt(MyGeometry.dblCellSpan / 12), 0.5) * (MySlabDesign.k1Bar.dblAsProv + MySlabDesign.k3Bar.dblAsProv))
            End Select
        End If
        '2.2.1 Bar Size and Spacing
        '1. Roof slab temperature and shrinkage reinforcing
        MyReinfSch.e1.dblSpacing = 12.0
        ' The roof slab search uses a 12 spacing and no factor of 2, so the area per foot is just
        ' BarArea*12/12.
        iBarSize = 4
        Do While (BarArea(iBarSize) * 12.0 / MyReinfSch.e1.dblSpacing < dblShrinkageTemp) And (iBarSize <> 10)
            iBarSize += 1
        Loop
        MyReinfSch.e1.iBarSize = iBarSize
        '2.2.1 Bar length and number
        With MyReinfSch.e1
            ' The count per cell is (span - 24)/12 + 1, rounded by CInt rather than floored. A
            ' span of 120 gives 9 per cell.
            .iNumber = CInt(intNoOfCells * ((MyGeometry.dblCellSpan - 24.0) / 12.0 + 1))
            .iFullLength = CInt(Floor(dblBL - 2.0 * dblECTransvBar))
            .iWeight = CInt(BarWeight(.iBarSize) * .iFullLength / 12 * .iNumber)
            MyReinfSch.iTotalReinfWt += .iWeight
        End With
        ' For one cell, E-2 compares how far the k bar's horizontal leg reaches into the slab (leg
        ' + edge cover - wall thickness) with half the span.
        If intNoOfCells = 1 Then
            'E-2 Roof slab vertical bar
            With MyReinfSch.e2
                If MyExtWallDesign.FinalDsn.kBar.iHorizLegLength + MyConcreteCover.dblEdgeClTypical - MyGeometry.dblExtWallThick < MyGeometry.dblCellSpan / 2.0 Then
                    ' With leg 40, cover 2 and wall 8, the reach is 34, which is under half of a
                    ' 120 span. That gives 2*(ceil(34/18)+1) = 6 bars, and spacing floor(34/(3-1))
                    ' = 17.
                    .iNumber = CInt(2.0 * (System.Math.Ceiling((MyExtWallDesign.FinalDsn.kBar.iHorizLegLength + MyConcreteCover.dblEdgeClTypical - MyGeometry.dblExtWallThick) / 18.0) + 1.0))
                    .dblSpacing = Floor((MyExtWallDesign.FinalDsn.kBar.iHorizLegLength + MyConcreteCover.dblEdgeClTypical - MyGeometry.dblExtWallThick) / (.iNumber / 2.0 - 1.0))
                Else
                    ' When the leg reaches mid-span, bars fill half of span - 18 at no more than
                    ' 18 apart. A span of 120 gives a half-width of 51, so 2*(3+1) = 8 bars at
                    ' spacing ceil(51/3) = 17.
                    .iNumber = CInt(2.0 * (System.Math.Ceiling((MyGeometry.dblCellSpan - 18.0) / 2.0 / 18.0) + 1.0))
                    .dblSpacing = System.Math.Ceiling(((MyGeometry.dblCellSpan - 18.0) / 2.0) / (.iNumber / 2.0 - 1.0))
                End If
            End With
        ElseIf intNoOfCells >= 2 And intNoOfCells <= 3 Then
            'E-2 Roof slab vertical bar
            With MyReinfSch.e2
                ' For 2 or 3 cells, the branch depends on whether the span is an exact multiple of
                ' 18. A span of 144 gives 10 bars per cell, at floor(120/(10-3)) = 17.
                If System.Math.IEEERemainder(MyGeometry.dblCellSpan, 18.0) = 0 Then
                    .iNumber = CInt(intNoOfCells * (((MyGeometry.dblCellSpan) / 18.0) + 2.0))
                    .dblSpacing = Floor(((MyGeometry.dblCellSpan - 24.0) / ((.iNumber / intNoOfCells) - 3.0)))
                Else
                    ' For other spans, the count per cell is ceil((span - 36)/18) + 3 with the
                    ' spacing fixed at 18. A span of 120 gives 5 + 3 = 8 per cell.
                    .iNumber = CInt(intNoOfCells * (System.Math.Ceiling((MyGeometry.dblCellSpan - 36.0) / 18.0) + 3.0))
                    .dblSpacing = 18.0
                End If
            End With
        End If
        ' E-2 is sized only when the fill is exactly zero. It then reuses the E-2 spacing set just
        ' above and a freshly computed slab requirement, without the fill-depth raise. Any other
        ' fill gets size 4.
        If MyGeometry.dblFillDepth = 0 Then
            'E-2 Roof slab vertical bar
            dblShrinkageTemp = GetShrinkAndTempReinf(MyGeometry.dblSlabThick, MyGeometry.dblCellSpan, MyMaterials)
            iBarSize = 4
            Do While (BarArea(iBarSize) * 12.0 / MyReinfSch.e2.dblSpacing < dblShrinkageTemp) And (iBarSize <> 10)
                iBarSize += 1
            Loop
            MyReinfSch.e2.iBarSize = iBarSize
        Else
            MyReinfSch.e2.iBarSize = 4
        End If
        With MyReinfSch.e2
            ' The E-2 length and weight are set for every cell count. For counts outside 1 to 3,
            ' the count and spacing are not set in this method.
            .iFullLength = CInt(Floor(dblBL - 2.0 * dblECTransvBar))
            .iWeight = CInt(BarWeight(.iBarSize) * .iFullLength / 12 * .iNumber)
            MyReinfSch.iTotalReinfWt += .iWeight
        End With
        '2. Base slab temperature and shrinkage reinforcing
        dblShrinkageTemp = GetShrinkAndTempReinf(MyGeometry.dblFloorThick, MyGeometry.dblCellSpan, MyMaterials)
        'F-1 Base slab circumferential bar
        MyReinfSch.f1.dblSpacing = 12.0
        ' This is the same single-face search at spacing 12 as E-1, but driven by the floor
        ' thickness.
        iBarSize = 4
        Do While (BarArea(iBarSize) * 12.0 / MyReinfSch.f1.dblSpacing < dblShrinkageTemp) And (iBarSize <> 10)
            iBarSize += 1
        Loop
        MyReinfSch.f1.iBarSize = iBarSize
        With MyReinfSch.f1
            ' The floor gets 3 extra bars per cell where the roof gets 1. A span of 120 gives 8 +
            ' 3 = 11 per cell.
            .iNumber = CInt(intNoOfCells * ((MyGeometry.dblCellSpan - 24.0) / 12.0 + 3))
            .iFullLength = CInt(Floor(dblBL - 2.0 * dblECTransvBar))
            .iWeight = CInt(BarWeight(.iBarSize) * .iFullLength / 12 * .iNumber)
            MyReinfSch.iTotalReinfWt += .iWeight
        End With
        If intNoOfCells = 1 Then
            'F-2 Base slab vertical bar
            With MyReinfSch.f2
                ' F-2 mirrors the E-2 count and spacing rules, using the exterior wall's m bar leg
                ' in place of the k bar leg.
                If MyExtWallDesign.FinalDsn.mBar.iHorizLegLength + MyConcreteCover.dblEdgeClTypical - MyGeometry.dblExtWallThick < MyGeometry.dblCellSpan / 2.0 Then
                    .iNumber = CInt(2.0 * (System.Math.Ceiling((MyExtWallDesign.FinalDsn.mBar.iHorizLegLength + MyConcreteCover.dblEdgeClTypical - MyGeometry.dblExtWallThick) / 18.0) + 1.0))
                    .dblSpacing = Floor((MyExtWallDesign.FinalDsn.mBar.iHorizLegLength + MyConcreteCover.dblEdgeClTypical - MyGeometry.dblExtWallThick) / (.iNumber / 2.0 - 1.0))
                Else
                    .iNumber = CInt(2.0 * (System.Math.Ceiling((MyGeometry.dblCellSpan - 18.0) / 2.0 / 18.0) + 1.0))
                    .dblSpacing = System.Math.Ceiling(((MyGeometry.dblCellSpan - 18.0) / 2.0) / (.iNumber / 2.0 - 1.0))
                End If
            End With
        ElseIf intNoOfCells >= 2 And intNoOfCells <= 3 Then
            'F-2 Base slab vertical bar
            With MyReinfSch.f2
                If System.Math.IEEERemainder(MyGeometry.dblCellSpan, 18.0) = 0 Then
                    .iNumber = CInt(intNoOfCells * (((MyGeometry.dblCellSpan) / 18.0) + 2.0))
                    .dblSpacing = Floor((MyGeometry.dblCellSpan - 24.0) / ((.iNumber / intNoOfCells) - 3.0))
                Else
                    .iNumber = CInt(intNoOfCells * (System.Math.Ceiling((MyGeometry.dblCellSpan - 36.0) / 18.0) + 3.0))
                    .dblSpacing = 18.0
                End If
            End With
        End If
        With MyReinfSch.f2
            ' F-2 is always size 4, with no shrinkage search and no fill-depth check.
            .iBarSize = 4
            .iFullLength = CInt(Floor(dblBL - 2.0 * dblECTransvBar))
            .iWeight = CInt(BarWeight(.iBarSize) * .iFullLength / 12 * .iNumber)
            MyReinfSch.iTotalReinfWt += .iWeight
        End With
        '3.1.8 Primary System Longitudinal Bar
        '1 Primary System Longitidinal Bar For Roof Slab'
        If intNoOfCells >= 1 And intNoOfCells <= 3 Then
            'K-1 Longitudinal bar if bar cut off not provided
            With MyReinfSch.k1
                ' K-1 is filled for 1 to 3 cells. Its count must be set before K-2, K-3 and the
                ' multi-cell K-9, which read it.
                .iBarSize = MySlabDesign.k1Bar.iBarSize
                .dblSpacing = MySlabDesign.k1Bar.dblSpacing
                .iFullLength = MySlabDesign.k1Bar.iFullLength
                ' The count is (length - 24)/spacing, rounded down, plus 5. Length 120 and spacing
                ' 12 gives 13 with a last space of 4.5. Spacing 10 gives 9 + 5 = 14, with last
                ' space (114 - 9*10)/4 = 6.
                If System.Math.IEEERemainder(dblBL - 24.0, .dblSpacing) = 0 Then
                    .iNumber = CInt(((dblBL - 24.0) / .dblSpacing) + 5)
                    .dblLastSpace = 4.5
                Else
                    .iNumber = CInt((System.Math.Floor((dblBL - 24.0) / .dblSpacing)) + 5)
                    .dblLastSpace = (dblBL - 6.0 - (.iNumber - 5) * .dblSpacing) / 4.0
                End If
                .iWeight = CInt(BarWeight(.iBarSize) * .iFullLength / 12 * .iNumber)
                MyReinfSch.iTotalReinfWt += .iWeight
            End With
        End If
        If intNoOfCells >= 2 And intNoOfCells <= 3 Then
            'K-2 Additional longitudinal bar if typical 12" centre to centre arrangement is not possible
            With MyReinfSch.k2
                .iBarSize = MySlabDesign.k2Bar.iBarSize
                .dblSpacing = MySlabDesign.k2Bar.dblSpacing
                .iFullLength = MySlabDesign.k2Bar.iFullLength
                .iEndDim = MySlabDesign.k2Bar.iEndDim
                ' K-2 uses two bars for each K-1 bar beyond the 5 extras. K-1 at 14 gives 18. For
                ' one cell this group is overwritten further down.
                .iNumber = CInt(2.0 * (MyReinfSch.k1.iNumber - 5))
                .iWeight = CInt(BarWeight(.iBarSize) * .iFullLength / 12 * .iNumber)
                MyReinfSch.iTotalReinfWt += .iWeight
            End With
        End If
        If intNoOfCells = 3 Then
            'K-3 Vertical bar connecting top and bottom reinforcing layer.
            With MyReinfSch.k3
                .iBarSize = MySlabDesign.k3Bar.iBarSize
                .dblSpacing = MySlabDesign.k3Bar.dblSpacing
                .iFullLength = MySlabDesign.k3Bar.iFullLength
                .iEndDim = MySlabDesign.k3Bar.iEndDim
                ' K-3 is filled only for three cells and matches the K-1 count less 5.
                .iNumber = CInt(MyReinfSch.k1.iNumber - 5)
                .iWeight = CInt(BarWeight(.iBarSize) * .iFullLength / 12 * .iNumber)
                MyReinfSch.iTotalReinfWt += .iWeight
            End With
        End If
        ' For one cell, the exterior wall's k bar goes into the K-2 slot. For 2 or 3 cells it goes
        ' into K-4, leaving the slab-design K-2 above in place.
        If intNoOfCells = 1 Then
            'K-2 Additional longitudinal bar for outer layer and K-4 for inner layer
            With MyReinfSch.k2
                .iBarSize = MyExtWallDesign.FinalDsn.kBar.iBarSize
                .dblSpacing = MyExtWallDesign.FinalDsn.kBar.dblSpacing
                .iHorizLegLength = MyExtWallDesign.FinalDsn.kBar.iHorizLegLength
                .iVertLegLength = MyExtWallDesign.FinalDsn.kBar.iVertLegLength
                .iFullLength = MyExtWallDesign.FinalDsn.kBar.iFullLength
                If System.Math.IEEERemainder(dblBL - 24.0, .dblSpacing) = 0 Then
                    ' This doubles the K-1 style count. Length 120 and spacing 10 gives 2*(9+5) =
                    ' 28, and the last space halves the count back to 14 before using the K-1
                    ' formula.
                    .iNumber = CInt(2.0 * (((dblBL - 24.0) / .dblSpacing) + 5))
                    .dblLastSpace = 4.5
                Else
                    .iNumber = CInt(2.0 * ((System.Math.Floor((dblBL - 24.0) / .dblSpacing)) + 5))
                    .dblLastSpace = (dblBL - 6.0 - ((.iNumber / 2) - 5) * .dblSpacing) / 4.0
                End If
                .iWeight = CInt(BarWeight(.iBarSize) * .iFullLength / 12 * .iNumber)
                MyReinfSch.iTotalReinfWt += .iWeight
            End With
        ElseIf intNoOfCells >= 2 And intNoOfCells <= 3 Then
            With MyReinfSch.k4
                .iBarSize = MyExtWallDesign.FinalDsn.kBar.iBarSize
                .dblSpacing = MyExtWallDesign.FinalDsn.kBar.dblSpacing
                .iHorizLegLength = MyExtWallDesign.FinalDsn.kBar.iHorizLegLength
                .iVertLegLength = MyExtWallDesign.FinalDsn.kBar.iVertLegLength
                .iFullLength = MyExtWallDesign.FinalDsn.kBar.iFullLength
                If System.Math.IEEERemainder(dblBL - 24.0, .dblSpacing) = 0 Then
                    .iNumber = CInt(2.0 * (((dblBL - 24.0) / .dblSpacing) + 5))
                    .dblLastSpace = 4.5
                Else
                    .iNumber = CInt(2.0 * ((System.Math.Floor((dblBL - 24.0) / .dblSpacing)) + 5))
                    .dblLastSpace = (dblBL - 6.0 - ((.iNumber / 2) - 5) * .dblSpacing) / 4.0
                End If
                .iWeight = CInt(BarWeight(.iBarSize) * .iFullLength / 12 * .iNumber)
                MyReinfSch.iTotalReinfWt += .iWeight
            End With
        End If
        ''3.2.3 Transverse Reinforcing At End Of Culvert
        ' 1. Roof slab reinforcing
        If intNoOfCells >= 2 And intNoOfCells <= 3 Then
            'K-6 Transverse bar at end
            With MyReinfSch.k6
                .iBarSize = MySlabDesign.k6Bar.iBarSize
                .dblSpacing = MySlabDesign.k6Bar.dblSpacing
                .iFullLength = MySlabDesign.k6Bar.iFullLength
                .iEndDim = MySlabDesign.k6Bar.iEndDim
                ' The K-6 count is (length - 24)/spacing, rounded down, plus 1. When the length is
                ' not an exact multiple, the leftover of the full length is split into two ends.
                ' Length 120 and spacing 10 gives 10 bars and last space (120 - 90)/2 = 15.
                If System.Math.IEEERemainder(dblBL - 24.0, .dblSpacing) = 0 Then
                    .iNumber = CInt(((dblBL - 24.0) / .dblSpacing) + 1)
                    .dblLastSpace = 12.0
                Else
                    .iNumber = CInt((System.Math.Floor((dblBL - 24.0) / .dblSpacing)) + 1)
                    .dblLastSpace = (dblBL - (.iNumber - 1) * .dblSpacing) / 2.0
                End If
                .iWeight = CInt(BarWeight(.iBarSize) * .iFullLength / 12 * .iNumber)
                MyReinfSch.iTotalReinfWt += .iWeight
            End With
        End If
        'K-7 Additional transvers bar between girder and side wall and K-8 for interior wall
        If intNoOfCells >= 2 And intNoOfCells <= 3 Then
            With MyReinfSch.k7
                .iBarSize = MySlabDesign.k7Bar.iBarSize
                .dblSpacing = MySlabDesign.k7Bar.dblSpacing
                .iFullLength = MySlabDesign.k7Bar.iFullLength
                .iEndDim = MySlabDesign.k7Bar.iEndDim
                ' K-7 reads the K-6 count, so K-6 must be filled first. Three cells with K-6 at 10
                ' gives 2*9 = 18.
                .iNumber = CInt((intNoOfCells - 1) * (MyReinfSch.k6.iNumber - 1))
                .iWeight = CInt(BarWeight(.iBarSize) * .iFullLength / 12 * .iNumber)
                MyReinfSch.iTotalReinfWt += .iWeight
            End With
        End If
        '3.2.4 Bar At End And Short Longitudinal Bar At Outer Corner
        'K-9, the short longitudinal bar at outer corner
        If intNoOfCells = 1 Then
            With MyReinfSch.k9
                ' This reads K-2's horizontal leg, which for one cell was just copied from the
                ' exterior k bar above. If that leg stops short of mid-span, two corner bars at
                ' the K-1 length are added. Otherwise every K-9 field is zeroed and nothing is
                ' added to the total.
                If (MyReinfSch.k2.iHorizLegLength + MyConcreteCover.dblEdgeClTypical - MyGeometry.dblExtWallThick) < (MyGeometry.dblCellSpan / 2.0) Then
                    .iBarSize = MyExtWallDesign.FinalDsn.kBar.iBarSize
                    .dblSpacing = 0.0
                    .iFullLength = MySlabDesign.k1Bar.iFullLength
                    .iNumber = 2
                    .iWeight = CInt(BarWeight(.iBarSize) * .iFullLength / 12 * .iNumber)
                    MyReinfSch.iTotalReinfWt += .iWeight
                Else
                    .iBarSize = 0
                    .dblSpacing = 0.0
                    .iFullLength = 0
                    .iNumber = 0
                    .iWeight = 0
                End If
            End With
        ElseIf intNoOfCells >= 2 And intNoOfCells <= 3 Then
            With MyReinfSch.k9
                .iBarSize = MySlabDesign.k7Bar.iBarSize
                ' For 2 or 3 cells, K-9 is always 4 bars at the K-6 length, with the K-7 size. Its
                ' spacing is taken from K-1's last space.
                .dblSpacing = MyReinfSch.k1.dblLastSpace
                .iFullLength = MySlabDesign.k6Bar.iFullLength
                .iNumber = 4
                .iWeight = CInt(BarWeight(.iBarSize) * .iFullLength / 12 * .iNumber)
                MyReinfSch.iTotalReinfWt += .iWeight
            End With
        End If
        '3.3.6 Bar Size And Spacing - Longitudinal Bar
        '1. Primary System Longitidinal Bar For Floor Slab

        If intNoOfCells >= 1 And intNoOfCells <= 3 Then
            'M-1 Longitudinal bar if bar cut off not provided
            With MyReinfSch.m1
                ' The floor M groups mirror the roof K groups step for step, with the floor design
                ' in place of the slab design and the exterior wall's m bar in place of the k bar.
                ' The same formulas give the same worked counts.
                .iBarSize = MyFloorDesign.m1Bar.iBarSize
                .dblSpacing = MyFloorDesign.m1Bar.dblSpacing
                .iFullLength = MyFloorDesign.m1Bar.iFullLength
                If System.Math.IEEERemainder(dblBL - 24.0, .dblSpacing) = 0 Then
                    .iNumber = CInt(((dblBL - 24.0) / .dblSpacing) + 5)
                    .dblLastSpace = 4.5
                Else
                    .iNumber = CInt((System.Math.Floor((dblBL - 24.0) / .dblSpacing)) + 5)
                    .dblLastSpace = (dblBL - 6.0 - (.iNumber - 5) * .dblSpacing) / 4.0
                End If
                .iWeight = CInt(BarWeight(.iBarSize) * .iFullLength / 12 * .iNumber)
                MyReinfSch.iTotalReinfWt += .iWeight
            End With
        End If
        If intNoOfCells >= 2 And intNoOfCells <= 3 Then
            'M-2 Additional longitudinal bar if typical 12" centre to centre arrangement is not possible
            With MyReinfSch.m2
                .iBarSize = MyFloorDesign.m2Bar.iBarSize
                .dblSpacing = MyFloorDesign.m2Bar.dblSpacing
                .iFullLength = MyFloorDesign.m2Bar.iFullLength
                .iEndDim = MyFloorDesign.m2Bar.iEndDim
                ' M-2 depends on the M-1 count just set, so M-1 has to come first.
                .iNumber = CInt(2 * (MyReinfSch.m1.iNumber - 5))
                .iWeight = CInt(BarWeight(.iBarSize) * .iFullLength / 12 * .iNumber)
                MyReinfSch.iTotalReinfWt += .iWeight
            End With
        End If
        If intNoOfCells = 3 Then
            'M-3 Vertical bar connecting top and bottom reinforcing layer.
            With MyReinfSch.m3
                .iBarSize = MyFloorDesign.m3Bar.iBarSize
                .dblSpacing = MyFloorDesign.m3Bar.dblSpacing
                .iFullLength = MyFloorDesign.m3Bar.iFullLength
                .iEndDim = MyFloorDesign.m3Bar.iEndDim
                ' M-3 is filled only for three cells, at the M-1 count less 5.
                .iNumber = CInt((MyReinfSch.m1.iNumber - 5))
                .iWeight = CInt(BarWeight(.iBarSize) * .iFullLength / 12 * .iNumber)
                MyReinfSch.iTotalReinfWt += .iWeight
            End With
        End If
        If intNoOfCells = 1 Then
            'M-2 Additional longitudinal bar for outer layer and M-4 for inner layer
            With MyReinfSch.m2
                .iBarSize = MyExtWallDesign.FinalDsn.mBar.iBarSize
                .dblSpacing = MyExtWallDesign.FinalDsn.mBar.dblSpacing
                .iHorizLegLength = MyExtWallDesign.FinalDsn.mBar.iHorizLegLength
                .iVertLegLength = MyExtWallDesign.FinalDsn.mBar.iVertLegLength
                .iFullLength = MyExtWallDesign.FinalDsn.mBar.iFullLength
                If System.Math.IEEERemainder(dblBL - 24.0, .dblSpacing) = 0 Then
                    .iNumber = CInt(2.0 * (((dblBL - 24.0) / .dblSpacing) + 5))
                    .dblLastSpace = 4.5
                Else
                    .iNumber = CInt(2.0 * (System.Math.Floor((dblBL - 24.0) / .dblSpacing) + 5))
                    .dblLastSpace = (dblBL - 6.0 - ((.iNumber / 2) - 5) * .dblSpacing) / 4.0
                End If
                .iWeight = CInt(BarWeight(.iBarSize) * .iFullLength / 12 * .iNumber)
                MyReinfSch.iTotalReinfWt += .iWeight
            End With
        ElseIf intNoOfCells >= 2 And intNoOfCells <= 3 Then
            With MyReinfSch.m4
                .iBarSize = MyExtWallDesign.FinalDsn.mBar.iBarSize
                .dblSpacing = MyExtWallDesign.FinalDsn.mBar.dblSpacing
                .iHorizLegLength = MyExtWallDesign.FinalDsn.mBar.iHorizLegLength
                .iVertLegLength = MyExtWallDesign.FinalDsn.mBar.iVertLegLength
                .iFullLength = MyExtWallDesign.FinalDsn.mBar.iFullLength
                If System.Math.IEEERemainder(dblBL - 24.0, .dblSpacing) = 0 Then
                    .iNumber = CInt(2.0 * (((dblBL - 24.0) / .dblSpacing) + 5))
                    .dblLastSpace = 4.5
                Else
                    .iNumber = CInt(2.0 * (System.Math.Floor((dblBL - 24.0) / .dblSpacing) + 5))
                    .dblLastSpace = (dblBL - 6.0 - ((.iNumber / 2) - 5) * .dblSpacing) / 4.0
                End If
                .iWeight = CInt(BarWeight(.iBarSize) * .iFullLength / 12 * .iNumber)
                MyReinfSch.iTotalReinfWt += .iWeight
            End With
        End If
        '3.3.9 Bar At End Of Culvert
        '1. Floor slab reinforcing
        If intNoOfCells >= 2 And intNoOfCells <= 3 Then
            'M-6 Transverse bar at end
            With MyReinfSch.m6
                .iBarSize = MyFloorDesign.m6Bar.iBarSize
                .dblSpacing = MyFloorDesign.m6Bar.dblSpacing
                .iFullLength = MyFloorDesign.m6Bar.iFullLength
                .iEndDim = MyFloorDesign.m6Bar.iEndDim
                ' M-6 uses the same count and last-space rules as K-6.
                If System.Math.IEEERemainder(dblBL - 24.0, .dblSpacing) = 0 Then
                    .iNumber = CInt(((dblBL - 24.0) / .dblSpacing) + 1)
                    .dblLastSpace = 12.0
                Else
                    .iNumber = CInt((System.Math.Floor((dblBL - 24.0) / .dblSpacing)) + 1)
                    .dblLastSpace = (dblBL - (.iNumber - 1) * .dblSpacing) / 2.0
                End If
                .iWeight = CInt(BarWeight(.iBarSize) * .iFullLength / 12 * .iNumber)
                MyReinfSch.iTotalReinfWt += .iWeight
            End With
        End If
        'M-7 Additional transvers bar between girder and side wall and M-8 for interior wall
        If intNoOfCells >= 2 And intNoOfCells <= 3 Then
            With MyReinfSch.m7
                .iBarSize = MyFloorDesign.m7Bar.iBarSize
                .dblSpacing = MyFloorDesign.m7Bar.dblSpacing
                .iFullLength = MyFloorDesign.m7Bar.iFullLength
                .iEndDim = MyFloorDesign.m7Bar.iEndDim
                ' M-7 reads the M-6 count, so that order must be kept.
                .iNumber = CInt((intNoOfCells - 1) * (MyReinfSch.m6.iNumber - 1))
                .iWeight = CInt(BarWeight(.iBarSize) * .iFullLength / 12 * .iNumber)
                MyReinfSch.iTotalReinfWt += .iWeight
            End With
        End If
        '3.3.10 Bars At Ends And Short Longitudinal Bars At Outer Corners
        'M-9, the short longitudinal bar at outer corner
        If intNoOfCells = 1 Then
            With MyReinfSch.m9
                ' This reads M-2's leg, which for one cell was set from the exterior m bar above.
                ' Either 2 corner bars at the M-1 length are added, or every field is zeroed.
                If (MyReinfSch.m2.iHorizLegLength + MyConcreteCover.dblEdgeClTypical - MyGeometry.dblExtWallThick) < (MyGeometry.dblCellSpan / 2.0) Then
                    .iBarSize = MyExtWallDesign.FinalDsn.mBar.iBarSize
                    .dblSpacing = 0.0
                    .iFullLength = MyFloorDesign.m1Bar.iFullLength
                    .iNumber = 2
                    .iWeight = CInt(BarWeight(.iBarSize) * .iFullLength / 12 * .iNumber)
                    MyReinfSch.iTotalReinfWt += .iWeight
                Else
                    .iBarSize = 0
                    .dblSpacing = 0.0
                    .iFullLength = 0
                    .iNumber = 0
                    .iWeight = 0
                End If
            End With
        ElseIf intNoOfCells >= 2 And intNoOfCells <= 3 Then
            With MyReinfSch.m9
                .iBarSize = MyFloorDesign.m7Bar.iBarSize
                ' For multi-cell layouts, M-9 spacing copies M-1's last space, and the count is
                ' fixed at 4.
                .dblSpacing = MyReinfSch.m1.dblLastSpace
                .iFullLength = MyFloorDesign.m6Bar.iFullLength
                .iNumber = 4
                .iWeight = CInt(BarWeight(.iBarSize) * .iFullLength / 12 * .iNumber)
                MyReinfSch.iTotalReinfWt += .iWeight
            End With
        End If


        'Concrete Quantities
        With MyReinfSch
            ' Each cross-section area is divided by 144, then by 27, and rounded to 3 places. With
            ' areas in square inches this gives cubic yards per foot. The total is summed from the
            ' already-rounded parts.
            .dblSlabConc = Round(MyXSArea.dblAreaSlab / 144 / 27, 3)
            .dblWallsConc = Round(MyXSArea.dblAreaWalls / 144 / 27, 3)
            .dblFloorConc = Round(MyXSArea.dblAreaFloor / 144 / 27, 3)
            .dblTotalConc = .dblSlabConc + .dblWallsConc + .dblFloorConc
        End With

        ' The total weight is divided by the barrel length in feet and rounded to 2 places. A
        ' length of 120 and a total of 1500 gives 150.
        MyReinfSch.dblReinfWtPerFt = Round(MyReinfSch.iTotalReinfWt / (dblBL / 12), 2)

        Return MyReinfSch
    End Function

#End Region
#End Region
    ''' <summary>
    ''' The stress-block depth is a = As*fy/(0.85*b*f'c), taking fy and f'c from the material
    ''' object. The resistance is phi*As*fy*(de - a/2), with phi the tension factor. For example, As
    ''' 0.6, fy 60, b 12, f'c 4 and de 8 give a = 36/40.8 = 0.882 and a resistance of 0.9*0.6*60*(8
    ''' - 0.441), about 244.9. The result is in whatever force and length units the inputs use.
    ''' </summary>
    Public Function GetMomentCapacity(ByVal dbl_As As Double, ByVal dbl_de As Double, ByVal dbl_b As Double, ByVal MyResistFactors As cls_ResistFactors, ByVal MyMaterials As cls_Materials) As Double
        Dim dblPhiTens As Double = MyResistFactors.dblPhiTens
        Dim dbl_a As Double
        Dim dbl_Mr_pos_k2 As Double
        dbl_a = dbl_As * MyMaterials.dblReinfYieldStr / (0.85 * dbl_b * MyMaterials.dblConcCompStr)

        dbl_Mr_pos_k2 = dblPhiTens * dbl_As * MyMaterials.dblReinfYieldStr * (dbl_de - (dbl_a / 2.0))

        Return dbl_Mr_pos_k2
    End Function
End Module
