''' <summary>
''' Runs the culvert computations for three kinds of job on one shared Classes object: automatic
''' member sizing over one or many fill depths (Main with PerformDesign), a check of user-given
''' reinforcement (RunDesignCheck), and load ratings along the LRFR and LFR paths (PerformLRFR,
''' PerformLFR). ConvertInput turns the foot and pound-per-cubic-foot inputs into the inch-based
''' working fields the later steps read. Every job reaches PerformStructAnalysis, which rebuilds
''' geometry, stiffness, member loads and section forces on MyCulv; the design, check and rating
''' steps then read those section forces and write reports back onto MyCulv and into the results
''' forms. The design, check and rating routines each clear the live-load flag of one family of
''' named vehicles for the run and put the saved flags back before they finish. Progress and status
''' text on the main form advance through fixed percentages as the steps run.
''' </summary>
Public Class ProgRoutine

    ''' <summary>
    ''' Gathers references to every section-force array of CulvSecForces into locals, then writes
    ''' the reinforcement design-aid table to Trace as one tab-separated row per entry. The
    ''' function's value is Nothing on every path.
    ''' </summary>
    Function Output(ByRef MyStructAnalysis As cls_StructAnalysis, ByVal CulvSecForces As cls_SectionForces)
        Dim iNoOfJoints As Integer

        Dim dblSecForcesDC(,,) As Double
        Dim dblSecForcesDW(,,) As Double
        Dim dblSecForcesEV(,,) As Double
        Dim dblSecForcesEH(,,) As Double
        Dim dblSecForcesWA(,,) As Double
        Dim dblSecForcesLS(,,) As Double
        Dim dblSecForcesStr(,,,) As Double
        Dim dblSecForcesSer1a(,,,) As Double
        Dim dblSecForcesStr1(,,,) As Double
        Dim dblSecForcesSer1(,,,) As Double
        Dim dblSecForcesStr2(,,,) As Double
        Dim dblSecForcesLLTruck(,,,) As Double
        Dim dblSecForcesLLIMCode(,,,) As Double

        Output = Nothing

        dblSecForcesDC = CulvSecForces.dblSecForcesDC
        dblSecForcesDW = CulvSecForces.dblSecForcesDW
        dblSecForcesEV = CulvSecForces.dblSecForcesEV
        dblSecForcesEH = CulvSecForces.dblSecForcesEH
        dblSecForcesWA = CulvSecForces.dblSecForcesWA
        dblSecForcesLS = CulvSecForces.dblSecForcesLS
        dblSecForcesStr = CulvSecForces.dblSecForcesStr
        dblSecForcesSer1a = CulvSecForces.dblSecForcesSer1a
        dblSecForcesStr1 = CulvSecForces.dblSecForcesStr1
        dblSecForcesSer1 = CulvSecForces.dblSecForcesSer1
        dblSecForcesStr2 = CulvSecForces.dblSecForcesStr2
        dblSecForcesLLTruck = CulvSecForces.dblSecForcesLLTruck
        dblSecForcesLLIMCode = CulvSecForces.dblSecForcesLLIMCode

        iNoOfJoints = MyStructAnalysis.iNoOfMembers

        ' Each row reads iSizeB, iSizeA, dblSpacing and dblArea at the same index, so the first
        ' three arrays must be at least as long as dblArea or the loop throws
        ' IndexOutOfRangeException.
        Dim DesignAids As New cls_ReinfSizeAndSpacingTable3

        ' UBound gives the last index, so an array of 20 areas prints rows 0 through 19; each row
        ' ends with vbCrLf because Trace.Write adds no line break of its own.
        For i = 0 To UBound(DesignAids.dblArea)
            Trace.Write(DesignAids.iSizeB(i) & vbTab & DesignAids.iSizeA(i) & vbTab & DesignAids.dblSpacing(i) & vbTab & DesignAids.dblArea(i) & vbCrLf)
        Next

        Return Nothing

    End Function

    ''' <summary>
    ''' Fills the working (program-unit) fields from their IO counterparts: lengths in feet become
    ''' inches, unit weights per cubic foot become per cubic inch, and three material constants are
    ''' derived. Main, PerformDesign and the analysis read these working fields, so this has to run
    ''' before a design or rating.
    ''' </summary>
    Sub ConvertInput(ByVal MyCulv As Classes)

        'Subroutine to convert units of input to program units

        '*** Copy LiveLoad "input" variables into "working" variables:
        Dim MyVehicle As New cls_Vehicle
        ' Each vehicle's working axle arrays are resized to the axle count before the IO values
        ' are copied in, so any extra entries left over from an earlier run are dropped.
        For Each MyVehicle In MyCulv.VehicleList
            ' For a 3-axle vehicle the weights array gets indices 0 to 2 and the spacing array 0
            ' to 1, one fewer because spacings sit between axles. A 1-axle vehicle gets an empty
            ' spacing array and its spacing loop does not run.
            ReDim Preserve MyVehicle.dblAxleWeights(MyVehicle.iNoOfAxles - 1)
            ReDim Preserve MyVehicle.dblAxleSpacing(MyVehicle.iNoOfAxles - 2)
            For i = 0 To MyVehicle.iNoOfAxles - 1
                ' Weights are copied as entered with no unit change, unlike the spacings below.
                MyVehicle.dblAxleWeights(i) = MyVehicle.dblAxleWeightsIO(i)
            Next i
            ' The total is summed from the working weights just copied, so it matches the IO
            ' weights; the rating summaries later use half of it to report a rating weight.
            MyVehicle.dblTotalWt = MyVehicle.dblAxleWeights.Sum()
            For i = 0 To MyVehicle.iNoOfAxles - 2
                ' An IO spacing of 14 ft becomes 168 in.
                MyVehicle.dblAxleSpacing(i) = MyVehicle.dblAxleSpacingIO(i) * 12.0#
            Next i
        Next

        '	Convert input (fts.) values to program (inches) values for distances

        MyCulv.Geometry.dblCellSpan = MyCulv.Geometry.dblCellSpanIO * 12.0#
        MyCulv.Geometry.dblCellHeight = MyCulv.Geometry.dblCellHeightIO * 12.0#
        MyCulv.Geometry.dblFillDepth = MyCulv.Geometry.dblFillDepthIO * 12.0#
        MyCulv.Geometry.dblWaterHead = MyCulv.Geometry.dblWaterHeadIO * 12.0#
        MyCulv.Geometry.dblBarrelLength = MyCulv.Geometry.dblBarrelLengthIO * 12.0#

        ' Main steps the fill depth from the minimum to the maximum by the increment, so all three
        ' must be in the same inch units as dblFillDepth; for example 2, 5 and 1 ft become 24, 60
        ' and 12 in.
        MyCulv.Geometry.dblMinFillHeight = MyCulv.Geometry.dblMinFillHeightIO * 12.0#
        MyCulv.Geometry.dblMaxFillHeight = MyCulv.Geometry.dblMaxFillHeightIO * 12.0#
        MyCulv.Geometry.dblIncFillHeight = MyCulv.Geometry.dblIncFillHeightIO * 12.0#

        '	Convert input (lbs per ft^3) density values to program (lbs per in^3) values

        MyCulv.Materials.dblConcWt = MyCulv.Materials.dblConcWtIO / 1728.0#
        ' A soil weight of 120 per cubic foot becomes 120 / 1728 = 0.0694 per cubic inch, since a
        ' cubic foot holds 12 x 12 x 12 = 1728 cubic inches.
        MyCulv.Materials.dblSoilWt = MyCulv.Materials.dblSoilWtIO / 1728.0#
        MyCulv.Materials.dblPvmtWt = MyCulv.Materials.dblPvmtWtIO / 1728.0#
        MyCulv.Materials.dblWaterWt = MyCulv.Materials.dblWaterWtIO / 1728.0#

        '	Convert input (ft) length values to program (in) values for User Surcharge Depth.

        MyCulv.Materials.dblUserSurchargeDepth = MyCulv.Materials.dblUserSurchargeDepthIO * 12.0#

        '	Convert input (fts.) values to program (inches) values for additional live load variables

        MyCulv.LiveLoad.dblMaxFillDepthIM = MyCulv.LiveLoad.dblMaxFillDepthIMIO * 12.0#
        ' Both live-load settings are lengths and follow the same feet-to-inches rule, so an IO
        ' value of 1 becomes 12.
        MyCulv.LiveLoad.dblAxleSpacingIncrement = MyCulv.LiveLoad.dblAxleSpacingIncrementIO * 12.0#

        'Calculate parameters that are dependent on design properties & materials:
        MyCulv.Materials.iModRatio = CInt(MyCulv.Materials.dblReinfModOfElasticity / (1820.0# * Math.Sqrt(MyCulv.Materials.dblConcCompStr)))
        ' Each whole unit of strength above 4.0 lowers the factor by 0.05, clamped to the range
        ' 0.65 to 0.85. Strength 5.0 gives 0.80, 6.5 gives floor(2.5) = 2 and so 0.75, 9.0 gives
        ' 0.60 raised to 0.65, and 3.0 gives floor(-1) = -1 and so 0.90 capped to 0.85.
        MyCulv.Materials.dblBeta1 = Math.Min(Math.Max(0.65, 0.85 - 0.05 * Math.Floor(MyCulv.Materials.dblConcCompStr - 4.0#)), 0.85)
        ' Uses the beta1 just computed, so the two lines must stay in this order. With strength 4,
        ' yield 60 and beta1 0.85: 0.85 x 0.85 x (4/60) x (87/147) = 0.7225 x 0.0667 x 0.592,
        ' about 0.0285.
        MyCulv.Materials.dblRhoBalanced = 0.85 * MyCulv.Materials.dblBeta1 * (MyCulv.Materials.dblConcCompStr / MyCulv.Materials.dblReinfYieldStr) _
        * (87.0# / (87.0# + MyCulv.Materials.dblReinfYieldStr))

        Exit Sub

    End Sub

    ''' <summary>
    ''' Runs automatic design for either a range of fill depths or the single fill depth already on
    ''' MyCulv, adding one long and one short report per depth and filling the results grid for the
    ''' culvert's cell count. It returns the MyCulv it was given.
    ''' </summary>
    Function Main(ByVal MyCulv As Classes) As Classes
        'This function controls the running of the program.

        Dim i As Integer

        'Loop through each height and perform the designs
        MyCulv.LongDesignReports = New Collection
        ' Both report collections are recreated here because PerformDesign adds each report under
        ' the key of its fill-depth counter, and Collection.Add throws ArgumentException on a key
        ' it already holds.
        MyCulv.ShortDesignReports = New Collection

        ' Results from any earlier run are cleared from the text box and from the three grid
        ' tables (single, twin, triple) before new rows are populated.
        frm_21_Results.txt_Results.Text = ""
        frm_21_Results.ResultsGridViewDataSets.Tables("RCB_Single_DataSet").Clear()
        frm_21_Results.ResultsGridViewDataSets.Tables("RCB_Double_DataSet").Clear()
        frm_21_Results.ResultsGridViewDataSets.Tables("RCB_Triple_DataSet").Clear()

        If MyCulv.CulvertOptions.bIsDesignForMultipleFillHeights Then

            ' The working fill depth is overwritten as the counter, so after the loop it holds the
            ' maximum, not the user's original fill depth.
            MyCulv.Geometry.dblFillDepth = MyCulv.Geometry.dblMinFillHeight

            ' The loop ends once the depth reaches the maximum, so it needs a positive increment.
            ' With minimum 24, maximum 50 and increment 12 (all inches) the loop designs 24, 36
            ' and 48 as counts 1 to 3, then the step after the loop designs 50 as count 4. If the
            ' minimum is at or above the maximum, the body is skipped and only the maximum is
            ' designed, as count 1.
            Do Until MyCulv.Geometry.dblFillDepth >= MyCulv.Geometry.dblMaxFillHeight
                i = i + 1
                ' PerformDesign only ever raises thicknesses, so each depth starts again from the
                ' user minimums rather than inheriting the sizes found for the previous depth.
                MyCulv.Geometry.dblSlabThick = MyCulv.Geometry.dblMinSlabThick
                MyCulv.Geometry.dblFloorThick = MyCulv.Geometry.dblMinFloorThick
                MyCulv.Geometry.dblExtWallThick = MyCulv.Geometry.dblMinExtWallThick
                MyCulv.Geometry.dblIntWallThick = MyCulv.Geometry.dblMinIntWallThick
                ' A fresh reinforcing table per depth keeps the previous depth's bar selections
                ' out of this depth's design; PerformDesign replaces it with the selected schedule
                ' when the sizing succeeds.
                MyCulv.ReinfTable = New cls_ReinfTable
                ' The counter is both the report key in the collections and the row index passed
                ' to the results form, so the two stay aligned.
                PerformDesign(MyCulv, i)

                ' Only cell counts 1, 2 and 3 have a results table; any other count populates
                ' nothing.
                Select Case MyCulv.Geometry.iNoOfCells
                    Case 1 : frm_21_Results.Select_And_Populate_Single(i)
                    Case 2 : frm_21_Results.Select_And_Populate_Twin(i)
                    Case 3 : frm_21_Results.Select_And_Populate_Triple(i)
                End Select

                MyCulv.Geometry.dblFillDepth += MyCulv.Geometry.dblIncFillHeight
            Loop

            ' The maximum itself is always designed as the last step, even when the increments do
            ' not land on it exactly, as in the 50 in case above.
            i = i + 1
            MyCulv.Geometry.dblFillDepth = MyCulv.Geometry.dblMaxFillHeight
            MyCulv.Geometry.dblSlabThick = MyCulv.Geometry.dblMinSlabThick
            MyCulv.Geometry.dblFloorThick = MyCulv.Geometry.dblMinFloorThick
            MyCulv.Geometry.dblExtWallThick = MyCulv.Geometry.dblMinExtWallThick
            MyCulv.Geometry.dblIntWallThick = MyCulv.Geometry.dblMinIntWallThick
            MyCulv.ReinfTable = New cls_ReinfTable
            PerformDesign(MyCulv, i)
            Select Case MyCulv.Geometry.iNoOfCells
                Case 1 : frm_21_Results.Select_And_Populate_Single(i)
                Case 2 : frm_21_Results.Select_And_Populate_Twin(i)
                Case 3 : frm_21_Results.Select_And_Populate_Triple(i)
            End Select

        Else
            ' In single-depth mode the reinforcing table is not replaced before the design, and
            ' the fill depth already on Geometry is used unchanged.
            MyCulv.Geometry.dblSlabThick = MyCulv.Geometry.dblMinSlabThick
            MyCulv.Geometry.dblFloorThick = MyCulv.Geometry.dblMinFloorThick
            MyCulv.Geometry.dblExtWallThick = MyCulv.Geometry.dblMinExtWallThick
            MyCulv.Geometry.dblIntWallThick = MyCulv.Geometry.dblMinIntWallThick
            PerformDesign(MyCulv, 1) 'only performs a single design at single fill depth
            Select Case MyCulv.Geometry.iNoOfCells
                Case 1 : frm_21_Results.Select_And_Populate_Single(1)
                Case 2 : frm_21_Results.Select_And_Populate_Twin(1)
                Case 3 : frm_21_Results.Select_And_Populate_Triple(1)
            End Select
        End If

        ' The designs, reports and reinforcing table are all written onto MyCulv, which is handed
        ' back to the caller.
        Return MyCulv

    End Function

    ''' <summary>
    ''' Sizes slab, floor and walls for the current fill depth by repeated analysis. Each pass
    ''' analyses, asks the design routines for required thicknesses, raises any that fall short and
    ''' repeats until a pass raises nothing. A requirement above the maximum member thickness aborts
    ''' with a message. The long and short reports are then stored in MyCulv's collections under
    ''' iFillCount, and the vehicle flags are restored.
    ''' </summary>
    Sub PerformDesign(ByVal MyCulv As Classes, iFillCount As Integer)
        'Modifies thickness of structural members for given fill depth, to meet strength/code requirements.

        Dim NewReportLong As New cls_Report
        Dim NewReportShort As New cls_Report
        Dim StdFunctions As New StdFun

        Dim NewSlabDesign As New cls_SlabDesign
        Dim NewFloorDesign As New cls_FloorDesign

        ' A single pre-built Exception is thrown for every "no valid solution" case; the Catch
        ' below handles all of them the same way, and the reason has already been written into
        ' both reports before the throw.
        Dim e As New Exception
        Dim ThisVehicle As New cls_Vehicle
        Dim strTempTools As String = ""
        Dim strTempShortTools As String = ""
        ' Counts passes through the sizing loop so that the input echo and sign convention go into
        ' the reports only on the first pass.
        Dim iCurrentLoop As Integer = 0

        ' Starts True so the Do While body runs at least once; each pass sets it False and any
        ' thickness increase sets it True again to force another analysis at the new sizes.
        Dim RunHL93Shear As Boolean = True
        Dim blnIsTandemChecked As Boolean
        Dim blnIsTruckChecked As Boolean
        Dim blnIsHL93TruckChecked As Boolean
        Dim blnIsHL93TandemChecked As Boolean


        ' When neither design mode nor the LRFR rating method is set, the HL93 vehicles are
        ' switched off for this run and the HS20 flags are only recorded. Otherwise the HS20
        ' vehicles are switched off and the HL93 flags recorded. In both cases all four flags are
        ' saved so the loop after the Try can put each vehicle back as it was.
        If Not MyCulv.CulvertOptions.bIsProgramInDesignMode And Not MyCulv.CulvertOptions.bIsRatingMethodLRFR Then
            'don't save HL93
            For Each ThisVehicle In MyCulv.VehicleList
                If (ThisVehicle.strVehicleName = "HL93 Truck" And ThisVehicle.bIsLiveLoadItem = True) Then
                    ThisVehicle.bIsLiveLoadItem = False
                    blnIsHL93TruckChecked = True
                End If
                If (ThisVehicle.strVehicleName = "HL93 Tandem" And ThisVehicle.bIsLiveLoadItem = True) Then
                    ThisVehicle.bIsLiveLoadItem = False
                    blnIsHL93TandemChecked = True
                End If
                ' The HS20 flags are read as they are, whether on or off, so restoring them later
                ' leaves them unchanged.
                If ThisVehicle.strVehicleName = "HS20 Truck" Then
                    blnIsTruckChecked = ThisVehicle.bIsLiveLoadItem
                End If
                If ThisVehicle.strVehicleName = "HS20 Alternate Military" Then
                    blnIsTandemChecked = ThisVehicle.bIsLiveLoadItem
                End If
            Next
        Else
            'save HL93
            For Each ThisVehicle In MyCulv.VehicleList
                ' Mirror of the branch above: here the HS20 vehicles are the ones taken out of the
                ' live-load set.
                If (ThisVehicle.strVehicleName = "HS20 Truck" And ThisVehicle.bIsLiveLoadItem = True) Then
                    ThisVehicle.bIsLiveLoadItem = False
                    blnIsTruckChecked = True
                End If
                If (ThisVehicle.strVehicleName = "HS20 Alternate Military" And ThisVehicle.bIsLiveLoadItem = True) Then
                    ThisVehicle.bIsLiveLoadItem = False
                    blnIsTandemChecked = True
                End If
                If ThisVehicle.strVehicleName = "HL93 Truck" Then
                    blnIsHL93TruckChecked = ThisVehicle.bIsLiveLoadItem
                End If
                If ThisVehicle.strVehicleName = "HL93 Tandem" Then
                    blnIsHL93TandemChecked = ThisVehicle.bIsLiveLoadItem
                End If
            Next
        End If
        ' Anything thrown inside, whether the sizing exceptions or errors from the design
        ' routines, is caught below, after which the reports are still named and stored and the
        ' vehicle flags restored.
        Try
            Do While RunHL93Shear  'loop will run at least once, and continue only if the min depth of ext wall is governed by the shear check.

                iCurrentLoop += 1

                ' Cleared at the start of every pass, so the loop repeats only if a later step in
                ' this same pass raises a thickness.
                RunHL93Shear = False

                ' Rebuilds loads and section forces from the current thicknesses, so every
                ' requirement computed later in this pass reflects the sizes set by the previous
                ' pass.
                PerformStructAnalysis(MyCulv)

                ' GetInputEchoReport runs after the first analysis, so values the analysis
                ' computes can appear in the echo.
                If iCurrentLoop = 1 Then
                    strTempTools = ReportWriter.GetInputEchoReport(MyCulv)
                    strTempTools += ReportWriter.GetSignConvention()
                    strTempShortTools = ReportWriter.GetInputEchoReport(MyCulv)
                End If

                ' The structural analysis report is appended on every pass, so a design that needs
                ' three passes shows three analyses in the long report; the short report gets none
                ' of them.
                strTempTools += ReportWriter.GetStructuralAnalysisReport(MyCulv)
                frm_01_MainAppForm.ProgBar_MainForm1.Value = 70
                frm_01_MainAppForm.stat_MainForm1.Text = "Calculating Slab Design"
                frm_01_MainAppForm.Refresh()

                'Calculates slab thickness for section forces calculated above
                MyCulv.SlabDesign = ConcreteDesign.GetSlabDesign(MyCulv.Geometry, MyCulv.Materials, MyCulv.ConcreteCover, MyCulv.LoadFactors, MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.ResistFactors, MyCulv.VehicleList, MyCulv.CulvertOptions)
                strTempTools += MyCulv.SlabDesign.strReport

                ' A slab requirement below the current thickness is ignored, so thicknesses never
                ' shrink within one fill depth. A larger requirement is accepted only up to the
                ' maximum member thickness and triggers another pass.
                If MyCulv.SlabDesign.dblReqdSlabThick > MyCulv.Geometry.dblSlabThick Then
                    If MyCulv.SlabDesign.dblReqdSlabThick <= MyCulv.Geometry.dblMaxMembThick Then
                        MyCulv.Geometry.dblSlabThick = MyCulv.SlabDesign.dblReqdSlabThick
                        RunHL93Shear = True
                    Else
                        strTempTools += vbCrLf & "<< Required slab thickness has exceeded user-specified maximum.  No valid solution exists. >>"
                        strTempShortTools += vbCrLf & "<< Required slab thickness has exceeded user-specified maximum.  No valid solution exists. >>"
                        ' Throwing here skips the floor, wall and shear steps and the reinforcing
                        ' schedule, so the stored report ends with the failure line.
                        Throw e
                    End If
                End If


                'Calculates floor thickness for section forces calculated above
                frm_01_MainAppForm.ProgBar_MainForm1.Value = 80
                frm_01_MainAppForm.stat_MainForm1.Text = "Calculating Floor Design"
                frm_01_MainAppForm.Refresh()
                MyCulv.FloorDesign = ConcreteDesign.GetFloorDesign(MyCulv.Geometry, MyCulv.Materials, MyCulv.ConcreteCover, MyCulv.LoadFactors, MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.ResistFactors, MyCulv.VehicleList, MyCulv.CulvertOptions)
                strTempTools += MyCulv.FloorDesign.strReport

                ' Floor sizing follows the same raise-or-fail rule as the slab, using the floor
                ' requirement returned by GetFloorDesign.
                If MyCulv.FloorDesign.dblReqdFloorThick > MyCulv.Geometry.dblFloorThick Then
                    If MyCulv.FloorDesign.dblReqdFloorThick <= MyCulv.Geometry.dblMaxMembThick Then
                        MyCulv.Geometry.dblFloorThick = MyCulv.FloorDesign.dblReqdFloorThick
                        RunHL93Shear = True
                    Else
                        strTempTools += vbCrLf & "<< Required floor thickness has exceeded user-specified maximum.  No valid solution exists. >>"
                        strTempShortTools += vbCrLf & "<< Required floor thickness has exceeded user-specified maximum.  No valid solution exists. >>"
                        Throw e
                    End If
                End If


                'Calculates min wall thickness for section forces calculated above
                frm_01_MainAppForm.ProgBar_MainForm1.Value = 90
                frm_01_MainAppForm.stat_MainForm1.Text = "Calculating Wall Design"
                frm_01_MainAppForm.Refresh()
                ' The exterior wall design takes SlabDesign and FloorDesign as inputs, so it has
                ' to run after both; its result can in turn demand thicker slab or floor, which is
                ' handled further down.
                MyCulv.ExtWallDesign = ConcreteDesign.GetExtWallDesign(MyCulv.Geometry, MyCulv.Materials, MyCulv.ConcreteCover, MyCulv.LoadFactors, MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.SlabDesign, MyCulv.FloorDesign, MyCulv.ResistFactors, MyCulv.CulvertOptions)
                strTempTools += MyCulv.ExtWallDesign.strReport

                ' The exterior wall requirement is tested against the maximum on its own first,
                ' because the combined wall check below tests only the interior requirement
                ' against the maximum.
                If MyCulv.ExtWallDesign.dblReqdExtWallThick > MyCulv.Geometry.dblMaxMembThick Then
                    strTempTools += vbCrLf & "<< Required exterior wall thickness has exceeded user-specified maximum.  No valid solution exists. >>"
                    strTempShortTools += vbCrLf & "<< Required exterior wall thickness has exceeded user-specified maximum.  No valid solution exists. >>"
                    Throw e
                End If

                ' Single-cell culverts have no interior wall, so an empty interior wall design is
                ' stored in its place; the comparisons and the reinforcing schedule below read it
                ' either way.
                If MyCulv.Geometry.iNoOfCells > 1 Then
                    MyCulv.IntWallDesign = ConcreteDesign.GetIntWallDesign(MyCulv.Geometry, MyCulv.Materials, MyCulv.ConcreteCover, MyCulv.LoadFactors, MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.ResistFactors, MyCulv.CulvertOptions)
                    strTempTools += MyCulv.IntWallDesign.strReport
                Else
                    MyCulv.IntWallDesign = New cls_IntWallDesign
                End If

                ' Runs when either wall falls short. With the same-thickness option both walls
                ' take the larger requirement: exterior 10 in and interior 12 in give 12 in for
                ' both. Without it each wall takes its own requirement.
                If MyCulv.ExtWallDesign.dblReqdExtWallThick > MyCulv.Geometry.dblExtWallThick Or MyCulv.IntWallDesign.dblReqdIntWallThick > MyCulv.Geometry.dblIntWallThick Then
                    If MyCulv.IntWallDesign.dblReqdIntWallThick <= MyCulv.Geometry.dblMaxMembThick Then
                        If MyCulv.CulvertOptions.bIsIntWallThickSameAsExt Then
                            MyCulv.Geometry.dblExtWallThick = Math.Max(MyCulv.ExtWallDesign.dblReqdExtWallThick, MyCulv.IntWallDesign.dblReqdIntWallThick)
                            MyCulv.Geometry.dblIntWallThick = MyCulv.Geometry.dblExtWallThick
                        Else
                            MyCulv.Geometry.dblExtWallThick = MyCulv.ExtWallDesign.dblReqdExtWallThick
                            MyCulv.Geometry.dblIntWallThick = MyCulv.IntWallDesign.dblReqdIntWallThick
                        End If
                        RunHL93Shear = True
                    Else
                        strTempTools += vbCrLf & "<< Required interior wall thickness has exceeded user-specified maximum.  No valid solution exists. >>"
                        strTempShortTools += vbCrLf & "<< Required interior wall thickness has exceeded user-specified maximum.  No valid solution exists. >>"
                        Throw e
                    End If
                End If

                'This is used to for the Shear checks. 
                'Interior wall shear does not control dimensions, therefore skipping here
                '1.If slab shear controls, and governs then slab thickness is increased and analysis is rerun.  The exterior wall thickness does not need to be increased.
                '2.If slab can handle shear without increasing the slab thickness, then exterior wall thickness can be fine tune to handle shear.  Make sure standard inputs are being used.
                '3.If exterior wall is already at the minimum thickness required based on 2 row reinforcement, then increase slab thickness again and rerun analysis.

                'Overwrite the slab thickness if double layer reinforcement is the controlling factor
                If MyCulv.ExtWallDesign.dblReqdSlabThick > MyCulv.Geometry.dblSlabThick Then
                    ' The exterior wall design can report a slab thickness it needs for its own
                    ' reinforcement; that requirement is applied with the same raise-or-fail rule
                    ' as the slab design's own.
                    If MyCulv.ExtWallDesign.dblReqdSlabThick <= MyCulv.Geometry.dblMaxMembThick Then
                        MyCulv.Geometry.dblSlabThick = MyCulv.ExtWallDesign.dblReqdSlabThick
                        RunHL93Shear = True
                    Else
                        strTempTools += vbCrLf & "<< Required slab thickness has exceeded user-specified maximum.  No valid solution exists. >>"
                        strTempShortTools += vbCrLf & "<< Required slab thickness has exceeded user-specified maximum.  No valid solution exists. >>"
                        Throw e
                    End If
                End If

                ' The same applies to a floor thickness required by the exterior wall design.
                If MyCulv.ExtWallDesign.dblReqdFloorThick > MyCulv.Geometry.dblFloorThick Then
                    If MyCulv.ExtWallDesign.dblReqdFloorThick <= MyCulv.Geometry.dblMaxMembThick Then
                        MyCulv.Geometry.dblFloorThick = MyCulv.ExtWallDesign.dblReqdFloorThick
                        RunHL93Shear = True
                    Else
                        strTempTools += vbCrLf & "<< Required floor thickness has exceeded user-specified maximum.  No valid solution exists. >>"
                        strTempShortTools += vbCrLf & "<< Required floor thickness has exceeded user-specified maximum.  No valid solution exists. >>"
                        Throw e
                    End If
                End If

                'Checks that proposed thicknesses satisfy shear capacity:

                'Slab check
                NewSlabDesign = ConcreteDesign.GetSlabShearCapacity(MyCulv.Geometry, MyCulv.Materials, MyCulv.ConcreteCover, MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.ResistFactors, MyCulv.CulvertOptions, MyCulv.SlabDesign, MyCulv.ExtWallDesign)
                strTempTools += NewSlabDesign.strReport

                ' The shear capacity check is given the current SlabDesign and ExtWallDesign and
                ' may ask for a thicker slab even after the flexural sizing above passed; that
                ' again forces another pass.
                If NewSlabDesign.dblReqdSlabThick > MyCulv.Geometry.dblSlabThick Then
                    If NewSlabDesign.dblReqdSlabThick <= MyCulv.Geometry.dblMaxMembThick Then
                        MyCulv.Geometry.dblSlabThick = NewSlabDesign.dblReqdSlabThick
                        RunHL93Shear = True
                    Else
                        strTempTools += vbCrLf & "<< Required slab thickness has exceeded user-specified maximum.  No valid solution exists. >>"
                        strTempShortTools += vbCrLf & "<< Required slab thickness has exceeded user-specified maximum.  No valid solution exists. >>"
                        Throw e
                    End If
                End If

                'Floor check
                NewFloorDesign = ConcreteDesign.GetFloorShearCapacity(MyCulv.Geometry, MyCulv.Materials, MyCulv.ConcreteCover, MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.ResistFactors, MyCulv.CulvertOptions, MyCulv.FloorDesign, MyCulv.ExtWallDesign)
                strTempTools += NewFloorDesign.strReport

                ' The floor shear check mirrors the slab shear check, using FloorDesign and
                ' ExtWallDesign.
                If NewFloorDesign.dblReqdFloorThick > MyCulv.Geometry.dblFloorThick Then
                    If NewFloorDesign.dblReqdFloorThick <= MyCulv.Geometry.dblMaxMembThick Then
                        MyCulv.Geometry.dblFloorThick = NewFloorDesign.dblReqdFloorThick
                        RunHL93Shear = True
                    Else
                        strTempTools += vbCrLf & "<< Required floor thickness has exceeded user-specified maximum.  No valid solution exists. >>"
                        strTempShortTools += vbCrLf & "<< Required floor thickness has exceeded user-specified maximum.  No valid solution exists. >>"
                        Throw e
                    End If
                End If

                ' When another pass will run, the thicknesses it will use are written to the long
                ' report, so each analysis that follows is preceded by the member sizes it was run
                ' with.
                If RunHL93Shear Then 'only runs the shear report for the last analysis performed
                    strTempTools += "--> " & "Reanalyze culvert with the following member thicknesses:" & vbCrLf
                    strTempTools += "Slab - " & MyCulv.Geometry.dblSlabThick.ToString("0.00") & " in" & vbCrLf
                    strTempTools += "Exterior Wall - " & MyCulv.Geometry.dblExtWallThick.ToString("0.00") & " in" & vbCrLf
                    ' Interior wall thickness is reported only for twin and triple culverts.
                    If MyCulv.Geometry.iNoOfCells <> 1 Then
                        strTempTools += "Interior Wall - " & MyCulv.Geometry.dblIntWallThick.ToString("0.00") & " in" & vbCrLf
                    End If
                    strTempTools += "Floor - " & MyCulv.Geometry.dblFloorThick.ToString("0.00") & " in" & vbCrLf & vbCrLf
                End If
            Loop


            '********************************************************* Reinforcing Schedule *******************************************

            'Calculate area of steel required for each member, then call the function to select suitable reinforcing for each member
            '****** NOTE - Area of steel calculated from this program is equivalent to the area of steel requirement for an analysis with
            '****** all live load factors = 0.  So, should be conservatively compared to ResistFactor*AreaSteel2 from structure analysis
            '****** for all load cases (since live load factors >= 0).  Also, should conservatively check that steel provided can take
            '****** the highest load factors for live load (greatest value of SecForcesStr2Output across LGCs) even if max load factors
            '****** applied at the same time as min load factors.

            MyCulv.ReinfTable = ConcreteDesign.GetReinfSch(MyCulv.Geometry, MyCulv.ConcreteCover, MyCulv.Materials, MyCulv.XSArea, MyCulv.ExtWallDesign, MyCulv.SlabDesign, MyCulv.FloorDesign, MyCulv.IntWallDesign)
            ' Runs only after the loop ends with no thickness change, so the schedule and the
            ' summary in both reports are based on the final converged thicknesses.
            strTempTools += ReportWriter.GetDesignSummary(MyCulv.Geometry, MyCulv.ReinfTable)
            strTempShortTools += ReportWriter.GetDesignSummary(MyCulv.Geometry, MyCulv.ReinfTable)

        Catch ex As Exception
            ' Keeps the caught exception; the reports built so far, including any failure line,
            ' are still stored below.
            e = ex

            ' The zeroed thicknesses are written to the culvert held by the main form, not through
            ' MyCulv.
            frm_01_MainAppForm.TheCulvert.Geometry.dblSlabThick = 0.0#
            frm_01_MainAppForm.TheCulvert.Geometry.dblExtWallThick = 0.0#
            frm_01_MainAppForm.TheCulvert.Geometry.dblFloorThick = 0.0#

            ' The message box blocks until the user closes it, once per failing fill depth, so a
            ' multi-depth run with several failures shows it several times.
            MsgBox("No solution exists for specified design criteria.", vbOKOnly, "Auto Design")

        End Try

        ' The report name gives the cell count, span by height in feet and inches, and the fill
        ' depth in feet: a 50 in fill gives 50 / 12 = 4.1667, shown as "4.17". A cell count other
        ' than 1 to 3 leaves the name unset.
        Select Case MyCulv.Geometry.iNoOfCells
            Case 1
                NewReportLong.strReportName = "Single " & StdFunctions.ConvertInchsToFeetInches((MyCulv.Geometry.dblCellSpan)) & " x " & StdFunctions.ConvertInchsToFeetInches(MyCulv.Geometry.dblCellHeight) & " Auto Design Report - Fill Depth = " & (MyCulv.Geometry.dblFillDepth / 12.0#).ToString("0.00") & " ft.txt"
            Case 2
                NewReportLong.strReportName = "Twin " & StdFunctions.ConvertInchsToFeetInches((MyCulv.Geometry.dblCellSpan)) & " x " & StdFunctions.ConvertInchsToFeetInches(MyCulv.Geometry.dblCellHeight) & " Auto Design Report - Fill Depth = " & (MyCulv.Geometry.dblFillDepth / 12.0#).ToString("0.00") & " ft.txt"
            Case 3
                NewReportLong.strReportName = "Triple " & StdFunctions.ConvertInchsToFeetInches((MyCulv.Geometry.dblCellSpan)) & " x " & StdFunctions.ConvertInchsToFeetInches(MyCulv.Geometry.dblCellHeight) & " Auto Design Report - Fill Depth = " & (MyCulv.Geometry.dblFillDepth / 12.0#).ToString("0.00") & " ft.txt"
        End Select

        NewReportLong.strReport = strTempTools
        ' iFillCount becomes the collection key as text, so the reports for count 3 are stored
        ' under "3"; Main supplies counts that do not repeat within one run.
        MyCulv.LongDesignReports.Add(NewReportLong, Key:=CStr(iFillCount))
        NewReportShort.strReportName = NewReportLong.strReportName
        NewReportShort.strReport = strTempShortTools
        MyCulv.ShortDesignReports.Add(NewReportShort, Key:=CStr(iFillCount))

        ' The bar is hidden and the status reset once per fill depth; the next call to
        ' PerformStructAnalysis makes it visible again.
        frm_01_MainAppForm.ProgBar_MainForm1.Value = 100
        frm_01_MainAppForm.ProgBar_MainForm1.Visible = False
        frm_01_MainAppForm.stat_MainForm1.Text = "Ready"

        ' Puts back the four flags saved before the Try; because it sits after the Try, it also
        ' runs when the design ended with the "no solution" exception.
        For Each ThisVehicle In MyCulv.VehicleList
            Select Case ThisVehicle.strVehicleName
                Case "HL93 Truck"
                    ThisVehicle.bIsLiveLoadItem = blnIsHL93TruckChecked
                Case "HL93 Tandem"
                    ThisVehicle.bIsLiveLoadItem = blnIsHL93TandemChecked
                Case "HS20 Truck"
                    ThisVehicle.bIsLiveLoadItem = blnIsTruckChecked
                Case "HS20 Alternate Military"
                    ThisVehicle.bIsLiveLoadItem = blnIsTandemChecked
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the whole analysis for the current geometry in a fixed order: cross-section area,
    ''' member geometry, stiffness, member loads for each load type, section forces per load,
    ''' live-load section forces, and in design mode the factored limit-state envelopes. Each step
    ''' reads what the earlier ones stored on MyCulv, so the order cannot be changed freely.
    ''' </summary>
    Sub PerformStructAnalysis(ByVal MyCulv As Classes)

        MyCulv.SectionForces = New cls_SectionForces 'Overrides all previous values that the section forces contained.

        'Sub to Perform Structural Analyses (DC, DW, EV, EH, WA Loads) in MKS units.
        Dim dblMaxFillHeight As Double '= max(fill height for which floor/lat-wall dgn is controlled by epressure, 96") in, used to calculate EV load on top of floor

        With MyCulv.Geometry
            Select Case .iNoOfCells
                ' This depth decides whether live load is applied. A single cell uses the larger
                ' of 96 in and the span, so a 72 in span gives 96 and a 144 in span gives 144. A
                ' twin with 120 in spans and a 10 in interior wall gives 250; a triple with 96 in
                ' spans and 8 in walls gives 288 + 16 = 304.
                Case 1 : dblMaxFillHeight = Math.Max(96.0#, .dblCellSpan)
                Case 2 : dblMaxFillHeight = (2.0# * .dblCellSpan + .dblIntWallThick)
                Case 3 : dblMaxFillHeight = (3.0# * .dblCellSpan + 2.0# * .dblIntWallThick)
            End Select
        End With

        ' Made visible here because the design, check and rating routines hide the bar when they
        ' finish.
        frm_01_MainAppForm.ProgBar_MainForm1.Visible = True

        'Calculate Cross Sectional Area:
        frm_01_MainAppForm.ProgBar_MainForm1.Value = 0
        frm_01_MainAppForm.stat_MainForm1.Text = "Calculating Cross Sectional Area"
        frm_01_MainAppForm.Refresh()
        ' The cross-section area is computed first because the DC member loads below take XSArea
        ' as an input.
        MyCulv.XSArea = StructAnalysis.GetXSArea(MyCulv.Geometry)

        'Calculates member/joint geometries for given fill depth.
        frm_01_MainAppForm.ProgBar_MainForm1.Value = 5
        frm_01_MainAppForm.stat_MainForm1.Text = "Calculating Geometric Properties"
        frm_01_MainAppForm.Refresh()
        ' Member and joint geometry depend on the current thicknesses and fill depth, so they are
        ' rebuilt on every call; the sizing loop relies on this after each thickness change.
        MyCulv.StructAnalysis = StructAnalysis.GetStructureGeometry(MyCulv.Geometry)

        '	Calculate joint stiffness matrix - Need to call this one AFTER GetStructureGeometry for a particular fill depth
        frm_01_MainAppForm.ProgBar_MainForm1.Value = 10
        frm_01_MainAppForm.stat_MainForm1.Text = "Calculating Structure Stiffness Matrix"
        frm_01_MainAppForm.Refresh()
        MyCulv.JointStiffness = StructAnalysis.GetJointStiffnessMatrix(MyCulv.Materials, MyCulv.CulvertOptions, MyCulv.StructAnalysis)


        '	--> Calculate member loads
        frm_01_MainAppForm.ProgBar_MainForm1.Value = 15
        frm_01_MainAppForm.stat_MainForm1.Text = "Calculating DC Loads"
        frm_01_MainAppForm.Refresh()
        ' DC loads are the only member loads that also take XSArea; the DW, EV, EH and WA calls
        ' use geometry, materials, the structure analysis and, for the last three, the culvert
        ' options.
        MyCulv.MembLoadsDC = Loads.GetMembLoadsDC(MyCulv.Geometry, MyCulv.Materials, MyCulv.StructAnalysis, MyCulv.XSArea)

        frm_01_MainAppForm.ProgBar_MainForm1.Value = 20
        frm_01_MainAppForm.stat_MainForm1.Text = "Calculating DW Loads"
        frm_01_MainAppForm.Refresh()
        MyCulv.MembLoadsDW = Loads.GetMembLoadsDW(MyCulv.Geometry, MyCulv.Materials, MyCulv.StructAnalysis)

        frm_01_MainAppForm.ProgBar_MainForm1.Value = 25
        frm_01_MainAppForm.stat_MainForm1.Text = "Calculating EV Loads"
        frm_01_MainAppForm.Refresh()
        MyCulv.MembLoadsEV = Loads.GetMembLoadsEV(MyCulv.Geometry, MyCulv.Materials, MyCulv.StructAnalysis, MyCulv.CulvertOptions)

        frm_01_MainAppForm.ProgBar_MainForm1.Value = 30
        frm_01_MainAppForm.stat_MainForm1.Text = "Calculating EH Loads"
        frm_01_MainAppForm.Refresh()
        MyCulv.MembLoadsEH = Loads.GetMembLoadsEH(MyCulv.Geometry, MyCulv.Materials, MyCulv.StructAnalysis, MyCulv.CulvertOptions)

        frm_01_MainAppForm.ProgBar_MainForm1.Value = 35
        frm_01_MainAppForm.stat_MainForm1.Text = "Calculating WA Loads"
        frm_01_MainAppForm.Refresh()
        MyCulv.MembLoadsWA = Loads.GetMembLoadsWA(MyCulv.Geometry, MyCulv.Materials, MyCulv.StructAnalysis, MyCulv.CulvertOptions)

        frm_01_MainAppForm.ProgBar_MainForm1.Value = 40
        frm_01_MainAppForm.stat_MainForm1.Text = "Calculating LS Loads"
        frm_01_MainAppForm.Refresh()

        ' Reset to an empty object first so that, when live load is skipped for a deep fill, the
        ' LS section forces below are computed from this empty object instead of loads left from
        ' an earlier depth.
        MyCulv.MembLoadsLS = New cls_MembLoadsLS

        ' Live load is applied when the fill is no deeper than the threshold, or at any depth when
        ' deep-fill neglect is off. With a 250 in threshold and a 300 in fill, the loads are
        ' computed only if bIsLLNeglectedForDeepFills is False.
        If MyCulv.Geometry.dblFillDepth <= dblMaxFillHeight Then
            MyCulv.MembLoadsLS = Loads.GetMembLoadsLS(MyCulv.Geometry, MyCulv.Materials, MyCulv.StructAnalysis, MyCulv.CulvertOptions)
        ElseIf MyCulv.CulvertOptions.bIsLLNeglectedForDeepFills = False Then
            MyCulv.MembLoadsLS = Loads.GetMembLoadsLS(MyCulv.Geometry, MyCulv.Materials, MyCulv.StructAnalysis, MyCulv.CulvertOptions)
        End If

        'Calculate section forces for each prescriptive load condition
        MyCulv.SectionForces.dblSecForcesDC = StructAnalysis.GetSectionForces(MyCulv.MembLoadsDC.dblDistribTransLoadsDC, MyCulv.MembLoadsDC.dblDistribAxialLoadsDC, MyCulv.MembLoadsDC.dblPointTransLoadsDC, MyCulv.CulvertOptions, MyCulv.StructAnalysis, MyCulv.JointStiffness).dblSectionForces
        MyCulv.SectionForces.dblSecForcesDW = StructAnalysis.GetSectionForces(MyCulv.MembLoadsDW.dblDistribTransLoadsDW, MyCulv.MembLoadsDW.dblDistribAxialLoadsDW, MyCulv.MembLoadsDW.dblPointTransLoadsDW, MyCulv.CulvertOptions, MyCulv.StructAnalysis, MyCulv.JointStiffness).dblSectionForces
        MyCulv.SectionForces.dblSecForcesEV = StructAnalysis.GetSectionForces(MyCulv.MembLoadsEV.dblDistribTransLoadsEV, MyCulv.MembLoadsEV.dblDistribAxialLoadsEV, MyCulv.MembLoadsEV.dblPointTransLoadsEV, MyCulv.CulvertOptions, MyCulv.StructAnalysis, MyCulv.JointStiffness).dblSectionForces
        MyCulv.SectionForces.dblSecForcesEH = StructAnalysis.GetSectionForces(MyCulv.MembLoadsEH.dblDistribTransLoadsEH, MyCulv.MembLoadsEH.dblDistribAxialLoadsEH, MyCulv.MembLoadsEH.dblPointTransLoadsEH, MyCulv.CulvertOptions, MyCulv.StructAnalysis, MyCulv.JointStiffness).dblSectionForces
        MyCulv.SectionForces.dblSecForcesWA = StructAnalysis.GetSectionForces(MyCulv.MembLoadsWA.dblDistribTransLoadsWA, MyCulv.MembLoadsWA.dblDistribAxialLoadsWA, MyCulv.MembLoadsWA.dblPointTransLoadsWA, MyCulv.CulvertOptions, MyCulv.StructAnalysis, MyCulv.JointStiffness).dblSectionForces
        ' Each load type is solved separately through GetSectionForces with the same stiffness, so
        ' the limit-state routines can later apply their own factor to each result.
        MyCulv.SectionForces.dblSecForcesLS = StructAnalysis.GetSectionForces(MyCulv.MembLoadsLS.dblDistribTransLoadsLS, MyCulv.MembLoadsLS.dblDistribAxialLoadsLS, MyCulv.MembLoadsLS.dblPointTransLoadsLS, MyCulv.CulvertOptions, MyCulv.StructAnalysis, MyCulv.JointStiffness).dblSectionForces

        'Calculates the point and distributed transverse loads and also the distributed axial loads for the vehicles for a given fill Ht.
        frm_01_MainAppForm.ProgBar_MainForm1.Value = 45


        ' Same threshold rule as the LS loads. PercentIM is computed first because the vehicle
        ' section forces take it as an input, and GetSecForcesLLIM returns the vehicle list that
        ' replaces MyCulv.VehicleList.
        If MyCulv.Geometry.dblFillDepth <= dblMaxFillHeight Then
            MyCulv.PercentIM = Loads.GetPercentIM(MyCulv.Geometry, MyCulv.LiveLoad, MyCulv.CulvertOptions)
            MyCulv.VehicleList = Loads.GetSecForcesLLIM(MyCulv.Geometry, MyCulv.Materials, MyCulv.StructAnalysis, MyCulv.JointStiffness, MyCulv.PercentIM, MyCulv.CulvertOptions, MyCulv.LiveLoad, MyCulv.VehicleList)
        ElseIf MyCulv.CulvertOptions.bIsLLNeglectedForDeepFills = False Then
            MyCulv.PercentIM = Loads.GetPercentIM(MyCulv.Geometry, MyCulv.LiveLoad, MyCulv.CulvertOptions)
            MyCulv.VehicleList = Loads.GetSecForcesLLIM(MyCulv.Geometry, MyCulv.Materials, MyCulv.StructAnalysis, MyCulv.JointStiffness, MyCulv.PercentIM, MyCulv.CulvertOptions, MyCulv.LiveLoad, MyCulv.VehicleList)
        Else
            ' When live load is neglected, PercentIM and the vehicle analysis are skipped, and
            ' each active vehicle's stored section forces are zeroed so values from a shallower
            ' depth earlier in the run cannot reach the rating or design.
            For Each MyVehicle In MyCulv.VehicleList
                If MyVehicle.bIsLiveLoadItem = True Then 'Clear array for that vehicle
                    ' Array.Clear sets every element of the four-dimensional array to zero while
                    ' keeping its shape; Length counts all elements across all dimensions.
                    Array.Clear(MyVehicle.dblSecForcesLLIM, 0, MyVehicle.dblSecForcesLLIM.length)
                End If
            Next
        End If

        ' In design mode both the code and owner live-load envelopes are built and then the
        ' strength and service envelopes; otherwise only the code envelope is built, which the
        ' rating routines read as dblSecForcesLLIMCode.
        If MyCulv.CulvertOptions.bIsProgramInDesignMode Then
            'The Design Code values are not required unless design is being performed.

            If MyCulv.Geometry.dblFillDepth <= dblMaxFillHeight Then
                ' Both envelopes use the PercentIM and vehicle list set just above; when live load
                ' is neglected neither is set, so they stay at their defaults on the new
                ' SectionForces object.
                MyCulv.SectionForces.dblSecForcesLLIMCode = Loads.GetSecForcesLLIM_Code(MyCulv.Geometry, MyCulv.Materials, MyCulv.StructAnalysis, MyCulv.JointStiffness, MyCulv.PercentIM, MyCulv.CulvertOptions, MyCulv.LiveLoad, MyCulv.VehicleList).dblSecForcesLLIMCode
                MyCulv.SectionForces.dblSecForcesLLIMOwner = Loads.GetSecForcesLLIM_Owner(MyCulv.Geometry, MyCulv.Materials, MyCulv.StructAnalysis, MyCulv.JointStiffness, MyCulv.PercentIM, MyCulv.CulvertOptions, MyCulv.LiveLoad, MyCulv.VehicleList).dblSecForcesLLIMOwner
            ElseIf MyCulv.CulvertOptions.bIsLLNeglectedForDeepFills = False Then
                MyCulv.SectionForces.dblSecForcesLLIMCode = Loads.GetSecForcesLLIM_Code(MyCulv.Geometry, MyCulv.Materials, MyCulv.StructAnalysis, MyCulv.JointStiffness, MyCulv.PercentIM, MyCulv.CulvertOptions, MyCulv.LiveLoad, MyCulv.VehicleList).dblSecForcesLLIMCode
                MyCulv.SectionForces.dblSecForcesLLIMOwner = Loads.GetSecForcesLLIM_Owner(MyCulv.Geometry, MyCulv.Materials, MyCulv.StructAnalysis, MyCulv.JointStiffness, MyCulv.PercentIM, MyCulv.CulvertOptions, MyCulv.LiveLoad, MyCulv.VehicleList).dblSecForcesLLIMOwner
            End If

            'Calculate controlling section forces for each member at each joint location for each prescriptive load condition
            frm_01_MainAppForm.ProgBar_MainForm1.Value = 65
            frm_01_MainAppForm.stat_MainForm1.Text = "Calculating Section Force Envelopes"
            frm_01_MainAppForm.Refresh()

            ' Calculate Strength 1 Limit State
            MyCulv.SectionForces.dblSecForcesStr1a = Loads.GetSecForcesStr1a(MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.LoadFactors).dblSecForcesStr1a
            MyCulv.SectionForces.dblSecForcesStr1b = Loads.GetSecForcesStr1b(MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.LoadFactors).dblSecForcesStr1b
            MyCulv.SectionForces.dblSecForcesStr1c = Loads.GetSecForcesStr1c(MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.LoadFactors).dblSecForcesStr1c
            MyCulv.SectionForces.dblSecForcesStr1 = Loads.GetCombinedLoadCases(MyCulv.StructAnalysis, MyCulv.SectionForces.dblSecForcesStr1a, MyCulv.SectionForces.dblSecForcesStr1b, MyCulv.SectionForces.dblSecForcesStr1c).CombinedLoadCases

            ' Calculate Strength 2 Limit State
            MyCulv.SectionForces.dblSecForcesStr2a = Loads.GetSecForcesStr2a(MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.LoadFactors).dblSecForcesStr2a
            MyCulv.SectionForces.dblSecForcesStr2b = Loads.GetSecForcesStr2b(MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.LoadFactors).dblSecForcesStr2b
            MyCulv.SectionForces.dblSecForcesStr2c = Loads.GetSecForcesStr2c(MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.LoadFactors).dblSecForcesStr2c
            MyCulv.SectionForces.dblSecForcesStr2 = Loads.GetCombinedLoadCases(MyCulv.StructAnalysis, MyCulv.SectionForces.dblSecForcesStr2a, MyCulv.SectionForces.dblSecForcesStr2b, MyCulv.SectionForces.dblSecForcesStr2c).CombinedLoadCases

            'Calculate combined Strength envelope from Strength I and Strength II
            MyCulv.SectionForces.dblSecForcesStr = Loads.GetCombinedLoadCases(MyCulv.StructAnalysis, MyCulv.SectionForces.dblSecForcesStr1, MyCulv.SectionForces.dblSecForcesStr2, Nothing).CombinedLoadCases

            ' Calculate Service I Limit State (for deflection/crack control)
            MyCulv.SectionForces.dblSecForcesSer1a = Loads.GetSecForcesSer1a(MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.LoadFactors).dblSecForcesSer1a
            MyCulv.SectionForces.dblSecForcesSer1b = Loads.GetSecForcesSer1b(MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.LoadFactors).dblSecForcesSer1b
            MyCulv.SectionForces.dblSecForcesSer1c = Loads.GetSecForcesSer1c(MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.LoadFactors).dblSecForcesSer1c
            MyCulv.SectionForces.dblSecForcesSer1 = Loads.GetCombinedLoadCases(MyCulv.StructAnalysis, MyCulv.SectionForces.dblSecForcesSer1a, MyCulv.SectionForces.dblSecForcesSer1b, MyCulv.SectionForces.dblSecForcesSer1c).CombinedLoadCases

        Else
            ' Outside design mode only the code live-load envelope is needed, under the same depth
            ' rule as above.
            If MyCulv.Geometry.dblFillDepth <= dblMaxFillHeight Then
                MyCulv.SectionForces.dblSecForcesLLIMCode = Loads.GetSecForcesLLIM_Code(MyCulv.Geometry, MyCulv.Materials, MyCulv.StructAnalysis, MyCulv.JointStiffness, MyCulv.PercentIM, MyCulv.CulvertOptions, MyCulv.LiveLoad, MyCulv.VehicleList).dblSecForcesLLIMCode
            ElseIf MyCulv.CulvertOptions.bIsLLNeglectedForDeepFills = False Then
                MyCulv.SectionForces.dblSecForcesLLIMCode = Loads.GetSecForcesLLIM_Code(MyCulv.Geometry, MyCulv.Materials, MyCulv.StructAnalysis, MyCulv.JointStiffness, MyCulv.PercentIM, MyCulv.CulvertOptions, MyCulv.LiveLoad, MyCulv.VehicleList).dblSecForcesLLIMCode
            End If

        End If

    End Sub

    ''' <summary>
    ''' Checks the reinforcement already in MyCulv.ReinfTable against a fresh analysis at the
    ''' current thicknesses. It fills in the provided steel area and effective depth of each bar
    ''' mark, runs the slab, floor, wall and shrinkage checks, and collects their reports and
    ''' non-compliance messages. It returns a new table holding only the recalculated concrete and
    ''' reinforcement quantities.
    ''' </summary>
    Function RunDesignCheck(ByVal MyCulv As Classes) As cls_ReinfTable

        Dim NewReportLong As New cls_Report
        Dim NewReportShort As New cls_Report
        Dim NewDesignCheck As New cls_DesignCheck
        Dim StdFunctions As New StdFun

        ' Only the concrete volumes and reinforcement weight per foot are copied into this table
        ' further down; its other members keep their defaults.
        Dim NewReinfTable As cls_ReinfTable

        Dim strTempTools As String = ""
        Dim strTempShortTools As String = ""
        ' Collects only the non-compliance messages from each check; if none are added, the
        ' results box shows a pass message instead.
        Dim strTempShortTools_SrVrs As String = ""

        Dim blnIsTandemChecked As Boolean
        Dim blnIsTruckChecked As Boolean

        Dim blnIsHL93TruckChecked As Boolean
        Dim blnIsHL93TandemChecked As Boolean

        ' Same flag swap as in PerformDesign: the family of vehicles not used by the current mode
        ' is taken out of the live-load set and all four flags are saved for the restore at the
        ' end.
        If Not MyCulv.CulvertOptions.bIsProgramInDesignMode And Not MyCulv.CulvertOptions.bIsRatingMethodLRFR Then
            'don't save HL93
            For Each ThisVehicle In MyCulv.VehicleList
                If (ThisVehicle.strVehicleName = "HL93 Truck" And ThisVehicle.bIsLiveLoadItem = True) Then
                    ThisVehicle.bIsLiveLoadItem = False
                    blnIsHL93TruckChecked = True
                End If
                If (ThisVehicle.strVehicleName = "HL93 Tandem" And ThisVehicle.bIsLiveLoadItem = True) Then
                    ThisVehicle.bIsLiveLoadItem = False
                    blnIsHL93TandemChecked = True
                End If
                If ThisVehicle.strVehicleName = "HS20 Truck" Then
                    blnIsTruckChecked = ThisVehicle.bIsLiveLoadItem
                End If
                If ThisVehicle.strVehicleName = "HS20 Alternate Military" Then
                    blnIsTandemChecked = ThisVehicle.bIsLiveLoadItem
                End If
            Next
        Else
            'save HL93
            For Each ThisVehicle In MyCulv.VehicleList
                If (ThisVehicle.strVehicleName = "HS20 Truck" And ThisVehicle.bIsLiveLoadItem = True) Then
                    ThisVehicle.bIsLiveLoadItem = False
                    blnIsTruckChecked = True
                End If
                If (ThisVehicle.strVehicleName = "HS20 Alternate Military" And ThisVehicle.bIsLiveLoadItem = True) Then
                    ThisVehicle.bIsLiveLoadItem = False
                    blnIsTandemChecked = True
                End If
                If ThisVehicle.strVehicleName = "HL93 Truck" Then
                    blnIsHL93TruckChecked = ThisVehicle.bIsLiveLoadItem
                End If
                If ThisVehicle.strVehicleName = "HL93 Tandem" Then
                    blnIsHL93TandemChecked = ThisVehicle.bIsLiveLoadItem
                End If
            Next
        End If

        frm_21_Results.txt_Results.Text = ""

        'Calculate area of steel provided for each member:
        With MyCulv.ReinfTable

            'Divide dblSpacing by 2 to account for double layer on wall, and for top/bottom in slab/floor
            '(assumes same quantity of reinforcing on each side)

            With .a1
                ' Provided area is bar area times 12 divided by spacing, that is, the area in a
                ' 12-inch width: 0.31 at 6 in gives 0.62. Effective depth is wall thickness less
                ' cover less half a bar diameter: 12 - 2 - 0.625/2 = 9.6875.
                .dblAsProv = ConcreteDesign.BarArea(.iBarSize) * 12.0# / .dblSpacing
                .dbl_de = MyCulv.Geometry.dblExtWallThick - MyCulv.ConcreteCover.dblEdgeClTypical - ConcreteDesign.BarDiameter(.iBarSize) / 2.0#
            End With

            With .a2
                ' For a2, b1 and b2 the denominator is twice the spacing, so the same 0.31 bar at
                ' 6 in gives 0.31, half the a1 result. The other marks use the single spacing.
                .dblAsProv = ConcreteDesign.BarArea(.iBarSize) * 12.0# / (2.0# * .dblSpacing)
                .dbl_de = MyCulv.Geometry.dblIntWallThick - MyCulv.ConcreteCover.dblEdgeClTypical - ConcreteDesign.BarDiameter(.iBarSize) / 2.0#
            End With

            With .b1
                .dblAsProv = ConcreteDesign.BarArea(.iBarSize) * 12.0# / (2.0# * .dblSpacing)
            End With

            With .b2
                .dblAsProv = ConcreteDesign.BarArea(.iBarSize) * 12.0# / (2.0# * .dblSpacing)
            End With

            With .e1
                .dblAsProv = ConcreteDesign.BarArea(.iBarSize) * 12.0# / .dblSpacing
            End With

            With .e2
                .dblAsProv = ConcreteDesign.BarArea(.iBarSize) * 12.0# / .dblSpacing
            End With

            With .f1
                .dblAsProv = ConcreteDesign.BarArea(.iBarSize) * 12.0# / .dblSpacing
            End With

            With .k1
                .dblAsProv = ConcreteDesign.BarArea(.iBarSize) * 12.0# / .dblSpacing
                ' Slab marks k1, k2 and k3 take their depth from the slab thickness less the
                ' integral wearing surface and the typical cover. With 10 in slab, 0.5 in wear, 2
                ' in cover and a 0.625 in bar: 10 - 0.5 - 2 - 0.3125 = 7.1875.
                .dbl_de = MyCulv.Geometry.dblSlabThick - MyCulv.Geometry.dblIntegralWearThick - MyCulv.ConcreteCover.dblEdgeClTypical - ConcreteDesign.BarDiameter(.iBarSize) / 2.0#
            End With

            With .k2
                .dblAsProv = ConcreteDesign.BarArea(.iBarSize) * 12.0# / .dblSpacing
                ' k2 gets a depth only in multi-cell culverts; for a single cell its depth is left
                ' as it already is.
                If MyCulv.Geometry.iNoOfCells <> 1 Then
                    .dbl_de = MyCulv.Geometry.dblSlabThick - MyCulv.Geometry.dblIntegralWearThick - _
                    MyCulv.ConcreteCover.dblEdgeClTypical - ConcreteDesign.BarDiameter(.iBarSize) / 2.0#
                End If
            End With

            With .k3
                .dblAsProv = ConcreteDesign.BarArea(.iBarSize) * 12.0# / .dblSpacing
                .dbl_de = MyCulv.Geometry.dblSlabThick - MyCulv.Geometry.dblIntegralWearThick - _
                MyCulv.ConcreteCover.dblEdgeClTypical - ConcreteDesign.BarDiameter(.iBarSize) / 2.0#
            End With

            With .k4
                .dblAsProv = ConcreteDesign.BarArea(.iBarSize) * 12.0# / .dblSpacing
            End With

            With .k6
                .dblAsProv = ConcreteDesign.BarArea(.iBarSize) * 12.0# / .dblSpacing
                ' k6 and k7 are measured with the top-of-slab cover and without deducting the
                ' wearing surface, unlike k1 to k3.
                .dbl_de = MyCulv.Geometry.dblSlabThick - MyCulv.ConcreteCover.dblEdgeClTopOfSlab - ConcreteDesign.BarDiameter(.iBarSize) / 2.0#
            End With

            With .k7
                .dblAsProv = ConcreteDesign.BarArea(.iBarSize) * 12.0# / .dblSpacing
                .dbl_de = MyCulv.Geometry.dblSlabThick - MyCulv.ConcreteCover.dblEdgeClTopOfSlab - ConcreteDesign.BarDiameter(.iBarSize) / 2.0#
            End With

            With .m1
                .dblAsProv = ConcreteDesign.BarArea(.iBarSize) * 12.0# / .dblSpacing
                ' Floor marks m1 to m3 deduct the mud-mat thickness and use the top-of-floor
                ' cover; m2, like k2, is set only for more than one cell.
                .dbl_de = MyCulv.Geometry.dblFloorThick - MyCulv.Geometry.dblMudMatThick - MyCulv.ConcreteCover.dblEdgeClTopOfFloor - ConcreteDesign.BarDiameter(.iBarSize) / 2.0#
            End With

            With .m2
                .dblAsProv = ConcreteDesign.BarArea(.iBarSize) * 12.0# / .dblSpacing
                If MyCulv.Geometry.iNoOfCells <> 1 Then
                    .dbl_de = MyCulv.Geometry.dblFloorThick - MyCulv.Geometry.dblMudMatThick - MyCulv.ConcreteCover.dblEdgeClTopOfFloor - ConcreteDesign.BarDiameter(.iBarSize) / 2.0#
                End If
            End With

            With .m3
                .dblAsProv = ConcreteDesign.BarArea(.iBarSize) * 12.0# / .dblSpacing
                .dbl_de = MyCulv.Geometry.dblFloorThick - MyCulv.Geometry.dblMudMatThick - MyCulv.ConcreteCover.dblEdgeClTopOfFloor - ConcreteDesign.BarDiameter(.iBarSize) / 2.0#
            End With

            With .m4
                .dblAsProv = ConcreteDesign.BarArea(.iBarSize) * 12.0# / .dblSpacing
            End With

            With .m6
                .dblAsProv = ConcreteDesign.BarArea(.iBarSize) * 12.0# / .dblSpacing
                ' m6 and m7 use the bottom-of-floor cover and no mud-mat deduction.
                .dbl_de = MyCulv.Geometry.dblFloorThick - MyCulv.ConcreteCover.dblEdgeClBottomOfFloor - ConcreteDesign.BarDiameter(.iBarSize) / 2.0#
            End With

            With .m7
                .dblAsProv = ConcreteDesign.BarArea(.iBarSize) * 12.0# / .dblSpacing
                .dbl_de = MyCulv.Geometry.dblFloorThick - MyCulv.ConcreteCover.dblEdgeClBottomOfFloor - ConcreteDesign.BarDiameter(.iBarSize) / 2.0#
            End With

        End With


        '********************************************************* Loads *******************************************
        ' The analysis runs before the input echo, which prints the soil-structure factor and
        ' surcharge height it computes, and before any check, because every check reads the
        ' SectionForces it produces.
        PerformStructAnalysis(MyCulv)

        ' The long report gets the echo, sign convention and analysis; the short report gets the
        ' echo plus a summary of the reinforcing table instead.
        strTempTools = ReportWriter.GetInputEchoReport(MyCulv)
        strTempTools += ReportWriter.GetSignConvention()
        strTempShortTools = ReportWriter.GetInputEchoReport(MyCulv)

        strTempShortTools += ReportWriter.GetTableSummary(MyCulv.Geometry, MyCulv.ReinfTable)

        strTempTools += ReportWriter.GetStructuralAnalysisReport(MyCulv)

        '********************************************************* Design Check *******************************************

        'Checks slab for given section forces
        frm_01_MainAppForm.ProgBar_MainForm1.Value = 70
        frm_01_MainAppForm.stat_MainForm1.Text = "Checking Slab Design"
        frm_01_MainAppForm.Refresh()
        ' Each check's report goes to both long and short reports, and its non-compliance log to
        ' the results text, so the order of the checks sets the order of sections in all three.
        NewDesignCheck = DesignCheck.GetSlabDesignCheck(MyCulv.Geometry, MyCulv.StructAnalysis, MyCulv.ResistFactors, MyCulv.SectionForces, MyCulv.Materials, MyCulv.ConcreteCover, MyCulv.LoadFactors, MyCulv.ReinfTable, MyCulv.VehicleList, MyCulv.CulvertOptions)
        strTempTools += NewDesignCheck.strReport
        strTempShortTools += NewDesignCheck.strReport
        strTempShortTools_SrVrs += NewDesignCheck.strNonCompliantLog

        'Checks floor for given section forces
        frm_01_MainAppForm.ProgBar_MainForm1.Value = 80
        frm_01_MainAppForm.stat_MainForm1.Text = "Checking Floor Design"
        frm_01_MainAppForm.Refresh()
        NewDesignCheck = DesignCheck.GetFloorDesignCheck(MyCulv.Geometry, MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.ResistFactors, MyCulv.Materials, MyCulv.ConcreteCover, MyCulv.LoadFactors, MyCulv.ReinfTable, MyCulv.VehicleList, MyCulv.CulvertOptions)
        strTempTools += NewDesignCheck.strReport
        strTempShortTools += NewDesignCheck.strReport
        strTempShortTools_SrVrs += NewDesignCheck.strNonCompliantLog

        'Checks wall for given section forces
        frm_01_MainAppForm.ProgBar_MainForm1.Value = 90
        frm_01_MainAppForm.stat_MainForm1.Text = "Checking Wall Design"
        frm_01_MainAppForm.Refresh()
        NewDesignCheck = DesignCheck.GetExtWallDesignCheck(MyCulv.Geometry, MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.ResistFactors, MyCulv.Materials, MyCulv.ConcreteCover, MyCulv.LoadFactors, MyCulv.ReinfTable, MyCulv.CulvertOptions)
        strTempTools += NewDesignCheck.strReport
        strTempShortTools += NewDesignCheck.strReport
        strTempShortTools_SrVrs += NewDesignCheck.strNonCompliantLog

        ' The interior wall check runs only for twin and triple culverts.
        If MyCulv.Geometry.iNoOfCells > 1 Then
            'Checks wall for given section forces
            NewDesignCheck = DesignCheck.GetIntWallDesignCheck(MyCulv.Geometry, MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.ResistFactors, MyCulv.Materials, MyCulv.ConcreteCover, MyCulv.LoadFactors, MyCulv.CulvertOptions, MyCulv.ReinfTable)
            strTempTools += NewDesignCheck.strReport
            strTempShortTools += NewDesignCheck.strReport
            strTempShortTools_SrVrs += NewDesignCheck.strNonCompliantLog
        End If

        'Checks shrinkage and temperature reinforcement
        NewDesignCheck = DesignCheck.GetShrinkAndTempDesignCheck(MyCulv.Geometry, MyCulv.Materials, MyCulv.ReinfTable)
        strTempTools += NewDesignCheck.strReport
        strTempShortTools += NewDesignCheck.strReport
        strTempShortTools_SrVrs += NewDesignCheck.strNonCompliantLog


        ' Quantities are recomputed from the checked reinforcement; any non-compliance messages
        ' from this step are added to the results text as well.
        NewDesignCheck = DesignCheck.GetUpdatedQuantities(MyCulv.Geometry, MyCulv.XSArea, MyCulv.ConcreteCover, MyCulv.ReinfTable)
        NewReinfTable = New cls_ReinfTable
        NewReinfTable.dblSlabConc = NewDesignCheck.ReinfTable.dblSlabConc
        NewReinfTable.dblWallsConc = NewDesignCheck.ReinfTable.dblWallsConc
        NewReinfTable.dblFloorConc = NewDesignCheck.ReinfTable.dblFloorConc
        NewReinfTable.dblTotalConc = NewDesignCheck.ReinfTable.dblTotalConc
        NewReinfTable.dblReinfWtPerFt = NewDesignCheck.ReinfTable.dblReinfWtPerFt
        strTempShortTools_SrVrs += NewDesignCheck.strNonCompliantLog

        ' The name mirrors the auto-design name, with "Design Check Report" in place of "Auto
        ' Design Report".
        Select Case MyCulv.Geometry.iNoOfCells
            Case 1
                NewReportLong.strReportName = "Single " & StdFunctions.ConvertInchsToFeetInches((MyCulv.Geometry.dblCellSpan)) & " x " & StdFunctions.ConvertInchsToFeetInches(MyCulv.Geometry.dblCellHeight) & " Design Check Report - Fill Depth = " & (MyCulv.Geometry.dblFillDepth / 12.0#).ToString("0.00") & " ft.txt"
            Case 2
                NewReportLong.strReportName = "Twin " & StdFunctions.ConvertInchsToFeetInches((MyCulv.Geometry.dblCellSpan)) & " x " & StdFunctions.ConvertInchsToFeetInches(MyCulv.Geometry.dblCellHeight) & " Design Check Report - Fill Depth = " & (MyCulv.Geometry.dblFillDepth / 12.0#).ToString("0.00") & " ft.txt"
            Case 3
                NewReportLong.strReportName = "Triple " & StdFunctions.ConvertInchsToFeetInches((MyCulv.Geometry.dblCellSpan)) & " x " & StdFunctions.ConvertInchsToFeetInches(MyCulv.Geometry.dblCellHeight) & " Design Check Report - Fill Depth = " & (MyCulv.Geometry.dblFillDepth / 12.0#).ToString("0.00") & " ft.txt"
        End Select

        NewReportLong.strReport = strTempTools
        ' A check stores one report pair directly on MyCulv, replacing any earlier check, unlike
        ' design, which adds per-depth entries to collections.
        MyCulv.LongCheckReport = NewReportLong
        NewReportShort.strReportName = NewReportLong.strReportName
        NewReportShort.strReport = strTempShortTools
        MyCulv.ShortCheckReport = NewReportShort

        frm_01_MainAppForm.ProgBar_MainForm1.Value = 100
        frm_01_MainAppForm.ProgBar_MainForm1.Visible = False
        frm_01_MainAppForm.stat_MainForm1.Text = "Ready"

        ' An empty log means no check added a message, and the results box then shows the pass
        ' text.
        If strTempShortTools_SrVrs = "" Then
            frm_21_Results.txt_Results.Text = "All requirements are satisfied."
        Else
            frm_21_Results.txt_Results.Text = strTempShortTools_SrVrs
        End If

        ' Restores the four saved flags; restoring the unchanged family too is harmless because
        ' its values were read before anything was altered.
        For Each ThisVehicle In MyCulv.VehicleList
            Select Case ThisVehicle.strVehicleName
                Case "HL93 Truck"
                    ThisVehicle.bIsLiveLoadItem = blnIsHL93TruckChecked
                Case "HL93 Tandem"
                    ThisVehicle.bIsLiveLoadItem = blnIsHL93TandemChecked
                Case "HS20 Truck"
                    ThisVehicle.bIsLiveLoadItem = blnIsTruckChecked
                Case "HS20 Alternate Military"
                    ThisVehicle.bIsLiveLoadItem = blnIsTandemChecked
            End Select
        Next

        ' Hands back only the quantities table; MyCulv.ReinfTable keeps the provided areas and
        ' depths written above.
        Return NewReinfTable

    End Function

    ''' <summary>
    ''' Rates the culvert by the LRFR path: HS20 vehicles are taken out of the live-load set, the
    ''' structure is analysed once, then the first active code vehicle is rated with the code
    ''' live-load envelope and each active non-code vehicle with its own section forces. For each
    ''' rated vehicle the smallest inventory and operating factors over slab, floor and walls are
    ''' kept with their locations, and summaries are written to both forms and to the long and short
    ''' rating reports.
    ''' </summary>
    Sub PerformLRFR(ByVal MyCulv As Classes)
        Dim NewReportLong As New cls_Report
        Dim NewReportShort As New cls_Report
        Dim MyRatingBasic As New cls_Rating
        Dim MyRatingService As New cls_Rating
        Dim MyRatingStrength As New cls_Rating
        Dim MyRatingExtremeEvent As New cls_Rating
        Dim StdFunctions As New StdFun

        Dim strTempRatingTools As String = ""
        Dim strTempShortTools As String = ""
        Dim strRatingLocationB As String
        Dim strTempTools As String = ""
        Dim strTempToolsSummary As String = ""

        ' Sized here, but each rating replaces it with a reference to either the code envelope or
        ' the vehicle's own array.
        Dim dblSecForcesLLIM(,,,) As Double = New Double(9, 10, 2, 1) {}

        Dim blnIsTandemChecked As Boolean
        Dim blnIsTruckChecked As Boolean

        Dim intTempNoOfCodeVehicles As Integer = 0
        Dim intTempCodeVehicleRF As Integer = 0
        Dim intTempNoOfVehicles As Integer = 0

        frm_21_Results.txt_Results.Text = ""
        frm_22_RatingResults.txt_RatingSummary.Text = ""

        Dim MyVehicle As New cls_Vehicle
        ' Only HS20 flags are saved here, and only those two are restored at the end; HL93 flags
        ' are not touched.
        For Each MyVehicle In MyCulv.VehicleList
            If (MyVehicle.strVehicleName = "HS20 Truck" And MyVehicle.bIsLiveLoadItem = True) Then
                MyVehicle.bIsLiveLoadItem = False
                blnIsTruckChecked = True
            End If
            If (MyVehicle.strVehicleName = "HS20 Alternate Military" And MyVehicle.bIsLiveLoadItem = True) Then
                MyVehicle.bIsLiveLoadItem = False
                blnIsTandemChecked = True
            End If
        Next

        'count up number of applicable vehicles applied in analysis to correctly represent TotalIterations in progress bar:
        For Each MyVehicle In MyCulv.VehicleList
            ' Active code vehicles count as one rating in total and each active non-code vehicle
            ' as one, matching the ratings the loop below performs. HL93 Truck and HL93 Tandem
            ' both active as code vehicles plus one custom vehicle give 2.
            If MyVehicle.bIsLiveLoadItem Then
                If MyVehicle.bIsCodeVehicle Then
                    If intTempNoOfCodeVehicles = 0 Then
                        intTempNoOfVehicles = intTempNoOfVehicles + 1
                        intTempNoOfCodeVehicles = intTempNoOfCodeVehicles + 1
                    End If
                Else
                    intTempNoOfVehicles = intTempNoOfVehicles + 1
                End If
            End If
        Next
        ' Reset so that the rating loop below can use the same counter to rate only the first
        ' active code vehicle.
        intTempNoOfCodeVehicles = 0

        ' One analysis serves every vehicle: the code rating reads the code envelope and each
        ' other vehicle reads the section forces the analysis stored on it.
        PerformStructAnalysis(MyCulv)

        'save rating factors for each vehicle and each controlling location (choose the smaller of the RFs at a user-specified location)
        strTempTools = ReportWriter.GetInputEchoReport(MyCulv)
        strTempTools += ReportWriter.GetRatingReinforcingTable(MyCulv.Geometry, MyCulv.CulvertOptions, MyCulv.SlabRatingTopCorner, MyCulv.SlabRatingTopLtWall, MyCulv.SlabRatingTopRtWall, MyCulv.SlabRatingBtmExt, MyCulv.SlabRatingBtmInt, MyCulv.FloorRatingBtmCorner, MyCulv.FloorRatingBtmLtWall, MyCulv.FloorRatingBtmRtWall, MyCulv.FloorRatingTopExt, MyCulv.FloorRatingTopInt, MyCulv.ExtWallRatingTopCorner, MyCulv.ExtWallRatingBtmCorner, MyCulv.ExtWallRatingMidHeight, MyCulv.IntWallRating)
        ' The short report keeps the echo and reinforcing table but not the sign convention or
        ' analysis that are appended next.
        strTempToolsSummary = strTempTools
        strTempTools += ReportWriter.GetSignConvention()
        strTempTools += ReportWriter.GetStructuralAnalysisReport(MyCulv)

        For Each MyVehicle In MyCulv.VehicleList
            ' The counter becomes 1 after the first active code vehicle, so later code vehicles in
            ' the list skip both branches and get no rating of their own; the code envelope
            ' already covers them.
            If MyVehicle.bIsLiveLoadItem And MyVehicle.bIsCodeVehicle And intTempNoOfCodeVehicles = 0 Then

                intTempCodeVehicleRF = intTempCodeVehicleRF + 1
                ' Progress goes from 45 toward 100 by rated vehicles: with 2 to rate, the first
                ' sets 45 + 55 x 0.5 = 72.5 and the second 100. Math.Min keeps the value at or
                ' below 100.
                frm_01_MainAppForm.ProgBar_MainForm1.Value = 45.0# + 55.0# * Math.Min((intTempCodeVehicleRF / intTempNoOfVehicles), 1.0#)
                frm_01_MainAppForm.stat_MainForm1.Text = "Calculating Load Rating for " & MyVehicle.strVehicleName
                frm_01_MainAppForm.Refresh()

                strTempRatingTools = strTempRatingTools + "************************" & vbCrLf
                strTempRatingTools = strTempRatingTools + "*** HL93 Load Rating ***" & vbCrLf
                strTempRatingTools = strTempRatingTools + "************************" & vbCrLf & vbCrLf

                ' The code rating uses the shared code envelope, not the section forces on the
                ' vehicle object itself.
                dblSecForcesLLIM = MyCulv.SectionForces.dblSecForcesLLIMCode

                MyRatingBasic = LoadRating.GetSlabRating(MyCulv.Geometry, MyCulv.Materials, MyCulv.ConcreteCover, MyCulv.LoadFactors, MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.ResistFactors, MyCulv.CulvertOptions, dblSecForcesLLIM, MyCulv.SlabRatingTopCorner, MyCulv.SlabRatingTopLtWall, MyCulv.SlabRatingTopRtWall, MyCulv.SlabRatingBtmExt, MyCulv.SlabRatingBtmInt, MyVehicle)
                strTempRatingTools += MyRatingBasic.strReport
                ' The slab result seeds the vehicle's factors and locations; floor and wall
                ' results below replace them only when strictly lower. Slab 1.20, floor 0.90 and
                ' exterior wall 1.05 leave 0.90 with the floor's location, and a tie keeps the
                ' earlier member.
                MyVehicle.dblInvRF = MyRatingBasic.dblInvRF
                MyVehicle.strInvLocation = MyRatingBasic.strInvLocation
                MyVehicle.dblOpRF = MyRatingBasic.dblOpRF
                MyVehicle.strOpLocation = MyRatingBasic.strOpLocation

                'get rating factors at controlling location for floor system
                MyRatingService = LoadRating.GetFloorRating(MyCulv.Geometry, MyCulv.Materials, MyCulv.ConcreteCover, MyCulv.LoadFactors, MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.ResistFactors, MyCulv.CulvertOptions, dblSecForcesLLIM, MyCulv.FloorRatingBtmCorner, MyCulv.FloorRatingBtmLtWall, MyCulv.FloorRatingBtmRtWall, MyCulv.FloorRatingTopExt, MyCulv.FloorRatingTopInt, MyVehicle)
                strTempRatingTools += MyRatingService.strReport

                ' Inventory and operating factors are compared separately, so they can end up
                ' governed at different members.
                If MyRatingService.dblInvRF < MyVehicle.dblInvRF Then
                    MyVehicle.dblInvRF = MyRatingService.dblInvRF
                    MyVehicle.strInvLocation = MyRatingService.strInvLocation
                End If

                If MyRatingService.dblOpRF < MyVehicle.dblOpRF Then
                    MyVehicle.dblOpRF = MyRatingService.dblOpRF
                    MyVehicle.strOpLocation = MyRatingService.strOpLocation
                End If

                'get rating factors at controlling location for wall system
                MyRatingStrength = LoadRating.GetExtWallRating(MyCulv.Geometry, MyCulv.Materials, MyCulv.ConcreteCover, MyCulv.LoadFactors, MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.ResistFactors, MyCulv.CulvertOptions, dblSecForcesLLIM, MyCulv.ExtWallRatingTopCorner, MyCulv.ExtWallRatingMidHeight, MyCulv.ExtWallRatingBtmCorner, MyVehicle)
                strTempRatingTools += MyRatingStrength.strReport

                If MyRatingStrength.dblInvRF < MyVehicle.dblInvRF Then
                    MyVehicle.dblInvRF = MyRatingStrength.dblInvRF
                    MyVehicle.strInvLocation = MyRatingStrength.strInvLocation
                End If

                If MyRatingStrength.dblOpRF < MyVehicle.dblOpRF Then
                    MyVehicle.dblOpRF = MyRatingStrength.dblOpRF
                    MyVehicle.strOpLocation = MyRatingStrength.strOpLocation
                End If

                ' The interior wall is rated only for twin and triple culverts.
                If MyCulv.Geometry.iNoOfCells > 1 Then
                    'get rating factors at controlling location for wall system
                    MyRatingExtremeEvent = LoadRating.GetIntWallRating(MyCulv.Geometry, MyCulv.Materials, MyCulv.ConcreteCover, MyCulv.LoadFactors, MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.ResistFactors, MyCulv.CulvertOptions, dblSecForcesLLIM, MyCulv.IntWallRating, MyVehicle)
                    strTempRatingTools += MyRatingExtremeEvent.strReport

                    If MyRatingExtremeEvent.dblInvRF < MyVehicle.dblInvRF Then
                        MyVehicle.dblInvRF = MyRatingExtremeEvent.dblInvRF
                        MyVehicle.strInvLocation = MyRatingExtremeEvent.strInvLocation
                    End If

                    If MyRatingExtremeEvent.dblOpRF < MyVehicle.dblOpRF Then
                        MyVehicle.dblOpRF = MyRatingExtremeEvent.dblOpRF
                        MyVehicle.strOpLocation = MyRatingExtremeEvent.strOpLocation
                    End If
                End If

                intTempNoOfCodeVehicles = intTempNoOfCodeVehicles + 1

            ElseIf MyVehicle.bIsLiveLoadItem And Not MyVehicle.bIsCodeVehicle Then
                intTempCodeVehicleRF = intTempCodeVehicleRF + 1
                ' No Math.Min is used here; the counting loop above counts exactly these vehicles,
                ' so the fraction reaches 1 at most and the value 100.
                frm_01_MainAppForm.ProgBar_MainForm1.Value = 45.0# + 55.0# * (intTempCodeVehicleRF / intTempNoOfVehicles)
                frm_01_MainAppForm.stat_MainForm1.Text = "Calculating Load Rating for " & MyVehicle.strVehicleName
                frm_01_MainAppForm.Refresh()

                ' The star rows are 20 plus the name length, matching the width of the title line:
                ' a 6-character name gives 26 stars and "*** " + 6 + " Load Rating ***" is also 26
                ' characters.
                strTempRatingTools = strTempRatingTools + "********************"
                For w As Integer = 1 To MyVehicle.strVehicleName.Length
                    strTempRatingTools = strTempRatingTools + "*"
                Next
                strTempRatingTools = strTempRatingTools + vbCrLf & "*** " & MyVehicle.strVehicleName & " Load Rating ***" & vbCrLf
                strTempRatingTools = strTempRatingTools + "********************"
                For w As Integer = 1 To MyVehicle.strVehicleName.Length
                    strTempRatingTools = strTempRatingTools + "*"
                Next
                strTempRatingTools = strTempRatingTools + vbCrLf & vbCrLf

                ' A non-code vehicle is rated with its own live-load section forces, which are
                ' zero if the analysis neglected live load at this depth.
                dblSecForcesLLIM = MyVehicle.dblSecForcesLLIM
                MyRatingBasic = LoadRating.GetSlabRating(MyCulv.Geometry, MyCulv.Materials, MyCulv.ConcreteCover, MyCulv.LoadFactors, MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.ResistFactors, MyCulv.CulvertOptions, dblSecForcesLLIM, MyCulv.SlabRatingTopCorner, MyCulv.SlabRatingTopLtWall, MyCulv.SlabRatingTopRtWall, MyCulv.SlabRatingBtmExt, MyCulv.SlabRatingBtmInt, MyVehicle)
                strTempRatingTools += MyRatingBasic.strReport
                MyVehicle.dblInvRF = MyRatingBasic.dblInvRF
                MyVehicle.strInvLocation = MyRatingBasic.strInvLocation
                MyVehicle.dblOpRF = MyRatingBasic.dblOpRF
                MyVehicle.strOpLocation = MyRatingBasic.strOpLocation

                'get rating factors at controlling location for floor system
                MyRatingService = LoadRating.GetFloorRating(MyCulv.Geometry, MyCulv.Materials, MyCulv.ConcreteCover, MyCulv.LoadFactors, MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.ResistFactors, MyCulv.CulvertOptions, dblSecForcesLLIM, MyCulv.FloorRatingBtmCorner, MyCulv.FloorRatingBtmLtWall, MyCulv.FloorRatingBtmRtWall, MyCulv.FloorRatingTopExt, MyCulv.FloorRatingTopInt, MyVehicle)
                strTempRatingTools += MyRatingService.strReport

                If MyRatingService.dblInvRF < MyVehicle.dblInvRF Then
                    MyVehicle.dblInvRF = MyRatingService.dblInvRF
                    MyVehicle.strInvLocation = MyRatingService.strInvLocation
                End If

                If MyRatingService.dblOpRF < MyVehicle.dblOpRF Then
                    MyVehicle.dblOpRF = MyRatingService.dblOpRF
                    MyVehicle.strOpLocation = MyRatingService.strOpLocation
                End If

                'get rating factors at controlling location for wall system
                MyRatingStrength = LoadRating.GetExtWallRating(MyCulv.Geometry, MyCulv.Materials, MyCulv.ConcreteCover, MyCulv.LoadFactors, MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.ResistFactors, MyCulv.CulvertOptions, dblSecForcesLLIM, MyCulv.ExtWallRatingTopCorner, MyCulv.ExtWallRatingMidHeight, MyCulv.ExtWallRatingBtmCorner, MyVehicle)
                strTempRatingTools += MyRatingStrength.strReport

                If MyRatingStrength.dblInvRF < MyVehicle.dblInvRF Then
                    MyVehicle.dblInvRF = MyRatingStrength.dblInvRF
                    MyVehicle.strInvLocation = MyRatingStrength.strInvLocation
                End If

                If MyRatingStrength.dblOpRF < MyVehicle.dblOpRF Then
                    MyVehicle.dblOpRF = MyRatingStrength.dblOpRF
                    MyVehicle.strOpLocation = MyRatingStrength.strOpLocation
                End If

                If MyCulv.Geometry.iNoOfCells > 1 Then
                    'get rating factors at controlling location for wall system
                    MyRatingExtremeEvent = LoadRating.GetIntWallRating(MyCulv.Geometry, MyCulv.Materials, MyCulv.ConcreteCover, MyCulv.LoadFactors, MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.ResistFactors, MyCulv.CulvertOptions, dblSecForcesLLIM, MyCulv.IntWallRating, MyVehicle)
                    strTempRatingTools += MyRatingExtremeEvent.strReport

                    If MyRatingExtremeEvent.dblInvRF < MyVehicle.dblInvRF Then
                        MyVehicle.dblInvRF = MyRatingExtremeEvent.dblInvRF
                        MyVehicle.strInvLocation = MyRatingExtremeEvent.strInvLocation
                    End If

                    If MyRatingExtremeEvent.dblOpRF < MyVehicle.dblOpRF Then
                        MyVehicle.dblOpRF = MyRatingExtremeEvent.dblOpRF
                        MyVehicle.strOpLocation = MyRatingExtremeEvent.strOpLocation
                    End If
                End If

            End If
        Next

        ' Reset again so the summary loop picks the same first code vehicle that was rated.
        intTempNoOfCodeVehicles = 0

        strTempTools += strTempRatingTools

        'save inventory/operating RF summary:
        strRatingLocationB = "***************************" & vbCrLf
        strRatingLocationB += "*** Load Rating Summary ***" & vbCrLf
        strRatingLocationB += "***************************" & vbCrLf & vbCrLf
        strTempTools += strRatingLocationB
        ' The same banner heads the summary in both reports.
        strTempToolsSummary = strTempToolsSummary & strRatingLocationB

        For Each MyVehicle In MyCulv.VehicleList
            ' The first active code vehicle holds the rating factors, and this loop uses the same
            ' first-match rule, so the summary prints that vehicle's values.
            If MyVehicle.bIsLiveLoadItem And MyVehicle.bIsCodeVehicle And intTempNoOfCodeVehicles = 0 Then
                'only show HL93 rating if it was performed:

                strTempShortTools += "HL93 - Inventory Rating" & vbCrLf
                ' The rating weight is the factor times 36: a factor of 0.85 is printed as 30.6
                ' tons.
                strTempShortTools = strTempShortTools & "Rating Factor = " & MyVehicle.dblInvRF.ToString("0.00") & " - Rating Weight = " & (MyVehicle.dblInvRF * 36.0#).ToString("0.0") & " Tons" & vbCrLf
                strTempShortTools = strTempShortTools & "Governing Location is " & MyVehicle.strInvLocation & vbCrLf & vbCrLf
                strTempShortTools += "HL93 - Operating Rating" & vbCrLf
                strTempShortTools = strTempShortTools & "Rating Factor = " & MyVehicle.dblOpRF.ToString("0.00") & " - Rating Weight = " & (MyVehicle.dblOpRF * 36.0#).ToString("0.0") & " Tons" & vbCrLf
                strTempShortTools = strTempShortTools & "Governing Location is " & MyVehicle.strOpLocation & vbCrLf & vbCrLf

                intTempNoOfCodeVehicles = intTempNoOfCodeVehicles + 1

            ElseIf MyVehicle.bIsLiveLoadItem And Not MyVehicle.bIsCodeVehicle Then
                strTempShortTools = strTempShortTools & MyVehicle.strVehicleName & " - Operating Rating" & vbCrLf
                ' Non-code vehicles report only the operating rating, weighted by half the
                ' vehicle's total weight: factor 0.85 and total 80 give 34.0.
                strTempShortTools = strTempShortTools & "Rating Factor = " & MyVehicle.dblOpRF.ToString("0.00") & " - Rating Weight = " & (MyVehicle.dblOpRF * MyVehicle.dblTotalWt / 2.0#).ToString("0.0") & " Tons" & vbCrLf
                strTempShortTools = strTempShortTools & "Governing Location is " & MyVehicle.strOpLocation & vbCrLf & vbCrLf

            End If
        Next

        ' Built before the HS20 flags are restored, so the table reflects the vehicle set that was
        ' rated.
        Dim strRatingSummaryTable As String = ReportWriter.GetRatingSummaryTable(MyCulv.Geometry, MyCulv.CulvertOptions, MyCulv.VehicleList)
        For Each MyVehicle In MyCulv.VehicleList
            Select Case MyVehicle.strVehicleName
                Case "HS20 Truck"
                    MyVehicle.bIsLiveLoadItem = blnIsTruckChecked
                Case "HS20 Alternate Military"
                    MyVehicle.bIsLiveLoadItem = blnIsTandemChecked
            End Select
        Next
        ' The long report gets the summary text followed by the rating summary table; the short
        ' report does not include the table.
        strTempTools = strTempTools & strTempShortTools & vbCrLf & strRatingSummaryTable
        strTempToolsSummary = strTempToolsSummary & strTempShortTools

        frm_21_Results.txt_Results.Text = strTempShortTools
        frm_22_RatingResults.txt_RatingSummary.Text = strTempShortTools

        Select Case MyCulv.Geometry.iNoOfCells
            Case 1
                ' Long and short names differ only in their suffix; a cell count other than 1 to 3
                ' leaves both names unset.
                NewReportLong.strReportName = "Single " & StdFunctions.ConvertInchsToFeetInches((MyCulv.Geometry.dblCellSpan)) & " x " & StdFunctions.ConvertInchsToFeetInches(MyCulv.Geometry.dblCellHeight) & " Load Rating Report - Fill Depth = " & (MyCulv.Geometry.dblFillDepth / 12.0#).ToString("0.00") & " ft.txt" & " - Long Report"
                NewReportShort.strReportName = "Single " & StdFunctions.ConvertInchsToFeetInches((MyCulv.Geometry.dblCellSpan)) & " x " & StdFunctions.ConvertInchsToFeetInches(MyCulv.Geometry.dblCellHeight) & " Load Rating Report - Fill Depth = " & (MyCulv.Geometry.dblFillDepth / 12.0#).ToString("0.00") & " ft.txt" & " - Short Report"
            Case 2
                NewReportLong.strReportName = "Twin " & StdFunctions.ConvertInchsToFeetInches((MyCulv.Geometry.dblCellSpan)) & " x " & StdFunctions.ConvertInchsToFeetInches(MyCulv.Geometry.dblCellHeight) & " Load Rating Report - Fill Depth = " & (MyCulv.Geometry.dblFillDepth / 12.0#).ToString("0.00") & " ft.txt" & " - Long Report"
                NewReportShort.strReportName = "Twin " & StdFunctions.ConvertInchsToFeetInches((MyCulv.Geometry.dblCellSpan)) & " x " & StdFunctions.ConvertInchsToFeetInches(MyCulv.Geometry.dblCellHeight) & " Load Rating Report - Fill Depth = " & (MyCulv.Geometry.dblFillDepth / 12.0#).ToString("0.00") & " ft.txt" & " - Short Report"
            Case 3
                NewReportLong.strReportName = "Triple " & StdFunctions.ConvertInchsToFeetInches((MyCulv.Geometry.dblCellSpan)) & " x " & StdFunctions.ConvertInchsToFeetInches(MyCulv.Geometry.dblCellHeight) & " Load Rating Report - Fill Depth = " & (MyCulv.Geometry.dblFillDepth / 12.0#).ToString("0.00") & " ft.txt" & " - Long Report"
                NewReportShort.strReportName = "Triple " & StdFunctions.ConvertInchsToFeetInches((MyCulv.Geometry.dblCellSpan)) & " x " & StdFunctions.ConvertInchsToFeetInches(MyCulv.Geometry.dblCellHeight) & " Load Rating Report - Fill Depth = " & (MyCulv.Geometry.dblFillDepth / 12.0#).ToString("0.00") & " ft.txt" & " - Short Report"
        End Select

        NewReportLong.strReport = strTempTools
        ' Each rating stores one report pair on MyCulv, replacing the one from any earlier rating.
        MyCulv.LongRatingReport = NewReportLong
        NewReportShort.strReport = strTempToolsSummary
        MyCulv.ShortRatingReport = NewReportShort

        frm_01_MainAppForm.ProgBar_MainForm1.Value = 100
        frm_01_MainAppForm.ProgBar_MainForm1.Visible = False
        frm_01_MainAppForm.stat_MainForm1.Text = "Ready"

    End Sub

    ''' <summary>
    ''' Rates the culvert by the LFR path with the same flow as PerformLRFR. The HL93 vehicles, not
    ''' HS20, are taken out of the live-load set, lane load is switched off for the run, and the
    ''' code rating is headed "HS20". Both settings are restored after the summaries are written.
    ''' </summary>
    Sub PerformLFR(ByVal MyCulv As Classes)

        Dim NewReportLong As New cls_Report
        Dim NewReportShort As New cls_Report
        Dim MyRatingBasic As New cls_Rating
        Dim MyRatingService As New cls_Rating
        Dim MyRatingStrength As New cls_Rating
        Dim MyRatingExtremeEvent As New cls_Rating
        Dim StdFunctions As New StdFun

        Dim MyVehicle As New cls_Vehicle

        Dim strTempRatingTools As String = ""
        Dim strTempShortTools As String = ""

        Dim strRatingLocationB As String

        Dim strTempTools As String = ""
        Dim strTempToolsSummary As String = ""

        Dim dblSecForcesLLIM(,,,) As Double = New Double(9, 10, 2, 1) {}

        Dim blnIsTandemChecked As Boolean
        Dim blnIsTruckChecked As Boolean
        Dim blnIsLaneApplied As Boolean

        Dim intTempNoOfCodeVehicles As Integer = 0
        Dim intTempCodeVehicleRF As Integer = 0
        Dim intTempNoOfVehicles As Integer = 0

        frm_21_Results.txt_Results.Text = ""
        frm_22_RatingResults.txt_RatingSummary.Text = ""

        ' The HL93 flags are saved in variables named for the truck and tandem and are restored
        ' from them at the end.
        For Each MyVehicle In MyCulv.VehicleList
            If (MyVehicle.strVehicleName = "HL93 Truck" And MyVehicle.bIsLiveLoadItem = True) Then
                MyVehicle.bIsLiveLoadItem = False
                blnIsTruckChecked = True
            End If
            If (MyVehicle.strVehicleName = "HL93 Tandem" And MyVehicle.bIsLiveLoadItem = True) Then
                MyVehicle.bIsLiveLoadItem = False
                blnIsTandemChecked = True
            End If
        Next
        'count up number of applicable vehicles applied in analysis to correctly represent TotalIterations in progress bar:
        For Each MyVehicle In MyCulv.VehicleList
            If MyVehicle.bIsLiveLoadItem Then
                If MyVehicle.bIsCodeVehicle Then
                    If intTempNoOfCodeVehicles = 0 Then
                        intTempNoOfVehicles = intTempNoOfVehicles + 1
                        intTempNoOfCodeVehicles = intTempNoOfCodeVehicles + 1
                    End If
                Else
                    intTempNoOfVehicles = intTempNoOfVehicles + 1
                End If
            End If
        Next
        intTempNoOfCodeVehicles = 0

        'set bIsLaneLoadApplied to false for LFR rating (only vehicular loads considered)
        If MyCulv.CulvertOptions.bIsLaneLoadApplied = True Then
            ' Lane load is turned off before PerformStructAnalysis so the analysis uses vehicle
            ' loads only; the original True is kept for the restore.
            blnIsLaneApplied = True
            MyCulv.CulvertOptions.bIsLaneLoadApplied = False
        End If

        ' From here the flow matches PerformLRFR: one analysis, then ratings per vehicle using the
        ' code envelope or the vehicle's own section forces.
        PerformStructAnalysis(MyCulv)

        strTempTools = ReportWriter.GetInputEchoReport(MyCulv)
        strTempTools += ReportWriter.GetRatingReinforcingTable(MyCulv.Geometry, MyCulv.CulvertOptions, MyCulv.SlabRatingTopCorner, MyCulv.SlabRatingTopLtWall, MyCulv.SlabRatingTopRtWall, MyCulv.SlabRatingBtmExt, MyCulv.SlabRatingBtmInt, MyCulv.FloorRatingBtmCorner, MyCulv.FloorRatingBtmLtWall, MyCulv.FloorRatingBtmRtWall, MyCulv.FloorRatingTopExt, MyCulv.FloorRatingTopInt, MyCulv.ExtWallRatingTopCorner, MyCulv.ExtWallRatingBtmCorner, MyCulv.ExtWallRatingMidHeight, MyCulv.IntWallRating)
        strTempToolsSummary = strTempTools
        strTempTools += ReportWriter.GetSignConvention()
        strTempTools += ReportWriter.GetStructuralAnalysisReport(MyCulv)


        For Each MyVehicle In MyCulv.VehicleList
            ' As in PerformLRFR, only the first active code vehicle is rated, with the code
            ' envelope.
            If MyVehicle.bIsLiveLoadItem And MyVehicle.bIsCodeVehicle And intTempNoOfCodeVehicles = 0 Then
                intTempCodeVehicleRF = intTempCodeVehicleRF + 1
                frm_01_MainAppForm.ProgBar_MainForm1.Value = 45.0# + 55.0# * Math.Min((intTempCodeVehicleRF / intTempNoOfVehicles), 1.0#)
                frm_01_MainAppForm.stat_MainForm1.Text = "Calculating Load Rating for " & MyVehicle.strVehicleName
                frm_01_MainAppForm.Refresh()

                strTempRatingTools = strTempRatingTools + "************************" & vbCrLf
                strTempRatingTools = strTempRatingTools + "*** HS20 Load Rating ***" & vbCrLf
                strTempRatingTools = strTempRatingTools + "************************" & vbCrLf & vbCrLf

                ' The code rating reads the shared code envelope, which the analysis builds
                ' outside design mode as well.
                dblSecForcesLLIM = MyCulv.SectionForces.dblSecForcesLLIMCode

                MyRatingBasic = LoadRating.GetSlabRating(MyCulv.Geometry, MyCulv.Materials, MyCulv.ConcreteCover, MyCulv.LoadFactors, MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.ResistFactors, MyCulv.CulvertOptions, dblSecForcesLLIM, MyCulv.SlabRatingTopCorner, MyCulv.SlabRatingTopLtWall, MyCulv.SlabRatingTopRtWall, MyCulv.SlabRatingBtmExt, MyCulv.SlabRatingBtmInt, MyVehicle)
                strTempRatingTools += MyRatingBasic.strReport
                MyVehicle.dblInvRF = MyRatingBasic.dblInvRF
                MyVehicle.strInvLocation = MyRatingBasic.strInvLocation
                MyVehicle.dblOpRF = MyRatingBasic.dblOpRF
                MyVehicle.strOpLocation = MyRatingBasic.strOpLocation

                'get rating factors at controlling location for floor system
                MyRatingService = LoadRating.GetFloorRating(MyCulv.Geometry, MyCulv.Materials, MyCulv.ConcreteCover, MyCulv.LoadFactors, MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.ResistFactors, MyCulv.CulvertOptions, dblSecForcesLLIM, MyCulv.FloorRatingBtmCorner, MyCulv.FloorRatingBtmLtWall, MyCulv.FloorRatingBtmRtWall, MyCulv.FloorRatingTopExt, MyCulv.FloorRatingTopInt, MyVehicle)
                strTempRatingTools += MyRatingService.strReport

                If MyRatingService.dblInvRF < MyVehicle.dblInvRF Then
                    MyVehicle.dblInvRF = MyRatingService.dblInvRF
                    MyVehicle.strInvLocation = MyRatingService.strInvLocation
                End If

                If MyRatingService.dblOpRF < MyVehicle.dblOpRF Then
                    MyVehicle.dblOpRF = MyRatingService.dblOpRF
                    MyVehicle.strOpLocation = MyRatingService.strOpLocation
                End If

                'get rating factors at controlling location for wall system
                MyRatingStrength = LoadRating.GetExtWallRating(MyCulv.Geometry, MyCulv.Materials, MyCulv.ConcreteCover, MyCulv.LoadFactors, MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.ResistFactors, MyCulv.CulvertOptions, dblSecForcesLLIM, MyCulv.ExtWallRatingTopCorner, MyCulv.ExtWallRatingMidHeight, MyCulv.ExtWallRatingBtmCorner, MyVehicle)
                strTempRatingTools += MyRatingStrength.strReport

                If MyRatingStrength.dblInvRF < MyVehicle.dblInvRF Then
                    MyVehicle.dblInvRF = MyRatingStrength.dblInvRF
                    MyVehicle.strInvLocation = MyRatingStrength.strInvLocation
                End If

                If MyRatingStrength.dblOpRF < MyVehicle.dblOpRF Then
                    MyVehicle.dblOpRF = MyRatingStrength.dblOpRF
                    MyVehicle.strOpLocation = MyRatingStrength.strOpLocation
                End If

                If MyCulv.Geometry.iNoOfCells > 1 Then
                    'get rating factors at controlling location for wall system
                    MyRatingExtremeEvent = LoadRating.GetIntWallRating(MyCulv.Geometry, MyCulv.Materials, MyCulv.ConcreteCover, MyCulv.LoadFactors, MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.ResistFactors, MyCulv.CulvertOptions, dblSecForcesLLIM, MyCulv.IntWallRating, MyVehicle)
                    strTempRatingTools += MyRatingExtremeEvent.strReport

                    If MyRatingExtremeEvent.dblInvRF < MyVehicle.dblInvRF Then
                        MyVehicle.dblInvRF = MyRatingExtremeEvent.dblInvRF
                        MyVehicle.strInvLocation = MyRatingExtremeEvent.strInvLocation
                    End If

                    If MyRatingExtremeEvent.dblOpRF < MyVehicle.dblOpRF Then
                        MyVehicle.dblOpRF = MyRatingExtremeEvent.dblOpRF
                        MyVehicle.strOpLocation = MyRatingExtremeEvent.strOpLocation
                    End If
                End If

                intTempNoOfCodeVehicles = intTempNoOfCodeVehicles + 1

            ElseIf MyVehicle.bIsLiveLoadItem And Not MyVehicle.bIsCodeVehicle Then
                intTempCodeVehicleRF = intTempCodeVehicleRF + 1
                frm_01_MainAppForm.ProgBar_MainForm1.Value = 45.0# + 55.0# * (intTempCodeVehicleRF / intTempNoOfVehicles)
                frm_01_MainAppForm.stat_MainForm1.Text = "Calculating Load Rating for " & MyVehicle.strVehicleName
                frm_01_MainAppForm.Refresh()


                strTempRatingTools = strTempRatingTools + "********************"
                For w As Integer = 1 To MyVehicle.strVehicleName.Length
                    strTempRatingTools = strTempRatingTools + "*"
                Next
                strTempRatingTools = strTempRatingTools + vbCrLf & "*** " & MyVehicle.strVehicleName & " Load Rating ***" & vbCrLf
                strTempRatingTools = strTempRatingTools + "********************"
                For w As Integer = 1 To MyVehicle.strVehicleName.Length
                    strTempRatingTools = strTempRatingTools + "*"
                Next
                strTempRatingTools = strTempRatingTools + vbCrLf & vbCrLf

                ' Each active non-code vehicle is rated from its own stored live-load section
                ' forces.
                dblSecForcesLLIM = MyVehicle.dblSecForcesLLIM
                MyRatingBasic = LoadRating.GetSlabRating(MyCulv.Geometry, MyCulv.Materials, MyCulv.ConcreteCover, MyCulv.LoadFactors, MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.ResistFactors, MyCulv.CulvertOptions, dblSecForcesLLIM, MyCulv.SlabRatingTopCorner, MyCulv.SlabRatingTopLtWall, MyCulv.SlabRatingTopRtWall, MyCulv.SlabRatingBtmExt, MyCulv.SlabRatingBtmInt, MyVehicle)
                strTempRatingTools += MyRatingBasic.strReport
                MyVehicle.dblInvRF = MyRatingBasic.dblInvRF
                MyVehicle.strInvLocation = MyRatingBasic.strInvLocation
                MyVehicle.dblOpRF = MyRatingBasic.dblOpRF
                MyVehicle.strOpLocation = MyRatingBasic.strOpLocation

                'get rating factors at controlling location for floor system
                MyRatingService = LoadRating.GetFloorRating(MyCulv.Geometry, MyCulv.Materials, MyCulv.ConcreteCover, MyCulv.LoadFactors, MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.ResistFactors, MyCulv.CulvertOptions, dblSecForcesLLIM, MyCulv.FloorRatingBtmCorner, MyCulv.FloorRatingBtmLtWall, MyCulv.FloorRatingBtmRtWall, MyCulv.FloorRatingTopExt, MyCulv.FloorRatingTopInt, MyVehicle)
                strTempRatingTools += MyRatingService.strReport

                If MyRatingService.dblInvRF < MyVehicle.dblInvRF Then
                    MyVehicle.dblInvRF = MyRatingService.dblInvRF
                    MyVehicle.strInvLocation = MyRatingService.strInvLocation
                End If

                If MyRatingService.dblOpRF < MyVehicle.dblOpRF Then
                    MyVehicle.dblOpRF = MyRatingService.dblOpRF
                    MyVehicle.strOpLocation = MyRatingService.strOpLocation
                End If

                'get rating factors at controlling location for wall system
                MyRatingStrength = LoadRating.GetExtWallRating(MyCulv.Geometry, MyCulv.Materials, MyCulv.ConcreteCover, MyCulv.LoadFactors, MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.ResistFactors, MyCulv.CulvertOptions, dblSecForcesLLIM, MyCulv.ExtWallRatingTopCorner, MyCulv.ExtWallRatingMidHeight, MyCulv.ExtWallRatingBtmCorner, MyVehicle)
                strTempRatingTools += MyRatingStrength.strReport

                If MyRatingStrength.dblInvRF < MyVehicle.dblInvRF Then
                    MyVehicle.dblInvRF = MyRatingStrength.dblInvRF
                    MyVehicle.strInvLocation = MyRatingStrength.strInvLocation
                End If

                If MyRatingStrength.dblOpRF < MyVehicle.dblOpRF Then
                    MyVehicle.dblOpRF = MyRatingStrength.dblOpRF
                    MyVehicle.strOpLocation = MyRatingStrength.strOpLocation
                End If

                If MyCulv.Geometry.iNoOfCells > 1 Then
                    'get rating factors at controlling location for wall system
                    MyRatingExtremeEvent = LoadRating.GetIntWallRating(MyCulv.Geometry, MyCulv.Materials, MyCulv.ConcreteCover, MyCulv.LoadFactors, MyCulv.StructAnalysis, MyCulv.SectionForces, MyCulv.ResistFactors, MyCulv.CulvertOptions, dblSecForcesLLIM, MyCulv.IntWallRating, MyVehicle)
                    strTempRatingTools += MyRatingExtremeEvent.strReport

                    If MyRatingExtremeEvent.dblInvRF < MyVehicle.dblInvRF Then
                        MyVehicle.dblInvRF = MyRatingExtremeEvent.dblInvRF
                        MyVehicle.strInvLocation = MyRatingExtremeEvent.strInvLocation
                    End If

                    If MyRatingExtremeEvent.dblOpRF < MyVehicle.dblOpRF Then
                        MyVehicle.dblOpRF = MyRatingExtremeEvent.dblOpRF
                        MyVehicle.strOpLocation = MyRatingExtremeEvent.strOpLocation
                    End If
                End If
            End If
        Next

        intTempNoOfCodeVehicles = 0

        strTempTools += strTempRatingTools

        'save inventory/operating RF summary:
        strRatingLocationB = "***************************" & vbCrLf
        strRatingLocationB += "*** Load Rating Summary ***" & vbCrLf
        strRatingLocationB += "***************************" & vbCrLf & vbCrLf
        strTempTools += strRatingLocationB
        strTempToolsSummary = strTempToolsSummary & strRatingLocationB

        For Each MyVehicle In MyCulv.VehicleList
            ' The summary loop uses the same first-match rule, so it prints the factors of the
            ' code vehicle that was rated.
            If MyVehicle.bIsLiveLoadItem And MyVehicle.bIsCodeVehicle And intTempNoOfCodeVehicles = 0 Then
                'only show HS20 rating if it was performed:

                strTempShortTools += "HS20 - Inventory Rating" & vbCrLf
                strTempShortTools = strTempShortTools & "Rating Factor = " & MyVehicle.dblInvRF.ToString("0.00") & " - Rating Weight = " & (MyVehicle.dblInvRF * 36.0#).ToString("0.0") & " Tons" & vbCrLf
                strTempShortTools = strTempShortTools & "Governing Location is " & MyVehicle.strInvLocation & vbCrLf & vbCrLf
                strTempShortTools += "HS20 - Operating Rating" & vbCrLf
                strTempShortTools = strTempShortTools & "Rating Factor = " & MyVehicle.dblOpRF.ToString("0.00") & " - Rating Weight = " & (MyVehicle.dblOpRF * 36.0#).ToString("0.0") & " Tons" & vbCrLf
                strTempShortTools = strTempShortTools & "Governing Location is " & MyVehicle.strOpLocation & vbCrLf & vbCrLf

                intTempNoOfCodeVehicles = intTempNoOfCodeVehicles + 1

            ElseIf MyVehicle.bIsLiveLoadItem And Not MyVehicle.bIsCodeVehicle Then
                strTempShortTools = strTempShortTools & MyVehicle.strVehicleName & " - Operating Rating" & vbCrLf
                strTempShortTools = strTempShortTools & "Rating Factor = " & MyVehicle.dblOpRF.ToString("0.00") & " - Rating Weight = " & (MyVehicle.dblOpRF * MyVehicle.dblTotalWt / 2.0#).ToString("0.0") & " Tons" & vbCrLf
                strTempShortTools = strTempShortTools & "Governing Location is " & MyVehicle.strOpLocation & vbCrLf & vbCrLf

            End If
        Next
        ' Restores the HL93 flags saved at the start; HS20 flags were never changed in this path.
        For Each MyVehicle In MyCulv.VehicleList
            Select Case MyVehicle.strVehicleName
                Case "HL93 Truck"
                    MyVehicle.bIsLiveLoadItem = blnIsTruckChecked
                Case "HL93 Tandem"
                    MyVehicle.bIsLiveLoadItem = blnIsTandemChecked
            End Select
        Next

        ' Sets the option back to what it was: True if lane load was on, otherwise it stays False.
        MyCulv.CulvertOptions.bIsLaneLoadApplied = blnIsLaneApplied

        ' Unlike PerformLRFR, no rating summary table is appended to the long report here.
        strTempTools = strTempTools & strTempShortTools
        strTempToolsSummary = strTempToolsSummary & strTempShortTools

        ' Both forms show the same short summary.
        frm_21_Results.txt_Results.Text = strTempShortTools
        frm_22_RatingResults.txt_RatingSummary.Text = strTempShortTools

        Select Case MyCulv.Geometry.iNoOfCells
            Case 1
                NewReportLong.strReportName = "Single " & StdFunctions.ConvertInchsToFeetInches((MyCulv.Geometry.dblCellSpan)) & " x " & StdFunctions.ConvertInchsToFeetInches(MyCulv.Geometry.dblCellHeight) & " Load Rating Report - Fill Depth = " & (MyCulv.Geometry.dblFillDepth / 12.0#).ToString("0.00") & " ft.txt" & " - Long Report"
                NewReportShort.strReportName = "Single " & StdFunctions.ConvertInchsToFeetInches((MyCulv.Geometry.dblCellSpan)) & " x " & StdFunctions.ConvertInchsToFeetInches(MyCulv.Geometry.dblCellHeight) & " Load Rating Report - Fill Depth = " & (MyCulv.Geometry.dblFillDepth / 12.0#).ToString("0.00") & " ft.txt" & " - Short Report"
            Case 2
                NewReportLong.strReportName = "Twin " & StdFunctions.ConvertInchsToFeetInches((MyCulv.Geometry.dblCellSpan)) & " x " & StdFunctions.ConvertInchsToFeetInches(MyCulv.Geometry.dblCellHeight) & " Load Rating Report - Fill Depth = " & (MyCulv.Geometry.dblFillDepth / 12.0#).ToString("0.00") & " ft.txt" & " - Long Report"
                NewReportShort.strReportName = "Twin " & StdFunctions.ConvertInchsToFeetInches((MyCulv.Geometry.dblCellSpan)) & " x " & StdFunctions.ConvertInchsToFeetInches(MyCulv.Geometry.dblCellHeight) & " Load Rating Report - Fill Depth = " & (MyCulv.Geometry.dblFillDepth / 12.0#).ToString("0.00") & " ft.txt" & " - Short Report"
            Case 3
                NewReportLong.strReportName = "Triple " & StdFunctions.ConvertInchsToFeetInches((MyCulv.Geometry.dblCellSpan)) & " x " & StdFunctions.ConvertInchsToFeetInches(MyCulv.Geometry.dblCellHeight) & " Load Rating Report - Fill Depth = " & (MyCulv.Geometry.dblFillDepth / 12.0#).ToString("0.00") & " ft.txt" & " - Long Report"
                NewReportShort.strReportName = "Triple " & StdFunctions.ConvertInchsToFeetInches((MyCulv.Geometry.dblCellSpan)) & " x " & StdFunctions.ConvertInchsToFeetInches(MyCulv.Geometry.dblCellHeight) & " Load Rating Report - Fill Depth = " & (MyCulv.Geometry.dblFillDepth / 12.0#).ToString("0.00") & " ft.txt" & " - Short Report"
        End Select

        ' The long report holds the echo, reinforcing table, sign convention, analysis,
        ' per-vehicle ratings and summary; the short report holds the echo, reinforcing table and
        ' summary.
        NewReportLong.strReport = strTempTools
        MyCulv.LongRatingReport = NewReportLong
        NewReportShort.strReport = strTempToolsSummary
        MyCulv.ShortRatingReport = NewReportShort

        frm_01_MainAppForm.ProgBar_MainForm1.Value = 100
        frm_01_MainAppForm.ProgBar_MainForm1.Visible = False
        frm_01_MainAppForm.stat_MainForm1.Text = "Ready"


    End Sub

End Class
