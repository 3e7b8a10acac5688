' Sizes a culvert floor slab for shear by checking up to three critical sections and thickening
' the slab until every check passes or a maximum thickness is passed. GetFloorShearCapacity
' derives effective and shear depths, asks StdFun for each critical point, and reads shear, moment
' and axial force from the section-force table at the tenth stations around that point. It then
' works out how much flexural steel is developed there and hands all of it to GetShearCapacity.
' GetShearCapacity picks a capacity method from the fill depth, the member kind and the program
' options, and returns the factored capacity with a report fragment; GetShearCapacityPer5_8_3_4_1
' supplies one of those methods. The report text grows across every pass of the thickening loop
' and is returned with the final thickness.
Option Strict Off
Option Explicit On

Imports System.Math
Partial Module ConcreteDesign

#Region "Common"

    ''' <summary>
    ''' Returns a new cls_FloorDesign holding only the required floor thickness and the accumulated
    ''' report. The cell count decides which checks run: 1, 2 or 3 cells check the floor near the
    ''' exterior wall, 2 or 3 cells also check left of the interior wall, and 3 cells also check
    ''' right of it. Any other count runs no check, so the loop ends on its first pass and the
    ''' starting floor thickness comes back unchanged.
    ''' </summary>
    Public Function GetFloorShearCapacity(ByVal MyGeometry As cls_Geometry, _
                                           ByVal MyMaterials As cls_Materials, _
                                           ByVal MyConcreteCover As cls_ConcreteCover, _
                                           ByVal MyStructAnalysis As cls_StructAnalysis, _
                                           ByVal MySectionForces As cls_SectionForces, _
                                           ByVal MyResistFactors As cls_ResistFactors, _
                                           ByVal MyCulvOptions As cls_CulvOptions, _
                                           ByVal MyFloorDesign As cls_FloorDesign, _
                                           ByVal MyExtWallDesign As cls_ExtWallDesign) As cls_FloorDesign

        ' The one StdFun instance supplies FindCritPt and Interpolate for every section check in
        ' every pass of the loop.
        Dim MyStdFun As New StdFun

        'Shear Capacity Structures
        Dim MyShearCapacityNearOutsideWall As New cls_ShearCapacity
        ' One result holder per critical section. Each is overwritten by the object
        ' GetShearCapacity returns before its dblShearCap is read, so the objects created here are
        ' never consulted.
        Dim MyShearCapacityLeftOfIntWall As New cls_ShearCapacity
        Dim MyShearCapacityRightOfIntWall As New cls_ShearCapacity
        ' Every failed check throws this same exception object. The Catch clause below names this
        ' variable, so it catches any exception raised inside the Try, including one from a called
        ' routine, and treats it exactly like a failed check.
        Dim MyException As New System.Exception

        'Program Logic Variables
        Dim bDone As Boolean = False
        ' strReport is never reset inside the loop. A retry appends a complete new set of section
        ' reports after the thickness-increase message, so the returned text holds the history of
        ' every pass.
        Dim strReport As String

        strReport = "****************************" & ControlChars.NewLine
        strReport &= "*** Floor Shear Capacity ***" & ControlChars.NewLine
        strReport &= "****************************" & ControlChars.NewLine & ControlChars.NewLine

        'Initialize Member Thickness to typical slab thickness
        Dim dblMembThick As Double = MyGeometry.dblFloorThick

        ' D_Eff values are passed to GetShearCapacity as its de argument and Depth values as its
        ' dv argument. Bottom and top are kept apart because the governing steel face depends on
        ' the sign of the moments.
        Dim dblDepth_Bottom As Double
        Dim dblDepth_Top As Double
        Dim dblD_Eff_Bottom As Double
        Dim dblD_Eff_Top As Double
        ' dblNetThick is the floor thickness less the mud mat. It is set only in the exterior-wall
        ' check and reused by the later checks.
        Dim dblNetThick As Double
        ' dblCritPt is a fraction of the member length, from 0 to 1. Multiplying it by 10 gives
        ' the tenth-point station index used in the section-force table.
        Dim dblCritPt As Double
        ' These four positions are all fractions of the member length, so they can be compared
        ' directly with dblCritPt when deciding how much bar area is developed at the critical
        ' section.
        Dim dblDevLengthToCritPtOutside As Double
        Dim dblDevLengthPlusEmbedPastCritPtOutside As Double
        Dim dblDevLengthToCritPtInside As Double
        Dim dblDevLengthPlusEmbedPastCritPtInside As Double
        ' dblMoment_Pos is printed as Mu (min) and dblMoment_Neg as Mu (max); their signs decide
        ' which face of the floor is in flexural tension.
        Dim dblShear, dblMoment_Neg, dblMoment_Pos As Double
        ' The axial force is read in the exterior-wall and right-of-interior-wall checks only. The
        ' left check reuses the exterior value, which comes from the same member index, iNoOfCells
        ' * 2 + 1.
        Dim dblAxialForce As Double
        ' Holds the bottom-steel capacity while the top-steel capacity is computed, so the smaller
        ' of the two can be kept.
        Dim dblShearCap_Bottom As Double
        ' Flexural steel areas at the critical section, reduced toward zero where a bar is not yet
        ' fully developed.
        Dim dblAs_Top, dblAs_Bottom As Double

        ' Each pass reruns every applicable check from the exterior wall onward with the current
        ' dblMembThick, including checks that passed before. A pass that reaches bDone = True ends
        ' the loop. A failed check sends control to the Catch clause, which bumps the thickness.
        While Not bDone
            Try

                ' Exterior-wall check. It sets dblNetThick, the top depths and the axial force
                ' that the later checks reuse, so it must run before them.
                Select Case MyGeometry.iNoOfCells
                    Case 1, 2, 3
                        strReport &= "*** Check Shear Capacity of Floor Near Exterior Wall ***" & ControlChars.NewLine & ControlChars.NewLine

                        'Member thickness less mud mat thickness
                        dblNetThick = dblMembThick - MyGeometry.dblMudMatThick

                        ' The bottom bar here is the exterior wall's final mBar. The depth is
                        ' measured from the full member thickness. Example: thickness 12, bottom
                        ' cover 2, bar diameter 0.75 gives 12 - 2 - 0.375 = 9.625.
                        dblD_Eff_Bottom = dblMembThick - MyConcreteCover.dblEdgeClBottomOfFloor _
                                            - 0.5 * MyExtWallDesign.FinalDsn.mBar.dblDiameter

                        ' dv is the largest of de minus half the stress-block depth, 0.9 de and
                        ' 0.72 times the net thickness. The block depth is As*fy / (0.85*f'c*12).
                        ' Example with As 0.44, fy 60, f'c 4: a = 26.4 / 40.8 = 0.647, so de - a/2
                        ' = 9.30; 0.9 * 9.625 = 8.66 and 0.72 * 12 = 8.64, so dv = 9.30.
                        dblDepth_Bottom = Max(dblD_Eff_Bottom - MyExtWallDesign.FinalDsn.mBar.dblAsProv * MyMaterials.dblReinfYieldStr _
                                           / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, _
                                           Max(0.9 * dblD_Eff_Bottom, 0.72 * dblNetThick))

                        ' The top depth starts from dblNetThick rather than dblMembThick, so a mud
                        ' mat reduces the top effective depth but not the bottom one.
                        dblD_Eff_Top = dblNetThick - MyConcreteCover.dblEdgeClTopOfFloor _
                                            - 0.5 * MyFloorDesign.m1Bar.dblDiameter

                        ' Same dv rule as the bottom, using m1Bar. The top depths are computed
                        ' only in this check, and the interior-wall checks reuse them.
                        dblDepth_Top = Max(dblD_Eff_Top - MyFloorDesign.m1Bar.dblAsProv * MyMaterials.dblReinfYieldStr _
                                        / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, _
                                        Max(0.9 * dblD_Eff_Top, 0.72 * dblNetThick))


                        ' FindCritPt is given the net thickness, the bottom shear depth and a
                        ' label naming this location. The value it returns is treated as a
                        ' fraction of the member length.
                        dblCritPt = MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, _
                                                        MyStructAnalysis, dblNetThick, _
                                                        dblDepth_Bottom, "Floor - Corner - Shear")

                        ' The table holds values at tenth points, so the critical point is
                        ' bracketed by the stations just below and above it. Example: 0.137 gives
                        ' station indices 1 and 2, at 0.1 and 0.2, and Interpolate is given those
                        ' values. When the point falls exactly on a tenth, both indices are equal.
                        ' The shear is taken as an absolute value.
                        dblShear = Abs(MyStdFun.Interpolate(dblCritPt, Floor(dblCritPt * CDbl(10)) / CDbl(10), _
                                                    Ceiling(dblCritPt * CDbl(10)) / CDbl(10), _
                                                    MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, _
                                                    Floor(dblCritPt * CDbl(10)), 1, 0), _
                                                    MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, _
                                                    Ceiling(dblCritPt * CDbl(10)), 1, 0)))

                        ' The moment pair uses the same two brackets. A final index of 0 gives the
                        ' value reported as Mu (min).
                        dblMoment_Pos = MyStdFun.Interpolate(dblCritPt, Floor(dblCritPt * CDbl(10)) / CDbl(10), _
                                                    Ceiling(dblCritPt * CDbl(10)) / CDbl(10), _
                                                    MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, _
                                                    Floor(dblCritPt * CDbl(10)), 2, 0), _
                                                    MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, _
                                                    Ceiling(dblCritPt * CDbl(10)), 2, 0))

                        ' A final index of 1 gives the value reported as Mu (max).
                        dblMoment_Neg = MyStdFun.Interpolate(dblCritPt, Floor(dblCritPt * CDbl(10)) / CDbl(10), _
                                                    Ceiling(dblCritPt * CDbl(10)) / CDbl(10), _
                                                    MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, _
                                                    Floor(dblCritPt * CDbl(10)), 2, 1), _
                                                    MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, _
                                                    Ceiling(dblCritPt * CDbl(10)), 2, 1))

                        ' The axial force is read directly at station index 5, with no
                        ' interpolation to the critical point.
                        dblAxialForce = MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, 5, 0, 1)
                        ' This position marks where the wall bar's horizontal leg ends: cover plus
                        ' leg length, less half the wall thickness, as a fraction of the member
                        ' length. Example: (2 + 30 - 6) / 120 = 0.217.
                        dblDevLengthToCritPtOutside = (MyConcreteCover.dblEdgeClTypical + _
                                                        MyExtWallDesign.FinalDsn.mBar.iHorizLegLength - _
                                                        MyGeometry.dblExtWallThick / 2) / MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1)

                        ' Subtracting the development length, scaled to the member length, gives
                        ' the point up to which the bar counts as fully developed. Example: a
                        ' development length of 18 gives 0.217 - 0.15 = 0.067.
                        dblDevLengthPlusEmbedPastCritPtOutside = dblDevLengthToCritPtOutside _
                                                        - GetDevelopmentLength _
                                                        (MyExtWallDesign.FinalDsn.mBar.iBarSize, _
                                                        MyExtWallDesign.FinalDsn.mBar.dblSpacing, _
                                                        MyConcreteCover.dblEdgeClBottomOfFloor, _
                                                        MyConcreteCover.dblEdgeClBottomOfFloor + MyExtWallDesign.FinalDsn.mBar.dblDiameter / 2, _
                                                        MyMaterials) / MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1)

                        'Calc As depending on critical section location
                        If dblCritPt <= dblDevLengthPlusEmbedPastCritPtOutside Then
                            ' There are three zones, measured from the wall end. Up to the fully
                            ' developed point the full area counts. Between that point and the bar
                            ' end the area is interpolated down to zero. Past the bar end it is
                            ' zero. With the numbers above, a critical point of 0.1 lies in the
                            ' middle zone, where a linear blend leaves about 78 percent of the
                            ' area.
                            dblAs_Bottom = MyExtWallDesign.FinalDsn.mBar.dblAsProv
                        Else
                            If dblCritPt <= dblDevLengthToCritPtOutside Then
                                'Interpolate
                                dblAs_Bottom = MyStdFun.Interpolate(dblCritPt, dblDevLengthPlusEmbedPastCritPtOutside, _
                                                                    dblDevLengthToCritPtOutside, _
                                                                    MyExtWallDesign.FinalDsn.mBar.dblAsProv, 0.0#)
                            Else
                                dblAs_Bottom = 0.0#
                            End If
                        End If

                        ' Where the floor's top bar m1 starts, measured from the member start: the
                        ' end clearance less half the exterior wall thickness and the floor
                        ' extension, as a fraction of the member length.
                        dblDevLengthToCritPtInside = (MyConcreteCover.dblEndClTransvBar - _
                                                        (MyGeometry.dblExtWallThick / 2 + MyGeometry.dblFloorExtension)) / _
                                                        MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1)

                        ' Here the development length is added, because the top bar develops in
                        ' the direction of increasing position. The third argument passed is the
                        ' concrete below the top bar rather than a cover.
                        dblDevLengthPlusEmbedPastCritPtInside = dblDevLengthToCritPtInside _
                                                        + GetDevelopmentLength _
                                                        (MyFloorDesign.m1Bar.iBarSize, _
                                                        MyFloorDesign.m1Bar.dblSpacing, _
                                                        dblMembThick - MyConcreteCover.dblEdgeClTopOfFloor - MyFloorDesign.m1Bar.dblDiameter, _
                                                        MyConcreteCover.dblEdgeClTopOfFloor + MyFloorDesign.m1Bar.dblDiameter / 2, _
                                                        MyMaterials) / MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1)
                        'Calc As depending on critical section location
                        If dblCritPt >= dblDevLengthPlusEmbedPastCritPtInside Then
                            ' The top zones mirror the bottom zones. Past the development point
                            ' the full m1 area counts, between its start and that point the area
                            ' rises from zero, and before its start it is zero.
                            dblAs_Top = MyFloorDesign.m1Bar.dblAsProv
                        Else
                            If dblCritPt >= dblDevLengthToCritPtInside Then
                                'Interpolate
                                dblAs_Top = MyStdFun.Interpolate(dblCritPt, dblDevLengthToCritPtInside, _
                                                                    dblDevLengthPlusEmbedPastCritPtInside, _
                                                                    0.0#, MyFloorDesign.m1Bar.dblAsProv)
                            Else
                                dblAs_Top = 0.0#
                            End If
                        End If


                        'Figure out which reinforcing is in flexural tension
                        If dblMoment_Pos >= 0 And dblMoment_Neg >= 0 Then
                            'Flexural tension will occur in bottom transverse reinforcing only
                            strReport &= "--> Critical section is at " & dblCritPt.ToString("0.000") & " point." & ControlChars.NewLine
                            ' The same three status lines, critical point, Vu with both moments,
                            ' and Pu, start every branch, so the report layout stays identical
                            ' whichever face governs.
                            strReport &= "Vu = " & dblShear.ToString("0.00") & " kip, Mu (min) = " _
                                        & dblMoment_Pos.ToString("0.0") & " in-kip, Mu (max) = " _
                                        & dblMoment_Neg.ToString("0.0") & " in-kip" & ControlChars.NewLine
                            strReport &= "Pu (max) = " & dblAxialForce.ToString("0.00") & " kip" & ControlChars.NewLine
                            strReport &= "Flexural tension will occur in bottom transverse reinforcing only." & ControlChars.NewLine & ControlChars.NewLine
                            strReport &= "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & ControlChars.NewLine


                            ' Both moments are zero or positive, so only the bottom steel is in
                            ' tension. The larger moment, dblMoment_Neg, is passed as the design
                            ' moment, together with the 12 strip width that matches the 12 used in
                            ' the depth formulas.
                            MyShearCapacityNearOutsideWall = GetShearCapacity(MyGeometry, _
                                                                            MyResistFactors, _
                                                                            MyMaterials, _
                                                                            MyCulvOptions, _
                                                                            dblAs_Bottom, _
                                                                            12, _
                                                                            dblD_Eff_Bottom, _
                                                                            dblDepth_Bottom, _
                                                                            dblAxialForce, _
                                                                            dblShear, _
                                                                            dblMoment_Neg, _
                                                                            "Floor")
                            strReport &= MyShearCapacityNearOutsideWall.strReport
                        ElseIf dblMoment_Pos < 0 And dblMoment_Neg < 0 Then
                            'Flexural tension will occur in top transverse reinforcing only
                            strReport &= "--> Critical section is at " & dblCritPt.ToString("0.000") & " point." & ControlChars.NewLine
                            strReport &= "Vu = " & dblShear.ToString("0.00") & " kip, Mu (min) = " _
                                        & dblMoment_Pos.ToString("0.0") & " in-kip, Mu (max) = " _
                                        & dblMoment_Neg.ToString("0.0") & " in-kip" & ControlChars.NewLine
                            strReport &= "Pu (max) = " & dblAxialForce.ToString("0.00") & " kip" & ControlChars.NewLine
                            strReport &= "Flexural tension will occur in top transverse reinforcing only." & ControlChars.NewLine & ControlChars.NewLine
                            strReport &= "--> Shear capacity related to top transverse reinforcing in flexural tension." & ControlChars.NewLine


                            ' Both moments are negative, so only the top steel is in tension. The
                            ' most negative value, dblMoment_Pos, is passed as a positive
                            ' magnitude, along with the top area and depths.
                            MyShearCapacityNearOutsideWall = GetShearCapacity(MyGeometry, _
                                                                            MyResistFactors, _
                                                                            MyMaterials, _
                                                                            MyCulvOptions, _
                                                                            dblAs_Top, _
                                                                            12, _
                                                                            dblD_Eff_Top, _
                                                                            dblDepth_Top, _
                                                                            dblAxialForce, _
                                                                            dblShear, _
                                                                            Abs(dblMoment_Pos), _
                                                                            "Floor")
                            strReport &= MyShearCapacityNearOutsideWall.strReport
                        Else
                            'Flexural tension will occur in both top and bottom transverse reinforcing
                            strReport &= "--> Critical section is at " & dblCritPt.ToString("0.000") & " point." & ControlChars.NewLine
                            strReport &= "Vu = " & dblShear.ToString("0.00") & " kip, Mu (min) = " _
                                        & dblMoment_Pos.ToString("0.0") & " in-kip, Mu (max) = " _
                                        & dblMoment_Neg.ToString("0.0") & " in-kip" & ControlChars.NewLine
                            strReport &= "Pu (max) = " & dblAxialForce.ToString("0.00") & " kip" & ControlChars.NewLine
                            strReport &= "Flexural tension will occur in both top and bottom transverse reinforcing." & ControlChars.NewLine & ControlChars.NewLine

                            'Now get shear capacity related to bottom steel in flexural tension
                            'If shear capacity of bottom steel in tension is less than shear capacity of top steel in tension, then use the bottom steel value.
                            strReport &= "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & ControlChars.NewLine
                            ' The moments differ in sign, for example -20 and 35, so both faces
                            ' see tension. The bottom capacity is computed first, and its value is
                            ' saved before the holder is overwritten by the top-steel result.
                            MyShearCapacityNearOutsideWall = GetShearCapacity(MyGeometry, _
                                                                            MyResistFactors, _
                                                                            MyMaterials, _
                                                                            MyCulvOptions, _
                                                                            dblAs_Bottom, _
                                                                            12, _
                                                                            dblD_Eff_Bottom, _
                                                                            dblDepth_Bottom, _
                                                                            dblAxialForce, _
                                                                            dblShear, _
                                                                            dblMoment_Neg, _
                                                                            "Floor")
                            strReport &= MyShearCapacityNearOutsideWall.strReport
                            dblShearCap_Bottom = MyShearCapacityNearOutsideWall.dblShearCap

                            strReport &= "--> Shear capacity related to top transverse reinforcing in flexural tension." & ControlChars.NewLine
                            MyShearCapacityNearOutsideWall = GetShearCapacity(MyGeometry, _
                                                                            MyResistFactors, _
                                                                            MyMaterials, _
                                                                            MyCulvOptions, _
                                                                            dblAs_Top, _
                                                                            12, _
                                                                            dblD_Eff_Top, _
                                                                            dblDepth_Top, _
                                                                            dblAxialForce, _
                                                                            dblShear, _
                                                                            Abs(dblMoment_Pos), _
                                                                            "Floor")
                            strReport &= MyShearCapacityNearOutsideWall.strReport
                            ' The smaller capacity governs. For example, a bottom value of 14.1
                            ' and a top value of 16.0 leaves 14.1 in the holder, which the
                            ' adequacy test below then reads.
                            If dblShearCap_Bottom < MyShearCapacityNearOutsideWall.dblShearCap Then
                                MyShearCapacityNearOutsideWall.dblShearCap = dblShearCap_Bottom
                            End If

                            strReport &= "--> Controlling shear capacity." & ControlChars.NewLine
                        End If

                        ' Capacity equal to the demand counts as adequate. Otherwise the failure
                        ' is written to the report and the exception is thrown.
                        If MyShearCapacityNearOutsideWall.dblShearCap >= dblShear Then
                            strReport &= "PhiVn = " & MyShearCapacityNearOutsideWall.dblShearCap.ToString("0.00") _
                                            & " kip >= Vu = " & dblShear.ToString("0.00") & " kip" & ControlChars.NewLine
                            strReport &= "Shear capacity of floor is adequate." & ControlChars.NewLine & ControlChars.NewLine
                        Else
                            strReport &= "PhiVn = " & MyShearCapacityNearOutsideWall.dblShearCap.ToString("0.00") _
                                            & " kip < Vu = " & dblShear.ToString("0.00") & " kip" & ControlChars.NewLine
                            strReport &= "Shear capacity of floor is insufficient.  Increase floor thickness." & ControlChars.NewLine & ControlChars.NewLine
                            ' Throwing skips every remaining check in this pass; the next pass
                            ' begins again at the exterior wall with the thicker slab.
                            Throw MyException
                        End If
                End Select

                ' Left-of-interior-wall check. It recomputes the bottom depths but reuses
                ' dblNetThick, the top depths and the axial force from the exterior check.
                Select Case MyGeometry.iNoOfCells
                    Case 2, 3
                        strReport &= "*** Check Shear Capacity of Floor Left of Interior Wall ***" & ControlChars.NewLine & ControlChars.NewLine

                        ' The effective depth is taken to the m7 bar, while the dv below counts
                        ' the combined m6 and m7 area in the stress block.
                        dblD_Eff_Bottom = dblMembThick - MyConcreteCover.dblEdgeClBottomOfFloor _
                                        - 0.5 * MyFloorDesign.m7Bar.dblDiameter

                        ' Same dv rule as before, with As equal to the sum of the m6 and m7 areas.
                        dblDepth_Bottom = Max(dblD_Eff_Bottom - (MyFloorDesign.m6Bar.dblAsProv + MyFloorDesign.m7Bar.dblAsProv) * MyMaterials.dblReinfYieldStr _
                                           / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, _
                                           Max(0.9 * dblD_Eff_Bottom, 0.72 * dblNetThick))


                        dblCritPt = (MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1) - _
                                     0.5 * MyGeometry.dblIntWallThick - _
                                     Min(MyGeometry.dblTroughHeight, _
                                     MyGeometry.dblTroughLength + MyGeometry.dblTroughTaperLength) - _
                                     dblDepth_Bottom) / MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1)

                        dblCritPt = 0.0#

                        ' Only this FindCritPt result is used for the left-side shear, moment and
                        ' steel lookups.
                        dblCritPt = MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, _
                                                        MyStructAnalysis, dblNetThick, _
                                                        dblDepth_Bottom, "Floor - Lt Int Wall - Shear")
                        ' Unlike the exterior and right checks, the shear here uses final index 1
                        ' and is not wrapped in Abs.
                        dblShear = MyStdFun.Interpolate(dblCritPt, Floor(dblCritPt * CDbl(10)) / CDbl(10), _
                                                    Ceiling(dblCritPt * CDbl(10)) / CDbl(10), _
                                                    MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, _
                                                    Floor(dblCritPt * CDbl(10)), 1, 1), _
                                                    MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, _
                                                    Ceiling(dblCritPt * CDbl(10)), 1, 1))

                        dblMoment_Pos = MyStdFun.Interpolate(dblCritPt, Floor(dblCritPt * CDbl(10)) / CDbl(10), _
                                                    Ceiling(dblCritPt * CDbl(10)) / CDbl(10), _
                                                    MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, _
                                                    Floor(dblCritPt * CDbl(10)), 2, 0), _
                                                    MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, _
                                                    Ceiling(dblCritPt * CDbl(10)), 2, 0))
                        dblMoment_Neg = MyStdFun.Interpolate(dblCritPt, Floor(dblCritPt * CDbl(10)) / CDbl(10), _
                                                    Ceiling(dblCritPt * CDbl(10)) / CDbl(10), _
                                                    MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, _
                                                    Floor(dblCritPt * CDbl(10)), 2, 1), _
                                                    MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, _
                                                    Ceiling(dblCritPt * CDbl(10)), 2, 1))

                        ' The m7 bar ends iEndDim from the far end of the member, so its start
                        ' lies at 1 - iEndDim / L. Example: 1 - 24 / 120 = 0.8.
                        dblDevLengthToCritPtOutside = 1.0# - MyFloorDesign.m7Bar.iEndDim / MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1)
                        ' The development length is added because m7 develops toward the interior
                        ' wall. Half the m7 spacing is passed as the spacing argument.
                        dblDevLengthPlusEmbedPastCritPtOutside = dblDevLengthToCritPtOutside _
                                                        + GetDevelopmentLength _
                                                        (MyFloorDesign.m7Bar.iBarSize, _
                                                        MyFloorDesign.m7Bar.dblSpacing / 2, _
                                                        MyConcreteCover.dblEdgeClBottomOfFloor, _
                                                        MyConcreteCover.dblEdgeClBottomOfFloor + MyFloorDesign.m7Bar.dblDiameter / 2, _
                                                        MyMaterials) / MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1)

                        'Calc As depending on critical section location
                        If dblCritPt >= dblDevLengthPlusEmbedPastCritPtOutside Then
                            ' The m6 area always counts. The full m7 area is added once the bar is
                            ' developed, an interpolated share between its start and full
                            ' development, and none before its start. Example: start 0.8, full at
                            ' 0.95, critical point 0.9 adds about two thirds of the m7 area.
                            dblAs_Bottom = MyFloorDesign.m7Bar.dblAsProv + MyFloorDesign.m6Bar.dblAsProv
                        Else
                            If dblCritPt >= dblDevLengthToCritPtOutside Then
                                'Interpolate
                                dblAs_Bottom = MyStdFun.Interpolate(dblCritPt, dblDevLengthToCritPtOutside, _
                                                                    dblDevLengthPlusEmbedPastCritPtOutside, _
                                                                    0.0#, MyFloorDesign.m7Bar.dblAsProv) + MyFloorDesign.m6Bar.dblAsProv

                            Else
                                dblAs_Bottom = MyFloorDesign.m6Bar.dblAsProv
                            End If
                        End If

                        ' The top steel is taken as the full m1 area here, with no development
                        ' reduction.
                        dblAs_Top = MyFloorDesign.m1Bar.dblAsProv

                        'Figure out which reinforcing is in flexural tension
                        If dblMoment_Pos >= 0 And dblMoment_Neg >= 0 Then
                            'Flexural tension will occur in bottom transverse reinforcing only
                            strReport &= "--> Critical section is at " & dblCritPt.ToString("0.000") & " point." & ControlChars.NewLine
                            strReport &= "Vu = " & dblShear.ToString("0.00") & " kip, Mu (min) = " _
                                        & dblMoment_Pos.ToString("0.0") & " in-kip, Mu (max) = " _
                                        & dblMoment_Neg.ToString("0.0") & " in-kip" & ControlChars.NewLine
                            strReport &= "Pu (max) = " & dblAxialForce.ToString("0.00") & " kip" & ControlChars.NewLine
                            strReport &= "Flexural tension will occur in bottom transverse reinforcing only." & ControlChars.NewLine & ControlChars.NewLine
                            strReport &= "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & ControlChars.NewLine


                            ' Bottom-tension case; the result goes to the left-of-wall holder.
                            MyShearCapacityLeftOfIntWall = GetShearCapacity(MyGeometry, _
                                                                            MyResistFactors, _
                                                                            MyMaterials, _
                                                                            MyCulvOptions, _
                                                                            dblAs_Bottom, _
                                                                            12, _
                                                                            dblD_Eff_Bottom, _
                                                                            dblDepth_Bottom, _
                                                                            dblAxialForce, _
                                                                            dblShear, _
                                                                            dblMoment_Neg, _
                                                                            "Floor")
                            strReport &= MyShearCapacityLeftOfIntWall.strReport
                        ElseIf dblMoment_Pos < 0 And dblMoment_Neg < 0 Then
                            'Flexural tension will occur in top transverse reinforcing only
                            strReport &= "--> Critical section is at " & dblCritPt.ToString("0.000") & " point." & ControlChars.NewLine
                            strReport &= "Vu = " & dblShear.ToString("0.00") & " kip, Mu (min) = " _
                                        & dblMoment_Pos.ToString("0.0") & " in-kip, Mu (max) = " _
                                        & dblMoment_Neg.ToString("0.0") & " in-kip" & ControlChars.NewLine
                            strReport &= "Pu (max) = " & dblAxialForce.ToString("0.00") & " kip" & ControlChars.NewLine
                            strReport &= "Flexural tension will occur in top transverse reinforcing only." & ControlChars.NewLine & ControlChars.NewLine
                            strReport &= "--> Shear capacity related to top transverse reinforcing in flexural tension." & ControlChars.NewLine


                            ' Top-tension case, using the top depths carried over from the
                            ' exterior check.
                            MyShearCapacityLeftOfIntWall = GetShearCapacity(MyGeometry, _
                                                                            MyResistFactors, _
                                                                            MyMaterials, _
                                                                            MyCulvOptions, _
                                                                            dblAs_Top, _
                                                                            12, _
                                                                            dblD_Eff_Top, _
                                                                            dblDepth_Top, _
                                                                            dblAxialForce, _
                                                                            dblShear, _
                                                                            Abs(dblMoment_Pos), _
                                                                            "Floor")
                            strReport &= MyShearCapacityLeftOfIntWall.strReport
                        Else
                            'Flexural tension will occur in both top and bottom transverse reinforcing
                            strReport &= "--> Critical section is at " & dblCritPt.ToString("0.000") & " point." & ControlChars.NewLine
                            strReport &= "Vu = " & dblShear.ToString("0.00") & " kip, Mu (min) = " _
                                        & dblMoment_Pos.ToString("0.0") & " in-kip, Mu (max) = " _
                                        & dblMoment_Neg.ToString("0.0") & " in-kip" & ControlChars.NewLine
                            strReport &= "Pu (max) = " & dblAxialForce.ToString("0.00") & " kip" & ControlChars.NewLine
                            strReport &= "Flexural tension will occur in both top and bottom transverse reinforcing." & ControlChars.NewLine & ControlChars.NewLine

                            'Now get shear capacity related to bottom steel in flexural tension
                            'If shear capacity of bottom steel in tension is less than shear capacity of top steel in tension, then use the bottom steel value.
                            strReport &= "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & ControlChars.NewLine
                            ' Both faces are in tension. The bottom result is saved to
                            ' dblShearCap_Bottom before the top result replaces it.
                            MyShearCapacityLeftOfIntWall = GetShearCapacity(MyGeometry, _
                                                                            MyResistFactors, _
                                                                            MyMaterials, _
                                                                            MyCulvOptions, _
                                                                            dblAs_Bottom, _
                                                                            12, _
                                                                            dblD_Eff_Bottom, _
                                                                            dblDepth_Bottom, _
                                                                            dblAxialForce, _
                                                                            dblShear, _
                                                                            dblMoment_Neg, _
                                                                            "Floor")
                            strReport &= MyShearCapacityLeftOfIntWall.strReport
                            dblShearCap_Bottom = MyShearCapacityLeftOfIntWall.dblShearCap
                            strReport &= "--> Shear capacity related to top transverse reinforcing in flexural tension." & ControlChars.NewLine
                            MyShearCapacityLeftOfIntWall = GetShearCapacity(MyGeometry, _
                                                                            MyResistFactors, _
                                                                            MyMaterials, _
                                                                            MyCulvOptions, _
                                                                            dblAs_Top, _
                                                                            12, _
                                                                            dblD_Eff_Top, _
                                                                            dblDepth_Top, _
                                                                            dblAxialForce, _
                                                                            dblShear, _
                                                                            Abs(dblMoment_Pos), _
                                                                            "Floor")
                            strReport &= MyShearCapacityLeftOfIntWall.strReport
                            ' The lower of the two capacities is kept as the governing value for
                            ' the left side.
                            If dblShearCap_Bottom < MyShearCapacityLeftOfIntWall.dblShearCap Then
                                MyShearCapacityLeftOfIntWall.dblShearCap = dblShearCap_Bottom
                            End If

                            strReport &= "--> Controlling shear capacity." & ControlChars.NewLine
                        End If

                        ' The same adequacy rule applies: a capacity at or above Vu passes, and
                        ' anything less throws to thicken the slab.
                        If MyShearCapacityLeftOfIntWall.dblShearCap >= dblShear Then
                            strReport &= "PhiVn = " & MyShearCapacityLeftOfIntWall.dblShearCap.ToString("0.00") _
                                            & " kip >= Vu = " & dblShear.ToString("0.00") & " kip" & ControlChars.NewLine
                            strReport &= "Shear capacity of floor is adequate." & ControlChars.NewLine & ControlChars.NewLine
                        Else
                            strReport &= "PhiVn = " & MyShearCapacityLeftOfIntWall.dblShearCap.ToString("0.00") _
                                            & " kip < Vu = " & dblShear.ToString("0.00") & " kip" & ControlChars.NewLine
                            strReport &= "Shear capacity of floor is insufficient.  Increase floor thickness." & ControlChars.NewLine & ControlChars.NewLine
                            ' A failure here also aborts the right-of-wall check for this pass.
                            Throw MyException
                        End If
                End Select

                ' Right-of-interior-wall check. It reads member iNoOfCells * 2 + 2 and reuses the
                ' bottom depths computed in the left check, plus the top depths and net thickness
                ' from the exterior check.
                Select Case MyGeometry.iNoOfCells
                    Case 3
                        strReport &= "*** Check Shear Capacity of Floor Right of Interior Wall ***" & ControlChars.NewLine & ControlChars.NewLine

                        dblCritPt = (0.5 * MyGeometry.dblIntWallThick + _
                                     Min(MyGeometry.dblTroughHeight, _
                                     MyGeometry.dblTroughLength + MyGeometry.dblTroughTaperLength) + _
                                     dblDepth_Bottom) / MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 2)

                        dblCritPt = 0.0#

                        ' The dblDepth_Bottom passed here is the left-of-wall value, because this
                        ' check does not recompute any depth.
                        dblCritPt = MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, _
                                                        MyStructAnalysis, dblNetThick, _
                                                        dblDepth_Bottom, "Floor - Rt Int Wall - Shear")
                        ' The shear is taken as an absolute value, from final index 0 of the next
                        ' member, like the exterior check.
                        dblShear = Abs(MyStdFun.Interpolate(dblCritPt, Floor(dblCritPt * CDbl(10)) / CDbl(10), _
                                                    Ceiling(dblCritPt * CDbl(10)) / CDbl(10), _
                                                    MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 2, _
                                                    Floor(dblCritPt * CDbl(10)), 1, 0), _
                                                    MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 2, _
                                                    Ceiling(dblCritPt * CDbl(10)), 1, 0)))
                        dblMoment_Pos = MyStdFun.Interpolate(dblCritPt, Floor(dblCritPt * CDbl(10)) / CDbl(10), _
                                                    Ceiling(dblCritPt * CDbl(10)) / CDbl(10), _
                                                    MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 2, _
                                                    Floor(dblCritPt * CDbl(10)), 2, 0), _
                                                    MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 2, _
                                                    Ceiling(dblCritPt * CDbl(10)), 2, 0))
                        dblMoment_Neg = MyStdFun.Interpolate(dblCritPt, Floor(dblCritPt * CDbl(10)) / CDbl(10), _
                                                    Ceiling(dblCritPt * CDbl(10)) / CDbl(10), _
                                                    MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 2, _
                                                    Floor(dblCritPt * CDbl(10)), 2, 1), _
                                                    MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 2, _
                                                    Ceiling(dblCritPt * CDbl(10)), 2, 1))

                        ' The axial force is read afresh at station index 5 of this member.
                        dblAxialForce = MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 2, 5, 0, 1)
                        ' The m7 bar ends at its full length less its end dimension on this
                        ' member. Example: (60 - 24) / 120 = 0.3.
                        dblDevLengthToCritPtOutside = (MyFloorDesign.m7Bar.iFullLength - _
                                                        MyFloorDesign.m7Bar.iEndDim) / MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 2)

                        ' The development length is subtracted because the bar develops away from
                        ' this end, so the zones run opposite to the left-side check.
                        dblDevLengthPlusEmbedPastCritPtOutside = dblDevLengthToCritPtOutside _
                                                        - GetDevelopmentLength _
                                                        (MyFloorDesign.m7Bar.iBarSize, _
                                                        MyFloorDesign.m7Bar.dblSpacing / 2, _
                                                        MyConcreteCover.dblEdgeClBottomOfFloor, _
                                                        MyConcreteCover.dblEdgeClBottomOfFloor + MyFloorDesign.m7Bar.dblDiameter / 2, _
                                                        MyMaterials) / MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 2)

                        'Calc As depending on critical section location
                        If dblCritPt <= dblDevLengthPlusEmbedPastCritPtOutside Then
                            ' Up to the developed point, m6 plus the full m7 area counts. Between
                            ' that point and the bar end, m6 plus a tapering m7 share counts. Past
                            ' the bar end, only m6 counts. Example: with 0.3 and 0.15, a critical
                            ' point of 0.2 keeps about a third of the m7 area.
                            dblAs_Bottom = MyFloorDesign.m7Bar.dblAsProv + MyFloorDesign.m6Bar.dblAsProv
                        Else
                            If dblCritPt <= dblDevLengthToCritPtOutside Then
                                'Interpolate
                                dblAs_Bottom = MyStdFun.Interpolate(dblCritPt, dblDevLengthPlusEmbedPastCritPtOutside, _
                                                                    dblDevLengthToCritPtOutside, _
                                                                    MyFloorDesign.m7Bar.dblAsProv, 0.0#) + MyFloorDesign.m6Bar.dblAsProv

                            Else
                                dblAs_Bottom = MyFloorDesign.m6Bar.dblAsProv
                            End If
                        End If

                        ' The full m1 area is again used for the top face.
                        dblAs_Top = MyFloorDesign.m1Bar.dblAsProv


                        'Figure out which reinforcing is in flexural tension
                        If dblMoment_Pos >= 0 And dblMoment_Neg >= 0 Then
                            'Flexural tension will occur in bottom transverse reinforcing only
                            strReport &= "--> Critical section is at " & dblCritPt.ToString("0.000") & " point." & ControlChars.NewLine
                            strReport &= "Vu = " & dblShear.ToString("0.00") & " kip, Mu (min) = " _
                                        & dblMoment_Pos.ToString("0.0") & " in-kip, Mu (max) = " _
                                        & dblMoment_Neg.ToString("0.0") & " in-kip" & ControlChars.NewLine
                            strReport &= "Pu (max) = " & dblAxialForce.ToString("0.00") & " kip" & ControlChars.NewLine
                            strReport &= "Flexural tension will occur in bottom transverse reinforcing only." & ControlChars.NewLine & ControlChars.NewLine
                            strReport &= "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & ControlChars.NewLine


                            ' Bottom-tension case for the right side.
                            MyShearCapacityRightOfIntWall = GetShearCapacity(MyGeometry, _
                                                                            MyResistFactors, _
                                                                            MyMaterials, _
                                                                            MyCulvOptions, _
                                                                            dblAs_Bottom, _
                                                                            12, _
                                                                            dblD_Eff_Bottom, _
                                                                            dblDepth_Bottom, _
                                                                            dblAxialForce, _
                                                                            dblShear, _
                                                                            dblMoment_Neg, _
                                                                            "Floor")
                            strReport &= MyShearCapacityRightOfIntWall.strReport
                        ElseIf dblMoment_Pos < 0 And dblMoment_Neg < 0 Then
                            'Flexural tension will occur in top transverse reinforcing only
                            strReport &= "--> Critical section is at " & dblCritPt.ToString("0.000") & " point." & ControlChars.NewLine
                            strReport &= "Vu = " & dblShear.ToString("0.00") & " kip, Mu (min) = " _
                                        & dblMoment_Pos.ToString("0.0") & " in-kip, Mu (max) = " _
                                        & dblMoment_Neg.ToString("0.0") & " in-kip" & ControlChars.NewLine
                            strReport &= "Pu (max) = " & dblAxialForce.ToString("0.00") & " kip" & ControlChars.NewLine
                            strReport &= "Flexural tension will occur in top transverse reinforcing only." & ControlChars.NewLine & ControlChars.NewLine
                            strReport &= "--> Shear capacity related to top transverse reinforcing in flexural tension." & ControlChars.NewLine


                            ' Top-tension case for the right side.
                            MyShearCapacityRightOfIntWall = GetShearCapacity(MyGeometry, _
                                                                            MyResistFactors, _
                                                                            MyMaterials, _
                                                                            MyCulvOptions, _
                                                                            dblAs_Top, _
                                                                            12, _
                                                                            dblD_Eff_Top, _
                                                                            dblDepth_Top, _
                                                                            dblAxialForce, _
                                                                            dblShear, _
                                                                            Abs(dblMoment_Pos), _
                                                                            "Floor")
                            strReport &= MyShearCapacityRightOfIntWall.strReport
                        Else
                            'Flexural tension will occur in both top and bottom transverse reinforcing
                            strReport &= "--> Critical section is at " & dblCritPt.ToString("0.000") & " point." & ControlChars.NewLine
                            strReport &= "Vu = " & dblShear.ToString("0.00") & " kip, Mu (min) = " _
                                        & dblMoment_Pos.ToString("0.0") & " in-kip, Mu (max) = " _
                                        & dblMoment_Neg.ToString("0.0") & " in-kip" & ControlChars.NewLine
                            strReport &= "Pu (max) = " & dblAxialForce.ToString("0.00") & " kip" & ControlChars.NewLine
                            strReport &= "Flexural tension will occur in both top and bottom transverse reinforcing." & ControlChars.NewLine & ControlChars.NewLine

                            'Now get shear capacity related to bottom steel in flexural tension
                            'If shear capacity of bottom steel in tension is less than shear capacity of top steel in tension, then use the bottom steel value.
                            strReport &= "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & ControlChars.NewLine
                            ' Both faces are in tension. The bottom value is saved before the top
                            ' call replaces the holder.
                            MyShearCapacityRightOfIntWall = GetShearCapacity(MyGeometry, _
                                                                            MyResistFactors, _
                                                                            MyMaterials, _
                                                                            MyCulvOptions, _
                                                                            dblAs_Bottom, _
                                                                            12, _
                                                                            dblD_Eff_Bottom, _
                                                                            dblDepth_Bottom, _
                                                                            dblAxialForce, _
                                                                            dblShear, _
                                                                            dblMoment_Neg, _
                                                                            "Floor")
                            strReport &= MyShearCapacityRightOfIntWall.strReport
                            dblShearCap_Bottom = MyShearCapacityRightOfIntWall.dblShearCap
                            strReport &= "--> Shear capacity related to top transverse reinforcing in flexural tension." & ControlChars.NewLine
                            MyShearCapacityRightOfIntWall = GetShearCapacity(MyGeometry, _
                                                                            MyResistFactors, _
                                                                            MyMaterials, _
                                                                            MyCulvOptions, _
                                                                            dblAs_Top, _
                                                                            12, _
                                                                            dblD_Eff_Top, _
                                                                            dblDepth_Top, _
                                                                            dblAxialForce, _
                                                                            dblShear, _
                                                                            Abs(dblMoment_Pos), _
                                                                            "Floor")
                            strReport &= MyShearCapacityRightOfIntWall.strReport
                            ' The smaller of the bottom and top capacities governs.
                            If dblShearCap_Bottom < MyShearCapacityRightOfIntWall.dblShearCap Then
                                MyShearCapacityRightOfIntWall.dblShearCap = dblShearCap_Bottom
                            End If

                            strReport &= "--> Controlling shear capacity." & ControlChars.NewLine
                        End If

                        ' The final adequacy test of the pass; success here lets the code fall
                        ' through to bDone = True.
                        If MyShearCapacityRightOfIntWall.dblShearCap >= dblShear Then
                            strReport &= "PhiVn = " & MyShearCapacityRightOfIntWall.dblShearCap.ToString("0.00") _
                                            & " kip >= Vu = " & dblShear.ToString("0.00") & " kip" & ControlChars.NewLine
                            strReport &= "Shear capacity of floor is adequate." & ControlChars.NewLine & ControlChars.NewLine
                        Else
                            strReport &= "PhiVn = " & MyShearCapacityRightOfIntWall.dblShearCap.ToString("0.00") _
                                            & " kip < Vu = " & dblShear.ToString("0.00") & " kip" & ControlChars.NewLine
                            strReport &= "Shear capacity of floor is insufficient.  Increase floor thickness." & ControlChars.NewLine & ControlChars.NewLine
                            ' A failure here restarts every check at the new thickness.
                            Throw MyException
                        End If
                End Select
                ' This is reached only when no check in the pass threw.
                bDone = True
            Catch MyException
                ' Any exception from the Try lands here, not only the explicit throws, and is
                ' handled as a failed check.
                bDone = False

                ' Each retry adds half an inch. Example: from 12 the next pass uses 12.5.
                dblMembThick += 0.5
                strReport &= "--> Increase slab thickness by 0.5 in. to " & dblMembThick.ToString("0.00") & " in." & ControlChars.NewLine
                ' The loop goes on only while the new thickness does not exceed dblMaxMembThick.
                ' Otherwise it exits and returns the thickness that already passed the limit, for
                ' example 12.5 when the maximum is 12.
                If dblMembThick <= MyGeometry.dblMaxMembThick Then
                    strReport &= "Check to see if design requirements can be satisfied with new slab thickness." & ControlChars.NewLine & ControlChars.NewLine
                Else
                    Exit While
                End If
            End Try

        End While

        ' A new object is built, and only the thickness and the report are set on it.
        Dim FloorDesign As New cls_FloorDesign
        FloorDesign.dblReqdFloorThick = dblMembThick
        FloorDesign.strReport = strReport

        Return FloorDesign
    End Function

#End Region


#Region "Shear - Concrete"

    ''' <summary>
    ''' Returns the factored shear capacity and a report fragment for one section of width dblWidth.
    ''' dbl_de feeds the Std Spec routines and dbl_dv the LRFD ones. strMember chooses whether the
    ''' fill-depth switch applies, and the option flags choose the method family.
    ''' </summary>
    Public Function GetShearCapacity(ByVal MyGeometry As cls_Geometry, _
                                        ByVal MyResistFactors As cls_ResistFactors, _
                                        ByVal MyMaterials As cls_Materials, _
                                        ByVal MyCulvOptions As cls_CulvOptions, _
                                        ByVal dblProvReinfArea As Double, _
                                        ByVal dblWidth As Double, _
                                        ByVal dbl_de As Double, _
                                        ByVal dbl_dv As Double, _
                                        ByVal dblDesignAxialForce As Double, _
                                        ByVal dblDesignShear As Double, _
                                        ByVal dblDesignMoment As Double, _
                                        ByVal strMember As String) As cls_ShearCapacity

        Dim MyStdFun As New StdFun


        ' The fill depth and cell count are used only on the slab and floor path; the cell count
        ' goes solely to the deep-fill routine.
        Dim iNoOfCells As Integer = MyGeometry.iNoOfCells
        Dim dblFillDepth As Double = MyGeometry.dblFillDepth
        Dim dblFc As Double = MyMaterials.dblConcCompStr
        Dim dblFy As Double = MyMaterials.dblReinfYieldStr
        Dim dblPhiShear As Double = MyResistFactors.dblPhiShear
        Dim dblPhiAxial As Double = MyResistFactors.dblPhiTens

        'Method returns this value
        Dim dblPhiVn As Double

        'Local Variables
        Dim dblPhiVnLrfdSimplified As Double
        ' Both LRFD results start at zero. When a method's flag is off its value stays zero, so
        ' the Max below returns whichever method ran.
        Dim dblPhiVnLrfdMCFT As Double

        ' The report always opens with de; dv is added only when an LRFD method may use it.
        Dim strReport As String

        ' Std Spec mode means neither design mode nor LRFR rating is on; the same test is repeated
        ' at each method choice below.
        If Not MyCulvOptions.bIsProgramInDesignMode And Not MyCulvOptions.bIsRatingMethodLRFR Then
            strReport = "de = " & dbl_de.ToString("0.00") & " in." & ControlChars.NewLine & ControlChars.NewLine

        Else
            strReport = "de = " & dbl_de.ToString("0.00") & " in., dv = " & dbl_dv.ToString("0.00") & " in." & ControlChars.NewLine & ControlChars.NewLine

        End If


        Select Case strMember
            ' Slab and floor members switch methods on fill depth; every other member kind falls
            ' to Case Else.
            Case "Slab", "Floor"

                ' For a fill depth below 24, Std Spec mode uses the 8_48 routine with de, and
                ' other modes use the LRFD methods with dv.
                If dblFillDepth < 24 Then
                    'Small fill depths...

                    If Not MyCulvOptions.bIsProgramInDesignMode And Not MyCulvOptions.bIsRatingMethodLRFR Then
                        'Ok, Culvert Design is using AASHTO Std. Spec 8.16.6.2

                        dblPhiVn = dblPhiShear * GetShearCapacityPerStdSpecEq8_48(MyMaterials, _
                                            dblWidth, dbl_de, dblProvReinfArea, dblDesignShear, dblDesignMoment)

                        ' The capacity is already multiplied by dblPhiShear before it is reported.
                        strReport &= "PhiVn per AASHTO Std. Spec. 8.16.6.2 = " & dblPhiVn.ToString("0.00") & " kip" & ControlChars.NewLine & ControlChars.NewLine
                    Else
                        'Lets find the larger of the 2 shear cap methods....
                        'AASHTO LRFD 5.7.3.4.1 and 5.7.3.4.2

                        If MyCulvOptions.bIsShearCapPerSimple Then
                            ' The simplified result depends only on f'c, the width and dv. The
                            ' area, forces and moment are not passed to it.
                            dblPhiVnLrfdSimplified = dblPhiShear * GetShearCapacityPer5_8_3_4_1(MyMaterials, dblWidth, dbl_dv)

                            strReport &= "PhiVn per AASHTO LRFD 5.7.3.4.1 (simplified method) = " & dblPhiVnLrfdSimplified.ToString("0.00") & " kip" & ControlChars.NewLine & ControlChars.NewLine
                        End If

                        ' The MCFT method also receives the reinforcement area, axial force, shear
                        ' and moment.
                        If MyCulvOptions.bIsShearCapPerMCFT Then
                            'AASHTO LRFR has general shear capacity method based on MCFT.
                            dblPhiVnLrfdMCFT = dblPhiShear * GetShearCapacityPer5_8_3_4_2(MyMaterials, dblWidth, dbl_dv, _
                                                                                        dblProvReinfArea, dblDesignAxialForce, dblDesignShear, _
                                                                                        dblDesignMoment)

                            strReport &= "PhiVn per AASHTO LRFD 5.7.3.4.2 (MCFT method) = " & dblPhiVnLrfdMCFT.ToString("0.00") & " kip" & ControlChars.NewLine & ControlChars.NewLine
                        End If

                        ' Example: simplified 14.1 and MCFT 16.0 give 16.0. If only one flag is
                        ' on, the other value is zero and the Max returns the one that ran; with
                        ' neither flag on, the result is zero.
                        dblPhiVn = Max(dblPhiVnLrfdSimplified, dblPhiVnLrfdMCFT)


                        ' The combined line is written only when both methods ran, since otherwise
                        ' the single method line already shows the value.
                        If MyCulvOptions.bIsShearCapPerSimple And MyCulvOptions.bIsShearCapPerMCFT Then
                            strReport &= "PhiVn per best result = " & dblPhiVn.ToString("0.00") & " kip" & ControlChars.NewLine & ControlChars.NewLine
                        End If

                    End If

                Else
                    'Use method from AASHTO Std Spec 8.16.6.7.1 for deep fills
                    'Phi values for beam shear

                    dblPhiVn = dblPhiShear * GetShearCapacityPer5_14_5_3(MyMaterials, iNoOfCells, _
                                        dblWidth, dbl_de, dblProvReinfArea, dblDesignShear, dblDesignMoment)

                    ' Deep fill uses the same routine in every mode, passing de and the cell
                    ' count. Only the report label changes with the mode.
                    If Not MyCulvOptions.bIsProgramInDesignMode And Not MyCulvOptions.bIsRatingMethodLRFR Then
                        strReport &= "PhiVn per AASHTO Std. Spec. 8.16.6.7 = " & dblPhiVn.ToString("0.00") & " kip" & ControlChars.NewLine & ControlChars.NewLine
                    Else
                        strReport &= "PhiVn per AASHTO LRFD 5.12.7.3 (simplified and MCFT methods) = " & dblPhiVn.ToString("0.00") & " kip" & ControlChars.NewLine & ControlChars.NewLine

                    End If
                End If


            ' Other members never switch on fill depth. They follow the same Std Spec or LRFD
            ' choice as shallow-fill slabs.
            Case Else
                'Everything else....

                If Not MyCulvOptions.bIsProgramInDesignMode And Not MyCulvOptions.bIsRatingMethodLRFR Then
                    'Ok, Culvert Design is using AASHTO Std. Spec 8.16.6.2

                    'Do not switch to simplified lrfd shear method based on deep fill....

                    dblPhiVn = dblPhiShear * GetShearCapacityPerStdSpecEq8_48(MyMaterials, _
                                        dblWidth, dbl_de, dblProvReinfArea, dblDesignShear, dblDesignMoment)


                    ' The Std Spec capacity for a non-slab member, already multiplied by phi.
                    strReport &= "PhiVn per AASHTO Std. Spec. 8.16.6.2 = " & dblPhiVn.ToString("0.00") & " kip" & ControlChars.NewLine & ControlChars.NewLine
                Else
                    'Lets find the larger of the 2 shear cap methods....
                    'AASHTO LRFD 5.7.3.4.1 and 5.7.3.4.2

                    If MyCulvOptions.bIsShearCapPerSimple Then
                        ' The simplified LRFD method is run only when its flag is set.
                        dblPhiVnLrfdSimplified = dblPhiShear * GetShearCapacityPer5_8_3_4_1(MyMaterials, dblWidth, dbl_dv)

                        strReport &= "PhiVn per AASHTO LRFD 5.7.3.4.1 (simplified method) = " & dblPhiVnLrfdSimplified.ToString("0.00") & " kip" & ControlChars.NewLine & ControlChars.NewLine
                    End If

                    ' The MCFT method is run only when its flag is set; its result stays zero
                    ' otherwise.
                    If MyCulvOptions.bIsShearCapPerMCFT Then
                        'AASHTO LRFR has general shear capacity method based on MCFT.
                        dblPhiVnLrfdMCFT = dblPhiShear * GetShearCapacityPer5_8_3_4_2(MyMaterials, dblWidth, dbl_dv, _
                                                                                    dblProvReinfArea, dblDesignAxialForce, dblDesignShear, _
                                                                                    dblDesignMoment)

                        strReport &= "PhiVn per AASHTO LRFD 5.7.3.4.2 (MCFT method) = " & dblPhiVnLrfdMCFT.ToString("0.00") & " kip" & ControlChars.NewLine & ControlChars.NewLine


                    End If

                    ' The larger of the two LRFD results is kept. A method that did not run
                    ' contributes zero.
                    dblPhiVn = Max(dblPhiVnLrfdSimplified, dblPhiVnLrfdMCFT)

                    ' As on the slab path, the best-result line appears only when both methods
                    ' ran.
                    If MyCulvOptions.bIsShearCapPerSimple And MyCulvOptions.bIsShearCapPerMCFT Then
                        strReport &= "PhiVn per best result = " & dblPhiVn.ToString("0.00") & " kip" & ControlChars.NewLine & ControlChars.NewLine
                    End If

                End If


        End Select

        ' Packs the factored capacity and its report fragment for the caller. The caller appends
        ' strReport and compares dblShearCap against Vu.
        Dim MyShearCapacity = New cls_ShearCapacity
        MyShearCapacity.dblShearCap = dblPhiVn
        MyShearCapacity.strReport = strReport

        Return MyShearCapacity

    End Function

#Region "AASHTO LRFD 5-7-3-4-1 Simplified Procedure"

    ''' <summary>
    ''' Concrete shear strength from f'c, the width and dv only, returned without the resistance
    ''' factor, which the caller applies. With no As clause, the function's return type is Object,
    ''' and the caller converts the value when multiplying by phi.
    ''' </summary>
    Public Function GetShearCapacityPer5_8_3_4_1(ByVal MyMaterials As cls_Materials, _
                                                        ByVal dblWidth As Double, _
                                                        ByVal dbl_dv As Double)
        Dim dblVc As Double

        ' Example: f'c 4, width 12, dv 9.3 gives 0.0632 * 2 * 12 * 9.3 = 14.11.
        dblVc = 0.0632 * Sqrt(MyMaterials.dblConcCompStr) * dblWidth * dbl_dv

        ' The result is capped at 0.25 f'c b dv. With the numbers above the cap is 111.6, so 14.11
        ' stands.
        dblVc = Min(dblVc, 0.25 * MyMaterials.dblConcCompStr * dblWidth * dbl_dv)

        Return dblVc

    End Function

#End Region


#End Region

End Module
