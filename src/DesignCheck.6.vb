' Runs code-based design checks on a reinforced concrete member section and returns each result as
' a cls_DesignCheck holding a readable report, a log of failed checks and an overall pass flag.
' Each public function builds its report by appending labelled blocks of text with vbCrLf breaks,
' and any failed check clears a local Boolean that becomes bIsDesignAdequate. Flexure and crack
' control are worked out inline from the inputs. Shear capacity comes from
' ConcreteDesign.GetShearCapacity and column capacity from ConcreteDesign.GetInteractionDiagram.
' The functions share no state, so they can be called in any order.
Partial Module DesignCheck


#Region "Member Design Checks"

#Region "Concrete"

    ''' <summary>
    ''' Checks a slab or wall section for minimum reinforcement, the tension-controlled area limit,
    ''' factored moment capacity and, when the service moment is positive, crack-control spacing and
    ''' an optional service stress limit. Moments are in in-kip, lengths in inches and stresses in
    ''' ksi, matching the report labels. Every check always runs; each failure adds a line to the
    ''' non-compliant log and marks the design inadequate.
    ''' </summary>
    Public Function GetFlexuralDesignCheck(ByVal MyResistFactors As cls_ResistFactors, ByVal MyMaterials As cls_Materials, ByVal MyCulvOptions As cls_CulvOptions, ByVal dblStrMoment As Double, ByVal dblSerMoment As Double, ByVal dblSerAxialLoad As Double, ByVal dblSecHeight As Double, ByVal dblSecWidth As Double, ByVal dblReinfArea As Double, ByVal dbl_de As Double, ByVal dblReinfSpacing As Double, ByVal dblExposureFactor As Double) As cls_DesignCheck

        ' The tension resistance factor is used as the flexural phi for the whole function.
        Dim dblPhiFlex As Double = MyResistFactors.dblPhiTens
        Dim dblRhoBalanced, dblBlankArea As Double
        Dim bIsDesignOK As Boolean = True
        Dim strReport As String
        Dim strNonCompliantLog As String = ""
        Dim dblReinfMaxEffStress As Double

        ' Picks a multiplier used only in the cracking moment, keyed by grade and then yield
        ' strength. Any grade or yield pair not listed leaves it at 0, which makes Mcrack 0, so
        ' Mdsn then falls back to the factored moment.
        Select Case MyMaterials.iReinfGrade
            Case 615
                Select Case MyMaterials.dblReinfYieldStr
                    Case 60
                        dblReinfMaxEffStress = 0.67
                    Case 75
                        dblReinfMaxEffStress = 0.75
                    Case 80
                        dblReinfMaxEffStress = 0.76
                    Case Else

                End Select
            Case 706
                Select Case MyMaterials.dblReinfYieldStr
                    Case 60
                        dblReinfMaxEffStress = 0.75
                    Case 80
                        dblReinfMaxEffStress = 0.8
                End Select

            Case Else
                'Error - Reinf grade not recognized.
        End Select

        'Check minimum reinforcing requirements per LRFD 5.6.3.3
        Dim dblModRupture, dblMcrack, dblMdsn As Double

        ' Modulus of rupture is 0.24·√f'c; for example, f'c = 4 ksi gives 0.24·2 = 0.48 ksi.
        dblModRupture = 0.24 * Math.Sqrt(MyMaterials.dblConcCompStr)
        ' Cracking moment uses the gross section modulus b·h²/6 times the rupture modulus, scaled
        ' by 1.6 and the grade multiplier. For example, b = 12, h = 10, fr = 0.48 and a multiplier
        ' of 0.67 give 1.6·0.67·200·0.48 ≈ 102.9 in-kip.
        dblMcrack = 1.6 * dblReinfMaxEffStress * (1 / 6) * dblSecWidth * dblSecHeight ^ 2 * dblModRupture
        ' Design moment is the larger of Mu and the smaller of 1.33·Mu and Mcrack. For Mu = 100:
        ' if Mcrack = 150 the result is min(133.3, 150) = 133.3; if Mcrack = 110 it is 110; if
        ' Mcrack = 80 it is max(80, 100) = 100.
        dblMdsn = Math.Max(Math.Min(4 / 3 * dblStrMoment, dblMcrack), dblStrMoment)

        strReport = "--> Check minimum reinforcing requirements per AASHTO LRFD Art. 5.6.3.3." & vbCrLf
        strReport = strReport & "Mcrack = " & dblMcrack.ToString("0.0") & " in-kip, 1.33*Mu = " & (4 / 3 * dblStrMoment).ToString("0.0") & " in-kip, Mdsn = " & dblMdsn.ToString("0.0") & " in-kip" & vbCrLf & vbCrLf

        ' Maximum steel area for a tension-controlled section, built from the material's balanced
        ' ratio and the effective area b·de. It only feeds the comparison below and the report.
        dblBlankArea = 0.634 * MyMaterials.dblRhoBalanced * dblSecWidth * dbl_de

        strReport = strReport & "--> Check maximum reinforcing area to be considered tension-controlled." & vbCrLf

        ' Equality counts as passing; a larger provided area fails the design but the moment check
        ' still runs.
        If dblBlankArea >= dblReinfArea Then
            strReport = strReport & "As Provided = " & dblReinfArea.ToString("0.000") & " in^2 <= As Max. = " & dblBlankArea.ToString("0.000") & " in^2" & vbCrLf
            strReport = strReport & "<< Provided reinforcing area is less than maximum area for tension-controlled" & vbCrLf & "section. >>" & vbCrLf & vbCrLf
        Else
            strReport = strReport & "As Provided = " & dblReinfArea.ToString("0.000") & " in^2 > As Max. = " & dblBlankArea.ToString("0.000") & " in^2" & vbCrLf
            strReport = strReport & "<< Provided reinforcing area EXCEEDS maximum area for tension-controlled section. >>" & vbCrLf & vbCrLf
            strNonCompliantLog = strNonCompliantLog & "Reinforcing area exceeds maximum area for tension-controlled section." & vbCrLf
            bIsDesignOK = False
        End If

        'Check moment capacity per LRFD 5.6.3.2.3.
        Dim dblDepth, dblNa, dblPhiFlexMoment As Double

        ' Depth of the equivalent stress block from force balance As·fy = 0.85·f'c·b·a. For
        ' example, As = 1.0, fy = 60, b = 12 and f'c = 4 give a = 60/40.8 ≈ 1.47 in.
        dblNa = dblReinfArea * MyMaterials.dblReinfYieldStr / (0.85 * dblSecWidth * MyMaterials.dblConcCompStr)
        ' Factored capacity phi·As·fy·(de − a/2), so the lever arm from the tension steel to the
        ' block centroid shrinks as the steel area grows.
        dblPhiFlexMoment = dblPhiFlex * dblReinfArea * MyMaterials.dblReinfYieldStr * (dbl_de - dblNa / 2)

        strReport = strReport & "--> Check moment capacity per AASHTO LRFD Art. 5.6.3.2.3." & vbCrLf
        strReport = strReport & "As Provided = " & dblReinfArea.ToString("0.000") & " in^2, de = " & dbl_de.ToString("0.00") & " in." & vbCrLf

        ' The demand-capacity ratio Mdsn/PhiMn is reported in both branches; values above 1
        ' correspond to the failing branch.
        If dblPhiFlexMoment >= dblMdsn Then
            strReport = strReport & "Mdes = " & dblMdsn.ToString("0.0") & " in-kip <= PhiMn = " & dblPhiFlexMoment.ToString("0.0") & " in-kip" & vbCrLf
            strReport = strReport & "<< Moment capacity is adequate.  Demand-Capacity Ratio = " & (dblMdsn / dblPhiFlexMoment).ToString("0.000") & " >>" & vbCrLf & vbCrLf
        Else
            strReport = strReport & "Mdes = " & dblMdsn.ToString("0.0") & " in-kip > PhiMn = " & dblPhiFlexMoment.ToString("0.0") & " in-kip" & vbCrLf
            strReport = strReport & "<< Design moment EXCEEDS moment capacity.  Demand-Capacity Ratio = " & (dblMdsn / dblPhiFlexMoment).ToString("0.000") & " >>" & vbCrLf & vbCrLf
            strNonCompliantLog = strNonCompliantLog & "Insufficient moment capacity.  Demand-Capacity Ratio = " & (dblMdsn / dblPhiFlexMoment).ToString("0.000") & vbCrLf
            bIsDesignOK = False
        End If

        'Check crack control requirements per LRFD 5.6.7

        strReport = strReport & "--> Check crack control requirements per AASHTO LRFD Art. 5.6.7." & vbCrLf

        ' With zero or negative service moment the crack spacing and service stress checks are
        ' skipped entirely, so they cannot fail the design.
        If dblSerMoment <= 0 Then
            strReport = strReport & "No flexural tension exists at critical section under service loads." & vbCrLf
            strReport = strReport & "Crack control requirements need not be checked." & vbCrLf & vbCrLf
        Else

            Dim dbl_dc, dblRho, dblkd, dblJd, dblServReinfStress As Double
            Dim dbl_dcEff, dblPhiFlexcOverPsi, dblPhiFlexcEff, dblServReinfStressLimit As Double
            Dim dblTestValue, dblBlankVar, dblExposureFac, dblAllowableSpacing As Double

            ' dc is the distance from the tension steel centroid to the face, taken as h − de.
            dbl_dc = dblSecHeight - dbl_de

            'determine depth to neutral axis for non-axial or axial bending
            If dblSerAxialLoad = 0 Then

                ' Cracked elastic section with no axial load: k = √((ρn)² + 2ρn) − ρn and j = 1 −
                ' k/3. For example, ρ = 0.005 and n = 8 give ρn = 0.04, k ≈ 0.246 and j ≈ 0.918.
                dblRho = dblReinfArea / (dbl_de * dblSecWidth)
                dblkd = Math.Sqrt((dblRho * MyMaterials.iModRatio) ^ 2 + 2 * dblRho * MyMaterials.iModRatio) - dblRho * MyMaterials.iModRatio
                dblJd = 1 - dblkd / 3
                ' Steel service stress fss = M/(As·j·de), with k and j used as ratios of de.
                dblServReinfStress = dblSerMoment / (dblReinfArea * dblJd * dbl_de)

                strReport = strReport & "Mser = " & dblSerMoment.ToString("0.0") & " in-kip, fss = " & dblServReinfStress.ToString("0.0") & " ksi, h = " & dblSecHeight.ToString("0.00") & " in., dc = " & dbl_dc.ToString("0.00") & " in." & vbCrLf

            Else
                'Find eccentricity of axial load
                Dim dblAxialLoadEccen, dblAxial_kd, dblAxial_jd As Double
                ' Eccentricity of the service axial load measured from the tension steel: the
                ' moment-to-load arm plus the shift from mid-depth to the steel.
                dblAxialLoadEccen = dblSerMoment / dblSerAxialLoad + dbl_de - dblSecHeight / 2

                'Find kd for combined axial and moment
                dblAxial_kd = Math.Min(0.74 + 0.1 * Math.Max(1.15, dblAxialLoadEccen / dbl_de), 0.9)
                ' Both k and j use e/de floored at 1.15. For example, e/de = 1.0 uses 1.15, so k =
                ' min(0.74 + 0.115, 0.9) = 0.855 and j = 1/(1 − 0.855/1.15) ≈ 3.90; e/de = 2.0
                ' reaches the 0.9 cap.
                dblAxial_jd = 1 / (1 - dblAxial_kd / Math.Max(1.15, dblAxialLoadEccen / dbl_de))

                'Find reinforcing stress
                dblServReinfStress = (dblSerMoment + dblSerAxialLoad * (dbl_de - dblSecHeight / 2)) / (dblReinfArea * dblAxial_kd * dblAxial_jd * dbl_de)

                strReport = strReport & "Mser = " & dblSerMoment.ToString("0.0") & " in-kip, Pser = " & dblSerAxialLoad.ToString("0.00") & " kip" & vbCrLf
                strReport = strReport & "fss = " & dblServReinfStress.ToString("0.0") & " ksi, h = " & dblSecHeight.ToString("0.00") & " in., dc = " & dbl_dc.ToString("0.00") & " in." & vbCrLf

            End If

            'Check reinforcing spacing requirements per LRFD 5.6.7
            Dim dblHt2dcRatio, dblAllowableSpacing2 As Double

            ' βs = 1 + dc/(0.7·(h − dc)); for example, h = 12 and dc = 2 give 1 + 2/7 ≈ 1.286.
            dblExposureFac = 1 + dbl_dc / (0.7 * (dblSecHeight - dbl_dc))
            ' Allowable spacing s = 700·γe/(βs·fss) − 2·dc, where dblExposureFactor is the
            ' caller's exposure factor and dblExposureFac is βs. For example, γe = 1, βs = 1.286,
            ' fss = 30 and dc = 2 give 700/38.6 − 4 ≈ 14.1 in.
            dblHt2dcRatio = 700 * dblExposureFactor / (dblExposureFac * dblServReinfStress) - 2 * dbl_dc

            If dblHt2dcRatio >= dblReinfSpacing Then
                strReport = strReport & "Actual Spacing = " & dblReinfSpacing.ToString("0.0") & " in. <= Required Spacing = " & dblHt2dcRatio.ToString("0.0") & " in." & vbCrLf
                strReport = strReport & "<< Spacing is adequate. >>" & vbCrLf
            Else
                strReport = strReport & "Actual Spacing = " & dblReinfSpacing.ToString("0.0") & " in. > Required Spacing = " & dblHt2dcRatio.ToString("0.0") & " in." & vbCrLf
                strReport = strReport & "<< Spacing EXCEEDS required spacing. >>" & vbCrLf
                strNonCompliantLog = strNonCompliantLog & "Spacing does not meet crack control requirements.  Required Spacing = " & dblHt2dcRatio.ToString("0.0") & " in." & vbCrLf
                bIsDesignOK = False
            End If

            'Determine if service level tension reinf stress is less than limit.
            If MyCulvOptions.bIsReinfStressLimited = True Then
                ' The limit is stored as a percentage of yield; for example, 60 with fy = 60 ksi
                ' gives 36 ksi.
                dblServReinfStressLimit = MyMaterials.dblReinfStressLimit / 100 * MyMaterials.dblReinfYieldStr

                If dblServReinfStress <= dblServReinfStressLimit Then
                    strReport = strReport & "fss = " & dblServReinfStress.ToString("0.0") & " ksi <= Service level reinforcing stress limit = " & dblServReinfStressLimit.ToString("0.0") & " ksi" & vbCrLf
                    strReport = strReport & "<< Service level reinforcing stress is adequate. % of yeild stress = " & (dblServReinfStress * 100 / MyMaterials.dblReinfYieldStr).ToString("0.0") & "%. >>" & vbCrLf
                Else
                    strReport = strReport & "fss = " & dblServReinfStress.ToString("0.0") & " ksi > Service level reinforcing stress limit = " & dblServReinfStressLimit.ToString("0.0") & " ksi" & vbCrLf
                    strReport = strReport & "<< Service level reinforcing stress EXCEEDS limit. % of yeild stress = " & (dblServReinfStress * 100 / MyMaterials.dblReinfYieldStr).ToString("0.0") & "%. >>" & vbCrLf
                    strNonCompliantLog = strNonCompliantLog & "Service level reinforcing stress exceeds limit.  % of yeild stress = " & (dblServReinfStress * 100 / MyMaterials.dblReinfYieldStr).ToString("0.0") & "%." & vbCrLf
                    bIsDesignOK = False
                End If
            End If
            ' Ends the crack-control block with a blank line so the next report section is
            ' separated.
            strReport = strReport & vbCrLf
        End If

        ' The flexural result leaves dblCapacity unset; only the shear check fills it.
        Dim MyDesignCheck As New cls_DesignCheck

        With MyDesignCheck
            .strReport = strReport
            .strNonCompliantLog = strNonCompliantLog
            .bIsDesignAdequate = bIsDesignOK
        End With

        Return MyDesignCheck

    End Function

    ''' <summary>
    ''' Delegates the capacity calculation to ConcreteDesign.GetShearCapacity, keeps its report text
    ''' and then adds a pass or fail verdict for walls only. strMember is passed ByRef into that
    ''' call, and the Select Case below reads it only afterwards.
    ''' </summary>
    Public Function GetShearDesignCheck(ByVal MyGeometry As cls_Geometry, ByVal MyResistFactors As cls_ResistFactors, ByVal MyMaterials As cls_Materials, ByVal MyCulvOptions As cls_CulvOptions, ByVal dblReinfArea As Double, ByVal dblSecWidth As Double, ByVal dbl_de As Double, ByVal dbl_dv As Double, ByVal dblDesignAxialForce As Double, ByVal dblDesignShear As Double, ByVal dblDesignMoment As Double, ByRef strMember As String) As cls_DesignCheck

        Dim bIsDesignOK As Boolean = True, strReport As String
        Dim strNonCompliantLog As String = "", MyShearCapacity As New cls_ShearCapacity

        ' The capacity object's report becomes the start of this check's report, so the verdict
        ' lines are appended after the capacity details.
        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, dblReinfArea, dblSecWidth, dbl_de, dbl_dv, dblDesignAxialForce, dblDesignShear, dblDesignMoment, strMember)
        strReport = MyShearCapacity.strReport

        ' Only the exact string "Wall" gets a demand-capacity comparison.
        Select Case strMember
            Case "Wall"
                'Check shear capacity of wall sections
                If dblDesignShear <= MyShearCapacity.dblShearCap Then
                    strReport = strReport & "Vu = " & dblDesignShear.ToString("0.00") & " kip <= PhiVn = " & MyShearCapacity.dblShearCap.ToString("0.00") & " kip" & vbCrLf
                    strReport = strReport & "<< Shear capacity of wall is adequate.  Demand-Capacity Ratio = " & (dblDesignShear / MyShearCapacity.dblShearCap).ToString("0.000") & " >>" & vbCrLf & vbCrLf
                Else
                    strReport = strReport & "Vu = " & dblDesignShear.ToString("0.00") & " kip > PhiVn = " & MyShearCapacity.dblShearCap.ToString("0.00") & " kip" & vbCrLf
                    strReport = strReport & "<< Design shear EXCEEDS shear capacity of wall.  Demand-Capacity Ratio = " & (dblDesignShear / MyShearCapacity.dblShearCap).ToString("0.000") & " >>" & vbCrLf & vbCrLf
                    strNonCompliantLog = strNonCompliantLog & "Insufficient shear capacity.  Demand-Capacity Ratio = " & (dblDesignShear / MyShearCapacity.dblShearCap).ToString("0.000") & vbCrLf
                    bIsDesignOK = False
                End If
            ' Any other member type adds no verdict and cannot fail, so bIsDesignAdequate stays
            ' True.
            Case Else

        End Select

        Dim MyDesignCheck As New cls_DesignCheck

        With MyDesignCheck
            .bIsDesignAdequate = bIsDesignOK
            .strNonCompliantLog = strNonCompliantLog
            .strReport = strReport
            ' The computed capacity is returned for every member type, including ones with no
            ' verdict.
            .dblCapacity = MyShearCapacity.dblShearCap
        End With

        Return MyDesignCheck
    End Function

    ''' <summary>
    ''' Checks a compression member in a fixed order: reinforcement ratio limits, axial range
    ''' against the interaction diagram, factored moment against interpolated PhiMn, then crack
    ''' control under service loads. dblStrDsnForces rows hold (axial, moment) pairs for up to 12
    ''' strength cases, and dblSerDsnForces rows 0 to 2 hold three service cases. MyColProps
    ''' dimensions may be scaled down for the interaction diagram and are scaled back before crack
    ''' control.
    ''' </summary>
    Public Function GetColumnDesignCheck(ByVal MyResistFactors As cls_ResistFactors, ByVal MyMaterials As cls_Materials, ByVal MyCulvOptions As cls_CulvOptions, ByVal MyColProps As cls_ColumnProperties, ByVal dblStrDsnForces(,) As Double, ByVal dblSerDsnForces(,) As Double, ByVal iLoopLimit As Integer, ByVal dblExposureFactor As Double, ByVal dblReinfSpacing As Double) As cls_DesignCheck

        Dim MyStdFun As New StdFun, strReport As String, strNonCompliantLog As String = ""
        Dim dblRatio, dblPhiFlexcOverPsi, dblPhiFlexcEff, dblTestValue, dblSecHeightEff As Double
        Dim dblMuFlex(11), dbl_dT, dblModRupture, dblRho, dblMuMax, dblPreLossStr, dblMcrack As Double
        ' 1.0 means the section is not reduced, and the crack check later relies on that value to
        ' decide whether to undo a scaling.
        Dim dblReinfRatio As Double = 1.0
        Dim bIsColumnOK As Boolean = True, bIsReinfRatioOK, bIsUpperBound, bIsLowerBound, bCrackCheckRequired As Boolean
        Dim dblServReinfStress, dblServAxialForce As Double
        Dim dblLeverArm, dblAxialLoadEccen, dblkd, dblTensionDepth, dbl_dc, dblJd, dblSecArea, dblSecMod As Double
        Dim dblAxial_kd, dblAxial_jd, dblServReinfStressLimit, dblExposureFac, dblAllowableSpacing As Double

        Dim MyColCap As New cls_ColumnCapacity

        'Checks for reinforcing ratio <4% when calculating axial load, factored moments, and amount of reinfrcing per AASHTO LRFD Art. 5.7.4.2.
        dblRatio = (MyColProps.dblAsComp + MyColProps.dblAsTens) / (MyColProps.dblSecWidth * MyColProps.dblSecHeight)
        strReport = "--> Check minimum and maximum reinforcing requirements per AASHTO LRFD" & vbCrLf & "Art. 5.7.4.2." & vbCrLf
        strReport = strReport & "Section Ht. = " & MyColProps.dblSecHeight.ToString("0.00") & " in., Section Wt. = " & MyColProps.dblSecWidth.ToString("0.00") & " in., As Total = " & (MyColProps.dblAsComp + MyColProps.dblAsTens).ToString("0.000") & " in^2" & vbCrLf
        ' The branches run in order, so the upper limit takes priority over the lower one, and the
        ' 0.135·f'c/fy test is only reached when the ratio is between 0.5% and 4%.
        If dblRatio > 0.04 Then
            strReport = strReport & "Reinf. Ratio = " & (dblRatio * 100).ToString("0.00") & "% > 4.00%" & vbCrLf
            strReport = strReport & "<< Reinforcing exceeds maximum reinforcing ratio. >>" & vbCrLf & vbCrLf
            strNonCompliantLog = strNonCompliantLog & "Reinforcing ratio is greater than 4.00%." & vbCrLf
            bIsReinfRatioOK = False
        ElseIf dblRatio < 0.005 Then
            strReport = strReport & "Reinf. Ratio = " & (dblRatio * 100).ToString("0.00") & "% < 0.50%" & vbCrLf
            strReport = strReport & "<< Reinforcing does not satisfy minimum reinforcing ratio. >>" & vbCrLf & vbCrLf
            strNonCompliantLog = strNonCompliantLog & "Reinforcing ratio is less than 0.50%." & vbCrLf
            bIsReinfRatioOK = False
        ElseIf dblRatio >= (0.135 * MyMaterials.dblConcCompStr / MyMaterials.dblReinfYieldStr) Then  'AASHTO LRFD Eq. 5.7.4.2-3
            strReport = strReport & "Reinf. Ratio = " & (dblRatio * 100).ToString("0.00") & "%" & vbCrLf
            strReport = strReport & "<< Reinforcing satisfies minimum and maximum reinforcing limits. >>" & vbCrLf & vbCrLf
            bIsReinfRatioOK = True
        Else 'Use reduced section dimensions
            strReport = strReport & "Reinf. Ratio = " & (dblRatio * 100).ToString("0.00") & "%" & vbCrLf
            strReport = strReport & "<< Reinforcing does not satisfy minimum reinforcing limits per AASHTO" & vbCrLf & "LRFD Eq. 5.7.4.2-3.  Use a reduced section for analysis. >>" & vbCrLf & vbCrLf
            bIsReinfRatioOK = True
            ' Linear scale factor for the reduced section: √(As·min(100, fy/(0.135·f'c))/(b·h)).
            ' For example, As = 1.68, b = 12, h = 20, f'c = 4 and fy = 60 give min(100, 111.1) =
            ' 100 and √(168/240) ≈ 0.837, so h becomes about 16.7 in. and b about 10.0 in.
            dblReinfRatio = Math.Sqrt(((MyColProps.dblAsComp + MyColProps.dblAsTens) * Math.Min(100, MyMaterials.dblReinfYieldStr / MyMaterials.dblConcCompStr / 0.135)) / (MyColProps.dblSecHeight * MyColProps.dblSecWidth))
            ' The depth to the tension steel is shifted so the cover h − dTens stays the same
            ' after scaling; it must use the unscaled height, so it runs before the height is
            ' changed.
            MyColProps.dbl_dTens = (MyColProps.dblSecHeight * dblReinfRatio) - (MyColProps.dblSecHeight - MyColProps.dbl_dTens)
            MyColProps.dblSecHeight = MyColProps.dblSecHeight * dblReinfRatio
            MyColProps.dblSecWidth = MyColProps.dblSecWidth * dblReinfRatio
            strReport = strReport & "--> Reduced Section Ht. = " & MyColProps.dblSecHeight.ToString("0.00") & " in., Reduced Section Wt. = " & MyColProps.dblSecWidth.ToString("0.00") & " in." & vbCrLf & vbCrLf

        End If

        'Create interaction diagram
        MyColCap = ConcreteDesign.GetInteractionDiagram(MyColProps, MyResistFactors, MyMaterials, MyCulvOptions)

        strReport = strReport & "--> Check axial capacity per AASHTO LRFD Art. 5.7.4.4." & vbCrLf
        ' Row 0 of the interaction diagram holds the minimum PhiPn and row iUpperBound the
        ' maximum; column 0 is axial and column 1 is moment.
        strReport = strReport & "Max. PhiPn = " & MyColCap.dblInterDiaPoints(MyColCap.iUpperBound, 0).ToString("0.0") & " kip, Min. PhiPn = " & MyColCap.dblInterDiaPoints(0, 0).ToString("0.0") & " kip" & vbCrLf
        ' Load rows are taken in pairs: the even row is tested against the minimum axial capacity
        ' and the odd row against the maximum. The first pair outside the range fails the column
        ' and stops the loop.
        For i = 0 To iLoopLimit - 1 Step 2
            If (dblStrDsnForces(i, 0) < MyColCap.dblInterDiaPoints(0, 0)) Or (dblStrDsnForces(i + 1, 0) > MyColCap.dblInterDiaPoints(MyColCap.iUpperBound, 0)) Then
                strReport = strReport & ("<< Section has insufficient axial capacity. >>" & vbCrLf & vbCrLf)
                strNonCompliantLog = strNonCompliantLog & "Section has insufficient axial capacity." & vbCrLf
                bIsColumnOK = False
                Exit For
            End If
        Next i

        ' A failed axial check also skips the whole flexural check below.
        If bIsColumnOK Then strReport = strReport & "<< Section has sufficient axial capacity. >>" & vbCrLf & vbCrLf

        'Check flexural capacity per LRFD 5.7.3.2 at each load.
        If (bIsColumnOK) Then
            strReport = strReport & "--> Check flexural capacity per AASHTO LRFD Art. 5.7.3.2.4." & vbCrLf
            strReport = strReport & "Load Case" & vbTab & vbTab & "Pu (kip)" & vbTab & "Mu (in-kip)" & vbTab & "PhiMn (in-kip)" & vbCrLf
            ' Each load case row gets a report line and an interpolated PhiMn; dblMuFlex has room
            ' for 12 rows.
            For i = 0 To iLoopLimit
                For j = 1 To MyColCap.iUpperBound
                    ' Finds the first diagram point whose axial value exceeds Pu and interpolates
                    ' the moment capacity between that point and the one before it. Both branches
                    ' below exit, so only this first bracket is used.
                    If MyColCap.dblInterDiaPoints(j, 0) > dblStrDsnForces(i, 0) Then
                        dblMuFlex(i) = MyStdFun.Interpolate(dblStrDsnForces(i, 0), MyColCap.dblInterDiaPoints(j - 1, 0), MyColCap.dblInterDiaPoints(j, 0), MyColCap.dblInterDiaPoints(j - 1, 1), MyColCap.dblInterDiaPoints(j, 1))
                        ' Rows are labelled in pairs, so rows 0 and 1 both print as Str I - Case
                        ' A, and so on through rows 10 and 11.
                        Select Case i
                            Case 0 To 1 : strReport = strReport & ("Str I - Case A" & vbTab & vbTab & dblStrDsnForces(i, 0).ToString("0.0") & vbTab & vbTab & dblStrDsnForces(i, 1).ToString("0.0") & vbTab & vbTab & dblMuFlex(i).ToString("0.0")) 'This section assumes p.s. live load results are the max moment cases
                            Case 2 To 3 : strReport = strReport & ("Str I - Case B" & vbTab & vbTab & dblStrDsnForces(i, 0).ToString("0.0") & vbTab & vbTab & dblStrDsnForces(i, 1).ToString("0.0") & vbTab & vbTab & dblMuFlex(i).ToString("0.0")) 'This section assumes p.s. live load results are the max moment cases
                            Case 4 To 5 : strReport = strReport & ("Str I - Case C" & vbTab & vbTab & dblStrDsnForces(i, 0).ToString("0.0") & vbTab & vbTab & dblStrDsnForces(i, 1).ToString("0.0") & vbTab & vbTab & dblMuFlex(i).ToString("0.0")) 'This section assumes p.s. live load results are the max moment cases
                            Case 6 To 7 : strReport = strReport & ("Str II - Case A" & vbTab & vbTab & dblStrDsnForces(i, 0).ToString("0.0") & vbTab & vbTab & dblStrDsnForces(i, 1).ToString("0.0") & vbTab & vbTab & dblMuFlex(i).ToString("0.0"))
                            Case 8 To 9 : strReport = strReport & ("Str II - Case B" & vbTab & vbTab & dblStrDsnForces(i, 0).ToString("0.0") & vbTab & vbTab & dblStrDsnForces(i, 1).ToString("0.0") & vbTab & vbTab & dblMuFlex(i).ToString("0.0"))
                            Case 10 To 11 : strReport = strReport & ("Str II - Case C" & vbTab & vbTab & dblStrDsnForces(i, 0).ToString("0.0") & vbTab & vbTab & dblStrDsnForces(i, 1).ToString("0.0") & vbTab & vbTab & dblMuFlex(i).ToString("0.0"))
                        End Select
                        ' Exceeding rows get an asterisk before the line break; others get only
                        ' the line break.
                        If (dblStrDsnForces(i, 1) > dblMuFlex(i)) Then
                            strReport = strReport & "*" & vbCrLf
                            Exit For
                        End If
                        strReport = strReport & vbCrLf
                        Exit For
                    End If
                Next j
            Next i
            strReport = strReport & "* Indicates Mu > PhiMn" & vbCrLf
            ' A row with no bracketing diagram point keeps a PhiMn of 0, so any positive Mu on
            ' that row fails here. Only one insufficiency message is written no matter how many
            ' rows fail.
            For i = 0 To iLoopLimit
                If (dblMuFlex(i) < dblStrDsnForces(i, 1)) Then
                    strReport = strReport & "<< Section has insufficient flexural capacity. >>" & vbCrLf & vbCrLf
                    strNonCompliantLog = strNonCompliantLog & "Section has insufficient flexural capacity." & vbCrLf
                    bIsColumnOK = False
                    Exit For
                End If
            Next i
        End If

        ' This message is added only when both the axial and flexural checks passed.
        If (bIsColumnOK) Then
            strReport = strReport & "<< Section has sufficient flexural capacity. >>" & vbCrLf & vbCrLf
        End If


        'Check crack control requirements per LRFD 5.6.7
        'First, double check if crack control requirements are applicable and find max moment if yes.
        strReport = strReport & "--> Check crack control requirements per AASHTO LRFD Art. 5.6.7" & vbCrLf
        ' Undoes the reduced-section scaling so crack control uses the full section; cover h −
        ' dTens is kept, mirroring the reduction above.
        If dblReinfRatio <> 1.0 Then
            MyColProps.dbl_dTens = (MyColProps.dblSecHeight / dblReinfRatio) - (MyColProps.dblSecHeight - MyColProps.dbl_dTens)
            MyColProps.dblSecWidth = MyColProps.dblSecWidth / dblReinfRatio
            MyColProps.dblSecHeight = MyColProps.dblSecHeight / dblReinfRatio
        End If
        ' Section area and section modulus b·h²/6 give the extreme-fibre stress P/A − M/S for each
        ' service case.
        dblModRupture = 0.24 * Math.Sqrt(MyMaterials.dblConcCompStr)
        dblSecArea = MyColProps.dblSecWidth * MyColProps.dblSecHeight
        dblSecMod = (1 / 6) * MyColProps.dblSecWidth * MyColProps.dblSecHeight ^ 2
        bCrackCheckRequired = False
        ' Crack control applies only if some service case puts the extreme fibre into tension
        ' beyond 0.8·fr. For example, f'c = 4 gives fr = 0.48, so the trigger is a stress below
        ' −0.384 ksi.
        For i = 0 To 2 'check only service load cases III, IV, V.
            If (dblSerDsnForces(i, 0) / dblSecArea) - (dblSerDsnForces(i, 1) / dblSecMod) < (-0.8 * dblModRupture) Then 'Only satisfy crack control requirements if tensile stress due to service loads is greater than 0.8 of modulus of rupture.
                bCrackCheckRequired = True
                Exit For
            End If
        Next
        If (bCrackCheckRequired = False) Then strReport = strReport & "Maximum tensile stress on concrete due to service loads is less than 80% of" & vbCrLf & "modulus of rupture.  Crack control provisions are not applicable." & vbCrLf & vbCrLf

        'Find max and min service moments and axial loads
        If (bCrackCheckRequired) Then
            ' Largest service moment of the three cases, starting from 0 so negative moments never
            ' become the maximum.
            dblMuMax = 0
            For i = 0 To 2
                If dblSerDsnForces(i, 1) > dblMuMax Then dblMuMax = dblSerDsnForces(i, 1)
            Next
        End If
        If (bCrackCheckRequired) Then
            ' Smallest service axial force of the three cases, which may come from a different row
            ' than the largest moment.
            dblServAxialForce = dblSerDsnForces(0, 0)
            For i = 1 To 2
                If dblSerDsnForces(i, 0) < dblServAxialForce Then dblServAxialForce = dblSerDsnForces(i, 0)
            Next
        End If

        'Determine depth to neutral axis, lever arm and steel stress for non-axial or axial bending
        If (bCrackCheckRequired) Then
            ' Same cover distance as in the slab check, now taken from the restored full-section
            ' dimensions.
            dbl_dc = MyColProps.dblSecHeight - MyColProps.dbl_dTens      'thickness of concrete cover
            ' The pure bending and eccentric axial formulas match those in GetFlexuralDesignCheck
            ' but use only the tension steel area dblAsTens.
            If dblServAxialForce = 0 Then
                'reinf. steel ratio
                dblRho = MyColProps.dblAsTens / (MyColProps.dbl_dTens * MyColProps.dblSecWidth)

                'find kd
                dblkd = Math.Sqrt((dblRho * MyMaterials.iModRatio) ^ 2 + 2 * dblRho * MyMaterials.iModRatio) - (dblRho * MyMaterials.iModRatio)

                'find jd
                dblJd = 1 - dblkd / 3

                'find reinforcing stress fs
                dblServReinfStress = dblMuMax / (MyColProps.dblAsTens * dblJd * MyColProps.dbl_dTens)
                strReport = strReport & "Mser = " & dblMuMax.ToString("0.0") & " in-kip, fss = " & dblServReinfStress.ToString("0.0") & " ksi, h = " & MyColProps.dblSecHeight.ToString("0.00") & " in., dc = " & dbl_dc.ToString("0.00") & " in." & vbCrLf
            Else
                'find eccentricity
                dblAxialLoadEccen = dblMuMax / dblServAxialForce + MyColProps.dbl_dTens - MyColProps.dblSecHeight / 2

                'find kd
                dblAxial_kd = Math.Min(0.74 + 0.1 * Math.Max(1.15, (dblAxialLoadEccen / MyColProps.dbl_dTens)), 0.9)

                'find jd
                dblAxial_jd = 1 / (1 - dblAxial_kd / Math.Max(1.15, (dblAxialLoadEccen / MyColProps.dbl_dTens)))

                'find reinforcing stress
                dblServReinfStress = (dblMuMax + dblServAxialForce * (MyColProps.dbl_dTens - MyColProps.dblSecHeight / 2)) / (MyColProps.dblAsTens * dblAxial_kd * dblAxial_jd * MyColProps.dbl_dTens)
                strReport = strReport & "Mser = " & dblMuMax.ToString("0.0") & " in-kip, Pser = " & dblServAxialForce.ToString("0.00") & " kip" & vbCrLf
                strReport = strReport & "fss = " & dblServReinfStress.ToString("0.0") & " ksi, h = " & MyColProps.dblSecHeight.ToString("0.00") & " in., dc = " & dbl_dc.ToString("0.00") & " in." & vbCrLf
            End If

            'Check reinforcing spacing per LRFD 5.6.7
            'Eq. 5.6.7-1
            dblExposureFac = 1 + (dbl_dc / (0.7 * (MyColProps.dblSecHeight - dbl_dc)))
            ' Same allowable spacing formula as the slab check, with dblExposureFac as βs and
            ' dblExposureFactor as the caller's exposure factor.
            dblAllowableSpacing = (700 * dblExposureFactor / (dblExposureFac * dblServReinfStress)) - (2 * dbl_dc)

            If dblAllowableSpacing >= dblReinfSpacing Then
                strReport = strReport & "Actual Spacing = " & dblReinfSpacing.ToString("0.0") & " in. <= Required Spacing = " & dblAllowableSpacing.ToString("0.0") & " in." & vbCrLf
                strReport = strReport & "<< Spacing is adequate. >>" & vbCrLf
            Else
                strReport = strReport & "Actual Spacing = " & dblReinfSpacing.ToString("0.0") & " in. > Required Spacing = " & dblAllowableSpacing.ToString("0.0") & " in." & vbCrLf
                strReport = strReport & "<< Spacing EXCEEDS required spacing. >>" & vbCrLf
                strNonCompliantLog = strNonCompliantLog & "Spacing does not meet crack control requirements.  Required Spacing = " & dblAllowableSpacing.ToString("0.0") & " in." & vbCrLf
                bIsColumnOK = False
            End If

            'Determine if service level tension reinf stress is less than limit.
            If MyCulvOptions.bIsReinfStressLimited = True Then
                ' Service stress limit as a percentage of yield, applied only when the culvert
                ' options turn it on.
                dblServReinfStressLimit = MyMaterials.dblReinfStressLimit / 100 * MyMaterials.dblReinfYieldStr

                If dblServReinfStress <= dblServReinfStressLimit Then
                    strReport = strReport & "fss = " & dblServReinfStress.ToString("0.0") & " ksi <= Service level reinforcing stress limit = " & dblServReinfStressLimit.ToString("0.0") & " ksi" & vbCrLf
                    strReport = strReport & "<< Service level reinforcing stress is adequate. % of yeild stress = " & (dblServReinfStress * 100 / MyMaterials.dblReinfYieldStr).ToString("0.0") & "%. >>" & vbCrLf
                Else
                    strReport = strReport & "fss = " & dblServReinfStress.ToString("0.0") & " ksi > Service level reinforcing stress limit = " & dblServReinfStressLimit.ToString("0.0") & " ksi" & vbCrLf
                    strReport = strReport & "<< Service level reinforcing stress EXCEEDS limit. % of yeild stress = " & (dblServReinfStress * 100 / MyMaterials.dblReinfYieldStr).ToString("0.0") & "%. >>" & vbCrLf
                    strNonCompliantLog = strNonCompliantLog & "Service level reinforcing stress exceeds limit.  % of yeild stress = " & (dblServReinfStress * 100 / MyMaterials.dblReinfYieldStr).ToString("0.0") & "%." & vbCrLf
                    bIsColumnOK = False
                End If
            End If

            strReport = strReport & vbCrLf

        End If

        ' The final verdict also needs the reinforcement ratio check, which is kept apart from
        ' bIsColumnOK so the axial and flexural checks still run after a ratio failure.
        If bIsColumnOK = True And bIsReinfRatioOK = True Then
            bIsColumnOK = True
        Else
            bIsColumnOK = False
        End If

        ' As with the flexural check, dblCapacity is not set on the column result.
        Dim MyDesignCheck As New cls_DesignCheck

        With MyDesignCheck
            .strReport = strReport
            .strNonCompliantLog = strNonCompliantLog
            .bIsDesignAdequate = bIsColumnOK
        End With

        Return MyDesignCheck

    End Function


#End Region


#End Region


End Module
