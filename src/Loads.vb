''' <summary>
''' Permanent load cases and design load combinations for the plane frame of
''' StructAnalysis.GetStructureGeometry. Members are numbered roof 0 .. n - 1, walls n .. 2n (left
''' exterior wall n, right exterior wall 2n) and floor 2n + 1 .. 3n, n = number of cells. Loads are
''' per 12-in strip of barrel in kip and inches; a positive transverse intensity acts in local -y
''' (down on roof and floor, toward -X on walls) and a positive axial intensity acts from the start
''' node to the end node. Positions are fractions of the member length.
''' </summary>
Public Module Loads

#Region "Permanent Member Loads"
    ''' <summary>
    ''' Own weight. The slab area of GetXSArea (full width, with haunches) is spread uniformly over
    ''' the roof members, the wall area of GetXSArea is shared by the walls in proportion to their
    ''' thicknesses as axial loads, and the floor carries an upward soil reaction equal to both. The
    ''' floor's own weight is balanced by its own soil reaction, so it is left out.
    ''' </summary>
    Public Function GetMembLoadsDC(ByVal CulvGeometry As IxtaVan.cls_Geometry, ByVal CulvMaterials As IxtaVan.cls_Materials, _
                                   ByVal CulvStructAnalysis As IxtaVan.cls_StructAnalysis, ByVal CulvXSArea As IxtaVan.cls_XSArea) As IxtaVan.cls_MembLoadsDC
        Dim MembLoadsDC As New IxtaVan.cls_MembLoadsDC
        Dim n As Integer = CulvGeometry.iNoOfCells
        Dim dblRoofLength As Double = GetSumRoofLength(CulvStructAnalysis, n)
        Dim dblSlabWt As Double = 12.0# * CulvMaterials.dblConcWt * CulvXSArea.dblAreaSlab
        Dim dblWallsWt As Double = 12.0# * CulvMaterials.dblConcWt * CulvXSArea.dblAreaWalls
        Dim dblSumWallThick As Double = 2.0# * CulvGeometry.dblExtWallThick + (n - 1) * CulvGeometry.dblIntWallThick
        Dim dblWallThick As Double

        SetRoofAndFloorLoads(MembLoadsDC.dblDistribTransLoadsDC, n, dblSlabWt / dblRoofLength, -(dblSlabWt + dblWallsWt) / dblRoofLength)
        For m As Integer = n To 2 * n
            dblWallThick = If(m = n Or m = 2 * n, CulvGeometry.dblExtWallThick, CulvGeometry.dblIntWallThick)
            MembLoadsDC.dblDistribAxialLoadsDC(m, 0, 0) = dblWallsWt * dblWallThick / dblSumWallThick / CulvStructAnalysis.dblMembLength(m)
            MembLoadsDC.dblDistribAxialLoadsDC(m, 0, 1) = 0.0#
            MembLoadsDC.dblDistribAxialLoadsDC(m, 0, 2) = 1.0#
        Next m

        Return MembLoadsDC
    End Function

    ''' <summary>
    ''' Pavement weight on the roof, balanced by the floor. Built the same way in every mode; LFR
    ''' rating gives DW zero factors.
    ''' </summary>
    Public Function GetMembLoadsDW(ByVal CulvGeometry As IxtaVan.cls_Geometry, ByVal CulvMaterials As IxtaVan.cls_Materials, _
                                   ByVal CulvStructAnalysis As IxtaVan.cls_StructAnalysis) As IxtaVan.cls_MembLoadsDW
        Dim MembLoadsDW As New IxtaVan.cls_MembLoadsDW
        Dim dblW As Double = 12.0# * CulvMaterials.dblPvmtWt * CulvGeometry.dblPvmtThick

        SetRoofAndFloorLoads(MembLoadsDW.dblDistribTransLoadsDW, CulvGeometry.iNoOfCells, dblW, -dblW)
        Return MembLoadsDW
    End Function

    ''' <summary>
    ''' Vertical earth pressure Fe·γs·H on the roof, balanced by the floor. H is the fill depth
    ''' alone: the pavement sits on top of it and is carried by DW. Fe is kept in
    ''' dblSoilStructFactor for the report.
    ''' </summary>
    Public Function GetMembLoadsEV(ByVal CulvGeometry As IxtaVan.cls_Geometry, ByVal CulvMaterials As IxtaVan.cls_Materials, _
                                   ByVal CulvStructAnalysis As IxtaVan.cls_StructAnalysis, ByVal CulvOptions As IxtaVan.cls_CulvOptions) As IxtaVan.cls_MembLoadsEV
        Dim MembLoadsEV As New IxtaVan.cls_MembLoadsEV
        Dim dblH As Double = CulvGeometry.dblFillDepth
        Dim dblBc As Double = CulvGeometry.iNoOfCells * CulvGeometry.dblCellSpan + 2.0# * CulvGeometry.dblExtWallThick + (CulvGeometry.iNoOfCells - 1) * CulvGeometry.dblIntWallThick

        If IsLFRRun(CulvOptions) Then
            ' LFR (Std. Spec. Art. 6.2.1): the fixed soil unit weight with no interaction factor.
            MembLoadsEV.dblSoilStructFactor = 1.0#
        ElseIf CulvOptions.bIsInstallConditionEmbank Then
            ' LRFD 12.11.2.2.1: Fe = 1 + 0.20·H/Bc, not above 1.15 with compacted backfill along
            ' the sides and not above 1.40 with uncompacted backfill.
            MembLoadsEV.dblSoilStructFactor = Math.Min(1.0# + 0.2# * dblH / dblBc, If(CulvOptions.bIsBacfillCompacted, 1.15#, 1.4#))
        Else
            ' Trench installation: the factor given as input (LRFD 12.11.2.2.1, Ft).
            MembLoadsEV.dblSoilStructFactor = CulvMaterials.dblSoilStructFactorTrench
        End If

        Dim dblW As Double = 12.0# * MembLoadsEV.dblSoilStructFactor * GetSoilUnitWt(CulvMaterials, CulvOptions) * dblH
        SetRoofAndFloorLoads(MembLoadsEV.dblDistribTransLoadsEV, CulvGeometry.iNoOfCells, dblW, -dblW)
        Return MembLoadsEV
    End Function

    ''' <summary>
    ''' Lateral earth pressure k·γs·z on both exterior walls, z measured from the top of the fill
    ''' to the wall's nodes: z1 = H + (ts + wear)/2 at the roof node, z2 = z1 + wall length at the
    ''' floor node. Full values; the combinations apply the 50 % case of LRFD 3.11.7.
    ''' </summary>
    Public Function GetMembLoadsEH(ByVal CulvGeometry As IxtaVan.cls_Geometry, ByVal CulvMaterials As IxtaVan.cls_Materials, _
                                   ByVal CulvStructAnalysis As IxtaVan.cls_StructAnalysis, ByVal CulvOptions As IxtaVan.cls_CulvOptions) As IxtaVan.cls_MembLoadsEH
        Dim MembLoadsEH As New IxtaVan.cls_MembLoadsEH
        Dim n As Integer = CulvGeometry.iNoOfCells
        Dim dblZ1 As Double = CulvGeometry.dblFillDepth + 0.5# * (CulvGeometry.dblSlabThick + CulvGeometry.dblIntegralWearThick)
        Dim dblZ2 As Double = dblZ1 + CulvStructAnalysis.dblMembLength(n)
        Dim dblK As Double = 12.0# * GetLatEarthCoeff(CulvMaterials, CulvOptions) * GetSoilUnitWt(CulvMaterials, CulvOptions)

        ' Soil pushes each exterior wall inward: toward +X (negative) on the left wall.
        SetExtWallLoads(MembLoadsEH.dblDistribTransLoadsEH, n, -dblK * dblZ1, 0.0#, -dblK * dblZ2, 1.0#)
        Return MembLoadsEH
    End Function

    ''' <summary>
    ''' Water inside the cells, head dblWaterHead above the soffit of the top slab: lateral
    ''' pressure γw·(hw + y) on the exterior walls from the soffit down to the bottom of the cell
    ''' height (the trough fill at the wall face is not wetted). Interior walls are balanced, and the
    ''' vertical parts (roof uplift, floor pressure and its soil reaction) are left out as the usual
    ''' simplification. Zero unless bIsWaterLoadApplied.
    ''' </summary>
    Public Function GetMembLoadsWA(ByVal CulvGeometry As IxtaVan.cls_Geometry, ByVal CulvMaterials As IxtaVan.cls_Materials, _
                                   ByVal CulvStructAnalysis As IxtaVan.cls_StructAnalysis, ByVal CulvOptions As IxtaVan.cls_CulvOptions) As IxtaVan.cls_MembLoadsWA
        Dim MembLoadsWA As New IxtaVan.cls_MembLoadsWA
        Dim n As Integer = CulvGeometry.iNoOfCells
        Dim dblWallLength As Double = CulvStructAnalysis.dblMembLength(n)
        Dim dblSoffit As Double = 0.5# * (CulvGeometry.dblSlabThick - CulvGeometry.dblIntegralWearThick)
        Dim dblW As Double = 12.0# * CulvMaterials.dblWaterWt

        If CulvOptions.bIsWaterLoadApplied Then
            ' Water pushes each exterior wall outward: toward -X (positive) on the left wall.
            SetExtWallLoads(MembLoadsWA.dblDistribTransLoadsWA, n, dblW * CulvGeometry.dblWaterHead, dblSoffit / dblWallLength, _
                            dblW * (CulvGeometry.dblWaterHead + CulvGeometry.dblCellHeight), (dblSoffit + CulvGeometry.dblCellHeight) / dblWallLength)
        End If
        Return MembLoadsWA
    End Function

    ''' <summary>
    ''' Live-load surcharge: uniform lateral pressure k·γs·heq on both exterior walls, heq kept in
    ''' dblEqHeight (in). Called only when live load is considered.
    ''' </summary>
    Public Function GetMembLoadsLS(ByVal CulvGeometry As IxtaVan.cls_Geometry, ByVal CulvMaterials As IxtaVan.cls_Materials, _
                                   ByVal CulvStructAnalysis As IxtaVan.cls_StructAnalysis, ByVal CulvOptions As IxtaVan.cls_CulvOptions) As IxtaVan.cls_MembLoadsLS
        Dim MembLoadsLS As New IxtaVan.cls_MembLoadsLS
        Dim dblHeightFt As Double

        If IsLFRRun(CulvOptions) Then
            ' LFR: the 2 ft of earth surcharge of Std. Spec. Art. 3.20.3.
            MembLoadsLS.dblEqHeight = 24.0#
        ElseIf CulvOptions.bIsConstSurchargeDepthUsed Then
            MembLoadsLS.dblEqHeight = CulvMaterials.dblUserSurchargeDepth
        Else
            ' LRFD Table 3.11.6.4-1 (abutment height 5 ft or less: 4.0 ft; 10 ft: 3.0 ft; 20 ft or
            ' more: 2.0 ft; linear between), the height taken from the fill surface to the bottom
            ' of the floor.
            With CulvGeometry
                dblHeightFt = (.dblFillDepth + .dblSlabThick + .dblCellHeight + .dblTroughHeight + .dblFloorThick) / 12.0#
            End With
            If dblHeightFt <= 10.0# Then
                MembLoadsLS.dblEqHeight = 12.0# * (4.0# - 0.2# * Math.Max(dblHeightFt - 5.0#, 0.0#))
            Else
                MembLoadsLS.dblEqHeight = 12.0# * (3.0# - 0.1# * Math.Min(dblHeightFt - 10.0#, 10.0#))
            End If
        End If

        Dim dblP As Double = 12.0# * GetLatEarthCoeff(CulvMaterials, CulvOptions) * GetSoilUnitWt(CulvMaterials, CulvOptions) * MembLoadsLS.dblEqHeight
        SetExtWallLoads(MembLoadsLS.dblDistribTransLoadsLS, CulvGeometry.iNoOfCells, -dblP, 0.0#, -dblP, 1.0#)
        Return MembLoadsLS
    End Function

    ''' <summary>
    ''' An LFR run is a rating with bIsRatingMethodLRFR False; design and LRFR follow LRFD.
    ''' </summary>
    Private Function IsLFRRun(ByVal CulvOptions As IxtaVan.cls_CulvOptions) As Boolean
        Return Not (CulvOptions.bIsProgramInDesignMode Or CulvOptions.bIsRatingMethodLRFR)
    End Function

    ''' <summary>
    ''' Soil unit weight (kip/in³). LFR uses the fixed weights the report prints: 0.120 kcf, or
    ''' 0.140 kcf with the office loading.
    ''' </summary>
    Private Function GetSoilUnitWt(ByVal CulvMaterials As IxtaVan.cls_Materials, ByVal CulvOptions As IxtaVan.cls_CulvOptions) As Double
        If IsLFRRun(CulvOptions) Then Return If(CulvOptions.bIsOfficeLoadingUsed, 0.14#, 0.12#) / 1728.0#
        Return CulvMaterials.dblSoilWt
    End Function

    ''' <summary>
    ''' Lateral earth pressure coefficient. LRFD 3.11.5.2 at rest: k0 = 1 - sin φ'. LFR: an
    ''' equivalent fluid of half the soil weight (60 pcf with 120 pcf soil, Std. Spec. Art. 3.20 and
    ''' 6.2.1); the LFR β_EH of 1.0 / 0.5 applied in LoadRating then gives 60 / 30 pcf.
    ''' </summary>
    Private Function GetLatEarthCoeff(ByVal CulvMaterials As IxtaVan.cls_Materials, ByVal CulvOptions As IxtaVan.cls_CulvOptions) As Double
        If IsLFRRun(CulvOptions) Then Return 0.5#
        Return 1.0# - Math.Sin(CulvMaterials.dblSoilIntFricAng * Math.PI / 180.0#)
    End Function

    ''' <summary>
    ''' Sum of the roof member lengths, which equals the sum of the floor member lengths.
    ''' </summary>
    Private Function GetSumRoofLength(ByVal CulvStructAnalysis As IxtaVan.cls_StructAnalysis, ByVal iNoOfCells As Integer) As Double
        Dim dblSum As Double = 0.0#
        For m As Integer = 0 To iNoOfCells - 1
            dblSum += CulvStructAnalysis.dblMembLength(m)
        Next m
        Return dblSum
    End Function

    ''' <summary>
    ''' Full-length uniform load dblRoof on every roof member and dblFloor on every floor member.
    ''' The balancing soil reaction under the floor is taken as uniform.
    ''' </summary>
    Private Sub SetRoofAndFloorLoads(ByVal dblTrans(,,) As Double, ByVal iNoOfCells As Integer, ByVal dblRoof As Double, ByVal dblFloor As Double)
        For m As Integer = 0 To iNoOfCells - 1
            SetTransLoad(dblTrans, m, dblRoof, 0.0#, dblRoof, 1.0#)
            SetTransLoad(dblTrans, 2 * iNoOfCells + 1 + m, dblFloor, 0.0#, dblFloor, 1.0#)
        Next m
    End Sub

    ''' <summary>
    ''' Load given for the left exterior wall; the right one gets the mirror image (signs turned).
    ''' </summary>
    Private Sub SetExtWallLoads(ByVal dblTrans(,,) As Double, ByVal iNoOfCells As Integer, ByVal dblW1 As Double, ByVal dblX1 As Double, _
                                ByVal dblW2 As Double, ByVal dblX2 As Double)
        SetTransLoad(dblTrans, iNoOfCells, dblW1, dblX1, dblW2, dblX2)
        SetTransLoad(dblTrans, 2 * iNoOfCells, -dblW1, dblX1, -dblW2, dblX2)
    End Sub

    Private Sub SetTransLoad(ByVal dblTrans(,,) As Double, ByVal m As Integer, ByVal dblW1 As Double, ByVal dblX1 As Double, _
                             ByVal dblW2 As Double, ByVal dblX2 As Double)
        dblTrans(m, 0, 0) = dblW1
        dblTrans(m, 0, 1) = dblX1
        dblTrans(m, 0, 2) = dblW2
        dblTrans(m, 0, 3) = dblX2
    End Sub
#End Region

#Region "Load Combinations"
    ' Factors as the analysis report prints them (ReportWriter.4.vb). Strength factors are γ·η;
    ' Service I uses γ. Strength I and Service I take the code live load, Strength II the
    ' owner-defined vehicles. Argument order: DC, DW, EV, EH, LL+IM, WA, LS.

    Public Function GetSecForcesStr1a(ByVal CulvStructAnalysis As IxtaVan.cls_StructAnalysis, ByVal SF As IxtaVan.cls_SectionForces, ByVal LF As IxtaVan.cls_LoadFactors) As IxtaVan.cls_rtrnGetSecForcesStr1a
        Dim rtrn As New IxtaVan.cls_rtrnGetSecForcesStr1a
        With LF
            rtrn.dblSecForcesStr1a = CombineLoads(CulvStructAnalysis, SF, SF.dblSecForcesLLIMCode, .dblStrength1_DC_MaxGamma * .dblStrength1_DC_MaxEta, _
                .dblStrength1_DW_MaxGamma * .dblStrength1_DW_MaxEta, .dblStrength1_EV_MaxGamma * .dblStrength1_EV_MaxEta, _
                0.5# * .dblStrength1_EH_MinGamma * .dblStrength1_EH_MinEta, .dblStrength1_LLIM_Gamma * .dblStrength1_LLIM_Eta, _
                .dblStrength1_WA_Gamma * .dblStrength1_WA_Eta, 0.0#)
        End With
        Return rtrn
    End Function

    Public Function GetSecForcesStr1b(ByVal CulvStructAnalysis As IxtaVan.cls_StructAnalysis, ByVal SF As IxtaVan.cls_SectionForces, ByVal LF As IxtaVan.cls_LoadFactors) As IxtaVan.cls_rtrnGetSecForcesStr1b
        Dim rtrn As New IxtaVan.cls_rtrnGetSecForcesStr1b
        With LF
            rtrn.dblSecForcesStr1b = CombineLoads(CulvStructAnalysis, SF, SF.dblSecForcesLLIMCode, .dblStrength1_DC_MinGamma * .dblStrength1_DC_MinEta, _
                .dblStrength1_DW_MinGamma * .dblStrength1_DW_MinEta, .dblStrength1_EV_MinGamma * .dblStrength1_EV_MinEta, _
                .dblStrength1_EH_MaxGamma * .dblStrength1_EH_MaxEta, 0.0#, 0.0#, .dblStrength1_LS_Gamma * .dblStrength1_LS_Eta)
        End With
        Return rtrn
    End Function

    Public Function GetSecForcesStr1c(ByVal CulvStructAnalysis As IxtaVan.cls_StructAnalysis, ByVal SF As IxtaVan.cls_SectionForces, ByVal LF As IxtaVan.cls_LoadFactors) As IxtaVan.cls_rtrnGetSecForcesStr1c
        Dim rtrn As New IxtaVan.cls_rtrnGetSecForcesStr1c
        With LF
            rtrn.dblSecForcesStr1c = CombineLoads(CulvStructAnalysis, SF, SF.dblSecForcesLLIMCode, .dblStrength1_DC_MaxGamma * .dblStrength1_DC_MaxEta, _
                .dblStrength1_DW_MaxGamma * .dblStrength1_DW_MaxEta, .dblStrength1_EV_MaxGamma * .dblStrength1_EV_MaxEta, _
                .dblStrength1_EH_MaxGamma * .dblStrength1_EH_MaxEta, .dblStrength1_LLIM_Gamma * .dblStrength1_LLIM_Eta, _
                0.0#, .dblStrength1_LS_Gamma * .dblStrength1_LS_Eta)
        End With
        Return rtrn
    End Function

    Public Function GetSecForcesStr2a(ByVal CulvStructAnalysis As IxtaVan.cls_StructAnalysis, ByVal SF As IxtaVan.cls_SectionForces, ByVal LF As IxtaVan.cls_LoadFactors) As IxtaVan.cls_rtrnGetSecForcesStr2a
        Dim rtrn As New IxtaVan.cls_rtrnGetSecForcesStr2a
        With LF
            rtrn.dblSecForcesStr2a = CombineLoads(CulvStructAnalysis, SF, SF.dblSecForcesLLIMOwner, .dblStrength2_DC_MaxGamma * .dblStrength2_DC_MaxEta, _
                .dblStrength2_DW_MaxGamma * .dblStrength2_DW_MaxEta, .dblStrength2_EV_MaxGamma * .dblStrength2_EV_MaxEta, _
                0.5# * .dblStrength2_EH_MinGamma * .dblStrength2_EH_MinEta, .dblStrength2_LLIM_Gamma * .dblStrength2_LLIM_Eta, _
                .dblStrength2_WA_Gamma * .dblStrength2_WA_Eta, 0.0#)
        End With
        Return rtrn
    End Function

    Public Function GetSecForcesStr2b(ByVal CulvStructAnalysis As IxtaVan.cls_StructAnalysis, ByVal SF As IxtaVan.cls_SectionForces, ByVal LF As IxtaVan.cls_LoadFactors) As IxtaVan.cls_rtrnGetSecForcesStr2b
        Dim rtrn As New IxtaVan.cls_rtrnGetSecForcesStr2b
        With LF
            rtrn.dblSecForcesStr2b = CombineLoads(CulvStructAnalysis, SF, SF.dblSecForcesLLIMOwner, .dblStrength2_DC_MinGamma * .dblStrength2_DC_MinEta, _
                .dblStrength2_DW_MinGamma * .dblStrength2_DW_MinEta, .dblStrength2_EV_MinGamma * .dblStrength2_EV_MinEta, _
                .dblStrength2_EH_MaxGamma * .dblStrength2_EH_MaxEta, 0.0#, 0.0#, .dblStrength2_LS_Gamma * .dblStrength2_LS_Eta)
        End With
        Return rtrn
    End Function

    Public Function GetSecForcesStr2c(ByVal CulvStructAnalysis As IxtaVan.cls_StructAnalysis, ByVal SF As IxtaVan.cls_SectionForces, ByVal LF As IxtaVan.cls_LoadFactors) As IxtaVan.cls_rtrnGetSecForcesStr2c
        Dim rtrn As New IxtaVan.cls_rtrnGetSecForcesStr2c
        With LF
            rtrn.dblSecForcesStr2c = CombineLoads(CulvStructAnalysis, SF, SF.dblSecForcesLLIMOwner, .dblStrength2_DC_MaxGamma * .dblStrength2_DC_MaxEta, _
                .dblStrength2_DW_MaxGamma * .dblStrength2_DW_MaxEta, .dblStrength2_EV_MaxGamma * .dblStrength2_EV_MaxEta, _
                .dblStrength2_EH_MaxGamma * .dblStrength2_EH_MaxEta, .dblStrength2_LLIM_Gamma * .dblStrength2_LLIM_Eta, _
                0.0#, .dblStrength2_LS_Gamma * .dblStrength2_LS_Eta)
        End With
        Return rtrn
    End Function

    Public Function GetSecForcesSer1a(ByVal CulvStructAnalysis As IxtaVan.cls_StructAnalysis, ByVal SF As IxtaVan.cls_SectionForces, ByVal LF As IxtaVan.cls_LoadFactors) As IxtaVan.cls_rtrnGetSecForcesSer1a
        Dim rtrn As New IxtaVan.cls_rtrnGetSecForcesSer1a
        With LF
            rtrn.dblSecForcesSer1a = CombineLoads(CulvStructAnalysis, SF, SF.dblSecForcesLLIMCode, .dblService1_DC_Gamma, .dblService1_DW_Gamma, _
                .dblService1_EV_Gamma, 0.5# * .dblService1_EH_Gamma, .dblService1_LLIM_Gamma, .dblService1_WA_Gamma, 0.0#)
        End With
        Return rtrn
    End Function

    Public Function GetSecForcesSer1b(ByVal CulvStructAnalysis As IxtaVan.cls_StructAnalysis, ByVal SF As IxtaVan.cls_SectionForces, ByVal LF As IxtaVan.cls_LoadFactors) As IxtaVan.cls_rtrnGetSecForcesSer1b
        Dim rtrn As New IxtaVan.cls_rtrnGetSecForcesSer1b
        With LF
            rtrn.dblSecForcesSer1b = CombineLoads(CulvStructAnalysis, SF, SF.dblSecForcesLLIMCode, .dblService1_DC_Gamma, .dblService1_DW_Gamma, _
                .dblService1_EV_Gamma, .dblService1_EH_Gamma, 0.0#, 0.0#, .dblService1_LS_Gamma)
        End With
        Return rtrn
    End Function

    Public Function GetSecForcesSer1c(ByVal CulvStructAnalysis As IxtaVan.cls_StructAnalysis, ByVal SF As IxtaVan.cls_SectionForces, ByVal LF As IxtaVan.cls_LoadFactors) As IxtaVan.cls_rtrnGetSecForcesSer1c
        Dim rtrn As New IxtaVan.cls_rtrnGetSecForcesSer1c
        With LF
            rtrn.dblSecForcesSer1c = CombineLoads(CulvStructAnalysis, SF, SF.dblSecForcesLLIMCode, .dblService1_DC_Gamma, .dblService1_DW_Gamma, _
                .dblService1_EV_Gamma, .dblService1_EH_Gamma, .dblService1_LLIM_Gamma, 0.0#, .dblService1_LS_Gamma)
        End With
        Return rtrn
    End Function

    ''' <summary>
    ''' Envelope of two or three combination arrays: minimum of the index-0 values and maximum of
    ''' the index-1 values. dblCase3 may be Nothing.
    ''' </summary>
    Public Function GetCombinedLoadCases(ByVal CulvStructAnalysis As IxtaVan.cls_StructAnalysis, ByVal dblCase1(,,,) As Double, _
                                         ByVal dblCase2(,,,) As Double, ByVal dblCase3(,,,) As Double) As IxtaVan.cls_rtrnCombinedLoadCases
        Dim rtrn As New IxtaVan.cls_rtrnCombinedLoadCases
        For m As Integer = 0 To CulvStructAnalysis.iNoOfMembers - 1
            For s As Integer = 0 To 10
                For f As Integer = 0 To 2
                    rtrn.CombinedLoadCases(m, s, f, 0) = Math.Min(dblCase1(m, s, f, 0), dblCase2(m, s, f, 0))
                    rtrn.CombinedLoadCases(m, s, f, 1) = Math.Max(dblCase1(m, s, f, 1), dblCase2(m, s, f, 1))
                    If dblCase3 IsNot Nothing Then
                        rtrn.CombinedLoadCases(m, s, f, 0) = Math.Min(rtrn.CombinedLoadCases(m, s, f, 0), dblCase3(m, s, f, 0))
                        rtrn.CombinedLoadCases(m, s, f, 1) = Math.Max(rtrn.CombinedLoadCases(m, s, f, 1), dblCase3(m, s, f, 1))
                    End If
                Next f
            Next s
        Next m
        Return rtrn
    End Function

    ''' <summary>
    ''' Σ factor·(permanent case) plus the live-load factor times each column (0 = min, 1 = max) of
    ''' the live-load envelope, for every member, station and component.
    ''' </summary>
    Private Function CombineLoads(ByVal CulvStructAnalysis As IxtaVan.cls_StructAnalysis, ByVal SF As IxtaVan.cls_SectionForces, ByVal dblLLIM(,,,) As Double, _
                                  ByVal dblDC As Double, ByVal dblDW As Double, ByVal dblEV As Double, ByVal dblEH As Double, _
                                  ByVal dblLL As Double, ByVal dblWA As Double, ByVal dblLS As Double) As Double(,,,)
        Dim dblOut(9, 10, 2, 1) As Double
        Dim dblP As Double
        For m As Integer = 0 To CulvStructAnalysis.iNoOfMembers - 1
            For s As Integer = 0 To 10
                For f As Integer = 0 To 2
                    dblP = dblDC * SF.dblSecForcesDC(m, s, f) + dblDW * SF.dblSecForcesDW(m, s, f) + dblEV * SF.dblSecForcesEV(m, s, f) _
                        + dblEH * SF.dblSecForcesEH(m, s, f) + dblWA * SF.dblSecForcesWA(m, s, f) + dblLS * SF.dblSecForcesLS(m, s, f)
                    dblOut(m, s, f, 0) = dblP + dblLL * dblLLIM(m, s, f, 0)
                    dblOut(m, s, f, 1) = dblP + dblLL * dblLLIM(m, s, f, 1)
                Next f
            Next s
        Next m
        Return dblOut
    End Function
#End Region

#Region "Live Load"
    ' Live load: dynamic load allowance, the moving-vehicle envelopes and the code and owner
    ' envelopes. Every envelope is (member, station, 0 axial / 1 shear / 2 moment, 0 min / 1 max)
    ' and starts at zero, the unloaded state.

    ''' <summary>
    ''' Returns the dynamic load allowance in percent; 0 when bIsIMApplied is False.
    ''' </summary>
    Public Function GetPercentIM(ByVal CulvGeometry As cls_Geometry, ByVal CulvLiveLoad As cls_LiveLoad, ByVal CulvOptions As cls_CulvOptions) As cls_rtrnGetPercentIM
        Dim rtrnGetPercentIM As New cls_rtrnGetPercentIM
        Dim dblFillDepth As Double = CulvGeometry.dblFillDepth

        If CulvOptions.bIsIMApplied = False Then
            rtrnGetPercentIM.dblPercentIM = 0.0#
        ElseIf IsLFRRun(CulvOptions) Then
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
            Dim bIsLFR As Boolean = IsLFRRun(CulvOptions)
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
#End Region

End Module
