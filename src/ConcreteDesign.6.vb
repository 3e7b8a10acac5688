' Sizes flexural reinforcement for a rectangular concrete section and builds a step-by-step text
' report of every check. GetFlexReinf and GetFlexReinfForTriples run the same sequence: set the
' service stress limit and fb, raise the strength moment toward the cracking moment, and solve a
' quadratic for the strength area. They then reject areas beyond the tension-controlled limit,
' raise the area to the shrinkage and temperature minimum, and loop over candidate bars, calling
' GetCrackControlSpacing until spacing and service stress both pass. Each failure is thrown,
' caught inside the same function, and returned as a cls_FlexReinf with the thickness flag False.
Option Explicit On

Imports System.Math
Partial Module ConcreteDesign

    '''' <summary>
    '''' Returns total area of steel reinf satisfying all checks: min for design strength, crack control, and shrinkage and temperature
    '''' </summary> 
    Public Function GetFlexReinf(MyMaterials As cls_Materials, MyResistFactors As cls_ResistFactors, MyCulvOptions As cls_CulvOptions, _
                                 ByVal strKey As String, _
                                 ByVal dblStrMoment As Double, _
                                 ByVal dblSerMoment As Double, _
                                 ByVal dblSerAxialForce As Double, _
                                 ByVal dblHeight As Double, _
                                 ByVal dblWidth As Double, _
                                 ByVal dblCover As Double, _
                                 ByVal dblAssume_de As Double, _
                                 ByVal dblExposureFactor As Double, _
                                 ByVal bShouldCrackControlBeChecked As Boolean, _
                                 ByVal bShouldShrikAndTempBeChecked As Boolean, _
                                 ByVal dblSpan As Double) As cls_FlexReinf

        '*****************************************************************************************
        'INPUTS:  dblStrMoment ..... AASHTO Strength I design moment.
        '         dblSerMoment ..... AASHTO Service I design moment.
        '         dblHeight ........ Section height (in.).
        '         dblWidth ......... Section width (in.).
        '         dblCover ......... Assume size #8 (1.0 in. dia.) for plate reinforcing bar.
        '         dblAssume_de ..... Assumed effective depth (in.) of design section.
        '         dblExposureFactor. Exposure factor for crack control (inches).
        '         dblSpan .......... Span length (feet).

        'OUTPUTS: Total calculated reinforcing area (in.^2).
        '*****************************************************************************************

        Dim fcPrime As Double = MyMaterials.dblConcCompStr()
        Dim fy As Double = MyMaterials.dblReinfYieldStr()
        Dim n As Integer = MyMaterials.iModRatio()
        Dim beta1 As Double = MyMaterials.dblBeta1()
        Dim rho_balanced As Double = MyMaterials.dblRhoBalanced()
        Dim phi_tension As Double = MyResistFactors.dblPhiTens

        ' Each table object supplies parallel arrays (area, sizes, spacing) that share one index;
        ' which table is scanned depends on strKey inside the crack-control loop.
        Dim MyStdFun As StdFun = New StdFun
        Dim MyCrackControl As cls_CrackControl = New cls_CrackControl
        Dim MyTable1 As cls_ReinfSizeAndSpacingTable1 = New cls_ReinfSizeAndSpacingTable1
        Dim MyTable2 As cls_ReinfSizeAndSpacingTable2 = New cls_ReinfSizeAndSpacingTable2
        Dim MyTable3 As cls_ReinfSizeAndSpacingTable3 = New cls_ReinfSizeAndSpacingTable3
        ' MyError is a single prebuilt exception thrown at every failure point below; the Catch
        ' never reads its message, so the reason for a failure is carried only by the report text.
        Dim MyError As Exception = New Exception

        ' Spacing starts at 1.0 and is returned unchanged whenever no table entry is picked, e.g.
        ' when a strength check fails or crack control is skipped.
        Dim dblReinfSpacing As Double = 1.0
        Dim dblReinfArea As Double
        Dim iBarSizeA As Integer
        Dim iBarSizeB As Integer

        Dim dblFLim As Double
        Dim fb As Double

        Dim bIsWallThicknessOK As Boolean = True

        ' Index into the chosen table; it is never reset, so each pass of the crack-control loop
        ' resumes scanning where the previous pass stopped and can only move forward.
        Dim iControlBarNum As Integer = 0

        '------------------------------------------------------

        If MyCulvOptions.bIsReinfStressLimited Then
            ' The stress limit is held as a percentage of fy; e.g. a limit of 60 with fy = 60 ksi
            ' gives 36 ksi. Without the option the service stress is capped only at fy itself.
            dblFLim = (MyMaterials.dblReinfStressLimit() / 100) * MyMaterials.dblReinfYieldStr()
        Else
            dblFLim = MyMaterials.dblReinfYieldStr()
        End If

        ' fb depends on the grade and yield strength pair; for any pair not listed here fb stays
        ' 0, which makes Mcrack 0 and leaves Mdsn equal to a positive strength moment.
        Select Case MyMaterials.iReinfGrade()
            Case 615
                Select Case MyMaterials.dblReinfYieldStr()
                    Case 60
                        fb = 0.67
                    Case 75
                        fb = 0.75
                    Case 80
                        fb = 0.76
                End Select
            Case 706
                Select Case MyMaterials.dblReinfYieldStr()
                    Case 60
                        fb = 0.75
                    Case 80
                        fb = 0.8
                End Select
        End Select

        'Check minimum reinforcing requirement (in.-kip)
        'Find design moments that consider the minimum reinforcing requirement....start with cracking moment.  This requirement overrides all.
        Dim fr As Double
        Dim Mcrack As Double
        Dim Mdsn As Double
        ' fr is in ksi because fcPrime is in ksi: f'c = 5 gives 0.24 x 2.236, about 0.537 ksi.
        fr = 0.24 * Sqrt(fcPrime)
        ' Example: b = 12, h = 10, fb = 0.67 and fr = 0.537 give S = 200 in^3 and Mcrack = 1.6 x
        ' 0.67 x 200 x 0.537, about 115.1 in-kip.
        Mcrack = 1.6 * fb * (1 / 6) * dblWidth * dblHeight ^ 2 * fr        '(section modulus S = b*h^2/6).
        ' Mdsn is the larger of Mu and min(4/3 Mu, Mcrack). With Mcrack 115.1, Mu = 60 gives
        ' min(80, 115.1) = 80, so Mdsn = 80; Mu = 120 gives min(160, 115.1) = 115.1, so Mdsn =
        ' 120. The minimum-steel rule can only raise the moment.
        Mdsn = Math.Max(Math.Min(4 / 3 * dblStrMoment, Mcrack), dblStrMoment)

        'Begin constructing the report (a long string).
        Dim strReport As String = "--> Check minimum reinforcing requirements per AASHTO LRFD Art. 5.6.3.3." & vbCrLf
        strReport = strReport & "Mcrack = " & Mcrack.ToString("0.0") & " in-kip, " & "1.33*Mu = " & (4 / 3 * dblStrMoment).ToString("0.0") & " in-kip, Mdsn = " & Mdsn.ToString("0.0") & " in-kip" & vbCrLf & vbCrLf

        ' Every failure inside this block throws, and the Catch also receives any exception raised
        ' by the called routines. One failing step therefore skips all later steps and leaves the
        ' outputs at their last values.
        Try

            'Find area of reinforcing necessary to satisfy strength design requirement (~sq.in)
            Dim dblQuadA As Double = 1 / (1.7 * fcPrime * dblWidth)
            ' With tension force x = As fy, Mdsn/phi = x de - x^2/(1.7 f'c b) rearranges to this
            ' quadratic. Example: f'c 5, b 12, de 8 and Mdsn/phi 300 give x^2/102 - 8x + 300 = 0,
            ' whose smaller root is about 39.4 kip, so As is about 0.66 in^2 at fy 60.
            Dim dblQuadB As Double = -dblAssume_de
            Dim dblQuadC As Double = Mdsn / phi_tension
            Dim dblReinfAreaReqdForStrength As Double = MyStdFun.QuadradicSolverMinRoot(dblQuadA, dblQuadB, dblQuadC) / fy
            'Document the calculation 
            strReport = strReport & "--> Determine reinforcing area required to satisfy Strength limit state per" & vbCrLf
            strReport = strReport & "AASHTO LRFD Art. 5.6.3.2.3.  de = " & dblAssume_de.ToString("0.00") & " in. (assume #9 bar)" & vbCrLf & vbCrLf
            ' Zero divided by the area is NaN only when the area is itself zero or already NaN;
            ' any other value, including a negative one, gives 0 and passes this test.
            Dim dblTest As Double = 0 / (dblReinfAreaReqdForStrength)                     'use to evoke error if dblReinfAreaReqdForStrength = 0
            If Double.IsNaN(dblTest) Then
                strReport = strReport & "Member is too thin to resist design momnet." & vbCrLf
                Throw MyError
            End If

            'AASHTO LRFD Art. 5.6.3.1(2).  Make sure reinforcing is not tension-controlled.
            Dim dblMaxAreaForTensionControl As Double = 0.634 * rho_balanced * dblWidth * dblAssume_de
            strReport = strReport & "Required reinforcing area = " & dblReinfAreaReqdForStrength.ToString("0.000") & " in.^2 "
            ' The limit above is 0.634 rho_b b de; e.g. rho_b 0.03, b 12 and de 8 give about 1.826
            ' in^2. An area exactly equal to the limit still passes.
            If dblReinfAreaReqdForStrength <= dblMaxAreaForTensionControl Then
                strReport = strReport & "<= Max. reinforcing area to be considered" & vbCrLf & "tension-controlled = " & dblMaxAreaForTensionControl.ToString("0.000") & " in.^2" & vbCrLf & vbCrLf
            Else
                strReport = strReport & "> Max. reinforcing area to be considered" & vbCrLf & "tension-controlled = " & dblMaxAreaForTensionControl.ToString("0.000") & " in.^2" & vbCrLf
                Throw MyError
            End If

            'Next, check shrinkage and temperature requirement (in.^2)
            If bShouldShrikAndTempBeChecked Then
                strReport = strReport & "--> Check shrinkage and temperature reinforcing requirements per AASHTO LRFD" & vbCrLf & _
                            "Art. 5.10.6." & vbCrLf & vbCrLf
                ' The span is passed in feet and the height in inches, as listed in the header;
                ' the returned minimum is compared directly with the strength area in in^2.
                Dim dblReinfAreaMinShrinkAndTemp As Double = GetShrinkAndTempReinf(dblHeight, dblSpan, MyMaterials)
                strReport = strReport & "Minimum area to satisfy shrinkage and temperature reinforcing requirements" & vbCrLf & _
                            "is " & dblReinfAreaMinShrinkAndTemp.ToString("0.000") & " in^2" & vbCrLf
                ' The strength area is replaced only when the shrinkage and temperature minimum is
                ' larger, so the value carried forward is the larger of the two.
                If dblReinfAreaReqdForStrength >= dblReinfAreaMinShrinkAndTemp Then
                    strReport = strReport & "Required reinforcing area from Strength design satisfies shrinkage and" & vbCrLf & _
                                "temperature reinforcing requirements." & vbCrLf & vbCrLf
                Else
                    strReport = strReport & "Required reinforcing area from Strength design is less than area required" & vbCrLf & _
                                "to satisfy shrinkage and temperature reinforcing requirements." & vbCrLf & _
                                "Set minimum reinforcing area to " & dblReinfAreaMinShrinkAndTemp.ToString("0.000") & " in^2" & vbCrLf & vbCrLf
                    dblReinfAreaReqdForStrength = dblReinfAreaMinShrinkAndTemp
                End If
            End If

            ' When crack control is not requested the table search is bypassed entirely and only
            ' an area is checked and returned.
            If bShouldCrackControlBeChecked Then

                'Last, iterate to find least-weight reinforcing size and spacing that satisifes crack control provisions.
                strReport = strReport & "--> Iterate to find least-weight reinforcing size and spacing that satisfies" & vbCrLf & _
                            "crack control provisions per AASHTO LRFD Art. 5.6.7." & vbCrLf & vbCrLf

                ' The test runs before each pass and reads the latest GetCrackControlSpacing
                ' result. The loop exits only after a candidate whose table spacing is within the
                ' computed maximum and whose service stress is within dblFLim.
                Do Until dblReinfSpacing <= MyCrackControl.dblReqdSpacing And MyCrackControl.dblWorkingStress_fs <= dblFLim

                    Dim iLastElement As Integer

                    ' "Straight" uses table 1 with a single bar size, "MixedA" uses table 2 with
                    ' two sizes, and every other key falls through to table 3.
                    Select Case strKey

                        Case Is = "Straight"

                            iLastElement = UBound(MyTable1.dblArea)

                            ' Picks the first entry, from the current index onward, whose area
                            ' reaches the required area; the scan also stops on the last index
                            ' whatever that entry holds.
                            Do Until MyTable1.dblArea(iControlBarNum) >= dblReinfAreaReqdForStrength Or iControlBarNum = iLastElement
                                iControlBarNum = iControlBarNum + 1
                            Loop

                            dblReinfArea = MyTable1.dblArea(iControlBarNum)
                            ' Straight entries carry one size, so both sizes are set equal; equal
                            ' sizes later make the report print a single bar number.
                            iBarSizeA = MyTable1.iSize(iControlBarNum)
                            iBarSizeB = MyTable1.iSize(iControlBarNum)
                            dblReinfSpacing = MyTable1.dblSpacing(iControlBarNum)

                        Case Is = "MixedA"

                            iLastElement = UBound(MyTable2.dblArea)

                            Do Until MyTable2.dblArea(iControlBarNum) >= dblReinfAreaReqdForStrength _
                            Or iControlBarNum = iLastElement
                                iControlBarNum = iControlBarNum + 1
                            Loop

                            dblReinfArea = MyTable2.dblArea(iControlBarNum)
                            iBarSizeA = MyTable2.iSizeA(iControlBarNum)
                            iBarSizeB = MyTable2.iSizeB(iControlBarNum)
                            dblReinfSpacing = MyTable2.dblSpacing(iControlBarNum)

                        Case Else

                            iLastElement = UBound(MyTable3.dblArea)

                            Do Until MyTable3.dblArea(iControlBarNum) >= dblReinfAreaReqdForStrength _
                            Or iControlBarNum = iLastElement
                                iControlBarNum = iControlBarNum + 1
                            Loop

                            dblReinfArea = MyTable3.dblArea(iControlBarNum)
                            iBarSizeA = MyTable3.iSizeA(iControlBarNum)
                            iBarSizeB = MyTable3.iSizeB(iControlBarNum)
                            dblReinfSpacing = MyTable3.dblSpacing(iControlBarNum)

                    End Select

                    ' Stopping on the last index, whether by a match or by running out, is treated
                    ' as exhausting the table and ends the design with the thickness flag cleared.
                    If iControlBarNum = iLastElement Then
                        strReport = strReport & "Required reinforcing exceeds practical limit for size and spacing." & vbCrLf
                        Throw MyError
                    End If

                    'AASHTO LRFD Art. 5.6.3.1(2).  Make sure reinforcing is not tension-controlled.
                    If dblReinfArea > dblMaxAreaForTensionControl Then
                        strReport = strReport & "Required reinforcing exceeds maximum area for tension-controlled section." & vbCrLf
                        Throw MyError
                    End If

                    ' Comparing the two sizes chooses between a single-size label and a mixed
                    ' label, with size B printed first.
                    If iBarSizeB = iBarSizeA Then
                        strReport = strReport & "For #" & CStr(iBarSizeA) & " @ " & dblReinfSpacing.ToString("0.0") & " in.:" & vbCrLf & vbCrLf
                    Else
                        strReport = strReport & "For #" & CStr(iBarSizeB) & " & #" & CStr(iBarSizeA) & " @ " & dblReinfSpacing.ToString("0.0") & " in.:" & vbCrLf & vbCrLf
                    End If

                    'The following calculates the required spacing of #8 bars to control cracking and calculates service stess, fs (ksi).
                    MyCrackControl = GetCrackControlSpacing( _
                                        MyMaterials, _
                                        dblWidth, _
                                        dblHeight, _
                                        dblReinfArea, _
                                        iBarSizeA, _
                                        dblCover, _
                                        dblExposureFactor, _
                                        dblSerMoment, _
                                        dblSerAxialForce)

                    ' The crack-control routine receives the table area and size A only. Its
                    ' report text is appended as-is before the pass or fail decision.
                    strReport = strReport & MyCrackControl.strReport

                    ' Spacing is tested first and the stress limit only when spacing passes, so
                    ' each pass reacts to at most one failure.
                    If dblReinfSpacing > MyCrackControl.dblReqdSpacing Then
                        strReport = strReport & "Spacing exceeds maximum.  Check next least-weight reinforcing size and spacing." & vbCrLf & vbCrLf
                        ' Raising the target just above the current area makes the next scan stop
                        ' only at a larger area; e.g. a current 0.79 in^2 requires at least 0.791
                        ' in^2 on the next pass.
                        dblReinfAreaReqdForStrength = dblReinfArea + 0.001                'Use the next largest area of steel to ensure a larger #bar is tried next
                    ElseIf MyCrackControl.dblWorkingStress_fs > dblFLim Then
                        strReport = strReport & "fss exceeds service level stress limit (" & dblFLim.ToString("0.0") & " ksi)." & vbCrLf
                        strReport = strReport & "Check next least-weight reinforcing size and spacing." & vbCrLf & vbCrLf
                        ' A stress failure advances one entry directly without changing the
                        ' target, so the next scan starts there and stops at once if that entry
                        ' already meets the target.
                        iControlBarNum = iControlBarNum + 1
                    End If

                Loop

                strReport = strReport & "Spacing satisfies crack control requirements." & vbCrLf
                ' The stress line is printed only when the percentage limit is active; otherwise
                ' the limit is fy, and the loop still enforced it without mentioning it.
                If MyCulvOptions.bIsReinfStressLimited Then
                    strReport = strReport & "fss satisfies service level stress limit (" & dblFLim.ToString("0.0") & " ksi)." & vbCrLf
                End If
                strReport = strReport & vbCrLf

                If iBarSizeB = iBarSizeA Then
                    strReport = strReport & "<< Use #" & CStr(iBarSizeA) & " @ " & dblReinfSpacing.ToString("0.0") & " in. >>" & vbCrLf & vbCrLf
                Else
                    strReport = strReport & "<< Use #" & CStr(iBarSizeB) & " & #" & CStr(iBarSizeA) & " @ " & dblReinfSpacing.ToString("0.0") & " in. >>" & vbCrLf & vbCrLf
                End If

            Else

                ' Without crack control only the area is returned, with size A fixed at 9, size B
                ' left at 0 and spacing left at 1.0.
                dblReinfArea = dblReinfAreaReqdForStrength
                iBarSizeA = 9

                ' Areas up to 2 in^2 are accepted; e.g. 1.8 passes, while 2.1 throws and flags the
                ' thickness as inadequate.
                If dblReinfArea <= 2 Then

                    strReport = strReport & "--> Reinforcing size and spacing will be determined in design of exterior wall." & vbCrLf & vbCrLf
                    strReport = strReport & "<< Required reinforcing area = " & dblReinfAreaReqdForStrength.ToString("0.000") & " in.^2 >>" & vbCrLf & vbCrLf

                Else

                    strReport = strReport & "--> Required reinforcing area exceeds limit for exterior wall." & vbCrLf & vbCrLf
                    Throw MyError

                End If

            End If


        Catch MyError

            ' Every failure path ends here, so callers learn of a failure only through the report
            ' text and the thickness flag.
            strReport = strReport & "Member thickness will need to be increased." & vbCrLf & vbCrLf
            bIsWallThicknessOK = False
        End Try

        ' On failure the result still carries the last values reached; e.g. a failure in the
        ' strength checks returns area 0, both sizes 0 and spacing 1.0.
        Dim MyFlexReinf As cls_FlexReinf = New cls_FlexReinf
        MyFlexReinf.dblArea = dblReinfArea
        MyFlexReinf.iSizeA = iBarSizeA
        MyFlexReinf.iSizeB = iBarSizeB
        MyFlexReinf.dblSpacing = dblReinfSpacing
        MyFlexReinf.bIsSectionThicknessAdequate = bIsWallThicknessOK
        MyFlexReinf.dblSerMoment = dblSerMoment
        MyFlexReinf.dblSerAxialForce = dblSerAxialForce
        MyFlexReinf.strReport = strReport
        Return MyFlexReinf

    End Function

    ''' <summary>
    ''' Given the first-layer bar size and spacing, finds the smallest second bar, scanned from #4
    ''' upward, that alternates with the first at the same spacing. The pair must meet strength,
    ''' shrinkage and temperature, crack control and the service stress limit. Unlike GetFlexReinf,
    ''' the shrinkage check and the crack-control loop always run.
    ''' </summary>
    Public Function GetFlexReinfForTriples(MyMaterials As cls_Materials, MyResistFactors As cls_ResistFactors, MyCulvOptions As cls_CulvOptions, _
                      ByVal dblStrMoment As Double, _
                      ByVal dblSerMoment As Double, _
                      ByVal dblSerAxialForce As Double, _
                      ByVal dblHeight As Double, _
                      ByVal dblWidth As Double, _
                      ByVal dblCover As Double, _
                      ByVal dblAssume_de As Double, _
                      ByVal dblExposureFactor As Double, _
                      ByVal dblReinfSpacing As Double, _
                      ByVal iReinfSizeA As Integer, _
                      ByVal dblSpan As Double) As cls_FlexReinf

        '*****************************************************************************************
        'INPUTS:  dblMoment ....... AASHTO Strength I design moment.
        '         dblWidth ......... Section width (in.).
        '         dblHeight ........ Section height (in.).
        '         dblAssume_de ..... Assumed effective depth (in.).
        '         dblSpan .......... Span length (feet).

        'OUTPUTS: Total calculated reinforcing area (in.^2).
        '*****************************************************************************************

        Dim dblSecondLayerReinfArea_in2 As Double                           'Return value

        '------------------------------------------------------

        'Input data.

        Dim fcPrime As Double = MyMaterials.dblConcCompStr()
        Dim fy As Double = MyMaterials.dblReinfYieldStr()
        Dim n As Integer = MyMaterials.iModRatio()
        Dim phi_tension As Double = MyResistFactors.dblPhiTens

        Dim MyStdFun As StdFun = New StdFun
        Dim MyCrackControl As cls_CrackControl = New cls_CrackControl
        Dim MyError As Exception = New Exception

        Dim iSecondLayerReinfSizeNum As Integer

        Dim bIsWallThicknessOK As Boolean = True

        Dim iControlBarNum As Integer

        ' Indexed by bar number, so index 3 is #3, while indices 0 to 2 and 10 stay 0. Index 10 is
        ' the array's upper bound and serves as the give-up point of the scan below.
        Dim dblOpt_BarArea_in2(10) As Double                                'Initialize array of bar areas (up to #10).
        dblOpt_BarArea_in2(3) = 0.11
        dblOpt_BarArea_in2(4) = 0.20
        dblOpt_BarArea_in2(5) = 0.31
        dblOpt_BarArea_in2(6) = 0.44
        dblOpt_BarArea_in2(7) = 0.60
        dblOpt_BarArea_in2(8) = 0.79
        dblOpt_BarArea_in2(9) = 1.00

        Dim dblFLim As Double

        If MyCulvOptions.bIsReinfStressLimited Then
            dblFLim = (MyMaterials.dblReinfStressLimit() / 100) * MyMaterials.dblReinfYieldStr()
        Else
            dblFLim = MyMaterials.dblReinfYieldStr()
        End If

        Dim fb As Double

        Select Case MyMaterials.iReinfGrade()
            Case 615
                Select Case MyMaterials.dblReinfYieldStr()
                    Case 60
                        fb = 0.67
                    Case 75
                        fb = 0.75
                    Case 80
                        fb = 0.76
                End Select
            Case 706
                Select Case MyMaterials.dblReinfYieldStr()
                    Case 60
                        fb = 0.75
                    Case 80
                        fb = 0.8
                End Select
        End Select

        'Check minimum reinforcing requirement (in.-kip)
        'Find design moments that consider the minimum reinforcing requirement....start with cracking moment.  This requirement overrides all.
        Dim fr As Double
        Dim Mcrack As Double
        Dim Mdsn As Double
        fr = 0.24 * Sqrt(fcPrime)
        Mcrack = 1.6 * fb * (1 / 6) * dblWidth * dblHeight ^ 2 * fr        '(section modulus S = b*h^2/6).
        Mdsn = Math.Max(Math.Min(4 / 3 * dblStrMoment, Mcrack), dblStrMoment)

        'Begin constructing the report (a long string).
        Dim strReport As String = "--> Check minimum reinforcing requirements per AASHTO LRFD Art. 5.6.3.3." & vbCrLf
        strReport = strReport & "Mcrack = " & Mcrack.ToString("0.0") & " in-kip, " & "1.33*Mu = " & (4 / 3 * dblStrMoment).ToString("0.0") & " in-kip, Mdsn = " & Mdsn.ToString("0.0") & " in-kip" & vbCrLf & vbCrLf

        Try

            'Find area of reinforcing necessary to satisfy strength design requirement (~sq.in)
            Dim dblQuadA As Double = 1 / (1.7 * fcPrime * dblWidth)
            Dim dblQuadB As Double = -dblAssume_de
            Dim dblQuadC As Double = Mdsn / phi_tension
            Dim dblReinfAreaReqdForStrength As Double = MyStdFun.QuadradicSolverMinRoot(dblQuadA, dblQuadB, dblQuadC) / fy
            'Document the calculation 
            strReport = strReport & "--> Determine reinforcing area required to satisfy Strength limit state per" & vbCrLf
            strReport = strReport & "AASHTO LRFD Art. 5.6.3.2.3.  de = " & dblAssume_de.ToString("0.00") & " in. (assume #9 bar)" & vbCrLf & vbCrLf
            Dim dblTest As Double = 0 / (dblReinfAreaReqdForStrength)                     'use to evoke error if dblReinfAreaReqdForStrength = 0
            If Double.IsNaN(dblTest) Then
                strReport = strReport & "Member is too thin to resist design momnet." & vbCrLf
                Throw MyError
            End If

            'AASHTO LRFD Art. 5.6.3.1(2).  Make sure reinforcing is not tension-controlled.
            Dim dblMaxAreaForTensionControl As Double = 0.634 * MyMaterials.dblRhoBalanced() * dblWidth * dblAssume_de
            strReport = strReport & "Required reinforcing area = " & dblReinfAreaReqdForStrength.ToString("0.000") & " in.^2 "
            If dblReinfAreaReqdForStrength <= dblMaxAreaForTensionControl Then
                strReport = strReport & "<= Max. reinforcing area to be considered" & vbCrLf & "tension-controlled = " & dblMaxAreaForTensionControl.ToString("0.000") & " in.^2" & vbCrLf & vbCrLf
            Else
                strReport = strReport & "> Max. reinforcing area to be considered" & vbCrLf & "tension-controlled = " & dblMaxAreaForTensionControl.ToString("0.000") & " in.^2" & vbCrLf
                Throw MyError
            End If

            'Next, check shrinkage and temperature requirement (in.^2)
            strReport = strReport & "--> Check shrinkage and temperature reinforcing requirements per AASHTO LRFD" & vbCrLf & _
                        "Art. 5.10.6." & vbCrLf & vbCrLf
            Dim dblReinfAreaMinShrinkAndTemp As Double = GetShrinkAndTempReinf(dblHeight, dblSpan, MyMaterials)
            strReport = strReport & "Minimum area to satisfy shrinkage and temperature reinforcing requirements" & vbCrLf & _
                        "is " & dblReinfAreaMinShrinkAndTemp.ToString("0.000") & " in^2" & vbCrLf
            If dblReinfAreaReqdForStrength >= dblReinfAreaMinShrinkAndTemp Then
                strReport = strReport & "Required reinforcing area from Strength design satisfies shrinkage and" & vbCrLf & _
                            "temperature reinforcing requirements." & vbCrLf & vbCrLf
            Else
                strReport = strReport & "Required reinforcing area from Strength design is less than area required" & vbCrLf & _
                            "to satisfy shrinkage and temperature reinforcing requirements." & vbCrLf & _
                            "Set minimum reinforcing area to " & dblReinfAreaMinShrinkAndTemp.ToString("0.000") & " in^2" & vbCrLf & vbCrLf
                dblReinfAreaReqdForStrength = dblReinfAreaMinShrinkAndTemp
            End If

            strReport = strReport & "--> Iterate to find smallest reinforcing bar size that satisfies crack control" & vbCrLf & _
                        "provisions per AASHTO LRFD Art. 5.6.7." & vbCrLf & vbCrLf

            ' Scanning starts at #4, so #3 is never chosen as the second bar.
            iControlBarNum = 4

            Do Until dblReinfSpacing <= MyCrackControl.dblReqdSpacing And MyCrackControl.dblWorkingStress_fs <= dblFLim

                ' The required area per 12 in. times 2s/12 gives the area one pair of alternating
                ' bars must supply, and subtracting the first bar leaves the second bar's share.
                ' Example: 0.9 in^2 at s = 6 needs 0.9 per pair; if BarArea(#6) is 0.44 the share
                ' is 0.46, so #4, #5 and #6 are passed over and #7 (0.60) is chosen, since the
                ' test is strictly greater.
                Do Until dblOpt_BarArea_in2(iControlBarNum) _
                > dblReinfAreaReqdForStrength * (dblReinfSpacing * 2) / 12 - BarArea(iReinfSizeA) _
                Or iControlBarNum = UBound(dblOpt_BarArea_in2)
                    iControlBarNum = iControlBarNum + 1
                Loop

                ' Reaching index 10, whose area is 0, means no bar from the current size up to #9
                ' exceeded the share.
                If iControlBarNum = UBound(dblOpt_BarArea_in2) Then
                    strReport = strReport & "Required reinforcing exceeds practical limit for size and spacing." & vbCrLf
                    Throw MyError
                End If

                'AASHTO LRFD Art. 5.6.3.1(2).  Make sure reinforcing is not tension-controlled.
                If (BarArea(iReinfSizeA) + dblOpt_BarArea_in2(iControlBarNum)) * 12 / (dblReinfSpacing * 2) > dblMaxAreaForTensionControl Then
                    strReport = strReport & "Required reinforcing exceeds maximum area for tension-controlled section." & vbCrLf
                    Throw MyError
                End If

                iSecondLayerReinfSizeNum = iControlBarNum
                ' Converts the pair back to area per 12 in.: 0.44 + 0.60 at s = 6 gives 1.04 x
                ' 12/12 = 1.04 in^2. Here the second bar's area comes from BarArea, not from the
                ' local array.
                dblSecondLayerReinfArea_in2 = (BarArea(iReinfSizeA) + BarArea(iSecondLayerReinfSizeNum)) * 12 / (dblReinfSpacing * 2)

                If iSecondLayerReinfSizeNum = iReinfSizeA Then
                    strReport = strReport & "For #" & CStr(iSecondLayerReinfSizeNum) & " @ " & dblReinfSpacing.ToString("0.0") & " in.:" & vbCrLf & vbCrLf
                Else
                    strReport = strReport & "For #" & CStr(iSecondLayerReinfSizeNum) & " & #" & CStr(iReinfSizeA) & " @ " & dblReinfSpacing.ToString("0.0") & " in.:" & vbCrLf & vbCrLf
                End If

                'The following calculates the required spacing and working stress, fs (ksi).
                MyCrackControl = GetCrackControlSpacing( _
                                    MyMaterials, _
                                    dblWidth, _
                                    dblHeight, _
                                    dblSecondLayerReinfArea_in2, _
                                    iReinfSizeA, _
                                    dblCover, _
                                    dblExposureFactor, _
                                    dblSerMoment, _
                                    dblSerAxialForce)

                ' The combined area is checked with the first-layer size, so the bar diameter used
                ' for de and dc in the crack-control routine is that of iReinfSizeA.
                strReport = strReport & MyCrackControl.strReport

                ' Either failure moves to the next bar number, and the inner scan accepts it at
                ' once if its area already exceeds the share.
                If dblReinfSpacing > MyCrackControl.dblReqdSpacing Then
                    strReport = strReport & "Spacing exceeds maximum.  Check next reinforcing bar size." & vbCrLf & vbCrLf
                    iControlBarNum = iControlBarNum + 1
                ElseIf MyCrackControl.dblWorkingStress_fs > dblFLim Then
                    strReport = strReport & "fss exceeds service level stress limit (" & dblFLim.ToString("0.0") & " ksi)." & vbCrLf
                    iControlBarNum = iControlBarNum + 1
                End If

            Loop

            strReport = strReport & "Spacing satisfies crack control requirements." & vbCrLf
            If MyCulvOptions.bIsReinfStressLimited Then
                strReport = strReport & "fss satisfies service level stress limit (" & dblFLim.ToString("0.0") & " ksi)." & vbCrLf
                strReport = strReport & "Check next least-weight reinforcing size and spacing." & vbCrLf & vbCrLf
            End If
            strReport = strReport & vbCrLf

            If iSecondLayerReinfSizeNum = iReinfSizeA Then
                strReport = strReport & "<< Use #" & CStr(iSecondLayerReinfSizeNum) & " @ " & dblReinfSpacing.ToString("0.0") & " in. >>" & vbCrLf & vbCrLf
            Else
                strReport = strReport & "<< Use #" & CStr(iSecondLayerReinfSizeNum) & " & #" & CStr(iReinfSizeA) & " @ " & dblReinfSpacing.ToString("0.0") & " in. >>" & vbCrLf & vbCrLf
            End If

        Catch MyError

            strReport = strReport & "Member thickness will need to be increased." & vbCrLf & vbCrLf
            bIsWallThicknessOK = False
        End Try

        Dim MyFlexReinf As cls_FlexReinf = New cls_FlexReinf
        ' dblArea is the combined area of both layers per 12 in. On a failure before the loop
        ' assigns it, it is still 0, and iSizeB is also 0.
        MyFlexReinf.dblArea = dblSecondLayerReinfArea_in2
        MyFlexReinf.iSizeA = iReinfSizeA
        MyFlexReinf.iSizeB = iSecondLayerReinfSizeNum
        MyFlexReinf.dblSpacing = dblReinfSpacing
        MyFlexReinf.bIsSectionThicknessAdequate = bIsWallThicknessOK
        MyFlexReinf.dblSerMoment = dblSerMoment
        MyFlexReinf.dblSerAxialForce = dblSerAxialForce
        MyFlexReinf.strReport = strReport
        Return MyFlexReinf

    End Function

    ''' <summary>
    ''' Computes the service steel stress for one candidate area and the largest spacing the
    ''' crack-control formula allows at that stress. It keeps no state, so the callers iterate by
    ''' calling it again with each new area.
    ''' </summary>
    Public Function GetCrackControlSpacing(MyMaterials As cls_Materials, _
                                           ByVal dblSecWidth As Double, _
                                           ByVal dblSecHeight As Double, _
                                           ByVal dblReinfArea As Double, _
                                           ByVal iReinfSize As Double, _
                                           ByVal dblCover As Double, _
                                           ByVal dblExposureFactor As Double, _
                                           ByVal dblSerMoment As Double, _
                                           ByVal dblSerAxialLoad As Double) As cls_CrackControl

        '*****************************************************************************************
        'INPUTS:  dblReinfArea .......... Reinforcing steel area per bar (in^2).
        '         dblWidth .............. Section width (in.).
        '         dblHeight ............. Section height (in.).
        '         dblSerMoment............. AASHTO Service I design moment (in-kip).
        '         dblSerAxialLoad........Axial load per AASHTO Service I combination (kip).

        'OUTPUTS: Required spacing to control cracking (in.) and calculated working stress, fs (ksi).
        '*****************************************************************************************

        Dim n As Integer = MyMaterials.iModRatio()
        Dim db As Double
        Dim de As Double
        Dim dc As Double
        Dim j As Double
        Dim ex As Double
        Dim B As Double
        Dim k As Double
        Dim fs As Double
        Dim strReport As String = ""

        ' The size arrives as a Double and is rounded by CInt before the diameter lookup.
        db = BarDiameter(CInt(iReinfSize))

        ' de is measured to the bar centre, so dc = h - de equals the cover plus half a bar
        ' diameter; e.g. h 10, cover 1.5 and a 1.0 in. bar give de 8.0 and dc 2.0.
        de = dblSecHeight - dblCover - db / 2
        dc = dblSecHeight - de              '(measured from neutral axis) AASHTO LRFD Figure 5.7.3.4-1.

        'Calculate the stress, fs, in reinforcing bar.  (Steps modified from AASHTO 2017)

        'Step 2:  Revised Step 1.  Iterate kd to calculate j and k.  See CalcModeConcDesigns.xlsx for the point of this exercise.
        If dblSerAxialLoad = 0 Then

            ' An axial load of exactly zero selects this pure-flexure branch, which also keeps the
            ' other branch from dividing the moment by zero.
            Dim rho As Double = dblReinfArea / (de * dblSecWidth)


            'For rectangular 1' strip:
            k = Sqrt((rho * n) ^ 2 + (2 * rho * n)) - rho * n
            ' k is the cracked neutral-axis depth ratio from rho and n, and j is the lever-arm
            ' ratio; e.g. As 0.66, de 8, b 12 and n 8 give rho n = 0.055, k about 0.281 and j
            ' about 0.906.
            j = 1 - k / 3

            ' Continuing the example, Ms = 180 in-kip gives fs = 180 / (0.66 x 0.906 x 8), about
            ' 37.6 ksi. A zero service moment gives fs = 0.
            fs = dblSerMoment / (dblReinfArea * j * de)

            strReport = "Service Moment = " & dblSerMoment.ToString("0.0") & " in-kip, fss = " & fs.ToString("0.0") & " ksi, h = " & dblSecHeight.ToString("0.00") & " in., dc = " & dc.ToString("0.00") & " in." & vbCrLf

        Else

            ' ex is the eccentricity of the axial load measured from the steel: Ms/Ps plus the
            ' offset de - h/2 from mid-depth to the bar.
            ex = dblSerMoment / dblSerAxialLoad + de - dblSecHeight / 2

            ' B and k both use ex/de with a floor of 1.15; e.g. ex/de = 2 gives B = min(0.94, 0.9)
            ' = 0.9 and k = 1/(1 - 0.9/2), about 1.818. B reaches its 0.9 cap once ex/de is 1.6.
            B = Math.Min(0.74 + 0.1 * Math.Max(1.15, ex / de), 0.9)
            k = 1 / (1 - B / Math.Max(1.15, ex / de))

            ' The moment about the steel, Ms plus Ps (de - h/2), is divided by As B k de to give
            ' fs.
            fs = (dblSerMoment + (dblSerAxialLoad * (de - dblSecHeight / 2))) / (dblReinfArea * B * k * de)

            strReport = "Service Moment = " & dblSerMoment.ToString("0.0") & " in-kip, Service Axial Load = " & dblSerAxialLoad.ToString("0.00") & " kip" & vbCrLf
            strReport = strReport & "fss = " & fs.ToString("0.0") & " ksi, h = " & dblSecHeight.ToString("0.00") & " in., dc = " & dc.ToString("0.00") & " in." & vbCrLf

        End If

        'Step 3: This reiforcing spacing ensures case (i), full depth of concrete, is not excessive.
        Dim beta_s As Double = 1 + dc / (0.7 * (dblSecHeight - dc))
        ' With h 10 and dc 2, beta_s = 1 + 2/5.6, about 1.357; with exposure factor 1.0 and fs
        ' 37.6, s = 700/(1.357 x 37.6) - 4, about 9.72 in. fs = 0 makes the spacing infinite, so
        ' any spacing passes, and a large fs can make it negative, so no spacing passes.
        Dim dblMaxReinfSpacing_s As Double = 700 * dblExposureFactor / (beta_s * fs) - 2 * dc

        strReport = strReport & "Maximum spacing to satisfy crack control requirements is " & dblMaxReinfSpacing_s.ToString("0.00") & " in." & vbCrLf

        'Return results via cls_CrackControl
        Dim MyCrackControl As cls_CrackControl = New cls_CrackControl
        ' Callers compare dblReqdSpacing with the candidate spacing and dblWorkingStress_fs with
        ' their stress limit, and append the report text as-is.
        MyCrackControl.dblReqdSpacing = dblMaxReinfSpacing_s
        MyCrackControl.dblWorkingStress_fs = fs
        MyCrackControl.strReport = strReport
        Return MyCrackControl

    End Function

End Module
