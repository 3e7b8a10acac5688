Option Strict Off
Option Explicit On

Imports System.Math

Partial Module ConcreteDesign

    ''' <summary>
    ''' Every moment comes from the arrays in MySectionForces, and MyVehicleList is only handed on
    ''' to GetLongitReinfCheck. These arrays are never recomputed when the slab is thickened, so
    ''' each later pass designs against the forces of the starting thickness. A cls_SlabDesign is
    ''' returned in every case, even when the loop ended because the thickness limit was exceeded.
    ''' </summary>
    Function GetSlabDesign(ByVal MyGeometry As cls_Geometry, ByVal MyMaterials As cls_Materials, ByVal MyConcreteCover As cls_ConcreteCover, ByVal MyLoadFactors As cls_LoadFactors, ByVal MyStructAnalysis As cls_StructAnalysis, ByVal MySectionForces As cls_SectionForces, ByVal MyResistFactors As cls_ResistFactors, ByVal MyVehicleList As Collection, ByVal MyCulvOptions As cls_CulvOptions) As cls_SlabDesign
        'Code References are to the AASHTO LRFD Bridge Design Specifications, 6th Edition, 2012 with 2013 interim revisions

        Dim intNoOfCells As Integer = MyGeometry.iNoOfCells
        Dim dblCellSpan As Double = MyGeometry.dblCellSpan
        Dim dblCellRise As Double = MyGeometry.dblHaunch
        ' dblSlabThick is the working thickness raised by the Catch block. MyGeometry.dblSlabThick
        ' keeps the starting value, and the checks after the loop compare against it.
        Dim dblSlabThick As Double = MyGeometry.dblSlabThick
        Dim dblIntegralWearThick As Double = MyGeometry.dblIntegralWearThick
        Dim dblExtWallThick As Double = MyGeometry.dblExtWallThick
        Dim dblIntWallThick As Double = MyGeometry.dblIntWallThick
        Dim dblFillDepth As Double = MyGeometry.dblFillDepth
        Dim dblEdgeTopCover As Double = MyConcreteCover.dblEdgeClTopOfSlab
        Dim dblEdgeBotCover As Double = MyConcreteCover.dblEdgeClTypical
        Dim dblEndCover As Double = MyConcreteCover.dblEndClTransvBar
        ' Index 0 is used below as the length of the first (exterior) span and index 1 as the
        ' length of the middle span of a three-cell culvert.
        Dim dblMemberLength() As Double = MyStructAnalysis.dblMembLength
        ' The tables are read as (span, tenth point, quantity, face). The tenth-point index times
        ' 0.1 is the position along the span, and quantity 2 is the moment reported as Mu. The
        ' last index is 0 wherever top steel is being designed and 1 wherever bottom steel is.
        Dim dblSecForcesStr(,,,) As Double = MySectionForces.dblSecForcesStr
        ' Same layout as the Strength table, holding the service moments reported as Mser.
        Dim dblSecForcesSer1(,,,) As Double = MySectionForces.dblSecForcesSer1

        Dim StdFunction As New StdFun
        Dim ExtWallFlexReinf As New cls_FlexReinf
        Dim Span1FlexReinf As New cls_FlexReinf
        Dim IntWallFlexReinf As New cls_FlexReinf
        Dim Span2FlexReinf As New cls_FlexReinf
        Dim ExtWallShearCapacity As New cls_ShearCapacity
        Dim Span1ShearCapacity As New cls_ShearCapacity
        Dim IntWallShearCapacity As New cls_ShearCapacity
        Dim ReinfTable As New cls_ReinfTable
        ' The k bar records start empty. k2, k3, k6 and k7 are only filled when the slab thickness
        ' ends unchanged.
        Dim k1Bar As New str_ReinfData
        Dim k2Bar As New str_ReinfData
        Dim k3Bar As New str_ReinfData
        Dim k6Bar As New str_ReinfData
        Dim k7Bar As New str_ReinfData
        ' A single Exception instance is thrown for every inadequate section. The Catch clause
        ' binds this same Exception-typed variable, so it catches any Exception raised inside the
        ' Try, not only this one.
        Dim DesignException As New Exception
        Dim strReport As String
        Dim dblCritPt As Double
        Dim dblCritPtExtWall As Double
        Dim dblCritPtIntWallLt As Double
        Dim dblCritPtIntWallRt As Double
        Dim dblMuAtExtWallTopFull As Double
        Dim dblMserAtExtWallTopFull As Double
        Dim dblMuAtExtWallBotFull As Double
        Dim dblMserAtExtWallBotFull As Double
        Dim dblMuAtIntWallTopPosFull As Double
        Dim dblMuAtIntWallTopNegFull As Double
        Dim dblMuAtIntWallTopFull As Double
        Dim dblMserAtIntWallTopPosFull As Double
        Dim dblMserAtIntWallTopNegFull As Double
        Dim dblMserAtIntWallTopFull As Double
        Dim blnDesignComplete As Boolean = False
        Dim dblAvgStirrupInSpan As Double
        Dim dblAvgStirrup As Double
        Dim dblTopDist_de As Double
        Dim dblBotDist_de As Double
        Dim dblTransvDist As Double
        Dim dblVsMaxS As Double
        Dim dbl_dv As Double
        Dim i As Integer
        Dim dblConcCapacity As Double
        Dim dblModRuptureStr As Double
        Dim dblShrinkStress As Double
        Dim dblLongitReinfRatio As Double
        Dim dblPrevEXX As Double
        Dim dblInflectionPt As Double
        Dim dblMaxReinfPercent As Double

        strReport = ("*******************************" + vbCrLf)
        strReport = (strReport + ("*** Slab Reinforcing Design ***" + vbCrLf))
        strReport = (strReport + ("*******************************" + (vbCrLf + vbCrLf)))
        ' dblMaxReinfPercent feeds only dblShrinkStress. A grade and yield pair not listed here
        ' leaves it at 0, which makes dblShrinkStress 0. The cut-off scans below then reduce to
        ' comparing the positive Strength moment alone with the capacity.
        Select Case MyMaterials.iReinfGrade
            Case 615
                Select Case MyMaterials.dblReinfYieldStr
                    Case 60
                        dblMaxReinfPercent = 0.67
                    Case 75
                        dblMaxReinfPercent = 0.75
                    Case 80
                        dblMaxReinfPercent = 0.76
                End Select
            Case 706
                Select Case MyMaterials.dblReinfYieldStr
                    Case 60
                        dblMaxReinfPercent = 0.75
                    Case 80
                        dblMaxReinfPercent = 0.8
                End Select
        End Select

        ' Each pass redoes the whole design at the current dblSlabThick. A pass ends either after
        ' the Select Case by setting blnDesignComplete, or in the Catch block, which thickens the
        ' slab and then loops again or leaves with Exit Do.
        Do Until blnDesignComplete
            Try
                'Set Design Parameters

                'Calculate effective depth for flexure design - #9 bar, top layer
                dblTopDist_de = dblSlabThick - dblEdgeTopCover - BarDiameter(9) / 2

                'Calculate effective depth for flexure design - #9 bar, bottom layer
                dblBotDist_de = dblSlabThick - dblIntegralWearThick - dblEdgeBotCover - BarDiameter(9) / 2

                ' A cell count other than 1, 2 or 3 matches no case. The pass then completes with
                ' no designs, and the default reinforcement objects flow to the result.
                Select Case intNoOfCells
                    Case 1
                        strReport = (strReport + "*** Design of Top Transverse Reinforcing at Exterior Wall ***" + vbCrLf + vbCrLf)
                        'First find the critical point along the span
                        'For the exterior wall, the critical section is located at the inside face of the external wall for moment
                        dblTransvDist = dblSlabThick - dblIntegralWearThick
                        ' The returned critical point is used as a fraction of the span, which is
                        ' why it is multiplied by 10 to index the tenth-point tables.
                        dblCritPt = StdFunction.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblTransvDist, 0, "Slab - Corner - Flexure")
                        dblCritPtExtWall = dblCritPt

                        ' Linear interpolation between the neighbouring tenth points: a critical
                        ' point of 0.073 reads indices 0 and 1 and interpolates between positions
                        ' 0.0 and 0.1. The one-cell case negates the result so a negative table
                        ' entry becomes a positive demand, whereas the other cases take Abs.
                        dblMuAtExtWallTopFull = -StdFunction.Interpolate(dblCritPt, Floor(dblCritPt * 10) / 10, Ceiling(dblCritPt * 10) / 10, dblSecForcesStr(0, Floor(dblCritPt * 10), 2, 0), dblSecForcesStr(0, Ceiling(dblCritPt * 10), 2, 0))
                        dblMserAtExtWallTopFull = -StdFunction.Interpolate(dblCritPt, Floor(dblCritPt * 10) / 10, Ceiling(dblCritPt * 10) / 10, dblSecForcesSer1(0, Floor(dblCritPt * 10), 2, 0), dblSecForcesSer1(0, Ceiling(dblCritPt * 10), 2, 0))
                        ' dblPrevEXX is the service entry at tenth point 5, quantity 0, face 1,
                        ' negated and clamped at zero. An entry of -3.2 gives 3.2, and any
                        ' positive entry gives 0. It travels with the span 1 designs.
                        dblPrevEXX = -Min(dblSecForcesSer1(0, 5, 0, 1), 0)
                        strReport = (strReport + ("--> Critical section is at " + (dblCritPtExtWall.ToString("0.000") + (" point, Mu = " + (dblMuAtExtWallTopFull.ToString("0.0") + (" in-kip, Mser = " + (dblMserAtExtWallTopFull.ToString("0.0") + (" in-kip" + (vbCrLf + vbCrLf)))))))))

                        ' Top steel at the exterior wall uses a 12 in. design width, the same
                        ' width that later turns bar area into area per 12 in. via 12 / spacing.
                        ' The cover passed is the top cover less the wearing thickness. This call
                        ' passes False, False and 0, where bottom designs pass True, True and the
                        ' cell span.
                        ExtWallFlexReinf = GetFlexReinf(MyMaterials, MyResistFactors, MyCulvOptions, "Straight", dblMuAtExtWallTopFull, dblMserAtExtWallTopFull, dblPrevEXX, dblTransvDist, 12, MyConcreteCover.dblEdgeClTopOfSlab - dblIntegralWearThick, dblTopDist_de, MyLoadFactors.dblExposureFactorSlab, False, False, 0)

                        strReport = (strReport + ExtWallFlexReinf.strReport)

                        ' An inadequate section aborts the pass. The Catch block then adds 0.5
                        ' in., and every part of the design is redone, including parts that
                        ' already passed.
                        If Not ExtWallFlexReinf.bIsSectionThicknessAdequate Then
                            Throw DesignException
                        End If

                        strReport = (strReport + ("*** Design of Bottom Transverse Reinforcing ***" + (vbCrLf + vbCrLf)))

                        'Find controlling strength moment
                        dblMuAtExtWallBotFull = Max(dblSecForcesStr(0, 4, 2, 1), dblSecForcesStr(0, 5, 2, 1))
                        dblMserAtExtWallBotFull = Max(dblSecForcesSer1(0, 4, 2, 1), dblSecForcesSer1(0, 5, 2, 1))

                        strReport = (strReport + ("--> Mu = " + (dblMuAtExtWallBotFull.ToString("0.0") + (" in-kip, Mser = " + (dblMserAtExtWallBotFull.ToString("0.0") + (" in-kip" + (vbCrLf + vbCrLf)))))))
                        ' For one cell the "Straight" design is used directly: k1 later takes
                        ' iSizeA at this dblSpacing without doubling.
                        Span1FlexReinf = GetFlexReinf(MyMaterials, MyResistFactors, MyCulvOptions, "Straight", dblMuAtExtWallBotFull, dblMserAtExtWallBotFull, dblPrevEXX, dblTransvDist, 12, MyConcreteCover.dblEdgeClTypical, dblBotDist_de, MyLoadFactors.dblExposureFactorSlab, True, True, dblCellSpan)

                        strReport = (strReport + Span1FlexReinf.strReport)

                        If Not Span1FlexReinf.bIsSectionThicknessAdequate Then
                            Throw DesignException
                        End If

                    ' Two cells read only span index 0. The bottom maximum here covers tenth
                    ' points 4 through 6.
                    Case 2
                        strReport = (strReport + "*** Design of Top Transverse Reinforcing at Exterior Wall ***" + vbCrLf + vbCrLf)
                        'First find the critical point along the span
                        'For the exterior wall, the critical section is located at the inside face of the external wall for moment
                        dblTransvDist = dblSlabThick - dblIntegralWearThick
                        dblCritPt = StdFunction.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblTransvDist, 0, "Slab - Corner - Flexure")
                        dblCritPtExtWall = dblCritPt

                        dblMuAtExtWallTopFull = Abs(StdFunction.Interpolate(dblCritPt, Floor(dblCritPt * 10) / 10, Ceiling(dblCritPt * 10) / 10, dblSecForcesStr(0, Floor(dblCritPt * 10), 2, 0), dblSecForcesStr(0, Ceiling(dblCritPt * 10), 2, 0)))
                        dblMserAtExtWallTopFull = Abs(StdFunction.Interpolate(dblCritPt, Floor(dblCritPt * 10) / 10, Ceiling(dblCritPt * 10) / 10, dblSecForcesSer1(0, Floor(dblCritPt * 10), 2, 0), dblSecForcesSer1(0, Ceiling(dblCritPt * 10), 2, 0)))
                        dblPrevEXX = -Min(dblSecForcesSer1(0, 5, 0, 1), 0)
                        strReport = (strReport + ("--> Critical section is at " + (dblCritPtExtWall.ToString("0.000") + (" point, Mu = " + (dblMuAtExtWallTopFull.ToString("0.0") + (" in-kip, Mser = " + (dblMserAtExtWallTopFull.ToString("0.0") + (" in-kip" + (vbCrLf + vbCrLf)))))))))

                        ExtWallFlexReinf = GetFlexReinf(MyMaterials, MyResistFactors, MyCulvOptions, "Straight", dblMuAtExtWallTopFull, dblMserAtExtWallTopFull, dblPrevEXX, dblTransvDist, 12, MyConcreteCover.dblEdgeClTopOfSlab - dblIntegralWearThick, dblTopDist_de, MyLoadFactors.dblExposureFactorSlab, False, False, 0)

                        strReport = (strReport + ExtWallFlexReinf.strReport)

                        If Not ExtWallFlexReinf.bIsSectionThicknessAdequate Then
                            Throw DesignException
                        End If

                        strReport = (strReport + ("*** Design of Bottom Transverse Reinforcing ***" + (vbCrLf + vbCrLf)))

                        'Find controlling strength moment
                        dblMuAtExtWallBotFull = Max(dblSecForcesStr(0, 4, 2, 1), (Max(dblSecForcesStr(0, 5, 2, 1), dblSecForcesStr(0, 6, 2, 1))))
                        dblMserAtExtWallBotFull = Max(dblSecForcesSer1(0, 4, 2, 1), (Max(dblSecForcesSer1(0, 5, 2, 1), dblSecForcesSer1(0, 6, 2, 1))))

                        strReport = (strReport + ("--> Mu = " + (dblMuAtExtWallBotFull.ToString("0.0") + (" in-kip, Mser = " + (dblMserAtExtWallBotFull.ToString("0.0") + (" in-kip" + (vbCrLf + vbCrLf)))))))
                        ' The "MixedA" design supplies two sizes. After the loop, iSizeA becomes
                        ' the full-length k1 bar and iSizeB the k2 bar, each placed at twice
                        ' dblSpacing.
                        Span1FlexReinf = GetFlexReinf(MyMaterials, MyResistFactors, MyCulvOptions, "MixedA", dblMuAtExtWallBotFull, dblMserAtExtWallBotFull, dblPrevEXX, dblTransvDist, 12, MyConcreteCover.dblEdgeClTypical, dblBotDist_de, MyLoadFactors.dblExposureFactorSlab, True, True, dblCellSpan)

                        strReport = (strReport + Span1FlexReinf.strReport)

                        If Not Span1FlexReinf.bIsSectionThicknessAdequate Then
                            Throw DesignException
                        End If

                        strReport = (strReport + ("*** Design of Top Transverse Reinforcing Over Interior Wall ***" + (vbCrLf + vbCrLf)))
                        ' The critical section over the interior wall is located on span index 0,
                        ' on the left side of the wall.
                        dblCritPt = StdFunction.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblTransvDist, 0, "Slab - Lt Int Wall - Flexure")
                        dblCritPtIntWallLt = dblCritPt

                        dblMuAtIntWallTopNegFull = Abs(StdFunction.Interpolate(dblCritPt, Floor(dblCritPt * 10) / 10, Ceiling(dblCritPt * 10) / 10, dblSecForcesStr(0, Floor(dblCritPt * 10), 2, 0), dblSecForcesStr(0, Ceiling(dblCritPt * 10), 2, 0)))
                        dblMserAtIntWallTopNegFull = Abs(StdFunction.Interpolate(dblCritPt, Floor(dblCritPt * 10) / 10, Ceiling(dblCritPt * 10) / 10, dblSecForcesSer1(0, Floor(dblCritPt * 10), 2, 0), dblSecForcesSer1(0, Ceiling(dblCritPt * 10), 2, 0)))
                        strReport = (strReport + ("--> Critical section is at " + (dblCritPtIntWallLt.ToString("0.000") + (" point, Mu = " + (dblMuAtIntWallTopNegFull.ToString("0.0") + (" in-kip, Mser = " + (dblMserAtIntWallTopNegFull.ToString("0.0") + (" in-kip" + (vbCrLf + vbCrLf)))))))))

                        ' The two calls differ only in their last two arguments. With no fill the
                        ' interior wall gets True and the cell span, as the bottom designs do;
                        ' with fill it gets False and 0.
                        If dblFillDepth = 0.0 Then
                            IntWallFlexReinf = GetFlexReinf(MyMaterials, MyResistFactors, MyCulvOptions, "MixedB", dblMuAtIntWallTopNegFull, dblMserAtIntWallTopNegFull, dblPrevEXX, dblTransvDist, 12, MyConcreteCover.dblEdgeClTopOfSlab - dblIntegralWearThick, dblTopDist_de, MyLoadFactors.dblExposureFactorSlab, True, True, dblCellSpan)
                        Else
                            IntWallFlexReinf = GetFlexReinf(MyMaterials, MyResistFactors, MyCulvOptions, "MixedB", dblMuAtIntWallTopNegFull, dblMserAtIntWallTopNegFull, dblPrevEXX, dblTransvDist, 12, MyConcreteCover.dblEdgeClTopOfSlab - dblIntegralWearThick, dblTopDist_de, MyLoadFactors.dblExposureFactorSlab, True, False, 0)
                        End If

                        strReport = (strReport + IntWallFlexReinf.strReport)

                        If Not IntWallFlexReinf.bIsSectionThicknessAdequate Then
                            Throw DesignException
                        End If

                    ' For three cells, span index 0 is the exterior span and index 1 the middle
                    ' span. Middle span bottom moments are read at tenth points 4 and 5 only.
                    Case 3
                        strReport = (strReport + "*** Design of Top Transverse Reinforcing at Exterior Wall ***" + vbCrLf + vbCrLf)
                        'First find the critical point along the span
                        'For the exterior wall, the critical section is located at the inside face of the external wall for moment
                        dblTransvDist = dblSlabThick - dblIntegralWearThick
                        dblCritPt = StdFunction.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblTransvDist, 0, "Slab - Corner - Flexure")
                        dblCritPtExtWall = dblCritPt

                        dblMuAtExtWallTopFull = Abs(StdFunction.Interpolate(dblCritPt, Floor(dblCritPt * 10) / 10, Ceiling(dblCritPt * 10) / 10, dblSecForcesStr(0, Floor(dblCritPt * 10), 2, 0), dblSecForcesStr(0, Ceiling(dblCritPt * 10), 2, 0)))
                        dblMserAtExtWallTopFull = Abs(StdFunction.Interpolate(dblCritPt, Floor(dblCritPt * 10) / 10, Ceiling(dblCritPt * 10) / 10, dblSecForcesSer1(0, Floor(dblCritPt * 10), 2, 0), dblSecForcesSer1(0, Ceiling(dblCritPt * 10), 2, 0)))

                        dblPrevEXX = -Min(dblSecForcesSer1(0, 5, 0, 1), 0)
                        ' dblPrevEXX2 applies the same clamped-negation rule to span index 1, for
                        ' the middle span designs.
                        Dim dblPrevEXX2 As Double = -Min(dblSecForcesSer1(1, 5, 0, 1), 0)
                        strReport = (strReport + ("--> Critical section is at " + (dblCritPtExtWall.ToString("0.000") + (" point, Mu = " + (dblMuAtExtWallTopFull.ToString("0.0") + (" in-kip, Mser = " +
                                                                                                                                               (dblMserAtExtWallTopFull.ToString("0.0") + (" in-kip" + (vbCrLf + vbCrLf)))))))))

                        ExtWallFlexReinf = GetFlexReinf(MyMaterials, MyResistFactors, MyCulvOptions, "Straight", dblMuAtExtWallTopFull, dblMserAtExtWallTopFull, dblPrevEXX, dblTransvDist, 12, MyConcreteCover.dblEdgeClTopOfSlab - dblIntegralWearThick, dblTopDist_de, MyLoadFactors.dblExposureFactorSlab, False, False, 0)

                        strReport = (strReport + ExtWallFlexReinf.strReport)

                        If Not ExtWallFlexReinf.bIsSectionThicknessAdequate Then
                            Throw DesignException
                        End If

                        strReport = (strReport + ("*** Design of Bottom Transverse Reinforcing ***" + (vbCrLf + vbCrLf)))
                        strReport = (strReport + ("--> Spacing and size of full width transverse reinforcing will be based on least-" + vbCrLf + "weight design for span with larger Strength moment." + vbCrLf))

                        'Find controlling strength moment
                        dblMuAtExtWallBotFull = Max(dblSecForcesStr(0, 4, 2, 1), (Max(dblSecForcesStr(0, 5, 2, 1), dblSecForcesStr(0, 6, 2, 1))))
                        dblMserAtExtWallBotFull = Max(dblSecForcesSer1(0, 4, 2, 1), (Max(dblSecForcesSer1(0, 5, 2, 1), dblSecForcesSer1(0, 6, 2, 1))))

                        ' Span 2 bottom demand comes from tenth points 4 and 5 of span index 1,
                        ' with Strength and service maximised separately.
                        Dim dblMuAtExtWallBotFull2 As Double = Max(dblSecForcesStr(1, 4, 2, 1), dblSecForcesStr(1, 5, 2, 1))
                        Dim dblMserAtExtWallBotFull2 As Double = Max(dblSecForcesSer1(1, 4, 2, 1), dblSecForcesSer1(1, 5, 2, 1))

                        strReport = strReport & "Span 1 - Mu = " & dblMuAtExtWallBotFull.ToString("0.0") & " in-kip, Span 2 - Mu = " & dblMuAtExtWallBotFull2.ToString("0.0") & " in-kip" & vbCrLf
                        ' The span with the larger Strength moment is designed with GetFlexReinf
                        ' and fixes the size and spacing of the full-width bars; a tie goes to
                        ' span 2. The other span then gets GetFlexReinfForTriples, which receives
                        ' that spacing and size.
                        If dblMuAtExtWallBotFull > dblMuAtExtWallBotFull2 Then
                            strReport = (strReport + ("Span 1 Controls.  Proceed with Span 1 design." + (vbCrLf + vbCrLf)))
                            strReport = (strReport + ("--> Mu = " + (dblMuAtExtWallBotFull.ToString("0.0") + (" in-kip, Mser = " + (dblMserAtExtWallBotFull.ToString("0.0") + (" in-kip" + (vbCrLf + vbCrLf)))))))
                            Span1FlexReinf = GetFlexReinf(MyMaterials, MyResistFactors, MyCulvOptions, "MixedA", dblMuAtExtWallBotFull, dblMserAtExtWallBotFull, dblPrevEXX, dblTransvDist, 12, MyConcreteCover.dblEdgeClTypical, dblBotDist_de, MyLoadFactors.dblExposureFactorSlab, True, True, dblCellSpan)

                            strReport = (strReport + Span1FlexReinf.strReport)
                            ' The full-width spacing is reported as twice dblSpacing, the same
                            ' doubling applied to k1Bar after the loop. For example, a dblSpacing
                            ' of 6 is reported as 12.0 in.
                            strReport = strReport & "--> Thus, the full width transverse reinforcing will be a #" & Span1FlexReinf.iSizeA & " @ " & (Span1FlexReinf.dblSpacing * 2).ToString("0.0") & " in." & vbCrLf & vbCrLf
                            strReport = (strReport + ("--> Determine size of short transverse reinforcing in Span 2." + (vbCrLf + vbCrLf)))
                            Span2FlexReinf = GetFlexReinfForTriples(MyMaterials, MyResistFactors, MyCulvOptions, dblMuAtExtWallBotFull2, dblMserAtExtWallBotFull2, dblPrevEXX2, dblTransvDist, 12, MyConcreteCover.dblEdgeClTypical, dblBotDist_de, MyLoadFactors.dblExposureFactorSlab, Span1FlexReinf.dblSpacing, Span1FlexReinf.iSizeA, dblCellSpan)
                            strReport = (strReport + Span2FlexReinf.strReport)
                        Else
                            strReport = (strReport + ("Span 2 Controls.  Proceed with Span 2 Design." + (vbCrLf + vbCrLf)))
                            strReport = (strReport + ("--> Mu = " + (dblMuAtExtWallBotFull2.ToString("0.0") + (" in-kip, Mser = " + (dblMserAtExtWallBotFull2.ToString("0.0") + (" in-kip" + (vbCrLf + vbCrLf)))))))
                            Span2FlexReinf = GetFlexReinf(MyMaterials, MyResistFactors, MyCulvOptions, "MixedA", dblMuAtExtWallBotFull2, dblMserAtExtWallBotFull2, dblPrevEXX2, dblTransvDist, 12, MyConcreteCover.dblEdgeClTypical, dblBotDist_de, MyLoadFactors.dblExposureFactorSlab, True, True, dblCellSpan)
                            strReport = (strReport + Span2FlexReinf.strReport)
                            strReport = strReport & "--> Thus, the full width transverse reinforcing will be a #" & Span2FlexReinf.iSizeA & " @ " & (Span2FlexReinf.dblSpacing * 2).ToString("0.0") & " in." & vbCrLf & vbCrLf
                            strReport = (strReport + ("--> Determine size of short transverse reinforcing in Span 1." + (vbCrLf + vbCrLf)))
                            Span1FlexReinf = GetFlexReinfForTriples(MyMaterials, MyResistFactors, MyCulvOptions, dblMuAtExtWallBotFull, dblMserAtExtWallBotFull, dblPrevEXX, dblTransvDist, 12, MyConcreteCover.dblEdgeClTypical, dblBotDist_de, MyLoadFactors.dblExposureFactorSlab, Span2FlexReinf.dblSpacing, Span2FlexReinf.iSizeA, dblCellSpan)
                            strReport = (strReport + Span1FlexReinf.strReport)
                        End If

                        ' Both span results are checked only after the branch, so an inadequate
                        ' section in either span throws.
                        If Not Span1FlexReinf.bIsSectionThicknessAdequate Or Not Span2FlexReinf.bIsSectionThicknessAdequate Then
                            Throw DesignException
                        End If

                        strReport = (strReport + ("*** Design of Top Transverse Reinforcing Over Interior Wall ***" + (vbCrLf + vbCrLf)))
                        dblCritPt = StdFunction.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblTransvDist, 0, "Slab - Lt Int Wall - Flexure")
                        dblCritPtIntWallLt = dblCritPt

                        dblMuAtIntWallTopNegFull = Abs(StdFunction.Interpolate(dblCritPt, Floor(dblCritPt * 10) / 10, Ceiling(dblCritPt * 10) / 10, dblSecForcesStr(0, Floor(dblCritPt * 10), 2, 0), dblSecForcesStr(0, Ceiling(dblCritPt * 10), 2, 0)))
                        dblMserAtIntWallTopNegFull = Abs(StdFunction.Interpolate(dblCritPt, Floor(dblCritPt * 10) / 10, Ceiling(dblCritPt * 10) / 10, dblSecForcesSer1(0, Floor(dblCritPt * 10), 2, 0), dblSecForcesSer1(0, Ceiling(dblCritPt * 10), 2, 0)))
                        strReport = strReport & "--> Critical section left of wall is at " & dblCritPtIntWallLt.ToString("0.000") & " point" & vbCrLf
                        strReport = strReport & "Mu = " & dblMuAtIntWallTopNegFull.ToString("0.0") & " in-kip, Mser = " & dblMserAtIntWallTopNegFull.ToString("0.0") & " in-kip" & vbCrLf & vbCrLf

                        ' The right-side critical section is read from span index 1, the middle
                        ' span.
                        dblCritPt = StdFunction.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblTransvDist, 0, "Slab - Rt Int Wall - Flexure")
                        dblCritPtIntWallRt = dblCritPt

                        dblMuAtIntWallTopPosFull = Abs(StdFunction.Interpolate(dblCritPt, Floor(dblCritPt * 10) / 10, Ceiling(dblCritPt * 10) / 10, dblSecForcesStr(1, Floor(dblCritPt * 10), 2, 0), dblSecForcesStr(1, Ceiling(dblCritPt * 10), 2, 0)))
                        dblMserAtIntWallTopPosFull = Abs(StdFunction.Interpolate(dblCritPt, Floor(dblCritPt * 10) / 10, Ceiling(dblCritPt * 10) / 10, dblSecForcesSer1(1, Floor(dblCritPt * 10), 2, 0), dblSecForcesSer1(1, Ceiling(dblCritPt * 10), 2, 0)))

                        dblPrevEXX2 = -Min(dblSecForcesSer1(1, 5, 0, 1), 0)
                        strReport = strReport & "--> Critical section right of wall is at " & dblCritPtIntWallRt.ToString("0.000") & " point" & vbCrLf
                        strReport = strReport & "Mu = " & dblMuAtIntWallTopPosFull.ToString("0.0") & " in-kip, Mser = " & dblMserAtIntWallTopPosFull.ToString("0.0") & " in-kip" & vbCrLf & vbCrLf

                        ' The larger side governs, with Strength and service maximised
                        ' independently. For example, left Mu 210 and right Mu 185 give 210.
                        dblMuAtIntWallTopFull = Max(dblMuAtIntWallTopNegFull, dblMuAtIntWallTopPosFull)
                        dblMserAtIntWallTopFull = Max(dblMserAtIntWallTopNegFull, dblMserAtIntWallTopPosFull)

                        strReport = (strReport + ("--> Controlling design moments are:" + vbCrLf))
                        strReport = (strReport + ("Mu = " + (dblMuAtIntWallTopFull.ToString("0.0") + (" in-kip, Mser = " + (dblMserAtIntWallTopFull.ToString("0.0") + (" in-kip" + (vbCrLf + vbCrLf)))))))

                        If dblFillDepth = 0.0 Then
                            ' The smaller of the two clamped values is passed. For example, 3.2
                            ' for span 1 and 0 for span 2 passes 0.
                            IntWallFlexReinf = GetFlexReinf(MyMaterials, MyResistFactors, MyCulvOptions, "MixedB", dblMuAtIntWallTopFull, dblMserAtIntWallTopFull, Min(dblPrevEXX, dblPrevEXX2), dblTransvDist, 12, MyConcreteCover.dblEdgeClTopOfSlab - dblIntegralWearThick, dblTopDist_de, MyLoadFactors.dblExposureFactorSlab, True, True, dblCellSpan)
                        Else
                            IntWallFlexReinf = GetFlexReinf(MyMaterials, MyResistFactors, MyCulvOptions, "MixedB", dblMuAtIntWallTopFull, dblMserAtIntWallTopFull, Min(dblPrevEXX, dblPrevEXX2), dblTransvDist, 12, MyConcreteCover.dblEdgeClTopOfSlab - dblIntegralWearThick, dblTopDist_de, MyLoadFactors.dblExposureFactorSlab, True, False, 0)
                        End If

                        strReport = (strReport + IntWallFlexReinf.strReport)

                        If Not IntWallFlexReinf.bIsSectionThicknessAdequate Then
                            Throw DesignException
                        End If

                End Select

                ' Only reached when every design in the selected case passed its thickness check.
                blnDesignComplete = True
            Catch DesignException
                blnDesignComplete = False
                ' For example, a 12 in. start with a 12.5 in. maximum loops at 12.5. A second
                ' failure then raises the thickness to 13 and exits.
                dblSlabThick = dblSlabThick + 0.5

                strReport = strReport & "--> Increase slab thickness by 0.5 in. to " & dblSlabThick.ToString("0.00") & " in." & vbCrLf
                ' Exit Do leaves the loop with dblSlabThick above the maximum and with whatever
                ' reinforcement the last pass produced. Detailing and the return still run.
                If dblSlabThick <= MyGeometry.dblMaxMembThick Then
                    strReport = strReport & "Check to see if design requirements can be satisfied with new slab thickness." & vbCrLf & vbCrLf
                Else
                    Exit Do
                End If
            End Try
        Loop

        'Flexure
        Select Case intNoOfCells
            ' k1 length is the span plus both exterior walls less end cover, floored. A 120 in.
            ' span with 10 in. walls and 2 in. cover gives 120 + 8 × 2 = 136.
            Case 1
                k1Bar.iBarSize = Span1FlexReinf.iSizeA
                k1Bar.iFullLength = Floor(dblCellSpan + (dblExtWallThick - dblEndCover) * 2)

                k1Bar.dblSpacing = Span1FlexReinf.dblSpacing

            ' For two cells the spacing doubles and the length adds the interior wall. With 120
            ' in. spans, a 12 in. interior wall and the same walls: 240 + 12 + 16 = 268.
            Case 2
                k1Bar.iBarSize = Span1FlexReinf.iSizeA
                k1Bar.dblSpacing = Span1FlexReinf.dblSpacing * 2
                k1Bar.iFullLength = Floor(dblCellSpan * 2 + dblIntWallThick + (dblExtWallThick - dblEndCover) * 2)

            ' For three cells the same inputs give 360 + 24 + 16 = 400.
            Case 3
                k1Bar.iBarSize = Span1FlexReinf.iSizeA
                k1Bar.dblSpacing = Span1FlexReinf.dblSpacing * 2
                k1Bar.iFullLength = Floor(dblCellSpan * 3 + dblIntWallThick * 2 + (dblExtWallThick - dblEndCover) * 2)
        End Select
        ' AsProv is the bar area per 12 in. of width: if BarArea returns 0.44 and the spacing is
        ' 12, AsProv is 0.44. dbl_de uses the chosen bar size and the final thickness.
        k1Bar.dblDiameter = BarDiameter(k1Bar.iBarSize)
        k1Bar.dblAsProv = BarArea(k1Bar.iBarSize) * 12 / k1Bar.dblSpacing
        k1Bar.dbl_de = dblSlabThick - dblIntegralWearThick - dblEdgeBotCover - BarDiameter(k1Bar.iBarSize) / 2

        ' The report asks for reanalysis only when the thickness grew but stayed within the limit.
        If dblSlabThick > MyGeometry.dblSlabThick And dblSlabThick <= MyGeometry.dblMaxMembThick Then
            strReport = strReport & "--> Reanalyze culvert with new slab thickness after floor and wall designs are" & vbCrLf & "completed." & vbCrLf & vbCrLf
        End If

        ' Detailing beyond k1 runs only when the thickness is unchanged. When the slab was
        ' thickened, k2, k3, k6 and k7 stay as empty records.
        If dblSlabThick = MyGeometry.dblSlabThick Then
            'Full length k rebar along transverse edge
            Select Case intNoOfCells
                Case 2, 3
                    ' k2 takes the second size of the span 1 design, at the same doubled spacing
                    ' as k1.
                    k2Bar.iBarSize = Span1FlexReinf.iSizeB
                    k2Bar.dblSpacing = Span1FlexReinf.dblSpacing * 2
                    k2Bar.dblAsProv = BarArea(k2Bar.iBarSize) * 12 / k2Bar.dblSpacing
                    k2Bar.dbl_de = dblSlabThick - dblIntegralWearThick - dblEdgeBotCover - BarDiameter(k2Bar.iBarSize) / 2

                    'Short k bars
                    dblConcCapacity = GetMomentCapacity(k1Bar.dblAsProv, k1Bar.dbl_de, 12, MyResistFactors, MyMaterials)
                    ' For example, dblConcCompStr 4 gives 0.24 × 2 = 0.48.
                    dblModRuptureStr = 0.24 * Sqrt(MyMaterials.dblConcCompStr)

                    ' The section modulus of a 12 in. strip (12h²/6) times dblModRuptureStr,
                    ' scaled by 1.6 and dblMaxReinfPercent. It is compared against moments below.
                    ' With h = 10, 0.48 and 0.67: 1.6 × 0.67 × 200 × 0.48 ≈ 102.9.
                    dblShrinkStress = 1.6 * dblMaxReinfPercent * (1 / 6) * 12 * dblTransvDist ^ 2 * dblModRuptureStr

                    'Interior Span
                    i = 0
                    ' Walks from tenth point 0 toward midspan. The demand at each point is the
                    ' Strength moment raised to the smaller of 4/3 of it and dblShrinkStress; for
                    ' example, 60 with 102.9 gives 80. The walk stops at the first point whose
                    ' demand exceeds the capacity, or at point 5.
                    Do Until Max(dblSecForcesStr(0, i, 2, 1), Min(4 / 3 * dblSecForcesStr(0, i, 2, 1), dblShrinkStress)) > dblConcCapacity Or i = 5
                        i = i + 1
                    Loop

                    ' i = 0 means the capacity is already exceeded at the span start, so the ratio
                    ' is 0. Otherwise it interpolates where the demand equals the capacity:
                    ' demands of 70 at point 2 and 90 at point 3 with capacity 80 give 2.5, which
                    ' becomes 0.25.
                    If i = 0 Then
                        dblLongitReinfRatio = 0
                    Else
                        dblLongitReinfRatio = StdFunction.Interpolate(dblConcCapacity, Max(dblSecForcesStr(0, i - 1, 2, 1), Min(4 / 3 * dblSecForcesStr(0, i - 1, 2, 1), dblShrinkStress)), Max(dblSecForcesStr(0, i, 2, 1), Min(4 / 3 * dblSecForcesStr(0, i, 2, 1), dblShrinkStress)), i - 1, i) / 10
                    End If

                    ' dbl_dv is the largest of de − a/2 with a = As·fy/(0.85·f'c·12), 0.9·de, and
                    ' 0.72 times the section depth. It is computed once from k1 and reused for k3.
                    dbl_dv = Max(k1Bar.dbl_de - k1Bar.dblAsProv * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Max(0.9 * k1Bar.dbl_de, 0.72 * dblTransvDist))
                    ' Taking Min lets the longitudinal check only move this cut-off point toward
                    ' the support.
                    dblLongitReinfRatio = Min(dblLongitReinfRatio, GetLongitReinfCheck(MyResistFactors, MyMaterials, MySectionForces, MyVehicleList, dblLongitReinfRatio, k1Bar.dblAsProv, dbl_dv, 0))

                    'Exterior spans
                    i = 0
                    ' Mirrors the walk from tenth point 10 toward midspan. i = 0 yields 1.0;
                    ' otherwise the crossing is interpolated between 10 − i + 1 and 10 − i, so a
                    ' crossing at 7.5 gives 0.75.
                    Do Until Max(dblSecForcesStr(0, 10 - i, 2, 1), Min(4 / 3 * dblSecForcesStr(0, 10 - i, 2, 1), dblShrinkStress)) > dblConcCapacity Or i = 5
                        i = i + 1
                    Loop

                    If i = 0 Then
                        dblAvgStirrup = 1
                    Else
                        dblAvgStirrup = StdFunction.Interpolate(dblConcCapacity, Max(dblSecForcesStr(0, 10 - i + 1, 2, 1), Min(4 / 3 * dblSecForcesStr(0, 10 - i + 1, 2, 1), dblShrinkStress)), Max(dblSecForcesStr(0, 10 - i, 2, 1), Min(4 / 3 * dblSecForcesStr(0, 10 - i, 2, 1), dblShrinkStress)), 10 - i + 1, 10 - i) / 10
                    End If

                    ' Taking Max lets the check only push this point further toward the far end.
                    dblAvgStirrup = Max(dblAvgStirrup, GetLongitReinfCheck(MyResistFactors, MyMaterials, MySectionForces, MyVehicleList, dblAvgStirrup, k1Bar.dblAsProv, dbl_dv, 0))

                    ' dblVsMaxS is the extension past a theoretical cut-off: the largest of k2's
                    ' depth, 15 bar diameters and span / 20. A 120 in. span contributes 6.
                    dblVsMaxS = Max(Max(k2Bar.dbl_de, 15 * BarDiameter(k2Bar.iBarSize)), dblCellSpan / 20)

                    'Determine initial length of negative longitudinal reinforcing
                    If dblSecForcesStr(0, 4, 2, 1) > Max(dblSecForcesStr(0, 5, 2, 1), dblSecForcesStr(0, 6, 2, 1)) Then
                        'First longitudinal bar in interior will be cut off at 0.4 from CL of support Sect. 5.10.3.3.2a
                        dblAvgStirrupInSpan = 0.4
                    Else
                        ' When tenth point 4 does not govern, point 6 gives 0.6 only if it
                        ' strictly exceeds point 5. Ties fall to 0.5.
                        If dblSecForcesStr(0, 6, 2, 1) > dblSecForcesStr(0, 5, 2, 1) Then
                            dblAvgStirrupInSpan = 0.6
                        Else
                            dblAvgStirrupInSpan = 0.5
                        End If
                    End If

                    ' iEndDim is measured back from the tenth-point-10 end to the farther of two
                    ' requirements: the right cut-off plus extension, or the positive-moment point
                    ' plus development length. With L = 130, 0.8, ext 12, 0.5 and ld 30: max(116,
                    ' 95) = 116, giving 14. The result is never negative.
                    k2Bar.iEndDim = Max(0, Floor(dblMemberLength(0) - Max(dblMemberLength(0) * dblAvgStirrup + dblVsMaxS, dblMemberLength(0) * dblAvgStirrupInSpan + GetDevelopmentLength(k2Bar.iBarSize, k2Bar.dblSpacing / 2, dblEdgeBotCover, dblEdgeBotCover + BarDiameter(k2Bar.iBarSize) / 2, MyMaterials))))
                    ' The start-side cut-off is the smaller of L·ratio − ext and L·inSpan − ld,
                    ' held no lower than end cover minus half the wall. Continuing the example
                    ' with a ratio of 0.25: min(20.5, 35) = 20.5, so the length is Ceiling(130 −
                    ' 14 − 20.5) = 96, capped at Floor(10 + 120 + 6 − 2 − 14) = 120.
                    k2Bar.iFullLength = Min(Ceiling(dblMemberLength(0) - k2Bar.iEndDim - Max(dblEndCover - 0.5 * dblExtWallThick, Min(dblMemberLength(0) * dblLongitReinfRatio - dblVsMaxS, dblMemberLength(0) * dblAvgStirrupInSpan - GetDevelopmentLength(k2Bar.iBarSize, k2Bar.dblSpacing / 2, dblEdgeBotCover, dblEdgeBotCover + BarDiameter(k2Bar.iBarSize) / 2, MyMaterials)))), Floor(dblExtWallThick + dblCellSpan + 0.5 * dblIntWallThick - dblEndCover - k2Bar.iEndDim))
            End Select

            ' k3 covers the middle span of three cells. It reuses dblConcCapacity, dblShrinkStress
            ' and dbl_dv, which were set from k1 in the block above because that block also runs
            ' for three cells.
            If intNoOfCells = 3 Then
                k3Bar.iBarSize = Span2FlexReinf.iSizeB
                k3Bar.dblSpacing = Span2FlexReinf.dblSpacing * 2
                k3Bar.dblAsProv = BarArea(k3Bar.iBarSize) * 12 / k3Bar.dblSpacing
                k3Bar.dbl_de = dblSlabThick - dblIntegralWearThick - dblEdgeBotCover - BarDiameter(k3Bar.iBarSize) / 2

                'Interior Span
                i = 0
                ' The same walk as for span 1, on span index 1.
                Do Until Max(dblSecForcesStr(1, i, 2, 1), Min(4 / 3 * dblSecForcesStr(1, i, 2, 1), dblShrinkStress)) > dblConcCapacity Or i = 5
                    i = i + 1
                Loop

                If i = 0 Then
                    dblLongitReinfRatio = 0
                Else
                    dblLongitReinfRatio = StdFunction.Interpolate(dblConcCapacity, Max(dblSecForcesStr(1, i - 1, 2, 1), Min(4 / 3 * dblSecForcesStr(1, i - 1, 2, 1), dblShrinkStress)), Max(dblSecForcesStr(1, i, 2, 1), Min(4 / 3 * dblSecForcesStr(1, i, 2, 1), dblShrinkStress)), i - 1, i) / 10

                End If

                ' k1's AsProv is passed here, together with span index 1.
                dblLongitReinfRatio = Min(dblLongitReinfRatio, GetLongitReinfCheck(MyResistFactors, MyMaterials, MySectionForces, MyVehicleList, dblLongitReinfRatio, k1Bar.dblAsProv, dbl_dv, 1))
                dblVsMaxS = Max(Max(k3Bar.dbl_de, 15 * BarDiameter(k3Bar.iBarSize)), dblCellSpan / 20)
                dblAvgStirrupInSpan = 0.5


                ' The cut-off distance from each end is the smaller of L·ratio − ext and L/2 − ld,
                ' floored and not negative. The bar is then centred: L = 130, ratio 0.3, ext 12
                ' and ld 30 give min(27, 35) = 27 and a length of 130 − 54 = 76.
                k3Bar.iEndDim = Max(0, Floor(Min(dblMemberLength(1) * dblLongitReinfRatio - dblVsMaxS, dblMemberLength(1) * dblAvgStirrupInSpan - GetDevelopmentLength(k3Bar.iBarSize, k3Bar.dblSpacing / 2, dblEdgeBotCover, dblEdgeBotCover + BarDiameter(k3Bar.iBarSize) / 2, MyMaterials))))
                k3Bar.iFullLength = dblMemberLength(1) - 2 * k3Bar.iEndDim
            End If

            ' k6 uses the second size of the interior wall design at doubled spacing, with its
            ' depth measured from the top cover. Its length generalises the k1 formula; for two
            ' cells it equals k1's.
            If intNoOfCells = 2 Or intNoOfCells = 3 Then
                k6Bar.iBarSize = IntWallFlexReinf.iSizeB
                k6Bar.dblSpacing = IntWallFlexReinf.dblSpacing * 2
                k6Bar.dblAsProv = BarArea(k6Bar.iBarSize) * 12 / k6Bar.dblSpacing
                k6Bar.dbl_de = dblSlabThick - dblEdgeTopCover - BarDiameter(k6Bar.iBarSize) / 2
                k6Bar.iFullLength = Floor(dblCellSpan * intNoOfCells + dblIntWallThick * (intNoOfCells - 1) + (dblExtWallThick - dblEndCover) * 2)
            End If

            Select Case intNoOfCells
                Case 2
                    ' k7 uses the first size of the interior wall design at doubled spacing.
                    k7Bar.iBarSize = IntWallFlexReinf.iSizeA
                    k7Bar.dblDiameter = BarDiameter(k7Bar.iBarSize)
                    k7Bar.dblSpacing = IntWallFlexReinf.dblSpacing * 2
                    k7Bar.dblAsProv = BarArea(k7Bar.iBarSize) * 12 / k7Bar.dblSpacing
                    k7Bar.dbl_de = dblSlabThick - dblEdgeTopCover - BarDiameter(k7Bar.iBarSize) / 2

                    'Locate point of zero moment in span
                    dblInflectionPt = 0.5
                    ' Scans span 0 from tenth point 9 back to 5 for the first top entry that is
                    ' zero or above, then interpolates the zero crossing with the next point.
                    ' Entries of 4 at point 7 and −6 at point 8 give 7.4, which becomes 0.74.
                    For intPt As Integer = 9 To 5 Step -1
                        If dblSecForcesStr(0, intPt, 2, 0) >= 0 Then
                            dblInflectionPt = StdFunction.Interpolate(0, dblSecForcesStr(0, intPt, 2, 0), dblSecForcesStr(0, intPt + 1, 2, 0), intPt, intPt + 1) / 10
                            Exit For
                        End If
                    Next

                    ' The 0.5 branch covers both no crossing found and a crossing exactly at 0.5.
                    ' Otherwise the extension is the largest of depth, 12 bar diameters and span /
                    ' 16.
                    If dblInflectionPt = 0.5 Then
                        'Full length rebar
                        k7Bar.iEndDim = Ceiling(0.5 * dblCellSpan + 0.5 * dblIntWallThick + 0.65 * GetDevelopmentLength(k7Bar.iBarSize, k7Bar.dblSpacing / 2, dblSlabThick - dblEdgeTopCover - BarDiameter(k7Bar.iBarSize), dblEdgeTopCover + BarDiameter(k7Bar.iBarSize) / 2, MyMaterials))
                    Else
                        dblVsMaxS = Max(Max(k7Bar.dbl_de, 12 * BarDiameter(k7Bar.iBarSize)), 0.0625 * dblCellSpan)
                        k7Bar.iEndDim = Ceiling(dblMemberLength(0) * (1 - dblInflectionPt) + dblVsMaxS)
                    End If

                    'Bar termination length must be greater than critical distance determined by negative moment capacity
                    k7Bar.iEndDim = Max(k7Bar.iEndDim, Ceiling(dblMemberLength(0) * (1 - dblCritPtIntWallLt) + GetDevelopmentLength(k7Bar.iBarSize, k7Bar.dblSpacing / 2, dblSlabThick - dblEdgeTopCover - BarDiameter(k7Bar.iBarSize), dblEdgeTopCover + BarDiameter(k7Bar.iBarSize) / 2, MyMaterials)))
                    ' The two-cell bar is symmetric about the interior wall, so its full length is
                    ' twice the one-side distance.
                    k7Bar.iFullLength = 2 * k7Bar.iEndDim

                Case 3
                    ' For three cells the left side comes from span 0, as in the two-cell case,
                    ' and the right side from span 1.
                    k7Bar.iBarSize = IntWallFlexReinf.iSizeA
                    k7Bar.dblDiameter = BarDiameter(k7Bar.iBarSize)
                    k7Bar.dblSpacing = IntWallFlexReinf.dblSpacing * 2
                    k7Bar.dblAsProv = BarArea(k7Bar.iBarSize) * 12 / k7Bar.dblSpacing
                    k7Bar.dbl_de = dblSlabThick - dblEdgeTopCover - BarDiameter(k7Bar.iBarSize) / 2

                    'Locate point of zero moment in exterior span
                    dblInflectionPt = 0.5
                    For intPt As Integer = 9 To 5 Step -1
                        If dblSecForcesStr(0, intPt, 2, 0) >= 0 Then
                            dblInflectionPt = StdFunction.Interpolate(0, dblSecForcesStr(0, intPt, 2, 0), dblSecForcesStr(0, intPt + 1, 2, 0), intPt, intPt + 1) / 10
                            Exit For
                        End If
                    Next

                    If dblInflectionPt = 0.5 Then
                        'Full length rebar
                        k7Bar.iEndDim = Ceiling(0.5 * dblCellSpan + 0.5 * dblIntWallThick + 0.65 * GetDevelopmentLength(k7Bar.iBarSize, k7Bar.dblSpacing / 2, dblSlabThick - dblEdgeTopCover - BarDiameter(k7Bar.iBarSize), dblEdgeTopCover + BarDiameter(k7Bar.iBarSize) / 2, MyMaterials))
                    Else
                        dblVsMaxS = Max(Max(k7Bar.dbl_de, 12 * BarDiameter(k7Bar.iBarSize)), 0.0625 * dblCellSpan)
                        k7Bar.iEndDim = Ceiling(dblMemberLength(0) * (1 - dblInflectionPt) + dblVsMaxS)

                    End If

                    'Bar termination length must be greater than critical distance determined by negative moment capacity
                    k7Bar.iEndDim = Max(k7Bar.iEndDim, Ceiling(dblMemberLength(0) * (1 - dblCritPtIntWallLt) + GetDevelopmentLength(k7Bar.iBarSize, k7Bar.dblSpacing / 2, dblSlabThick - dblEdgeTopCover - BarDiameter(k7Bar.iBarSize), dblEdgeTopCover + BarDiameter(k7Bar.iBarSize) / 2, MyMaterials)))

                    'Locate point of zero moment in interior span
                    dblInflectionPt = 0.5
                    ' Scans span 1 forward from tenth point 1 to 5 for the first top entry that is
                    ' zero or above, interpolating the crossing with the previous point. The
                    ' result is a fraction measured from the interior wall end of span 1.
                    For intPt As Integer = 1 To 5
                        If dblSecForcesStr(1, intPt, 2, 0) >= 0 Then
                            dblInflectionPt = StdFunction.Interpolate(0, dblSecForcesStr(1, intPt - 1, 2, 0), dblSecForcesStr(1, intPt, 2, 0), intPt - 1, intPt) / 10
                            Exit For
                        End If
                    Next

                    ' The full length is the left distance plus the right-side distance, computed
                    ' as in the two-cell case but with L1 and the right critical point.
                    If dblInflectionPt = 0.5 Then
                        k7Bar.iFullLength = k7Bar.iEndDim + Ceiling(0.5 * dblCellSpan + 0.5 * dblIntWallThick + 0.65 * GetDevelopmentLength(k7Bar.iBarSize, k7Bar.dblSpacing / 2, dblSlabThick - dblEdgeTopCover - BarDiameter(k7Bar.iBarSize), dblEdgeTopCover + BarDiameter(k7Bar.iBarSize) / 2, MyMaterials))
                    Else
                        dblVsMaxS = Max(Max(k7Bar.dbl_de, 12 * BarDiameter(k7Bar.iBarSize)), 0.0625 * dblCellSpan)
                        k7Bar.iFullLength = k7Bar.iEndDim + Ceiling(dblMemberLength(1) * dblInflectionPt + dblVsMaxS)
                    End If

                    'Bar termination length must be greater than critical distance determined by negative moment capacity

                    k7Bar.iFullLength = Max(k7Bar.iFullLength, k7Bar.iEndDim + Ceiling(dblMemberLength(1) * dblCritPtIntWallRt + GetDevelopmentLength(k7Bar.iBarSize, k7Bar.dblSpacing / 2, dblSlabThick - dblEdgeTopCover - BarDiameter(k7Bar.iBarSize), dblEdgeTopCover + BarDiameter(k7Bar.iBarSize) / 2, MyMaterials)))

            End Select
        End If

        ' dblReqdSlabThick may exceed dblMaxMembThick when the loop ended through Exit Do. The k2
        ' to k7 records are empty whenever the thickness changed.
        GetSlabDesign = New cls_SlabDesign
        GetSlabDesign.ExtWallFlexReinf = ExtWallFlexReinf
        GetSlabDesign.Span1FlexReinf = Span1FlexReinf
        GetSlabDesign.IntWallFlexReinf = IntWallFlexReinf
        GetSlabDesign.Span2FlexReinf = Span2FlexReinf

        GetSlabDesign.dblReqdSlabThick = dblSlabThick

        GetSlabDesign.dblCritPtExtWall = dblCritPtExtWall

        GetSlabDesign.k1Bar = k1Bar
        GetSlabDesign.k2Bar = k2Bar
        GetSlabDesign.k3Bar = k3Bar
        GetSlabDesign.k6Bar = k6Bar
        GetSlabDesign.k7Bar = k7Bar
        GetSlabDesign.strReport = strReport

    End Function


End Module
