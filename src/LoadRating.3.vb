Partial Module LoadRating

    ''' <summary>
    ''' Rates the exterior wall for one vehicle at five places: combined axial and moment (P-M) near
    ''' the top, near the bottom and at mid-height, then shear near the top and near the bottom.
    ''' Each place writes its two factors into MyVehicle.dblExtWallRating. The returned cls_Rating
    ''' keeps the lowest inventory and lowest operating factor, the place each came from, and the
    ''' full text report.
    ''' </summary>
    Public Function GetExtWallRating(ByVal MyGeometry As cls_Geometry, ByVal MyMaterials As cls_Materials, _
                                     ByVal MyConcreteCover As cls_ConcreteCover, ByVal MyLoadFactors As cls_LoadFactors, _
                                     ByVal MyStructAnalysis As cls_StructAnalysis, ByVal MySectionForces As cls_SectionForces, _
                                     ByVal MyResistFactors As cls_ResistFactors, ByVal MyCulvOptions As cls_CulvOptions, _
                                     ByVal MySecForcesLLIM(,,,) As Double, ByVal MyTopCornerReinf As cls_RatingReinf, _
                                     ByVal MyMidHeightReinf As cls_RatingReinf, ByVal MyBtmCornerReinf As cls_RatingReinf, _
                                     ByVal MyVehicle As cls_Vehicle) As cls_Rating
        'Purpose: Load rates exterior walls and get rating factor.
        Dim MyRating As New cls_Rating
        ' One StdFun instance serves every FindCritPt and Interpolate call in the method. The top,
        ' bottom, mid-height and both shear checks all go through this object, and each check
        ' overwrites MyLocation with a fresh critical point before reading the force tables.
        Dim MyStdFun As New StdFun
        ' Holds the section for the P-M check near the top, with the top corner bars as its
        ' tension steel. If the minimum-steel test fails, its height, width and tension depth are
        ' overwritten in place. That is why the bottom and mid-height checks build their own
        ' section objects instead of reusing this one.
        Dim MySectionPropertiesRating As New cls_ColumnProperties
        ' Holds the section for the P-M check at mid-height, whatever its name says. The
        ' mid-height bars are its tension steel, and it is scaled only when the minimum-steel test
        ' for that section fails.
        Dim MySectionPropertiesRatingReducedSection As New cls_ColumnProperties
        ' Holds the section for the P-M check near the bottom. Keeping it apart from the top
        ' section means a size reduction applied near the top cannot carry into the bottom
        ' interaction diagram, because each object is filled from the wall thickness afresh.
        Dim MySectionPropertiesRating2 As New cls_ColumnProperties

        ' The object created here is replaced by the result of each GetInteractionDiagram call
        ' before any point is read. Each P-M search therefore walks the diagram of the section
        ' that was built just before it, and the moment-only branches never read it.
        Dim MyColumnCapacity As New cls_ColumnCapacity
        ' Replaced by the GetShearCapacity result in each shear check. Only dblShearCap and
        ' strReport are read back from it: the first feeds the rating formulas and the second is
        ' appended to the report.
        Dim MyShearCapacity As New cls_ShearCapacity

        ' Gives the position on the wall used to index the force tables. Ten times its value is a
        ' tenth-point index, so 0.5 is index 5, the index the mid-height check reads directly.
        ' Each check overwrites it with the point FindCritPt returns.
        Dim MyLocation As Double
        ' Set once from the geometry and passed to FindCritPt. The slab value goes to the top
        ' flexure and top shear checks, and the floor value goes to the bottom ones.
        Dim dblSlabThick, dblFloorThick As Double

        'Unfactored force effects (0 = axial, 1 = shear, 2 = moment)
        Dim MyServiceDC(2), MyServiceDW(2), MyServiceEV(2), MyServiceEH(2), MyServiceLS(2) As Double
        ' The first index is the force (0 axial, 1 shear, 2 moment). The second index picks one of
        ' the two live-load results held in the last index of MySecForcesLLIM, called result 0 and
        ' result 1 below.
        Dim MySecForcesLLIM_Final(2, 1) As Double

        'Factored force effects
        Dim MyFactoredDC(2), MyFactoredDW(2), MyFactoredEV(2), MyFactoredEH(2), MyFactoredLS(2) As Double
        Dim MyFactoredLL_IM(2, 1) As Double

        'Factored column points for dead load, inventory live load and operating live load
        Dim MyColumnPointsDead(2, 2), MyColumnPointsInv(2, 2), MyColumnPointsOpr(2, 2) As Double

        ' Hold the factored moment, shear and axial that are handed to GetShearCapacity. Mu and Vu
        ' are recomputed in each shear check, and the P-M checks never read any of the three.
        Dim MyMomentUlt, MyShearU, MyNormalU As Double
        ' These are scratch values reassigned in every check, each time from the bars that check
        ' uses: top corner, bottom corner or mid-height. None of them carries meaning from one
        ' location to the next, so a new check must assign them before reading them.
        Dim MyAsCorner, MyDv, MyD, MyReinfRatio As Double
        ' This value is read only right after a reduction branch sets it, so a value left over
        ' from an earlier location is never used.
        Dim MySectionRedFactor As Double = 1
        ' MySlope and MyIntercept describe one diagram segment as P = slope x M + intercept, and
        ' MyM and MyB describe the factored load line the same way. MyPn and MyPhi hold the axial
        ' and moment where the two meet. MyPhi also receives the moment capacity in the
        ' moment-only branches, so it is always a moment in in-kip.
        Dim MySlope, MyIntercept, MyM, MyB, MyPn, MyPhi As Double
        ' Its units follow thickness x 12 x f'c, so with inches and ksi it is in kip. Kip is also
        ' the unit of the factored axial sums that the 10% tests compare against it.
        Dim MyGrossCapacity As Double
        ' Loop counter for the diagram searches. Each search starts it at 1 because segment i runs
        ' from point i-1 to point i, so point 0 is never an end point.
        Dim MyIndex As Integer

        ' Each load has a Max and a Min factor. The checks below choose between them by the sign
        ' of an axial, moment or shear value, so the sign convention of the force tables decides
        ' which factor a load receives at each location.
        Dim dblGammaLL_IM_Inv, dblGammaLL_IM_Opr, dblI_DC_Max, dblI_DC_Min, dblI_DW_Max, dblI_DW_Min As Double, _
            dblI_EV_Max, dblI_EV_Min, dblI_EH_Max, dblI_EH_Min As Double
        ' Hold the rating factors of the location being checked. Each location writes them into
        ' its row of dblExtWallRating and then compares them with the governing values held in
        ' MyRating.
        Dim InventoryRF, OperatingRF As Double
        ' The report text grows by appending, in the order top P-M, bottom P-M, mid-height P-M,
        ' top shear, bottom shear. It is copied into the result only once, just before the return.
        Dim MyReport As String

        'Get load factors
        If MyCulvOptions.bIsRatingMethodLRFR = True Then
            ' Any vehicle type other than Design, Legal or Permit matches no case and leaves every
            ' factor at 0.
            Select Case MyVehicle.strVehicleType
                ' Design vehicles use the Strength1 factor set with separate inventory and
                ' operating live-load factors. This is the only vehicle type whose operating
                ' column points differ from its inventory points, because its gamma ratio is not
                ' 1.
                Case "Design"
                    dblI_DC_Max = MyLoadFactors.dblLRFR_Strength1_DC_MaxGamma
                    dblI_DC_Min = MyLoadFactors.dblLRFR_Strength1_DC_MinGamma
                    dblI_DW_Max = MyLoadFactors.dblLRFR_Strength1_DW_MaxGamma
                    dblI_DW_Min = MyLoadFactors.dblLRFR_Strength1_DW_MinGamma
                    dblI_EV_Max = MyLoadFactors.dblLRFR_Strength1_EV_MaxGamma
                    dblI_EV_Min = MyLoadFactors.dblLRFR_Strength1_EV_MinGamma
                    dblI_EH_Max = MyLoadFactors.dblLRFR_Strength1_EH_MaxGamma
                    ' Under LRFR the minimum EH factor is halved for every vehicle type; LFR uses
                    ' it unhalved. The shear axial blocks divide by 0.5 to recover the full value,
                    ' so both places must change together.
                    dblI_EH_Min = MyLoadFactors.dblLRFR_Strength1_EH_MinGamma * 0.5
                    ' The inventory gamma also factors LS throughout the method. When the
                    ' operating ratio is applied later, LS is therefore scaled together with the
                    ' live load instead of keeping a fixed factor.
                    dblGammaLL_IM_Inv = MyLoadFactors.dblLRFR_Strength1_LLIM_Gamma_Dsn_Inv
                    dblGammaLL_IM_Opr = MyLoadFactors.dblLRFR_Strength1_LLIM_Gamma_Dsn_Opr

                ' Legal and permit vehicles use one live-load factor for both inventory and
                ' operating, so the two rating factors come out equal.
                Case "Legal"
                    ' Legal vehicles use the same Strength1 dead and earth factors as Design,
                    ' including the halved minimum EH factor. Only the live-load gamma differs.
                    dblI_DC_Max = MyLoadFactors.dblLRFR_Strength1_DC_MaxGamma
                    dblI_DC_Min = MyLoadFactors.dblLRFR_Strength1_DC_MinGamma
                    dblI_DW_Max = MyLoadFactors.dblLRFR_Strength1_DW_MaxGamma
                    dblI_DW_Min = MyLoadFactors.dblLRFR_Strength1_DW_MinGamma
                    dblI_EV_Max = MyLoadFactors.dblLRFR_Strength1_EV_MaxGamma
                    dblI_EV_Min = MyLoadFactors.dblLRFR_Strength1_EV_MinGamma
                    dblI_EH_Max = MyLoadFactors.dblLRFR_Strength1_EH_MaxGamma
                    dblI_EH_Min = MyLoadFactors.dblLRFR_Strength1_EH_MinGamma * 0.5
                    dblGammaLL_IM_Inv = MyLoadFactors.dblLRFR_Strength1_LLIM_Gamma_Legal
                    dblGammaLL_IM_Opr = MyLoadFactors.dblLRFR_Strength1_LLIM_Gamma_Legal

                ' Permit vehicles switch every factor to the Strength2 set. The halving of the
                ' minimum EH factor still applies, so the shear axial blocks undo it for permits
                ' as well.
                Case "Permit"
                    dblI_DC_Max = MyLoadFactors.dblLRFR_Strength2_DC_MaxGamma
                    dblI_DC_Min = MyLoadFactors.dblLRFR_Strength2_DC_MinGamma
                    dblI_DW_Max = MyLoadFactors.dblLRFR_Strength2_DW_MaxGamma
                    dblI_DW_Min = MyLoadFactors.dblLRFR_Strength2_DW_MinGamma
                    dblI_EV_Max = MyLoadFactors.dblLRFR_Strength2_EV_MaxGamma
                    dblI_EV_Min = MyLoadFactors.dblLRFR_Strength2_EV_MinGamma
                    dblI_EH_Max = MyLoadFactors.dblLRFR_Strength2_EH_MaxGamma
                    dblI_EH_Min = MyLoadFactors.dblLRFR_Strength2_EH_MinGamma * 0.5
                    ' With one gamma for both, dblGammaLL_IM_Opr / dblGammaLL_IM_Inv equals 1. The
                    ' operating column points and operating live terms then match the inventory
                    ' ones exactly, which is why only one factor is printed for these vehicles.
                    dblGammaLL_IM_Inv = MyLoadFactors.dblLRFR_Strength2_LLIM_Gamma_Permit
                    dblGammaLL_IM_Opr = MyLoadFactors.dblLRFR_Strength2_LLIM_Gamma_Permit

            End Select

        Else
            ' LFR factors are dblLFR_Gamma times a beta. DC and EV use the same factor for both
            ' signs. DW is 0, so DW drops out of every LFR sum.
            dblI_DC_Max = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_DC
            ' DC and EV take the same factor for both signs, so the sign tests below make no
            ' difference to them under LFR. For example, a gamma of 1.3 and a beta of 1.0 give 1.3
            ' whichever branch runs.
            dblI_DC_Min = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_DC
            dblI_DW_Max = 0
            dblI_DW_Min = 0
            dblI_EV_Max = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_EV
            dblI_EV_Min = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_EV
            ' Under LFR, EH is the only dead-type load whose maximum and minimum factors differ.
            ' They come from two separate betas and are not halved, unlike the LRFR minimum.
            dblI_EH_Max = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_MaxEH
            dblI_EH_Min = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_MinEH
            ' Inventory and operating share dblLFR_Gamma, so their ratio reduces to
            ' dblLFR_Beta_LLIM_Opr / dblLFR_Beta_LLIM_Inv. The gamma itself cancels out of every
            ' operating scaling below.
            dblGammaLL_IM_Inv = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_LLIM_Inv
            dblGammaLL_IM_Opr = MyLoadFactors.dblLFR_Gamma * MyLoadFactors.dblLFR_Beta_LLIM_Opr

        End If

        ' The thicknesses passed to FindCritPt exclude dblIntegralWearThick from the slab and
        ' dblMudMatThick from the floor.
        dblSlabThick = MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick
        dblFloorThick = MyGeometry.dblFloorThick - MyGeometry.dblMudMatThick

        '------------------------
        '----- Exterior Wall ----
        '------------------------
        'Rating for P-M Capacity near top of wall

        'Determine critical section for corner moment
        MyLocation = CType(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, _
                                               MyStructAnalysis, dblSlabThick, 0, _
                                               "Ext Wall - Top - Flexure"), Double)
        ' Every location begins its part of the report with a header line like this one. The
        ' critical-section line and the force table follow it, so a reader can match each block of
        ' numbers to its location.
        MyReport = "*** Exterior Wall - Rating for P-M Capacity Near Top of Exterior Wall ***" & vbNewLine & vbNewLine
        ' The location is printed to three decimals. The force tables are then read at the tenth
        ' points on either side of it, so a location of 0.137 draws on the entries for 0.1 and
        ' 0.2.
        MyReport &= "---> Critical section is at " & (MyLocation).ToString("0.000") & " point." & vbNewLine

        'Interpolate forces at the critical section
        MyServiceDC(2) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
            MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 2), _
            MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 2))
        ' The force tables are indexed by tenth point. MyLocation*10 is rounded down and up to get
        ' two entries, and the value at MyLocation is interpolated between them. Example: 0.137
        ' reads entries 1 and 2, lying between 0.1 and 0.2. When MyLocation*10 is a whole number,
        ' both entries are the same. MyLocation*10 must stay inside the tables' second dimension.
        MyServiceDW(2) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
            MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 2), _
            MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 2))
        MyServiceEV(2) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
            MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 2), _
            MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 2))
        MyServiceEH(2) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
            MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 2), _
            MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 2))
        MyServiceLS(2) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
            MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 2), _
            MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 2))
        ' The P-M cases near the top take their live moment from result 1. Result 0 contributes
        ' only its axial value to case 1.
        MySecForcesLLIM_Final(2, 0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
            MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 2, 0), _
            MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 2, 0))
        MySecForcesLLIM_Final(2, 1) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
            MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 2, 1), _
            MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 2, 1))
        ' Axial values (index 0) come next. The P-M checks use only axial and moment, so shear
        ' (index 1) is interpolated only in the shear checks further down.
        MyServiceDC(0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
            MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 0), _
            MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 0))
        MyServiceDW(0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
            MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 0), _
            MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 0))
        MyServiceEV(0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
            MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 0), _
            MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 0))
        MyServiceEH(0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
            MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 0), _
            MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 0))
        MyServiceLS(0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
            MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 0), _
            MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 0))
        ' Live axial result 0 feeds case 1 and result 1 feeds case 2. The sign of each value
        ' decides whether its live point is kept or set to zero.
        MySecForcesLLIM_Final(0, 0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
            MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 0, 0), _
            MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 0, 0))
        MySecForcesLLIM_Final(0, 1) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
            MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 0, 1), _
            MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 0, 1))

        'Determine factored forces for this wall condition at CASE 1 --> Use controlling load cases
        If MyServiceDC(0) <= 0 Then
            ' Case 1 maximizes compression. Zero or negative (compressive) axial takes the maximum
            ' factor. The moment at the same section takes the same factor, so each axial and
            ' moment pair stays together.
            MyFactoredDC(0) = dblI_DC_Max * MyServiceDC(0)
            ' Example: a service DC of -20 kip and 80 in-kip with factors 1.25 and 0.90 gives -25
            ' kip and 100 in-kip here, because the axial is compressive.
            MyFactoredDC(2) = dblI_DC_Max * MyServiceDC(2)
        Else
            ' Tensile (positive) axial takes the minimum factor, so tension offsets the
            ' compression as little as possible. With +20 kip, 80 in-kip and 0.90 the factored
            ' values are 18 kip and 72 in-kip.
            MyFactoredDC(0) = dblI_DC_Min * MyServiceDC(0)
            MyFactoredDC(2) = dblI_DC_Min * MyServiceDC(2)
        End If
        ' Under LFR both DW factors are 0, so this block yields zero whichever branch runs. Under
        ' LRFR it follows the same axial-sign rule as DC.
        If MyServiceDW(0) <= 0 Then
            MyFactoredDW(0) = dblI_DW_Max * MyServiceDW(0)
            MyFactoredDW(2) = dblI_DW_Max * MyServiceDW(2)
        Else
            MyFactoredDW(0) = dblI_DW_Min * MyServiceDW(0)
            MyFactoredDW(2) = dblI_DW_Min * MyServiceDW(2)
        End If
        ' EV follows the same rule. Under LFR its two factors are equal, so the branch taken
        ' changes nothing there.
        If MyServiceEV(0) <= 0 Then
            MyFactoredEV(0) = dblI_EV_Max * MyServiceEV(0)
            MyFactoredEV(2) = dblI_EV_Max * MyServiceEV(2)
        Else
            MyFactoredEV(0) = dblI_EV_Min * MyServiceEV(0)
            MyFactoredEV(2) = dblI_EV_Min * MyServiceEV(2)
        End If
        ' Under LRFR the minimum EH factor here is the halved value, so tensile EH is counted at
        ' half its minimum factor. Under LFR the minimum comes from its own beta and is used as it
        ' stands.
        If MyServiceEH(0) <= 0 Then
            MyFactoredEH(0) = dblI_EH_Max * MyServiceEH(0)
            MyFactoredEH(2) = dblI_EH_Max * MyServiceEH(2)
        Else
            MyFactoredEH(0) = dblI_EH_Min * MyServiceEH(0)
            MyFactoredEH(2) = dblI_EH_Min * MyServiceEH(2)
        End If
        ' LS is kept only when its axial is zero or negative. Otherwise it is dropped entirely
        ' rather than taken at a lower factor.
        If MyServiceLS(0) <= 0 Then
            ' LS is factored by the inventory live-load gamma, not by a dead-load factor, and it
            ' joins the live point rather than the dead point. It is later scaled to operating
            ' together with the live load.
            MyFactoredLS(0) = dblGammaLL_IM_Inv * MyServiceLS(0)
            MyFactoredLS(2) = dblGammaLL_IM_Inv * MyServiceLS(2)
        Else
            MyFactoredLS(0) = 0
            MyFactoredLS(2) = 0
        End If
        ' Case 1 pairs the axial from live result 0 with the moment from live result 1.
        If MySecForcesLLIM_Final(0, 0) <= 0 Then
            ' The live axial and moment are kept or dropped together, based only on the sign of
            ' result 0's axial. A tensile result 0 therefore removes both its axial and its moment
            ' from case 1.
            MyFactoredLL_IM(0, 0) = dblGammaLL_IM_Inv * MySecForcesLLIM_Final(0, 0)
            MyFactoredLL_IM(2, 1) = dblGammaLL_IM_Inv * MySecForcesLLIM_Final(2, 1)
        Else
            MyFactoredLL_IM(0, 0) = 0
            MyFactoredLL_IM(2, 1) = 0
        End If
        ' In the column points, first index 0 is axial and 2 is moment; index 1 is unused. The
        ' second index is the case: 0 is case 1, 1 is case 2, and 2 is case 3, which is used only
        ' at mid-height.
        MyColumnPointsDead(0, 0) = MyFactoredDC(0) + MyFactoredDW(0) + MyFactoredEV(0) + MyFactoredEH(0)
        ' This is the dead point of case 1: factored DC, DW, EV and EH summed separately for axial
        ' and moment. Example: DC at -25 kip and 100 in-kip plus EH at -5 kip and 0 in-kip give
        ' -30 kip and 100 in-kip.
        MyColumnPointsDead(2, 0) = MyFactoredDC(2) + MyFactoredDW(2) + MyFactoredEV(2) + MyFactoredEH(2)
        ' This is the inventory live point of case 1. With non-negative gammas, both of its axial
        ' terms are zero or negative, so its axial is never positive and is zero only when both
        ' terms were dropped.
        MyColumnPointsInv(0, 0) = MyFactoredLL_IM(0, 0) + MyFactoredLS(0)
        MyColumnPointsInv(2, 0) = MyFactoredLL_IM(2, 1) + MyFactoredLS(2)
        ' Operating points are the inventory live points scaled by dblGammaLL_IM_Opr /
        ' dblGammaLL_IM_Inv. Example: 1.35/1.75 = 0.771, so 60 in-kip of factored inventory live
        ' moment becomes 46.3. A zero inventory factor makes this ratio infinite or NaN.
        MyColumnPointsOpr(0, 0) = (MyFactoredLL_IM(0, 0) + MyFactoredLS(0)) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv
        ' The moment of the operating point is scaled by the same ratio as its axial, so the two
        ' keep their proportion. The operating load line below therefore has the same slope as the
        ' inventory line.
        MyColumnPointsOpr(2, 0) = (MyFactoredLL_IM(2, 1) + MyFactoredLS(2)) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv

        'Determine factored forces for this condition at CASE 2
        If MyServiceDC(0) >= 0 Then
            ' Case 2 is the reverse of case 1. Zero or positive axial takes the maximum factor,
            ' which minimizes compression.
            MyFactoredDC(0) = dblI_DC_Max * MyServiceDC(0)
            ' Example: a service DC of +20 kip and 80 in-kip with 1.25 gives +25 kip and 100
            ' in-kip, the opposite choice from case 1 for the same section.
            MyFactoredDC(2) = dblI_DC_Max * MyServiceDC(2)
        Else
            ' Compressive DC takes the minimum factor here. For example, -20 kip and 80 in-kip
            ' with 0.90 give -18 kip and 72 in-kip, less compression than case 1 produced.
            MyFactoredDC(0) = dblI_DC_Min * MyServiceDC(0)
            MyFactoredDC(2) = dblI_DC_Min * MyServiceDC(2)
        End If
        ' Under LFR, DW still comes out zero in both branches, as it did in case 1.
        If MyServiceDW(0) >= 0 Then
            MyFactoredDW(0) = dblI_DW_Max * MyServiceDW(0)
            MyFactoredDW(2) = dblI_DW_Max * MyServiceDW(2)
        Else
            MyFactoredDW(0) = dblI_DW_Min * MyServiceDW(0)
            MyFactoredDW(2) = dblI_DW_Min * MyServiceDW(2)
        End If
        If MyServiceEV(0) >= 0 Then
            MyFactoredEV(0) = dblI_EV_Max * MyServiceEV(0)
            MyFactoredEV(2) = dblI_EV_Max * MyServiceEV(2)
        Else
            MyFactoredEV(0) = dblI_EV_Min * MyServiceEV(0)
            MyFactoredEV(2) = dblI_EV_Min * MyServiceEV(2)
        End If
        ' Case 2 applies the halved LRFR minimum EH factor to compressive EH, the opposite sign
        ' from case 1. Tensile EH now takes the full maximum factor.
        If MyServiceEH(0) >= 0 Then
            MyFactoredEH(0) = dblI_EH_Max * MyServiceEH(0)
            MyFactoredEH(2) = dblI_EH_Max * MyServiceEH(2)
        Else
            MyFactoredEH(0) = dblI_EH_Min * MyServiceEH(0)
            MyFactoredEH(2) = dblI_EH_Min * MyServiceEH(2)
        End If
        ' LS is kept in case 2 only when its axial is zero or positive. A compressive LS axial is
        ' dropped, just as case 1 dropped a tensile one.
        If MyServiceLS(0) >= 0 Then
            MyFactoredLS(0) = dblGammaLL_IM_Inv * MyServiceLS(0)
            MyFactoredLS(2) = dblGammaLL_IM_Inv * MyServiceLS(2)
        Else
            MyFactoredLS(0) = 0
            MyFactoredLS(2) = 0
        End If
        ' Case 2 takes its axial from live result 1. This overwrites MyFactoredLL_IM(2, 1), so the
        ' case 1 moment must already be stored in the column points above.
        If MySecForcesLLIM_Final(0, 1) >= 0 Then
            MyFactoredLL_IM(0, 1) = dblGammaLL_IM_Inv * MySecForcesLLIM_Final(0, 1)
            MyFactoredLL_IM(2, 1) = dblGammaLL_IM_Inv * MySecForcesLLIM_Final(2, 1)
        Else
            MyFactoredLL_IM(0, 1) = 0
            MyFactoredLL_IM(2, 1) = 0
        End If
        ' The factored arrays are shared by every case and location; only the column points keep
        ' each case's values.
        MyColumnPointsDead(0, 1) = MyFactoredDC(0) + MyFactoredDW(0) + MyFactoredEV(0) + MyFactoredEH(0)
        ' This is the dead moment of case 2. It can differ from case 1's at the same section
        ' because the factors follow the axial signs, and each moment takes its axial's factor.
        MyColumnPointsDead(2, 1) = MyFactoredDC(2) + MyFactoredDW(2) + MyFactoredEV(2) + MyFactoredEH(2)
        ' This is the inventory point of case 2. Its moment is result 1's live moment as
        ' refactored just above, under case 2's axial test.
        MyColumnPointsInv(0, 1) = MyFactoredLL_IM(0, 1) + MyFactoredLS(0)
        MyColumnPointsInv(2, 1) = MyFactoredLL_IM(2, 1) + MyFactoredLS(2)
        ' The operating point of case 2 is scaled by the same gamma ratio as in case 1. For Legal
        ' and Permit vehicles the ratio is 1, so it equals the inventory point.
        MyColumnPointsOpr(0, 1) = (MyFactoredLL_IM(0, 1) + MyFactoredLS(0)) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv
        MyColumnPointsOpr(2, 1) = (MyFactoredLL_IM(2, 1) + MyFactoredLS(2)) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv

        'Gross axial capacity of wall
        If MyCulvOptions.bIsRatingMethodLRFR = True Then
            ' Gross capacity is wall thickness x 12 in strip x f'c, multiplied by dblPhiComp only
            ' under LRFR. Example: 10 in and 4 ksi give 480 kip, or 360 kip with a factor of 0.75,
            ' which makes the neglect limit 36 kip. It is computed once here and reused by the
            ' bottom and mid-height checks.
            MyGrossCapacity = MyResistFactors.dblPhiComp * MyGeometry.dblExtWallThick * 12 * MyMaterials.dblConcCompStr
        Else
            ' LFR uses the unfactored gross capacity. Example: 10 in and 4 ksi give 480 kip, so
            ' the neglect limit becomes 48 kip instead of the LRFR 36 kip.
            MyGrossCapacity = MyGeometry.dblExtWallThick * 12 * MyMaterials.dblConcCompStr
        End If

        'Get column capacity for P-M Rating
        'Check to see if the factored axial load is small.  If so, neglect wall axial load. This is based on a tech memo
        'regarding load rating for walls with axial loads.
        If ((-MyColumnPointsDead(0, 0) + -MyColumnPointsInv(0, 0)) < 0.1 * MyGrossCapacity) _
            And (MyCulvOptions.bIsAxialLoadInWallsNeglected = True) Then

            ' This branch is taken only when the option is set and case 1's factored compression
            ' is under 10% of the gross capacity. That compression is dead load plus inventory
            ' live load and LS. Case 2's axial is not tested. In this branch the wall is rated for
            ' moment alone.
            MyReport &= vbNewLine & "---> Service-level component forces @ critical section" & vbNewLine
            ' This is the header of the service-force table for the moment-only branch. Every row
            ' below prints axial to two decimals and moment to one.
            MyReport &= vbTab & vbTab & "Axial (kip)" & vbTab & "Moment (in-kip)" & vbNewLine
            MyReport &= "DC" & vbTab & vbTab & MyServiceDC(0).ToString("0.00") & _
                vbTab & vbTab & MyServiceDC(2).ToString("0.0") & vbNewLine
            ' DW is listed only under LRFR. Under LFR its factors are 0 and it takes no part in
            ' any sum, so the row is left out of the table.
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                MyReport &= "DW" & vbTab & vbTab & MyServiceDW(0).ToString("0.00") & _
                    vbTab & vbTab & MyServiceDW(2).ToString("0.0") & vbNewLine
            End If
            MyReport &= "EV" & vbTab & vbTab & MyServiceEV(0).ToString("0.00") & _
                vbTab & vbTab & MyServiceEV(2).ToString("0.0") & vbNewLine
            MyReport &= "EH" & vbTab & vbTab & MyServiceEH(0).ToString("0.00") & _
                vbTab & vbTab & MyServiceEH(2).ToString("0.0") & vbNewLine
            MyReport &= "LS" & vbTab & vbTab & MyServiceLS(0).ToString("0.00") & _
                vbTab & vbTab & MyServiceLS(2).ToString("0.0") & vbNewLine
            ' The single live row pairs result 0's axial with result 1's moment, the same pairing
            ' used to build case 1's live point.
            MyReport &= "LL+IM (max.)" & vbTab & MySecForcesLLIM_Final(0, 0).ToString("0.00") & _
                vbTab & vbTab & MySecForcesLLIM_Final(2, 1).ToString("0.0") & vbNewLine & vbNewLine
            ' Prints the compression sum that passed the test. Example: dead -25 and live -10
            ' print 35.00 kip against 36.00 kip under LRFR with the 10 in, 4 ksi, 0.75 example.
            MyReport &= "Factored Compressive Axial Load = " & (-MyColumnPointsDead(0, 0) + -MyColumnPointsInv(0, 0)).ToString("0.00") & _
              " kip < 10% of Gross Capacity = " & (0.1 * MyGrossCapacity).ToString("0.00") & " kip" & vbNewLine
            MyReport &= "Axial load will be neglected." & vbNewLine & vbNewLine

            'Calculate MyAs
            MyAsCorner = (RatingBarArea(MyTopCornerReinf.strBar1) + RatingBarArea(MyTopCornerReinf.strBar2)) * 12 / MyTopCornerReinf.dblSpa
            ' Steel area is per 12 in strip: (A1 + A2) x 12/spacing. For example, two 0.31 in^2
            ' bars at 12 in give 0.62 in^2. Effective depth is thickness minus cover minus half
            ' the larger bar diameter. For example, 10 - 2 - 0.3125 = 7.69 in.
            MyD = MyGeometry.dblExtWallThick - MyConcreteCover.dblEdgeClTypical - Math.Max(RatingBarDiameter(MyTopCornerReinf.strBar1), RatingBarDiameter(MyTopCornerReinf.strBar2)) / 2

            'Calculate moment capacity
            MyPhi = ConcreteDesign.GetMomentCapacity(MyAsCorner, MyD, 12, MyResistFactors, MyMaterials)

            'Calculate factored moments at the critical section
            If MyServiceDC(2) > 0 Then
                ' In the moment-only branch, the factors follow the sign of the moment, not the
                ' axial. Positive moment takes the maximum factor, and only positive LS and live
                ' moment count, so the rating is for positive moment.
                MyFactoredDC(2) = dblI_DC_Max * MyServiceDC(2)
            Else
                ' Zero or negative moment takes the minimum factor, which keeps a counteracting
                ' negative dead moment small. For example, -40 in-kip with 0.90 gives -36.
                MyFactoredDC(2) = dblI_DC_Min * MyServiceDC(2)
            End If
            ' DW gets zero under LFR either way. Under LRFR it follows the positive-moment rule
            ' like the other dead loads.
            If MyServiceDW(2) > 0 Then
                MyFactoredDW(2) = dblI_DW_Max * MyServiceDW(2)
            Else
                MyFactoredDW(2) = dblI_DW_Min * MyServiceDW(2)
            End If
            If MyServiceEV(2) > 0 Then
                MyFactoredEV(2) = dblI_EV_Max * MyServiceEV(2)
            Else
                MyFactoredEV(2) = dblI_EV_Min * MyServiceEV(2)
            End If
            If MyServiceEH(2) > 0 Then
                MyFactoredEH(2) = dblI_EH_Max * MyServiceEH(2)
            Else
                MyFactoredEH(2) = dblI_EH_Min * MyServiceEH(2)
            End If
            ' A negative LS moment is dropped, not taken at a lower factor, because only positive
            ' moment is being rated in this branch.
            If MyServiceLS(2) > 0 Then
                MyFactoredLS(2) = dblGammaLL_IM_Inv * MyServiceLS(2)
            Else
                MyFactoredLS(2) = 0
            End If
            ' Only result 1's live moment is used here, and it counts only when positive. Result
            ' 0's moment plays no part in the moment-only rating near the top.
            If MySecForcesLLIM_Final(2, 1) > 0 Then
                MyFactoredLL_IM(2, 1) = dblGammaLL_IM_Inv * MySecForcesLLIM_Final(2, 1)
            Else
                MyFactoredLL_IM(2, 1) = 0
            End If

            'Calculate rating factors
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                ' Under LRFR the capacity is multiplied by dblLRFR_ConditionFactor times
                ' dblLRFR_SystemFactor, but never by less than 0.85. Example: 0.95 x 0.85 = 0.81
                ' is raised to 0.85. With PhiMn 300, dead 120 and live 60, InventoryRF = (255 -
                ' 120)/60 = 2.25. If both live terms are zero, the division gives Infinity or NaN
                ' rather than an error.
                InventoryRF = (Math.Max(0.85, (MyLoadFactors.dblLRFR_ConditionFactor * _
                                    MyLoadFactors.dblLRFR_SystemFactor)) * MyPhi - _
                                    MyFactoredDC(2) - MyFactoredDW(2) - MyFactoredEH(2) - MyFactoredEV(2)) / _
                                    (MyFactoredLL_IM(2, 1) + MyFactoredLS(2))
                ' Uses the same numerator with the live terms scaled to operating. With the
                ' numbers above and a ratio of 1.35/1.75, OperatingRF = 135/46.3 = 2.92.
                OperatingRF = (Math.Max(0.85, (MyLoadFactors.dblLRFR_ConditionFactor * _
                                  MyLoadFactors.dblLRFR_SystemFactor)) * MyPhi - _
                                  MyFactoredDC(2) - MyFactoredDW(2) - MyFactoredEH(2) - MyFactoredEV(2)) / _
                                  (MyFactoredLL_IM(2, 1) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv + _
                                  MyFactoredLS(2) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv)
            Else
                ' LFR applies no 0.85 multiplier and leaves out DW, whose LFR factors are 0.
                ' Example: (300 - 120)/60 = 3.00.
                InventoryRF = (MyPhi - MyFactoredDC(2) - MyFactoredEH(2) - MyFactoredEV(2)) / _
                                (MyFactoredLL_IM(2, 1) + MyFactoredLS(2))
                ' The operating factor uses the same capacity and dead terms, with both live terms
                ' scaled to operating. OperatingRF is therefore InventoryRF x dblGammaLL_IM_Inv /
                ' dblGammaLL_IM_Opr. Example: 3.00 x 1.75/1.35 = 3.89.
                OperatingRF = (MyPhi - MyFactoredDC(2) - MyFactoredEH(2) - MyFactoredEV(2)) / _
                              (MyFactoredLL_IM(2, 1) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv + _
                                MyFactoredLS(2) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv)
            End If

            'Report the rating factors
            If MyTopCornerReinf.strBar2 <> "0" Then
                ' Two bars of the same size at one spacing are reported as one size at half the
                ' spacing. For example, #5 and #5 at 12 in print as #5 @ 6.0 in. A second bar of
                ' "0" prints a single size at the given spacing.
                If MyTopCornerReinf.strBar1 = MyTopCornerReinf.strBar2 Then
                    MyReport &= "Provided reinforcing is #" & MyTopCornerReinf.strBar1 & " @ " & _
                          (MyTopCornerReinf.dblSpa / 2).ToString("0.0") & " in" & vbNewLine
                Else
                    MyReport &= "Provided reinforcing is #" & MyTopCornerReinf.strBar1 & " & #" & _
                        MyTopCornerReinf.strBar2 & " @ " & MyTopCornerReinf.dblSpa.ToString("0.0") & " in" & vbNewLine
                End If
            Else
                ' The string compare means only a second bar of exactly "0" prints as a single
                ' size. Any other value is treated as a real second bar in both the text and the
                ' area sum.
                MyReport &= "Provided reinforcing is #" & MyTopCornerReinf.strBar1 & " @ " & _
                          (MyTopCornerReinf.dblSpa).ToString("0.0") & " in" & vbNewLine
            End If
            ' Reports the tension steel area, depth and moment capacity that the rating above
            ' used, with three, two and one decimals. For example: As 0.620 in^2, de 7.69 in.
            MyReport &= "As Provided = " & MyAsCorner.ToString("0.000") & " in^2, de = " & _
                MyD.ToString("0.00") & " in, PhiMn = " & MyPhi.ToString("0.0") & " in-kip" & vbNewLine & vbNewLine
        Else
            ' In the P-M branch the report lists both faces, because the interaction section uses
            ' the corner bars and the mid-height bars together.
            If MyTopCornerReinf.strBar2 <> "0" Then
                If MyTopCornerReinf.strBar1 = MyTopCornerReinf.strBar2 Then
                    MyReport &= "Provided reinforcing is #" & MyTopCornerReinf.strBar1 & " @ " & _
                          (MyTopCornerReinf.dblSpa / 2).ToString("0.0") & " in. for outside face and" & vbNewLine
                Else
                    MyReport &= "Provided reinforcing is #" & MyTopCornerReinf.strBar1 & " & #" & _
                        MyTopCornerReinf.strBar2 & " @ " & MyTopCornerReinf.dblSpa.ToString("0.0") & " in. for outside face and" & vbNewLine
                End If
            Else
                MyReport &= "Provided reinforcing is #" & MyTopCornerReinf.strBar1 & " @ " & _
                          (MyTopCornerReinf.dblSpa).ToString("0.0") & " in. for outside face and" & vbNewLine
            End If
            ' The mid-height bars follow the same formatting rules. In this section they are the
            ' compression steel, on the inside face.
            If MyMidHeightReinf.strBar2 <> "0" Then
                If MyMidHeightReinf.strBar1 = MyMidHeightReinf.strBar2 Then
                    MyReport &= "#" & MyMidHeightReinf.strBar1 & " @ " & _
                          (MyMidHeightReinf.dblSpa / 2).ToString("0.0") & " in. for inside face." & vbNewLine & vbNewLine
                Else
                    MyReport &= "#" & MyMidHeightReinf.strBar1 & " & #" & _
                        MyMidHeightReinf.strBar2 & " @ " & MyMidHeightReinf.dblSpa.ToString("0.0") & " in. for inside face." & vbNewLine & vbNewLine
                End If
            Else
                MyReport &= "#" & MyMidHeightReinf.strBar1 & " @ " & _
                          (MyMidHeightReinf.dblSpa).ToString("0.0") & " in. for inside face." & vbNewLine & vbNewLine
            End If

            'Create the cls_ColumnProperties object to be used for capacity calculations
            MySectionPropertiesRating.dblSecHeight = MyGeometry.dblExtWallThick
            ' The interaction diagram uses a 12 in strip. The corner bars (outside face) are the
            ' tension steel and the mid-height bars (inside face) are the compression steel.
            MySectionPropertiesRating.dblSecWidth = 12
            ' Tension steel per 12 in strip from the top corner bars, using the same formula as
            ' the moment-only branch. Example: two 0.31 in^2 bars at 12 in give 0.62 in^2.
            MySectionPropertiesRating.dblAsTens = (RatingBarArea(MyTopCornerReinf.strBar1) + _
                            RatingBarArea(MyTopCornerReinf.strBar2)) * 12 / MyTopCornerReinf.dblSpa
            ' Compression steel per strip comes from the mid-height bars at their own spacing,
            ' which need not match the corner spacing.
            MySectionPropertiesRating.dblAsComp = (RatingBarArea(MyMidHeightReinf.strBar1) + _
                            RatingBarArea(MyMidHeightReinf.strBar2)) * 12 / MyMidHeightReinf.dblSpa
            ' Only strBar1's diameter sets the two depths here.
            MySectionPropertiesRating.dbl_dTens = MyGeometry.dblExtWallThick - MyConcreteCover.dblEdgeClTypical - _
                                RatingBarDiameter(MyTopCornerReinf.strBar1) / 2
            ' The compression depth is measured from the inside face as cover plus half of
            ' strBar1's diameter. Example: 2 in cover and a 0.625 in bar give 2.31 in.
            MySectionPropertiesRating.dbl_dComp = MyConcreteCover.dblEdgeClTypical + _
                                RatingBarDiameter(MyMidHeightReinf.strBar1) / 2

            'Check to see if Excel worksheet produces reliable rating when capacity is less than AASHTO minimum steel requirement.
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                ' Only the cited article in the report text differs between the methods here. The
                ' numeric test follows below.
                MyReport &= "---> Check minimum reinforcing requirements per AASHTO LRFD Art. 5.7.4.2." & vbNewLine
            Else
                MyReport &= "---> Check minimum reinforcing requirements per AASHTO Std. Spec. 8.18.1.2." & vbNewLine
            End If
            ' Prints the unreduced section and the total steel on both faces before any reduction
            ' is applied. A failing check prints the reduced size afterwards.
            MyReport &= "Section Ht. = " & MySectionPropertiesRating.dblSecHeight.ToString("0.00") & _
                " in., Section Wt. = " & MySectionPropertiesRating.dblSecWidth.ToString("0.00") & _
                " in., As Total = " & (MySectionPropertiesRating.dblAsComp + _
                MySectionPropertiesRating.dblAsTens).ToString("0.000") & " in^2" & vbNewLine
            ' The ratio counts the steel on both faces over the full strip. Example: 0.8 in^2 on a
            ' 10 x 12 section gives 0.67%.
            MyReinfRatio = (MySectionPropertiesRating.dblAsComp + MySectionPropertiesRating.dblAsTens) / _
                            (MySectionPropertiesRating.dblSecWidth * MySectionPropertiesRating.dblSecHeight)
            ' The ratio is printed as a percentage with two decimals, so 0.00667 appears as 0.67%.
            MyReport &= "Reinf. Ratio = " & (MyReinfRatio * 100).ToString("0.00") & "%" & vbNewLine

            'Check for minimum steel requirements
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                ' The LRFR minimum ratio is 0.135 f'c/fy. With f'c 4 and fy 60 that is 0.90%.
                If MyReinfRatio < (0.135 * MyMaterials.dblConcCompStr / MyMaterials.dblReinfYieldStr) Then
                    ' The failure message is written before the section is scaled, and the reduced
                    ' dimensions are printed once the scaling is done.
                    MyReport &= "<< Reinforcing does not satisfy minimum reinforcing limits per AASHTO" & vbNewLine & _
                      "LRFD Eq. 5.7.4.2-3.  Use a reduced section for analysis. >>" & vbNewLine & vbNewLine
                    ' Picks a factor k for the section. Scaling both height and width by k scales
                    ' the area by k squared, which brings the total steel ratio to exactly 0.135
                    ' f'c/fy. Where the Math.Min cap of 100 applies, the ratio becomes 1% instead.
                    ' Example: h 10, b 12, As 0.8, f'c 4, fy 60. Then fy/f'c/0.135 = 111.1, which
                    ' is capped at 100. So k = sqrt(0.8*100/120) = 0.8165, the reduced section is
                    ' 8.165 x 9.798 = 80 in^2, and the ratio is 1.00%.
                    MySectionRedFactor = Math.Sqrt((MySectionPropertiesRating.dblAsComp + _
                                    MySectionPropertiesRating.dblAsTens) * _
                                    Math.Min(100, MyMaterials.dblReinfYieldStr / MyMaterials.dblConcCompStr / 0.135) / _
                                    (MySectionPropertiesRating.dblSecHeight * MySectionPropertiesRating.dblSecWidth))
                    ' This must run before dblSecHeight is scaled. It keeps the original distance
                    ' from the tension face to the steel (h - d) and measures it back from the new
                    ' height. Example: h 10, d 7.69 and factor 0.8165 give d = 8.165 - 2.31 =
                    ' 5.855 in. dbl_dComp is left as it was because it is measured from the other
                    ' face.
                    MySectionPropertiesRating.dbl_dTens = MySectionPropertiesRating.dblSecHeight * MySectionRedFactor - _
                                                    (MySectionPropertiesRating.dblSecHeight - MySectionPropertiesRating.dbl_dTens)
                    MySectionPropertiesRating.dblSecHeight = MySectionPropertiesRating.dblSecHeight * MySectionRedFactor
                    ' The width scales by the same factor as the height, so the reduced section
                    ' keeps the height-to-width proportion of the original strip.
                    MySectionPropertiesRating.dblSecWidth = MySectionPropertiesRating.dblSecWidth * MySectionRedFactor
                    ' The reduced dimensions are reported, and the interaction diagram below is
                    ' built from them rather than from the full wall.
                    MyReport &= "---> Reduced Section Ht. = " & _
                        MySectionPropertiesRating.dblSecHeight.ToString("0.00") & _
                        " in., Reduced Section Wt. = " & MySectionPropertiesRating.dblSecWidth.ToString("0.00") & _
                        " in." & vbNewLine & vbNewLine
                Else
                    ' When the test passes, the section keeps the full wall thickness and 12 in
                    ' width, and the diagram uses those dimensions.
                    MyReport &= "<< Reinforcing satisfies minimum reinforcing limits. >>" & vbNewLine & vbNewLine
                End If
            Else
                ' The LFR minimum ratio is a fixed 1%.
                If MyReinfRatio < 0.01 Then
                    ' The failure message names the LFR rule before the section is scaled to the
                    ' 1% target.
                    MyReport &= "<< Reinforcing does not satisfy minimum reinforcing limits per AASHTO" & vbNewLine & _
                      "Std. Spec. 8.18.1.2.  Use a reduced section for analysis. >>" & vbNewLine & vbNewLine
                    ' Same scaling with a fixed 1% target: k = sqrt(As/0.01/(h*b)). The reduced
                    ' area is then As/0.01, so the ratio is exactly 1%. Example: As 0.8 on a 10 x
                    ' 12 section gives k = 0.8165 and an 80 in^2 section.
                    MySectionRedFactor = Math.Sqrt((MySectionPropertiesRating.dblAsComp + _
                                    MySectionPropertiesRating.dblAsTens) / 0.01 / (MySectionPropertiesRating.dblSecHeight * _
                                    MySectionPropertiesRating.dblSecWidth))
                    ' Reads the unscaled height, so it has to stay ahead of the two lines that
                    ' scale height and width.
                    MySectionPropertiesRating.dbl_dTens = MySectionPropertiesRating.dblSecHeight * MySectionRedFactor - _
                                                    (MySectionPropertiesRating.dblSecHeight - MySectionPropertiesRating.dbl_dTens)
                    MySectionPropertiesRating.dblSecHeight = MySectionPropertiesRating.dblSecHeight * MySectionRedFactor
                    MySectionPropertiesRating.dblSecWidth = MySectionPropertiesRating.dblSecWidth * MySectionRedFactor
                    MyReport &= "---> Reduced Section Ht. = " & _
                        MySectionPropertiesRating.dblSecHeight.ToString("0.00") & _
                        " in., Reduced Section Wt. = " & MySectionPropertiesRating.dblSecWidth.ToString("0.00") & _
                        " in." & vbNewLine & vbNewLine
                Else
                    ' A passing LFR section keeps its full size. With 0.8 in^2 this needs a
                    ' section of no more than 80 in^2.
                    MyReport &= "<< Reinforcing satisfies minimum reinforcing limits. >>" & vbNewLine & vbNewLine
                End If
            End If

            ' In the P-M branch the service table is printed after the steel check, whereas the
            ' moment-only branch prints it first.
            MyReport &= "---> Service-level component forces @ critical section" & vbNewLine
            MyReport &= vbTab & vbTab & "Axial (kip)" & vbTab & "Moment (in-kip)" & vbNewLine
            MyReport &= "DC" & vbTab & vbTab & MyServiceDC(0).ToString("0.00") & _
                vbTab & vbTab & MyServiceDC(2).ToString("0.0") & vbNewLine
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                MyReport &= "DW" & vbTab & vbTab & MyServiceDW(0).ToString("0.00") & _
                    vbTab & vbTab & MyServiceDW(2).ToString("0.0") & vbNewLine
            End If
            MyReport &= "EV" & vbTab & vbTab & MyServiceEV(0).ToString("0.00") & _
                vbTab & vbTab & MyServiceEV(2).ToString("0.0") & vbNewLine
            MyReport &= "EH" & vbTab & vbTab & MyServiceEH(0).ToString("0.00") & _
                vbTab & vbTab & MyServiceEH(2).ToString("0.0") & vbNewLine
            MyReport &= "LS" & vbTab & vbTab & MyServiceLS(0).ToString("0.00") & _
                vbTab & vbTab & MyServiceLS(2).ToString("0.0") & vbNewLine
            ' Both cases report the same live moment, from result 1, but different live axial
            ' values.
            MyReport &= "LL+IM (Case 1)" & vbTab & MySecForcesLLIM_Final(0, 0).ToString("0.00") & _
                vbTab & vbTab & MySecForcesLLIM_Final(2, 1).ToString("0.0") & vbNewLine
            ' Case 2's row shows result 1's axial, the value from which its live point is built.
            MyReport &= "LL+IM (Case 2)" & vbTab & MySecForcesLLIM_Final(0, 1).ToString("0.00") & _
                vbTab & vbTab & MySecForcesLLIM_Final(2, 1).ToString("0.0") & vbNewLine & vbNewLine

            'Get interaction diagram points
            MyColumnCapacity = ConcreteDesign.GetInteractionDiagram(MySectionPropertiesRating, MyResistFactors, MyMaterials, MyCulvOptions)

            'Get rating for section
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                MyReport &= "---> Flexural and axial capacity per AASHTO LRFD Art. 5.7.3.2.4." & vbNewLine
            Else
                MyReport &= "---> Flexural and axial capacity per AASHTO Std. Spec. 8.16.4." & vbNewLine
            End If
            ' This is the header of the capacity table. Each case prints the axial and moment
            ' where its load line meets the diagram, or NA.
            MyReport &= vbTab & vbTab & "Axial (kip)" & vbTab & "Flexural (in-kip)" & vbNewLine
            ' The P-M search runs only when the case 1 live-load plus LS axial is compressive
            ' (negative). Otherwise the case is reported as NA.
            If MyColumnPointsInv(0, 0) < 0 Then
                'Determine the intersection of the resistance line and the factored load line for the inventory rating PM interaction diagram
                MyM = -MyColumnPointsInv(0, 0) / MyColumnPointsInv(2, 0)
                ' The load line runs through the factored dead point in the direction of the
                ' inventory live point, with compression plotted as positive. At M = dead moment
                ' it gives P = -dead axial. Example: dead (M 100, P -30) and live (M 40, P -10)
                ' give MyM = 0.25 and MyB = 30 - 25 = 5, so the line is P = 0.25M + 5. A zero live
                ' moment makes MyM infinite.
                MyB = -MyColumnPointsDead(0, 0) - MyColumnPointsDead(2, 0) * MyM

                ' Walks the diagram segment by segment, from point i-1 to point i.
                ' dblInterDiaPoints(i, 0) is the axial value and (i, 1) is the moment. Point 0
                ' only starts the first segment. A segment whose end point has zero or negative
                ' axial is skipped.
                For MyIndex = 1 To MyColumnCapacity.iUpperBound
                    If MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) > 0 Then
                        ' The slope of the segment is its axial change over its moment change.
                        ' Example: from (M 300, P 0) to (M 250, P 40) it is 40/-50 = -0.8.
                        MySlope = (MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0)) / _
                                  (MyColumnCapacity.dblInterDiaPoints(MyIndex, 1) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1))
                        ' The intercept comes from putting the segment's start point into P =
                        ' slope x M + b. With the example segment, 0 - 300 x (-0.8) = 240.
                        MyIntercept = MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1) * MySlope
                        ' Finds where the load line meets this segment's line P = MySlope*M +
                        ' MyIntercept. MyPhi holds the moment at that point, not a factor.
                        ' Example: the segment from (M 250, P 40) to (M 150, P 80) has slope -0.4
                        ' and intercept 140. With the line above, M = (5 - 140)/(-0.4 - 0.25) =
                        ' 207.7 and P = 56.9. A segment whose two ends have equal moments makes
                        ' the slope infinite.
                        MyPhi = (MyB - MyIntercept) / (MySlope - MyM)
                        ' With the load line P = 0.25M + 5, the example segment gives M = (5 -
                        ' 240)/(-0.8 - 0.25) = 223.8 and P = 61.0. That is above the segment's end
                        ' axial of 40, so the test below fails and the search moves on.
                        If MyIndex < MyColumnCapacity.iUpperBound Then
                            ' Takes the axial value on the load line, rounded down to 0.001 kip.
                            ' This is the value that is both tested and reported.
                            MyPn = Math.Floor((MyM * MyPhi + MyB) * 1000) / 1000
                        Else
                            ' On the last segment the axial value comes from the segment's end
                            ' point instead of from the load line.
                            MyPn = MyColumnCapacity.dblInterDiaPoints(MyIndex, 0)
                        End If

                        ' The axial test only passes when the axial value rises from point i-1 to
                        ' point i. The moment test accepts either order. The first segment that
                        ' passes ends the search.
                        If MyPn >= MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0) And _
                         MyPn <= MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) And _
                         MyPhi >= Math.Min(MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1), MyColumnCapacity.dblInterDiaPoints(MyIndex, 1)) And _
                         MyPhi <= Math.Max(MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1), MyColumnCapacity.dblInterDiaPoints(MyIndex, 1)) Then
                            ' Leaving the loop keeps this segment's MyPhi and MyPn. Continuing the
                            ' example, the next segment, from (M 250, P 40) to (M 150, P 80),
                            ' passes with M 207.7 and P 56.9.
                            Exit For
                        End If
                        ' A segment that fails resets both values to 0. So if no segment contains
                        ' the intersection, the rating below uses a moment capacity of zero.
                        MyPhi = 0
                        MyPn = 0
                    End If
                Next
                ' Reports the intersection to one decimal, for example 56.9 kip and 207.7 in-kip.
                ' It shows 0.0 and 0.0 when no segment contained the intersection.
                MyReport &= "Case 1 - Inv." & vbTab & MyPn.ToString("0.0") & vbTab & vbTab & MyPhi.ToString("0.0") & vbNewLine
                If MyCulvOptions.bIsRatingMethodLRFR = True Then
                    ' The rating is (capacity at the intersection - factored dead moment) /
                    ' factored live moment. With the example above, LFR gives (207.7 - 100)/40 =
                    ' 2.69.
                    InventoryRF = (Math.Max(0.85, (MyLoadFactors.dblLRFR_ConditionFactor * _
                                    MyLoadFactors.dblLRFR_SystemFactor)) * MyPhi - MyColumnPointsDead(2, 0)) / _
                                    MyColumnPointsInv(2, 0)
                Else
                    ' LFR omits the condition and system multiplier, so the capacity at the
                    ' intersection is used unchanged against the factored dead and live moments.
                    InventoryRF = (MyPhi - MyColumnPointsDead(2, 0)) / MyColumnPointsInv(2, 0)
                End If

                'Determine the intersection of the resistance line and the factored load line for the operating rating PM interaction diagram
                MyM = -MyColumnPointsOpr(0, 0) / MyColumnPointsOpr(2, 0)
                ' Both operating live terms are the inventory ones multiplied by the same ratio.
                ' So MyM and MyB come out equal to the inventory values, and the search finds the
                ' same intersection. Only the denominator of the rating changes.
                MyB = -MyColumnPointsDead(0, 0) - MyColumnPointsDead(2, 0) * MyM

                ' MyIndex restarts at 1, and MyPhi and MyPn are recomputed from scratch for this
                ' search. Nothing from the inventory search carries over.
                For MyIndex = 1 To MyColumnCapacity.iUpperBound
                    If MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) > 0 Then
                        MySlope = (MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0)) / _
                                  (MyColumnCapacity.dblInterDiaPoints(MyIndex, 1) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1))
                        MyIntercept = MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1) * MySlope
                        MyPhi = (MyB - MyIntercept) / (MySlope - MyM)
                        If MyIndex < MyColumnCapacity.iUpperBound Then
                            MyPn = Math.Floor((MyM * MyPhi + MyB) * 1000) / 1000
                        Else
                            MyPn = MyColumnCapacity.dblInterDiaPoints(MyIndex, 0)
                        End If

                        If MyPn >= MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0) And _
                         MyPn <= MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) And _
                         MyPhi >= Math.Min(MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1), MyColumnCapacity.dblInterDiaPoints(MyIndex, 1)) And _
                         MyPhi <= Math.Max(MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1), MyColumnCapacity.dblInterDiaPoints(MyIndex, 1)) Then
                            Exit For
                        End If
                        MyPhi = 0
                        MyPn = 0
                    End If
                Next
                MyReport &= "Case 1 - Op." & vbTab & MyPn.ToString("0.0") & vbTab & vbTab & MyPhi.ToString("0.0") & vbNewLine & vbNewLine
                If MyCulvOptions.bIsRatingMethodLRFR = True Then
                    OperatingRF = (Math.Max(0.85, (MyLoadFactors.dblLRFR_ConditionFactor * _
                                   MyLoadFactors.dblLRFR_SystemFactor)) * MyPhi - MyColumnPointsDead(2, 0)) / _
                                   MyColumnPointsOpr(2, 0)
                Else
                    ' Example: with an intersection moment of 207.7, dead 100 and an operating
                    ' live moment of 40 x 0.771 = 30.9, LFR gives 107.7/30.9 = 3.49.
                    OperatingRF = (MyPhi - MyColumnPointsDead(2, 0)) / MyColumnPointsOpr(2, 0)
                End If
            Else
                ' When the case 1 live axial is not compressive, both rows print NA and no search
                ' is made for case 1.
                MyReport &= "Case 1 - Inv." & vbTab & "NA" & vbTab & vbTab & "NA" & vbNewLine
                MyReport &= "Case 1 - Op." & vbTab & "NA" & vbTab & vbTab & "NA" & vbNewLine & vbNewLine
            End If
            ' Case 2 repeats the search with its own dead point and load line. Math.Min then keeps
            ' the lower rating of the two cases.
            If MyColumnPointsInv(0, 1) < 0 Then
                'Determine the intersection of the resistance line and the factored load line PM interaction diagram
                MyM = -MyColumnPointsInv(0, 1) / MyColumnPointsInv(2, 1)
                ' Case 2 uses its own dead point, so its load line can start somewhere other than
                ' case 1's, even at the same section.
                MyB = -MyColumnPointsDead(0, 1) - MyColumnPointsDead(2, 1) * MyM

                For MyIndex = 1 To MyColumnCapacity.iUpperBound
                    If MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) > 0 Then
                        MySlope = (MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0)) / _
                                  (MyColumnCapacity.dblInterDiaPoints(MyIndex, 1) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1))
                        MyIntercept = MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1) * MySlope
                        MyPhi = (MyB - MyIntercept) / (MySlope - MyM)
                        If MyIndex < MyColumnCapacity.iUpperBound Then
                            MyPn = Math.Floor((MyM * MyPhi + MyB) * 1000) / 1000
                        Else
                            MyPn = MyColumnCapacity.dblInterDiaPoints(MyIndex, 0)
                        End If

                        If MyPn >= MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0) And _
                         MyPn <= MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) And _
                         MyPhi >= Math.Min(MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1), MyColumnCapacity.dblInterDiaPoints(MyIndex, 1)) And _
                         MyPhi <= Math.Max(MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1), MyColumnCapacity.dblInterDiaPoints(MyIndex, 1)) Then
                            Exit For
                        End If
                        MyPhi = 0
                        MyPn = 0
                    End If
                Next
                MyReport &= "Case 2 - Inv." & vbTab & MyPn.ToString("0.0") & vbTab & vbTab & MyPhi.ToString("0.0") & vbNewLine
                If MyCulvOptions.bIsRatingMethodLRFR = True Then
                    ' Math.Min keeps the lower of case 1's factor and this one. For example, 2.69
                    ' from case 1 and 3.10 here leave 2.69.
                    InventoryRF = Math.Min(InventoryRF, (Math.Max(0.85, (MyLoadFactors.dblLRFR_ConditionFactor * _
                                    MyLoadFactors.dblLRFR_SystemFactor)) * MyPhi - MyColumnPointsDead(2, 1)) / _
                                    MyColumnPointsInv(2, 1))
                Else
                    InventoryRF = Math.Min(InventoryRF, (MyPhi - MyColumnPointsDead(2, 1)) / MyColumnPointsInv(2, 1))
                End If

                'Determine the intersection of the resistance line and the factored load line for operating PM interaction diagram
                MyM = -MyColumnPointsOpr(0, 1) / MyColumnPointsOpr(2, 1)
                ' The operating line of case 2 is built on the case 2 dead point, in the same way
                ' as the case 1 operating line.
                MyB = -MyColumnPointsDead(0, 1) - MyColumnPointsDead(2, 1) * MyM

                For MyIndex = 1 To MyColumnCapacity.iUpperBound
                    If MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) > 0 Then
                        MySlope = (MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0)) / _
                                  (MyColumnCapacity.dblInterDiaPoints(MyIndex, 1) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1))
                        MyIntercept = MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1) * MySlope
                        MyPhi = (MyB - MyIntercept) / (MySlope - MyM)
                        If MyIndex < MyColumnCapacity.iUpperBound Then
                            MyPn = Math.Floor((MyM * MyPhi + MyB) * 1000) / 1000
                        Else
                            MyPn = MyColumnCapacity.dblInterDiaPoints(MyIndex, 0)
                        End If

                        If MyPn >= MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0) And _
                         MyPn <= MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) And _
                         MyPhi >= Math.Min(MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1), MyColumnCapacity.dblInterDiaPoints(MyIndex, 1)) And _
                         MyPhi <= Math.Max(MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1), MyColumnCapacity.dblInterDiaPoints(MyIndex, 1)) Then
                            Exit For
                        End If
                        MyPhi = 0
                        MyPn = 0
                    End If
                Next
                MyReport &= "Case 2 - Op." & vbTab & MyPn.ToString("0.0") & vbTab & vbTab & MyPhi.ToString("0.0") & vbNewLine & vbNewLine
                If MyCulvOptions.bIsRatingMethodLRFR = True Then
                    OperatingRF = Math.Min(OperatingRF, (Math.Max(0.85, (MyLoadFactors.dblLRFR_ConditionFactor * _
                                   MyLoadFactors.dblLRFR_SystemFactor)) * MyPhi - MyColumnPointsDead(2, 1)) / _
                                   MyColumnPointsOpr(2, 1))
                Else
                    ' Math.Min again keeps the lower operating factor of the two cases.
                    OperatingRF = Math.Min(OperatingRF, (MyPhi - MyColumnPointsDead(2, 1)) / MyColumnPointsOpr(2, 1))
                End If
            Else
                MyReport &= "Case 2 - Inv." & vbTab & "NA" & vbTab & vbTab & "NA" & vbNewLine
                MyReport &= "Case 2 - Op." & vbTab & "NA" & vbTab & vbTab & "NA" & vbNewLine & vbNewLine
            End If

        End If

        ' Legal and permit vehicles report a single factor, the operating one. Under LRFR their
        ' inventory and operating factors share one gamma, so the two factors are equal.
        MyReport &= "---> Rating Factors" & vbNewLine
        ' The vehicle type is compared as an exact string. Any type other than Legal or Permit
        ' prints both factors.
        If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
            ' Only the operating factor is printed for these vehicles, but the inventory factor is
            ' still stored in dblExtWallRating and compared for MyRating.
            MyReport &= MyVehicle.strVehicleType & " Factor = " & OperatingRF.ToString("0.00") & vbNewLine & vbNewLine
        Else
            ' Design vehicles print inventory and operating separately because their live gammas
            ' differ, so the two factors differ as well.
            MyReport &= "Inventory = " & InventoryRF.ToString("0.00") & vbNewLine
            MyReport &= "Operating = " & OperatingRF.ToString("0.00") & vbNewLine & vbNewLine
        End If

        ' Rows of dblExtWallRating: 0 top P-M, 1 bottom P-M, 2 mid-height P-M, 3 top shear, 4
        ' bottom shear. Column 0 is inventory and column 1 is operating. A row is left untouched
        ' when its check is skipped.
        MyVehicle.dblExtWallRating(0, 0) = InventoryRF
        MyVehicle.dblExtWallRating(0, 1) = OperatingRF
        ' The first location sets the governing values outright. Later locations replace them only
        ' when strictly lower, so a tie keeps the earlier location.
        MyRating.dblInvRF = InventoryRF
        ' The location text is stored with each factor so that the caller can tell which check
        ' produced the governing value.
        MyRating.strInvLocation = "Exterior Wall - Flexural/Axial Interaction near Top of Wall"
        MyRating.dblOpRF = OperatingRF
        MyRating.strOpLocation = "Exterior Wall - Flexural/Axial Interaction near Top of Wall"

        'Rating for P-M Capacity near bottom of wall
        If MyCulvOptions.bIsWallHinged = False Then
            'Determine critical section for corner moment
            MyLocation = CType(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, _
                                                   MyStructAnalysis, dblFloorThick, 0, _
                                                   "Ext Wall - Btm - Flexure"), Double)
            ' The bottom check mirrors the top check, using dblFloorThick and the bottom corner
            ' bars.
            MyReport &= "*** Exterior Wall - Rating for P-M Capacity Near Bottom of Exterior Wall ***" & vbNewLine & vbNewLine
            MyReport &= "---> Critical section is at " & (MyLocation).ToString("0.000") & " point." & vbNewLine

            'Interpolate forces at the critical section
            MyServiceDC(2) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 2), _
                MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 2))
            MyServiceDW(2) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 2), _
                MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 2))
            MyServiceEV(2) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 2), _
                MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 2))
            MyServiceEH(2) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 2), _
                MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 2))
            MyServiceLS(2) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 2), _
                MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 2))
            ' The bottom check reads the same force tables and the same cell index. Only
            ' MyLocation differs from the top check.
            MySecForcesLLIM_Final(2, 0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 2, 0), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 2, 0))
            MySecForcesLLIM_Final(2, 1) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 2, 1), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 2, 1))
            MyServiceDC(0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 0), _
                MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 0))
            MyServiceDW(0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 0), _
                MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 0))
            MyServiceEV(0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 0), _
                MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 0))
            MyServiceEH(0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 0), _
                MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 0))
            MyServiceLS(0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 0), _
                MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 0))
            MySecForcesLLIM_Final(0, 0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 0, 0), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 0, 0))
            MySecForcesLLIM_Final(0, 1) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 0, 1), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 0, 1))

            'Determine factored forces for this wall condition at CASE 1 --> Use controlling load cases
            If MyServiceDC(0) <= 0 Then
                ' Case 1 factoring is repeated unchanged on the bottom section's forces, with
                ' compressive axial taking the maximum factor.
                MyFactoredDC(0) = dblI_DC_Max * MyServiceDC(0)
                MyFactoredDC(2) = dblI_DC_Max * MyServiceDC(2)
            Else
                MyFactoredDC(0) = dblI_DC_Min * MyServiceDC(0)
                MyFactoredDC(2) = dblI_DC_Min * MyServiceDC(2)
            End If
            If MyServiceDW(0) <= 0 Then
                MyFactoredDW(0) = dblI_DW_Max * MyServiceDW(0)
                MyFactoredDW(2) = dblI_DW_Max * MyServiceDW(2)
            Else
                MyFactoredDW(0) = dblI_DW_Min * MyServiceDW(0)
                MyFactoredDW(2) = dblI_DW_Min * MyServiceDW(2)
            End If
            If MyServiceEV(0) <= 0 Then
                MyFactoredEV(0) = dblI_EV_Max * MyServiceEV(0)
                MyFactoredEV(2) = dblI_EV_Max * MyServiceEV(2)
            Else
                MyFactoredEV(0) = dblI_EV_Min * MyServiceEV(0)
                MyFactoredEV(2) = dblI_EV_Min * MyServiceEV(2)
            End If
            If MyServiceEH(0) <= 0 Then
                MyFactoredEH(0) = dblI_EH_Max * MyServiceEH(0)
                MyFactoredEH(2) = dblI_EH_Max * MyServiceEH(2)
            Else
                MyFactoredEH(0) = dblI_EH_Min * MyServiceEH(0)
                MyFactoredEH(2) = dblI_EH_Min * MyServiceEH(2)
            End If
            If MyServiceLS(0) <= 0 Then
                MyFactoredLS(0) = dblGammaLL_IM_Inv * MyServiceLS(0)
                MyFactoredLS(2) = dblGammaLL_IM_Inv * MyServiceLS(2)
            Else
                MyFactoredLS(0) = 0
                MyFactoredLS(2) = 0
            End If
            If MySecForcesLLIM_Final(0, 0) <= 0 Then
                MyFactoredLL_IM(0, 0) = dblGammaLL_IM_Inv * MySecForcesLLIM_Final(0, 0)
                MyFactoredLL_IM(2, 1) = dblGammaLL_IM_Inv * MySecForcesLLIM_Final(2, 1)
            Else
                MyFactoredLL_IM(0, 0) = 0
                MyFactoredLL_IM(2, 1) = 0
            End If
            ' The column points of bottom case 1 replace the top values. The top values were
            ' already consumed by the top ratings and are not read again.
            MyColumnPointsDead(0, 0) = MyFactoredDC(0) + MyFactoredDW(0) + MyFactoredEV(0) + MyFactoredEH(0)
            MyColumnPointsDead(2, 0) = MyFactoredDC(2) + MyFactoredDW(2) + MyFactoredEV(2) + MyFactoredEH(2)
            MyColumnPointsInv(0, 0) = MyFactoredLL_IM(0, 0) + MyFactoredLS(0)
            MyColumnPointsInv(2, 0) = MyFactoredLL_IM(2, 1) + MyFactoredLS(2)
            MyColumnPointsOpr(0, 0) = (MyFactoredLL_IM(0, 0) + MyFactoredLS(0)) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv
            MyColumnPointsOpr(2, 0) = (MyFactoredLL_IM(2, 1) + MyFactoredLS(2)) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv

            'Determine factored forces for this condition at CASE 2
            If MyServiceDC(0) >= 0 Then
                MyFactoredDC(0) = dblI_DC_Max * MyServiceDC(0)
                MyFactoredDC(2) = dblI_DC_Max * MyServiceDC(2)
            Else
                MyFactoredDC(0) = dblI_DC_Min * MyServiceDC(0)
                MyFactoredDC(2) = dblI_DC_Min * MyServiceDC(2)
            End If
            If MyServiceDW(0) >= 0 Then
                MyFactoredDW(0) = dblI_DW_Max * MyServiceDW(0)
                MyFactoredDW(2) = dblI_DW_Max * MyServiceDW(2)
            Else
                MyFactoredDW(0) = dblI_DW_Min * MyServiceDW(0)
                MyFactoredDW(2) = dblI_DW_Min * MyServiceDW(2)
            End If
            If MyServiceEV(0) >= 0 Then
                MyFactoredEV(0) = dblI_EV_Max * MyServiceEV(0)
                MyFactoredEV(2) = dblI_EV_Max * MyServiceEV(2)
            Else
                MyFactoredEV(0) = dblI_EV_Min * MyServiceEV(0)
                MyFactoredEV(2) = dblI_EV_Min * MyServiceEV(2)
            End If
            If MyServiceEH(0) >= 0 Then
                MyFactoredEH(0) = dblI_EH_Max * MyServiceEH(0)
                MyFactoredEH(2) = dblI_EH_Max * MyServiceEH(2)
            Else
                MyFactoredEH(0) = dblI_EH_Min * MyServiceEH(0)
                MyFactoredEH(2) = dblI_EH_Min * MyServiceEH(2)
            End If
            If MyServiceLS(0) >= 0 Then
                MyFactoredLS(0) = dblGammaLL_IM_Inv * MyServiceLS(0)
                MyFactoredLS(2) = dblGammaLL_IM_Inv * MyServiceLS(2)
            Else
                MyFactoredLS(0) = 0
                MyFactoredLS(2) = 0
            End If
            If MySecForcesLLIM_Final(0, 1) >= 0 Then
                MyFactoredLL_IM(0, 1) = dblGammaLL_IM_Inv * MySecForcesLLIM_Final(0, 1)
                MyFactoredLL_IM(2, 1) = dblGammaLL_IM_Inv * MySecForcesLLIM_Final(2, 1)
            Else
                MyFactoredLL_IM(0, 1) = 0
                MyFactoredLL_IM(2, 1) = 0
            End If
            ' This is the dead point of bottom case 2. It is filled after case 1's points, for the
            ' same reason as near the top.
            MyColumnPointsDead(0, 1) = MyFactoredDC(0) + MyFactoredDW(0) + MyFactoredEV(0) + MyFactoredEH(0)
            MyColumnPointsDead(2, 1) = MyFactoredDC(2) + MyFactoredDW(2) + MyFactoredEV(2) + MyFactoredEH(2)
            MyColumnPointsInv(0, 1) = MyFactoredLL_IM(0, 1) + MyFactoredLS(0)
            MyColumnPointsInv(2, 1) = MyFactoredLL_IM(2, 1) + MyFactoredLS(2)
            MyColumnPointsOpr(0, 1) = (MyFactoredLL_IM(0, 1) + MyFactoredLS(0)) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv
            MyColumnPointsOpr(2, 1) = (MyFactoredLL_IM(2, 1) + MyFactoredLS(2)) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv

            'Get column capacity for P-M Rating
            'Check to see if the factored axial load is small.  If so, neglect wall axial load. This is based on a tech memo
            'regarding load rating for walls with axial loads.
            If ((-MyColumnPointsDead(0, 0) + -MyColumnPointsInv(0, 0)) < 0.1 * MyGrossCapacity) _
                And (MyCulvOptions.bIsAxialLoadInWallsNeglected = True) Then

                ' Uses the same 10% test as near the top, applied to this section's case 1 values.
                MyReport &= vbNewLine & "---> Service-level component forces @ critical section" & vbNewLine
                MyReport &= vbTab & vbTab & "Axial (kip)" & vbTab & "Moment (in-kip)" & vbNewLine
                MyReport &= "DC" & vbTab & vbTab & MyServiceDC(0).ToString("0.00") & _
                    vbTab & vbTab & MyServiceDC(2).ToString("0.0") & vbNewLine
                If MyCulvOptions.bIsRatingMethodLRFR = True Then
                    MyReport &= "DW" & vbTab & vbTab & MyServiceDW(0).ToString("0.00") & _
                        vbTab & vbTab & MyServiceDW(2).ToString("0.0") & vbNewLine
                End If
                MyReport &= "EV" & vbTab & vbTab & MyServiceEV(0).ToString("0.00") & _
                    vbTab & vbTab & MyServiceEV(2).ToString("0.0") & vbNewLine
                MyReport &= "EH" & vbTab & vbTab & MyServiceEH(0).ToString("0.00") & _
                    vbTab & vbTab & MyServiceEH(2).ToString("0.0") & vbNewLine
                MyReport &= "LS" & vbTab & vbTab & MyServiceLS(0).ToString("0.00") & _
                    vbTab & vbTab & MyServiceLS(2).ToString("0.0") & vbNewLine
                MyReport &= "LL+IM (max.)" & vbTab & MySecForcesLLIM_Final(0, 0).ToString("0.00") & _
                    vbTab & vbTab & MySecForcesLLIM_Final(2, 1).ToString("0.0") & vbNewLine & vbNewLine
                MyReport &= "Factored Compressive Axial Load = " & (-MyColumnPointsDead(0, 0) + -MyColumnPointsInv(0, 0)).ToString("0.00") & _
                  " kip < 10% of Gross Capacity = " & (0.1 * MyGrossCapacity).ToString("0.00") & " kip" & vbNewLine
                MyReport &= "Axial load will be neglected." & vbNewLine & vbNewLine

                'Calculate MyAs
                MyAsCorner = (RatingBarArea(MyBtmCornerReinf.strBar1) + RatingBarArea(MyBtmCornerReinf.strBar2)) * 12 / MyBtmCornerReinf.dblSpa
                ' The depth for the bottom corner bars uses the larger of their two diameters, as
                ' near the top.
                MyD = MyGeometry.dblExtWallThick - MyConcreteCover.dblEdgeClTypical - Math.Max(RatingBarDiameter(MyBtmCornerReinf.strBar1), RatingBarDiameter(MyBtmCornerReinf.strBar2)) / 2

                'Calculate moment capacity
                MyPhi = ConcreteDesign.GetMomentCapacity(MyAsCorner, MyD, 12, MyResistFactors, MyMaterials)

                'Calculate factored moments at the critical section
                If MyServiceDC(2) > 0 Then
                    ' The moment-only factoring from the top check is repeated here: positive
                    ' moment takes the maximum factor, and only positive LS and live moment count.
                    MyFactoredDC(2) = dblI_DC_Max * MyServiceDC(2)
                Else
                    MyFactoredDC(2) = dblI_DC_Min * MyServiceDC(2)
                End If
                If MyServiceDW(2) > 0 Then
                    MyFactoredDW(2) = dblI_DW_Max * MyServiceDW(2)
                Else
                    MyFactoredDW(2) = dblI_DW_Min * MyServiceDW(2)
                End If
                If MyServiceEV(2) > 0 Then
                    MyFactoredEV(2) = dblI_EV_Max * MyServiceEV(2)
                Else
                    MyFactoredEV(2) = dblI_EV_Min * MyServiceEV(2)
                End If
                If MyServiceEH(2) > 0 Then
                    MyFactoredEH(2) = dblI_EH_Max * MyServiceEH(2)
                Else
                    MyFactoredEH(2) = dblI_EH_Min * MyServiceEH(2)
                End If
                If MyServiceLS(2) > 0 Then
                    MyFactoredLS(2) = dblGammaLL_IM_Inv * MyServiceLS(2)
                Else
                    MyFactoredLS(2) = 0
                End If
                If MySecForcesLLIM_Final(2, 1) > 0 Then
                    MyFactoredLL_IM(2, 1) = dblGammaLL_IM_Inv * MySecForcesLLIM_Final(2, 1)
                Else
                    MyFactoredLL_IM(2, 1) = 0
                End If

                'Calculate rating factors
                If MyCulvOptions.bIsRatingMethodLRFR = True Then
                    ' This is the same LRFR moment-only formula as near the top, now using the
                    ' PhiMn of the bottom corner bars and the bottom section's moments.
                    InventoryRF = (Math.Max(0.85, (MyLoadFactors.dblLRFR_ConditionFactor * _
                                        MyLoadFactors.dblLRFR_SystemFactor)) * MyPhi - _
                                        MyFactoredDC(2) - MyFactoredDW(2) - MyFactoredEH(2) - MyFactoredEV(2)) / _
                                        (MyFactoredLL_IM(2, 1) + MyFactoredLS(2))
                    OperatingRF = (Math.Max(0.85, (MyLoadFactors.dblLRFR_ConditionFactor * _
                                      MyLoadFactors.dblLRFR_SystemFactor)) * MyPhi - _
                                      MyFactoredDC(2) - MyFactoredDW(2) - MyFactoredEH(2) - MyFactoredEV(2)) / _
                                      (MyFactoredLL_IM(2, 1) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv + _
                                      MyFactoredLS(2) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv)
                Else
                    InventoryRF = (MyPhi - MyFactoredDC(2) - MyFactoredEH(2) - MyFactoredEV(2)) / _
                                    (MyFactoredLL_IM(2, 1) + MyFactoredLS(2))
                    OperatingRF = (MyPhi - MyFactoredDC(2) - MyFactoredEH(2) - MyFactoredEV(2)) / _
                                  (MyFactoredLL_IM(2, 1) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv + _
                                    MyFactoredLS(2) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv)
                End If

                'Report the rating factors
                If MyBtmCornerReinf.strBar2 <> "0" Then
                    If MyBtmCornerReinf.strBar1 = MyBtmCornerReinf.strBar2 Then
                        MyReport &= "Provided reinforcing is #" & MyBtmCornerReinf.strBar1 & " @ " & _
                              (MyBtmCornerReinf.dblSpa / 2).ToString("0.0") & " in" & vbNewLine
                    Else
                        MyReport &= "Provided reinforcing is #" & MyBtmCornerReinf.strBar1 & " & #" & _
                            MyBtmCornerReinf.strBar2 & " @ " & MyBtmCornerReinf.dblSpa.ToString("0.0") & " in" & vbNewLine
                    End If
                Else
                    MyReport &= "Provided reinforcing is #" & MyBtmCornerReinf.strBar1 & " @ " & _
                              (MyBtmCornerReinf.dblSpa).ToString("0.0") & " in" & vbNewLine
                End If
                ' Prints the bottom corner area, depth and capacity that were used above.
                MyReport &= "As Provided = " & MyAsCorner.ToString("0.000") & " in^2, de = " & _
                    MyD.ToString("0.00") & " in, PhiMn = " & MyPhi.ToString("0.0") & " in-kip" & vbNewLine & vbNewLine
            Else
                ' The outside-face text here comes from the bottom corner bars. The inside face is
                ' again the mid-height bars.
                If MyBtmCornerReinf.strBar2 <> "0" Then
                    If MyBtmCornerReinf.strBar1 = MyBtmCornerReinf.strBar2 Then
                        MyReport &= "Provided reinforcing is #" & MyBtmCornerReinf.strBar1 & " @ " & _
                              (MyBtmCornerReinf.dblSpa / 2).ToString("0.0") & " in. for outside face and" & vbNewLine
                    Else
                        MyReport &= "Provided reinforcing is #" & MyBtmCornerReinf.strBar1 & " & #" & _
                            MyBtmCornerReinf.strBar2 & " @ " & MyBtmCornerReinf.dblSpa.ToString("0.0") & " in. for outside face and" & vbNewLine
                    End If
                Else
                    MyReport &= "Provided reinforcing is #" & MyBtmCornerReinf.strBar1 & " @ " & _
                              (MyBtmCornerReinf.dblSpa).ToString("0.0") & " in. for outside face and" & vbNewLine
                End If
                If MyMidHeightReinf.strBar2 <> "0" Then
                    If MyMidHeightReinf.strBar1 = MyMidHeightReinf.strBar2 Then
                        MyReport &= "#" & MyMidHeightReinf.strBar1 & " @ " & _
                              (MyMidHeightReinf.dblSpa / 2).ToString("0.0") & " in. for inside face." & vbNewLine & vbNewLine
                    Else
                        MyReport &= "#" & MyMidHeightReinf.strBar1 & " & #" & _
                            MyMidHeightReinf.strBar2 & " @ " & MyMidHeightReinf.dblSpa.ToString("0.0") & " in. for inside face." & vbNewLine & vbNewLine
                    End If
                Else
                    MyReport &= "#" & MyMidHeightReinf.strBar1 & " @ " & _
                              (MyMidHeightReinf.dblSpa).ToString("0.0") & " in. for inside face." & vbNewLine & vbNewLine
                End If

                'Create the cls_ColumnProperties object to be used for capacity calculations
                MySectionPropertiesRating2.dblSecHeight = MyGeometry.dblExtWallThick
                ' The bottom section starts from the same 12 in strip and wall thickness as the
                ' top section, before any reduction.
                MySectionPropertiesRating2.dblSecWidth = 12
                ' The tension steel comes from the bottom corner bars, and the compression steel
                ' comes from the mid-height bars, as near the top.
                MySectionPropertiesRating2.dblAsTens = (RatingBarArea(MyBtmCornerReinf.strBar1) + _
                                RatingBarArea(MyBtmCornerReinf.strBar2)) * 12 / MyBtmCornerReinf.dblSpa
                MySectionPropertiesRating2.dblAsComp = (RatingBarArea(MyMidHeightReinf.strBar1) + _
                                RatingBarArea(MyMidHeightReinf.strBar2)) * 12 / MyMidHeightReinf.dblSpa
                ' The tension depth uses strBar1's diameter only, as near the top, whereas the
                ' moment-only depth takes the larger diameter.
                MySectionPropertiesRating2.dbl_dTens = MyGeometry.dblExtWallThick - MyConcreteCover.dblEdgeClTypical - _
                                    RatingBarDiameter(MyBtmCornerReinf.strBar1) / 2
                MySectionPropertiesRating2.dbl_dComp = MyConcreteCover.dblEdgeClTypical + _
                                    RatingBarDiameter(MyMidHeightReinf.strBar1) / 2

                'Check to see if Excel worksheet produces reliable rating when capacity is less than AASHTO minimum steel requirement.
                If MyCulvOptions.bIsRatingMethodLRFR = True Then
                    MyReport &= "---> Check minimum reinforcing requirements per AASHTO LRFD Art. 5.7.4.2." & vbNewLine
                Else
                    MyReport &= "---> Check minimum reinforcing requirements per AASHTO Std. Spec. 8.18.1.2." & vbNewLine
                End If
                MyReport &= "Section Ht. = " & MySectionPropertiesRating2.dblSecHeight.ToString("0.00") & _
                    " in., Section Wt. = " & MySectionPropertiesRating2.dblSecWidth.ToString("0.00") & _
                    " in., As Total = " & (MySectionPropertiesRating2.dblAsComp + _
                    MySectionPropertiesRating2.dblAsTens).ToString("0.000") & " in^2" & vbNewLine
                ' Steel ratio for the bottom section, counting both faces over the unreduced area.
                MyReinfRatio = (MySectionPropertiesRating2.dblAsComp + MySectionPropertiesRating2.dblAsTens) / _
                                (MySectionPropertiesRating2.dblSecWidth * MySectionPropertiesRating2.dblSecHeight)
                MyReport &= "Reinf. Ratio = " & (MyReinfRatio * 100).ToString("0.00") & "%" & vbNewLine

                'Check for minimum steel requirements
                If MyCulvOptions.bIsRatingMethodLRFR = True Then
                    ' LRFR minimum-ratio test for the bottom section, using the same 0.135 f'c/fy
                    ' limit as near the top.
                    If MyReinfRatio < (0.135 * MyMaterials.dblConcCompStr / MyMaterials.dblReinfYieldStr) Then
                        MyReport &= "<< Reinforcing does not satisfy minimum reinforcing limits per AASHTO" & vbNewLine & _
                          "LRFD Eq. 5.7.4.2-3.  Use a reduced section for analysis. >>" & vbNewLine & vbNewLine
                        ' Applies the same reduction as at the top, to the bottom section.
                        MySectionRedFactor = Math.Sqrt((MySectionPropertiesRating2.dblAsComp + _
                                        MySectionPropertiesRating2.dblAsTens) * _
                                        Math.Min(100, MyMaterials.dblReinfYieldStr / MyMaterials.dblConcCompStr / 0.135) / _
                                        (MySectionPropertiesRating2.dblSecHeight * MySectionPropertiesRating2.dblSecWidth))
                        ' The tension depth is moved before the height is scaled, keeping the
                        ' original tension-face distance, as near the top.
                        MySectionPropertiesRating2.dbl_dTens = MySectionPropertiesRating2.dblSecHeight * MySectionRedFactor - _
                                                        (MySectionPropertiesRating2.dblSecHeight - MySectionPropertiesRating2.dbl_dTens)
                        MySectionPropertiesRating2.dblSecHeight = MySectionPropertiesRating2.dblSecHeight * MySectionRedFactor
                        MySectionPropertiesRating2.dblSecWidth = MySectionPropertiesRating2.dblSecWidth * MySectionRedFactor
                        MyReport &= "---> Reduced Section Ht. = " & _
                            MySectionPropertiesRating2.dblSecHeight.ToString("0.00") & _
                            " in., Reduced Section Wt. = " & MySectionPropertiesRating2.dblSecWidth.ToString("0.00") & _
                            " in." & vbNewLine & vbNewLine
                    Else
                        MyReport &= "<< Reinforcing satisfies minimum reinforcing limits. >>" & vbNewLine & vbNewLine
                    End If
                Else
                    ' LFR 1% test for the bottom section.
                    If MyReinfRatio < 0.01 Then
                        MyReport &= "<< Reinforcing does not satisfy minimum reinforcing limits per AASHTO" & vbNewLine & _
                          "Std. Spec. 8.18.1.2.  Use a reduced section for analysis. >>" & vbNewLine & vbNewLine
                        MySectionRedFactor = Math.Sqrt((MySectionPropertiesRating2.dblAsComp + _
                                        MySectionPropertiesRating2.dblAsTens) / 0.01 / (MySectionPropertiesRating2.dblSecHeight * _
                                       MySectionPropertiesRating2.dblSecWidth))
                        MySectionPropertiesRating2.dbl_dTens = MySectionPropertiesRating2.dblSecHeight * MySectionRedFactor - _
                                                        (MySectionPropertiesRating2.dblSecHeight - MySectionPropertiesRating2.dbl_dTens)
                        MySectionPropertiesRating2.dblSecHeight = MySectionPropertiesRating2.dblSecHeight * MySectionRedFactor
                        MySectionPropertiesRating2.dblSecWidth = MySectionPropertiesRating2.dblSecWidth * MySectionRedFactor
                        MyReport &= "---> Reduced Section Ht. = " & _
                            MySectionPropertiesRating2.dblSecHeight.ToString("0.00") & _
                            " in., Reduced Section Wt. = " & MySectionPropertiesRating2.dblSecWidth.ToString("0.00") & _
                            " in." & vbNewLine & vbNewLine
                    Else
                        MyReport &= "<< Reinforcing satisfies minimum reinforcing limits. >>" & vbNewLine & vbNewLine
                    End If
                End If

                MyReport &= "---> Service-level component forces @ critical section" & vbNewLine
                MyReport &= vbTab & vbTab & "Axial (kip)" & vbTab & "Moment (in-kip)" & vbNewLine
                MyReport &= "DC" & vbTab & vbTab & MyServiceDC(0).ToString("0.00") & _
                    vbTab & vbTab & MyServiceDC(2).ToString("0.0") & vbNewLine
                If MyCulvOptions.bIsRatingMethodLRFR = True Then
                    MyReport &= "DW" & vbTab & vbTab & MyServiceDW(0).ToString("0.00") & _
                        vbTab & vbTab & MyServiceDW(2).ToString("0.0") & vbNewLine
                End If
                MyReport &= "EV" & vbTab & vbTab & MyServiceEV(0).ToString("0.00") & _
                    vbTab & vbTab & MyServiceEV(2).ToString("0.0") & vbNewLine
                MyReport &= "EH" & vbTab & vbTab & MyServiceEH(0).ToString("0.00") & _
                    vbTab & vbTab & MyServiceEH(2).ToString("0.0") & vbNewLine
                MyReport &= "LS" & vbTab & vbTab & MyServiceLS(0).ToString("0.00") & _
                    vbTab & vbTab & MyServiceLS(2).ToString("0.0") & vbNewLine
                MyReport &= "LL+IM (Case 1)" & vbTab & MySecForcesLLIM_Final(0, 0).ToString("0.00") & _
                    vbTab & vbTab & MySecForcesLLIM_Final(2, 1).ToString("0.0") & vbNewLine
                MyReport &= "LL+IM (Case 2)" & vbTab & MySecForcesLLIM_Final(0, 1).ToString("0.00") & _
                    vbTab & vbTab & MySecForcesLLIM_Final(2, 1).ToString("0.0") & vbNewLine & vbNewLine

                'Get interaction diagram points
                MyColumnCapacity = ConcreteDesign.GetInteractionDiagram(MySectionPropertiesRating2, MyResistFactors, MyMaterials, MyCulvOptions)

                'Get rating for section
                If MyCulvOptions.bIsRatingMethodLRFR = True Then
                    MyReport &= "---> Flexural and axial capacity per AASHTO LRFD Art. 5.7.3.2.4." & vbNewLine
                Else
                    MyReport &= "---> Flexural and axial capacity per AASHTO Std. Spec. 8.16.4." & vbNewLine
                End If
                MyReport &= vbTab & vbTab & "Axial (kip)" & vbTab & "Flexural (in-kip)" & vbNewLine
                ' The bottom search uses this section's own diagram and column points, computed
                ' above.
                If MyColumnPointsInv(0, 0) < 0 Then
                    'Determine the intersection of the resistance line and the factored load line for the inventory rating PM interaction diagram
                    MyM = -MyColumnPointsInv(0, 0) / MyColumnPointsInv(2, 0)
                    ' The bottom case 1 load line uses the same sign handling as near the top:
                    ' compression is positive, and the line passes through the dead point.
                    MyB = -MyColumnPointsDead(0, 0) - MyColumnPointsDead(2, 0) * MyM

                    ' This search walks the bottom section's diagram. A reduced section changes
                    ' the diagram and therefore the intersection found.
                    For MyIndex = 1 To MyColumnCapacity.iUpperBound
                        If MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) > 0 Then
                            MySlope = (MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0)) / _
                                      (MyColumnCapacity.dblInterDiaPoints(MyIndex, 1) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1))
                            MyIntercept = MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1) * MySlope
                            MyPhi = (MyB - MyIntercept) / (MySlope - MyM)
                            If MyIndex < MyColumnCapacity.iUpperBound Then
                                MyPn = Math.Floor((MyM * MyPhi + MyB) * 1000) / 1000
                            Else
                                MyPn = MyColumnCapacity.dblInterDiaPoints(MyIndex, 0)
                            End If

                            If MyPn >= MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0) And _
                             MyPn <= MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) And _
                             MyPhi >= Math.Min(MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1), MyColumnCapacity.dblInterDiaPoints(MyIndex, 1)) And _
                             MyPhi <= Math.Max(MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1), MyColumnCapacity.dblInterDiaPoints(MyIndex, 1)) Then
                                Exit For
                            End If
                            MyPhi = 0
                            MyPn = 0
                        End If
                    Next
                    MyReport &= "Case 1 - Inv." & vbTab & MyPn.ToString("0.0") & vbTab & vbTab & MyPhi.ToString("0.0") & vbNewLine
                    If MyCulvOptions.bIsRatingMethodLRFR = True Then
                        InventoryRF = (Math.Max(0.85, (MyLoadFactors.dblLRFR_ConditionFactor * _
                                        MyLoadFactors.dblLRFR_SystemFactor)) * MyPhi - MyColumnPointsDead(2, 0)) / _
                                        MyColumnPointsInv(2, 0)
                    Else
                        InventoryRF = (MyPhi - MyColumnPointsDead(2, 0)) / MyColumnPointsInv(2, 0)
                    End If

                    'Determine the intersection of the resistance line and the factored load line for the operating rating PM interaction diagram
                    MyM = -MyColumnPointsOpr(0, 0) / MyColumnPointsOpr(2, 0)
                    MyB = -MyColumnPointsDead(0, 0) - MyColumnPointsDead(2, 0) * MyM

                    For MyIndex = 1 To MyColumnCapacity.iUpperBound
                        If MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) > 0 Then
                            MySlope = (MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0)) / _
                                      (MyColumnCapacity.dblInterDiaPoints(MyIndex, 1) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1))
                            MyIntercept = MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1) * MySlope
                            MyPhi = (MyB - MyIntercept) / (MySlope - MyM)
                            If MyIndex < MyColumnCapacity.iUpperBound Then
                                MyPn = Math.Floor((MyM * MyPhi + MyB) * 1000) / 1000
                            Else
                                MyPn = MyColumnCapacity.dblInterDiaPoints(MyIndex, 0)
                            End If

                            If MyPn >= MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0) And _
                             MyPn <= MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) And _
                             MyPhi >= Math.Min(MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1), MyColumnCapacity.dblInterDiaPoints(MyIndex, 1)) And _
                             MyPhi <= Math.Max(MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1), MyColumnCapacity.dblInterDiaPoints(MyIndex, 1)) Then
                                Exit For
                            End If
                            MyPhi = 0
                            MyPn = 0
                        End If
                    Next
                    MyReport &= "Case 1 - Op." & vbTab & MyPn.ToString("0.0") & vbTab & vbTab & MyPhi.ToString("0.0") & vbNewLine & vbNewLine
                    If MyCulvOptions.bIsRatingMethodLRFR = True Then
                        OperatingRF = (Math.Max(0.85, (MyLoadFactors.dblLRFR_ConditionFactor * _
                                       MyLoadFactors.dblLRFR_SystemFactor)) * MyPhi - MyColumnPointsDead(2, 0)) / _
                                       MyColumnPointsOpr(2, 0)
                    Else
                        OperatingRF = (MyPhi - MyColumnPointsDead(2, 0)) / MyColumnPointsOpr(2, 0)
                    End If
                Else
                    MyReport &= "Case 1 - Inv." & vbTab & "NA" & vbTab & vbTab & "NA" & vbNewLine
                    MyReport &= "Case 1 - Op." & vbTab & "NA" & vbTab & vbTab & "NA" & vbNewLine & vbNewLine
                End If
                ' The bottom case 2 search runs only when its live axial is compressive, as near
                ' the top.
                If MyColumnPointsInv(0, 1) < 0 Then
                    'Determine the intersection of the resistance line and the factored load line PM interaction diagram
                    MyM = -MyColumnPointsInv(0, 1) / MyColumnPointsInv(2, 1)
                    MyB = -MyColumnPointsDead(0, 1) - MyColumnPointsDead(2, 1) * MyM

                    For MyIndex = 1 To MyColumnCapacity.iUpperBound
                        If MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) > 0 Then
                            MySlope = (MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0)) / _
                                      (MyColumnCapacity.dblInterDiaPoints(MyIndex, 1) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1))
                            MyIntercept = MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1) * MySlope
                            MyPhi = (MyB - MyIntercept) / (MySlope - MyM)
                            If MyIndex < MyColumnCapacity.iUpperBound Then
                                MyPn = Math.Floor((MyM * MyPhi + MyB) * 1000) / 1000
                            Else
                                MyPn = MyColumnCapacity.dblInterDiaPoints(MyIndex, 0)
                            End If

                            If MyPn >= MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0) And _
                             MyPn <= MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) And _
                             MyPhi >= Math.Min(MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1), MyColumnCapacity.dblInterDiaPoints(MyIndex, 1)) And _
                             MyPhi <= Math.Max(MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1), MyColumnCapacity.dblInterDiaPoints(MyIndex, 1)) Then
                                Exit For
                            End If
                            MyPhi = 0
                            MyPn = 0
                        End If
                    Next
                    MyReport &= "Case 2 - Inv." & vbTab & MyPn.ToString("0.0") & vbTab & vbTab & MyPhi.ToString("0.0") & vbNewLine
                    If MyCulvOptions.bIsRatingMethodLRFR = True Then
                        InventoryRF = Math.Min(InventoryRF, (Math.Max(0.85, (MyLoadFactors.dblLRFR_ConditionFactor * _
                                        MyLoadFactors.dblLRFR_SystemFactor)) * MyPhi - MyColumnPointsDead(2, 1)) / _
                                        MyColumnPointsInv(2, 1))
                    Else
                        ' Case 2 lowers the bottom inventory factor whenever it gives a smaller
                        ' value.
                        InventoryRF = Math.Min(InventoryRF, (MyPhi - MyColumnPointsDead(2, 1)) / MyColumnPointsInv(2, 1))
                    End If

                    'Determine the intersection of the resistance line and the factored load line for operating PM interaction diagram
                    MyM = -MyColumnPointsOpr(0, 1) / MyColumnPointsOpr(2, 1)
                    MyB = -MyColumnPointsDead(0, 1) - MyColumnPointsDead(2, 1) * MyM

                    For MyIndex = 1 To MyColumnCapacity.iUpperBound
                        If MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) > 0 Then
                            MySlope = (MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0)) / _
                                      (MyColumnCapacity.dblInterDiaPoints(MyIndex, 1) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1))
                            MyIntercept = MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1) * MySlope
                            MyPhi = (MyB - MyIntercept) / (MySlope - MyM)
                            If MyIndex < MyColumnCapacity.iUpperBound Then
                                MyPn = Math.Floor((MyM * MyPhi + MyB) * 1000) / 1000
                            Else
                                MyPn = MyColumnCapacity.dblInterDiaPoints(MyIndex, 0)
                            End If

                            If MyPn >= MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0) And _
                             MyPn <= MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) And _
                             MyPhi >= Math.Min(MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1), MyColumnCapacity.dblInterDiaPoints(MyIndex, 1)) And _
                             MyPhi <= Math.Max(MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1), MyColumnCapacity.dblInterDiaPoints(MyIndex, 1)) Then
                                Exit For
                            End If
                            MyPhi = 0
                            MyPn = 0
                        End If
                    Next
                    MyReport &= "Case 2 - Op." & vbTab & MyPn.ToString("0.0") & vbTab & vbTab & MyPhi.ToString("0.0") & vbNewLine & vbNewLine
                    If MyCulvOptions.bIsRatingMethodLRFR = True Then
                        OperatingRF = Math.Min(OperatingRF, (Math.Max(0.85, (MyLoadFactors.dblLRFR_ConditionFactor * _
                                       MyLoadFactors.dblLRFR_SystemFactor)) * MyPhi - MyColumnPointsDead(2, 1)) / _
                                       MyColumnPointsOpr(2, 1))
                    Else
                        ' Case 2 lowers the bottom operating factor in the same way.
                        OperatingRF = Math.Min(OperatingRF, (MyPhi - MyColumnPointsDead(2, 1)) / MyColumnPointsOpr(2, 1))
                    End If
                Else
                    MyReport &= "Case 2 - Inv." & vbTab & "NA" & vbTab & vbTab & "NA" & vbNewLine
                    MyReport &= "Case 2 - Op." & vbTab & "NA" & vbTab & vbTab & "NA" & vbNewLine & vbNewLine
                End If

            End If
            MyReport &= "---> Rating Factors" & vbNewLine
            If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                MyReport &= MyVehicle.strVehicleType & " Factor = " & OperatingRF.ToString("0.00") & vbNewLine & vbNewLine
            Else
                MyReport &= "Inventory = " & InventoryRF.ToString("0.00") & vbNewLine
                MyReport &= "Operating = " & OperatingRF.ToString("0.00") & vbNewLine & vbNewLine
            End If

            MyVehicle.dblExtWallRating(1, 0) = InventoryRF
            MyVehicle.dblExtWallRating(1, 1) = OperatingRF
            ' The same strictly-lower rule as before decides whether the bottom location becomes
            ' the governing one.
            If InventoryRF < MyRating.dblInvRF Then
                MyRating.dblInvRF = InventoryRF
                MyRating.strInvLocation = "Exterior Wall - Flexural/Axial Interaction near Bottom of Wall"
            End If
            If OperatingRF < MyRating.dblOpRF Then
                MyRating.dblOpRF = OperatingRF
                MyRating.strOpLocation = "Exterior Wall - Flexural/Axial Interaction near Bottom of Wall"
            End If
        Else
            ' With a hinged bottom, no P-M rating is made here. Row 1 of dblExtWallRating and the
            ' governing values keep whatever they held before.
            MyReport &= "*** Exterior Wall - Rating for P-M Capacity Near Bottom of Exterior Wall ***" & vbNewLine & vbNewLine
            ' The hinge message replaces the whole bottom P-M block. No forces are read and no
            ' factors are computed for this location.
            MyReport &= "---> Load rating at this location is not applicable when a hinge exists at" & vbNewLine & _
                "the bottom of each wall." & vbNewLine & vbNewLine
        End If


        'Rating for P-M Capacity at mid-height of wall
        MyReport &= "*** Exterior Wall - Rating for P-M Capacity at Mid-Height of Exterior Wall ***" & vbNewLine & vbNewLine

        'Get forces at mid-height of wall
        MyServiceDC(2) = MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells, 5, 2)
        ' Mid-height values are read directly at tenth point 5 (0.5), so no interpolation is
        ' needed.
        MyServiceDW(2) = MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells, 5, 2)
        MyServiceEV(2) = MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells, 5, 2)
        MyServiceEH(2) = MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells, 5, 2)
        MyServiceLS(2) = MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells, 5, 2)
        ' Both live moment results are read, but every case at mid-height uses result 0's moment.
        MySecForcesLLIM_Final(2, 0) = MySecForcesLLIM(MyGeometry.iNoOfCells, 5, 2, 0)
        MySecForcesLLIM_Final(2, 1) = MySecForcesLLIM(MyGeometry.iNoOfCells, 5, 2, 1)
        ' The axial values at the same tenth point feed the sign tests of cases 1 and 2.
        MyServiceDC(0) = MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells, 5, 0)
        MyServiceDW(0) = MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells, 5, 0)
        MyServiceEV(0) = MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells, 5, 0)
        MyServiceEH(0) = MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells, 5, 0)
        MyServiceLS(0) = MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells, 5, 0)
        ' Live axial result 0 feeds cases 1 and 3, and result 1 feeds case 2.
        MySecForcesLLIM_Final(0, 0) = MySecForcesLLIM(MyGeometry.iNoOfCells, 5, 0, 0)
        MySecForcesLLIM_Final(0, 1) = MySecForcesLLIM(MyGeometry.iNoOfCells, 5, 0, 1)

        'Determine factored forces for this wall condition at CASE 1 --> Use controlling load cases
        If MyServiceDC(0) <= 0 Then
            ' Case 1 factoring follows the same axial-sign rule as at the corners.
            MyFactoredDC(0) = dblI_DC_Max * MyServiceDC(0)
            MyFactoredDC(2) = dblI_DC_Max * MyServiceDC(2)
        Else
            MyFactoredDC(0) = dblI_DC_Min * MyServiceDC(0)
            MyFactoredDC(2) = dblI_DC_Min * MyServiceDC(2)
        End If
        If MyServiceDW(0) <= 0 Then
            MyFactoredDW(0) = dblI_DW_Max * MyServiceDW(0)
            MyFactoredDW(2) = dblI_DW_Max * MyServiceDW(2)
        Else
            MyFactoredDW(0) = dblI_DW_Min * MyServiceDW(0)
            MyFactoredDW(2) = dblI_DW_Min * MyServiceDW(2)
        End If
        If MyServiceEV(0) <= 0 Then
            MyFactoredEV(0) = dblI_EV_Max * MyServiceEV(0)
            MyFactoredEV(2) = dblI_EV_Max * MyServiceEV(2)
        Else
            MyFactoredEV(0) = dblI_EV_Min * MyServiceEV(0)
            MyFactoredEV(2) = dblI_EV_Min * MyServiceEV(2)
        End If
        If MyServiceEH(0) <= 0 Then
            MyFactoredEH(0) = dblI_EH_Max * MyServiceEH(0)
            MyFactoredEH(2) = dblI_EH_Max * MyServiceEH(2)
        Else
            MyFactoredEH(0) = dblI_EH_Min * MyServiceEH(0)
            MyFactoredEH(2) = dblI_EH_Min * MyServiceEH(2)
        End If
        If MyServiceLS(0) <= 0 Then
            MyFactoredLS(0) = dblGammaLL_IM_Inv * MyServiceLS(0)
            MyFactoredLS(2) = dblGammaLL_IM_Inv * MyServiceLS(2)
        Else
            MyFactoredLS(0) = 0
            MyFactoredLS(2) = 0
        End If
        If MySecForcesLLIM_Final(0, 0) <= 0 Then
            MyFactoredLL_IM(0, 0) = dblGammaLL_IM_Inv * MySecForcesLLIM_Final(0, 0)
            ' At mid-height, cases 1 and 2 both take the live moment from result 0, whereas the
            ' corners take it from result 1.
            MyFactoredLL_IM(2, 0) = dblGammaLL_IM_Inv * MySecForcesLLIM_Final(2, 0)
        Else
            MyFactoredLL_IM(0, 0) = 0
            MyFactoredLL_IM(2, 0) = 0
        End If
        ' This is the dead point of mid-height case 1.
        MyColumnPointsDead(0, 0) = MyFactoredDC(0) + MyFactoredDW(0) + MyFactoredEV(0) + MyFactoredEH(0)
        MyColumnPointsDead(2, 0) = MyFactoredDC(2) + MyFactoredDW(2) + MyFactoredEV(2) + MyFactoredEH(2)
        MyColumnPointsInv(0, 0) = MyFactoredLL_IM(0, 0) + MyFactoredLS(0)
        ' The moment of the case 1 live point uses result 0, which is stored in MyFactoredLL_IM(2,
        ' 0).
        MyColumnPointsInv(2, 0) = MyFactoredLL_IM(2, 0) + MyFactoredLS(2)
        MyColumnPointsOpr(0, 0) = (MyFactoredLL_IM(0, 0) + MyFactoredLS(0)) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv
        MyColumnPointsOpr(2, 0) = (MyFactoredLL_IM(2, 0) + MyFactoredLS(2)) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv

        'Determine factored forces for this condition at CASE 2
        If MyServiceDC(0) >= 0 Then
            ' Case 2 reverses the axial-sign rule, as at the corners.
            MyFactoredDC(0) = dblI_DC_Max * MyServiceDC(0)
            MyFactoredDC(2) = dblI_DC_Max * MyServiceDC(2)
        Else
            MyFactoredDC(0) = dblI_DC_Min * MyServiceDC(0)
            MyFactoredDC(2) = dblI_DC_Min * MyServiceDC(2)
        End If
        If MyServiceDW(0) >= 0 Then
            MyFactoredDW(0) = dblI_DW_Max * MyServiceDW(0)
            MyFactoredDW(2) = dblI_DW_Max * MyServiceDW(2)
        Else
            MyFactoredDW(0) = dblI_DW_Min * MyServiceDW(0)
            MyFactoredDW(2) = dblI_DW_Min * MyServiceDW(2)
        End If
        If MyServiceEV(0) >= 0 Then
            MyFactoredEV(0) = dblI_EV_Max * MyServiceEV(0)
            MyFactoredEV(2) = dblI_EV_Max * MyServiceEV(2)
        Else
            MyFactoredEV(0) = dblI_EV_Min * MyServiceEV(0)
            MyFactoredEV(2) = dblI_EV_Min * MyServiceEV(2)
        End If
        If MyServiceEH(0) >= 0 Then
            MyFactoredEH(0) = dblI_EH_Max * MyServiceEH(0)
            MyFactoredEH(2) = dblI_EH_Max * MyServiceEH(2)
        Else
            MyFactoredEH(0) = dblI_EH_Min * MyServiceEH(0)
            MyFactoredEH(2) = dblI_EH_Min * MyServiceEH(2)
        End If
        If MyServiceLS(0) >= 0 Then
            MyFactoredLS(0) = dblGammaLL_IM_Inv * MyServiceLS(0)
            MyFactoredLS(2) = dblGammaLL_IM_Inv * MyServiceLS(2)
        Else
            MyFactoredLS(0) = 0
            MyFactoredLS(2) = 0
        End If
        If MySecForcesLLIM_Final(0, 1) >= 0 Then
            MyFactoredLL_IM(0, 1) = dblGammaLL_IM_Inv * MySecForcesLLIM_Final(0, 1)
            ' Case 2 refactors result 0's live moment into the same slot. Case 1's live moment
            ' must therefore already sit in its column points.
            MyFactoredLL_IM(2, 0) = dblGammaLL_IM_Inv * MySecForcesLLIM_Final(2, 0)
        Else
            MyFactoredLL_IM(0, 1) = 0
            MyFactoredLL_IM(2, 0) = 0
        End If
        MyColumnPointsDead(0, 1) = MyFactoredDC(0) + MyFactoredDW(0) + MyFactoredEV(0) + MyFactoredEH(0)
        MyColumnPointsDead(2, 1) = MyFactoredDC(2) + MyFactoredDW(2) + MyFactoredEV(2) + MyFactoredEH(2)
        MyColumnPointsInv(0, 1) = MyFactoredLL_IM(0, 1) + MyFactoredLS(0)
        MyColumnPointsInv(2, 1) = MyFactoredLL_IM(2, 0) + MyFactoredLS(2)
        MyColumnPointsOpr(0, 1) = (MyFactoredLL_IM(0, 1) + MyFactoredLS(0)) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv
        MyColumnPointsOpr(2, 1) = (MyFactoredLL_IM(2, 0) + MyFactoredLS(2)) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv

        'Determine factored forces for this wall condition at CASE 3 --> Use controlling load cases
        If MyServiceDC(2) <= 0 Then
            ' Case 3 picks factors by the sign of the moment instead of the axial. Zero or
            ' negative moment takes the maximum factor, which makes the negative mid-height moment
            ' as large as possible. The axial at the same section takes the same factor.
            MyFactoredDC(2) = dblI_DC_Max * MyServiceDC(2)
            ' Example: a DC of -15 kip and -60 in-kip with factors 1.25 and 0.90 gives -18.75 kip
            ' and -75 in-kip.
            MyFactoredDC(0) = dblI_DC_Max * MyServiceDC(0)
        Else
            ' A positive moment takes the minimum factor: +60 in-kip with 0.90 gives 54 in-kip,
            ' and the axial at the same section takes 0.90 as well.
            MyFactoredDC(2) = dblI_DC_Min * MyServiceDC(2)
            MyFactoredDC(0) = dblI_DC_Min * MyServiceDC(0)
        End If
        ' Under LFR, DW stays zero here too.
        If MyServiceDW(2) <= 0 Then
            MyFactoredDW(2) = dblI_DW_Max * MyServiceDW(2)
            MyFactoredDW(0) = dblI_DW_Max * MyServiceDW(0)
        Else
            MyFactoredDW(2) = dblI_DW_Min * MyServiceDW(2)
            MyFactoredDW(0) = dblI_DW_Min * MyServiceDW(0)
        End If
        If MyServiceEV(2) <= 0 Then
            MyFactoredEV(2) = dblI_EV_Max * MyServiceEV(2)
            MyFactoredEV(0) = dblI_EV_Max * MyServiceEV(0)
        Else
            MyFactoredEV(2) = dblI_EV_Min * MyServiceEV(2)
            MyFactoredEV(0) = dblI_EV_Min * MyServiceEV(0)
        End If
        ' Under LRFR the halved minimum EH factor applies when the EH moment is positive.
        If MyServiceEH(2) <= 0 Then
            MyFactoredEH(2) = dblI_EH_Max * MyServiceEH(2)
            MyFactoredEH(0) = dblI_EH_Max * MyServiceEH(0)
        Else
            MyFactoredEH(2) = dblI_EH_Min * MyServiceEH(2)
            MyFactoredEH(0) = dblI_EH_Min * MyServiceEH(0)
        End If
        ' LS is kept only when its moment is zero or negative, and its axial goes with it.
        If MyServiceLS(2) <= 0 Then
            MyFactoredLS(2) = dblGammaLL_IM_Inv * MyServiceLS(2)
            MyFactoredLS(0) = dblGammaLL_IM_Inv * MyServiceLS(0)
        Else
            MyFactoredLS(2) = 0
            MyFactoredLS(0) = 0
        End If
        ' The live axial and moment from result 0 are kept only when that moment is zero or
        ' negative.
        If MySecForcesLLIM_Final(2, 0) <= 0 Then
            MyFactoredLL_IM(2, 0) = dblGammaLL_IM_Inv * MySecForcesLLIM_Final(2, 0)
            MyFactoredLL_IM(0, 0) = dblGammaLL_IM_Inv * MySecForcesLLIM_Final(0, 0)
        Else
            MyFactoredLL_IM(2, 0) = 0
            MyFactoredLL_IM(0, 0) = 0
        End If
        ' Case 3 is stored in the third column of the points.
        MyColumnPointsDead(0, 2) = MyFactoredDC(0) + MyFactoredDW(0) + MyFactoredEV(0) + MyFactoredEH(0)
        ' This is the case 3 dead moment, built entirely with moment-sign factors.
        MyColumnPointsDead(2, 2) = MyFactoredDC(2) + MyFactoredDW(2) + MyFactoredEV(2) + MyFactoredEH(2)
        ' The case 3 live axial is kept or dropped by the moment test, so it may be of either
        ' sign.
        MyColumnPointsInv(0, 2) = MyFactoredLL_IM(0, 0) + MyFactoredLS(0)
        MyColumnPointsInv(2, 2) = MyFactoredLL_IM(2, 0) + MyFactoredLS(2)
        MyColumnPointsOpr(0, 2) = (MyFactoredLL_IM(0, 0) + MyFactoredLS(0)) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv
        MyColumnPointsOpr(2, 2) = (MyFactoredLL_IM(2, 0) + MyFactoredLS(2)) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv

        'Get column capacity for P-M Rating
        'Check to see if the factored axial load is small.  If so, neglect wall axial load. This is based on a tech memo
        'regarding load rating for walls with axial loads.
        If ((-MyColumnPointsDead(0, 0) + -MyColumnPointsInv(0, 0)) < 0.1 * MyGrossCapacity) _
            And (MyCulvOptions.bIsAxialLoadInWallsNeglected = True) Then
            ' The axial-neglect test still uses case 1's axial, while the moment-only rating below
            ' uses case 3.
            MyReport &= "---> Service-level component forces @ critical section" & vbNewLine
            ' Table header for the moment-only branch at mid-height.
            MyReport &= vbTab & vbTab & "Axial (kip)" & vbTab & "Moment (in-kip)" & vbNewLine
            MyReport &= "DC" & vbTab & vbTab & MyServiceDC(0).ToString("0.00") & _
                vbTab & vbTab & MyServiceDC(2).ToString("0.0") & vbNewLine
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                MyReport &= "DW" & vbTab & vbTab & MyServiceDW(0).ToString("0.00") & _
                    vbTab & vbTab & MyServiceDW(2).ToString("0.0") & vbNewLine
            End If
            MyReport &= "EV" & vbTab & vbTab & MyServiceEV(0).ToString("0.00") & _
                vbTab & vbTab & MyServiceEV(2).ToString("0.0") & vbNewLine
            MyReport &= "EH" & vbTab & vbTab & MyServiceEH(0).ToString("0.00") & _
                vbTab & vbTab & MyServiceEH(2).ToString("0.0") & vbNewLine
            MyReport &= "LS" & vbTab & vbTab & MyServiceLS(0).ToString("0.00") & _
                vbTab & vbTab & MyServiceLS(2).ToString("0.0") & vbNewLine
            ' The live row at mid-height shows result 0's axial and moment.
            MyReport &= "LL+IM (max.)" & vbTab & MySecForcesLLIM_Final(0, 0).ToString("0.00") & _
                vbTab & vbTab & MySecForcesLLIM_Final(2, 0).ToString("0.0") & vbNewLine & vbNewLine
            MyReport &= "Factored Compressive Axial Load = " & (-MyColumnPointsDead(0, 0) + -MyColumnPointsInv(0, 0)).ToString("0.00") & _
              " kip < 10% of Gross Capacity = " & (0.1 * MyGrossCapacity).ToString("0.00") & " kip" & vbNewLine
            MyReport &= "Axial load will be neglected." & vbNewLine & vbNewLine

            'Calculate MyAs
            MyAsCorner = (RatingBarArea(MyMidHeightReinf.strBar1) + RatingBarArea(MyMidHeightReinf.strBar2)) * 12 / MyMidHeightReinf.dblSpa
            ' The moment-only rating at mid-height uses the mid-height bars.
            MyD = MyGeometry.dblExtWallThick - MyConcreteCover.dblEdgeClTypical - Math.Max(RatingBarDiameter(MyMidHeightReinf.strBar1), RatingBarDiameter(MyMidHeightReinf.strBar2)) / 2

            'Calculate moment capacity
            MyPhi = ConcreteDesign.GetMomentCapacity(MyAsCorner, MyD, 12, MyResistFactors, MyMaterials)

            ' The moment-only rating here takes its factored moments from the case 3 column points
            ' instead of refactoring them.
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                ' Case 3 moments are negative, so the dead moment is added and the live moment is
                ' negated to give a positive ratio.
                InventoryRF = (Math.Max(0.85, (MyLoadFactors.dblLRFR_ConditionFactor * _
                            MyLoadFactors.dblLRFR_SystemFactor)) * MyPhi + MyColumnPointsDead(2, 2)) / _
                            -MyColumnPointsInv(2, 2)
                ' The operating factor uses the case 3 operating moment, which is already scaled
                ' by the gamma ratio.
                OperatingRF = (Math.Max(0.85, (MyLoadFactors.dblLRFR_ConditionFactor * _
                                  MyLoadFactors.dblLRFR_SystemFactor)) * MyPhi + MyColumnPointsDead(2, 2)) / _
                                  -MyColumnPointsOpr(2, 2)
            Else
                ' Example: PhiMn 200, dead -120 and live -40 give (200 - 120)/40 = 2.00.
                InventoryRF = (MyPhi + MyColumnPointsDead(2, 2)) / -MyColumnPointsInv(2, 2)
                OperatingRF = (MyPhi + MyColumnPointsDead(2, 2)) / -MyColumnPointsOpr(2, 2)
            End If

            'Report the rating factors
            If MyMidHeightReinf.strBar2 <> "0" Then
                If MyMidHeightReinf.strBar1 = MyMidHeightReinf.strBar2 Then
                    MyReport &= "Provided reinforcing is #" & MyMidHeightReinf.strBar1 & " @ " & _
                          (MyMidHeightReinf.dblSpa / 2).ToString("0.0") & " in" & vbNewLine
                Else
                    MyReport &= "Provided reinforcing is #" & MyMidHeightReinf.strBar1 & " & #" & _
                        MyMidHeightReinf.strBar2 & " @ " & MyMidHeightReinf.dblSpa.ToString("0.0") & " in" & vbNewLine
                End If
            Else
                MyReport &= "Provided reinforcing is #" & MyMidHeightReinf.strBar1 & " @ " & _
                          (MyMidHeightReinf.dblSpa).ToString("0.0") & " in" & vbNewLine
            End If
            ' Prints the mid-height bar area, depth and capacity that were used above.
            MyReport &= "As Provided = " & MyAsCorner.ToString("0.000") & " in^2, de = " & _
                MyD.ToString("0.00") & " in, PhiMn = " & MyPhi.ToString("0.0") & " in-kip" & vbNewLine & vbNewLine
        Else
            ' The inside face is listed first at mid-height because the mid-height bars are the
            ' tension steel of this section.
            If MyMidHeightReinf.strBar2 <> "0" Then
                If MyMidHeightReinf.strBar1 = MyMidHeightReinf.strBar2 Then
                    MyReport &= "Provided reinforcing is #" & MyMidHeightReinf.strBar1 & " @ " & _
                          (MyMidHeightReinf.dblSpa / 2).ToString("0.0") & " in. for inside face and" & vbNewLine
                Else
                    MyReport &= "Provided reinforcing is #" & MyMidHeightReinf.strBar1 & " & #" & _
                        MyMidHeightReinf.strBar2 & " @ " & MyMidHeightReinf.dblSpa.ToString("0.0") & " in. for inside face and" & vbNewLine
                End If
            Else
                MyReport &= "Provided reinforcing is #" & MyMidHeightReinf.strBar1 & " @ " & _
                      (MyMidHeightReinf.dblSpa).ToString("0.0") & " in. for inside face and" & vbNewLine
            End If
            ' For a hinged wall, the report states that there are no bars on the outside face at
            ' mid-height.
            If MyCulvOptions.bIsWallHinged = False Then
                ' The outside face at mid-height is reported as the bottom corner bars.
                If MyBtmCornerReinf.strBar2 <> "0" Then
                    If MyBtmCornerReinf.strBar1 = MyBtmCornerReinf.strBar2 Then
                        MyReport &= "#" & MyBtmCornerReinf.strBar1 & " @ " & _
                              (MyBtmCornerReinf.dblSpa / 2).ToString("0.0") & " in. for outside face." & vbNewLine & vbNewLine
                    Else
                        MyReport &= "#" & MyBtmCornerReinf.strBar1 & " & #" & _
                            MyBtmCornerReinf.strBar2 & " @ " & MyBtmCornerReinf.dblSpa.ToString("0.0") & " in. for outside face." & vbNewLine & vbNewLine
                    End If
                Else
                    MyReport &= "#" & MyBtmCornerReinf.strBar1 & " @ " & _
                          (MyBtmCornerReinf.dblSpa).ToString("0.0") & " in. for outside face." & vbNewLine & vbNewLine
                End If
            Else
                MyReport &= "No reinforcing on outside face." & vbNewLine & vbNewLine
            End If

            'Create the cls_ColumnProperties object to be used for capacity calculations
            MySectionPropertiesRatingReducedSection.dblSecHeight = MyGeometry.dblExtWallThick
            ' This section uses the same 12 in strip as the corner sections.
            MySectionPropertiesRatingReducedSection.dblSecWidth = 12
            ' Mid-height swaps the roles of the faces. The mid-height bars (inside face) are the
            ' tension steel and the bottom corner bars are the compression steel.
            MySectionPropertiesRatingReducedSection.dblAsTens = (RatingBarArea(MyMidHeightReinf.strBar1) + _
                            RatingBarArea(MyMidHeightReinf.strBar2)) * 12 / MyMidHeightReinf.dblSpa
            ' With a hinge there is no compression steel, so both its area and its depth are 0.
            If MyCulvOptions.bIsWallHinged = False Then
                ' The compression steel comes from the bottom corner bars at their own spacing.
                MySectionPropertiesRatingReducedSection.dblAsComp = (RatingBarArea(MyBtmCornerReinf.strBar1) + _
                            RatingBarArea(MyBtmCornerReinf.strBar2)) * 12 / MyBtmCornerReinf.dblSpa
                ' The compression depth from the outside face is cover plus half of strBar1's
                ' diameter for the bottom corner bars.
                MySectionPropertiesRatingReducedSection.dbl_dComp = MyConcreteCover.dblEdgeClTypical + _
                                    RatingBarDiameter(MyBtmCornerReinf.strBar1) / 2
            Else
                MySectionPropertiesRatingReducedSection.dblAsComp = 0
                MySectionPropertiesRatingReducedSection.dbl_dComp = 0
            End If
            ' The tension depth is the wall thickness less the cover and half of strBar1's
            ' diameter.
            MySectionPropertiesRatingReducedSection.dbl_dTens = MyGeometry.dblExtWallThick - MyConcreteCover.dblEdgeClTypical - _
                    RatingBarDiameter(MyMidHeightReinf.strBar1) / 2

            'Check to see if Excel worksheet produces reliable rating when capacity is less than AASHTO minimum steel requirement.
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                MyReport &= "---> Check minimum reinforcing requirements per AASHTO LRFD Art. 5.7.4.2." & vbNewLine
            Else
                MyReport &= "---> Check minimum reinforcing requirements per AASHTO Std. Spec. 8.18.1.2." & vbNewLine
            End If
            MyReport &= "Section Ht. = " & MySectionPropertiesRatingReducedSection.dblSecHeight.ToString("0.00") & _
                " in., Section Wt. = " & MySectionPropertiesRatingReducedSection.dblSecWidth.ToString("0.00") & _
                " in., As Total = " & (MySectionPropertiesRatingReducedSection.dblAsComp + _
                MySectionPropertiesRatingReducedSection.dblAsTens).ToString("0.000") & " in^2" & vbNewLine
            ' With a hinge, the ratio counts only the mid-height bars. Example: 0.4 in^2 on a 10 x
            ' 12 section gives 0.33%.
            MyReinfRatio = (MySectionPropertiesRatingReducedSection.dblAsComp + MySectionPropertiesRatingReducedSection.dblAsTens) / _
                            (MySectionPropertiesRatingReducedSection.dblSecWidth * MySectionPropertiesRatingReducedSection.dblSecHeight)
            MyReport &= "Reinf. Ratio = " & (MyReinfRatio * 100).ToString("0.00") & "%" & vbNewLine

            'Check for minimum steel requirements
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                ' Example: f'c 5 and fy 60 set a minimum ratio of 1.125%. Since fy/f'c/0.135 =
                ' 88.9 stays under the cap of 100, the reduced section comes out at exactly that
                ' ratio.
                If MyReinfRatio < (0.135 * MyMaterials.dblConcCompStr / MyMaterials.dblReinfYieldStr) Then
                    MyReport &= "<< Reinforcing does not satisfy minimum reinforcing limits per AASHTO" & vbNewLine & _
                      "LRFD Eq. 5.7.4.2-3.  Use a reduced section for analysis. >>" & vbNewLine & vbNewLine
                    MySectionRedFactor = Math.Sqrt((MySectionPropertiesRatingReducedSection.dblAsComp + _
                                    MySectionPropertiesRatingReducedSection.dblAsTens) * _
                                    Math.Min(100, MyMaterials.dblReinfYieldStr / MyMaterials.dblConcCompStr / 0.135) / _
                                    (MySectionPropertiesRatingReducedSection.dblSecHeight * MySectionPropertiesRatingReducedSection.dblSecWidth))
                    MySectionPropertiesRatingReducedSection.dbl_dTens = MySectionPropertiesRatingReducedSection.dblSecHeight * MySectionRedFactor - _
                                                    (MySectionPropertiesRatingReducedSection.dblSecHeight - MySectionPropertiesRatingReducedSection.dbl_dTens)
                    MySectionPropertiesRatingReducedSection.dblSecHeight = MySectionPropertiesRatingReducedSection.dblSecHeight * MySectionRedFactor
                    MySectionPropertiesRatingReducedSection.dblSecWidth = MySectionPropertiesRatingReducedSection.dblSecWidth * MySectionRedFactor
                    MyReport &= "---> Reduced Section Ht. = " & _
                        MySectionPropertiesRatingReducedSection.dblSecHeight.ToString("0.00") & _
                        " in., Reduced Section Wt. = " & MySectionPropertiesRatingReducedSection.dblSecWidth.ToString("0.00") & _
                        " in." & vbNewLine & vbNewLine
                Else
                    MyReport &= "<< Reinforcing satisfies minimum reinforcing limits. >>" & vbNewLine & vbNewLine
                End If
            Else
                ' Example with a hinge: 0.4 in^2 on a 10 x 12 section is 0.33% < 1%. Then k =
                ' sqrt(0.4/0.01/120) = 0.577, and the section becomes 5.77 x 6.93 in.
                If MyReinfRatio < 0.01 Then
                    MyReport &= "<< Reinforcing does not satisfy minimum reinforcing limits per AASHTO" & vbNewLine & _
                      "Std. Spec. 8.18.1.2.  Use a reduced section for analysis. >>" & vbNewLine & vbNewLine
                    MySectionRedFactor = Math.Sqrt((MySectionPropertiesRatingReducedSection.dblAsComp + _
                                    MySectionPropertiesRatingReducedSection.dblAsTens) / 0.01 / (MySectionPropertiesRatingReducedSection.dblSecHeight * _
                                    MySectionPropertiesRatingReducedSection.dblSecWidth))
                    ' With a 7.69 in depth on a 10 in section, the new depth is 5.77 - 2.31 = 3.46
                    ' in.
                    MySectionPropertiesRatingReducedSection.dbl_dTens = MySectionPropertiesRatingReducedSection.dblSecHeight * MySectionRedFactor - _
                                                    (MySectionPropertiesRatingReducedSection.dblSecHeight - MySectionPropertiesRatingReducedSection.dbl_dTens)
                    MySectionPropertiesRatingReducedSection.dblSecHeight = MySectionPropertiesRatingReducedSection.dblSecHeight * MySectionRedFactor
                    MySectionPropertiesRatingReducedSection.dblSecWidth = MySectionPropertiesRatingReducedSection.dblSecWidth * MySectionRedFactor
                    MyReport &= "---> Reduced Section Ht. = " & _
                        MySectionPropertiesRatingReducedSection.dblSecHeight.ToString("0.00") & _
                        " in., Reduced Section Wt. = " & MySectionPropertiesRatingReducedSection.dblSecWidth.ToString("0.00") & _
                        " in." & vbNewLine & vbNewLine
                Else
                    MyReport &= "<< Reinforcing satisfies minimum reinforcing limits. >>" & vbNewLine & vbNewLine
                End If
            End If

            MyReport &= "---> Service-level component forces @ critical section" & vbNewLine
            MyReport &= vbTab & vbTab & "Axial (kip)" & vbTab & "Moment (in-kip)" & vbNewLine
            MyReport &= "DC" & vbTab & vbTab & MyServiceDC(0).ToString("0.00") & _
                vbTab & vbTab & MyServiceDC(2).ToString("0.0") & vbNewLine
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                MyReport &= "DW" & vbTab & vbTab & MyServiceDW(0).ToString("0.00") & _
                    vbTab & vbTab & MyServiceDW(2).ToString("0.0") & vbNewLine
            End If
            MyReport &= "EV" & vbTab & vbTab & MyServiceEV(0).ToString("0.00") & _
                vbTab & vbTab & MyServiceEV(2).ToString("0.0") & vbNewLine
            MyReport &= "EH" & vbTab & vbTab & MyServiceEH(0).ToString("0.00") & _
                vbTab & vbTab & MyServiceEH(2).ToString("0.0") & vbNewLine
            MyReport &= "LS" & vbTab & vbTab & MyServiceLS(0).ToString("0.00") & _
                vbTab & vbTab & MyServiceLS(2).ToString("0.0") & vbNewLine
            ' All case rows at mid-height show result 0's moment; only the source of the axial
            ' differs between them.
            MyReport &= "LL+IM (Case 1)" & vbTab & MySecForcesLLIM_Final(0, 0).ToString("0.00") & _
                vbTab & vbTab & MySecForcesLLIM_Final(2, 0).ToString("0.0") & vbNewLine
            MyReport &= "LL+IM (Case 2)" & vbTab & MySecForcesLLIM_Final(0, 1).ToString("0.00") & _
                vbTab & vbTab & MySecForcesLLIM_Final(2, 0).ToString("0.0") & vbNewLine
            ' Case 3 reports the same live entries as case 1; the two differ only in which sign
            ' picks the factors.
            MyReport &= "LL+IM (Case 3)" & vbTab & MySecForcesLLIM_Final(0, 0).ToString("0.00") & _
                vbTab & vbTab & MySecForcesLLIM_Final(2, 0).ToString("0.0") & vbNewLine & vbNewLine

            'Get interaction diagram points
            MyColumnCapacity = ConcreteDesign.GetInteractionDiagram(MySectionPropertiesRatingReducedSection, MyResistFactors, MyMaterials, MyCulvOptions)

            'Get rating for section
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                MyReport &= "---> Flexural and axial capacity per AASHTO LRFD Art. 5.7.3.2.4." & vbNewLine
            Else
                MyReport &= "---> Flexural and axial capacity per AASHTO Std. Spec. 8.16.4." & vbNewLine
            End If
            MyReport &= vbTab & vbTab & "Axial (kip)" & vbTab & "Flexural (in-kip)" & vbNewLine

            ' The case 1 search at mid-height runs on the diagram of the section with the inside
            ' face in tension.
            If MyColumnPointsInv(0, 0) < 0 Then
                'Determine the intersection of the resistance line and the factored load line for the inventory rating PM interaction diagram
                MyM = MyColumnPointsInv(0, 0) / MyColumnPointsInv(2, 0)
                ' Negative moment governs at mid-height, so the moment sign is flipped to plot on
                ' the positive side. The line runs through (-dead moment, -dead axial). Example:
                ' dead (M -100, P -30) and live (M -40, P -10) give MyM = 0.25 and MyB = 30 - 25 =
                ' 5, the same line as in the top example.
                MyB = -MyColumnPointsDead(0, 0) + MyColumnPointsDead(2, 0) * MyM

                For MyIndex = 1 To MyColumnCapacity.iUpperBound
                    If MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) > 0 Then
                        MySlope = (MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0)) / _
                                  (MyColumnCapacity.dblInterDiaPoints(MyIndex, 1) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1))
                        MyIntercept = MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1) * MySlope
                        MyPhi = (MyB - MyIntercept) / (MySlope - MyM)
                        If MyIndex < MyColumnCapacity.iUpperBound Then
                            MyPn = Math.Floor((MyM * MyPhi + MyB) * 1000) / 1000
                        Else
                            MyPn = MyColumnCapacity.dblInterDiaPoints(MyIndex, 0)
                        End If

                        If MyPn >= MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0) And _
                         MyPn <= MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) And _
                         MyPhi >= Math.Min(MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1), MyColumnCapacity.dblInterDiaPoints(MyIndex, 1)) And _
                         MyPhi <= Math.Max(MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1), MyColumnCapacity.dblInterDiaPoints(MyIndex, 1)) Then
                            Exit For
                        End If
                        MyPhi = 0
                        MyPn = 0
                    End If
                Next
                MyReport &= "Case 1 - Inv." & vbTab & MyPn.ToString("0.0") & vbTab & vbTab & MyPhi.ToString("0.0") & vbNewLine
                If MyCulvOptions.bIsRatingMethodLRFR = True Then
                    ' LRFR mid-height rating, with the same sign flip as the LFR formula below.
                    InventoryRF = (Math.Max(0.85, (MyLoadFactors.dblLRFR_ConditionFactor * _
                                    MyLoadFactors.dblLRFR_SystemFactor)) * MyPhi + MyColumnPointsDead(2, 0)) / _
                                    -MyColumnPointsInv(2, 0)
                Else
                    ' The signs are flipped to match: (capacity + negative dead moment) / (-
                    ' negative live moment). With the example numbers this is (207.7 - 100)/40 =
                    ' 2.69.
                    InventoryRF = (MyPhi + MyColumnPointsDead(2, 0)) / -MyColumnPointsInv(2, 0)
                End If

                'Determine the intersection of the resistance line and the factored load line for the operating rating PM interaction diagram
                MyM = MyColumnPointsOpr(0, 0) / MyColumnPointsOpr(2, 0)
                ' The operating line at mid-height is built with the same sign flip as the
                ' inventory line.
                MyB = -MyColumnPointsDead(0, 0) + MyColumnPointsDead(2, 0) * MyM

                For MyIndex = 1 To MyColumnCapacity.iUpperBound
                    If MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) > 0 Then
                        MySlope = (MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0)) / _
                                  (MyColumnCapacity.dblInterDiaPoints(MyIndex, 1) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1))
                        MyIntercept = MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1) * MySlope
                        MyPhi = (MyB - MyIntercept) / (MySlope - MyM)
                        If MyIndex < MyColumnCapacity.iUpperBound Then
                            MyPn = Math.Floor((MyM * MyPhi + MyB) * 1000) / 1000
                        Else
                            MyPn = MyColumnCapacity.dblInterDiaPoints(MyIndex, 0)
                        End If

                        If MyPn >= MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0) And _
                         MyPn <= MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) And _
                         MyPhi >= Math.Min(MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1), MyColumnCapacity.dblInterDiaPoints(MyIndex, 1)) And _
                         MyPhi <= Math.Max(MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1), MyColumnCapacity.dblInterDiaPoints(MyIndex, 1)) Then
                            Exit For
                        End If
                        MyPhi = 0
                        MyPn = 0
                    End If
                Next
                MyReport &= "Case 1 - Op." & vbTab & MyPn.ToString("0.0") & vbTab & vbTab & MyPhi.ToString("0.0") & vbNewLine & vbNewLine
                If MyCulvOptions.bIsRatingMethodLRFR = True Then
                    OperatingRF = (Math.Max(0.85, (MyLoadFactors.dblLRFR_ConditionFactor * _
                                   MyLoadFactors.dblLRFR_SystemFactor)) * MyPhi + MyColumnPointsDead(2, 0)) / _
                                   -MyColumnPointsOpr(2, 0)
                Else
                    OperatingRF = (MyPhi + MyColumnPointsDead(2, 0)) / -MyColumnPointsOpr(2, 0)
                End If
            Else
                MyReport &= "Case 1 - Inv." & vbTab & "NA" & vbTab & vbTab & "NA" & vbNewLine
                MyReport &= "Case 1 - Op." & vbTab & "NA" & vbTab & vbTab & "NA" & vbNewLine & vbNewLine
            End If
            ' Mid-height case 2 is searched only when its live axial is compressive.
            If MyColumnPointsInv(0, 1) < 0 Then
                'Determine the intersection of the resistance line and the factored load line PM interaction diagram
                MyM = MyColumnPointsInv(0, 1) / MyColumnPointsInv(2, 1)
                ' The load line for case 2 runs through case 2's own dead point, with the moment
                ' sign flipped.
                MyB = -MyColumnPointsDead(0, 1) + MyColumnPointsDead(2, 1) * MyM

                For MyIndex = 1 To MyColumnCapacity.iUpperBound
                    If MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) > 0 Then
                        MySlope = (MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0)) / _
                                  (MyColumnCapacity.dblInterDiaPoints(MyIndex, 1) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1))
                        MyIntercept = MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1) * MySlope
                        MyPhi = (MyB - MyIntercept) / (MySlope - MyM)
                        If MyIndex < MyColumnCapacity.iUpperBound Then
                            MyPn = Math.Floor((MyM * MyPhi + MyB) * 1000) / 1000
                        Else
                            MyPn = MyColumnCapacity.dblInterDiaPoints(MyIndex, 0)
                        End If

                        If MyPn >= MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0) And _
                         MyPn <= MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) And _
                         MyPhi >= Math.Min(MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1), MyColumnCapacity.dblInterDiaPoints(MyIndex, 1)) And _
                         MyPhi <= Math.Max(MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1), MyColumnCapacity.dblInterDiaPoints(MyIndex, 1)) Then
                            Exit For
                        End If
                        MyPhi = 0
                        MyPn = 0
                    End If
                Next
                MyReport &= "Case 2 - Inv." & vbTab & MyPn.ToString("0.0") & vbTab & vbTab & MyPhi.ToString("0.0") & vbNewLine
                If MyCulvOptions.bIsRatingMethodLRFR = True Then
                    InventoryRF = Math.Min(InventoryRF, (Math.Max(0.85, (MyLoadFactors.dblLRFR_ConditionFactor * _
                                    MyLoadFactors.dblLRFR_SystemFactor)) * MyPhi + MyColumnPointsDead(2, 1)) / _
                                    -MyColumnPointsInv(2, 1))
                Else
                    ' Math.Min keeps the lower factor of cases 1 and 2.
                    InventoryRF = Math.Min(InventoryRF, (MyPhi + MyColumnPointsDead(2, 1)) / -MyColumnPointsInv(2, 1))
                End If

                'Determine the intersection of the resistance line and the factored load line for operating PM interaction diagram
                MyM = MyColumnPointsOpr(0, 1) / MyColumnPointsOpr(2, 1)
                MyB = -MyColumnPointsDead(0, 1) + MyColumnPointsDead(2, 1) * MyM

                For MyIndex = 1 To MyColumnCapacity.iUpperBound
                    If MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) > 0 Then
                        MySlope = (MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0)) / _
                                  (MyColumnCapacity.dblInterDiaPoints(MyIndex, 1) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1))
                        MyIntercept = MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1) * MySlope
                        MyPhi = (MyB - MyIntercept) / (MySlope - MyM)
                        If MyIndex < MyColumnCapacity.iUpperBound Then
                            MyPn = Math.Floor((MyM * MyPhi + MyB) * 1000) / 1000
                        Else
                            MyPn = MyColumnCapacity.dblInterDiaPoints(MyIndex, 0)
                        End If

                        If MyPn >= MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0) And _
                         MyPn <= MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) And _
                         MyPhi >= Math.Min(MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1), MyColumnCapacity.dblInterDiaPoints(MyIndex, 1)) And _
                         MyPhi <= Math.Max(MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1), MyColumnCapacity.dblInterDiaPoints(MyIndex, 1)) Then
                            Exit For
                        End If
                        MyPhi = 0
                        MyPn = 0
                    End If
                Next
                MyReport &= "Case 2 - Op." & vbTab & MyPn.ToString("0.0") & vbTab & vbTab & MyPhi.ToString("0.0") & vbNewLine & vbNewLine
                If MyCulvOptions.bIsRatingMethodLRFR = True Then
                    OperatingRF = Math.Min(OperatingRF, (Math.Max(0.85, (MyLoadFactors.dblLRFR_ConditionFactor * _
                                   MyLoadFactors.dblLRFR_SystemFactor)) * MyPhi + MyColumnPointsDead(2, 1)) / _
                                   -MyColumnPointsOpr(2, 1))
                Else
                    OperatingRF = Math.Min(OperatingRF, (MyPhi + MyColumnPointsDead(2, 1)) / -MyColumnPointsOpr(2, 1))
                End If
            Else
                MyReport &= "Case 2 - Inv." & vbTab & "NA" & vbTab & vbTab & "NA" & vbNewLine
                MyReport &= "Case 2 - Op." & vbTab & "NA" & vbTab & vbTab & "NA" & vbNewLine & vbNewLine
            End If

            ' Case 3 is searched only when its live axial is compressive.
            If MyColumnPointsInv(0, 2) < 0 Then
                'Determine the intersection of the resistance line and the factored load line PM interaction diagram
                MyM = MyColumnPointsInv(0, 2) / MyColumnPointsInv(2, 2)
                ' The case 3 line passes through the case 3 dead point.
                MyB = -MyColumnPointsDead(0, 2) + MyColumnPointsDead(2, 2) * MyM

                For MyIndex = 1 To MyColumnCapacity.iUpperBound
                    If MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) > 0 Then
                        MySlope = (MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0)) / _
                                  (MyColumnCapacity.dblInterDiaPoints(MyIndex, 1) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1))
                        MyIntercept = MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1) * MySlope
                        MyPhi = (MyB - MyIntercept) / (MySlope - MyM)
                        If MyIndex < MyColumnCapacity.iUpperBound Then
                            MyPn = Math.Floor((MyM * MyPhi + MyB) * 1000) / 1000
                        Else
                            MyPn = MyColumnCapacity.dblInterDiaPoints(MyIndex, 0)
                        End If

                        If MyPn >= MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0) And _
                         MyPn <= MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) And _
                         MyPhi >= Math.Min(MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1), MyColumnCapacity.dblInterDiaPoints(MyIndex, 1)) And _
                         MyPhi <= Math.Max(MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1), MyColumnCapacity.dblInterDiaPoints(MyIndex, 1)) Then
                            Exit For
                        End If
                        MyPhi = 0
                        MyPn = 0
                    End If
                Next
                MyReport &= "Case 3 - Inv." & vbTab & MyPn.ToString("0.0") & vbTab & vbTab & MyPhi.ToString("0.0") & vbNewLine
                If MyCulvOptions.bIsRatingMethodLRFR = True Then
                    InventoryRF = Math.Min(InventoryRF, (Math.Max(0.85, (MyLoadFactors.dblLRFR_ConditionFactor * _
                                    MyLoadFactors.dblLRFR_SystemFactor)) * MyPhi + MyColumnPointsDead(2, 2)) / _
                                    -MyColumnPointsInv(2, 2))
                Else
                    ' Case 3 can lower the mid-height inventory factor further.
                    InventoryRF = Math.Min(InventoryRF, (MyPhi + MyColumnPointsDead(2, 2)) / -MyColumnPointsInv(2, 2))
                End If

                'Determine the intersection of the resistance line and the factored load line for operating PM interaction diagram
                MyM = MyColumnPointsOpr(0, 2) / MyColumnPointsOpr(2, 2)
                MyB = -MyColumnPointsDead(0, 2) + MyColumnPointsDead(2, 2) * MyM

                For MyIndex = 1 To MyColumnCapacity.iUpperBound
                    If MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) > 0 Then
                        MySlope = (MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0)) / _
                                  (MyColumnCapacity.dblInterDiaPoints(MyIndex, 1) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1))
                        MyIntercept = MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0) - MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1) * MySlope
                        MyPhi = (MyB - MyIntercept) / (MySlope - MyM)
                        If MyIndex < MyColumnCapacity.iUpperBound Then
                            MyPn = Math.Floor((MyM * MyPhi + MyB) * 1000) / 1000
                        Else
                            MyPn = MyColumnCapacity.dblInterDiaPoints(MyIndex, 0)
                        End If

                        If MyPn >= MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 0) And _
                         MyPn <= MyColumnCapacity.dblInterDiaPoints(MyIndex, 0) And _
                         MyPhi >= Math.Min(MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1), MyColumnCapacity.dblInterDiaPoints(MyIndex, 1)) And _
                         MyPhi <= Math.Max(MyColumnCapacity.dblInterDiaPoints(MyIndex - 1, 1), MyColumnCapacity.dblInterDiaPoints(MyIndex, 1)) Then
                            Exit For
                        End If
                        MyPhi = 0
                        MyPn = 0
                    End If
                Next
                MyReport &= "Case 3 - Op." & vbTab & MyPn.ToString("0.0") & vbTab & vbTab & MyPhi.ToString("0.0") & vbNewLine & vbNewLine
                If MyCulvOptions.bIsRatingMethodLRFR = True Then
                    OperatingRF = Math.Min(OperatingRF, (Math.Max(0.85, (MyLoadFactors.dblLRFR_ConditionFactor * _
                                   MyLoadFactors.dblLRFR_SystemFactor)) * MyPhi + MyColumnPointsDead(2, 2)) / _
                                   -MyColumnPointsOpr(2, 2))
                Else
                    ' Case 3 can lower the mid-height operating factor further.
                    OperatingRF = Math.Min(OperatingRF, (MyPhi + MyColumnPointsDead(2, 2)) / -MyColumnPointsOpr(2, 2))
                End If
            Else
                MyReport &= "Case 3 - Inv." & vbTab & "NA" & vbTab & vbTab & "NA" & vbNewLine
                MyReport &= "Case 3 - Op." & vbTab & "NA" & vbTab & vbTab & "NA" & vbNewLine & vbNewLine
            End If
        End If

        MyReport &= "---> Rating Factors" & vbNewLine
        If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
            MyReport &= MyVehicle.strVehicleType & " Factor = " & OperatingRF.ToString("0.00") & vbNewLine & vbNewLine
        Else
            MyReport &= "Inventory = " & InventoryRF.ToString("0.00") & vbNewLine
            MyReport &= "Operating = " & OperatingRF.ToString("0.00") & vbNewLine & vbNewLine
        End If

        MyVehicle.dblExtWallRating(2, 0) = InventoryRF
        MyVehicle.dblExtWallRating(2, 1) = OperatingRF
        If InventoryRF < MyRating.dblInvRF Then
            MyRating.dblInvRF = InventoryRF
            MyRating.strInvLocation = "Exterior Wall - Flexural/Axial Interaction at Mid-Height of Wall"
        End If
        If OperatingRF < MyRating.dblOpRF Then
            MyRating.dblOpRF = OperatingRF
            MyRating.strOpLocation = "Exterior Wall - Flexural/Axial Interaction at Mid-Height of Wall"
        End If


        '-----------------------
        '--- Shear Capacity ---
        '-----------------------
        If MyCulvOptions.bIsShearCapacityExcluded = False Then
            'Near top of wall
            MyReport &= "*** Exterior Wall - Rating for Shear Capacity of Near Top of Wall ***" & vbNewLine & vbNewLine

            'Calculate de and dv for wall
            MyD = MyGeometry.dblExtWallThick - MyConcreteCover.dblEdgeClTypical - _
                           Math.Max(RatingBarDiameter(MyTopCornerReinf.strBar1), RatingBarDiameter(MyTopCornerReinf.strBar2)) / 2
            ' Tension area for shear comes from the top corner bars, per 12 in strip.
            MyAsCorner = (RatingBarArea(MyTopCornerReinf.strBar1) + RatingBarArea(MyTopCornerReinf.strBar2)) * 12 / MyTopCornerReinf.dblSpa
            ' dv is the largest of d - a/2, 0.9d and 0.72h, where a = As*fy/(0.85*f'c*12) for a 12
            ' in strip. Example: As 0.62, fy 60, f'c 4, d 7.69, h 10 give a = 0.912, d - a/2 =
            ' 7.23, 0.9d = 6.92 and 0.72h = 7.20. So dv = 7.23 in.
            MyDv = Math.Max(MyD - ((MyAsCorner * MyMaterials.dblReinfYieldStr / _
                                                (0.85 * MyMaterials.dblConcCompStr * 12)) / 2), _
                                         Math.Max(0.9 * MyD, 0.72 * MyGeometry.dblExtWallThick))

            'Determine critical section for shear
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                ' The fourth argument of FindCritPt is dv under LRFR and d under LFR. The flexure
                ' checks pass 0 in this position.
                MyLocation = CType(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, _
                                               MyStructAnalysis, dblSlabThick, MyDv, _
                                               "Ext Wall - Top - Shear"), Double)
            Else
                ' Under LFR, d is passed instead of dv, so the position of the critical section
                ' depends on the rating method.
                MyLocation = CType(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, _
                                               MyStructAnalysis, dblSlabThick, MyD, _
                                               "Ext Wall - Top - Shear"), Double)
            End If

            'Interpolate forces at the critical section
            MyServiceDC(2) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 2), _
                MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 2))
            MyServiceDW(2) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 2), _
                MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 2))
            MyServiceEV(2) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 2), _
                MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 2))
            MyServiceEH(2) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 2), _
                MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 2))
            MyServiceLS(2) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 2), _
                MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 2))
            MySecForcesLLIM_Final(2, 0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 2, 0), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 2, 0))
            MySecForcesLLIM_Final(2, 1) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 2, 1), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 2, 1))
            ' Shear values (index 1) are read only here and in the bottom shear check.
            MyServiceDC(1) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 1), _
                MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 1))
            MyServiceDW(1) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 1), _
                MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 1))
            MyServiceEV(1) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 1), _
                MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 1))
            MyServiceEH(1) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 1), _
                MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 1))
            MyServiceLS(1) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 1), _
                MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 1))
            ' Both live shear results are read. The top check uses result 0 and the bottom check
            ' uses result 1.
            MySecForcesLLIM_Final(1, 0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 1, 0), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 1, 0))
            MySecForcesLLIM_Final(1, 1) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 1, 1), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 1, 1))
            ' The axial values feed Pu, which is built only under LRFR.
            MyServiceDC(0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 0), _
                MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 0))
            MyServiceDW(0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 0), _
                MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 0))
            MyServiceEV(0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 0), _
                MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 0))
            MyServiceEH(0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 0), _
                MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 0))
            MyServiceLS(0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 0), _
                MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 0))
            MySecForcesLLIM_Final(0, 0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 0, 0), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 0, 0))
            MySecForcesLLIM_Final(0, 1) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 0, 1), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 0, 1))

            'Determine factored forces for this wall condition at CASE 1 --> Use controlling load cases and location
            If MyServiceDC(2) > 0 Then
                ' Moment for the top shear check: positive moment takes the maximum factor, and
                ' only positive LS and live moment (result 1) are kept.
                MyFactoredDC(2) = dblI_DC_Max * MyServiceDC(2)
            Else
                ' Zero or negative moment takes the minimum factor.
                MyFactoredDC(2) = dblI_DC_Min * MyServiceDC(2)
            End If
            If MyServiceDW(2) > 0 Then
                MyFactoredDW(2) = dblI_DW_Max * MyServiceDW(2)
            Else
                MyFactoredDW(2) = dblI_DW_Min * MyServiceDW(2)
            End If
            If MyServiceEV(2) > 0 Then
                MyFactoredEV(2) = dblI_EV_Max * MyServiceEV(2)
            Else
                MyFactoredEV(2) = dblI_EV_Min * MyServiceEV(2)
            End If
            If MyServiceEH(2) > 0 Then
                MyFactoredEH(2) = dblI_EH_Max * MyServiceEH(2)
            Else
                MyFactoredEH(2) = dblI_EH_Min * MyServiceEH(2)
            End If
            If MyServiceLS(2) > 0 Then
                MyFactoredLS(2) = dblGammaLL_IM_Inv * MyServiceLS(2)
            Else
                MyFactoredLS(2) = 0
            End If
            If MySecForcesLLIM_Final(2, 1) > 0 Then
                MyFactoredLL_IM(2, 1) = dblGammaLL_IM_Inv * MySecForcesLLIM_Final(2, 1)
            Else
                MyFactoredLL_IM(2, 1) = 0
            End If

            ' Mu sums the factored moments with their signs. Example: DC 100 and live 40 with
            ' nothing else give 140 in-kip.
            MyMomentUlt = MyFactoredDC(2) + MyFactoredDW(2) + MyFactoredEV(2) + MyFactoredEH(2) + MyFactoredLS(2) + MyFactoredLL_IM(2, 1)

            If MyServiceDC(1) < 0 Then
                ' Near the top, negative shear governs. Negative values take the maximum factor,
                ' and LS and live shear (live result 0) are kept only when negative.
                MyFactoredDC(1) = dblI_DC_Max * MyServiceDC(1)
            Else
                ' Zero or positive shear takes the minimum factor near the top.
                MyFactoredDC(1) = dblI_DC_Min * MyServiceDC(1)
            End If
            If MyServiceDW(1) < 0 Then
                MyFactoredDW(1) = dblI_DW_Max * MyServiceDW(1)
            Else
                MyFactoredDW(1) = dblI_DW_Min * MyServiceDW(1)
            End If
            If MyServiceEV(1) < 0 Then
                MyFactoredEV(1) = dblI_EV_Max * MyServiceEV(1)
            Else
                MyFactoredEV(1) = dblI_EV_Min * MyServiceEV(1)
            End If
            If MyServiceEH(1) < 0 Then
                MyFactoredEH(1) = dblI_EH_Max * MyServiceEH(1)
            Else
                MyFactoredEH(1) = dblI_EH_Min * MyServiceEH(1)
            End If
            ' A positive LS shear is dropped entirely.
            If MyServiceLS(1) < 0 Then
                MyFactoredLS(1) = dblGammaLL_IM_Inv * MyServiceLS(1)
            Else
                MyFactoredLS(1) = 0
            End If
            If MySecForcesLLIM_Final(1, 0) < 0 Then
                MyFactoredLL_IM(1, 0) = dblGammaLL_IM_Inv * MySecForcesLLIM_Final(1, 0)
            Else
                MyFactoredLL_IM(1, 0) = 0
            End If

            ' Vu keeps its sign here; GetShearCapacity receives its absolute value.
            MyShearU = MyFactoredDC(1) + MyFactoredDW(1) + MyFactoredEV(1) + MyFactoredEH(1) + MyFactoredLS(1) + MyFactoredLL_IM(1, 0)

            ' The axial force for shear is built only under LRFR. Under LFR, MyNormalU is never
            ' assigned in this method and reaches GetShearCapacity as 0.
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                If MyServiceDC(0) > 0 Then
                    ' Tensile axial takes the maximum factor for Pu, and compressive axial takes
                    ' the minimum. Example: a DC axial of -20 kip with 0.90 gives -18 kip.
                    MyFactoredDC(0) = dblI_DC_Max * MyServiceDC(0)
                Else
                    MyFactoredDC(0) = dblI_DC_Min * MyServiceDC(0)
                End If
                If MyServiceDW(0) > 0 Then
                    MyFactoredDW(0) = dblI_DW_Max * MyServiceDW(0)
                Else
                    MyFactoredDW(0) = dblI_DW_Min * MyServiceDW(0)
                End If
                If MyServiceEV(0) > 0 Then
                    MyFactoredEV(0) = dblI_EV_Max * MyServiceEV(0)
                Else
                    MyFactoredEV(0) = dblI_EV_Min * MyServiceEV(0)
                End If
                If MyServiceEH(0) > 0 Then
                    ' Tensile EH axial takes the maximum EH factor.
                    MyFactoredEH(0) = dblI_EH_Max * MyServiceEH(0)
                Else
                    ' Dividing by 0.5 undoes the halving applied when the LRFR factors were
                    ' picked. The axial force for shear therefore uses the full minimum EH factor.
                    ' This block runs only under LRFR, which is the only case where the halving
                    ' was applied.
                    MyFactoredEH(0) = dblI_EH_Min / 0.5 * MyServiceEH(0)
                End If
                If MyServiceLS(0) > 0 Then
                    MyFactoredLS(0) = dblGammaLL_IM_Inv * MyServiceLS(0)
                Else
                    ' Both branches apply the same factor. LS and live-load axial therefore always
                    ' count at the inventory factor, whatever their sign.
                    MyFactoredLS(0) = dblGammaLL_IM_Inv * MyServiceLS(0)
                End If
                If MySecForcesLLIM_Final(0, 1) > 0 Then
                    MyFactoredLL_IM(0, 1) = dblGammaLL_IM_Inv * MySecForcesLLIM_Final(0, 1)
                Else
                    MyFactoredLL_IM(0, 1) = dblGammaLL_IM_Inv * MySecForcesLLIM_Final(0, 1)
                End If

                ' Pu sums all the factored axial terms with their signs as tabulated, negative for
                ' compression.
                MyNormalU = MyFactoredDC(0) + MyFactoredDW(0) + MyFactoredEV(0) + MyFactoredEH(0) + MyFactoredLS(0) + MyFactoredLL_IM(0, 1)
            End If

            'Add text to report
            MyReport &= "---> Critical section is at " & MyLocation.ToString("0.000") & " point." & vbNewLine & vbNewLine

            'Get wall shear capacity and rating
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                ' LRFR reports all three force columns, including DW.
                MyReport &= "---> Service-level component forces @ critical section" & vbNewLine
                MyReport &= vbTab & vbTab & "Moment (in-kip)" & vbTab & "Shear (kip)" & vbTab & "Axial Force (kip)" & vbNewLine
                MyReport &= "DC" & vbTab & vbTab & MyServiceDC(2).ToString("0.0") & _
                    vbTab & vbTab & MyServiceDC(1).ToString("0.00") & _
                    vbTab & vbTab & MyServiceDC(0).ToString("0.00") & vbNewLine
                MyReport &= "DW" & vbTab & vbTab & MyServiceDW(2).ToString("0.0") & _
                    vbTab & vbTab & MyServiceDW(1).ToString("0.00") & _
                    vbTab & vbTab & MyServiceDW(0).ToString("0.00") & vbNewLine
                MyReport &= "EV" & vbTab & vbTab & MyServiceEV(2).ToString("0.0") & _
                    vbTab & vbTab & MyServiceEV(1).ToString("0.00") & _
                    vbTab & vbTab & MyServiceEV(0).ToString("0.00") & vbNewLine
                MyReport &= "EH" & vbTab & vbTab & MyServiceEH(2).ToString("0.0") & _
                    vbTab & vbTab & MyServiceEH(1).ToString("0.00") & _
                    vbTab & vbTab & MyServiceEH(0).ToString("0.00") & vbNewLine
                MyReport &= "LS" & vbTab & vbTab & MyServiceLS(2).ToString("0.0") & _
                    vbTab & vbTab & MyServiceLS(1).ToString("0.00") & _
                    vbTab & vbTab & MyServiceLS(0).ToString("0.00") & vbNewLine
                ' The live row pairs result 1's moment, result 0's shear and result 1's axial,
                ' matching the values that went into Mu, Vu and Pu.
                MyReport &= "LL+IM" & vbTab & vbTab & MySecForcesLLIM_Final(2, 1).ToString("0.0") & _
                    vbTab & vbTab & MySecForcesLLIM_Final(1, 0).ToString("0.00") & _
                    vbTab & vbTab & MySecForcesLLIM_Final(0, 1).ToString("0.00") & vbNewLine & vbNewLine
                MyReport &= "---> Factored forces @ critical section for shear capacity calculations" & vbNewLine
                ' Vu is printed with its sign, which is negative near the top. Example: DC -6 x
                ' 1.25 and live -3 x 1.75 give -12.75 kip.
                MyReport &= "Vu = " & MyShearU.ToString("0.00") & " kip, Mu = " & MyMomentUlt.ToString("0.0") & _
                    " in-kip, Pu = " & MyNormalU.ToString("0.00") & " kip" & vbNewLine
            Else
                ' LFR prints no DW row and no axial column.
                MyReport &= "---> Service-level component forces @ critical section" & vbNewLine
                MyReport &= vbTab & vbTab & "Moment (in-kip)" & vbTab & "Shear (kip)" & vbNewLine
                MyReport &= "DC" & vbTab & vbTab & MyServiceDC(2).ToString("0.0") & _
                    vbTab & vbTab & MyServiceDC(1).ToString("0.00") & vbNewLine
                MyReport &= "EV" & vbTab & vbTab & MyServiceEV(2).ToString("0.0") & _
                    vbTab & vbTab & MyServiceEV(1).ToString("0.00") & vbNewLine
                MyReport &= "EH" & vbTab & vbTab & MyServiceEH(2).ToString("0.0") & _
                    vbTab & vbTab & MyServiceEH(1).ToString("0.00") & vbNewLine
                MyReport &= "LS" & vbTab & vbTab & MyServiceLS(2).ToString("0.0") & _
                    vbTab & vbTab & MyServiceLS(1).ToString("0.00") & vbNewLine
                MyReport &= "LL+IM" & vbTab & vbTab & MySecForcesLLIM_Final(2, 1).ToString("0.0") & _
                    vbTab & vbTab & MySecForcesLLIM_Final(1, 0).ToString("0.00") & vbNewLine & vbNewLine
                MyReport &= "---> Factored forces @ critical section for shear capacity calculations" & vbNewLine
                MyReport &= "Vu = " & MyShearU.ToString("0.00") & " kip, Mu = " & MyMomentUlt.ToString("0.0") & " in-kip" & vbNewLine
            End If

            'Get shear capacity
            MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, _
                                                              MyMaterials, MyCulvOptions, _
                                                              MyAsCorner, 12, MyD, MyDv, _
                                                              MyNormalU, Math.Abs(MyShearU), MyMomentUlt, _
                                                              "Wall")

            ' The capacity routine's own text is appended ahead of the controlling value.
            MyReport &= MyShearCapacity.strReport
            ' dblShearCap is the value used by both rating formulas below.
            MyReport &= "---> Controlling shear capacity" & vbNewLine
            MyReport &= "PhiVn = " & MyShearCapacity.dblShearCap.ToString("0.00") & " kip" & vbNewLine & vbNewLine

            'Calculate rating factor
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                ' The numerator adds the negative factored dead shears, and the denominator
                ' negates the negative live shears, so both come out positive. Example: PhiVn 20,
                ' dead -8, live -4. LFR gives (20 - 8)/4 = 3.00; LRFR with the 0.85 floor gives
                ' (17 - 8)/4 = 2.25.
                InventoryRF = (Math.Max(0.85, (MyLoadFactors.dblLRFR_ConditionFactor * _
                            MyLoadFactors.dblLRFR_SystemFactor)) * MyShearCapacity.dblShearCap + _
                            MyFactoredDC(1) + MyFactoredDW(1) + MyFactoredEH(1) + MyFactoredEV(1)) / _
                            (-MyFactoredLL_IM(1, 0) + -MyFactoredLS(1))
                ' The operating factor scales both negative live shears by the gamma ratio before
                ' negating them.
                OperatingRF = (Math.Max(0.85, (MyLoadFactors.dblLRFR_ConditionFactor * _
                              MyLoadFactors.dblLRFR_SystemFactor)) * MyShearCapacity.dblShearCap + _
                              MyFactoredDC(1) + MyFactoredDW(1) + MyFactoredEH(1) + MyFactoredEV(1)) / _
                              (-MyFactoredLL_IM(1, 0) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv + _
                              -MyFactoredLS(1) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv)
            Else
                ' LFR leaves out DW and the 0.85 floor, as in the P-M ratings.
                InventoryRF = (MyShearCapacity.dblShearCap + MyFactoredDC(1) + MyFactoredEH(1) + MyFactoredEV(1)) / _
                              (-MyFactoredLL_IM(1, 0) + -MyFactoredLS(1))
                ' Example: PhiVn 20, dead -8, live -4 and a ratio of 0.771 give 12/3.09 = 3.89.
                OperatingRF = (MyShearCapacity.dblShearCap + MyFactoredDC(1) + MyFactoredEH(1) + MyFactoredEV(1)) / _
                              (-MyFactoredLL_IM(1, 0) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv + _
                              -MyFactoredLS(1) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv)
            End If

            'Report the rating factors
            MyReport &= "---> Rating factors" & vbNewLine
            If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                MyReport &= MyVehicle.strVehicleType & " Factor = " & OperatingRF.ToString("0.00") & vbNewLine & vbNewLine
            Else
                MyReport &= "Inventory = " & InventoryRF.ToString("0.00") & vbNewLine
                MyReport &= "Operating = " & OperatingRF.ToString("0.00") & vbNewLine & vbNewLine
            End If

            MyVehicle.dblExtWallRating(3, 0) = InventoryRF
            MyVehicle.dblExtWallRating(3, 1) = OperatingRF
            If InventoryRF < MyRating.dblInvRF Then
                MyRating.dblInvRF = InventoryRF
                MyRating.strInvLocation = "Exterior Wall - Shear near Top of Wall"
            End If
            If OperatingRF < MyRating.dblOpRF Then
                MyRating.dblOpRF = OperatingRF
                MyRating.strOpLocation = "Exterior Wall - Shear near Top of Wall"
            End If
        End If

        ' This tests the same option as the top shear block, so either both shear checks run or
        ' neither does.
        If MyCulvOptions.bIsShearCapacityExcluded = False Then
            'Near bottom of wall
            MyReport &= "*** Exterior Wall - Rating for Shear Capacity of Near Bottom of Wall ***" & vbNewLine & vbNewLine

            'Calculate de and dv for wall
            If MyCulvOptions.bIsWallHinged = False Then
                ' With a hinge, the bottom corner bars are not used; d and As come from the
                ' mid-height bars instead.
                MyD = MyGeometry.dblExtWallThick - MyConcreteCover.dblEdgeClTypical - _
                               Math.Max(RatingBarDiameter(MyBtmCornerReinf.strBar1), RatingBarDiameter(MyBtmCornerReinf.strBar2)) / 2
                ' With a fixed bottom, d and As come from the bottom corner bars.
                MyAsCorner = (RatingBarArea(MyBtmCornerReinf.strBar1) + RatingBarArea(MyBtmCornerReinf.strBar2)) * 12 / MyBtmCornerReinf.dblSpa
            Else
                ' With a hinged bottom, the mid-height bars supply d and As.
                MyD = MyGeometry.dblExtWallThick - MyConcreteCover.dblEdgeClTypical - _
                               Math.Max(RatingBarDiameter(MyMidHeightReinf.strBar1), RatingBarDiameter(MyMidHeightReinf.strBar2)) / 2
                MyAsCorner = (RatingBarArea(MyMidHeightReinf.strBar1) + RatingBarArea(MyMidHeightReinf.strBar2)) * 12 / MyMidHeightReinf.dblSpa
            End If

            ' Applies the same dv rule as near the top, using the bars chosen above.
            MyDv = Math.Max(MyD - ((MyAsCorner * MyMaterials.dblReinfYieldStr / _
                                        (0.85 * MyMaterials.dblConcCompStr * 12)) / 2), _
                                     Math.Max(0.9 * MyD, 0.72 * MyGeometry.dblExtWallThick))

            'Determine critical section for shear
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                ' As near the top, LRFR passes dv and LFR passes d, this time with the floor
                ' thickness.
                MyLocation = CType(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, _
                                                   dblFloorThick, MyDv, "Ext Wall - Btm - Shear"), Double)
            Else
                MyLocation = CType(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, _
                                                   dblFloorThick, MyD, "Ext Wall - Btm - Shear"), Double)
            End If

            'Interpolate forces at the critical section
            MyServiceDC(2) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 2), _
                MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 2))
            MyServiceDW(2) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 2), _
                MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 2))
            MyServiceEV(2) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 2), _
                MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 2))
            MyServiceEH(2) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 2), _
                MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 2))
            MyServiceLS(2) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 2), _
                MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 2))
            MySecForcesLLIM_Final(2, 0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 2, 0), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 2, 0))
            MySecForcesLLIM_Final(2, 1) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 2, 1), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 2, 1))
            ' Shear values at the bottom critical section.
            MyServiceDC(1) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 1), _
                MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 1))
            MyServiceDW(1) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 1), _
                MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 1))
            MyServiceEV(1) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 1), _
                MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 1))
            MyServiceEH(1) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 1), _
                MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 1))
            MyServiceLS(1) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 1), _
                MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 1))
            MySecForcesLLIM_Final(1, 0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 1, 0), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 1, 0))
            ' Live shear result 1 is the one used by the bottom check.
            MySecForcesLLIM_Final(1, 1) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 1, 1), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 1, 1))
            MyServiceDC(0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 0), _
                MySectionForces.dblSecForcesDC(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 0))
            MyServiceDW(0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 0), _
                MySectionForces.dblSecForcesDW(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 0))
            MyServiceEV(0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 0), _
                MySectionForces.dblSecForcesEV(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 0))
            MyServiceEH(0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 0), _
                MySectionForces.dblSecForcesEH(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 0))
            MyServiceLS(0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 0), _
                MySectionForces.dblSecForcesLS(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 0))
            MySecForcesLLIM_Final(0, 0) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 0, 0), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 0, 0))
            MySecForcesLLIM_Final(0, 1) = MyStdFun.Interpolate(MyLocation, (Math.Floor(MyLocation * 10) / 10), (Math.Ceiling(MyLocation * 10) / 10), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Floor(MyLocation * 10)), 0, 1), _
                MySecForcesLLIM(MyGeometry.iNoOfCells, CInt(Math.Ceiling(MyLocation * 10)), 0, 1))

            'Determine factored forces for this wall condition at CASE 1 --> Use controlling load cases and location
            If MyCulvOptions.bIsWallHinged = False Then
                ' With a fixed bottom, the moment factors follow positive moment and live result
                ' 1. With a hinge, they follow negative moment and live result 0.
                If MyServiceDC(2) > 0 Then
                    ' Example: a DC moment of 50 in-kip with 1.25 gives 62.5.
                    MyFactoredDC(2) = dblI_DC_Max * MyServiceDC(2)
                Else
                    MyFactoredDC(2) = dblI_DC_Min * MyServiceDC(2)
                End If
                If MyServiceDW(2) > 0 Then
                    MyFactoredDW(2) = dblI_DW_Max * MyServiceDW(2)
                Else
                    MyFactoredDW(2) = dblI_DW_Min * MyServiceDW(2)
                End If
                If MyServiceEV(2) > 0 Then
                    MyFactoredEV(2) = dblI_EV_Max * MyServiceEV(2)
                Else
                    MyFactoredEV(2) = dblI_EV_Min * MyServiceEV(2)
                End If
                If MyServiceEH(2) > 0 Then
                    MyFactoredEH(2) = dblI_EH_Max * MyServiceEH(2)
                Else
                    MyFactoredEH(2) = dblI_EH_Min * MyServiceEH(2)
                End If
                If MyServiceLS(2) > 0 Then
                    MyFactoredLS(2) = dblGammaLL_IM_Inv * MyServiceLS(2)
                Else
                    MyFactoredLS(2) = 0
                End If
                If MySecForcesLLIM_Final(2, 1) > 0 Then
                    MyFactoredLL_IM(2, 1) = dblGammaLL_IM_Inv * MySecForcesLLIM_Final(2, 1)
                Else
                    MyFactoredLL_IM(2, 1) = 0
                End If

                ' Mu for a fixed bottom uses result 1's live moment.
                MyMomentUlt = MyFactoredDC(2) + MyFactoredDW(2) + MyFactoredEV(2) + MyFactoredEH(2) + MyFactoredLS(2) + MyFactoredLL_IM(2, 1)
            Else
                ' With a hinge, negative moment takes the maximum factor.
                If MyServiceDC(2) < 0 Then
                    MyFactoredDC(2) = dblI_DC_Max * MyServiceDC(2)
                Else
                    MyFactoredDC(2) = dblI_DC_Min * MyServiceDC(2)
                End If
                If MyServiceDW(2) < 0 Then
                    MyFactoredDW(2) = dblI_DW_Max * MyServiceDW(2)
                Else
                    MyFactoredDW(2) = dblI_DW_Min * MyServiceDW(2)
                End If
                If MyServiceEV(2) < 0 Then
                    MyFactoredEV(2) = dblI_EV_Max * MyServiceEV(2)
                Else
                    MyFactoredEV(2) = dblI_EV_Min * MyServiceEV(2)
                End If
                If MyServiceEH(2) < 0 Then
                    MyFactoredEH(2) = dblI_EH_Max * MyServiceEH(2)
                Else
                    MyFactoredEH(2) = dblI_EH_Min * MyServiceEH(2)
                End If
                If MyServiceLS(2) < 0 Then
                    MyFactoredLS(2) = dblGammaLL_IM_Inv * MyServiceLS(2)
                Else
                    MyFactoredLS(2) = 0
                End If
                ' With a hinge, only a negative result 0 live moment counts.
                If MySecForcesLLIM_Final(2, 0) < 0 Then
                    MyFactoredLL_IM(2, 0) = dblGammaLL_IM_Inv * MySecForcesLLIM_Final(2, 0)
                Else
                    MyFactoredLL_IM(2, 0) = 0
                End If

                ' Mu for a hinged bottom adds zero or negative live and LS terms to dead terms
                ' factored by the negative-moment rule.
                MyMomentUlt = MyFactoredDC(2) + MyFactoredDW(2) + MyFactoredEV(2) + MyFactoredEH(2) + MyFactoredLS(2) + MyFactoredLL_IM(2, 0)
            End If

            ' Near the bottom, positive shear governs. Positive values take the maximum factor,
            ' and LS and live shear (live result 1) are kept only when positive.
            If MyServiceDC(1) > 0 Then
                ' Example: a DC shear of +6 with 1.25 gives +7.5.
                MyFactoredDC(1) = dblI_DC_Max * MyServiceDC(1)
            Else
                ' A negative shear takes the minimum factor.
                MyFactoredDC(1) = dblI_DC_Min * MyServiceDC(1)
            End If
            If MyServiceDW(1) > 0 Then
                MyFactoredDW(1) = dblI_DW_Max * MyServiceDW(1)
            Else
                MyFactoredDW(1) = dblI_DW_Min * MyServiceDW(1)
            End If
            If MyServiceEV(1) > 0 Then
                MyFactoredEV(1) = dblI_EV_Max * MyServiceEV(1)
            Else
                MyFactoredEV(1) = dblI_EV_Min * MyServiceEV(1)
            End If
            If MyServiceEH(1) > 0 Then
                MyFactoredEH(1) = dblI_EH_Max * MyServiceEH(1)
            Else
                MyFactoredEH(1) = dblI_EH_Min * MyServiceEH(1)
            End If
            ' A negative LS shear is dropped.
            If MyServiceLS(1) > 0 Then
                MyFactoredLS(1) = dblGammaLL_IM_Inv * MyServiceLS(1)
            Else
                MyFactoredLS(1) = 0
            End If
            If MySecForcesLLIM_Final(1, 1) > 0 Then
                MyFactoredLL_IM(1, 1) = dblGammaLL_IM_Inv * MySecForcesLLIM_Final(1, 1)
            Else
                MyFactoredLL_IM(1, 1) = 0
            End If

            ' Vu here takes its live-load shear from result 1.
            MyShearU = MyFactoredDC(1) + MyFactoredDW(1) + MyFactoredEV(1) + MyFactoredEH(1) + MyFactoredLS(1) + MyFactoredLL_IM(1, 1)

            ' Pu is built exactly as near the top, from this section's axial values.
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                If MyServiceDC(0) > 0 Then
                    MyFactoredDC(0) = dblI_DC_Max * MyServiceDC(0)
                Else
                    MyFactoredDC(0) = dblI_DC_Min * MyServiceDC(0)
                End If
                If MyServiceDW(0) > 0 Then
                    MyFactoredDW(0) = dblI_DW_Max * MyServiceDW(0)
                Else
                    MyFactoredDW(0) = dblI_DW_Min * MyServiceDW(0)
                End If
                If MyServiceEV(0) > 0 Then
                    MyFactoredEV(0) = dblI_EV_Max * MyServiceEV(0)
                Else
                    MyFactoredEV(0) = dblI_EV_Min * MyServiceEV(0)
                End If
                If MyServiceEH(0) > 0 Then
                    MyFactoredEH(0) = dblI_EH_Max * MyServiceEH(0)
                Else
                    ' As near the top, dividing by 0.5 restores the full minimum EH factor for the
                    ' axial force.
                    MyFactoredEH(0) = dblI_EH_Min / 0.5 * MyServiceEH(0)
                End If
                If MyServiceLS(0) > 0 Then
                    MyFactoredLS(0) = dblGammaLL_IM_Inv * MyServiceLS(0)
                Else
                    MyFactoredLS(0) = dblGammaLL_IM_Inv * MyServiceLS(0)
                End If
                If MySecForcesLLIM_Final(0, 1) > 0 Then
                    MyFactoredLL_IM(0, 1) = dblGammaLL_IM_Inv * MySecForcesLLIM_Final(0, 1)
                Else
                    MyFactoredLL_IM(0, 1) = dblGammaLL_IM_Inv * MySecForcesLLIM_Final(0, 1)
                End If

                ' Example: DC -20 x 0.90 = -18 and EH -4 at a full factor of 0.5 = -2 give Pu =
                ' -20 kip when nothing else acts.
                MyNormalU = MyFactoredDC(0) + MyFactoredDW(0) + MyFactoredEV(0) + MyFactoredEH(0) + MyFactoredLS(0) + MyFactoredLL_IM(0, 1)
            End If

            MyReport &= "---> Critical section is at " & MyLocation.ToString("0.000") & " point." & vbNewLine & vbNewLine

            'Get wall shear capacity and rating
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                MyReport &= "---> Service-level component forces @ critical section" & vbNewLine
                MyReport &= vbTab & vbTab & "Moment (in-kip)" & vbTab & "Shear (kip)" & vbTab & "Axial Force (kip)" & vbNewLine
                MyReport &= "DC" & vbTab & vbTab & MyServiceDC(2).ToString("0.0") & _
                    vbTab & vbTab & MyServiceDC(1).ToString("0.00") & _
                    vbTab & vbTab & MyServiceDC(0).ToString("0.00") & vbNewLine
                MyReport &= "DW" & vbTab & vbTab & MyServiceDW(2).ToString("0.0") & _
                    vbTab & vbTab & MyServiceDW(1).ToString("0.00") & _
                    vbTab & vbTab & MyServiceDW(0).ToString("0.00") & vbNewLine
                MyReport &= "EV" & vbTab & vbTab & MyServiceEV(2).ToString("0.0") & _
                    vbTab & vbTab & MyServiceEV(1).ToString("0.00") & _
                    vbTab & vbTab & MyServiceEV(0).ToString("0.00") & vbNewLine
                MyReport &= "EH" & vbTab & vbTab & MyServiceEH(2).ToString("0.0") & _
                    vbTab & vbTab & MyServiceEH(1).ToString("0.00") & _
                    vbTab & vbTab & MyServiceEH(0).ToString("0.00") & vbNewLine
                MyReport &= "LS" & vbTab & vbTab & MyServiceLS(2).ToString("0.0") & _
                    vbTab & vbTab & MyServiceLS(1).ToString("0.00") & _
                    vbTab & vbTab & MyServiceLS(0).ToString("0.00") & vbNewLine
                ' With a hinge, the live moment shown comes from result 0, matching the value used
                ' in Mu.
                If MyCulvOptions.bIsWallHinged = False Then
                    MyReport &= "LL+IM" & vbTab & vbTab & MySecForcesLLIM_Final(2, 1).ToString("0.0") & _
                        vbTab & vbTab & MySecForcesLLIM_Final(1, 1).ToString("0.00") & _
                        vbTab & vbTab & MySecForcesLLIM_Final(0, 1).ToString("0.00") & vbNewLine & vbNewLine
                Else
                    MyReport &= "LL+IM" & vbTab & vbTab & MySecForcesLLIM_Final(2, 0).ToString("0.0") & _
                        vbTab & vbTab & MySecForcesLLIM_Final(1, 1).ToString("0.00") & _
                        vbTab & vbTab & MySecForcesLLIM_Final(0, 1).ToString("0.00") & vbNewLine & vbNewLine
                End If
                MyReport &= "---> Factored forces @ critical section for shear capacity calculations" & vbNewLine
                ' Vu is printed with its sign, which is positive near the bottom.
                MyReport &= "Vu = " & MyShearU.ToString("0.00") & " kip, Mu = " & MyMomentUlt.ToString("0.0") & _
                    " in-kip, Pu = " & MyNormalU.ToString("0.00") & " kip" & vbNewLine
            Else
                MyReport &= "---> Service-level component forces @ critical section" & vbNewLine
                MyReport &= vbTab & vbTab & "Moment (in-kip)" & vbTab & "Shear (kip)" & vbNewLine
                MyReport &= "DC" & vbTab & vbTab & MyServiceDC(2).ToString("0.0") & _
                    vbTab & vbTab & MyServiceDC(1).ToString("0.00") & vbNewLine
                MyReport &= "EV" & vbTab & vbTab & MyServiceEV(2).ToString("0.0") & _
                    vbTab & vbTab & MyServiceEV(1).ToString("0.00") & vbNewLine
                MyReport &= "EH" & vbTab & vbTab & MyServiceEH(2).ToString("0.0") & _
                    vbTab & vbTab & MyServiceEH(1).ToString("0.00") & vbNewLine
                MyReport &= "LS" & vbTab & vbTab & MyServiceLS(2).ToString("0.0") & _
                    vbTab & vbTab & MyServiceLS(1).ToString("0.00") & vbNewLine
                ' The LFR table follows the same hinge rule for the live moment.
                If MyCulvOptions.bIsWallHinged = False Then
                    MyReport &= "LL+IM" & vbTab & vbTab & MySecForcesLLIM_Final(2, 1).ToString("0.0") & _
                           vbTab & vbTab & MySecForcesLLIM_Final(1, 1).ToString("0.00") & vbNewLine & vbNewLine
                Else
                    MyReport &= "LL+IM" & vbTab & vbTab & MySecForcesLLIM_Final(2, 0).ToString("0.0") & _
                           vbTab & vbTab & MySecForcesLLIM_Final(1, 1).ToString("0.00") & vbNewLine & vbNewLine
                End If

                MyReport &= "---> Factored forces @ critical section for shear capacity calculations" & vbNewLine
                MyReport &= "Vu = " & MyShearU.ToString("0.00") & " kip, Mu = " & MyMomentUlt.ToString("0.0") & " in-kip" & vbNewLine
            End If

            'Get shear capacity
            MyShearCapacity = ConcreteDesign.GetShearCapacity(MyGeometry, MyResistFactors, _
                                                              MyMaterials, MyCulvOptions, _
                                                              MyAsCorner, 12, MyD, MyDv, _
                                                              MyNormalU, Math.Abs(MyShearU), Math.Abs(MyMomentUlt), _
                                                              "Wall")

            ' Vu and Mu were passed as absolute values, so a negative Mu from a hinged bottom
            ' reaches the capacity routine as positive.
            MyReport &= MyShearCapacity.strReport
            MyReport &= "---> Controlling shear capacity" & vbNewLine
            MyReport &= "PhiVn = " & MyShearCapacity.dblShearCap.ToString("0.00") & " kip" & vbNewLine & vbNewLine

            'Calculate rating factor
            If MyCulvOptions.bIsRatingMethodLRFR = True Then
                ' Because the governing shear here is positive, dead shear is subtracted directly
                ' and the live shear is used as it stands.
                InventoryRF = (Math.Max(0.85, (MyLoadFactors.dblLRFR_ConditionFactor * _
                            MyLoadFactors.dblLRFR_SystemFactor)) * MyShearCapacity.dblShearCap - _
                            MyFactoredDC(1) - MyFactoredDW(1) - MyFactoredEH(1) - MyFactoredEV(1)) / _
                            (MyFactoredLL_IM(1, 1) + MyFactoredLS(1))
                ' The operating factor scales both live shears by the gamma ratio.
                OperatingRF = (Math.Max(0.85, (MyLoadFactors.dblLRFR_ConditionFactor * _
                              MyLoadFactors.dblLRFR_SystemFactor)) * MyShearCapacity.dblShearCap - _
                              MyFactoredDC(1) - MyFactoredDW(1) - MyFactoredEH(1) - MyFactoredEV(1)) / _
                              (MyFactoredLL_IM(1, 1) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv + _
                              MyFactoredLS(1) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv)
            Else
                ' Example: PhiVn 20, dead +8 and live +4 give (20 - 8)/4 = 3.00 under LFR.
                InventoryRF = (MyShearCapacity.dblShearCap - MyFactoredDC(1) - MyFactoredEH(1) - MyFactoredEV(1)) / _
                              (MyFactoredLL_IM(1, 1) + MyFactoredLS(1))
                OperatingRF = (MyShearCapacity.dblShearCap - MyFactoredDC(1) - MyFactoredEH(1) - MyFactoredEV(1)) / _
                              (MyFactoredLL_IM(1, 1) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv + _
                              MyFactoredLS(1) * dblGammaLL_IM_Opr / dblGammaLL_IM_Inv)
            End If

            'Report the rating factors
            MyReport &= "---> Rating factors" & vbNewLine
            If MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit" Then
                MyReport &= MyVehicle.strVehicleType & " Factor = " & OperatingRF.ToString("0.00") & vbNewLine & vbNewLine
            Else
                MyReport &= "Inventory = " & InventoryRF.ToString("0.00") & vbNewLine
                MyReport &= "Operating = " & OperatingRF.ToString("0.00") & vbNewLine & vbNewLine
            End If

            MyVehicle.dblExtWallRating(4, 0) = InventoryRF
            MyVehicle.dblExtWallRating(4, 1) = OperatingRF
            If InventoryRF < MyRating.dblInvRF Then
                MyRating.dblInvRF = InventoryRF
                MyRating.strInvLocation = "Exterior Wall - Shear near Bottom of Wall"
            End If
            If OperatingRF < MyRating.dblOpRF Then
                MyRating.dblOpRF = OperatingRF
                MyRating.strOpLocation = "Exterior Wall - Shear near Bottom of Wall"
            End If
        End If

        'Report results
        MyRating.strReport = MyReport

        ' The caller receives the governing inventory and operating factors, with their locations
        ' and the full report. The factors for each location are already stored in
        ' MyVehicle.dblExtWallRating.
        Return MyRating

    End Function

End Module
