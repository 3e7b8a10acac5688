''' <summary>
''' Live load: dynamic load allowance, the moving-vehicle envelopes and the code and owner
''' envelopes. Every envelope is (member, station, 0 axial / 1 shear / 2 moment, 0 min / 1 max)
''' and starts at zero, the unloaded state.
''' </summary>
Partial Public Module Loads

    ''' <summary>
    ''' Returns the dynamic load allowance in percent; 0 when bIsIMApplied is False.
    ''' </summary>
    Public Function GetPercentIM(ByVal CulvGeometry As cls_Geometry, ByVal CulvLiveLoad As cls_LiveLoad, ByVal CulvOptions As cls_CulvOptions) As cls_rtrnGetPercentIM
        Dim rtrnGetPercentIM As New cls_rtrnGetPercentIM
        Dim dblFillDepth As Double = CulvGeometry.dblFillDepth

        If CulvOptions.bIsIMApplied = False Then
            rtrnGetPercentIM.dblPercentIM = 0.0#
        ElseIf IsLFR(CulvOptions) Then
            ' [choice] Std. Spec. 3.8.2.3: 30 % up to 1 ft of fill, 20 % to 2 ft, 10 % below 3 ft
            ' (the report says "included if fill depth is less than 3 ft"), none beyond.
            If dblFillDepth <= 12.0# Then
                rtrnGetPercentIM.dblPercentIM = 30.0#
            ElseIf dblFillDepth <= 24.0# Then
                rtrnGetPercentIM.dblPercentIM = 20.0#
            ElseIf dblFillDepth < 36.0# Then
                rtrnGetPercentIM.dblPercentIM = 10.0#
            End If
        ElseIf dblFillDepth <= CulvLiveLoad.dblMaxFillDepthIM Then
            ' [choice] LRFD 3.6.2.2: IM = 33 (1 - 0.125 DE) with DE the fill depth in ft, not below 0.
            rtrnGetPercentIM.dblPercentIM = Math.Max(0.0#, CulvLiveLoad.iMaxPercentIM * (1.0# - 0.125 * dblFillDepth / 12.0#))
        End If

        Return rtrnGetPercentIM
    End Function

    ''' <summary>
    ''' Moves every active vehicle across the roof and stores its min/max envelope, with impact and
    ''' the multiple presence factor, in its dblSecForcesLLIM. Inactive vehicles are left alone.
    ''' </summary>
    Public Function GetSecForcesLLIM(ByVal CulvGeometry As cls_Geometry, ByVal CulvMaterials As cls_Materials, ByVal CulvStructAnalysis As cls_StructAnalysis,
                                     ByVal CulvJointStiffness As cls_JointStiffness, ByVal CulvPercentIM As cls_rtrnGetPercentIM, ByVal CulvOptions As cls_CulvOptions,
                                     ByVal CulvLiveLoad As cls_LiveLoad, ByVal VehicleList As Collection) As Collection
        Dim Basis As New cls_LiveLoadBasis(CulvGeometry, CulvMaterials, CulvStructAnalysis, CulvJointStiffness, CulvOptions, CulvLiveLoad)

        For Each MyVehicle As cls_Vehicle In VehicleList
            If MyVehicle.bIsLiveLoadItem Then
                MyVehicle.dblSecForcesLLIM = GetSecForcesDistributedLL(Basis, MyVehicle, CulvPercentIM, CulvOptions, CulvLiveLoad).dblSecForcesLLTruck
            End If
        Next

        Return VehicleList
    End Function

    ''' <summary>
    ''' Envelope of the active code vehicles, plus the HL93 lane load (without impact) when it is
    ''' applied and a code vehicle is active. Zeros when no code vehicle is active. Reads the
    ''' vehicle arrays that GetSecForcesLLIM filled.
    ''' </summary>
    Public Function GetSecForcesLLIM_Code(ByVal CulvGeometry As cls_Geometry, ByVal CulvMaterials As cls_Materials, ByVal CulvStructAnalysis As cls_StructAnalysis,
                                          ByVal CulvJointStiffness As cls_JointStiffness, ByVal CulvPercentIM As cls_rtrnGetPercentIM, ByVal CulvOptions As cls_CulvOptions,
                                          ByVal CulvLiveLoad As cls_LiveLoad, ByVal VehicleList As Collection) As cls_rtrnGetSecForcesLLIM_Code
        Dim rtrnGetSecForcesLLIM_Code As New cls_rtrnGetSecForcesLLIM_Code
        Dim dblLane(,,,) As Double = Nothing
        Dim bIsCodeVehicleActive As Boolean = EnvelopeVehicles(VehicleList, True, rtrnGetSecForcesLLIM_Code.dblSecForcesLLIMCode)

        If bIsCodeVehicleActive And CulvOptions.bIsLaneLoadApplied Then
            dblLane = GetSecForcesLaneLL(New cls_LiveLoadBasis(CulvGeometry, CulvMaterials, CulvStructAnalysis, CulvJointStiffness, CulvOptions, CulvLiveLoad)).dblSecForcesLLLane
            ' The lane load acts with the vehicle: its min adds to the min and its max to the max.
            For n1 = 0 To 9
                For n2 = 0 To 10
                    For n3 = 0 To 2
                        For n4 = 0 To 1
                            rtrnGetSecForcesLLIM_Code.dblSecForcesLLIMCode(n1, n2, n3, n4) += dblLane(n1, n2, n3, n4)
                        Next n4
                    Next n3
                Next n2
            Next n1
        End If

        Return rtrnGetSecForcesLLIM_Code
    End Function

    ''' <summary>
    ''' Envelope of the active non-code (owner) vehicles; zeros when none is active.
    ''' </summary>
    Public Function GetSecForcesLLIM_Owner(ByVal CulvGeometry As cls_Geometry, ByVal CulvMaterials As cls_Materials, ByVal CulvStructAnalysis As cls_StructAnalysis,
                                           ByVal CulvJointStiffness As cls_JointStiffness, ByVal CulvPercentIM As cls_rtrnGetPercentIM, ByVal CulvOptions As cls_CulvOptions,
                                           ByVal CulvLiveLoad As cls_LiveLoad, ByVal VehicleList As Collection) As cls_rtrnGetSecForcesLLIM_Owner
        Dim rtrnGetSecForcesLLIM_Owner As New cls_rtrnGetSecForcesLLIM_Owner
        EnvelopeVehicles(VehicleList, False, rtrnGetSecForcesLLIM_Owner.dblSecForcesLLIMOwner)
        Return rtrnGetSecForcesLLIM_Owner
    End Function

    ''' <summary>
    ''' LFR is a rating run by the Standard Specifications; design and LRFR follow LRFD.
    ''' </summary>
    Private Function IsLFR(ByVal CulvOptions As cls_CulvOptions) As Boolean
        Return Not CulvOptions.bIsProgramInDesignMode And Not CulvOptions.bIsRatingMethodLRFR
    End Function

    ''' <summary>
    ''' Envelopes into dblEnv the stored arrays of the active vehicles whose bIsCodeVehicle equals
    ''' bIsCode. Returns True if there was one.
    ''' </summary>
    Private Function EnvelopeVehicles(ByVal VehicleList As Collection, ByVal bIsCode As Boolean, ByVal dblEnv(,,,) As Double) As Boolean
        Dim bIsFound As Boolean = False
        For Each MyVehicle As cls_Vehicle In VehicleList
            If MyVehicle.bIsLiveLoadItem And MyVehicle.bIsCodeVehicle = bIsCode Then
                bIsFound = True
                For n1 = 0 To 9
                    For n2 = 0 To 10
                        For n3 = 0 To 2
                            dblEnv(n1, n2, n3, 0) = Math.Min(dblEnv(n1, n2, n3, 0), MyVehicle.dblSecForcesLLIM(n1, n2, n3, 0))
                            dblEnv(n1, n2, n3, 1) = Math.Max(dblEnv(n1, n2, n3, 1), MyVehicle.dblSecForcesLLIM(n1, n2, n3, 1))
                        Next n3
                    Next n2
                Next n1
            End If
        Next
        Return bIsFound
    End Function

    ''' <summary>
    ''' Envelope of one vehicle: both directions of travel and, with bIsVariableAxleSpacingUsed,
    ''' every spacing of its variable gap; then times (1 + IM/100) and the multiple presence factor.
    ''' </summary>
    Private Function GetSecForcesDistributedLL(ByVal Basis As cls_LiveLoadBasis, ByVal MyVehicle As cls_Vehicle, ByVal CulvPercentIM As cls_rtrnGetPercentIM,
                                               ByVal CulvOptions As cls_CulvOptions, ByVal CulvLiveLoad As cls_LiveLoad) As cls_rtrnGetSecForcesDistributedLL
        Dim rtrnGetSecForcesDistributedLL As New cls_rtrnGetSecForcesDistributedLL
        Dim dblEnv(1, 329) As Double
        Dim dblWeights(MyVehicle.iNoOfAxles - 1) As Double
        Dim dblSpacing(MyVehicle.iNoOfAxles - 2) As Double
        Dim iVariable As Integer = -1
        Dim dblFrom As Double
        Dim dblTo As Double
        Dim dblFactor As Double = (1.0# + CulvPercentIM.dblPercentIM / 100.0#) * Basis.dblMultiplePresence

        Array.Copy(MyVehicle.dblAxleWeights, dblWeights, dblWeights.Length)
        Array.Copy(MyVehicle.dblAxleSpacing, dblSpacing, dblSpacing.Length)

        ' The variable gaps the report prints: HL93 and HS20 Truck second spacing 14 to 30 ft, SU8
        ' Truck first spacing 6 to 14 ft, in steps of dblAxleSpacingIncrement (the last step ends
        ' on the upper value).
        If CulvOptions.bIsVariableAxleSpacingUsed Then
            Select Case MyVehicle.strVehicleName
                Case "HL93 Truck", "HS20 Truck" : iVariable = 1 : dblFrom = 168.0# : dblTo = 360.0#
                Case "SU8 Truck" : iVariable = 0 : dblFrom = 72.0# : dblTo = 168.0#
            End Select
        End If

        If iVariable >= 0 And iVariable <= UBound(dblSpacing) Then
            Dim dblGap As Double = dblFrom
            Do
                dblSpacing(iVariable) = Math.Min(dblGap, dblTo)
                For iDirection = 0 To 1
                    Basis.EnvelopeVehicle(dblWeights, dblSpacing, dblEnv)
                    Array.Reverse(dblWeights)
                    Array.Reverse(dblSpacing)
                Next iDirection
                dblGap += CulvLiveLoad.dblAxleSpacingIncrement
            Loop While dblGap < dblTo + CulvLiveLoad.dblAxleSpacingIncrement And CulvLiveLoad.dblAxleSpacingIncrement > 0.0#
        Else
            For iDirection = 0 To 1
                Basis.EnvelopeVehicle(dblWeights, dblSpacing, dblEnv)
                Array.Reverse(dblWeights)
                Array.Reverse(dblSpacing)
            Next iDirection
        End If

        For n1 = 0 To 9
            For n2 = 0 To 10
                For n3 = 0 To 2
                    For n4 = 0 To 1
                        rtrnGetSecForcesDistributedLL.dblSecForcesLLTruck(n1, n2, n3, n4) = dblEnv(n4, (n1 * 11 + n2) * 3 + n3) * dblFactor
                    Next n4
                Next n3
            Next n2
        Next n1

        Return rtrnGetSecForcesDistributedLL
    End Function

    ''' <summary>
    ''' HL93 lane load, LRFD 3.6.1.2.4: 0.64 klf over a 10-ft lane, 0.064 ksf, taken on the roof
    ''' per 12-in strip without spreading through the fill [choice], times the multiple presence
    ''' factor and without impact (LRFD 3.6.2.1). Each roof span is loaded or not, whichever
    ''' enlarges the effect, so the min sums the negative span effects and the max the positive.
    ''' </summary>
    Private Function GetSecForcesLaneLL(ByVal Basis As cls_LiveLoadBasis) As cls_rtrnGetSecForcesLaneLL
        Dim rtrnGetSecForcesLaneLL As New cls_rtrnGetSecForcesLaneLL
        Dim dblLane As Double = 0.064 / 144.0# * 12.0# * Basis.dblMultiplePresence
        Dim dblSpan(329) As Double

        For iSpan = 0 To Basis.iNoOfCells - 1
            Basis.GetPatchForces(Basis.dblRoofStart(iSpan), Basis.dblRoofStart(iSpan + 1), dblLane, dblSpan)
            For n1 = 0 To 9
                For n2 = 0 To 10
                    For n3 = 0 To 2
                        Dim dblValue As Double = dblSpan((n1 * 11 + n2) * 3 + n3)
                        rtrnGetSecForcesLaneLL.dblSecForcesLLLane(n1, n2, n3, 0) += Math.Min(dblValue, 0.0#)
                        rtrnGetSecForcesLaneLL.dblSecForcesLLLane(n1, n2, n3, 1) += Math.Max(dblValue, 0.0#)
                    Next n3
                Next n2
            Next n1
        Next iSpan

        Return rtrnGetSecForcesLaneLL
    End Function

    ''' <summary>
    ''' The roof of one analysis laid out as a line from 0 (left end of roof member 0) to
    ''' dblRoofLength, the axle load spread through the fill, and the section forces of unit loads
    ''' on that line. Loads are linear, so a patch from a to b is the response to a unit load over
    ''' 0..b less the one over 0..a; these and the unit point-load responses are solved once per
    ''' position through StructAnalysis.GetSectionForces and kept, so vehicles moving on the same
    ''' step grid reuse them. Responses are flat arrays indexed (member · 11 + station) · 3 + force.
    ''' </summary>
    Private Class cls_LiveLoadBasis
        Public iNoOfCells As Integer
        Public dblRoofStart(3) As Double
        Public dblRoofLength As Double
        ' Along the span: the length of one axle's patch (0 = point load). Across: the width
        ' carrying one axle, so a 12-in strip takes P · 12 / dblAxleWidth.
        Public dblPatchLength As Double
        Public dblAxleWidth As Double
        Public dblMultiplePresence As Double
        Private dblStep As Double
        Private bIsMerged As Boolean
        Private bIsDisappearing As Boolean
        Private CulvOptions As cls_CulvOptions
        Private CulvStructAnalysis As cls_StructAnalysis
        Private CulvJointStiffness As cls_JointStiffness
        Private PatchCache As New Dictionary(Of Double, Double())
        Private PointCache As New Dictionary(Of Double, Double())

        Sub New(ByVal CulvGeometry As cls_Geometry, ByVal CulvMaterials As cls_Materials, ByVal CulvStructAnalysis As cls_StructAnalysis,
                ByVal CulvJointStiffness As cls_JointStiffness, ByVal CulvOptions As cls_CulvOptions, ByVal CulvLiveLoad As cls_LiveLoad)
            Dim bIsLFR As Boolean = IsLFR(CulvOptions)
            Dim dblFill As Double = CulvGeometry.dblFillDepth
            ' The LFR lock means 1.75; the form value is not trusted there.
            Dim dblLLDF As Double = If(bIsLFR, 1.75, CulvMaterials.dblFillInterFactor)
            Dim dblTireLength As Double = If(bIsLFR, 0.0#, CulvLiveLoad.dblTirePatchLength)
            Dim dblTireWidth As Double = If(bIsLFR, 0.0#, CulvLiveLoad.dblTirePatchWidth)
            Dim dblWheelWidth As Double
            ' [choice] Wheel gauge 6 ft, LRFD 3.6.1.2.2 and Std. Spec. 3.7, for every vehicle.
            Const dblGauge As Double = 72.0#

            Me.CulvOptions = CulvOptions
            Me.CulvStructAnalysis = CulvStructAnalysis
            Me.CulvJointStiffness = CulvJointStiffness
            iNoOfCells = CulvGeometry.iNoOfCells
            For iSpan = 0 To iNoOfCells - 1
                dblRoofStart(iSpan + 1) = dblRoofStart(iSpan) + CulvStructAnalysis.dblMembLength(iSpan)
            Next iSpan
            dblRoofLength = dblRoofStart(iNoOfCells)
            dblStep = CulvLiveLoad.dblMaxStepDist
            bIsMerged = CulvOptions.bIsOverlappingAxleLoadsMerged
            bIsDisappearing = CulvOptions.bIsDisappearingAxleEffectUsed
            ' [choice] One loaded lane: LRFD 3.6.1.1.2 m = 1.2 (design and LRFR, all vehicles and
            ' the lane load); the Std. Spec. has no such factor for one lane, so 1.0 in LFR.
            dblMultiplePresence = If(bIsLFR, 1.0#, 1.2)

            ' [choice] The depth spread through is dblFillDepth as entered, the depth the live-load
            ' gating and the impact rule also use; the pavement is not added to it.
            If dblFill >= 24.0# Then
                ' [choice] LRFD 3.6.1.2.6 (LFR: Std. Spec. 3.30, a square of 1.75 H, no tire patch):
                ' each wheel spreads over (Wt + LLDF·H) × (Lt + LLDF·H). The 8th edition (2013
                ' revision, 3.6.1.2.6b) adds 0.06·Di across the span, Di the clear span. When the
                ' two wheels' widths meet (beyond the wheel interaction depth) the axle spreads
                ' over gauge + one wheel width, otherwise over two wheel widths. Along the span
                ' adjacent axles interact through bIsOverlappingAxleLoadsMerged.
                dblWheelWidth = dblTireWidth + dblLLDF * dblFill
                If Not bIsLFR And Not CulvOptions.bIsLLDistPerLRFD5thEd Then dblWheelWidth += 0.06 * CulvGeometry.dblCellSpan
                dblAxleWidth = If(dblWheelWidth < dblGauge, 2.0# * dblWheelWidth, dblGauge + dblWheelWidth)
                dblPatchLength = dblTireLength + dblLLDF * dblFill
            Else
                ' [choice] Under 2 ft of fill an axle acts on a strip. LRFD 4.6.2.10.2:
                ' E = 96 + 1.44 S in (S clear span in ft). LFR, Std. Spec. 3.24.3.2 case B: a
                ' wheel on E = 4 + 0.06 S ft, at most 7 ft, so an axle on twice that. Along the span
                ' the tire length plus LLDF·H with bIsLLDistribParallelToSpan, else a point load.
                If bIsLFR Then
                    dblAxleWidth = 2.0# * Math.Min(48.0# + 0.06 * CulvGeometry.dblCellSpan, 84.0#)
                Else
                    dblAxleWidth = 96.0# + 1.44 * CulvGeometry.dblCellSpan / 12.0#
                End If
                dblPatchLength = If(CulvOptions.bIsLLDistribParallelToSpan, dblTireLength + dblLLDF * dblFill, 0.0#)
            End If
        End Sub

        ''' <summary>
        ''' Runs the axles (dblWeights(0) leading, dblSpacing(i) the gap behind axle i) from the
        ''' left, fully off the roof, to the right, fully off, in steps of dblMaxStepDist, and
        ''' widens dblEnv(0 min / 1 max, flat index). With bIsDisappearingAxleEffectUsed
        ''' (LRFD 3.6.1.3.1) each effect sums only the axle (or merged group) contributions of the
        ''' sign being enveloped.
        ''' </summary>
        Sub EnvelopeVehicle(ByVal dblWeights() As Double, ByVal dblSpacing() As Double, ByVal dblEnv(,) As Double)
            Dim iNoOfAxles As Integer = dblWeights.Length
            Dim dblOffset(iNoOfAxles - 1) As Double
            Dim dblGroup(iNoOfAxles - 1, 329) As Double
            Dim dblForces(329) As Double
            Dim iNoOfValues As Integer = CulvStructAnalysis.iNoOfMembers * 33
            Dim iNoOfGroups As Integer
            Dim iFirst As Integer
            Dim dblLoad As Double

            For iAxle = 1 To iNoOfAxles - 1
                dblOffset(iAxle) = dblOffset(iAxle - 1) + dblSpacing(iAxle - 1)
            Next iAxle

            ' The lead axle steps on a grid through the roof centre, so the positions are symmetric
            ' about it and whole-foot axle spacings land on the same grid (shared unit responses).
            Dim dblReach As Double = 0.5 * (dblRoofLength + dblPatchLength)
            For iStep = CInt(Math.Floor(-dblReach / dblStep)) To CInt(Math.Ceiling((dblReach + dblOffset(iNoOfAxles - 1)) / dblStep))
                Dim dblLead As Double = 0.5 * dblRoofLength + iStep * dblStep
                iNoOfGroups = 0
                Dim iAxle As Integer = 0
                Do While iAxle < iNoOfAxles
                    ' Axles whose patches overlap along the span merge into one patch over their
                    ' combined length, carrying their sum.
                    iFirst = iAxle
                    dblLoad = dblWeights(iAxle)
                    Do While bIsMerged And iAxle < iNoOfAxles - 1 AndAlso dblSpacing(iAxle) < dblPatchLength
                        iAxle += 1
                        dblLoad += dblWeights(iAxle)
                    Loop
                    Dim dblA As Double = dblLead - dblOffset(iAxle) - 0.5 * dblPatchLength
                    Dim dblB As Double = dblLead - dblOffset(iFirst) + 0.5 * dblPatchLength
                    If dblB >= 0.0# And dblA <= dblRoofLength And dblLoad <> 0.0# Then
                        If dblPatchLength > 0.0# Then
                            GetPatchForces(dblA, dblB, dblLoad * 12.0# / (dblAxleWidth * (dblB - dblA)), dblForces)
                        Else
                            GetPointForces(dblA, dblLoad * 12.0# / dblAxleWidth, dblForces)
                        End If
                        For n1 = 0 To iNoOfValues - 1
                            dblGroup(iNoOfGroups, n1) = dblForces(n1)
                        Next n1
                        iNoOfGroups += 1
                    End If
                    iAxle += 1
                Loop

                For n1 = 0 To iNoOfValues - 1
                    Dim dblMin As Double = 0.0#
                    Dim dblMax As Double = 0.0#
                    For iGroup = 0 To iNoOfGroups - 1
                        If bIsDisappearing Then
                            If dblGroup(iGroup, n1) < 0.0# Then dblMin += dblGroup(iGroup, n1) Else dblMax += dblGroup(iGroup, n1)
                        Else
                            dblMin += dblGroup(iGroup, n1)
                        End If
                    Next iGroup
                    If Not bIsDisappearing Then dblMax = dblMin
                    If dblMin < dblEnv(0, n1) Then dblEnv(0, n1) = dblMin
                    If dblMax > dblEnv(1, n1) Then dblEnv(1, n1) = dblMax
                Next n1
            Next iStep
        End Sub

        ''' <summary>
        ''' dblForces = forces of intensity dblLoad (kip/in per strip) from dblA to dblB, the parts
        ''' beyond the roof dropped.
        ''' </summary>
        Sub GetPatchForces(ByVal dblA As Double, ByVal dblB As Double, ByVal dblLoad As Double, ByVal dblForces() As Double)
            Dim dblUpToB() As Double = GetUnitForces(PatchCache, Math.Min(dblB, dblRoofLength), False)
            Dim dblUpToA() As Double = GetUnitForces(PatchCache, Math.Max(dblA, 0.0#), False)
            For n1 = 0 To 329
                dblForces(n1) = dblLoad * (dblUpToB(n1) - dblUpToA(n1))
            Next n1
        End Sub

        Sub GetPointForces(ByVal dblX As Double, ByVal dblLoad As Double, ByVal dblForces() As Double)
            Dim dblUnit() As Double = GetUnitForces(PointCache, dblX, True)
            For n1 = 0 To 329
                dblForces(n1) = dblLoad * dblUnit(n1)
            Next n1
        End Sub

        ''' <summary>
        ''' Unit point load at dblX, or unit load per inch over 0..dblX, on the roof, with the floor
        ''' soil pressure that balances it: uniform, or with bIsLLSoilPressDistribTriangular a rigid
        ''' body (linear) pressure with the same resultant and moment about the floor centre.
        ''' </summary>
        Private Function GetUnitForces(ByVal Cache As Dictionary(Of Double, Double()), ByVal dblX As Double, ByVal bIsPoint As Boolean) As Double()
            Dim dblKey As Double = Math.Round(dblX, 6)
            Dim dblUnit() As Double = Nothing
            If Cache.TryGetValue(dblKey, dblUnit) Then Return dblUnit
            dblUnit = New Double(329) {}
            Cache.Add(dblKey, dblUnit)
            If dblKey <= 0.0# And Not bIsPoint Then Return dblUnit

            Dim dblTrans(9, 0, 3) As Double
            Dim dblAxial(9, 0, 2) As Double
            Dim dblPoint(9, 0, 1) As Double
            Dim dblResultant As Double = If(bIsPoint, 1.0#, dblKey)
            Dim dblEccentricity As Double = If(bIsPoint, dblKey, 0.5 * dblKey) - 0.5 * dblRoofLength
            Dim bIsPlaced As Boolean = False

            For iSpan = 0 To iNoOfCells - 1
                Dim dblLength As Double = dblRoofStart(iSpan + 1) - dblRoofStart(iSpan)
                Dim dblLocal As Double = (dblKey - dblRoofStart(iSpan)) / dblLength
                If bIsPoint Then
                    If Not bIsPlaced And dblLocal <= 1.0# Then
                        dblPoint(iSpan, 0, 0) = 1.0#
                        dblPoint(iSpan, 0, 1) = Math.Max(dblLocal, 0.0#)
                        bIsPlaced = True
                    End If
                ElseIf dblLocal > 0.0# Then
                    dblTrans(iSpan, 0, 0) = 1.0#
                    dblTrans(iSpan, 0, 2) = 1.0#
                    dblTrans(iSpan, 0, 3) = Math.Min(dblLocal, 1.0#)
                End If
                ' The floor member under roof member iSpan; upward pressure is negative.
                Dim iFloor As Integer = 2 * iNoOfCells + 1 + iSpan
                For iEnd = 0 To 1
                    Dim dblPressure As Double = dblResultant / dblRoofLength
                    If CulvOptions.bIsLLSoilPressDistribTriangular Then
                        dblPressure += 12.0# * dblResultant * dblEccentricity * (dblRoofStart(iSpan + iEnd) - 0.5 * dblRoofLength) / dblRoofLength ^ 3
                    End If
                    dblTrans(iFloor, 0, 2 * iEnd) = -dblPressure
                Next iEnd
                dblTrans(iFloor, 0, 3) = 1.0#
            Next iSpan

            Dim dblSectionForces(,,) As Double = StructAnalysis.GetSectionForces(dblTrans, dblAxial, dblPoint, CulvOptions, CulvStructAnalysis, CulvJointStiffness).dblSectionForces
            For n1 = 0 To 9
                For n2 = 0 To 10
                    For n3 = 0 To 2
                        dblUnit((n1 * 11 + n2) * 3 + n3) = dblSectionForces(n1, n2, n3)
                    Next n3
                Next n2
            Next n1
            Return dblUnit
        End Function
    End Class

End Module
