Partial Module ConcreteDesign
    ''' <summary>
    ''' Checks top-slab shear at the exterior wall for 1 to 3 cells, left of the interior wall for 2
    ''' or 3 cells, and right of it for 3 cells. It thickens the slab in 0.5 in. steps until all
    ''' checks pass or the thickness exceeds MyGeometry.dblMaxMembThick. Forces are in kip and
    ''' in-kip, as the report prints them. The result is a new cls_SlabDesign with only
    ''' dblReqdSlabThick and strReport set here, and MySlabDesign is only read.
    ''' </summary>
    Public Function GetSlabShearCapacity(ByVal MyGeometry As cls_Geometry, ByVal MyMaterials As cls_Materials, ByVal MyConcreteCover As cls_ConcreteCover, ByVal MyStructAnalysis As cls_StructAnalysis, ByVal MySectionForces As cls_SectionForces, _
                                         ByVal MyResistFactors As cls_ResistFactors, ByVal MyCulvOptions As cls_CulvOptions, ByVal MySlabDesign As cls_SlabDesign, ByVal MyExtWallDesign As cls_ExtWallDesign) As cls_SlabDesign
        Dim Fun As StdFun = New StdFun
        Dim udtSlabShearCapExtWall As cls_ShearCapacity = New cls_ShearCapacity
        Dim udtSlabShearCapLtIntWall As cls_ShearCapacity = New cls_ShearCapacity
        Dim udtSlabShearCapRtIntWall As cls_ShearCapacity = New cls_ShearCapacity
        ' Exc is both the thrown object and the Catch variable. Because it is typed Exception, any
        ' error raised inside the Try is handled as insufficient capacity and thickens the slab,
        ' not only a failed check.
        Dim Exc As Exception = New Exception
        ' Working thickness; MyGeometry.dblSlabThick is never changed here. The depths and
        ' development lengths below are recomputed from this value on every pass.
        Dim dblTmpSlabThick As Double = MyGeometry.dblSlabThick
        Dim dblYETensionCalc As Double
        Dim dblYBTensionCalc As Double
        Dim dblYETensionEnd As Double
        Dim dblYBTensionEnd As Double
        Dim dblD As Double  'Distance from edge of slab to center of top or bottom longitudinal bar (to be calculated)
        Dim dblD1 As Double  'Distance from edge of slab to center of top or bottom longitudinal bar (to be calculated)
        Dim dblXDist1 As Double
        Dim dblPtLoad1 As Double
        Dim dblPtLoad2 As Double
        Dim dblFlexTenRebarEdgeCl As Double
        Dim dblCorDevLenRelToFyExtWall As Double
        Dim dblCorDevLenRelToFySlabTypical As Double
        Dim dblAsProvTopExtWall As Double
        Dim dblAsProvTopSlab As Double
        Dim dblAsProvBotSlab As Double
        Dim dblVu As Double
        Dim dblMaxPu As Double
        Dim blnDone As Boolean = False
        Dim strReport As String = "***************************" & vbCrLf
        strReport = strReport & "*** Slab Shear Capacity ***" & vbCrLf
        strReport = strReport & "***************************" & vbCrLf & vbCrLf 'Report heading

        'Loop to find required slab thickness and corresponding steel areas and design forces
        While blnDone = False
            Try
                ' Only 1, 2 or 3 cells run any check. Any other count skips all three blocks and
                ' returns the starting thickness with just the heading in the report.
                Select Case MyGeometry.iNoOfCells
                    'Check shear capacity for single or exterior cells
                    Case 1, 2, 3
                        strReport = strReport & "*** Check Shear Capacity of Slab Near Exterior Wall ***" & vbCrLf & vbCrLf

                        'Effective depths due to longitudinal reinforcement
                        dblYETensionEnd = dblTmpSlabThick - MyGeometry.dblIntegralWearThick 'Assumes soffit locataions are same for first support and the contiguous span
                        ' dblYETensionEnd above is the thickness less dblIntegralWearThick and
                        ' sets the 0.72 h floor on every dv, including the interior-wall checks,
                        ' which never recompute it. This depth to the top bars uses the full
                        ' dblTmpSlabThick instead.
                        dblYETensionCalc = dblTmpSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - 0.5 * MyExtWallDesign.FinalDsn.kBar.dblDiameter
                        ' dv is the largest of d - a/2, 0.9 d and 0.72 h, with a = As fy / (0.85
                        ' f'c b) on a 12 in. strip. Example: As = 0.31, fy = 60 and f'c = 4 give a
                        ' = 18.6 / 40.8 = 0.456. With d = 10.5 and h = 12 the three values are
                        ' 10.27, 9.45 and 8.64, so dv = 10.27.
                        dblD = Math.Max(dblYETensionCalc - (MyExtWallDesign.FinalDsn.kBar.dblAsProv * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2), Math.Max(0.9 * dblYETensionCalc, 0.72 * dblYETensionEnd)) 'in (effective depth for sagging moments of slab due to top bars of exterior wall)

                        ' Depth to the bottom k1 bars, built from dblYETensionEnd so that
                        ' dblIntegralWearThick is excluded. This value and dblD1 are set only here
                        ' and are reused by the interior-wall checks.
                        dblYBTensionEnd = dblYETensionEnd - MyConcreteCover.dblEdgeClTypical - 0.5 * MySlabDesign.k1Bar.dblDiameter
                        dblD1 = Math.Max(dblYBTensionEnd - (MySlabDesign.k1Bar.dblAsProv * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2), Math.Max(0.9 * dblYBTensionEnd, 0.72 * dblYETensionEnd)) 'in (effective depth for hogging moments of slab due to bottom bars of slab)

                        'Determine critical section
                        dblXDist1 = Fun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblYETensionEnd, dblD, "Slab - Corner - Shear") 'Critical section for shear force in slab under force case "Culvert Only"

                        'Determine critical section forces for shear design
                        dblPtLoad1 = Fun.Interpolate(dblXDist1, Math.Floor(dblXDist1 * 10) / 10, Math.Ceiling(dblXDist1 * 10) / 10, MySectionForces.dblSecForcesStr(0, Math.Floor(dblXDist1 * 10), 1, 1), MySectionForces.dblSecForcesStr(0, Math.Ceiling(dblXDist1 * 10), 1, 1))
                        ' Section forces are stored at tenth points, so x is scaled by 10 and the
                        ' value is interpolated between the stations on either side. For example,
                        ' x = 0.137 reads stations 1 and 2 (0.1 and 0.2). The first index is the
                        ' span and the third is 1 for Vu or 2 for moment. For moment, last index 0
                        ' is reported as Mu (min) and 1 as Mu (max).
                        dblPtLoad2 = Fun.Interpolate(dblXDist1, Math.Floor(dblXDist1 * 10) / 10, Math.Ceiling(dblXDist1 * 10) / 10, MySectionForces.dblSecForcesStr(0, Math.Floor(dblXDist1 * 10), 2, 0), MySectionForces.dblSecForcesStr(0, Math.Ceiling(dblXDist1 * 10), 2, 0))
                        ' From here on dblYBTensionCalc holds the interpolated Mu (max), not a
                        ' depth. It drives the branch choice and is passed as the moment in the
                        ' bottom-bar checks.
                        dblYBTensionCalc = Fun.Interpolate(dblXDist1, Math.Floor(dblXDist1 * 10) / 10, Math.Ceiling(dblXDist1 * 10) / 10, MySectionForces.dblSecForcesStr(0, Math.Floor(dblXDist1 * 10), 2, 1), MySectionForces.dblSecForcesStr(0, Math.Ceiling(dblXDist1 * 10), 2, 1))
                        ' Pu is read at station 5, the half point of span 0, not at the critical
                        ' section. The left-interior check reuses this value.
                        dblMaxPu = MySectionForces.dblSecForcesStr(0, 5, 0, 1)
                        ' End of the exterior-wall k bar's horizontal leg, measured from the wall
                        ' centerline as a fraction of span 0. Example: cover 2, leg 30, wall 12
                        ' and span 120 give (2 + 30 - 6) / 120 = 0.217.
                        dblFlexTenRebarEdgeCl = (MyConcreteCover.dblEdgeClTypical + MyExtWallDesign.FinalDsn.kBar.iHorizLegLength - MyGeometry.dblExtWallThick / 2) / MyStructAnalysis.dblMembLength(0)
                        ' This is the point where that bar stops being fully developed: the bar
                        ' end less one development length over span 0. With a development length
                        ' of 18 in the example above, it is 0.217 - 0.15 = 0.067.
                        dblCorDevLenRelToFyExtWall = dblFlexTenRebarEdgeCl - GetDevelopmentLength(MyExtWallDesign.FinalDsn.kBar.iBarSize, MyExtWallDesign.FinalDsn.kBar.dblSpacing, dblTmpSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - MyExtWallDesign.FinalDsn.kBar.dblDiameter, MyConcreteCover.dblEdgeClTopOfSlab + MyExtWallDesign.FinalDsn.kBar.dblDiameter / 2, MyMaterials) / MyStructAnalysis.dblMembLength(0)

                        ' Top steel counts in full up to that point, tapers to zero at the bar
                        ' end, and is ignored beyond it.
                        If dblXDist1 <= dblCorDevLenRelToFyExtWall Then
                            dblAsProvTopExtWall = MyExtWallDesign.FinalDsn.kBar.dblAsProv
                        ElseIf dblXDist1 <= dblFlexTenRebarEdgeCl Then
                            dblAsProvTopExtWall = Fun.Interpolate(dblXDist1, dblCorDevLenRelToFyExtWall, dblFlexTenRebarEdgeCl, MyExtWallDesign.FinalDsn.kBar.dblAsProv, 0)
                        Else
                            dblAsProvTopExtWall = 0
                        End If

                        ' Reused for the end of the bottom k1 bars, taken as dblEndClTransvBar
                        ' less half the wall thickness. It goes negative when that cover is less
                        ' than half the wall.
                        dblFlexTenRebarEdgeCl = (MyConcreteCover.dblEndClTransvBar - MyGeometry.dblExtWallThick / 2) / MyStructAnalysis.dblMembLength(0)
                        ' k1 bars develop away from their end, so full area starts one development
                        ' length further into the span. The comparisons below therefore run the
                        ' other way from the top-bar case.
                        dblCorDevLenRelToFySlabTypical = dblFlexTenRebarEdgeCl + GetDevelopmentLength(MySlabDesign.k1Bar.iBarSize, MySlabDesign.k1Bar.dblSpacing, MyConcreteCover.dblEdgeClTypical, MyConcreteCover.dblEdgeClTypical + MySlabDesign.k1Bar.dblDiameter / 2, MyMaterials) / MyStructAnalysis.dblMembLength(0)

                        If dblXDist1 >= dblCorDevLenRelToFySlabTypical Then
                            dblAsProvBotSlab = MySlabDesign.k1Bar.dblAsProv
                        ElseIf dblXDist1 >= dblFlexTenRebarEdgeCl Then
                            dblAsProvBotSlab = Fun.Interpolate(dblXDist1, dblFlexTenRebarEdgeCl, dblCorDevLenRelToFySlabTypical, 0, MySlabDesign.k1Bar.dblAsProv)
                        Else
                            dblAsProvBotSlab = 0
                        End If

                        'Calculate slab design shear force if member is in flexural tension near top of member and check shear capacity
                        If dblPtLoad2 <= 0 And dblYBTensionCalc <= 0 Then     'Slab is reinforced for flexural tension near top of slab and in compression near bottom of slab
                            strReport = strReport & "--> Critical section is at " & dblXDist1.ToString("0.000") & " point." & vbCrLf
                            strReport = strReport & "Vu = " & dblPtLoad1.ToString("0.00") & " kip, Mu (min) = " & dblPtLoad2.ToString("0.0") & " in-kip, Mu (max) = " & dblYBTensionCalc.ToString("0.0") & " in-kip" & vbCrLf
                            strReport = strReport & "Pu (max) = " & dblMaxPu.ToString("0.00") & " kip" & vbCrLf
                            strReport = strReport & "Flexural tension will occur in top transverse reinforcing only." & vbCrLf & vbCrLf
                            'Calculate in-plane factored shear capacity for top transverse reinforcing
                            strReport = strReport & "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbCrLf
                            ' Top-tension capacity uses dblYETensionCalc and dblD. Mu (min) is
                            ' non-positive here, so its magnitude is passed.
                            udtSlabShearCapExtWall = GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAsProvTopExtWall, 12, dblYETensionCalc, dblD, dblMaxPu, dblPtLoad1, Math.Abs(dblPtLoad2), "Slab")
                            strReport = strReport & udtSlabShearCapExtWall.strReport
                            'Calculate slab design shear force if member is in flexural tension near bottom of member and check shear capacity
                        ElseIf dblPtLoad2 > 0 And dblYBTensionCalc > 0 Then   'Slab is reinforced for flexural tension near bottom of slab and in compression near top of slab
                            strReport = strReport & "--> Critical section is at " & dblXDist1.ToString("0.000") & " point." & vbCrLf
                            strReport = strReport & "Vu = " & dblPtLoad1.ToString("0.00") & " kip, Mu (min) = " & dblPtLoad2.ToString("0.0") & " in-kip, Mu (max) = " & dblYBTensionCalc.ToString("0.0") & " in-kip" & vbCrLf
                            strReport = strReport & "Pu (max) = " & dblMaxPu.ToString("0.00") & " kip" & vbCrLf
                            strReport = strReport & "Flexural tension will occur in bottom transverse reinforcing only." & vbCrLf & vbCrLf
                            'Calculate in-plane factored shear capacity for bottom transverse reinforcing
                            strReport = strReport & "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbCrLf
                            ' Bottom-tension capacity uses dblYBTensionEnd and dblD1 with the
                            ' developed k1 area.
                            udtSlabShearCapExtWall = GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAsProvBotSlab, 12, dblYBTensionEnd, dblD1, dblMaxPu, dblPtLoad1, dblYBTensionCalc, "Slab")
                            strReport = strReport & udtSlabShearCapExtWall.strReport
                        Else        'Slab is reinforced for flexural tension near top and bottom of slab at location
                            strReport = strReport & "--> Critical section is at " & dblXDist1.ToString("0.000") & " point." & vbCrLf
                            strReport = strReport & "Vu = " & dblPtLoad1.ToString("0.00") & " kip, Mu (min) = " & dblPtLoad2.ToString("0.0") & " in-kip, Mu (max) = " & dblYBTensionCalc.ToString("0.0") & " in-kip" & vbCrLf
                            strReport = strReport & "Pu (max) = " & dblMaxPu.ToString("0.00") & " kip" & vbCrLf
                            strReport = strReport & "Flexural tension will occur in both top and bottom transverse reinforcing." & vbCrLf & vbCrLf
                            'Calculate in-plane factored shear capacity for top transverse reinforcing
                            strReport = strReport & "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbCrLf
                            udtSlabShearCapExtWall = GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAsProvTopExtWall, 12, dblYETensionCalc, dblD, dblMaxPu, dblPtLoad1, Math.Abs(dblPtLoad2), "Slab")
                            strReport = strReport & udtSlabShearCapExtWall.strReport
                            ' Hold the top-bar capacity, because the next call replaces the whole
                            ' object, report included.
                            dblVu = udtSlabShearCapExtWall.dblShearCap
                            'Calculate in-plane factored shear capacity for bottom transverse reinforcing
                            strReport = strReport & "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbCrLf
                            udtSlabShearCapExtWall = GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAsProvBotSlab, 12, dblYBTensionEnd, dblD1, dblMaxPu, dblPtLoad1, dblYBTensionCalc, "Slab")
                            strReport = strReport & udtSlabShearCapExtWall.strReport
                            ' When moment changes sign at the section, the lower of the two
                            ' capacities governs.
                            If dblVu < udtSlabShearCapExtWall.dblShearCap Then udtSlabShearCapExtWall.dblShearCap = dblVu 'If more critical 'Mu < 0, reset controlling design values for shear capacity calcs
                            strReport = strReport & "--> Controlling shear capacity." & vbCrLf
                        End If

                        'Compare shear cap to demand and increase slab thickness if req'd
                        If udtSlabShearCapExtWall.dblShearCap >= dblPtLoad1 Then
                            ' The check passes when capacity equals demand.
                            strReport = strReport & "PhiVn = " & udtSlabShearCapExtWall.dblShearCap.ToString("0.00") & " kip >= Vu = " & dblPtLoad1.ToString("0.00") & " kip" & vbCrLf
                            strReport = strReport & "Shear capacity of slab is adequate." & vbCrLf & vbCrLf
                        Else
                            strReport = strReport & "PhiVn = " & udtSlabShearCapExtWall.dblShearCap.ToString("0.00") & " kip < Vu = " & dblPtLoad1.ToString("0.00") & " kip" & vbCrLf
                            strReport = strReport & "Shear capacity of slab is insufficient.  Increase slab thickness." & vbCrLf & vbCrLf
                            ' Throwing skips the remaining checks for this pass. The Catch then
                            ' thickens the slab and the loop restarts from the exterior-wall
                            ' check, appending a full new set of results to the report.
                            Throw Exc
                        End If
                End Select

                ' This runs only after the exterior-wall check passed in the same pass. That check
                ' is what sets dblYETensionEnd, dblYBTensionEnd, dblD1 and dblMaxPu, which are
                ' used below.
                Select Case MyGeometry.iNoOfCells
                    Case 2, 3
                        'Check shear capacity for left of interior cell
                        strReport = strReport & "*** Check Shear Capacity of Slab Left of Interior Wall ***" & vbCrLf & vbCrLf

                        'Effective depths due to longitudinal reinforcement
                        dblYETensionCalc = dblTmpSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - 0.5 * MySlabDesign.k7Bar.dblDiameter
                        ' The compression block depth here uses the combined k6 and k7 area.
                        dblD = Math.Max(dblYETensionCalc - (MySlabDesign.k6Bar.dblAsProv + MySlabDesign.k7Bar.dblAsProv) * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Math.Max(0.9 * dblYETensionCalc, 0.72 * dblYETensionEnd)) 'in (effective depth for sagging moments of slab due to bottom bars of slab which is essentially the same as top bars of interior wall)

                        'Determine critical section
                        dblXDist1 = Fun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblYETensionEnd, dblD, "Slab - Lt Int Wall - Shear") 'Critical section for shear force in slab under force case "Culvert Only"

                        'Determine critical section forces for shear design
                        dblPtLoad1 = Math.Abs(Fun.Interpolate(dblXDist1, Math.Floor(dblXDist1 * 10) / 10, Math.Ceiling(dblXDist1 * 10) / 10, MySectionForces.dblSecForcesStr(0, Math.Floor(dblXDist1 * 10), 1, 0), MySectionForces.dblSecForcesStr(0, Math.Ceiling(dblXDist1 * 10), 1, 0)))
                        ' Vu above uses last index 0 and takes its magnitude, unlike the exterior
                        ' and right-wall checks.
                        dblPtLoad2 = Fun.Interpolate(dblXDist1, Math.Floor(dblXDist1 * 10) / 10, Math.Ceiling(dblXDist1 * 10) / 10, MySectionForces.dblSecForcesStr(0, Math.Floor(dblXDist1 * 10), 2, 0), MySectionForces.dblSecForcesStr(0, Math.Ceiling(dblXDist1 * 10), 2, 0))
                        dblYBTensionCalc = Fun.Interpolate(dblXDist1, Math.Floor(dblXDist1 * 10) / 10, Math.Ceiling(dblXDist1 * 10) / 10, MySectionForces.dblSecForcesStr(0, Math.Floor(dblXDist1 * 10), 2, 1), MySectionForces.dblSecForcesStr(0, Math.Ceiling(dblXDist1 * 10), 2, 1))
                        ' The k7 bar end is measured back from the interior-wall end of span 0 by
                        ' iEndDim, as a fraction of the span. Example: iEndDim 36 on a 120 span
                        ' gives 1 - 0.3 = 0.7.
                        dblFlexTenRebarEdgeCl = 1 - MySlabDesign.k7Bar.iEndDim / MyStructAnalysis.dblMembLength(0)

                        ' k7 reaches full area one development length past its end, toward the
                        ' interior wall.
                        dblCorDevLenRelToFySlabTypical = dblFlexTenRebarEdgeCl + GetDevelopmentLength(MySlabDesign.k7Bar.iBarSize, MySlabDesign.k7Bar.dblSpacing / 2, dblTmpSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - MySlabDesign.k7Bar.dblDiameter, MyConcreteCover.dblEdgeClTopOfSlab + MySlabDesign.k7Bar.dblDiameter / 2, MyMaterials) / MyStructAnalysis.dblMembLength(0)

                        If dblXDist1 >= dblCorDevLenRelToFySlabTypical Then
                            dblAsProvTopSlab = MySlabDesign.k7Bar.dblAsProv + MySlabDesign.k6Bar.dblAsProv
                        ElseIf dblXDist1 >= dblFlexTenRebarEdgeCl Then
                            ' Only k7 tapers; k6 is counted in full at every section.
                            dblAsProvTopSlab = Fun.Interpolate(dblXDist1, dblFlexTenRebarEdgeCl, dblCorDevLenRelToFySlabTypical, 0, MySlabDesign.k7Bar.dblAsProv) + MySlabDesign.k6Bar.dblAsProv
                        Else
                            dblAsProvTopSlab = MySlabDesign.k6Bar.dblAsProv
                        End If

                        ' Bottom k1 steel is taken in full at the interior wall, with no
                        ' development taper.
                        dblAsProvBotSlab = MySlabDesign.k1Bar.dblAsProv

                        'Calculate slab design shear force if member is in flexural tension near top of member and check shear capacity
                        If dblPtLoad2 <= 0 And dblYBTensionCalc <= 0 Then     'Slab is reinforced for flexural tension near top of slab and in compression near bottom of slab
                            strReport = strReport & "--> Critical section is at " & dblXDist1.ToString("0.000") & " point." & vbCrLf
                            strReport = strReport & "Vu = " & dblPtLoad1.ToString("0.00") & " kip, Mu (min) = " & dblPtLoad2.ToString("0.0") & " in-kip, Mu (max) = " & dblYBTensionCalc.ToString("0.0") & " in-kip" & vbCrLf
                            strReport = strReport & "Pu (max) = " & dblMaxPu.ToString("0.00") & " kip" & vbCrLf
                            strReport = strReport & "Flexural tension will occur in top transverse reinforcing only." & vbCrLf & vbCrLf
                            'Calculate in-plane factored shear capacity for top transverse reinforcing
                            strReport = strReport & "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbCrLf
                            udtSlabShearCapLtIntWall = GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAsProvTopSlab, 12, dblYETensionCalc, dblD, dblMaxPu, dblPtLoad1, Math.Abs(dblPtLoad2), "Slab")
                            strReport = strReport & udtSlabShearCapLtIntWall.strReport
                            'Calculate slab design shear force if member is in flexural tension near bottom of member and check shear capacity
                        ElseIf dblPtLoad2 > 0 And dblYBTensionCalc > 0 Then   'Slab is reinforced for flexural tension near bottom of slab and in compression near top of slab
                            strReport = strReport & "--> Critical section is at " & dblXDist1.ToString("0.000") & " point." & vbCrLf
                            strReport = strReport & "Vu = " & dblPtLoad1.ToString("0.00") & " kip, Mu (min) = " & dblPtLoad2.ToString("0.0") & " in-kip, Mu (max) = " & dblYBTensionCalc.ToString("0.0") & " in-kip" & vbCrLf
                            strReport = strReport & "Pu (max) = " & dblMaxPu.ToString("0.00") & " kip" & vbCrLf
                            strReport = strReport & "Flexural tension will occur in bottom transverse reinforcing only." & vbCrLf & vbCrLf
                            'Calculate in-plane factored shear capacity for bottom transverse reinforcing
                            strReport = strReport & "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbCrLf
                            udtSlabShearCapLtIntWall = GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAsProvBotSlab, 12, dblYBTensionEnd, dblD1, dblMaxPu, dblPtLoad1, dblYBTensionCalc, "Slab")
                            strReport = strReport & udtSlabShearCapLtIntWall.strReport
                        Else        'Slab is reinforced for flexural tension near top and bottom of slab at location
                            strReport = strReport & "--> Critical section is at " & dblXDist1.ToString("0.000") & " point." & vbCrLf
                            strReport = strReport & "Vu = " & dblPtLoad1.ToString("0.00") & " kip, Mu (min) = " & dblPtLoad2.ToString("0.0") & " in-kip, Mu (max) = " & dblYBTensionCalc.ToString("0.0") & " in-kip" & vbCrLf
                            strReport = strReport & "Pu (max) = " & dblMaxPu.ToString("0.00") & " kip" & vbCrLf
                            strReport = strReport & "Flexural tension will occur in both top and bottom transverse reinforcing." & vbCrLf & vbCrLf
                            'Calculate in-plane factored shear capacity for top transverse reinforcing
                            strReport = strReport & "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbCrLf
                            udtSlabShearCapLtIntWall = GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAsProvTopSlab, 12, dblYETensionCalc, dblD, dblMaxPu, dblPtLoad1, Math.Abs(dblPtLoad2), "Slab")
                            strReport = strReport & udtSlabShearCapLtIntWall.strReport
                            dblVu = udtSlabShearCapLtIntWall.dblShearCap
                            'Calculate in-plane factored shear capacity for bottom transverse reinforcing
                            strReport = strReport & "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbCrLf
                            udtSlabShearCapLtIntWall = GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAsProvBotSlab, 12, dblYBTensionEnd, dblD1, dblMaxPu, dblPtLoad1, dblYBTensionCalc, "Slab")
                            strReport = strReport & udtSlabShearCapLtIntWall.strReport
                            If dblVu < udtSlabShearCapLtIntWall.dblShearCap Then udtSlabShearCapLtIntWall.dblShearCap = dblVu 'If more critical 'Mu < 0, reset controlling design values for shear capacity calcs
                            strReport = strReport & "--> Controlling shear capacity." & vbCrLf
                        End If

                        'Compare shear cap to demand and increase slab thickness if req'd
                        If udtSlabShearCapLtIntWall.dblShearCap >= dblPtLoad1 Then
                            strReport = strReport & "PhiVn = " & udtSlabShearCapLtIntWall.dblShearCap.ToString("0.00") & " kip >= Vu = " & dblPtLoad1.ToString("0.00") & " kip" & vbCrLf
                            strReport = strReport & "Shear capacity of slab is adequate." & vbCrLf & vbCrLf
                        Else
                            strReport = strReport & "PhiVn = " & udtSlabShearCapLtIntWall.dblShearCap.ToString("0.00") & " kip < Vu = " & dblPtLoad1.ToString("0.00") & " kip" & vbCrLf
                            strReport = strReport & "Shear capacity of slab is insufficient.  Increase slab thickness." & vbCrLf & vbCrLf
                            Throw Exc
                        End If
                End Select

                ' Right of the interior wall, on span 1. dblD, dblYETensionCalc and
                ' dblYETensionEnd carry over from the earlier checks, and dblD1 and
                ' dblYBTensionEnd come from the exterior-wall check.
                Select Case MyGeometry.iNoOfCells
                    Case 3
                        'Check shear capacity for right of interior cell
                        strReport = strReport & "*** Check Shear Capacity of Slab Right of Interior Wall ***" & vbCrLf & vbCrLf

                        'Determine critical section
                        dblXDist1 = Fun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblYETensionEnd, dblD, "Slab - Rt Int Wall - Shear") 'Critical section for shear force in slab under force case "Culvert Only"

                        'Determine critical section forces for shear design
                        dblPtLoad1 = Fun.Interpolate(dblXDist1, Math.Floor(dblXDist1 * 10) / 10, Math.Ceiling(dblXDist1 * 10) / 10, MySectionForces.dblSecForcesStr(1, Math.Floor(dblXDist1 * 10), 1, 1), MySectionForces.dblSecForcesStr(1, Math.Ceiling(dblXDist1 * 10), 1, 1))
                        ' From here the forces come from span 1 (first index 1).
                        dblPtLoad2 = Fun.Interpolate(dblXDist1, Math.Floor(dblXDist1 * 10) / 10, Math.Ceiling(dblXDist1 * 10) / 10, MySectionForces.dblSecForcesStr(1, Math.Floor(dblXDist1 * 10), 2, 0), MySectionForces.dblSecForcesStr(1, Math.Ceiling(dblXDist1 * 10), 2, 0))
                        dblYBTensionCalc = Fun.Interpolate(dblXDist1, Math.Floor(dblXDist1 * 10) / 10, Math.Ceiling(dblXDist1 * 10) / 10, MySectionForces.dblSecForcesStr(1, Math.Floor(dblXDist1 * 10), 2, 1), MySectionForces.dblSecForcesStr(1, Math.Ceiling(dblXDist1 * 10), 2, 1))
                        ' Pu now comes from the half point of span 1.
                        dblMaxPu = MySectionForces.dblSecForcesStr(1, 5, 0, 1)
                        ' k7 bar end within span 1 is its full length less iEndDim, as a fraction
                        ' of span 1. Full area applies up to one development length before that
                        ' end.
                        dblFlexTenRebarEdgeCl = (MySlabDesign.k7Bar.iFullLength - MySlabDesign.k7Bar.iEndDim) / MyStructAnalysis.dblMembLength(1)
                        dblCorDevLenRelToFySlabTypical = dblFlexTenRebarEdgeCl - GetDevelopmentLength(MySlabDesign.k7Bar.iBarSize, MySlabDesign.k7Bar.dblSpacing / 2, dblTmpSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - MySlabDesign.k7Bar.dblDiameter, MyConcreteCover.dblEdgeClTopOfSlab + MySlabDesign.k7Bar.dblDiameter / 2, MyMaterials) / MyStructAnalysis.dblMembLength(1)

                        If dblXDist1 <= dblCorDevLenRelToFySlabTypical Then
                            dblAsProvTopSlab = MySlabDesign.k7Bar.dblAsProv + MySlabDesign.k6Bar.dblAsProv
                        ElseIf dblXDist1 <= dblFlexTenRebarEdgeCl Then
                            dblAsProvTopSlab = Fun.Interpolate(dblXDist1, dblCorDevLenRelToFySlabTypical, dblFlexTenRebarEdgeCl, MySlabDesign.k7Bar.dblAsProv, 0) + MySlabDesign.k6Bar.dblAsProv
                        Else
                            dblAsProvTopSlab = MySlabDesign.k6Bar.dblAsProv
                        End If

                        dblAsProvBotSlab = MySlabDesign.k1Bar.dblAsProv

                        'Calculate slab design shear force if member is in flexural tension near top of member and check shear capacity
                        If dblPtLoad2 <= 0 And dblYBTensionCalc <= 0 Then     'Slab is reinforced for flexural tension near top of slab and in compression near bottom of slab
                            strReport = strReport & "--> Critical section is at " & dblXDist1.ToString("0.000") & " point." & vbCrLf
                            strReport = strReport & "Vu = " & dblPtLoad1.ToString("0.00") & " kip, Mu (min) = " & dblPtLoad2.ToString("0.0") & " in-kip, Mu (max) = " & dblYBTensionCalc.ToString("0.0") & " in-kip" & vbCrLf
                            strReport = strReport & "Pu (max) = " & dblMaxPu.ToString("0.00") & " kip" & vbCrLf
                            strReport = strReport & "Flexural tension will occur in top transverse reinforcing only." & vbCrLf & vbCrLf
                            'Calculate in-plane factored shear capacity for top transverse reinforcing
                            strReport = strReport & "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbCrLf
                            udtSlabShearCapRtIntWall = GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAsProvTopSlab, 12, dblYETensionCalc, dblD, dblMaxPu, dblPtLoad1, Math.Abs(dblPtLoad2), "Slab")
                            strReport = strReport & udtSlabShearCapRtIntWall.strReport
                            'Calculate slab design shear force if member is in flexural tension near bottom of member and check shear capacity
                        ElseIf dblPtLoad2 > 0 And dblYBTensionCalc > 0 Then   'Slab is reinforced for flexural tension near bottom of slab and in compression near top of slab
                            strReport = strReport & "--> Critical section is at " & dblXDist1.ToString("0.000") & " point." & vbCrLf
                            strReport = strReport & "Vu = " & dblPtLoad1.ToString("0.00") & " kip, Mu (min) = " & dblPtLoad2.ToString("0.0") & " in-kip, Mu (max) = " & dblYBTensionCalc.ToString("0.0") & " in-kip" & vbCrLf
                            strReport = strReport & "Pu (max) = " & dblMaxPu.ToString("0.00") & " kip" & vbCrLf
                            strReport = strReport & "Flexural tension will occur in bottom transverse reinforcing only." & vbCrLf & vbCrLf
                            'Calculate in-plane factored shear capacity for bottom transverse reinforcing
                            strReport = strReport & "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbCrLf
                            udtSlabShearCapRtIntWall = GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAsProvBotSlab, 12, dblYBTensionEnd, dblD1, dblMaxPu, dblPtLoad1, dblYBTensionCalc, "Slab")
                            strReport = strReport & udtSlabShearCapRtIntWall.strReport
                        Else        'Slab is reinforced for flexural tension near top and bottom of slab at location
                            strReport = strReport & "--> Critical section is at " & dblXDist1.ToString("0.000") & " point." & vbCrLf
                            strReport = strReport & "Vu = " & dblPtLoad1.ToString("0.00") & " kip, Mu (min) = " & dblPtLoad2.ToString("0.0") & " in-kip, Mu (max) = " & dblYBTensionCalc.ToString("0.0") & " in-kip" & vbCrLf
                            strReport = strReport & "Pu (max) = " & dblMaxPu.ToString("0.00") & " kip" & vbCrLf
                            strReport = strReport & "Flexural tension will occur in both top and bottom transverse reinforcing." & vbCrLf & vbCrLf
                            'Calculate in-plane factored shear capacity for top transverse reinforcing
                            strReport = strReport & "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbCrLf
                            udtSlabShearCapRtIntWall = GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAsProvTopSlab, 12, dblYETensionCalc, dblD, dblMaxPu, dblPtLoad1, Math.Abs(dblPtLoad2), "Slab")
                            strReport = strReport & udtSlabShearCapRtIntWall.strReport
                            dblVu = udtSlabShearCapRtIntWall.dblShearCap
                            'Calculate in-plane factored shear capacity for bottom transverse reinforcing
                            strReport = strReport & "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbCrLf
                            udtSlabShearCapRtIntWall = GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAsProvBotSlab, 12, dblYBTensionEnd, dblD1, dblMaxPu, dblPtLoad1, dblYBTensionCalc, "Slab")
                            strReport = strReport & udtSlabShearCapRtIntWall.strReport
                            If dblVu < udtSlabShearCapRtIntWall.dblShearCap Then udtSlabShearCapRtIntWall.dblShearCap = dblVu 'If more critical 'Mu < 0, reset controlling design values for shear capacity calcs
                            strReport = strReport & "--> Controlling shear capacity." & vbCrLf
                        End If

                        'Compare shear cap to demand and increase slab thickness if req'd
                        If udtSlabShearCapRtIntWall.dblShearCap >= dblPtLoad1 Then
                            strReport = strReport & "PhiVn = " & udtSlabShearCapRtIntWall.dblShearCap.ToString("0.00") & " kip >= Vu = " & dblPtLoad1.ToString("0.00") & " kip" & vbCrLf
                            strReport = strReport & "Shear capacity of slab is adequate." & vbCrLf & vbCrLf
                        Else
                            strReport = strReport & "PhiVn = " & udtSlabShearCapRtIntWall.dblShearCap.ToString("0.00") & " kip < Vu = " & dblPtLoad1.ToString("0.00") & " kip" & vbCrLf
                            strReport = strReport & "Shear capacity of slab is insufficient.  Increase slab thickness." & vbCrLf & vbCrLf
                            Throw Exc
                        End If
                End Select

                ' Reached only when every check for the cell count has passed at dblTmpSlabThick.
                blnDone = True '(Forces loop to run only once)
            Catch Exc
                blnDone = False
                ' The report keeps every attempt, so each added step appends to it.
                dblTmpSlabThick = dblTmpSlabThick + 0.5
                strReport = strReport & "--> Increase slab thickness by 0.5 in. to " & dblTmpSlabThick.ToString("0.00") & " in." & vbCrLf
                ' A thickness equal to the maximum is still tried.
                If dblTmpSlabThick <= MyGeometry.dblMaxMembThick Then
                    strReport = strReport & "Check to see if design requirements can be satisfied with new slab thickness." & vbCrLf & vbCrLf
                Else
                    ' This stops with dblTmpSlabThick above dblMaxMembThick, and that value is
                    ' returned. Example: a start of 12, a max of 14 and a failure at 14 return
                    ' 14.5.
                    Exit While
                End If
            End Try
        End While

        GetSlabShearCapacity = New cls_SlabDesign 'Initiate class for slab
        GetSlabShearCapacity.dblReqdSlabThick = dblTmpSlabThick
        GetSlabShearCapacity.strReport = strReport
    End Function

End Module
