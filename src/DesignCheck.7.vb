' Recomputes bar counts and lengths for each reinforcement mark in a box-section reinforcement
' table from the barrel length, bar spacings, end clearances and cell count (1, 2 or 3), summing
' the bar weights as it goes. It then recomputes the slab, walls, floor and total concrete volumes
' from cross-section areas. Any stored quantity that differs from its recomputed value is
' overwritten, and a line is written to a change log. The log and the updated table are returned
' together in a cls_DesignCheck.
Option Explicit On
Partial Module DesignCheck

    ''' <summary>
    ''' Fields of MyReinfTable's marks and its quantity fields are overwritten in place as a side
    ''' effect. The returned object carries that same table plus a text log of what changed, which
    ''' is empty when nothing did.
    ''' </summary>
    Public Function GetUpdatedQuantities(ByVal MyGeometry As cls_Geometry, ByVal MyXSArea As cls_XSArea, ByVal MyConcreteCover As cls_ConcreteCover, ByVal MyReinfTable As cls_ReinfTable) As cls_DesignCheck

        ' Declared Integer, so the running total holds whole pounds; each added term is already
        ' rounded by Math.Round before it is added.
        Dim dblTotalWtReinfPerBarrelLength As Integer = 0
        ' Lines are appended only when a stored quantity is replaced. Its emptiness later decides
        ' whether the concrete header is written.
        Dim strNonCompliantLogTemp As String = ""

        ' a1 is counted over the barrel length less 6 at its own spacing, and the count is
        ' doubled. For example, with length 246 and spacing 12 the run is 240, which divides
        ' evenly into 20 spaces, so 2 × 21 = 42 bars.
        With MyReinfTable.a1
            ' IEEERemainder returns zero only when the run is an exact multiple of the spacing.
            ' Only the zero test matters here, so the sign of a nonzero remainder is irrelevant.
            If Math.IEEERemainder(MyGeometry.dblBarrelLength - 6.0, .dblSpacing) = 0 Then
                .iNumber = 2 * ((MyGeometry.dblBarrelLength - 6.0) / .dblSpacing + 1)
            Else
                ' When the run is not an exact multiple, one extra bar is added for the short last
                ' space. For length 250 and spacing 12, the run 244 floors to 20 spaces, giving 2
                ' × (20 + 2) = 44.
                .iNumber = 2 * (Math.Floor((MyGeometry.dblBarrelLength - 6.0) / .dblSpacing) + 2)
            End If
        End With
        ' The weight term is bar weight for the size × length in inches / 12 × count. Length is
        ' therefore treated as inches and weight as per foot of bar, and the same form is used for
        ' every mark below.
        dblTotalWtReinfPerBarrelLength += Math.Round(ConcreteDesign.BarWeight(MyReinfTable.a1.iBarSize) * MyReinfTable.a1.iFullLength / 12.0 * MyReinfTable.a1.iNumber)

        ' Cell counts other than 1, 2 or 3 match none of the Select Case blocks, so those marks
        ' keep their previous counts and contribute no weight.
        Select Case MyGeometry.iNoOfCells
            Case 2, 3
                With MyReinfTable.a2
                    If Math.IEEERemainder(MyGeometry.dblBarrelLength - 6.0, .dblSpacing) = 0 Then
                        ' Same spacing count as a1, but multiplied by one less than the cell count
                        ' instead of 2: one set for 2 cells, two sets for 3.
                        .iNumber = (MyGeometry.iNoOfCells - 1) * ((MyGeometry.dblBarrelLength - 6.0) / .dblSpacing + 1)
                    Else
                        .iNumber = (MyGeometry.iNoOfCells - 1) * (Math.Floor((MyGeometry.dblBarrelLength - 6.0) / .dblSpacing) + 2)
                    End If
                End With
                dblTotalWtReinfPerBarrelLength += Math.Round(ConcreteDesign.BarWeight(MyReinfTable.a2.iBarSize) * MyReinfTable.a2.iFullLength / 12.0 * MyReinfTable.a2.iNumber)
        End Select

        With MyReinfTable.b1
            ' Only the length is recomputed for b1, b2, e1, e2, f1 and f2: the barrel length less
            ' twice the end clearance, floored. Their existing iNumber is used unchanged in the
            ' weight. For example, length 240 and clearance 2 give 236.
            .iFullLength = Math.Floor(MyGeometry.dblBarrelLength - 2 * MyConcreteCover.dblEndClTransvBar)
            dblTotalWtReinfPerBarrelLength += Math.Round(ConcreteDesign.BarWeight(MyReinfTable.b1.iBarSize) * MyReinfTable.b1.iFullLength / 12.0 * MyReinfTable.b1.iNumber)
        End With

        Select Case MyGeometry.iNoOfCells
            Case 2, 3
                With MyReinfTable.b2
                    .iFullLength = Math.Floor(MyGeometry.dblBarrelLength - 2 * MyConcreteCover.dblEndClTransvBar)
                    dblTotalWtReinfPerBarrelLength += Math.Round(ConcreteDesign.BarWeight(MyReinfTable.b2.iBarSize) * MyReinfTable.b2.iFullLength / 12.0 * MyReinfTable.b2.iNumber)
                End With
        End Select
        With MyReinfTable.e1
            .iFullLength = Math.Floor(MyGeometry.dblBarrelLength - 2 * MyConcreteCover.dblEndClTransvBar)
            dblTotalWtReinfPerBarrelLength += Math.Round(ConcreteDesign.BarWeight(MyReinfTable.e1.iBarSize) * MyReinfTable.e1.iFullLength / 12.0 * MyReinfTable.e1.iNumber)
        End With
        With MyReinfTable.e2
            .iFullLength = Math.Floor(MyGeometry.dblBarrelLength - 2 * MyConcreteCover.dblEndClTransvBar)
            dblTotalWtReinfPerBarrelLength += Math.Round(ConcreteDesign.BarWeight(MyReinfTable.e2.iBarSize) * MyReinfTable.e2.iFullLength / 12.0 * MyReinfTable.e2.iNumber)
        End With
        With MyReinfTable.f1
            .iFullLength = Math.Floor(MyGeometry.dblBarrelLength - 2 * MyConcreteCover.dblEndClTransvBar)
            dblTotalWtReinfPerBarrelLength += Math.Round(ConcreteDesign.BarWeight(MyReinfTable.f1.iBarSize) * MyReinfTable.f1.iFullLength / 12.0 * MyReinfTable.f1.iNumber)
        End With
        With MyReinfTable.f2
            .iFullLength = Math.Floor(MyGeometry.dblBarrelLength - 2 * MyConcreteCover.dblEndClTransvBar)
            dblTotalWtReinfPerBarrelLength += Math.Round(ConcreteDesign.BarWeight(MyReinfTable.f2.iBarSize) * MyReinfTable.f2.iFullLength / 12.0 * MyReinfTable.f2.iNumber)
        End With

        ' k1 runs over the barrel length less 24 and adds 5 bars to the spaced count. For length
        ' 264 and spacing 12, the run 240 gives 20 + 5 = 25.
        With MyReinfTable.k1
            If Math.IEEERemainder(MyGeometry.dblBarrelLength - 24.0, .dblSpacing) = 0 Then
                .iNumber = (MyGeometry.dblBarrelLength - 24.0) / .dblSpacing + 5
            Else
                .iNumber = Math.Floor((MyGeometry.dblBarrelLength - 24.0) / .dblSpacing) + 5
            End If
        End With
        dblTotalWtReinfPerBarrelLength += Math.Round(ConcreteDesign.BarWeight(MyReinfTable.k1.iBarSize) * MyReinfTable.k1.iFullLength / 12.0 * MyReinfTable.k1.iNumber)

        ' k2 must be computed after k1 because it reuses k1's count without its 5 extra bars. With
        ' k1 = 25, k2 = 2 × 20 = 40.
        Select Case MyGeometry.iNoOfCells
            Case 2, 3
                With MyReinfTable.k2
                    .iNumber = 2 * (MyReinfTable.k1.iNumber - 5)
                    dblTotalWtReinfPerBarrelLength += Math.Round(ConcreteDesign.BarWeight(MyReinfTable.k2.iBarSize) * MyReinfTable.k2.iFullLength / 12.0 * MyReinfTable.k2.iNumber)
                End With
        End Select

        Select Case MyGeometry.iNoOfCells
            Case 3
                With MyReinfTable.k3
                    ' Three-cell sections also get k3, one set equal to k1's spaced count; with k1
                    ' = 25 that is 20.
                    .iNumber = MyReinfTable.k1.iNumber - 5
                    dblTotalWtReinfPerBarrelLength += Math.Round(ConcreteDesign.BarWeight(MyReinfTable.k3.iBarSize) * MyReinfTable.k3.iFullLength / 12.0 * MyReinfTable.k3.iNumber)
                End With
        End Select

        ' For one cell, k2 is counted independently of k1 as twice the k1-style count. For two or
        ' three cells, that same formula goes to k4 instead, so k2 keeps the value set just above.
        Select Case MyGeometry.iNoOfCells
            Case 1
                With MyReinfTable.k2
                    If Math.IEEERemainder(MyGeometry.dblBarrelLength - 24.0, .dblSpacing) = 0 Then
                        .iNumber = 2 * ((MyGeometry.dblBarrelLength - 24.0) / .dblSpacing + 5)
                    Else
                        .iNumber = 2 * (Math.Floor((MyGeometry.dblBarrelLength - 24.0) / .dblSpacing) + 5)
                    End If
                    dblTotalWtReinfPerBarrelLength += Math.Round(ConcreteDesign.BarWeight(MyReinfTable.k2.iBarSize) * MyReinfTable.k2.iFullLength / 12.0 * MyReinfTable.k2.iNumber)
                End With
            Case 2, 3
                With MyReinfTable.k4
                    If Math.IEEERemainder(MyGeometry.dblBarrelLength - 24.0, .dblSpacing) = 0 Then
                        .iNumber = 2 * ((MyGeometry.dblBarrelLength - 24.0) / .dblSpacing + 5)
                    Else
                        .iNumber = 2 * (Math.Floor((MyGeometry.dblBarrelLength - 24.0) / .dblSpacing) + 5)
                    End If
                    dblTotalWtReinfPerBarrelLength += Math.Round(ConcreteDesign.BarWeight(MyReinfTable.k4.iBarSize) * MyReinfTable.k4.iFullLength / 12.0 * MyReinfTable.k4.iNumber)
                End With
        End Select

        ' k6 uses the same 24-less run as k1 but adds only 1 bar, so with run 240 and spacing 12
        ' it gives 21.
        Select Case MyGeometry.iNoOfCells
            Case 2, 3
                With MyReinfTable.k6
                    If Math.IEEERemainder(MyGeometry.dblBarrelLength - 24.0, .dblSpacing) = 0 Then
                        .iNumber = (MyGeometry.dblBarrelLength - 24.0) / .dblSpacing + 1
                    Else
                        .iNumber = Math.Floor((MyGeometry.dblBarrelLength - 24.0) / .dblSpacing) + 1
                    End If
                    dblTotalWtReinfPerBarrelLength += Math.Round(ConcreteDesign.BarWeight(MyReinfTable.k6.iBarSize) * MyReinfTable.k6.iFullLength / 12.0 * MyReinfTable.k6.iNumber)
                End With
        End Select

        Select Case MyGeometry.iNoOfCells
            Case 2, 3
                With MyReinfTable.k7
                    ' Depends on k6 having just been computed: each interior set has one fewer bar
                    ' than k6. With k6 = 21 and 3 cells, this gives 2 × 20 = 40.
                    .iNumber = (MyGeometry.iNoOfCells - 1) * (MyReinfTable.k6.iNumber - 1)
                    dblTotalWtReinfPerBarrelLength += Math.Round(ConcreteDesign.BarWeight(MyReinfTable.k7.iBarSize) * MyReinfTable.k7.iFullLength / 12.0 * MyReinfTable.k7.iNumber)
                End With
        End Select

        Select Case MyGeometry.iNoOfCells
            Case 1
                With MyReinfTable.k9
                    ' k9 is used on one-cell sections only when k2's horizontal leg plus typical
                    ' edge clearance, less the exterior wall thickness, falls short of half the
                    ' cell span. For example, 30 + 2 − 8 = 24 < 60 / 2 = 30 gives 2 bars. k2's leg
                    ' length is read as stored, because it is not set in this method.
                    If MyReinfTable.k2.iHorizLegLength + MyConcreteCover.dblEdgeClTypical - MyGeometry.dblExtWallThick < MyGeometry.dblCellSpan / 2.0 Then
                        .iNumber = 2
                        dblTotalWtReinfPerBarrelLength += Math.Round(ConcreteDesign.BarWeight(MyReinfTable.k9.iBarSize) * MyReinfTable.k9.iFullLength / 12.0 * MyReinfTable.k9.iNumber)
                    Else
                        .iNumber = 0
                        dblTotalWtReinfPerBarrelLength += 0
                    End If
                End With
            ' Multi-cell sections always get 4 k9 bars, regardless of leg length.
            Case 2, 3
                With MyReinfTable.k9
                    .iNumber = 4
                    dblTotalWtReinfPerBarrelLength += Math.Round(ConcreteDesign.BarWeight(MyReinfTable.k9.iBarSize) * MyReinfTable.k9.iFullLength / 12.0 * MyReinfTable.k9.iNumber)
                End With
        End Select

        ' The m marks follow exactly the same counting rules as the k marks, using their own
        ' spacings and bar sizes. The same order dependencies apply: m2 and m3 need m1, and m7
        ' needs m6.
        With MyReinfTable.m1
            If Math.IEEERemainder(MyGeometry.dblBarrelLength - 24.0, .dblSpacing) = 0 Then
                .iNumber = (MyGeometry.dblBarrelLength - 24.0) / .dblSpacing + 5
            Else
                .iNumber = Math.Floor((MyGeometry.dblBarrelLength - 24.0) / .dblSpacing) + 5
            End If
        End With
        dblTotalWtReinfPerBarrelLength += Math.Round(ConcreteDesign.BarWeight(MyReinfTable.m1.iBarSize) * MyReinfTable.m1.iFullLength / 12.0 * MyReinfTable.m1.iNumber)

        ' For 2 or 3 cells, m2 is derived from m1 here. For one cell, it is counted from spacing
        ' further down instead.
        Select Case MyGeometry.iNoOfCells
            Case 2, 3
                With MyReinfTable.m2
                    .iNumber = 2 * (MyReinfTable.m1.iNumber - 5)
                    dblTotalWtReinfPerBarrelLength += Math.Round(ConcreteDesign.BarWeight(MyReinfTable.m2.iBarSize) * MyReinfTable.m2.iFullLength / 12.0 * MyReinfTable.m2.iNumber)
                End With
        End Select

        ' Three-cell sections add m3, equal to m1's count without its 5 extra bars.
        Select Case MyGeometry.iNoOfCells
            Case 3
                With MyReinfTable.m3
                    .iNumber = MyReinfTable.m1.iNumber - 5
                    dblTotalWtReinfPerBarrelLength += Math.Round(ConcreteDesign.BarWeight(MyReinfTable.m3.iBarSize) * MyReinfTable.m3.iFullLength / 12.0 * MyReinfTable.m3.iNumber)
                End With
        End Select

        ' The one-cell m2 count replaces nothing computed earlier in this call, because the
        ' multi-cell m2 branch above did not run for one cell.
        Select Case MyGeometry.iNoOfCells
            Case 1
                With MyReinfTable.m2
                    If Math.IEEERemainder(MyGeometry.dblBarrelLength - 24.0, .dblSpacing) = 0 Then
                        .iNumber = 2 * ((MyGeometry.dblBarrelLength - 24.0) / .dblSpacing + 5)
                    Else
                        .iNumber = 2 * (Math.Floor((MyGeometry.dblBarrelLength - 24.0) / .dblSpacing) + 5)
                    End If
                    dblTotalWtReinfPerBarrelLength += Math.Round(ConcreteDesign.BarWeight(MyReinfTable.m2.iBarSize) * MyReinfTable.m2.iFullLength / 12.0 * MyReinfTable.m2.iNumber)
                End With
            Case 2, 3
                With MyReinfTable.m4
                    If Math.IEEERemainder(MyGeometry.dblBarrelLength - 24.0, .dblSpacing) = 0 Then
                        .iNumber = 2 * ((MyGeometry.dblBarrelLength - 24.0) / .dblSpacing + 5)
                    Else
                        .iNumber = 2 * (Math.Floor((MyGeometry.dblBarrelLength - 24.0) / .dblSpacing) + 5)
                    End If
                    dblTotalWtReinfPerBarrelLength += Math.Round(ConcreteDesign.BarWeight(MyReinfTable.m4.iBarSize) * MyReinfTable.m4.iFullLength / 12.0 * MyReinfTable.m4.iNumber)
                End With
        End Select

        ' m6 counts the 24-less run plus one bar. m7 below depends on it.
        Select Case MyGeometry.iNoOfCells
            Case 2, 3
                With MyReinfTable.m6
                    If Math.IEEERemainder(MyGeometry.dblBarrelLength - 24.0, .dblSpacing) = 0 Then
                        .iNumber = (MyGeometry.dblBarrelLength - 24.0) / .dblSpacing + 1
                    Else
                        .iNumber = Math.Floor((MyGeometry.dblBarrelLength - 24.0) / .dblSpacing) + 1
                    End If
                    dblTotalWtReinfPerBarrelLength += Math.Round(ConcreteDesign.BarWeight(MyReinfTable.m6.iBarSize) * MyReinfTable.m6.iFullLength / 12.0 * MyReinfTable.m6.iNumber)
                End With
        End Select

        ' This gives one set per interior wall, each one bar short of m6.
        Select Case MyGeometry.iNoOfCells
            Case 2, 3
                With MyReinfTable.m7
                    .iNumber = (MyGeometry.iNoOfCells - 1) * (MyReinfTable.m6.iNumber - 1)
                    dblTotalWtReinfPerBarrelLength += Math.Round(ConcreteDesign.BarWeight(MyReinfTable.m7.iBarSize) * MyReinfTable.m7.iFullLength / 12.0 * MyReinfTable.m7.iNumber)
                End With
        End Select

        ' The one-cell test reads m2's horizontal leg, mirroring the k9 rule.
        Select Case MyGeometry.iNoOfCells
            Case 1
                With MyReinfTable.m9
                    If MyReinfTable.m2.iHorizLegLength + MyConcreteCover.dblEdgeClTypical - MyGeometry.dblExtWallThick < MyGeometry.dblCellSpan / 2.0 Then
                        .iNumber = 2
                        dblTotalWtReinfPerBarrelLength += Math.Round(ConcreteDesign.BarWeight(MyReinfTable.m9.iBarSize) * MyReinfTable.m9.iFullLength / 12.0 * MyReinfTable.m9.iNumber)
                    Else
                        .iNumber = 0
                        dblTotalWtReinfPerBarrelLength += 0
                    End If
                End With
            Case 2, 3
                With MyReinfTable.m9
                    .iNumber = 4
                    dblTotalWtReinfPerBarrelLength += Math.Round(ConcreteDesign.BarWeight(MyReinfTable.m9.iBarSize) * MyReinfTable.m9.iFullLength / 12.0 * MyReinfTable.m9.iNumber)
                End With
        End Select

        ' Area in square inches / 144 gives square feet, and / 27 gives cubic yards per foot of
        ' barrel. For example, 3888 sq in gives 1.000 CY. The comparison is made against the value
        ' rounded to 3 places, so only a visible difference is logged.
        If MyReinfTable.dblSlabConc <> Math.Round(MyXSArea.dblAreaSlab / 144.0 / 27.0, 3) Then
            MyReinfTable.dblSlabConc = Math.Round(MyXSArea.dblAreaSlab / 144.0 / 27.0, 3)
            strNonCompliantLogTemp = strNonCompliantLogTemp & _
                "Slab concrete quantity changed to " & _
                MyReinfTable.dblSlabConc.ToString("0.000") & " CY per ft." & vbCrLf
        End If
        If MyReinfTable.dblWallsConc <> Math.Round(MyXSArea.dblAreaWalls / 144.0 / 27.0, 3) Then
            MyReinfTable.dblWallsConc = Math.Round(MyXSArea.dblAreaWalls / 144.0 / 27.0, 3)
            strNonCompliantLogTemp = strNonCompliantLogTemp & _
                "Walls concrete quantity changed to " & _
                MyReinfTable.dblWallsConc.ToString("0.000") & " CY per ft." & vbCrLf
        End If
        If MyReinfTable.dblFloorConc <> Math.Round(MyXSArea.dblAreaFloor / 144.0 / 27.0, 3) Then
            MyReinfTable.dblFloorConc = Math.Round(MyXSArea.dblAreaFloor / 144.0 / 27.0, 3)
            strNonCompliantLogTemp = strNonCompliantLogTemp & _
                "Floor concrete quantity changed to " & _
                MyReinfTable.dblFloorConc.ToString("0.000") & " CY per ft." & vbCrLf
        End If
        ' This must follow the three updates above so the total sums the corrected component
        ' volumes. It is logged only if that rounded sum differs from the stored total.
        If MyReinfTable.dblTotalConc <> Math.Round(MyReinfTable.dblSlabConc + MyReinfTable.dblWallsConc + MyReinfTable.dblFloorConc, 3) Then
            MyReinfTable.dblTotalConc = Math.Round(MyReinfTable.dblSlabConc + MyReinfTable.dblWallsConc + MyReinfTable.dblFloorConc, 3)
            strNonCompliantLogTemp = strNonCompliantLogTemp & _
                "Total concrete quantity changed to " & _
                MyReinfTable.dblTotalConc.ToString("0.000") & " CY per ft." & vbCrLf
        End If

        ' The concrete header is prefixed only when at least one concrete line was logged, so an
        ' unchanged section adds nothing to the log.
        If strNonCompliantLogTemp <> "" Then
            strNonCompliantLogTemp = "*** Concrete Quantities ***" & vbCrLf & _
                                     strNonCompliantLogTemp & vbCrLf
        End If

        ' The whole-pound weight total is divided by barrel length in feet and rounded to 2
        ' places. For example, 5000 lbs over 240 inches (20 ft) gives 250.00. This section is
        ' appended after the concrete section, with its own header.
        If MyReinfTable.dblReinfWtPerFt <> Math.Round(dblTotalWtReinfPerBarrelLength / (MyGeometry.dblBarrelLength / 12.0), 2) Then
            MyReinfTable.dblReinfWtPerFt = Math.Round(dblTotalWtReinfPerBarrelLength / (MyGeometry.dblBarrelLength / 12.0), 2)
            strNonCompliantLogTemp = strNonCompliantLogTemp & "*** Reinforcing Quantity ***" & vbCrLf
            strNonCompliantLogTemp = strNonCompliantLogTemp & _
                "Reinforcing quantity changed to " & _
                MyReinfTable.dblReinfWtPerFt.ToString("0.00") & " lbs. per ft." & vbCrLf & vbCrLf
        End If

        ' The result pairs the accumulated log with the same table object whose fields were
        ' overwritten above, so callers see the updated quantities either way.
        GetUpdatedQuantities = New cls_DesignCheck
        With GetUpdatedQuantities
            .strNonCompliantLog = strNonCompliantLogTemp
            .ReinfTable = MyReinfTable
        End With

    End Function


End Module
