Partial Module LoadRating

    ''' <summary>
    ''' GetSlabRating rates the top slab for one, two or three cells, the counterpart of
    ''' GetFloorRating. It returns a cls_Rating with the lowest inventory and operating factors, the
    ''' section each came from, and the whole text report. It also writes every section's pair of
    ''' factors into MyVehicle.dblSlabRating: one row per section, column 0 for inventory and column
    ''' 1 for operating. Shear rows are not written when shear is excluded. A cell count outside 1
    ''' to 3 matches no case, so the returned rating is the new object with nothing set here.
    ''' </summary>
    Public Function GetSlabRating(ByVal MyGeometry As cls_Geometry, _
                                  ByVal MyMaterials As cls_Materials, _
                                  ByVal MyConcreteCover As cls_ConcreteCover, _
                                  ByVal MyLoadFactors As cls_LoadFactors, _
                                  ByVal MyStructAnalysis As cls_StructAnalysis, _
                                  ByVal MySectionForces As cls_SectionForces, _
                                  ByVal MyResistFactors As cls_ResistFactors, _
                                  ByVal MyCulvOptions As cls_CulvOptions, _
                                  ByVal MySecForcesLLIM(,,,) As Double, _
                                  ByVal MyTopCornerReinf As cls_RatingReinf, _
                                  ByVal MyTopLtWallReinf As cls_RatingReinf, _
                                  ByVal MyTopRtWallReinf As cls_RatingReinf, _
                                  ByVal MyBtmExtReinf As cls_RatingReinf, _
                                  ByVal MyBtmIntReinf As cls_RatingReinf, _
                                  ByVal MyVehicle As cls_Vehicle) As cls_Rating
        '******************************************************************************
        'Calculates culvert top slab load ratings
        '******************************************************************************

        Dim MyRating As New cls_Rating
        ' Receives the object that ConcreteDesign.GetShearCapacity returns in each shear section,
        ' and dblShearCap and strReport are read from it. Where both steel layers are checked, the
        ' second call replaces it, so the first result's capacity and report text are copied out
        ' before that call.
        Dim MyShearCapacity As New cls_ShearCapacity
        ' Supplies FindCritPt, which places each critical section, and Interpolate, which reduces
        ' the two bracketing table rows to one value at that section. The same instance serves
        ' every section of every cell case.
        Dim MyStdFun As New StdFun

        ' StrCritLoc is in tenths of the member; times 10, floored and ceiled, it gives the two
        ' bracketing rows of the section force tables.
        Dim StrCritLoc As Double                    'Location of critical section (pt)
        Dim StrSlabThick As Double                  'Slab thickness less integral wearing surface (in)
        ' Set and rated only in the first section of each case. The interior-wall sections rate
        ' StrPhiIntWallMoment instead, so the corner and interior-wall capacities never mix in one
        ' rating.
        Dim StrPhiCornerMoment As Double            'Moment capacity at exterior wall (in-kip)
        ' In three cells the left-wall value is overwritten by the right-wall value. Each
        ' interior-wall section therefore finishes its rating and report before the next
        ' GetMomentCapacity call replaces the value.
        Dim StrPhiIntWallMoment As Double           'Moment capacity at interior wall (in-kip)
        ' Filled by the exterior-span bottom section in every case, which is the midspan section
        ' for one cell. The three-cell interior-span bottom section uses StrPhiBtmIntMoment, so
        ' the two values never overwrite each other.
        Dim StrPhiBtmExtMoment As Double            'Bottom moment capacity, exterior span (in-kip)
        Dim StrPhiBtmIntMoment As Double            'Bottom moment capacity, interior span (in-kip)
        ' Holds the controlling shear capacity near the exterior wall. It is the single
        ' GetShearCapacity result when one layer is in flexural tension, or the smaller of the two
        ' results when both layers are.
        Dim StrPhiExtShear As Double                'Shear capacity near exterior wall (kip)
        ' Shared by every interior-wall shear section. In three cells the exterior-span value is
        ' replaced by the interior-span one only after the first value has been rated and stored.
        Dim StrPhiIntShear As Double                'Shear capacity near interior wall (kip)
        ' Area per 12 in of slab width. Flexure sections include dblFlexEff. Shear sections
        ' recompute it from strBar1 alone, with no efficiency, and apply dblShearEff only when
        ' they pass it to GetShearCapacity.
        Dim StrBottomSteelArea As Double            'Area of bottom flexure steel (in^2)
        ' Reused the same way for top steel. Flexure sections reduce both bars by dblFlexEff,
        ' while shear sections count both bars at full area. Each section overwrites the previous
        ' value, so every report line prints the current section's figure.
        Dim StrTopSteelArea As Double               'Area of top flexure steel (in^2)
        ' Set only in shear sections and only passed on to GetShearCapacity; no flexure section
        ' reads either shear depth. Each is the largest of three values: de less half the
        ' compression block depth, 0.9 de, and 0.72 times StrSlabThick.
        Dim StrBottomShearDepth As Double           'Shear depth for bottom steel (in)
        Dim StrTopShearDepth As Double              'Shear depth for top steel (in)
        ' The two faces start from different thicknesses. The top depth starts from the full
        ' dblSlabThick and the top-of-slab cover; the bottom depth starts from the slab less
        ' dblIntegralWearThick and the typical cover. Each then loses half a bar diameter: the
        ' larger of the pair in flexure, and strBar1's alone for bottom steel in shear.
        Dim StrBottomEffDepth As Double             'Effective depth to bottom steel (in)
        Dim StrTopEffDepth As Double                'Effective depth to top steel (in)
        ' Sum of the factored moments when negative effects are maximized. Its sign, together with
        ' StrMuMax's sign, picks the steel layer the shear capacity is based on. Its magnitude is
        ' the moment passed for the top-steel capacity.
        Dim StrMuMin As Double                      'Factored minimum moment (in-kip)
        ' Sum of the factored moments when positive effects are maximized. It is passed unchanged
        ' as the moment for the bottom-steel shear capacity and is printed beside StrMuMin.
        Dim StrMuMax As Double                      'Factored maximum moment (in-kip)
        ' Factored shear at the section. It is positive near the exterior wall and in the
        ' three-cell interior span. It is negative on the exterior-span side of an interior wall,
        ' so those calls pass Math.Abs(StrVu).
        Dim StrVu As Double                         'Factored shear (kip)
        ' Assigned only inside the LRFR branches. Under LFR it keeps its default 0 for the whole
        ' call, so GetShearCapacity always receives zero axial force there.
        Dim StrPuMax As Double                      'Factored maximum axial force (kip)

        'Service-level forces: 0 = axial, 1 = shear, 2 = moment
        Dim StrDC(2) As Double
        ' Each array is reused by every section in turn. Flexure sections fill and read only index
        ' 2. Shear sections fill all three indexes, moments first, then shears, then axial forces,
        ' from the same interpolated location.
        Dim StrDW(2) As Double
        Dim StrEV(2) As Double
        Dim StrEH(2) As Double
        ' LS is read from its own table but factored with GamLLInv. In every rating denominator it
        ' is added to the live-load term, so it is rated together with the vehicle rather than as
        ' a permanent load.
        Dim StrLS(2) As Double
        ' The second index is the live-load envelope column: 0 the negative (minimum) effects, 1
        ' the positive (maximum) ones.
        Dim StrLLIM(2, 1) As Double
        'Factored forces
        Dim StrFacDC(2) As Double
        ' The factored arrays use the same indexes. In each shear section the moment entries are
        ' recomputed twice, once for StrMuMin and once for StrMuMax, so afterwards they hold the
        ' set that maximizes positive moment.
        Dim StrFacDW(2) As Double
        Dim StrFacEV(2) As Double
        Dim StrFacEH(2) As Double
        Dim StrFacLS(2) As Double
        ' Rating denominators read column 0 for negative-moment and negative-shear sections and
        ' column 1 for positive ones. The column used here must match the envelope column read
        ' from MySecForcesLLIM, or the term stays at its previous or default value.
        Dim StrFacLLIM(2, 1) As Double

        ' Started with = in the first section of each case and extended with &= by every later
        ' section. No case runs for a cell count outside 1 to 3, so the string stays Nothing and
        ' that is what strReport receives.
        Dim StrReport As String
        ' Recomputed for every section, then written to MyVehicle.dblSlabRating and compared with
        ' the running minimum before the next section overwrites them.
        Dim RFInv As Double
        Dim RFOpr As Double

        ' Max factors apply when a load pushes the checked effect, Min factors when it works
        ' against it; the choice is made at each use.
        Dim GamDCMax As Double
        Dim GamDCMin As Double
        Dim GamDWMax As Double
        Dim GamDWMin As Double
        Dim GamEVMax As Double
        Dim GamEVMin As Double
        Dim GamEHMax As Double
        Dim GamEHMin As Double
        ' The live-load gammas also factor LS in every section. The inventory gamma builds the
        ' factored LS and live-load terms, and the operating factor rescales those same terms by
        ' GamLLOpr / GamLLInv instead of refactoring the raw values.
        Dim GamLLInv As Double
        ' Example: with an inventory gamma of 1.75 and an operating gamma of 1.35, each operating
        ' denominator is 1.35 / 1.75 ≈ 0.771 of the inventory one. The numerator is the same for
        ' both, so RFOpr ≈ 1.296 × RFInv at every section.
        Dim GamLLOpr As Double

        ' Same factor sets as GetFloorRating: Design and Legal read Strength1, Permit Strength2,
        ' with the LRFR minimum EH factor halved; LFR uses gamma times beta and no DW.
        If MyCulvOptions.bIsRatingMethodLRFR Then
            ' An exact, case-sensitive string match. Any other vehicle type under LRFR leaves all
            ' ten gammas at their default zero, so every factored term is zero and the operating
            ' ratio GamLLOpr / GamLLInv is zero over zero.
            Select Case MyVehicle.strVehicleType
                Case "Design"
                    GamDCMax = MyLoadFactors.dblLRFR_Strength1_DC_MaxGamma
                    GamDCMin = MyLoadFactors.dblLRFR_Strength1_DC_MinGamma
                    GamDWMax = MyLoadFactors.dblLRFR_Strength1_DW_MaxGamma
                    GamDWMin = MyLoadFactors.dblLRFR_Strength1_DW_MinGamma
                    GamEVMax = MyLoadFactors.dblLRFR_Strength1_EV_MaxGamma
                    GamEVMin = MyLoadFactors.dblLRFR_Strength1_EV_MinGamma
                    GamEHMax = MyLoadFactors.dblLRFR_Strength1_EH_MaxGamma
                    ' Example: a Strength1 minimum EH gamma of 0.90 becomes 0.45 here. The
                    ' axial-force factoring in the shear sections divides GamEHMin by 0.5, which
                    ' brings it back to 0.90 for that one use.
                    GamEHMin = MyLoadFactors.dblLRFR_Strength1_EH_MinGamma * 0.5
                    ' Design is the only LRFR case with separate inventory and operating live-load
                    ' gammas. It is therefore the only LRFR case where RFInv and RFOpr differ and
                    ' the report prints both.
                    GamLLInv = MyLoadFactors.dblLRFR_Strength1_LLIM_Gamma_Dsn_Inv
                    GamLLOpr = MyLoadFactors.dblLRFR_Strength1_LLIM_Gamma_Dsn_Opr
                Case "Legal"
                    GamDCMax = MyLoadFactors.dblLRFR_Strength1_DC_MaxGamma
                    GamDCMin = MyLoadFactors.dblLRFR_Strength1_DC_MinGamma
                    GamDWMax = MyLoadFactors.dblLRFR_Strength1_DW_MaxGamma
                    GamDWMin = MyLoadFactors.dblLRFR_Strength1_DW_MinGamma
                    GamEVMax = MyLoadFactors.dblLRFR_Strength1_EV_MaxGamma
                    GamEVMin = MyLoadFactors.dblLRFR_Strength1_EV_MinGamma
                    GamEHMax = MyLoadFactors.dblLRFR_Strength1_EH_MaxGamma
                    GamEHMin = MyLoadFactors.dblLRFR_Strength1_EH_MinGamma * 0.5
                    ' Legal uses one gamma for both levels, so GamLLOpr / GamLLInv is 1 in every
                    ' operating denominator and RFOpr equals RFInv up to rounding. The report then
                    ' prints the value once, as the Legal factor.
                    GamLLInv = MyLoadFactors.dblLRFR_Strength1_LLIM_Gamma_Legal
                    GamLLOpr = MyLoadFactors.dblLRFR_Strength1_LLIM_Gamma_Legal
                Case "Permit"
                    ' Permit switches every load to the Strength2 set, not only the live load. Its
                    ' dead and earth effects are therefore factored differently from Design and
                    ' Legal at the same section.
                    GamDCMax = MyLoadFactors.dblLRFR_Strength2_DC_MaxGamma
                    GamDCMin = MyLoadFactors.dblLRFR_Strength2_DC_MinGamma
                    GamDWMax = MyLoadFactors.dblLRFR_Strength2_DW_MaxGamma
                    GamDWMin = MyLoadFactors.dblLRFR_Strength2_DW_MinGamma
                    GamEVMax = MyLoadFactors.dblLRFR_Strength2_EV_MaxGamma
                    GamEVMin = MyLoadFactors.dblLRFR_Strength2_EV_MinGamma
                    GamEHMax = MyLoadFactors.dblLRFR_Strength2_EH_MaxGamma
                    GamEHMin = MyLoadFactors.dblLRFR_Strength2_EH_MinGamma * 0.5
                    ' As for Legal, one Permit gamma serves both levels, so the operating and
                    ' inventory denominators are the same.
                    GamLLInv = MyLoadFactors.dblLRFR_Strength2_LLIM_Gamma_Permit
                    GamLLOpr = MyLoadFactors.dblLRFR_Strength2_LLIM_Gamma_Permit
            End Select

        Else
            ' Under LFR every load gamma is dblLFR_Gamma times a beta. DC gets the same value for
            ' Max and Min, and so does EV. Example: gamma 1.3 and DC beta 1.0 give 1.3 whichever
            ' sign the DC effect has, so the sign tests below do not change DC or EV under LFR.
            GamDCMax = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_DC
            GamDCMin = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_DC
            ' DW gets zero under LFR. The LFR rating formulas also leave the DW term out, and the
            ' report skips the DW row when the method is not LRFR.
            GamDWMax = 0
            GamDWMin = 0
            GamEVMax = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_EV
            GamEVMin = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_EV
            ' EH is the only LFR load with separate maximum and minimum betas. It is therefore the
            ' only LFR load whose factor depends on the sign of its effect.
            GamEHMax = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_MaxEH
            GamEHMin = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_MinEH
            ' Example: gamma 1.3 with inventory beta 1.67 and operating beta 1.0 gives 2.171 and
            ' 1.3. The operating denominator is 1.3 / 2.171 ≈ 0.599 of the inventory one, so RFOpr
            ' ≈ 1.67 × RFInv.
            GamLLInv = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_LLIM_Inv
            GamLLOpr = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_LLIM_Opr
        End If

        ' The first index of the force tables is the slab member: 0 for one and two cells, 0 in
        ' the exterior span and 1 in the interior span for three cells.
        Select Case MyGeometry.iNoOfCells
            ' One cell, member 0. Rows: 0 top steel at the exterior wall, 1 bottom steel at midspan,
            ' 2 shear near the exterior wall.
            Case 1

                '---------- Top reinforcing at exterior wall ----------
                ' The walls are hinged only at the floor, so the slab corner is always rated and
                ' this first section always seeds the running minimum. StrSlabThick, the slab less
                ' the integral wearing surface, is read by every later FindCritPt call and dv.
                StrSlabThick = MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick
                ' A flexure section passes depth 0 to FindCritPt. CDbl turns the result into the
                ' location that both picks the table rows and serves as the x value of every
                ' interpolation below.
                StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrSlabThick, 0, "Slab - Corner - Flexure"))
                ' Example: at 90% effective, two bars totalling 0.62 in^2 at 12 in spacing give
                ' 0.9 × 0.62 × 12 / 12 = 0.558 in^2 per 12 in of slab. Halving dblSpa doubles the
                ' area.
                StrTopSteelArea = MyTopCornerReinf.dblFlexEff / 100 * (RatingBarArea(MyTopCornerReinf.strBar1) + RatingBarArea(MyTopCornerReinf.strBar2)) * 12 / MyTopCornerReinf.dblSpa
                ' The top depth is taken from the full slab thickness, as in the design check: the
                ' top cover is measured from the top of the slab, wearing surface included.
                StrTopEffDepth = MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - Math.Max(RatingBarDiameter(MyTopCornerReinf.strBar1), RatingBarDiameter(MyTopCornerReinf.strBar2)) / 2
                ' GetMomentCapacity receives the reduced area, the top depth and the same 12 that
                ' scaled the area to a 12 in strip. Its result is printed as PhiMn and is the only
                ' capacity this section rates.
                StrPhiCornerMoment = ConcreteDesign.GetMomentCapacity(StrTopSteelArea, StrTopEffDepth, 12, MyResistFactors, MyMaterials)
                ' Member 0 and column 2, the moment, are read at the two bracketing rows for every
                ' load. Example: a location of 0.137 passes bounds 0.1 and 0.2 with the row 1 and
                ' row 2 values.
                StrDC(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDC(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrDW(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDW(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrEV(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEV(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrEH(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEH(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrLS(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesLS(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                ' Only the minimum live-load envelope is read here. The maximum envelope column is
                ' not needed for a top-steel section, so StrLLIM(2, 1) keeps its earlier or
                ' default value.
                StrLLIM(2, 0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(0, CInt(Math.Floor(StrCritLoc * 10)), 2, 0), MySecForcesLLIM(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 0))
                ' Negative moment puts the top steel in tension: negative effects take the Max
                ' factor, and only negative LS and live load (envelope column 0) are counted.
                If StrDC(2) < 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                If StrDW(2) < 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                If StrEV(2) < 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                ' Example: a positive EH moment of +30 at this negative-moment section takes the
                ' halved minimum gamma, say 0.45. It gives +13.5, which raises the numerator.
                If StrEH(2) < 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                If StrLS(2) < 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                If StrLLIM(2, 0) < 0 Then StrFacLLIM(2, 0) = GamLLInv * StrLLIM(2, 0) Else StrFacLLIM(2, 0) = 0
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    ' The numerator is the scaled capacity plus the signed factored dead and earth
                    ' moments; the denominator is the magnitude of the negative LL and LS moments.
                    ' Example: PhiMn 300 with factor 0.95 gives 285; dead −120 leaves 165; live
                    ' −60 gives RFInv 2.75.
                    RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiCornerMoment + StrFacDC(2) + StrFacDW(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) + -1 * StrFacLS(2))
                    ' The same numerator is used again. Continuing the example with gammas 1.75
                    ' and 1.35, the denominator becomes 60 × 1.35 / 1.75 ≈ 46.29, so RFOpr ≈ 3.56.
                    RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiCornerMoment + StrFacDC(2) + StrFacDW(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(2) * GamLLOpr / GamLLInv)
                Else
                    ' Under LFR the capacity is used unscaled and the DW term is left out.
                    ' GamDWMax and GamDWMin are zero under LFR, so StrFacDW(2) would add nothing
                    ' anyway.
                    RFInv = (StrPhiCornerMoment + StrFacDC(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) + -1 * StrFacLS(2))
                    ' If neither the live load nor LS has a negative moment here, both factored
                    ' terms are zero. The Double division then gives an infinity or NaN rather
                    ' than an error, and that value is stored and compared like any other.
                    RFOpr = (StrPhiCornerMoment + StrFacDC(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(2) * GamLLOpr / GamLLInv)
                End If
                ' Assigning with = starts the report for this call, and every later section
                ' appends. This corner section must therefore stay first in its case, or earlier
                ' text would be lost.
                StrReport = "*** Slab - Rating for Top Transverse Reinforcing at Exterior Wall ***" & vbCrLf & vbCrLf
                StrReport &= "---> Critical section is at " & StrCritLoc.ToString("0.000") & " point." & vbCrLf
                ' strBar2 equal to "0" marks a single bar size; otherwise the two bars are
                ' described together. The area above always adds both RatingBarArea values over
                ' dblSpa, whichever text is printed.
                If MyTopCornerReinf.strBar2 <> "0" Then
                    If MyTopCornerReinf.strBar1 = MyTopCornerReinf.strBar2 Then
                        ' Two bars of the same size at dblSpa are printed as one size at half the
                        ' spacing. Example: a pair at 12 in prints as @ 6.0 in.
                        StrReport &= "Provided reinforcing is #" & MyTopCornerReinf.strBar1 & " @ " & (MyTopCornerReinf.dblSpa / 2).ToString("0.0") & " in, " & MyTopCornerReinf.dblFlexEff & "% effective" & vbCrLf
                    Else
                        ' Different sizes are listed as a pair at dblSpa, the spacing of the pair,
                        ' with the flexure efficiency appended as a percent.
                        StrReport &= "Provided reinforcing is #" & MyTopCornerReinf.strBar1 & " & #" & MyTopCornerReinf.strBar2 & " @ " & MyTopCornerReinf.dblSpa.ToString("0.0") & " in, " & MyTopCornerReinf.dblFlexEff & "% effective" & vbCrLf
                    End If
                Else
                    StrReport &= "Provided reinforcing is #" & MyTopCornerReinf.strBar1 & " @ " & MyTopCornerReinf.dblSpa.ToString("0.0") & " in, " & MyTopCornerReinf.dblFlexEff & "% effective" & vbCrLf
                End If
                ' These are the same As, de and PhiMn values the rating used, rounded only for
                ' printing: three, two and one decimals.
                StrReport &= "As Provided = " & StrTopSteelArea.ToString("0.000") & " in^2, de = " & StrTopEffDepth.ToString("0.00") & " in, PhiMn = " & StrPhiCornerMoment.ToString("0.0") & " in-kip" & vbCrLf & vbCrLf
                StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbCrLf
                StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbCrLf
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    StrReport &= "DW" & vbTab & vbTab & StrDW(2).ToString("0.0") & vbCrLf
                End If
                StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbCrLf
                StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbCrLf
                StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbCrLf
                ' Only the minimum envelope value is printed, because only it entered this
                ' top-steel rating.
                StrReport &= "LL+IM (min.)" & vbTab & StrLLIM(2, 0).ToString("0.0") & vbCrLf & vbCrLf
                StrReport &= "---> Rating factors" & vbCrLf
                ' Legal and Permit print only RFOpr, which under LRFR equals RFInv because each
                ' uses one live-load gamma. Both values are still stored and compared separately.
                If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                    StrReport &= MyVehicle.strVehicleType & " Factor = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                Else
                    StrReport &= "Inventory = " & RFInv.ToString("0.00") & vbCrLf
                    StrReport &= "Operating = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                End If
                ' Row 0 receives this section's pair whatever its value, including an infinite or
                ' NaN factor from a zero denominator.
                MyVehicle.dblSlabRating(0, 0) = RFInv
                MyVehicle.dblSlabRating(0, 1) = RFOpr
                ' Assigned, not compared: this first section seeds the running minimum.
                MyRating.dblInvRF = RFInv
                MyRating.strInvLocation = "Slab - Flexure near Exterior Wall"
                MyRating.dblOpRF = RFOpr
                MyRating.strOpLocation = "Slab - Flexure near Exterior Wall"

                '---------- Bottom reinforcing ----------
                ' Bottom flexure for one cell is read at tenth point 5 of member 0, with no
                ' interpolation and no critical-section line in the report. Positive moment puts
                ' the bottom steel in tension; the bottom depth removes the wearing surface.
                StrBottomSteelArea = MyBtmExtReinf.dblFlexEff / 100 * (RatingBarArea(MyBtmExtReinf.strBar1) + RatingBarArea(MyBtmExtReinf.strBar2)) * 12 / MyBtmExtReinf.dblSpa
                ' Example: slab 12, wearing surface 0.5, typical cover 1.5 and a larger bar
                ' diameter of 0.625 give 12 − 0.5 − 1.5 − 0.3125 = 9.6875 in, printed as 9.69.
                StrBottomEffDepth = MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick - MyConcreteCover.dblEdgeClTypical - Math.Max(RatingBarDiameter(MyBtmExtReinf.strBar1), RatingBarDiameter(MyBtmExtReinf.strBar2)) / 2
                ' Only this capacity is rated here. StrCritLoc still holds the corner location,
                ' but nothing in this section reads it.
                StrPhiBtmExtMoment = ConcreteDesign.GetMomentCapacity(StrBottomSteelArea, StrBottomEffDepth, 12, MyResistFactors, MyMaterials)
                ' Each load reads column 2 of member 0 at row 5, with no bracketing. Changing the
                ' row number moves the checked section by a whole tenth of the member.
                StrDC(2) = MySectionForces.dblSecForcesDC(0, 5, 2)
                StrDW(2) = MySectionForces.dblSecForcesDW(0, 5, 2)
                StrEV(2) = MySectionForces.dblSecForcesEV(0, 5, 2)
                StrEH(2) = MySectionForces.dblSecForcesEH(0, 5, 2)
                StrLS(2) = MySectionForces.dblSecForcesLS(0, 5, 2)
                ' Only the positive envelope, column 1, is read, since this section rates positive
                ' moment.
                StrLLIM(2, 1) = MySecForcesLLIM(0, 5, 2, 1)
                ' The choice mirrors the top steel: positive effects take the Max gamma. Example:
                ' DC +60 with 1.25 and 0.90 gives 75. DC −10 gives −9, which raises the numerator
                ' because the dead terms are subtracted.
                If StrDC(2) > 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                If StrDW(2) > 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                If StrEV(2) > 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                If StrEH(2) > 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                If StrLS(2) > 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                ' Negative live-load moment is dropped here. A midspan with no positive live-load
                ' or LS moment therefore gives a zero denominator.
                If StrLLIM(2, 1) > 0 Then StrFacLLIM(2, 1) = GamLLInv * StrLLIM(2, 1) Else StrFacLLIM(2, 1) = 0
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    ' Example: factor 0.95 with PhiMn 250 gives 237.5; factored dead +90 leaves
                    ' 147.5; factored live 50 with LS 0 gives RFInv 2.95.
                    RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiBtmExtMoment - StrFacDC(2) - StrFacDW(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) + StrFacLS(2))
                    ' The numerator is the same as for inventory; only the live-load and LS terms
                    ' are rescaled by GamLLOpr / GamLLInv.
                    RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiBtmExtMoment - StrFacDC(2) - StrFacDW(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) * GamLLOpr / GamLLInv + StrFacLS(2) * GamLLOpr / GamLLInv)
                Else
                    ' Under LFR the capacity is used unscaled and DW is absent. Otherwise this
                    ' matches the LRFR branch.
                    RFInv = (StrPhiBtmExtMoment - StrFacDC(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) + StrFacLS(2))
                    RFOpr = (StrPhiBtmExtMoment - StrFacDC(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) * GamLLOpr / GamLLInv + StrFacLS(2) * GamLLOpr / GamLLInv)
                End If
                ' Appended after the corner section. No critical-section line is written because
                ' no location was computed, though the force heading below still reads "@ critical
                ' section".
                StrReport &= "*** Slab - Rating for Bottom Transverse Reinforcing ***" & vbCrLf & vbCrLf
                If MyBtmExtReinf.strBar2 <> "0" Then
                    If MyBtmExtReinf.strBar1 = MyBtmExtReinf.strBar2 Then
                        StrReport &= "Provided reinforcing is #" & MyBtmExtReinf.strBar1 & " @ " & (MyBtmExtReinf.dblSpa / 2).ToString("0.0") & " in, " & MyBtmExtReinf.dblFlexEff & "% effective" & vbCrLf
                    Else
                        StrReport &= "Provided reinforcing is #" & MyBtmExtReinf.strBar1 & " & #" & MyBtmExtReinf.strBar2 & " @ " & MyBtmExtReinf.dblSpa.ToString("0.0") & " in, " & MyBtmExtReinf.dblFlexEff & "% effective" & vbCrLf
                    End If
                Else
                    StrReport &= "Provided reinforcing is #" & MyBtmExtReinf.strBar1 & " @ " & MyBtmExtReinf.dblSpa.ToString("0.0") & " in, " & MyBtmExtReinf.dblFlexEff & "% effective" & vbCrLf
                End If
                ' Printed before the shear section recomputes StrBottomSteelArea and
                ' StrBottomEffDepth without dblFlexEff. This line must therefore stay with the
                ' flexure section.
                StrReport &= "As Provided = " & StrBottomSteelArea.ToString("0.000") & " in^2, de = " & StrBottomEffDepth.ToString("0.00") & " in, PhiMn = " & StrPhiBtmExtMoment.ToString("0.0") & " in-kip" & vbCrLf & vbCrLf
                StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbCrLf
                StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbCrLf
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    StrReport &= "DW" & vbTab & vbTab & StrDW(2).ToString("0.0") & vbCrLf
                End If
                StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbCrLf
                StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbCrLf
                StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbCrLf
                ' Only the maximum envelope value is printed, the one this rating used.
                StrReport &= "LL+IM (max.)" & vbTab & StrLLIM(2, 1).ToString("0.0") & vbCrLf & vbCrLf
                StrReport &= "---> Rating factors" & vbCrLf
                If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                    StrReport &= MyVehicle.strVehicleType & " Factor = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                Else
                    StrReport &= "Inventory = " & RFInv.ToString("0.00") & vbCrLf
                    StrReport &= "Operating = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                End If
                MyVehicle.dblSlabRating(1, 0) = RFInv
                MyVehicle.dblSlabRating(1, 1) = RFOpr
                ' The strict < keeps the earlier location on a tie. Any comparison with NaN is
                ' false, so a NaN factor never replaces the minimum, and a NaN seed is never
                ' replaced.
                If RFInv < MyRating.dblInvRF Then
                    MyRating.dblInvRF = RFInv
                    MyRating.strInvLocation = "Slab - Flexure at Midspan"
                End If
                ' The inventory and operating minima are tracked separately, so the returned pair
                ' can come from two different sections.
                If RFOpr < MyRating.dblOpRF Then
                    MyRating.dblOpRF = RFOpr
                    MyRating.strOpLocation = "Slab - Flexure at Midspan"
                End If

                '---------- Shear near exterior wall ----------
                If Not MyCulvOptions.bIsShearCapacityExcluded Then
                    ' Near the exterior wall the slab carries positive shear (envelope column 1). The
                    ' critical section is located with the top (corner) steel's dv under LRFR and de
                    ' under LFR. Each layer's area is scaled by its own dblShearEff. As in the floor,
                    ' the wall steel counts both bars and the midspan steel strBar1 only.
                    StrReport &= "*** Slab - Rating for Shear Capacity of Slab Near Exterior Wall ***" & vbCrLf & vbCrLf
                    ' Recomputed from MyTopCornerReinf so the shear check does not depend on what
                    ' the flexure sections left in the variable. It is the same full-thickness top
                    ' depth.
                    StrTopEffDepth = MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - Math.Max(RatingBarDiameter(MyTopCornerReinf.strBar1), RatingBarDiameter(MyTopCornerReinf.strBar2)) / 2
                    ' Counts both corner bars at full area, without dblFlexEff. This area sets the
                    ' compression block for dv, and times dblShearEff / 100 it is the steel passed
                    ' to the capacity.
                    StrTopSteelArea = (RatingBarArea(MyTopCornerReinf.strBar1) + RatingBarArea(MyTopCornerReinf.strBar2)) * 12 / MyTopCornerReinf.dblSpa
                    ' Example: de 9.6875, As 0.62, fy 60, f'c 4 give a = 37.2 / 40.8 ≈ 0.912 and
                    ' de − a/2 ≈ 9.23. The other bounds are 0.9 de ≈ 8.72 and 0.72 × 11.5 = 8.28,
                    ' so dv ≈ 9.23.
                    StrTopShearDepth = Math.Max(StrTopEffDepth - StrTopSteelArea * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Math.Max(0.9 * StrTopEffDepth, 0.72 * StrSlabThick))
                    ' Uses only strBar1's diameter, unlike the flexure depth, which takes the
                    ' larger of both bars.
                    StrBottomEffDepth = MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick - MyConcreteCover.dblEdgeClTypical - RatingBarDiameter(MyBtmExtReinf.strBar1) / 2
                    StrBottomSteelArea = RatingBarArea(MyBtmExtReinf.strBar1) * 12 / MyBtmExtReinf.dblSpa
                    ' The same dv rule is applied to the bottom layer. The 0.72 bound is again
                    ' taken on StrSlabThick, the slab less its wearing surface.
                    StrBottomShearDepth = Math.Max(StrBottomEffDepth - StrBottomSteelArea * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Math.Max(0.9 * StrBottomEffDepth, 0.72 * StrSlabThick))
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrSlabThick, StrTopShearDepth, "Slab - Corner - Shear"))
                    Else
                        StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrSlabThick, StrTopEffDepth, "Slab - Corner - Shear"))
                    End If
                    ' All three force types are interpolated at the one shear location. Moments
                    ' decide which layer is in tension and give Mu, shears give Vu and the rating,
                    ' and axial forces give Pu.
                    StrDC(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDC(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrDW(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDW(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrEV(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEV(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrEH(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEH(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrLS(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesLS(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    ' Both moment envelopes are read here, because the moment at a shear section
                    ' may have either sign.
                    StrLLIM(2, 0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(0, CInt(Math.Floor(StrCritLoc * 10)), 2, 0), MySecForcesLLIM(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 0))
                    StrLLIM(2, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(0, CInt(Math.Floor(StrCritLoc * 10)), 2, 1), MySecForcesLLIM(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 1))
                    ' Shear is column 1 of each table. Near the exterior wall only the positive
                    ' live-load shear, envelope column 1, is read.
                    StrDC(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(0, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesDC(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrDW(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(0, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesDW(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrEV(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(0, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesEV(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrEH(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(0, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesEH(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrLS(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(0, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesLS(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrLLIM(1, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(0, CInt(Math.Floor(StrCritLoc * 10)), 1, 1), MySecForcesLLIM(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1, 1))
                    ' Axial forces are interpolated under both methods but are factored and
                    ' printed only under LRFR.
                    StrDC(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(0, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesDC(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrDW(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(0, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesDW(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrEV(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(0, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesEV(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrEH(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(0, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesEH(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrLS(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(0, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesLS(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrLLIM(0, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(0, CInt(Math.Floor(StrCritLoc * 10)), 0, 1), MySecForcesLLIM(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0, 1))
                    ' In the first pass negative moments take the Max gamma, so StrMuMin is the
                    ' most negative factored moment at the section.
                    If StrDC(2) < 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                    If StrDW(2) < 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                    If StrEV(2) < 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                    If StrEH(2) < 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                    If StrLS(2) < 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                    If StrLLIM(2, 0) < 0 Then StrFacLLIM(2, 0) = GamLLInv * StrLLIM(2, 0) Else StrFacLLIM(2, 0) = 0
                    ' Example: DC −40, EV −20, EH +30 and live −25, with gammas 1.25, 1.30, 0.45
                    ' and 1.75, give −50 − 26 + 13.5 − 43.75 = −106.25.
                    StrMuMin = StrFacDC(2) + StrFacDW(2) + StrFacEV(2) + StrFacEH(2) + StrFacLS(2) + StrFacLLIM(2, 0)
                    ' The second pass overwrites the same StrFac(2) entries, with positive moments
                    ' maximized. StrMuMin must be summed before this pass or it would be lost.
                    If StrDC(2) > 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                    If StrDW(2) > 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                    If StrEV(2) > 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                    If StrEH(2) > 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                    If StrLS(2) > 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                    If StrLLIM(2, 1) > 0 Then StrFacLLIM(2, 1) = GamLLInv * StrLLIM(2, 1) Else StrFacLLIM(2, 1) = 0
                    ' Continuing the example: DC −40 × 0.90 = −36, EV −20 × 1.00 = −20, EH +30 ×
                    ' 1.35 = 40.5 and live max +15 × 1.75 = 26.25 give 10.75. The moments then
                    ' differ in sign, so both layers are checked.
                    StrMuMax = StrFacDC(2) + StrFacDW(2) + StrFacEV(2) + StrFacEH(2) + StrFacLS(2) + StrFacLLIM(2, 1)
                    ' Positive shears take the Max gamma, and negative LS and live-load shears are
                    ' dropped. StrVu is therefore the largest positive factored shear.
                    If StrDC(1) > 0 Then StrFacDC(1) = GamDCMax * StrDC(1) Else StrFacDC(1) = GamDCMin * StrDC(1)
                    If StrDW(1) > 0 Then StrFacDW(1) = GamDWMax * StrDW(1) Else StrFacDW(1) = GamDWMin * StrDW(1)
                    If StrEV(1) > 0 Then StrFacEV(1) = GamEVMax * StrEV(1) Else StrFacEV(1) = GamEVMin * StrEV(1)
                    If StrEH(1) > 0 Then StrFacEH(1) = GamEHMax * StrEH(1) Else StrFacEH(1) = GamEHMin * StrEH(1)
                    If StrLS(1) > 0 Then StrFacLS(1) = GamLLInv * StrLS(1) Else StrFacLS(1) = 0
                    If StrLLIM(1, 1) > 0 Then StrFacLLIM(1, 1) = GamLLInv * StrLLIM(1, 1) Else StrFacLLIM(1, 1) = 0
                    ' These StrFac(1) terms are not recomputed afterwards. The rating factors
                    ' below reuse them as the dead-load and live-load shears.
                    StrVu = StrFacDC(1) + StrFacDW(1) + StrFacEV(1) + StrFacEH(1) + StrFacLS(1) + StrFacLLIM(1, 1)
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        ' The axial factoring keeps the sign test for the dead and earth loads. As
                        ' the following lines show, it does not keep it for LS and live load.
                        If StrDC(0) > 0 Then StrFacDC(0) = GamDCMax * StrDC(0) Else StrFacDC(0) = GamDCMin * StrDC(0)
                        If StrDW(0) > 0 Then StrFacDW(0) = GamDWMax * StrDW(0) Else StrFacDW(0) = GamDWMin * StrDW(0)
                        If StrEV(0) > 0 Then StrFacEV(0) = GamEVMax * StrEV(0) Else StrFacEV(0) = GamEVMin * StrEV(0)
                        ' Dividing by 0.5 undoes the halving applied when the gammas were set.
                        ' Example: a stored 0.45 gives 0.90 for negative EH axial force, while the
                        ' moment and shear factoring use 0.45.
                        If StrEH(0) > 0 Then StrFacEH(0) = GamEHMax * StrEH(0) Else StrFacEH(0) = GamEHMin / 0.5 * StrEH(0)
                        ' Both branches apply GamLLInv, so LS and live-load axial forces are
                        ' factored whatever their sign.
                        If StrLS(0) > 0 Then StrFacLS(0) = GamLLInv * StrLS(0) Else StrFacLS(0) = GamLLInv * StrLS(0)
                        If StrLLIM(0, 1) > 0 Then StrFacLLIM(0, 1) = GamLLInv * StrLLIM(0, 1) Else StrFacLLIM(0, 1) = GamLLInv * StrLLIM(0, 1)
                        ' StrPuMax is passed to GetShearCapacity and printed; the rating formulas
                        ' do not use it.
                        StrPuMax = StrFacDC(0) + StrFacDW(0) + StrFacEV(0) + StrFacEH(0) + StrFacLS(0) + StrFacLLIM(0, 1)
                    End If
                    ' Printed after the heading and before the force table. The same location was
                    ' used for every interpolation in this section.
                    StrReport &= "---> Critical section is at " & StrCritLoc.ToString("0.000") & " point." & vbCrLf & vbCrLf
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                        ' The LRFR table has three columns: moment, shear and axial force. A DW
                        ' row is included and Pu is printed after Vu and Mu.
                        StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbTab & "Shear (kip)" & vbTab & "Axial Force (kip)" & vbCrLf
                        StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbTab & vbTab & StrDC(1).ToString("0.00") & vbTab & vbTab & StrDC(0).ToString("0.00") & vbCrLf
                        StrReport &= "DW" & vbTab & vbTab & StrDW(2).ToString("0.0") & vbTab & vbTab & StrDW(1).ToString("0.00") & vbTab & vbTab & StrDW(0).ToString("0.00") & vbCrLf
                        StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbTab & vbTab & StrEV(1).ToString("0.00") & vbTab & vbTab & StrEV(0).ToString("0.00") & vbCrLf
                        StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbTab & vbTab & StrEH(1).ToString("0.00") & vbTab & vbTab & StrEH(0).ToString("0.00") & vbCrLf
                        StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbTab & vbTab & StrLS(1).ToString("0.00") & vbTab & vbTab & StrLS(0).ToString("0.00") & vbCrLf
                        ' "---" fills the shear and axial columns of the minimum row, because
                        ' those values were not read for this section.
                        StrReport &= "LL+IM (min.)" & vbTab & StrLLIM(2, 0).ToString("0.0") & vbTab & vbTab & "---" & vbTab & vbTab & "---" & vbCrLf
                        StrReport &= "LL+IM (max.)" & vbTab & StrLLIM(2, 1).ToString("0.0") & vbTab & vbTab & StrLLIM(1, 1).ToString("0.00") & vbTab & vbTab & StrLLIM(0, 1).ToString("0.00") & vbCrLf & vbCrLf
                        StrReport &= "---> Factored forces @ critical section for shear capacity calculations" & vbCrLf
                        StrReport &= "Vu = " & StrVu.ToString("0.00") & " kip, Mu (min.) = " & StrMuMin.ToString("0.0") & " in-kip, Mu (max.) = " & StrMuMax.ToString("0.0") & " in-kip" & vbCrLf
                        StrReport &= "Pu (max.) = " & StrPuMax.ToString("0.00") & " kip" & vbCrLf
                    Else
                        StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                        ' The LFR table has no axial column and no DW row, and Pu is not printed,
                        ' since it is never computed.
                        StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbTab & "Shear (kip)" & vbCrLf
                        StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbTab & vbTab & StrDC(1).ToString("0.00") & vbCrLf
                        StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbTab & vbTab & StrEV(1).ToString("0.00") & vbCrLf
                        StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbTab & vbTab & StrEH(1).ToString("0.00") & vbCrLf
                        StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbTab & vbTab & StrLS(1).ToString("0.00") & vbCrLf
                        StrReport &= "LL+IM (min.)" & vbTab & StrLLIM(2, 0).ToString("0.0") & vbTab & vbTab & "---" & vbCrLf
                        StrReport &= "LL+IM (max.)" & vbTab & StrLLIM(2, 1).ToString("0.0") & vbTab & vbTab & StrLLIM(1, 1).ToString("0.00") & vbCrLf & vbCrLf
                        StrReport &= "---> Factored forces @ critical section for shear capacity calculations" & vbCrLf
                        StrReport &= "Vu = " & StrVu.ToString("0.00") & " kip, Mu (min.) = " & StrMuMin.ToString("0.0") & " in-kip, Mu (max.) = " & StrMuMax.ToString("0.0") & " in-kip" & vbCrLf
                    End If
                    ' A zero moment counts as positive, so a section where both moments are 0 or
                    ' more is treated as bottom tension only. Example: MuMin −106.25 and MuMax
                    ' 10.75 go to the last branch.
                    If StrMuMin >= 0 And StrMuMax >= 0 Then
                        StrReport &= "Flexural tension will occur in bottom transverse reinforcing only." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to bottom transverse reinforcing in flexural tension" & vbCrLf
                        ' Passes the bottom area scaled by dblShearEff, the 12 width, the bottom
                        ' de and dv, Pu, Vu and the positive moment. Only dblShearCap and
                        ' strReport are read back.
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrBottomSteelArea * MyBtmExtReinf.dblShearEff / 100, 12, StrBottomEffDepth, StrBottomShearDepth, StrPuMax, StrVu, StrMuMax, "Slab")
                        StrPhiExtShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                    ElseIf StrMuMin < 0 And StrMuMax < 0 Then
                        StrReport &= "Flexural tension will occur in top transverse reinforcing only." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to top transverse reinforcing in flexural tension" & vbCrLf
                        ' Top tension only: the magnitude of StrMuMin is passed with the top
                        ' depths, and the top area is scaled by MyTopCornerReinf.dblShearEff.
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrTopSteelArea * MyTopCornerReinf.dblShearEff / 100, 12, StrTopEffDepth, StrTopShearDepth, StrPuMax, StrVu, Math.Abs(StrMuMin), "Slab")
                        StrPhiExtShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                    Else
                        StrReport &= "Flexural tension will occur in both top and bottom transverse reinforcing." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to bottom transverse reinforcing in flexural tension" & vbCrLf
                        ' Both layers: the bottom result is stored and its report appended before
                        ' the second call replaces MyShearCapacity.
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrBottomSteelArea * MyBtmExtReinf.dblShearEff / 100, 12, StrBottomEffDepth, StrBottomShearDepth, StrPuMax, StrVu, StrMuMax, "Slab")
                        StrPhiExtShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                        StrReport &= "---> Shear capacity related to top transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrTopSteelArea * MyTopCornerReinf.dblShearEff / 100, 12, StrTopEffDepth, StrTopShearDepth, StrPuMax, StrVu, Math.Abs(StrMuMin), "Slab")
                        StrReport &= MyShearCapacity.strReport
                        ' The smaller capacity controls. Example: 14.2 kip from the bottom check
                        ' and 12.8 kip from the top give PhiVn 12.8 kip.
                        StrPhiExtShear = Math.Min(StrPhiExtShear, MyShearCapacity.dblShearCap)
                    End If
                    StrReport &= "---> Controlling shear capacity" & vbCrLf
                    StrReport &= "PhiVn = " & StrPhiExtShear.ToString("0.00") & " kip" & vbCrLf & vbCrLf
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        ' Example: PhiVn 12.8 with factor 1.0; dead shears 3.1, 1.2, 0.6 and 2.4
                        ' sum to 7.3, leaving 5.5; live 3.5 with LS 0 gives RFInv ≈ 1.57.
                        RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiExtShear - StrFacDC(1) - StrFacDW(1) - StrFacEH(1) - StrFacEV(1)) / (StrFacLLIM(1, 1) + StrFacLS(1))
                        RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiExtShear - StrFacDC(1) - StrFacDW(1) - StrFacEH(1) - StrFacEV(1)) / (StrFacLLIM(1, 1) * GamLLOpr / GamLLInv + StrFacLS(1) * GamLLOpr / GamLLInv)
                    Else
                        ' Under LFR the capacity is used unscaled and DW is omitted. The shear
                        ' terms are the same positive-maximized values.
                        RFInv = (StrPhiExtShear - StrFacDC(1) - StrFacEH(1) - StrFacEV(1)) / (StrFacLLIM(1, 1) + StrFacLS(1))
                        RFOpr = (StrPhiExtShear - StrFacDC(1) - StrFacEH(1) - StrFacEV(1)) / (StrFacLLIM(1, 1) * GamLLOpr / GamLLInv + StrFacLS(1) * GamLLOpr / GamLLInv)
                    End If
                    StrReport &= "---> Rating factors" & vbCrLf
                    If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                        StrReport &= MyVehicle.strVehicleType & " Factor = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                    Else
                        StrReport &= "Inventory = " & RFInv.ToString("0.00") & vbCrLf
                        StrReport &= "Operating = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                    End If
                    ' This shear pair is stored in row 2 only when shear is not excluded.
                    MyVehicle.dblSlabRating(2, 0) = RFInv
                    MyVehicle.dblSlabRating(2, 1) = RFOpr
                    If RFInv < MyRating.dblInvRF Then
                        MyRating.dblInvRF = RFInv
                        MyRating.strInvLocation = "Slab - Shear near Exterior Wall"
                    End If
                    If RFOpr < MyRating.dblOpRF Then
                        MyRating.dblOpRF = RFOpr
                        MyRating.strOpLocation = "Slab - Shear near Exterior Wall"
                    End If
                End If

            ' Two cells, member 0 (the spans are alike). Rows: 0 top steel at the exterior wall, 1
            ' bottom steel near midspan, 2 top steel at the interior wall, 3 shear near the exterior
            ' wall, 4 shear near the interior wall.
            Case 2

                '---------- Top reinforcing at exterior wall ----------
                StrSlabThick = MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick
                ' Repeats the one-cell corner steps on member 0. Only the bottom row and the
                ' interior-wall sections differ for two cells.
                StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrSlabThick, 0, "Slab - Corner - Flexure"))
                ' Example: 85% of two bars totalling 0.88 in^2 at 10 in gives 0.85 × 0.88 × 12 /
                ' 10 ≈ 0.898 in^2 per 12 in.
                StrTopSteelArea = MyTopCornerReinf.dblFlexEff / 100 * (RatingBarArea(MyTopCornerReinf.strBar1) + RatingBarArea(MyTopCornerReinf.strBar2)) * 12 / MyTopCornerReinf.dblSpa
                StrTopEffDepth = MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - Math.Max(RatingBarDiameter(MyTopCornerReinf.strBar1), RatingBarDiameter(MyTopCornerReinf.strBar2)) / 2
                StrPhiCornerMoment = ConcreteDesign.GetMomentCapacity(StrTopSteelArea, StrTopEffDepth, 12, MyResistFactors, MyMaterials)
                ' Example: a location of 0.06 gives 0.6, so rows 0 and 1 are read, with bounds 0.0
                ' and 0.1.
                StrDC(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDC(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrDW(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDW(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrEV(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEV(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrEH(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEH(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrLS(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesLS(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrLLIM(2, 0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(0, CInt(Math.Floor(StrCritLoc * 10)), 2, 0), MySecForcesLLIM(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 0))
                If StrDC(2) < 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                If StrDW(2) < 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                If StrEV(2) < 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                If StrEH(2) < 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                If StrLS(2) < 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                If StrLLIM(2, 0) < 0 Then StrFacLLIM(2, 0) = GamLLInv * StrLLIM(2, 0) Else StrFacLLIM(2, 0) = 0
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    ' Example under Design: max(0.85, 0.80) = 0.85, so the floor applies and PhiMn
                    ' 400 becomes 340; dead −150 leaves 190; live −95 gives RFInv 2.00.
                    RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiCornerMoment + StrFacDC(2) + StrFacDW(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) + -1 * StrFacLS(2))
                    RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiCornerMoment + StrFacDC(2) + StrFacDW(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(2) * GamLLOpr / GamLLInv)
                Else
                    RFInv = (StrPhiCornerMoment + StrFacDC(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) + -1 * StrFacLS(2))
                    RFOpr = (StrPhiCornerMoment + StrFacDC(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(2) * GamLLOpr / GamLLInv)
                End If
                ' Restarts the report with =. This must stay the first section of the two-cell
                ' case.
                StrReport = "*** Slab - Rating for Top Transverse Reinforcing at Exterior Wall ***" & vbCrLf & vbCrLf
                StrReport &= "---> Critical section is at " & StrCritLoc.ToString("0.000") & " point." & vbCrLf
                If MyTopCornerReinf.strBar2 <> "0" Then
                    If MyTopCornerReinf.strBar1 = MyTopCornerReinf.strBar2 Then
                        StrReport &= "Provided reinforcing is #" & MyTopCornerReinf.strBar1 & " @ " & (MyTopCornerReinf.dblSpa / 2).ToString("0.0") & " in, " & MyTopCornerReinf.dblFlexEff & "% effective" & vbCrLf
                    Else
                        StrReport &= "Provided reinforcing is #" & MyTopCornerReinf.strBar1 & " & #" & MyTopCornerReinf.strBar2 & " @ " & MyTopCornerReinf.dblSpa.ToString("0.0") & " in, " & MyTopCornerReinf.dblFlexEff & "% effective" & vbCrLf
                    End If
                Else
                    StrReport &= "Provided reinforcing is #" & MyTopCornerReinf.strBar1 & " @ " & MyTopCornerReinf.dblSpa.ToString("0.0") & " in, " & MyTopCornerReinf.dblFlexEff & "% effective" & vbCrLf
                End If
                StrReport &= "As Provided = " & StrTopSteelArea.ToString("0.000") & " in^2, de = " & StrTopEffDepth.ToString("0.00") & " in, PhiMn = " & StrPhiCornerMoment.ToString("0.0") & " in-kip" & vbCrLf & vbCrLf
                StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbCrLf
                StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbCrLf
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    StrReport &= "DW" & vbTab & vbTab & StrDW(2).ToString("0.0") & vbCrLf
                End If
                StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbCrLf
                StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbCrLf
                StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbCrLf
                StrReport &= "LL+IM (min.)" & vbTab & StrLLIM(2, 0).ToString("0.0") & vbCrLf & vbCrLf
                StrReport &= "---> Rating factors" & vbCrLf
                If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                    StrReport &= MyVehicle.strVehicleType & " Factor = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                Else
                    StrReport &= "Inventory = " & RFInv.ToString("0.00") & vbCrLf
                    StrReport &= "Operating = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                End If
                ' The two-cell corner pair goes to row 0, as in one cell.
                MyVehicle.dblSlabRating(0, 0) = RFInv
                MyVehicle.dblSlabRating(0, 1) = RFOpr
                ' Seeds the running minimum and its labels; every later two-cell section compares
                ' against these.
                MyRating.dblInvRF = RFInv
                MyRating.strInvLocation = "Slab - Flexure near Exterior Wall"
                MyRating.dblOpRF = RFOpr
                MyRating.strOpLocation = "Slab - Flexure near Exterior Wall"

                '---------- Bottom reinforcing ----------
                ' Read at tenth point 4 of member 0, as the floor reads its top steel for two cells.
                StrBottomSteelArea = MyBtmExtReinf.dblFlexEff / 100 * (RatingBarArea(MyBtmExtReinf.strBar1) + RatingBarArea(MyBtmExtReinf.strBar2)) * 12 / MyBtmExtReinf.dblSpa
                StrBottomEffDepth = MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick - MyConcreteCover.dblEdgeClTypical - Math.Max(RatingBarDiameter(MyBtmExtReinf.strBar1), RatingBarDiameter(MyBtmExtReinf.strBar2)) / 2
                ' The span's positive moment is rated only at this one row.
                StrPhiBtmExtMoment = ConcreteDesign.GetMomentCapacity(StrBottomSteelArea, StrBottomEffDepth, 12, MyResistFactors, MyMaterials)
                StrDC(2) = MySectionForces.dblSecForcesDC(0, 4, 2)
                StrDW(2) = MySectionForces.dblSecForcesDW(0, 4, 2)
                StrEV(2) = MySectionForces.dblSecForcesEV(0, 4, 2)
                StrEH(2) = MySectionForces.dblSecForcesEH(0, 4, 2)
                StrLS(2) = MySectionForces.dblSecForcesLS(0, 4, 2)
                ' Reads the positive live-load envelope at row 4 of member 0.
                StrLLIM(2, 1) = MySecForcesLLIM(0, 4, 2, 1)
                If StrDC(2) > 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                If StrDW(2) > 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                If StrEV(2) > 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                If StrEH(2) > 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                If StrLS(2) > 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                If StrLLIM(2, 1) > 0 Then StrFacLLIM(2, 1) = GamLLInv * StrLLIM(2, 1) Else StrFacLLIM(2, 1) = 0
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    ' Example: condition × system 1.0, PhiMn 220 and dead +80 leave 140; live 70
                    ' with LS 0 gives RFInv 2.00. With 1.35 / 1.75 the operating denominator is
                    ' 54, so RFOpr ≈ 2.59.
                    RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiBtmExtMoment - StrFacDC(2) - StrFacDW(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) + StrFacLS(2))
                    RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiBtmExtMoment - StrFacDC(2) - StrFacDW(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) * GamLLOpr / GamLLInv + StrFacLS(2) * GamLLOpr / GamLLInv)
                Else
                    RFInv = (StrPhiBtmExtMoment - StrFacDC(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) + StrFacLS(2))
                    RFOpr = (StrPhiBtmExtMoment - StrFacDC(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) * GamLLOpr / GamLLInv + StrFacLS(2) * GamLLOpr / GamLLInv)
                End If
                StrReport &= "*** Slab - Rating for Bottom Transverse Reinforcing ***" & vbCrLf & vbCrLf
                If MyBtmExtReinf.strBar2 <> "0" Then
                    If MyBtmExtReinf.strBar1 = MyBtmExtReinf.strBar2 Then
                        StrReport &= "Provided reinforcing is #" & MyBtmExtReinf.strBar1 & " @ " & (MyBtmExtReinf.dblSpa / 2).ToString("0.0") & " in, " & MyBtmExtReinf.dblFlexEff & "% effective" & vbCrLf
                    Else
                        StrReport &= "Provided reinforcing is #" & MyBtmExtReinf.strBar1 & " & #" & MyBtmExtReinf.strBar2 & " @ " & MyBtmExtReinf.dblSpa.ToString("0.0") & " in, " & MyBtmExtReinf.dblFlexEff & "% effective" & vbCrLf
                    End If
                Else
                    StrReport &= "Provided reinforcing is #" & MyBtmExtReinf.strBar1 & " @ " & MyBtmExtReinf.dblSpa.ToString("0.0") & " in, " & MyBtmExtReinf.dblFlexEff & "% effective" & vbCrLf
                End If
                StrReport &= "As Provided = " & StrBottomSteelArea.ToString("0.000") & " in^2, de = " & StrBottomEffDepth.ToString("0.00") & " in, PhiMn = " & StrPhiBtmExtMoment.ToString("0.0") & " in-kip" & vbCrLf & vbCrLf
                StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbCrLf
                StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbCrLf
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    StrReport &= "DW" & vbTab & vbTab & StrDW(2).ToString("0.0") & vbCrLf
                End If
                StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbCrLf
                StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbCrLf
                StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbCrLf
                StrReport &= "LL+IM (max.)" & vbTab & StrLLIM(2, 1).ToString("0.0") & vbCrLf & vbCrLf
                StrReport &= "---> Rating factors" & vbCrLf
                If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                    StrReport &= MyVehicle.strVehicleType & " Factor = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                Else
                    StrReport &= "Inventory = " & RFInv.ToString("0.00") & vbCrLf
                    StrReport &= "Operating = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                End If
                ' The bottom pair goes to row 1.
                MyVehicle.dblSlabRating(1, 0) = RFInv
                MyVehicle.dblSlabRating(1, 1) = RFOpr
                ' This label reads "near Midspan", while the one-cell label reads "at Midspan".
                ' Code that matches strInvLocation sees text that depends on the cell count.
                If RFInv < MyRating.dblInvRF Then
                    MyRating.dblInvRF = RFInv
                    MyRating.strInvLocation = "Slab - Flexure near Midspan"
                End If
                If RFOpr < MyRating.dblOpRF Then
                    MyRating.dblOpRF = RFOpr
                    MyRating.strOpLocation = "Slab - Flexure near Midspan"
                End If

                '---------- Top reinforcing over interior wall ----------
                StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrSlabThick, 0, "Slab - Lt Int Wall - Flexure"))
                ' Uses MyTopLtWallReinf; MyTopRtWallReinf is not read anywhere in the two-cell
                ' case.
                StrTopSteelArea = MyTopLtWallReinf.dblFlexEff / 100 * (RatingBarArea(MyTopLtWallReinf.strBar1) + RatingBarArea(MyTopLtWallReinf.strBar2)) * 12 / MyTopLtWallReinf.dblSpa
                StrTopEffDepth = MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - Math.Max(RatingBarDiameter(MyTopLtWallReinf.strBar1), RatingBarDiameter(MyTopLtWallReinf.strBar2)) / 2
                ' Stored in StrPhiIntWallMoment, so StrPhiCornerMoment still holds the corner
                ' capacity.
                StrPhiIntWallMoment = ConcreteDesign.GetMomentCapacity(StrTopSteelArea, StrTopEffDepth, 12, MyResistFactors, MyMaterials)
                StrDC(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDC(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrDW(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDW(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrEV(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEV(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrEH(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEH(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrLS(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesLS(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                ' Reads the negative live-load envelope at the interior-wall location on member 0.
                StrLLIM(2, 0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(0, CInt(Math.Floor(StrCritLoc * 10)), 2, 0), MySecForcesLLIM(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 0))
                If StrDC(2) < 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                If StrDW(2) < 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                If StrEV(2) < 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                If StrEH(2) < 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                If StrLS(2) < 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                If StrLLIM(2, 0) < 0 Then StrFacLLIM(2, 0) = GamLLInv * StrLLIM(2, 0) Else StrFacLLIM(2, 0) = 0
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    ' Rated like the corner: the scaled capacity plus the signed dead moments,
                    ' over the magnitudes of the negative live-load and LS moments.
                    RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiIntWallMoment + StrFacDC(2) + StrFacDW(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) + -1 * StrFacLS(2))
                    RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiIntWallMoment + StrFacDC(2) + StrFacDW(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(2) * GamLLOpr / GamLLInv)
                Else
                    RFInv = (StrPhiIntWallMoment + StrFacDC(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) + -1 * StrFacLS(2))
                    RFOpr = (StrPhiIntWallMoment + StrFacDC(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(2) * GamLLOpr / GamLLInv)
                End If
                ' The interior-wall section's heading is appended after the bottom section.
                StrReport &= "*** Slab - Rating for Top Transverse Reinforcing Over Interior Wall ***" & vbCrLf & vbCrLf
                StrReport &= "---> Critical section is at " & StrCritLoc.ToString("0.000") & " point." & vbCrLf
                If MyTopLtWallReinf.strBar2 <> "0" Then
                    If MyTopLtWallReinf.strBar1 = MyTopLtWallReinf.strBar2 Then
                        StrReport &= "Provided reinforcing is #" & MyTopLtWallReinf.strBar1 & " @ " & (MyTopLtWallReinf.dblSpa / 2).ToString("0.0") & " in, " & MyTopLtWallReinf.dblFlexEff & "% effective" & vbCrLf
                    Else
                        StrReport &= "Provided reinforcing is #" & MyTopLtWallReinf.strBar1 & " & #" & MyTopLtWallReinf.strBar2 & " @ " & MyTopLtWallReinf.dblSpa.ToString("0.0") & " in, " & MyTopLtWallReinf.dblFlexEff & "% effective" & vbCrLf
                    End If
                Else
                    StrReport &= "Provided reinforcing is #" & MyTopLtWallReinf.strBar1 & " @ " & MyTopLtWallReinf.dblSpa.ToString("0.0") & " in, " & MyTopLtWallReinf.dblFlexEff & "% effective" & vbCrLf
                End If
                StrReport &= "As Provided = " & StrTopSteelArea.ToString("0.000") & " in^2, de = " & StrTopEffDepth.ToString("0.00") & " in, PhiMn = " & StrPhiIntWallMoment.ToString("0.0") & " in-kip" & vbCrLf & vbCrLf
                StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbCrLf
                StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbCrLf
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    StrReport &= "DW" & vbTab & vbTab & StrDW(2).ToString("0.0") & vbCrLf
                End If
                StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbCrLf
                StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbCrLf
                StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbCrLf
                StrReport &= "LL+IM (min.)" & vbTab & StrLLIM(2, 0).ToString("0.0") & vbCrLf & vbCrLf
                StrReport &= "---> Rating factors" & vbCrLf
                If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                    StrReport &= MyVehicle.strVehicleType & " Factor = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                Else
                    StrReport &= "Inventory = " & RFInv.ToString("0.00") & vbCrLf
                    StrReport &= "Operating = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                End If
                ' The interior-wall flexure pair goes to row 2.
                MyVehicle.dblSlabRating(2, 0) = RFInv
                MyVehicle.dblSlabRating(2, 1) = RFOpr
                If RFInv < MyRating.dblInvRF Then
                    MyRating.dblInvRF = RFInv
                    MyRating.strInvLocation = "Slab - Flexure near Interior Wall"
                End If
                If RFOpr < MyRating.dblOpRF Then
                    MyRating.dblOpRF = RFOpr
                    MyRating.strOpLocation = "Slab - Flexure near Interior Wall"
                End If

                '---------- Shear near exterior wall ----------
                If Not MyCulvOptions.bIsShearCapacityExcluded Then
                    ' Matches the one-cell exterior shear on member 0. Its pair goes to row 3
                    ' because the interior-wall flexure took row 2.
                    StrReport &= "*** Slab - Rating for Shear Capacity of Slab Near Exterior Wall ***" & vbCrLf & vbCrLf
                    StrTopEffDepth = MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - Math.Max(RatingBarDiameter(MyTopCornerReinf.strBar1), RatingBarDiameter(MyTopCornerReinf.strBar2)) / 2
                    StrTopSteelArea = (RatingBarArea(MyTopCornerReinf.strBar1) + RatingBarArea(MyTopCornerReinf.strBar2)) * 12 / MyTopCornerReinf.dblSpa
                    ' Example: de 7.69, As 0.88, fy 60, f'c 5 give a = 52.8 / 51 ≈ 1.035 and de −
                    ' a/2 ≈ 7.17. The other bounds are 0.9 de ≈ 6.92 and 0.72 × 9.5 = 6.84, so dv
                    ' ≈ 7.17.
                    StrTopShearDepth = Math.Max(StrTopEffDepth - StrTopSteelArea * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Math.Max(0.9 * StrTopEffDepth, 0.72 * StrSlabThick))
                    StrBottomEffDepth = MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick - MyConcreteCover.dblEdgeClTypical - RatingBarDiameter(MyBtmExtReinf.strBar1) / 2
                    StrBottomSteelArea = RatingBarArea(MyBtmExtReinf.strBar1) * 12 / MyBtmExtReinf.dblSpa
                    StrBottomShearDepth = Math.Max(StrBottomEffDepth - StrBottomSteelArea * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Math.Max(0.9 * StrBottomEffDepth, 0.72 * StrSlabThick))
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        ' Uses the same corner shear tag as one cell; only the depth argument
                        ' changes with the method.
                        StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrSlabThick, StrTopShearDepth, "Slab - Corner - Shear"))
                    Else
                        StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrSlabThick, StrTopEffDepth, "Slab - Corner - Shear"))
                    End If
                    StrDC(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDC(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrDW(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDW(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrEV(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEV(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrEH(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEH(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrLS(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesLS(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrLLIM(2, 0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(0, CInt(Math.Floor(StrCritLoc * 10)), 2, 0), MySecForcesLLIM(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 0))
                    StrLLIM(2, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(0, CInt(Math.Floor(StrCritLoc * 10)), 2, 1), MySecForcesLLIM(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 1))
                    StrDC(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(0, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesDC(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrDW(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(0, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesDW(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrEV(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(0, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesEV(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrEH(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(0, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesEH(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrLS(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(0, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesLS(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrLLIM(1, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(0, CInt(Math.Floor(StrCritLoc * 10)), 1, 1), MySecForcesLLIM(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1, 1))
                    StrDC(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(0, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesDC(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrDW(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(0, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesDW(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrEV(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(0, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesEV(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrEH(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(0, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesEH(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrLS(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(0, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesLS(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrLLIM(0, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(0, CInt(Math.Floor(StrCritLoc * 10)), 0, 1), MySecForcesLLIM(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0, 1))
                    If StrDC(2) < 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                    If StrDW(2) < 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                    If StrEV(2) < 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                    If StrEH(2) < 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                    If StrLS(2) < 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                    If StrLLIM(2, 0) < 0 Then StrFacLLIM(2, 0) = GamLLInv * StrLLIM(2, 0) Else StrFacLLIM(2, 0) = 0
                    ' StrMuMin is summed before the second pass overwrites the factored moment
                    ' entries.
                    StrMuMin = StrFacDC(2) + StrFacDW(2) + StrFacEV(2) + StrFacEH(2) + StrFacLS(2) + StrFacLLIM(2, 0)
                    If StrDC(2) > 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                    If StrDW(2) > 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                    If StrEV(2) > 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                    If StrEH(2) > 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                    If StrLS(2) > 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                    If StrLLIM(2, 1) > 0 Then StrFacLLIM(2, 1) = GamLLInv * StrLLIM(2, 1) Else StrFacLLIM(2, 1) = 0
                    ' StrMuMax comes from the positive-maximizing pass. Together with StrMuMin it
                    ' decides which layer's capacity is computed.
                    StrMuMax = StrFacDC(2) + StrFacDW(2) + StrFacEV(2) + StrFacEH(2) + StrFacLS(2) + StrFacLLIM(2, 1)
                    If StrDC(1) > 0 Then StrFacDC(1) = GamDCMax * StrDC(1) Else StrFacDC(1) = GamDCMin * StrDC(1)
                    If StrDW(1) > 0 Then StrFacDW(1) = GamDWMax * StrDW(1) Else StrFacDW(1) = GamDWMin * StrDW(1)
                    If StrEV(1) > 0 Then StrFacEV(1) = GamEVMax * StrEV(1) Else StrFacEV(1) = GamEVMin * StrEV(1)
                    If StrEH(1) > 0 Then StrFacEH(1) = GamEHMax * StrEH(1) Else StrFacEH(1) = GamEHMin * StrEH(1)
                    If StrLS(1) > 0 Then StrFacLS(1) = GamLLInv * StrLS(1) Else StrFacLS(1) = 0
                    If StrLLIM(1, 1) > 0 Then StrFacLLIM(1, 1) = GamLLInv * StrLLIM(1, 1) Else StrFacLLIM(1, 1) = 0
                    ' A positive shear near the exterior wall, built from the terms the rating
                    ' below reuses.
                    StrVu = StrFacDC(1) + StrFacDW(1) + StrFacEV(1) + StrFacEH(1) + StrFacLS(1) + StrFacLLIM(1, 1)
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        If StrDC(0) > 0 Then StrFacDC(0) = GamDCMax * StrDC(0) Else StrFacDC(0) = GamDCMin * StrDC(0)
                        If StrDW(0) > 0 Then StrFacDW(0) = GamDWMax * StrDW(0) Else StrFacDW(0) = GamDWMin * StrDW(0)
                        If StrEV(0) > 0 Then StrFacEV(0) = GamEVMax * StrEV(0) Else StrFacEV(0) = GamEVMin * StrEV(0)
                        If StrEH(0) > 0 Then StrFacEH(0) = GamEHMax * StrEH(0) Else StrFacEH(0) = GamEHMin / 0.5 * StrEH(0)
                        If StrLS(0) > 0 Then StrFacLS(0) = GamLLInv * StrLS(0) Else StrFacLS(0) = GamLLInv * StrLS(0)
                        If StrLLIM(0, 1) > 0 Then StrFacLLIM(0, 1) = GamLLInv * StrLLIM(0, 1) Else StrFacLLIM(0, 1) = GamLLInv * StrLLIM(0, 1)
                        StrPuMax = StrFacDC(0) + StrFacDW(0) + StrFacEV(0) + StrFacEH(0) + StrFacLS(0) + StrFacLLIM(0, 1)
                    End If
                    StrReport &= "---> Critical section is at " & StrCritLoc.ToString("0.000") & " point." & vbCrLf & vbCrLf
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                        StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbTab & "Shear (kip)" & vbTab & "Axial Force (kip)" & vbCrLf
                        StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbTab & vbTab & StrDC(1).ToString("0.00") & vbTab & vbTab & StrDC(0).ToString("0.00") & vbCrLf
                        StrReport &= "DW" & vbTab & vbTab & StrDW(2).ToString("0.0") & vbTab & vbTab & StrDW(1).ToString("0.00") & vbTab & vbTab & StrDW(0).ToString("0.00") & vbCrLf
                        StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbTab & vbTab & StrEV(1).ToString("0.00") & vbTab & vbTab & StrEV(0).ToString("0.00") & vbCrLf
                        StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbTab & vbTab & StrEH(1).ToString("0.00") & vbTab & vbTab & StrEH(0).ToString("0.00") & vbCrLf
                        StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbTab & vbTab & StrLS(1).ToString("0.00") & vbTab & vbTab & StrLS(0).ToString("0.00") & vbCrLf
                        StrReport &= "LL+IM (min.)" & vbTab & StrLLIM(2, 0).ToString("0.0") & vbTab & vbTab & "---" & vbTab & vbTab & "---" & vbCrLf
                        StrReport &= "LL+IM (max.)" & vbTab & StrLLIM(2, 1).ToString("0.0") & vbTab & vbTab & StrLLIM(1, 1).ToString("0.00") & vbTab & vbTab & StrLLIM(0, 1).ToString("0.00") & vbCrLf & vbCrLf
                        StrReport &= "---> Factored forces @ critical section for shear capacity calculations" & vbCrLf
                        StrReport &= "Vu = " & StrVu.ToString("0.00") & " kip, Mu (min.) = " & StrMuMin.ToString("0.0") & " in-kip, Mu (max.) = " & StrMuMax.ToString("0.0") & " in-kip" & vbCrLf
                        StrReport &= "Pu (max.) = " & StrPuMax.ToString("0.00") & " kip" & vbCrLf
                    Else
                        StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                        StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbTab & "Shear (kip)" & vbCrLf
                        StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbTab & vbTab & StrDC(1).ToString("0.00") & vbCrLf
                        StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbTab & vbTab & StrEV(1).ToString("0.00") & vbCrLf
                        StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbTab & vbTab & StrEH(1).ToString("0.00") & vbCrLf
                        StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbTab & vbTab & StrLS(1).ToString("0.00") & vbCrLf
                        StrReport &= "LL+IM (min.)" & vbTab & StrLLIM(2, 0).ToString("0.0") & vbTab & vbTab & "---" & vbCrLf
                        StrReport &= "LL+IM (max.)" & vbTab & StrLLIM(2, 1).ToString("0.0") & vbTab & vbTab & StrLLIM(1, 1).ToString("0.00") & vbCrLf & vbCrLf
                        StrReport &= "---> Factored forces @ critical section for shear capacity calculations" & vbCrLf
                        StrReport &= "Vu = " & StrVu.ToString("0.00") & " kip, Mu (min.) = " & StrMuMin.ToString("0.0") & " in-kip, Mu (max.) = " & StrMuMax.ToString("0.0") & " in-kip" & vbCrLf
                    End If
                    ' The same three-way branch as one cell. A zero moment is grouped with the
                    ' positive ones.
                    If StrMuMin >= 0 And StrMuMax >= 0 Then
                        StrReport &= "Flexural tension will occur in bottom transverse reinforcing only." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to bottom transverse reinforcing in flexural tension" & vbCrLf
                        ' The bottom layer here is MyBtmExtReinf at its dblShearEff.
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrBottomSteelArea * MyBtmExtReinf.dblShearEff / 100, 12, StrBottomEffDepth, StrBottomShearDepth, StrPuMax, StrVu, StrMuMax, "Slab")
                        StrPhiExtShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                    ElseIf StrMuMin < 0 And StrMuMax < 0 Then
                        StrReport &= "Flexural tension will occur in top transverse reinforcing only." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to top transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrTopSteelArea * MyTopCornerReinf.dblShearEff / 100, 12, StrTopEffDepth, StrTopShearDepth, StrPuMax, StrVu, Math.Abs(StrMuMin), "Slab")
                        StrPhiExtShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                    Else
                        StrReport &= "Flexural tension will occur in both top and bottom transverse reinforcing." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to bottom transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrBottomSteelArea * MyBtmExtReinf.dblShearEff / 100, 12, StrBottomEffDepth, StrBottomShearDepth, StrPuMax, StrVu, StrMuMax, "Slab")
                        StrPhiExtShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                        StrReport &= "---> Shear capacity related to top transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrTopSteelArea * MyTopCornerReinf.dblShearEff / 100, 12, StrTopEffDepth, StrTopShearDepth, StrPuMax, StrVu, Math.Abs(StrMuMin), "Slab")
                        StrReport &= MyShearCapacity.strReport
                        ' With both layers in tension, the smaller capacity controls the
                        ' exterior-wall shear.
                        StrPhiExtShear = Math.Min(StrPhiExtShear, MyShearCapacity.dblShearCap)
                    End If
                    StrReport &= "---> Controlling shear capacity" & vbCrLf
                    StrReport &= "PhiVn = " & StrPhiExtShear.ToString("0.00") & " kip" & vbCrLf & vbCrLf
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        ' Capacity less the positive-maximized dead shears, over the live-load and
                        ' LS shear terms.
                        RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiExtShear - StrFacDC(1) - StrFacDW(1) - StrFacEH(1) - StrFacEV(1)) / (StrFacLLIM(1, 1) + StrFacLS(1))
                        RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiExtShear - StrFacDC(1) - StrFacDW(1) - StrFacEH(1) - StrFacEV(1)) / (StrFacLLIM(1, 1) * GamLLOpr / GamLLInv + StrFacLS(1) * GamLLOpr / GamLLInv)
                    Else
                        RFInv = (StrPhiExtShear - StrFacDC(1) - StrFacEH(1) - StrFacEV(1)) / (StrFacLLIM(1, 1) + StrFacLS(1))
                        RFOpr = (StrPhiExtShear - StrFacDC(1) - StrFacEH(1) - StrFacEV(1)) / (StrFacLLIM(1, 1) * GamLLOpr / GamLLInv + StrFacLS(1) * GamLLOpr / GamLLInv)
                    End If
                    StrReport &= "---> Rating factors" & vbCrLf
                    If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                        StrReport &= MyVehicle.strVehicleType & " Factor = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                    Else
                        StrReport &= "Inventory = " & RFInv.ToString("0.00") & vbCrLf
                        StrReport &= "Operating = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                    End If
                    ' The exterior-wall shear pair goes to row 3.
                    MyVehicle.dblSlabRating(3, 0) = RFInv
                    MyVehicle.dblSlabRating(3, 1) = RFOpr
                    If RFInv < MyRating.dblInvRF Then
                        MyRating.dblInvRF = RFInv
                        MyRating.strInvLocation = "Slab - Shear near Exterior Wall"
                    End If
                    If RFOpr < MyRating.dblOpRF Then
                        MyRating.dblOpRF = RFOpr
                        MyRating.strOpLocation = "Slab - Shear near Exterior Wall"
                    End If
                End If

                '---------- Shear near interior wall ----------
                If Not MyCulvOptions.bIsShearCapacityExcluded Then
                    ' Left of the interior wall the slab carries negative shear (envelope column 0),
                    ' so the magnitude of Vu is passed to the capacity.
                    StrReport &= "*** Slab - Rating for Shear Capacity of Slab Near Interior Wall ***" & vbCrLf & vbCrLf
                    ' The top layer here is MyTopLtWallReinf, and the bottom layer is still the
                    ' exterior span's MyBtmExtReinf.
                    StrTopEffDepth = MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - Math.Max(RatingBarDiameter(MyTopLtWallReinf.strBar1), RatingBarDiameter(MyTopLtWallReinf.strBar2)) / 2
                    StrTopSteelArea = (RatingBarArea(MyTopLtWallReinf.strBar1) + RatingBarArea(MyTopLtWallReinf.strBar2)) * 12 / MyTopLtWallReinf.dblSpa
                    StrTopShearDepth = Math.Max(StrTopEffDepth - StrTopSteelArea * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Math.Max(0.9 * StrTopEffDepth, 0.72 * StrSlabThick))
                    StrBottomEffDepth = MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick - MyConcreteCover.dblEdgeClTypical - RatingBarDiameter(MyBtmExtReinf.strBar1) / 2
                    StrBottomSteelArea = RatingBarArea(MyBtmExtReinf.strBar1) * 12 / MyBtmExtReinf.dblSpa
                    StrBottomShearDepth = Math.Max(StrBottomEffDepth - StrBottomSteelArea * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Math.Max(0.9 * StrBottomEffDepth, 0.72 * StrSlabThick))
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        ' Located with the "Slab - Lt Int Wall - Shear" tag on member 0, using dv
                        ' or de as the depth.
                        StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrSlabThick, StrTopShearDepth, "Slab - Lt Int Wall - Shear"))
                    Else
                        StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrSlabThick, StrTopEffDepth, "Slab - Lt Int Wall - Shear"))
                    End If
                    StrDC(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDC(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrDW(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDW(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrEV(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEV(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrEH(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEH(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrLS(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesLS(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrLLIM(2, 0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(0, CInt(Math.Floor(StrCritLoc * 10)), 2, 0), MySecForcesLLIM(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 0))
                    StrLLIM(2, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(0, CInt(Math.Floor(StrCritLoc * 10)), 2, 1), MySecForcesLLIM(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 1))
                    StrDC(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(0, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesDC(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrDW(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(0, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesDW(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrEV(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(0, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesEV(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrEH(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(0, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesEH(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrLS(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(0, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesLS(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    ' Shear reads the negative live-load envelope, column 0. The positive shear
                    ' envelope is not read in this section.
                    StrLLIM(1, 0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(0, CInt(Math.Floor(StrCritLoc * 10)), 1, 0), MySecForcesLLIM(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1, 0))
                    StrDC(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(0, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesDC(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrDW(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(0, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesDW(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrEV(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(0, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesEV(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrEH(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(0, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesEH(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrLS(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(0, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesLS(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrLLIM(0, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(0, CInt(Math.Floor(StrCritLoc * 10)), 0, 1), MySecForcesLLIM(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0, 1))
                    If StrDC(2) < 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                    If StrDW(2) < 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                    If StrEV(2) < 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                    If StrEH(2) < 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                    If StrLS(2) < 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                    If StrLLIM(2, 0) < 0 Then StrFacLLIM(2, 0) = GamLLInv * StrLLIM(2, 0) Else StrFacLLIM(2, 0) = 0
                    StrMuMin = StrFacDC(2) + StrFacDW(2) + StrFacEV(2) + StrFacEH(2) + StrFacLS(2) + StrFacLLIM(2, 0)
                    If StrDC(2) > 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                    If StrDW(2) > 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                    If StrEV(2) > 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                    If StrEH(2) > 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                    If StrLS(2) > 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                    If StrLLIM(2, 1) > 0 Then StrFacLLIM(2, 1) = GamLLInv * StrLLIM(2, 1) Else StrFacLLIM(2, 1) = 0
                    StrMuMax = StrFacDC(2) + StrFacDW(2) + StrFacEV(2) + StrFacEH(2) + StrFacLS(2) + StrFacLLIM(2, 1)
                    ' Only the shear signs flip: negative shears take the Max gamma, and positive
                    ' LS and live-load shears are dropped, so StrVu comes out negative. The
                    ' moments keep the same two passes as the exterior section.
                    If StrDC(1) < 0 Then StrFacDC(1) = GamDCMax * StrDC(1) Else StrFacDC(1) = GamDCMin * StrDC(1)
                    If StrDW(1) < 0 Then StrFacDW(1) = GamDWMax * StrDW(1) Else StrFacDW(1) = GamDWMin * StrDW(1)
                    If StrEV(1) < 0 Then StrFacEV(1) = GamEVMax * StrEV(1) Else StrFacEV(1) = GamEVMin * StrEV(1)
                    If StrEH(1) < 0 Then StrFacEH(1) = GamEHMax * StrEH(1) Else StrFacEH(1) = GamEHMin * StrEH(1)
                    If StrLS(1) < 0 Then StrFacLS(1) = GamLLInv * StrLS(1) Else StrFacLS(1) = 0
                    If StrLLIM(1, 0) < 0 Then StrFacLLIM(1, 0) = GamLLInv * StrLLIM(1, 0) Else StrFacLLIM(1, 0) = 0
                    ' Example: DC −9.0 × 1.25 = −11.25, EV −4.0 × 1.30 = −5.2 and live −6.0 × 1.75
                    ' = −10.5 give Vu −26.95, passed as 26.95.
                    StrVu = StrFacDC(1) + StrFacDW(1) + StrFacEV(1) + StrFacEH(1) + StrFacLS(1) + StrFacLLIM(1, 0)
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        If StrDC(0) > 0 Then StrFacDC(0) = GamDCMax * StrDC(0) Else StrFacDC(0) = GamDCMin * StrDC(0)
                        If StrDW(0) > 0 Then StrFacDW(0) = GamDWMax * StrDW(0) Else StrFacDW(0) = GamDWMin * StrDW(0)
                        If StrEV(0) > 0 Then StrFacEV(0) = GamEVMax * StrEV(0) Else StrFacEV(0) = GamEVMin * StrEV(0)
                        If StrEH(0) > 0 Then StrFacEH(0) = GamEHMax * StrEH(0) Else StrFacEH(0) = GamEHMin / 0.5 * StrEH(0)
                        If StrLS(0) > 0 Then StrFacLS(0) = GamLLInv * StrLS(0) Else StrFacLS(0) = GamLLInv * StrLS(0)
                        If StrLLIM(0, 1) > 0 Then StrFacLLIM(0, 1) = GamLLInv * StrLLIM(0, 1) Else StrFacLLIM(0, 1) = GamLLInv * StrLLIM(0, 1)
                        StrPuMax = StrFacDC(0) + StrFacDW(0) + StrFacEV(0) + StrFacEH(0) + StrFacLS(0) + StrFacLLIM(0, 1)
                    End If
                    StrReport &= "---> Critical section is at " & StrCritLoc.ToString("0.000") & " point." & vbCrLf & vbCrLf
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                        StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbTab & "Shear (kip)" & vbTab & "Axial Force (kip)" & vbCrLf
                        StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbTab & vbTab & StrDC(1).ToString("0.00") & vbTab & vbTab & StrDC(0).ToString("0.00") & vbCrLf
                        StrReport &= "DW" & vbTab & vbTab & StrDW(2).ToString("0.0") & vbTab & vbTab & StrDW(1).ToString("0.00") & vbTab & vbTab & StrDW(0).ToString("0.00") & vbCrLf
                        StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbTab & vbTab & StrEV(1).ToString("0.00") & vbTab & vbTab & StrEV(0).ToString("0.00") & vbCrLf
                        StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbTab & vbTab & StrEH(1).ToString("0.00") & vbTab & vbTab & StrEH(0).ToString("0.00") & vbCrLf
                        StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbTab & vbTab & StrLS(1).ToString("0.00") & vbTab & vbTab & StrLS(0).ToString("0.00") & vbCrLf
                        ' The minimum row shows the live-load shear, and the maximum row shows
                        ' "---" for shear, the reverse of the exterior-wall table.
                        StrReport &= "LL+IM (min.)" & vbTab & StrLLIM(2, 0).ToString("0.0") & vbTab & vbTab & StrLLIM(1, 0).ToString("0.00") & vbTab & vbTab & "---" & vbCrLf
                        StrReport &= "LL+IM (max.)" & vbTab & StrLLIM(2, 1).ToString("0.0") & vbTab & vbTab & "---" & vbTab & vbTab & StrLLIM(0, 1).ToString("0.00") & vbCrLf & vbCrLf
                        StrReport &= "---> Factored forces @ critical section for shear capacity calculations" & vbCrLf
                        StrReport &= "Vu = " & StrVu.ToString("0.00") & " kip, Mu (min.) = " & StrMuMin.ToString("0.0") & " in-kip, Mu (max.) = " & StrMuMax.ToString("0.0") & " in-kip" & vbCrLf
                        StrReport &= "Pu (max.) = " & StrPuMax.ToString("0.00") & " kip" & vbCrLf
                    Else
                        StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                        StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbTab & "Shear (kip)" & vbCrLf
                        StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbTab & vbTab & StrDC(1).ToString("0.00") & vbCrLf
                        StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbTab & vbTab & StrEV(1).ToString("0.00") & vbCrLf
                        StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbTab & vbTab & StrEH(1).ToString("0.00") & vbCrLf
                        StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbTab & vbTab & StrLS(1).ToString("0.00") & vbCrLf
                        StrReport &= "LL+IM (min.)" & vbTab & StrLLIM(2, 0).ToString("0.0") & vbTab & vbTab & StrLLIM(1, 0).ToString("0.00") & vbCrLf
                        StrReport &= "LL+IM (max.)" & vbTab & StrLLIM(2, 1).ToString("0.0") & vbTab & vbTab & "---" & vbCrLf & vbCrLf
                        StrReport &= "---> Factored forces @ critical section for shear capacity calculations" & vbCrLf
                        StrReport &= "Vu = " & StrVu.ToString("0.00") & " kip, Mu (min.) = " & StrMuMin.ToString("0.0") & " in-kip, Mu (max.) = " & StrMuMax.ToString("0.0") & " in-kip" & vbCrLf
                    End If
                    If StrMuMin >= 0 And StrMuMax >= 0 Then
                        StrReport &= "Flexural tension will occur in bottom transverse reinforcing only." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to bottom transverse reinforcing in flexural tension" & vbCrLf
                        ' StrVu is negative here, so its magnitude is passed; the moments are
                        ' handled as in the other shear sections.
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrBottomSteelArea * MyBtmExtReinf.dblShearEff / 100, 12, StrBottomEffDepth, StrBottomShearDepth, StrPuMax, Math.Abs(StrVu), StrMuMax, "Slab")
                        StrPhiIntShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                    ElseIf StrMuMin < 0 And StrMuMax < 0 Then
                        StrReport &= "Flexural tension will occur in top transverse reinforcing only." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to top transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrTopSteelArea * MyTopLtWallReinf.dblShearEff / 100, 12, StrTopEffDepth, StrTopShearDepth, StrPuMax, Math.Abs(StrVu), Math.Abs(StrMuMin), "Slab")
                        StrPhiIntShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                    Else
                        StrReport &= "Flexural tension will occur in both top and bottom transverse reinforcing." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to bottom transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrBottomSteelArea * MyBtmExtReinf.dblShearEff / 100, 12, StrBottomEffDepth, StrBottomShearDepth, StrPuMax, Math.Abs(StrVu), StrMuMax, "Slab")
                        StrPhiIntShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                        StrReport &= "---> Shear capacity related to top transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrTopSteelArea * MyTopLtWallReinf.dblShearEff / 100, 12, StrTopEffDepth, StrTopShearDepth, StrPuMax, Math.Abs(StrVu), Math.Abs(StrMuMin), "Slab")
                        StrReport &= MyShearCapacity.strReport
                        ' The smaller of the two layer capacities controls the interior-wall
                        ' shear.
                        StrPhiIntShear = Math.Min(StrPhiIntShear, MyShearCapacity.dblShearCap)
                    End If
                    StrReport &= "---> Controlling shear capacity" & vbCrLf
                    StrReport &= "PhiVn = " & StrPhiIntShear.ToString("0.00") & " kip" & vbCrLf & vbCrLf
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        ' The shear terms are negative, so the numerator adds them and the
                        ' denominator negates them, as for negative moment. Example: PhiVn 30 ×
                        ' 0.95 = 28.5; dead −14.0 leaves 14.5; live −10.5 gives RFInv ≈ 1.38.
                        RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiIntShear + StrFacDC(1) + StrFacDW(1) + StrFacEH(1) + StrFacEV(1)) / (-1 * StrFacLLIM(1, 0) + -1 * StrFacLS(1))
                        RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiIntShear + StrFacDC(1) + StrFacDW(1) + StrFacEH(1) + StrFacEV(1)) / (-1 * StrFacLLIM(1, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(1) * GamLLOpr / GamLLInv)
                    Else
                        ' Under LFR the capacity is used unscaled and the DW shear is omitted.
                        RFInv = (StrPhiIntShear + StrFacDC(1) + StrFacEH(1) + StrFacEV(1)) / (-1 * StrFacLLIM(1, 0) + -1 * StrFacLS(1))
                        RFOpr = (StrPhiIntShear + StrFacDC(1) + StrFacEH(1) + StrFacEV(1)) / (-1 * StrFacLLIM(1, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(1) * GamLLOpr / GamLLInv)
                    End If
                    StrReport &= "---> Rating factors" & vbCrLf
                    If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                        StrReport &= MyVehicle.strVehicleType & " Factor = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                    Else
                        StrReport &= "Inventory = " & RFInv.ToString("0.00") & vbCrLf
                        StrReport &= "Operating = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                    End If
                    ' The interior-wall shear pair goes to row 4, the last row written for two
                    ' cells.
                    MyVehicle.dblSlabRating(4, 0) = RFInv
                    MyVehicle.dblSlabRating(4, 1) = RFOpr
                    If RFInv < MyRating.dblInvRF Then
                        MyRating.dblInvRF = RFInv
                        MyRating.strInvLocation = "Slab - Shear near Interior Wall"
                    End If
                    If RFOpr < MyRating.dblOpRF Then
                        MyRating.dblOpRF = RFOpr
                        MyRating.strOpLocation = "Slab - Shear near Interior Wall"
                    End If
                End If

            ' Three cells: member 0 is the exterior span and member 1 the interior span. Rows: 0 top
            ' steel at the exterior wall, 1 bottom steel in the exterior span, 2 top steel at the
            ' interior wall in the exterior span, 3 top steel at the interior wall in the interior
            ' span, 4 bottom steel in the interior span, 5 shear near the exterior wall, 6 shear near
            ' the interior wall in the exterior span, 7 shear near the interior wall in the interior
            ' span.
            Case 3

                '---------- Top reinforcing at exterior wall ----------
                StrSlabThick = MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick
                ' Three cells begin with the same corner section on member 0, which seeds the
                ' running minimum and restarts the report.
                StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrSlabThick, 0, "Slab - Corner - Flexure"))
                StrTopSteelArea = MyTopCornerReinf.dblFlexEff / 100 * (RatingBarArea(MyTopCornerReinf.strBar1) + RatingBarArea(MyTopCornerReinf.strBar2)) * 12 / MyTopCornerReinf.dblSpa
                StrTopEffDepth = MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - Math.Max(RatingBarDiameter(MyTopCornerReinf.strBar1), RatingBarDiameter(MyTopCornerReinf.strBar2)) / 2
                StrPhiCornerMoment = ConcreteDesign.GetMomentCapacity(StrTopSteelArea, StrTopEffDepth, 12, MyResistFactors, MyMaterials)
                ' Example: a location of 0.25 reads rows 2 and 3, with bounds 0.2 and 0.3.
                StrDC(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDC(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrDW(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDW(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrEV(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEV(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrEH(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEH(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrLS(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesLS(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrLLIM(2, 0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(0, CInt(Math.Floor(StrCritLoc * 10)), 2, 0), MySecForcesLLIM(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 0))
                If StrDC(2) < 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                If StrDW(2) < 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                If StrEV(2) < 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                If StrEH(2) < 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                If StrLS(2) < 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                If StrLLIM(2, 0) < 0 Then StrFacLLIM(2, 0) = GamLLInv * StrLLIM(2, 0) Else StrFacLLIM(2, 0) = 0
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiCornerMoment + StrFacDC(2) + StrFacDW(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) + -1 * StrFacLS(2))
                    RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiCornerMoment + StrFacDC(2) + StrFacDW(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(2) * GamLLOpr / GamLLInv)
                Else
                    RFInv = (StrPhiCornerMoment + StrFacDC(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) + -1 * StrFacLS(2))
                    RFOpr = (StrPhiCornerMoment + StrFacDC(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(2) * GamLLOpr / GamLLInv)
                End If
                ' Restarts the report for the three-cell case.
                StrReport = "*** Slab - Rating for Top Transverse Reinforcing at Exterior Wall ***" & vbCrLf & vbCrLf
                StrReport &= "---> Critical section is at " & StrCritLoc.ToString("0.000") & " point." & vbCrLf
                If MyTopCornerReinf.strBar2 <> "0" Then
                    If MyTopCornerReinf.strBar1 = MyTopCornerReinf.strBar2 Then
                        StrReport &= "Provided reinforcing is #" & MyTopCornerReinf.strBar1 & " @ " & (MyTopCornerReinf.dblSpa / 2).ToString("0.0") & " in, " & MyTopCornerReinf.dblFlexEff & "% effective" & vbCrLf
                    Else
                        StrReport &= "Provided reinforcing is #" & MyTopCornerReinf.strBar1 & " & #" & MyTopCornerReinf.strBar2 & " @ " & MyTopCornerReinf.dblSpa.ToString("0.0") & " in, " & MyTopCornerReinf.dblFlexEff & "% effective" & vbCrLf
                    End If
                Else
                    StrReport &= "Provided reinforcing is #" & MyTopCornerReinf.strBar1 & " @ " & MyTopCornerReinf.dblSpa.ToString("0.0") & " in, " & MyTopCornerReinf.dblFlexEff & "% effective" & vbCrLf
                End If
                StrReport &= "As Provided = " & StrTopSteelArea.ToString("0.000") & " in^2, de = " & StrTopEffDepth.ToString("0.00") & " in, PhiMn = " & StrPhiCornerMoment.ToString("0.0") & " in-kip" & vbCrLf & vbCrLf
                StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbCrLf
                StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbCrLf
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    StrReport &= "DW" & vbTab & vbTab & StrDW(2).ToString("0.0") & vbCrLf
                End If
                StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbCrLf
                StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbCrLf
                StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbCrLf
                StrReport &= "LL+IM (min.)" & vbTab & StrLLIM(2, 0).ToString("0.0") & vbCrLf & vbCrLf
                StrReport &= "---> Rating factors" & vbCrLf
                If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                    StrReport &= MyVehicle.strVehicleType & " Factor = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                Else
                    StrReport &= "Inventory = " & RFInv.ToString("0.00") & vbCrLf
                    StrReport &= "Operating = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                End If
                ' The corner pair goes to row 0.
                MyVehicle.dblSlabRating(0, 0) = RFInv
                MyVehicle.dblSlabRating(0, 1) = RFOpr
                ' Seeds the minimum for the eight possible three-cell sections.
                MyRating.dblInvRF = RFInv
                MyRating.strInvLocation = "Slab - Flexure near Exterior Wall"
                MyRating.dblOpRF = RFOpr
                MyRating.strOpLocation = "Slab - Flexure near Exterior Wall"

                '---------- Bottom reinforcing in exterior span ----------
                StrBottomSteelArea = MyBtmExtReinf.dblFlexEff / 100 * (RatingBarArea(MyBtmExtReinf.strBar1) + RatingBarArea(MyBtmExtReinf.strBar2)) * 12 / MyBtmExtReinf.dblSpa
                StrBottomEffDepth = MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick - MyConcreteCover.dblEdgeClTypical - Math.Max(RatingBarDiameter(MyBtmExtReinf.strBar1), RatingBarDiameter(MyBtmExtReinf.strBar2)) / 2
                StrPhiBtmExtMoment = ConcreteDesign.GetMomentCapacity(StrBottomSteelArea, StrBottomEffDepth, 12, MyResistFactors, MyMaterials)
                ' Member 0, row 4, column 2, read directly with no interpolation.
                StrDC(2) = MySectionForces.dblSecForcesDC(0, 4, 2)
                StrDW(2) = MySectionForces.dblSecForcesDW(0, 4, 2)
                StrEV(2) = MySectionForces.dblSecForcesEV(0, 4, 2)
                StrEH(2) = MySectionForces.dblSecForcesEH(0, 4, 2)
                StrLS(2) = MySectionForces.dblSecForcesLS(0, 4, 2)
                StrLLIM(2, 1) = MySecForcesLLIM(0, 4, 2, 1)
                If StrDC(2) > 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                If StrDW(2) > 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                If StrEV(2) > 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                If StrEH(2) > 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                If StrLS(2) > 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                If StrLLIM(2, 1) > 0 Then StrFacLLIM(2, 1) = GamLLInv * StrLLIM(2, 1) Else StrFacLLIM(2, 1) = 0
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiBtmExtMoment - StrFacDC(2) - StrFacDW(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) + StrFacLS(2))
                    RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiBtmExtMoment - StrFacDC(2) - StrFacDW(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) * GamLLOpr / GamLLInv + StrFacLS(2) * GamLLOpr / GamLLInv)
                Else
                    ' Example under LFR: PhiMn 210 and dead +70 leave 140; live 35 gives RFInv
                    ' 4.00. With betas 1.67 and 1.0 the operating denominator is about 20.96, so
                    ' RFOpr ≈ 6.68.
                    RFInv = (StrPhiBtmExtMoment - StrFacDC(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) + StrFacLS(2))
                    RFOpr = (StrPhiBtmExtMoment - StrFacDC(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) * GamLLOpr / GamLLInv + StrFacLS(2) * GamLLOpr / GamLLInv)
                End If
                StrReport &= "*** Slab - Rating for Bottom Transverse Reinforcing in Exterior Span ***" & vbCrLf & vbCrLf
                If MyBtmExtReinf.strBar2 <> "0" Then
                    If MyBtmExtReinf.strBar1 = MyBtmExtReinf.strBar2 Then
                        StrReport &= "Provided reinforcing is #" & MyBtmExtReinf.strBar1 & " @ " & (MyBtmExtReinf.dblSpa / 2).ToString("0.0") & " in, " & MyBtmExtReinf.dblFlexEff & "% effective" & vbCrLf
                    Else
                        StrReport &= "Provided reinforcing is #" & MyBtmExtReinf.strBar1 & " & #" & MyBtmExtReinf.strBar2 & " @ " & MyBtmExtReinf.dblSpa.ToString("0.0") & " in, " & MyBtmExtReinf.dblFlexEff & "% effective" & vbCrLf
                    End If
                Else
                    StrReport &= "Provided reinforcing is #" & MyBtmExtReinf.strBar1 & " @ " & MyBtmExtReinf.dblSpa.ToString("0.0") & " in, " & MyBtmExtReinf.dblFlexEff & "% effective" & vbCrLf
                End If
                StrReport &= "As Provided = " & StrBottomSteelArea.ToString("0.000") & " in^2, de = " & StrBottomEffDepth.ToString("0.00") & " in, PhiMn = " & StrPhiBtmExtMoment.ToString("0.0") & " in-kip" & vbCrLf & vbCrLf
                StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbCrLf
                StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbCrLf
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    StrReport &= "DW" & vbTab & vbTab & StrDW(2).ToString("0.0") & vbCrLf
                End If
                StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbCrLf
                StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbCrLf
                StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbCrLf
                StrReport &= "LL+IM (max.)" & vbTab & StrLLIM(2, 1).ToString("0.0") & vbCrLf & vbCrLf
                StrReport &= "---> Rating factors" & vbCrLf
                If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                    StrReport &= MyVehicle.strVehicleType & " Factor = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                Else
                    StrReport &= "Inventory = " & RFInv.ToString("0.00") & vbCrLf
                    StrReport &= "Operating = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                End If
                ' The exterior-span bottom pair goes to row 1.
                MyVehicle.dblSlabRating(1, 0) = RFInv
                MyVehicle.dblSlabRating(1, 1) = RFOpr
                If RFInv < MyRating.dblInvRF Then
                    MyRating.dblInvRF = RFInv
                    MyRating.strInvLocation = "Slab - Flexure near Midspan of Exterior Span"
                End If
                If RFOpr < MyRating.dblOpRF Then
                    MyRating.dblOpRF = RFOpr
                    MyRating.strOpLocation = "Slab - Flexure near Midspan of Exterior Span"
                End If

                '---------- Top reinforcing at interior wall in exterior span ----------
                StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrSlabThick, 0, "Slab - Lt Int Wall - Flexure"))
                ' Uses MyTopLtWallReinf for the exterior-span side.
                StrTopSteelArea = MyTopLtWallReinf.dblFlexEff / 100 * (RatingBarArea(MyTopLtWallReinf.strBar1) + RatingBarArea(MyTopLtWallReinf.strBar2)) * 12 / MyTopLtWallReinf.dblSpa
                StrTopEffDepth = MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - Math.Max(RatingBarDiameter(MyTopLtWallReinf.strBar1), RatingBarDiameter(MyTopLtWallReinf.strBar2)) / 2
                StrPhiIntWallMoment = ConcreteDesign.GetMomentCapacity(StrTopSteelArea, StrTopEffDepth, 12, MyResistFactors, MyMaterials)
                StrDC(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDC(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrDW(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDW(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrEV(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEV(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrEH(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEH(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrLS(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesLS(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrLLIM(2, 0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(0, CInt(Math.Floor(StrCritLoc * 10)), 2, 0), MySecForcesLLIM(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 0))
                If StrDC(2) < 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                If StrDW(2) < 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                If StrEV(2) < 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                If StrEH(2) < 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                If StrLS(2) < 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                If StrLLIM(2, 0) < 0 Then StrFacLLIM(2, 0) = GamLLInv * StrLLIM(2, 0) Else StrFacLLIM(2, 0) = 0
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiIntWallMoment + StrFacDC(2) + StrFacDW(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) + -1 * StrFacLS(2))
                    RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiIntWallMoment + StrFacDC(2) + StrFacDW(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(2) * GamLLOpr / GamLLInv)
                Else
                    RFInv = (StrPhiIntWallMoment + StrFacDC(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) + -1 * StrFacLS(2))
                    RFOpr = (StrPhiIntWallMoment + StrFacDC(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(2) * GamLLOpr / GamLLInv)
                End If
                StrReport &= "*** Slab - Rating for Top Transv. Reinf. at Interior Wall in Exterior Span ***" & vbCrLf & vbCrLf
                StrReport &= "---> Critical section is at " & StrCritLoc.ToString("0.000") & " point." & vbCrLf
                If MyTopLtWallReinf.strBar2 <> "0" Then
                    If MyTopLtWallReinf.strBar1 = MyTopLtWallReinf.strBar2 Then
                        StrReport &= "Provided reinforcing is #" & MyTopLtWallReinf.strBar1 & " @ " & (MyTopLtWallReinf.dblSpa / 2).ToString("0.0") & " in, " & MyTopLtWallReinf.dblFlexEff & "% effective" & vbCrLf
                    Else
                        StrReport &= "Provided reinforcing is #" & MyTopLtWallReinf.strBar1 & " & #" & MyTopLtWallReinf.strBar2 & " @ " & MyTopLtWallReinf.dblSpa.ToString("0.0") & " in, " & MyTopLtWallReinf.dblFlexEff & "% effective" & vbCrLf
                    End If
                Else
                    StrReport &= "Provided reinforcing is #" & MyTopLtWallReinf.strBar1 & " @ " & MyTopLtWallReinf.dblSpa.ToString("0.0") & " in, " & MyTopLtWallReinf.dblFlexEff & "% effective" & vbCrLf
                End If
                StrReport &= "As Provided = " & StrTopSteelArea.ToString("0.000") & " in^2, de = " & StrTopEffDepth.ToString("0.00") & " in, PhiMn = " & StrPhiIntWallMoment.ToString("0.0") & " in-kip" & vbCrLf & vbCrLf
                StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbCrLf
                StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbCrLf
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    StrReport &= "DW" & vbTab & vbTab & StrDW(2).ToString("0.0") & vbCrLf
                End If
                StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbCrLf
                StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbCrLf
                StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbCrLf
                StrReport &= "LL+IM (min.)" & vbTab & StrLLIM(2, 0).ToString("0.0") & vbCrLf & vbCrLf
                StrReport &= "---> Rating factors" & vbCrLf
                If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                    StrReport &= MyVehicle.strVehicleType & " Factor = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                Else
                    StrReport &= "Inventory = " & RFInv.ToString("0.00") & vbCrLf
                    StrReport &= "Operating = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                End If
                ' This pair goes to row 2.
                MyVehicle.dblSlabRating(2, 0) = RFInv
                MyVehicle.dblSlabRating(2, 1) = RFOpr
                If RFInv < MyRating.dblInvRF Then
                    MyRating.dblInvRF = RFInv
                    MyRating.strInvLocation = "Slab - Flexure at Interior Wall in Exterior Span"
                End If
                If RFOpr < MyRating.dblOpRF Then
                    MyRating.dblOpRF = RFOpr
                    MyRating.strOpLocation = "Slab - Flexure at Interior Wall in Exterior Span"
                End If

                '---------- Top reinforcing at interior wall in interior span ----------
                ' The right side of the interior wall is rated on member 1 with MyTopRtWallReinf.
                StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrSlabThick, 0, "Slab - Rt Int Wall - Flexure"))
                ' The area comes from MyTopRtWallReinf, still reduced by its own dblFlexEff.
                StrTopSteelArea = MyTopRtWallReinf.dblFlexEff / 100 * (RatingBarArea(MyTopRtWallReinf.strBar1) + RatingBarArea(MyTopRtWallReinf.strBar2)) * 12 / MyTopRtWallReinf.dblSpa
                StrTopEffDepth = MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - Math.Max(RatingBarDiameter(MyTopRtWallReinf.strBar1), RatingBarDiameter(MyTopRtWallReinf.strBar2)) / 2
                ' Overwrites StrPhiIntWallMoment; the left-wall value has already been rated and
                ' reported.
                StrPhiIntWallMoment = ConcreteDesign.GetMomentCapacity(StrTopSteelArea, StrTopEffDepth, 12, MyResistFactors, MyMaterials)
                ' Member 1 tables are read here, with the location returned for the right-face
                ' tag.
                StrDC(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(1, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDC(1, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrDW(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(1, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDW(1, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrEV(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(1, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEV(1, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrEH(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(1, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEH(1, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrLS(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(1, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesLS(1, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                ' Reads the negative live-load envelope on member 1.
                StrLLIM(2, 0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(1, CInt(Math.Floor(StrCritLoc * 10)), 2, 0), MySecForcesLLIM(1, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 0))
                If StrDC(2) < 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                If StrDW(2) < 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                If StrEV(2) < 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                If StrEH(2) < 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                If StrLS(2) < 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                If StrLLIM(2, 0) < 0 Then StrFacLLIM(2, 0) = GamLLInv * StrLLIM(2, 0) Else StrFacLLIM(2, 0) = 0
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiIntWallMoment + StrFacDC(2) + StrFacDW(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) + -1 * StrFacLS(2))
                    RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiIntWallMoment + StrFacDC(2) + StrFacDW(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(2) * GamLLOpr / GamLLInv)
                Else
                    RFInv = (StrPhiIntWallMoment + StrFacDC(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) + -1 * StrFacLS(2))
                    RFOpr = (StrPhiIntWallMoment + StrFacDC(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(2) * GamLLOpr / GamLLInv)
                End If
                StrReport &= "*** Slab - Rating for Top Transv. Reinf. at Interior Wall in Interior Span ***" & vbCrLf & vbCrLf
                StrReport &= "---> Critical section is at " & StrCritLoc.ToString("0.000") & " point." & vbCrLf
                If MyTopRtWallReinf.strBar2 <> "0" Then
                    If MyTopRtWallReinf.strBar1 = MyTopRtWallReinf.strBar2 Then
                        StrReport &= "Provided reinforcing is #" & MyTopRtWallReinf.strBar1 & " @ " & (MyTopRtWallReinf.dblSpa / 2).ToString("0.0") & " in, " & MyTopRtWallReinf.dblFlexEff & "% effective" & vbCrLf
                    Else
                        StrReport &= "Provided reinforcing is #" & MyTopRtWallReinf.strBar1 & " & #" & MyTopRtWallReinf.strBar2 & " @ " & MyTopRtWallReinf.dblSpa.ToString("0.0") & " in, " & MyTopRtWallReinf.dblFlexEff & "% effective" & vbCrLf
                    End If
                Else
                    StrReport &= "Provided reinforcing is #" & MyTopRtWallReinf.strBar1 & " @ " & MyTopRtWallReinf.dblSpa.ToString("0.0") & " in, " & MyTopRtWallReinf.dblFlexEff & "% effective" & vbCrLf
                End If
                StrReport &= "As Provided = " & StrTopSteelArea.ToString("0.000") & " in^2, de = " & StrTopEffDepth.ToString("0.00") & " in, PhiMn = " & StrPhiIntWallMoment.ToString("0.0") & " in-kip" & vbCrLf & vbCrLf
                StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbCrLf
                StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbCrLf
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    StrReport &= "DW" & vbTab & vbTab & StrDW(2).ToString("0.0") & vbCrLf
                End If
                StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbCrLf
                StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbCrLf
                StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbCrLf
                StrReport &= "LL+IM (min.)" & vbTab & StrLLIM(2, 0).ToString("0.0") & vbCrLf & vbCrLf
                StrReport &= "---> Rating factors" & vbCrLf
                If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                    StrReport &= MyVehicle.strVehicleType & " Factor = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                Else
                    StrReport &= "Inventory = " & RFInv.ToString("0.00") & vbCrLf
                    StrReport &= "Operating = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                End If
                ' The interior-span wall pair goes to row 3.
                MyVehicle.dblSlabRating(3, 0) = RFInv
                MyVehicle.dblSlabRating(3, 1) = RFOpr
                If RFInv < MyRating.dblInvRF Then
                    MyRating.dblInvRF = RFInv
                    MyRating.strInvLocation = "Slab - Flexure at Interior Wall in Interior Span"
                End If
                If RFOpr < MyRating.dblOpRF Then
                    MyRating.dblOpRF = RFOpr
                    MyRating.strOpLocation = "Slab - Flexure at Interior Wall in Interior Span"
                End If

                '---------- Bottom reinforcing in interior span ----------
                ' Read at tenth point 5 of member 1; this and the interior-span shear are the only
                ' sections that read MyBtmIntReinf.
                StrBottomSteelArea = MyBtmIntReinf.dblFlexEff / 100 * (RatingBarArea(MyBtmIntReinf.strBar1) + RatingBarArea(MyBtmIntReinf.strBar2)) * 12 / MyBtmIntReinf.dblSpa
                ' The bottom depth for the interior span uses MyBtmIntReinf's larger bar diameter.
                StrBottomEffDepth = MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick - MyConcreteCover.dblEdgeClTypical - Math.Max(RatingBarDiameter(MyBtmIntReinf.strBar1), RatingBarDiameter(MyBtmIntReinf.strBar2)) / 2
                ' Kept in StrPhiBtmIntMoment, apart from the exterior-span bottom capacity.
                StrPhiBtmIntMoment = ConcreteDesign.GetMomentCapacity(StrBottomSteelArea, StrBottomEffDepth, 12, MyResistFactors, MyMaterials)
                ' Member 1 at row 5, column 2, read directly.
                StrDC(2) = MySectionForces.dblSecForcesDC(1, 5, 2)
                StrDW(2) = MySectionForces.dblSecForcesDW(1, 5, 2)
                StrEV(2) = MySectionForces.dblSecForcesEV(1, 5, 2)
                StrEH(2) = MySectionForces.dblSecForcesEH(1, 5, 2)
                StrLS(2) = MySectionForces.dblSecForcesLS(1, 5, 2)
                StrLLIM(2, 1) = MySecForcesLLIM(1, 5, 2, 1)
                If StrDC(2) > 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                If StrDW(2) > 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                If StrEV(2) > 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                If StrEH(2) > 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                If StrLS(2) > 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                If StrLLIM(2, 1) > 0 Then StrFacLLIM(2, 1) = GamLLInv * StrLLIM(2, 1) Else StrFacLLIM(2, 1) = 0
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    ' The same positive-moment formula as the other bottom sections, using the
                    ' interior-span capacity.
                    RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiBtmIntMoment - StrFacDC(2) - StrFacDW(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) + StrFacLS(2))
                    RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiBtmIntMoment - StrFacDC(2) - StrFacDW(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) * GamLLOpr / GamLLInv + StrFacLS(2) * GamLLOpr / GamLLInv)
                Else
                    RFInv = (StrPhiBtmIntMoment - StrFacDC(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) + StrFacLS(2))
                    RFOpr = (StrPhiBtmIntMoment - StrFacDC(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) * GamLLOpr / GamLLInv + StrFacLS(2) * GamLLOpr / GamLLInv)
                End If
                StrReport &= "*** Slab - Rating for Bottom Transverse Reinforcing in Interior Span ***" & vbCrLf & vbCrLf
                If MyBtmIntReinf.strBar2 <> "0" Then
                    If MyBtmIntReinf.strBar1 = MyBtmIntReinf.strBar2 Then
                        StrReport &= "Provided reinforcing is #" & MyBtmIntReinf.strBar1 & " @ " & (MyBtmIntReinf.dblSpa / 2).ToString("0.0") & " in, " & MyBtmIntReinf.dblFlexEff & "% effective" & vbCrLf
                    Else
                        StrReport &= "Provided reinforcing is #" & MyBtmIntReinf.strBar1 & " & #" & MyBtmIntReinf.strBar2 & " @ " & MyBtmIntReinf.dblSpa.ToString("0.0") & " in, " & MyBtmIntReinf.dblFlexEff & "% effective" & vbCrLf
                    End If
                Else
                    StrReport &= "Provided reinforcing is #" & MyBtmIntReinf.strBar1 & " @ " & MyBtmIntReinf.dblSpa.ToString("0.0") & " in, " & MyBtmIntReinf.dblFlexEff & "% effective" & vbCrLf
                End If
                StrReport &= "As Provided = " & StrBottomSteelArea.ToString("0.000") & " in^2, de = " & StrBottomEffDepth.ToString("0.00") & " in, PhiMn = " & StrPhiBtmIntMoment.ToString("0.0") & " in-kip" & vbCrLf & vbCrLf
                StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbCrLf
                StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbCrLf
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    StrReport &= "DW" & vbTab & vbTab & StrDW(2).ToString("0.0") & vbCrLf
                End If
                StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbCrLf
                StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbCrLf
                StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbCrLf
                StrReport &= "LL+IM (max.)" & vbTab & StrLLIM(2, 1).ToString("0.0") & vbCrLf & vbCrLf
                StrReport &= "---> Rating factors" & vbCrLf
                If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                    StrReport &= MyVehicle.strVehicleType & " Factor = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                Else
                    StrReport &= "Inventory = " & RFInv.ToString("0.00") & vbCrLf
                    StrReport &= "Operating = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                End If
                ' The interior-span bottom pair goes to row 4.
                MyVehicle.dblSlabRating(4, 0) = RFInv
                MyVehicle.dblSlabRating(4, 1) = RFOpr
                If RFInv < MyRating.dblInvRF Then
                    MyRating.dblInvRF = RFInv
                    MyRating.strInvLocation = "Slab - Flexure at Midspan of Interior Span"
                End If
                If RFOpr < MyRating.dblOpRF Then
                    MyRating.dblOpRF = RFOpr
                    MyRating.strOpLocation = "Slab - Flexure at Midspan of Interior Span"
                End If

                '---------- Shear near exterior wall ----------
                If Not MyCulvOptions.bIsShearCapacityExcluded Then
                    ' Exterior-wall shear on member 0; it matches the other cell counts except
                    ' that its pair goes to row 5.
                    StrReport &= "*** Slab - Rating for Shear Capacity of Slab Near Exterior Wall ***" & vbCrLf & vbCrLf
                    StrTopEffDepth = MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - Math.Max(RatingBarDiameter(MyTopCornerReinf.strBar1), RatingBarDiameter(MyTopCornerReinf.strBar2)) / 2
                    StrTopSteelArea = (RatingBarArea(MyTopCornerReinf.strBar1) + RatingBarArea(MyTopCornerReinf.strBar2)) * 12 / MyTopCornerReinf.dblSpa
                    ' dv is computed from the corner steel, as in one and two cells.
                    StrTopShearDepth = Math.Max(StrTopEffDepth - StrTopSteelArea * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Math.Max(0.9 * StrTopEffDepth, 0.72 * StrSlabThick))
                    StrBottomEffDepth = MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick - MyConcreteCover.dblEdgeClTypical - RatingBarDiameter(MyBtmExtReinf.strBar1) / 2
                    StrBottomSteelArea = RatingBarArea(MyBtmExtReinf.strBar1) * 12 / MyBtmExtReinf.dblSpa
                    StrBottomShearDepth = Math.Max(StrBottomEffDepth - StrBottomSteelArea * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Math.Max(0.9 * StrBottomEffDepth, 0.72 * StrSlabThick))
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        ' The location depends on the method through the depth argument, as
                        ' before.
                        StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrSlabThick, StrTopShearDepth, "Slab - Corner - Shear"))
                    Else
                        StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrSlabThick, StrTopEffDepth, "Slab - Corner - Shear"))
                    End If
                    StrDC(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDC(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrDW(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDW(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrEV(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEV(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrEH(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEH(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrLS(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesLS(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrLLIM(2, 0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(0, CInt(Math.Floor(StrCritLoc * 10)), 2, 0), MySecForcesLLIM(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 0))
                    StrLLIM(2, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(0, CInt(Math.Floor(StrCritLoc * 10)), 2, 1), MySecForcesLLIM(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 1))
                    StrDC(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(0, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesDC(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrDW(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(0, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesDW(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrEV(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(0, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesEV(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrEH(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(0, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesEH(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrLS(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(0, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesLS(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrLLIM(1, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(0, CInt(Math.Floor(StrCritLoc * 10)), 1, 1), MySecForcesLLIM(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1, 1))
                    StrDC(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(0, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesDC(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrDW(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(0, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesDW(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrEV(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(0, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesEV(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrEH(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(0, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesEH(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrLS(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(0, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesLS(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrLLIM(0, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(0, CInt(Math.Floor(StrCritLoc * 10)), 0, 1), MySecForcesLLIM(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0, 1))
                    If StrDC(2) < 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                    If StrDW(2) < 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                    If StrEV(2) < 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                    If StrEH(2) < 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                    If StrLS(2) < 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                    If StrLLIM(2, 0) < 0 Then StrFacLLIM(2, 0) = GamLLInv * StrLLIM(2, 0) Else StrFacLLIM(2, 0) = 0
                    StrMuMin = StrFacDC(2) + StrFacDW(2) + StrFacEV(2) + StrFacEH(2) + StrFacLS(2) + StrFacLLIM(2, 0)
                    If StrDC(2) > 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                    If StrDW(2) > 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                    If StrEV(2) > 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                    If StrEH(2) > 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                    If StrLS(2) > 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                    If StrLLIM(2, 1) > 0 Then StrFacLLIM(2, 1) = GamLLInv * StrLLIM(2, 1) Else StrFacLLIM(2, 1) = 0
                    StrMuMax = StrFacDC(2) + StrFacDW(2) + StrFacEV(2) + StrFacEH(2) + StrFacLS(2) + StrFacLLIM(2, 1)
                    If StrDC(1) > 0 Then StrFacDC(1) = GamDCMax * StrDC(1) Else StrFacDC(1) = GamDCMin * StrDC(1)
                    If StrDW(1) > 0 Then StrFacDW(1) = GamDWMax * StrDW(1) Else StrFacDW(1) = GamDWMin * StrDW(1)
                    If StrEV(1) > 0 Then StrFacEV(1) = GamEVMax * StrEV(1) Else StrFacEV(1) = GamEVMin * StrEV(1)
                    If StrEH(1) > 0 Then StrFacEH(1) = GamEHMax * StrEH(1) Else StrFacEH(1) = GamEHMin * StrEH(1)
                    If StrLS(1) > 0 Then StrFacLS(1) = GamLLInv * StrLS(1) Else StrFacLS(1) = 0
                    If StrLLIM(1, 1) > 0 Then StrFacLLIM(1, 1) = GamLLInv * StrLLIM(1, 1) Else StrFacLLIM(1, 1) = 0
                    StrVu = StrFacDC(1) + StrFacDW(1) + StrFacEV(1) + StrFacEH(1) + StrFacLS(1) + StrFacLLIM(1, 1)
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        If StrDC(0) > 0 Then StrFacDC(0) = GamDCMax * StrDC(0) Else StrFacDC(0) = GamDCMin * StrDC(0)
                        If StrDW(0) > 0 Then StrFacDW(0) = GamDWMax * StrDW(0) Else StrFacDW(0) = GamDWMin * StrDW(0)
                        If StrEV(0) > 0 Then StrFacEV(0) = GamEVMax * StrEV(0) Else StrFacEV(0) = GamEVMin * StrEV(0)
                        If StrEH(0) > 0 Then StrFacEH(0) = GamEHMax * StrEH(0) Else StrFacEH(0) = GamEHMin / 0.5 * StrEH(0)
                        If StrLS(0) > 0 Then StrFacLS(0) = GamLLInv * StrLS(0) Else StrFacLS(0) = GamLLInv * StrLS(0)
                        If StrLLIM(0, 1) > 0 Then StrFacLLIM(0, 1) = GamLLInv * StrLLIM(0, 1) Else StrFacLLIM(0, 1) = GamLLInv * StrLLIM(0, 1)
                        StrPuMax = StrFacDC(0) + StrFacDW(0) + StrFacEV(0) + StrFacEH(0) + StrFacLS(0) + StrFacLLIM(0, 1)
                    End If
                    StrReport &= "---> Critical section is at " & StrCritLoc.ToString("0.000") & " point." & vbCrLf & vbCrLf
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                        StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbTab & "Shear (kip)" & vbTab & "Axial Force (kip)" & vbCrLf
                        StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbTab & vbTab & StrDC(1).ToString("0.00") & vbTab & vbTab & StrDC(0).ToString("0.00") & vbCrLf
                        StrReport &= "DW" & vbTab & vbTab & StrDW(2).ToString("0.0") & vbTab & vbTab & StrDW(1).ToString("0.00") & vbTab & vbTab & StrDW(0).ToString("0.00") & vbCrLf
                        StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbTab & vbTab & StrEV(1).ToString("0.00") & vbTab & vbTab & StrEV(0).ToString("0.00") & vbCrLf
                        StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbTab & vbTab & StrEH(1).ToString("0.00") & vbTab & vbTab & StrEH(0).ToString("0.00") & vbCrLf
                        StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbTab & vbTab & StrLS(1).ToString("0.00") & vbTab & vbTab & StrLS(0).ToString("0.00") & vbCrLf
                        StrReport &= "LL+IM (min.)" & vbTab & StrLLIM(2, 0).ToString("0.0") & vbTab & vbTab & "---" & vbTab & vbTab & "---" & vbCrLf
                        StrReport &= "LL+IM (max.)" & vbTab & StrLLIM(2, 1).ToString("0.0") & vbTab & vbTab & StrLLIM(1, 1).ToString("0.00") & vbTab & vbTab & StrLLIM(0, 1).ToString("0.00") & vbCrLf & vbCrLf
                        StrReport &= "---> Factored forces @ critical section for shear capacity calculations" & vbCrLf
                        StrReport &= "Vu = " & StrVu.ToString("0.00") & " kip, Mu (min.) = " & StrMuMin.ToString("0.0") & " in-kip, Mu (max.) = " & StrMuMax.ToString("0.0") & " in-kip" & vbCrLf
                        StrReport &= "Pu (max.) = " & StrPuMax.ToString("0.00") & " kip" & vbCrLf
                    Else
                        StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                        StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbTab & "Shear (kip)" & vbCrLf
                        StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbTab & vbTab & StrDC(1).ToString("0.00") & vbCrLf
                        StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbTab & vbTab & StrEV(1).ToString("0.00") & vbCrLf
                        StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbTab & vbTab & StrEH(1).ToString("0.00") & vbCrLf
                        StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbTab & vbTab & StrLS(1).ToString("0.00") & vbCrLf
                        StrReport &= "LL+IM (min.)" & vbTab & StrLLIM(2, 0).ToString("0.0") & vbTab & vbTab & "---" & vbCrLf
                        StrReport &= "LL+IM (max.)" & vbTab & StrLLIM(2, 1).ToString("0.0") & vbTab & vbTab & StrLLIM(1, 1).ToString("0.00") & vbCrLf & vbCrLf
                        StrReport &= "---> Factored forces @ critical section for shear capacity calculations" & vbCrLf
                        StrReport &= "Vu = " & StrVu.ToString("0.00") & " kip, Mu (min.) = " & StrMuMin.ToString("0.0") & " in-kip, Mu (max.) = " & StrMuMax.ToString("0.0") & " in-kip" & vbCrLf
                    End If
                    If StrMuMin >= 0 And StrMuMax >= 0 Then
                        StrReport &= "Flexural tension will occur in bottom transverse reinforcing only." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to bottom transverse reinforcing in flexural tension" & vbCrLf
                        ' The bottom capacity uses MyBtmExtReinf's dblShearEff.
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrBottomSteelArea * MyBtmExtReinf.dblShearEff / 100, 12, StrBottomEffDepth, StrBottomShearDepth, StrPuMax, StrVu, StrMuMax, "Slab")
                        StrPhiExtShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                    ElseIf StrMuMin < 0 And StrMuMax < 0 Then
                        StrReport &= "Flexural tension will occur in top transverse reinforcing only." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to top transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrTopSteelArea * MyTopCornerReinf.dblShearEff / 100, 12, StrTopEffDepth, StrTopShearDepth, StrPuMax, StrVu, Math.Abs(StrMuMin), "Slab")
                        StrPhiExtShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                    Else
                        StrReport &= "Flexural tension will occur in both top and bottom transverse reinforcing." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to bottom transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrBottomSteelArea * MyBtmExtReinf.dblShearEff / 100, 12, StrBottomEffDepth, StrBottomShearDepth, StrPuMax, StrVu, StrMuMax, "Slab")
                        StrPhiExtShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                        StrReport &= "---> Shear capacity related to top transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrTopSteelArea * MyTopCornerReinf.dblShearEff / 100, 12, StrTopEffDepth, StrTopShearDepth, StrPuMax, StrVu, Math.Abs(StrMuMin), "Slab")
                        StrReport &= MyShearCapacity.strReport
                        ' The smaller layer capacity controls.
                        StrPhiExtShear = Math.Min(StrPhiExtShear, MyShearCapacity.dblShearCap)
                    End If
                    StrReport &= "---> Controlling shear capacity" & vbCrLf
                    StrReport &= "PhiVn = " & StrPhiExtShear.ToString("0.00") & " kip" & vbCrLf & vbCrLf
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiExtShear - StrFacDC(1) - StrFacDW(1) - StrFacEH(1) - StrFacEV(1)) / (StrFacLLIM(1, 1) + StrFacLS(1))
                        RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiExtShear - StrFacDC(1) - StrFacDW(1) - StrFacEH(1) - StrFacEV(1)) / (StrFacLLIM(1, 1) * GamLLOpr / GamLLInv + StrFacLS(1) * GamLLOpr / GamLLInv)
                    Else
                        RFInv = (StrPhiExtShear - StrFacDC(1) - StrFacEH(1) - StrFacEV(1)) / (StrFacLLIM(1, 1) + StrFacLS(1))
                        RFOpr = (StrPhiExtShear - StrFacDC(1) - StrFacEH(1) - StrFacEV(1)) / (StrFacLLIM(1, 1) * GamLLOpr / GamLLInv + StrFacLS(1) * GamLLOpr / GamLLInv)
                    End If
                    StrReport &= "---> Rating factors" & vbCrLf
                    If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                        StrReport &= MyVehicle.strVehicleType & " Factor = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                    Else
                        StrReport &= "Inventory = " & RFInv.ToString("0.00") & vbCrLf
                        StrReport &= "Operating = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                    End If
                    ' The exterior-wall shear pair goes to row 5.
                    MyVehicle.dblSlabRating(5, 0) = RFInv
                    MyVehicle.dblSlabRating(5, 1) = RFOpr
                    If RFInv < MyRating.dblInvRF Then
                        MyRating.dblInvRF = RFInv
                        MyRating.strInvLocation = "Slab - Shear near Exterior Wall"
                    End If
                    If RFOpr < MyRating.dblOpRF Then
                        MyRating.dblOpRF = RFOpr
                        MyRating.strOpLocation = "Slab - Shear near Exterior Wall"
                    End If
                End If

                '---------- Shear near interior wall in exterior span ----------
                If Not MyCulvOptions.bIsShearCapacityExcluded Then
                    ' Negative shear on member 0, as for two cells.
                    StrReport &= "*** Slab - Rating for Shear Capacity of Slab Near Int. Wall in Ext. Span ***" & vbCrLf & vbCrLf
                    ' The top layer is MyTopLtWallReinf for the exterior-span side of the interior
                    ' wall.
                    StrTopEffDepth = MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - Math.Max(RatingBarDiameter(MyTopLtWallReinf.strBar1), RatingBarDiameter(MyTopLtWallReinf.strBar2)) / 2
                    StrTopSteelArea = (RatingBarArea(MyTopLtWallReinf.strBar1) + RatingBarArea(MyTopLtWallReinf.strBar2)) * 12 / MyTopLtWallReinf.dblSpa
                    StrTopShearDepth = Math.Max(StrTopEffDepth - StrTopSteelArea * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Math.Max(0.9 * StrTopEffDepth, 0.72 * StrSlabThick))
                    ' The bottom layer in this check is the exterior span's MyBtmExtReinf.
                    StrBottomEffDepth = MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick - MyConcreteCover.dblEdgeClTypical - RatingBarDiameter(MyBtmExtReinf.strBar1) / 2
                    StrBottomSteelArea = RatingBarArea(MyBtmExtReinf.strBar1) * 12 / MyBtmExtReinf.dblSpa
                    StrBottomShearDepth = Math.Max(StrBottomEffDepth - StrBottomSteelArea * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Math.Max(0.9 * StrBottomEffDepth, 0.72 * StrSlabThick))
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrSlabThick, StrTopShearDepth, "Slab - Lt Int Wall - Shear"))
                    Else
                        StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrSlabThick, StrTopEffDepth, "Slab - Lt Int Wall - Shear"))
                    End If
                    StrDC(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDC(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrDW(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDW(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrEV(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEV(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrEH(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEH(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrLS(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(0, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesLS(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrLLIM(2, 0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(0, CInt(Math.Floor(StrCritLoc * 10)), 2, 0), MySecForcesLLIM(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 0))
                    StrLLIM(2, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(0, CInt(Math.Floor(StrCritLoc * 10)), 2, 1), MySecForcesLLIM(0, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 1))
                    StrDC(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(0, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesDC(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrDW(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(0, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesDW(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrEV(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(0, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesEV(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrEH(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(0, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesEH(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrLS(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(0, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesLS(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    ' Reads the negative live-load shear, envelope column 0, on member 0.
                    StrLLIM(1, 0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(0, CInt(Math.Floor(StrCritLoc * 10)), 1, 0), MySecForcesLLIM(0, CInt(Math.Ceiling(StrCritLoc * 10)), 1, 0))
                    StrDC(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(0, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesDC(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrDW(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(0, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesDW(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrEV(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(0, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesEV(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrEH(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(0, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesEH(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrLS(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(0, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesLS(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrLLIM(0, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(0, CInt(Math.Floor(StrCritLoc * 10)), 0, 1), MySecForcesLLIM(0, CInt(Math.Ceiling(StrCritLoc * 10)), 0, 1))
                    If StrDC(2) < 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                    If StrDW(2) < 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                    If StrEV(2) < 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                    If StrEH(2) < 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                    If StrLS(2) < 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                    If StrLLIM(2, 0) < 0 Then StrFacLLIM(2, 0) = GamLLInv * StrLLIM(2, 0) Else StrFacLLIM(2, 0) = 0
                    StrMuMin = StrFacDC(2) + StrFacDW(2) + StrFacEV(2) + StrFacEH(2) + StrFacLS(2) + StrFacLLIM(2, 0)
                    If StrDC(2) > 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                    If StrDW(2) > 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                    If StrEV(2) > 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                    If StrEH(2) > 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                    If StrLS(2) > 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                    If StrLLIM(2, 1) > 0 Then StrFacLLIM(2, 1) = GamLLInv * StrLLIM(2, 1) Else StrFacLLIM(2, 1) = 0
                    StrMuMax = StrFacDC(2) + StrFacDW(2) + StrFacEV(2) + StrFacEH(2) + StrFacLS(2) + StrFacLLIM(2, 1)
                    ' Negative shears take the Max gamma, so StrVu is negative.
                    If StrDC(1) < 0 Then StrFacDC(1) = GamDCMax * StrDC(1) Else StrFacDC(1) = GamDCMin * StrDC(1)
                    If StrDW(1) < 0 Then StrFacDW(1) = GamDWMax * StrDW(1) Else StrFacDW(1) = GamDWMin * StrDW(1)
                    If StrEV(1) < 0 Then StrFacEV(1) = GamEVMax * StrEV(1) Else StrFacEV(1) = GamEVMin * StrEV(1)
                    If StrEH(1) < 0 Then StrFacEH(1) = GamEHMax * StrEH(1) Else StrFacEH(1) = GamEHMin * StrEH(1)
                    If StrLS(1) < 0 Then StrFacLS(1) = GamLLInv * StrLS(1) Else StrFacLS(1) = 0
                    If StrLLIM(1, 0) < 0 Then StrFacLLIM(1, 0) = GamLLInv * StrLLIM(1, 0) Else StrFacLLIM(1, 0) = 0
                    ' A negative Vu; the calls below pass its magnitude.
                    StrVu = StrFacDC(1) + StrFacDW(1) + StrFacEV(1) + StrFacEH(1) + StrFacLS(1) + StrFacLLIM(1, 0)
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        If StrDC(0) > 0 Then StrFacDC(0) = GamDCMax * StrDC(0) Else StrFacDC(0) = GamDCMin * StrDC(0)
                        If StrDW(0) > 0 Then StrFacDW(0) = GamDWMax * StrDW(0) Else StrFacDW(0) = GamDWMin * StrDW(0)
                        If StrEV(0) > 0 Then StrFacEV(0) = GamEVMax * StrEV(0) Else StrFacEV(0) = GamEVMin * StrEV(0)
                        If StrEH(0) > 0 Then StrFacEH(0) = GamEHMax * StrEH(0) Else StrFacEH(0) = GamEHMin / 0.5 * StrEH(0)
                        If StrLS(0) > 0 Then StrFacLS(0) = GamLLInv * StrLS(0) Else StrFacLS(0) = GamLLInv * StrLS(0)
                        If StrLLIM(0, 1) > 0 Then StrFacLLIM(0, 1) = GamLLInv * StrLLIM(0, 1) Else StrFacLLIM(0, 1) = GamLLInv * StrLLIM(0, 1)
                        StrPuMax = StrFacDC(0) + StrFacDW(0) + StrFacEV(0) + StrFacEH(0) + StrFacLS(0) + StrFacLLIM(0, 1)
                    End If
                    StrReport &= "---> Critical section is at " & StrCritLoc.ToString("0.000") & " point." & vbCrLf & vbCrLf
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                        StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbTab & "Shear (kip)" & vbTab & "Axial Force (kip)" & vbCrLf
                        StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbTab & vbTab & StrDC(1).ToString("0.00") & vbTab & vbTab & StrDC(0).ToString("0.00") & vbCrLf
                        StrReport &= "DW" & vbTab & vbTab & StrDW(2).ToString("0.0") & vbTab & vbTab & StrDW(1).ToString("0.00") & vbTab & vbTab & StrDW(0).ToString("0.00") & vbCrLf
                        StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbTab & vbTab & StrEV(1).ToString("0.00") & vbTab & vbTab & StrEV(0).ToString("0.00") & vbCrLf
                        StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbTab & vbTab & StrEH(1).ToString("0.00") & vbTab & vbTab & StrEH(0).ToString("0.00") & vbCrLf
                        StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbTab & vbTab & StrLS(1).ToString("0.00") & vbTab & vbTab & StrLS(0).ToString("0.00") & vbCrLf
                        StrReport &= "LL+IM (min.)" & vbTab & StrLLIM(2, 0).ToString("0.0") & vbTab & vbTab & StrLLIM(1, 0).ToString("0.00") & vbTab & vbTab & "---" & vbCrLf
                        StrReport &= "LL+IM (max.)" & vbTab & StrLLIM(2, 1).ToString("0.0") & vbTab & vbTab & "---" & vbTab & vbTab & StrLLIM(0, 1).ToString("0.00") & vbCrLf & vbCrLf
                        StrReport &= "---> Factored forces @ critical section for shear capacity calculations" & vbCrLf
                        StrReport &= "Vu = " & StrVu.ToString("0.00") & " kip, Mu (min.) = " & StrMuMin.ToString("0.0") & " in-kip, Mu (max.) = " & StrMuMax.ToString("0.0") & " in-kip" & vbCrLf
                        StrReport &= "Pu (max.) = " & StrPuMax.ToString("0.00") & " kip" & vbCrLf
                    Else
                        StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                        StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbTab & "Shear (kip)" & vbCrLf
                        StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbTab & vbTab & StrDC(1).ToString("0.00") & vbCrLf
                        StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbTab & vbTab & StrEV(1).ToString("0.00") & vbCrLf
                        StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbTab & vbTab & StrEH(1).ToString("0.00") & vbCrLf
                        StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbTab & vbTab & StrLS(1).ToString("0.00") & vbCrLf
                        StrReport &= "LL+IM (min.)" & vbTab & StrLLIM(2, 0).ToString("0.0") & vbTab & vbTab & StrLLIM(1, 0).ToString("0.00") & vbCrLf
                        StrReport &= "LL+IM (max.)" & vbTab & StrLLIM(2, 1).ToString("0.0") & vbTab & vbTab & "---" & vbCrLf & vbCrLf
                        StrReport &= "---> Factored forces @ critical section for shear capacity calculations" & vbCrLf
                        StrReport &= "Vu = " & StrVu.ToString("0.00") & " kip, Mu (min.) = " & StrMuMin.ToString("0.0") & " in-kip, Mu (max.) = " & StrMuMax.ToString("0.0") & " in-kip" & vbCrLf
                    End If
                    If StrMuMin >= 0 And StrMuMax >= 0 Then
                        StrReport &= "Flexural tension will occur in bottom transverse reinforcing only." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to bottom transverse reinforcing in flexural tension" & vbCrLf
                        ' Math.Abs(StrVu) is used here, as in the two-cell interior-wall check.
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrBottomSteelArea * MyBtmExtReinf.dblShearEff / 100, 12, StrBottomEffDepth, StrBottomShearDepth, StrPuMax, Math.Abs(StrVu), StrMuMax, "Slab")
                        StrPhiIntShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                    ElseIf StrMuMin < 0 And StrMuMax < 0 Then
                        StrReport &= "Flexural tension will occur in top transverse reinforcing only." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to top transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrTopSteelArea * MyTopLtWallReinf.dblShearEff / 100, 12, StrTopEffDepth, StrTopShearDepth, StrPuMax, Math.Abs(StrVu), Math.Abs(StrMuMin), "Slab")
                        StrPhiIntShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                    Else
                        StrReport &= "Flexural tension will occur in both top and bottom transverse reinforcing." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to bottom transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrBottomSteelArea * MyBtmExtReinf.dblShearEff / 100, 12, StrBottomEffDepth, StrBottomShearDepth, StrPuMax, Math.Abs(StrVu), StrMuMax, "Slab")
                        StrPhiIntShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                        StrReport &= "---> Shear capacity related to top transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrTopSteelArea * MyTopLtWallReinf.dblShearEff / 100, 12, StrTopEffDepth, StrTopShearDepth, StrPuMax, Math.Abs(StrVu), Math.Abs(StrMuMin), "Slab")
                        StrReport &= MyShearCapacity.strReport
                        StrPhiIntShear = Math.Min(StrPhiIntShear, MyShearCapacity.dblShearCap)
                    End If
                    StrReport &= "---> Controlling shear capacity" & vbCrLf
                    StrReport &= "PhiVn = " & StrPhiIntShear.ToString("0.00") & " kip" & vbCrLf & vbCrLf
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        ' The negative-shear formula: the capacity plus the signed dead shears,
                        ' over the negated live-load and LS shears.
                        RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiIntShear + StrFacDC(1) + StrFacDW(1) + StrFacEH(1) + StrFacEV(1)) / (-1 * StrFacLLIM(1, 0) + -1 * StrFacLS(1))
                        RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiIntShear + StrFacDC(1) + StrFacDW(1) + StrFacEH(1) + StrFacEV(1)) / (-1 * StrFacLLIM(1, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(1) * GamLLOpr / GamLLInv)
                    Else
                        RFInv = (StrPhiIntShear + StrFacDC(1) + StrFacEH(1) + StrFacEV(1)) / (-1 * StrFacLLIM(1, 0) + -1 * StrFacLS(1))
                        RFOpr = (StrPhiIntShear + StrFacDC(1) + StrFacEH(1) + StrFacEV(1)) / (-1 * StrFacLLIM(1, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(1) * GamLLOpr / GamLLInv)
                    End If
                    StrReport &= "---> Rating factors" & vbCrLf
                    If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                        StrReport &= MyVehicle.strVehicleType & " Factor = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                    Else
                        StrReport &= "Inventory = " & RFInv.ToString("0.00") & vbCrLf
                        StrReport &= "Operating = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                    End If
                    ' The exterior-span interior-wall shear pair goes to row 6.
                    MyVehicle.dblSlabRating(6, 0) = RFInv
                    MyVehicle.dblSlabRating(6, 1) = RFOpr
                    If RFInv < MyRating.dblInvRF Then
                        MyRating.dblInvRF = RFInv
                        MyRating.strInvLocation = "Slab - Shear near Interior Wall in Exterior Span"
                    End If
                    If RFOpr < MyRating.dblOpRF Then
                        MyRating.dblOpRF = RFOpr
                        MyRating.strOpLocation = "Slab - Shear near Interior Wall in Exterior Span"
                    End If
                End If

                '---------- Shear near interior wall in interior span ----------
                If Not MyCulvOptions.bIsShearCapacityExcluded Then
                    ' Right of the interior wall the slab carries positive shear (envelope column 1)
                    ' on member 1; the bottom steel there is the interior span's MyBtmIntReinf.
                    StrReport &= "*** Slab - Rating for Shear Capacity of Slab Near Int. Wall in Int. Span ***" & vbCrLf & vbCrLf
                    ' The top layer is MyTopRtWallReinf at full bar area.
                    StrTopEffDepth = MyGeometry.dblSlabThick - MyConcreteCover.dblEdgeClTopOfSlab - Math.Max(RatingBarDiameter(MyTopRtWallReinf.strBar1), RatingBarDiameter(MyTopRtWallReinf.strBar2)) / 2
                    StrTopSteelArea = (RatingBarArea(MyTopRtWallReinf.strBar1) + RatingBarArea(MyTopRtWallReinf.strBar2)) * 12 / MyTopRtWallReinf.dblSpa
                    StrTopShearDepth = Math.Max(StrTopEffDepth - StrTopSteelArea * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Math.Max(0.9 * StrTopEffDepth, 0.72 * StrSlabThick))
                    ' The bottom depth uses only MyBtmIntReinf's strBar1 diameter.
                    StrBottomEffDepth = MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick - MyConcreteCover.dblEdgeClTypical - RatingBarDiameter(MyBtmIntReinf.strBar1) / 2
                    StrBottomSteelArea = RatingBarArea(MyBtmIntReinf.strBar1) * 12 / MyBtmIntReinf.dblSpa
                    StrBottomShearDepth = Math.Max(StrBottomEffDepth - StrBottomSteelArea * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Math.Max(0.9 * StrBottomEffDepth, 0.72 * StrSlabThick))
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        ' Located with the "Slab - Rt Int Wall - Shear" tag; all reads below use
                        ' member 1.
                        StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrSlabThick, StrTopShearDepth, "Slab - Rt Int Wall - Shear"))
                    Else
                        StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrSlabThick, StrTopEffDepth, "Slab - Rt Int Wall - Shear"))
                    End If
                    ' Member 1 for every load and force type in this section.
                    StrDC(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(1, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDC(1, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrDW(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(1, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDW(1, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrEV(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(1, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEV(1, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrEH(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(1, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEH(1, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrLS(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(1, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesLS(1, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrLLIM(2, 0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(1, CInt(Math.Floor(StrCritLoc * 10)), 2, 0), MySecForcesLLIM(1, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 0))
                    StrLLIM(2, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(1, CInt(Math.Floor(StrCritLoc * 10)), 2, 1), MySecForcesLLIM(1, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 1))
                    StrDC(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(1, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesDC(1, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrDW(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(1, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesDW(1, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrEV(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(1, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesEV(1, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrEH(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(1, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesEH(1, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrLS(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(1, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesLS(1, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    ' Reads the positive live-load shear, column 1, on member 1.
                    StrLLIM(1, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(1, CInt(Math.Floor(StrCritLoc * 10)), 1, 1), MySecForcesLLIM(1, CInt(Math.Ceiling(StrCritLoc * 10)), 1, 1))
                    StrDC(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(1, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesDC(1, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrDW(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(1, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesDW(1, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrEV(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(1, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesEV(1, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrEH(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(1, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesEH(1, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrLS(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(1, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesLS(1, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrLLIM(0, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(1, CInt(Math.Floor(StrCritLoc * 10)), 0, 1), MySecForcesLLIM(1, CInt(Math.Ceiling(StrCritLoc * 10)), 0, 1))
                    If StrDC(2) < 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                    If StrDW(2) < 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                    If StrEV(2) < 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                    If StrEH(2) < 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                    If StrLS(2) < 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                    If StrLLIM(2, 0) < 0 Then StrFacLLIM(2, 0) = GamLLInv * StrLLIM(2, 0) Else StrFacLLIM(2, 0) = 0
                    StrMuMin = StrFacDC(2) + StrFacDW(2) + StrFacEV(2) + StrFacEH(2) + StrFacLS(2) + StrFacLLIM(2, 0)
                    If StrDC(2) > 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                    If StrDW(2) > 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                    If StrEV(2) > 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                    If StrEH(2) > 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                    If StrLS(2) > 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                    If StrLLIM(2, 1) > 0 Then StrFacLLIM(2, 1) = GamLLInv * StrLLIM(2, 1) Else StrFacLLIM(2, 1) = 0
                    StrMuMax = StrFacDC(2) + StrFacDW(2) + StrFacEV(2) + StrFacEH(2) + StrFacLS(2) + StrFacLLIM(2, 1)
                    ' Positive shears take the Max gamma here, as near the exterior wall.
                    If StrDC(1) > 0 Then StrFacDC(1) = GamDCMax * StrDC(1) Else StrFacDC(1) = GamDCMin * StrDC(1)
                    If StrDW(1) > 0 Then StrFacDW(1) = GamDWMax * StrDW(1) Else StrFacDW(1) = GamDWMin * StrDW(1)
                    If StrEV(1) > 0 Then StrFacEV(1) = GamEVMax * StrEV(1) Else StrFacEV(1) = GamEVMin * StrEV(1)
                    If StrEH(1) > 0 Then StrFacEH(1) = GamEHMax * StrEH(1) Else StrFacEH(1) = GamEHMin * StrEH(1)
                    If StrLS(1) > 0 Then StrFacLS(1) = GamLLInv * StrLS(1) Else StrFacLS(1) = 0
                    If StrLLIM(1, 1) > 0 Then StrFacLLIM(1, 1) = GamLLInv * StrLLIM(1, 1) Else StrFacLLIM(1, 1) = 0
                    ' A positive Vu, so the calls below pass it without Math.Abs.
                    StrVu = StrFacDC(1) + StrFacDW(1) + StrFacEV(1) + StrFacEH(1) + StrFacLS(1) + StrFacLLIM(1, 1)
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        If StrDC(0) > 0 Then StrFacDC(0) = GamDCMax * StrDC(0) Else StrFacDC(0) = GamDCMin * StrDC(0)
                        If StrDW(0) > 0 Then StrFacDW(0) = GamDWMax * StrDW(0) Else StrFacDW(0) = GamDWMin * StrDW(0)
                        If StrEV(0) > 0 Then StrFacEV(0) = GamEVMax * StrEV(0) Else StrFacEV(0) = GamEVMin * StrEV(0)
                        If StrEH(0) > 0 Then StrFacEH(0) = GamEHMax * StrEH(0) Else StrFacEH(0) = GamEHMin / 0.5 * StrEH(0)
                        If StrLS(0) > 0 Then StrFacLS(0) = GamLLInv * StrLS(0) Else StrFacLS(0) = GamLLInv * StrLS(0)
                        If StrLLIM(0, 1) > 0 Then StrFacLLIM(0, 1) = GamLLInv * StrLLIM(0, 1) Else StrFacLLIM(0, 1) = GamLLInv * StrLLIM(0, 1)
                        StrPuMax = StrFacDC(0) + StrFacDW(0) + StrFacEV(0) + StrFacEH(0) + StrFacLS(0) + StrFacLLIM(0, 1)
                    End If
                    StrReport &= "---> Critical section is at " & StrCritLoc.ToString("0.000") & " point." & vbCrLf & vbCrLf
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                        StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbTab & "Shear (kip)" & vbTab & "Axial Force (kip)" & vbCrLf
                        StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbTab & vbTab & StrDC(1).ToString("0.00") & vbTab & vbTab & StrDC(0).ToString("0.00") & vbCrLf
                        StrReport &= "DW" & vbTab & vbTab & StrDW(2).ToString("0.0") & vbTab & vbTab & StrDW(1).ToString("0.00") & vbTab & vbTab & StrDW(0).ToString("0.00") & vbCrLf
                        StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbTab & vbTab & StrEV(1).ToString("0.00") & vbTab & vbTab & StrEV(0).ToString("0.00") & vbCrLf
                        StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbTab & vbTab & StrEH(1).ToString("0.00") & vbTab & vbTab & StrEH(0).ToString("0.00") & vbCrLf
                        StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbTab & vbTab & StrLS(1).ToString("0.00") & vbTab & vbTab & StrLS(0).ToString("0.00") & vbCrLf
                        StrReport &= "LL+IM (min.)" & vbTab & StrLLIM(2, 0).ToString("0.0") & vbTab & vbTab & "---" & vbTab & vbTab & "---" & vbCrLf
                        StrReport &= "LL+IM (max.)" & vbTab & StrLLIM(2, 1).ToString("0.0") & vbTab & vbTab & StrLLIM(1, 1).ToString("0.00") & vbTab & vbTab & StrLLIM(0, 1).ToString("0.00") & vbCrLf & vbCrLf
                        StrReport &= "---> Factored forces @ critical section for shear capacity calculations" & vbCrLf
                        StrReport &= "Vu = " & StrVu.ToString("0.00") & " kip, Mu (min.) = " & StrMuMin.ToString("0.0") & " in-kip, Mu (max.) = " & StrMuMax.ToString("0.0") & " in-kip" & vbCrLf
                        StrReport &= "Pu (max.) = " & StrPuMax.ToString("0.00") & " kip" & vbCrLf
                    Else
                        StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                        StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbTab & "Shear (kip)" & vbCrLf
                        StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbTab & vbTab & StrDC(1).ToString("0.00") & vbCrLf
                        StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbTab & vbTab & StrEV(1).ToString("0.00") & vbCrLf
                        StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbTab & vbTab & StrEH(1).ToString("0.00") & vbCrLf
                        StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbTab & vbTab & StrLS(1).ToString("0.00") & vbCrLf
                        StrReport &= "LL+IM (min.)" & vbTab & StrLLIM(2, 0).ToString("0.0") & vbTab & vbTab & "---" & vbCrLf
                        StrReport &= "LL+IM (max.)" & vbTab & StrLLIM(2, 1).ToString("0.0") & vbTab & vbTab & StrLLIM(1, 1).ToString("0.00") & vbCrLf & vbCrLf
                        StrReport &= "---> Factored forces @ critical section for shear capacity calculations" & vbCrLf
                        StrReport &= "Vu = " & StrVu.ToString("0.00") & " kip, Mu (min.) = " & StrMuMin.ToString("0.0") & " in-kip, Mu (max.) = " & StrMuMax.ToString("0.0") & " in-kip" & vbCrLf
                    End If
                    If StrMuMin >= 0 And StrMuMax >= 0 Then
                        StrReport &= "Flexural tension will occur in bottom transverse reinforcing only." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to bottom transverse reinforcing in flexural tension" & vbCrLf
                        ' The bottom capacity uses MyBtmIntReinf's dblShearEff.
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrBottomSteelArea * MyBtmIntReinf.dblShearEff / 100, 12, StrBottomEffDepth, StrBottomShearDepth, StrPuMax, StrVu, StrMuMax, "Slab")
                        StrPhiIntShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                    ElseIf StrMuMin < 0 And StrMuMax < 0 Then
                        StrReport &= "Flexural tension will occur in top transverse reinforcing only." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to top transverse reinforcing in flexural tension" & vbCrLf
                        ' The top-only capacity uses MyTopRtWallReinf's dblShearEff and the
                        ' magnitude of StrMuMin.
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrTopSteelArea * MyTopRtWallReinf.dblShearEff / 100, 12, StrTopEffDepth, StrTopShearDepth, StrPuMax, StrVu, Math.Abs(StrMuMin), "Slab")
                        StrPhiIntShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                    Else
                        StrReport &= "Flexural tension will occur in both top and bottom transverse reinforcing." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to bottom transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrBottomSteelArea * MyBtmIntReinf.dblShearEff / 100, 12, StrBottomEffDepth, StrBottomShearDepth, StrPuMax, StrVu, StrMuMax, "Slab")
                        StrPhiIntShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                        StrReport &= "---> Shear capacity related to top transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrTopSteelArea * MyTopRtWallReinf.dblShearEff / 100, 12, StrTopEffDepth, StrTopShearDepth, StrPuMax, StrVu, Math.Abs(StrMuMin), "Slab")
                        StrReport &= MyShearCapacity.strReport
                        ' The smaller of the two capacities controls the interior-span shear.
                        StrPhiIntShear = Math.Min(StrPhiIntShear, MyShearCapacity.dblShearCap)
                    End If
                    StrReport &= "---> Controlling shear capacity" & vbCrLf
                    StrReport &= "PhiVn = " & StrPhiIntShear.ToString("0.00") & " kip" & vbCrLf & vbCrLf
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        ' The positive-shear formula, the same as for the exterior wall.
                        RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiIntShear - StrFacDC(1) - StrFacDW(1) - StrFacEH(1) - StrFacEV(1)) / (StrFacLLIM(1, 1) + StrFacLS(1))
                        RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiIntShear - StrFacDC(1) - StrFacDW(1) - StrFacEH(1) - StrFacEV(1)) / (StrFacLLIM(1, 1) * GamLLOpr / GamLLInv + StrFacLS(1) * GamLLOpr / GamLLInv)
                    Else
                        RFInv = (StrPhiIntShear - StrFacDC(1) - StrFacEH(1) - StrFacEV(1)) / (StrFacLLIM(1, 1) + StrFacLS(1))
                        RFOpr = (StrPhiIntShear - StrFacDC(1) - StrFacEH(1) - StrFacEV(1)) / (StrFacLLIM(1, 1) * GamLLOpr / GamLLInv + StrFacLS(1) * GamLLOpr / GamLLInv)
                    End If
                    StrReport &= "---> Rating factors" & vbCrLf
                    If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                        StrReport &= MyVehicle.strVehicleType & " Factor = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                    Else
                        StrReport &= "Inventory = " & RFInv.ToString("0.00") & vbCrLf
                        StrReport &= "Operating = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                    End If
                    ' The last three-cell pair goes to row 7.
                    MyVehicle.dblSlabRating(7, 0) = RFInv
                    MyVehicle.dblSlabRating(7, 1) = RFOpr
                    If RFInv < MyRating.dblInvRF Then
                        MyRating.dblInvRF = RFInv
                        MyRating.strInvLocation = "Slab - Shear near Interior Wall in Interior Span"
                    End If
                    If RFOpr < MyRating.dblOpRF Then
                        MyRating.dblOpRF = RFOpr
                        MyRating.strOpLocation = "Slab - Shear near Interior Wall in Interior Span"
                    End If
                End If

        End Select

        ' The report is attached only after the Select. For a cell count outside 1 to 3, StrReport
        ' was never assigned, so strReport receives Nothing.
        MyRating.strReport = StrReport
        ' The caller gets the minimum factors, their location labels and the report. The
        ' per-section factors exist only in MyVehicle.dblSlabRating.
        Return MyRating
    End Function

End Module
