' Rates an interior culvert wall for combined axial load and bending at two critical sections, one
' near the top and one near the bottom, and returns the governing rating factors with a text
' report of every step. For each section the routine locates the critical point, interpolates
' unfactored component forces from tables stored every tenth of a unit along the wall, and builds
' two factored cases: Case 1 with the most compressive permanent load and Case 2 with the least. A
' section whose Case 1 compression stays under ten percent of gross axial capacity, with the
' neglect option on, is rated on flexure alone. Any other section is rated by intersecting a
' proportional load line with a column interaction diagram. Factors are stored per section on the
' vehicle object, the smaller of the two goes into the returned object, and one report string
' grows in order across both passes.
Partial Module LoadRating

    ''' <summary>
    ''' The result holds the lower inventory factor and the lower operating factor of the two
    ''' sections, each with a label naming where it governed, plus the full report in strReport. The
    ''' routine also writes into MyVehicle.dblIntWallRating, row 0 for the top section and row 1 for
    ''' the bottom, column 0 inventory and column 1 operating, so the caller sees both sections even
    ''' though only the governing one is returned. Both sections share the same local scratch
    ''' variables, and the bottom pass rewrites the force and factored-load arrays before reading
    ''' them.
    ''' </summary>
    Function GetIntWallRating(ByVal MyGeometry As cls_Geometry, _
                              ByVal MyMaterials As cls_Materials, _
                              ByVal MyConcreteCover As cls_ConcreteCover, _
                              ByVal MyLoadFactors As cls_LoadFactors, _
                              ByVal MyStructAnalysis As cls_StructAnalysis, _
                              ByVal MySectionForces As cls_SectionForces, _
                              ByVal MyResistFactors As cls_ResistFactors, _
                              ByVal MyCulvOptions As cls_CulvOptions, _
                              ByVal MySecForcesLLIM(,,,) As Double, _
                              ByVal MyIntWallReinf As cls_RatingReinf, _
                              ByVal MyVehicle As cls_Vehicle _
                             ) As cls_Rating

        ' Starts with the top section's factors and labels; the bottom section replaces a factor
        ' only when its own is strictly smaller, so this object ends up holding the governing
        ' value for each rating level.
        Dim MyCritPts As New cls_Rating
        ' One StdFun instance serves every FindCritPt and Interpolate call in both passes.
        Dim StdFun As New StdFun
        ' Pos is filled and used only for the top section's interaction check and Neg only for the
        ' bottom's; neither is touched when a section takes the flexure-only branch.
        Dim MyColProperties_Pos, MyColProperties_Neg As New cls_ColumnProperties
        ' Replaced by the diagram that ConcreteDesign.GetInteractionDiagram returns for each
        ' section; the search below reads column 0 of its rows as axial and column 1 as moment,
        ' for indices 0 through iUpperBound.
        Dim MyColCapacity As New cls_ColumnCapacity
        ' ElevAlongWall_ft first holds the top critical point and is then overwritten by the
        ' bottom one; the two reference positions are computed once and each is passed to its own
        ' FindCritPt call.
        Dim ElevAlongWall_ft, ElevAlongSpaTop_ft, ElevAlongSpaBtm_ft As Double
        ' Index 0 is axial force and index 2 is moment; index 1 is never used. In the
        ' two-dimensional arrays the second index is the case, 0 for Case 1 and 1 for Case 2.
        ' UnfactoredLL is the exception: there the second index is the live load envelope, 0 for min
        ' and 1 for max.
        Dim DCft(2), DWft(2), EVft(2), EHft(2), LSft(2), UnfactoredLL(2, 1), DCin(2), DWin(2), EVin(2), EHin(2), LSin(2), _
            FactoredLL2(2, 1), FactoredAxial1(2, 1), FactoredAxial2(2, 1), FactoredAxial3(2, 1) As Double
        ' Asreqd and dCover are used only in the flexure-only branch. Asreqd holds the bar area
        ' supplied per 12-inch strip, which the report prints as As Provided, and dCover holds the
        ' depth to that steel. ReinfRatio holds the total steel ratio tested in the interaction
        ' branch.
        Dim Asreqd, dCover, ReinfRatio As Double
        ' Scale applied to both the height and the width of the column strip when reinforcing
        ' falls below the minimum ratio; 1.0 means no reduction, and the value is read only on the
        ' path that reassigns it.
        Dim ReducedHt As Double = 1.0
        ' L_Slope and C_Slope describe the demand line, axial = L_Slope × moment + C_Slope.
        ' Temp_MinMax_1 and Temp_MinMax_2 are the slope and intercept of one interaction diagram
        ' segment, and the two lines cross at the capacity point.
        Dim Temp_MinMax_1, Temp_MinMax_2, L_Slope, C_Slope, TTLAxial As Double
        ' PhiMn has two roles: the pure flexural capacity in the flexure-only branch, and the
        ' moment at the intersection point in the interaction branch, where Ptot is the matching
        ' axial value.
        Dim Ptot, PhiMn, InvRF, OpRF As Double
        ' Permanent components get their max factor when their force works toward the case being
        ' built and their min factor otherwise; LLInvFact and LLOprFact scale both vehicle load
        ' and live surcharge, at inventory and operating level.
        Dim DCMaxFact, DCMinFact, DWMaxFact, DWMinFact, EVMaxFact, EVMinFact, EHMaxFact, EHMinFact, LLInvFact, LLOprFact As Double
        Dim sRatingIntermediateCalcs As String

        'Identify load factors to apply..........................
        If MyCulvOptions.bIsRatingMethodLRFR = True Then
            ' Only the three listed vehicle types assign factors under LRFR; any other string
            ' leaves all ten at the Double default of 0.
            Select Case MyVehicle.strVehicleType
                Case "Design"
                    DCMaxFact = MyLoadFactors.dblLRFR_Strength1_DC_MaxGamma
                    DCMinFact = MyLoadFactors.dblLRFR_Strength1_DC_MinGamma
                    DWMaxFact = MyLoadFactors.dblLRFR_Strength1_DW_MaxGamma
                    DWMinFact = MyLoadFactors.dblLRFR_Strength1_DW_MinGamma
                    EVMaxFact = MyLoadFactors.dblLRFR_Strength1_EV_MaxGamma
                    EVMinFact = MyLoadFactors.dblLRFR_Strength1_EV_MinGamma
                    EHMaxFact = MyLoadFactors.dblLRFR_Strength1_EH_MaxGamma
                    ' In every LRFR case the minimum horizontal earth pressure factor is half the
                    ' stored minimum gamma; for example, a stored 0.90 becomes 0.45 here.
                    EHMinFact = MyLoadFactors.dblLRFR_Strength1_EH_MinGamma * 0.5
                    LLInvFact = MyLoadFactors.dblLRFR_Strength1_LLIM_Gamma_Dsn_Inv
                    LLOprFact = MyLoadFactors.dblLRFR_Strength1_LLIM_Gamma_Dsn_Opr
                Case "Legal"
                    DCMaxFact = MyLoadFactors.dblLRFR_Strength1_DC_MaxGamma
                    DCMinFact = MyLoadFactors.dblLRFR_Strength1_DC_MinGamma
                    DWMaxFact = MyLoadFactors.dblLRFR_Strength1_DW_MaxGamma
                    DWMinFact = MyLoadFactors.dblLRFR_Strength1_DW_MinGamma
                    EVMaxFact = MyLoadFactors.dblLRFR_Strength1_EV_MaxGamma
                    EVMinFact = MyLoadFactors.dblLRFR_Strength1_EV_MinGamma
                    EHMaxFact = MyLoadFactors.dblLRFR_Strength1_EH_MaxGamma
                    EHMinFact = MyLoadFactors.dblLRFR_Strength1_EH_MinGamma * 0.5
                    LLInvFact = MyLoadFactors.dblLRFR_Strength1_LLIM_Gamma_Legal
                    LLOprFact = MyLoadFactors.dblLRFR_Strength1_LLIM_Gamma_Legal
                ' Permit vehicles switch every permanent factor to the Strength II set and, like
                ' legal vehicles, use one live factor for both levels.
                Case "Permit"
                    DCMaxFact = MyLoadFactors.dblLRFR_Strength2_DC_MaxGamma
                    DCMinFact = MyLoadFactors.dblLRFR_Strength2_DC_MinGamma
                    DWMaxFact = MyLoadFactors.dblLRFR_Strength2_DW_MaxGamma
                    DWMinFact = MyLoadFactors.dblLRFR_Strength2_DW_MinGamma
                    EVMaxFact = MyLoadFactors.dblLRFR_Strength2_EV_MaxGamma
                    EVMinFact = MyLoadFactors.dblLRFR_Strength2_EV_MinGamma
                    EHMaxFact = MyLoadFactors.dblLRFR_Strength2_EH_MaxGamma
                    EHMinFact = MyLoadFactors.dblLRFR_Strength2_EH_MinGamma * 0.5
                    LLInvFact = MyLoadFactors.dblLRFR_Strength2_LLIM_Gamma_Permit
                    LLOprFact = MyLoadFactors.dblLRFR_Strength2_LLIM_Gamma_Permit
            End Select
        Else
            ' LFR factors are one gamma times a beta per load. DC and EV use the same product for
            ' max and min, so under LFR the two cases differ only in how EH is factored. Gamma
            ' cancels in LLOprFact / LLInvFact, leaving the ratio of the operating beta to the
            ' inventory live-load beta.
            DCMaxFact = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_DC
            DCMinFact = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_DC
            ' DW gets zero under LFR, so DW forces drop out of every factored sum, and the report
            ' omits the DW row whenever the method is not LRFR.
            DWMaxFact = 0.0
            DWMinFact = 0.0
            EVMaxFact = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_EV
            EVMinFact = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_EV
            EHMaxFact = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_MaxEH
            EHMinFact = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_MinEH
            LLInvFact = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_LLIM_Inv
            LLOprFact = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_LLIM_Opr
        End If

        '****************************************************************************************************
        '*** Find critical point for evaluating capacity of wall
        '****************************************************************************************************
        ElevAlongSpaTop_ft = (MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick)
        ' The bottom reference position is floor thickness less mud mat thickness, mirroring the
        ' top one (slab thickness less integral wearing surface); it waits unused until the second
        ' FindCritPt call.
        ElevAlongSpaBtm_ft = MyGeometry.dblFloorThick - MyGeometry.dblMudMatThick

        ' FindCritPt turns the reference position and the label string into the station along the
        ' wall where the section is checked, and every force below is read at that station.
        ElevAlongWall_ft = StdFun.FindCritPt(MyGeometry, _
                                             MyCulvOptions, _
                                             MyStructAnalysis, _
                                             ElevAlongSpaTop_ft, _
                                             0.0, _
                                             "Int Wall - Top - Flexure")

        '****************************************************************************************************
        '*** Initialize string to hold report and intermediate results
        '****************************************************************************************************
        sRatingIntermediateCalcs = "*** Interior Wall - Rating for P-M Capacity Near Top of Interior Wall ***" _
                                 & vbCrLf & vbCrLf
        ' The report opens with the section header and the critical point to three decimals; every
        ' later step appends to this same string.
        sRatingIntermediateCalcs = sRatingIntermediateCalcs _
                                 & "---> Critical section is at " & ElevAlongWall_ft.ToString("0.000") & " point." & vbCrLf

        '****************************************************************************************************
        '*** Get section forces at critical section
        '****************************************************************************************************
        'Unfactored moments
        DCft(2) = StdFun.Interpolate(ElevAlongWall_ft, _
                                     Math.Floor(ElevAlongWall_ft * 10) / 10, _
                                     Math.Ceiling(ElevAlongWall_ft * 10) / 10, _
                                     MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells + 1, Math.Floor(ElevAlongWall_ft * 10), 2), _
                                     MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells + 1, Math.Ceiling(ElevAlongWall_ft * 10), 2))

        ' Each component force is interpolated linearly between the two stored stations that
        ' bracket the critical point. Floor and Ceiling of ten times the position give the station
        ' indices, and the same values divided by 10 give their positions. A position of 2.37
        ' reads stations 23 and 24 at 2.3 and 2.4 and lands 70 percent of the way between them. A
        ' position exactly on a station gives equal bounds and equal table values. Every table is
        ' read at member slot iNoOfCells + 1.
        DWft(2) = StdFun.Interpolate(ElevAlongWall_ft, _
                                     Math.Floor(ElevAlongWall_ft * 10) / 10, _
                                     Math.Ceiling(ElevAlongWall_ft * 10) / 10, _
                                     MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells + 1, Math.Floor(ElevAlongWall_ft * 10), 2), _
                                     MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells + 1, Math.Ceiling(ElevAlongWall_ft * 10), 2))

        EVft(2) = StdFun.Interpolate(ElevAlongWall_ft, _
                                     Math.Floor(ElevAlongWall_ft * 10) / 10, _
                                     Math.Ceiling(ElevAlongWall_ft * 10) / 10, _
                                     MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells + 1, Math.Floor(ElevAlongWall_ft * 10), 2), _
                                     MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells + 1, Math.Ceiling(ElevAlongWall_ft * 10), 2))

        EHft(2) = StdFun.Interpolate(ElevAlongWall_ft, _
                                     Math.Floor(ElevAlongWall_ft * 10) / 10, _
                                     Math.Ceiling(ElevAlongWall_ft * 10) / 10, _
                                     MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells + 1, Math.Floor(ElevAlongWall_ft * 10), 2), _
                                     MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells + 1, Math.Ceiling(ElevAlongWall_ft * 10), 2))

        ' Live surcharge is read from a section force table like the permanent loads, but the case
        ' blocks factor it with the live load factor and drop it from any case whose sign it does
        ' not match.
        LSft(2) = StdFun.Interpolate(ElevAlongWall_ft, _
                                     Math.Floor(ElevAlongWall_ft * 10) / 10, _
                                     Math.Ceiling(ElevAlongWall_ft * 10) / 10, _
                                     MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells + 1, Math.Floor(ElevAlongWall_ft * 10), 2), _
                                     MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells + 1, Math.Ceiling(ElevAlongWall_ft * 10), 2))

        ' The fourth index picks the live load envelope, 0 for min and 1 for max, as the report
        ' labels show. These values are unfactored; LLInvFact is applied when
        ' FactoredLL2 is built.
        UnfactoredLL(2, 0) = StdFun.Interpolate(ElevAlongWall_ft, _
                                              Math.Floor(ElevAlongWall_ft * 10) / 10, _
                                              Math.Ceiling(ElevAlongWall_ft * 10) / 10, _
                                              MySecForcesLLIM(MyGeometry.iNoOfCells + 1, Math.Floor(ElevAlongWall_ft * 10), 2, 0), _
                                              MySecForcesLLIM(MyGeometry.iNoOfCells + 1, Math.Ceiling(ElevAlongWall_ft * 10), 2, 0))

        ' The max-envelope live moment is kept alongside the min one because each case later picks
        ' whichever envelope moment matches the sign of its factored permanent moment.
        UnfactoredLL(2, 1) = StdFun.Interpolate(ElevAlongWall_ft, _
                                              Math.Floor(ElevAlongWall_ft * 10) / 10, _
                                              Math.Ceiling(ElevAlongWall_ft * 10) / 10, _
                                              MySecForcesLLIM(MyGeometry.iNoOfCells + 1, Math.Floor(ElevAlongWall_ft * 10), 2, 1), _
                                              MySecForcesLLIM(MyGeometry.iNoOfCells + 1, Math.Ceiling(ElevAlongWall_ft * 10), 2, 1))

        'Unfactored axial forces
        DCft(0) = StdFun.Interpolate(ElevAlongWall_ft, _
                                     Math.Floor(ElevAlongWall_ft * 10) / 10, _
                                     Math.Ceiling(ElevAlongWall_ft * 10) / 10, _
                                     MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells + 1, Math.Floor(ElevAlongWall_ft * 10), 0), _
                                     MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells + 1, Math.Ceiling(ElevAlongWall_ft * 10), 0))

        ' Component 0 of the same tables holds the axial values, whose signs drive every factor
        ' choice below. Compression is negative, as the report's negation of these sums under
        ' "Factored Compressive Axial Load" shows.
        DWft(0) = StdFun.Interpolate(ElevAlongWall_ft, _
                                     Math.Floor(ElevAlongWall_ft * 10) / 10, _
                                     Math.Ceiling(ElevAlongWall_ft * 10) / 10, _
                                     MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells + 1, Math.Floor(ElevAlongWall_ft * 10), 0), _
                                     MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells + 1, Math.Ceiling(ElevAlongWall_ft * 10), 0))

        EVft(0) = StdFun.Interpolate(ElevAlongWall_ft, _
                                     Math.Floor(ElevAlongWall_ft * 10) / 10, _
                                     Math.Ceiling(ElevAlongWall_ft * 10) / 10, _
                                     MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells + 1, Math.Floor(ElevAlongWall_ft * 10), 0), _
                                     MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells + 1, Math.Ceiling(ElevAlongWall_ft * 10), 0))

        EHft(0) = StdFun.Interpolate(ElevAlongWall_ft, _
                                     Math.Floor(ElevAlongWall_ft * 10) / 10, _
                                     Math.Ceiling(ElevAlongWall_ft * 10) / 10, _
                                     MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells + 1, Math.Floor(ElevAlongWall_ft * 10), 0), _
                                     MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells + 1, Math.Ceiling(ElevAlongWall_ft * 10), 0))

        LSft(0) = StdFun.Interpolate(ElevAlongWall_ft, _
                                     Math.Floor(ElevAlongWall_ft * 10) / 10, _
                                     Math.Ceiling(ElevAlongWall_ft * 10) / 10, _
                                     MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells + 1, Math.Floor(ElevAlongWall_ft * 10), 0), _
                                     MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells + 1, Math.Ceiling(ElevAlongWall_ft * 10), 0))

        ' Only the min-envelope axial feeds Case 1, and only the max-envelope axial feeds Case 2.
        UnfactoredLL(0, 0) = StdFun.Interpolate(ElevAlongWall_ft, _
                                              Math.Floor(ElevAlongWall_ft * 10) / 10, _
                                              Math.Ceiling(ElevAlongWall_ft * 10) / 10, _
                                              MySecForcesLLIM(MyGeometry.iNoOfCells + 1, Math.Floor(ElevAlongWall_ft * 10), 0, 0), _
                                              MySecForcesLLIM(MyGeometry.iNoOfCells + 1, Math.Ceiling(ElevAlongWall_ft * 10), 0, 0))

        UnfactoredLL(0, 1) = StdFun.Interpolate(ElevAlongWall_ft, _
                                              Math.Floor(ElevAlongWall_ft * 10) / 10, _
                                              Math.Ceiling(ElevAlongWall_ft * 10) / 10, _
                                              MySecForcesLLIM(MyGeometry.iNoOfCells + 1, Math.Floor(ElevAlongWall_ft * 10), 0, 1), _
                                              MySecForcesLLIM(MyGeometry.iNoOfCells + 1, Math.Ceiling(ElevAlongWall_ft * 10), 0, 1))

        '****************************************************************************************************
        '*** Set factored loads - Case 1
        '****************************************************************************************************
        If DCft(0) <= 0 Then
            ' Case 1 builds the most compressive permanent load: a component whose axial force is
            ' compressive or zero takes its max factor, and a tensile one takes its min factor.
            ' The factor picked by the axial sign also scales that component's moment, so moments
            ' are not factored independently. With factors of 1.25 and 0.90, a DC axial of -10 kip
            ' becomes -12.5 kip here and -9 kip in Case 2.
            DCin(0) = DCMaxFact * DCft(0)       'Permanent loads
            DCin(2) = DCMaxFact * DCft(2)
        Else
            DCin(0) = DCMinFact * DCft(0)
            DCin(2) = DCMinFact * DCft(2)
        End If
        If DWft(0) <= 0 Then
            DWin(0) = DWMaxFact * DWft(0)
            DWin(2) = DWMaxFact * DWft(2)
        Else
            DWin(0) = DWMinFact * DWft(0)
            DWin(2) = DWMinFact * DWft(2)
        End If
        If EVft(0) <= 0 Then
            EVin(0) = EVMaxFact * EVft(0)
            EVin(2) = EVMaxFact * EVft(2)
        Else
            EVin(0) = EVMinFact * EVft(0)
            EVin(2) = EVMinFact * EVft(2)
        End If
        If EHft(0) <= 0 Then
            EHin(0) = EHMaxFact * EHft(0)
            EHin(2) = EHMaxFact * EHft(2)
        Else
            EHin(0) = EHMinFact * EHft(0)
            EHin(2) = EHMinFact * EHft(2)
        End If
        If LSft(0) <= 0 Then
            ' Live surcharge enters Case 1 only when its axial force is compressive or zero,
            ' factored by LLInvFact; otherwise its axial force and moment are both zeroed, so it
            ' never lessens the Case 1 compression.
            LSin(0) = LLInvFact * LSft(0)       'Live Surcharge
            LSin(2) = LLInvFact * LSft(2)
        Else
            LSin(0) = 0
            LSin(2) = 0
        End If
        ' Index 0 collects the factored permanent axial force and index 2 the factored permanent
        ' moment for Case 1, both still signed; for example, DC -12.5, DW -1.5, EV -20 and EH -1
        ' sum to -35 kip.
        FactoredAxial1(0, 0) = DCin(0) + DWin(0) + EVin(0) + EHin(0)
        FactoredAxial1(2, 0) = DCin(2) + DWin(2) + EVin(2) + EHin(2)

        ' Vehicle load joins Case 1 only when the min-envelope axial is compressive or zero;
        ' otherwise Case 1 carries only the surcharge as live demand.
        If UnfactoredLL(0, 0) <= 0 Then
            FactoredLL2(0, 0) = LLInvFact * UnfactoredLL(0, 0)    'Live and Dynamic Load
            ' The live moment envelope is matched to the sign of the signed permanent moment, max
            ' when that moment is positive and min otherwise, so live and permanent bending add.
            ' This test must run before the Abs below, which discards that sign.
            If FactoredAxial1(2, 0) > 0 Then
                FactoredLL2(2, 0) = LLInvFact * UnfactoredLL(2, 1)
            Else
                FactoredLL2(2, 0) = LLInvFact * UnfactoredLL(2, 0)
            End If
        Else
            FactoredLL2(0, 0) = 0
            FactoredLL2(2, 0) = 0
        End If

        ' From here the Case 1 permanent moment is a magnitude, because the interaction search and
        ' the rating factor formulas work with positive moments; the axial entries keep their
        ' signs.
        FactoredAxial1(2, 0) = Math.Abs(FactoredAxial1(2, 0))
        ' FactoredAxial2 is the inventory-level live demand, vehicle load plus live surcharge,
        ' with a signed axial force and an absolute moment.
        FactoredAxial2(0, 0) = FactoredLL2(0, 0) + LSin(0)
        FactoredAxial2(2, 0) = Math.Abs(FactoredLL2(2, 0) + LSin(2))
        ' FactoredAxial3 is the same live demand rescaled to operating level by LLOprFact /
        ' LLInvFact. With inventory and operating factors of 1.75 and 1.35, a live axial force of
        ' -20 kip becomes about -15.43 kip, and a live moment of 100 in-kip becomes about 77.14
        ' in-kip.
        FactoredAxial3(0, 0) = (FactoredLL2(0, 0) + LSin(0)) * LLOprFact / LLInvFact
        FactoredAxial3(2, 0) = Math.Abs((FactoredLL2(2, 0) + LSin(2)) * LLOprFact / LLInvFact)

        '****************************************************************************************************
        '*** Set factored loads - Case 2
        '****************************************************************************************************
        If DCft(0) >= 0 Then
            ' Case 2 reverses the rule to get the least compressive permanent load: tensile or
            ' zero axial force takes the max factor and compressive axial force the min. Only the
            ' second-index slots are written, so the Case 1 totals survive in FactoredAxial1
            ' through FactoredAxial3 while DCin and the other per-component arrays are
            ' overwritten.
            DCin(0) = DCMaxFact * DCft(0)       'Permanent loads
            DCin(2) = DCMaxFact * DCft(2)
        Else
            DCin(0) = DCMinFact * DCft(0)
            DCin(2) = DCMinFact * DCft(2)
        End If
        If DWft(0) >= 0 Then
            DWin(0) = DWMaxFact * DWft(0)
            DWin(2) = DWMaxFact * DWft(2)
        Else
            DWin(0) = DWMinFact * DWft(0)
            DWin(2) = DWMinFact * DWft(2)
        End If
        If EVft(0) >= 0 Then
            EVin(0) = EVMaxFact * EVft(0)
            EVin(2) = EVMaxFact * EVft(2)
        Else
            EVin(0) = EVMinFact * EVft(0)
            EVin(2) = EVMinFact * EVft(2)
        End If
        If EHft(0) >= 0 Then
            EHin(0) = EHMaxFact * EHft(0)
            EHin(2) = EHMaxFact * EHft(2)
        Else
            EHin(0) = EHMinFact * EHft(0)
            EHin(2) = EHMinFact * EHft(2)
        End If
        ' Live surcharge joins Case 2 only when its axial force is tensile or zero, the mirror of
        ' Case 1.
        If LSft(0) >= 0 Then
            LSin(0) = LLInvFact * LSft(0)       'Live Surcharge
            LSin(2) = LLInvFact * LSft(2)
        Else
            LSin(0) = 0
            LSin(2) = 0
        End If
        ' Same sums as Case 1, stored at second index 1.
        FactoredAxial1(0, 1) = DCin(0) + DWin(0) + EVin(0) + EHin(0)
        FactoredAxial1(2, 1) = DCin(2) + DWin(2) + EVin(2) + EHin(2)

        ' Case 2 takes vehicle load only when the max-envelope axial is tensile or zero, so in
        ' this case live load can only reduce compression; a compressive max envelope leaves Case
        ' 2 without vehicle load.
        If UnfactoredLL(0, 1) >= 0 Then
            FactoredLL2(0, 1) = LLInvFact * UnfactoredLL(0, 1)    'Live and Dynamic Load
            If FactoredAxial1(2, 1) > 0 Then
                FactoredLL2(2, 1) = LLInvFact * UnfactoredLL(2, 1)
            Else
                FactoredLL2(2, 1) = LLInvFact * UnfactoredLL(2, 0)
            End If
        Else
            FactoredLL2(0, 1) = 0
            FactoredLL2(2, 1) = 0
        End If

        ' The same ordering holds as in Case 1: the envelope choice reads the signed moment before
        ' Abs removes its sign.
        FactoredAxial1(2, 1) = Math.Abs(FactoredAxial1(2, 1))
        FactoredAxial2(0, 1) = FactoredLL2(0, 1) + LSin(0)
        FactoredAxial2(2, 1) = Math.Abs(FactoredLL2(2, 1) + LSin(2))
        FactoredAxial3(0, 1) = (FactoredLL2(0, 1) + LSin(0)) * LLOprFact / LLInvFact
        FactoredAxial3(2, 1) = Math.Abs((FactoredLL2(2, 1) + LSin(2)) * LLOprFact / LLInvFact)

        '****************************************************************************************************
        '*** Determine whether to neglect axial load or check minimum reinforcing requirements
        '****************************************************************************************************
        If MyCulvOptions.bIsRatingMethodLRFR = True Then
            ' TTLAxial is the gross axial capacity of a 12-inch strip of wall: thickness × 12 ×
            ' concrete strength, times the compression resistance factor under LRFR only. A
            ' 12-inch wall with 4 ksi concrete and a factor of 0.75 gives 432 kip, so the
            ' threshold below is 43.2 kip. It is computed once here and reused for the bottom
            ' section.
            TTLAxial = MyResistFactors.dblPhiComp * MyGeometry.dblIntWallThick * 12 * MyMaterials.dblConcCompStr
        Else
            TTLAxial = MyGeometry.dblIntWallThick * 12 * MyMaterials.dblConcCompStr
        End If

        ' Only Case 1 is tested, since it carries the most compression; negating its signed
        ' permanent and live axial forces gives the compressive total. With -30 kip permanent and
        ' -8 kip live the total is 38 kip, under 43.2 kip, so with the neglect option on the
        ' section is rated in flexure only. A net tensile total is negative and passes whenever
        ' TTLAxial is positive.
        If -FactoredAxial1(0, 0) + -FactoredAxial2(0, 0) < 0.1 * TTLAxial And _
                MyCulvOptions.bIsAxialLoadInWallsNeglected = True Then

            ' The flexure-only report lists both live envelopes rather than a per-case choice,
            ' because this branch selects live moments by their sign further down.
            sRatingIntermediateCalcs = sRatingIntermediateCalcs & vbCrLf & _
                                             "---> Service-level component forces @ critical section" & _
                                             vbCrLf & vbTab & vbTab & "Axial (kip)" & vbTab & "Moment (in-kip)" & vbCrLf & _
                                             "DC" & vbTab & vbTab & DCft(0).ToString("0.00") & vbTab & vbTab & DCft(2).ToString("0.0") & vbCrLf
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & _
                                             "DW" & vbTab & vbTab & DWft(0).ToString("0.00") & vbTab & vbTab & DWft(2).ToString("0.0") & vbCrLf
            End If
            sRatingIntermediateCalcs = sRatingIntermediateCalcs & _
                                             "EV" & vbTab & vbTab & EVft(0).ToString("0.00") & vbTab & vbTab & EVft(2).ToString("0.0") & vbCrLf & _
                                             "EH" & vbTab & vbTab & EHft(0).ToString("0.00") & vbTab & vbTab & EHft(2).ToString("0.0") & vbCrLf & _
                                             "LS" & vbTab & vbTab & LSft(0).ToString("0.00") & vbTab & vbTab & LSft(2).ToString("0.0") & vbCrLf & _
                                             "LL+IM (min.)" & vbTab & UnfactoredLL(0, 0).ToString("0.00") & vbTab & vbTab & UnfactoredLL(2, 0).ToString("0.0") & vbCrLf & _
                                             "LL+IM (max.)" & vbTab & UnfactoredLL(0, 1).ToString("0.00") & vbTab & vbTab & UnfactoredLL(2, 1).ToString("0.0") & vbCrLf & vbCrLf

            sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Factored Compressive" _
                                                   & " Axial Load = " & (-FactoredAxial1(0, 0) + -FactoredAxial2(0, 0)).ToString("0.00") & " kip" _
                                                   & " < 10% of Gross Capacity = " & (0.1 * TTLAxial).ToString("0.00") & " kip" & vbCrLf _
                                                   & "Axial load will be neglected." & vbCrLf & vbCrLf

            ' Steel per 12-inch strip is the two bar areas summed and scaled by 12 over the
            ' spacing; bars whose areas add to 1.0 in^2 at 8-inch spacing give 1.5 in^2. The
            ' effective depth subtracts the cover and half the larger of the two bar diameters
            ' from the wall thickness.
            Asreqd = (RatingBarArea(MyIntWallReinf.strBar1) + RatingBarArea(MyIntWallReinf.strBar2)) * 12 / MyIntWallReinf.dblSpa
            dCover = MyGeometry.dblIntWallThick - MyConcreteCover.dblEdgeClTypical - _
                     System.Math.Max(RatingBarDiameter(MyIntWallReinf.strBar1), RatingBarDiameter(MyIntWallReinf.strBar2)) / 2
            ' One flexural capacity serves both moment signs, because the same steel and depth
            ' apply to either face.
            PhiMn = ConcreteDesign.GetMomentCapacity(Asreqd, dCover, 12, MyResistFactors, MyMaterials)
            ' The positive-moment pass picks each permanent factor by the sign of that component's
            ' moment, max for positive and min otherwise, replacing the axial-based choices made
            ' for the cases. Live surcharge and vehicle load count only when their moment is
            ' positive.
            If DCft(2) > 0 Then
                DCin(2) = DCMaxFact * DCft(2)       'Permanent loads
            Else
                DCin(2) = DCMinFact * DCft(2)
            End If
            If DWft(2) > 0 Then
                DWin(2) = DWMaxFact * DWft(2)
            Else
                DWin(2) = DWMinFact * DWft(2)
            End If
            If EVft(2) > 0 Then
                EVin(2) = EVMaxFact * EVft(2)
            Else
                EVin(2) = EVMinFact * EVft(2)
            End If
            If EHft(2) > 0 Then
                EHin(2) = EHMaxFact * EHft(2)
            Else
                EHin(2) = EHMinFact * EHft(2)
            End If
            If LSft(2) > 0 Then
                LSin(2) = LLInvFact * LSft(2)       'Live Surcharge
            Else
                LSin(2) = 0
            End If
            ' FactoredLL2(2, 1) is reused to hold the positive live moment; its Case 2 value is
            ' not read again on this branch.
            If UnfactoredLL(2, 1) > 0 Then
                FactoredLL2(2, 1) = LLInvFact * UnfactoredLL(2, 1)    'Live and Dynamic Load
            Else
                FactoredLL2(2, 1) = 0
            End If

            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                ' Capacity is scaled under LRFR by the condition and system factor product, with a
                ' floor of 0.85. The factored permanent moments are subtracted, and the remainder
                ' is divided by the live moment. With PhiMn of 600 in-kip, a product of 0.95,
                ' permanent moments totalling 200 and a live moment of 100, InvRF is (570 - 200) /
                ' 100 = 3.70. At operating level the denominator becomes 100 × LLOprFact /
                ' LLInvFact.
                InvRF = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * PhiMn - DCin(2) - DWin(2) - EHin(2) - EVin(2)) / (FactoredLL2(2, 1) + LSin(2))
                OpRF = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * PhiMn - DCin(2) - DWin(2) - EHin(2) - EVin(2)) / (FactoredLL2(2, 1) * LLOprFact / LLInvFact + LSin(2) * LLOprFact / LLInvFact)
            Else
                ' LFR leaves out DW and the condition and system factor product.
                InvRF = (PhiMn - DCin(2) - EHin(2) - EVin(2)) / (FactoredLL2(2, 1) + LSin(2))
                OpRF = (PhiMn - DCin(2) - EHin(2) - EVin(2)) / (FactoredLL2(2, 1) * LLOprFact / LLInvFact + LSin(2) * LLOprFact / LLInvFact)
            End If
            ' The negative-moment pass flips the factor choice: negative component moments now
            ' take the max factor and positive ones the min, and only negative live surcharge and
            ' vehicle moments count.
            If DCft(2) < 0 Then
                DCin(2) = DCMaxFact * DCft(2)       'Permanent loads
            Else
                DCin(2) = DCMinFact * DCft(2)
            End If
            If DWft(2) < 0 Then
                DWin(2) = DWMaxFact * DWft(2)
            Else
                DWin(2) = DWMinFact * DWft(2)
            End If
            If EVft(2) < 0 Then
                EVin(2) = EVMaxFact * EVft(2)
            Else
                EVin(2) = EVMinFact * EVft(2)
            End If
            If EHft(2) < 0 Then
                EHin(2) = EHMaxFact * EHft(2)
            Else
                EHin(2) = EHMinFact * EHft(2)
            End If
            If LSft(2) < 0 Then
                LSin(2) = LLInvFact * LSft(2)       'Live Surcharge
            Else
                LSin(2) = 0
            End If
            If UnfactoredLL(2, 0) < 0 Then
                FactoredLL2(2, 0) = LLInvFact * UnfactoredLL(2, 0)    'Live and Dynamic Load
            Else
                FactoredLL2(2, 0) = 0
            End If
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                ' Negative moments keep their signs, so PhiMn plus the sum is the capacity less
                ' the permanent magnitude, and negating the live terms makes the denominator
                ' positive; Math.Min keeps the governing sign. A zero live moment in either pass
                ' gives an infinite or NaN ratio under Double division rather than an exception.
                InvRF = System.Math.Min(InvRF, (System.Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * PhiMn + DCin(2) + DWin(2) + EHin(2) + EVin(2)) / (-FactoredLL2(2, 0) + -LSin(2)))
                OpRF = System.Math.Min(OpRF, (System.Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * PhiMn + DCin(2) + DWin(2) + EHin(2) + EVin(2)) / (-FactoredLL2(2, 0) * LLOprFact / LLInvFact + -LSin(2) * LLOprFact / LLInvFact))
            Else
                InvRF = System.Math.Min(InvRF, (PhiMn + DCin(2) + EHin(2) + EVin(2)) / (-FactoredLL2(2, 0) + -LSin(2)))
                OpRF = System.Math.Min(OpRF, (PhiMn + DCin(2) + EHin(2) + EVin(2)) / (-FactoredLL2(2, 0) * LLOprFact / LLInvFact + -LSin(2) * LLOprFact / LLInvFact))
            End If

            ' In the report, a strBar2 of "0" means a single bar size. Two equal sizes are shown
            ' as one size at half the spacing, so #6 & #6 at 12 in prints as "#6 @ 6.0 in";
            ' unequal sizes print both at the full spacing.
            If MyIntWallReinf.strBar2 <> "0" Then
                If MyIntWallReinf.strBar1 = MyIntWallReinf.strBar2 Then
                    sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Provided reinforcing is #" & MyIntWallReinf.strBar1 & " @ " & (MyIntWallReinf.dblSpa / 2).ToString("0.0") & " in" & vbCrLf
                Else
                    sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Provided reinforcing is #" & MyIntWallReinf.strBar1 & " & #" & MyIntWallReinf.strBar2 & " @ " & (MyIntWallReinf.dblSpa).ToString("0.0") & " in" & vbCrLf
                End If
            Else
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Provided reinforcing is #" & MyIntWallReinf.strBar1 & " @ " & (MyIntWallReinf.dblSpa).ToString("0.0") & " in" & vbCrLf
            End If

            ' As Provided is the strip area computed above, and de is the depth used for that
            ' capacity.
            sRatingIntermediateCalcs = sRatingIntermediateCalcs & _
                                             "As Provided = " & Asreqd.ToString("0.000") & " in^2, de = " & dCover.ToString("0.00") & " in, PhiMn = " & PhiMn.ToString("0.0") & " in-kip" & vbCrLf & vbCrLf
        Else

            ' The interaction branch prints the same bar description per face, since the column
            ' section below places that area on each face.
            If MyIntWallReinf.strBar2 <> "0" Then
                If MyIntWallReinf.strBar1 = MyIntWallReinf.strBar2 Then
                    sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Provided reinforcing is #" & MyIntWallReinf.strBar1 & " @ " & (MyIntWallReinf.dblSpa / 2).ToString("0.0") & " in. for each face." & vbCrLf & vbCrLf
                Else
                    sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Provided reinforcing is #" & MyIntWallReinf.strBar1 & " & #" & MyIntWallReinf.strBar2 & " @ " & (MyIntWallReinf.dblSpa).ToString("0.0") & " in. for each face." & vbCrLf & vbCrLf
                End If
            Else
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Provided reinforcing is #" & MyIntWallReinf.strBar1 & " @ " & (MyIntWallReinf.dblSpa).ToString("0.0") & " in. for each face." & vbCrLf & vbCrLf
            End If
            ' The column is a 12-inch strip as deep as the wall, with the same per-foot area as
            ' both tension and compression steel. Both steel depths use the cover plus half the
            ' strBar1 diameter, measured from opposite faces.
            MyColProperties_Pos.dblSecHeight = MyGeometry.dblIntWallThick
            MyColProperties_Pos.dblSecWidth = 12.0
            MyColProperties_Pos.dblAsTens = (RatingBarArea(MyIntWallReinf.strBar1) + RatingBarArea(MyIntWallReinf.strBar2)) * 12 / MyIntWallReinf.dblSpa
            MyColProperties_Pos.dblAsComp = MyColProperties_Pos.dblAsTens
            MyColProperties_Pos.dbl_dTens = MyGeometry.dblIntWallThick - MyConcreteCover.dblEdgeClTypical - RatingBarDiameter(MyIntWallReinf.strBar1) / 2.0#
            MyColProperties_Pos.dbl_dComp = MyConcreteCover.dblEdgeClTypical + RatingBarDiameter(MyIntWallReinf.strBar1) / 2.0#
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "---> Check minimum reinforcing requirements per AASHTO LRFD Art. 5.7.4.2." & vbCrLf
            Else
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "---> Check minimum reinforcing requirements per AASHTO Std. Spec. 8.18.1.2." & vbCrLf
            End If
            sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Section Ht. = " & MyColProperties_Pos.dblSecHeight.ToString("0.00") & " in., Section Wt. = " & MyColProperties_Pos.dblSecWidth.ToString("0.00") & " in., As Total = " & (MyColProperties_Pos.dblAsComp + MyColProperties_Pos.dblAsTens).ToString("0.000") & " in^2" & vbCrLf

            ' The ratio counts both faces over the full strip; 0.4 in^2 per face in a 12 by 12 in
            ' strip gives 0.8 / 144, about 0.56 percent.
            ReinfRatio = (MyColProperties_Pos.dblAsComp + MyColProperties_Pos.dblAsTens) / (MyColProperties_Pos.dblSecWidth * MyColProperties_Pos.dblSecHeight)
            sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Reinf. Ratio = " & (ReinfRatio * 100.0).ToString("0.00") & "%" & vbCrLf
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                ' The LRFR minimum is 0.135 times concrete strength over steel yield; 4 ksi and 60
                ' ksi give 0.9 percent, so the 0.56 percent example falls short and the section is
                ' reduced.
                If ReinfRatio < 0.135 * MyMaterials.dblConcCompStr / MyMaterials.dblReinfYieldStr Then
                    sRatingIntermediateCalcs = sRatingIntermediateCalcs & "<< Reinforcing does not satisfy minimum reinforcing limits per AASHTO" & vbCrLf & _
                                                 "LRFD Eq. 5.7.4.2-3.  Use a reduced section for analysis. >>" & vbCrLf & vbCrLf
                    ' The scale is the square root of the steel area times the reciprocal of that
                    ' limit, capped at 100, over the gross area; scaling both sides by it sets the
                    ' reduced area to steel × that factor. In the example the reciprocal is 111.1,
                    ' so the cap of 100 applies, and the scale is √(0.8 × 100 / 144) ≈ 0.745,
                    ' turning 12 × 12 into about 8.94 × 8.94.
                    ReducedHt = System.Math.Sqrt(((MyColProperties_Pos.dblAsComp + MyColProperties_Pos.dblAsTens) * System.Math.Min(100, MyMaterials.dblReinfYieldStr / MyMaterials.dblConcCompStr / 0.135)) / (MyColProperties_Pos.dblSecHeight * MyColProperties_Pos.dblSecWidth))
                    ' The tension depth is rebuilt from the unreduced height, so it must run
                    ' before the height is reassigned; this keeps the distance from the tension
                    ' steel to its own face unchanged. With 12 - 10 = 2 in, the new depth is 8.94
                    ' - 2 ≈ 6.94 in.
                    MyColProperties_Pos.dbl_dTens = MyColProperties_Pos.dblSecHeight * ReducedHt - (MyColProperties_Pos.dblSecHeight - MyColProperties_Pos.dbl_dTens)
                    MyColProperties_Pos.dblSecHeight = MyColProperties_Pos.dblSecHeight * ReducedHt
                    MyColProperties_Pos.dblSecWidth = MyColProperties_Pos.dblSecWidth * ReducedHt
                    sRatingIntermediateCalcs = sRatingIntermediateCalcs & "---> Reduced Section Ht. = " & MyColProperties_Pos.dblSecHeight.ToString("0.00") & " in., Reduced Section Wt. = " & MyColProperties_Pos.dblSecWidth.ToString("0.00") & " in." & vbCrLf & vbCrLf
                Else
                    sRatingIntermediateCalcs = sRatingIntermediateCalcs & "<< Reinforcing satisfies minimum reinforcing limits. >>" & vbCrLf & vbCrLf
                End If
            Else
                ' LFR uses a fixed 1 percent minimum steel ratio.
                If ReinfRatio < 0.01 Then
                    sRatingIntermediateCalcs = sRatingIntermediateCalcs & "<< Reinforcing does not satisfy minimum reinforcing limits per AASHTO" & vbCrLf & _
                                                 "Std. Spec. 8.18.1.2.  Use a reduced section for analysis. >>" & vbCrLf & vbCrLf
                    ' Here the scale sets the reduced area to exactly 100 times the total steel,
                    ' so the reduced section sits at the 1 percent limit; the 0.8 in^2 example
                    ' again gives a scale of about 0.745.
                    ReducedHt = System.Math.Sqrt((MyColProperties_Pos.dblAsComp + MyColProperties_Pos.dblAsTens) / 0.01 / (MyColProperties_Pos.dblSecHeight * MyColProperties_Pos.dblSecWidth))
                    MyColProperties_Pos.dbl_dTens = MyColProperties_Pos.dblSecHeight * ReducedHt - (MyColProperties_Pos.dblSecHeight - MyColProperties_Pos.dbl_dTens)
                    MyColProperties_Pos.dblSecHeight = MyColProperties_Pos.dblSecHeight * ReducedHt
                    MyColProperties_Pos.dblSecWidth = MyColProperties_Pos.dblSecWidth * ReducedHt
                    sRatingIntermediateCalcs = sRatingIntermediateCalcs & "---> Reduced Section Ht. = " & MyColProperties_Pos.dblSecHeight.ToString("0.00") & " in., Reduced Section Wt. = " & MyColProperties_Pos.dblSecWidth.ToString("0.00") & " in." & vbCrLf & vbCrLf
                Else
                    sRatingIntermediateCalcs = sRatingIntermediateCalcs & "<< Reinforcing satisfies minimum reinforcing limits. >>" & vbCrLf & vbCrLf
                End If
            End If

            ' The service-level table repeats the unfactored component forces so the report shows
            ' the inputs to both cases.
            sRatingIntermediateCalcs = sRatingIntermediateCalcs & _
                                             "---> Service-level component forces @ critical section" & _
                                             vbCrLf & vbTab & vbTab & "Axial (kip)" & vbTab & "Moment (in-kip)" & vbCrLf & _
                                             "DC" & vbTab & vbTab & DCft(0).ToString("0.00") & vbTab & vbTab & DCft(2).ToString("0.0") & vbCrLf
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & _
                                            "DW" & vbTab & vbTab & DWft(0).ToString("0.00") & vbTab & vbTab & DWft(2).ToString("0.0") & vbCrLf
            End If
            sRatingIntermediateCalcs = sRatingIntermediateCalcs & _
                                            "EV" & vbTab & vbTab & EVft(0).ToString("0.00") & vbTab & vbTab & EVft(2).ToString("0.0") & vbCrLf & _
                                            "EH" & vbTab & vbTab & EHft(0).ToString("0.00") & vbTab & vbTab & EHft(2).ToString("0.0") & vbCrLf & _
                                            "LS" & vbTab & vbTab & LSft(0).ToString("0.00") & vbTab & vbTab & LSft(2).ToString("0.0") & vbCrLf

            If FactoredAxial1(2, 0) > 0 Then
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "LL+IM (Case 1)" & vbTab & UnfactoredLL(0, 0).ToString("0.00") & vbTab & vbTab & UnfactoredLL(2, 1).ToString("0.0") & vbCrLf
            Else
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "LL+IM (Case 1)" & vbTab & UnfactoredLL(0, 0).ToString("0.00") & vbTab & vbTab & UnfactoredLL(2, 0).ToString("0.0") & vbCrLf
            End If

            If FactoredAxial1(2, 1) > 0 Then
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & _
                                            "LL+IM (Case 2)" & vbTab & UnfactoredLL(0, 1).ToString("0.00") & vbTab & vbTab & UnfactoredLL(2, 1).ToString("0.0") & vbCrLf & vbCrLf
            Else
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & _
                                            "LL+IM (Case 2)" & vbTab & UnfactoredLL(0, 1).ToString("0.00") & vbTab & vbTab & UnfactoredLL(2, 0).ToString("0.0") & vbCrLf & vbCrLf
            End If

            ' The diagram is built from the section as possibly reduced above. The search below
            ' treats its axial column as positive in compression and compares it with negated
            ' factored axial forces.
            MyColCapacity = ConcreteDesign.GetInteractionDiagram(MyColProperties_Pos, MyResistFactors, MyMaterials, MyCulvOptions)

            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "---> Flexural and axial capacity per AASHTO LRFD Art. 5.7.3.2.4." & vbCrLf
            Else
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "---> Flexural and axial capacity per AASHTO Std. Spec. 8.16.4." & vbCrLf
            End If

            sRatingIntermediateCalcs = sRatingIntermediateCalcs & _
                                           vbTab & vbTab & "Axial (kip)" & vbTab & "Flexural (in-kip)" & vbCrLf

            ' A case is searched only when its live axial demand is compressive; otherwise both of
            ' its rows print NA and this block computes no factor for that case.
            If FactoredAxial2(0, 0) < 0 Then
                ' The demand line starts at the Case 1 permanent point, moment FactoredAxial1(2,
                ' 0) with axial force -FactoredAxial1(0, 0), and climbs with the live load's
                ' axial-to-moment ratio, so scaling live load by any factor moves the demand along
                ' it. With a permanent load of -50 kip and 200 in-kip and a live load of -20 kip
                ' and 100 in-kip, the slope is 0.2 and the intercept is 50 - 200 × 0.2 = 10.
                L_Slope = -FactoredAxial2(0, 0) / FactoredAxial2(2, 0)
                C_Slope = -FactoredAxial1(0, 0) - FactoredAxial1(2, 0) * L_Slope

                ' Segments run from point i - 1 to point i, and only those ending at a positive
                ' axial value are tried; the first whose intersection lies inside both ranges
                ' stops the loop. A rejected segment resets PhiMn and Ptot to 0, so when the last
                ' segment tried fails, the case reports zero capacity.
                For i = 1 To MyColCapacity.iUpperBound
                    If MyColCapacity.dblInterDiaPoints(i, 0) > 0.0 Then

                        'Interpolate to find interaction
                        Temp_MinMax_1 = (MyColCapacity.dblInterDiaPoints(i, 0) - MyColCapacity.dblInterDiaPoints(i - 1, 0)) / _
                                        (MyColCapacity.dblInterDiaPoints(i, 1) - MyColCapacity.dblInterDiaPoints(i - 1, 1))
                        ' For a segment from 1000 in-kip at 100 kip to 800 in-kip at 300 kip, the
                        ' slope is (300 - 100) / (800 - 1000) = -1 and the intercept is 100 - 1000
                        ' × (-1) = 1100.
                        Temp_MinMax_2 = MyColCapacity.dblInterDiaPoints(i - 1, 0) - _
                                        MyColCapacity.dblInterDiaPoints(i - 1, 1) * Temp_MinMax_1

                        ' Setting the two lines equal gives the intersection moment: (10 - 1100) /
                        ' (-1 - 0.2) ≈ 908.33 in-kip for the example.
                        PhiMn = (C_Slope - Temp_MinMax_2) / (Temp_MinMax_1 - L_Slope)

                        ' On inner segments the axial value comes from the demand line, floored to
                        ' thousandths: 0.2 × 908.33 + 10 ≈ 191.667 becomes 191.666. On the last
                        ' segment it is set to that point's axial value instead.
                        If i < MyColCapacity.iUpperBound Then
                            Ptot = Math.Floor((L_Slope * PhiMn + C_Slope) * 1000.0) / 1000.0
                        Else
                            Ptot = MyColCapacity.dblInterDiaPoints(i, 0)
                        End If

                        ' The point is accepted only when its axial value and its moment both lie
                        ' within the segment's ranges; the example's 191.666 kip and 908.33 in-kip
                        ' fall inside 100 to 300 and 800 to 1000.
                        If Ptot >= MyColCapacity.dblInterDiaPoints(i - 1, 0) And _
                           Ptot <= MyColCapacity.dblInterDiaPoints(i, 0) And _
                           PhiMn >= System.Math.Min(MyColCapacity.dblInterDiaPoints(i - 1, 1), MyColCapacity.dblInterDiaPoints(i, 1)) And _
                           PhiMn <= System.Math.Max(MyColCapacity.dblInterDiaPoints(i - 1, 1), MyColCapacity.dblInterDiaPoints(i, 1)) Then

                            Exit For
                        Else
                            PhiMn = 0.0
                            Ptot = 0.0
                        End If
                    End If
                Next

                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Case 1 - Inv." _
                                            & vbTab & Ptot.ToString("0.0") _
                                            & vbTab & vbTab & PhiMn.ToString("0.0") & vbCrLf
                If MyCulvOptions.bIsRatingMethodLRFR = True Then
                    ' The rating factor is the moment capacity left after the permanent moment,
                    ' divided by the live moment; in LFR the example gives (908.33 - 200) / 100 ≈
                    ' 7.08. Under LRFR the capacity is first scaled by the condition and system
                    ' product, with its 0.85 floor.
                    InvRF = (System.Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * PhiMn - FactoredAxial1(2, 0)) / FactoredAxial2(2, 0)
                Else
                    InvRF = (PhiMn - FactoredAxial1(2, 0)) / FactoredAxial2(2, 0)
                End If

                ' Because FactoredAxial3 is FactoredAxial2 times one positive ratio in both
                ' components, this slope equals the inventory slope. The search therefore finds
                ' the same point, and the operating factor equals the inventory factor times
                ' LLInvFact / LLOprFact, about 9.19 for the example with 1.75 and 1.35.
                L_Slope = -FactoredAxial3(0, 0) / FactoredAxial3(2, 0)
                C_Slope = -FactoredAxial1(0, 0) - FactoredAxial1(2, 0) * L_Slope

                For i = 1 To MyColCapacity.iUpperBound
                    If MyColCapacity.dblInterDiaPoints(i, 0) > 0.0 Then

                        'Interpolate to find interaction
                        Temp_MinMax_1 = (MyColCapacity.dblInterDiaPoints(i, 0) - MyColCapacity.dblInterDiaPoints(i - 1, 0)) / _
                                        (MyColCapacity.dblInterDiaPoints(i, 1) - MyColCapacity.dblInterDiaPoints(i - 1, 1))
                        Temp_MinMax_2 = MyColCapacity.dblInterDiaPoints(i - 1, 0) - _
                                        MyColCapacity.dblInterDiaPoints(i - 1, 1) * Temp_MinMax_1

                        PhiMn = (C_Slope - Temp_MinMax_2) / (Temp_MinMax_1 - L_Slope)

                        If i < MyColCapacity.iUpperBound Then
                            Ptot = Math.Floor((L_Slope * PhiMn + C_Slope) * 1000.0) / 1000.0
                        Else
                            Ptot = MyColCapacity.dblInterDiaPoints(i, 0)
                        End If

                        If Ptot >= MyColCapacity.dblInterDiaPoints(i - 1, 0) And _
                           Ptot <= MyColCapacity.dblInterDiaPoints(i, 0) And _
                           PhiMn >= System.Math.Min(MyColCapacity.dblInterDiaPoints(i - 1, 1), MyColCapacity.dblInterDiaPoints(i, 1)) And _
                           PhiMn <= System.Math.Max(MyColCapacity.dblInterDiaPoints(i - 1, 1), MyColCapacity.dblInterDiaPoints(i, 1)) Then

                            Exit For
                        Else
                            PhiMn = 0.0
                            Ptot = 0.0
                        End If
                    End If
                Next

                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Case 1 - Op." _
                                            & vbTab & Ptot.ToString("0.0") _
                                            & vbTab & vbTab & PhiMn.ToString("0.0") & vbCrLf & vbCrLf
                If MyCulvOptions.bIsRatingMethodLRFR = True Then
                    ' Same formula as the inventory factor, with the operating-level live moment
                    ' as the denominator.
                    OpRF = (System.Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * PhiMn - FactoredAxial1(2, 0)) / FactoredAxial3(2, 0)
                Else
                    OpRF = (PhiMn - FactoredAxial1(2, 0)) / FactoredAxial3(2, 0)
                End If
            Else
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Case 1 - Inv." _
                                            & vbTab & "NA" _
                                            & vbTab & vbTab & "NA" & vbCrLf
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Case 1 - Op." _
                                            & vbTab & "NA" _
                                            & vbTab & vbTab & "NA" & vbCrLf & vbCrLf
            End If

            ' Case 2 repeats the search with second index 1, starting the line at its own
            ' permanent point; its factors are merged through Math.Min, so the weaker case sets
            ' each level.
            If FactoredAxial2(0, 1) < 0 Then
                L_Slope = -FactoredAxial2(0, 1) / FactoredAxial2(2, 1)
                C_Slope = -FactoredAxial1(0, 1) - FactoredAxial1(2, 1) * L_Slope

                For i = 1 To MyColCapacity.iUpperBound
                    If MyColCapacity.dblInterDiaPoints(i, 0) > 0.0 Then

                        'Interpolate to find interaction
                        Temp_MinMax_1 = (MyColCapacity.dblInterDiaPoints(i, 0) - MyColCapacity.dblInterDiaPoints(i - 1, 0)) / _
                                        (MyColCapacity.dblInterDiaPoints(i, 1) - MyColCapacity.dblInterDiaPoints(i - 1, 1))
                        Temp_MinMax_2 = MyColCapacity.dblInterDiaPoints(i - 1, 0) - _
                                        MyColCapacity.dblInterDiaPoints(i - 1, 1) * Temp_MinMax_1

                        PhiMn = (C_Slope - Temp_MinMax_2) / (Temp_MinMax_1 - L_Slope)

                        If i < MyColCapacity.iUpperBound Then
                            Ptot = Math.Floor((L_Slope * PhiMn + C_Slope) * 1000.0) / 1000.0
                        Else
                            Ptot = MyColCapacity.dblInterDiaPoints(i, 0)
                        End If

                        If Ptot >= MyColCapacity.dblInterDiaPoints(i - 1, 0) And _
                           Ptot <= MyColCapacity.dblInterDiaPoints(i, 0) And _
                           PhiMn >= System.Math.Min(MyColCapacity.dblInterDiaPoints(i - 1, 1), MyColCapacity.dblInterDiaPoints(i, 1)) And _
                           PhiMn <= System.Math.Max(MyColCapacity.dblInterDiaPoints(i - 1, 1), MyColCapacity.dblInterDiaPoints(i, 1)) Then

                            Exit For
                        Else
                            PhiMn = 0.0
                            Ptot = 0.0
                        End If
                    End If
                Next

                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Case 2 - Inv." _
                                            & vbTab & Ptot.ToString("0.0") _
                                            & vbTab & vbTab & PhiMn.ToString("0.0") & vbCrLf
                If MyCulvOptions.bIsRatingMethodLRFR = True Then
                    ' Case 2's inventory factor is compared against the Case 1 factor set above,
                    ' and only the lower one is kept.
                    InvRF = System.Math.Min(InvRF, (System.Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * PhiMn - FactoredAxial1(2, 1)) / FactoredAxial2(2, 1))
                Else
                    InvRF = System.Math.Min(InvRF, (PhiMn - FactoredAxial1(2, 1)) / FactoredAxial2(2, 1))
                End If

                L_Slope = -FactoredAxial3(0, 1) / FactoredAxial3(2, 1)
                C_Slope = -FactoredAxial1(0, 1) - FactoredAxial1(2, 1) * L_Slope

                For i = 1 To MyColCapacity.iUpperBound
                    If MyColCapacity.dblInterDiaPoints(i, 0) > 0.0 Then

                        'Interpolate to find interaction
                        Temp_MinMax_1 = (MyColCapacity.dblInterDiaPoints(i, 0) - MyColCapacity.dblInterDiaPoints(i - 1, 0)) / _
                                        (MyColCapacity.dblInterDiaPoints(i, 1) - MyColCapacity.dblInterDiaPoints(i - 1, 1))
                        Temp_MinMax_2 = MyColCapacity.dblInterDiaPoints(i - 1, 0) - _
                                        MyColCapacity.dblInterDiaPoints(i - 1, 1) * Temp_MinMax_1

                        PhiMn = (C_Slope - Temp_MinMax_2) / (Temp_MinMax_1 - L_Slope)

                        If i < MyColCapacity.iUpperBound Then
                            Ptot = Math.Floor((L_Slope * PhiMn + C_Slope) * 1000.0) / 1000.0
                        Else
                            Ptot = MyColCapacity.dblInterDiaPoints(i, 0)
                        End If

                        If Ptot >= MyColCapacity.dblInterDiaPoints(i - 1, 0) And _
                           Ptot <= MyColCapacity.dblInterDiaPoints(i, 0) And _
                           PhiMn >= System.Math.Min(MyColCapacity.dblInterDiaPoints(i - 1, 1), MyColCapacity.dblInterDiaPoints(i, 1)) And _
                           PhiMn <= System.Math.Max(MyColCapacity.dblInterDiaPoints(i - 1, 1), MyColCapacity.dblInterDiaPoints(i, 1)) Then

                            Exit For
                        Else
                            PhiMn = 0.0
                            Ptot = 0.0
                        End If
                    End If
                Next

                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Case 2 - Op." _
                                            & vbTab & Ptot.ToString("0.0") _
                                            & vbTab & vbTab & PhiMn.ToString("0.0") & vbCrLf & vbCrLf
                If MyCulvOptions.bIsRatingMethodLRFR = True Then
                    OpRF = System.Math.Min(OpRF, (System.Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * PhiMn - FactoredAxial1(2, 1)) / FactoredAxial3(2, 1))
                Else
                    OpRF = System.Math.Min(OpRF, (PhiMn - FactoredAxial1(2, 1)) / FactoredAxial3(2, 1))
                End If
            Else
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Case 2 - Inv." _
                                            & vbTab & "NA" _
                                            & vbTab & vbTab & "NA" & vbCrLf
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Case 2 - Op." _
                                            & vbTab & "NA" _
                                            & vbTab & vbTab & "NA" & vbCrLf & vbCrLf
            End If
        End If

        ' The section's factors are appended to the report. Legal and Permit vehicles print only
        ' OpRF, labelled with the vehicle type, while other types print both levels.
        sRatingIntermediateCalcs = sRatingIntermediateCalcs & "---> Rating Factors" & vbCrLf
        If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
            sRatingIntermediateCalcs = sRatingIntermediateCalcs & _
                                   MyVehicle.strVehicleType & " Factor = " & OpRF.ToString("0.00") & vbCrLf & vbCrLf
        Else
            sRatingIntermediateCalcs = sRatingIntermediateCalcs & _
                                   "Inventory = " & InvRF.ToString("0.00") & vbCrLf
            sRatingIntermediateCalcs = sRatingIntermediateCalcs & _
                                   "Operating = " & OpRF.ToString("0.00") & vbCrLf & vbCrLf
        End If

        ' Row 0 of the vehicle's interior-wall ratings holds the top section, with inventory in
        ' column 0 and operating in column 1.
        MyVehicle.dblIntWallRating(0, 0) = InvRF
        MyVehicle.dblIntWallRating(0, 1) = OpRF

        ' The top results seed the governing values together with their location labels.
        MyCritPts.dblInvRF = InvRF
        MyCritPts.strInvLocation = "Interior Wall - Flexural/Axial Interaction near Top of Wall"
        MyCritPts.dblOpRF = OpRF
        MyCritPts.strOpLocation = "Interior Wall - Flexural/Axial Interaction near Top of Wall"


        '****************************************************************************************************
        '*** FLEXURE ANALYSIS NEAR BOTTOM OF WALL
        '*** Find critical point for evaluating capacity of wall
        '****************************************************************************************************
        ElevAlongWall_ft = StdFun.FindCritPt(MyGeometry, _
                                             MyCulvOptions, _
                                             MyStructAnalysis, _
                                             ElevAlongSpaBtm_ft, _
                                             0.0, _
                                             "Int Wall - Btm - Flexure")

        ' The bottom section repeats every top step with the bottom reference position and label.
        ' The force, case and per-component arrays are rewritten before use, while TTLAxial and
        ' the load factors carry over.
        sRatingIntermediateCalcs = sRatingIntermediateCalcs _
                                 & "*** Interior Wall - Rating for P-M Capacity Near Bottom of Interior Wall ***" _
                                 & vbCrLf & vbCrLf
        sRatingIntermediateCalcs = sRatingIntermediateCalcs _
                                 & "---> Critical section is at " & ElevAlongWall_ft.ToString("0.000") & " point." & vbCrLf

        '****************************************************************************************************
        '*** Get section forces at critical section
        '****************************************************************************************************
        'Unfactored moments
        DCft(2) = StdFun.Interpolate(ElevAlongWall_ft, _
                                     Math.Floor(ElevAlongWall_ft * 10) / 10, _
                                     Math.Ceiling(ElevAlongWall_ft * 10) / 10, _
                                     MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells + 1, Math.Floor(ElevAlongWall_ft * 10), 2), _
                                     MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells + 1, Math.Ceiling(ElevAlongWall_ft * 10), 2))

        ' With the bottom critical point at 1.25, the reads use stations 12 and 13, at 1.2 and
        ' 1.3, and land halfway between their table values.
        DWft(2) = StdFun.Interpolate(ElevAlongWall_ft, _
                                     Math.Floor(ElevAlongWall_ft * 10) / 10, _
                                     Math.Ceiling(ElevAlongWall_ft * 10) / 10, _
                                     MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells + 1, Math.Floor(ElevAlongWall_ft * 10), 2), _
                                     MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells + 1, Math.Ceiling(ElevAlongWall_ft * 10), 2))

        EVft(2) = StdFun.Interpolate(ElevAlongWall_ft, _
                                     Math.Floor(ElevAlongWall_ft * 10) / 10, _
                                     Math.Ceiling(ElevAlongWall_ft * 10) / 10, _
                                     MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells + 1, Math.Floor(ElevAlongWall_ft * 10), 2), _
                                     MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells + 1, Math.Ceiling(ElevAlongWall_ft * 10), 2))

        EHft(2) = StdFun.Interpolate(ElevAlongWall_ft, _
                                     Math.Floor(ElevAlongWall_ft * 10) / 10, _
                                     Math.Ceiling(ElevAlongWall_ft * 10) / 10, _
                                     MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells + 1, Math.Floor(ElevAlongWall_ft * 10), 2), _
                                     MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells + 1, Math.Ceiling(ElevAlongWall_ft * 10), 2))

        LSft(2) = StdFun.Interpolate(ElevAlongWall_ft, _
                                     Math.Floor(ElevAlongWall_ft * 10) / 10, _
                                     Math.Ceiling(ElevAlongWall_ft * 10) / 10, _
                                     MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells + 1, Math.Floor(ElevAlongWall_ft * 10), 2), _
                                     MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells + 1, Math.Ceiling(ElevAlongWall_ft * 10), 2))

        ' Both live moment envelopes are read again at the new station; which one each case uses
        ' again depends on the sign of that case's permanent moment.
        UnfactoredLL(2, 0) = StdFun.Interpolate(ElevAlongWall_ft, _
                                              Math.Floor(ElevAlongWall_ft * 10) / 10, _
                                              Math.Ceiling(ElevAlongWall_ft * 10) / 10, _
                                              MySecForcesLLIM(MyGeometry.iNoOfCells + 1, Math.Floor(ElevAlongWall_ft * 10), 2, 0), _
                                              MySecForcesLLIM(MyGeometry.iNoOfCells + 1, Math.Ceiling(ElevAlongWall_ft * 10), 2, 0))

        UnfactoredLL(2, 1) = StdFun.Interpolate(ElevAlongWall_ft, _
                                              Math.Floor(ElevAlongWall_ft * 10) / 10, _
                                              Math.Ceiling(ElevAlongWall_ft * 10) / 10, _
                                              MySecForcesLLIM(MyGeometry.iNoOfCells + 1, Math.Floor(ElevAlongWall_ft * 10), 2, 1), _
                                              MySecForcesLLIM(MyGeometry.iNoOfCells + 1, Math.Ceiling(ElevAlongWall_ft * 10), 2, 1))

        'Unfactored axial forces
        DCft(0) = StdFun.Interpolate(ElevAlongWall_ft, _
                                     Math.Floor(ElevAlongWall_ft * 10) / 10, _
                                     Math.Ceiling(ElevAlongWall_ft * 10) / 10, _
                                     MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells + 1, Math.Floor(ElevAlongWall_ft * 10), 0), _
                                     MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells + 1, Math.Ceiling(ElevAlongWall_ft * 10), 0))

        DWft(0) = StdFun.Interpolate(ElevAlongWall_ft, _
                                     Math.Floor(ElevAlongWall_ft * 10) / 10, _
                                     Math.Ceiling(ElevAlongWall_ft * 10) / 10, _
                                     MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells + 1, Math.Floor(ElevAlongWall_ft * 10), 0), _
                                     MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells + 1, Math.Ceiling(ElevAlongWall_ft * 10), 0))

        EVft(0) = StdFun.Interpolate(ElevAlongWall_ft, _
                                     Math.Floor(ElevAlongWall_ft * 10) / 10, _
                                     Math.Ceiling(ElevAlongWall_ft * 10) / 10, _
                                     MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells + 1, Math.Floor(ElevAlongWall_ft * 10), 0), _
                                     MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells + 1, Math.Ceiling(ElevAlongWall_ft * 10), 0))

        EHft(0) = StdFun.Interpolate(ElevAlongWall_ft, _
                                     Math.Floor(ElevAlongWall_ft * 10) / 10, _
                                     Math.Ceiling(ElevAlongWall_ft * 10) / 10, _
                                     MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells + 1, Math.Floor(ElevAlongWall_ft * 10), 0), _
                                     MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells + 1, Math.Ceiling(ElevAlongWall_ft * 10), 0))

        LSft(0) = StdFun.Interpolate(ElevAlongWall_ft, _
                                     Math.Floor(ElevAlongWall_ft * 10) / 10, _
                                     Math.Ceiling(ElevAlongWall_ft * 10) / 10, _
                                     MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells + 1, Math.Floor(ElevAlongWall_ft * 10), 0), _
                                     MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells + 1, Math.Ceiling(ElevAlongWall_ft * 10), 0))

        UnfactoredLL(0, 0) = StdFun.Interpolate(ElevAlongWall_ft, _
                                              Math.Floor(ElevAlongWall_ft * 10) / 10, _
                                              Math.Ceiling(ElevAlongWall_ft * 10) / 10, _
                                              MySecForcesLLIM(MyGeometry.iNoOfCells + 1, Math.Floor(ElevAlongWall_ft * 10), 0, 0), _
                                              MySecForcesLLIM(MyGeometry.iNoOfCells + 1, Math.Ceiling(ElevAlongWall_ft * 10), 0, 0))

        UnfactoredLL(0, 1) = StdFun.Interpolate(ElevAlongWall_ft, _
                                              Math.Floor(ElevAlongWall_ft * 10) / 10, _
                                              Math.Ceiling(ElevAlongWall_ft * 10) / 10, _
                                              MySecForcesLLIM(MyGeometry.iNoOfCells + 1, Math.Floor(ElevAlongWall_ft * 10), 0, 1), _
                                              MySecForcesLLIM(MyGeometry.iNoOfCells + 1, Math.Ceiling(ElevAlongWall_ft * 10), 0, 1))

        '****************************************************************************************************
        '*** Set factored loads - Case 1
        '****************************************************************************************************
        If DCft(0) <= 0 Then
            ' The same Case 1 rule applies at the bottom. With EH factors of 1.5 and 0.45, for
            ' instance, an EH axial force of -4 kip becomes -6 kip here and -1.8 kip in Case 2,
            ' and its moment is scaled by the same factor.
            DCin(0) = DCMaxFact * DCft(0)       'Permanent loads
            DCin(2) = DCMaxFact * DCft(2)
        Else
            DCin(0) = DCMinFact * DCft(0)
            DCin(2) = DCMinFact * DCft(2)
        End If
        If DWft(0) <= 0 Then
            DWin(0) = DWMaxFact * DWft(0)
            DWin(2) = DWMaxFact * DWft(2)
        Else
            DWin(0) = DWMinFact * DWft(0)
            DWin(2) = DWMinFact * DWft(2)
        End If
        If EVft(0) <= 0 Then
            EVin(0) = EVMaxFact * EVft(0)
            EVin(2) = EVMaxFact * EVft(2)
        Else
            EVin(0) = EVMinFact * EVft(0)
            EVin(2) = EVMinFact * EVft(2)
        End If
        If EHft(0) <= 0 Then
            EHin(0) = EHMaxFact * EHft(0)
            EHin(2) = EHMaxFact * EHft(2)
        Else
            EHin(0) = EHMinFact * EHft(0)
            EHin(2) = EHMinFact * EHft(2)
        End If
        If LSft(0) <= 0 Then
            LSin(0) = LLInvFact * LSft(0)       'Live Surcharge
            LSin(2) = LLInvFact * LSft(2)
        Else
            LSin(0) = 0
            LSin(2) = 0
        End If
        ' These bottom-section sums replace the top section's Case 1 totals; the top values
        ' already went into MyVehicle and MyCritPts.
        FactoredAxial1(0, 0) = DCin(0) + DWin(0) + EVin(0) + EHin(0)
        FactoredAxial1(2, 0) = DCin(2) + DWin(2) + EVin(2) + EHin(2)

        ' As at the top, the envelope choice below must read the signed permanent moment before
        ' the Abs that follows.
        If UnfactoredLL(0, 0) <= 0 Then
            FactoredLL2(0, 0) = LLInvFact * UnfactoredLL(0, 0)    'Live and Dynamic Load
            If FactoredAxial1(2, 0) > 0 Then
                FactoredLL2(2, 0) = LLInvFact * UnfactoredLL(2, 1)
            Else
                FactoredLL2(2, 0) = LLInvFact * UnfactoredLL(2, 0)
            End If
        Else
            FactoredLL2(0, 0) = 0
            FactoredLL2(2, 0) = 0
        End If

        FactoredAxial1(2, 0) = Math.Abs(FactoredAxial1(2, 0))
        FactoredAxial2(0, 0) = FactoredLL2(0, 0) + LSin(0)
        FactoredAxial2(2, 0) = Math.Abs(FactoredLL2(2, 0) + LSin(2))
        FactoredAxial3(0, 0) = (FactoredLL2(0, 0) + LSin(0)) * LLOprFact / LLInvFact
        FactoredAxial3(2, 0) = Math.Abs((FactoredLL2(2, 0) + LSin(2)) * LLOprFact / LLInvFact)

        '****************************************************************************************************
        '*** Set factored loads - Case 2
        '****************************************************************************************************
        If DCft(0) >= 0 Then
            ' Case 2 at the bottom again gives the max factor to tensile or zero axial forces,
            ' producing the least compressive permanent load.
            DCin(0) = DCMaxFact * DCft(0)       'Permanent loads
            DCin(2) = DCMaxFact * DCft(2)
        Else
            DCin(0) = DCMinFact * DCft(0)
            DCin(2) = DCMinFact * DCft(2)
        End If
        If DWft(0) >= 0 Then
            DWin(0) = DWMaxFact * DWft(0)
            DWin(2) = DWMaxFact * DWft(2)
        Else
            DWin(0) = DWMinFact * DWft(0)
            DWin(2) = DWMinFact * DWft(2)
        End If
        If EVft(0) >= 0 Then
            EVin(0) = EVMaxFact * EVft(0)
            EVin(2) = EVMaxFact * EVft(2)
        Else
            EVin(0) = EVMinFact * EVft(0)
            EVin(2) = EVMinFact * EVft(2)
        End If
        If EHft(0) >= 0 Then
            EHin(0) = EHMaxFact * EHft(0)
            EHin(2) = EHMaxFact * EHft(2)
        Else
            EHin(0) = EHMinFact * EHft(0)
            EHin(2) = EHMinFact * EHft(2)
        End If
        If LSft(0) >= 0 Then
            LSin(0) = LLInvFact * LSft(0)       'Live Surcharge
            LSin(2) = LLInvFact * LSft(2)
        Else
            LSin(0) = 0
            LSin(2) = 0
        End If
        FactoredAxial1(0, 1) = DCin(0) + DWin(0) + EVin(0) + EHin(0)
        FactoredAxial1(2, 1) = DCin(2) + DWin(2) + EVin(2) + EHin(2)

        ' Vehicle load enters bottom Case 2 only when its max-envelope axial force is tensile or
        ' zero.
        If UnfactoredLL(0, 1) >= 0 Then
            FactoredLL2(0, 1) = LLInvFact * UnfactoredLL(0, 1)    'Live and Dynamic Load
            If FactoredAxial1(2, 1) > 0 Then
                FactoredLL2(2, 1) = LLInvFact * UnfactoredLL(2, 1)
            Else
                FactoredLL2(2, 1) = LLInvFact * UnfactoredLL(2, 0)
            End If
        Else
            FactoredLL2(0, 1) = 0
            FactoredLL2(2, 1) = 0
        End If

        FactoredAxial1(2, 1) = Math.Abs(FactoredAxial1(2, 1))
        FactoredAxial2(0, 1) = FactoredLL2(0, 1) + LSin(0)
        FactoredAxial2(2, 1) = Math.Abs(FactoredLL2(2, 1) + LSin(2))
        FactoredAxial3(0, 1) = (FactoredLL2(0, 1) + LSin(0)) * LLOprFact / LLInvFact
        FactoredAxial3(2, 1) = Math.Abs((FactoredLL2(2, 1) + LSin(2)) * LLOprFact / LLInvFact)

        '****************************************************************************************************
        '*** Determine whether to neglect axial load or check minimum reinforcing requirements
        '****************************************************************************************************
        If -FactoredAxial1(0, 0) + -FactoredAxial2(0, 0) < 0.1 * TTLAxial And _
                MyCulvOptions.bIsAxialLoadInWallsNeglected = True Then

            ' The threshold reuses TTLAxial from the top pass; it depends only on wall thickness,
            ' concrete strength and the resistance factor, so both sections are tested against the
            ' same value.
            sRatingIntermediateCalcs = sRatingIntermediateCalcs & vbCrLf & _
                                            "---> Service-level component forces @ critical section" & _
                                            vbCrLf & vbTab & vbTab & "Axial (kip)" & vbTab & "Moment (in-kip)" & vbCrLf & _
                                            "DC" & vbTab & vbTab & DCft(0).ToString("0.00") & vbTab & vbTab & DCft(2).ToString("0.0") & vbCrLf
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & _
                                             "DW" & vbTab & vbTab & DWft(0).ToString("0.00") & vbTab & vbTab & DWft(2).ToString("0.0") & vbCrLf
            End If
            sRatingIntermediateCalcs = sRatingIntermediateCalcs & _
                                            "EV" & vbTab & vbTab & EVft(0).ToString("0.00") & vbTab & vbTab & EVft(2).ToString("0.0") & vbCrLf & _
                                            "EH" & vbTab & vbTab & EHft(0).ToString("0.00") & vbTab & vbTab & EHft(2).ToString("0.0") & vbCrLf & _
                                            "LS" & vbTab & vbTab & LSft(0).ToString("0.00") & vbTab & vbTab & LSft(2).ToString("0.0") & vbCrLf & _
                                            "LL+IM (min.)" & vbTab & UnfactoredLL(0, 0).ToString("0.00") & vbTab & vbTab & UnfactoredLL(2, 0).ToString("0.0") & vbCrLf & _
                                            "LL+IM (max.)" & vbTab & UnfactoredLL(0, 1).ToString("0.00") & vbTab & vbTab & UnfactoredLL(2, 1).ToString("0.0") & vbCrLf & vbCrLf

            sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Factored Compressive" _
                                                   & " Axial Load = " & (-FactoredAxial1(0, 0) + -FactoredAxial2(0, 0)).ToString("0.00") & " kip" _
                                                   & " < 10% of Gross Capacity = " & (0.1 * TTLAxial).ToString("0.00") & " kip" & vbCrLf _
                                                   & "Axial load will be neglected." & vbCrLf & vbCrLf

            ' The area and depth come from the same reinforcement inputs as at the top, so they
            ' match the top pass; only the forces differ.
            Asreqd = (RatingBarArea(MyIntWallReinf.strBar1) + RatingBarArea(MyIntWallReinf.strBar2)) * 12 / MyIntWallReinf.dblSpa
            dCover = MyGeometry.dblIntWallThick - MyConcreteCover.dblEdgeClTypical - _
                     System.Math.Max(RatingBarDiameter(MyIntWallReinf.strBar1), RatingBarDiameter(MyIntWallReinf.strBar2)) / 2
            PhiMn = ConcreteDesign.GetMomentCapacity(Asreqd, dCover, 12, MyResistFactors, MyMaterials)
            ' The positive-moment pass at the bottom again picks each factor by the sign of that
            ' component's moment.
            If DCft(2) > 0 Then
                DCin(2) = DCMaxFact * DCft(2)       'Permanent loads
            Else
                DCin(2) = DCMinFact * DCft(2)
            End If
            If DWft(2) > 0 Then
                DWin(2) = DWMaxFact * DWft(2)
            Else
                DWin(2) = DWMinFact * DWft(2)
            End If
            If EVft(2) > 0 Then
                EVin(2) = EVMaxFact * EVft(2)
            Else
                EVin(2) = EVMinFact * EVft(2)
            End If
            If EHft(2) > 0 Then
                EHin(2) = EHMaxFact * EHft(2)
            Else
                EHin(2) = EHMinFact * EHft(2)
            End If
            If LSft(2) > 0 Then
                LSin(2) = LLInvFact * LSft(2)       'Live Surcharge
            Else
                LSin(2) = 0
            End If
            If UnfactoredLL(2, 1) > 0 Then
                FactoredLL2(2, 1) = LLInvFact * UnfactoredLL(2, 1)    'Live and Dynamic Load
            Else
                FactoredLL2(2, 1) = 0
            End If

            ' The same positive-moment formula as at the top: scaled capacity less factored
            ' permanent moments, over the inventory or operating live moment.
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                InvRF = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * PhiMn - DCin(2) - DWin(2) - EHin(2) - EVin(2)) / (FactoredLL2(2, 1) + LSin(2))
                OpRF = (Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * PhiMn - DCin(2) - DWin(2) - EHin(2) - EVin(2)) / (FactoredLL2(2, 1) * LLOprFact / LLInvFact + LSin(2) * LLOprFact / LLInvFact)
            Else
                InvRF = (PhiMn - DCin(2) - EHin(2) - EVin(2)) / (FactoredLL2(2, 1) + LSin(2))
                OpRF = (PhiMn - DCin(2) - EHin(2) - EVin(2)) / (FactoredLL2(2, 1) * LLOprFact / LLInvFact + LSin(2) * LLOprFact / LLInvFact)
            End If
            ' The negative-moment pass flips the factor choice, exactly as at the top.
            If DCft(2) < 0 Then
                DCin(2) = DCMaxFact * DCft(2)       'Permanent loads
            Else
                DCin(2) = DCMinFact * DCft(2)
            End If
            If DWft(2) < 0 Then
                DWin(2) = DWMaxFact * DWft(2)
            Else
                DWin(2) = DWMinFact * DWft(2)
            End If
            If EVft(2) < 0 Then
                EVin(2) = EVMaxFact * EVft(2)
            Else
                EVin(2) = EVMinFact * EVft(2)
            End If
            If EHft(2) < 0 Then
                EHin(2) = EHMaxFact * EHft(2)
            Else
                EHin(2) = EHMinFact * EHft(2)
            End If
            If LSft(2) < 0 Then
                LSin(2) = LLInvFact * LSft(2)       'Live Surcharge
            Else
                LSin(2) = 0
            End If
            If UnfactoredLL(2, 0) < 0 Then
                FactoredLL2(2, 0) = LLInvFact * UnfactoredLL(2, 0)    'Live and Dynamic Load
            Else
                FactoredLL2(2, 0) = 0
            End If
            ' Math.Min keeps the weaker of the two moment signs for each level.
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                InvRF = System.Math.Min(InvRF, (System.Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * PhiMn + DCin(2) + DWin(2) + EHin(2) + EVin(2)) / (-FactoredLL2(2, 0) + -LSin(2)))
                OpRF = System.Math.Min(OpRF, (System.Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * PhiMn + DCin(2) + DWin(2) + EHin(2) + EVin(2)) / (-FactoredLL2(2, 0) * LLOprFact / LLInvFact + -LSin(2) * LLOprFact / LLInvFact))
            Else
                InvRF = System.Math.Min(InvRF, (PhiMn + DCin(2) + EHin(2) + EVin(2)) / (-FactoredLL2(2, 0) + -LSin(2)))
                OpRF = System.Math.Min(OpRF, (PhiMn + DCin(2) + EHin(2) + EVin(2)) / (-FactoredLL2(2, 0) * LLOprFact / LLInvFact + -LSin(2) * LLOprFact / LLInvFact))
            End If

            If MyIntWallReinf.strBar2 <> "0" Then
                If MyIntWallReinf.strBar1 = MyIntWallReinf.strBar2 Then
                    sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Provided reinforcing is #" & MyIntWallReinf.strBar1 & " @ " & (MyIntWallReinf.dblSpa / 2).ToString("0.0") & " in" & vbCrLf
                Else
                    sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Provided reinforcing is #" & MyIntWallReinf.strBar1 & " & #" & MyIntWallReinf.strBar2 & " @ " & (MyIntWallReinf.dblSpa).ToString("0.0") & " in" & vbCrLf
                End If
            Else
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Provided reinforcing is #" & MyIntWallReinf.strBar1 & " @ " & (MyIntWallReinf.dblSpa).ToString("0.0") & " in" & vbCrLf
            End If

            sRatingIntermediateCalcs = sRatingIntermediateCalcs & _
                                             "As Provided = " & Asreqd.ToString("0.000") & " in^2, de = " & dCover.ToString("0.00") & " in, PhiMn = " & PhiMn.ToString("0.0") & " in-kip" & vbCrLf & vbCrLf
        Else

            ' The bar description matches the top section, since both sections read the same
            ' reinforcement inputs.
            If MyIntWallReinf.strBar2 <> "0" Then
                If MyIntWallReinf.strBar1 = MyIntWallReinf.strBar2 Then
                    sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Provided reinforcing is #" & MyIntWallReinf.strBar1 & " @ " & (MyIntWallReinf.dblSpa / 2).ToString("0.0") & " in. for each face." & vbCrLf & vbCrLf
                Else
                    sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Provided reinforcing is #" & MyIntWallReinf.strBar1 & " & #" & MyIntWallReinf.strBar2 & " @ " & (MyIntWallReinf.dblSpa).ToString("0.0") & " in. for each face." & vbCrLf & vbCrLf
                End If
            Else
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Provided reinforcing is #" & MyIntWallReinf.strBar1 & " @ " & (MyIntWallReinf.dblSpa).ToString("0.0") & " in. for each face." & vbCrLf & vbCrLf
            End If

            ' Neg is built from the same inputs as Pos, so before any reduction the two sections
            ' are identical; the bottom rating differs from the top only through its forces.
            MyColProperties_Neg.dblSecHeight = MyGeometry.dblIntWallThick
            MyColProperties_Neg.dblSecWidth = 12.0
            MyColProperties_Neg.dblAsTens = (RatingBarArea(MyIntWallReinf.strBar1) + RatingBarArea(MyIntWallReinf.strBar2)) * 12 / MyIntWallReinf.dblSpa
            MyColProperties_Neg.dblAsComp = MyColProperties_Neg.dblAsTens
            MyColProperties_Neg.dbl_dTens = MyGeometry.dblIntWallThick - MyConcreteCover.dblEdgeClTypical - RatingBarDiameter(MyIntWallReinf.strBar1) / 2.0#
            MyColProperties_Neg.dbl_dComp = MyConcreteCover.dblEdgeClTypical + RatingBarDiameter(MyIntWallReinf.strBar1) / 2.0#

            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "---> Check minimum reinforcing requirements per AASHTO LRFD Art. 5.7.4.2." & vbCrLf
            Else
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "---> Check minimum reinforcing requirements per AASHTO Std. Spec. 8.18.1.2." & vbCrLf
            End If
            sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Section Ht. = " & MyColProperties_Neg.dblSecHeight.ToString("0.00") & " in., Section Wt. = " & MyColProperties_Neg.dblSecWidth.ToString("0.00") & " in., As Total = " & (MyColProperties_Neg.dblAsComp + MyColProperties_Neg.dblAsTens).ToString("0.000") & " in^2" & vbCrLf

            ' The same ratio test as at the top; identical inputs give the same ratio, so a
            ' section reduced at the top is reduced here too.
            ReinfRatio = (MyColProperties_Neg.dblAsComp + MyColProperties_Neg.dblAsTens) / (MyColProperties_Neg.dblSecWidth * MyColProperties_Neg.dblSecHeight)
            sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Reinf. Ratio = " & (ReinfRatio * 100.0).ToString("0.00") & "%" & vbCrLf
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                If ReinfRatio < 0.135 * MyMaterials.dblConcCompStr / MyMaterials.dblReinfYieldStr Then
                    sRatingIntermediateCalcs = sRatingIntermediateCalcs & "<< Reinforcing does not satisfy minimum reinforcing limits per AASHTO" & vbCrLf & _
                                                 "LRFD Eq. 5.7.4.2-3.  Use a reduced section for analysis. >>" & vbCrLf & vbCrLf
                    ' When steel yield over concrete strength over 0.135 stays under 100, the cap
                    ' does not bind and the reduced ratio equals the LRFR limit exactly. With 5
                    ' ksi and 60 ksi the factor is about 88.9, and the reduced section lands at
                    ' 1.125 percent, which is 0.135 × 5 / 60.
                    ReducedHt = System.Math.Sqrt(((MyColProperties_Neg.dblAsComp + MyColProperties_Neg.dblAsTens) * System.Math.Min(100, MyMaterials.dblReinfYieldStr / MyMaterials.dblConcCompStr / 0.135)) / (MyColProperties_Neg.dblSecHeight * MyColProperties_Neg.dblSecWidth))
                    ' The tension depth again uses the unreduced height, keeping the steel's
                    ' distance to its own face; the next two lines must follow it.
                    MyColProperties_Neg.dbl_dTens = MyColProperties_Neg.dblSecHeight * ReducedHt - (MyColProperties_Neg.dblSecHeight - MyColProperties_Neg.dbl_dTens)
                    MyColProperties_Neg.dblSecHeight = MyColProperties_Neg.dblSecHeight * ReducedHt
                    MyColProperties_Neg.dblSecWidth = MyColProperties_Neg.dblSecWidth * ReducedHt
                    sRatingIntermediateCalcs = sRatingIntermediateCalcs & "---> Reduced Section Ht. = " & MyColProperties_Neg.dblSecHeight.ToString("0.00") & " in., Reduced Section Wt. = " & MyColProperties_Neg.dblSecWidth.ToString("0.00") & " in." & vbCrLf & vbCrLf
                Else
                    sRatingIntermediateCalcs = sRatingIntermediateCalcs & "<< Reinforcing satisfies minimum reinforcing limits. >>" & vbCrLf & vbCrLf
                End If
            Else
                If ReinfRatio < 0.01 Then
                    sRatingIntermediateCalcs = sRatingIntermediateCalcs & "<< Reinforcing does not satisfy minimum reinforcing limits per AASHTO" & vbCrLf & _
                                                 "Std. Spec. 8.18.1.2.  Use a reduced section for analysis. >>" & vbCrLf & vbCrLf
                    ' For LFR the reduced area is again 100 times the total steel, giving exactly
                    ' 1 percent.
                    ReducedHt = System.Math.Sqrt((MyColProperties_Neg.dblAsComp + MyColProperties_Neg.dblAsTens) / 0.01 / (MyColProperties_Neg.dblSecHeight * MyColProperties_Neg.dblSecWidth))
                    MyColProperties_Neg.dbl_dTens = MyColProperties_Neg.dblSecHeight * ReducedHt - (MyColProperties_Neg.dblSecHeight - MyColProperties_Neg.dbl_dTens)
                    MyColProperties_Neg.dblSecHeight = MyColProperties_Neg.dblSecHeight * ReducedHt
                    MyColProperties_Neg.dblSecWidth = MyColProperties_Neg.dblSecWidth * ReducedHt
                    sRatingIntermediateCalcs = sRatingIntermediateCalcs & "---> Reduced Section Ht. = " & MyColProperties_Neg.dblSecHeight.ToString("0.00") & " in., Reduced Section Wt. = " & MyColProperties_Neg.dblSecWidth.ToString("0.00") & " in." & vbCrLf & vbCrLf
                Else
                    sRatingIntermediateCalcs = sRatingIntermediateCalcs & "<< Reinforcing satisfies minimum reinforcing limits. >>" & vbCrLf & vbCrLf
                End If
            End If

            sRatingIntermediateCalcs = sRatingIntermediateCalcs & _
                                             "---> Service-level component forces @ critical section" & _
                                             vbCrLf & vbTab & vbTab & "Axial (kip)" & vbTab & "Moment (in-kip)" & vbCrLf & _
                                             "DC" & vbTab & vbTab & DCft(0).ToString("0.00") & vbTab & vbTab & DCft(2).ToString("0.0") & vbCrLf
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & _
                                            "DW" & vbTab & vbTab & DWft(0).ToString("0.00") & vbTab & vbTab & DWft(2).ToString("0.0") & vbCrLf
            End If
            sRatingIntermediateCalcs = sRatingIntermediateCalcs & _
                                            "EV" & vbTab & vbTab & EVft(0).ToString("0.00") & vbTab & vbTab & EVft(2).ToString("0.0") & vbCrLf & _
                                            "EH" & vbTab & vbTab & EHft(0).ToString("0.00") & vbTab & vbTab & EHft(2).ToString("0.0") & vbCrLf & _
                                            "LS" & vbTab & vbTab & LSft(0).ToString("0.00") & vbTab & vbTab & LSft(2).ToString("0.0") & vbCrLf

            If FactoredAxial1(2, 0) > 0 Then
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "LL+IM (Case 1)" & vbTab & UnfactoredLL(0, 0).ToString("0.00") & vbTab & vbTab & UnfactoredLL(2, 1).ToString("0.0") & vbCrLf
            Else
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "LL+IM (Case 1)" & vbTab & UnfactoredLL(0, 0).ToString("0.00") & vbTab & vbTab & UnfactoredLL(2, 0).ToString("0.0") & vbCrLf
            End If

            If FactoredAxial1(2, 1) > 0 Then
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & _
                                            "LL+IM (Case 2)" & vbTab & UnfactoredLL(0, 1).ToString("0.00") & vbTab & vbTab & UnfactoredLL(2, 1).ToString("0.0") & vbCrLf & vbCrLf
            Else
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & _
                                            "LL+IM (Case 2)" & vbTab & UnfactoredLL(0, 1).ToString("0.00") & vbTab & vbTab & UnfactoredLL(2, 0).ToString("0.0") & vbCrLf & vbCrLf
            End If

            ' The bottom diagram comes from the Neg section, reduced or not.
            MyColCapacity = ConcreteDesign.GetInteractionDiagram(MyColProperties_Neg, MyResistFactors, MyMaterials, MyCulvOptions)

            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "---> Flexural and axial capacity per AASHTO LRFD Art. 5.7.3.2.4." & vbCrLf
            Else
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "---> Flexural and axial capacity per AASHTO Std. Spec. 8.16.4." & vbCrLf
            End If

            sRatingIntermediateCalcs = sRatingIntermediateCalcs & _
                                           vbTab & vbTab & "Axial (kip)" & vbTab & "Flexural (in-kip)" & vbCrLf

            ' The bottom search builds its demand line the same way, from Case 1 of the bottom
            ' forces.
            If FactoredAxial2(0, 0) < 0 Then
                L_Slope = -FactoredAxial2(0, 0) / FactoredAxial2(2, 0)
                C_Slope = -FactoredAxial1(0, 0) - FactoredAxial1(2, 0) * L_Slope

                For i = 1 To MyColCapacity.iUpperBound
                    If MyColCapacity.dblInterDiaPoints(i, 0) > 0.0 Then

                        'Interpolate to find interaction
                        Temp_MinMax_1 = (MyColCapacity.dblInterDiaPoints(i, 0) - MyColCapacity.dblInterDiaPoints(i - 1, 0)) / _
                                        (MyColCapacity.dblInterDiaPoints(i, 1) - MyColCapacity.dblInterDiaPoints(i - 1, 1))
                        Temp_MinMax_2 = MyColCapacity.dblInterDiaPoints(i - 1, 0) - _
                                        MyColCapacity.dblInterDiaPoints(i - 1, 1) * Temp_MinMax_1

                        ' If the crossing lies outside the segment, for instance a crossing moment
                        ' of 1200 in-kip against a 800 to 1000 in-kip range, the point is rejected
                        ' and the loop moves on to the next segment.
                        PhiMn = (C_Slope - Temp_MinMax_2) / (Temp_MinMax_1 - L_Slope)

                        If i < MyColCapacity.iUpperBound Then
                            Ptot = Math.Floor((L_Slope * PhiMn + C_Slope) * 1000.0) / 1000.0
                        Else
                            Ptot = MyColCapacity.dblInterDiaPoints(i, 0)
                        End If

                        If Ptot >= MyColCapacity.dblInterDiaPoints(i - 1, 0) And _
                           Ptot <= MyColCapacity.dblInterDiaPoints(i, 0) And _
                           PhiMn >= System.Math.Min(MyColCapacity.dblInterDiaPoints(i - 1, 1), MyColCapacity.dblInterDiaPoints(i, 1)) And _
                           PhiMn <= System.Math.Max(MyColCapacity.dblInterDiaPoints(i - 1, 1), MyColCapacity.dblInterDiaPoints(i, 1)) Then

                            Exit For
                        Else
                            PhiMn = 0.0
                            Ptot = 0.0
                        End If
                    End If
                Next

                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Case 1 - Inv." _
                                            & vbTab & Ptot.ToString("0.0") _
                                            & vbTab & vbTab & PhiMn.ToString("0.0") & vbCrLf
                If MyCulvOptions.bIsRatingMethodLRFR = True Then
                    ' The inventory factor for bottom Case 1 comes from the intersection moment,
                    ' as at the top.
                    InvRF = (System.Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * PhiMn - FactoredAxial1(2, 0)) / FactoredAxial2(2, 0)
                Else
                    InvRF = (PhiMn - FactoredAxial1(2, 0)) / FactoredAxial2(2, 0)
                End If

                ' The operating line has the same slope as the inventory line, so the operating
                ' factor again equals the inventory factor times LLInvFact / LLOprFact.
                L_Slope = -FactoredAxial3(0, 0) / FactoredAxial3(2, 0)
                C_Slope = -FactoredAxial1(0, 0) - FactoredAxial1(2, 0) * L_Slope

                For i = 1 To MyColCapacity.iUpperBound
                    If MyColCapacity.dblInterDiaPoints(i, 0) > 0.0 Then

                        'Interpolate to find interaction
                        Temp_MinMax_1 = (MyColCapacity.dblInterDiaPoints(i, 0) - MyColCapacity.dblInterDiaPoints(i - 1, 0)) / _
                                        (MyColCapacity.dblInterDiaPoints(i, 1) - MyColCapacity.dblInterDiaPoints(i - 1, 1))
                        Temp_MinMax_2 = MyColCapacity.dblInterDiaPoints(i - 1, 0) - _
                                        MyColCapacity.dblInterDiaPoints(i - 1, 1) * Temp_MinMax_1

                        PhiMn = (C_Slope - Temp_MinMax_2) / (Temp_MinMax_1 - L_Slope)

                        If i < MyColCapacity.iUpperBound Then
                            Ptot = Math.Floor((L_Slope * PhiMn + C_Slope) * 1000.0) / 1000.0
                        Else
                            Ptot = MyColCapacity.dblInterDiaPoints(i, 0)
                        End If

                        If Ptot >= MyColCapacity.dblInterDiaPoints(i - 1, 0) And _
                           Ptot <= MyColCapacity.dblInterDiaPoints(i, 0) And _
                           PhiMn >= System.Math.Min(MyColCapacity.dblInterDiaPoints(i - 1, 1), MyColCapacity.dblInterDiaPoints(i, 1)) And _
                           PhiMn <= System.Math.Max(MyColCapacity.dblInterDiaPoints(i - 1, 1), MyColCapacity.dblInterDiaPoints(i, 1)) Then

                            Exit For
                        Else
                            PhiMn = 0.0
                            Ptot = 0.0
                        End If
                    End If
                Next

                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Case 1 - Op." _
                                            & vbTab & Ptot.ToString("0.0") _
                                            & vbTab & vbTab & PhiMn.ToString("0.0") & vbCrLf & vbCrLf
                If MyCulvOptions.bIsRatingMethodLRFR = True Then
                    OpRF = (System.Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * PhiMn - FactoredAxial1(2, 0)) / FactoredAxial3(2, 0)
                Else
                    OpRF = (PhiMn - FactoredAxial1(2, 0)) / FactoredAxial3(2, 0)
                End If
            Else
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Case 1 - Inv." _
                                            & vbTab & "NA" _
                                            & vbTab & vbTab & "NA" & vbCrLf
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Case 1 - Op." _
                                            & vbTab & "NA" _
                                            & vbTab & vbTab & "NA" & vbCrLf & vbCrLf
            End If

            ' Bottom Case 2 is searched only when its live axial demand is compressive, and its
            ' result is merged by Math.Min.
            If FactoredAxial2(0, 1) < 0 Then
                L_Slope = -FactoredAxial2(0, 1) / FactoredAxial2(2, 1)
                C_Slope = -FactoredAxial1(0, 1) - FactoredAxial1(2, 1) * L_Slope

                For i = 1 To MyColCapacity.iUpperBound
                    If MyColCapacity.dblInterDiaPoints(i, 0) > 0.0 Then

                        'Interpolate to find interaction
                        Temp_MinMax_1 = (MyColCapacity.dblInterDiaPoints(i, 0) - MyColCapacity.dblInterDiaPoints(i - 1, 0)) / _
                                        (MyColCapacity.dblInterDiaPoints(i, 1) - MyColCapacity.dblInterDiaPoints(i - 1, 1))
                        Temp_MinMax_2 = MyColCapacity.dblInterDiaPoints(i - 1, 0) - _
                                        MyColCapacity.dblInterDiaPoints(i - 1, 1) * Temp_MinMax_1

                        PhiMn = (C_Slope - Temp_MinMax_2) / (Temp_MinMax_1 - L_Slope)

                        If i < MyColCapacity.iUpperBound Then
                            Ptot = Math.Floor((L_Slope * PhiMn + C_Slope) * 1000.0) / 1000.0
                        Else
                            Ptot = MyColCapacity.dblInterDiaPoints(i, 0)
                        End If

                        If Ptot >= MyColCapacity.dblInterDiaPoints(i - 1, 0) And _
                           Ptot <= MyColCapacity.dblInterDiaPoints(i, 0) And _
                           PhiMn >= System.Math.Min(MyColCapacity.dblInterDiaPoints(i - 1, 1), MyColCapacity.dblInterDiaPoints(i, 1)) And _
                           PhiMn <= System.Math.Max(MyColCapacity.dblInterDiaPoints(i - 1, 1), MyColCapacity.dblInterDiaPoints(i, 1)) Then

                            Exit For
                        Else
                            PhiMn = 0.0
                            Ptot = 0.0
                        End If
                    End If
                Next

                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Case 2 - Inv." _
                                            & vbTab & Ptot.ToString("0.0") _
                                            & vbTab & vbTab & PhiMn.ToString("0.0") & vbCrLf
                If MyCulvOptions.bIsRatingMethodLRFR = True Then
                    ' The lower of the Case 1 and Case 2 inventory factors is kept.
                    InvRF = System.Math.Min(InvRF, (System.Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * PhiMn - FactoredAxial1(2, 1)) / FactoredAxial2(2, 1))
                Else
                    InvRF = System.Math.Min(InvRF, (PhiMn - FactoredAxial1(2, 1)) / FactoredAxial2(2, 1))
                End If

                L_Slope = -FactoredAxial3(0, 1) / FactoredAxial3(2, 1)
                C_Slope = -FactoredAxial1(0, 1) - FactoredAxial1(2, 1) * L_Slope

                For i = 1 To MyColCapacity.iUpperBound
                    If MyColCapacity.dblInterDiaPoints(i, 0) > 0.0 Then

                        'Interpolate to find interaction
                        Temp_MinMax_1 = (MyColCapacity.dblInterDiaPoints(i, 0) - MyColCapacity.dblInterDiaPoints(i - 1, 0)) / _
                                        (MyColCapacity.dblInterDiaPoints(i, 1) - MyColCapacity.dblInterDiaPoints(i - 1, 1))
                        Temp_MinMax_2 = MyColCapacity.dblInterDiaPoints(i - 1, 0) - _
                                        MyColCapacity.dblInterDiaPoints(i - 1, 1) * Temp_MinMax_1

                        PhiMn = (C_Slope - Temp_MinMax_2) / (Temp_MinMax_1 - L_Slope)

                        If i < MyColCapacity.iUpperBound Then
                            Ptot = Math.Floor((L_Slope * PhiMn + C_Slope) * 1000.0) / 1000.0
                        Else
                            Ptot = MyColCapacity.dblInterDiaPoints(i, 0)
                        End If

                        If Ptot >= MyColCapacity.dblInterDiaPoints(i - 1, 0) And _
                           Ptot <= MyColCapacity.dblInterDiaPoints(i, 0) And _
                           PhiMn >= System.Math.Min(MyColCapacity.dblInterDiaPoints(i - 1, 1), MyColCapacity.dblInterDiaPoints(i, 1)) And _
                           PhiMn <= System.Math.Max(MyColCapacity.dblInterDiaPoints(i - 1, 1), MyColCapacity.dblInterDiaPoints(i, 1)) Then

                            Exit For
                        Else
                            PhiMn = 0.0
                            Ptot = 0.0
                        End If
                    End If
                Next

                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Case 2 - Op." _
                                            & vbTab & Ptot.ToString("0.0") _
                                            & vbTab & vbTab & PhiMn.ToString("0.0") & vbCrLf & vbCrLf
                If MyCulvOptions.bIsRatingMethodLRFR = True Then
                    OpRF = System.Math.Min(OpRF, (System.Math.Max(0.85, MyLoadFactors.dblLRFR_ConditionFactor * MyLoadFactors.dblLRFR_SystemFactor) * PhiMn - FactoredAxial1(2, 1)) / FactoredAxial3(2, 1))
                Else
                    OpRF = System.Math.Min(OpRF, (PhiMn - FactoredAxial1(2, 1)) / FactoredAxial3(2, 1))
                End If
            Else
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Case 2 - Inv." _
                                            & vbTab & "NA" _
                                            & vbTab & vbTab & "NA" & vbCrLf
                sRatingIntermediateCalcs = sRatingIntermediateCalcs & "Case 2 - Op." _
                                            & vbTab & "NA" _
                                            & vbTab & vbTab & "NA" & vbCrLf & vbCrLf
            End If
        End If

        ' The bottom factors are appended in the same format as the top ones.
        sRatingIntermediateCalcs = sRatingIntermediateCalcs & "---> Rating Factors" & vbCrLf
        If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
            sRatingIntermediateCalcs = sRatingIntermediateCalcs & _
                                   MyVehicle.strVehicleType & " Factor = " & OpRF.ToString("0.00") & vbCrLf & vbCrLf
        Else
            sRatingIntermediateCalcs = sRatingIntermediateCalcs & _
                                   "Inventory = " & InvRF.ToString("0.00") & vbCrLf
            sRatingIntermediateCalcs = sRatingIntermediateCalcs & _
                                   "Operating = " & OpRF.ToString("0.00") & vbCrLf & vbCrLf
        End If

        ' Row 1 holds the bottom section, beside the top section's row 0.
        MyVehicle.dblIntWallRating(1, 0) = InvRF
        MyVehicle.dblIntWallRating(1, 1) = OpRF

        ' The bottom section takes over only on a strictly lower factor; on a tie the top label
        ' stays.
        If InvRF < MyCritPts.dblInvRF Then
            MyCritPts.dblInvRF = InvRF
            MyCritPts.strInvLocation = "Interior Wall - Flexural/Axial Interaction near Bottom of Wall"
        End If
        If OpRF < MyCritPts.dblOpRF Then
            MyCritPts.dblOpRF = OpRF
            MyCritPts.strOpLocation = "Interior Wall - Flexural/Axial Interaction near Bottom of Wall"
        End If

        '****************************************************************************************************
        '***  Transfer results to class object for output
        '****************************************************************************************************
        MyCritPts.strReport = sRatingIntermediateCalcs

        ' The returned object carries the governing factors, their locations and the report for
        ' both sections.
        Return MyCritPts

    End Function

End Module
