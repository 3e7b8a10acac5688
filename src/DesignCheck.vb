' Checks a box culvert's top-slab reinforcing against the analysis results and writes a plain-text
' report of every check, plus a separate log of only the failed items. The single function
' branches on the number of cells (one, two or three). For each case it finds critical sections
' with StdFun.FindCritPt and interpolates factored (Str) and service (Ser1) moments, shears and
' axial forces from section tables at 0.1 steps. It passes these to GetFlexuralDesignCheck and
' GetShearDesignCheck and appends their reports. It then checks bar lengths, end dimensions and
' the top longitudinal (e2) layout, and returns the report, the log and one pass/fail flag in a
' new cls_DesignCheck. Several locals carry strength-check results into the later dimension
' checks, so the blocks must run in their written order.
Option Explicit On
Imports Microsoft.VisualBasic
Imports System
Imports System.Math

Partial Module DesignCheck

    ''' <summary>
    ''' The function only reads its inputs and builds a fresh result from them. MyStructAnalysis
    ''' supplies member lengths and is also handed to FindCritPt. MySectionForces supplies the force
    ''' tables. MyLoadFactors contributes only the slab exposure factor. MyVehicleList is used only
    ''' by the longitudinal-reinforcement calls in the two- and three-cell cutoff checks.
    ''' </summary>
    Public Function GetSlabDesignCheck(ByVal MyGeometry As cls_Geometry, ByVal MyStructAnalysis As cls_StructAnalysis, ByVal MyResistFactors As cls_ResistFactors, ByVal MySectionForces As cls_SectionForces, ByVal MyMaterials As cls_Materials, ByVal MyConcreteCover As cls_ConcreteCover, ByVal MyLoadFactors As cls_LoadFactors, ByVal MyReinfTable As cls_ReinfTable, ByVal MyVehicleList As Collection, ByVal MyCulvOptions As cls_CulvOptions) As cls_DesignCheck

        ' One helper instance serves every critical-point search, every interpolation and every
        ' feet-inch conversion below.
        Dim MyStdFun As New StdFun
        ' Each sub-check call overwrites MyFlexCheck or MyShearCheck, so each holds only the most
        ' recent flexure or shear result. The instances created here are replaced before they are
        ' read.
        Dim MyFlexCheck As New cls_DesignCheck
        Dim MyShearCheck As New cls_DesignCheck
        ' Despite its name, dblSpan is only ever set to slab thickness minus integral wearing
        ' thickness. It serves as the section depth in the dv limits, the FindCritPt calls and
        ' dblMcr.
        Dim dblSpan As Double
        ' Critical-section positions are fractions of member length from 0 to 1, since each is
        ' multiplied by 10 to index sections at 0.1 steps. dblYc_tr is reused by every search.
        ' dblYc_tr1 and dblYc_tr2 keep the interior-wall flexure points, because the k7 length
        ' checks near the end need them after dblYc_tr has been overwritten.
        Dim dblYc_tr, dblYc_trExt, dblYc_tr1, dblYc_tr2 As Double
        Dim dblMu_top, dblMuSer_top As Double
        ' Controlling interior-wall moments in the three-cell case: the larger of the left-side
        ' and right-side values.
        Dim dblMu, dblMuSer As Double
        Dim dblMu1, dblMuSer1, dblMu2, dblMuSer2 As Double
        Dim dblMu_bot, dblMuSer_bot, dblMu_bot2, dblMuSer_bot2 As Double
        Dim dblPu_max, dblPu_max2 As Double
        ' Magnitudes of the negative part of the midspan service axial force of member 0 and
        ' member 1; each is zero when that force is not negative.
        Dim dblPuNeg, dblPuNeg_rt As Double
        Dim dblVu, dblMu_min, dblMu_max As Double
        Dim dblVu1, dblMu_min1, dblMu_max1 As Double
        Dim dblVu2, dblMu_min2, dblMu_max2 As Double
        ' Shear depths de and dv. The bottom pair is computed only in each exterior-wall shear
        ' block, and the interior-wall shear blocks that follow reuse it unchanged.
        Dim dblDv_bot, dblDv_top, dblDe_bot, dblDe_top As Double
        Dim dblFd As Double
        Dim dblDv_k1 As Double
        ' Bar-extent points along a member, as fractions of its length: dblBendDev is where a bar
        ' ends or begins, and L_new is where it becomes fully developed.
        Dim dblBendDev, L_new As Double
        ' iDim holds a required bar length and iDim1 a required end dimension, both in inches.
        ' Both are reused for each bar in turn (k1, k2, k3, k6, k7). iNumber is the recommended e2
        ' bar count.
        Dim iDim, iDim1, iNumber As Integer
        Dim dblLongitSpacing As Double
        Dim iBarSize, iTrialBarSize As Integer
        Dim A_st As Double
        Dim dblMr As Double
        Dim dblShearCapacity As Double
        Dim AS1_gamma As Double
        ' dblBarSpan and dblYc_tr_span are the points, measured from the exterior-wall side and
        ' from the interior-wall side, where the capped moment demand first exceeds k1's capacity.
        ' dblYcStr is an extension length in inches; dblYcZero is a zero-moment point.
        Dim dblBarSpan, dblYc_tr_span, dblYcZero, dblYcStr As Double
        Dim dblAs_top, dblAs_bott As Double
        Dim iIndex As Integer
        ' Starts True and is only ever set False: any failed strength, dimension or e2 check
        ' clears it, and nothing sets it back.
        Dim bIsDesignAdequate As Boolean = True
        Dim dblFr As Double
        Dim dblPhi As Double
        Dim dblMcr As Double
        Dim strReport As String
        ' Failures from every check accumulate here with one heading per item. The report string
        ' gets the full detail whether or not an item passes.
        Dim strNonCompliantLog As String = ""
        ' Holds the top-bar shear log from the branch where both faces are in tension, so it can
        ' be swapped in when the top-bar capacity controls.
        Dim strNonCompliantLogIncomplete As String = ""
        ' Dimension and e2 failures collect here and are added to strNonCompliantLog under one
        ' heading at the end.
        Dim strNonCompliantReinf As String = ""
        ' Grade and yield strength together pick dblPhi, which is used only in the cracking-moment
        ' expression dblMcr for the two- and three-cell cutoff checks.
        Dim iReinfGrade As Integer = MyMaterials.iReinfGrade
        Dim dblReinfYieldStr As Double                      'Rebar yield strength

        'Used to calc. flex. capacity factor
        Select Case iReinfGrade
            ' Example: grade 615 with a yield strength of exactly 75 sets dblPhi to 0.75; grade
            ' 706 at 75 matches no branch.
            Case 615                'A615 reinforcing (Grades 60, 75, 80)
                dblReinfYieldStr = MyMaterials.dblReinfYieldStr
                ' These are exact equality tests on a Double, so only the listed strengths match.
                ' Any other grade or strength leaves dblPhi at its default of zero, which makes
                ' dblMcr zero; for a positive moment M the capped demand Max(M, Min(4/3*M, 0))
                ' then reduces to M.
                If dblReinfYieldStr = 60 Then
                    dblPhi = 0.67
                ElseIf dblReinfYieldStr = 75 Then
                    dblPhi = 0.75
                ElseIf dblReinfYieldStr = 80 Then
                    dblPhi = 0.76
                End If
            ' A706 has only the 60 and 80 cases; each grade's Case reads the strength from
            ' MyMaterials before testing it.
            Case 706                'A706 reinforcing (Grades 60, 80)
                dblReinfYieldStr = MyMaterials.dblReinfYieldStr
                If dblReinfYieldStr = 60 Then
                    dblPhi = 0.75
                ElseIf dblReinfYieldStr = 80 Then
                    dblPhi = 0.8
                End If
        End Select

        'Slab Reinforcing Check
        strReport = "******************************" & vbCrLf
        strReport += "*** Slab Reinforcing Check ***" & vbCrLf
        strReport += "******************************" & vbCrLf & vbCrLf

        ' Only one, two and three cells get strength checks. Any other value skips this whole
        ' Select and goes straight to the dimension checks, where the cell count is tested again.
        Select Case MyGeometry.iNoOfCells
            Case 1              'Single Cell Design

                'Check Top Transverse Reinforcing over Exterior Wall -----------------------------------------------------------------------------------------------------
                strReport += "*** Check Top Transverse Reinforcing at Exterior Wall ***" & vbCrLf & vbCrLf

                'Set structural slab thickness
                dblSpan = MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick

                ' FindCritPt returns the flexural critical point near the exterior-wall corner as
                ' a fraction of member 0. Flexure searches pass zero in the dv slot, while the
                ' shear searches pass dblDv_top.
                dblYc_tr = MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblSpan, 0, "Slab - Corner - Flexure")
                ' Kept separately only for the report text, since the shear search reassigns
                ' dblYc_tr.
                dblYc_trExt = dblYc_tr
                ' Tables are indexed (member, section, force, set). Force 0, 1 and 2 feed the
                ' values reported as Pu, Vu and Mu; set 0 and 1 feed those reported as min and
                ' max. The set-0 moments at the sections on either side are interpolated to the
                ' critical point. Example: dblYc_tr = 0.137 gives Floor(1.37) = 1 and
                ' Ceiling(1.37) = 2, so sections 1 and 2 at 0.1 and 0.2 are used. The sign is
                ' flipped so a negative corner moment becomes a positive demand on the top bars.
                dblMu_top = -MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                                  MySectionForces.dblSecForcesStr(0, Floor(dblYc_tr * 10), 2, 0), MySectionForces.dblSecForcesStr(0, Ceiling(dblYc_tr * 10), 2, 0))
                ' The same interpolation on the Ser1 table gives the service moment that pairs
                ' with dblMu_top.
                dblMuSer_top = -MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                                     MySectionForces.dblSecForcesSer1(0, Floor(dblYc_tr * 10), 2, 0), MySectionForces.dblSecForcesSer1(0, Ceiling(dblYc_tr * 10), 2, 0))
                ' Takes the set-1 axial entry at midspan (section 5) of the Ser1 table and keeps
                ' only its negative part, as a positive number. Example: -3.2 kip gives 3.2, while
                ' +1.5 kip gives Min(1.5, 0) = 0.
                dblPuNeg = -Min(MySectionForces.dblSecForcesSer1(0, 5, 0, 1), 0)

                strReport += "--> Critical section is at " & dblYc_trExt.ToString("0.000") & " point, Mu = " & _
                    dblMu_top.ToString("0.0") & " in-kip, Mser = " & dblMuSer_top.ToString("0.0") & " in-kip" & vbCrLf
                ' In the one-cell layout k2 is the top bar at the exterior wall and k1 the bottom
                ' bar; the two- and three-cell cases use k4 for this top position.
                strReport += "Provided reinforcing is #" & MyReinfTable.k2.iBarSize & " @ " & MyReinfTable.k2.dblSpacing.ToString("0.0") & " in." & vbCrLf & vbCrLf

                ' Effective depth of the top bar for flexure: full slab thickness less top cover
                ' less half the bar diameter. Example: a 10 in. slab, 2 in. cover and a 0.625 in.
                ' bar give 7.6875 in.
                dblFd = MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - BarDiameter(MyReinfTable.k2.iBarSize) / 2

                ' After the forces come the depth dblSpan, a 12.0 width (the same 12 used in the
                ' stress-block depth further down), the provided area, dblFd, the bar spacing and
                ' the slab exposure factor. Every flexure call in this function uses that order.
                MyFlexCheck = GetFlexuralDesignCheck(MyResistFactors, MyMaterials, MyCulvOptions, dblMu_top, dblMuSer_top, dblPuNeg, dblSpan, 12.0, MyReinfTable.k2.dblAsProv, dblFd, MyReinfTable.k2.dblSpacing, MyLoadFactors.dblExposureFactorSlab)
                strReport += MyFlexCheck.strReport
                ' A failed sub-check adds a heading and the sub-check's own log here. Its report
                ' has already been appended, pass or fail.
                If MyFlexCheck.bIsDesignAdequate = False Then
                    strNonCompliantLog += "*** Top Transverse Reinforcing in Slab at Exterior Wall ***" & vbCrLf
                    strNonCompliantLog += MyFlexCheck.strNonCompliantLog & vbCrLf
                    bIsDesignAdequate = False
                End If

                'Check Bottom Transverse Reinforcing -----------------------------------------------------------------------------------------------------------------------
                strReport += "*** Check Bottom Transverse Reinforcing ***" & vbCrLf & vbCrLf

                ' Bottom-bar demand is the larger set-1 moment at sections 4 and 5 of member 0,
                ' not a searched critical point. The span-1 checks for two and three cells also
                ' include section 6.
                dblMu_bot = Math.Max(MySectionForces.dblSecForcesStr(0, 4, 2, 1), MySectionForces.dblSecForcesStr(0, 5, 2, 1))
                dblMuSer_bot = Math.Max(MySectionForces.dblSecForcesSer1(0, 4, 2, 1), MySectionForces.dblSecForcesSer1(0, 5, 2, 1))
                strReport += "--> Mu = " & dblMu_bot.ToString("0.0") & " in-kip, Mser = " & dblMuSer_bot.ToString("0.0") & " in-kip" & vbCrLf

                ' k1's size and spacing are reported as provided, without halving; only the two-
                ' and three-cell layouts stagger a second bottom bar.
                strReport += "Provided reinforcing is #" & MyReinfTable.k1.iBarSize & " @ " & MyReinfTable.k1.dblSpacing.ToString("0.0") & " in." & vbCrLf & vbCrLf

                ' Unlike the top bar, the bottom bar's effective depth is taken directly from the
                ' reinforcing table (k1.dbl_de) rather than computed from cover.
                MyFlexCheck = GetFlexuralDesignCheck(MyResistFactors, MyMaterials, MyCulvOptions, dblMu_bot, dblMuSer_bot, dblPuNeg, dblSpan, 12.0, MyReinfTable.k1.dblAsProv, MyReinfTable.k1.dbl_de, MyReinfTable.k1.dblSpacing, MyLoadFactors.dblExposureFactorSlab)
                strReport += MyFlexCheck.strReport
                If MyFlexCheck.bIsDesignAdequate = False Then
                    strNonCompliantLog += "*** Bottom Transverse Reinforcing in Slab ***" & vbCrLf
                    strNonCompliantLog += MyFlexCheck.strNonCompliantLog & vbCrLf
                    bIsDesignAdequate = False
                End If

                'Check Shear Capacity Near Exterior Wall ------------------------------------------------------------------------------------------------------------------
                strReport += "*** Check Shear Capacity of Slab Near Exterior Wall ***" & vbCrLf & vbCrLf

                ' Reassigns the value dblSpan already holds, so the shear block does not depend on
                ' anything that ran between.
                dblSpan = MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick     'Set structural slab thickness

                'Get effective depths of transverse bars for shear
                dblDe_top = MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - 0.5 * MyReinfTable.k2.dblDiameter
                ' dv is the largest of three terms: de minus half the stress-block depth
                ' As*fy/(0.85*f'c*12), 0.9 de, and 0.72 times dblSpan. Example: As = 0.6, fy = 60
                ' and f'c = 4 give a block depth of 36/40.8 = 0.882. With de = 7.5 and dblSpan = 8
                ' the three terms are 7.059, 6.75 and 5.76, so dv = 7.059.
                dblDv_top = Max(dblDe_top - (MyReinfTable.k2.dblAsProv * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12)) / 2, Math.Max(0.9 * dblDe_top, 0.72 * dblSpan))
                ' The bottom depth starts from dblSpan and the typical cover, while the top depth
                ' starts from the full slab thickness and the top cover, so the integral wearing
                ' thickness is subtracted only for the bottom bars.
                dblDe_bot = dblSpan - MyConcreteCover.dblEdgeClTypical - 0.5 * MyReinfTable.k1.dblDiameter
                dblDv_bot = Max(dblDe_bot - (MyReinfTable.k1.dblAsProv * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12)) / 2, Math.Max(0.9 * dblDe_bot, 0.72 * dblSpan))

                ' The shear critical point depends on dv, so the top dv must be computed before
                ' this search runs.
                dblYc_tr = MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblSpan, dblDv_top, "Slab - Corner - Shear")
                ' Shear demand is the set-1 shear interpolated at the critical point and kept with
                ' its stored sign. The left-of-interior-wall checks instead take the absolute
                ' value of the set-0 shear.
                dblVu = MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                             MySectionForces.dblSecForcesStr(0, Floor(dblYc_tr * 10), 1, 1), MySectionForces.dblSecForcesStr(0, Ceiling(dblYc_tr * 10), 1, 1))
                ' Both moment sets are read at the shear critical point because their signs
                ' decide, further down, which bar face is in flexural tension.
                dblMu_min = MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                                 MySectionForces.dblSecForcesStr(0, Floor(dblYc_tr * 10), 2, 0), MySectionForces.dblSecForcesStr(0, Ceiling(dblYc_tr * 10), 2, 0))
                dblMu_max = MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                                 MySectionForces.dblSecForcesStr(0, Floor(dblYc_tr * 10), 2, 1), MySectionForces.dblSecForcesStr(0, Ceiling(dblYc_tr * 10), 2, 1))
                ' Axial force comes from set 1 at midspan (section 5), not at the critical
                ' section.
                dblPu_max = MySectionForces.dblSecForcesStr(0, 5, 0, 1)

                'Determine the extent of transverse bars beyond critical section--------------------------------------------------------------------------------------------
                'Top transverse reinforcing: its bend is considered satisfied past the truncation point. Development length is determined in
                'accordance with point bond conditions.
                dblBendDev = (MyConcreteCover.dblEdgeClTypical + MyReinfTable.k2.iHorizLegLength - MyGeometry.dblExtWallThick / 2) / MyStructAnalysis.dblMembLength(0)
                ' Top-bar extent: dblBendDev is cover plus horizontal leg less half the exterior
                ' wall thickness, as a fraction of member length, and L_new steps back one
                ' development length. Example: member length 120, cover 2, leg 30 and wall 12 give
                ' (2+30-6)/120 = 0.2167. An 18 in. development length then gives L_new = 0.2167 -
                ' 0.15 = 0.0667.
                L_new = dblBendDev - GetDevelopmentLength(MyReinfTable.k2.iBarSize, MyReinfTable.k2.dblSpacing, _
                                                          MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - MyReinfTable.k2.dblDiameter, _
                                                          (MyConcreteCover.dblEdgeClTopOfSlab + MyReinfTable.k2.dblDiameter / 2), _
                                                          MyMaterials) / MyStructAnalysis.dblMembLength(0)
                ' Full area up to L_new, a linear drop to zero between L_new and dblBendDev, and
                ' none beyond. With the numbers above and dblYc_tr = 0.1, the area is
                ' As*(0.2167-0.1)/0.15, about 0.78 of the provided area.
                If dblYc_tr <= L_new Then
                    dblAs_top = MyReinfTable.k2.dblAsProv
                ElseIf dblYc_tr <= dblBendDev Then
                    dblAs_top = MyStdFun.Interpolate(dblYc_tr, L_new, dblBendDev, MyReinfTable.k2.dblAsProv, 0)
                Else
                    dblAs_top = 0
                End If
                'Bottom transverse reinforcing: development length is determined in accordance with point bond conditions.
                dblBendDev = (MyConcreteCover.dblEndClTransvBar - MyGeometry.dblExtWallThick / 2) / MyStructAnalysis.dblMembLength(0)                      'Get percentage of span at end of bottom bar
                ' Bottom-bar extent runs the other way. dblBendDev is end cover less half the wall
                ' thickness as a fraction of member length, so it is negative when that cover is
                ' under half the wall. L_new adds one development length to it.
                L_new = dblBendDev + GetDevelopmentLength(MyReinfTable.k1.iBarSize, MyReinfTable.k1.dblSpacing, _
                                                           MyConcreteCover.dblEdgeClTypical, _
                                                           (MyConcreteCover.dblEdgeClTypical + MyReinfTable.k1.dblDiameter / 2), _
                                                           MyMaterials) / MyStructAnalysis.dblMembLength(0)
                ' Zero area before the bar end, a linear rise to the full area at L_new, and full
                ' area past it.
                If dblYc_tr >= L_new Then
                    dblAs_bott = MyReinfTable.k1.dblAsProv
                ElseIf dblYc_tr >= dblBendDev Then
                    dblAs_bott = MyStdFun.Interpolate(dblYc_tr, dblBendDev, L_new, 0, MyReinfTable.k1.dblAsProv)
                Else
                    dblAs_bott = 0
                End If

                ' Chooses which face's steel governs shear. Both moments at or below zero means
                ' only the top bars are in tension, and both above zero means only the bottom
                ' bars. Any mix runs both checks and keeps the lower capacity.
                If dblMu_min <= 0 And dblMu_max <= 0 Then
                    strReport += "--> Critical section is at " & dblYc_tr.ToString("0.000") & " point." & vbCrLf
                    strReport += "Vu = " & dblVu.ToString("0.00") & " kip, Mu (min) = " & dblMu_min.ToString("0.0") & " in-kip, Mu (max) = " & dblMu_max.ToString("0.0") & " in-kip" & vbCrLf
                    strReport += "Pu (max) = " & dblPu_max.ToString("0.00") & " kip" & vbCrLf
                    strReport += "Flexural tension will occur in top transverse reinforcing only." & vbCrLf & vbCrLf
                    strReport += "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbCrLf
                    ' The top-face check gets the absolute value of the set-0 moment, the tapered
                    ' area dblAs_top and the top de and dv.
                    MyShearCheck = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAs_top, 12.0, _
                                                       dblDe_top, dblDv_top, dblPu_max, dblVu, Math.Abs(dblMu_min), "Slab")
                    strReport += MyShearCheck.strReport

                ElseIf dblMu_min > 0 And dblMu_max > 0 Then
                    strReport += "--> Critical section is at " & dblYc_tr.ToString("0.000") & " point." & vbCrLf
                    strReport += "Vu = " & dblVu.ToString("0.00") & " kip, Mu (min) = " & dblMu_min.ToString("0.0") & " in-kip, Mu (max) = " & dblMu_max.ToString("0.0") & " in-kip" & vbCrLf
                    strReport += "Pu (max) = " & dblPu_max.ToString("0.00") & " kip" & vbCrLf
                    strReport += "Flexural tension will occur in bottom transverse reinforcing only." & vbCrLf & vbCrLf
                    strReport += "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbCrLf
                    ' The bottom-face check gets the set-1 moment as is, with dblAs_bott and the
                    ' bottom depths.
                    MyShearCheck = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAs_bott, 12.0, _
                                                       dblDe_bot, dblDv_bot, dblPu_max, dblVu, dblMu_max, "Slab")
                    strReport += MyShearCheck.strReport

                Else
                    strReport += "--> Critical section is at " & dblYc_tr.ToString("0.000") & " point." & vbCrLf
                    strReport += "Vu = " & dblVu.ToString("0.00") & " kip, Mu (min) = " & dblMu_min.ToString("0.0") & " in-kip, Mu (max) = " & dblMu_max.ToString("0.0") & " in-kip" & vbCrLf
                    strReport += "Pu (max) = " & dblPu_max.ToString("0.00") & " kip" & vbCrLf
                    strReport += "Flexural tension will occur in both top and bottom transverse reinforcing." & vbCrLf & vbCrLf
                    strReport += "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbCrLf
                    ' With mixed signs the top-face check runs first, and its capacity is saved
                    ' before the bottom-face check overwrites MyShearCheck.
                    MyShearCheck = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAs_top, 12.0, _
                                                       dblDe_top, dblDv_top, dblPu_max, dblVu, Math.Abs(dblMu_min), "Slab")
                    strReport += MyShearCheck.strReport
                    dblShearCapacity = MyShearCheck.dblCapacity
                    ' The top log is captured only when that check fails, and it is swapped in
                    ' only if the top capacity proves lower.
                    If MyShearCheck.bIsDesignAdequate = False Then strNonCompliantLogIncomplete = MyShearCheck.strNonCompliantLog

                    strReport += "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbCrLf
                    MyShearCheck = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAs_bott, 12.0, _
                                                       dblDe_bot, dblDv_bot, dblPu_max, dblVu, dblMu_max, "Slab")
                    strReport += MyShearCheck.strReport
                    'Take whichever is lower
                    If dblShearCapacity < MyShearCheck.dblCapacity Then MyShearCheck.dblCapacity = dblShearCapacity : MyShearCheck.strNonCompliantLog = strNonCompliantLogIncomplete
                    ' The If just above leaves the lower of the two capacities, with its matching
                    ' log, in MyShearCheck, so the comparison that follows uses the controlling
                    ' value. Example: top 9.1 kip and bottom 11.4 kip leave 9.1.
                    strReport += "--> Controlling shear capacity." & vbCrLf
                End If

                ' Adequacy is decided here by comparing Vu with the capacity, not by the
                ' sub-check's own flag. The ratio is plain Double division, so a zero capacity
                ' with nonzero Vu yields an infinite ratio rather than an error.
                If dblVu <= MyShearCheck.dblCapacity Then
                    strReport += "Vu = " & dblVu.ToString("0.00") & " kip <= PhiVn = " & MyShearCheck.dblCapacity.ToString("0.00") & " kip" & vbCrLf
                    strReport += "<< Shear capacity of slab is adequate.  Demand-Capacity Ratio = " & (dblVu / MyShearCheck.dblCapacity).ToString("0.000") & " >>" & vbCrLf & vbCrLf
                Else
                    strReport += "Vu = " & dblVu.ToString("0.00") & " kip > PhiVn = " & MyShearCheck.dblCapacity.ToString("0.00") & " kip" & vbCrLf
                    strReport += "<< Design shear EXCEEDS shear capacity of slab.  Demand-Capacity Ratio = " & (dblVu / MyShearCheck.dblCapacity).ToString("0.000") & " >>" & vbCrLf & vbCrLf
                    ' The log entry carries only a heading and the ratio; the detailed numbers
                    ' stay in the report.
                    strNonCompliantLog += "*** Shear in Slab Near Exterior Wall ***" & vbCrLf
                    strNonCompliantLog += "Insufficient shear capacity.  Demand-Capacity Ratio = " & (dblVu / MyShearCheck.dblCapacity).ToString("0.000") & vbCrLf & vbCrLf
                    bIsDesignAdequate = False
                End If


            ' Two cells repeat the one-cell checks, with k4 as the exterior-wall top bar and k1
            ' plus k2 as staggered bottom bars. They then add flexure and shear checks on member 0
            ' beside the interior wall.
            Case 2              'Two Cell Design

                'Check Top Transverse Reinforcing over Exterior Wall ----------------------------------------------------------------------------------------
                strReport += "*** Check Top Transverse Reinforcing at Exterior Wall ***" & vbCrLf & vbCrLf

                'Set structural slab thickness
                dblSpan = MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick

                ' The same corner flexure search and interpolation as for one cell; only the bar
                ' reference changes.
                dblYc_tr = MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblSpan, 0, "Slab - Corner - Flexure")
                dblYc_trExt = dblYc_tr
                dblMu_top = -MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                                  MySectionForces.dblSecForcesStr(0, Floor(dblYc_tr * 10), 2, 0), MySectionForces.dblSecForcesStr(0, Ceiling(dblYc_tr * 10), 2, 0))
                dblMuSer_top = -MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                                     MySectionForces.dblSecForcesSer1(0, Floor(dblYc_tr * 10), 2, 0), MySectionForces.dblSecForcesSer1(0, Ceiling(dblYc_tr * 10), 2, 0))
                ' Member 0's value is used for every two-cell flexure check, including the one
                ' over the interior wall.
                dblPuNeg = -Min(MySectionForces.dblSecForcesSer1(0, 5, 0, 1), 0)

                strReport += "--> Critical section is at " & dblYc_trExt.ToString("0.000") & " point, Mu = " & _
                    dblMu_top.ToString("0.0") & " in-kip, Mser = " & dblMuSer_top.ToString("0.0") & " in-kip" & vbCrLf
                ' k4 replaces k2 as the exterior-wall top bar; k2 becomes part of the bottom
                ' layer.
                strReport += "Provided reinforcing is #" & MyReinfTable.k4.iBarSize & " @ " & MyReinfTable.k4.dblSpacing.ToString("0.0") & " in." & vbCrLf & vbCrLf

                ' The top-bar depth now uses k4's diameter.
                dblFd = MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - BarDiameter(MyReinfTable.k4.iBarSize) / 2

                MyFlexCheck = GetFlexuralDesignCheck(MyResistFactors, MyMaterials, MyCulvOptions, dblMu_top, dblMuSer_top, dblPuNeg, dblSpan, 12.0, MyReinfTable.k4.dblAsProv, dblFd, MyReinfTable.k4.dblSpacing, MyLoadFactors.dblExposureFactorSlab)
                strReport += MyFlexCheck.strReport
                If MyFlexCheck.bIsDesignAdequate = False Then
                    strNonCompliantLog += "*** Top Transverse Reinforcing in Slab at Exterior Wall ***" & vbCrLf
                    strNonCompliantLog += MyFlexCheck.strNonCompliantLog & vbCrLf
                    bIsDesignAdequate = False
                End If

                'Check Bottom Transverse Reinforcing -----------------------------------------------------------------------------------------------------------------------
                strReport += "*** Check Bottom Transverse Reinforcing ***" & vbCrLf & vbCrLf

                ' Section 6 joins the positive-moment search. Example: 45.0, 52.3 and 50.1 in-kip
                ' at sections 4, 5 and 6 give 52.3.
                dblMu_bot = Math.Max(MySectionForces.dblSecForcesStr(0, 4, 2, 1), Math.Max(MySectionForces.dblSecForcesStr(0, 5, 2, 1), MySectionForces.dblSecForcesStr(0, 6, 2, 1)))
                dblMuSer_bot = Math.Max(MySectionForces.dblSecForcesSer1(0, 4, 2, 1), Math.Max(MySectionForces.dblSecForcesSer1(0, 5, 2, 1), MySectionForces.dblSecForcesSer1(0, 6, 2, 1)))
                strReport += "--> Mu = " & dblMu_bot.ToString("0.0") & " in-kip, Mser = " & dblMuSer_bot.ToString("0.0") & " in-kip" & vbCrLf

                'Rows are staggered so spacing is doubled
                If MyReinfTable.k1.iBarSize = MyReinfTable.k2.iBarSize Then
                    ' k1 and k2 alternate, so the combined layer is reported at half of k1's
                    ' spacing: 12 in. becomes 6.0 in. The second form lists both sizes when they
                    ' differ.
                    strReport += "Provided reinforcing is #" & MyReinfTable.k1.iBarSize & " @ " & (MyReinfTable.k1.dblSpacing / 2).ToString("0.0") & " in." & vbCrLf & vbCrLf
                Else
                    strReport += "Provided reinforcing is #" & MyReinfTable.k2.iBarSize & " & #" & MyReinfTable.k1.iBarSize & " @ " & (MyReinfTable.k1.dblSpacing / 2).ToString("0.0") & " in." & vbCrLf & vbCrLf
                End If

                ' The combined k1 and k2 area is checked at k1's depth and half of k1's spacing.
                MyFlexCheck = GetFlexuralDesignCheck(MyResistFactors, MyMaterials, MyCulvOptions, dblMu_bot, dblMuSer_bot, dblPuNeg, dblSpan, 12.0, MyReinfTable.k1.dblAsProv + MyReinfTable.k2.dblAsProv, MyReinfTable.k1.dbl_de, MyReinfTable.k1.dblSpacing / 2, MyLoadFactors.dblExposureFactorSlab)
                strReport += MyFlexCheck.strReport
                If MyFlexCheck.bIsDesignAdequate = False Then
                    strNonCompliantLog += "*** Bottom Transverse Reinforcing in Slab ***" & vbCrLf
                    strNonCompliantLog += MyFlexCheck.strNonCompliantLog & vbCrLf
                    bIsDesignAdequate = False
                End If

                'Check Top Transverse Rebar Over Interior Wall ---------------------------------------------------------------------------------------
                strReport += "*** Check Top Transverse Reinforcing Over Interior Wall ***" & vbCrLf & vbCrLf

                ' Flexural critical point on member 0 next to the interior wall, saved in
                ' dblYc_tr1 for the k7 length check near the end.
                dblYc_tr = MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblSpan, 0, "Slab - Lt Int Wall - Flexure")
                dblYc_tr1 = dblYc_tr
                ' Absolute value is taken rather than a sign flip, so the demand is positive
                ' whichever sign the interpolated set-0 moment has.
                dblMu1 = Abs(MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                                  MySectionForces.dblSecForcesStr(0, Floor(dblYc_tr * 10), 2, 0), MySectionForces.dblSecForcesStr(0, Ceiling(dblYc_tr * 10), 2, 0)))
                dblMuSer1 = Abs(MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                                     MySectionForces.dblSecForcesSer1(0, Floor(dblYc_tr * 10), 2, 0), MySectionForces.dblSecForcesSer1(0, Ceiling(dblYc_tr * 10), 2, 0)))
                strReport += "--> Critical section is at " & dblYc_tr1.ToString("0.000") & " point, Mu = " & dblMu1.ToString("0.0") & " in-kip, Mser = " & dblMuSer1.ToString("0.0") & " in-kip" & vbCrLf
                'Rows are staggered so spacing is doubled.
                If MyReinfTable.k6.iBarSize = MyReinfTable.k7.iBarSize Then
                    ' k6 and k7 alternate over the wall, so the pair is reported at half of k6's
                    ' spacing.
                    strReport += "Provided reinforcing is #" & MyReinfTable.k6.iBarSize & " @ " & (MyReinfTable.k6.dblSpacing / 2).ToString("0.0") & " in." & vbCrLf & vbCrLf
                Else
                    strReport += "Provided reinforcing is #" & MyReinfTable.k6.iBarSize & " & #" & MyReinfTable.k7.iBarSize & " @ " & (MyReinfTable.k6.dblSpacing / 2).ToString("0.0") & " in." & vbCrLf & vbCrLf
                End If

                ' Uses the combined k6 and k7 area at k7's depth, with member 0's dblPuNeg as the
                ' axial input.
                MyFlexCheck = GetFlexuralDesignCheck(MyResistFactors, MyMaterials, MyCulvOptions, dblMu1, dblMuSer1, dblPuNeg, dblSpan, 12.0, MyReinfTable.k6.dblAsProv + MyReinfTable.k7.dblAsProv, MyReinfTable.k7.dbl_de, MyReinfTable.k6.dblSpacing / 2, MyLoadFactors.dblExposureFactorSlab)
                strReport += MyFlexCheck.strReport
                If MyFlexCheck.bIsDesignAdequate = False Then
                    strNonCompliantLog += "*** Top Transverse Reinforcing in Slab Over Interior Wall ***" & vbCrLf
                    strNonCompliantLog += MyFlexCheck.strNonCompliantLog & vbCrLf
                    bIsDesignAdequate = False
                End If

                'Check Shear Capacity Near Exterior Wall ------------------------------------------------------------------------------------------------------------------
                strReport += "*** Check Shear Capacity of Slab Near Exterior Wall ***" & vbCrLf & vbCrLf

                ' Exterior-wall shear follows the one-cell sequence, with k4 in place of k2 for
                ' the top depth and the top-bar extent.
                dblSpan = MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick     'Set structural slab thickness

                'Get effective depths of transverse bars for shear
                dblDe_top = MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - 0.5 * MyReinfTable.k4.dblDiameter
                dblDv_top = Max(dblDe_top - (MyReinfTable.k4.dblAsProv * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12)) / 2, Math.Max(0.9 * dblDe_top, 0.72 * dblSpan))
                dblDe_bot = dblSpan - MyConcreteCover.dblEdgeClTypical - 0.5 * MyReinfTable.k1.dblDiameter
                dblDv_bot = Max(dblDe_bot - (MyReinfTable.k1.dblAsProv * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12)) / 2, Math.Max(0.9 * dblDe_bot, 0.72 * dblSpan))

                dblYc_tr = MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblSpan, dblDv_top, "Slab - Corner - Shear")
                dblVu = MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                             MySectionForces.dblSecForcesStr(0, Floor(dblYc_tr * 10), 1, 1), MySectionForces.dblSecForcesStr(0, Ceiling(dblYc_tr * 10), 1, 1))
                dblMu_min = MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                                 MySectionForces.dblSecForcesStr(0, Floor(dblYc_tr * 10), 2, 0), MySectionForces.dblSecForcesStr(0, Ceiling(dblYc_tr * 10), 2, 0))
                dblMu_max = MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                                 MySectionForces.dblSecForcesStr(0, Floor(dblYc_tr * 10), 2, 1), MySectionForces.dblSecForcesStr(0, Ceiling(dblYc_tr * 10), 2, 1))
                ' Member 0's midspan axial again; it stays in dblPu_max and the interior-wall
                ' shear check below reuses it.
                dblPu_max = MySectionForces.dblSecForcesStr(0, 5, 0, 1)

                'Determine the extent of transverse bars beyond dblYc_tr--------------------------------------------------------------------------------------------
                'Top transverse reinforcing: its bend is considered satisfied past the truncation point. Development length is determined in
                'accordance with point bond conditions.
                dblBendDev = (MyConcreteCover.dblEdgeClTypical + MyReinfTable.k4.iHorizLegLength - MyGeometry.dblExtWallThick / 2) / MyStructAnalysis.dblMembLength(0)
                ' k4's leg and development length set the top-bar taper here, as k2's did for one
                ' cell.
                L_new = dblBendDev - GetDevelopmentLength(MyReinfTable.k4.iBarSize, MyReinfTable.k4.dblSpacing, _
                                                          MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - MyReinfTable.k4.dblDiameter, _
                                                          (MyConcreteCover.dblEdgeClTopOfSlab + MyReinfTable.k4.dblDiameter / 2), _
                                                          MyMaterials) / MyStructAnalysis.dblMembLength(0)
                If dblYc_tr <= L_new Then
                    dblAs_top = MyReinfTable.k4.dblAsProv
                ElseIf dblYc_tr <= dblBendDev Then
                    dblAs_top = MyStdFun.Interpolate(dblYc_tr, L_new, dblBendDev, MyReinfTable.k4.dblAsProv, 0)
                Else
                    dblAs_top = 0
                End If
                'Bottom transverse reinforcing: development length is determined in accordance with point bond conditions.
                dblBendDev = (MyConcreteCover.dblEndClTransvBar - MyGeometry.dblExtWallThick / 2) / MyStructAnalysis.dblMembLength(0)
                ' Only k1 counts for the bottom face at this section; k2 is not added to the area.
                L_new = dblBendDev + GetDevelopmentLength(MyReinfTable.k1.iBarSize, MyReinfTable.k1.dblSpacing, _
                                                           MyConcreteCover.dblEdgeClTypical, _
                                                           (MyConcreteCover.dblEdgeClTypical + MyReinfTable.k1.dblDiameter / 2), _
                                                           MyMaterials) / MyStructAnalysis.dblMembLength(0)
                If dblYc_tr >= L_new Then
                    dblAs_bott = MyReinfTable.k1.dblAsProv
                ElseIf dblYc_tr >= dblBendDev Then
                    dblAs_bott = MyStdFun.Interpolate(dblYc_tr, dblBendDev, L_new, 0, MyReinfTable.k1.dblAsProv)
                Else
                    dblAs_bott = 0
                End If

                ' The same face selection as for one cell, with the top-face inputs now based on
                ' k4.
                If dblMu_min <= 0 And dblMu_max <= 0 Then
                    strReport += "--> Critical section is at " & dblYc_tr.ToString("0.000") & " point." & vbCrLf
                    strReport += "Vu = " & dblVu.ToString("0.00") & " kip, Mu (min) = " & dblMu_min.ToString("0.0") & " in-kip, Mu (max) = " & dblMu_max.ToString("0.0") & " in-kip" & vbCrLf
                    strReport += "Pu (max) = " & dblPu_max.ToString("0.00") & " kip" & vbCrLf
                    strReport += "Flexural tension will occur in top transverse reinforcing only." & vbCrLf & vbCrLf
                    strReport += "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbCrLf
                    MyShearCheck = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAs_top, 12.0, _
                                                       dblDe_top, dblDv_top, dblPu_max, dblVu, Math.Abs(dblMu_min), "Slab")
                    strReport += MyShearCheck.strReport

                ElseIf dblMu_min > 0 And dblMu_max > 0 Then
                    strReport += "--> Critical section is at " & dblYc_tr.ToString("0.000") & " point." & vbCrLf
                    strReport += "Vu = " & dblVu.ToString("0.00") & " kip, Mu (min) = " & dblMu_min.ToString("0.0") & " in-kip, Mu (max) = " & dblMu_max.ToString("0.0") & " in-kip" & vbCrLf
                    strReport += "Pu (max) = " & dblPu_max.ToString("0.00") & " kip" & vbCrLf
                    strReport += "Flexural tension will occur in bottom transverse reinforcing only." & vbCrLf & vbCrLf
                    strReport += "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbCrLf
                    MyShearCheck = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAs_bott, 12.0, _
                                                       dblDe_bot, dblDv_bot, dblPu_max, dblVu, dblMu_max, "Slab")
                    strReport += MyShearCheck.strReport

                Else
                    strReport += "--> Critical section is at " & dblYc_tr.ToString("0.000") & " point." & vbCrLf
                    strReport += "Vu = " & dblVu.ToString("0.00") & " kip, Mu (min) = " & dblMu_min.ToString("0.0") & " in-kip, Mu (max) = " & dblMu_max.ToString("0.0") & " in-kip" & vbCrLf
                    strReport += "Pu (max) = " & dblPu_max.ToString("0.00") & " kip" & vbCrLf
                    strReport += "Flexural tension will occur in both top and bottom transverse reinforcing." & vbCrLf & vbCrLf
                    strReport += "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbCrLf
                    ' Mixed signs again run the top check and then the bottom check, keeping the
                    ' lower capacity.
                    MyShearCheck = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAs_top, 12.0, _
                                                       dblDe_top, dblDv_top, dblPu_max, dblVu, Math.Abs(dblMu_min), "Slab")
                    strReport += MyShearCheck.strReport
                    dblShearCapacity = MyShearCheck.dblCapacity
                    If MyShearCheck.bIsDesignAdequate = False Then strNonCompliantLogIncomplete = MyShearCheck.strNonCompliantLog

                    strReport += "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbCrLf
                    MyShearCheck = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAs_bott, 12.0, _
                                                       dblDe_bot, dblDv_bot, dblPu_max, dblVu, dblMu_max, "Slab")
                    strReport += MyShearCheck.strReport
                    'Take whichever is lower
                    If dblShearCapacity < MyShearCheck.dblCapacity Then MyShearCheck.dblCapacity = dblShearCapacity : MyShearCheck.strNonCompliantLog = strNonCompliantLogIncomplete
                    strReport += "--> Controlling shear capacity." & vbCrLf
                End If

                ' The interior-wall shear block that follows replaces MyShearCheck, so this
                ' verdict must be recorded first.
                If dblVu <= MyShearCheck.dblCapacity Then
                    strReport += "Vu = " & dblVu.ToString("0.00") & " kip <= PhiVn = " & MyShearCheck.dblCapacity.ToString("0.00") & " kip" & vbCrLf
                    strReport += "<< Shear capacity of slab is adequate.  Demand-Capacity Ratio = " & (dblVu / MyShearCheck.dblCapacity).ToString("0.000") & " >>" & vbCrLf & vbCrLf
                Else
                    strReport += "Vu = " & dblVu.ToString("0.00") & " kip > PhiVn = " & MyShearCheck.dblCapacity.ToString("0.00") & " kip" & vbCrLf
                    strReport += "<< Design shear EXCEEDS shear capacity of slab.  Demand-Capacity Ratio = " & (dblVu / MyShearCheck.dblCapacity).ToString("0.000") & " >>" & vbCrLf & vbCrLf
                    strNonCompliantLog += "*** Shear in Slab Near Exterior Wall ***" & vbCrLf
                    strNonCompliantLog += "Insufficient shear capacity.  Demand-Capacity Ratio = " & (dblVu / MyShearCheck.dblCapacity).ToString("0.000") & vbCrLf & vbCrLf
                    bIsDesignAdequate = False
                End If

                'Check Shear Capacity Left of Interior Wall ------------------------------------------------------------------------------------------------
                strReport += "*** Check Shear Capacity of Slab Left of Interior Wall ***" & vbCrLf & vbCrLf

                'Get effective depth of top transverse bars for shear where adjacent to interior wall (k7 and k6 are collinear)
                dblDe_top = MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - 0.5 * MyReinfTable.k7.dblDiameter
                'Get stress block depth to get effective shear depth
                dblDv_top = Max(dblDe_top - ((MyReinfTable.k6.dblAsProv + MyReinfTable.k7.dblAsProv) * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12)) / 2, Math.Max(0.9 * dblDe_top, 0.72 * dblSpan))

                ' The top depths just above use k7's diameter and the combined k6+k7 area, and the
                ' shear search next to the interior wall uses that dv.
                dblYc_tr = MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblSpan, dblDv_top, "Slab - Lt Int Wall - Shear")
                ' Near the interior-wall end of member 0 the code reads the set-0 shear and takes
                ' its absolute value, so a negative shear there becomes a positive demand.
                ' Example: -14.2 kip gives dblVu1 = 14.2.
                dblVu1 = Abs(MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                                  MySectionForces.dblSecForcesStr(0, Floor(dblYc_tr * 10), 1, 0), MySectionForces.dblSecForcesStr(0, Ceiling(dblYc_tr * 10), 1, 0)))
                ' The moment sets at the same point drive the face selection below.
                dblMu_min1 = MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                                  MySectionForces.dblSecForcesStr(0, Floor(dblYc_tr * 10), 2, 0), MySectionForces.dblSecForcesStr(0, Ceiling(dblYc_tr * 10), 2, 0))
                dblMu_max1 = MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                                  MySectionForces.dblSecForcesStr(0, Floor(dblYc_tr * 10), 2, 1), MySectionForces.dblSecForcesStr(0, Ceiling(dblYc_tr * 10), 2, 1))

                'Determine the extent of transverse bars beyond dblYc_tr--------------------------------------------------------------------------------------------
                'k6 extends past point at dblYc_tr. k7 is truncated & developed. Development length is determined in accordance
                'with point bond conditions.
                dblBendDev = 1 - MyReinfTable.k7.iEndDim / MyStructAnalysis.dblMembLength(0)
                ' k7 is the truncated top bar. dblBendDev = 1 - k7.iEndDim/L is where it starts,
                ' counted back from the member's far end, and L_new adds a development length
                ' found at half of k7's spacing. Example: L = 130 and iEndDim = 26 give 0.8, and a
                ' 19.5 in. length gives L_new = 0.95.
                L_new = dblBendDev + GetDevelopmentLength(MyReinfTable.k7.iBarSize, (MyReinfTable.k7.dblSpacing / 2), _
                                                          MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - MyReinfTable.k7.dblDiameter, _
                                                          MyConcreteCover.dblEdgeClTopOfSlab + MyReinfTable.k7.dblDiameter / 2, _
                                                          MyMaterials) / MyStructAnalysis.dblMembLength(0)
                ' k6 always counts in full. k7 adds nothing before its start, ramps up until
                ' L_new, then counts in full. At dblYc_tr = 0.9 with the figures above, k7
                ' contributes (0.9-0.8)/0.15, two thirds of its area.
                If dblYc_tr >= L_new Then
                    dblAs_top = MyReinfTable.k7.dblAsProv + MyReinfTable.k6.dblAsProv
                ElseIf dblYc_tr >= dblBendDev Then
                    dblAs_top = MyStdFun.Interpolate(dblYc_tr, dblBendDev, L_new, 0, MyReinfTable.k7.dblAsProv) + MyReinfTable.k6.dblAsProv
                Else
                    dblAs_top = MyReinfTable.k6.dblAsProv
                End If
                'Bottom transverse reinforcing is full length. Development length is not checked because it is beyond the critical section.
                dblAs_bott = MyReinfTable.k1.dblAsProv

                ' The bottom depths and dblPu_max used below are the values left by the
                ' exterior-wall shear block; only the bottom area is reset to k1's full area.
                If dblMu_min1 <= 0 And dblMu_max1 <= 0 Then
                    strReport += "--> Critical section is at " & dblYc_tr.ToString("0.000") & " point." & vbCrLf
                    strReport += "Vu = " & dblVu1.ToString("0.00") & " kip, Mu (min) = " & dblMu_min1.ToString("0.0") & " in-kip, Mu (max) = " & dblMu_max1.ToString("0.0") & " in-kip" & vbCrLf
                    strReport += "Pu (max) = " & dblPu_max.ToString("0.00") & " kip" & vbCrLf
                    strReport += "Flexural tension will occur in top transverse reinforcing only." & vbCrLf & vbCrLf
                    strReport += "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbCrLf
                    ' Demand dblVu1 and moment dblMu_min1 come from the interior-wall section,
                    ' while the depths and the axial value come from the earlier blocks noted
                    ' above.
                    MyShearCheck = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAs_top, 12.0, _
                                                       dblDe_top, dblDv_top, dblPu_max, dblVu1, Math.Abs(dblMu_min1), "Slab")
                    strReport += MyShearCheck.strReport

                ElseIf dblMu_min1 > 0 And dblMu_max1 > 0 Then
                    strReport += "--> Critical section is at " & dblYc_tr.ToString("0.000") & " point." & vbCrLf
                    strReport += "Vu = " & dblVu1.ToString("0.00") & " kip, Mu (min) = " & dblMu_min1.ToString("0.0") & " in-kip, Mu (max) = " & dblMu_max1.ToString("0.0") & " in-kip" & vbCrLf
                    strReport += "Pu (max) = " & dblPu_max.ToString("0.00") & " kip" & vbCrLf
                    strReport += "Flexural tension will occur in bottom transverse reinforcing only." & vbCrLf & vbCrLf
                    strReport += "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbCrLf
                    MyShearCheck = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAs_bott, 12.0, _
                                                       dblDe_bot, dblDv_bot, dblPu_max, dblVu1, dblMu_max1, "Slab")
                    strReport += MyShearCheck.strReport

                Else
                    strReport += "--> Critical section is at " & dblYc_tr.ToString("0.000") & " point." & vbCrLf
                    strReport += "Vu = " & dblVu1.ToString("0.00") & " kip, Mu (min) = " & dblMu_min1.ToString("0.0") & " in-kip, Mu (max) = " & dblMu_max1.ToString("0.0") & " in-kip" & vbCrLf
                    strReport += "Pu (max) = " & dblPu_max.ToString("0.00") & " kip" & vbCrLf
                    strReport += "Flexural tension will occur in both top and bottom transverse reinforcing." & vbCrLf & vbCrLf
                    strReport += "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbCrLf
                    ' The mixed case keeps the lower of the k6+k7 capacity and the k1 capacity.
                    MyShearCheck = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAs_top, 12.0, _
                                                       dblDe_top, dblDv_top, dblPu_max, dblVu1, Math.Abs(dblMu_min1), "Slab")
                    strReport += MyShearCheck.strReport
                    dblShearCapacity = MyShearCheck.dblCapacity
                    If MyShearCheck.bIsDesignAdequate = False Then strNonCompliantLogIncomplete = MyShearCheck.strNonCompliantLog

                    strReport += "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbCrLf
                    MyShearCheck = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAs_bott, 12.0, _
                                                       dblDe_bot, dblDv_bot, dblPu_max, dblVu1, dblMu_max1, "Slab")
                    strReport += MyShearCheck.strReport
                    'Take whichever is lower
                    If dblShearCapacity < MyShearCheck.dblCapacity Then MyShearCheck.dblCapacity = dblShearCapacity : MyShearCheck.strNonCompliantLog = strNonCompliantLogIncomplete
                    strReport += "--> Controlling shear capacity." & vbCrLf
                End If

                ' The same verdict as at the exterior wall, using dblVu1 and logged under the
                ' interior-wall heading.
                If dblVu1 <= MyShearCheck.dblCapacity Then
                    strReport += "Vu = " & dblVu1.ToString("0.00") & " kip <= PhiVn = " & MyShearCheck.dblCapacity.ToString("0.00") & " kip" & vbCrLf
                    strReport += "<< Shear capacity of slab is adequate.  Demand-Capacity Ratio = " & (dblVu1 / MyShearCheck.dblCapacity).ToString("0.000") & " >>" & vbCrLf & vbCrLf
                Else
                    strReport += "Vu = " & dblVu1.ToString("0.00") & " kip > PhiVn = " & MyShearCheck.dblCapacity.ToString("0.00") & " kip" & vbCrLf
                    strReport += "<< Design shear EXCEEDS shear capacity of slab.  Demand-Capacity Ratio = " & (dblVu1 / MyShearCheck.dblCapacity).ToString("0.000") & " >>" & vbCrLf & vbCrLf
                    strNonCompliantLog += "*** Shear in Slab Near Interior Wall ***" & vbCrLf
                    strNonCompliantLog += "Insufficient shear capacity.  Demand-Capacity Ratio = " & (dblVu1 / MyShearCheck.dblCapacity).ToString("0.000") & vbCrLf & vbCrLf
                    bIsDesignAdequate = False
                End If

            ' Three cells add a second member. Member 1 supplies the right side of the interior
            ' wall and the middle-span bottom bars (k3), and its axial value feeds the span-2 and
            ' over-wall flexure checks.
            Case 3              'Three Cell Design

                'Check Top Transverse Reinforcing over Exterior Wall ----------------------------------------------------------------------------------------
                strReport += "*** Check Top Transverse Reinforcing at Exterior Wall ***" & vbCrLf & vbCrLf

                'Set structural slab thickness
                dblSpan = MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick

                dblYc_tr = MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblSpan, 0, "Slab - Corner - Flexure")
                dblYc_trExt = dblYc_tr
                dblMu_top = -MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                                  MySectionForces.dblSecForcesStr(0, Floor(dblYc_tr * 10), 2, 0), MySectionForces.dblSecForcesStr(0, Ceiling(dblYc_tr * 10), 2, 0))
                dblMuSer_top = -MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                                     MySectionForces.dblSecForcesSer1(0, Floor(dblYc_tr * 10), 2, 0), MySectionForces.dblSecForcesSer1(0, Ceiling(dblYc_tr * 10), 2, 0))
                dblPuNeg = -Min(MySectionForces.dblSecForcesSer1(0, 5, 0, 1), 0)
                ' The same negative-part rule applied to member 1's midspan service axial. It is
                ' used for span 2 and, through Min, for the interior-wall top bars.
                dblPuNeg_rt = -Min(MySectionForces.dblSecForcesSer1(1, 5, 0, 1), 0)

                strReport += "--> Critical section is at " & dblYc_trExt.ToString("0.000") & " point, Mu = " & _
                    dblMu_top.ToString("0.0") & " in-kip, Mser = " & dblMuSer_top.ToString("0.0") & " in-kip" & vbCrLf
                strReport += "Provided reinforcing is #" & MyReinfTable.k4.iBarSize & " @ " & MyReinfTable.k4.dblSpacing.ToString("0.0") & " in." & vbCrLf & vbCrLf

                'Get effective depth of transverse bars for flexure
                dblFd = MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - BarDiameter(MyReinfTable.k4.iBarSize) / 2

                MyFlexCheck = GetFlexuralDesignCheck(MyResistFactors, MyMaterials, MyCulvOptions, dblMu_top, dblMuSer_top, dblPuNeg, dblSpan, 12.0, MyReinfTable.k4.dblAsProv, dblFd, MyReinfTable.k4.dblSpacing, MyLoadFactors.dblExposureFactorSlab)
                strReport += MyFlexCheck.strReport
                If MyFlexCheck.bIsDesignAdequate = False Then
                    strNonCompliantLog += "*** Top Transverse Reinforcing in Slab at Exterior Wall ***" & vbCrLf
                    strNonCompliantLog += MyFlexCheck.strNonCompliantLog & vbCrLf
                    bIsDesignAdequate = False
                End If

                'Check Bottom Transverse Rebar in Span 1 -----------------------------------------------------------------------------------------------------
                strReport += "*** Check Bottom Transverse Reinforcing in Span 1 ***" & vbCrLf & vbCrLf

                ' Span-1 bottom demand uses sections 4, 5 and 6 of member 0, as for two cells.
                dblMu_bot = Math.Max(MySectionForces.dblSecForcesStr(0, 4, 2, 1), Math.Max(MySectionForces.dblSecForcesStr(0, 5, 2, 1), MySectionForces.dblSecForcesStr(0, 6, 2, 1)))
                dblMuSer_bot = Math.Max(MySectionForces.dblSecForcesSer1(0, 4, 2, 1), Math.Max(MySectionForces.dblSecForcesSer1(0, 5, 2, 1), MySectionForces.dblSecForcesSer1(0, 6, 2, 1)))
                strReport += "--> Mu = " & dblMu_bot.ToString("0.0") & " in-kip, Mser = " & dblMuSer_bot.ToString("0.0") & " in-kip" & vbCrLf
                'Rows are staggered so spacing is doubled
                If MyReinfTable.k1.iBarSize = MyReinfTable.k2.iBarSize Then
                    strReport += "Provided reinforcing is #" & MyReinfTable.k1.iBarSize & " @ " & (MyReinfTable.k1.dblSpacing / 2).ToString("0.0") & " in." & vbCrLf & vbCrLf
                Else
                    strReport += "Provided reinforcing is #" & MyReinfTable.k2.iBarSize & " & #" & MyReinfTable.k1.iBarSize & " @ " & (MyReinfTable.k1.dblSpacing / 2).ToString("0.0") & " in." & vbCrLf & vbCrLf
                End If

                MyFlexCheck = GetFlexuralDesignCheck(MyResistFactors, MyMaterials, MyCulvOptions, dblMu_bot, dblMuSer_bot, dblPuNeg, dblSpan, 12.0, MyReinfTable.k1.dblAsProv + MyReinfTable.k2.dblAsProv, MyReinfTable.k1.dbl_de, MyReinfTable.k1.dblSpacing / 2, MyLoadFactors.dblExposureFactorSlab)
                strReport += MyFlexCheck.strReport
                If MyFlexCheck.bIsDesignAdequate = False Then
                    strNonCompliantLog += "*** Bottom Transverse Reinforcing in Slab in Span 1 ***" & vbCrLf
                    strNonCompliantLog += MyFlexCheck.strNonCompliantLog & vbCrLf
                    bIsDesignAdequate = False
                End If

                'Check Top Transverse Rebar Over Interior Wall ---------------------------------------------------------------------------------------
                strReport += "*** Check Top Transverse Reinforcing Over Interior Wall ***" & vbCrLf & vbCrLf

                ' Left-side flexural point on member 0, kept in dblYc_tr1.
                dblYc_tr = MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblSpan, 0, "Slab - Lt Int Wall - Flexure")
                dblYc_tr1 = dblYc_tr
                dblMu1 = Abs(MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                                  MySectionForces.dblSecForcesStr(0, Floor(dblYc_tr * 10), 2, 0), MySectionForces.dblSecForcesStr(0, Ceiling(dblYc_tr * 10), 2, 0)))
                dblMuSer1 = Abs(MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                                     MySectionForces.dblSecForcesSer1(0, Floor(dblYc_tr * 10), 2, 0), MySectionForces.dblSecForcesSer1(0, Ceiling(dblYc_tr * 10), 2, 0)))
                strReport += "--> Critical section left of wall is at " & dblYc_tr1.ToString("0.000") & " point" & vbCrLf
                strReport += "Mu = " & dblMu1.ToString("0.0") & " in-kip, Mser = " & dblMuSer1.ToString("0.0") & " in-kip" & vbCrLf & vbCrLf

                ' Right-side flexural point, read from member 1's tables and kept in dblYc_tr2 for
                ' the k7 length on that side.
                dblYc_tr = MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblSpan, 0, "Slab - Rt Int Wall - Flexure")
                dblYc_tr2 = dblYc_tr
                dblMu2 = Abs(MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                                  MySectionForces.dblSecForcesStr(1, Floor(dblYc_tr * 10), 2, 0), MySectionForces.dblSecForcesStr(1, Ceiling(dblYc_tr * 10), 2, 0)))
                dblMuSer2 = Abs(MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                                     MySectionForces.dblSecForcesSer1(1, Floor(dblYc_tr * 10), 2, 0), MySectionForces.dblSecForcesSer1(1, Ceiling(dblYc_tr * 10), 2, 0)))
                strReport += "--> Critical section right of wall is at " & dblYc_tr2.ToString("0.000") & " point" & vbCrLf
                strReport += "Mu = " & dblMu2.ToString("0.0") & " in-kip, Mser = " & dblMuSer2.ToString("0.0") & " in-kip" & vbCrLf & vbCrLf

                ' The larger side governs both. Example: 210.4 on the left and 188.9 on the right
                ' give dblMu = 210.4. The service moment is chosen independently, so it may come
                ' from the other side.
                dblMu = Math.Max(dblMu1, dblMu2)            'Choose maximum moment to use for both sections
                dblMuSer = Math.Max(dblMuSer1, dblMuSer2)   'Choose maximum moment to use for both sections
                strReport += "--> Controlling design moments are:" & vbCrLf
                strReport += "Mu = " & dblMu.ToString("0.0") & " in-kip, Mser = " & dblMuSer.ToString("0.0") & " in-kip" & vbCrLf

                'Rows are staggered so horizontal spacing is doubled
                If MyReinfTable.k6.iBarSize = MyReinfTable.k7.iBarSize Then
                    strReport += "Provided reinforcing is #" & MyReinfTable.k6.iBarSize & " @ " & _
                        (MyReinfTable.k6.dblSpacing / 2).ToString("0.0") & " in." & vbCrLf & vbCrLf
                Else
                    strReport += "Provided reinforcing is #" & MyReinfTable.k6.iBarSize & " & #" & MyReinfTable.k7.iBarSize & " @ " & _
                        (MyReinfTable.k6.dblSpacing / 2).ToString("0.0") & " in." & vbCrLf & vbCrLf
                End If

                'Check flexure
                MyFlexCheck = GetFlexuralDesignCheck(MyResistFactors, MyMaterials, MyCulvOptions, dblMu, dblMuSer, Min(dblPuNeg, dblPuNeg_rt), dblSpan, 12.0, _
                            MyReinfTable.k6.dblAsProv + MyReinfTable.k7.dblAsProv, MyReinfTable.k7.dbl_de, MyReinfTable.k6.dblSpacing / 2, MyLoadFactors.dblExposureFactorSlab)
                ' The flexure call just above uses Min(dblPuNeg, dblPuNeg_rt), the smaller of the
                ' two axial magnitudes (3.2 and 1.5 give 1.5), together with k7's depth and half
                ' of k6's spacing.
                strReport += MyFlexCheck.strReport
                If MyFlexCheck.bIsDesignAdequate = False Then
                    strNonCompliantLog += "*** Top Transverse Reinforcing in Slab Over Interior Wall ***" & vbCrLf
                    strNonCompliantLog += MyFlexCheck.strNonCompliantLog & vbCrLf
                    bIsDesignAdequate = False
                End If

                'Check Bottom Transverse Rebar in Span 2 -----------------------------------------------------------------------------------------------------
                strReport += "*** Check Bottom Transverse Reinforcing in Span 2 ***" & vbCrLf & vbCrLf

                ' Span-2 bottom demand uses only sections 4 and 5 of member 1.
                dblMu_bot2 = Math.Max(MySectionForces.dblSecForcesStr(1, 4, 2, 1), MySectionForces.dblSecForcesStr(1, 5, 2, 1))
                dblMuSer_bot2 = Math.Max(MySectionForces.dblSecForcesSer1(1, 4, 2, 1), MySectionForces.dblSecForcesSer1(1, 5, 2, 1))
                strReport += "--> Mu = " & dblMu_bot2.ToString("0.0") & " in-kip, Mser = " & dblMuSer_bot2.ToString("0.0") & " in-kip" & vbCrLf

                'Rows are staggered so spacing is doubled
                If MyReinfTable.k1.iBarSize = MyReinfTable.k3.iBarSize Then
                    ' k1 and k3 alternate in span 2, so the layer is reported at half of k1's
                    ' spacing.
                    strReport += "Provided reinforcing is #" & MyReinfTable.k1.iBarSize & " @ " & (MyReinfTable.k1.dblSpacing / 2).ToString("0.0") & " in." & vbCrLf & vbCrLf
                Else
                    strReport += "Provided reinforcing is #" & MyReinfTable.k3.iBarSize & " & #" & MyReinfTable.k1.iBarSize & " @ " & (MyReinfTable.k1.dblSpacing / 2).ToString("0.0") & " in." & vbCrLf & vbCrLf
                End If

                ' Uses the combined k1 and k3 area at k1's depth, with member 1's axial value
                ' dblPuNeg_rt.
                MyFlexCheck = GetFlexuralDesignCheck(MyResistFactors, MyMaterials, MyCulvOptions, dblMu_bot2, dblMuSer_bot2, dblPuNeg_rt, dblSpan, 12.0, MyReinfTable.k1.dblAsProv + MyReinfTable.k3.dblAsProv, MyReinfTable.k1.dbl_de, MyReinfTable.k1.dblSpacing / 2, MyLoadFactors.dblExposureFactorSlab)
                strReport += MyFlexCheck.strReport
                If MyFlexCheck.bIsDesignAdequate = False Then
                    strNonCompliantLog += "*** Bottom Transverse Reinforcing in Slab in Span 2 ***" & vbCrLf
                    strNonCompliantLog += MyFlexCheck.strNonCompliantLog & vbCrLf
                    bIsDesignAdequate = False
                End If

                'Check Shear Capacity of Slab Near Exterior Wall -------------------------------------------------------------------------------------------
                strReport += "*** Check Shear Capacity of Slab Near Exterior Wall ***" & vbCrLf & vbCrLf

                ' Exterior-wall shear uses the same procedure as for two cells: k4 on top, k1 on
                ' the bottom, member 0 forces.
                dblSpan = MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick     'Set structural slab thickness

                'Get effective depths of transverse bars for shear
                dblDe_top = MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - 0.5 * MyReinfTable.k4.dblDiameter
                dblDv_top = Max(dblDe_top - (MyReinfTable.k4.dblAsProv * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12)) / 2, Math.Max(0.9 * dblDe_top, 0.72 * dblSpan))
                dblDe_bot = dblSpan - MyConcreteCover.dblEdgeClTypical - 0.5 * MyReinfTable.k1.dblDiameter
                dblDv_bot = Max(dblDe_bot - (MyReinfTable.k1.dblAsProv * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12)) / 2, Math.Max(0.9 * dblDe_bot, 0.72 * dblSpan))

                dblYc_tr = MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblSpan, dblDv_top, "Slab - Corner - Shear")
                dblVu = MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                             MySectionForces.dblSecForcesStr(0, Floor(dblYc_tr * 10), 1, 1), MySectionForces.dblSecForcesStr(0, Ceiling(dblYc_tr * 10), 1, 1))
                dblMu_min = MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                                 MySectionForces.dblSecForcesStr(0, Floor(dblYc_tr * 10), 2, 0), MySectionForces.dblSecForcesStr(0, Ceiling(dblYc_tr * 10), 2, 0))
                dblMu_max = MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                                 MySectionForces.dblSecForcesStr(0, Floor(dblYc_tr * 10), 2, 1), MySectionForces.dblSecForcesStr(0, Ceiling(dblYc_tr * 10), 2, 1))
                ' Member 0's midspan axial, which the left-of-wall check reuses further down.
                dblPu_max = MySectionForces.dblSecForcesStr(0, 5, 0, 1)

                'Determine the extent of transverse bars beyond dblYc_tr----------------------------------------------------------------------------------------------------
                'Top transverse reinforcing: its bend is considered satisfied past the truncation point. Development length is determined in
                'accordance with point bond conditions.
                dblBendDev = (MyConcreteCover.dblEdgeClTypical + MyReinfTable.k4.iHorizLegLength - MyGeometry.dblExtWallThick / 2) / MyStructAnalysis.dblMembLength(0)
                L_new = dblBendDev - GetDevelopmentLength(MyReinfTable.k4.iBarSize, MyReinfTable.k4.dblSpacing, _
                                                          MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - MyReinfTable.k4.dblDiameter, _
                                                          (MyConcreteCover.dblEdgeClTopOfSlab + MyReinfTable.k4.dblDiameter / 2), _
                                                          MyMaterials) / MyStructAnalysis.dblMembLength(0)
                If dblYc_tr <= L_new Then
                    dblAs_top = MyReinfTable.k4.dblAsProv
                ElseIf dblYc_tr <= dblBendDev Then
                    dblAs_top = MyStdFun.Interpolate(dblYc_tr, L_new, dblBendDev, MyReinfTable.k4.dblAsProv, 0)
                Else
                    dblAs_top = 0
                End If
                'Bottom transverse reinforcing: development length is determined in accordance with point bond conditions.
                dblBendDev = (MyConcreteCover.dblEndClTransvBar - MyGeometry.dblExtWallThick / 2) / MyStructAnalysis.dblMembLength(0)
                L_new = dblBendDev + GetDevelopmentLength(MyReinfTable.k1.iBarSize, MyReinfTable.k1.dblSpacing, _
                                                           MyConcreteCover.dblEdgeClTypical, _
                                                           (MyConcreteCover.dblEdgeClTypical + MyReinfTable.k1.dblDiameter / 2), _
                                                           MyMaterials) / MyStructAnalysis.dblMembLength(0)
                If dblYc_tr >= L_new Then
                    dblAs_bott = MyReinfTable.k1.dblAsProv
                ElseIf dblYc_tr >= dblBendDev Then
                    dblAs_bott = MyStdFun.Interpolate(dblYc_tr, dblBendDev, L_new, 0, MyReinfTable.k1.dblAsProv)
                Else
                    dblAs_bott = 0
                End If

                If dblMu_min <= 0 And dblMu_max <= 0 Then
                    strReport += "--> Critical section is at " & dblYc_tr.ToString("0.000") & " point." & vbCrLf
                    strReport += "Vu = " & dblVu.ToString("0.00") & " kip, Mu (min) = " & dblMu_min.ToString("0.0") & " in-kip, Mu (max) = " & dblMu_max.ToString("0.0") & " in-kip" & vbCrLf
                    strReport += "Pu (max) = " & dblPu_max.ToString("0.00") & " kip" & vbCrLf
                    strReport += "Flexural tension will occur in top transverse reinforcing only." & vbCrLf & vbCrLf
                    strReport += "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbCrLf
                    MyShearCheck = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAs_top, 12.0, _
                                                       dblDe_top, dblDv_top, dblPu_max, dblVu, Math.Abs(dblMu_min), "Slab")
                    strReport += MyShearCheck.strReport

                ElseIf dblMu_min > 0 And dblMu_max > 0 Then
                    strReport += "--> Critical section is at " & dblYc_tr.ToString("0.000") & " point." & vbCrLf
                    strReport += "Vu = " & dblVu.ToString("0.00") & " kip, Mu (min) = " & dblMu_min.ToString("0.0") & " in-kip, Mu (max) = " & dblMu_max.ToString("0.0") & " in-kip" & vbCrLf
                    strReport += "Pu (max) = " & dblPu_max.ToString("0.00") & " kip" & vbCrLf
                    strReport += "Flexural tension will occur in bottom transverse reinforcing only." & vbCrLf & vbCrLf
                    strReport += "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbCrLf
                    MyShearCheck = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAs_bott, 12.0, _
                                                       dblDe_bot, dblDv_bot, dblPu_max, dblVu, dblMu_max, "Slab")
                    strReport += MyShearCheck.strReport

                Else
                    strReport += "--> Critical section is at " & dblYc_tr.ToString("0.000") & " point." & vbCrLf
                    strReport += "Vu = " & dblVu.ToString("0.00") & " kip, Mu (min) = " & dblMu_min.ToString("0.0") & " in-kip, Mu (max) = " & dblMu_max.ToString("0.0") & " in-kip" & vbCrLf
                    strReport += "Pu (max) = " & dblPu_max.ToString("0.00") & " kip" & vbCrLf
                    strReport += "Flexural tension will occur in both top and bottom transverse reinforcing." & vbCrLf & vbCrLf
                    strReport += "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbCrLf
                    MyShearCheck = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAs_top, 12.0, _
                                                       dblDe_top, dblDv_top, dblPu_max, dblVu, Math.Abs(dblMu_min), "Slab")
                    strReport += MyShearCheck.strReport
                    dblShearCapacity = MyShearCheck.dblCapacity
                    If MyShearCheck.bIsDesignAdequate = False Then strNonCompliantLogIncomplete = MyShearCheck.strNonCompliantLog

                    strReport += "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbCrLf
                    MyShearCheck = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAs_bott, 12.0, _
                                                       dblDe_bot, dblDv_bot, dblPu_max, dblVu, dblMu_max, "Slab")
                    strReport += MyShearCheck.strReport
                    'Take whichever is lower
                    If dblShearCapacity < MyShearCheck.dblCapacity Then MyShearCheck.dblCapacity = dblShearCapacity : MyShearCheck.strNonCompliantLog = strNonCompliantLogIncomplete
                    strReport += "--> Controlling shear capacity." & vbCrLf
                End If

                ' The next block reuses MyShearCheck, dblDe_top and dblDv_top, so this verdict
                ' must be written first.
                If dblVu <= MyShearCheck.dblCapacity Then
                    strReport += "Vu = " & dblVu.ToString("0.00") & " kip <= PhiVn = " & MyShearCheck.dblCapacity.ToString("0.00") & " kip" & vbCrLf
                    strReport += "<< Shear capacity of slab is adequate.  Demand-Capacity Ratio = " & (dblVu / MyShearCheck.dblCapacity).ToString("0.000") & " >>" & vbCrLf & vbCrLf
                Else
                    strReport += "Vu = " & dblVu.ToString("0.00") & " kip > PhiVn = " & MyShearCheck.dblCapacity.ToString("0.00") & " kip" & vbCrLf
                    strReport += "<< Design shear EXCEEDS shear capacity of slab.  Demand-Capacity Ratio = " & (dblVu / MyShearCheck.dblCapacity).ToString("0.000") & " >>" & vbCrLf & vbCrLf
                    strNonCompliantLog += "*** Shear in Slab Near Exterior Wall ***" & vbCrLf
                    strNonCompliantLog += "Insufficient shear capacity.  Demand-Capacity Ratio = " & (dblVu / MyShearCheck.dblCapacity).ToString("0.000") & vbCrLf & vbCrLf
                    bIsDesignAdequate = False
                End If

                'Check Shear Capacity of Slab Left of Interior Wall -----------------------------------------------------------------------------------------------
                strReport += "*** Check Shear Capacity of Slab Left of Interior Wall ***" & vbCrLf & vbCrLf

                'Get effective depth of top transverse bars for shear where adjacent to interior wall (k7 and k6 are collinear)
                dblDe_top = MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - 0.5 * MyReinfTable.k7.dblDiameter
                'Get stress block depth to get effective shear depth
                dblDv_top = Max(dblDe_top - ((MyReinfTable.k6.dblAsProv + MyReinfTable.k7.dblAsProv) * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12)) / 2, Math.Max(0.9 * dblDe_top, 0.72 * dblSpan))

                ' Left-of-wall shear matches the two-cell version. The top depths it uses are also
                ' kept for the right-of-wall check.
                dblYc_tr = MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblSpan, dblDv_top, "Slab - Lt Int Wall - Shear")
                dblVu1 = Abs(MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                                  MySectionForces.dblSecForcesStr(0, Floor(dblYc_tr * 10), 1, 0), MySectionForces.dblSecForcesStr(0, Ceiling(dblYc_tr * 10), 1, 0)))
                dblMu_min1 = MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                                  MySectionForces.dblSecForcesStr(0, Floor(dblYc_tr * 10), 2, 0), MySectionForces.dblSecForcesStr(0, Ceiling(dblYc_tr * 10), 2, 0))
                dblMu_max1 = MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                                  MySectionForces.dblSecForcesStr(0, Floor(dblYc_tr * 10), 2, 1), MySectionForces.dblSecForcesStr(0, Ceiling(dblYc_tr * 10), 2, 1))

                'Determine the extent of transverse bars beyond dblYc_tr-----------------------------------------------------------------------------------------------------
                'k6 extends past point at dblYc_tr. k7 is truncated & developed. Development length is determined in accordance with
                'point bond conditions.
                dblBendDev = 1 - MyReinfTable.k7.iEndDim / MyStructAnalysis.dblMembLength(0)
                ' k7's start and development on the member 0 side, built as in the two-cell case.
                L_new = dblBendDev + GetDevelopmentLength(MyReinfTable.k7.iBarSize, (MyReinfTable.k7.dblSpacing / 2), _
                                                          MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - MyReinfTable.k7.dblDiameter, _
                                                          MyConcreteCover.dblEdgeClTopOfSlab + MyReinfTable.k7.dblDiameter / 2, _
                                                          MyMaterials) / MyStructAnalysis.dblMembLength(0)
                If dblYc_tr >= L_new Then
                    dblAs_top = MyReinfTable.k7.dblAsProv + MyReinfTable.k6.dblAsProv
                ElseIf dblYc_tr >= dblBendDev Then
                    dblAs_top = MyStdFun.Interpolate(dblYc_tr, dblBendDev, L_new, 0, MyReinfTable.k7.dblAsProv) + MyReinfTable.k6.dblAsProv
                Else
                    dblAs_top = MyReinfTable.k6.dblAsProv
                End If
                'Bottom transverse reinforcing is full length. Development length is not checked because it is beyond the critical section.
                dblAs_bott = MyReinfTable.k1.dblAsProv

                ' The bottom depths and dblPu_max here still come from the exterior-wall block.
                If dblMu_min1 <= 0 And dblMu_max1 <= 0 Then
                    strReport += "--> Critical section is at " & dblYc_tr.ToString("0.000") & " point." & vbCrLf
                    strReport += "Vu = " & dblVu1.ToString("0.00") & " kip, Mu (min) = " & dblMu_min1.ToString("0.0") & " in-kip, Mu (max) = " & dblMu_max1.ToString("0.0") & " in-kip" & vbCrLf
                    strReport += "Pu (max) = " & dblPu_max.ToString("0.00") & " kip" & vbCrLf
                    strReport += "Flexural tension will occur in top transverse reinforcing only." & vbCrLf & vbCrLf
                    strReport += "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbCrLf
                    MyShearCheck = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAs_top, 12.0, _
                                                       dblDe_top, dblDv_top, dblPu_max, dblVu1, Math.Abs(dblMu_min1), "Slab")
                    strReport += MyShearCheck.strReport

                ElseIf dblMu_min1 > 0 And dblMu_max1 > 0 Then
                    strReport += "--> Critical section is at " & dblYc_tr.ToString("0.000") & " point." & vbCrLf
                    strReport += "Vu = " & dblVu1.ToString("0.00") & " kip, Mu (min) = " & dblMu_min1.ToString("0.0") & " in-kip, Mu (max) = " & dblMu_max1.ToString("0.0") & " in-kip" & vbCrLf
                    strReport += "Pu (max) = " & dblPu_max.ToString("0.00") & " kip" & vbCrLf
                    strReport += "Flexural tension will occur in bottom transverse reinforcing only." & vbCrLf & vbCrLf
                    strReport += "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbCrLf
                    MyShearCheck = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAs_bott, 12.0, _
                                                       dblDe_bot, dblDv_bot, dblPu_max, dblVu1, dblMu_max1, "Slab")
                    strReport += MyShearCheck.strReport

                Else
                    strReport += "--> Critical section is at " & dblYc_tr.ToString("0.000") & " point." & vbCrLf
                    strReport += "Vu = " & dblVu1.ToString("0.00") & " kip, Mu (min) = " & dblMu_min1.ToString("0.0") & " in-kip, Mu (max) = " & dblMu_max1.ToString("0.0") & " in-kip" & vbCrLf
                    strReport += "Pu (max) = " & dblPu_max.ToString("0.00") & " kip" & vbCrLf
                    strReport += "Flexural tension will occur in both top and bottom transverse reinforcing." & vbCrLf & vbCrLf
                    strReport += "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbCrLf
                    MyShearCheck = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAs_top, 12.0, _
                                                       dblDe_top, dblDv_top, dblPu_max, dblVu1, Math.Abs(dblMu_min1), "Slab")
                    strReport += MyShearCheck.strReport
                    dblShearCapacity = MyShearCheck.dblCapacity
                    If MyShearCheck.bIsDesignAdequate = False Then strNonCompliantLogIncomplete = MyShearCheck.strNonCompliantLog

                    strReport += "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbCrLf
                    MyShearCheck = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAs_bott, 12.0, _
                                                       dblDe_bot, dblDv_bot, dblPu_max, dblVu1, dblMu_max1, "Slab")
                    strReport += MyShearCheck.strReport
                    'Take whichever is lower
                    If dblShearCapacity < MyShearCheck.dblCapacity Then MyShearCheck.dblCapacity = dblShearCapacity : MyShearCheck.strNonCompliantLog = strNonCompliantLogIncomplete
                    strReport += "--> Controlling shear capacity." & vbCrLf
                End If

                If dblVu1 <= MyShearCheck.dblCapacity Then
                    strReport += "Vu = " & dblVu1.ToString("0.00") & " kip <= PhiVn = " & MyShearCheck.dblCapacity.ToString("0.00") & " kip" & vbCrLf
                    strReport += "<< Shear capacity of slab is adequate.  Demand-Capacity Ratio = " & (dblVu1 / MyShearCheck.dblCapacity).ToString("0.000") & " >>" & vbCrLf & vbCrLf
                Else
                    strReport += "Vu = " & dblVu1.ToString("0.00") & " kip > PhiVn = " & MyShearCheck.dblCapacity.ToString("0.00") & " kip" & vbCrLf
                    strReport += "<< Design shear EXCEEDS shear capacity of slab.  Demand-Capacity Ratio = " & (dblVu1 / MyShearCheck.dblCapacity).ToString("0.000") & " >>" & vbCrLf & vbCrLf
                    strNonCompliantLog += "*** Shear in Slab Left of Interior Wall ***" & vbCrLf
                    strNonCompliantLog += "Insufficient shear capacity.  Demand-Capacity Ratio = " & (dblVu1 / MyShearCheck.dblCapacity).ToString("0.000") & vbCrLf & vbCrLf
                    bIsDesignAdequate = False
                End If

                'Check Shear Capacity of Slab Right of Interior Wall -------------------------------------------------------------------------------------------------------
                strReport += "*** Check Shear Capacity of Slab Right of Interior Wall ***" & vbCrLf & vbCrLf

                ' The right-side search on member 1 passes the dv from the left-side block (k6+k7
                ' area at k7's depth); no new top depth is computed.
                dblYc_tr = MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblSpan, dblDv_top, "Slab - Rt Int Wall - Shear")
                ' On member 1 the set-1 shear is read with its sign, as at the exterior wall,
                ' instead of the Abs used on the left side.
                dblVu2 = MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                              MySectionForces.dblSecForcesStr(1, Floor(dblYc_tr * 10), 1, 1), MySectionForces.dblSecForcesStr(1, Ceiling(dblYc_tr * 10), 1, 1))
                dblMu_min2 = MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                                  MySectionForces.dblSecForcesStr(1, Floor(dblYc_tr * 10), 2, 0), MySectionForces.dblSecForcesStr(1, Ceiling(dblYc_tr * 10), 2, 0))
                dblMu_max2 = MyStdFun.Interpolate(dblYc_tr, Floor(dblYc_tr * 10) / 10, Ceiling(dblYc_tr * 10) / 10, _
                                                  MySectionForces.dblSecForcesStr(1, Floor(dblYc_tr * 10), 2, 1), MySectionForces.dblSecForcesStr(1, Ceiling(dblYc_tr * 10), 2, 1))
                ' Member 1's midspan axial is used for this section only; the other shear checks
                ' use member 0's.
                dblPu_max2 = MySectionForces.dblSecForcesStr(1, 5, 0, 1)

                'Determine the extent of transverse bars beyond dblYc_tr--------------------------------------------------------------------------------------------
                dblBendDev = (MyReinfTable.k7.iFullLength - MyReinfTable.k7.iEndDim) / MyStructAnalysis.dblMembLength(1)
                ' On member 1, k7 is measured from the member start. Its end is at (full length -
                ' end dimension)/L1, and L_new steps back one development length. Example: full
                ' length 60, end dimension 26 and L1 = 130 give 34/130 = 0.2615, and a 19.5 in.
                ' length gives L_new = 0.1115.
                L_new = dblBendDev - GetDevelopmentLength(MyReinfTable.k7.iBarSize, (MyReinfTable.k7.dblSpacing / 2), _
                                                          MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - MyReinfTable.k7.dblDiameter, _
                                                          MyConcreteCover.dblEdgeClTopOfSlab + MyReinfTable.k7.dblDiameter / 2, _
                                                          MyMaterials) / MyStructAnalysis.dblMembLength(1)
                ' Mirror of the left-side rule: full k7 up to L_new, tapering to zero at its end,
                ' with k6 always counted.
                If dblYc_tr <= L_new Then
                    dblAs_top = MyReinfTable.k7.dblAsProv + MyReinfTable.k6.dblAsProv
                ElseIf dblYc_tr <= dblBendDev Then
                    dblAs_top = MyStdFun.Interpolate(dblYc_tr, L_new, dblBendDev, MyReinfTable.k7.dblAsProv, 0) + MyReinfTable.k6.dblAsProv
                Else
                    dblAs_top = MyReinfTable.k6.dblAsProv
                End If
                'Bottom transverse reinforcing is full length. Development length is not checked because it is beyond the critical section.
                dblAs_bott = MyReinfTable.k1.dblAsProv

                ' The bottom inputs again come from the exterior-wall block, paired with member
                ' 1's forces and dblPu_max2.
                If dblMu_min2 <= 0 And dblMu_max2 <= 0 Then
                    strReport += "--> Critical section is at " & dblYc_tr.ToString("0.000") & " point." & vbCrLf
                    strReport += "Vu = " & dblVu2.ToString("0.00") & " kip, Mu (min) = " & dblMu_min2.ToString("0.0") & " in-kip, Mu (max) = " & dblMu_max2.ToString("0.0") & " in-kip" & vbCrLf
                    strReport += "Pu (max) = " & dblPu_max2.ToString("0.00") & " kip" & vbCrLf
                    strReport += "Flexural tension will occur in top transverse reinforcing only." & vbCrLf & vbCrLf
                    strReport += "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbCrLf
                    MyShearCheck = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAs_top, 12.0, _
                                                       dblDe_top, dblDv_top, dblPu_max2, dblVu2, Math.Abs(dblMu_min2), "Slab")
                    strReport += MyShearCheck.strReport

                ElseIf dblMu_min2 > 0 And dblMu_max2 > 0 Then
                    strReport += "--> Critical section is at " & dblYc_tr.ToString("0.000") & " point." & vbCrLf
                    strReport += "Vu = " & dblVu2.ToString("0.00") & " kip, Mu (min) = " & dblMu_min2.ToString("0.0") & " in-kip, Mu (max) = " & dblMu_max2.ToString("0.0") & " in-kip" & vbCrLf
                    strReport += "Pu (max) = " & dblPu_max2.ToString("0.00") & " kip" & vbCrLf
                    strReport += "Flexural tension will occur in bottom transverse reinforcing only." & vbCrLf & vbCrLf
                    strReport += "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbCrLf
                    MyShearCheck = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAs_bott, 12.0, _
                                                       dblDe_bot, dblDv_bot, dblPu_max2, dblVu2, dblMu_max2, "Slab")
                    strReport += MyShearCheck.strReport

                Else
                    strReport += "--> Critical section is at " & dblYc_tr.ToString("0.000") & " point." & vbCrLf
                    strReport += "Vu = " & dblVu2.ToString("0.00") & " kip, Mu (min) = " & dblMu_min2.ToString("0.0") & " in-kip, Mu (max) = " & dblMu_max2.ToString("0.0") & " in-kip" & vbCrLf
                    strReport += "Pu (max) = " & dblPu_max2.ToString("0.00") & " kip" & vbCrLf
                    strReport += "Flexural tension will occur in both top and bottom transverse reinforcing." & vbCrLf & vbCrLf
                    strReport += "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbCrLf
                    ' The top-face inputs here are the left-of-wall depths with the member 1 area
                    ' dblAs_top.
                    MyShearCheck = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAs_top, 12.0, _
                                                       dblDe_top, dblDv_top, dblPu_max2, dblVu2, Math.Abs(dblMu_min2), "Slab")
                    strReport += MyShearCheck.strReport
                    dblShearCapacity = MyShearCheck.dblCapacity
                    If MyShearCheck.bIsDesignAdequate = False Then strNonCompliantLogIncomplete = MyShearCheck.strNonCompliantLog

                    strReport += "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbCrLf
                    MyShearCheck = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblAs_bott, 12.0, _
                                                       dblDe_bot, dblDv_bot, dblPu_max2, dblVu2, dblMu_max2, "Slab")
                    strReport += MyShearCheck.strReport
                    'Take whichever is lower
                    If dblShearCapacity < MyShearCheck.dblCapacity Then MyShearCheck.dblCapacity = dblShearCapacity : MyShearCheck.strNonCompliantLog = strNonCompliantLogIncomplete
                    strReport += "--> Controlling shear capacity." & vbCrLf
                End If

                ' The right-of-wall verdict uses dblVu2 and its own heading.
                If dblVu2 <= MyShearCheck.dblCapacity Then
                    strReport += "Vu = " & dblVu2.ToString("0.00") & " kip <= PhiVn = " & MyShearCheck.dblCapacity.ToString("0.00") & " kip" & vbCrLf
                    strReport += "<< Shear capacity of slab is adequate.  Demand-Capacity Ratio = " & (dblVu2 / MyShearCheck.dblCapacity).ToString("0.000") & " >>" & vbCrLf & vbCrLf
                Else
                    strReport += "Vu = " & dblVu2.ToString("0.00") & " kip > PhiVn = " & MyShearCheck.dblCapacity.ToString("0.00") & " kip" & vbCrLf
                    strReport += "<< Design shear EXCEEDS shear capacity of slab.  Demand-Capacity Ratio = " & (dblVu2 / MyShearCheck.dblCapacity).ToString("0.000") & " >>" & vbCrLf & vbCrLf
                    strNonCompliantLog += "*** Shear in Slab Right of Interior Wall ***" & vbCrLf
                    strNonCompliantLog += "Insufficient shear capacity.  Demand-Capacity Ratio = " & (dblVu2 / MyShearCheck.dblCapacity).ToString("0.000") & vbCrLf & vbCrLf
                    bIsDesignAdequate = False
                End If
        End Select

        'Slab Element Dimension Check
        strReport += "*** Check Slab Reinforcing Dimensions ***" & vbCrLf & vbCrLf
        strReport += "--> k1 - Slab, Bott. Trans." & vbCrLf
        ' k1 must span the full width between end covers: the cells plus the interior walls plus
        ' both exterior walls less end cover. Example: two 120 in. cells, a 10 in. interior wall,
        ' 12 in. exterior walls and 2 in. cover give 240 + 10 + 20 = 270 in.
        Select Case MyGeometry.iNoOfCells
            Case 1      'One Cell Design
                iDim = Floor(MyGeometry.dblCellSpan + (MyGeometry.dblExtWallThick - MyConcreteCover.dblEndClTransvBar) * 2)
            Case 2      'Two Cell Design
                iDim = Floor(MyGeometry.dblCellSpan * 2 + MyGeometry.dblIntWallThick + (MyGeometry.dblExtWallThick - MyConcreteCover.dblEndClTransvBar) * 2)
            Case 3      'Three Cell Design
                ' Three cells add a third span and a second interior wall to the same sum.
                iDim = Floor(MyGeometry.dblCellSpan * 3 + MyGeometry.dblIntWallThick * 2 + (MyGeometry.dblExtWallThick - MyConcreteCover.dblEndClTransvBar) * 2)
        End Select
        ' k1 must match exactly: a longer bar fails just as a shorter one does.
        If iDim = MyReinfTable.k1.iFullLength Then
            strReport += "Required Length = " & MyStdFun.ConvertInchsToFeetInches(iDim) & " = Provided Length = " & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.k1.iFullLength) & vbCrLf
            strReport += "<< Provided length is correct. >>" & vbCrLf & vbCrLf
        ElseIf iDim < MyReinfTable.k1.iFullLength Then
            strReport += "Required Length = " & MyStdFun.ConvertInchsToFeetInches(iDim) & " < Provided Length = " & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.k1.iFullLength) & vbCrLf
            strReport += "<< Provided length is too long. >>" & vbCrLf & vbCrLf
            strNonCompliantReinf += "k1 is too long.  Required Length = " & MyStdFun.ConvertInchsToFeetInches(iDim) & vbCrLf          'Add element description to log
            bIsDesignAdequate = False
        Else
            strReport += "Required Length = " & MyStdFun.ConvertInchsToFeetInches(iDim) & " > Provided Length = " & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.k1.iFullLength) & vbCrLf
            strReport += "<< Provided length is too short. >>" & vbCrLf & vbCrLf
            strNonCompliantReinf += "k1 is too short.  Required Length = " & MyStdFun.ConvertInchsToFeetInches(iDim) & vbCrLf          'Add element description to log
            bIsDesignAdequate = False
        End If

        ' Only two- and three-cell slabs check where k2 may stop. This block also sets dblMr,
        ' dblMcr and dblDv_k1, which the three-cell k3 check reuses.
        Select Case MyGeometry.iNoOfCells
            Case 2, 3      'Two & Three Cell Design
                'Moment capacity of bottom transverse bars
                dblMr = GetMomentCapacity(MyReinfTable.k1.dblAsProv, MyReinfTable.k1.dbl_de, 12.0, MyResistFactors, MyMaterials)
                'Modulus of rupture and cracking moment
                dblFr = 0.24 * Sqrt(MyMaterials.dblConcCompStr)
                ' dblMr, set just above, is k1's capacity alone on a 12 in. strip. dblMcr is 1.6 *
                ' dblPhi * (12*h^2/6) * fr, with fr = 0.24*sqrt(f'c) and dblSpan as h. Example: h
                ' = 8, f'c = 4 and dblPhi = 0.67 give fr = 0.48, a section term of 128 and dblMcr
                ' = 65.86 in-kip.
                dblMcr = 1.6 * dblPhi * (1 / 6) * 12 * dblSpan ^ 2 * dblFr

                'Step through sections from the exterior wall to find where the design moment exceeds the moment capacity
                iIndex = 0
                ' Walks sections 0 to 5 of member 0 until the demand exceeds dblMr. The demand is
                ' the moment raised toward 4/3 of itself, capped at dblMcr but never below the
                ' moment. With dblMcr = 65.9, a moment of 40 becomes 53.3, 60 becomes 65.9 and 70
                ' stays 70. The loop stops at section 5 even if no section exceeds.
                Do Until Max(MySectionForces.dblSecForcesStr(0, iIndex, 2, 1), Min(4 / 3 * MySectionForces.dblSecForcesStr(0, iIndex, 2, 1), dblMcr)) > dblMr Or iIndex = 5
                    iIndex += 1
                Loop
                ' Demand above dblMr already at section 0 sets dblBarSpan to 0, the member start.
                If iIndex = 0 Then
                    dblBarSpan = 0
                Else
                    ' Otherwise the section index where the demand equals dblMr is interpolated
                    ' and converted to a fraction. Example: demands of 40 at section 2 and 60 at
                    ' section 3 with dblMr = 50 give 2.5, so 0.25. If the loop stopped at 5
                    ' without exceeding, the same formula runs between sections 4 and 5.
                    dblBarSpan = MyStdFun.Interpolate(dblMr, Max(MySectionForces.dblSecForcesStr(0, iIndex - 1, 2, 1), Min(4 / 3 * MySectionForces.dblSecForcesStr(0, iIndex - 1, 2, 1), dblMcr)), _
                                                      Max(MySectionForces.dblSecForcesStr(0, iIndex, 2, 1), Min(4 / 3 * MySectionForces.dblSecForcesStr(0, iIndex, 2, 1), dblMcr)), _
                                                      iIndex - 1, iIndex) / 10
                End If
                ' dv for k1 alone, using the same three-way maximum as the shear depths; it is
                ' passed to the longitudinal-reinforcement checks.
                dblDv_k1 = Max(MyReinfTable.k1.dbl_de - (MyReinfTable.k1.dblAsProv * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12)) / 2, Math.Max(0.9 * MyReinfTable.k1.dbl_de, 0.72 * dblSpan))
                ' GetLongitReinfCheck on member 0 can only move this point toward the exterior
                ' wall, since the smaller fraction is kept.
                dblBarSpan = Min(dblBarSpan, GetLongitReinfCheck(MyResistFactors, MyMaterials, MySectionForces, MyVehicleList, dblBarSpan, MyReinfTable.k1.dblAsProv, dblDv_k1, 0))

                'Step through sections from the interior wall
                iIndex = 0
                ' The same walk from the interior-wall end: sections 10, 9, and so on down to 5 of
                ' member 0.
                Do Until Max(MySectionForces.dblSecForcesStr(0, 10 - iIndex, 2, 1), Min(4 / 3 * MySectionForces.dblSecForcesStr(0, 10 - iIndex, 2, 1), dblMcr)) > dblMr Or iIndex = 5
                    iIndex += 1
                Loop
                If iIndex = 0 Then
                    ' Demand above dblMr already at section 10 puts this point at the member end,
                    ' 1.
                    dblYc_tr_span = 1
                Else
                    ' Interpolates between sections 11 - iIndex and 10 - iIndex. Example: iIndex =
                    ' 3 uses sections 8 and 7, and demands of 60 and 40 with dblMr = 50 give 7.5,
                    ' so 0.75.
                    dblYc_tr_span = MyStdFun.Interpolate(dblMr, Max(MySectionForces.dblSecForcesStr(0, 10 - iIndex + 1, 2, 1), Min(4 / 3 * MySectionForces.dblSecForcesStr(0, 10 - iIndex + 1, 2, 1), dblMcr)), _
                                                         Max(MySectionForces.dblSecForcesStr(0, 10 - iIndex, 2, 1), Min(4 / 3 * MySectionForces.dblSecForcesStr(0, 10 - iIndex, 2, 1), dblMcr)), _
                                                         10 - iIndex + 1, 10 - iIndex) / 10
                End If
                ' The larger fraction is kept, so the longitudinal check can only move this point
                ' toward the interior wall.
                dblYc_tr_span = Max(dblYc_tr_span, GetLongitReinfCheck(MyResistFactors, MyMaterials, MySectionForces, MyVehicleList, dblYc_tr_span, MyReinfTable.k1.dblAsProv, dblDv_k1, 0))

                'Extension of k2 beyond the cutoff point
                dblYcStr = Max(Max(MyReinfTable.k2.dbl_de, 15 * BarDiameter(MyReinfTable.k2.iBarSize)), MyGeometry.dblCellSpan / 20)
                'Choose the coefficient for bar length from the section with the largest positive moment
                If MySectionForces.dblSecForcesStr(0, 4, 2, 1) > Math.Max(MySectionForces.dblSecForcesStr(0, 5, 2, 1), MySectionForces.dblSecForcesStr(0, 6, 2, 1)) Then
                    ' dblYcStr, set just above, is the largest of k2's de, 15 bar diameters and
                    ' one twentieth of the cell span. AS1_gamma is 0.4, 0.5 or 0.6 depending on
                    ' where the set-1 moment peaks among sections 4, 5 and 6. Ties fall through:
                    ' if section 4 only equals the larger of 5 and 6, the next test picks 0.6 when
                    ' section 6 exceeds 5, and 0.5 otherwise.
                    AS1_gamma = 0.4
                ElseIf MySectionForces.dblSecForcesStr(0, 6, 2, 1) > MySectionForces.dblSecForcesStr(0, 5, 2, 1) Then
                    AS1_gamma = 0.6
                Else
                    AS1_gamma = 0.5
                End If
                'Required end dimension
                iDim1 = Max(0, Floor(MyStructAnalysis.dblMembLength(0) - Max(MyStructAnalysis.dblMembLength(0) * dblYc_tr_span + dblYcStr, _
                                     MyStructAnalysis.dblMembLength(0) * AS1_gamma + GetDevelopmentLength(MyReinfTable.k2.iBarSize, MyReinfTable.k2.dblSpacing / 2, _
                                                                                                          MyConcreteCover.dblEdgeClTypical, _
                                                                                                          MyConcreteCover.dblEdgeClTypical + MyReinfTable.k2.dblDiameter / 2, _
                                                                                                          MyMaterials))))
                'Required length
                iDim = Min(Ceiling(MyStructAnalysis.dblMembLength(0) - MyReinfTable.k2.iEndDim - Max(MyConcreteCover.dblEndClTransvBar - 0.5 * MyGeometry.dblExtWallThick, _
                                   Min(MyStructAnalysis.dblMembLength(0) * dblBarSpan - dblYcStr, _
                                       MyStructAnalysis.dblMembLength(0) * AS1_gamma - GetDevelopmentLength(MyReinfTable.k2.iBarSize, MyReinfTable.k2.dblSpacing / 2, _
                                                                                                            MyConcreteCover.dblEdgeClTypical, _
                                                                                                            MyConcreteCover.dblEdgeClTypical + MyReinfTable.k2.dblDiameter / 2, _
                                                                                                            MyMaterials)))), _
                           Floor(MyGeometry.dblExtWallThick + MyGeometry.dblCellSpan + 0.5 * MyGeometry.dblIntWallThick - MyConcreteCover.dblEndClTransvBar - iDim1))

                ' iDim1, the largest end dimension allowed, is the member length minus the farther
                ' of two reaches (dblYc_tr_span plus dblYcStr; AS1_gamma plus a development length
                ' at half k2's spacing), floored and at least 0. Example: L = 130, dblYc_tr_span =
                ' 0.8, dblYcStr = 8, AS1_gamma = 0.5 and a 20 in. development length give max(112,
                ' 85) = 112, so iDim1 = 18.
                strReport += "--> k2 - Slab, Bott. Trans." & vbCrLf
                ' iDim is the member length less the provided end dimension and a start point,
                ' capped by the room left after iDim1. The start point is the earlier of two
                ' points (dblBarSpan less dblYcStr; AS1_gamma less a development length), but no
                ' earlier than the bar end at the exterior wall. A provided k2 at least this long
                ' passes, and extra length is not flagged.
                If iDim <= MyReinfTable.k2.iFullLength Then
                    strReport += "Required Length = " & MyStdFun.ConvertInchsToFeetInches(iDim) & " <= Provided Length = " & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.k2.iFullLength) & vbCrLf
                    strReport += "<< Provided length is adequate. >>" & vbCrLf & vbCrLf
                Else
                    strReport += "Required Length = " & MyStdFun.ConvertInchsToFeetInches(iDim) & " > Provided Length = " & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.k2.iFullLength) & vbCrLf
                    strReport += "<< Provided length is too short. >>" & vbCrLf & vbCrLf
                    strNonCompliantReinf += "k2 is too short.  Required Length = " & MyStdFun.ConvertInchsToFeetInches(iDim) & vbCrLf
                    bIsDesignAdequate = False
                End If

                ' A provided end dimension no larger than iDim1 passes, since iDim1 is the member
                ' length minus the required reach. The log letter depends on the cell count: U for
                ' two cells, T for three.
                If iDim1 >= MyReinfTable.k2.iEndDim Then
                    strReport += "Required End Dimension = " & MyStdFun.ConvertInchsToFeetInches(iDim1) & " >= Provided End Dimension = " & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.k2.iEndDim) & vbCrLf
                    strReport += "<< Provided end dimension is adequate. >>" & vbCrLf & vbCrLf
                Else
                    strReport += "Required End Dimension = " & MyStdFun.ConvertInchsToFeetInches(iDim1) & " < Provided End Dimension = " & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.k2.iEndDim) & vbCrLf
                    strReport += "<< Provided end dimension is too long. >>" & vbCrLf & vbCrLf
                    Select Case MyGeometry.iNoOfCells
                        Case 2
                            strNonCompliantReinf += "U dimension is too long.  Required U Dimension = " & MyStdFun.ConvertInchsToFeetInches(iDim1) & vbCrLf
                        Case 3
                            strNonCompliantReinf += "T dimension is too long.  Required T Dimension = " & MyStdFun.ConvertInchsToFeetInches(iDim1) & vbCrLf
                    End Select
                    bIsDesignAdequate = False
                End If
        End Select

        ' Middle-span check for three cells only. It relies on dblMr, dblMcr and dblDv_k1 from the
        ' preceding block, which always runs for three cells, and walks member 1 from section 0 in
        ' the same way.
        Select Case MyGeometry.iNoOfCells
            Case 3          'Three Cells
                'Step through sections of the middle span to find where the design moment exceeds the moment capacity
                iIndex = 0
                Do Until Max(MySectionForces.dblSecForcesStr(1, iIndex, 2, 1), Min(4 / 3 * MySectionForces.dblSecForcesStr(1, iIndex, 2, 1), dblMcr)) > dblMr Or iIndex = 5
                    iIndex += 1
                Loop
                If iIndex = 0 Then
                    dblBarSpan = 0
                Else
                    ' The same interpolation as for member 0, giving the fraction of member 1
                    ' where the capped demand first reaches dblMr.
                    dblBarSpan = MyStdFun.Interpolate(dblMr, Max(MySectionForces.dblSecForcesStr(1, iIndex - 1, 2, 1), Min(4 / 3 * MySectionForces.dblSecForcesStr(1, iIndex - 1, 2, 1), dblMcr)), _
                                                      Max(MySectionForces.dblSecForcesStr(1, iIndex, 2, 1), Min(4 / 3 * MySectionForces.dblSecForcesStr(1, iIndex, 2, 1), dblMcr)), _
                                                      iIndex - 1, iIndex) / 10
                End If

                ' This update comes before iDim1 is fixed, so it carries into the k3 length and
                ' the R dimension below.
                dblBarSpan = Min(dblBarSpan, GetLongitReinfCheck(MyResistFactors, MyMaterials, MySectionForces, MyVehicleList, dblBarSpan, MyReinfTable.k1.dblAsProv, dblDv_k1, 1))

                'Extension of k3 beyond the cutoff point
                dblYcStr = Max(Max(MyReinfTable.k3.dbl_de, 15 * BarDiameter(MyReinfTable.k3.iBarSize)), MyGeometry.dblCellSpan / 20)

                'Determine extent of positive reinforcement (k3)
                AS1_gamma = 0.5
                ' dblYcStr, set above, uses k3's de and diameter. iDim1 is the nearer of two
                ' points (dblBarSpan less dblYcStr; half the span less a development length at
                ' half k3's spacing), floored and at least 0. Example: L1 = 132, dblBarSpan = 0.3,
                ' dblYcStr = 8 and a 24 in. length give min(31.6, 42) = 31.6, so iDim1 = 31.
                iDim1 = Max(0, Floor(Min(MyStructAnalysis.dblMembLength(1) * dblBarSpan - dblYcStr, _
                                         MyStructAnalysis.dblMembLength(1) * AS1_gamma - GetDevelopmentLength(MyReinfTable.k3.iBarSize, (MyReinfTable.k3.dblSpacing / 2), _
                                                                  MyConcreteCover.dblEdgeClTypical, MyConcreteCover.dblEdgeClTypical + _
                                                                  MyReinfTable.k3.dblDiameter / 2, _
                                                                  MyMaterials))))

                'Required length
                iDim = MyStructAnalysis.dblMembLength(1) - 2 * iDim1
                ' The required length set just above is symmetric about midspan, L1 - 2*iDim1 (132
                ' - 62 = 70 in the example). The Double result is rounded when stored in the
                ' Integer iDim.
                strReport += "--> k3 - Slab, Bott. Trans." & vbCrLf
                ' A k3 longer than required passes.
                If iDim <= MyReinfTable.k3.iFullLength Then
                    strReport += "Required Length = " & MyStdFun.ConvertInchsToFeetInches(iDim) & " <= Provided Length = " & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.k3.iFullLength) & vbCrLf
                    strReport += "<< Provided length is adequate. >>" & vbCrLf & vbCrLf
                Else
                    strReport += "Required Length = " & MyStdFun.ConvertInchsToFeetInches(iDim) & " > Provided Length = " & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.k3.iFullLength) & vbCrLf
                    strReport += "<< Provided length is too short. >>" & vbCrLf & vbCrLf
                    strNonCompliantReinf += "k3 is too short.  Required Length = " & MyStdFun.ConvertInchsToFeetInches(iDim) & vbCrLf
                    bIsDesignAdequate = False
                End If

                'Dimension R
                If iDim1 >= MyReinfTable.k3.iEndDim Then
                    ' R passes when the provided end dimension does not exceed iDim1, the same
                    ' direction as the k2 end-dimension rule.
                    strReport += "Required End Dimension = " & MyStdFun.ConvertInchsToFeetInches(iDim1) & " >= Provided End Dimension = " & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.k3.iEndDim) & vbCrLf
                    strReport += "<< Provided end dimension is adequate. >>" & vbCrLf & vbCrLf
                Else
                    strReport += "Required End Dimension = " & MyStdFun.ConvertInchsToFeetInches(iDim1) & " < Provided End Dimension = " & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.k3.iEndDim) & vbCrLf
                    strReport += "<< Provided end dimension is too long. >>" & vbCrLf & vbCrLf
                    strNonCompliantReinf += "R dimension is too long.  Required R Dimension = " & MyStdFun.ConvertInchsToFeetInches(iDim1) & vbCrLf          'Add element description to log
                    bIsDesignAdequate = False
                End If
        End Select


        'Top transverse bars
        Select Case MyGeometry.iNoOfCells
            ' k6 runs the full width like k1, with the formula generalised by cell count. Example:
            ' three 120 in. cells, 10 in. interior walls, 12 in. exterior walls and 2 in. cover
            ' give 360 + 20 + 20 = 400 in.
            Case 2, 3
                'Required length
                iDim = Floor(MyGeometry.dblCellSpan * MyGeometry.iNoOfCells + MyGeometry.dblIntWallThick * (MyGeometry.iNoOfCells - 1) + (MyGeometry.dblExtWallThick - MyConcreteCover.dblEndClTransvBar) * 2)
                strReport += "--> k6 - Slab, Top Trans." & vbCrLf
                ' An exact match is required, as for k1.
                If iDim = MyReinfTable.k6.iFullLength Then
                    strReport += "Required Length = " & MyStdFun.ConvertInchsToFeetInches(iDim) & " = Provided Length = " & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.k6.iFullLength) & vbCrLf
                    strReport += "<< Provided length is correct. >>" & vbCrLf & vbCrLf
                ElseIf iDim < MyReinfTable.k6.iFullLength Then
                    strReport += "Required Length = " & MyStdFun.ConvertInchsToFeetInches(iDim) & " < Provided Length = " & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.k6.iFullLength) & vbCrLf
                    strReport += "<< Provided length is too long. >>" & vbCrLf & vbCrLf
                    strNonCompliantReinf += "k6 is too long.  Required Length = " & MyStdFun.ConvertInchsToFeetInches(iDim) & vbCrLf          'Add element description to log
                    bIsDesignAdequate = False
                Else
                    strReport += "Required Length = " & MyStdFun.ConvertInchsToFeetInches(iDim) & " > Provided Length = " & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.k6.iFullLength) & vbCrLf
                    strReport += "<< Provided length is too short. >>" & vbCrLf & vbCrLf
                    strNonCompliantReinf += "k6 is too short.  Required Length = " & MyStdFun.ConvertInchsToFeetInches(iDim) & vbCrLf          'Add element description to log
                    bIsDesignAdequate = False
                End If
        End Select


        ' k7's length is built from an end dimension on member 0 (iDim1). For three cells a
        ' separate reach into member 1 is added to it; two cells double iDim1 instead.
        Select Case MyGeometry.iNoOfCells
            Case 2, 3
                Select Case MyGeometry.iNoOfCells
                    Case 2
                        'Use interpolated point of zero moment left of the interior wall
                        dblYcZero = 0.5
                        ' Scans member 0 from section 9 back to 5 for the first set-0 moment at or
                        ' above zero, then interpolates the zero crossing between it and the next
                        ' section. Example: 2.0 at section 7 and -6.0 at section 8 give 7.25, so
                        ' 0.725.
                        For iSect As Integer = 9 To 5 Step -1
                            If MySectionForces.dblSecForcesStr(0, iSect, 2, 0) >= 0 Then
                                dblYcZero = MyStdFun.Interpolate(0, MySectionForces.dblSecForcesStr(0, iSect, 2, 0), MySectionForces.dblSecForcesStr(0, iSect + 1, 2, 0), iSect, iSect + 1) / 10
                                Exit For
                            End If
                        Next
                        ' 0.5 is the starting value, and it is left unchanged only when no section
                        ' from 5 to 9 qualifies.
                        If dblYcZero = 0.5 Then
                            'Negative moment only, move the bar 0.65*development length away from centerline of wall
                            iDim1 = Ceiling(0.5 * MyGeometry.dblCellSpan + 0.5 * MyGeometry.dblIntWallThick + 0.65 * GetDevelopmentLength(MyReinfTable.k7.iBarSize, MyReinfTable.k7.dblSpacing / 2, _
                                                         MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - BarDiameter(MyReinfTable.k7.iBarSize), _
                                                         MyConcreteCover.dblEdgeClTopOfSlab + BarDiameter(MyReinfTable.k7.iBarSize) / 2, _
                                                         MyMaterials))
                        Else
                            ' Otherwise the bar runs past the zero point by the largest of de, 12
                            ' bar diameters and a sixteenth of the cell span. Example: de 7.7, a
                            ' 0.75 in. bar and a 120 in. span give max(7.7, 9, 7.5) = 9.
                            dblYcStr = Math.Max(Math.Max(MyReinfTable.k7.dbl_de, 12 * BarDiameter(MyReinfTable.k7.iBarSize)), 0.0625 * MyGeometry.dblCellSpan)
                            ' iDim1 is the distance from the interior-wall end of member 0 back to
                            ' the zero point, plus that extension. Example: L = 130 and dblYcZero
                            ' = 0.725 give 35.75 + 9 = 44.75, rounded up to 45. If needed, iDim1
                            ' is then raised to the distance back to dblYc_tr1 plus a full
                            ' development length, and the two-cell bar is twice iDim1.
                            iDim1 = Ceiling(MyStructAnalysis.dblMembLength(0) * (1 - dblYcZero) + dblYcStr)
                        End If
                        'Find dimension from conventional truncation method
                        iDim1 = Max(iDim1, Ceiling(MyStructAnalysis.dblMembLength(0) * (1 - dblYc_tr1) + GetDevelopmentLength(MyReinfTable.k7.iBarSize, MyReinfTable.k7.dblSpacing / 2, _
                                                     MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - BarDiameter(MyReinfTable.k7.iBarSize), _
                                                     MyConcreteCover.dblEdgeClTopOfSlab + BarDiameter(MyReinfTable.k7.iBarSize) / 2, _
                                                     MyMaterials)))
                        'Bar is symmetric about the interior wall
                        iDim = 2 * iDim1
                    ' Three cells build the left half exactly as two cells do, then add a
                    ' separately computed right half on member 1 instead of doubling.
                    Case 3
                        'Use interpolated point of zero moment left of the interior wall
                        dblYcZero = 0.5
                        For iSect As Integer = 9 To 5 Step -1
                            If MySectionForces.dblSecForcesStr(0, iSect, 2, 0) >= 0 Then
                                dblYcZero = MyStdFun.Interpolate(0, MySectionForces.dblSecForcesStr(0, iSect, 2, 0), MySectionForces.dblSecForcesStr(0, iSect + 1, 2, 0), iSect, iSect + 1) / 10
                                Exit For
                            End If
                        Next
                        ' The left-half branches repeat the two-cell rules with k7's bar size and
                        ' member 0's length.
                        If dblYcZero = 0.5 Then
                            'Negative moment only, move the bar 0.65*development length away from centerline of wall
                            iDim1 = Ceiling(0.5 * MyGeometry.dblCellSpan + 0.5 * MyGeometry.dblIntWallThick + 0.65 * GetDevelopmentLength(MyReinfTable.k7.iBarSize, MyReinfTable.k7.dblSpacing / 2, _
                                                         MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - BarDiameter(MyReinfTable.k7.iBarSize), _
                                                         MyConcreteCover.dblEdgeClTopOfSlab + BarDiameter(MyReinfTable.k7.iBarSize) / 2, _
                                                         MyMaterials))
                        Else
                            dblYcStr = Math.Max(Math.Max(MyReinfTable.k7.dbl_de, 12 * BarDiameter(MyReinfTable.k7.iBarSize)), 0.0625 * MyGeometry.dblCellSpan)
                            iDim1 = Ceiling(MyStructAnalysis.dblMembLength(0) * (1 - dblYcZero) + dblYcStr)
                        End If
                        'Find dimension from conventional truncation method
                        iDim1 = Max(iDim1, Ceiling(MyStructAnalysis.dblMembLength(0) * (1 - dblYc_tr1) + GetDevelopmentLength(MyReinfTable.k7.iBarSize, MyReinfTable.k7.dblSpacing / 2, _
                                                     MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - BarDiameter(MyReinfTable.k7.iBarSize), _
                                                     MyConcreteCover.dblEdgeClTopOfSlab + BarDiameter(MyReinfTable.k7.iBarSize) / 2, _
                                                     MyMaterials)))
                        'Use interpolated point of zero moment right of the interior wall
                        dblYcZero = 0.5
                        ' Scans member 1 forward from section 1 to 5 for the first set-0 moment at
                        ' or above zero, then interpolates the crossing between it and the
                        ' previous section.
                        For iSect As Integer = 1 To 5
                            If MySectionForces.dblSecForcesStr(1, iSect, 2, 0) >= 0 Then
                                ' Example: -4.0 at section 2 and 4.0 at section 3 give 2.5, so
                                ' 0.25.
                                dblYcZero = MyStdFun.Interpolate(0, MySectionForces.dblSecForcesStr(1, iSect - 1, 2, 0), MySectionForces.dblSecForcesStr(1, iSect, 2, 0), iSect - 1, iSect) / 10
                                Exit For
                            End If
                        Next
                        ' When no section qualifies, 0.5 remains, and the right half uses half the
                        ' cell span, half the interior wall and 0.65 of a development length,
                        ' added on top of iDim1.
                        If dblYcZero = 0.5 Then
                            'Negative moment only, move the bar 0.65*development length away from centerline of wall
                            iDim = iDim1 + Ceiling(0.5 * MyGeometry.dblCellSpan + 0.5 * MyGeometry.dblIntWallThick + 0.65 * GetDevelopmentLength(MyReinfTable.k7.iBarSize, MyReinfTable.k7.dblSpacing / 2, _
                                                         MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - BarDiameter(MyReinfTable.k7.iBarSize), _
                                                         MyConcreteCover.dblEdgeClTopOfSlab + BarDiameter(MyReinfTable.k7.iBarSize) / 2, _
                                                         MyMaterials))
                        Else
                            ' The right-side extension uses the same three-way maximum as the
                            ' left.
                            dblYcStr = Math.Max(Math.Max(MyReinfTable.k7.dbl_de, 12 * BarDiameter(MyReinfTable.k7.iBarSize)), 0.0625 * MyGeometry.dblCellSpan)
                            ' The right reach is the distance to the zero point along member 1
                            ' plus the extension. It is then raised, if needed, to dblYc_tr2 plus
                            ' a development length, always on top of iDim1.
                            iDim = iDim1 + Ceiling(MyStructAnalysis.dblMembLength(1) * dblYcZero + dblYcStr)
                        End If
                        'Find dimension from conventional truncation method
                        iDim = Max(iDim, iDim1 + Ceiling(MyStructAnalysis.dblMembLength(1) * dblYc_tr2 + GetDevelopmentLength(MyReinfTable.k7.iBarSize, MyReinfTable.k7.dblSpacing / 2, _
                                                     MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - BarDiameter(MyReinfTable.k7.iBarSize), _
                                                     MyConcreteCover.dblEdgeClTopOfSlab + BarDiameter(MyReinfTable.k7.iBarSize) / 2, _
                                                     MyMaterials)))
                End Select


                'Required length
                strReport += "--> k7 - Slab, Top Trans." & vbCrLf
                ' A provided k7 at least as long as required passes.
                If iDim <= MyReinfTable.k7.iFullLength Then
                    strReport += "Required Length = " & MyStdFun.ConvertInchsToFeetInches(iDim) & " <= Provided Length = " & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.k7.iFullLength) & vbCrLf
                    strReport += "<< Provided length is adequate. >>" & vbCrLf & vbCrLf
                Else
                    strReport += "Required Length = " & MyStdFun.ConvertInchsToFeetInches(iDim) & " > Provided Length = " & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.k7.iFullLength) & vbCrLf
                    strReport += "<< Provided length is too short. >>" & vbCrLf & vbCrLf
                    strNonCompliantReinf += "k7 is too short.  Required Length = " & MyStdFun.ConvertInchsToFeetInches(iDim) & vbCrLf          'Add element description to log
                    bIsDesignAdequate = False
                End If

                'Required End Dimension
                If iDim1 <= MyReinfTable.k7.iEndDim Then
                    ' The test just above passes when iDim1 does not exceed the provided end
                    ' dimension, the reverse of the k2 and k3 rules, because here iDim1 is a
                    ' minimum distance from the member end. The log letter is W for two cells and
                    ' U for three.
                    strReport += "Required End Dimension = " & MyStdFun.ConvertInchsToFeetInches(iDim1) & " <= Provided End Dimension = " & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.k7.iEndDim) & vbCrLf
                    strReport += "<< Provided end dimension is adequate. >>" & vbCrLf & vbCrLf
                Else
                    strReport += "Required End Dimension = " & MyStdFun.ConvertInchsToFeetInches(iDim1) & " > Provided End Dimension = " & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.k7.iEndDim) & vbCrLf
                    strReport += "<< Provided end dimension is too short. >>" & vbCrLf & vbCrLf
                    Select Case MyGeometry.iNoOfCells
                        Case 2
                            strNonCompliantReinf += "W dimension is too short.  Required W Dimension = " & MyStdFun.ConvertInchsToFeetInches(iDim1) & vbCrLf 'Add element description to log
                        Case 3
                            strNonCompliantReinf += "U dimension is too short.  Required U Dimension = " & MyStdFun.ConvertInchsToFeetInches(iDim1) & vbCrLf 'Add element description to log
                    End Select
                    bIsDesignAdequate = False
                End If
        End Select

        'Recommended number and spacing of top longitudinal bars (e2)
        Select Case MyGeometry.iNoOfCells
            ' For one cell, the e2 layout follows the top bar's reach beyond the wall (leg plus
            ' cover less wall thickness) when that reach is under half the cell span. Example: 40
            ' in. gives Ceiling(40/18) = 3, so 2*(3+1) = 8 bars at Floor(40/3) = 13 in.
            Case 1
                If MyReinfTable.k2.iHorizLegLength + MyConcreteCover.dblEdgeClTypical - MyGeometry.dblExtWallThick < MyGeometry.dblCellSpan / 2 Then
                    'Bars spaced at no more than 18" over the horizontal leg of the top transverse bar
                    iNumber = 2 * (Ceiling((MyReinfTable.k2.iHorizLegLength + MyConcreteCover.dblEdgeClTypical - MyGeometry.dblExtWallThick) / 18) + 1)
                    ' Spacing divides that reach by the gaps per side, iNumber/2 - 1, and rounds
                    ' down.
                    dblLongitSpacing = Floor((MyReinfTable.k2.iHorizLegLength + MyConcreteCover.dblEdgeClTypical - MyGeometry.dblExtWallThick) / _
                                 (iNumber / 2 - 1))
                Else
                    'Horizontal leg is long compared to the cell span
                    iNumber = 2 * (Ceiling((MyGeometry.dblCellSpan - 18) / 2 / 18) + 1)
                    ' A long leg falls back on the cell span less 18 in., halved. Example: 144 in.
                    ' gives 63/18 = 3.5, which Ceiling makes 4, so 10 bars at Ceiling(63/4) = 16
                    ' in.; this branch rounds spacing up.
                    dblLongitSpacing = Ceiling((MyGeometry.dblCellSpan - 18) / 2 / _
                                 (iNumber / 2 - 1))
                End If
            Case 2, 3
                ' IEEERemainder returns values between -9 and 9 and is zero only for an exact
                ' multiple of 18.
                If Math.IEEERemainder(MyGeometry.dblCellSpan, 18) = 0 Then           'Cell span is a multiple of 18; no partial bar spacing required
                    ' Example: a 144 in. span with two cells gives 144/18 + 2 = 10 per cell, 20 in
                    ' all.
                    iNumber = MyGeometry.iNoOfCells * (MyGeometry.dblCellSpan / 18 + 2)
                    ' The divisor is the per-cell count less three, so with the example above
                    ' Floor((144-24)/7) = 17 in.
                    dblLongitSpacing = Floor((MyGeometry.dblCellSpan - 24) / (iNumber / MyGeometry.iNoOfCells - 3))
                Else
                    'Partial width required at end
                    iNumber = MyGeometry.iNoOfCells * (Ceiling((MyGeometry.dblCellSpan - 36) / 18) + 3)
                    ' Otherwise a fixed 18 in. spacing is used, with the count rounded up.
                    ' Example: a 150 in. span with two cells gives Ceiling(114/18) = 7, plus 3, so
                    ' 10 per cell and 20 in all.
                    dblLongitSpacing = 18
                End If
        End Select

        'Only check this if there's no fill depth...if there's fill depth, assume minimum reinforcement on box
        If MyGeometry.dblFillDepth = 0 Then

            'Get minimum area of reinforcing steel per foot in slab based on temperature and shrinkage
            A_st = GetShrinkAndTempReinf(MyGeometry.dblSlabThick, MyGeometry.dblCellSpan, MyMaterials)

            'Go through increasing bar sizes until A_st reached
            iTrialBarSize = 4
            ' Tries sizes 4 through 10 until the area per foot, BarArea*12/spacing, reaches A_st,
            ' and stops at 10 even when size 10 falls short. At 12 in. spacing the area per foot
            ' equals one bar's area.
            Do Until BarArea(iTrialBarSize) * 12 / dblLongitSpacing >= A_st Or iTrialBarSize = 10
                iTrialBarSize += 1
            Loop
            iBarSize = iTrialBarSize
        Else            'Otherwise use #4 bars
            ' With any fill depth the recommended size is fixed at 4 and A_st is not computed.
            iBarSize = 4
        End If

        strReport += "--> e2 - Slab, Top Longit." & vbCrLf
        ' A provided size larger than recommended passes; a smaller one fails.
        If iBarSize <= MyReinfTable.e2.iBarSize Then
            strReport += "Recommended Size = " & iBarSize & " <= Provided Size = " & MyReinfTable.e2.iBarSize & vbCrLf
            strReport += "<< Provided size is adequate. >>" & vbCrLf & vbCrLf
        Else
            strReport += "Recommended Size = " & iBarSize & " > Provided Size = " & MyReinfTable.e2.iBarSize & vbCrLf
            strReport += "<< Provided size is smaller than recommended. >>" & vbCrLf & vbCrLf
            strNonCompliantReinf += "e2 size is smaller than recommended.  Recommended size = " & iBarSize & vbCrLf          'Add element description to log
            bIsDesignAdequate = False
        End If

        'Required Spacing
        If dblLongitSpacing = MyReinfTable.e2.dblSpacing Then
            ' Spacing is compared with exact Double equality, so any difference either way fails.
            ' For one to three cells the recommended value is a whole number, from Floor or
            ' Ceiling, or 18.
            strReport += "Recommended Spacing = " & dblLongitSpacing & " in. = Provided Spacing = " & MyReinfTable.e2.dblSpacing & " in." & vbCrLf
            strReport += "<< Provided spacing is adequate. >>" & vbCrLf & vbCrLf
        ElseIf dblLongitSpacing > MyReinfTable.e2.dblSpacing Then
            strReport += "Recommended Spacing = " & dblLongitSpacing & " in. > Provided Spacing = " & MyReinfTable.e2.dblSpacing & " in." & vbCrLf
            strReport += "<< Provided spacing is less than recommended. >>" & vbCrLf & vbCrLf
            strNonCompliantReinf += "e2 spacing is less than recommended.  Recommended spacing = " & dblLongitSpacing & " in." & vbCrLf          'Add element description to log
            bIsDesignAdequate = False
        Else
            strReport += "Recommended Spacing = " & dblLongitSpacing & " in. < Provided Spacing = " & MyReinfTable.e2.dblSpacing & " in." & vbCrLf
            strReport += "<< Provided spacing is more than recommended. >>" & vbCrLf & vbCrLf
            strNonCompliantReinf += "e2 spacing is greater than recommended.  Recommended spacing = " & dblLongitSpacing & " in." & vbCrLf          'Add element description to log
            bIsDesignAdequate = False
        End If

        'Required Number
        If iNumber = MyReinfTable.e2.iNumber Then
            ' The count must also match exactly; more bars than recommended fail as well as fewer.
            strReport += "Recommended Number = " & iNumber & " = Provided Number = " & MyReinfTable.e2.iNumber & vbCrLf
            strReport += "<< Provided number is adequate. >>" & vbCrLf & vbCrLf
        ElseIf iNumber > MyReinfTable.e2.iNumber Then
            strReport += "Recommended Number = " & iNumber & " > Provided Number = " & MyReinfTable.e2.iNumber & vbCrLf
            strReport += "<< Provided number is less than recommended. >>" & vbCrLf & vbCrLf
            strNonCompliantReinf += "e2 number is less than recommended.  Recommended number = " & iNumber & vbCrLf          'Add element description to log
            bIsDesignAdequate = False
        Else
            strReport += "Recommended Number = " & iNumber & " < Provided Number = " & MyReinfTable.e2.iNumber & vbCrLf
            strReport += "<< Provided number is more than recommended. >>" & vbCrLf & vbCrLf
            strNonCompliantReinf += "e2 number is greater than recommended.  Recommended number = " & iNumber & vbCrLf          'Add element description to log
            bIsDesignAdequate = False
        End If

        'Piece together any non-compliance
        If strNonCompliantReinf <> "" Then strNonCompliantLog += "*** Slab Reinforcing Dimensions ***" & vbCrLf & strNonCompliantReinf & vbCrLf


        'Create return object
        GetSlabDesignCheck = New cls_DesignCheck
        ' Only the report, the combined log and the flag are set on the returned object. The
        ' dimension failures were added to the log last, under their own heading, just above.
        GetSlabDesignCheck.strReport = strReport
        GetSlabDesignCheck.strNonCompliantLog = strNonCompliantLog
        GetSlabDesignCheck.bIsDesignAdequate = bIsDesignAdequate
    End Function

End Module
