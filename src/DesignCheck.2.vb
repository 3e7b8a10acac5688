' Checks the reinforcing of a culvert floor with one, two or three cells and returns a
' cls_DesignCheck that holds a text report, a log of non-compliant items and an overall pass flag.
' GetFloorDesignCheck first finds critical sections with StdFun.FindCritPt and reads the demands
' at those sections from the section-force envelopes. It passes them to GetFlexuralDesignCheck and
' GetShearDesignCheck and splices each returned report into its own. It then derives required
' lengths and end dimensions for bars m1, m2, m3, m6 and m7, and a count and spacing for the f2
' longitudinal bars, and compares them with MyReinfTable. Later steps reuse values left by earlier
' ones, such as sngDepth, sngPhiMn1, sngAsMin, sngDe and the saved critical-section locations, so
' the blocks must keep their order.
Option Strict Off
Imports System.Math

Partial Module DesignCheck

    ''' <summary>
    ''' This method assigns to none of its arguments and only reads them; MyVehicleList is passed on
    ''' only to ConcreteDesign.GetLongitReinfCheck. A cell count other than 1, 2 or 3 matches none
    ''' of the cell-specific cases. In that case no force check runs, sngDepth stays 0, the required
    ''' m1 length stays 0, and the f2 count and spacing stay 0, so the dimension checks compare the
    ''' provided bars against zeros.
    ''' </summary>
    Public Function GetFloorDesignCheck(MyGeometry As cls_Geometry,
                                        MyStructAnalysis As cls_StructAnalysis,
                                        MySectionForces As cls_SectionForces,
                                        MyResistFactors As cls_ResistFactors,
                                        MyMaterials As cls_Materials,
                                        MyConcreteCover As cls_ConcreteCover,
                                        MyLoadFactors As cls_LoadFactors,
                                        MyReinfTable As cls_ReinfTable,
                                        MyVehicleList As Collection,
                                        MyCulvOptions As cls_CulvOptions) As cls_DesignCheck

        '*******************************
        '*** Floor Reinforcing Check ***
        '*******************************

        'Declare variables
        Dim StdFun As New StdFun
        ' Every location variable is a fraction of a floor member's length from 0 to 1. Multiplied
        ' by 10 it indexes stations 0 to 10 of the section-force arrays. The report labels show
        ' moments in in-kip and forces in kip.
        Dim sngLocOut As Double
        Dim sngDepth As Double
        Dim sngEdgeCoverBot As Double
        Dim sngEdgeCoverTop As Double
        Dim sngDe1 As Double
        Dim sngDe2 As Double
        Dim sngDeBot As Double
        Dim sngVu As Double
        Dim sngVuSym As Double
        Dim sngMomMinSTR As Double
        Dim sngMomMaxSTR As Double
        Dim sngMomMinSer1 As Double
        Dim sngMomMaxSer1 As Double
        Dim sngMomMinSTRSym As Double
        Dim sngMomMaxSTRSym As Double
        Dim sngMomMaxSer1Sym As Double
        ' The Pu values hold the axial entry (third index 0) of the force arrays. Flexure checks
        ' use only the negative part of the Ser1 value, turned positive. Shear checks take the
        ' signed Str value at midspan station 5.
        Dim sngPu As Double
        Dim sngPuOut As Double
        Dim sngPuInp As Double
        Dim sngPuSym As Double
        Dim sngPhiMn1 As Double
        Dim sngLoc As Double
        Dim sngLocStart As Double
        Dim sngLocStartBot As Double
        Dim sngLocEnd As Double
        Dim sngAsProvBot As Double
        Dim sngAsProvTop As Double
        ' Holds the bottom-bar shear capacity between the two shear calls of a mixed-moment
        ' section, because the second call replaces MyDesignCheckShear and the lower capacity must
        ' still be compared.
        Dim dblPhiVn1 As Double
        Dim sngModRup As Double
        ' sngAsMin is compared against envelope moments in the m2 and m3 length searches, so it
        ' holds a moment in in-kip, not an area.
        Dim sngAsMin As Double
        Dim sngDe As Double
        Dim sngLenLongit As Double
        Dim sngLenLongitLeft As Double
        Dim sngLenLongitRight As Double
        Dim sngXDim As Double
        ' A fraction of member length, 0.4, 0.5 or 0.6, chosen from the shape of the moment
        ' envelope and used by the m2 and m3 length rules.
        Dim sngZPercent As Double
        Dim sngSpacingLongit As Double
        ' Integer lengths and dimensions are in inches. Option Strict Off lets the Double results
        ' of Floor, Ceiling, Round and Max be stored here without explicit conversion.
        Dim intLenTrans As Integer
        Dim intLenEnd As Integer
        Dim intLenEndOut As Integer
        Dim intNumLongit As Integer
        Dim intSizeLongit As Integer
        Dim i As Integer

        'Declare instances of class
        Dim MyDesignCheckFlexure As New cls_DesignCheck
        Dim MyDesignCheckShear As New cls_DesignCheck
        Dim MyDesignCheck As cls_DesignCheck

        'Declare other variables
        Dim sngMomLeftOfWall As Double
        Dim sngLocLeftOfWall As Double
        Dim sngMomLLSer1LeftOfWall As Double
        Dim sngMomRightOfWall As Double
        Dim sngLocRightOfWall As Double
        Dim sngMomLLSer1RightOfWall As Double
        Dim sngMomLeftRightMax As Double
        Dim sngMomLeftRightMaxSer1 As Double
        ' Starts True and is only ever set to False. Any single failing check, including a length
        ' or spacing mismatch, marks the whole floor as non-compliant.
        Dim blnIsDesignAdequate As Boolean = True
        Dim strResult As String
        ' Each failing check appends a heading and its details to strLogNonCompliant. strLogShear
        ' keeps a failing bottom-bar shear log so it can be carried over when that capacity
        ' governs. strLogDim gathers dimension failures, which are added under one heading at the
        ' end.
        Dim strLogNonCompliant As String = ""
        Dim strLogShear As String = ""
        Dim strLogDim As String = ""
        ' Factor that scales the moment threshold sngAsMin. It stays at its default of 0 for any
        ' grade and yield-strength pair not listed below, which makes sngAsMin 0.
        Dim k As Double

        'Set k
        With MyMaterials
            ' The match is an exact numeric comparison on the Double yield strength. A value of
            ' 60.0 matches Case 60, while 59.99 matches nothing and leaves k at 0.
            Select Case .iReinfGrade
                Case 615
                    Select Case .dblReinfYieldStr
                        Case 60 : k = 0.67
                        Case 75 : k = 0.75
                        Case 80 : k = 0.76
                    End Select
                Case 706
                    Select Case .dblReinfYieldStr
                        Case 60 : k = 0.75
                        Case 80 : k = 0.8
                    End Select
            End Select
        End With

        'Report Heading
        strResult = "*******************************" & vbNewLine
        strResult &= "*** Floor Reinforcing Check ***" & vbNewLine
        strResult &= "*******************************" & vbNewLine & vbNewLine

        'Output results from Single Cell, Double Cell, and Triple Cell Design Check Subs
        Select Case MyGeometry.iNoOfCells
            ' Single cell: bottom bars m2 at the corner, top bars m1 near midspan, and shear near
            ' the exterior wall. There are no interior-wall checks.
            Case 1

                'Transverse Reinforcement Check
                strResult &= "*** Check Bottom Transverse Reinforcing at Exterior Wall ***" & vbNewLine & vbNewLine
                'Use minimum thickness for all cases
                sngDepth = MyGeometry.dblFloorThick - MyGeometry.dblMudMatThick
                ' FindCritPt returns the corner flexure section as a fraction of the floor member.
                ' The shear calls pass an effective depth in the argument where 0 is passed here.
                sngLoc = StdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, sngDepth, 0, "Floor - Corner - Flexure")
                sngLocOut = sngLoc
                ' The demand is interpolated linearly between the two bracketing stations. For
                ' sngLoc = 0.137, Floor(1.37) = 1 and Ceiling(1.37) = 2, so the moment is taken
                ' between station 1 at 0.1 and station 2 at 0.2. Third index 2 is moment. Entry 1
                ' is the envelope the code reads into its maximum moments, and Abs makes the
                ' demand positive.
                sngMomMinSTR = Abs(StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesStr(3, Floor(sngLoc * 10), 2, 1), MySectionForces.dblSecForcesStr(3, Ceiling(sngLoc * 10), 2, 1)))
                ' The same interpolation on the Ser1 envelope gives Mser, which the flexural
                ' helper receives alongside Mu.
                sngMomMinSer1 = Abs(StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesSer1(3, Floor(sngLoc * 10), 2, 1), MySectionForces.dblSecForcesSer1(3, Ceiling(sngLoc * 10), 2, 1)))
                ' Only a negative axial value at midspan station 5 counts. For example, -3.2 kip
                ' becomes Pu = 3.2, while any positive value is clipped to 0.
                sngPu = -Min(MySectionForces.dblSecForcesSer1(3, 5, 0, 1), 0)
                strResult &= "--> Critical section is at " & sngLocOut.ToString("0.000") & " point, Mu = " & sngMomMinSTR.ToString("0.0") & " in-kip, Mser = " & sngMomMinSer1.ToString("0.0") & " in-kip" & vbNewLine
                strResult &= "Provided reinforcing is #" & MyReinfTable.m2.iBarSize & " @ " & MyReinfTable.m2.dblSpacing.ToString("0.0") & " in." & vbNewLine & vbNewLine
                ' Bottom-bar effective depth measured over the full floor thickness, while
                ' sngDepth subtracts the mud-mat thickness. For example, 14 in. thick, 3 in. cover
                ' and a 0.75 in. bar give 14 - 3 - 0.375 = 10.625 in.
                sngEdgeCoverBot = MyGeometry.dblFloorThick - MyConcreteCover.dblEdgeClBottomOfFloor - ConcreteDesign.BarDiameter(MyReinfTable.m2.iBarSize) / 2
                ' A 12 in. strip width is passed as the section width. The helper's report, flag
                ' and non-compliance text are the only parts used afterwards.
                MyDesignCheckFlexure = GetFlexuralDesignCheck(MyResistFactors, MyMaterials, MyCulvOptions, sngMomMinSTR, sngMomMinSer1, sngPu, sngDepth, 12, MyReinfTable.m2.dblAsProv, sngEdgeCoverBot, MyReinfTable.m2.dblSpacing, MyLoadFactors.dblExposureFactorFloor)
                strResult &= MyDesignCheckFlexure.strReport
                ' The report text has already been appended whatever the outcome. A failure adds a
                ' labelled entry to the log and lowers the overall flag.
                If Not MyDesignCheckFlexure.bIsDesignAdequate Then
                    strLogNonCompliant &= "*** Bottom Transverse Reinforcing in Floor at Exterior Wall ***" & vbNewLine
                    strLogNonCompliant &= MyDesignCheckFlexure.strNonCompliantLog & vbNewLine
                    blnIsDesignAdequate = False
                End If
                'Check Top Transverse Reinforcing
                strResult &= "*** Check Top Transverse Reinforcing ***" & vbNewLine & vbNewLine
                ' Top-bar demand is the more negative of the entry-0 moments at stations 4 and 5,
                ' near midspan, made positive by Abs. For example, -85 and -92 in-kip give Mu =
                ' 92.
                sngMomMaxSTR = Abs(Min(MySectionForces.dblSecForcesStr(3, 4, 2, 0), MySectionForces.dblSecForcesStr(3, 5, 2, 0)))
                sngMomMaxSer1 = Abs(Min(MySectionForces.dblSecForcesSer1(3, 4, 2, 0), MySectionForces.dblSecForcesSer1(3, 5, 2, 0)))
                strResult &= "--> Mu = " & sngMomMaxSTR.ToString("0.0") & " in-kip, Mser = " & sngMomMaxSer1.ToString("0.0") & " in-kip" & vbNewLine
                strResult &= "Provided reinforcing is #" & MyReinfTable.m1.iBarSize & " @ " & MyReinfTable.m1.dblSpacing.ToString("0.0") & " in." & vbNewLine & vbNewLine
                ' Reuses the clipped corner Pu. It passes m1's stored effective depth m1.dbl_de
                ' rather than a value computed here.
                MyDesignCheckFlexure = GetFlexuralDesignCheck(MyResistFactors, MyMaterials, MyCulvOptions, sngMomMaxSTR, sngMomMaxSer1, sngPu, sngDepth, 12, MyReinfTable.m1.dblAsProv, MyReinfTable.m1.dbl_de, MyReinfTable.m1.dblSpacing, MyLoadFactors.dblExposureFactorFloor)
                strResult &= MyDesignCheckFlexure.strReport
                If Not MyDesignCheckFlexure.bIsDesignAdequate Then
                    strLogNonCompliant &= "*** Top Transverse Reinforcing in Floor ***" & vbNewLine
                    strLogNonCompliant &= MyDesignCheckFlexure.strNonCompliantLog & vbNewLine
                    blnIsDesignAdequate = False
                End If
                'Shear Capacity at Exterior Wall
                strResult &= "*** Check Shear Capacity of Floor Near Exterior Wall ***" & vbNewLine & vbNewLine
                ' Recomputed with m2.dblDiameter instead of ConcreteDesign.BarDiameter. This value
                ' feeds the shear depth and the bottom-bar shear calls that follow.
                sngEdgeCoverBot = MyGeometry.dblFloorThick - MyConcreteCover.dblEdgeClBottomOfFloor - 0.5 * MyReinfTable.m2.dblDiameter
                ' Effective shear depth is the larger of d - a/2 and max(0.9 d, 0.72 h), with a =
                ' As fy / (0.85 f'c 12). For example, d = 10, As = 0.6, fy = 60 and f'c = 4 give a
                ' = 0.882 and d - a/2 = 9.56. With h = 12 the lower bound is max(9, 8.64) = 9, so
                ' de1 = 9.56.
                sngDe1 = Max(sngEdgeCoverBot - MyReinfTable.m2.dblAsProv * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Max(0.9 * sngEdgeCoverBot, 0.72 * sngDepth))
                ' Top-bar effective depth is measured from the reduced depth sngDepth, not from
                ' the full floor thickness used for the bottom bars.
                sngEdgeCoverTop = sngDepth - MyConcreteCover.dblEdgeClTopOfFloor - 0.5 * MyReinfTable.m1.dblDiameter
                sngDe2 = Max(sngEdgeCoverTop - MyReinfTable.m1.dblAsProv * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Max(0.9 * sngEdgeCoverTop, 0.72 * sngDepth))
                'Find critical distance for shear
                sngLoc = StdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, sngDepth, sngDe1, "Floor - Corner - Shear")
                ' Third index 1 is shear. The entry-0 shear is taken as an absolute value, while
                ' both moment entries at the same point decide which face is in tension.
                sngVu = Abs(StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesStr(3, Floor(sngLoc * 10), 1, 0), MySectionForces.dblSecForcesStr(3, Ceiling(sngLoc * 10), 1, 0)))
                sngMomMinSTR = StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesStr(3, Floor(sngLoc * 10), 2, 0), MySectionForces.dblSecForcesStr(3, Ceiling(sngLoc * 10), 2, 0))
                sngMomMaxSTR = StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesStr(3, Floor(sngLoc * 10), 2, 1), MySectionForces.dblSecForcesStr(3, Ceiling(sngLoc * 10), 2, 1))
                ' The signed Str axial value at midspan replaces the clipped Ser1 value used for
                ' flexure. Positive or negative, it passes unchanged to the shear helper.
                sngPu = MySectionForces.dblSecForcesStr(3, 5, 0, 1)
                'Calculate development length of bottom bars; if (+) moment is required at the location, full capacity of full-length bars; if (+) moment not required, interpolate from full capacity to capacity of bars at end of wall
                sngLocEnd = (MyConcreteCover.dblEdgeClTypical + MyReinfTable.m2.iHorizLegLength - MyGeometry.dblExtWallThick / 2) / MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1)
                ' Stepping back by one development length, as a fraction of the member, gives the
                ' point from which the bars count fully. With 18 in. of development this is 0.217
                ' - 0.15 = 0.067.
                sngLocStart = sngLocEnd - ConcreteDesign.GetDevelopmentLength(MyReinfTable.m2.iBarSize, MyReinfTable.m2.dblSpacing, MyConcreteCover.dblEdgeClBottomOfFloor, MyConcreteCover.dblEdgeClBottomOfFloor + MyReinfTable.m2.dblDiameter / 2, MyMaterials) / MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1)
                ' With the numbers above, a critical point at 0.142 lies halfway between 0.067 and
                ' 0.217, so half of m2.dblAsProv counts. Beyond 0.217 none counts.
                If sngLoc <= sngLocStart Then
                    'Use full capacity for bottom bars
                    sngAsProvBot = MyReinfTable.m2.dblAsProv
                ElseIf sngLoc <= sngLocEnd Then
                    'Interpolate between full capacity and capacity at end of wall
                    sngAsProvBot = StdFun.Interpolate(sngLoc, sngLocStart, sngLocEnd, MyReinfTable.m2.dblAsProv, 0)
                Else
                    'Use zero capacity for bottom bars
                    sngAsProvBot = 0
                End If
                'Calculate devlopment length of top bars; if (-) moment is required at the location, full capacity of full-length bars; if (-) moment not required, interpolate from full capacity to capacity of bars at end of wall
                sngLocEnd = (MyConcreteCover.dblEndClTransvBar - (MyGeometry.dblExtWallThick / 2 + MyGeometry.dblFloorExtension)) / MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1)
                sngLocStart = sngLocEnd + ConcreteDesign.GetDevelopmentLength(MyReinfTable.m1.iBarSize, MyReinfTable.m1.dblSpacing, MyGeometry.dblFloorThick - MyConcreteCover.dblEdgeClTopOfFloor - MyReinfTable.m1.dblDiameter, MyConcreteCover.dblEdgeClTopOfFloor + MyReinfTable.m1.dblDiameter / 2, MyMaterials) / MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1)
                ' In that example a point at 0.1 credits (0.1 + 0.083) / 0.2 = 0.92 of
                ' m1.dblAsProv. A point before sngLocEnd credits nothing.
                If sngLoc >= sngLocStart Then
                    'Use full capacity for top bars
                    sngAsProvTop = MyReinfTable.m1.dblAsProv
                ElseIf sngLoc >= sngLocEnd Then
                    'Interpolate between full capacity and capacity at end of wall
                    sngAsProvTop = StdFun.Interpolate(sngLoc, sngLocEnd, sngLocStart, 0, MyReinfTable.m1.dblAsProv)
                Else
                    'Use zero capacity for top bars
                    sngAsProvTop = 0
                End If
                'If both Mu min and Mu max are (+), design section for bottom bar shear and flexural tension.  If both Mu min and Mu max are (-), design section for top bar shear and flexural tension.
                If sngMomMinSTR >= 0 And sngMomMaxSTR >= 0 Then
                    ' Each branch writes the same lines with the critical point, Vu, both moments
                    ' and Pu before the helper's report. The report therefore shows the inputs the
                    ' shear check used.
                    strResult &= "--> Critical section is at " & sngLoc.ToString("0.000") & " point." & vbNewLine
                    strResult &= "Vu = " & sngVu.ToString("0.00") & " kip, Mu (min) = " & sngMomMinSTR.ToString("0.0") & " in-kip, Mu (max) = " & sngMomMaxSTR.ToString("0.0") & " in-kip" & vbNewLine
                    strResult &= "Pu (max) = " & sngPu.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "Flexural tension will occur in bottom transverse reinforcing only." & vbNewLine & vbNewLine
                    strResult &= "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbNewLine
                    ' Bottom face in tension: the maximum moment, which is non-negative here, goes
                    ' to the helper with the development-reduced bottom area, the bottom effective
                    ' depth and de1.
                    MyDesignCheckShear = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, sngAsProvBot, 12, sngEdgeCoverBot, sngDe1, sngPu, sngVu, sngMomMaxSTR, "Floor")
                    strResult &= MyDesignCheckShear.strReport
                ElseIf sngMomMinSTR < 0 And sngMomMaxSTR < 0 Then
                    strResult &= "--> Critical section is at " & sngLoc.ToString("0.000") & " point." & vbNewLine
                    strResult &= "Vu = " & sngVu.ToString("0.00") & " kip, Mu (min) = " & sngMomMinSTR.ToString("0.0") & " in-kip, Mu (max) = " & sngMomMaxSTR.ToString("0.0") & " in-kip" & vbNewLine
                    strResult &= "Pu (max) = " & sngPu.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "Flexural tension will occur in top transverse reinforcing only." & vbNewLine & vbNewLine
                    strResult &= "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbNewLine
                    ' Top face in tension: the minimum moment is negative here, so Abs passes its
                    ' magnitude to the helper with the reduced top area, the top depth and de2.
                    MyDesignCheckShear = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, sngAsProvTop, 12, sngEdgeCoverTop, sngDe2, sngPu, sngVu, Abs(sngMomMinSTR), "Floor")
                    strResult &= MyDesignCheckShear.strReport
                Else
                    ' Reached when the two moment entries have opposite signs, so each face is in
                    ' tension under some load. Both faces are checked and the smaller capacity
                    ' governs.
                    strResult &= "--> Critical section is at " & sngLoc.ToString("0.000") & " point." & vbNewLine
                    strResult &= "Vu = " & sngVu.ToString("0.00") & " kip, Mu (min) = " & sngMomMinSTR.ToString("0.0") & " in-kip, Mu (max) = " & sngMomMaxSTR.ToString("0.0") & " in-kip" & vbNewLine
                    strResult &= "Pu (max) = " & sngPu.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "Flexural tension will occur in both top and bottom transverse reinforcing." & vbNewLine & vbNewLine
                    strResult &= "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbNewLine
                    MyDesignCheckShear = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, sngAsProvBot, 12, sngEdgeCoverBot, sngDe1, sngPu, sngVu, sngMomMaxSTR, "Floor")
                    strResult &= MyDesignCheckShear.strReport
                    ' The bottom-bar capacity is saved before MyDesignCheckShear is replaced by
                    ' the result of the top-bar call.
                    dblPhiVn1 = MyDesignCheckShear.dblCapacity
                    If Not MyDesignCheckShear.bIsDesignAdequate Then
                        ' Only a failing bottom-bar check stores its log. Otherwise strLogShear
                        ' keeps whatever it already held.
                        strLogShear = MyDesignCheckShear.strNonCompliantLog
                    End If
                    strResult &= "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbNewLine
                    'Use minimum bottom bar moment to determine flexural tension crack, but be sure to use positive value
                    MyDesignCheckShear = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, sngAsProvTop, 12, sngEdgeCoverTop, sngDe2, sngPu, sngVu, Abs(sngMomMinSTR), "Floor")
                    strResult &= MyDesignCheckShear.strReport
                    ' If the bottom-bar capacity is lower, it and the saved log are written into
                    ' the top-bar result, so the comparison below uses the governing value. For
                    ' example, 9.1 against 11.4 kip keeps 9.1. The top-bar result's own adequacy
                    ' flag is left as it was.
                    If dblPhiVn1 < MyDesignCheckShear.dblCapacity Then
                        MyDesignCheckShear.dblCapacity = dblPhiVn1
                        MyDesignCheckShear.strNonCompliantLog = strLogShear
                    End If
                    'Use lowest capacity
                    strResult &= "--> Controlling shear capacity." & vbNewLine
                End If
                ' The pass or fail decision comes from Vu and the governing capacity, not from the
                ' helper's flag. For example, Vu = 8.5 kip and PhiVn = 10 kip print a ratio of
                ' 0.850. A zero capacity gives an infinite or NaN Double ratio rather than an
                ' exception.
                If sngVu <= MyDesignCheckShear.dblCapacity Then
                    strResult &= "Vu = " & sngVu.ToString("0.00") & " kip <= PhiVn = " & MyDesignCheckShear.dblCapacity.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "<< Shear capacity of floor is adequate.  Demand-Capacity Ratio = " & (sngVu / MyDesignCheckShear.dblCapacity).ToString("0.000") & " >>" & vbNewLine & vbNewLine
                Else
                    strResult &= "Vu = " & sngVu.ToString("0.00") & " kip > PhiVn = " & MyDesignCheckShear.dblCapacity.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "<< Design shear EXCEEDS shear capacity of floor.  Demand-Capacity Ratio = " & (sngVu / MyDesignCheckShear.dblCapacity).ToString("0.000") & " >>" & vbNewLine & vbNewLine
                    ' A shear failure logs only a heading and the ratio, not the helper's own log
                    ' text.
                    strLogNonCompliant &= "*** Shear in Floor Near Exterior Wall ***" & vbNewLine
                    strLogNonCompliant &= "Insufficient shear capacity.  Demand-Capacity Ratio = " & (sngVu / MyDesignCheckShear.dblCapacity).ToString("0.000") & vbNewLine & vbNewLine
                    blnIsDesignAdequate = False
                End If
            ' Two cells: member 5 serves both the exterior-corner sections and the sections left
            ' of the interior wall.
            Case 2
                'Transverse Reinforcement Check
                strResult &= "*** Check Top Transverse Reinforcing at Exterior Wall ***" & vbNewLine & vbNewLine
                'Use minimum thickness for all cases
                sngDepth = MyGeometry.dblFloorThick - MyGeometry.dblMudMatThick
                sngLoc = StdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, sngDepth, 0, "Floor - Corner - Flexure")
                sngLocOut = sngLoc
                sngMomMinSTR = Abs(StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesStr(5, Floor(sngLoc * 10), 2, 1), MySectionForces.dblSecForcesStr(5, Ceiling(sngLoc * 10), 2, 1)))
                sngMomMinSer1 = Abs(StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesSer1(5, Floor(sngLoc * 10), 2, 1), MySectionForces.dblSecForcesSer1(5, Ceiling(sngLoc * 10), 2, 1)))
                ' This clipped Ser1 Pu stays in use through the interior-wall flexure check. It is
                ' then overwritten by the Str value taken at the exterior shear section.
                sngPu = -Min(MySectionForces.dblSecForcesSer1(5, 5, 0, 1), 0)
                strResult &= "--> Critical section is at " & sngLocOut.ToString("0.000") & " point, Mu = " & sngMomMinSTR.ToString("0.0") & " in-kip, Mser = " & sngMomMinSer1.ToString("0.0") & " in-kip" & vbNewLine
                strResult &= "Provided reinforcing is #" & MyReinfTable.m4.iBarSize & " @ " & MyReinfTable.m4.dblSpacing.ToString("0.0") & " in." & vbNewLine & vbNewLine
                ' Bottom corner bars for two cells are m4, and their effective depth uses m4's bar
                ' diameter.
                sngEdgeCoverBot = MyGeometry.dblFloorThick - MyConcreteCover.dblEdgeClBottomOfFloor - ConcreteDesign.BarDiameter(MyReinfTable.m4.iBarSize) / 2
                MyDesignCheckFlexure = GetFlexuralDesignCheck(MyResistFactors, MyMaterials, MyCulvOptions, sngMomMinSTR, sngMomMinSer1, sngPu, sngDepth, 12, MyReinfTable.m4.dblAsProv, sngEdgeCoverBot, MyReinfTable.m4.dblSpacing, MyLoadFactors.dblExposureFactorFloor)
                strResult &= MyDesignCheckFlexure.strReport
                If Not MyDesignCheckFlexure.bIsDesignAdequate Then
                    strLogNonCompliant &= "*** Bottom Transverse Reinforcing in Floor at Exterior Wall ***" & vbNewLine
                    strLogNonCompliant &= MyDesignCheckFlexure.strNonCompliantLog & vbNewLine
                    blnIsDesignAdequate = False
                End If
                'Check Top Transverse Reinforcing
                strResult &= "*** Check Top Transverse Reinforcing ***" & vbNewLine & vbNewLine
                ' The most negative entry-0 moment of stations 4, 5 and 6 is used here, one
                ' station more than for a single cell. For example, -70, -78 and -74 give Mu = 78.
                sngMomMaxSTR = Abs(Min(MySectionForces.dblSecForcesStr(5, 4, 2, 0), Min(MySectionForces.dblSecForcesStr(5, 5, 2, 0), MySectionForces.dblSecForcesStr(5, 6, 2, 0))))
                sngMomMaxSer1 = Abs(Min(MySectionForces.dblSecForcesSer1(5, 4, 2, 0), Min(MySectionForces.dblSecForcesSer1(5, 5, 2, 0), MySectionForces.dblSecForcesSer1(5, 6, 2, 0))))
                strResult &= "--> Mu = " & sngMomMaxSTR.ToString("0.0") & " in-kip, Mser = " & sngMomMaxSer1.ToString("0.0") & " in-kip" & vbNewLine
                ' When m1 and m2 share a bar size, the report shows one size. In either case the
                ' printed spacing is half of m1's spacing.
                If MyReinfTable.m1.iBarSize = MyReinfTable.m2.iBarSize Then
                    strResult &= "Provided reinforcing is #" & MyReinfTable.m1.iBarSize & " @ " & (MyReinfTable.m1.dblSpacing / 2).ToString("0.0") & " in." & vbNewLine & vbNewLine
                Else
                    strResult &= "Provided reinforcing is #" & MyReinfTable.m2.iBarSize & " & #" & MyReinfTable.m1.iBarSize & " @ " & (MyReinfTable.m1.dblSpacing / 2).ToString("0.0") & " in." & vbNewLine & vbNewLine
                End If
                ' The provided top area is m1 plus m2, and the spacing passed is m1.dblSpacing /
                ' 2, matching the two sets reported as alternating across the 12 in. strip.
                MyDesignCheckFlexure = GetFlexuralDesignCheck(MyResistFactors, MyMaterials, MyCulvOptions, sngMomMaxSTR, sngMomMaxSer1, sngPu, sngDepth, 12, MyReinfTable.m1.dblAsProv + MyReinfTable.m2.dblAsProv, MyReinfTable.m1.dbl_de, MyReinfTable.m1.dblSpacing / 2, MyLoadFactors.dblExposureFactorFloor)
                strResult &= MyDesignCheckFlexure.strReport
                If Not MyDesignCheckFlexure.bIsDesignAdequate Then
                    strLogNonCompliant &= "*** Top Transverse Reinforcing in Floor ***" & vbNewLine
                    strLogNonCompliant &= MyDesignCheckFlexure.strNonCompliantLog & vbNewLine
                    blnIsDesignAdequate = False
                End If
                'Transverse Reinforcing at Interior Wall
                strResult &= "*** Check Bottom Transverse Reinforcing Under Interior Wall ***" & vbNewLine & vbNewLine
                ' Flexure section next to the interior wall on member 5. sngLocLeftOfWall keeps it
                ' for the m7 length rule at the end of the method.
                sngLoc = StdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, sngDepth, 0, "Floor - Lt Int Wall - Flexure")
                sngLocLeftOfWall = sngLoc
                sngMomLeftOfWall = Abs(StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesStr(5, Floor(sngLoc * 10), 2, 1), MySectionForces.dblSecForcesStr(5, Ceiling(sngLoc * 10), 2, 1)))
                sngMomLLSer1LeftOfWall = Abs(StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesSer1(5, Floor(sngLoc * 10), 2, 1), MySectionForces.dblSecForcesSer1(5, Ceiling(sngLoc * 10), 2, 1)))
                strResult &= "--> Critical section is at " & sngLocLeftOfWall.ToString("0.000") & " point, Mu = " & sngMomLeftOfWall.ToString("0.0") & " in-kip, Mser = " & sngMomLLSer1LeftOfWall.ToString("0.0") & " in-kip" & vbNewLine
                If MyReinfTable.m6.iBarSize = MyReinfTable.m7.iBarSize Then
                    strResult &= "Provided reinforcing is #" & MyReinfTable.m6.iBarSize & " @ " & (MyReinfTable.m6.dblSpacing / 2).ToString("0.0") & " in." & vbNewLine & vbNewLine
                Else
                    strResult &= "Provided reinforcing is #" & MyReinfTable.m6.iBarSize & " & #" & MyReinfTable.m7.iBarSize & " @ " & (MyReinfTable.m6.dblSpacing / 2).ToString("0.0") & " in." & vbNewLine & vbNewLine
                End If
                ' Bottom bars under the wall are m6 plus m7 at half of m6's spacing, with m7's
                ' stored effective depth. Pu is still the clipped Ser1 value from the corner
                ' check.
                MyDesignCheckFlexure = GetFlexuralDesignCheck(MyResistFactors, MyMaterials, MyCulvOptions, sngMomLeftOfWall, sngMomLLSer1LeftOfWall, sngPu, sngDepth, 12, MyReinfTable.m6.dblAsProv + MyReinfTable.m7.dblAsProv, MyReinfTable.m7.dbl_de, MyReinfTable.m6.dblSpacing / 2, MyLoadFactors.dblExposureFactorFloor)
                strResult &= MyDesignCheckFlexure.strReport
                If Not MyDesignCheckFlexure.bIsDesignAdequate Then
                    strLogNonCompliant &= "*** Bottom Transverse Reinforcing in Floor Under Interior Wall ***" & vbNewLine
                    strLogNonCompliant &= MyDesignCheckFlexure.strNonCompliantLog & vbNewLine
                    blnIsDesignAdequate = False
                End If
                'Shear Capacity at Exterior Wall
                strResult &= "*** Check Shear Capacity of Floor Near Exterior Wall ***" & vbNewLine & vbNewLine
                ' Shear near the exterior wall follows the single-cell steps, with m4 as the
                ' bottom bars and member 5.
                sngEdgeCoverBot = MyGeometry.dblFloorThick - MyConcreteCover.dblEdgeClBottomOfFloor - 0.5 * MyReinfTable.m4.dblDiameter
                sngDe1 = Max(sngEdgeCoverBot - MyReinfTable.m4.dblAsProv * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Max(0.9 * sngEdgeCoverBot, 0.72 * sngDepth))
                sngEdgeCoverTop = sngDepth - MyConcreteCover.dblEdgeClTopOfFloor - 0.5 * MyReinfTable.m1.dblDiameter
                sngDe2 = Max(sngEdgeCoverTop - MyReinfTable.m1.dblAsProv * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Max(0.9 * sngEdgeCoverTop, 0.72 * sngDepth))
                'Find critical distance for shear
                sngLoc = StdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, sngDepth, sngDe1, "Floor - Corner - Shear")
                ' As for a single cell, the entry-0 shear is taken as an absolute value at the
                ' interpolated point.
                sngVu = Abs(StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesStr(5, Floor(sngLoc * 10), 1, 0), MySectionForces.dblSecForcesStr(5, Ceiling(sngLoc * 10), 1, 0)))
                sngMomMinSTR = StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesStr(5, Floor(sngLoc * 10), 2, 0), MySectionForces.dblSecForcesStr(5, Ceiling(sngLoc * 10), 2, 0))
                sngMomMaxSTR = StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesStr(5, Floor(sngLoc * 10), 2, 1), MySectionForces.dblSecForcesStr(5, Ceiling(sngLoc * 10), 2, 1))
                ' Overwrites the clipped Ser1 Pu. This Str value also feeds the left-of-wall shear
                ' check further down.
                sngPu = MySectionForces.dblSecForcesStr(5, 5, 0, 1)
                'Calculate development length of bottom bars; if (+) moment is required at the location, full capacity of full-length bars; if (+) moment not required, interpolate from full capacity to capacity of bars at end of wall
                sngLocEnd = (MyConcreteCover.dblEdgeClTypical + MyReinfTable.m4.iHorizLegLength - MyGeometry.dblExtWallThick / 2) / MyStructAnalysis.dblMembLength(5)
                sngLocStart = sngLocEnd - ConcreteDesign.GetDevelopmentLength(MyReinfTable.m4.iBarSize, MyReinfTable.m4.dblSpacing, MyConcreteCover.dblEdgeClBottomOfFloor, MyConcreteCover.dblEdgeClBottomOfFloor + MyReinfTable.m4.dblDiameter / 2, MyMaterials) / MyStructAnalysis.dblMembLength(5)
                If sngLoc <= sngLocStart Then
                    'Use full capacity for bottom bars
                    sngAsProvBot = MyReinfTable.m4.dblAsProv
                ElseIf sngLoc <= sngLocEnd Then
                    'Interpolate between full capacity and capacity at end of wall
                    sngAsProvBot = StdFun.Interpolate(sngLoc, sngLocStart, sngLocEnd, MyReinfTable.m4.dblAsProv, 0)
                Else
                    'Use zero capacity for bottom bars
                    sngAsProvBot = 0
                End If
                'Calculate devlopment length of top bars; if (-) moment is required at the location, full capacity of full-length bars; if (-) moment not required, interpolate from full capacity to capacity of bars at end of wall
                sngLocEnd = (MyConcreteCover.dblEndClTransvBar - (MyGeometry.dblExtWallThick / 2 + MyGeometry.dblFloorExtension)) / MyStructAnalysis.dblMembLength(5)
                ' Top-bar development on member 5 uses the same rule as for a single cell. m1 runs
                ' the full floor width.
                sngLocStart = sngLocEnd + ConcreteDesign.GetDevelopmentLength(MyReinfTable.m1.iBarSize, MyReinfTable.m1.dblSpacing, MyGeometry.dblFloorThick - MyConcreteCover.dblEdgeClTopOfFloor - MyReinfTable.m1.dblDiameter, MyConcreteCover.dblEdgeClTopOfFloor + MyReinfTable.m1.dblDiameter / 2, MyMaterials) / MyStructAnalysis.dblMembLength(5)
                If sngLoc >= sngLocStart Then
                    'Use full capacity for top bars
                    sngAsProvTop = MyReinfTable.m1.dblAsProv
                ElseIf sngLoc >= sngLocEnd Then
                    'Interpolate between full capacity and capacity at end of wall
                    sngAsProvTop = StdFun.Interpolate(sngLoc, sngLocEnd, sngLocStart, 0, MyReinfTable.m1.dblAsProv)
                Else
                    'Use zero capacity for top bars
                    sngAsProvTop = 0
                End If
                'If both Mu min and Mu max are (+), design section for bottom bar shear and flexural tension.  If both Mu min and Mu max are (-), design section for top bar shear and flexural tension.
                If sngMomMinSTR >= 0 And sngMomMaxSTR >= 0 Then
                    strResult &= "--> Critical section is at " & sngLoc.ToString("0.000") & " point." & vbNewLine
                    strResult &= "Vu = " & sngVu.ToString("0.00") & " kip, Mu (min) = " & sngMomMinSTR.ToString("0.0") & " in-kip, Mu (max) = " & sngMomMaxSTR.ToString("0.0") & " in-kip" & vbNewLine
                    strResult &= "Pu (max) = " & sngPu.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "Flexural tension will occur in bottom transverse reinforcing only." & vbNewLine & vbNewLine
                    strResult &= "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbNewLine
                    MyDesignCheckShear = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, sngAsProvBot, 12, sngEdgeCoverBot, sngDe1, sngPu, sngVu, sngMomMaxSTR, "Floor")
                    strResult &= MyDesignCheckShear.strReport
                ElseIf sngMomMinSTR < 0 And sngMomMaxSTR < 0 Then
                    strResult &= "--> Critical section is at " & sngLoc.ToString("0.000") & " point." & vbNewLine
                    strResult &= "Vu = " & sngVu.ToString("0.00") & " kip, Mu (min) = " & sngMomMinSTR.ToString("0.0") & " in-kip, Mu (max) = " & sngMomMaxSTR.ToString("0.0") & " in-kip" & vbNewLine
                    strResult &= "Pu (max) = " & sngPu.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "Flexural tension will occur in top transverse reinforcing only." & vbNewLine & vbNewLine
                    strResult &= "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbNewLine
                    MyDesignCheckShear = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, sngAsProvTop, 12, sngEdgeCoverTop, sngDe2, sngPu, sngVu, Abs(sngMomMinSTR), "Floor")
                    strResult &= MyDesignCheckShear.strReport
                Else
                    strResult &= "--> Critical section is at " & sngLoc.ToString("0.000") & " point." & vbNewLine
                    strResult &= "Vu = " & sngVu.ToString("0.00") & " kip, Mu (min) = " & sngMomMinSTR.ToString("0.0") & " in-kip, Mu (max) = " & sngMomMaxSTR.ToString("0.0") & " in-kip" & vbNewLine
                    strResult &= "Pu (max) = " & sngPu.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "Flexural tension will occur in both top and bottom transverse reinforcing." & vbNewLine & vbNewLine
                    strResult &= "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbNewLine
                    MyDesignCheckShear = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, sngAsProvBot, 12, sngEdgeCoverBot, sngDe1, sngPu, sngVu, sngMomMaxSTR, "Floor")
                    strResult &= MyDesignCheckShear.strReport
                    dblPhiVn1 = MyDesignCheckShear.dblCapacity
                    If Not MyDesignCheckShear.bIsDesignAdequate Then
                        strLogShear = MyDesignCheckShear.strNonCompliantLog
                    End If
                    strResult &= "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbNewLine
                    'Use minimum bottom bar moment to determine flexural tension crack, but be sure to use positive value
                    MyDesignCheckShear = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, sngAsProvTop, 12, sngEdgeCoverTop, sngDe2, sngPu, sngVu, Abs(sngMomMinSTR), "Floor")
                    strResult &= MyDesignCheckShear.strReport
                    If dblPhiVn1 < MyDesignCheckShear.dblCapacity Then
                        MyDesignCheckShear.dblCapacity = dblPhiVn1
                        MyDesignCheckShear.strNonCompliantLog = strLogShear
                    End If
                    'Use lowest capacity
                    strResult &= "--> Controlling shear capacity." & vbNewLine
                End If
                If sngVu <= MyDesignCheckShear.dblCapacity Then
                    strResult &= "Vu = " & sngVu.ToString("0.00") & " kip <= PhiVn = " & MyDesignCheckShear.dblCapacity.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "<< Shear capacity of floor is adequate.  Demand-Capacity Ratio = " & (sngVu / MyDesignCheckShear.dblCapacity).ToString("0.000") & " >>" & vbNewLine & vbNewLine
                Else
                    strResult &= "Vu = " & sngVu.ToString("0.00") & " kip > PhiVn = " & MyDesignCheckShear.dblCapacity.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "<< Design shear EXCEEDS shear capacity of floor.  Demand-Capacity Ratio = " & (sngVu / MyDesignCheckShear.dblCapacity).ToString("0.000") & " >>" & vbNewLine & vbNewLine
                    strLogNonCompliant &= "*** Shear in Floor Near Exterior Wall ***" & vbNewLine
                    strLogNonCompliant &= "Insufficient shear capacity.  Demand-Capacity Ratio = " & (sngVu / MyDesignCheckShear.dblCapacity).ToString("0.000") & vbNewLine & vbNewLine
                    blnIsDesignAdequate = False
                End If
                'Shear Capacity Left of Interior Wall
                strResult &= "*** Check Shear Capacity of Floor Left of Interior Wall ***" & vbNewLine & vbNewLine
                ' Bottom effective depth at the interior wall uses m7's diameter. The combined m6
                ' + m7 area goes into the stress-block depth a.
                sngEdgeCoverBot = MyGeometry.dblFloorThick - MyConcreteCover.dblEdgeClBottomOfFloor - 0.5 * MyReinfTable.m7.dblDiameter
                ' For example, d = 10.6, combined area 1.2, fy = 60 and f'c = 4 give a = 72 / 40.8
                ' = 1.76 and d - a/2 = 9.72. This beats 0.9 d = 9.54 and 0.72 × 12 = 8.64.
                sngDeBot = Max(sngEdgeCoverBot - (MyReinfTable.m6.dblAsProv + MyReinfTable.m7.dblAsProv) * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Max(0.9 * sngEdgeCoverBot, 0.72 * sngDepth))
                'Find critical Nose distance for shear
                sngLoc = StdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, sngDepth, sngDeBot, "Floor - Lt Int Wall - Shear")
                ' Unlike the exterior-wall checks, entry 1 of the shear is read without Abs, so
                ' its sign carries into the comparison and the ratio below.
                sngVu = StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, Floor(sngLoc * 10), 1, 1), MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, Ceiling(sngLoc * 10), 1, 1))
                ' The two moment entries at this point choose the branch exactly as at the
                ' exterior wall.
                sngMomMinSTR = StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, Floor(sngLoc * 10), 2, 0), MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, Ceiling(sngLoc * 10), 2, 0))
                sngMomMaxSTR = StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, Floor(sngLoc * 10), 2, 1), MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, Ceiling(sngLoc * 10), 2, 1))
                'Calculate devlopment length of bottom and top bars; if (+) moment is required at the location, full capacity of full-length bars; if (+) moment not required, interpolate from half capacity to capacity of bars at a certain stirrup spacing away
                sngLocEnd = 1 - MyReinfTable.m7.iEndDim / MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1)
                ' The development length here uses half of m7's spacing, the same halving used for
                ' the m6 + m7 flexure check.
                sngLocStartBot = sngLocEnd + ConcreteDesign.GetDevelopmentLength(MyReinfTable.m7.iBarSize, MyReinfTable.m7.dblSpacing / 2, MyConcreteCover.dblEdgeClBottomOfFloor, MyConcreteCover.dblEdgeClBottomOfFloor + MyReinfTable.m7.dblDiameter / 2, MyMaterials) / MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1)
                ' At a point of 0.85 in that example, m6 plus (0.85 - 0.75) / 0.15 = 0.67 of m7
                ' counts. Short of 0.75 only m6 counts, because the code treats it as running
                ' through.
                If sngLoc >= sngLocStartBot Then
                    'Use full capacity for bottom bars
                    sngAsProvBot = MyReinfTable.m7.dblAsProv + MyReinfTable.m6.dblAsProv
                ElseIf sngLoc >= sngLocEnd Then
                    'Interpolate between half and full capacity
                    sngAsProvBot = StdFun.Interpolate(sngLoc, sngLocEnd, sngLocStartBot, 0, MyReinfTable.m7.dblAsProv) + MyReinfTable.m6.dblAsProv
                Else
                    'Use capacity of bars that DO NOT terminate at end of wall
                    sngAsProvBot = MyReinfTable.m6.dblAsProv
                End If
                'Top bars are all full length
                sngAsProvTop = MyReinfTable.m1.dblAsProv
                'If both Mu min and Mu max are (+), design section for bottom bar shear and flexural tension.  Top bars resist negative moment and do not provide additional capacity for shear on this section
                If sngMomMinSTR >= 0 And sngMomMaxSTR >= 0 Then
                    strResult &= "--> Critical section is at " & sngLoc.ToString("0.000") & " point." & vbNewLine
                    strResult &= "Vu = " & sngVu.ToString("0.00") & " kip, Mu (min) = " & sngMomMinSTR.ToString("0.0") & " in-kip, Mu (max) = " & sngMomMaxSTR.ToString("0.0") & " in-kip" & vbNewLine
                    strResult &= "Pu (max) = " & sngPu.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "Flexural tension will occur in bottom transverse reinforcing only." & vbNewLine & vbNewLine
                    strResult &= "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbNewLine
                    ' sngPu is the Str axial value from the exterior shear section, reused for
                    ' this interior section.
                    MyDesignCheckShear = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, sngAsProvBot, 12, sngEdgeCoverBot, sngDeBot, sngPu, sngVu, sngMomMaxSTR, "Floor")
                    strResult &= MyDesignCheckShear.strReport
                ElseIf sngMomMinSTR < 0 And sngMomMaxSTR < 0 Then
                    strResult &= "--> Critical section is at " & sngLoc.ToString("0.000") & " point." & vbNewLine
                    strResult &= "Vu = " & sngVu.ToString("0.00") & " kip, Mu (min) = " & sngMomMinSTR.ToString("0.0") & " in-kip, Mu (max) = " & sngMomMaxSTR.ToString("0.0") & " in-kip" & vbNewLine
                    strResult &= "Pu (max) = " & sngPu.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "Flexural tension will occur in top transverse reinforcing only." & vbNewLine & vbNewLine
                    strResult &= "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbNewLine
                    ' The top-bar branch reuses sngEdgeCoverTop and sngDe2 from the exterior-wall
                    ' section together with m1's full area.
                    MyDesignCheckShear = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, sngAsProvTop, 12, sngEdgeCoverTop, sngDe2, sngPu, sngVu, Abs(sngMomMinSTR), "Floor")
                    strResult &= MyDesignCheckShear.strReport
                Else
                    strResult &= "--> Critical section is at " & sngLoc.ToString("0.000") & " point." & vbNewLine
                    strResult &= "Vu = " & sngVu.ToString("0.00") & " kip, Mu (min) = " & sngMomMinSTR.ToString("0.0") & " in-kip, Mu (max) = " & sngMomMaxSTR.ToString("0.0") & " in-kip" & vbNewLine
                    strResult &= "Pu (max) = " & sngPu.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "Flexural tension will occur in both top and bottom transverse reinforcing." & vbNewLine & vbNewLine
                    strResult &= "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbNewLine
                    MyDesignCheckShear = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, sngAsProvBot, 12, sngEdgeCoverBot, sngDeBot, sngPu, sngVu, sngMomMaxSTR, "Floor")
                    strResult &= MyDesignCheckShear.strReport
                    dblPhiVn1 = MyDesignCheckShear.dblCapacity
                    If Not MyDesignCheckShear.bIsDesignAdequate Then
                        strLogShear = MyDesignCheckShear.strNonCompliantLog
                    End If
                    strResult &= "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbNewLine
                    'Use minimum bottom bar moment to determine flexural tension crack, but be sure to use positive value
                    MyDesignCheckShear = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, sngAsProvTop, 12, sngEdgeCoverTop, sngDe2, sngPu, sngVu, Abs(sngMomMinSTR), "Floor")
                    strResult &= MyDesignCheckShear.strReport
                    If dblPhiVn1 < MyDesignCheckShear.dblCapacity Then
                        MyDesignCheckShear.dblCapacity = dblPhiVn1
                        MyDesignCheckShear.strNonCompliantLog = strLogShear
                    End If
                    'Use lowest capacity
                    strResult &= "--> Controlling shear capacity." & vbNewLine
                End If
                ' The same demand-capacity comparison as at the exterior wall, applied to the
                ' signed Vu. A failure is logged under the interior-wall heading.
                If sngVu <= MyDesignCheckShear.dblCapacity Then
                    strResult &= "Vu = " & sngVu.ToString("0.00") & " kip <= PhiVn = " & MyDesignCheckShear.dblCapacity.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "<< Shear capacity of floor is adequate.  Demand-Capacity Ratio = " & (sngVu / MyDesignCheckShear.dblCapacity).ToString("0.000") & " >>" & vbNewLine & vbNewLine
                Else
                    strResult &= "Vu = " & sngVu.ToString("0.00") & " kip > PhiVn = " & MyDesignCheckShear.dblCapacity.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "<< Design shear EXCEEDS shear capacity of floor.  Demand-Capacity Ratio = " & (sngVu / MyDesignCheckShear.dblCapacity).ToString("0.000") & " >>" & vbNewLine & vbNewLine
                    strLogNonCompliant &= "*** Shear in Floor Near Interior Wall ***" & vbNewLine
                    strLogNonCompliant &= "Insufficient shear capacity.  Demand-Capacity Ratio = " & (sngVu / MyDesignCheckShear.dblCapacity).ToString("0.000") & vbNewLine & vbNewLine
                    blnIsDesignAdequate = False
                End If
            ' Three cells: member 7 serves the corner and left-of-wall sections, and member 8 the
            ' right-of-wall sections. The two-cell checks are extended with a right-of-wall
            ' flexure point, the second top set m3, and right-of-wall shear.
            Case 3
                'Transverse Reinforcement Check
                strResult &= "*** Check Bottom Transverse Reinforcing at Exterior Wall ***" & vbNewLine & vbNewLine
                'Use minimum thickness for all cases
                sngDepth = MyGeometry.dblFloorThick - MyGeometry.dblMudMatThick
                sngLoc = StdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, sngDepth, 0, "Floor - Corner - Flexure")
                sngLocOut = sngLoc
                sngMomMinSTR = Abs(StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesStr(7, Floor(sngLoc * 10), 2, 1), MySectionForces.dblSecForcesStr(7, Ceiling(sngLoc * 10), 2, 1)))
                sngMomMinSer1 = Abs(StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesSer1(7, Floor(sngLoc * 10), 2, 1), MySectionForces.dblSecForcesSer1(7, Ceiling(sngLoc * 10), 2, 1)))
                ' The clipped Ser1 compression is kept separately for each member: PuOut for
                ' member 7 and PuInp for member 8.
                sngPuOut = -Min(MySectionForces.dblSecForcesSer1(7, 5, 0, 1), 0)
                sngPuInp = -Min(MySectionForces.dblSecForcesSer1(8, 5, 0, 1), 0)
                strResult &= "--> Critical section is at " & sngLocOut.ToString("0.000") & " point, Mu = " & sngMomMinSTR.ToString("0.0") & " in-kip, Mser = " & sngMomMinSer1.ToString("0.0") & " in-kip" & vbNewLine
                strResult &= "Provided reinforcing is #" & MyReinfTable.m4.iBarSize & " @ " & MyReinfTable.m4.dblSpacing.ToString("0.0") & " in." & vbNewLine & vbNewLine
                sngEdgeCoverBot = MyGeometry.dblFloorThick - MyConcreteCover.dblEdgeClBottomOfFloor - ConcreteDesign.BarDiameter(MyReinfTable.m4.iBarSize) / 2
                ' Bottom corner flexure uses PuOut and m4, as for two cells.
                MyDesignCheckFlexure = GetFlexuralDesignCheck(MyResistFactors, MyMaterials, MyCulvOptions, sngMomMinSTR, sngMomMinSer1, sngPuOut, sngDepth, 12, MyReinfTable.m4.dblAsProv, sngEdgeCoverBot, MyReinfTable.m4.dblSpacing, MyLoadFactors.dblExposureFactorFloor)
                strResult &= MyDesignCheckFlexure.strReport
                If Not MyDesignCheckFlexure.bIsDesignAdequate Then
                    strLogNonCompliant &= "*** Bottom Transverse Reinforcing in Floor at Exterior Wall ***" & vbNewLine
                    strLogNonCompliant &= MyDesignCheckFlexure.strNonCompliantLog & vbNewLine
                    blnIsDesignAdequate = False
                End If
                'Check Top Transverse Reinforcing
                strResult &= "*** Check Top Transverse Reinforcing in Span 1 ***" & vbNewLine & vbNewLine
                ' Span 1 top demand is the most negative entry-0 moment of stations 4 to 6 on
                ' member 7.
                sngMomMaxSTR = Abs(Min(MySectionForces.dblSecForcesStr(7, 4, 2, 0), Min(MySectionForces.dblSecForcesStr(7, 5, 2, 0), MySectionForces.dblSecForcesStr(7, 6, 2, 0))))
                sngMomMaxSer1 = Abs(Min(MySectionForces.dblSecForcesSer1(7, 4, 2, 0), Min(MySectionForces.dblSecForcesSer1(7, 5, 2, 0), MySectionForces.dblSecForcesSer1(7, 6, 2, 0))))
                strResult &= "--> Mu = " & sngMomMaxSTR.ToString("0.0") & " in-kip, Mser = " & sngMomMaxSer1.ToString("0.0") & " in-kip" & vbNewLine
                If MyReinfTable.m1.iBarSize = MyReinfTable.m2.iBarSize Then
                    strResult &= "Provided reinforcing is #" & MyReinfTable.m1.iBarSize & " @ " & (MyReinfTable.m1.dblSpacing / 2).ToString("0.0") & " in." & vbNewLine & vbNewLine
                Else
                    strResult &= "Provided reinforcing is #" & MyReinfTable.m2.iBarSize & " & #" & MyReinfTable.m1.iBarSize & " @ " & (MyReinfTable.m1.dblSpacing / 2).ToString("0.0") & " in." & vbNewLine & vbNewLine
                End If
                MyDesignCheckFlexure = GetFlexuralDesignCheck(MyResistFactors, MyMaterials, MyCulvOptions, sngMomMaxSTR, sngMomMaxSer1, sngPuOut, sngDepth, 12, MyReinfTable.m1.dblAsProv + MyReinfTable.m2.dblAsProv, MyReinfTable.m1.dbl_de, MyReinfTable.m1.dblSpacing / 2, MyLoadFactors.dblExposureFactorFloor)
                strResult &= MyDesignCheckFlexure.strReport
                If Not MyDesignCheckFlexure.bIsDesignAdequate Then
                    strLogNonCompliant &= "*** Top Transverse Reinforcing in Floor in Span 1 ***" & vbNewLine
                    strLogNonCompliant &= MyDesignCheckFlexure.strNonCompliantLog & vbNewLine
                    blnIsDesignAdequate = False
                End If
                'Transverse Reinforcing at Interior Wall
                strResult &= "*** Check Bottom Transverse Reinforcing Under Interior Wall ***" & vbNewLine & vbNewLine
                'Find Design Mu and Mser to the left of the wall
                sngLoc = StdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, sngDepth, 0, "Floor - Lt Int Wall - Flexure")
                ' The left and right critical points are saved separately because the three-cell
                ' m7 length rule at the end uses both.
                sngLocLeftOfWall = sngLoc
                sngMomLeftOfWall = Abs(StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesStr(7, Floor(sngLoc * 10), 2, 1), MySectionForces.dblSecForcesStr(7, Ceiling(sngLoc * 10), 2, 1)))
                sngMomLLSer1LeftOfWall = Abs(StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesSer1(7, Floor(sngLoc * 10), 2, 1), MySectionForces.dblSecForcesSer1(7, Ceiling(sngLoc * 10), 2, 1)))
                strResult &= "--> Critical section left of wall is at " & sngLocLeftOfWall.ToString("0.000") & " point" & vbNewLine
                strResult &= "Mu = " & sngMomLeftOfWall.ToString("0.0") & " in-kip, Mser = " & sngMomLLSer1LeftOfWall.ToString("0.0") & " in-kip" & vbNewLine & vbNewLine
                'Find Design Mu and Mser to the right of the wall
                sngLoc = StdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, sngDepth, 0, "Floor - Rt Int Wall - Flexure")
                sngLocRightOfWall = sngLoc
                ' Right of the wall, the same station arithmetic reads member 8 starting from its
                ' own station 0.
                sngMomRightOfWall = Abs(StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesStr(8, Floor(sngLoc * 10), 2, 1), MySectionForces.dblSecForcesStr(8, Ceiling(sngLoc * 10), 2, 1)))
                sngMomLLSer1RightOfWall = Abs(StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesSer1(8, Floor(sngLoc * 10), 2, 1), MySectionForces.dblSecForcesSer1(8, Ceiling(sngLoc * 10), 2, 1)))
                strResult &= "--> Critical section right of wall is at " & sngLocRightOfWall.ToString("0.000") & " point" & vbNewLine
                strResult &= "Mu = " & sngMomRightOfWall.ToString("0.0") & " in-kip, Mser = " & sngMomLLSer1RightOfWall.ToString("0.0") & " in-kip" & vbNewLine & vbNewLine
                'Design bottom bars for larger moment from either side of wall
                sngMomLeftRightMax = Max(sngMomLeftOfWall, sngMomRightOfWall)
                sngMomLeftRightMaxSer1 = Max(sngMomLLSer1LeftOfWall, sngMomLLSer1RightOfWall)
                strResult &= "--> Controlling design moments are:" & vbNewLine
                strResult &= "Mu = " & sngMomLeftRightMax.ToString("0.0") & " in-kip, Mser = " & sngMomLeftRightMaxSer1.ToString("0.0") & " in-kip" & vbNewLine
                If MyReinfTable.m6.iBarSize = MyReinfTable.m7.iBarSize Then
                    strResult &= "Provided reinforcing is #" & MyReinfTable.m6.iBarSize & " @ " & (MyReinfTable.m6.dblSpacing / 2).ToString("0.0") & " in." & vbNewLine & vbNewLine
                Else
                    strResult &= "Provided reinforcing is #" & MyReinfTable.m6.iBarSize & " & #" & MyReinfTable.m7.iBarSize & " @ " & (MyReinfTable.m6.dblSpacing / 2).ToString("0.0") & " in." & vbNewLine & vbNewLine
                End If
                ' Mu and Mser each take the larger side independently, so they may come from
                ' different sides. Pu takes the smaller clipped compression; for example, 2.4 and
                ' 3.1 kip give 2.4.
                MyDesignCheckFlexure = GetFlexuralDesignCheck(MyResistFactors, MyMaterials, MyCulvOptions, sngMomLeftRightMax, sngMomLeftRightMaxSer1, Min(sngPuOut, sngPuInp), sngDepth, 12, MyReinfTable.m6.dblAsProv + MyReinfTable.m7.dblAsProv, MyReinfTable.m7.dbl_de, MyReinfTable.m6.dblSpacing / 2, MyLoadFactors.dblExposureFactorFloor)
                strResult &= MyDesignCheckFlexure.strReport
                If Not MyDesignCheckFlexure.bIsDesignAdequate Then
                    strLogNonCompliant &= "*** Bottom Transverse Reinforcing in Floor Under Interior Wall ***" & vbNewLine
                    strLogNonCompliant &= MyDesignCheckFlexure.strNonCompliantLog & vbNewLine
                    blnIsDesignAdequate = False
                End If
                'Check Top Transverse Reinforcing..assume symmetrical reinforcing in both spans and design for largest moment
                strResult &= "*** Check Top Transverse Reinforcing in Span 2 ***" & vbNewLine & vbNewLine
                ' Span 2 top demand reads only stations 4 and 5 of member 8. The provided area is
                ' m1 plus m3.
                sngMomMaxSTRSym = Abs(Min(MySectionForces.dblSecForcesStr(8, 4, 2, 0), MySectionForces.dblSecForcesStr(8, 5, 2, 0)))
                sngMomMaxSer1Sym = Abs(Min(MySectionForces.dblSecForcesSer1(8, 4, 2, 0), MySectionForces.dblSecForcesSer1(8, 5, 2, 0)))
                strResult &= "--> Mu = " & sngMomMaxSTRSym.ToString("0.0") & " in-kip, Mser = " & sngMomMaxSer1Sym.ToString("0.0") & " in-kip" & vbNewLine
                ' Here the size label compares m1 with m3, not m2.
                If MyReinfTable.m1.iBarSize = MyReinfTable.m3.iBarSize Then
                    strResult &= "Provided reinforcing is #" & MyReinfTable.m1.iBarSize & " @ " & (MyReinfTable.m1.dblSpacing / 2).ToString("0.0") & " in." & vbNewLine & vbNewLine
                Else
                    strResult &= "Provided reinforcing is #" & MyReinfTable.m3.iBarSize & " & #" & MyReinfTable.m1.iBarSize & " @ " & (MyReinfTable.m1.dblSpacing / 2).ToString("0.0") & " in." & vbNewLine & vbNewLine
                End If
                ' Uses PuInp, the clipped Ser1 compression of member 8.
                MyDesignCheckFlexure = GetFlexuralDesignCheck(MyResistFactors, MyMaterials, MyCulvOptions, sngMomMaxSTRSym, sngMomMaxSer1Sym, sngPuInp, sngDepth, 12, MyReinfTable.m1.dblAsProv + MyReinfTable.m3.dblAsProv, MyReinfTable.m1.dbl_de, MyReinfTable.m1.dblSpacing / 2, MyLoadFactors.dblExposureFactorFloor)
                strResult &= MyDesignCheckFlexure.strReport
                If Not MyDesignCheckFlexure.bIsDesignAdequate Then
                    strLogNonCompliant &= "*** Top Transverse Reinforcing in Floor in Span 2 ***" & vbNewLine
                    strLogNonCompliant &= MyDesignCheckFlexure.strNonCompliantLog & vbNewLine
                    blnIsDesignAdequate = False
                End If
                'Shear Capacity at Exterior Wall
                strResult &= "*** Check Shear Capacity of Floor Near Exterior Wall ***" & vbNewLine & vbNewLine
                ' Exterior-wall shear for three cells follows the same steps on member 7, with m4
                ' as the bottom bars.
                sngEdgeCoverBot = MyGeometry.dblFloorThick - MyConcreteCover.dblEdgeClBottomOfFloor - 0.5 * MyReinfTable.m4.dblDiameter
                sngDe1 = Max(sngEdgeCoverBot - MyReinfTable.m4.dblAsProv * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Max(0.9 * sngEdgeCoverBot, 0.72 * sngDepth))
                sngEdgeCoverTop = sngDepth - MyConcreteCover.dblEdgeClTopOfFloor - 0.5 * MyReinfTable.m1.dblDiameter
                sngDe2 = Max(sngEdgeCoverTop - MyReinfTable.m1.dblAsProv * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Max(0.9 * sngEdgeCoverTop, 0.72 * sngDepth))
                'Find critical distance for shear
                sngLoc = StdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, sngDepth, sngDe1, "Floor - Corner - Shear")
                sngVu = Abs(StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesStr(7, Floor(sngLoc * 10), 1, 0), MySectionForces.dblSecForcesStr(7, Ceiling(sngLoc * 10), 1, 0)))
                sngMomMinSTR = StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesStr(7, Floor(sngLoc * 10), 2, 0), MySectionForces.dblSecForcesStr(7, Ceiling(sngLoc * 10), 2, 0))
                sngMomMaxSTR = StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesStr(7, Floor(sngLoc * 10), 2, 1), MySectionForces.dblSecForcesStr(7, Ceiling(sngLoc * 10), 2, 1))
                ' This Str axial value is also reused by the left-of-wall shear check below.
                sngPu = MySectionForces.dblSecForcesStr(7, 5, 0, 1)
                'Calculate development length of bottom bars; if (+) moment is required at the location, full capacity of full-length bars; if (+) moment not required, interpolate from full capacity to capacity of bars at end of wall
                sngLocEnd = (MyConcreteCover.dblEdgeClTypical + MyReinfTable.m4.iHorizLegLength - MyGeometry.dblExtWallThick / 2) / MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1)
                sngLocStart = sngLocEnd - ConcreteDesign.GetDevelopmentLength(MyReinfTable.m4.iBarSize, MyReinfTable.m4.dblSpacing, MyConcreteCover.dblEdgeClBottomOfFloor, MyConcreteCover.dblEdgeClBottomOfFloor + MyReinfTable.m4.dblDiameter / 2, MyMaterials) / MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1)
                If sngLoc <= sngLocStart Then
                    'Use full capacity for bottom bars
                    sngAsProvBot = MyReinfTable.m4.dblAsProv
                ElseIf sngLoc <= sngLocEnd Then
                    'Interpolate between full capacity and capacity at end of wall
                    sngAsProvBot = StdFun.Interpolate(sngLoc, sngLocStart, sngLocEnd, MyReinfTable.m4.dblAsProv, 0)
                Else
                    'Use zero capacity for bottom bars
                    sngAsProvBot = 0
                End If
                'Calculate devlopment length of top bars; if (-) moment is required at the location, full capacity of full-length bars; if (-) moment not required, interpolate from full capacity to capacity of bars at end of wall
                sngLocEnd = (MyConcreteCover.dblEndClTransvBar - (MyGeometry.dblExtWallThick / 2 + MyGeometry.dblFloorExtension)) / MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1)
                sngLocStart = sngLocEnd + ConcreteDesign.GetDevelopmentLength(MyReinfTable.m1.iBarSize, MyReinfTable.m1.dblSpacing, MyGeometry.dblFloorThick - MyConcreteCover.dblEdgeClTopOfFloor - MyReinfTable.m1.dblDiameter, MyConcreteCover.dblEdgeClTopOfFloor + MyReinfTable.m1.dblDiameter / 2, MyMaterials) / MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1)
                If sngLoc >= sngLocStart Then
                    'Use full capacity for top bars
                    sngAsProvTop = MyReinfTable.m1.dblAsProv
                ElseIf sngLoc >= sngLocEnd Then
                    'Interpolate between full capacity and capacity at end of wall
                    sngAsProvTop = StdFun.Interpolate(sngLoc, sngLocEnd, sngLocStart, 0, MyReinfTable.m1.dblAsProv)
                Else
                    'Use zero capacity for top bars
                    sngAsProvTop = 0
                End If
                'If both Mu min and Mu max are (+), design section for bottom bar shear and flexural tension.  If both Mu min and Mu max are (-), design section for top bar shear and flexural tension.
                If sngMomMinSTR >= 0 And sngMomMaxSTR >= 0 Then
                    strResult &= "--> Critical section is at " & sngLoc.ToString("0.000") & " point." & vbNewLine
                    strResult &= "Vu = " & sngVu.ToString("0.00") & " kip, Mu (min) = " & sngMomMinSTR.ToString("0.0") & " in-kip, Mu (max) = " & sngMomMaxSTR.ToString("0.0") & " in-kip" & vbNewLine
                    strResult &= "Pu (max) = " & sngPu.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "Flexural tension will occur in bottom transverse reinforcing only." & vbNewLine & vbNewLine
                    strResult &= "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbNewLine
                    MyDesignCheckShear = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, sngAsProvBot, 12, sngEdgeCoverBot, sngDe1, sngPu, sngVu, sngMomMaxSTR, "Floor")
                    strResult &= MyDesignCheckShear.strReport
                ElseIf sngMomMinSTR < 0 And sngMomMaxSTR < 0 Then
                    strResult &= "--> Critical section is at " & sngLoc.ToString("0.000") & " point." & vbNewLine
                    strResult &= "Vu = " & sngVu.ToString("0.00") & " kip, Mu (min) = " & sngMomMinSTR.ToString("0.0") & " in-kip, Mu (max) = " & sngMomMaxSTR.ToString("0.0") & " in-kip" & vbNewLine
                    strResult &= "Pu (max) = " & sngPu.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "Flexural tension will occur in top transverse reinforcing only." & vbNewLine & vbNewLine
                    strResult &= "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbNewLine
                    MyDesignCheckShear = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, sngAsProvTop, 12, sngEdgeCoverTop, sngDe2, sngPu, sngVu, Abs(sngMomMinSTR), "Floor")
                    strResult &= MyDesignCheckShear.strReport
                Else
                    strResult &= "--> Critical section is at " & sngLoc.ToString("0.000") & " point." & vbNewLine
                    strResult &= "Vu = " & sngVu.ToString("0.00") & " kip, Mu (min) = " & sngMomMinSTR.ToString("0.0") & " in-kip, Mu (max) = " & sngMomMaxSTR.ToString("0.0") & " in-kip" & vbNewLine
                    strResult &= "Pu (max) = " & sngPu.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "Flexural tension will occur in both top and bottom transverse reinforcing." & vbNewLine & vbNewLine
                    strResult &= "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbNewLine
                    MyDesignCheckShear = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, sngAsProvBot, 12, sngEdgeCoverBot, sngDe1, sngPu, sngVu, sngMomMaxSTR, "Floor")
                    strResult &= MyDesignCheckShear.strReport
                    dblPhiVn1 = MyDesignCheckShear.dblCapacity
                    If Not MyDesignCheckShear.bIsDesignAdequate Then
                        strLogShear = MyDesignCheckShear.strNonCompliantLog
                    End If
                    strResult &= "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbNewLine
                    'Use minimum bottom bar moment to determine flexural tension crack, but be sure to use positive value
                    MyDesignCheckShear = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, sngAsProvTop, 12, sngEdgeCoverTop, sngDe2, sngPu, sngVu, Abs(sngMomMinSTR), "Floor")
                    strResult &= MyDesignCheckShear.strReport
                    If dblPhiVn1 < MyDesignCheckShear.dblCapacity Then
                        MyDesignCheckShear.dblCapacity = dblPhiVn1
                        MyDesignCheckShear.strNonCompliantLog = strLogShear
                    End If
                    'Use lowest capacity
                    strResult &= "--> Controlling shear capacity." & vbNewLine
                End If
                If sngVu <= MyDesignCheckShear.dblCapacity Then
                    strResult &= "Vu = " & sngVu.ToString("0.00") & " kip <= PhiVn = " & MyDesignCheckShear.dblCapacity.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "<< Shear capacity of floor is adequate.  Demand-Capacity Ratio = " & (sngVu / MyDesignCheckShear.dblCapacity).ToString("0.000") & " >>" & vbNewLine & vbNewLine
                Else
                    strResult &= "Vu = " & sngVu.ToString("0.00") & " kip > PhiVn = " & MyDesignCheckShear.dblCapacity.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "<< Design shear EXCEEDS shear capacity of floor.  Demand-Capacity Ratio = " & (sngVu / MyDesignCheckShear.dblCapacity).ToString("0.000") & " >>" & vbNewLine & vbNewLine
                    strLogNonCompliant &= "*** Shear in Floor Near Exterior Wall ***" & vbNewLine
                    strLogNonCompliant &= "Insufficient shear capacity.  Demand-Capacity Ratio = " & (sngVu / MyDesignCheckShear.dblCapacity).ToString("0.000") & vbNewLine & vbNewLine
                    blnIsDesignAdequate = False
                End If
                'Shear Capacity Left of Interior Wall
                strResult &= "*** Check Shear Capacity of Floor Left of Interior Wall ***" & vbNewLine & vbNewLine
                ' Left-of-wall shear repeats the two-cell steps on member 7. Note that iNoOfCells
                ' * 2 + 1 now resolves to 7.
                sngEdgeCoverBot = MyGeometry.dblFloorThick - MyConcreteCover.dblEdgeClBottomOfFloor - 0.5 * MyReinfTable.m7.dblDiameter
                sngDeBot = Max(sngEdgeCoverBot - (MyReinfTable.m6.dblAsProv + MyReinfTable.m7.dblAsProv) * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Max(0.9 * sngEdgeCoverBot, 0.72 * sngDepth))
                'Find critical Nose distance for shear
                sngLoc = StdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, sngDepth, sngDeBot, "Floor - Lt Int Wall - Shear")
                ' The shear is signed here as well, as in the two-cell interior check.
                sngVu = StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, Floor(sngLoc * 10), 1, 1), MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, Ceiling(sngLoc * 10), 1, 1))
                sngMomMinSTR = StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, Floor(sngLoc * 10), 2, 0), MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, Ceiling(sngLoc * 10), 2, 0))
                sngMomMaxSTR = StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, Floor(sngLoc * 10), 2, 1), MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, Ceiling(sngLoc * 10), 2, 1))
                'Calculate devlopment length of bottom and top bars; if (+) moment is required at the location, full capacity of full-length bars; if (+) moment not required, interpolate from half capacity to capacity of bars at a certain stirrup spacing away
                sngLocEnd = 1 - MyReinfTable.m7.iEndDim / MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1)
                sngLocStartBot = sngLocEnd + ConcreteDesign.GetDevelopmentLength(MyReinfTable.m7.iBarSize, MyReinfTable.m7.dblSpacing / 2, MyConcreteCover.dblEdgeClBottomOfFloor, MyConcreteCover.dblEdgeClBottomOfFloor + MyReinfTable.m7.dblDiameter / 2, MyMaterials) / MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1)
                If sngLoc >= sngLocStartBot Then
                    'Use full capacity for bottom bars
                    sngAsProvBot = MyReinfTable.m7.dblAsProv + MyReinfTable.m6.dblAsProv
                ElseIf sngLoc >= sngLocEnd Then
                    'Interpolate between half and full capacity
                    sngAsProvBot = StdFun.Interpolate(sngLoc, sngLocEnd, sngLocStartBot, 0, MyReinfTable.m7.dblAsProv) + MyReinfTable.m6.dblAsProv
                Else
                    'Use capacity of bars that DO NOT terminate at end of wall
                    sngAsProvBot = MyReinfTable.m6.dblAsProv
                End If
                'Top bars are all full length
                sngAsProvTop = MyReinfTable.m1.dblAsProv
                'If both Mu min and Mu max are (+), design section for bottom bar shear and flexural tension.  Top bars resist negative moment and do not provide additional capacity for shear on this section
                If sngMomMinSTR >= 0 And sngMomMaxSTR >= 0 Then
                    strResult &= "--> Critical section is at " & sngLoc.ToString("0.000") & " point." & vbNewLine
                    strResult &= "Vu = " & sngVu.ToString("0.00") & " kip, Mu (min) = " & sngMomMinSTR.ToString("0.0") & " in-kip, Mu (max) = " & sngMomMaxSTR.ToString("0.0") & " in-kip" & vbNewLine
                    strResult &= "Pu (max) = " & sngPu.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "Flexural tension will occur in bottom transverse reinforcing only." & vbNewLine & vbNewLine
                    strResult &= "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbNewLine
                    MyDesignCheckShear = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, sngAsProvBot, 12, sngEdgeCoverBot, sngDeBot, sngPu, sngVu, sngMomMaxSTR, "Floor")
                    strResult &= MyDesignCheckShear.strReport
                ElseIf sngMomMinSTR < 0 And sngMomMaxSTR < 0 Then
                    strResult &= "--> Critical section is at " & sngLoc.ToString("0.000") & " point." & vbNewLine
                    strResult &= "Vu = " & sngVu.ToString("0.00") & " kip, Mu (min) = " & sngMomMinSTR.ToString("0.0") & " in-kip, Mu (max) = " & sngMomMaxSTR.ToString("0.0") & " in-kip" & vbNewLine
                    strResult &= "Pu (max) = " & sngPu.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "Flexural tension will occur in top transverse reinforcing only." & vbNewLine & vbNewLine
                    strResult &= "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbNewLine
                    MyDesignCheckShear = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, sngAsProvTop, 12, sngEdgeCoverTop, sngDe2, sngPu, sngVu, Abs(sngMomMinSTR), "Floor")
                    strResult &= MyDesignCheckShear.strReport
                Else
                    strResult &= "--> Critical section is at " & sngLoc.ToString("0.000") & " point." & vbNewLine
                    strResult &= "Vu = " & sngVu.ToString("0.00") & " kip, Mu (min) = " & sngMomMinSTR.ToString("0.0") & " in-kip, Mu (max) = " & sngMomMaxSTR.ToString("0.0") & " in-kip" & vbNewLine
                    strResult &= "Pu (max) = " & sngPu.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "Flexural tension will occur in both top and bottom transverse reinforcing." & vbNewLine & vbNewLine
                    strResult &= "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbNewLine
                    MyDesignCheckShear = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, sngAsProvBot, 12, sngEdgeCoverBot, sngDeBot, sngPu, sngVu, sngMomMaxSTR, "Floor")
                    strResult &= MyDesignCheckShear.strReport
                    dblPhiVn1 = MyDesignCheckShear.dblCapacity
                    If Not MyDesignCheckShear.bIsDesignAdequate Then
                        strLogShear = MyDesignCheckShear.strNonCompliantLog
                    End If
                    strResult &= "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbNewLine
                    'Use minimum bottom bar moment to determine flexural tension crack, but be sure to use positive value
                    MyDesignCheckShear = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, sngAsProvTop, 12, sngEdgeCoverTop, sngDe2, sngPu, sngVu, Abs(sngMomMinSTR), "Floor")
                    strResult &= MyDesignCheckShear.strReport
                    If dblPhiVn1 < MyDesignCheckShear.dblCapacity Then
                        MyDesignCheckShear.dblCapacity = dblPhiVn1
                        MyDesignCheckShear.strNonCompliantLog = strLogShear
                    End If
                    'Use lowest capacity
                    strResult &= "--> Controlling shear capacity." & vbNewLine
                End If
                If sngVu <= MyDesignCheckShear.dblCapacity Then
                    strResult &= "Vu = " & sngVu.ToString("0.00") & " kip <= PhiVn = " & MyDesignCheckShear.dblCapacity.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "<< Shear capacity of floor is adequate.  Demand-Capacity Ratio = " & (sngVu / MyDesignCheckShear.dblCapacity).ToString("0.000") & " >>" & vbNewLine & vbNewLine
                Else
                    strResult &= "Vu = " & sngVu.ToString("0.00") & " kip > PhiVn = " & MyDesignCheckShear.dblCapacity.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "<< Design shear EXCEEDS shear capacity of floor.  Demand-Capacity Ratio = " & (sngVu / MyDesignCheckShear.dblCapacity).ToString("0.000") & " >>" & vbNewLine & vbNewLine
                    ' This failure is labelled left of the interior wall, separately from the
                    ' right-side check that follows.
                    strLogNonCompliant &= "*** Shear in Floor Left of Interior Wall ***" & vbNewLine
                    strLogNonCompliant &= "Insufficient shear capacity.  Demand-Capacity Ratio = " & (sngVu / MyDesignCheckShear.dblCapacity).ToString("0.000") & vbNewLine & vbNewLine
                    blnIsDesignAdequate = False
                End If
                'Shear Capacity Right of Interior Wall
                strResult &= "*** Check Shear Capacity of Floor Right of Interior Wall ***" & vbNewLine & vbNewLine
                'Find critical Nose distance for shear
                sngLoc = StdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, sngDepth, sngDeBot, "Floor - Rt Int Wall - Shear")
                'Find shear and moments strength to right of wall
                sngVuSym = Abs(StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 2, Floor(sngLoc * 10), 1, 0), MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 2, Ceiling(sngLoc * 10), 1, 0)))
                sngMomMinSTRSym = StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 2, Floor(sngLoc * 10), 2, 0), MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 2, Ceiling(sngLoc * 10), 2, 0))
                sngMomMaxSTRSym = StdFun.Interpolate(sngLoc, Floor(sngLoc * 10) / 10, Ceiling(sngLoc * 10) / 10, MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 2, Floor(sngLoc * 10), 2, 1), MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 2, Ceiling(sngLoc * 10), 2, 1))
                'sngPuSym is symmetrical with sngPu because both spans are symmetric..PuSym is located in the right span so it is determined from the opposite side.
                sngPuSym = MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 2, 5, 0, 1)
                'Calculate devlopment length of bottom and top bars; if (+) moment is required at the location, full capacity of full-length bars; if (+) moment not required, interpolate from half capacity to capacity of bars at a certain stirrup spacing away
                sngLocEnd = (MyReinfTable.m7.iFullLength - MyReinfTable.m7.iEndDim) / MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 2)
                sngLocStartBot = sngLocEnd - ConcreteDesign.GetDevelopmentLength(MyReinfTable.m7.iBarSize, MyReinfTable.m7.dblSpacing / 2, MyConcreteCover.dblEdgeClBottomOfFloor, MyConcreteCover.dblEdgeClBottomOfFloor + MyReinfTable.m7.dblDiameter / 2, MyMaterials) / MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 2)
                ' So a point at 0.475 credits m6 plus half of m7, and past 0.55 only m6 counts.
                If sngLoc <= sngLocStartBot Then
                    'Use full capacity for bottom bars
                    sngAsProvBot = MyReinfTable.m7.dblAsProv + MyReinfTable.m6.dblAsProv
                ElseIf sngLoc <= sngLocEnd Then
                    'Interpolate between full capacity and capacity at end of wall
                    sngAsProvBot = StdFun.Interpolate(sngLoc, sngLocStartBot, sngLocEnd, MyReinfTable.m7.dblAsProv, 0) + MyReinfTable.m6.dblAsProv
                Else
                    'Use capacity of bars that DO NOT terminate at end of wall
                    sngAsProvBot = MyReinfTable.m6.dblAsProv
                End If
                'Top bars are all full length
                sngAsProvTop = MyReinfTable.m1.dblAsProv
                'If both Mu min and Mu max are (+), design section for bottom bar shear and flexural tension.  If both Mu min and Mu max are (-), design section for top bar shear and flexural tension.
                If sngMomMinSTRSym >= 0 And sngMomMaxSTRSym >= 0 Then
                    strResult &= "--> Critical section is at " & sngLoc.ToString("0.000") & " point." & vbNewLine
                    strResult &= "Vu = " & sngVuSym.ToString("0.00") & " kip, Mu (min) = " & sngMomMinSTRSym.ToString("0.0") & " in-kip, Mu (max) = " & sngMomMaxSTRSym.ToString("0.0") & " in-kip" & vbNewLine
                    strResult &= "Pu (max) = " & sngPuSym.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "Flexural tension will occur in bottom transverse reinforcing only." & vbNewLine & vbNewLine
                    strResult &= "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbNewLine
                    ' The right-side values sngPuSym, sngVuSym and the Sym moments replace the
                    ' left-side ones in all three branches.
                    MyDesignCheckShear = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, sngAsProvBot, 12, sngEdgeCoverBot, sngDeBot, sngPuSym, sngVuSym, sngMomMaxSTRSym, "Floor")
                    strResult &= MyDesignCheckShear.strReport
                ElseIf sngMomMinSTRSym < 0 And sngMomMaxSTRSym < 0 Then
                    strResult &= "--> Critical section is at " & sngLoc.ToString("0.000") & " point." & vbNewLine
                    strResult &= "Vu = " & sngVuSym.ToString("0.00") & " kip, Mu (min) = " & sngMomMinSTRSym.ToString("0.0") & " in-kip, Mu (max) = " & sngMomMaxSTRSym.ToString("0.0") & " in-kip" & vbNewLine
                    strResult &= "Pu (max) = " & sngPuSym.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "Flexural tension will occur in top transverse reinforcing only." & vbNewLine & vbNewLine
                    strResult &= "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbNewLine
                    MyDesignCheckShear = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, sngAsProvTop, 12, sngEdgeCoverTop, sngDe2, sngPuSym, sngVuSym, Abs(sngMomMinSTRSym), "Floor")
                    strResult &= MyDesignCheckShear.strReport
                Else
                    strResult &= "--> Critical section is at " & sngLoc.ToString("0.000") & " point." & vbNewLine
                    strResult &= "Vu = " & sngVuSym.ToString("0.00") & " kip, Mu (min) = " & sngMomMinSTRSym.ToString("0.0") & " in-kip, Mu (max) = " & sngMomMaxSTRSym.ToString("0.0") & " in-kip" & vbNewLine
                    strResult &= "Pu (max) = " & sngPuSym.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "Flexural tension will occur in both top and bottom transverse reinforcing." & vbNewLine & vbNewLine
                    strResult &= "--> Shear capacity related to bottom transverse reinforcing in flexural tension." & vbNewLine
                    MyDesignCheckShear = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, sngAsProvBot, 12, sngEdgeCoverBot, sngDeBot, sngPuSym, sngVuSym, sngMomMaxSTRSym, "Floor")
                    strResult &= MyDesignCheckShear.strReport
                    dblPhiVn1 = MyDesignCheckShear.dblCapacity
                    If Not MyDesignCheckShear.bIsDesignAdequate Then
                        strLogShear = MyDesignCheckShear.strNonCompliantLog
                    End If
                    strResult &= "--> Shear capacity related to top transverse reinforcing in flexural tension." & vbNewLine
                    MyDesignCheckShear = GetShearDesignCheck(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, sngAsProvTop, 12, sngEdgeCoverTop, sngDe2, sngPuSym, sngVuSym, Abs(sngMomMinSTRSym), "Floor")
                    strResult &= MyDesignCheckShear.strReport
                    If dblPhiVn1 < MyDesignCheckShear.dblCapacity Then
                        MyDesignCheckShear.dblCapacity = dblPhiVn1
                        MyDesignCheckShear.strNonCompliantLog = strLogShear
                    End If
                    'Use lowest capacity
                    strResult &= "--> Controlling shear capacity." & vbNewLine
                End If
                ' The comparison uses sngVuSym, the absolute right-side shear.
                If sngVuSym <= MyDesignCheckShear.dblCapacity Then
                    strResult &= "Vu = " & sngVuSym.ToString("0.00") & " kip <= PhiVn = " & MyDesignCheckShear.dblCapacity.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "<< Shear capacity of floor is adequate.  Demand-Capacity Ratio = " & (sngVuSym / MyDesignCheckShear.dblCapacity).ToString("0.000") & " >>" & vbNewLine & vbNewLine
                Else
                    strResult &= "Vu = " & sngVuSym.ToString("0.00") & " kip > PhiVn = " & MyDesignCheckShear.dblCapacity.ToString("0.00") & " kip" & vbNewLine
                    strResult &= "<< Design shear EXCEEDS shear capacity of floor.  Demand-Capacity Ratio = " & (sngVuSym / MyDesignCheckShear.dblCapacity).ToString("0.000") & " >>" & vbNewLine & vbNewLine
                    strLogNonCompliant &= "*** Shear in Floor Right of Interior Wall ***" & vbNewLine
                    strLogNonCompliant &= "Insufficient shear capacity.  Demand-Capacity Ratio = " & (sngVuSym / MyDesignCheckShear.dblCapacity).ToString("0.000") & vbNewLine & vbNewLine
                    blnIsDesignAdequate = False
                End If
        End Select

        'Check Floor Reinforcing Dimensions
        strResult &= "*** Check Floor Reinforcing Dimensions ***" & vbNewLine & vbNewLine

        'm1-Floor, Top Transverse - Bar returns negative moments
        strResult &= "--> m1 - Floor, Top Trans." & vbNewLine
        ' The required m1 length spans every cell and interior wall, plus at each end the exterior
        ' wall and floor extension less the end clearance. For one cell with span 120, wall 12,
        ' extension 6 and clearance 2: 120 + (12 + 6 - 2) × 2 = 152 in.
        Select Case MyGeometry.iNoOfCells
            Case 1 : intLenTrans = Floor(MyGeometry.dblCellSpan + (MyGeometry.dblExtWallThick + MyGeometry.dblFloorExtension - MyConcreteCover.dblEndClTransvBar) * 2)
            Case 2 : intLenTrans = Floor(MyGeometry.dblCellSpan * 2 + MyGeometry.dblIntWallThick + (MyGeometry.dblExtWallThick + MyGeometry.dblFloorExtension - MyConcreteCover.dblEndClTransvBar) * 2)
            Case 3 : intLenTrans = Floor(MyGeometry.dblCellSpan * 3 + MyGeometry.dblIntWallThick * 2 + (MyGeometry.dblExtWallThick + MyGeometry.dblFloorExtension - MyConcreteCover.dblEndClTransvBar) * 2)
        End Select
        ' m1 must match exactly: a longer or a shorter bar both fail, unlike m2, m3 and m7, which
        ' only need enough length. Floor truncates, so 152.9 requires 152.
        If intLenTrans = MyReinfTable.m1.iFullLength Then
            ' ConvertInchsToFeetInches only formats the lengths for the report. The comparison
            ' uses whole inches.
            strResult &= "Required Length = " & StdFun.ConvertInchsToFeetInches(intLenTrans) & " = Provided Length = " & StdFun.ConvertInchsToFeetInches(MyReinfTable.m1.iFullLength) & vbNewLine
            strResult &= "<< Provided length is correct. >>" & vbNewLine & vbNewLine
        ElseIf intLenTrans < MyReinfTable.m1.iFullLength Then
            strResult &= "Required Length = " & StdFun.ConvertInchsToFeetInches(intLenTrans) & " < Provided Length = " & StdFun.ConvertInchsToFeetInches(MyReinfTable.m1.iFullLength) & vbNewLine
            strResult &= "<< Provided length is too long. >>" & vbNewLine & vbNewLine
            strLogDim &= "m1 is too long.  Required Length = " & StdFun.ConvertInchsToFeetInches(intLenTrans) & vbNewLine
            blnIsDesignAdequate = False
        Else
            strResult &= "Required Length = " & StdFun.ConvertInchsToFeetInches(intLenTrans) & " > Provided Length = " & StdFun.ConvertInchsToFeetInches(MyReinfTable.m1.iFullLength) & vbNewLine
            strResult &= "<< Provided length is too short. >>" & vbNewLine & vbNewLine
            strLogDim &= "m1 is too short.  Required Length = " & StdFun.ConvertInchsToFeetInches(intLenTrans) & vbNewLine
            blnIsDesignAdequate = False
        End If

        'm2-Floor, Top Transverse
        Select Case MyGeometry.iNoOfCells
            ' For two and three cells, the m2 length comes from where the demand on the floor
            ' member first exceeds m1's capacity alone, scanning inward from each end.
            Case 2, 3
                ' The moment capacity of m1 alone over a 12 in. strip. sngPhiMn1, sngAsMin and
                ' sngDe set in this block are reused by the m3 block for three cells.
                sngPhiMn1 = ConcreteDesign.GetMomentCapacity(MyReinfTable.m1.dblAsProv, MyReinfTable.m1.dbl_de, 12, MyResistFactors, MyMaterials)
                ' 0.24 times the square root of f'c; for example, f'c = 4 gives 0.48.
                sngModRup = 0.24 * Sqrt(MyMaterials.dblConcCompStr)
                ' For example, k = 0.67, depth 12 and f'c = 4 give 1.6 × 0.67 × 2 × 144 × 0.48 =
                ' 148.2. This moment threshold is compared against envelope moments below.
                sngAsMin = 1.6 * k * (1 / 6) * 12 * sngDepth ^ 2 * sngModRup            'Coefficient of 1.6 makes ACI minimum reinforcing 85% of As required for 1.2 Mcr
                'Find longit rebar check using Mu on the right hand side of the wall
                'Loop through moments from left to right and find location where phiMn < 4/3 Mu
                i = 0
                ' Demand at station i is Max(M, Min(4/3 M, sngAsMin)), with M the negated entry-0
                ' moment. M = 60 with a threshold of 148 gives max(60, 80) = 80, and M = 200 gives
                ' max(200, 148) = 200. The loop stops at the first station whose demand exceeds
                ' sngPhiMn1, or at station 5 regardless.
                Do Until Max(-MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, i, 2, 0), Min(4 / 3 * -MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, i, 2, 0), sngAsMin)) > sngPhiMn1 Or i = 5
                    ' The condition is tested before each increment, so i stays 0 when station 0
                    ' already exceeds capacity, which gives a length of 0. Otherwise the crossing
                    ' is interpolated between stations i - 1 and i and divided by 10; for example,
                    ' 2.4 becomes 0.24. Stations 4 and 5 are still used when the loop stopped at 5
                    ' without a crossing.
                    i += 1                                  'This is approximately where the longit rebar check location will be, unless the moment envelope does not drop down that far
                Loop
                'Did we find this point?
                If i = 0 Then
                    'Not found..i.e. the negative bending is terminated only within the cell
                    sngLenLongit = 0
                Else
                    'Interpolate along the moment envelope to find out where the longit rebar check occurs
                    sngLenLongit = StdFun.Interpolate(sngPhiMn1, Max(-MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, i - 1, 2, 0), Min(4 / 3 * -MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, i - 1, 2, 0), sngAsMin)), Max(-MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, i, 2, 0), Min(4 / 3 * -MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, i, 2, 0), sngAsMin)), i - 1, i) / 10
                End If
                ' The effective shear depth of m1 uses the same d - a/2 rule as the shear checks.
                ' GetLongitReinfCheck uses it for both the m2 and m3 points.
                sngDe = Max(MyReinfTable.m1.dbl_de - MyReinfTable.m1.dblAsProv * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Max(0.9 * MyReinfTable.m1.dbl_de, 0.72 * sngDepth))
                'Longit Rebar Check at Right of Wall of Wall
                sngLenLongit = Min(sngLenLongit, ConcreteDesign.GetLongitReinfCheck(MyResistFactors, MyMaterials, MySectionForces, MyVehicleList, sngLenLongit, MyReinfTable.m1.dblAsProv, sngDe, MyGeometry.iNoOfCells * 2 + 1))
                'Find longit rebar check using Mu on the left hand side of the wall
                i = 0
                'Loop through moments from right to left and find location where phiMn < Mu
                Do Until Max(-MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, 10 - i, 2, 0), Min(4 / 3 * -MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, 10 - i, 2, 0), sngAsMin)) > sngPhiMn1 Or i = 5
                    ' The same scan runs from station 10 downward as 10 - i. Here i = 0 means
                    ' station 10 already exceeds capacity and gives a right-hand point of 1. The
                    ' GetLongitReinfCheck result is combined with Max, which can only move this
                    ' point further along the member, whereas the first point was combined with
                    ' Min.
                    i += 1
                Loop
                'Did we find this point?
                If i = 0 Then
                    'Not found
                    sngLenLongitRight = 1
                Else
                    'Interpolate along the moment envelope to find out where the longit rebar check occurs
                    sngLenLongitRight = StdFun.Interpolate(sngPhiMn1, Max(-MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, 10 - i + 1, 2, 0), Min(4 / 3 * -MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, 10 - i + 1, 2, 0), sngAsMin)), Max(-MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, 10 - i, 2, 0), Min(4 / 3 * -MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, 10 - i, 2, 0), sngAsMin)), 10 - i + 1, 10 - i) / 10
                End If
                'Longit Rebar Check at Right of Wall of Wall
                sngLenLongitRight = Max(sngLenLongitRight, ConcreteDesign.GetLongitReinfCheck(MyResistFactors, MyMaterials, MySectionForces, MyVehicleList, sngLenLongitRight, MyReinfTable.m1.dblAsProv, sngDe, MyGeometry.iNoOfCells * 2 + 1))
                ' The X dimension for m2 is the largest of m2's effective depth, 15 bar diameters
                ' and span / 20. For example, de 9, a 0.75 in. bar (11.25) and span 120 (6) give
                ' 11.25.
                sngXDim = Max(Max(MyReinfTable.m2.dbl_de, 15 * ConcreteDesign.BarDiameter(MyReinfTable.m2.iBarSize)), MyGeometry.dblCellSpan / 20)
                'Z Dimension varies with critical location at toe of footing (or start of nose if no footing) - this percentage is off the envelope quantity that we solved for very early in calc
                If MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, 4, 2, 0) < Min(MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, 5, 2, 0), MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, 6, 2, 0)) Then
                    ' Picks the station among 4, 5 and 6 with the most negative entry-0 moment:
                    ' station 4 lowest gives 0.4, station 6 below station 5 gives 0.6, otherwise
                    ' 0.5. For example, -50, -40, -45 give 0.4 and -40, -45, -50 give 0.6. Ties
                    ' fall to the later branches.
                    sngZPercent = 0.4
                ElseIf MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, 6, 2, 0) < MySectionForces.dblSecForcesStr(MyGeometry.iNoOfCells * 2 + 1, 5, 2, 0) Then
                    sngZPercent = 0.6
                Else
                    sngZPercent = 0.5
                End If
                'End dimension determined by control dictated by geometric constraint of wall
                intLenEnd = Max(0, Floor(MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1) - Max(MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1) * sngLenLongitRight + sngXDim, MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1) * sngZPercent + ConcreteDesign.GetDevelopmentLength(MyReinfTable.m2.iBarSize, MyReinfTable.m2.dblSpacing / 2, MyGeometry.dblFloorThick - MyConcreteCover.dblEdgeClTopOfFloor - ConcreteDesign.BarDiameter(MyReinfTable.m2.iBarSize), MyConcreteCover.dblEdgeClTopOfFloor + ConcreteDesign.BarDiameter(MyReinfTable.m2.iBarSize) / 2, MyMaterials))))
                'Length determined by theoretical Inflection point OR end dimension, whichever is less
                intLenTrans = Min(Ceiling(MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1) - MyReinfTable.m2.iEndDim - Max(MyConcreteCover.dblEndClTransvBar - 0.5 * MyGeometry.dblExtWallThick, Min(MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1) * sngLenLongit - sngXDim, MyStructAnalysis.dblMembLength(MyGeometry.iNoOfCells * 2 + 1) * sngZPercent - ConcreteDesign.GetDevelopmentLength(MyReinfTable.m2.iBarSize, MyReinfTable.m2.dblSpacing / 2, MyGeometry.dblFloorThick - MyConcreteCover.dblEdgeClTopOfFloor - ConcreteDesign.BarDiameter(MyReinfTable.m2.iBarSize), MyConcreteCover.dblEdgeClTopOfFloor + ConcreteDesign.BarDiameter(MyReinfTable.m2.iBarSize) / 2, MyMaterials)))), Floor(MyGeometry.dblExtWallThick + MyGeometry.dblFloorExtension + MyGeometry.dblCellSpan + 0.5 * MyGeometry.dblIntWallThick - MyConcreteCover.dblEndClTransvBar - intLenEnd))
                strResult &= "--> m2 - Floor, Top Trans." & vbNewLine
                'Error Checks
                If intLenTrans <= MyReinfTable.m2.iFullLength Then
                    ' m2 only needs to be at least the required length; a longer bar passes.
                    strResult &= "Required Length = " & StdFun.ConvertInchsToFeetInches(intLenTrans) & " <= Provided Length = " & StdFun.ConvertInchsToFeetInches(MyReinfTable.m2.iFullLength) & vbNewLine
                    strResult &= "<< Provided length is adequate. >>" & vbNewLine & vbNewLine
                Else
                    strResult &= "Required Length = " & StdFun.ConvertInchsToFeetInches(intLenTrans) & " > Provided Length = " & StdFun.ConvertInchsToFeetInches(MyReinfTable.m2.iFullLength) & vbNewLine
                    strResult &= "<< Provided length is too short. >>" & vbNewLine & vbNewLine
                    strLogDim &= "m2 is too short.  Required Length = " & StdFun.ConvertInchsToFeetInches(intLenTrans) & vbNewLine
                    blnIsDesignAdequate = False
                End If
                ' The end-dimension test runs the other way: the provided m2.iEndDim must not
                ' exceed the required intLenEnd. For example, 15 required with 12 provided passes,
                ' while 18 provided fails.
                If intLenEnd >= MyReinfTable.m2.iEndDim Then
                    strResult &= "Required End Dimension = " & StdFun.ConvertInchsToFeetInches(intLenEnd) & " >= Provided End Dimension = " & StdFun.ConvertInchsToFeetInches(MyReinfTable.m2.iEndDim) & vbNewLine
                    strResult &= "<< Provided end dimension is adequate. >>" & vbNewLine & vbNewLine
                Else
                    strResult &= "Required End Dimension = " & StdFun.ConvertInchsToFeetInches(intLenEnd) & " < Provided End Dimension = " & StdFun.ConvertInchsToFeetInches(MyReinfTable.m2.iEndDim) & vbNewLine
                    strResult &= "<< Provided end dimension is too long. >>" & vbNewLine & vbNewLine
                    ' The log names the same quantity X for two cells and W for three cells.
                    Select Case MyGeometry.iNoOfCells
                        Case 2 : strLogDim &= "X dimension is too long.  Required X Dimension = " & StdFun.ConvertInchsToFeetInches(intLenEnd) & vbNewLine
                        Case 3 : strLogDim &= "W dimension is too long.  Required W Dimension = " & StdFun.ConvertInchsToFeetInches(intLenEnd) & vbNewLine
                    End Select
                    blnIsDesignAdequate = False
                End If
        End Select

        'm3 - Floor, Top Transverse - only consider moment over the interior wall
        Select Case MyGeometry.iNoOfCells
            ' Depends on sngPhiMn1, sngAsMin and sngDe from the m2 block, which also runs for
            ' three cells, so m3 is measured against m1's capacity alone.
            Case 3
                'Find longit rebar check using Mu
                'Loop through moments from left to right and find location where phiMn < Mu
                i = 0
                ' Scans member 8 from station 0 upward with the same demand rule. An exceedance at
                ' station 0 gives a zero point, and the loop also ends at station 5.
                Do Until Max(-MySectionForces.dblSecForcesStr(8, i, 2, 0), Min(4 / 3 * -MySectionForces.dblSecForcesStr(8, i, 2, 0), sngAsMin)) > sngPhiMn1 Or i = 5
                    i += 1
                Loop
                'Did we find this point?
                If i = 0 Then
                    'Not found
                    sngLenLongit = 0
                Else
                    'Interpolate along the moment envelope to find out where the longit rebar check occurs
                    sngLenLongit = StdFun.Interpolate(sngPhiMn1, Max(-MySectionForces.dblSecForcesStr(8, i - 1, 2, 0), Min(4 / 3 * -MySectionForces.dblSecForcesStr(8, i - 1, 2, 0), sngAsMin)), Max(-MySectionForces.dblSecForcesStr(8, i, 2, 0), Min(4 / 3 * -MySectionForces.dblSecForcesStr(8, i, 2, 0), sngAsMin)), i - 1, i) / 10
                End If
                'Longit Rebar Check
                sngLenLongit = Min(sngLenLongit, ConcreteDesign.GetLongitReinfCheck(MyResistFactors, MyMaterials, MySectionForces, MyVehicleList, sngLenLongit, MyReinfTable.m1.dblAsProv, sngDe, 8))
                ' The X dimension for m3 uses m3's own effective depth and bar size with the same
                ' 15-diameter and span / 20 rule as for m2.
                sngXDim = Max(Max(MyReinfTable.m3.dbl_de, 15 * ConcreteDesign.BarDiameter(MyReinfTable.m3.iBarSize)), MyGeometry.dblCellSpan / 20)
                'Z Dimension varies with critical location at toe of footing (or start of nose if no footing) - this percentage is off the envelope quantity that we solved for very early in calc
                sngZPercent = 0.5
                ' The required m3 end dimension is the smaller of (left point × L8 - X) and (half
                ' of L8 - m3 development), floored and clamped at 0. For example, L8 = 132, point
                ' 0.3 and X 11.25 give 28.35, and 66 - 24 = 42, so the result is 28.
                intLenEnd = Max(0, Floor(Min(MyStructAnalysis.dblMembLength(8) * sngLenLongit - sngXDim, MyStructAnalysis.dblMembLength(8) * sngZPercent - ConcreteDesign.GetDevelopmentLength(MyReinfTable.m3.iBarSize, MyReinfTable.m3.dblSpacing / 2, MyGeometry.dblFloorThick - MyConcreteCover.dblEdgeClTopOfFloor - ConcreteDesign.BarDiameter(MyReinfTable.m3.iBarSize), MyConcreteCover.dblEdgeClTopOfFloor + ConcreteDesign.BarDiameter(MyReinfTable.m3.iBarSize) / 2, MyMaterials))))
                ' The bar is laid symmetric over member 8, so its length is L8 less two end
                ' dimensions: 132 - 2 × 28 = 76. Math.Round rounds halves to even, so 76.5 gives
                ' 76.
                intLenTrans = Round(MyStructAnalysis.dblMembLength(8) - 2 * intLenEnd)
                strResult &= "--> m3 - Floor, Top Trans." & vbNewLine
                'Error Checks
                If intLenTrans <= MyReinfTable.m3.iFullLength Then
                    strResult &= "Required Length = " & StdFun.ConvertInchsToFeetInches(intLenTrans) & " <= Provided Length = " & StdFun.ConvertInchsToFeetInches(MyReinfTable.m3.iFullLength) & vbNewLine
                    strResult &= "<< Provided length is adequate. >>" & vbNewLine & vbNewLine
                Else
                    strResult &= "Required Length = " & StdFun.ConvertInchsToFeetInches(intLenTrans) & " > Provided Length = " & StdFun.ConvertInchsToFeetInches(MyReinfTable.m3.iFullLength) & vbNewLine
                    strResult &= "<< Provided length is too short. >>" & vbNewLine & vbNewLine
                    strLogDim &= "m3 is too short.  Required Length = " & StdFun.ConvertInchsToFeetInches(intLenTrans) & vbNewLine
                    blnIsDesignAdequate = False
                End If
                ' As for m2, the provided m3 end dimension must not exceed the required one.
                If intLenEnd >= MyReinfTable.m3.iEndDim Then
                    strResult &= "Required End Dimension = " & StdFun.ConvertInchsToFeetInches(intLenEnd) & " >= Provided End Dimension = " & StdFun.ConvertInchsToFeetInches(MyReinfTable.m3.iEndDim) & vbNewLine
                    strResult &= "<< Provided end dimension is adequate. >>" & vbNewLine & vbNewLine
                Else
                    strResult &= "Required End Dimension = " & StdFun.ConvertInchsToFeetInches(intLenEnd) & " < Provided End Dimension = " & StdFun.ConvertInchsToFeetInches(MyReinfTable.m3.iEndDim) & vbNewLine
                    strResult &= "<< Provided end dimension is too long. >>" & vbNewLine & vbNewLine
                    ' For three cells, an m3 end failure is logged as an X dimension, while the m2
                    ' one is logged as W.
                    strLogDim &= "X dimension is too long.  Required X Dimension = " & StdFun.ConvertInchsToFeetInches(intLenEnd) & vbNewLine
                    blnIsDesignAdequate = False
                End If
            Case Else
                'No m3
        End Select

        'm6 - Floor, Bottom Transverse
        Select Case MyGeometry.iNoOfCells
            Case 1
                'No m6
            Case 2, 3
                ' The same rule as for m1, generalised by cell count. For two cells with span 120,
                ' interior wall 10, exterior wall 12, extension 6 and clearance 2: 240 + 10 + 32 =
                ' 282 in.
                intLenTrans = Floor(MyGeometry.dblCellSpan * MyGeometry.iNoOfCells + MyGeometry.dblIntWallThick * (MyGeometry.iNoOfCells - 1) + (MyGeometry.dblExtWallThick + MyGeometry.dblFloorExtension - MyConcreteCover.dblEndClTransvBar) * 2)
                strResult &= "--> m6 - Floor, Bott. Trans." & vbNewLine
                'Error Checks
                If intLenTrans = MyReinfTable.m6.iFullLength Then
                    ' m6 must match exactly, like m1; being longer is reported as a failure too.
                    strResult &= "Required Length = " & StdFun.ConvertInchsToFeetInches(intLenTrans) & " = Provided Length = " & StdFun.ConvertInchsToFeetInches(MyReinfTable.m6.iFullLength) & vbNewLine
                    strResult &= "<< Provided length is correct. >>" & vbNewLine & vbNewLine
                ElseIf intLenTrans < MyReinfTable.m6.iFullLength Then
                    strResult &= "Required Length = " & StdFun.ConvertInchsToFeetInches(intLenTrans) & " < Provided Length = " & StdFun.ConvertInchsToFeetInches(MyReinfTable.m6.iFullLength) & vbNewLine
                    strResult &= "<< Provided length is too long. >>" & vbNewLine & vbNewLine
                    strLogDim &= "m6 is too long.  Required Length = " & StdFun.ConvertInchsToFeetInches(intLenTrans) & vbNewLine
                    blnIsDesignAdequate = False
                Else
                    strResult &= "Required Length = " & StdFun.ConvertInchsToFeetInches(intLenTrans) & " > Provided Length = " & StdFun.ConvertInchsToFeetInches(MyReinfTable.m6.iFullLength) & vbNewLine
                    strResult &= "<< Provided length is too short. >>" & vbNewLine & vbNewLine
                    strLogDim &= "m6 is too short.  Required Length = " & StdFun.ConvertInchsToFeetInches(intLenTrans) & vbNewLine
                    blnIsDesignAdequate = False
                End If
        End Select

        'm7-Floor, Bottom Transverse
        Select Case MyGeometry.iNoOfCells
            Case 1 'No m7
            Case 2, 3
                Select Case MyGeometry.iNoOfCells
                    Case 2
                        ' 0.5 doubles as the marker for no zero crossing found, so any
                        ' interpolated result of exactly 0.5 also takes the fallback branch.
                        sngLenLongitLeft = 0.5
                        ' Scans entry 1 of member 5's moment from station 9 down to 5 for the
                        ' first value at or below 0, then interpolates the zero crossing between
                        ' that station and the next one up. For example, -10 at station 8 and +30
                        ' at station 9 give 8.25, that is 0.825.
                        For i = 9 To 5 Step -1
                            If MySectionForces.dblSecForcesStr(5, i, 2, 1) <= 0 Then
                                sngLenLongitLeft = StdFun.Interpolate(0, MySectionForces.dblSecForcesStr(5, i, 2, 1), MySectionForces.dblSecForcesStr(5, i + 1, 2, 1), i, i + 1) / 10
                                Exit For        'End search for location; Longit Rebar Check has been found
                            End If
                        Next
                        If sngLenLongitLeft = 0.5 Then
                            ' With no crossing, the end dimension is half the span plus half the
                            ' interior wall plus 65% of m7's development length, rounded up.
                            intLenEndOut = Ceiling(0.5 * MyGeometry.dblCellSpan + 0.5 * MyGeometry.dblIntWallThick + 0.65 * ConcreteDesign.GetDevelopmentLength(MyReinfTable.m7.iBarSize, MyReinfTable.m7.dblSpacing / 2, MyConcreteCover.dblEdgeClBottomOfFloor, MyConcreteCover.dblEdgeClBottomOfFloor + MyReinfTable.m7.dblDiameter / 2, MyMaterials))
                        Else
                            'Else, use normal layout length control rule
                            sngXDim = Max(Max(MyReinfTable.m7.dbl_de, 12 * ConcreteDesign.BarDiameter(MyReinfTable.m7.iBarSize)), 0.0625 * MyGeometry.dblCellSpan)
                            ' The distance from the crossing to member 5's far end, plus X. For
                            ' example, L5 = 132, crossing 0.72 and X 8.25 give 36.96 + 8.25 =
                            ' 45.21, which rounds up to 46.
                            intLenEndOut = Ceiling(MyStructAnalysis.dblMembLength(5) * (1 - sngLenLongitLeft) + sngXDim)
                        End If
                        'Length controlled by greater of Layout or stress control of m-after bar length
                        intLenEndOut = Max(intLenEndOut, Ceiling(MyStructAnalysis.dblMembLength(5) * (1 - sngLocLeftOfWall) + ConcreteDesign.GetDevelopmentLength(MyReinfTable.m7.iBarSize, MyReinfTable.m7.dblSpacing / 2, MyConcreteCover.dblEdgeClBottomOfFloor, MyConcreteCover.dblEdgeClBottomOfFloor + MyReinfTable.m7.dblDiameter / 2, MyMaterials)))
                        ' For two cells the bar is taken as symmetric about the interior wall, so
                        ' its length is twice the end-side part: 92 in the example.
                        intLenTrans = 2 * intLenEndOut
                    Case 3
                        ' The three-cell left part uses the same rule on member 7, with the left
                        ' critical point saved from the three-cell flexure section.
                        sngLenLongitLeft = 0.5
                        For i = 9 To 5 Step -1
                            If MySectionForces.dblSecForcesStr(7, i, 2, 1) <= 0 Then
                                sngLenLongitLeft = StdFun.Interpolate(0, MySectionForces.dblSecForcesStr(7, i, 2, 1), MySectionForces.dblSecForcesStr(7, i + 1, 2, 1), i, i + 1) / 10
                                Exit For        'End search for location; Longit Rebar Check has been found
                            End If
                        Next
                        If sngLenLongitLeft = 0.5 Then
                            intLenEndOut = Ceiling(0.5 * MyGeometry.dblCellSpan + 0.5 * MyGeometry.dblIntWallThick + 0.65 * ConcreteDesign.GetDevelopmentLength(MyReinfTable.m7.iBarSize, MyReinfTable.m7.dblSpacing / 2, MyConcreteCover.dblEdgeClBottomOfFloor, MyConcreteCover.dblEdgeClBottomOfFloor + MyReinfTable.m7.dblDiameter / 2, MyMaterials))
                        Else
                            'Else, use normal layout length control rule
                            sngXDim = Max(Max(MyReinfTable.m7.dbl_de, 12 * ConcreteDesign.BarDiameter(MyReinfTable.m7.iBarSize)), 0.0625 * MyGeometry.dblCellSpan)
                            intLenEndOut = Ceiling(MyStructAnalysis.dblMembLength(7) * (1 - sngLenLongitLeft) + sngXDim)
                        End If
                        'Length controlled by greater of Layout or stress control of m-after bar length
                        intLenEndOut = Max(intLenEndOut, Ceiling(MyStructAnalysis.dblMembLength(7) * (1 - sngLocLeftOfWall) + ConcreteDesign.GetDevelopmentLength(MyReinfTable.m7.iBarSize, MyReinfTable.m7.dblSpacing / 2, MyConcreteCover.dblEdgeClBottomOfFloor, MyConcreteCover.dblEdgeClBottomOfFloor + MyReinfTable.m7.dblDiameter / 2, MyMaterials)))
                        ' The same 0.5 marker is used for the right side, on member 8.
                        sngLenLongitRight = 0.5
                        'Length controlled by right hand side of interior wall..Longit Rebar Check given as fraction of member length, right side of wall
                        For i = 1 To 5
                            ' Scans entry 1 of member 8's moment upward from station 1 for the
                            ' first value at or below 0, interpolating between stations i - 1 and
                            ' i. For example, +20 at station 2 and -20 at station 3 give 2.5, that
                            ' is 0.25.
                            If MySectionForces.dblSecForcesStr(8, i, 2, 1) <= 0 Then
                                sngLenLongitRight = StdFun.Interpolate(0, MySectionForces.dblSecForcesStr(8, i - 1, 2, 1), MySectionForces.dblSecForcesStr(8, i, 2, 1), i - 1, i) / 10
                                Exit For        'End search for location; Longit Rebar Check has been found
                            End If
                        Next
                        ' With no crossing, the right part is half the span, half the interior
                        ' wall and 65% of development, added to the left part.
                        If sngLenLongitRight = 0.5 Then
                            intLenTrans = intLenEndOut + Ceiling(0.5 * MyGeometry.dblCellSpan + 0.5 * MyGeometry.dblIntWallThick + 0.65 * ConcreteDesign.GetDevelopmentLength(MyReinfTable.m7.iBarSize, MyReinfTable.m7.dblSpacing / 2, MyConcreteCover.dblEdgeClBottomOfFloor, MyConcreteCover.dblEdgeClBottomOfFloor + MyReinfTable.m7.dblDiameter / 2, MyMaterials))
                        Else
                            'Else, use normal layout length control rule
                            sngXDim = Max(Max(MyReinfTable.m7.dbl_de, 12 * ConcreteDesign.BarDiameter(MyReinfTable.m7.iBarSize)), 0.0625 * MyGeometry.dblCellSpan)
                            ' Otherwise the right part is L8 × crossing + X, rounded up and added
                            ' to the left part. The larger of this and the right critical point's
                            ' distance plus full development is then kept, so the three-cell bar
                            ' need not be symmetric.
                            intLenTrans = intLenEndOut + Ceiling(MyStructAnalysis.dblMembLength(8) * sngLenLongitRight + sngXDim)
                        End If
                        'Length controlled by greater of Layout or stress control of m-after bar length
                        intLenTrans = Max(intLenTrans, intLenEndOut + Ceiling(MyStructAnalysis.dblMembLength(8) * sngLocRightOfWall + ConcreteDesign.GetDevelopmentLength(MyReinfTable.m7.iBarSize, MyReinfTable.m7.dblSpacing / 2, MyConcreteCover.dblEdgeClBottomOfFloor, MyConcreteCover.dblEdgeClBottomOfFloor + MyReinfTable.m7.dblDiameter / 2, MyMaterials)))
                End Select
                strResult &= "--> m7 - Floor, Bott Trans." & vbNewLine
                'Error Checks
                If intLenTrans <= MyReinfTable.m7.iFullLength Then
                    strResult &= "Required Length = " & StdFun.ConvertInchsToFeetInches(intLenTrans) & " <= Provided Length = " & StdFun.ConvertInchsToFeetInches(MyReinfTable.m7.iFullLength) & vbNewLine
                    strResult &= "<< Provided length is adequate. >>" & vbNewLine & vbNewLine
                Else
                    strResult &= "Required Length = " & StdFun.ConvertInchsToFeetInches(intLenTrans) & " > Provided Length = " & StdFun.ConvertInchsToFeetInches(MyReinfTable.m7.iFullLength) & vbNewLine
                    strResult &= "<< Provided length is too short. >>" & vbNewLine & vbNewLine
                    strLogDim &= "m7 is too short.  Required Length = " & StdFun.ConvertInchsToFeetInches(intLenTrans) & vbNewLine
                    blnIsDesignAdequate = False
                End If
                ' The provided m7 end dimension must be at least intLenEndOut, the opposite
                ' direction from the m2 and m3 end checks.
                If intLenEndOut <= MyReinfTable.m7.iEndDim Then
                    strResult &= "Required End Dimension = " & StdFun.ConvertInchsToFeetInches(intLenEndOut) & " <= Provided End Dimension = " & StdFun.ConvertInchsToFeetInches(MyReinfTable.m7.iEndDim) & vbNewLine
                    strResult &= "<< Provided end dimension is adequate. >>" & vbNewLine & vbNewLine
                Else
                    strResult &= "Required End Dimension = " & StdFun.ConvertInchsToFeetInches(intLenEndOut) & " > Provided End Dimension = " & StdFun.ConvertInchsToFeetInches(MyReinfTable.m7.iEndDim) & vbNewLine
                    strResult &= "<< Provided end dimension is too short. >>" & vbNewLine & vbNewLine
                    strLogDim &= "Z dimension is too short.  Required Z Dimension = " & StdFun.ConvertInchsToFeetInches(intLenEndOut) & vbNewLine
                    blnIsDesignAdequate = False
                End If
        End Select

        'f2-Floor, Bottom Longitudinal
        Select Case MyGeometry.iNoOfCells
            Case 1
                ' If the distance m2's leg reaches past the exterior wall (leg + cover - wall) is
                ' under half the span, bars are spread over that distance at up to 18 in. For
                ' example, 40 + 2 - 12 = 30 gives Ceiling(30 / 18) + 1 = 3 per side, 6 in total,
                ' at Floor(30 / 2) = 15 in.
                If MyReinfTable.m2.iHorizLegLength + MyConcreteCover.dblEdgeClTypical - MyGeometry.dblExtWallThick < MyGeometry.dblCellSpan / 2 Then
                    ' When the leg term is 0 or less, Ceiling gives 0 or less. The count per side
                    ' is then 1 or less, and the divisor n / 2 - 1 in the spacing is 0 or
                    ' negative.
                    intNumLongit = Round(2 * (Ceiling((MyReinfTable.m2.iHorizLegLength + MyConcreteCover.dblEdgeClTypical - MyGeometry.dblExtWallThick) / 18) + 1))
                    sngSpacingLongit = Floor((MyReinfTable.m2.iHorizLegLength + MyConcreteCover.dblEdgeClTypical - MyGeometry.dblExtWallThick) / (intNumLongit / 2 - 1))
                Else
                    ' Otherwise the bars cover half of (span - 18) on each side. For example, span
                    ' 120 gives 51 / 18, rounded up to 3, plus 1 = 4 per side, 8 bars in all, at
                    ' Ceiling(51 / 3) = 17 in.
                    intNumLongit = Round(2 * (Ceiling((MyGeometry.dblCellSpan - 18) / 2 / 18) + 1))
                    sngSpacingLongit = Ceiling((MyGeometry.dblCellSpan - 18) / 2 / (intNumLongit / 2 - 1))
                End If
            Case 2, 3
                ' IEEERemainder is 0 only when the span is an exact multiple of 18 in. For
                ' example, 144 gives 144 / 18 + 2 = 10 per cell, 20 for two cells, at Floor((144 -
                ' 24) / (10 - 3)) = 17 in.
                If IEEERemainder(MyGeometry.dblCellSpan, 18) = 0 Then
                    intNumLongit = Round(MyGeometry.iNoOfCells * (MyGeometry.dblCellSpan / 18 + 2))
                    sngSpacingLongit = Floor((MyGeometry.dblCellSpan - 18 - 6) / (intNumLongit / MyGeometry.iNoOfCells - 3))
                Else
                    ' Otherwise the count is (span - 36) / 18 rounded up, plus 3, per cell at a
                    ' fixed 18 in. For example, span 130 gives 94 / 18, rounded up to 6, plus 3 =
                    ' 9 per cell, 27 for three cells.
                    intNumLongit = Round(MyGeometry.iNoOfCells * (Ceiling((MyGeometry.dblCellSpan - 2 * 18) / 18) + 3))
                    sngSpacingLongit = 18
                End If
        End Select

        'Recommended longitudinal size
        intSizeLongit = 4
        strResult &= "--> f2 - Floor, Bottom Longit." & vbNewLine
        ' Bar size 4 is a fixed minimum: any provided size of 4 or larger passes.
        If intSizeLongit <= MyReinfTable.f2.iBarSize Then
            strResult &= "Recommended Size = " & intSizeLongit & " <= Provided Size = " & MyReinfTable.f2.iBarSize & vbNewLine
            strResult &= "<< Provided size is adequate. >>" & vbNewLine & vbNewLine
        Else
            strResult &= "Recommended Size = " & intSizeLongit & " > Provided Size = " & MyReinfTable.f2.iBarSize & vbNewLine
            strResult &= "<< Provided size is smaller than recommended. >>" & vbNewLine & vbNewLine
            strLogDim &= "f2 size is smaller than recommended.  Recommended size = " & intSizeLongit & vbNewLine
            blnIsDesignAdequate = False
        End If
        ' Spacing must equal the recommended value exactly. A Double spacing that differs in any
        ' digit fails, whether it is larger or smaller.
        If sngSpacingLongit = MyReinfTable.f2.dblSpacing Then
            strResult &= "Recommended Spacing = " & sngSpacingLongit & " in. = Provided Spacing = " & MyReinfTable.f2.dblSpacing & " in." & vbNewLine
            strResult &= "<< Provided spacing is adequate. >>" & vbNewLine & vbNewLine
        ElseIf sngSpacingLongit > MyReinfTable.f2.dblSpacing Then
            strResult &= "Recommended Spacing = " & sngSpacingLongit & " in. > Provided Spacing = " & MyReinfTable.f2.dblSpacing & " in." & vbNewLine
            strResult &= "<< Provided spacing is less than recommended. >>" & vbNewLine & vbNewLine
            strLogDim &= "f2 spacing is less than recommended.  Recommended spacing = " & sngSpacingLongit & " in." & vbNewLine
            blnIsDesignAdequate = False
        Else
            strResult &= "Recommended Spacing = " & sngSpacingLongit & " in. < Provided Spacing = " & MyReinfTable.f2.dblSpacing & " in." & vbNewLine
            strResult &= "<< Provided spacing is more than recommended. >>" & vbNewLine & vbNewLine
            strLogDim &= "f2 spacing is greater than recommended.  Recommended spacing = " & sngSpacingLongit & " in." & vbNewLine
            blnIsDesignAdequate = False
        End If
        ' The count must also match exactly; both more and fewer bars than recommended fail.
        If intNumLongit = MyReinfTable.f2.iNumber Then
            strResult &= "Recommended Number = " & intNumLongit & " = Provided Number = " & MyReinfTable.f2.iNumber & vbNewLine
            strResult &= "<< Provided number is adequate. >>" & vbNewLine & vbNewLine
        ElseIf intNumLongit > MyReinfTable.f2.iNumber Then
            strResult &= "Recommended Number = " & intNumLongit & " > Provided Number = " & MyReinfTable.f2.iNumber & vbNewLine
            strResult &= "<< Provided number is less than recommended. >>" & vbNewLine & vbNewLine
            strLogDim &= "f2 number is less than recommended.  Recommended number = " & intNumLongit & vbNewLine
            blnIsDesignAdequate = False
        Else
            strResult &= "Recommended Number = " & intNumLongit & " < Provided Number = " & MyReinfTable.f2.iNumber & vbNewLine
            strResult &= "<< Provided number is more than recommended. >>" & vbNewLine & vbNewLine
            strLogDim &= "f2 number is greater than recommended.  Recommended number = " & intNumLongit & vbNewLine
            blnIsDesignAdequate = False
        End If
        ' Dimension failures reach the log under a single heading, and only if at least one
        ' occurred.
        If strLogDim <> "" Then strLogNonCompliant &= "*** Floor Reinforcing Dimensions ***" & vbNewLine & strLogDim & vbNewLine

        'Return values
        MyDesignCheck = New cls_DesignCheck
        ' A fresh result object carries the accumulated report, log and flag. No capacity value is
        ' set on it.
        MyDesignCheck.strReport = strResult
        MyDesignCheck.strNonCompliantLog = strLogNonCompliant
        MyDesignCheck.bIsDesignAdequate = blnIsDesignAdequate
        Return MyDesignCheck

    End Function

End Module
