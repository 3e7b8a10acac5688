''' <summary>
''' Permanent load cases and design load combinations for the plane frame of
''' StructAnalysis.GetStructureGeometry. Members are numbered roof 0 .. n - 1, walls n .. 2n (left
''' exterior wall n, right exterior wall 2n) and floor 2n + 1 .. 3n, n = number of cells. Loads are
''' per 12-in strip of barrel in kip and inches; a positive transverse intensity acts in local -y
''' (down on roof and floor, toward -X on walls) and a positive axial intensity acts from the start
''' node to the end node. Positions are fractions of the member length. The live-load functions of
''' this module are in another file.
''' </summary>
Partial Public Module Loads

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

End Module
