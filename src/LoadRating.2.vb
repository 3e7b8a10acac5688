''' <summary>
''' Holds the floor load rating. Results go both into the returned cls_Rating and into the
''' cls_Vehicle passed in, whose dblFloorRating array is written section by section.
''' </summary>
Module LoadRating

    ''' <summary>
    ''' GetFloorRating rates the culvert floor for one, two or three cells. It returns a cls_Rating
    ''' with the lowest inventory and operating factors, the section each came from, and the whole
    ''' text report. It also writes every section's pair of factors into MyVehicle.dblFloorRating:
    ''' one row per section, column 0 for inventory and column 1 for operating. Rows not reached in
    ''' a run keep whatever the caller left in them. A cell count outside 1 to 3 matches no case, so
    ''' the returned rating is the new object with nothing set here.
    ''' </summary>
    Public Function GetFloorRating(ByVal MyGeometry As cls_Geometry, _
                                    ByVal MyMaterials As cls_Materials, _
                                    ByVal MyConcreteCover As cls_ConcreteCover, _
                                    ByVal MyLoadFactors As cls_LoadFactors, _
                                    ByVal MyStructAnalysis As cls_StructAnalysis, _
                                    ByVal MySectionForces As cls_SectionForces, _
                                    ByVal MyResistFactors As cls_ResistFactors, _
                                    ByVal MyCulvOptions As cls_CulvOptions, _
                                    ByVal MySecForcesLLIM(,,,) As Double, _
                                    ByVal MyBtmCornerReinf As cls_RatingReinf, _
                                    ByVal MyBtmLtWallReinf As cls_RatingReinf, _
                                    ByVal MyBtmRtWallReinf As cls_RatingReinf, _
                                    ByVal MyTopExtReinf As cls_RatingReinf, _
                                    ByVal MyTopIntReinf As cls_RatingReinf, _
                                    ByVal MyVehicle As cls_Vehicle) As cls_Rating
        '******************************************************************************
        'Calculates culvert floor load ratings
        '******************************************************************************

        Dim MyRating As New cls_Rating
        ' Starts as an empty instance, but each GetShearCapacity call replaces it with the object
        ' that call returns. The function reads only dblShearCap and strReport from it. When shear
        ' is excluded, or the cell count matches no case, this first instance is never read and
        ' nothing from the capacity routine reaches the report. Where both steel layers are
        ' checked, the second call replaces the first object. That is why the bottom capacity is
        ' copied out before the second call runs.
        Dim MyShearCapacity As New cls_ShearCapacity
        ' One StdFun instance serves every FindCritPt and Interpolate call in the function. Each
        ' FindCritPt result is converted with CDbl where it is stored. Interpolate receives the
        ' location, the two bracketing tenth points and the two table values read at those rows.
        ' The order of these calls matters only through the StrCritLoc that each FindCritPt call
        ' leaves behind for the lookups that follow it.
        Dim MyStdFun As New StdFun

        ' StrCritLoc is used in tenths. Multiplied by 10, then floored and ceiled, it gives the
        ' two neighbouring rows of the section force tables. Any value FindCritPt returns must
        ' therefore map to rows that exist in those tables.
        Dim StrCritLoc As Double                    'Location of critical section (pt)
        ' Set at the start of each case, in both hinge branches, and not changed afterwards. Every
        ' FindCritPt call receives it, and every shear depth uses it as h in the 0.72 h limit.
        ' Example: a 14 in floor on a 2 in mud mat gives 12 in, so the 0.72 h floor on dv is 8.64
        ' in for every shear section of that culvert.
        Dim StrFloorThick As Double                 'Floor thickness less mud mat (in)
        ' Bottom capacity at the exterior wall. It is set only in the unhinged branch of each case
        ' and is read only by that branch's rating formulas and report line. Under hinged walls it
        ' stays 0, and no statement reads it.
        Dim StrPhiCornerMoment As Double            'Moment capacity at exterior wall (in-kip)
        ' Bottom capacity under an interior wall. For two cells it is set once. For three cells it
        ' first holds the left-wall capacity, which the left-wall rating and report use up, and is
        ' then overwritten with the right-wall capacity for the next section. The two values
        ' therefore never need to exist at the same time.
        Dim StrPhiIntWallMoment As Double           'Moment capacity at interior wall (in-kip)
        ' Top capacity computed from MyTopExtReinf. It is the only top capacity for one and two
        ' cells, and the exterior-span one for three cells. Each time it is computed and used
        ' within the same top-steel section.
        Dim StrPhiTopExtMoment As Double            'Top moment capacity, exterior span (in-kip)
        ' Set and read only in the three-cell interior-span top-steel section, from MyTopIntReinf.
        ' The one-cell and two-cell cases never touch it.
        Dim StrPhiTopIntMoment As Double            'Top moment capacity, interior span (in-kip)
        ' Controlling shear capacity for each exterior-wall shear section. When both layers are
        ' checked, it first holds the bottom-steel capacity and then the smaller of the two. The
        ' rating formulas read it only after that step.
        Dim StrPhiExtShear As Double                'Shear capacity near exterior wall (kip)
        ' Controlling shear capacity for the interior-wall shear sections of the two-cell and
        ' three-cell cases. In the three-cell case the right-wall section rewrites it after the
        ' left-wall section has finished with it.
        Dim StrPhiIntShear As Double                'Shear capacity near interior wall (kip)
        ' Reused with two meanings. Flexure sections store the area reduced by dblFlexEff here.
        ' Shear sections store the full bar area and apply dblShearEff only in the
        ' GetShearCapacity argument. Each section writes it before reading it, so the value
        ' printed as "As Provided" always belongs to that section's bars.
        Dim StrBottomSteelArea As Double            'Area of bottom flexure steel (in^2)
        ' Holds the same two kinds of value for the top layer. Flexure sections include both bars
        ' and the dblFlexEff reduction. Shear sections store strBar1 alone at the layer's spacing,
        ' with no reduction.
        Dim StrTopSteelArea As Double               'Area of top flexure steel (in^2)
        ' dv for the bottom layer of the current shear section. Under LRFR it is also passed to
        ' FindCritPt to place the critical section. Under LFR only StrBottomEffDepth is passed
        ' there, yet this dv still goes to GetShearCapacity under both methods.
        Dim StrBottomShearDepth As Double           'Shear depth for bottom steel (in)
        ' dv for the top layer. It never locates the critical section. It reaches only the
        ' top-steel GetShearCapacity calls, which run unless both StrMuMin and StrMuMax are at or
        ' above 0.
        Dim StrTopShearDepth As Double              'Shear depth for top steel (in)
        ' de of the current bottom layer. Flexure sections use it for the moment capacity. Shear
        ' sections use it for dv, for the bottom-steel capacity call and, under LFR, as the depth
        ' handed to FindCritPt.
        Dim StrBottomEffDepth As Double             'Effective depth to bottom steel (in)
        ' de of the current top layer, measured with the mud mat removed. Shear sections derive it
        ' from strBar1 only; flexure sections use the larger of the two bars.
        Dim StrTopEffDepth As Double                'Effective depth to top steel (in)
        ' Sum of the six factored moment terms from the pass that favours negative moment. Its
        ' sign, together with StrMuMax's, selects the tension layer. Its magnitude is the moment
        ' passed to the top-steel capacity check.
        Dim StrMuMin As Double                      'Factored minimum moment (in-kip)
        ' Sum of the factored moment terms from the pass that favours positive moment. It is
        ' passed with its sign, not through Math.Abs, to the bottom-steel capacity check.
        Dim StrMuMax As Double                      'Factored maximum moment (in-kip)
        ' Factored shear, kept with its sign. The exterior-wall and right interior-wall sections
        ' build it from terms that favour negative shear and pass Math.Abs(StrVu). The left
        ' interior-wall sections build it from terms that favour positive shear and pass it
        ' unchanged.
        Dim StrVu As Double                         'Factored shear (kip)
        ' Factored axial force for the shear capacity. Under LRFR each shear section rebuilds it
        ' before its capacity call, so no value from an earlier section reaches a later call.
        Dim StrPuMax As Double                      'Factored maximum axial force (kip)

        'Service-level forces: 0 = axial, 1 = shear, 2 = moment
        Dim StrDC(2) As Double
        Dim StrDW(2) As Double
        Dim StrEV(2) As Double
        Dim StrEH(2) As Double
        ' LS is the only load in this group that is factored with the live-load factor and placed
        ' in the rating denominator beside LL+IM. It therefore acts as a transient effect in every
        ' section, and a large LS lowers the rating factor rather than the capacity margin.
        Dim StrLS(2) As Double
        ' The second index of StrLLIM picks the live-load envelope column read from
        ' MySecForcesLLIM. Column 0 feeds the negative effects: top-steel flexure, MuMin and
        ' negative shear. Column 1 feeds the positive ones: bottom-steel flexure, MuMax, positive
        ' shear and axial force.
        Dim StrLLIM(2, 1) As Double
        'Factored forces
        Dim StrFacDC(2) As Double
        Dim StrFacDW(2) As Double
        Dim StrFacEV(2) As Double
        Dim StrFacEH(2) As Double
        Dim StrFacLS(2) As Double
        ' These factored arrays are shared by every section below. Each section writes the entries
        ' it reads before reading them, so nothing carries over between sections. Within a shear
        ' section, though, the moment entries are written twice and only the second set survives.
        Dim StrFacLLIM(2, 1) As Double

        ' A String declared without a value starts as Nothing. Each case opens the report with "="
        ' in its first section, so cases 1 to 3 always set it. For any other cell count it stays
        ' Nothing, and that Nothing is what strReport receives at the end.
        Dim StrReport As String
        ' RFInv and RFOpr hold the current section's factors only. The governing values are kept
        ' in MyRating as each section finishes.
        Dim RFInv As Double
        ' The RFOpr formulas divide the RFInv numerator by the RFInv denominator times GamLLOpr /
        ' GamLLInv. So, up to rounding, RFOpr equals RFInv × GamLLInv / GamLLOpr whenever that
        ' denominator is finite and nonzero. Example: factors 1.75 and 1.35 give RFOpr = 1.296 ×
        ' RFInv at every section.
        Dim RFOpr As Double

        ' Each load has two factors. The Max factor applies when that load pushes the checked
        ' effect in its critical direction, and the Min factor when it works against it. The
        ' critical sign changes from section to section, so the choice is made at each use.
        Dim GamDCMax As Double
        Dim GamDCMin As Double
        Dim GamDWMax As Double
        Dim GamDWMin As Double
        Dim GamEVMax As Double
        Dim GamEVMin As Double
        Dim GamEHMax As Double
        Dim GamEHMin As Double
        ' GamLLInv multiplies every LS and live-load term in every section: moment, shear and
        ' axial alike. It is therefore the only live factor inside Vu, MuMin, MuMax and PuMax, and
        ' through them the only one that reaches the shear capacities.
        Dim GamLLInv As Double
        ' GamLLOpr appears only in the RFOpr formulas, through the ratio GamLLOpr / GamLLInv. It
        ' changes no force, capacity or critical location.
        Dim GamLLOpr As Double

        ' The vehicle type selects the factor set: Design and Legal read the Strength1 properties,
        ' and Permit reads the Strength2 properties.
        If MyCulvOptions.bIsRatingMethodLRFR Then

            ' There is no Case Else. Any other strVehicleType leaves all ten factors at 0. Every
            ' factored force is then 0 and GamLLOpr / GamLLInv is 0 / 0, so the rating factors
            ' come out as NaN or Infinity; Double division raises no error. The first section
            ' assigns such a NaN outright, and no later section can replace it, because every
            ' comparison with NaN is False.
            Select Case MyVehicle.strVehicleType
                Case "Design"
                    ' Design and Legal share the same Strength1 DC, DW, EV and EH pairs; only
                    ' their live-load factors differ. A change to the permanent-load factors in
                    ' one of these two cases therefore has to match the other for the two vehicle
                    ' types to stay consistent.
                    GamDCMax = MyLoadFactors.dblLRFR_Strength1_DC_MaxGamma
                    GamDCMin = MyLoadFactors.dblLRFR_Strength1_DC_MinGamma
                    GamDWMax = MyLoadFactors.dblLRFR_Strength1_DW_MaxGamma
                    GamDWMin = MyLoadFactors.dblLRFR_Strength1_DW_MinGamma
                    GamEVMax = MyLoadFactors.dblLRFR_Strength1_EV_MaxGamma
                    GamEVMin = MyLoadFactors.dblLRFR_Strength1_EV_MinGamma
                    GamEHMax = MyLoadFactors.dblLRFR_Strength1_EH_MaxGamma
                    ' In all three LRFR cases the minimum EH factor is halved. Lateral earth
                    ' pressure that works against the checked effect is therefore credited at half
                    ' its listed minimum factor; a listed 0.90 becomes 0.45. The maximum EH factor
                    ' is left whole.
                    GamEHMin = MyLoadFactors.dblLRFR_Strength1_EH_MinGamma * 0.5
                    ' For Design loads the inventory and operating live-load factors differ. Only
                    ' GamLLInv is applied when live load is factored below. The operating rating
                    ' rescales that factored live load by GamLLOpr / GamLLInv, so both factors
                    ' must be nonzero.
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
                    ' Legal uses one live-load factor for both levels, so GamLLOpr / GamLLInv is 1
                    ' and RFOpr equals RFInv. That is why the report prints a single factor taken
                    ' from RFOpr. Permit below works the same way.
                    GamLLInv = MyLoadFactors.dblLRFR_Strength1_LLIM_Gamma_Legal
                    GamLLOpr = MyLoadFactors.dblLRFR_Strength1_LLIM_Gamma_Legal
                Case "Permit"
                    ' Permit switches every factor to the Strength2 set, not only the live-load
                    ' factor.
                    GamDCMax = MyLoadFactors.dblLRFR_Strength2_DC_MaxGamma
                    GamDCMin = MyLoadFactors.dblLRFR_Strength2_DC_MinGamma
                    GamDWMax = MyLoadFactors.dblLRFR_Strength2_DW_MaxGamma
                    GamDWMin = MyLoadFactors.dblLRFR_Strength2_DW_MinGamma
                    GamEVMax = MyLoadFactors.dblLRFR_Strength2_EV_MaxGamma
                    GamEVMin = MyLoadFactors.dblLRFR_Strength2_EV_MinGamma
                    GamEHMax = MyLoadFactors.dblLRFR_Strength2_EH_MaxGamma
                    GamEHMin = MyLoadFactors.dblLRFR_Strength2_EH_MinGamma * 0.5
                    ' The single Permit factor fills both live-load slots. If it is 0, every live
                    ' and LS term factors to 0 and GamLLOpr / GamLLInv is 0 / 0. Every rating
                    ' factor then comes out NaN or infinite.
                    GamLLInv = MyLoadFactors.dblLRFR_Strength2_LLIM_Gamma_Permit
                    GamLLOpr = MyLoadFactors.dblLRFR_Strength2_LLIM_Gamma_Permit
            End Select

        Else
            ' LFR factors are the common gamma times a per-load beta. DC and EV get the same value
            ' for max and min, so the sign tests below give them the same result either way. Only
            ' EH has distinct max and min betas.
            GamDCMax = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_DC
            GamDCMin = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_DC
            ' LFR has no DW term. Both factors are 0, so any DW force vanishes, and the LFR rating
            ' formulas and report tables leave DW out as well.
            GamDWMax = 0
            GamDWMin = 0
            GamEVMax = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_EV
            GamEVMin = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_EV
            ' Under LFR the minimum EH factor is gamma times the minimum beta, with no halving.
            ' Example: gamma 1.3 with EH betas 1.0 and 0.5 gives 1.3 and 0.65, so a relieving EH
            ' moment of −80 counts as −52 here, not as the −36 an LRFR halved factor of 0.45 would
            ' give.
            GamEHMax = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_MaxEH
            GamEHMin = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_MinEH
            ' Example: gamma 1.3 with an inventory beta of 2.0 and an operating beta of 1.5 gives
            ' GamLLInv 2.6 and GamLLOpr 1.95. The operating live load is then 0.75 of the
            ' inventory one, so RFOpr is 1 / 0.75 = 1.33 times RFInv at every section.
            GamLLInv = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_LLIM_Inv
            GamLLOpr = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_LLIM_Opr
        End If

        ' The first index of the force tables selects a member and must agree with the case. It is
        ' 3 for one cell and 5 for two cells. For three cells it is 7 in the exterior span and 8
        ' in the interior span. The second index is the tenth point along that member and the
        ' third is the component (0 axial, 1 shear, 2 moment). MySecForcesLLIM adds the envelope
        ' column as a fourth index.
        Select Case MyGeometry.iNoOfCells
            ' One cell has three sections, in order: bottom steel at the exterior wall (row 0),
            ' top steel (row 1), and shear near the exterior wall (row 2).
            Case 1

                '---------- Bottom reinforcing at exterior wall ----------
                If Not MyCulvOptions.bIsWallHinged Then
                    ' Bottom corner flexure is rated only when the walls are not hinged at the
                    ' floor. Both branches assign MyRating outright, because this is the first
                    ' section in the case and every later section only compares against the stored
                    ' value. StrFloorThick is set in both branches because later FindCritPt calls
                    ' and shear depth limits read it; without it in the hinged branch they would
                    ' receive 0.
                    StrFloorThick = MyGeometry.dblFloorThick - MyGeometry.dblMudMatThick
                    ' 0 is passed for the depth argument here, while the shear sections pass dv or
                    ' de. The result is a location whose tenfold value indexes the force tables.
                    StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrFloorThick, 0, "Floor - Corner - Flexure"))
                    ' Steel area per 12-inch strip, reduced to the percent in dblFlexEff. Example:
                    ' two bars of 0.31 in^2 at a dblSpa of 6 in, 90 % effective: 0.9 × 0.62 × 12 /
                    ' 6 = 1.116 in^2. A dblSpa of 0 gives Infinity rather than an error.
                    StrBottomSteelArea = MyBtmCornerReinf.dblFlexEff / 100 * (RatingBarArea(MyBtmCornerReinf.strBar1) + RatingBarArea(MyBtmCornerReinf.strBar2)) * 12 / MyBtmCornerReinf.dblSpa
                    ' The depth to bottom steel is the full floor thickness, mud mat included,
                    ' less bottom cover and half the larger bar. Example: 14 in floor, 2 in cover,
                    ' 0.75 in bar: 14 − 2 − 0.375 = 11.625 in. The top-steel depths below also
                    ' subtract the mud mat.
                    StrBottomEffDepth = MyGeometry.dblFloorThick - MyConcreteCover.dblEdgeClBottomOfFloor - Math.Max(RatingBarDiameter(MyBtmCornerReinf.strBar1), RatingBarDiameter(MyBtmCornerReinf.strBar2)) / 2
                    ' 12 is the same strip width the steel area is expressed over, so the capacity
                    ' is per 12-inch strip in in-kip.
                    StrPhiCornerMoment = ConcreteDesign.GetMomentCapacity(StrBottomSteelArea, StrBottomEffDepth, 12, MyResistFactors, MyMaterials)
                    ' Each force is interpolated between the two tenth-point rows that bracket
                    ' StrCritLoc. Example: 0.137 reads rows 1 and 2, with bounds 0.1 and 0.2. When
                    ' StrCritLoc is an exact tenth, both rows and both bounds coincide and
                    ' Interpolate receives equal bounds. Floating-point products such as 0.7 × 10
                    ' = 7.000000000000001 push the ceiling one row higher, so both rows must exist
                    ' in every table.
                    StrDC(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(3, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDC(3, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    ' StrCritLoc does not change between these lines. The same two rows and bounds
                    ' are therefore recomputed for every load, and all six moment values belong to
                    ' one point on member 3.
                    StrDW(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(3, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDW(3, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    ' A row index above a table's upper bound raises an IndexOutOfRangeException.
                    ' The DC, DW, EV, EH, LS and live-load tables must therefore all cover every
                    ' tenth point, and the next one up, that FindCritPt can return.
                    StrEV(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(3, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEV(3, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrEH(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(3, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEH(3, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrLS(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(3, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesLS(3, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    ' Only the positive envelope column is read here. StrLLIM(2, 0) is neither
                    ' read nor printed by this section.
                    StrLLIM(2, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(3, CInt(Math.Floor(StrCritLoc * 10)), 2, 1), MySecForcesLLIM(3, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 1))
                    ' Positive moment puts the bottom steel in tension, so a positive load effect
                    ' takes its Max factor and a negative one its Min factor. This gives the
                    ' largest positive factored moment. Example: DC +200 at 1.25 gives +250, and
                    ' EH −80 at a halved minimum of 0.45 gives −36.
                    If StrDC(2) > 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                    ' Example with DW factors of 1.50 and 0.65: a DW moment of +40 becomes +60,
                    ' and one of −40 becomes −26. A negative DW is thus credited at the smaller
                    ' factor, which keeps the factored moment as large as the factors allow.
                    If StrDW(2) > 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                    ' An effect of exactly 0 takes the Min branch and still contributes 0, so the
                    ' branch choice matters only for nonzero values.
                    If StrEV(2) > 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                    ' Negative EH is credited at the halved factor, so its relief is smaller. The
                    ' numerator below therefore loses more of the capacity, and the rating comes
                    ' out lower than it would with the listed minimum factor.
                    If StrEH(2) > 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                    ' LS and live load are factored only when they add positive moment; a negative
                    ' value contributes 0, not relief. LS uses GamLLInv, not an earth-pressure
                    ' factor, so the operating rescale applies to it too.
                    If StrLS(2) > 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                    ' Column 1 of the live-load envelope is the positive one, used for
                    ' bottom-steel tension.
                    If StrLLIM(2, 1) > 0 Then StrFacLLIM(2, 1) = GamLLInv * StrLLIM(2, 1) Else StrFacLLIM(2, 1) = 0
                    ' Both formulas recompute Math.Max(0.85, condition × system). A product of 1.0
                    ' × 1.0 leaves the capacity unscaled, while any product below 0.85 is replaced
                    ' by exactly 0.85. The floor therefore only limits how far the two factors
                    ' together can reduce the capacity.
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        ' Rating factor = (capacity − factored permanent effects) / factored
                        ' transient effects. Under LRFR the capacity is first multiplied by
                        ' condition factor × system factor, and that product is raised to 0.85
                        ' when it is lower. Example: 0.95 × 0.85 = 0.8075 is raised to 0.85; 0.85
                        ' × 1200 − 500 = 520 in-kip, and a factored LL+IM plus LS of 260 gives
                        ' RFInv = 2.00. When both transient terms were set to 0 the denominator is
                        ' 0 and the result is Infinity, or NaN if the numerator is also 0.
                        RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiCornerMoment - StrFacDC(2) - StrFacDW(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) + StrFacLS(2))
                        ' The operating rating divides the same numerator by the live load
                        ' rescaled from inventory to operating factors, because StrFacLLIM and
                        ' StrFacLS already carry GamLLInv. Example continued, with GamLLInv 1.75
                        ' and GamLLOpr 1.35: 260 × 1.35 / 1.75 = 200.6, so RFOpr = 520 / 200.6 =
                        ' 2.59.
                        RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiCornerMoment - StrFacDC(2) - StrFacDW(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) * GamLLOpr / GamLLInv + StrFacLS(2) * GamLLOpr / GamLLInv)
                    Else
                        ' Under LFR the capacity is not scaled and DW is left out. The operating
                        ' rescale of the live load is the same as under LRFR.
                        RFInv = (StrPhiCornerMoment - StrFacDC(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) + StrFacLS(2))
                        ' Example: PhiMn 1200 in-kip, factored DC + EH + EV of 500, factored LL+IM
                        ' of 300 and LS of 0, with GamLLInv 2.6 and GamLLOpr 1.95. That gives
                        ' RFInv = 700 / 300 = 2.33 and RFOpr = 700 / 225 = 3.11.
                        RFOpr = (StrPhiCornerMoment - StrFacDC(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) * GamLLOpr / GamLLInv + StrFacLS(2) * GamLLOpr / GamLLInv)
                    End If
                    ' This first section starts StrReport with "=" and every later section appends
                    ' with "&=". Moving another section ahead of this one would discard that
                    ' section's text.
                    StrReport = "*** Floor - Rating for Bottom Transverse Reinforcing at Exterior Wall ***" & vbCrLf & vbCrLf
                    ' ToString("0.000") follows the current culture, so the decimal separator in
                    ' the report can be a comma.
                    StrReport &= "---> Critical section is at " & StrCritLoc.ToString("0.000") & " point." & vbCrLf
                    ' Two bars of the same size are shown as one size at half of dblSpa, so #5 &
                    ' #5 @ 12 prints as "#5 @ 6.0 in". Two different sizes are shown as a pair at
                    ' the full spacing. A strBar2 of "0" means there is no second bar. The steel
                    ' area above counts the pair at the full spacing in every case.
                    If MyBtmCornerReinf.strBar2 <> "0" Then
                        ' The comparison is made on the bar-size strings themselves, not on their
                        ' areas or diameters.
                        If MyBtmCornerReinf.strBar1 = MyBtmCornerReinf.strBar2 Then
                            ' Example: a matching pair at a dblSpa of 7 in prints as "@ 3.5 in",
                            ' and at 5 in as "@ 2.5 in", rounded to one decimal place.
                            StrReport &= "Provided reinforcing is #" & MyBtmCornerReinf.strBar1 & " @ " & (MyBtmCornerReinf.dblSpa / 2).ToString("0.0") & " in, " & MyBtmCornerReinf.dblFlexEff & "% effective" & vbCrLf
                        Else
                            StrReport &= "Provided reinforcing is #" & MyBtmCornerReinf.strBar1 & " & #" & MyBtmCornerReinf.strBar2 & " @ " & MyBtmCornerReinf.dblSpa.ToString("0.0") & " in, " & MyBtmCornerReinf.dblFlexEff & "% effective" & vbCrLf
                        End If
                    Else
                        StrReport &= "Provided reinforcing is #" & MyBtmCornerReinf.strBar1 & " @ " & MyBtmCornerReinf.dblSpa.ToString("0.0") & " in, " & MyBtmCornerReinf.dblFlexEff & "% effective" & vbCrLf
                    End If
                    ' As, de and PhiMn are printed to three, two and one decimal places. They come
                    ' from the same variables the rating used, so apart from rounding the report
                    ' shows the exact inputs to RFInv and RFOpr.
                    StrReport &= "As Provided = " & StrBottomSteelArea.ToString("0.000") & " in^2, de = " & StrBottomEffDepth.ToString("0.00") & " in, PhiMn = " & StrPhiCornerMoment.ToString("0.0") & " in-kip" & vbCrLf & vbCrLf
                    StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                    ' Flexure sections read only component 2, so their force table has a single
                    ' Moment column. The shear sections add a Shear column and, under LRFR, an
                    ' Axial column.
                    StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbCrLf
                    ' Forces are printed at service level. The load factors and sign choices
                    ' applied above are not shown for flexure sections, so reproducing RFInv by
                    ' hand from the report means applying them again.
                    StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbCrLf
                    ' DW is printed only under LRFR, matching its absence from the LFR factors and
                    ' formulas.
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        StrReport &= "DW" & vbTab & vbTab & StrDW(2).ToString("0.0") & vbCrLf
                    End If
                    StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbCrLf
                    StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbCrLf
                    ' LS is printed at its service value even when the sign rule above turned its
                    ' factored value into 0.
                    StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbCrLf
                    StrReport &= "LL+IM (min.)" & vbTab & StrLLIM(2, 1).ToString("0.0") & vbCrLf & vbCrLf
                    StrReport &= "---> Rating factors" & vbCrLf
                    ' For Legal and Permit, RFInv equals RFOpr, so one value is printed under the
                    ' vehicle type name; Design prints both values.
                    If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                        StrReport &= MyVehicle.strVehicleType & " Factor = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                    Else
                        ' Design, and any vehicle type other than Legal or Permit, reaches this
                        ' branch and prints both factors to two decimal places.
                        StrReport &= "Inventory = " & RFInv.ToString("0.00") & vbCrLf
                        StrReport &= "Operating = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                    End If
                    ' Row 0 of dblFloorRating is bottom corner flexure for every cell count. When
                    ' the walls are hinged, this row is not written.
                    MyVehicle.dblFloorRating(0, 0) = RFInv
                    ' These writes come before the running-minimum test. Every row that is written
                    ' therefore holds its own section's factors, whether or not that section
                    ' governs the floor rating.
                    MyVehicle.dblFloorRating(0, 1) = RFOpr
                    ' Assigned, not compared: this first section seeds the running minimum that
                    ' later sections lower.
                    MyRating.dblInvRF = RFInv
                    ' The governing location is stored only as text. The row index of
                    ' dblFloorRating that produced it is not recorded in MyRating.
                    MyRating.strInvLocation = "Floor - Flexure near Exterior Wall"
                    MyRating.dblOpRF = RFOpr
                    MyRating.strOpLocation = "Floor - Flexure near Exterior Wall"
                Else
                    StrFloorThick = MyGeometry.dblFloorThick - MyGeometry.dblMudMatThick
                    ' The hinged branch still opens the report with the same banner. The text
                    ' therefore keeps one block per section, in the same order as on the unhinged
                    ' path.
                    StrReport = "*** Floor - Rating for Bottom Transverse Reinforcing at Exterior Wall ***" & vbCrLf & vbCrLf
                    ' The hinged message replaces the whole exterior-wall block. No forces,
                    ' capacity or rating factors are printed for this location, and row 0 of
                    ' dblFloorRating is left untouched.
                    StrReport &= "---> Load rating at this location is not applicable when a hinge exists at" & vbCrLf & "the bottom of each wall." & vbCrLf & vbCrLf
                    ' 9999999 is larger than any expected factor. The top-steel section below runs
                    ' without any condition, so its factor replaces this value unless that factor
                    ' is NaN.
                    MyRating.dblInvRF = 9999999
                    MyRating.strInvLocation = "Floor - Flexure near Exterior Wall"
                    MyRating.dblOpRF = 9999999
                    MyRating.strOpLocation = "Floor - Flexure near Exterior Wall"
                End If

                '---------- Top reinforcing ----------
                StrTopSteelArea = MyTopExtReinf.dblFlexEff / 100 * (RatingBarArea(MyTopExtReinf.strBar1) + RatingBarArea(MyTopExtReinf.strBar2)) * 12 / MyTopExtReinf.dblSpa
                ' Top steel is rated whether or not the walls are hinged. Its depth removes the
                ' mud mat from the floor thickness before subtracting top cover and half the
                ' larger bar. Example: 14 in floor, 2 in mud mat, 2 in cover, 0.625 in bar: 14 − 2
                ' − 2 − 0.3125 = 9.6875 in.
                StrTopEffDepth = MyGeometry.dblFloorThick - MyGeometry.dblMudMatThick - MyConcreteCover.dblEdgeClTopOfFloor - Math.Max(RatingBarDiameter(MyTopExtReinf.strBar1), RatingBarDiameter(MyTopExtReinf.strBar2)) / 2
                ' The top capacity uses the same 12-inch strip, resistance factors and materials
                ' as the bottom steel; only the area and depth passed in differ. A thicker mud mat
                ' therefore lowers the top capacity through de, but not the bottom capacity.
                StrPhiTopExtMoment = ConcreteDesign.GetMomentCapacity(StrTopSteelArea, StrTopEffDepth, 12, MyResistFactors, MyMaterials)
                ' Top flexure for one cell is read at a fixed row, tenth point 5 of member 3, with
                ' no FindCritPt call and no interpolation. This section's report prints no
                ' critical-section line.
                StrDC(2) = MySectionForces.dblSecForcesDC(3, 5, 2)
                ' Only component 2 is read at the fixed point. The shear and axial slots of StrDC
                ' and the other arrays are not read by this section.
                StrDW(2) = MySectionForces.dblSecForcesDW(3, 5, 2)
                StrEV(2) = MySectionForces.dblSecForcesEV(3, 5, 2)
                StrEH(2) = MySectionForces.dblSecForcesEH(3, 5, 2)
                StrLS(2) = MySectionForces.dblSecForcesLS(3, 5, 2)
                ' StrLLIM(2, 1) still holds the exterior-wall value, or 0 when the walls are
                ' hinged, but this section neither reads nor prints it.
                StrLLIM(2, 0) = MySecForcesLLIM(3, 5, 2, 0)
                ' Negative moment puts the top steel in tension, so the sign test is reversed from
                ' the bottom-steel sections. A negative effect takes the Max factor and a positive
                ' one the Min factor, giving the most negative factored moment.
                If StrDC(2) < 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                ' Example with DW factors of 1.50 and 0.65: −40 becomes −60, and +40 becomes +26.
                ' The positive value raises the numerator of the rating below by 26.
                If StrDW(2) < 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                If StrEV(2) < 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                ' Positive EH moment works against the negative effect, so the halved minimum
                ' applies to it. An EH moment of +80 at 0.45 adds 36 to the numerator.
                If StrEH(2) < 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                ' Only negative LS and live load are counted; positive values contribute 0. Column
                ' 0 of the envelope is the negative one.
                If StrLS(2) < 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                If StrLLIM(2, 0) < 0 Then StrFacLLIM(2, 0) = GamLLInv * StrLLIM(2, 0) Else StrFacLLIM(2, 0) = 0
                ' If both the LL+IM and LS moments at this point are zero or positive, both
                ' transient terms are 0 and neither rating factor is finite.
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    ' The factored moments here are negative, so they are added to the capacity
                    ' and the transient sum is multiplied by −1 to make the denominator positive.
                    ' Example: 0.85 × 800 + (−300) = 380 in-kip, and a transient sum of −190 gives
                    ' RFInv = 380 / 190 = 2.00. A positive permanent moment takes its Min factor
                    ' and raises the numerator.
                    RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiTopExtMoment + StrFacDC(2) + StrFacDW(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) + -1 * StrFacLS(2))
                    ' Same numerator as RFInv. Only the transient sum is rescaled by GamLLOpr /
                    ' GamLLInv before the sign is flipped.
                    RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiTopExtMoment + StrFacDC(2) + StrFacDW(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(2) * GamLLOpr / GamLLInv)
                Else
                    ' LFR top steel: unscaled capacity and no DW, with the same sign handling as
                    ' the LRFR line above.
                    RFInv = (StrPhiTopExtMoment + StrFacDC(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) + -1 * StrFacLS(2))
                    ' Example: PhiMn 800 in-kip, factored DC −300, LL+IM −190 and LS 0, with
                    ' GamLLInv 2.6 and GamLLOpr 1.95. That gives RFInv = 500 / 190 = 2.63 and
                    ' RFOpr = 500 / 142.5 = 3.51.
                    RFOpr = (StrPhiTopExtMoment + StrFacDC(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(2) * GamLLOpr / GamLLInv)
                End If
                ' Appended, so this block follows the exterior-wall block whichever hinge branch
                ' ran above.
                StrReport &= "*** Floor - Rating for Top Transverse Reinforcing ***" & vbCrLf & vbCrLf
                If MyTopExtReinf.strBar2 <> "0" Then
                    If MyTopExtReinf.strBar1 = MyTopExtReinf.strBar2 Then
                        StrReport &= "Provided reinforcing is #" & MyTopExtReinf.strBar1 & " @ " & (MyTopExtReinf.dblSpa / 2).ToString("0.0") & " in, " & MyTopExtReinf.dblFlexEff & "% effective" & vbCrLf
                    Else
                        StrReport &= "Provided reinforcing is #" & MyTopExtReinf.strBar1 & " & #" & MyTopExtReinf.strBar2 & " @ " & MyTopExtReinf.dblSpa.ToString("0.0") & " in, " & MyTopExtReinf.dblFlexEff & "% effective" & vbCrLf
                    End If
                Else
                    StrReport &= "Provided reinforcing is #" & MyTopExtReinf.strBar1 & " @ " & MyTopExtReinf.dblSpa.ToString("0.0") & " in, " & MyTopExtReinf.dblFlexEff & "% effective" & vbCrLf
                End If
                ' The de printed here is the top depth, measured with the mud mat removed, so it
                ' is normally smaller than the bottom de printed in the block above.
                StrReport &= "As Provided = " & StrTopSteelArea.ToString("0.000") & " in^2, de = " & StrTopEffDepth.ToString("0.00") & " in, PhiMn = " & StrPhiTopExtMoment.ToString("0.0") & " in-kip" & vbCrLf & vbCrLf
                StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbCrLf
                StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbCrLf
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    StrReport &= "DW" & vbTab & vbTab & StrDW(2).ToString("0.0") & vbCrLf
                End If
                StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbCrLf
                StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbCrLf
                StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbCrLf
                StrReport &= "LL+IM (max.)" & vbTab & StrLLIM(2, 0).ToString("0.0") & vbCrLf & vbCrLf
                StrReport &= "---> Rating factors" & vbCrLf
                If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                    StrReport &= MyVehicle.strVehicleType & " Factor = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                Else
                    StrReport &= "Inventory = " & RFInv.ToString("0.00") & vbCrLf
                    StrReport &= "Operating = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                End If
                ' Row 1 is top-steel flexure for one cell.
                MyVehicle.dblFloorRating(1, 0) = RFInv
                MyVehicle.dblFloorRating(1, 1) = RFOpr
                ' From here on, a section replaces the stored minimum only when it is strictly
                ' lower. On a tie the earlier section's location text is kept. Inventory and
                ' operating are tracked separately and may name different sections.
                If RFInv < MyRating.dblInvRF Then
                    MyRating.dblInvRF = RFInv
                    MyRating.strInvLocation = "Floor - Flexure at Midspan"
                End If
                If RFOpr < MyRating.dblOpRF Then
                    MyRating.dblOpRF = RFOpr
                    MyRating.strOpLocation = "Floor - Flexure at Midspan"
                End If

                '---------- Shear near exterior wall ----------
                If Not MyCulvOptions.bIsShearCapacityExcluded Then
                    ' With shear excluded, this block is skipped. Row 2 of dblFloorRating is then
                    ' not written and the governing rating comes from flexure alone.
                    StrReport &= "*** Floor - Rating for Shear Capacity of Floor Near Exterior Wall ***" & vbCrLf & vbCrLf
                    ' Shear recomputes depth and area for the same corner bars. The area here is
                    ' the full bar area with no dblFlexEff reduction; the dblShearEff percent is
                    ' applied only when the area is passed to GetShearCapacity.
                    StrBottomEffDepth = MyGeometry.dblFloorThick - MyConcreteCover.dblEdgeClBottomOfFloor - Math.Max(RatingBarDiameter(MyBtmCornerReinf.strBar1), RatingBarDiameter(MyBtmCornerReinf.strBar2)) / 2
                    ' Example: two bars of 0.44 in^2 at a dblSpa of 8 in give (0.44 + 0.44) × 12 /
                    ' 8 = 1.32 in^2 per foot, with no efficiency reduction at this step.
                    StrBottomSteelArea = (RatingBarArea(MyBtmCornerReinf.strBar1) + RatingBarArea(MyBtmCornerReinf.strBar2)) * 12 / MyBtmCornerReinf.dblSpa
                    ' dv is the largest of de − a/2, 0.9 de and 0.72 h. Here a = As fy / (0.85 f'c
                    ' × 12) and h is the floor thickness less the mud mat. Example: As 1.24 in^2,
                    ' fy 60 ksi, f'c 4 ksi gives a = 74.4 / 40.8 = 1.824 in. With de 11.625 that
                    ' gives 10.713; 0.9 de = 10.463 and 0.72 × 12 = 8.64, so dv = 10.713 in. fy
                    ' and f'c must be in the same units for a to come out in inches.
                    StrBottomShearDepth = Math.Max(StrBottomEffDepth - StrBottomSteelArea * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Math.Max(0.9 * StrBottomEffDepth, 0.72 * StrFloorThick))
                    ' Only strBar1 of MyTopExtReinf enters this top depth and area; its strBar2 is
                    ' not used in the shear checks.
                    StrTopEffDepth = MyGeometry.dblFloorThick - MyGeometry.dblMudMatThick - MyConcreteCover.dblEdgeClTopOfFloor - RatingBarDiameter(MyTopExtReinf.strBar1) / 2
                    ' Example: a single 0.31 in^2 bar at 6 in gives 0.62 in^2 per foot. The
                    ' flexure area for the same layer also counted strBar2 and dblFlexEff, so the
                    ' two areas can differ.
                    StrTopSteelArea = RatingBarArea(MyTopExtReinf.strBar1) * 12 / MyTopExtReinf.dblSpa
                    ' This uses the same three-way maximum as the bottom dv, with the top depth
                    ' and the same h. Example: de 9.6875 in, As 0.62 in^2, fy 60 and f'c 4 give a
                    ' = 37.2 / 40.8 = 0.912 in. That makes de − a/2 = 9.232, 0.9 de = 8.719 and
                    ' 0.72 × 12 = 8.64, so dv = 9.232 in.
                    StrTopShearDepth = Math.Max(StrTopEffDepth - StrTopSteelArea * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Math.Max(0.9 * StrTopEffDepth, 0.72 * StrFloorThick))
                    ' Under LRFR the critical section is located with dv, under LFR with de. The
                    ' two methods can therefore read forces at different points.
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        ' Only the bottom layer's depth is passed, whichever layer later governs
                        ' the capacity. The top depths go only to GetShearCapacity.
                        StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrFloorThick, StrBottomShearDepth, "Floor - Corner - Shear"))
                    Else
                        ' Under LFR the bottom de is passed instead of dv, with the same "Floor -
                        ' Corner - Shear" label.
                        StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrFloorThick, StrBottomEffDepth, "Floor - Corner - Shear"))
                    End If
                    ' All three components are read at the same critical location. Moments decide
                    ' which steel is in tension, shear is the rated effect, and axial force feeds
                    ' the LRFR shear capacity.
                    StrDC(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(3, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDC(3, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    ' All six moment components are needed, because MuMin and MuMax are both built
                    ' from them below.
                    StrDW(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(3, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDW(3, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrEV(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(3, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEV(3, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrEH(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(3, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEH(3, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrLS(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(3, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesLS(3, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    ' Column 0 feeds only MuMin. Column 1, read on the next line, feeds only
                    ' MuMax.
                    StrLLIM(2, 0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(3, CInt(Math.Floor(StrCritLoc * 10)), 2, 0), MySecForcesLLIM(3, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 0))
                    ' Both moment envelope columns are needed here, because the sign of the
                    ' factored moment decides which steel layer the shear check uses.
                    StrLLIM(2, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(3, CInt(Math.Floor(StrCritLoc * 10)), 2, 1), MySecForcesLLIM(3, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 1))
                    ' Shear components are read at the same two rows. They set Vu and, once
                    ' factored, the numerator and denominator of this section's rating.
                    StrDC(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(3, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesDC(3, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrDW(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(3, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesDW(3, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrEV(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(3, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesEV(3, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrEH(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(3, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesEH(3, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrLS(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(3, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesLS(3, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    ' Near the exterior wall only the negative live-load shear column is read,
                    ' since this section rates negative shear.
                    StrLLIM(1, 0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(3, CInt(Math.Floor(StrCritLoc * 10)), 1, 0), MySecForcesLLIM(3, CInt(Math.Ceiling(StrCritLoc * 10)), 1, 0))
                    ' Axial components are read under both methods, but only the LRFR branch below
                    ' factors and prints them.
                    StrDC(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(3, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesDC(3, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrDW(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(3, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesDW(3, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrEV(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(3, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesEV(3, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrEH(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(3, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesEH(3, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrLS(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(3, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesLS(3, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    ' Axial live load is read from the positive envelope column only.
                    StrLLIM(0, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(3, CInt(Math.Floor(StrCritLoc * 10)), 0, 1), MySecForcesLLIM(3, CInt(Math.Ceiling(StrCritLoc * 10)), 0, 1))
                    ' The moment is factored twice, in a fixed order. This first pass favours
                    ' negative moment and gives MuMin, the most negative factored moment. The
                    ' second pass overwrites the same StrFac*(2) entries to give MuMax, so MuMin
                    ' has to be summed before the second pass runs.
                    If StrDC(2) < 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                    ' Example with DW factors of 1.50 and 0.65: a DW moment of −30 becomes −45 in
                    ' this pass and −19.5 in the next one. DW can therefore add a different amount
                    ' to MuMin than to MuMax.
                    If StrDW(2) < 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                    If StrEV(2) < 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                    ' The halved EH minimum applies to positive EH in this pass and to negative EH
                    ' in the next. The factored EH value therefore changes between MuMin and MuMax
                    ' whenever EH is nonzero.
                    If StrEH(2) < 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                    ' LS is kept only when negative in this pass and only when positive in the
                    ' next. At least one of the two sums therefore always receives 0 from LS.
                    If StrLS(2) < 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                    ' Live load uses column 0 here and column 1 in the next pass. Both sums can
                    ' therefore carry live moment when the envelope holds values of both signs at
                    ' this point.
                    If StrLLIM(2, 0) < 0 Then StrFacLLIM(2, 0) = GamLLInv * StrLLIM(2, 0) Else StrFacLLIM(2, 0) = 0
                    ' MuMin includes DW even under LFR, where its factors are 0 and it adds
                    ' nothing.
                    StrMuMin = StrFacDC(2) + StrFacDW(2) + StrFacEV(2) + StrFacEH(2) + StrFacLS(2) + StrFacLLIM(2, 0)
                    ' Second pass: positive effects take the Max factor, giving MuMax, the most
                    ' positive factored moment.
                    If StrDC(2) > 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                    ' Second pass over the same inputs. Example with DC factors of 1.25 and 0.90:
                    ' a DC moment of +200 gives +250 here but gave +180 in the first pass, so
                    ' MuMax and MuMin differ even with no live load.
                    If StrDW(2) > 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                    If StrEV(2) > 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                    If StrEH(2) > 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                    If StrLS(2) > 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                    If StrLLIM(2, 1) > 0 Then StrFacLLIM(2, 1) = GamLLInv * StrLLIM(2, 1) Else StrFacLLIM(2, 1) = 0
                    ' MuMax must stay separate from MuMin; after this line StrFac*(2) holds the
                    ' positive-favouring values.
                    StrMuMax = StrFacDC(2) + StrFacDW(2) + StrFacEV(2) + StrFacEH(2) + StrFacLS(2) + StrFacLLIM(2, 1)
                    ' Near the exterior wall the rated effect is negative shear. Negative shear
                    ' components take the Max factor, and only negative LS and live load are
                    ' counted. These StrFac*(1) values are reused unchanged in the rating factor
                    ' below.
                    If StrDC(1) < 0 Then StrFacDC(1) = GamDCMax * StrDC(1) Else StrFacDC(1) = GamDCMin * StrDC(1)
                    ' Example with DW factors of 1.50 and 0.65: a DW shear of −10 kip becomes −15,
                    ' and one of +10 becomes +6.5.
                    If StrDW(1) < 0 Then StrFacDW(1) = GamDWMax * StrDW(1) Else StrFacDW(1) = GamDWMin * StrDW(1)
                    If StrEV(1) < 0 Then StrFacEV(1) = GamEVMax * StrEV(1) Else StrFacEV(1) = GamEVMin * StrEV(1)
                    ' Positive EH shear opposes the negative shear checked here and takes the
                    ' halved minimum, so it offsets less of Vu than it would at the listed factor.
                    If StrEH(1) < 0 Then StrFacEH(1) = GamEHMax * StrEH(1) Else StrFacEH(1) = GamEHMin * StrEH(1)
                    If StrLS(1) < 0 Then StrFacLS(1) = GamLLInv * StrLS(1) Else StrFacLS(1) = 0
                    If StrLLIM(1, 0) < 0 Then StrFacLLIM(1, 0) = GamLLInv * StrLLIM(1, 0) Else StrFacLLIM(1, 0) = 0
                    ' Vu keeps its sign, which is negative here.
                    StrVu = StrFacDC(1) + StrFacDW(1) + StrFacEV(1) + StrFacEH(1) + StrFacLS(1) + StrFacLLIM(1, 0)
                    ' The factored axial force is built only under LRFR. Under LFR, StrPuMax keeps
                    ' its initial 0, because the method does not change within one call, and
                    ' GetShearCapacity receives that 0.
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        ' Axial factoring favours the positive direction here: positive DC takes
                        ' the Max factor and negative DC the Min factor, which gives the largest
                        ' factored axial force.
                        If StrDC(0) > 0 Then StrFacDC(0) = GamDCMax * StrDC(0) Else StrFacDC(0) = GamDCMin * StrDC(0)
                        If StrDW(0) > 0 Then StrFacDW(0) = GamDWMax * StrDW(0) Else StrFacDW(0) = GamDWMin * StrDW(0)
                        If StrEV(0) > 0 Then StrFacEV(0) = GamEVMax * StrEV(0) Else StrFacEV(0) = GamEVMin * StrEV(0)
                        ' Dividing the halved minimum by 0.5 restores the listed minimum. A
                        ' negative EH axial force therefore takes the full minimum factor; for
                        ' example 0.45 / 0.5 = 0.90.
                        If StrEH(0) > 0 Then StrFacEH(0) = GamEHMax * StrEH(0) Else StrFacEH(0) = GamEHMin / 0.5 * StrEH(0)
                        ' Both branches use GamLLInv, so the LS axial force keeps its sign and its
                        ' full factored value, unlike LS moment and shear, where one sign is
                        ' dropped.
                        If StrLS(0) > 0 Then StrFacLS(0) = GamLLInv * StrLS(0) Else StrFacLS(0) = GamLLInv * StrLS(0)
                        ' The live axial term, read from the positive envelope column only, is
                        ' likewise kept with its sign at GamLLInv.
                        If StrLLIM(0, 1) > 0 Then StrFacLLIM(0, 1) = GamLLInv * StrLLIM(0, 1) Else StrFacLLIM(0, 1) = GamLLInv * StrLLIM(0, 1)
                        ' Pu is the signed sum, and GetShearCapacity receives it unchanged rather
                        ' than as a magnitude.
                        StrPuMax = StrFacDC(0) + StrFacDW(0) + StrFacEV(0) + StrFacEH(0) + StrFacLS(0) + StrFacLLIM(0, 1)
                    End If
                    ' The critical location is printed once for the shear section and applies to
                    ' every moment, shear and axial value in the table below.
                    StrReport &= "---> Critical section is at " & StrCritLoc.ToString("0.000") & " point." & vbCrLf & vbCrLf
                    ' Under LRFR the table has three columns and includes DW and axial forces. The
                    ' LFR branch prints two columns and leaves DW out.
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                        StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbTab & "Shear (kip)" & vbTab & "Axial Force (kip)" & vbCrLf
                        StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbTab & vbTab & StrDC(1).ToString("0.00") & vbTab & vbTab & StrDC(0).ToString("0.00") & vbCrLf
                        StrReport &= "DW" & vbTab & vbTab & StrDW(2).ToString("0.0") & vbTab & vbTab & StrDW(1).ToString("0.00") & vbTab & vbTab & StrDW(0).ToString("0.00") & vbCrLf
                        StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbTab & vbTab & StrEV(1).ToString("0.00") & vbTab & vbTab & StrEV(0).ToString("0.00") & vbCrLf
                        StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbTab & vbTab & StrEH(1).ToString("0.00") & vbTab & vbTab & StrEH(0).ToString("0.00") & vbCrLf
                        StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbTab & vbTab & StrLS(1).ToString("0.00") & vbTab & vbTab & StrLS(0).ToString("0.00") & vbCrLf
                        ' Dashes mark cells this section never reads. No axial value is taken from
                        ' the negative envelope column.
                        StrReport &= "LL+IM (min.)" & vbTab & StrLLIM(2, 0).ToString("0.0") & vbTab & vbTab & StrLLIM(1, 0).ToString("0.00") & vbTab & vbTab & "---" & vbCrLf
                        ' Likewise, no positive-envelope shear is read near the exterior wall, so
                        ' that cell shows a dash.
                        StrReport &= "LL+IM (max.)" & vbTab & StrLLIM(2, 1).ToString("0.0") & vbTab & vbTab & "---" & vbTab & vbTab & StrLLIM(0, 1).ToString("0.00") & vbCrLf & vbCrLf
                        StrReport &= "---> Factored forces @ critical section for shear capacity calculations" & vbCrLf
                        ' Vu is printed with its sign, negative here, although its magnitude is
                        ' what the capacity call receives.
                        StrReport &= "Vu = " & StrVu.ToString("0.00") & " kip, Mu (min.) = " & StrMuMin.ToString("0.0") & " in-kip, Mu (max.) = " & StrMuMax.ToString("0.0") & " in-kip" & vbCrLf
                        ' Pu appears only under LRFR. Under LFR the 0 passed as axial force is not
                        ' printed.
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
                    ' The signs of MuMin and MuMax decide which steel layer is in flexural
                    ' tension. If both are at or above 0, only the bottom steel is checked; if
                    ' both are below 0, only the top steel. Otherwise both layers are checked and
                    ' the smaller capacity governs. A factored moment of exactly 0 counts as
                    ' bottom tension.
                    If StrMuMin >= 0 And StrMuMax >= 0 Then
                        StrReport &= "Flexural tension will occur in bottom transverse reinforcing only." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to bottom transverse reinforcing in flexural tension" & vbCrLf
                        ' Bottom-steel check: the area is reduced by the dblShearEff percent and
                        ' passed with the bottom de and dv, with MuMax as the moment. The returned
                        ' report text is appended unchanged.
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrBottomSteelArea * MyBtmCornerReinf.dblShearEff / 100, 12, StrBottomEffDepth, StrBottomShearDepth, StrPuMax, Math.Abs(StrVu), StrMuMax, "Floor")
                        StrPhiExtShear = MyShearCapacity.dblShearCap
                        ' The capacity routine's own report text goes between this heading and the
                        ' controlling-capacity line. Any format change made there therefore shows
                        ' up in the middle of this block.
                        StrReport &= MyShearCapacity.strReport
                    ElseIf StrMuMin < 0 And StrMuMax < 0 Then
                        ' Example: MuMin −120 in-kip and MuMax −15 in-kip are both negative, so
                        ' only the top steel is checked, with Mu = 120.
                        StrReport &= "Flexural tension will occur in top transverse reinforcing only." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to top transverse reinforcing in flexural tension" & vbCrLf
                        ' Top-steel check: the top area is reduced by the top layer's dblShearEff
                        ' percent and passed with the top de and dv, with the magnitude of MuMin
                        ' as the moment.
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrTopSteelArea * MyTopExtReinf.dblShearEff / 100, 12, StrTopEffDepth, StrTopShearDepth, StrPuMax, Math.Abs(StrVu), Math.Abs(StrMuMin), "Floor")
                        StrPhiExtShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                    Else
                        ' Example: MuMin −120 in-kip and MuMax +60 in-kip have different signs, so
                        ' both layers are checked: the bottom with Mu 60 and the top with Mu 120.
                        StrReport &= "Flexural tension will occur in both top and bottom transverse reinforcing." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to bottom transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrBottomSteelArea * MyBtmCornerReinf.dblShearEff / 100, 12, StrBottomEffDepth, StrBottomShearDepth, StrPuMax, Math.Abs(StrVu), StrMuMax, "Floor")
                        StrPhiExtShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                        StrReport &= "---> Shear capacity related to top transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrTopSteelArea * MyTopExtReinf.dblShearEff / 100, 12, StrTopEffDepth, StrTopShearDepth, StrPuMax, Math.Abs(StrVu), Math.Abs(StrMuMin), "Floor")
                        ' The top-steel report is appended before the minimum is taken, so both
                        ' capacity reports appear in full even when only one of them governs.
                        StrReport &= MyShearCapacity.strReport
                        ' StrPhiExtShear still holds the bottom-steel capacity from the call
                        ' above; the lower of the two governs.
                        StrPhiExtShear = Math.Min(StrPhiExtShear, MyShearCapacity.dblShearCap)
                    End If
                    StrReport &= "---> Controlling shear capacity" & vbCrLf
                    ' The PhiVn printed here is the value entered in both formulas below, before
                    ' any condition and system scaling.
                    StrReport &= "PhiVn = " & StrPhiExtShear.ToString("0.00") & " kip" & vbCrLf & vbCrLf
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        ' The factored shear effects here are negative. The rating adds them to
                        ' the capacity and negates the transient sum, as for top-steel flexure.
                        ' Example: 0.85 × 20 + (−8) = 9 kip, and a transient of −4.5 kip gives
                        ' RFInv = 2.00.
                        RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiExtShear + StrFacDC(1) + StrFacDW(1) + StrFacEH(1) + StrFacEV(1)) / (-1 * StrFacLLIM(1, 0) + -1 * StrFacLS(1))
                        RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiExtShear + StrFacDC(1) + StrFacDW(1) + StrFacEH(1) + StrFacEV(1)) / (-1 * StrFacLLIM(1, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(1) * GamLLOpr / GamLLInv)
                    Else
                        ' LFR shear: unscaled capacity and no DW, with the same sign handling as
                        ' under LRFR.
                        RFInv = (StrPhiExtShear + StrFacDC(1) + StrFacEH(1) + StrFacEV(1)) / (-1 * StrFacLLIM(1, 0) + -1 * StrFacLS(1))
                        ' Example: PhiVn 20 kip, factored DC shear −8, LL+IM −4.5 and LS 0, with
                        ' GamLLInv 2.6 and GamLLOpr 1.95. That gives RFInv = 12 / 4.5 = 2.67 and
                        ' RFOpr = 12 / 3.375 = 3.56.
                        RFOpr = (StrPhiExtShear + StrFacDC(1) + StrFacEH(1) + StrFacEV(1)) / (-1 * StrFacLLIM(1, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(1) * GamLLOpr / GamLLInv)
                    End If
                    StrReport &= "---> Rating factors" & vbCrLf
                    If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                        StrReport &= MyVehicle.strVehicleType & " Factor = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                    Else
                        StrReport &= "Inventory = " & RFInv.ToString("0.00") & vbCrLf
                        StrReport &= "Operating = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                    End If
                    ' Row 2 is shear near the exterior wall for one cell; the one-cell case writes
                    ' rows 0 to 2 only.
                    MyVehicle.dblFloorRating(2, 0) = RFInv
                    MyVehicle.dblFloorRating(2, 1) = RFOpr
                    ' Shear can lower the governing factor below the flexure values only through
                    ' this comparison.
                    If RFInv < MyRating.dblInvRF Then
                        MyRating.dblInvRF = RFInv
                        MyRating.strInvLocation = "Floor - Shear near Exterior Wall"
                    End If
                    If RFOpr < MyRating.dblOpRF Then
                        MyRating.dblOpRF = RFOpr
                        MyRating.strOpLocation = "Floor - Shear near Exterior Wall"
                    End If
                End If

            ' Two cells: every force comes from member 5. Sections and rows are: bottom steel at
            ' the exterior wall (0), top steel (1), bottom steel under the interior wall (2),
            ' shear near the exterior wall (3), and shear near the interior wall (4).
            Case 2

                '---------- Bottom reinforcing at exterior wall ----------
                If Not MyCulvOptions.bIsWallHinged Then
                    ' Same hinge rule as for one cell. The interior-wall flexure section below
                    ' calls FindCritPt with StrFloorThick before any shear block runs, so it must
                    ' be set in both branches.
                    StrFloorThick = MyGeometry.dblFloorThick - MyGeometry.dblMudMatThick
                    ' The two-cell exterior-wall flexure repeats the one-cell steps. Only the
                    ' member index of the force tables changes, from 3 to 5.
                    StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrFloorThick, 0, "Floor - Corner - Flexure"))
                    StrBottomSteelArea = MyBtmCornerReinf.dblFlexEff / 100 * (RatingBarArea(MyBtmCornerReinf.strBar1) + RatingBarArea(MyBtmCornerReinf.strBar2)) * 12 / MyBtmCornerReinf.dblSpa
                    StrBottomEffDepth = MyGeometry.dblFloorThick - MyConcreteCover.dblEdgeClBottomOfFloor - Math.Max(RatingBarDiameter(MyBtmCornerReinf.strBar1), RatingBarDiameter(MyBtmCornerReinf.strBar2)) / 2
                    StrPhiCornerMoment = ConcreteDesign.GetMomentCapacity(StrBottomSteelArea, StrBottomEffDepth, 12, MyResistFactors, MyMaterials)
                    ' Every lookup in the two-cell case uses member 5. The tenth-point rows and
                    ' sign rules are the same as for one cell.
                    StrDC(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(5, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDC(5, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrDW(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(5, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDW(5, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrEV(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(5, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEV(5, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrEH(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(5, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEH(5, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrLS(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(5, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesLS(5, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrLLIM(2, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(5, CInt(Math.Floor(StrCritLoc * 10)), 2, 1), MySecForcesLLIM(5, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 1))
                    If StrDC(2) > 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                    If StrDW(2) > 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                    If StrEV(2) > 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                    If StrEH(2) > 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                    If StrLS(2) > 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                    If StrLLIM(2, 1) > 0 Then StrFacLLIM(2, 1) = GamLLInv * StrLLIM(2, 1) Else StrFacLLIM(2, 1) = 0
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiCornerMoment - StrFacDC(2) - StrFacDW(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) + StrFacLS(2))
                        RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiCornerMoment - StrFacDC(2) - StrFacDW(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) * GamLLOpr / GamLLInv + StrFacLS(2) * GamLLOpr / GamLLInv)
                    Else
                        RFInv = (StrPhiCornerMoment - StrFacDC(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) + StrFacLS(2))
                        RFOpr = (StrPhiCornerMoment - StrFacDC(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) * GamLLOpr / GamLLInv + StrFacLS(2) * GamLLOpr / GamLLInv)
                    End If
                    StrReport = "*** Floor - Rating for Bottom Transverse Reinforcing at Exterior Wall ***" & vbCrLf & vbCrLf
                    StrReport &= "---> Critical section is at " & StrCritLoc.ToString("0.000") & " point." & vbCrLf
                    If MyBtmCornerReinf.strBar2 <> "0" Then
                        If MyBtmCornerReinf.strBar1 = MyBtmCornerReinf.strBar2 Then
                            StrReport &= "Provided reinforcing is #" & MyBtmCornerReinf.strBar1 & " @ " & (MyBtmCornerReinf.dblSpa / 2).ToString("0.0") & " in, " & MyBtmCornerReinf.dblFlexEff & "% effective" & vbCrLf
                        Else
                            StrReport &= "Provided reinforcing is #" & MyBtmCornerReinf.strBar1 & " & #" & MyBtmCornerReinf.strBar2 & " @ " & MyBtmCornerReinf.dblSpa.ToString("0.0") & " in, " & MyBtmCornerReinf.dblFlexEff & "% effective" & vbCrLf
                        End If
                    Else
                        StrReport &= "Provided reinforcing is #" & MyBtmCornerReinf.strBar1 & " @ " & MyBtmCornerReinf.dblSpa.ToString("0.0") & " in, " & MyBtmCornerReinf.dblFlexEff & "% effective" & vbCrLf
                    End If
                    StrReport &= "As Provided = " & StrBottomSteelArea.ToString("0.000") & " in^2, de = " & StrBottomEffDepth.ToString("0.00") & " in, PhiMn = " & StrPhiCornerMoment.ToString("0.0") & " in-kip" & vbCrLf & vbCrLf
                    StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                    StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbCrLf
                    StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbCrLf
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        StrReport &= "DW" & vbTab & vbTab & StrDW(2).ToString("0.0") & vbCrLf
                    End If
                    StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbCrLf
                    StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbCrLf
                    StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbCrLf
                    StrReport &= "LL+IM (min.)" & vbTab & StrLLIM(2, 1).ToString("0.0") & vbCrLf & vbCrLf
                    StrReport &= "---> Rating factors" & vbCrLf
                    If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                        StrReport &= MyVehicle.strVehicleType & " Factor = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                    Else
                        StrReport &= "Inventory = " & RFInv.ToString("0.00") & vbCrLf
                        StrReport &= "Operating = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                    End If
                    ' Row 0 is bottom corner flexure; it is not written when the walls are hinged.
                    MyVehicle.dblFloorRating(0, 0) = RFInv
                    MyVehicle.dblFloorRating(0, 1) = RFOpr
                    ' Assigned outright to seed the running minimum, as in the one-cell case.
                    MyRating.dblInvRF = RFInv
                    MyRating.strInvLocation = "Floor - Flexure near Exterior Wall"
                    MyRating.dblOpRF = RFOpr
                    MyRating.strOpLocation = "Floor - Flexure near Exterior Wall"
                Else
                    StrFloorThick = MyGeometry.dblFloorThick - MyGeometry.dblMudMatThick
                    StrReport = "*** Floor - Rating for Bottom Transverse Reinforcing at Exterior Wall ***" & vbCrLf & vbCrLf
                    StrReport &= "---> Load rating at this location is not applicable when a hinge exists at" & vbCrLf & "the bottom of each wall." & vbCrLf & vbCrLf
                    ' The same large seed as for one cell; the top-steel section below replaces it
                    ' with a real factor.
                    MyRating.dblInvRF = 9999999
                    MyRating.strInvLocation = "Floor - Flexure near Exterior Wall"
                    MyRating.dblOpRF = 9999999
                    MyRating.strOpLocation = "Floor - Flexure near Exterior Wall"
                End If

                '---------- Top reinforcing ----------
                StrTopSteelArea = MyTopExtReinf.dblFlexEff / 100 * (RatingBarArea(MyTopExtReinf.strBar1) + RatingBarArea(MyTopExtReinf.strBar2)) * 12 / MyTopExtReinf.dblSpa
                ' Same top-steel depth as for one cell: the mud mat is removed before subtracting
                ' top cover and half the larger bar.
                StrTopEffDepth = MyGeometry.dblFloorThick - MyGeometry.dblMudMatThick - MyConcreteCover.dblEdgeClTopOfFloor - Math.Max(RatingBarDiameter(MyTopExtReinf.strBar1), RatingBarDiameter(MyTopExtReinf.strBar2)) / 2
                ' The two-cell top capacity reads only MyTopExtReinf. MyTopIntReinf is read only
                ' by the three-cell case, so in a two-cell run its contents do not matter.
                StrPhiTopExtMoment = ConcreteDesign.GetMomentCapacity(StrTopSteelArea, StrTopEffDepth, 12, MyResistFactors, MyMaterials)
                ' Top flexure for two cells is read at tenth point 4 of member 5, not 5; the
                ' location text below calls it "near Midspan". There is no interpolation and no
                ' critical-location search.
                StrDC(2) = MySectionForces.dblSecForcesDC(5, 4, 2)
                StrDW(2) = MySectionForces.dblSecForcesDW(5, 4, 2)
                StrEV(2) = MySectionForces.dblSecForcesEV(5, 4, 2)
                StrEH(2) = MySectionForces.dblSecForcesEH(5, 4, 2)
                StrLS(2) = MySectionForces.dblSecForcesLS(5, 4, 2)
                ' As in the one-cell top section, only the negative column is read. The StrLLIM(2,
                ' 1) value left by the exterior-wall section is not used.
                StrLLIM(2, 0) = MySecForcesLLIM(5, 4, 2, 0)
                ' Negative moment governs the top steel, so negative effects take the Max factor
                ' and only negative LS and live load are counted.
                If StrDC(2) < 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                If StrDW(2) < 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                If StrEV(2) < 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                If StrEH(2) < 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                If StrLS(2) < 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                If StrLLIM(2, 0) < 0 Then StrFacLLIM(2, 0) = GamLLInv * StrLLIM(2, 0) Else StrFacLLIM(2, 0) = 0
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    ' This is the same negative-moment formula as for one cell, now fed with the
                    ' fixed-point forces of member 5.
                    RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiTopExtMoment + StrFacDC(2) + StrFacDW(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) + -1 * StrFacLS(2))
                    RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiTopExtMoment + StrFacDC(2) + StrFacDW(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(2) * GamLLOpr / GamLLInv)
                Else
                    RFInv = (StrPhiTopExtMoment + StrFacDC(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) + -1 * StrFacLS(2))
                    RFOpr = (StrPhiTopExtMoment + StrFacDC(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(2) * GamLLOpr / GamLLInv)
                End If
                ' Appended after the exterior-wall block. The two-cell heading has no span
                ' qualifier, because there is only one top-steel section.
                StrReport &= "*** Floor - Rating for Top Transverse Reinforcing ***" & vbCrLf & vbCrLf
                If MyTopExtReinf.strBar2 <> "0" Then
                    If MyTopExtReinf.strBar1 = MyTopExtReinf.strBar2 Then
                        StrReport &= "Provided reinforcing is #" & MyTopExtReinf.strBar1 & " @ " & (MyTopExtReinf.dblSpa / 2).ToString("0.0") & " in, " & MyTopExtReinf.dblFlexEff & "% effective" & vbCrLf
                    Else
                        StrReport &= "Provided reinforcing is #" & MyTopExtReinf.strBar1 & " & #" & MyTopExtReinf.strBar2 & " @ " & MyTopExtReinf.dblSpa.ToString("0.0") & " in, " & MyTopExtReinf.dblFlexEff & "% effective" & vbCrLf
                    End If
                Else
                    StrReport &= "Provided reinforcing is #" & MyTopExtReinf.strBar1 & " @ " & MyTopExtReinf.dblSpa.ToString("0.0") & " in, " & MyTopExtReinf.dblFlexEff & "% effective" & vbCrLf
                End If
                StrReport &= "As Provided = " & StrTopSteelArea.ToString("0.000") & " in^2, de = " & StrTopEffDepth.ToString("0.00") & " in, PhiMn = " & StrPhiTopExtMoment.ToString("0.0") & " in-kip" & vbCrLf & vbCrLf
                StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbCrLf
                StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbCrLf
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    StrReport &= "DW" & vbTab & vbTab & StrDW(2).ToString("0.0") & vbCrLf
                End If
                StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbCrLf
                StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbCrLf
                StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbCrLf
                StrReport &= "LL+IM (max.)" & vbTab & StrLLIM(2, 0).ToString("0.0") & vbCrLf & vbCrLf
                StrReport &= "---> Rating factors" & vbCrLf
                If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                    StrReport &= MyVehicle.strVehicleType & " Factor = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                Else
                    StrReport &= "Inventory = " & RFInv.ToString("0.00") & vbCrLf
                    StrReport &= "Operating = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                End If
                ' Row 1 is top-steel flexure for two cells.
                MyVehicle.dblFloorRating(1, 0) = RFInv
                MyVehicle.dblFloorRating(1, 1) = RFOpr
                ' Compared, not assigned, so the lower of this and the exterior-wall rating is
                ' kept.
                If RFInv < MyRating.dblInvRF Then
                    MyRating.dblInvRF = RFInv
                    MyRating.strInvLocation = "Floor - Flexure near Midspan"
                End If
                If RFOpr < MyRating.dblOpRF Then
                    MyRating.dblOpRF = RFOpr
                    MyRating.strOpLocation = "Floor - Flexure near Midspan"
                End If

                '---------- Bottom reinforcing under interior wall ----------
                StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrFloorThick, 0, "Floor - Lt Int Wall - Flexure"))
                ' Bottom steel under the interior wall uses MyBtmLtWallReinf and the "Lt Int Wall"
                ' critical location on member 5. StrFloorThick carries over from the exterior-wall
                ' section above.
                StrBottomSteelArea = MyBtmLtWallReinf.dblFlexEff / 100 * (RatingBarArea(MyBtmLtWallReinf.strBar1) + RatingBarArea(MyBtmLtWallReinf.strBar2)) * 12 / MyBtmLtWallReinf.dblSpa
                ' Same depth rule as at the corner, using the larger MyBtmLtWallReinf bar.
                ' Example: a 14 in floor, 2 in cover and a 0.875 in bar give 14 − 2 − 0.4375 =
                ' 11.5625 in.
                StrBottomEffDepth = MyGeometry.dblFloorThick - MyConcreteCover.dblEdgeClBottomOfFloor - Math.Max(RatingBarDiameter(MyBtmLtWallReinf.strBar1), RatingBarDiameter(MyBtmLtWallReinf.strBar2)) / 2
                ' Bottom-steel capacity under the interior wall, per 12-inch strip. It is rated
                ' under the same positive-moment rules as at the exterior wall.
                StrPhiIntWallMoment = ConcreteDesign.GetMomentCapacity(StrBottomSteelArea, StrBottomEffDepth, 12, MyResistFactors, MyMaterials)
                ' Interpolated between the bracketing tenth-point rows of member 5, with the same
                ' row-range requirement as the exterior wall.
                StrDC(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(5, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDC(5, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrDW(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(5, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDW(5, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrEV(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(5, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEV(5, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrEH(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(5, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEH(5, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrLS(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(5, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesLS(5, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                ' Only positive live moment, from column 1, enters the interior-wall flexure
                ' rating.
                StrLLIM(2, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(5, CInt(Math.Floor(StrCritLoc * 10)), 2, 1), MySecForcesLLIM(5, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 1))
                ' Same positive-moment factoring as at the exterior wall: positive effects take
                ' Max, and only positive LS and live load are counted.
                If StrDC(2) > 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                If StrDW(2) > 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                If StrEV(2) > 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                If StrEH(2) > 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                If StrLS(2) > 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                If StrLLIM(2, 1) > 0 Then StrFacLLIM(2, 1) = GamLLInv * StrLLIM(2, 1) Else StrFacLLIM(2, 1) = 0
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    ' Same positive-moment rating factor as at the exterior wall, with the
                    ' interior-wall capacity in place of the corner capacity.
                    RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiIntWallMoment - StrFacDC(2) - StrFacDW(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) + StrFacLS(2))
                    RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiIntWallMoment - StrFacDC(2) - StrFacDW(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) * GamLLOpr / GamLLInv + StrFacLS(2) * GamLLOpr / GamLLInv)
                Else
                    ' Example: PhiMn 1500 in-kip, factored permanent moments of 900 and LL+IM of
                    ' 250, with GamLLInv 2.6 and GamLLOpr 1.95. That gives RFInv = 600 / 250 =
                    ' 2.40 and RFOpr = 600 / 187.5 = 3.20.
                    RFInv = (StrPhiIntWallMoment - StrFacDC(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) + StrFacLS(2))
                    RFOpr = (StrPhiIntWallMoment - StrFacDC(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) * GamLLOpr / GamLLInv + StrFacLS(2) * GamLLOpr / GamLLInv)
                End If
                ' Unlike the top-steel section, this report block prints the critical location.
                StrReport &= "*** Floor - Rating for Bottom Transverse Reinforcing Under Interior Wall ***" & vbCrLf & vbCrLf
                StrReport &= "---> Critical section is at " & StrCritLoc.ToString("0.000") & " point." & vbCrLf
                If MyBtmLtWallReinf.strBar2 <> "0" Then
                    If MyBtmLtWallReinf.strBar1 = MyBtmLtWallReinf.strBar2 Then
                        StrReport &= "Provided reinforcing is #" & MyBtmLtWallReinf.strBar1 & " @ " & (MyBtmLtWallReinf.dblSpa / 2).ToString("0.0") & " in, " & MyBtmLtWallReinf.dblFlexEff & "% effective" & vbCrLf
                    Else
                        StrReport &= "Provided reinforcing is #" & MyBtmLtWallReinf.strBar1 & " & #" & MyBtmLtWallReinf.strBar2 & " @ " & MyBtmLtWallReinf.dblSpa.ToString("0.0") & " in, " & MyBtmLtWallReinf.dblFlexEff & "% effective" & vbCrLf
                    End If
                Else
                    StrReport &= "Provided reinforcing is #" & MyBtmLtWallReinf.strBar1 & " @ " & MyBtmLtWallReinf.dblSpa.ToString("0.0") & " in, " & MyBtmLtWallReinf.dblFlexEff & "% effective" & vbCrLf
                End If
                ' The PhiMn printed here is StrPhiIntWallMoment, the interior-wall capacity, not
                ' the corner capacity printed in the first block.
                StrReport &= "As Provided = " & StrBottomSteelArea.ToString("0.000") & " in^2, de = " & StrBottomEffDepth.ToString("0.00") & " in, PhiMn = " & StrPhiIntWallMoment.ToString("0.0") & " in-kip" & vbCrLf & vbCrLf
                StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbCrLf
                StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbCrLf
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    StrReport &= "DW" & vbTab & vbTab & StrDW(2).ToString("0.0") & vbCrLf
                End If
                StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbCrLf
                StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbCrLf
                StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbCrLf
                StrReport &= "LL+IM (min.)" & vbTab & StrLLIM(2, 1).ToString("0.0") & vbCrLf & vbCrLf
                StrReport &= "---> Rating factors" & vbCrLf
                If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                    StrReport &= MyVehicle.strVehicleType & " Factor = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                Else
                    StrReport &= "Inventory = " & RFInv.ToString("0.00") & vbCrLf
                    StrReport &= "Operating = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                End If
                ' Row 2 is bottom flexure under the interior wall for two cells.
                MyVehicle.dblFloorRating(2, 0) = RFInv
                MyVehicle.dblFloorRating(2, 1) = RFOpr
                If RFInv < MyRating.dblInvRF Then
                    MyRating.dblInvRF = RFInv
                    MyRating.strInvLocation = "Floor - Flexure near Interior Wall"
                End If
                If RFOpr < MyRating.dblOpRF Then
                    MyRating.dblOpRF = RFOpr
                    MyRating.strOpLocation = "Floor - Flexure near Interior Wall"
                End If

                '---------- Shear near exterior wall ----------
                If Not MyCulvOptions.bIsShearCapacityExcluded Then
                    ' Shear near the exterior wall for two cells mirrors the one-cell section on
                    ' member 5 and writes row 3. When shear is excluded it is skipped and the row
                    ' is left unwritten.
                    StrReport &= "*** Floor - Rating for Shear Capacity of Floor Near Exterior Wall ***" & vbCrLf & vbCrLf
                    ' Area and depth come from the corner bars again, overwriting the
                    ' interior-wall flexure values.
                    StrBottomEffDepth = MyGeometry.dblFloorThick - MyConcreteCover.dblEdgeClBottomOfFloor - Math.Max(RatingBarDiameter(MyBtmCornerReinf.strBar1), RatingBarDiameter(MyBtmCornerReinf.strBar2)) / 2
                    StrBottomSteelArea = (RatingBarArea(MyBtmCornerReinf.strBar1) + RatingBarArea(MyBtmCornerReinf.strBar2)) * 12 / MyBtmCornerReinf.dblSpa
                    StrBottomShearDepth = Math.Max(StrBottomEffDepth - StrBottomSteelArea * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Math.Max(0.9 * StrBottomEffDepth, 0.72 * StrFloorThick))
                    StrTopEffDepth = MyGeometry.dblFloorThick - MyGeometry.dblMudMatThick - MyConcreteCover.dblEdgeClTopOfFloor - RatingBarDiameter(MyTopExtReinf.strBar1) / 2
                    StrTopSteelArea = RatingBarArea(MyTopExtReinf.strBar1) * 12 / MyTopExtReinf.dblSpa
                    StrTopShearDepth = Math.Max(StrTopEffDepth - StrTopSteelArea * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Math.Max(0.9 * StrTopEffDepth, 0.72 * StrFloorThick))
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        ' LRFR locates the critical section with dv, LFR with de, as for one cell.
                        StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrFloorThick, StrBottomShearDepth, "Floor - Corner - Shear"))
                    Else
                        StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrFloorThick, StrBottomEffDepth, "Floor - Corner - Shear"))
                    End If
                    ' All components are interpolated at one critical location on member 5.
                    StrDC(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(5, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDC(5, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrDW(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(5, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDW(5, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrEV(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(5, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEV(5, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrEH(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(5, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEH(5, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrLS(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(5, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesLS(5, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrLLIM(2, 0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(5, CInt(Math.Floor(StrCritLoc * 10)), 2, 0), MySecForcesLLIM(5, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 0))
                    StrLLIM(2, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(5, CInt(Math.Floor(StrCritLoc * 10)), 2, 1), MySecForcesLLIM(5, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 1))
                    StrDC(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(5, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesDC(5, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrDW(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(5, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesDW(5, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrEV(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(5, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesEV(5, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrEH(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(5, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesEH(5, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrLS(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(5, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesLS(5, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrLLIM(1, 0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(5, CInt(Math.Floor(StrCritLoc * 10)), 1, 0), MySecForcesLLIM(5, CInt(Math.Ceiling(StrCritLoc * 10)), 1, 0))
                    StrDC(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(5, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesDC(5, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrDW(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(5, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesDW(5, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrEV(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(5, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesEV(5, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrEH(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(5, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesEH(5, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrLS(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(5, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesLS(5, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrLLIM(0, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(5, CInt(Math.Floor(StrCritLoc * 10)), 0, 1), MySecForcesLLIM(5, CInt(Math.Ceiling(StrCritLoc * 10)), 0, 1))
                    ' MuMin is summed first, then MuMax; the second pass overwrites StrFac*(2).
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
                    ' Example: factored DC +150, DW 0, EV +40, EH −20 × 0.45 = −9, LS 0 and LL+IM
                    ' +60 give MuMax = 241 in-kip. With a negative MuMin at the same point, both
                    ' layers would then be checked.
                    StrMuMax = StrFacDC(2) + StrFacDW(2) + StrFacEV(2) + StrFacEH(2) + StrFacLS(2) + StrFacLLIM(2, 1)
                    ' Negative shear is rated near the exterior wall, so negative components take
                    ' the Max factor.
                    If StrDC(1) < 0 Then StrFacDC(1) = GamDCMax * StrDC(1) Else StrFacDC(1) = GamDCMin * StrDC(1)
                    If StrDW(1) < 0 Then StrFacDW(1) = GamDWMax * StrDW(1) Else StrFacDW(1) = GamDWMin * StrDW(1)
                    If StrEV(1) < 0 Then StrFacEV(1) = GamEVMax * StrEV(1) Else StrFacEV(1) = GamEVMin * StrEV(1)
                    If StrEH(1) < 0 Then StrFacEH(1) = GamEHMax * StrEH(1) Else StrFacEH(1) = GamEHMin * StrEH(1)
                    If StrLS(1) < 0 Then StrFacLS(1) = GamLLInv * StrLS(1) Else StrFacLS(1) = 0
                    If StrLLIM(1, 0) < 0 Then StrFacLLIM(1, 0) = GamLLInv * StrLLIM(1, 0) Else StrFacLLIM(1, 0) = 0
                    ' Example: DC −6 × 1.25 = −7.5, EV −2 × 1.30 = −2.6, EH +3 × 0.45 = +1.35, LS
                    ' 0 and LL+IM −4 × 1.75 = −7 give Vu = −15.75 kip. Its magnitude, 15.75, is
                    ' what the capacity calls receive.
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
                        ' The tension-steel choice and the arguments follow the one-cell
                        ' exterior-wall section.
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrBottomSteelArea * MyBtmCornerReinf.dblShearEff / 100, 12, StrBottomEffDepth, StrBottomShearDepth, StrPuMax, Math.Abs(StrVu), StrMuMax, "Floor")
                        StrPhiExtShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                    ElseIf StrMuMin < 0 And StrMuMax < 0 Then
                        StrReport &= "Flexural tension will occur in top transverse reinforcing only." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to top transverse reinforcing in flexural tension" & vbCrLf
                        ' The top area here is the strBar1-only area, reduced by
                        ' MyTopExtReinf.dblShearEff.
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrTopSteelArea * MyTopExtReinf.dblShearEff / 100, 12, StrTopEffDepth, StrTopShearDepth, StrPuMax, Math.Abs(StrVu), Math.Abs(StrMuMin), "Floor")
                        StrPhiExtShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                    Else
                        StrReport &= "Flexural tension will occur in both top and bottom transverse reinforcing." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to bottom transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrBottomSteelArea * MyBtmCornerReinf.dblShearEff / 100, 12, StrBottomEffDepth, StrBottomShearDepth, StrPuMax, Math.Abs(StrVu), StrMuMax, "Floor")
                        StrPhiExtShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                        StrReport &= "---> Shear capacity related to top transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrTopSteelArea * MyTopExtReinf.dblShearEff / 100, 12, StrTopEffDepth, StrTopShearDepth, StrPuMax, Math.Abs(StrVu), Math.Abs(StrMuMin), "Floor")
                        StrReport &= MyShearCapacity.strReport
                        ' Example: a bottom-steel capacity of 24.1 kip and a top-steel capacity of
                        ' 19.8 kip give a controlling PhiVn of 19.8 kip.
                        StrPhiExtShear = Math.Min(StrPhiExtShear, MyShearCapacity.dblShearCap)
                    End If
                    StrReport &= "---> Controlling shear capacity" & vbCrLf
                    StrReport &= "PhiVn = " & StrPhiExtShear.ToString("0.00") & " kip" & vbCrLf & vbCrLf
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        ' Negative shear rating with the sign flipped, as for one cell.
                        RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiExtShear + StrFacDC(1) + StrFacDW(1) + StrFacEH(1) + StrFacEV(1)) / (-1 * StrFacLLIM(1, 0) + -1 * StrFacLS(1))
                        RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiExtShear + StrFacDC(1) + StrFacDW(1) + StrFacEH(1) + StrFacEV(1)) / (-1 * StrFacLLIM(1, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(1) * GamLLOpr / GamLLInv)
                    Else
                        RFInv = (StrPhiExtShear + StrFacDC(1) + StrFacEH(1) + StrFacEV(1)) / (-1 * StrFacLLIM(1, 0) + -1 * StrFacLS(1))
                        RFOpr = (StrPhiExtShear + StrFacDC(1) + StrFacEH(1) + StrFacEV(1)) / (-1 * StrFacLLIM(1, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(1) * GamLLOpr / GamLLInv)
                    End If
                    StrReport &= "---> Rating factors" & vbCrLf
                    If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                        StrReport &= MyVehicle.strVehicleType & " Factor = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                    Else
                        StrReport &= "Inventory = " & RFInv.ToString("0.00") & vbCrLf
                        StrReport &= "Operating = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                    End If
                    ' Row 3 is shear near the exterior wall for two cells.
                    MyVehicle.dblFloorRating(3, 0) = RFInv
                    MyVehicle.dblFloorRating(3, 1) = RFOpr
                    If RFInv < MyRating.dblInvRF Then
                        MyRating.dblInvRF = RFInv
                        MyRating.strInvLocation = "Floor - Shear near Exterior Wall"
                    End If
                    If RFOpr < MyRating.dblOpRF Then
                        MyRating.dblOpRF = RFOpr
                        MyRating.strOpLocation = "Floor - Shear near Exterior Wall"
                    End If
                End If

                '---------- Shear near interior wall ----------
                If Not MyCulvOptions.bIsShearCapacityExcluded Then
                    ' Shear near the interior wall rates positive shear, unlike the exterior wall.
                    ' The live shear comes from column 1 of the envelope and the factors favour
                    ' positive values. Row 4 is written unless shear is excluded.
                    StrReport &= "*** Floor - Rating for Shear Capacity of Floor Near Interior Wall ***" & vbCrLf & vbCrLf
                    ' Depth and area come from MyBtmLtWallReinf; the top steel is again strBar1 of
                    ' MyTopExtReinf.
                    StrBottomEffDepth = MyGeometry.dblFloorThick - MyConcreteCover.dblEdgeClBottomOfFloor - Math.Max(RatingBarDiameter(MyBtmLtWallReinf.strBar1), RatingBarDiameter(MyBtmLtWallReinf.strBar2)) / 2
                    ' Example: two 0.31 in^2 bars at 10 in give 0.62 × 12 / 10 = 0.744 in^2 per
                    ' foot, unreduced.
                    StrBottomSteelArea = (RatingBarArea(MyBtmLtWallReinf.strBar1) + RatingBarArea(MyBtmLtWallReinf.strBar2)) * 12 / MyBtmLtWallReinf.dblSpa
                    ' This is dv for the left-wall bars. Under LRFR it is also the depth that
                    ' places this section's critical point.
                    StrBottomShearDepth = Math.Max(StrBottomEffDepth - StrBottomSteelArea * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Math.Max(0.9 * StrBottomEffDepth, 0.72 * StrFloorThick))
                    StrTopEffDepth = MyGeometry.dblFloorThick - MyGeometry.dblMudMatThick - MyConcreteCover.dblEdgeClTopOfFloor - RatingBarDiameter(MyTopExtReinf.strBar1) / 2
                    StrTopSteelArea = RatingBarArea(MyTopExtReinf.strBar1) * 12 / MyTopExtReinf.dblSpa
                    StrTopShearDepth = Math.Max(StrTopEffDepth - StrTopSteelArea * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Math.Max(0.9 * StrTopEffDepth, 0.72 * StrFloorThick))
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        ' The critical section is measured from the left interior wall, with dv
                        ' under LRFR and de under LFR.
                        StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrFloorThick, StrBottomShearDepth, "Floor - Lt Int Wall - Shear"))
                    Else
                        StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrFloorThick, StrBottomEffDepth, "Floor - Lt Int Wall - Shear"))
                    End If
                    StrDC(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(5, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDC(5, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrDW(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(5, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDW(5, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrEV(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(5, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEV(5, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrEH(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(5, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEH(5, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrLS(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(5, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesLS(5, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrLLIM(2, 0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(5, CInt(Math.Floor(StrCritLoc * 10)), 2, 0), MySecForcesLLIM(5, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 0))
                    StrLLIM(2, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(5, CInt(Math.Floor(StrCritLoc * 10)), 2, 1), MySecForcesLLIM(5, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 1))
                    StrDC(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(5, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesDC(5, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrDW(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(5, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesDW(5, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrEV(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(5, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesEV(5, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrEH(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(5, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesEH(5, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrLS(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(5, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesLS(5, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    ' The live shear here comes from the positive envelope column.
                    StrLLIM(1, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(5, CInt(Math.Floor(StrCritLoc * 10)), 1, 1), MySecForcesLLIM(5, CInt(Math.Ceiling(StrCritLoc * 10)), 1, 1))
                    ' The axial force again comes from member 5 at this location, and only the
                    ' LRFR branch below factors it.
                    StrDC(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(5, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesDC(5, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrDW(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(5, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesDW(5, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrEV(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(5, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesEV(5, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrEH(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(5, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesEH(5, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrLS(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(5, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesLS(5, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrLLIM(0, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(5, CInt(Math.Floor(StrCritLoc * 10)), 0, 1), MySecForcesLLIM(5, CInt(Math.Ceiling(StrCritLoc * 10)), 0, 1))
                    ' Moment factoring for MuMin and MuMax is the same as at the exterior wall, in
                    ' the same order.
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
                    ' Positive shear governs here. Positive components take the Max factor and
                    ' only positive LS and live load are counted, so Vu comes out positive.
                    If StrDC(1) > 0 Then StrFacDC(1) = GamDCMax * StrDC(1) Else StrFacDC(1) = GamDCMin * StrDC(1)
                    ' Example with DW factors of 1.50 and 0.65: a DW shear of +10 kip becomes +15,
                    ' and one of −10 becomes −6.5. The positive direction now receives the larger
                    ' factor.
                    If StrDW(1) > 0 Then StrFacDW(1) = GamDWMax * StrDW(1) Else StrFacDW(1) = GamDWMin * StrDW(1)
                    If StrEV(1) > 0 Then StrFacEV(1) = GamEVMax * StrEV(1) Else StrFacEV(1) = GamEVMin * StrEV(1)
                    ' A negative EH shear works against the positive shear checked here, so it
                    ' takes the halved minimum factor.
                    If StrEH(1) > 0 Then StrFacEH(1) = GamEHMax * StrEH(1) Else StrFacEH(1) = GamEHMin * StrEH(1)
                    If StrLS(1) > 0 Then StrFacLS(1) = GamLLInv * StrLS(1) Else StrFacLS(1) = 0
                    ' Column 1 of the shear envelope. A zero or negative value leaves
                    ' StrFacLLIM(1, 1) at 0, so only LS remains in the rating denominator.
                    If StrLLIM(1, 1) > 0 Then StrFacLLIM(1, 1) = GamLLInv * StrLLIM(1, 1) Else StrFacLLIM(1, 1) = 0
                    ' Example: DC +6 × 1.25 = 7.5, EV +2 × 1.30 = 2.6, EH −3 × 0.45 = −1.35, LS 0
                    ' and LL+IM +4 × 1.75 = 7 give Vu = +15.75 kip.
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
                        ' In this positive-shear section the negative envelope row shows dashes
                        ' for shear and axial force, and the positive row prints both values.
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
                    ' Same choice of tension steel from the signs of MuMin and MuMax as at the
                    ' exterior wall.
                    If StrMuMin >= 0 And StrMuMax >= 0 Then
                        StrReport &= "Flexural tension will occur in bottom transverse reinforcing only." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to bottom transverse reinforcing in flexural tension" & vbCrLf
                        ' Vu is passed as computed, without Math.Abs, unlike the exterior-wall
                        ' calls. Any negative sum would therefore reach GetShearCapacity with its
                        ' sign.
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrBottomSteelArea * MyBtmLtWallReinf.dblShearEff / 100, 12, StrBottomEffDepth, StrBottomShearDepth, StrPuMax, StrVu, StrMuMax, "Floor")
                        StrPhiIntShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                    ElseIf StrMuMin < 0 And StrMuMax < 0 Then
                        StrReport &= "Flexural tension will occur in top transverse reinforcing only." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to top transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrTopSteelArea, 12, StrTopEffDepth, StrTopShearDepth, StrPuMax, StrVu, Math.Abs(StrMuMin), "Floor")
                        StrPhiIntShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                    Else
                        StrReport &= "Flexural tension will occur in both top and bottom transverse reinforcing." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to bottom transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrBottomSteelArea * MyBtmLtWallReinf.dblShearEff / 100, 12, StrBottomEffDepth, StrBottomShearDepth, StrPuMax, StrVu, StrMuMax, "Floor")
                        StrPhiIntShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                        StrReport &= "---> Shear capacity related to top transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrTopSteelArea, 12, StrTopEffDepth, StrTopShearDepth, StrPuMax, StrVu, Math.Abs(StrMuMin), "Floor")
                        StrReport &= MyShearCapacity.strReport
                        StrPhiIntShear = Math.Min(StrPhiIntShear, MyShearCapacity.dblShearCap)
                    End If
                    StrReport &= "---> Controlling shear capacity" & vbCrLf
                    StrReport &= "PhiVn = " & StrPhiIntShear.ToString("0.00") & " kip" & vbCrLf & vbCrLf
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        ' With positive shear, the factored permanent effects are subtracted from
                        ' the capacity, as for bottom-steel flexure. Example: 0.85 × 20 − 8 = 9
                        ' kip, and a 4.5 kip factored transient shear gives RFInv = 2.00.
                        RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiIntShear - StrFacDC(1) - StrFacDW(1) - StrFacEH(1) - StrFacEV(1)) / (StrFacLLIM(1, 1) + StrFacLS(1))
                        RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiIntShear - StrFacDC(1) - StrFacDW(1) - StrFacEH(1) - StrFacEV(1)) / (StrFacLLIM(1, 1) * GamLLOpr / GamLLInv + StrFacLS(1) * GamLLOpr / GamLLInv)
                    Else
                        ' Example: PhiVn 18 kip, factored DC shear +6, EV +1.5 and LL+IM 3, with
                        ' GamLLInv 2.6 and GamLLOpr 1.95. That gives RFInv = 10.5 / 3 = 3.50 and
                        ' RFOpr = 10.5 / 2.25 = 4.67.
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
                    ' Row 4 is shear near the interior wall for two cells.
                    MyVehicle.dblFloorRating(4, 0) = RFInv
                    MyVehicle.dblFloorRating(4, 1) = RFOpr
                    If RFInv < MyRating.dblInvRF Then
                        MyRating.dblInvRF = RFInv
                        MyRating.strInvLocation = "Floor - Shear near Interior Wall"
                    End If
                    If RFOpr < MyRating.dblOpRF Then
                        MyRating.dblOpRF = RFOpr
                        MyRating.strOpLocation = "Floor - Shear near Interior Wall"
                    End If
                End If

            ' Three cells use member 7 for the exterior span and member 8 for the interior span.
            ' Rows written: 0 bottom steel at the exterior wall, 1 top steel in the exterior span,
            ' 2 bottom steel at the interior wall in the exterior span, 3 bottom steel at the
            ' interior wall in the interior span, 4 top steel in the interior span, 5 shear near
            ' the exterior wall, 6 shear near the interior wall in the exterior span, 7 shear near
            ' the interior wall in the interior span.
            Case 3

                '---------- Bottom reinforcing at exterior wall ----------
                If Not MyCulvOptions.bIsWallHinged Then
                    ' Same hinge rule. StrFloorThick is read by every later FindCritPt call and
                    ' shear depth, so both branches set it.
                    StrFloorThick = MyGeometry.dblFloorThick - MyGeometry.dblMudMatThick
                    ' The three-cell exterior-wall flexure again follows the one-cell steps, with
                    ' member 7 in place of member 3.
                    StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrFloorThick, 0, "Floor - Corner - Flexure"))
                    StrBottomSteelArea = MyBtmCornerReinf.dblFlexEff / 100 * (RatingBarArea(MyBtmCornerReinf.strBar1) + RatingBarArea(MyBtmCornerReinf.strBar2)) * 12 / MyBtmCornerReinf.dblSpa
                    StrBottomEffDepth = MyGeometry.dblFloorThick - MyConcreteCover.dblEdgeClBottomOfFloor - Math.Max(RatingBarDiameter(MyBtmCornerReinf.strBar1), RatingBarDiameter(MyBtmCornerReinf.strBar2)) / 2
                    StrPhiCornerMoment = ConcreteDesign.GetMomentCapacity(StrBottomSteelArea, StrBottomEffDepth, 12, MyResistFactors, MyMaterials)
                    ' Member 7 is used for every exterior-span lookup.
                    StrDC(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(7, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDC(7, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrDW(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(7, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDW(7, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrEV(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(7, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEV(7, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrEH(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(7, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEH(7, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrLS(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(7, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesLS(7, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrLLIM(2, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(7, CInt(Math.Floor(StrCritLoc * 10)), 2, 1), MySecForcesLLIM(7, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 1))
                    If StrDC(2) > 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                    If StrDW(2) > 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                    If StrEV(2) > 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                    If StrEH(2) > 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                    If StrLS(2) > 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                    If StrLLIM(2, 1) > 0 Then StrFacLLIM(2, 1) = GamLLInv * StrLLIM(2, 1) Else StrFacLLIM(2, 1) = 0
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiCornerMoment - StrFacDC(2) - StrFacDW(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) + StrFacLS(2))
                        RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiCornerMoment - StrFacDC(2) - StrFacDW(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) * GamLLOpr / GamLLInv + StrFacLS(2) * GamLLOpr / GamLLInv)
                    Else
                        RFInv = (StrPhiCornerMoment - StrFacDC(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) + StrFacLS(2))
                        RFOpr = (StrPhiCornerMoment - StrFacDC(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) * GamLLOpr / GamLLInv + StrFacLS(2) * GamLLOpr / GamLLInv)
                    End If
                    StrReport = "*** Floor - Rating for Bottom Transverse Reinforcing at Exterior Wall ***" & vbCrLf & vbCrLf
                    StrReport &= "---> Critical section is at " & StrCritLoc.ToString("0.000") & " point." & vbCrLf
                    If MyBtmCornerReinf.strBar2 <> "0" Then
                        If MyBtmCornerReinf.strBar1 = MyBtmCornerReinf.strBar2 Then
                            StrReport &= "Provided reinforcing is #" & MyBtmCornerReinf.strBar1 & " @ " & (MyBtmCornerReinf.dblSpa / 2).ToString("0.0") & " in, " & MyBtmCornerReinf.dblFlexEff & "% effective" & vbCrLf
                        Else
                            StrReport &= "Provided reinforcing is #" & MyBtmCornerReinf.strBar1 & " & #" & MyBtmCornerReinf.strBar2 & " @ " & MyBtmCornerReinf.dblSpa.ToString("0.0") & " in, " & MyBtmCornerReinf.dblFlexEff & "% effective" & vbCrLf
                        End If
                    Else
                        StrReport &= "Provided reinforcing is #" & MyBtmCornerReinf.strBar1 & " @ " & MyBtmCornerReinf.dblSpa.ToString("0.0") & " in, " & MyBtmCornerReinf.dblFlexEff & "% effective" & vbCrLf
                    End If
                    StrReport &= "As Provided = " & StrBottomSteelArea.ToString("0.000") & " in^2, de = " & StrBottomEffDepth.ToString("0.00") & " in, PhiMn = " & StrPhiCornerMoment.ToString("0.0") & " in-kip" & vbCrLf & vbCrLf
                    StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                    StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbCrLf
                    StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbCrLf
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        StrReport &= "DW" & vbTab & vbTab & StrDW(2).ToString("0.0") & vbCrLf
                    End If
                    StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbCrLf
                    StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbCrLf
                    StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbCrLf
                    StrReport &= "LL+IM (min.)" & vbTab & StrLLIM(2, 1).ToString("0.0") & vbCrLf & vbCrLf
                    StrReport &= "---> Rating factors" & vbCrLf
                    If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                        StrReport &= MyVehicle.strVehicleType & " Factor = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                    Else
                        StrReport &= "Inventory = " & RFInv.ToString("0.00") & vbCrLf
                        StrReport &= "Operating = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                    End If
                    ' Row 0 is bottom corner flexure for three cells; it is not written when the
                    ' walls are hinged.
                    MyVehicle.dblFloorRating(0, 0) = RFInv
                    MyVehicle.dblFloorRating(0, 1) = RFOpr
                    ' Seeds the three-cell running minimum. The later rows 1 to 7 are compared
                    ' against it.
                    MyRating.dblInvRF = RFInv
                    MyRating.strInvLocation = "Floor - Flexure near Exterior Wall"
                    MyRating.dblOpRF = RFOpr
                    MyRating.strOpLocation = "Floor - Flexure near Exterior Wall"
                Else
                    StrFloorThick = MyGeometry.dblFloorThick - MyGeometry.dblMudMatThick
                    StrReport = "*** Floor - Rating for Bottom Transverse Reinforcing at Exterior Wall ***" & vbCrLf & vbCrLf
                    StrReport &= "---> Load rating at this location is not applicable when a hinge exists at" & vbCrLf & "the bottom of each wall." & vbCrLf & vbCrLf
                    ' With hinged walls the three-cell minimum starts at 9999999, and the
                    ' exterior-span top steel is the first section that can lower it.
                    MyRating.dblInvRF = 9999999
                    MyRating.strInvLocation = "Floor - Flexure near Exterior Wall"
                    MyRating.dblOpRF = 9999999
                    MyRating.strOpLocation = "Floor - Flexure near Exterior Wall"
                End If

                '---------- Top reinforcing in exterior span ----------
                StrTopSteelArea = MyTopExtReinf.dblFlexEff / 100 * (RatingBarArea(MyTopExtReinf.strBar1) + RatingBarArea(MyTopExtReinf.strBar2)) * 12 / MyTopExtReinf.dblSpa
                ' Exterior-span top steel comes from MyTopExtReinf; the interior span has its own
                ' reinforcing below.
                StrTopEffDepth = MyGeometry.dblFloorThick - MyGeometry.dblMudMatThick - MyConcreteCover.dblEdgeClTopOfFloor - Math.Max(RatingBarDiameter(MyTopExtReinf.strBar1), RatingBarDiameter(MyTopExtReinf.strBar2)) / 2
                StrPhiTopExtMoment = ConcreteDesign.GetMomentCapacity(StrTopSteelArea, StrTopEffDepth, 12, MyResistFactors, MyMaterials)
                ' Read at tenth point 4 of member 7 with no interpolation, as in the two-cell
                ' case.
                StrDC(2) = MySectionForces.dblSecForcesDC(7, 4, 2)
                ' Row 4 of member 7 is read directly, matching the row used on member 5 for two
                ' cells. A single table row supplies every value, so no bracketing row is needed.
                StrDW(2) = MySectionForces.dblSecForcesDW(7, 4, 2)
                StrEV(2) = MySectionForces.dblSecForcesEV(7, 4, 2)
                StrEH(2) = MySectionForces.dblSecForcesEH(7, 4, 2)
                StrLS(2) = MySectionForces.dblSecForcesLS(7, 4, 2)
                StrLLIM(2, 0) = MySecForcesLLIM(7, 4, 2, 0)
                If StrDC(2) < 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                If StrDW(2) < 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                If StrEV(2) < 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                If StrEH(2) < 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                If StrLS(2) < 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                If StrLLIM(2, 0) < 0 Then StrFacLLIM(2, 0) = GamLLInv * StrLLIM(2, 0) Else StrFacLLIM(2, 0) = 0
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiTopExtMoment + StrFacDC(2) + StrFacDW(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) + -1 * StrFacLS(2))
                    RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiTopExtMoment + StrFacDC(2) + StrFacDW(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(2) * GamLLOpr / GamLLInv)
                Else
                    RFInv = (StrPhiTopExtMoment + StrFacDC(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) + -1 * StrFacLS(2))
                    RFOpr = (StrPhiTopExtMoment + StrFacDC(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(2) * GamLLOpr / GamLLInv)
                End If
                ' The three-cell heading names the exterior span. This separates it from the
                ' interior-span top-steel block that comes later.
                StrReport &= "*** Floor - Rating for Top Transverse Reinforcing in Exterior Span ***" & vbCrLf & vbCrLf
                If MyTopExtReinf.strBar2 <> "0" Then
                    If MyTopExtReinf.strBar1 = MyTopExtReinf.strBar2 Then
                        StrReport &= "Provided reinforcing is #" & MyTopExtReinf.strBar1 & " @ " & (MyTopExtReinf.dblSpa / 2).ToString("0.0") & " in, " & MyTopExtReinf.dblFlexEff & "% effective" & vbCrLf
                    Else
                        StrReport &= "Provided reinforcing is #" & MyTopExtReinf.strBar1 & " & #" & MyTopExtReinf.strBar2 & " @ " & MyTopExtReinf.dblSpa.ToString("0.0") & " in, " & MyTopExtReinf.dblFlexEff & "% effective" & vbCrLf
                    End If
                Else
                    StrReport &= "Provided reinforcing is #" & MyTopExtReinf.strBar1 & " @ " & MyTopExtReinf.dblSpa.ToString("0.0") & " in, " & MyTopExtReinf.dblFlexEff & "% effective" & vbCrLf
                End If
                StrReport &= "As Provided = " & StrTopSteelArea.ToString("0.000") & " in^2, de = " & StrTopEffDepth.ToString("0.00") & " in, PhiMn = " & StrPhiTopExtMoment.ToString("0.0") & " in-kip" & vbCrLf & vbCrLf
                StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbCrLf
                StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbCrLf
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    StrReport &= "DW" & vbTab & vbTab & StrDW(2).ToString("0.0") & vbCrLf
                End If
                StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbCrLf
                StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbCrLf
                StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbCrLf
                StrReport &= "LL+IM (max.)" & vbTab & StrLLIM(2, 0).ToString("0.0") & vbCrLf & vbCrLf
                StrReport &= "---> Rating factors" & vbCrLf
                If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                    StrReport &= MyVehicle.strVehicleType & " Factor = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                Else
                    StrReport &= "Inventory = " & RFInv.ToString("0.00") & vbCrLf
                    StrReport &= "Operating = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                End If
                ' Row 1 is exterior-span top flexure.
                MyVehicle.dblFloorRating(1, 0) = RFInv
                MyVehicle.dblFloorRating(1, 1) = RFOpr
                If RFInv < MyRating.dblInvRF Then
                    MyRating.dblInvRF = RFInv
                    MyRating.strInvLocation = "Floor - Flexure near Midspan of Exterior Span"
                End If
                If RFOpr < MyRating.dblOpRF Then
                    MyRating.dblOpRF = RFOpr
                    MyRating.strOpLocation = "Floor - Flexure near Midspan of Exterior Span"
                End If

                '---------- Bottom reinforcing at interior wall in exterior span ----------
                StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrFloorThick, 0, "Floor - Lt Int Wall - Flexure"))
                ' Bottom steel at the left interior wall, on member 7 with MyBtmLtWallReinf.
                StrBottomSteelArea = MyBtmLtWallReinf.dblFlexEff / 100 * (RatingBarArea(MyBtmLtWallReinf.strBar1) + RatingBarArea(MyBtmLtWallReinf.strBar2)) * 12 / MyBtmLtWallReinf.dblSpa
                StrBottomEffDepth = MyGeometry.dblFloorThick - MyConcreteCover.dblEdgeClBottomOfFloor - Math.Max(RatingBarDiameter(MyBtmLtWallReinf.strBar1), RatingBarDiameter(MyBtmLtWallReinf.strBar2)) / 2
                StrPhiIntWallMoment = ConcreteDesign.GetMomentCapacity(StrBottomSteelArea, StrBottomEffDepth, 12, MyResistFactors, MyMaterials)
                ' Interpolated on member 7 at the left-wall critical location.
                StrDC(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(7, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDC(7, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrDW(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(7, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDW(7, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrEV(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(7, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEV(7, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrEH(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(7, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEH(7, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrLS(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(7, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesLS(7, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrLLIM(2, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(7, CInt(Math.Floor(StrCritLoc * 10)), 2, 1), MySecForcesLLIM(7, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 1))
                If StrDC(2) > 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                If StrDW(2) > 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                If StrEV(2) > 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                If StrEH(2) > 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                If StrLS(2) > 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                If StrLLIM(2, 1) > 0 Then StrFacLLIM(2, 1) = GamLLInv * StrLLIM(2, 1) Else StrFacLLIM(2, 1) = 0
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    ' Positive-moment rating, as at the exterior wall.
                    RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiIntWallMoment - StrFacDC(2) - StrFacDW(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) + StrFacLS(2))
                    RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiIntWallMoment - StrFacDC(2) - StrFacDW(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) * GamLLOpr / GamLLInv + StrFacLS(2) * GamLLOpr / GamLLInv)
                Else
                    RFInv = (StrPhiIntWallMoment - StrFacDC(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) + StrFacLS(2))
                    RFOpr = (StrPhiIntWallMoment - StrFacDC(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) * GamLLOpr / GamLLInv + StrFacLS(2) * GamLLOpr / GamLLInv)
                End If
                ' The abbreviated heading separates this left-wall block from the interior-span
                ' block that follows.
                StrReport &= "*** Floor - Rating for Bott. Transv. Reinf. at Interior Wall in Exterior Span ***" & vbCrLf & vbCrLf
                StrReport &= "---> Critical section is at " & StrCritLoc.ToString("0.000") & " point." & vbCrLf
                If MyBtmLtWallReinf.strBar2 <> "0" Then
                    If MyBtmLtWallReinf.strBar1 = MyBtmLtWallReinf.strBar2 Then
                        StrReport &= "Provided reinforcing is #" & MyBtmLtWallReinf.strBar1 & " @ " & (MyBtmLtWallReinf.dblSpa / 2).ToString("0.0") & " in, " & MyBtmLtWallReinf.dblFlexEff & "% effective" & vbCrLf
                    Else
                        StrReport &= "Provided reinforcing is #" & MyBtmLtWallReinf.strBar1 & " & #" & MyBtmLtWallReinf.strBar2 & " @ " & MyBtmLtWallReinf.dblSpa.ToString("0.0") & " in, " & MyBtmLtWallReinf.dblFlexEff & "% effective" & vbCrLf
                    End If
                Else
                    StrReport &= "Provided reinforcing is #" & MyBtmLtWallReinf.strBar1 & " @ " & MyBtmLtWallReinf.dblSpa.ToString("0.0") & " in, " & MyBtmLtWallReinf.dblFlexEff & "% effective" & vbCrLf
                End If
                StrReport &= "As Provided = " & StrBottomSteelArea.ToString("0.000") & " in^2, de = " & StrBottomEffDepth.ToString("0.00") & " in, PhiMn = " & StrPhiIntWallMoment.ToString("0.0") & " in-kip" & vbCrLf & vbCrLf
                StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbCrLf
                StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbCrLf
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    StrReport &= "DW" & vbTab & vbTab & StrDW(2).ToString("0.0") & vbCrLf
                End If
                StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbCrLf
                StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbCrLf
                StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbCrLf
                StrReport &= "LL+IM (min.)" & vbTab & StrLLIM(2, 1).ToString("0.0") & vbCrLf & vbCrLf
                StrReport &= "---> Rating factors" & vbCrLf
                If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                    StrReport &= MyVehicle.strVehicleType & " Factor = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                Else
                    StrReport &= "Inventory = " & RFInv.ToString("0.00") & vbCrLf
                    StrReport &= "Operating = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                End If
                ' Row 2 is flexure at the interior wall in the exterior span.
                MyVehicle.dblFloorRating(2, 0) = RFInv
                MyVehicle.dblFloorRating(2, 1) = RFOpr
                If RFInv < MyRating.dblInvRF Then
                    MyRating.dblInvRF = RFInv
                    MyRating.strInvLocation = "Floor - Flexure at Interior Wall in Exterior Span"
                End If
                If RFOpr < MyRating.dblOpRF Then
                    MyRating.dblOpRF = RFOpr
                    MyRating.strOpLocation = "Floor - Flexure at Interior Wall in Exterior Span"
                End If

                '---------- Bottom reinforcing at interior wall in interior span ----------
                StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrFloorThick, 0, "Floor - Rt Int Wall - Flexure"))
                ' The right interior wall is rated on member 8 with MyBtmRtWallReinf, so its
                ' critical location and forces come from the interior span.
                StrBottomSteelArea = MyBtmRtWallReinf.dblFlexEff / 100 * (RatingBarArea(MyBtmRtWallReinf.strBar1) + RatingBarArea(MyBtmRtWallReinf.strBar2)) * 12 / MyBtmRtWallReinf.dblSpa
                ' Depth from the larger MyBtmRtWallReinf bar. With equal cover, a smaller bar here
                ' than at the left wall gives a greater de.
                StrBottomEffDepth = MyGeometry.dblFloorThick - MyConcreteCover.dblEdgeClBottomOfFloor - Math.Max(RatingBarDiameter(MyBtmRtWallReinf.strBar1), RatingBarDiameter(MyBtmRtWallReinf.strBar2)) / 2
                ' StrPhiIntWallMoment is overwritten here; the left-wall value has already been
                ' used and reported above.
                StrPhiIntWallMoment = ConcreteDesign.GetMomentCapacity(StrBottomSteelArea, StrBottomEffDepth, 12, MyResistFactors, MyMaterials)
                ' Member 8 is used for every interior-span lookup.
                StrDC(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(8, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDC(8, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrDW(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(8, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDW(8, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrEV(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(8, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEV(8, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrEH(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(8, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEH(8, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrLS(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(8, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesLS(8, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                StrLLIM(2, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(8, CInt(Math.Floor(StrCritLoc * 10)), 2, 1), MySecForcesLLIM(8, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 1))
                If StrDC(2) > 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                If StrDW(2) > 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                If StrEV(2) > 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                If StrEH(2) > 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                If StrLS(2) > 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                If StrLLIM(2, 1) > 0 Then StrFacLLIM(2, 1) = GamLLInv * StrLLIM(2, 1) Else StrFacLLIM(2, 1) = 0
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    ' Positive-moment rating with the right-wall capacity. The left-wall factors
                    ' are already stored in row 2.
                    RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiIntWallMoment - StrFacDC(2) - StrFacDW(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) + StrFacLS(2))
                    RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiIntWallMoment - StrFacDC(2) - StrFacDW(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) * GamLLOpr / GamLLInv + StrFacLS(2) * GamLLOpr / GamLLInv)
                Else
                    RFInv = (StrPhiIntWallMoment - StrFacDC(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) + StrFacLS(2))
                    RFOpr = (StrPhiIntWallMoment - StrFacDC(2) - StrFacEH(2) - StrFacEV(2)) / (StrFacLLIM(2, 1) * GamLLOpr / GamLLInv + StrFacLS(2) * GamLLOpr / GamLLInv)
                End If
                StrReport &= "*** Floor - Rating for Bott. Transv. Reinf. at Interior Wall in Interior Span ***" & vbCrLf & vbCrLf
                StrReport &= "---> Critical section is at " & StrCritLoc.ToString("0.000") & " point." & vbCrLf
                If MyBtmRtWallReinf.strBar2 <> "0" Then
                    If MyBtmRtWallReinf.strBar1 = MyBtmRtWallReinf.strBar2 Then
                        StrReport &= "Provided reinforcing is #" & MyBtmRtWallReinf.strBar1 & " @ " & (MyBtmRtWallReinf.dblSpa / 2).ToString("0.0") & " in, " & MyBtmRtWallReinf.dblFlexEff & "% effective" & vbCrLf
                    Else
                        StrReport &= "Provided reinforcing is #" & MyBtmRtWallReinf.strBar1 & " & #" & MyBtmRtWallReinf.strBar2 & " @ " & MyBtmRtWallReinf.dblSpa.ToString("0.0") & " in, " & MyBtmRtWallReinf.dblFlexEff & "% effective" & vbCrLf
                    End If
                Else
                    StrReport &= "Provided reinforcing is #" & MyBtmRtWallReinf.strBar1 & " @ " & MyBtmRtWallReinf.dblSpa.ToString("0.0") & " in, " & MyBtmRtWallReinf.dblFlexEff & "% effective" & vbCrLf
                End If
                ' The PhiMn printed here is the right-wall capacity that was just computed.
                StrReport &= "As Provided = " & StrBottomSteelArea.ToString("0.000") & " in^2, de = " & StrBottomEffDepth.ToString("0.00") & " in, PhiMn = " & StrPhiIntWallMoment.ToString("0.0") & " in-kip" & vbCrLf & vbCrLf
                StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbCrLf
                StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbCrLf
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    StrReport &= "DW" & vbTab & vbTab & StrDW(2).ToString("0.0") & vbCrLf
                End If
                StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbCrLf
                StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbCrLf
                StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbCrLf
                StrReport &= "LL+IM (min.)" & vbTab & StrLLIM(2, 1).ToString("0.0") & vbCrLf & vbCrLf
                StrReport &= "---> Rating factors" & vbCrLf
                If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                    StrReport &= MyVehicle.strVehicleType & " Factor = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                Else
                    StrReport &= "Inventory = " & RFInv.ToString("0.00") & vbCrLf
                    StrReport &= "Operating = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                End If
                ' Row 3 is flexure at the interior wall in the interior span.
                MyVehicle.dblFloorRating(3, 0) = RFInv
                MyVehicle.dblFloorRating(3, 1) = RFOpr
                If RFInv < MyRating.dblInvRF Then
                    MyRating.dblInvRF = RFInv
                    MyRating.strInvLocation = "Floor - Flexure at Interior Wall in Interior Span"
                End If
                If RFOpr < MyRating.dblOpRF Then
                    MyRating.dblOpRF = RFOpr
                    MyRating.strOpLocation = "Floor - Flexure at Interior Wall in Interior Span"
                End If

                '---------- Top reinforcing in interior span ----------
                StrTopSteelArea = MyTopIntReinf.dblFlexEff / 100 * (RatingBarArea(MyTopIntReinf.strBar1) + RatingBarArea(MyTopIntReinf.strBar2)) * 12 / MyTopIntReinf.dblSpa
                ' Interior-span top steel comes from MyTopIntReinf; this is the only section that
                ' reads it.
                StrTopEffDepth = MyGeometry.dblFloorThick - MyGeometry.dblMudMatThick - MyConcreteCover.dblEdgeClTopOfFloor - Math.Max(RatingBarDiameter(MyTopIntReinf.strBar1), RatingBarDiameter(MyTopIntReinf.strBar2)) / 2
                ' Interior-span top capacity. StrPhiTopExtMoment still holds the exterior-span
                ' value, and nothing reads it again.
                StrPhiTopIntMoment = ConcreteDesign.GetMomentCapacity(StrTopSteelArea, StrTopEffDepth, 12, MyResistFactors, MyMaterials)
                ' Read at tenth point 5 of member 8 with no interpolation.
                StrDC(2) = MySectionForces.dblSecForcesDC(8, 5, 2)
                ' Row 5 of member 8 is read directly, like row 5 of member 3 for one cell. The
                ' exterior-span top steel used row 4 of member 7.
                StrDW(2) = MySectionForces.dblSecForcesDW(8, 5, 2)
                StrEV(2) = MySectionForces.dblSecForcesEV(8, 5, 2)
                StrEH(2) = MySectionForces.dblSecForcesEH(8, 5, 2)
                StrLS(2) = MySectionForces.dblSecForcesLS(8, 5, 2)
                StrLLIM(2, 0) = MySecForcesLLIM(8, 5, 2, 0)
                If StrDC(2) < 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                If StrDW(2) < 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                If StrEV(2) < 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                If StrEH(2) < 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                If StrLS(2) < 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                If StrLLIM(2, 0) < 0 Then StrFacLLIM(2, 0) = GamLLInv * StrLLIM(2, 0) Else StrFacLLIM(2, 0) = 0
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    ' Negative-moment rating, as for the exterior-span top steel.
                    RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiTopIntMoment + StrFacDC(2) + StrFacDW(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) + -1 * StrFacLS(2))
                    RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiTopIntMoment + StrFacDC(2) + StrFacDW(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(2) * GamLLOpr / GamLLInv)
                Else
                    ' Example: PhiMn 900 in-kip, factored DC −350, EV −100, LL+IM −200 and LS 0,
                    ' with GamLLInv 2.6 and GamLLOpr 1.95. That gives RFInv = 450 / 200 = 2.25 and
                    ' RFOpr = 450 / 150 = 3.00.
                    RFInv = (StrPhiTopIntMoment + StrFacDC(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) + -1 * StrFacLS(2))
                    RFOpr = (StrPhiTopIntMoment + StrFacDC(2) + StrFacEH(2) + StrFacEV(2)) / (-1 * StrFacLLIM(2, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(2) * GamLLOpr / GamLLInv)
                End If
                StrReport &= "*** Floor - Rating for Top Transverse Reinforcing in Interior Span ***" & vbCrLf & vbCrLf
                If MyTopIntReinf.strBar2 <> "0" Then
                    If MyTopIntReinf.strBar1 = MyTopIntReinf.strBar2 Then
                        StrReport &= "Provided reinforcing is #" & MyTopIntReinf.strBar1 & " @ " & (MyTopIntReinf.dblSpa / 2).ToString("0.0") & " in, " & MyTopIntReinf.dblFlexEff & "% effective" & vbCrLf
                    Else
                        StrReport &= "Provided reinforcing is #" & MyTopIntReinf.strBar1 & " & #" & MyTopIntReinf.strBar2 & " @ " & MyTopIntReinf.dblSpa.ToString("0.0") & " in, " & MyTopIntReinf.dblFlexEff & "% effective" & vbCrLf
                    End If
                Else
                    StrReport &= "Provided reinforcing is #" & MyTopIntReinf.strBar1 & " @ " & MyTopIntReinf.dblSpa.ToString("0.0") & " in, " & MyTopIntReinf.dblFlexEff & "% effective" & vbCrLf
                End If
                StrReport &= "As Provided = " & StrTopSteelArea.ToString("0.000") & " in^2, de = " & StrTopEffDepth.ToString("0.00") & " in, PhiMn = " & StrPhiTopIntMoment.ToString("0.0") & " in-kip" & vbCrLf & vbCrLf
                StrReport &= "---> Service-level component forces @ critical section" & vbCrLf
                StrReport &= vbTab & vbTab & "Moment (in-kip)" & vbCrLf
                StrReport &= "DC" & vbTab & vbTab & StrDC(2).ToString("0.0") & vbCrLf
                If MyCulvOptions.bIsRatingMethodLRFR Then
                    StrReport &= "DW" & vbTab & vbTab & StrDW(2).ToString("0.0") & vbCrLf
                End If
                StrReport &= "EV" & vbTab & vbTab & StrEV(2).ToString("0.0") & vbCrLf
                StrReport &= "EH" & vbTab & vbTab & StrEH(2).ToString("0.0") & vbCrLf
                StrReport &= "LS" & vbTab & vbTab & StrLS(2).ToString("0.0") & vbCrLf
                StrReport &= "LL+IM (max.)" & vbTab & StrLLIM(2, 0).ToString("0.0") & vbCrLf & vbCrLf
                StrReport &= "---> Rating factors" & vbCrLf
                If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                    StrReport &= MyVehicle.strVehicleType & " Factor = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                Else
                    StrReport &= "Inventory = " & RFInv.ToString("0.00") & vbCrLf
                    StrReport &= "Operating = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                End If
                ' Row 4 is top flexure in the interior span.
                MyVehicle.dblFloorRating(4, 0) = RFInv
                MyVehicle.dblFloorRating(4, 1) = RFOpr
                If RFInv < MyRating.dblInvRF Then
                    MyRating.dblInvRF = RFInv
                    MyRating.strInvLocation = "Floor - Flexure at Midspan of Interior Span"
                End If
                If RFOpr < MyRating.dblOpRF Then
                    MyRating.dblOpRF = RFOpr
                    MyRating.strOpLocation = "Floor - Flexure at Midspan of Interior Span"
                End If

                '---------- Shear near exterior wall ----------
                If Not MyCulvOptions.bIsShearCapacityExcluded Then
                    ' Shear near the exterior wall on member 7 writes row 5 and rates negative
                    ' shear, as in the other cases.
                    StrReport &= "*** Floor - Rating for Shear Capacity of Floor Near Exterior Wall ***" & vbCrLf & vbCrLf
                    ' The corner bars supply the bottom depth and area again, replacing the
                    ' right-wall values left by the flexure section above.
                    StrBottomEffDepth = MyGeometry.dblFloorThick - MyConcreteCover.dblEdgeClBottomOfFloor - Math.Max(RatingBarDiameter(MyBtmCornerReinf.strBar1), RatingBarDiameter(MyBtmCornerReinf.strBar2)) / 2
                    StrBottomSteelArea = (RatingBarArea(MyBtmCornerReinf.strBar1) + RatingBarArea(MyBtmCornerReinf.strBar2)) * 12 / MyBtmCornerReinf.dblSpa
                    StrBottomShearDepth = Math.Max(StrBottomEffDepth - StrBottomSteelArea * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Math.Max(0.9 * StrBottomEffDepth, 0.72 * StrFloorThick))
                    StrTopEffDepth = MyGeometry.dblFloorThick - MyGeometry.dblMudMatThick - MyConcreteCover.dblEdgeClTopOfFloor - RatingBarDiameter(MyTopExtReinf.strBar1) / 2
                    StrTopSteelArea = RatingBarArea(MyTopExtReinf.strBar1) * 12 / MyTopExtReinf.dblSpa
                    StrTopShearDepth = Math.Max(StrTopEffDepth - StrTopSteelArea * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Math.Max(0.9 * StrTopEffDepth, 0.72 * StrFloorThick))
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrFloorThick, StrBottomShearDepth, "Floor - Corner - Shear"))
                    Else
                        StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrFloorThick, StrBottomEffDepth, "Floor - Corner - Shear"))
                    End If
                    ' Interpolated on member 7 at the exterior-wall shear location.
                    StrDC(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(7, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDC(7, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrDW(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(7, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDW(7, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrEV(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(7, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEV(7, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrEH(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(7, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEH(7, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrLS(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(7, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesLS(7, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrLLIM(2, 0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(7, CInt(Math.Floor(StrCritLoc * 10)), 2, 0), MySecForcesLLIM(7, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 0))
                    StrLLIM(2, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(7, CInt(Math.Floor(StrCritLoc * 10)), 2, 1), MySecForcesLLIM(7, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 1))
                    StrDC(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(7, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesDC(7, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrDW(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(7, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesDW(7, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrEV(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(7, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesEV(7, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrEH(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(7, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesEH(7, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrLS(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(7, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesLS(7, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrLLIM(1, 0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(7, CInt(Math.Floor(StrCritLoc * 10)), 1, 0), MySecForcesLLIM(7, CInt(Math.Ceiling(StrCritLoc * 10)), 1, 0))
                    StrDC(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(7, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesDC(7, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrDW(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(7, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesDW(7, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrEV(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(7, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesEV(7, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrEH(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(7, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesEH(7, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrLS(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(7, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesLS(7, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrLLIM(0, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(7, CInt(Math.Floor(StrCritLoc * 10)), 0, 1), MySecForcesLLIM(7, CInt(Math.Ceiling(StrCritLoc * 10)), 0, 1))
                    If StrDC(2) < 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                    If StrDW(2) < 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                    If StrEV(2) < 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                    If StrEH(2) < 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                    If StrLS(2) < 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                    If StrLLIM(2, 0) < 0 Then StrFacLLIM(2, 0) = GamLLInv * StrLLIM(2, 0) Else StrFacLLIM(2, 0) = 0
                    ' Example: factored DC −125, DW 0, EV −40, EH +80 × 0.45 = +36, LS 0 and LL+IM
                    ' −90 give MuMin = −219 in-kip.
                    StrMuMin = StrFacDC(2) + StrFacDW(2) + StrFacEV(2) + StrFacEH(2) + StrFacLS(2) + StrFacLLIM(2, 0)
                    If StrDC(2) > 0 Then StrFacDC(2) = GamDCMax * StrDC(2) Else StrFacDC(2) = GamDCMin * StrDC(2)
                    If StrDW(2) > 0 Then StrFacDW(2) = GamDWMax * StrDW(2) Else StrFacDW(2) = GamDWMin * StrDW(2)
                    If StrEV(2) > 0 Then StrFacEV(2) = GamEVMax * StrEV(2) Else StrFacEV(2) = GamEVMin * StrEV(2)
                    If StrEH(2) > 0 Then StrFacEH(2) = GamEHMax * StrEH(2) Else StrFacEH(2) = GamEHMin * StrEH(2)
                    If StrLS(2) > 0 Then StrFacLS(2) = GamLLInv * StrLS(2) Else StrFacLS(2) = 0
                    If StrLLIM(2, 1) > 0 Then StrFacLLIM(2, 1) = GamLLInv * StrLLIM(2, 1) Else StrFacLLIM(2, 1) = 0
                    StrMuMax = StrFacDC(2) + StrFacDW(2) + StrFacEV(2) + StrFacEH(2) + StrFacLS(2) + StrFacLLIM(2, 1)
                    ' Negative shear components take the Max factor near the exterior wall.
                    If StrDC(1) < 0 Then StrFacDC(1) = GamDCMax * StrDC(1) Else StrFacDC(1) = GamDCMin * StrDC(1)
                    If StrDW(1) < 0 Then StrFacDW(1) = GamDWMax * StrDW(1) Else StrFacDW(1) = GamDWMin * StrDW(1)
                    If StrEV(1) < 0 Then StrFacEV(1) = GamEVMax * StrEV(1) Else StrFacEV(1) = GamEVMin * StrEV(1)
                    If StrEH(1) < 0 Then StrFacEH(1) = GamEHMax * StrEH(1) Else StrFacEH(1) = GamEHMin * StrEH(1)
                    If StrLS(1) < 0 Then StrFacLS(1) = GamLLInv * StrLS(1) Else StrFacLS(1) = 0
                    If StrLLIM(1, 0) < 0 Then StrFacLLIM(1, 0) = GamLLInv * StrLLIM(1, 0) Else StrFacLLIM(1, 0) = 0
                    StrVu = StrFacDC(1) + StrFacDW(1) + StrFacEV(1) + StrFacEH(1) + StrFacLS(1) + StrFacLLIM(1, 0)
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        If StrDC(0) > 0 Then StrFacDC(0) = GamDCMax * StrDC(0) Else StrFacDC(0) = GamDCMin * StrDC(0)
                        If StrDW(0) > 0 Then StrFacDW(0) = GamDWMax * StrDW(0) Else StrFacDW(0) = GamDWMin * StrDW(0)
                        If StrEV(0) > 0 Then StrFacEV(0) = GamEVMax * StrEV(0) Else StrFacEV(0) = GamEVMin * StrEV(0)
                        If StrEH(0) > 0 Then StrFacEH(0) = GamEHMax * StrEH(0) Else StrFacEH(0) = GamEHMin / 0.5 * StrEH(0)
                        If StrLS(0) > 0 Then StrFacLS(0) = GamLLInv * StrLS(0) Else StrFacLS(0) = GamLLInv * StrLS(0)
                        If StrLLIM(0, 1) > 0 Then StrFacLLIM(0, 1) = GamLLInv * StrLLIM(0, 1) Else StrFacLLIM(0, 1) = GamLLInv * StrLLIM(0, 1)
                        ' Example: DC +10 × 1.25 = 12.5, EV +4 × 1.30 = 5.2, EH −2 × 0.90 = −1.8,
                        ' LS 0 and LL+IM +3 × 1.75 = 5.25 give Pu = 21.15 kip.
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
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrBottomSteelArea * MyBtmCornerReinf.dblShearEff / 100, 12, StrBottomEffDepth, StrBottomShearDepth, StrPuMax, Math.Abs(StrVu), StrMuMax, "Floor")
                        StrPhiExtShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                    ElseIf StrMuMin < 0 And StrMuMax < 0 Then
                        StrReport &= "Flexural tension will occur in top transverse reinforcing only." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to top transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrTopSteelArea * MyTopExtReinf.dblShearEff / 100, 12, StrTopEffDepth, StrTopShearDepth, StrPuMax, Math.Abs(StrVu), Math.Abs(StrMuMin), "Floor")
                        StrPhiExtShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                    Else
                        StrReport &= "Flexural tension will occur in both top and bottom transverse reinforcing." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to bottom transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrBottomSteelArea * MyBtmCornerReinf.dblShearEff / 100, 12, StrBottomEffDepth, StrBottomShearDepth, StrPuMax, Math.Abs(StrVu), StrMuMax, "Floor")
                        StrPhiExtShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                        StrReport &= "---> Shear capacity related to top transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrTopSteelArea * MyTopExtReinf.dblShearEff / 100, 12, StrTopEffDepth, StrTopShearDepth, StrPuMax, Math.Abs(StrVu), Math.Abs(StrMuMin), "Floor")
                        StrReport &= MyShearCapacity.strReport
                        StrPhiExtShear = Math.Min(StrPhiExtShear, MyShearCapacity.dblShearCap)
                    End If
                    StrReport &= "---> Controlling shear capacity" & vbCrLf
                    StrReport &= "PhiVn = " & StrPhiExtShear.ToString("0.00") & " kip" & vbCrLf & vbCrLf
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiExtShear + StrFacDC(1) + StrFacDW(1) + StrFacEH(1) + StrFacEV(1)) / (-1 * StrFacLLIM(1, 0) + -1 * StrFacLS(1))
                        RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiExtShear + StrFacDC(1) + StrFacDW(1) + StrFacEH(1) + StrFacEV(1)) / (-1 * StrFacLLIM(1, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(1) * GamLLOpr / GamLLInv)
                    Else
                        RFInv = (StrPhiExtShear + StrFacDC(1) + StrFacEH(1) + StrFacEV(1)) / (-1 * StrFacLLIM(1, 0) + -1 * StrFacLS(1))
                        RFOpr = (StrPhiExtShear + StrFacDC(1) + StrFacEH(1) + StrFacEV(1)) / (-1 * StrFacLLIM(1, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(1) * GamLLOpr / GamLLInv)
                    End If
                    StrReport &= "---> Rating factors" & vbCrLf
                    If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                        StrReport &= MyVehicle.strVehicleType & " Factor = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                    Else
                        StrReport &= "Inventory = " & RFInv.ToString("0.00") & vbCrLf
                        StrReport &= "Operating = " & RFOpr.ToString("0.00") & vbCrLf & vbCrLf
                    End If
                    ' Row 5 is shear near the exterior wall for three cells.
                    MyVehicle.dblFloorRating(5, 0) = RFInv
                    MyVehicle.dblFloorRating(5, 1) = RFOpr
                    If RFInv < MyRating.dblInvRF Then
                        MyRating.dblInvRF = RFInv
                        MyRating.strInvLocation = "Floor - Shear near Exterior Wall"
                    End If
                    If RFOpr < MyRating.dblOpRF Then
                        MyRating.dblOpRF = RFOpr
                        MyRating.strOpLocation = "Floor - Shear near Exterior Wall"
                    End If
                End If

                '---------- Shear near interior wall in exterior span ----------
                If Not MyCulvOptions.bIsShearCapacityExcluded Then
                    ' Shear near the left interior wall in the exterior span, on member 7, rates
                    ' positive shear and writes row 6.
                    StrReport &= "*** Floor - Rating for Shear Capacity of Floor Near Int. Wall in Ext. Span ***" & vbCrLf & vbCrLf
                    ' The left-wall bars replace the corner bars for this positive-shear section.
                    ' The area is again the unreduced one.
                    StrBottomEffDepth = MyGeometry.dblFloorThick - MyConcreteCover.dblEdgeClBottomOfFloor - Math.Max(RatingBarDiameter(MyBtmLtWallReinf.strBar1), RatingBarDiameter(MyBtmLtWallReinf.strBar2)) / 2
                    StrBottomSteelArea = (RatingBarArea(MyBtmLtWallReinf.strBar1) + RatingBarArea(MyBtmLtWallReinf.strBar2)) * 12 / MyBtmLtWallReinf.dblSpa
                    StrBottomShearDepth = Math.Max(StrBottomEffDepth - StrBottomSteelArea * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Math.Max(0.9 * StrBottomEffDepth, 0.72 * StrFloorThick))
                    StrTopEffDepth = MyGeometry.dblFloorThick - MyGeometry.dblMudMatThick - MyConcreteCover.dblEdgeClTopOfFloor - RatingBarDiameter(MyTopExtReinf.strBar1) / 2
                    StrTopSteelArea = RatingBarArea(MyTopExtReinf.strBar1) * 12 / MyTopExtReinf.dblSpa
                    StrTopShearDepth = Math.Max(StrTopEffDepth - StrTopSteelArea * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Math.Max(0.9 * StrTopEffDepth, 0.72 * StrFloorThick))
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        ' Located from the left interior wall, as in the two-cell case, but the
                        ' forces below come from member 7.
                        StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrFloorThick, StrBottomShearDepth, "Floor - Lt Int Wall - Shear"))
                    Else
                        StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrFloorThick, StrBottomEffDepth, "Floor - Lt Int Wall - Shear"))
                    End If
                    StrDC(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(7, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDC(7, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrDW(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(7, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDW(7, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrEV(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(7, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEV(7, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrEH(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(7, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEH(7, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrLS(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(7, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesLS(7, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrLLIM(2, 0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(7, CInt(Math.Floor(StrCritLoc * 10)), 2, 0), MySecForcesLLIM(7, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 0))
                    StrLLIM(2, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(7, CInt(Math.Floor(StrCritLoc * 10)), 2, 1), MySecForcesLLIM(7, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 1))
                    StrDC(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(7, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesDC(7, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrDW(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(7, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesDW(7, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrEV(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(7, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesEV(7, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrEH(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(7, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesEH(7, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrLS(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(7, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesLS(7, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    ' The live shear comes from the positive envelope column, matching the
                    ' positive-shear rating.
                    StrLLIM(1, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(7, CInt(Math.Floor(StrCritLoc * 10)), 1, 1), MySecForcesLLIM(7, CInt(Math.Ceiling(StrCritLoc * 10)), 1, 1))
                    StrDC(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(7, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesDC(7, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrDW(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(7, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesDW(7, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrEV(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(7, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesEV(7, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrEH(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(7, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesEH(7, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrLS(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(7, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesLS(7, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrLLIM(0, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(7, CInt(Math.Floor(StrCritLoc * 10)), 0, 1), MySecForcesLLIM(7, CInt(Math.Ceiling(StrCritLoc * 10)), 0, 1))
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
                    ' Positive shear components take the Max factor, so Vu comes out positive.
                    If StrDC(1) > 0 Then StrFacDC(1) = GamDCMax * StrDC(1) Else StrFacDC(1) = GamDCMin * StrDC(1)
                    If StrDW(1) > 0 Then StrFacDW(1) = GamDWMax * StrDW(1) Else StrFacDW(1) = GamDWMin * StrDW(1)
                    If StrEV(1) > 0 Then StrFacEV(1) = GamEVMax * StrEV(1) Else StrFacEV(1) = GamEVMin * StrEV(1)
                    If StrEH(1) > 0 Then StrFacEH(1) = GamEHMax * StrEH(1) Else StrFacEH(1) = GamEHMin * StrEH(1)
                    If StrLS(1) > 0 Then StrFacLS(1) = GamLLInv * StrLS(1) Else StrFacLS(1) = 0
                    If StrLLIM(1, 1) > 0 Then StrFacLLIM(1, 1) = GamLLInv * StrLLIM(1, 1) Else StrFacLLIM(1, 1) = 0
                    ' Vu is built here from terms that favour positive shear, as for the two-cell
                    ' interior wall, and goes to the capacity calls without Math.Abs.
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
                        ' As at the two-cell interior wall, the negative envelope row shows dashes
                        ' for shear and axial force.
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
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrBottomSteelArea * MyBtmLtWallReinf.dblShearEff / 100, 12, StrBottomEffDepth, StrBottomShearDepth, StrPuMax, StrVu, StrMuMax, "Floor")
                        StrPhiIntShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                    ElseIf StrMuMin < 0 And StrMuMax < 0 Then
                        StrReport &= "Flexural tension will occur in top transverse reinforcing only." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to top transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrTopSteelArea, 12, StrTopEffDepth, StrTopShearDepth, StrPuMax, StrVu, Math.Abs(StrMuMin), "Floor")
                        StrPhiIntShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                    Else
                        StrReport &= "Flexural tension will occur in both top and bottom transverse reinforcing." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to bottom transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrBottomSteelArea * MyBtmLtWallReinf.dblShearEff / 100, 12, StrBottomEffDepth, StrBottomShearDepth, StrPuMax, StrVu, StrMuMax, "Floor")
                        StrPhiIntShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                        StrReport &= "---> Shear capacity related to top transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrTopSteelArea, 12, StrTopEffDepth, StrTopShearDepth, StrPuMax, StrVu, Math.Abs(StrMuMin), "Floor")
                        StrReport &= MyShearCapacity.strReport
                        StrPhiIntShear = Math.Min(StrPhiIntShear, MyShearCapacity.dblShearCap)
                    End If
                    StrReport &= "---> Controlling shear capacity" & vbCrLf
                    StrReport &= "PhiVn = " & StrPhiIntShear.ToString("0.00") & " kip" & vbCrLf & vbCrLf
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        ' Positive-shear rating: the factored permanent effects are subtracted
                        ' from the capacity.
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
                    ' Row 6 is shear near the interior wall in the exterior span.
                    MyVehicle.dblFloorRating(6, 0) = RFInv
                    MyVehicle.dblFloorRating(6, 1) = RFOpr
                    If RFInv < MyRating.dblInvRF Then
                        MyRating.dblInvRF = RFInv
                        MyRating.strInvLocation = "Floor - Shear near Interior Wall in Exterior Span"
                    End If
                    If RFOpr < MyRating.dblOpRF Then
                        MyRating.dblOpRF = RFOpr
                        MyRating.strOpLocation = "Floor - Shear near Interior Wall in Exterior Span"
                    End If
                End If

                '---------- Shear near interior wall in interior span ----------
                If Not MyCulvOptions.bIsShearCapacityExcluded Then
                    ' Shear near the right interior wall rates negative shear, like the exterior
                    ' wall and unlike the left interior wall. The live shear comes from column 0
                    ' and negative components take the Max factor. The result goes to row 7.
                    StrReport &= "*** Floor - Rating for Shear Capacity of Floor Near Int. Wall in Int. Span ***" & vbCrLf & vbCrLf
                    ' The right-wall bars supply the bottom depth, area and dv here. The top layer
                    ' is again strBar1 of MyTopExtReinf.
                    StrBottomEffDepth = MyGeometry.dblFloorThick - MyConcreteCover.dblEdgeClBottomOfFloor - Math.Max(RatingBarDiameter(MyBtmRtWallReinf.strBar1), RatingBarDiameter(MyBtmRtWallReinf.strBar2)) / 2
                    StrBottomSteelArea = (RatingBarArea(MyBtmRtWallReinf.strBar1) + RatingBarArea(MyBtmRtWallReinf.strBar2)) * 12 / MyBtmRtWallReinf.dblSpa
                    StrBottomShearDepth = Math.Max(StrBottomEffDepth - StrBottomSteelArea * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Math.Max(0.9 * StrBottomEffDepth, 0.72 * StrFloorThick))
                    StrTopEffDepth = MyGeometry.dblFloorThick - MyGeometry.dblMudMatThick - MyConcreteCover.dblEdgeClTopOfFloor - RatingBarDiameter(MyTopExtReinf.strBar1) / 2
                    StrTopSteelArea = RatingBarArea(MyTopExtReinf.strBar1) * 12 / MyTopExtReinf.dblSpa
                    StrTopShearDepth = Math.Max(StrTopEffDepth - StrTopSteelArea * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12) / 2, Math.Max(0.9 * StrTopEffDepth, 0.72 * StrFloorThick))
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        ' Located from the right interior wall, using dv under LRFR. The forces
                        ' below come from member 8.
                        StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrFloorThick, StrBottomShearDepth, "Floor - Rt Int Wall - Shear"))
                    Else
                        StrCritLoc = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, StrFloorThick, StrBottomEffDepth, "Floor - Rt Int Wall - Shear"))
                    End If
                    ' Member 8 is used for every lookup in this section.
                    StrDC(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(8, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDC(8, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrDW(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(8, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesDW(8, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrEV(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(8, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEV(8, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrEH(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(8, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesEH(8, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrLS(2) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(8, CInt(Math.Floor(StrCritLoc * 10)), 2), MySectionForces.dblSecForcesLS(8, CInt(Math.Ceiling(StrCritLoc * 10)), 2))
                    StrLLIM(2, 0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(8, CInt(Math.Floor(StrCritLoc * 10)), 2, 0), MySecForcesLLIM(8, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 0))
                    StrLLIM(2, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(8, CInt(Math.Floor(StrCritLoc * 10)), 2, 1), MySecForcesLLIM(8, CInt(Math.Ceiling(StrCritLoc * 10)), 2, 1))
                    StrDC(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(8, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesDC(8, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrDW(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(8, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesDW(8, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrEV(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(8, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesEV(8, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrEH(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(8, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesEH(8, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    StrLS(1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(8, CInt(Math.Floor(StrCritLoc * 10)), 1), MySectionForces.dblSecForcesLS(8, CInt(Math.Ceiling(StrCritLoc * 10)), 1))
                    ' Negative live shear from column 0 of member 8, matching the negative-shear
                    ' rating of this section.
                    StrLLIM(1, 0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(8, CInt(Math.Floor(StrCritLoc * 10)), 1, 0), MySecForcesLLIM(8, CInt(Math.Ceiling(StrCritLoc * 10)), 1, 0))
                    StrDC(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDC(8, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesDC(8, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrDW(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesDW(8, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesDW(8, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrEV(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEV(8, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesEV(8, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrEH(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesEH(8, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesEH(8, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrLS(0) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySectionForces.dblSecForcesLS(8, CInt(Math.Floor(StrCritLoc * 10)), 0), MySectionForces.dblSecForcesLS(8, CInt(Math.Ceiling(StrCritLoc * 10)), 0))
                    StrLLIM(0, 1) = MyStdFun.Interpolate(StrCritLoc, Math.Floor(StrCritLoc * 10) / 10, Math.Ceiling(StrCritLoc * 10) / 10, MySecForcesLLIM(8, CInt(Math.Floor(StrCritLoc * 10)), 0, 1), MySecForcesLLIM(8, CInt(Math.Ceiling(StrCritLoc * 10)), 0, 1))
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
                    ' Negative shear components take the Max factor, as at the exterior wall.
                    If StrDC(1) < 0 Then StrFacDC(1) = GamDCMax * StrDC(1) Else StrFacDC(1) = GamDCMin * StrDC(1)
                    If StrDW(1) < 0 Then StrFacDW(1) = GamDWMax * StrDW(1) Else StrFacDW(1) = GamDWMin * StrDW(1)
                    If StrEV(1) < 0 Then StrFacEV(1) = GamEVMax * StrEV(1) Else StrFacEV(1) = GamEVMin * StrEV(1)
                    If StrEH(1) < 0 Then StrFacEH(1) = GamEHMax * StrEH(1) Else StrFacEH(1) = GamEHMin * StrEH(1)
                    If StrLS(1) < 0 Then StrFacLS(1) = GamLLInv * StrLS(1) Else StrFacLS(1) = 0
                    If StrLLIM(1, 0) < 0 Then StrFacLLIM(1, 0) = GamLLInv * StrLLIM(1, 0) Else StrFacLLIM(1, 0) = 0
                    ' Vu is built from terms that favour negative shear, so the capacity calls
                    ' below take Math.Abs(StrVu).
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
                        ' Negative-shear layout: the negative envelope row prints live shear, and
                        ' the positive row prints the axial value.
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
                        ' The bottom area is reduced by MyBtmRtWallReinf.dblShearEff, the
                        ' percentage of the bars that set this section's depth.
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrBottomSteelArea * MyBtmRtWallReinf.dblShearEff / 100, 12, StrBottomEffDepth, StrBottomShearDepth, StrPuMax, Math.Abs(StrVu), StrMuMax, "Floor")
                        StrPhiIntShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                    ElseIf StrMuMin < 0 And StrMuMax < 0 Then
                        StrReport &= "Flexural tension will occur in top transverse reinforcing only." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to top transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrTopSteelArea, 12, StrTopEffDepth, StrTopShearDepth, StrPuMax, Math.Abs(StrVu), Math.Abs(StrMuMin), "Floor")
                        StrPhiIntShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                    Else
                        StrReport &= "Flexural tension will occur in both top and bottom transverse reinforcing." & vbCrLf & vbCrLf
                        StrReport &= "---> Shear capacity related to bottom transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrBottomSteelArea * MyBtmRtWallReinf.dblShearEff / 100, 12, StrBottomEffDepth, StrBottomShearDepth, StrPuMax, Math.Abs(StrVu), StrMuMax, "Floor")
                        StrPhiIntShear = MyShearCapacity.dblShearCap
                        StrReport &= MyShearCapacity.strReport
                        StrReport &= "---> Shear capacity related to top transverse reinforcing in flexural tension" & vbCrLf
                        MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, StrTopSteelArea, 12, StrTopEffDepth, StrTopShearDepth, StrPuMax, Math.Abs(StrVu), Math.Abs(StrMuMin), "Floor")
                        StrReport &= MyShearCapacity.strReport
                        StrPhiIntShear = Math.Min(StrPhiIntShear, MyShearCapacity.dblShearCap)
                    End If
                    StrReport &= "---> Controlling shear capacity" & vbCrLf
                    StrReport &= "PhiVn = " & StrPhiIntShear.ToString("0.00") & " kip" & vbCrLf & vbCrLf
                    If MyCulvOptions.bIsRatingMethodLRFR Then
                        ' Negative-shear rating with the sign flipped.
                        RFInv = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiIntShear + StrFacDC(1) + StrFacDW(1) + StrFacEH(1) + StrFacEV(1)) / (-1 * StrFacLLIM(1, 0) + -1 * StrFacLS(1))
                        RFOpr = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * StrPhiIntShear + StrFacDC(1) + StrFacDW(1) + StrFacEH(1) + StrFacEV(1)) / (-1 * StrFacLLIM(1, 0) * GamLLOpr / GamLLInv + -1 * StrFacLS(1) * GamLLOpr / GamLLInv)
                    Else
                        ' Example: PhiVn 25 kip, factored DC −9, EV −3, EH +2, LL+IM −5 and LS −1,
                        ' with GamLLInv 2.6 and GamLLOpr 1.95. That gives RFInv = 15 / 6 = 2.50
                        ' and RFOpr = 15 / 4.5 = 3.33.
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
                    ' Row 7 is shear near the interior wall in the interior span.
                    MyVehicle.dblFloorRating(7, 0) = RFInv
                    MyVehicle.dblFloorRating(7, 1) = RFOpr
                    ' Last comparison of the three-cell case. After it, MyRating holds the lowest
                    ' inventory and operating factors met in the run, each with its location text.
                    If RFInv < MyRating.dblInvRF Then
                        MyRating.dblInvRF = RFInv
                        MyRating.strInvLocation = "Floor - Shear near Interior Wall in Interior Span"
                    End If
                    If RFOpr < MyRating.dblOpRF Then
                        MyRating.dblOpRF = RFOpr
                        MyRating.strOpLocation = "Floor - Shear near Interior Wall in Interior Span"
                    End If
                End If

        End Select

        ' The report is stored once, after every section has appended its text.
        MyRating.strReport = StrReport
        ' The per-section factors are not in MyRating. They were written to
        ' MyVehicle.dblFloorRating as each section finished.
        Return MyRating
    End Function

End Module
