' Checks an exterior wall's reinforcement against section forces from an earlier analysis and
' returns a cls_DesignCheck with a full report, a log of failures only, and a pass flag. Forces
' are gathered at three wall sections: top and bottom at critical points, and mid-height at
' station 5. Each set is amplified and passed to a combined compression-and-flexure check. Shear
' is then checked near the top and bottom, reusing the depth and steel area set for the top and
' bottom column checks, so those must be filled first. Last, required bar leg and full lengths are
' compared with provided ones; the function reads a global vehicle list and can write a1.iNumber.
Partial Module DesignCheck

    ''' <summary>
    ''' Of the load factors, only dblExposureFactorWalls is read, and MyStructAnalysis supplies
    ''' member lengths and is handed to FindCritPt. Failing checks do not stop the function: each
    ''' failure appends text to the failure log and clears the pass flag, and every later check
    ''' still runs. The only write outside local state is MyReinfTable.a1.iNumber in the last-space
    ''' check near the end, so callers that reuse the table see that change.
    ''' </summary>
    Public Function GetExtWallDesignCheck(ByVal MyGeometry As cls_Geometry, ByVal MyStructAnalysis As cls_StructAnalysis, _
                                          ByVal MySectionForces As cls_SectionForces, _
                                          ByVal MyResistFactors As cls_ResistFactors, ByVal MyMaterials As cls_Materials, _
                                          ByVal MyConcreteCover As cls_ConcreteCover, _
                                          ByVal MyLoadFactors As cls_LoadFactors, _
                                          ByVal MyReinfTable As cls_ReinfTable, _
                                          ByVal MyCulvOptions As cls_CulvOptions) As cls_DesignCheck

        ' Created only at the very end, once all three report strings and the pass flag are
        ' complete.
        Dim MyExtWallDesignCheck As cls_DesignCheck
        Dim MyStdFun As New StdFun
        ' Top-of-wall section properties. Besides the column check, the top shear check reads
        ' dbl_dTens and dblAsTens from it, so it must be filled before that step.
        Dim MyColumnDesign As New cls_ColumnProperties
        ' Mid-height section properties. Here the a1 bars are the tension steel, the reverse of
        ' the top and bottom sections.
        Dim MyColumnDesign2 As New cls_ColumnProperties
        ' Bottom-of-wall section properties. The bottom shear check reuses its dbl_dTens and
        ' dblAsTens in the same way the top shear check reuses MyColumnDesign.
        Dim MyColumnDesign3 As New cls_ColumnProperties
        ' These three start as fresh instances. If iNoOfCells is not 1, 2 or 3, no Select Case
        ' branch assigns them, and the report reads strReport and bIsDesignAdequate from these
        ' defaults.
        Dim MyColumnDesignCheck1 As New cls_DesignCheck
        Dim MyColumnDesignCheck2 As New cls_DesignCheck
        Dim MyColumnDesignCheck3 As New cls_DesignCheck
        Dim MyShearDesignCheck As New cls_DesignCheck
        ' dblCritPt is reused with several meanings. First it is a fraction along the wall for the
        ' top, bottom and shear sections. Later it is a fraction of the floor member and then of
        ' member 0 in the detailing checks.
        Dim dblCritPt As Double, dblDistFromSoffit As Double
        Dim dblCritPtTopFlex As Double, dblCritPtBtmFlex As Double
        ' Rows are load cases. Column 0 comes from force component 0 and column 1 from component
        ' 2; the shear report labels component 0 as Pu and component 2 as Mu. Rows 0 to 5 come
        ' from the Str1 a/b/c tables and rows 6 to 11 from Str2 a/b/c.
        Dim TheCombinedForcesStr1(11, 1) As Double
        ' Service arrays have six rows, but only rows 0 to 2 are filled, one per Ser1 a/b/c table.
        ' Rows 3 to 5 stay zero.
        Dim TheCombinedForcesSer1(5, 1) As Double
        Dim TheCombinedForcesStr1b(11, 1) As Double
        Dim TheCombinedForcesSer1b(5, 1) As Double
        Dim TheCombinedForcesStr1c(11, 1) As Double
        Dim TheCombinedForcesSer1c(5, 1) As Double
        Dim dblShearVert As Double
        Dim dblShearMoment As Double
        Dim dblShearAxial As Double
        Dim dblShearVertBtm As Double
        Dim dblShearMomentBtm As Double
        Dim dblShearAxialBtm As Double
        Dim dblDevLength As Double
        Dim dblCritPt2 As Double
        Dim dblEmbedDist As Double
        ' This is the last row index used, not a count. It is 5 (rows 0 to 5) without live load
        ' and 11 (rows 0 to 11) with it. The same value bounds the amplification loops and is
        ' passed to GetColumnDesignCheck.
        Dim iNoOfMemb As Integer
        ' Required and provided leg and full lengths are held as Integers. Values from Math.Floor
        ' and Math.Ceiling are Doubles and are converted on assignment, so comparisons with the
        ' provided table lengths are whole-number comparisons.
        Dim iReqHorizLegLength As Integer, iReqVertLegLength As Integer
        Dim iReqFullLength As Integer
        Dim iCurrentHorizLeg As Integer, iCurrentVertLeg As Integer
        Dim iCurrentFullLength As Integer
        ' Required last space of the a1 bars along the barrel, compared later against the table's
        ' own dblLastSpace.
        Dim dblLastSpace As Double
        Dim iSigma As Integer
        Dim bLL_Present As Boolean 'bLL_Present means Live Load is Present

        ' Starts True and is only ever set False. One failing sub-check makes the whole result
        ' inadequate.
        Dim bIsDesignCheckOK As Boolean = True

        ' Full narrative report: headers, critical points, sub-check reports, and every length
        ' comparison, pass or fail.
        Dim strErrorLog As String
        ' Collects only failure sections, each with a header, for strNonCompliantLog.
        Dim strErrLogPart2 As String = ""
        ' Collects detailing failures separately. They are folded into strErrLogPart2 under one
        ' header at the end, and only if any exist.
        Dim strErrLog_RebarDimensions As String = ""

        Const dblWidth As Double = 12.0 'For Design of Longitudinal Wall Reinforcing, use 12 in. wide strip

        'Define key dimensions
        Dim dblTD As Double 'Top Slab Thickness
        ' dblTD and dblBD are passed to FindCritPt for the top and bottom wall sections. They also
        ' set the haunch and trough thresholds in the corner-bar checks.
        Dim dblBD As Double 'Bottom Slab Thickness
        ' Example: a wall thickness of 12 gives 0.6 + 0.36 = 0.96, which is raised to 1.0. A
        ' thickness of 16 gives 0.6 + 0.48 = 1.08. Any thickness up to about 13.3 yields exactly
        ' 1.0.
        Dim dblExtWallThickForExpFactor As Double

        ' Net top thickness excludes the integral wearing thickness. Example: slab 14 with wearing
        ' 1 gives dblTD = 13.
        dblTD = MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick
        ' Net bottom thickness excludes the mud mat thickness, in the same way dblTD excludes the
        ' wearing thickness.
        dblBD = MyGeometry.dblFloorThick - MyGeometry.dblMudMatThick
        dblExtWallThickForExpFactor = Math.Max(0.6 + 0.03 * MyGeometry.dblExtWallThick, 1.0)

        ' Live-load rows are added only if some vehicle in the global list is a live-load item
        ' that is not a code vehicle. An empty list leaves 5 rows of strength cases.
        bLL_Present = False 'Preset to false, search for the conditions if true
        iNoOfMemb = 5
        ' The list items are late-bound Objects, so bIsLiveLoadItem and bIsCodeVehicle must exist
        ' on them at run time. The first qualifying vehicle sets both values and ends the loop.
        For Each MyVehicle As Object In frm_01_MainAppForm.TheCulvert.VehicleList
            If MyVehicle.bIsLiveLoadItem = True And MyVehicle.bIsCodeVehicle = False Then
                bLL_Present = True
                iNoOfMemb = 11
                Exit For
            End If
        Next

        'Step 1 - Flexural Design
        'Longitudinal Wall Reinforcing - Exterior Walls

        'Flexure - Top of Wall
        dblCritPt = MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblTD, 0.0, "Ext Wall - Top - Flexure")
        ' Saved because dblCritPt is overwritten by the bottom search before the top critical
        ' point is written to the report.
        dblCritPtTopFlex = dblCritPt

        ' The critical point is a fraction of the wall, and force tables hold stations at tenths.
        ' Example: dblCritPt = 0.137 gives stations Floor(1.37) = 1 and Ceiling(1.37) = 2, at
        ' positions 0.1 and 0.2. Values are interpolated between them. The subscripts are member
        ' iNoOfCells, station, force component, member end. Component 0 is negated before storing.
        TheCombinedForcesStr1(0, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 0), _
                                        MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 0))
        ' The moment uses component 2 at end 1 and is clamped to zero or more. A negative
        ' interpolated moment enters the column check as 0.
        TheCombinedForcesStr1(0, 1) = Math.Max(MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 2, 1), _
                                        MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 2, 1)), 0.0)
        ' The odd row of each pair takes component 0 from end 1 instead of end 0, and copies its
        ' moment from the even row. Each load case becomes two rows with the same moment and two
        ' axial values.
        TheCombinedForcesStr1(1, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 1), _
                                        MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 1))
        TheCombinedForcesStr1(1, 1) = TheCombinedForcesStr1(0, 1)
        TheCombinedForcesStr1(2, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 0), _
                                        MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 0))
        TheCombinedForcesStr1(2, 1) = Math.Max(MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 2, 1), _
                                        MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 2, 1)), 0.0)
        TheCombinedForcesStr1(3, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 1), _
                                        MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 1))
        TheCombinedForcesStr1(3, 1) = TheCombinedForcesStr1(2, 1)
        TheCombinedForcesStr1(4, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 0), _
                                        MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 0))
        TheCombinedForcesStr1(4, 1) = Math.Max(MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 2, 1), _
                                        MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 2, 1)), 0.0)
        TheCombinedForcesStr1(5, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 1), _
                                        MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 1))
        TheCombinedForcesStr1(5, 1) = TheCombinedForcesStr1(4, 1)
        ' Service rows use component 0 from end 1 only, one row per Ser1 table, with the same
        ' non-negative moment clamp as the strength rows.
        TheCombinedForcesSer1(0, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesSer1a(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 1), _
                                        MySectionForces.dblSecForcesSer1a(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 1))
        TheCombinedForcesSer1(0, 1) = Math.Max(MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesSer1a(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 2, 1), _
                                        MySectionForces.dblSecForcesSer1a(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 2, 1)), 0.0)
        TheCombinedForcesSer1(1, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesSer1b(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 1), _
                                        MySectionForces.dblSecForcesSer1b(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 1))
        TheCombinedForcesSer1(1, 1) = Math.Max(MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesSer1b(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 2, 1), _
                                        MySectionForces.dblSecForcesSer1b(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 2, 1)), 0.0)
        TheCombinedForcesSer1(2, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesSer1c(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 1), _
                                        MySectionForces.dblSecForcesSer1c(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 1))
        TheCombinedForcesSer1(2, 1) = Math.Max(MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesSer1c(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 2, 1), _
                                        MySectionForces.dblSecForcesSer1c(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 2, 1)), 0.0)

        ' Rows 6 to 11 repeat the strength pattern with the Str2 a/b/c tables. Without live load
        ' they stay zero and lie beyond iNoOfMemb = 5, so they are neither amplified nor passed as
        ' used rows.
        If bLL_Present = True Then
            TheCombinedForcesStr1(6, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                            MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 0), _
                                            MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 0))
            TheCombinedForcesStr1(6, 1) = Math.Max(MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                            MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 2, 1), _
                                            MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 2, 1)), 0.0)
            TheCombinedForcesStr1(7, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                            MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 1), _
                                            MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 1))
            TheCombinedForcesStr1(7, 1) = TheCombinedForcesStr1(6, 1)
            TheCombinedForcesStr1(8, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                            MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 0), _
                                            MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 0))
            TheCombinedForcesStr1(8, 1) = Math.Max(MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                            MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 2, 1), _
                                            MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 2, 1)), 0.0)
            TheCombinedForcesStr1(9, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                            MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 1), _
                                            MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 1))
            TheCombinedForcesStr1(9, 1) = TheCombinedForcesStr1(8, 1)
            TheCombinedForcesStr1(10, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                            MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 0), _
                                            MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 0))
            TheCombinedForcesStr1(10, 1) = Math.Max(MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                            MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 2, 1), _
                                            MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 2, 1)), 0.0)
            TheCombinedForcesStr1(11, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                            MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 1), _
                                            MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 1))
            TheCombinedForcesStr1(11, 1) = TheCombinedForcesStr1(10, 1)
        End If

        'Amplify the moments due to slender wall effects
        For iSigma = 0 To iNoOfMemb
            ' Each moment is raised to at least axial times the expansion factor. Example: axial
            ' 20, moment 15, factor 1.08 gives max(15, 21.6) = 21.6. With factor 1.0 and axial 10,
            ' a moment of 12 stays 12. Service rows are not amplified.
            TheCombinedForcesStr1(iSigma, 1) = Math.Max(TheCombinedForcesStr1(iSigma, 1), TheCombinedForcesStr1(iSigma, 0) * dblExtWallThickForExpFactor)
        Next

        'Flexure - Mid-Height of Wall
        TheCombinedForcesStr1b(0, 0) = -MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells, 5, 0, 0)
        ' Mid-height reads station 5 directly with no interpolation, which matches the fixed 0.500
        ' point in the report. Unlike the top block, the moment here is component 2 at end 0,
        ' negated, then clamped to zero or more.
        TheCombinedForcesStr1b(0, 1) = Math.Max(-MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells, 5, 2, 0), 0.0)
        TheCombinedForcesStr1b(1, 0) = -MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells, 5, 0, 1)
        TheCombinedForcesStr1b(1, 1) = TheCombinedForcesStr1b(0, 1)
        TheCombinedForcesStr1b(2, 0) = -MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells, 5, 0, 0)
        TheCombinedForcesStr1b(2, 1) = Math.Max(-MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells, 5, 2, 0), 0.0)
        TheCombinedForcesStr1b(3, 0) = -MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells, 5, 0, 1)
        TheCombinedForcesStr1b(3, 1) = TheCombinedForcesStr1b(2, 1)
        TheCombinedForcesStr1b(4, 0) = -MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells, 5, 0, 0)
        TheCombinedForcesStr1b(4, 1) = Math.Max(-MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells, 5, 2, 0), 0.0)
        TheCombinedForcesStr1b(5, 0) = -MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells, 5, 0, 1)
        TheCombinedForcesStr1b(5, 1) = TheCombinedForcesStr1b(4, 1)
        ' Service rows at mid-height take component 0 from end 1 and component 2 from end 0,
        ' negated and clamped, one row per Ser1 table.
        TheCombinedForcesSer1b(0, 0) = -MySectionForces.dblSecForcesSer1a(MyGeometry.iNoOfCells, 5, 0, 1)
        TheCombinedForcesSer1b(0, 1) = Math.Max(-MySectionForces.dblSecForcesSer1a(MyGeometry.iNoOfCells, 5, 2, 0), 0.0)
        TheCombinedForcesSer1b(1, 0) = -MySectionForces.dblSecForcesSer1b(MyGeometry.iNoOfCells, 5, 0, 1)
        TheCombinedForcesSer1b(1, 1) = Math.Max(-MySectionForces.dblSecForcesSer1b(MyGeometry.iNoOfCells, 5, 2, 0), 0.0)
        TheCombinedForcesSer1b(2, 0) = -MySectionForces.dblSecForcesSer1c(MyGeometry.iNoOfCells, 5, 0, 1)
        TheCombinedForcesSer1b(2, 1) = Math.Max(-MySectionForces.dblSecForcesSer1c(MyGeometry.iNoOfCells, 5, 2, 0), 0.0)

        If bLL_Present = True Then
            ' The live-load rows follow the same station-5 pattern, using the Str2 tables.
            TheCombinedForcesStr1b(6, 0) = -MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells, 5, 0, 0)
            TheCombinedForcesStr1b(6, 1) = Math.Max(-MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells, 5, 2, 0), 0.0)
            TheCombinedForcesStr1b(7, 0) = -MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells, 5, 0, 1)
            TheCombinedForcesStr1b(7, 1) = TheCombinedForcesStr1b(6, 1)
            TheCombinedForcesStr1b(8, 0) = -MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells, 5, 0, 0)
            TheCombinedForcesStr1b(8, 1) = Math.Max(-MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells, 5, 2, 0), 0.0)
            TheCombinedForcesStr1b(9, 0) = -MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells, 5, 0, 1)
            TheCombinedForcesStr1b(9, 1) = TheCombinedForcesStr1b(8, 1)
            TheCombinedForcesStr1b(10, 0) = -MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells, 5, 0, 0)
            TheCombinedForcesStr1b(10, 1) = Math.Max(-MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells, 5, 2, 0), 0.0)
            TheCombinedForcesStr1b(11, 0) = -MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells, 5, 0, 1)
            TheCombinedForcesStr1b(11, 1) = TheCombinedForcesStr1b(10, 1)
        End If

        'Amplify the moments due to slender wall effects
        For iSigma = 0 To iNoOfMemb
            ' Same amplification rule as the top section, applied to the mid-height rows 0 to
            ' iNoOfMemb.
            TheCombinedForcesStr1b(iSigma, 1) = Math.Max(TheCombinedForcesStr1b(iSigma, 1), TheCombinedForcesStr1b(iSigma, 0) * dblExtWallThickForExpFactor)
        Next

        'Flexure - Bottom of Wall
        dblCritPt = MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblBD, 0.0, "Ext Wall - Btm - Flexure")
        ' Kept for the bottom report line. The bottom block then repeats the top block's
        ' interpolation and clamping exactly, with dblBD in place of dblTD.
        dblCritPtBtmFlex = dblCritPt

        ' Same row layout as the top section: even rows take axial from end 0, odd rows from end
        ' 1, and both share the end-1 moment.
        TheCombinedForcesStr1c(0, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 0), _
                                        MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 0))
        TheCombinedForcesStr1c(0, 1) = Math.Max(MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 2, 1), _
                                        MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 2, 1)), 0.0)
        TheCombinedForcesStr1c(1, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 1), _
                                        MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 1))
        TheCombinedForcesStr1c(1, 1) = TheCombinedForcesStr1c(0, 1)
        TheCombinedForcesStr1c(2, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 0), _
                                        MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 0))
        TheCombinedForcesStr1c(2, 1) = Math.Max(MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 2, 1), _
                                        MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 2, 1)), 0.0)
        TheCombinedForcesStr1c(3, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 1), _
                                        MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 1))
        TheCombinedForcesStr1c(3, 1) = TheCombinedForcesStr1c(2, 1)
        TheCombinedForcesStr1c(4, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 0), _
                                        MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 0))
        TheCombinedForcesStr1c(4, 1) = Math.Max(MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 2, 1), _
                                        MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 2, 1)), 0.0)
        TheCombinedForcesStr1c(5, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 1), _
                                        MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 1))
        TheCombinedForcesStr1c(5, 1) = TheCombinedForcesStr1c(4, 1)
        ' Bottom service rows follow the top service pattern at the bottom critical point.
        TheCombinedForcesSer1c(0, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesSer1a(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 1), _
                                        MySectionForces.dblSecForcesSer1a(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 1))
        TheCombinedForcesSer1c(0, 1) = Math.Max(MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesSer1a(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 2, 1), _
                                        MySectionForces.dblSecForcesSer1a(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 2, 1)), 0.0)
        TheCombinedForcesSer1c(1, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesSer1b(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 1), _
                                        MySectionForces.dblSecForcesSer1b(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 1))
        TheCombinedForcesSer1c(1, 1) = Math.Max(MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesSer1b(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 2, 1), _
                                        MySectionForces.dblSecForcesSer1b(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 2, 1)), 0.0)
        TheCombinedForcesSer1c(2, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesSer1c(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 1), _
                                        MySectionForces.dblSecForcesSer1c(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 1))
        TheCombinedForcesSer1c(2, 1) = Math.Max(MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesSer1c(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 2, 1), _
                                        MySectionForces.dblSecForcesSer1c(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 2, 1)), 0.0)

        If bLL_Present = True Then
            ' Bottom live-load rows 6 to 11 come from the Str2 tables, as at the top.
            TheCombinedForcesStr1c(6, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                            MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 0), _
                                            MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 0))
            TheCombinedForcesStr1c(6, 1) = Math.Max(MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                            MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 2, 1), _
                                            MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 2, 1)), 0.0)
            TheCombinedForcesStr1c(7, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                            MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 1), _
                                            MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 1))
            TheCombinedForcesStr1c(7, 1) = TheCombinedForcesStr1c(6, 1)
            TheCombinedForcesStr1c(8, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                            MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 0), _
                                            MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 0))
            TheCombinedForcesStr1c(8, 1) = Math.Max(MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                            MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 2, 1), _
                                            MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 2, 1)), 0.0)
            TheCombinedForcesStr1c(9, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                            MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 1), _
                                            MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 1))
            TheCombinedForcesStr1c(9, 1) = TheCombinedForcesStr1c(8, 1)
            TheCombinedForcesStr1c(10, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                            MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 0), _
                                            MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 0))
            TheCombinedForcesStr1c(10, 1) = Math.Max(MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                            MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 2, 1), _
                                            MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 2, 1)), 0.0)
            TheCombinedForcesStr1c(11, 0) = -MyStdFun.Interpolate(dblCritPt, Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                            MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 1), _
                                            MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 1))
            TheCombinedForcesStr1c(11, 1) = TheCombinedForcesStr1c(10, 1)
        End If

        'Amplify the moments due to slender wall effects
        For iSigma = 0 To iNoOfMemb
            ' Bottom rows get the same axial-times-factor floor on moment.
            TheCombinedForcesStr1c(iSigma, 1) = Math.Max(TheCombinedForcesStr1c(iSigma, 1), TheCombinedForcesStr1c(iSigma, 0) * dblExtWallThickForExpFactor)
        Next

        ' The full report starts here. Every section below appends to it in the order the checks
        ' run.
        strErrorLog = "***************************************" & vbCrLf
        strErrorLog = strErrorLog & "*** Exterior Wall Reinforcing Check ***" & vbCrLf
        strErrorLog = strErrorLog & "***************************************" & vbCrLf & vbCrLf

        'Step 2 - Check Design for Combined Compression and Flexure
        strErrorLog = strErrorLog & "*** Check Column Design at Top of Wall ***" & vbCrLf & vbCrLf
        ' Top section. One cell uses k2 as tension steel; two or three cells use k4. Both use a1
        ' as compression steel. Example: thickness 12, typical cover 2, and a tension bar diameter
        ' of 0.625 give dbl_dTens = 12 - 2 - 0.3125 = 9.6875. dbl_dComp is cover plus half the
        ' compression bar diameter.
        Select Case MyGeometry.iNoOfCells
            Case 1
                With MyColumnDesign
                    .dblSecHeight = MyGeometry.dblExtWallThick
                    .dblSecWidth = dblWidth
                    .dblAsTens = MyReinfTable.k2.dblAsProv
                    .dblAsComp = MyReinfTable.a1.dblAsProv
                    .dbl_dTens = MyGeometry.dblExtWallThick - MyConcreteCover.dblEdgeClTypical - ConcreteDesign.BarDiameter(MyReinfTable.k2.iBarSize) / 2.0
                    .dbl_dComp = MyConcreteCover.dblEdgeClTypical + ConcreteDesign.BarDiameter(MyReinfTable.a1.iBarSize) / 2.0
                End With
                ' The column check receives only rows 0 to iNoOfMemb of the combined-force arrays,
                ' the wall exposure factor, and the tension bar spacing. The reinforcement
                ' description and critical point are logged after the call but before its report.
                MyColumnDesignCheck1 = GetColumnDesignCheck(MyResistFactors, MyMaterials, MyCulvOptions, MyColumnDesign, TheCombinedForcesStr1, TheCombinedForcesSer1, iNoOfMemb, MyLoadFactors.dblExposureFactorWalls, MyReinfTable.k2.dblSpacing)
            Case 2, 3
                With MyColumnDesign
                    .dblSecHeight = MyGeometry.dblExtWallThick
                    .dblSecWidth = dblWidth
                    .dblAsTens = MyReinfTable.k4.dblAsProv
                    .dblAsComp = MyReinfTable.a1.dblAsProv
                    .dbl_dTens = MyGeometry.dblExtWallThick - MyConcreteCover.dblEdgeClTypical - ConcreteDesign.BarDiameter(MyReinfTable.k4.iBarSize) / 2.0
                    .dbl_dComp = MyConcreteCover.dblEdgeClTypical + ConcreteDesign.BarDiameter(MyReinfTable.a1.iBarSize) / 2.0
                End With
                MyColumnDesignCheck1 = GetColumnDesignCheck(MyResistFactors, MyMaterials, MyCulvOptions, MyColumnDesign, TheCombinedForcesStr1, TheCombinedForcesSer1, iNoOfMemb, MyLoadFactors.dblExposureFactorWalls, MyReinfTable.k4.dblSpacing)
        End Select
        ' The saved dblCritPtTopFlex is formatted to three decimals. dblCritPt itself now holds
        ' the bottom critical point.
        strErrorLog = strErrorLog & "--> Critical section is at " & dblCritPtTopFlex.ToString("0.000") & " point." & vbCrLf
        Select Case MyGeometry.iNoOfCells
            Case 1
                ' The report names the tension bar as the outside face and a1 as the inside face,
                ' with spacings to one decimal.
                strErrorLog = strErrorLog & "Provided reinforcing is #" & CStr(MyReinfTable.k2.iBarSize) & " @ " & MyReinfTable.k2.dblSpacing.ToString("0.0") & " in. for outside face and #" & CStr(MyReinfTable.a1.iBarSize) & " @ " & MyReinfTable.a1.dblSpacing.ToString("0.0") & " in." & vbCrLf & "for inside face." & vbCrLf & vbCrLf
            Case 2, 3
                strErrorLog = strErrorLog & "Provided reinforcing is #" & CStr(MyReinfTable.k4.iBarSize) & " @ " & MyReinfTable.k4.dblSpacing.ToString("0.0") & " in. for outside face and #" & CStr(MyReinfTable.a1.iBarSize) & " @ " & MyReinfTable.a1.dblSpacing.ToString("0.0") & " in." & vbCrLf & "for inside face." & vbCrLf & vbCrLf
        End Select
        strErrorLog = strErrorLog & MyColumnDesignCheck1.strReport
        ' A failure adds a titled block to the failure log with the sub-check's own non-compliance
        ' text and clears the overall flag. The full report already holds the sub-check's report
        ' either way.
        If MyColumnDesignCheck1.bIsDesignAdequate = False Then
            strErrLogPart2 = strErrLogPart2 & "*** Column Design at Top of Exterior Wall ***" & vbCrLf
            strErrLogPart2 = strErrLogPart2 & MyColumnDesignCheck1.strNonCompliantLog & vbCrLf
            bIsDesignCheckOK = False
        End If

        ' Mid-height section. The roles are reversed: a1 is tension steel with its stored
        ' effective depth dbl_de, and m2 (one cell) or m4 (two or three cells) is compression
        ' steel.
        strErrorLog = strErrorLog & "*** Check Column Design at Mid-Height of Wall ***" & vbCrLf & vbCrLf
        Select Case MyGeometry.iNoOfCells
            Case 1
                With MyColumnDesign2
                    .dblSecHeight = MyGeometry.dblExtWallThick
                    .dblSecWidth = dblWidth
                    .dblAsTens = MyReinfTable.a1.dblAsProv
                    .dblAsComp = MyReinfTable.m2.dblAsProv
                    .dbl_dTens = MyReinfTable.a1.dbl_de
                    .dbl_dComp = MyConcreteCover.dblEdgeClTypical + ConcreteDesign.BarDiameter(MyReinfTable.m2.iBarSize) / 2.0
                End With
            Case 2, 3
                With MyColumnDesign2
                    .dblSecHeight = MyGeometry.dblExtWallThick
                    .dblSecWidth = dblWidth
                    .dblAsTens = MyReinfTable.a1.dblAsProv
                    .dblAsComp = MyReinfTable.m4.dblAsProv
                    .dbl_dTens = MyReinfTable.a1.dbl_de
                    .dbl_dComp = MyConcreteCover.dblEdgeClTypical + ConcreteDesign.BarDiameter(MyReinfTable.m4.iBarSize) / 2.0
                End With
        End Select
        ' Called outside the Select Case, so it runs for every cell count. For counts other than 1
        ' to 3, MyColumnDesign2 keeps its default properties. The a1 spacing is passed as the
        ' tension spacing.
        MyColumnDesignCheck2 = GetColumnDesignCheck(MyResistFactors, MyMaterials, MyCulvOptions, MyColumnDesign2, TheCombinedForcesStr1b, TheCombinedForcesSer1b, iNoOfMemb, MyLoadFactors.dblExposureFactorWalls, MyReinfTable.a1.dblSpacing)

        ' The mid-height critical point is fixed text because the forces were read at station 5,
        ' not interpolated.
        strErrorLog = strErrorLog & "--> Critical section is at 0.500 point." & vbCrLf
        Select Case MyGeometry.iNoOfCells
            Case 1
                strErrorLog = strErrorLog & "Provided reinforcing is #" & CStr(MyReinfTable.m2.iBarSize) & " @ " & MyReinfTable.m2.dblSpacing.ToString("0.0") & " in. for outside face and #" & CStr(MyReinfTable.a1.iBarSize) & " @ " & MyReinfTable.a1.dblSpacing.ToString("0.0") & " in." & vbCrLf & "for inside face." & vbCrLf & vbCrLf
            Case 2, 3
                strErrorLog = strErrorLog & "Provided reinforcing is #" & CStr(MyReinfTable.m4.iBarSize) & " @ " & MyReinfTable.m4.dblSpacing.ToString("0.0") & " in. for outside face and #" & CStr(MyReinfTable.a1.iBarSize) & " @ " & MyReinfTable.a1.dblSpacing.ToString("0.0") & " in." & vbCrLf & "for inside face." & vbCrLf & vbCrLf
        End Select
        strErrorLog = strErrorLog & MyColumnDesignCheck2.strReport
        If MyColumnDesignCheck2.bIsDesignAdequate = False Then
            strErrLogPart2 = strErrLogPart2 & "*** Column Design at Mid-Height of Exterior Wall ***" & vbCrLf
            strErrLogPart2 = strErrLogPart2 & MyColumnDesignCheck2.strNonCompliantLog & vbCrLf
            bIsDesignCheckOK = False
        End If

        ' Bottom section. Tension steel is m2 (one cell) or m4 (two or three cells), with depth
        ' measured from the outer face the same way as at the top. Compression steel is a1.
        strErrorLog = strErrorLog & "*** Check Column Design at Bottom of Wall ***" & vbCrLf & vbCrLf
        Select Case MyGeometry.iNoOfCells
            Case 1
                With MyColumnDesign3
                    .dblSecHeight = MyGeometry.dblExtWallThick
                    .dblSecWidth = dblWidth
                    .dblAsTens = MyReinfTable.m2.dblAsProv
                    .dblAsComp = MyReinfTable.a1.dblAsProv
                    .dbl_dTens = MyGeometry.dblExtWallThick - MyConcreteCover.dblEdgeClTypical - ConcreteDesign.BarDiameter(MyReinfTable.m2.iBarSize) / 2.0
                    .dbl_dComp = MyConcreteCover.dblEdgeClTypical + ConcreteDesign.BarDiameter(MyReinfTable.a1.iBarSize) / 2.0
                End With
                MyColumnDesignCheck3 = GetColumnDesignCheck(MyResistFactors, MyMaterials, MyCulvOptions, MyColumnDesign3, TheCombinedForcesStr1c, TheCombinedForcesSer1c, iNoOfMemb, MyLoadFactors.dblExposureFactorWalls, MyReinfTable.m2.dblSpacing)
            Case 2, 3
                With MyColumnDesign3
                    .dblSecHeight = MyGeometry.dblExtWallThick
                    .dblSecWidth = dblWidth
                    .dblAsTens = MyReinfTable.m4.dblAsProv
                    .dblAsComp = MyReinfTable.a1.dblAsProv
                    .dbl_dTens = MyGeometry.dblExtWallThick - MyConcreteCover.dblEdgeClTypical - ConcreteDesign.BarDiameter(MyReinfTable.m4.iBarSize) / 2.0
                    .dbl_dComp = MyConcreteCover.dblEdgeClTypical + ConcreteDesign.BarDiameter(MyReinfTable.a1.iBarSize) / 2.0
                End With
                MyColumnDesignCheck3 = GetColumnDesignCheck(MyResistFactors, MyMaterials, MyCulvOptions, MyColumnDesign3, TheCombinedForcesStr1c, TheCombinedForcesSer1c, iNoOfMemb, MyLoadFactors.dblExposureFactorWalls, MyReinfTable.m4.dblSpacing)
        End Select
        ' The bottom critical point saved earlier is logged here, because dblCritPt has since been
        ' reused.
        strErrorLog = strErrorLog & "--> Critical section is at " & dblCritPtBtmFlex.ToString("0.000") & " point." & vbCrLf
        Select Case MyGeometry.iNoOfCells
            Case 1
                strErrorLog = strErrorLog & "Provided reinforcing is #" & CStr(MyReinfTable.m2.iBarSize) & " @ " & MyReinfTable.m2.dblSpacing.ToString("0.0") & " in. for outside face and #" & CStr(MyReinfTable.a1.iBarSize) & " @ " & MyReinfTable.a1.dblSpacing.ToString("0.0") & " in." & vbCrLf & "for inside face." & vbCrLf & vbCrLf
            Case 2, 3
                strErrorLog = strErrorLog & "Provided reinforcing is #" & CStr(MyReinfTable.m4.iBarSize) & " @ " & MyReinfTable.m4.dblSpacing.ToString("0.0") & " in. for outside face and #" & CStr(MyReinfTable.a1.iBarSize) & " @ " & MyReinfTable.a1.dblSpacing.ToString("0.0") & " in." & vbCrLf & "for inside face." & vbCrLf & vbCrLf
        End Select
        strErrorLog = strErrorLog & MyColumnDesignCheck3.strReport
        ' Same failure handling as the top check, under a bottom-of-wall title.
        If MyColumnDesignCheck3.bIsDesignAdequate = False Then
            strErrLogPart2 = strErrLogPart2 & "*** Column Design at Bottom of Exterior Wall ***" & vbCrLf
            strErrLogPart2 = strErrLogPart2 & MyColumnDesignCheck3.strNonCompliantLog & vbCrLf
            bIsDesignCheckOK = False
        End If

        ' The shear distance is the largest of three values. Example: d = 9.5, As = 0.31, yield
        ' 60, concrete 4. Then 0.31*60/(0.85*4*12) = 18.6/40.8 = 0.456, halved 0.228, and d minus
        ' that is 9.272. This beats 0.9*9.5 = 8.55 and 0.72*12 = 8.64, so 9.272 is used.
        strErrorLog = strErrorLog & "*** Check Shear Capacity Near Top of Wall ***" & vbCrLf & vbCrLf

        'Shear Design - Top of Wall
        dblDistFromSoffit = Math.Max(MyColumnDesign.dbl_dTens - MyColumnDesign.dblAsTens * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2.0, _
                                     Math.Max(0.9 * MyColumnDesign.dbl_dTens, 0.72 * MyGeometry.dblExtWallThick))
        ' The distance is passed as FindCritPt's offset, in place of the 0.0 used for flexure, so
        ' the shear section sits at a different point than the top flexure section.
        dblCritPt = MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblTD, dblDistFromSoffit, "Ext Wall - Top - Shear")
        ' Shear is taken as an absolute value of component 1 at end 0 from the dblSecForcesStr
        ' table. The bottom check uses end 1, so the two shear checks read opposite member ends.
        dblShearVert = Math.Abs(MyStdFun.Interpolate(dblCritPt, _
                                        Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 1, 0), _
                                        MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 1, 0)))
        ' The moment and axial force for shear keep their signs. Both come from end 1, the same
        ' end for top and bottom.
        dblShearMoment = MyStdFun.Interpolate(dblCritPt, _
                                        Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 2, 1), _
                                        MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 2, 1))
        dblShearAxial = MyStdFun.Interpolate(dblCritPt, _
                                        Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 1), _
                                        MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 1))

        ' dblCritPt is logged directly here because it still holds the top shear point.
        strErrorLog = strErrorLog & "--> Critical section is at " & dblCritPt.ToString("0.000") & " point." & vbCrLf
        strErrorLog = strErrorLog & "Vu = " & dblShearVert.ToString("0.00") & " kip, Mu = " & dblShearMoment.ToString("0.0") & " in-kip, Pu = " & dblShearAxial.ToString("0.00") & " kip" & vbCrLf

        ' The shear check receives the top column section's tension steel area and depth, the
        ' strip width dblWidth, the shear distance, and Pu, Vu and Mu, with the member label
        ' "Wall".
        MyShearDesignCheck = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, MyColumnDesign.dblAsTens, dblWidth, MyColumnDesign.dbl_dTens, dblDistFromSoffit, dblShearAxial, dblShearVert, dblShearMoment, "Wall")
        strErrorLog = strErrorLog & MyShearDesignCheck.strReport
        If MyShearDesignCheck.bIsDesignAdequate = False Then
            strErrLogPart2 = strErrLogPart2 & "*** Shear Near Top of Exterior Wall ***" & vbCrLf
            strErrLogPart2 = strErrLogPart2 & MyShearDesignCheck.strNonCompliantLog & vbCrLf
            bIsDesignCheckOK = False
        End If

        strErrorLog = strErrorLog & "*** Check Shear Capacity Near Bottom of Wall ***" & vbCrLf & vbCrLf

        'Shear Design - Bottom of Wall
        dblDistFromSoffit = Math.Max(MyColumnDesign3.dbl_dTens - MyColumnDesign3.dblAsTens * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2.0, _
                                     Math.Max(0.9 * MyColumnDesign3.dbl_dTens, 0.72 * MyGeometry.dblExtWallThick))
        ' The bottom shear distance was built from MyColumnDesign3. That object must hold the
        ' bottom section properties before this point, or the distance and the check use stale
        ' values.
        dblCritPt = MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblBD, dblDistFromSoffit, "Ext Wall - Btm - Shear")
        ' Component 1 is read from end 1 here, against end 0 for the top shear.
        dblShearVertBtm = Math.Abs(MyStdFun.Interpolate(dblCritPt, _
                                        Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 1, 1), _
                                        MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 1, 1)))
        dblShearMomentBtm = MyStdFun.Interpolate(dblCritPt, _
                                        Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 2, 1), _
                                        MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 2, 1))
        dblShearAxialBtm = MyStdFun.Interpolate(dblCritPt, _
                                        Math.Floor(dblCritPt * 10) / 10.0, Math.Ceiling(dblCritPt * 10) / 10.0, _
                                        MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells, Math.Floor(dblCritPt * 10), 0, 1), _
                                        MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells, Math.Ceiling(dblCritPt * 10), 0, 1))

        strErrorLog = strErrorLog & "--> Critical section is at " & dblCritPt.ToString("0.000") & " point." & vbCrLf
        strErrorLog = strErrorLog & "Vu = " & dblShearVertBtm.ToString("0.00") & " kip, Mu = " & dblShearMomentBtm.ToString("0.0") & " in-kip, Pu = " & dblShearAxialBtm.ToString("0.00") & " kip" & vbCrLf

        ' MyShearDesignCheck is replaced by the bottom result. The top result was already copied
        ' into the logs, so nothing is lost.
        MyShearDesignCheck = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, MyColumnDesign3.dblAsTens, dblWidth, MyColumnDesign3.dbl_dTens, dblDistFromSoffit, dblShearAxialBtm, dblShearVertBtm, dblShearMomentBtm, "Wall")
        strErrorLog = strErrorLog & MyShearDesignCheck.strReport
        If MyShearDesignCheck.bIsDesignAdequate = False Then
            strErrLogPart2 = strErrLogPart2 & "*** Shear Near Bottom of Exterior Wall ***" & vbCrLf
            strErrLogPart2 = strErrLogPart2 & MyShearDesignCheck.strNonCompliantLog & vbCrLf
            bIsDesignCheckOK = False
        End If

        'Detailing Check
        strErrorLog = strErrorLog & "*** Check Wall Reinforcing Dimensions ***" & vbCrLf & vbCrLf

        'Check m2/m4 rebar in wall
        iReqVertLegLength = Math.Floor(MyGeometry.dblFloorThick - MyConcreteCover.dblEdgeClBottomOfFloor + _
                            MyGeometry.dblTroughHeight + MyGeometry.dblCellHeight - MyGeometry.dblHaunch - 1.0)

        '### m2 - Exterior Wall, Floor, Bottom Corner (V,H)
        Select Case MyGeometry.iNoOfCells
            Case 1
                ' The development length for the floor corner bar takes bar size, spacing, bottom
                ' floor cover, and cover plus half the bar diameter. The result feeds both the
                ' horizontal leg requirement and, with no uplift, the scaled alternatives below.
                dblDevLength = ConcreteDesign.GetDevelopmentLength(MyReinfTable.m2.iBarSize, MyReinfTable.m2.dblSpacing, _
                                                                   MyConcreteCover.dblEdgeClBottomOfFloor, _
                                                                   MyConcreteCover.dblEdgeClBottomOfFloor + MyReinfTable.m2.dblDiameter / 2.0, _
                                                                   MyMaterials)
                ' The embedment is the larger of the usable floor depth and 12 bar diameters.
                ' Example: floor 12, cover 3, bar 0.625 gives 12 - 3 - 0.3125 = 8.6875 against
                ' 7.5, so 8.6875.
                dblEmbedDist = Math.Max(MyGeometry.dblFloorThick - MyConcreteCover.dblEdgeClBottomOfFloor - 0.5 * ConcreteDesign.BarDiameter(MyReinfTable.m2.iBarSize), _
                                  12.0 * ConcreteDesign.BarDiameter(MyReinfTable.m2.iBarSize))
                ' Provided dimensions of the bar being checked are copied so the comparisons below
                ' are shared by both bar names.
                iCurrentHorizLeg = MyReinfTable.m2.iHorizLegLength
                iCurrentVertLeg = MyReinfTable.m2.iVertLegLength
                iCurrentFullLength = MyReinfTable.m2.iFullLength
                ' The label goes to the report before any comparison, so the lines that follow
                ' belong to this bar.
                strErrorLog = strErrorLog & "--> m2 - Floor, Bott. Corner" & vbCrLf
            Case 2, 3
                dblDevLength = ConcreteDesign.GetDevelopmentLength(MyReinfTable.m4.iBarSize, MyReinfTable.m4.dblSpacing, _
                                                                   MyConcreteCover.dblEdgeClBottomOfFloor, _
                                                                   MyConcreteCover.dblEdgeClBottomOfFloor + MyReinfTable.m4.dblDiameter / 2.0, _
                                                                   MyMaterials)
                dblEmbedDist = Math.Max(MyGeometry.dblFloorThick - MyConcreteCover.dblEdgeClBottomOfFloor - 0.5 * ConcreteDesign.BarDiameter(MyReinfTable.m4.iBarSize), _
                                  12.0 * ConcreteDesign.BarDiameter(MyReinfTable.m4.iBarSize))
                iCurrentHorizLeg = MyReinfTable.m4.iHorizLegLength
                iCurrentVertLeg = MyReinfTable.m4.iVertLegLength
                iCurrentFullLength = MyReinfTable.m4.iFullLength
                strErrorLog = strErrorLog & "--> m4 - Floor, Bott. Corner" & vbCrLf
        End Select

        ' The embedment is also at least 1/16 of the cell span. Example: a span of 144 gives 9,
        ' which beats 8.6875.
        dblEmbedDist = Math.Max(dblEmbedDist, 0.0625 * MyGeometry.dblCellSpan)
        ' The condition reduces to a trough height greater than half of dblBD. Example: dblBD = 12
        ' needs a trough above 6.
        If dblBD + MyGeometry.dblTroughHeight > 1.5 * dblBD Then
            ' The position is a fraction of the floor member length, member iNoOfCells*2+1. It is
            ' measured to the point half a floor depth past the trough edge, starting from the
            ' wall centerline.
            dblCritPt = (0.5 * MyGeometry.dblExtWallThick + MyGeometry.dblTroughHeight - 0.5 * dblBD) / MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1)
        Else
            ' With a shallow or no trough, the section is at the wall's inside face, half the wall
            ' thickness from its centerline.
            dblCritPt = 0.5 * MyGeometry.dblExtWallThick / MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1)
        End If

        ' Multiplying back by the member length cancels the division. The leg equals half the wall
        ' minus cover, plus the distance above, plus the development length. Example: wall 12,
        ' cover 2, distance 6, development 20 gives Ceiling(6 - 2 + 6 + 20) = 30.
        iReqHorizLegLength = Math.Ceiling(0.5 * MyGeometry.dblExtWallThick - _
                                       MyConcreteCover.dblEdgeClTypical + _
                                       MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1) * dblCritPt + dblDevLength)

        ' 0.5 stands for the case where no zero crossing is found among stations 1 to 5 of the
        ' floor member.
        dblCritPt2 = 0.5
        For iPoint As Integer = 1 To 5
            ' The first station from 1 to 5 whose component-2 value at end 1 is zero or negative
            ' marks where the sign changes. Only the first half of the member is searched.
            If MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, iPoint, 2, 1) <= 0.0 Then
                ' Station numbers act as the interpolated values and moments as the positions, so
                ' the result is the fractional station where the moment reaches zero. Dividing by
                ' 10 gives a fraction of the member. A crossing between stations 2 and 3 gives a
                ' value between 0.2 and 0.3.
                dblCritPt2 = (MyStdFun.Interpolate(0.0, _
                                                   MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, iPoint, 2, 1), _
                                                   MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, iPoint - 1, 2, 1), _
                                                   iPoint, _
                                                   iPoint - 1)) / 10.0
                Exit For
            End If
        Next

        ' The code's own comment names the no-crossing case as no uplift. In that case the
        ' requirement is replaced, not maximised, by a length tied to mid-span.
        If dblCritPt2 = 0.5 Then 'No Uplift was Found, Critical section is at 0.5
            Select Case MyGeometry.iNoOfCells
                Case 1
                    ' One cell: the leg reaches mid-span, crosses the full wall thickness less
                    ' cover, and adds 0.65 development lengths.
                    iReqHorizLegLength = Math.Ceiling(0.5 * MyGeometry.dblCellSpan + MyGeometry.dblExtWallThick - MyConcreteCover.dblEdgeClTypical + 0.65 * dblDevLength)

                Case 2, 3
                    ' Two or three cells: the leg spans the whole floor member, less the m7 end
                    ' dimension, plus 1.3 development lengths. The development length used is m4's
                    ' when m7 is the larger bar, and otherwise a freshly computed m7 length; on
                    ' equal sizes m7's is used.
                    If MyReinfTable.m7.iBarSize > MyReinfTable.m4.iBarSize Then
                        iReqHorizLegLength = Math.Ceiling(MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1) + _
                                                                                   0.5 * MyGeometry.dblExtWallThick - MyConcreteCover.dblEdgeClTypical - _
                                                                                   MyReinfTable.m7.iEndDim + 1.3 * dblDevLength)
                    Else
                        iReqHorizLegLength = Math.Ceiling(MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1) + _
                                                                                   0.5 * MyGeometry.dblExtWallThick - MyConcreteCover.dblEdgeClTypical - _
                                                                                   MyReinfTable.m7.iEndDim + 1.3 * ConcreteDesign.GetDevelopmentLength(MyReinfTable.m7.iBarSize, MyReinfTable.m7.dblSpacing, _
                                                                                                                                 MyConcreteCover.dblEdgeClBottomOfFloor, _
                                                                                                                                 MyConcreteCover.dblEdgeClBottomOfFloor + MyReinfTable.m7.dblDiameter / 2.0, _
                                                                                                                                 MyMaterials))
                    End If

            End Select
        Else
            ' When a crossing is found, the leg must also reach the crossing point plus the
            ' embedment. The larger of that and the earlier length is kept. Example: member length
            ' 120, crossing 0.26, wall 12, cover 2, embed 9 gives Ceiling(6 - 2 + 31.2 + 9) = 45.
            iReqHorizLegLength = Math.Max(iReqHorizLegLength, _
                                          Math.Ceiling(0.5 * MyGeometry.dblExtWallThick - _
                                                       MyConcreteCover.dblEdgeClTypical + _
                                                       MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1) * dblCritPt2 + _
                                                       dblEmbedDist))
        End If

        ' The floor corner bar's vertical leg must match the requirement exactly. Longer and
        ' shorter legs both fail and are recorded under the bar's name.
        If iReqVertLegLength = iCurrentVertLeg Then
            strErrorLog = strErrorLog & "Required Vertical Leg Length = " & MyStdFun.ConvertInchsToFeetInches(iReqVertLegLength) & " = Provided Vertical Leg Length = " & MyStdFun.ConvertInchsToFeetInches(iCurrentVertLeg) & vbCrLf
            strErrorLog = strErrorLog & "<< Provided length is correct. >>" & vbCrLf & vbCrLf
        ElseIf iReqVertLegLength < iCurrentVertLeg Then
            strErrorLog = strErrorLog & "Required Vertical Leg Length = " & MyStdFun.ConvertInchsToFeetInches(iReqVertLegLength) & " < Provided Vertical Leg Length = " & MyStdFun.ConvertInchsToFeetInches(iCurrentVertLeg) & vbCrLf
            strErrorLog = strErrorLog & "<< Provided length is too long. >>" & vbCrLf & vbCrLf
            Select Case MyGeometry.iNoOfCells
                Case 1
                    strErrLog_RebarDimensions = strErrLog_RebarDimensions & "m2 vertical leg is too long.  Required Vertical Leg Length = " & MyStdFun.ConvertInchsToFeetInches(iReqVertLegLength) & vbCrLf
                Case 2, 3
                    strErrLog_RebarDimensions = strErrLog_RebarDimensions & "m4 vertical leg is too long.  Required Vertical Leg Length = " & MyStdFun.ConvertInchsToFeetInches(iReqVertLegLength) & vbCrLf
            End Select
            bIsDesignCheckOK = False
        Else
            strErrorLog = strErrorLog & "Required Vertical Leg Length = " & MyStdFun.ConvertInchsToFeetInches(iReqVertLegLength) & " > Provided Vertical Leg Length = " & MyStdFun.ConvertInchsToFeetInches(iCurrentVertLeg) & vbCrLf
            strErrorLog = strErrorLog & "<< Provided length is too short. >>" & vbCrLf & vbCrLf
            Select Case MyGeometry.iNoOfCells
                Case 1
                    strErrLog_RebarDimensions = strErrLog_RebarDimensions & "m2 vertical leg is too short.  Required Vertical Leg Length = " & MyStdFun.ConvertInchsToFeetInches(iReqVertLegLength) & vbCrLf
                Case 2, 3
                    strErrLog_RebarDimensions = strErrLog_RebarDimensions & "m4 vertical leg is too short.  Required Vertical Leg Length = " & MyStdFun.ConvertInchsToFeetInches(iReqVertLegLength) & vbCrLf
            End Select
            bIsDesignCheckOK = False
        End If

        ' The horizontal leg only needs to be at least the requirement; a longer leg passes.
        If iReqHorizLegLength <= iCurrentHorizLeg Then
            strErrorLog = strErrorLog & "Required Horizontal Leg Length = " & MyStdFun.ConvertInchsToFeetInches(iReqHorizLegLength) & " <= Provided Horizontal Leg Length = " & MyStdFun.ConvertInchsToFeetInches(iCurrentHorizLeg) & vbCrLf
            strErrorLog = strErrorLog & "<< Provided length is adequate. >>" & vbCrLf & vbCrLf
        Else
            strErrorLog = strErrorLog & "Required Horizontal Leg Length = " & MyStdFun.ConvertInchsToFeetInches(iReqHorizLegLength) & " > Provided Horizontal Leg Length = " & MyStdFun.ConvertInchsToFeetInches(iCurrentHorizLeg) & vbCrLf
            strErrorLog = strErrorLog & "<< Provided length is too short. >>" & vbCrLf & vbCrLf
            Select Case MyGeometry.iNoOfCells
                Case 1
                    strErrLog_RebarDimensions = strErrLog_RebarDimensions & "m2 horizontal leg is too short.  Required Horizontal Leg Length = " & MyStdFun.ConvertInchsToFeetInches(iReqHorizLegLength) & vbCrLf
                Case 2, 3
                    strErrLog_RebarDimensions = strErrLog_RebarDimensions & "m4 horizontal leg is too short.  Required Horizontal Leg Length = " & MyStdFun.ConvertInchsToFeetInches(iReqHorizLegLength) & vbCrLf
            End Select
            bIsDesignCheckOK = False
        End If

        ' The required full length is the sum of the two required legs.
        iReqFullLength = iReqHorizLegLength + iReqVertLegLength
        If iReqFullLength = iCurrentFullLength Then
            strErrorLog = strErrorLog & "Required Length = " & MyStdFun.ConvertInchsToFeetInches(iReqFullLength) & " = Provided Length = " & MyStdFun.ConvertInchsToFeetInches(iCurrentFullLength) & vbCrLf
            strErrorLog = strErrorLog & "<< Provided length is correct. >>" & vbCrLf & vbCrLf
        ElseIf iReqFullLength < iCurrentFullLength And iReqVertLegLength < iCurrentVertLeg Then
            strErrorLog = strErrorLog & "Required Length = " & MyStdFun.ConvertInchsToFeetInches(iReqFullLength) & " < Provided Length = " & MyStdFun.ConvertInchsToFeetInches(iCurrentFullLength) & vbCrLf
            strErrorLog = strErrorLog & "<< Provided length is too long. >>" & vbCrLf & vbCrLf
            Select Case MyGeometry.iNoOfCells
                Case 1
                    strErrLog_RebarDimensions = strErrLog_RebarDimensions & "m2 is too long.  Required Length = " & MyStdFun.ConvertInchsToFeetInches(iReqFullLength) & vbCrLf
                Case 2, 3
                    strErrLog_RebarDimensions = strErrLog_RebarDimensions & "m4 is too long.  Required Length = " & MyStdFun.ConvertInchsToFeetInches(iReqFullLength) & vbCrLf
            End Select
            bIsDesignCheckOK = False
        ElseIf iReqFullLength > iCurrentFullLength Then
            strErrorLog = strErrorLog & "Required Length = " & MyStdFun.ConvertInchsToFeetInches(iReqFullLength) & " > Provided Length = " & MyStdFun.ConvertInchsToFeetInches(iCurrentFullLength) & vbCrLf
            strErrorLog = strErrorLog & "<< Provided length is too short. >>" & vbCrLf & vbCrLf
            Select Case MyGeometry.iNoOfCells
                Case 1
                    strErrLog_RebarDimensions = strErrLog_RebarDimensions & "m2 is too short.  Required Length = " & MyStdFun.ConvertInchsToFeetInches(iReqFullLength) & vbCrLf
                Case 2, 3
                    strErrLog_RebarDimensions = strErrLog_RebarDimensions & "m4 is too short.  Required Length = " & MyStdFun.ConvertInchsToFeetInches(iReqFullLength) & vbCrLf
            End Select
            bIsDesignCheckOK = False
        Else
            strErrorLog = strErrorLog & "Required Length = " & MyStdFun.ConvertInchsToFeetInches(iReqFullLength) & " < Provided Length = " & MyStdFun.ConvertInchsToFeetInches(iCurrentFullLength) & vbCrLf
            strErrorLog = strErrorLog & "<< Provided length is adequate. >>" & vbCrLf & vbCrLf
        End If

        'Check k2/k4 rebar in wall
        Select Case MyGeometry.iNoOfCells
            Case 1
                ' This first k development length passes 0 as its third argument. It is used only
                ' for the vertical leg, and is overwritten before the horizontal leg is computed.
                dblDevLength = ConcreteDesign.GetDevelopmentLength(MyReinfTable.k2.iBarSize, MyReinfTable.k2.dblSpacing, _
                                                                   0, _
                                                                   MyConcreteCover.dblEdgeClTypical + MyReinfTable.k2.dblDiameter / 2.0, _
                                                                   MyMaterials)
                ' The k2 vertical leg covers the full height between top and bottom covers, minus
                ' the provided m2 vertical leg, plus 1.3 development lengths. It therefore depends
                ' on the m2 table value, not on the required m2 leg computed above.
                iReqVertLegLength = Math.Ceiling(MyGeometry.dblSlabThick + MyGeometry.dblCellHeight + _
                                                 MyGeometry.dblTroughHeight + MyGeometry.dblFloorThick - _
                                                 MyConcreteCover.dblEdgeClBottomOfFloor - MyConcreteCover.dblEdgeClTopOfSlab - _
                                                 MyReinfTable.m2.iVertLegLength + 1.3 * dblDevLength)
            Case 2, 3
                dblDevLength = ConcreteDesign.GetDevelopmentLength(MyReinfTable.k4.iBarSize, MyReinfTable.k4.dblSpacing, _
                                                                   0, _
                                                                   MyConcreteCover.dblEdgeClTypical + MyReinfTable.k4.dblDiameter / 2.0, _
                                                                   MyMaterials)
                ' Same rule for k4, subtracting the provided m4 vertical leg.
                iReqVertLegLength = Math.Ceiling(MyGeometry.dblSlabThick + MyGeometry.dblCellHeight + _
                                                 MyGeometry.dblTroughHeight + MyGeometry.dblFloorThick - _
                                                 MyConcreteCover.dblEdgeClBottomOfFloor - MyConcreteCover.dblEdgeClTopOfSlab - _
                                                 MyReinfTable.m4.iVertLegLength + 1.3 * dblDevLength)
        End Select

        '### k2  - Exterior Wall, Slab, Top Corner (V,H)
        Select Case MyGeometry.iNoOfCells
            Case 1
                ' The development length is recomputed for the slab corner. The third argument is
                ' the slab depth minus top cover and one bar diameter; the fourth is top cover
                ' plus half a diameter. This value drives the horizontal leg and the no-crossing
                ' branch.
                dblDevLength = ConcreteDesign.GetDevelopmentLength(MyReinfTable.k2.iBarSize, MyReinfTable.k2.dblSpacing, _
                                                                   MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - _
                                                                   MyReinfTable.k2.dblDiameter, _
                                                                   MyConcreteCover.dblEdgeClTopOfSlab + MyReinfTable.k2.dblDiameter / 2.0, _
                                                                   MyMaterials)
                ' The embedment is the larger of the usable slab depth and 12 bar diameters, as
                ' for the floor bar but using slab thickness and top cover.
                dblEmbedDist = Math.Max(MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - 0.5 * ConcreteDesign.BarDiameter(MyReinfTable.k2.iBarSize), _
                                  12.0 * ConcreteDesign.BarDiameter(MyReinfTable.k2.iBarSize))
                iCurrentHorizLeg = MyReinfTable.k2.iHorizLegLength
                iCurrentVertLeg = MyReinfTable.k2.iVertLegLength
                iCurrentFullLength = MyReinfTable.k2.iFullLength
                strErrorLog = strErrorLog & "--> k2 - Slab, Top Corner" & vbCrLf
            Case 2, 3
                dblDevLength = ConcreteDesign.GetDevelopmentLength(MyReinfTable.k4.iBarSize, MyReinfTable.k4.dblSpacing, _
                                                                   MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - _
                                                                   MyReinfTable.k4.dblDiameter, _
                                                                   MyConcreteCover.dblEdgeClTopOfSlab + MyReinfTable.k4.dblDiameter / 2.0, _
                                                                   MyMaterials)
                dblEmbedDist = Math.Max(MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - 0.5 * ConcreteDesign.BarDiameter(MyReinfTable.k4.iBarSize), _
                                  12.0 * ConcreteDesign.BarDiameter(MyReinfTable.k4.iBarSize))
                iCurrentHorizLeg = MyReinfTable.k4.iHorizLegLength
                iCurrentVertLeg = MyReinfTable.k4.iVertLegLength
                iCurrentFullLength = MyReinfTable.k4.iFullLength
                strErrorLog = strErrorLog & "--> k4 - Slab, Top Corner" & vbCrLf
        End Select
        ' The slab embedment is also at least 1/16 of the cell span.
        dblEmbedDist = Math.Max(dblEmbedDist, 0.0625 * MyGeometry.dblCellSpan)
        ' The condition reduces to a haunch greater than half of dblTD. Positions are fractions of
        ' member 0, the member used for the slab corner here.
        If dblTD + MyGeometry.dblHaunch > 1.5 * dblTD Then
            dblCritPt = (0.5 * MyGeometry.dblExtWallThick + MyGeometry.dblHaunch - 0.5 * dblTD) / MyStructAnalysis.dblMembLength(0)
        Else
            dblCritPt = 0.5 * MyGeometry.dblExtWallThick / MyStructAnalysis.dblMembLength(0)
        End If
        ' As with the floor bar, the leg equals half the wall minus cover, plus the critical
        ' distance, plus the development length.
        iReqHorizLegLength = Math.Ceiling(0.5 * MyGeometry.dblExtWallThick - _
                                          MyConcreteCover.dblEdgeClTypical + _
                                          MyStructAnalysis.dblMembLength(0) * dblCritPt + dblDevLength)

        dblCritPt2 = 0.5
        For iPoint As Integer = 1 To 5
            ' The slab search looks for the first station from 1 to 5 where component 2 at end 0
            ' is zero or positive. This is the opposite sign and end from the floor search.
            If MySectionForces.dblSecForcesStr(0, iPoint, 2, 0) >= 0.0 Then
                ' The interpolated fractional station where the value reaches zero is divided by
                ' 10, giving a fraction of member 0.
                dblCritPt2 = (MyStdFun.Interpolate(0.0, _
                                                   MySectionForces.dblSecForcesStr(0, iPoint, 2, 0), _
                                                   MySectionForces.dblSecForcesStr(0, iPoint - 1, 2, 0), _
                                                   iPoint, _
                                                   iPoint - 1)) / 10.0
                Exit For
            End If
        Next
        ' With no crossing, the requirement is replaced by a mid-span or full-member length. The
        ' rules mirror the floor bar, with k7 and k4 in place of m7 and m4.
        If dblCritPt2 = 0.5 Then 'No Moment Reversal was Found, Critical section is at 0.5
            Select Case MyGeometry.iNoOfCells
                Case 1
                    iReqHorizLegLength = Math.Ceiling(0.5 * MyGeometry.dblCellSpan + MyGeometry.dblExtWallThick - MyConcreteCover.dblEdgeClTypical + 0.65 * dblDevLength)
                Case 2, 3
                    ' When k7 is larger, the k4 slab development length is used; otherwise k7's
                    ' own length is computed, with the same slab-based arguments.
                    If MyReinfTable.k7.iBarSize > MyReinfTable.k4.iBarSize Then
                        iReqHorizLegLength = Math.Ceiling(MyStructAnalysis.dblMembLength(0) + _
                                                          0.5 * MyGeometry.dblExtWallThick - MyConcreteCover.dblEdgeClTypical - _
                                                          MyReinfTable.k7.iEndDim + 1.3 * dblDevLength)
                    Else
                        iReqHorizLegLength = Math.Ceiling(MyStructAnalysis.dblMembLength(0) + _
                                                          0.5 * MyGeometry.dblExtWallThick - MyConcreteCover.dblEdgeClTypical - _
                                                          MyReinfTable.k7.iEndDim + 1.3 * ConcreteDesign.GetDevelopmentLength(MyReinfTable.k7.iBarSize, MyReinfTable.k7.dblSpacing, _
                                                                                                                      MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - _
                                                                                                                      MyReinfTable.k7.dblDiameter, _
                                                                                                                      MyConcreteCover.dblEdgeClTopOfSlab + MyReinfTable.k7.dblDiameter / 2, _
                                                                                                                      MyMaterials))
                    End If
            End Select
        Else
            ' When a crossing is found, the leg must reach it plus the slab embedment. The larger
            ' of that and the earlier requirement is kept.
            iReqHorizLegLength = Math.Max(iReqHorizLegLength, _
                                          Math.Ceiling(0.5 * MyGeometry.dblExtWallThick - _
                                                       MyConcreteCover.dblEdgeClTypical + _
                                                       MyStructAnalysis.dblMembLength(0) * dblCritPt2 + _
                                                       dblEmbedDist))
        End If

        ' Unlike the floor bar, the k vertical leg passes whenever it is at least the requirement;
        ' a longer leg is not flagged.
        If iReqVertLegLength <= iCurrentVertLeg Then
            strErrorLog = strErrorLog & "Required Vertical Leg Length = " & MyStdFun.ConvertInchsToFeetInches(iReqVertLegLength) & " <= Provided Vertical Leg Length = " & MyStdFun.ConvertInchsToFeetInches(iCurrentVertLeg) & vbCrLf
            strErrorLog = strErrorLog & "<< Provided length is adequate. >>" & vbCrLf & vbCrLf
        Else
            strErrorLog = strErrorLog & "Required Vertical Leg Length = " & MyStdFun.ConvertInchsToFeetInches(iReqVertLegLength) & " > Provided Vertical Leg Length = " & MyStdFun.ConvertInchsToFeetInches(iCurrentVertLeg) & vbCrLf
            strErrorLog = strErrorLog & "<< Provided length is too short. >>" & vbCrLf & vbCrLf
            Select Case MyGeometry.iNoOfCells
                Case 1
                    strErrLog_RebarDimensions = strErrLog_RebarDimensions & "k2 vertical leg is too short.  Required Vertical Leg Length = " & MyStdFun.ConvertInchsToFeetInches(iReqVertLegLength) & vbCrLf
                Case 2, 3
                    strErrLog_RebarDimensions = strErrLog_RebarDimensions & "k4 vertical leg is too short.  Required Vertical Leg Length = " & MyStdFun.ConvertInchsToFeetInches(iReqVertLegLength) & vbCrLf
            End Select
            bIsDesignCheckOK = False
        End If

        ' A horizontal leg at least as long as required passes; a shorter one is flagged under the
        ' bar's name.
        If iReqHorizLegLength <= iCurrentHorizLeg Then
            strErrorLog = strErrorLog & "Required Horizontal Leg Length = " & MyStdFun.ConvertInchsToFeetInches(iReqHorizLegLength) & " <= Provided Horizontal Leg Length = " & MyStdFun.ConvertInchsToFeetInches(iCurrentHorizLeg) & vbCrLf
            strErrorLog = strErrorLog & "<< Provided length is adequatet. >>" & vbCrLf & vbCrLf
        Else
            strErrorLog = strErrorLog & "Required Horizontal Leg Length = " & MyStdFun.ConvertInchsToFeetInches(iReqHorizLegLength) & " > Provided Horizontal Leg Length = " & MyStdFun.ConvertInchsToFeetInches(iCurrentHorizLeg) & vbCrLf
            strErrorLog = strErrorLog & "<< Provided length is too short. >>" & vbCrLf & vbCrLf
            Select Case MyGeometry.iNoOfCells
                Case 1
                    strErrLog_RebarDimensions = strErrLog_RebarDimensions & "k2 horizontal leg is too short.  Required Horizontal Leg Length = " & MyStdFun.ConvertInchsToFeetInches(iReqHorizLegLength) & vbCrLf
                Case 2, 3
                    strErrLog_RebarDimensions = strErrLog_RebarDimensions & "k4 horizontal leg is too short.  Required Horizontal Leg Length = " & MyStdFun.ConvertInchsToFeetInches(iReqHorizLegLength) & vbCrLf
            End Select
            bIsDesignCheckOK = False
        End If

        ' The k full length fails only when too short; equal and longer both pass.
        iReqFullLength = iReqHorizLegLength + iReqVertLegLength
        If iReqFullLength = iCurrentFullLength Then
            strErrorLog = strErrorLog & "Required Length = " & MyStdFun.ConvertInchsToFeetInches(iReqFullLength) & " = Provided Length = " & MyStdFun.ConvertInchsToFeetInches(iCurrentFullLength) & vbCrLf
            strErrorLog = strErrorLog & "<< Provided length is correct. >>" & vbCrLf & vbCrLf
        ElseIf iReqFullLength > iCurrentFullLength Then
            strErrorLog = strErrorLog & "Required Length = " & MyStdFun.ConvertInchsToFeetInches(iReqFullLength) & " > Provided Length = " & MyStdFun.ConvertInchsToFeetInches(iCurrentFullLength) & vbCrLf
            strErrorLog = strErrorLog & "<< Provided length is too short. >>" & vbCrLf & vbCrLf
            Select Case MyGeometry.iNoOfCells
                Case 1
                    strErrLog_RebarDimensions = strErrLog_RebarDimensions & "k2 is too short.  Required Length = " & MyStdFun.ConvertInchsToFeetInches(iReqFullLength) & vbCrLf
                Case 2, 3
                    strErrLog_RebarDimensions = strErrLog_RebarDimensions & "k4 is too short.  Required Length = " & MyStdFun.ConvertInchsToFeetInches(iReqFullLength) & vbCrLf
            End Select
            bIsDesignCheckOK = False
        Else
            strErrorLog = strErrorLog & "Required Length = " & MyStdFun.ConvertInchsToFeetInches(iReqFullLength) & " < Provided Length = " & MyStdFun.ConvertInchsToFeetInches(iCurrentFullLength) & vbCrLf
            strErrorLog = strErrorLog & "<< Provided length is adequate. >>" & vbCrLf & vbCrLf
        End If

        '### a1 - Exterior Wall, FFV (V)
        iReqFullLength = Math.Floor(MyGeometry.dblFloorThick + MyGeometry.dblTroughHeight + _
                          MyGeometry.dblCellHeight + MyGeometry.dblSlabThick - _
                          MyConcreteCover.dblEndClVertBarTop - MyConcreteCover.dblEndClVertBarBottom)
        ' The a1 required length is the floor, trough, cell and slab heights less the top and
        ' bottom vertical-bar end covers, rounded down. It must match the provided length exactly.
        iCurrentFullLength = MyReinfTable.a1.iFullLength
        strErrorLog = strErrorLog & "--> a1 - Ext. Walls, FFV" & vbCrLf

        ' Longer and shorter a1 bars both fail.
        If iReqFullLength = iCurrentFullLength Then
            strErrorLog = strErrorLog & "Required Length = " & MyStdFun.ConvertInchsToFeetInches(iReqFullLength) & " = Provided Length = " & MyStdFun.ConvertInchsToFeetInches(iCurrentFullLength) & vbCrLf
            strErrorLog = strErrorLog & "<< Provided length is correct. >>" & vbCrLf & vbCrLf
        ElseIf iReqFullLength < iCurrentFullLength Then
            strErrorLog = strErrorLog & "Required Length = " & MyStdFun.ConvertInchsToFeetInches(iReqFullLength) & " < Provided Length = " & MyStdFun.ConvertInchsToFeetInches(iCurrentFullLength) & vbCrLf
            strErrorLog = strErrorLog & "<< Provided length is too long. >>" & vbCrLf & vbCrLf
            strErrLog_RebarDimensions = strErrLog_RebarDimensions & "a1 is too long.  Required Length = " & MyStdFun.ConvertInchsToFeetInches(iReqFullLength) & vbCrLf
            bIsDesignCheckOK = False
        Else
            strErrorLog = strErrorLog & "Required Length = " & MyStdFun.ConvertInchsToFeetInches(iReqFullLength) & " > Provided Length = " & MyStdFun.ConvertInchsToFeetInches(iCurrentFullLength) & vbCrLf
            strErrorLog = strErrorLog & "<< Provided length is too short. >>" & vbCrLf & vbCrLf
            strErrLog_RebarDimensions = strErrLog_RebarDimensions & "a1 is too short.  Required Length = " & MyStdFun.ConvertInchsToFeetInches(iReqFullLength) & vbCrLf
            bIsDesignCheckOK = False
        End If

        With MyReinfTable.a1
            ' IEEERemainder is zero only when the barrel length less 6 is an exact multiple of the
            ' spacing; otherwise it can be negative or positive. Example: 234 with spacing 12
            ' gives 234 - 12*20 = -6, which is not zero.
            If Math.IEEERemainder(MyGeometry.dblBarrelLength - 6.0, .dblSpacing) = 0 Then
                ' With an exact fit, the last space equals the spacing and iNumber in the table is
                ' not changed.
                dblLastSpace = .dblSpacing
            Else
                ' Writes a new bar count into the shared a1 entry of the reinforcement table.
                ' Example: (240 - 6)/12 = 19.5, floored to 19, plus 2 is 21, doubled is 42.
                .iNumber = 2 * (Math.Floor((MyGeometry.dblBarrelLength - 6.0) / .dblSpacing) + 2.0)
                ' Continuing the example: (234 - (42/2 - 3)*12)/2 = (234 - 216)/2 = 9.
                dblLastSpace = (MyGeometry.dblBarrelLength - 6.0 - (.iNumber / 2.0 - 3.0) * .dblSpacing) / 2.0
            End If

            ' The comparison uses the full Double values, while the report lines round both values
            ' to whole numbers with CInt before formatting.
            If .dblLastSpace = dblLastSpace Then
                strErrorLog = strErrorLog & "Required last space dimension (D) = " & MyStdFun.ConvertInchsToFeetInches(CInt(dblLastSpace)) & " = Provided last space dimension = " & MyStdFun.ConvertInchsToFeetInches(CInt(.dblLastSpace)) & vbCrLf
                strErrorLog = strErrorLog & "<< Provided last space dimension is correct. >>" & vbCrLf & vbCrLf
            Else
                strErrorLog = strErrorLog & "Required last space dimension (D) = " & MyStdFun.ConvertInchsToFeetInches(CInt(dblLastSpace)) & " <> Provided last space dimension = " & MyStdFun.ConvertInchsToFeetInches(CInt(.dblLastSpace)) & vbCrLf
                strErrorLog = strErrorLog & "<< Provided last space dimension is not correct. >>" & vbCrLf & vbCrLf
                strErrLog_RebarDimensions = strErrLog_RebarDimensions & "Last space dimension for a1 (D) is not correct.  Required last space dimension = " & MyStdFun.ConvertInchsToFeetInches(CInt(dblLastSpace)) & vbCrLf
                bIsDesignCheckOK = False
            End If
        End With

        ' Detailing failures go into the failure log under one header, and only when at least one
        ' was recorded.
        If strErrLog_RebarDimensions <> "" Then
            strErrLogPart2 = strErrLogPart2 & "*** Exterior Wall Reinforcing Dimensions ***" & vbCrLf & _
                                              strErrLog_RebarDimensions & vbCrLf
        End If

        ' The three outputs are assembled into a new result object. The sub-check objects used
        ' along the way are not returned.
        MyExtWallDesignCheck = New cls_DesignCheck
        MyExtWallDesignCheck.strReport = strErrorLog
        MyExtWallDesignCheck.strNonCompliantLog = strErrLogPart2
        MyExtWallDesignCheck.bIsDesignAdequate = bIsDesignCheckOK

        Return MyExtWallDesignCheck

    End Function


End Module
