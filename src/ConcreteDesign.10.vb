Partial Module ConcreteDesign

    ''' <summary>
    ''' Check available reinforcement development and bar cutoff locations
    ''' </summary>
    Public Function GetLongitReinfCheck(ByVal MyResistFactors As cls_ResistFactors, _
                                        ByVal MyMaterials As cls_Materials, _
                                        ByVal MySectionForces As cls_SectionForces, _
                                        ByVal MyVehicleList As Collection, _
                                        ByVal dblInitalSection As Double, _
                                        ByVal dblAsProv As Double, _
                                        ByVal dbl_dv As Double, _
                                        ByVal iMembNumber As Integer) As Double
        Dim dblAxDL As Double
        Dim dblShear As Double
        Dim dblMoment As Double
        Dim bUsePrimaryLLStr As Boolean
        Dim TempMyVehicle As New cls_Vehicle
        Dim MyStdFun As New StdFun

        Dim dblSection As Double
        ' dblSection is the only state carried from one load case loop to the next, so the loop
        ' order decides where each search begins.
        dblSection = dblInitalSection 'Store initial value

        'Check if other live load vehicle exists in addition to code vehicles
        bUsePrimaryLLStr = False
        For Each TempMyVehicle In MyVehicleList
            ' This is set only when some item is a live load and not a code vehicle. An empty list
            ' leaves it False.
            If TempMyVehicle.bIsLiveLoadItem And Not TempMyVehicle.bIsCodeVehicle Then bUsePrimaryLLStr = True : Exit For
        Next

        'Select Axial Load String
        Dim iAxStrn As Double
        ' This value picks the last index of the axial entries: string 1 for members numbered 1 or
        ' less, string 0 for the rest.
        If iMembNumber <= 1 Then
            iAxStrn = 1 'Bottom Slab (Is Tension)
        Else
            iAxStrn = 0  'Walls (Is Compression)
        End If

        ' The position is a fraction of member length from 0 to 1. Forces are stored at tenth
        ' points 0 to 10 and interpolated between the two nearest. For example, 0.375 gives x =
        ' 3.75 between points 3 and 4. A failing check moves 0.025, a quarter of a tenth point. At
        ' or below 0.5 it steps toward 0, above 0.5 toward 1, and 0.5 itself steps toward 0. Steps
        ' never cross 0.5, so the direction stays fixed for the whole search.
        Do Until dblSection < 0 Or dblSection > 1
            'Determine resistance limit state total axial load of superstructure
            dblAxDL = MyStdFun.Interpolate(dblSection * 10, Math.Floor(dblSection * 10), Math.Ceiling(dblSection * 10), _
                                           MySectionForces.dblSecForcesStr1a(iMembNumber, Math.Floor(dblSection * 10), 2, iAxStrn), _
                                           MySectionForces.dblSecForcesStr1a(iMembNumber, Math.Ceiling(dblSection * 10), 2, iAxStrn))
            ' In VB And binds tighter than OrElse, so this reads (axial below zero for members
            ' numbered 1 or less) OrElse (axial above zero for the others). The search stops at
            ' the current position, and every following loop starts from that point.
            If dblAxDL < 0 And iMembNumber <= 1 OrElse dblAxDL > 0 And iMembNumber > 1 Then Exit Do

            ' Shear demand is the larger magnitude of strings 0 and 1 at this section. The moment
            ' below uses string 1 only.
            dblShear = Math.Max(Math.Abs(MyStdFun.Interpolate(dblSection * 10, Math.Floor(dblSection * 10), Math.Ceiling(dblSection * 10), _
                                                              MySectionForces.dblSecForcesStr1a(iMembNumber, Math.Floor(dblSection * 10), 1, 0), _
                                                              MySectionForces.dblSecForcesStr1a(iMembNumber, Math.Ceiling(dblSection * 10), 1, 0))), _
                                Math.Abs(MyStdFun.Interpolate(dblSection * 10, Math.Floor(dblSection * 10), Math.Ceiling(dblSection * 10), _
                                                              MySectionForces.dblSecForcesStr1a(iMembNumber, Math.Floor(dblSection * 10), 1, 1), _
                                                              MySectionForces.dblSecForcesStr1a(iMembNumber, Math.Ceiling(dblSection * 10), 1, 1))))

            ' For the capacity check below, take As 1.0 and yield 60, so capacity is 60. Axial 18
            ' with phiComp 0.9 gives 10. Moment 378 with dv 10 and phiTens 0.9 gives 42. Shear 7.5
            ' with phiShear 0.75 gives 10. Demand is 62, which exceeds 60, so the position steps
            ' again. The moment keeps its sign here and the check uses its magnitude.
            dblMoment = MyStdFun.Interpolate(dblSection * 10, Math.Floor(dblSection * 10), Math.Ceiling(dblSection * 10), _
                                             MySectionForces.dblSecForcesStr1a(iMembNumber, Math.Floor(dblSection * 10), 0, 1), _
                                             MySectionForces.dblSecForcesStr1a(iMembNumber, Math.Ceiling(dblSection * 10), 0, 1))

            'Check if available capacity is less than demand
            If dblAsProv * MyMaterials.dblReinfYieldStr < (Math.Abs(dblMoment) / (dbl_dv * MyResistFactors.dblPhiTens) + 0.5 * Math.Abs(dblAxDL) / MyResistFactors.dblPhiComp + dblShear / MyResistFactors.dblPhiShear) Then

                'Increment or decrement start location by .025 (if moving towards the corner, decrement, if moving 
                'away from the corner, increment)
                If dblSection <= 0.5 Then dblSection = dblSection - 0.025 Else dblSection = dblSection + 0.025

            Else : Exit Do
            End If
        Loop
        ' This loop resumes where the previous loop stopped and only steps further toward the same
        ' end. The result is therefore the farthest point that any checked load case needs. If the
        ' position has already left 0 to 1, the body never runs.
        Do Until dblSection < 0 Or dblSection > 1 'Loop to Check Contributing Code Vehicles
            'Determine resistance limit state total axial load of superstructure
            dblAxDL = MyStdFun.Interpolate(dblSection * 10, Math.Floor(dblSection * 10), Math.Ceiling(dblSection * 10), _
                                           MySectionForces.dblSecForcesStr1b(iMembNumber, Math.Floor(dblSection * 10), 2, iAxStrn), _
                                           MySectionForces.dblSecForcesStr1b(iMembNumber, Math.Ceiling(dblSection * 10), 2, iAxStrn))
            If dblAxDL < 0 And iMembNumber <= 1 OrElse dblAxDL > 0 And iMembNumber > 1 Then Exit Do

            dblShear = Math.Max(Math.Abs(MyStdFun.Interpolate(dblSection * 10, Math.Floor(dblSection * 10), Math.Ceiling(dblSection * 10), _
                                                              MySectionForces.dblSecForcesStr1b(iMembNumber, Math.Floor(dblSection * 10), 1, 0), _
                                                              MySectionForces.dblSecForcesStr1b(iMembNumber, Math.Ceiling(dblSection * 10), 1, 0))), _
                                Math.Abs(MyStdFun.Interpolate(dblSection * 10, Math.Floor(dblSection * 10), Math.Ceiling(dblSection * 10), _
                                                              MySectionForces.dblSecForcesStr1b(iMembNumber, Math.Floor(dblSection * 10), 1, 1), _
                                                              MySectionForces.dblSecForcesStr1b(iMembNumber, Math.Ceiling(dblSection * 10), 1, 1))))

            dblMoment = MyStdFun.Interpolate(dblSection * 10, Math.Floor(dblSection * 10), Math.Ceiling(dblSection * 10), _
                                             MySectionForces.dblSecForcesStr1b(iMembNumber, Math.Floor(dblSection * 10), 0, 1), _
                                             MySectionForces.dblSecForcesStr1b(iMembNumber, Math.Ceiling(dblSection * 10), 0, 1))

            'Check if available capacity is less than demand
            If dblAsProv * MyMaterials.dblReinfYieldStr < (Math.Abs(dblMoment) / (dbl_dv * MyResistFactors.dblPhiTens) + 0.5 * Math.Abs(dblAxDL) / MyResistFactors.dblPhiComp + dblShear / MyResistFactors.dblPhiShear) Then

                'Increment or decrement start location by .025 (if moving towards the corner, decrement, if moving 
                'away from the corner, increment)

                If dblSection <= 0.5 Then dblSection = dblSection - 0.025 Else dblSection = dblSection + 0.025

            Else : Exit Do
            End If
        Loop
        ' This has the same stop rules as the loops above, applied to the Str1c forces.
        Do Until dblSection < 0 Or dblSection > 1 'Loop to Check Infinite Wheel Line
            'Determine resistance limit state total axial load of superstructure
            dblAxDL = MyStdFun.Interpolate(dblSection * 10, Math.Floor(dblSection * 10), Math.Ceiling(dblSection * 10), _
                                           MySectionForces.dblSecForcesStr1c(iMembNumber, Math.Floor(dblSection * 10), 2, iAxStrn), _
                                           MySectionForces.dblSecForcesStr1c(iMembNumber, Math.Ceiling(dblSection * 10), 2, iAxStrn))
            If dblAxDL < 0 And iMembNumber <= 1 OrElse dblAxDL > 0 And iMembNumber > 1 Then Exit Do

            dblShear = Math.Max(Math.Abs(MyStdFun.Interpolate(dblSection * 10, Math.Floor(dblSection * 10), Math.Ceiling(dblSection * 10), _
                                                              MySectionForces.dblSecForcesStr1c(iMembNumber, Math.Floor(dblSection * 10), 1, 0), _
                                                              MySectionForces.dblSecForcesStr1c(iMembNumber, Math.Ceiling(dblSection * 10), 1, 0))), _
                                Math.Abs(MyStdFun.Interpolate(dblSection * 10, Math.Floor(dblSection * 10), Math.Ceiling(dblSection * 10), _
                                                              MySectionForces.dblSecForcesStr1c(iMembNumber, Math.Floor(dblSection * 10), 1, 1), _
                                                              MySectionForces.dblSecForcesStr1c(iMembNumber, Math.Ceiling(dblSection * 10), 1, 1))))

            dblMoment = MyStdFun.Interpolate(dblSection * 10, Math.Floor(dblSection * 10), Math.Ceiling(dblSection * 10), _
                                             MySectionForces.dblSecForcesStr1c(iMembNumber, Math.Floor(dblSection * 10), 0, 1), _
                                             MySectionForces.dblSecForcesStr1c(iMembNumber, Math.Ceiling(dblSection * 10), 0, 1))

            'Check if available capacity is less than demand
            If dblAsProv * MyMaterials.dblReinfYieldStr < (Math.Abs(dblMoment) / (dbl_dv * MyResistFactors.dblPhiTens) + 0.5 * Math.Abs(dblAxDL) / MyResistFactors.dblPhiComp + dblShear / MyResistFactors.dblPhiShear) Then

                'Increment or decrement start location by .025 (if moving towards the corner, decrement, if moving 
                'away from the corner, increment)
                If dblSection <= 0.5 Then dblSection = dblSection - 0.025 Else dblSection = dblSection + 0.025

            Else : Exit Do
            End If
        Loop
        ' The three Str2 cases are checked only when bUsePrimaryLLStr is set. With code vehicles
        ' alone, the result depends on the Str1 cases only.
        If bUsePrimaryLLStr Then
            ' This has the same stop rules as the loops above, applied to the Str2a forces.
            Do Until dblSection < 0 Or dblSection > 1 'Loop to Check Defined Live Load Vehicles
                'Determine resistance limit state total axial load of superstructure
                dblAxDL = MyStdFun.Interpolate(dblSection * 10, Math.Floor(dblSection * 10), Math.Ceiling(dblSection * 10), _
                                               MySectionForces.dblSecForcesStr2a(iMembNumber, Math.Floor(dblSection * 10), 2, iAxStrn), _
                                               MySectionForces.dblSecForcesStr2a(iMembNumber, Math.Ceiling(dblSection * 10), 2, iAxStrn))
                If dblAxDL < 0 And iMembNumber <= 1 OrElse dblAxDL > 0 And iMembNumber > 1 Then Exit Do

                dblShear = Math.Max(Math.Abs(MyStdFun.Interpolate(dblSection * 10, Math.Floor(dblSection * 10), Math.Ceiling(dblSection * 10), _
                                                                  MySectionForces.dblSecForcesStr2a(iMembNumber, Math.Floor(dblSection * 10), 1, 0), _
                                                                  MySectionForces.dblSecForcesStr2a(iMembNumber, Math.Ceiling(dblSection * 10), 1, 0))), _
                                    Math.Abs(MyStdFun.Interpolate(dblSection * 10, Math.Floor(dblSection * 10), Math.Ceiling(dblSection * 10), _
                                                                  MySectionForces.dblSecForcesStr2a(iMembNumber, Math.Floor(dblSection * 10), 1, 1), _
                                                                  MySectionForces.dblSecForcesStr2a(iMembNumber, Math.Ceiling(dblSection * 10), 1, 1))))

                dblMoment = MyStdFun.Interpolate(dblSection * 10, Math.Floor(dblSection * 10), Math.Ceiling(dblSection * 10), _
                                                 MySectionForces.dblSecForcesStr2a(iMembNumber, Math.Floor(dblSection * 10), 0, 1), _
                                                 MySectionForces.dblSecForcesStr2a(iMembNumber, Math.Ceiling(dblSection * 10), 0, 1))

                'Check if available capacity is less than demand
                If dblAsProv * MyMaterials.dblReinfYieldStr < (Math.Abs(dblMoment) / (dbl_dv * MyResistFactors.dblPhiTens) + 0.5 * Math.Abs(dblAxDL) / MyResistFactors.dblPhiComp + dblShear / MyResistFactors.dblPhiShear) Then

                    'Increment or decrement start location by .025 (if moving towards the corner, decrement, if moving 
                    'away from the corner, increment)
                    If dblSection <= 0.5 Then dblSection = dblSection - 0.025 Else dblSection = dblSection + 0.025

                Else : Exit Do
                End If
            Loop
            Do Until dblSection < 0 Or dblSection > 1 'Loop to Check Defined Live Load Vehicles with IM
                'Determine resistance limit state total axial load of superstructure
                dblAxDL = MyStdFun.Interpolate(dblSection * 10, Math.Floor(dblSection * 10), Math.Ceiling(dblSection * 10), _
                                               MySectionForces.dblSecForcesStr2b(iMembNumber, Math.Floor(dblSection * 10), 2, iAxStrn), _
                                               MySectionForces.dblSecForcesStr2b(iMembNumber, Math.Ceiling(dblSection * 10), 2, iAxStrn))
                If dblAxDL < 0 And iMembNumber <= 1 OrElse dblAxDL > 0 And iMembNumber > 1 Then Exit Do

                dblShear = Math.Max(Math.Abs(MyStdFun.Interpolate(dblSection * 10, Math.Floor(dblSection * 10), Math.Ceiling(dblSection * 10), _
                                                                  MySectionForces.dblSecForcesStr2b(iMembNumber, Math.Floor(dblSection * 10), 1, 0), _
                                                                  MySectionForces.dblSecForcesStr2b(iMembNumber, Math.Ceiling(dblSection * 10), 1, 0))), _
                                    Math.Abs(MyStdFun.Interpolate(dblSection * 10, Math.Floor(dblSection * 10), Math.Ceiling(dblSection * 10), _
                                                                  MySectionForces.dblSecForcesStr2b(iMembNumber, Math.Floor(dblSection * 10), 1, 1), _
                                                                  MySectionForces.dblSecForcesStr2b(iMembNumber, Math.Ceiling(dblSection * 10), 1, 1))))

                dblMoment = MyStdFun.Interpolate(dblSection * 10, Math.Floor(dblSection * 10), Math.Ceiling(dblSection * 10), _
                                                 MySectionForces.dblSecForcesStr2b(iMembNumber, Math.Floor(dblSection * 10), 0, 1), _
                                                 MySectionForces.dblSecForcesStr2b(iMembNumber, Math.Ceiling(dblSection * 10), 0, 1))

                'Check if available capacity is less than demand
                If dblAsProv * MyMaterials.dblReinfYieldStr < (Math.Abs(dblMoment) / (dbl_dv * MyResistFactors.dblPhiTens) + 0.5 * Math.Abs(dblAxDL) / MyResistFactors.dblPhiComp + dblShear / MyResistFactors.dblPhiShear) Then

                    'Increment or decrement start location by .025 (if moving towards the corner, decrement, if moving 
                    'away from the corner, increment)
                    If dblSection <= 0.5 Then dblSection = dblSection - 0.025 Else dblSection = dblSection + 0.025

                Else : Exit Do
                End If
            Loop
            Do Until dblSection < 0 Or dblSection > 1 'Loop to Check Defined Live Load Vehicles Undefined IM
                'Determine resistance limit state total axial load of superstructure
                dblAxDL = MyStdFun.Interpolate(dblSection * 10, Math.Floor(dblSection * 10), Math.Ceiling(dblSection * 10), _
                                               MySectionForces.dblSecForcesStr2c(iMembNumber, Math.Floor(dblSection * 10), 2, iAxStrn), _
                                               MySectionForces.dblSecForcesStr2c(iMembNumber, Math.Ceiling(dblSection * 10), 2, iAxStrn))
                If dblAxDL < 0 And iMembNumber <= 1 OrElse dblAxDL > 0 And iMembNumber > 1 Then Exit Do

                dblShear = Math.Max(Math.Abs(MyStdFun.Interpolate(dblSection * 10, Math.Floor(dblSection * 10), Math.Ceiling(dblSection * 10), _
                                                                  MySectionForces.dblSecForcesStr2c(iMembNumber, Math.Floor(dblSection * 10), 1, 0), _
                                                                  MySectionForces.dblSecForcesStr2c(iMembNumber, Math.Ceiling(dblSection * 10), 1, 0))), _
                                    Math.Abs(MyStdFun.Interpolate(dblSection * 10, Math.Floor(dblSection * 10), Math.Ceiling(dblSection * 10), _
                                                                  MySectionForces.dblSecForcesStr2c(iMembNumber, Math.Floor(dblSection * 10), 1, 1), _
                                                                  MySectionForces.dblSecForcesStr2c(iMembNumber, Math.Ceiling(dblSection * 10), 1, 1))))

                dblMoment = MyStdFun.Interpolate(dblSection * 10, Math.Floor(dblSection * 10), Math.Ceiling(dblSection * 10), _
                                                 MySectionForces.dblSecForcesStr2c(iMembNumber, Math.Floor(dblSection * 10), 0, 1), _
                                                 MySectionForces.dblSecForcesStr2c(iMembNumber, Math.Ceiling(dblSection * 10), 0, 1))

                'Check if available capacity is less than demand
                If dblAsProv * MyMaterials.dblReinfYieldStr < (Math.Abs(dblMoment) / (dbl_dv * MyResistFactors.dblPhiTens) + 0.5 * Math.Abs(dblAxDL) / MyResistFactors.dblPhiComp + dblShear / MyResistFactors.dblPhiShear) Then

                    'Increment or decrement start location by .025 (if moving towards the corner, decrement, if moving 
                    'away from the corner, increment)
                    If dblSection <= 0.5 Then dblSection = dblSection - 0.025 Else dblSection = dblSection + 0.025

                Else : Exit Do
                End If
            Loop
        End If

        ' The result is the first position where capacity meets demand, or where the axial sign
        ' check stopped, or the first step past an end, such as -0.025 or 1.025, when demand
        ' exceeds capacity all the way out. A starting value already outside 0 to 1 comes back
        ' unchanged.
        GetLongitReinfCheck = dblSection



    End Function
    ''' <summary>
    ''' Return available development length for a reinforcement bar given bar size, center to center spacing, 
    ''' cover below the bar, cover to the nearest bar face
    ''' </summary>
    Public Function GetDevelopmentLength(ByVal iBarSize As Integer, _
                                        ByVal dblCtrToCtrSpacing As Double, _
                                        ByVal dblCoverBelow As Double, _
                                        ByVal dblCoverToNearFace As Double, _
                                        ByVal MyMaterials As cls_Materials) As Double
        Dim dblReinfYieldStr As Double = MyMaterials.dblReinfYieldStr
        Dim dblConcCompStrDev As Double = MyMaterials.dblConcCompStr
        'Code determines bar area based on bar size (used in order to get bar diameter)
        Dim dblBarArea As Double = BarArea(iBarSize)

        Dim dblBarDia As Double = BarDiameter(iBarSize)

        'Code provides development length in inches based on bar size, strength of concrete, strength of reinforcing steel
        Dim dblDevelopmentLength As Double
        ' For example, diameter 0.625, yield 60 and concrete strength 4 give 2.4 × 0.625 × 60 / 2
        ' = 45.
        dblDevelopmentLength = 2.4 * dblBarDia * dblReinfYieldStr / Math.Sqrt(dblConcCompStrDev)
        ' Only cover strictly above 12 raises the length by 30 percent, so 45 becomes 58.5. Cover
        ' of exactly 12 leaves it unchanged.
        If dblCoverBelow > 12 Then dblDevelopmentLength *= 1.3
        ' This factor is the diameter divided by the smaller of half the spacing and the near-face
        ' cover, held between 0.4 and 1. For example, 0.625 with spacing 6 and cover 2 gives 0.625
        ' / 2 = 0.3125, raised to 0.4, so 45 becomes 18. A zero spacing or cover divides to
        ' infinity, and the factor caps at 1.
        dblDevelopmentLength *= Math.Max(Math.Min(dblBarDia / Math.Min(dblCtrToCtrSpacing / 2, dblCoverToNearFace), 1), 0.4)

        ' The result is never below 12, whatever the factors give.
        GetDevelopmentLength = Math.Max(dblDevelopmentLength, 12)
    End Function
    ''' <summary>
    ''' Return compression bar lap length given a bar size, strength of the concrete, and
    ''' yield strength of the reinforcing steel
    ''' </summary>
    Public Function GetCompLapLength(ByVal iBarSize As Integer, ByVal MyMaterials As cls_Materials)
        Dim dblReinfYieldStr As Double = MyMaterials.dblReinfYieldStr
        Dim dblConcCompStrLap As Double = MyMaterials.dblConcCompStr

        ' This takes the largest of the two expressions and 8. For example, diameter 0.75, yield
        ' 60 and concrete strength 4 give 0.63 × 0.75 × 60 / 2 = 14.175 and 0.3 × 0.75 × 60 =
        ' 13.5, so the result is 14.175. The second term ignores concrete strength and governs
        ' once that strength exceeds 4.41, where the square root passes 2.1.
        GetCompLapLength = Math.Max(Math.Max(0.63 * BarDiameter(iBarSize) * MyMaterials.dblReinfYieldStr / Math.Sqrt(MyMaterials.dblConcCompStr), 0.3 * BarDiameter(iBarSize) * MyMaterials.dblReinfYieldStr), 8)
    End Function

End Module
