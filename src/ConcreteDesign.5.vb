' Designs the reinforcing of a culvert exterior wall from precomputed section forces and returns
' the chosen bars, any required thicknesses and a text report. Factored and service forces are
' read at the top, mid-height and bottom of the wall. For each of three outside/inside reinforcing
' splits, GetColumnDesign sizes the outside-face k and m bars at 6, 9 and 12 in. spacings, crack
' control may enlarge them, the lightest spacing is kept, and the inside-face a bar is then sized.
' Any failure restarts the pass with the wall 0.5 in. thicker until dblMaxMembThick is passed, and
' the lightest design is then checked for shear at both ends.
Option Strict Off
Option Explicit On

Partial Module ConcreteDesign
    ''' <summary>
    ''' The outermost Catch swallows failures raised inside the main Try, so a result object is
    ''' returned even when no thickness worked. A dblReqdExtWallThick larger than
    ''' MyGeometry.dblExtWallThick means the wall was thickened and the culvert needs reanalysis.
    ''' The slab and floor maximum-reinforcing checks run, and dblReqdSlabThick and
    ''' dblReqdFloorThick are set, only when the thickness is unchanged. The slab and floor designs
    ''' passed in must already be complete, because their corner reinforcing, critical points and
    ''' k7/m7 bars feed the wall design.
    ''' </summary>
    Public Function GetExtWallDesign(ByVal MyGeometry As cls_Geometry, _
                                     ByVal MyMaterials As cls_Materials, _
                                     ByVal MyConcreteCover As cls_ConcreteCover, _
                                     ByVal MyLoadFactors As cls_LoadFactors, _
                                     ByVal MyStructAnalysis As cls_StructAnalysis, _
                                     ByVal MySectionForces As cls_SectionForces, _
                                     ByVal MySlabDesign As cls_SlabDesign, _
                                     ByVal MyFloorDesign As cls_FloorDesign, _
                                     ByVal MyResistFactors As cls_ResistFactors, _
                                     ByVal MyCulvOptions As cls_CulvOptions) As cls_ExtWallDesign

        '---------------------------------------------------------------------------
        'This function performs the concrete design of the exterior wall.
        '
        'Variable Name      Variable Type   Passed To       Returned By     Descr.
        'MyGeometery        cls_Geometry    X               --              Class containing geometry data.
        'MyMaterials        cls_Materials   X               --              Class containing materials data.
        'MyConcreteCover    cls_ConcreteCover X             --              Class containing concrete cover data.
        'MyLoadFactors      cls_LoadFactors X               --              Class containing load factors.
        'MyStructAnalysis   cls_StructAnalysis  X           --              Class containing results of structural analysis.
        'MySectionForces    cls_SectionForces   X           --              Class containing section forces.
        'MySlabDesign       cls_SlabDesign  X               --              Class containing results of slab design.
        'MyFloorDesign      cls_FloorDesign X               --              Class containing results of floor design.
        'MyResistFactors    cls_ResistFactors X             --              Class containing resistance factors.
        'MyCulvOptions      cls_CulvOptions   X             --              Class containing various culvert and program options.
        'FindCritPt         Function        X               Double          Function that calculates the location of the critical section.
        'ConvertInchsToFeetInches   Function    X           String          Function that converts a length given in inches to a text string giving feet and inches.
        'GetColumnDesign    Function        X               cls_ColumnDesign Function that calculates the wall reinforcing given moments and axial forces.
        'GetShearCapacity   Function        X               cls_ShearCapacity Function that calculates the concrete and reinforcing shear capacity.
        '
        '---------------------------------------------------------------------------
        'Initialize class.
        Dim MyStdFun As New StdFun
        ' MyColProps1 and MyColProps5 describe the top and bottom sections by face ratios for
        ' GetColumnDesign. MyColProps3 is filled later with the actual a and m bar areas and
        ' depths, so that GetInteractionDiagram can check the mid-height section. All three
        ' objects are reused across the three designs and across thickness retries. The fields set
        ' here are reassigned on every pass before use.
        Dim MyColProps1 As New cls_ColumnProperties     'Column properties at top of wall.
        Dim MyColProps3 As New cls_ColumnProperties     'Column properties at mid-height of wall.
        Dim MyColProps5 As New cls_ColumnProperties     'Column properties at bottom of wall.
        ' MyColDesign2 holds the top result and MyColDesign6 the bottom result from
        ' GetColumnDesign. dblReqdAsTens sizes the outside-face k and m bars, dblReqdAsComp sets
        ' the inside-face a bar requirement, and bIsLargerSecReqd forces a thicker wall.
        Dim MyColDesign2 As New cls_ColumnDesign
        Dim MyColDesign4 As New cls_ColumnDesign
        Dim MyColDesign6 As New cls_ColumnDesign
        Dim MyColCap1 As New cls_ColumnCapacity
        Dim MyExtWallDesign As New cls_ExtWallDesign    'Class containing reinforcing for the three (3) designs to be considered.
        Dim aBar_FinalDsn As New str_ReinfData  'Structure variable containing the reinforcing to be provided in the inside face of the exterior wall.
        ' kBar_Dsn1 and mBar_Dsn1 are working records rebuilt on each trial spacing and then
        ' stored into the matching _Spc6, _Spc9 or _Spc12 pair. An iBarSize of -1 on a k record
        ' marks a spacing that could not be designed.
        Dim kBar_Dsn1 As New str_ReinfData      'Structure variable containing the reinforcing to be provided near the top of the exterior wall.
        Dim kBar_Spc6 As New str_ReinfData      'k bar for 6 in. spacing.
        Dim kBar_Spc9 As New str_ReinfData      'k bar for 9 in. spacing.
        Dim kBar_Spc12 As New str_ReinfData     'k bar for 12 in. spacing.
        Dim mBar_Dsn1 As New str_ReinfData      'Structure variable containing the reinforcing to be provided near the bottom of the exterior wall.
        Dim mBar_Spc6 As New str_ReinfData      'm bar for 6 in. spacing.
        Dim mBar_Spc9 As New str_ReinfData      'm bar for 9 in. spacing.
        Dim mBar_Spc12 As New str_ReinfData     'm bar for 12 in. spacing.
        Dim CrackControl1 As New cls_CrackControl    'Class containing results of crack control analysis.
        Dim ShearCap1 As New cls_ShearCapacity  'Class containing the ultimate shear capacity of the top of the wall.
        Dim ShearCap2 As New cls_ShearCapacity  'Class containing the ultimate shear capacity of the bottom of the wall.
        ' Candidate inside-face bars are read through the parallel iSize, dblSpacing and dblArea
        ' arrays at a shared index. The a bar search takes the first entry whose area covers the
        ' requirement.
        Dim ReinfLimit1 As New cls_ReinfSizeAndSpacingTable1
        ' These exceptions act as control signals at three levels. sExcp1 abandons one spacing
        ' option and is caught inside the spacing loop. sExcp2 abandons the current wall thickness
        ' and is caught by a thickening handler. sExcp3 abandons the whole design and is caught by
        ' the outermost handler. Each handler also catches any other exception from its block and
        ' stores the caught object back into the variable.
        Dim sExcp1 As New Exception
        Dim sExcp2 As New Exception
        Dim sExcp3 As New Exception

        'Load local variables.
        Dim iNoOfCells As Integer = MyGeometry.iNoOfCells             'Number of cells in culvert (1 to 4).
        Dim dblBarrelLength As Double = MyGeometry.dblBarrelLength    'Length of culvert barrel (ft).
        Dim dblCellHt As Double = MyGeometry.dblCellHeight            'Height of culvert cell (in).
        Dim dblCellSpan As Double = MyGeometry.dblCellSpan            'Width of culvert cell (in).
        Dim dblEWallThk As Double = MyGeometry.dblExtWallThick        'Thickness of exterior wall (in).
        Dim dblHaunch As Double = MyGeometry.dblHaunch
        Dim dblTroughHt As Double = MyGeometry.dblTroughHeight
        Dim dblTroughLength As Double = MyGeometry.dblTroughLength
        Dim dblTroughTaperLength As Double = MyGeometry.dblTroughTaperLength
        Dim dblSlabThick As Double = MyGeometry.dblSlabThick          'Thickness of top slab (in).
        Dim dblFloorThick As Double = MyGeometry.dblFloorThick        'Thickness of floor (in).
        Dim dblWearSrfceThk As Double = MyGeometry.dblIntegralWearThick
        Dim dblMudMatThick As Double = MyGeometry.dblMudMatThick
        ' Member lengths from the structural analysis. Index 0 is used for the top slab and index
        ' 2*iNoOfCells+1 for the floor when the horizontal bar legs are measured.
        Dim dblMembLength() As Double = MyStructAnalysis.dblMembLength
        ' The force tables are indexed as (member, tenth point, component, slot). The exterior
        ' wall is member iNoOfCells, and Floor(x*10) gives the tenth-point index, with 5 at
        ' mid-height. Component 0 is axial, 1 is shear and 2 is moment, and the last index picks
        ' one of two values stored per point. The 1a/1b/1c and 2a/2b/2c tables feed the factored
        ' rows, Ser1a to Ser1c feed the service rows, and SecForcesStr feeds the shear checks and
        ' the inflection searches.
        Dim SecForcesStr1a(,,,) As Double = MySectionForces.dblSecForcesStr1a
        Dim SecForcesStr1b(,,,) As Double = MySectionForces.dblSecForcesStr1b
        Dim SecForcesStr1c(,,,) As Double = MySectionForces.dblSecForcesStr1c
        Dim SecForcesStr2a(,,,) As Double = MySectionForces.dblSecForcesStr2a
        Dim SecForcesStr2b(,,,) As Double = MySectionForces.dblSecForcesStr2b
        Dim SecForcesStr2c(,,,) As Double = MySectionForces.dblSecForcesStr2c
        Dim SecForcesStr(,,,) As Double = MySectionForces.dblSecForcesStr
        Dim SecForcesSer1a(,,,) As Double = MySectionForces.dblSecForcesSer1a
        Dim SecForcesSer1b(,,,) As Double = MySectionForces.dblSecForcesSer1b
        Dim SecForcesSer1c(,,,) As Double = MySectionForces.dblSecForcesSer1c
        Dim dblEdgeClTypical As Double = MyConcreteCover.dblEdgeClTypical
        Dim dblEdgeClBotOfFloor As Double = MyConcreteCover.dblEdgeClBottomOfFloor
        Dim dblEdgeClTopOfSlab As Double = MyConcreteCover.dblEdgeClTopOfSlab
        Dim dblEndClVertBarTop As Double = MyConcreteCover.dblEndClVertBarTop
        Dim dblEndClVertBarBottom As Double = MyConcreteCover.dblEndClVertBarBottom
        Dim dblEndClTransvBar As Double = MyConcreteCover.dblEndClTransvBar
        Dim dblExpFactorSlab As Double = MyLoadFactors.dblExposureFactorSlab
        Dim dblExpFactorExtWall As Double = MyLoadFactors.dblExposureFactorWalls
        Dim dblExpFactorFloor As Double = MyLoadFactors.dblExposureFactorFloor

        ' FindCritPt returns this location as a fraction of member length. Multiplying it by 10
        ' gives the tenth-point index used to read the force tables.
        Dim dblWorkPt As Double             'Location of critical section.
        Dim dblCritSecTop As Double         'Location of critical section at top of wall.
        Dim dblCritSecBtm As Double         'Location of critical section at bottom of wall.
        Dim dblSlabRein_de As Double        'Depth of slab reinforcing.
        Dim dblFloorRein_de As Double       'Depth of floor reinforcing.
        Dim dblMinEccentricity As Double      'Factor on axial force for minimum moment.
        Dim dblTensStress As Double
        Dim dblForces_T(11, 1) As Double    'Axial forces and moments at top of wall.
        Dim dblForcesSer_T(3, 1) As Double  'Service axial forces and moments at top of wall.
        Dim dblForces_B(11, 1) As Double    'Axial forces and moments at bottom of wall.
        Dim dblForcesSer_B(3, 1) As Double  'Service axial forces and moments at bottom of wall.
        Dim dblForces_M(11, 1) As Double    'Axial forces and moments at mid-height of wall.
        Dim dblForcesSer_M(3, 1) As Double  'Service axial forces and moments at mid-height of wall.
        Dim ReinfStressLimit_fssmax As Double
        Dim dblSrvceMomentAtCrckLoc As Double
        Dim dblSrvceAxialFrccAtCrckLoc As Double
        Dim dblBarSize(12) As Double        'Array containing bar areas.
        Dim dblReqdAs As Double             'Required area of inside face reinforcing.
        Dim dblReqdAs_k As Double           'Required area of k bar.
        Dim dblReqdAs_m As Double           'Required area of m bar.
        ' Scale factor for the reduced mid-height section. It stays 1.0 unless the mid-height
        ' reinforcing ratio falls below the minimum tested before the interaction diagram is
        ' built.
        Dim dblRatio2 As Double = 1.0
        ' Mid-height moment capacity for each load-case row, interpolated from the interaction
        ' diagram at that row's axial force.
        Dim dblCapacity(11) As Double
        Dim dblDevLength As Double          'Development length.
        Dim dblLegLength As Double
        Dim dblDevLeg As Double             'Development length leg.
        Dim dblSpacing As Double            'Assumed bar spacing.
        Dim dblEffBeamDepth As Double
        Dim dblShearForce_T As Double
        Dim dblMoment_T As Double
        Dim dblAxialForce_T As Double
        Dim dblShearForce_B As Double
        Dim dblMoment_B As Double
        Dim dblAxialForce_B As Double
        Dim dblEffDepthOfShear As Double
        Dim dblRhoMaxAs As Double
        Dim dblReqdSlabThick As Double
        Dim dblReqdFloorThick As Double
        Dim iLastVehIndex As Integer
        Dim I As Integer                    'Loop control variable.
        Dim J As Integer
        Dim K As Integer
        ' Despite the name, this array holds the total k plus m bar weight for each trial spacing:
        ' index 2 is 6 in., 3 is 9 in. and 4 is 12 in. A value of 1,000,000 marks a failed spacing
        ' so that it loses every least-weight comparison.
        Dim iBarSpacing(4) As Integer

        'Bar areas.  Array dimensions greater than total number of reinforcing sizes due to indexing.
        dblBarSize(4) = 0.2
        dblBarSize(5) = 0.31
        dblBarSize(6) = 0.44
        dblBarSize(7) = 0.6
        dblBarSize(8) = 0.79
        dblBarSize(9) = 1.0
        dblBarSize(10) = 1.27
        dblBarSize(11) = 1.56

        ' Service steel stress ceiling used by the crack-control loops. With a 60 percent limit
        ' and 60 ksi yield it is 36 ksi; without the option it is the full yield stress.
        If MyCulvOptions.bIsReinfStressLimited = True Then
            ReinfStressLimit_fssmax = MyMaterials.dblReinfStressLimit / 100.0 * MyMaterials.dblReinfYieldStr
        Else
            ReinfStressLimit_fssmax = MyMaterials.dblReinfYieldStr
        End If

        Dim bAreMoreIterationsReqd As Boolean           'Boolean variable indicating more load cases are required.
        ' bAreMoreSpacings ends the a bar loop when True. Despite its name, it means the current a
        ' bar has passed all of its checks.
        Dim bCheckCrackControl As Boolean
        Dim bIsDesignComplete As Boolean
        Dim bAreMoreSpacings As Boolean                  'Boolean variable used to control while loop.

        'Start design of exterior wall.
        Dim m_strReports As String = "****************************" & Chr(13) & Chr(10)
        m_strReports += "*** Exterior Wall Design ***" & Chr(13) & Chr(10)
        m_strReports += "****************************" & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        m_strReports += "Section dimensions for the initial column analysis will be the actual wall" & Chr(13) & Chr(10)
        m_strReports += "thickness and 12 in.  Reinforcing for the initial column analysis will be the" & Chr(13) & Chr(10)
        m_strReports += "minimum allowed per AASHTO LRFD Eq. 5.7.4.2-3.  Results from the initial column" & Chr(13) & Chr(10)
        m_strReports += "analysis and any subsequent analyses will be compared to design forces and one" & Chr(13) & Chr(10)
        m_strReports += "of the following seven (7) cases will be selected:" & Chr(13) & Chr(10)
        m_strReports += " (A) If Pu > PhiPn (max), the reinforcing will be increased by 0.1% of the" & Chr(13) & Chr(10)
        m_strReports += "     section and an analysis of the new section will be performed.  If" & Chr(13) & Chr(10)
        m_strReports += "     reinforcing exceeds 4.0%, the wall thickness will be increased." & Chr(13) & Chr(10)
        m_strReports += " (B) If PhiMn is within the range of Mu and 1.1*Mu, required reinforcing will" & Chr(13) & Chr(10)
        m_strReports += "     be set equal to the current design and the design is complete." & Chr(13) & Chr(10)
        m_strReports += " (C) If PhiMn < Mu and the section was not previously reduced, the reinforcing" & Chr(13) & Chr(10)
        m_strReports += "     will be increased by 0.1% of the section and an analysis of the new" & Chr(13) & Chr(10)
        m_strReports += "     section will be performed.  If reinforcing exceeds 4.0%, the wall" & Chr(13) & Chr(10)
        m_strReports += "     thickness will be increased." & Chr(13) & Chr(10)
        m_strReports += " (D) If PhiMn < Mu and the section was previously reduced, required" & Chr(13) & Chr(10)
        m_strReports += "     reinforcing will be set equal that used for the previous analysis and the" & Chr(13) & Chr(10)
        m_strReports += "     design is final." & Chr(13) & Chr(10)
        m_strReports += " (E) If PhiMn > 1.1*Mu, section dimensions will be reduced and reinforcing" & Chr(13) & Chr(10)
        m_strReports += "     will be set to the minimum required by AASHTO LRFD Art. 5.7.4.2.  An" & Chr(13) & Chr(10)
        m_strReports += "     analysis of the new section will be performed." & Chr(13) & Chr(10)
        m_strReports += " (F) If PhiMn > 1.1*Mu and the subsequent reduced section will result in" & Chr(13) & Chr(10)
        m_strReports += "     reinforcing on either face less than #4 @ 12 in., required reinforcing" & Chr(13) & Chr(10)
        m_strReports += "     will be set equal to the current design and the design is complete." & Chr(13) & Chr(10)
        m_strReports += " (G) If PhiMn > 1.1*Mu and the subsequent reduced section will result in" & Chr(13) & Chr(10)
        m_strReports += "     reinforcing less than 0.5% of the actual section, required reinforcing" & Chr(13) & Chr(10)
        m_strReports += "     will be set equal to the current design and the design is complete." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        m_strReports += "Three (3) separate exterior wall designs will be determined with each varying the" & Chr(13) & Chr(10)
        m_strReports += "distribution of reinforcing between the outside and inside faces:" & Chr(13) & Chr(10)
        m_strReports += "  Design 1 - A minimum of 50.0% of the total reinforcing will be placed in the" & Chr(13) & Chr(10)
        m_strReports += "             outside face." & Chr(13) & Chr(10)
        m_strReports += "  Design 2 - A minimum of 66.7% of the total reinforcing will be placed in the" & Chr(13) & Chr(10)
        m_strReports += "             outside face." & Chr(13) & Chr(10)
        m_strReports += "  Design 3 - A minimum of 75.0% of the total reinforcing will be placed in the" & Chr(13) & Chr(10)
        m_strReports += "             outside face." & Chr(13) & Chr(10)
        m_strReports += "Total weight of wall reinforcing for each design will be calculated and the" & Chr(13) & Chr(10)
        m_strReports += "least-weight design will be selected as the final design." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        m_strReports += "For each design, required k and m bar sizes will be determined for 6, 9, and" & Chr(13) & Chr(10)
        m_strReports += "12 in. spacings.  The least-weight spacing and corresponding k and m bar sizes" & Chr(13) & Chr(10)
        m_strReports += "will be used for that design." & Chr(13) & Chr(10) & Chr(13) & Chr(10)

        'Calculate depth to center of outer reinforcing.
        dblSlabRein_de = dblSlabThick - dblWearSrfceThk
        dblFloorRein_de = dblFloorThick - dblMudMatThick

        ' Minimum-moment factor: a 10 in. wall gives 0.6 + 0.3 = 0.9, which is raised to 1.0. Only
        ' walls thicker than about 13.3 in. exceed 1.0; for example, 15 in. gives 1.05. The factor
        ' is recomputed whenever the wall thickens.
        dblMinEccentricity = System.Math.Max(0.6 + 0.03 * dblEWallThk, 1.0)
        ' 0.24*sqrt(f'c) is used as the rupture stress. With f'c = 4 it is 0.48, and the
        ' crack-control screens compare concrete tension against 80 percent of it, 0.384.
        dblTensStress = 0.24 * Math.Sqrt(MyMaterials.dblConcCompStr)
        Dim dblSectArea As Double = dblEWallThk * 12
        ' The section modulus of a 12 in. strip: b*h^2/6 =
        ' 12*h^2/6 = 2*h^2. A 10 in. wall gives 200 in^3 here and an area of 120 in^2 above.
        Dim dblSectModulus As Double = 2 * dblEWallThk ^ 2

        'Determine number of load cases required.
        bAreMoreIterationsReqd = False
        ' Rows 0 to 5 cover the code-vehicle cases. If any live-load vehicle in the list is not a
        ' code vehicle, rows 6 to 11 are also filled from the Str2 tables and every load-case loop
        ' runs to 11 instead of 5.
        iLastVehIndex = 5
        ' VehicleList comes from the main form's culvert object rather than from a parameter. Its
        ' items are Object, so bIsLiveLoadItem and bIsCodeVehicle are late-bound, which needs
        ' Option Strict Off.
        For Each Vehicle As Object In frm_01_MainAppForm.TheCulvert.VehicleList
            If Vehicle.bIsLiveLoadItem = True And Vehicle.bIsCodeVehicle = False Then
                bAreMoreIterationsReqd = True
                iLastVehIndex = 11
                Exit For
            End If
        Next

        'Perform column design for exterior wall.
        Try
            ' Flexural design loop: each pass redoes all three designs at the current dblEWallThk.
            ' The thickening Catch leaves bIsDesignComplete False, so the pass repeats. The force
            ' tables and the FindCritPt arguments do not change between passes, so a retry differs
            ' only in section size, section properties and the minimum-moment floor.
            bIsDesignComplete = False
            While bIsDesignComplete = False

                'Top portion of wall.
                'Calculate section forces at the critical section.
                dblWorkPt = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblSlabRein_de, 0.0, "Ext Wall - Top - Flexure"))
                dblCritSecTop = dblWorkPt
                'Strength I - Case A
                dblForces_T(0, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr1a(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 0), SecForcesStr1a(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 0))
                ' The case A moment reads slot 1 of component 2 and is clamped at zero, so a
                ' negative moment counts as none. Row 1 reuses this moment with the slot-1 axial
                ' force, so one moment is checked against both stored axial values.
                dblForces_T(0, 1) = System.Math.Max(MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr1a(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 2, 1), SecForcesStr1a(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 2, 1)), 0.0)
                dblForces_T(1, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr1a(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 1), SecForcesStr1a(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 1))
                dblForces_T(1, 1) = dblForces_T(0, 1)
                'Strength I - Case B
                dblForces_T(2, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr1b(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 0), SecForcesStr1b(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 0))
                dblForces_T(2, 1) = System.Math.Max(MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr1b(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 2, 1), SecForcesStr1b(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 2, 1)), 0.0)
                dblForces_T(3, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr1b(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 1), SecForcesStr1b(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 1))
                dblForces_T(3, 1) = dblForces_T(2, 1)
                'Strength I - Case C
                dblForces_T(4, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr1c(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 0), SecForcesStr1c(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 0))
                dblForces_T(4, 1) = System.Math.Max(MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr1c(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 2, 1), SecForcesStr1c(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 2, 1)), 0.0)
                dblForces_T(5, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr1c(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 1), SecForcesStr1c(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 1))
                dblForces_T(5, 1) = dblForces_T(4, 1)
                'Service I
                dblForcesSer_T(0, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesSer1a(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 1), SecForcesSer1a(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 1))
                dblForcesSer_T(0, 1) = System.Math.Max(MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesSer1a(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 2, 1), SecForcesSer1a(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 2, 1)), 0.0)
                dblForcesSer_T(1, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesSer1b(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 1), SecForcesSer1b(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 1))
                dblForcesSer_T(1, 1) = System.Math.Max(MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesSer1b(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 2, 1), SecForcesSer1b(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 2, 1)), 0.0)
                dblForcesSer_T(2, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesSer1c(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 1), SecForcesSer1c(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 1))
                dblForcesSer_T(2, 1) = System.Math.Max(MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesSer1c(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 2, 1), SecForcesSer1c(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 2, 1)), 0.0)
                ' Without a non-code vehicle, rows 6 to 11 are never written and stay 0. No loop
                ' in this function reads past iLastVehIndex = 5 in that case.
                If bAreMoreIterationsReqd = True Then
                    'Strength I (W) - Case A
                    dblForces_T(6, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr2a(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 0), SecForcesStr2a(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 0))
                    dblForces_T(6, 1) = System.Math.Max(MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr2a(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 2, 1), SecForcesStr2a(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 2, 1)), 0.0)
                    dblForces_T(7, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr2a(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 1), SecForcesStr2a(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 1))
                    dblForces_T(7, 1) = dblForces_T(6, 1)
                    'Strength I (W) - Case B
                    dblForces_T(8, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr2b(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 0), SecForcesStr2b(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 0))
                    dblForces_T(8, 1) = System.Math.Max(MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr2b(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 2, 1), SecForcesStr2b(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 2, 1)), 0.0)
                    dblForces_T(9, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr2b(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 1), SecForcesStr2b(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 1))
                    dblForces_T(9, 1) = dblForces_T(8, 1)
                    'Strength I (W) - Case C
                    dblForces_T(10, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr2c(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 0), SecForcesStr2c(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 0))
                    dblForces_T(10, 1) = System.Math.Max(MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr2c(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 2, 1), SecForcesStr2c(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 2, 1)), 0.0)
                    dblForces_T(11, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr2c(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 1), SecForcesStr2c(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 1))
                    dblForces_T(11, 1) = dblForces_T(10, 1)
                End If

                ' Each moment is raised to at least the axial force times dblMinEccentricity. With
                ' Pu = 20 kip and a 10 in. wall (factor 1.0), a moment of 12 in-kip becomes 20
                ' in-kip.
                For I = 0 To iLastVehIndex
                    dblForces_T(I, 1) = System.Math.Max(dblForces_T(I, 1), dblForces_T(I, 0) * dblMinEccentricity)
                Next

                'Mid-height of wall.
                'Strength I - Case A
                dblForces_M(0, 0) = -SecForcesStr1a(iNoOfCells, 5, 0, 0)
                dblForces_M(0, 1) = System.Math.Max(-SecForcesStr1a(iNoOfCells, 5, 2, 0), 0.0)
                dblForces_M(1, 0) = -SecForcesStr1a(iNoOfCells, 5, 0, 1)
                dblForces_M(1, 1) = dblForces_M(0, 1)
                'Strength I - Case B
                dblForces_M(2, 0) = -SecForcesStr1b(iNoOfCells, 5, 0, 0)
                dblForces_M(2, 1) = System.Math.Max(-SecForcesStr1b(iNoOfCells, 5, 2, 0), 0.0)
                dblForces_M(3, 0) = -SecForcesStr1b(iNoOfCells, 5, 0, 1)
                dblForces_M(3, 1) = dblForces_M(2, 1)
                'Strength I - Case C
                dblForces_M(4, 0) = -SecForcesStr1c(iNoOfCells, 5, 0, 0)
                dblForces_M(4, 1) = System.Math.Max(-SecForcesStr1c(iNoOfCells, 5, 2, 0), 0.0)
                dblForces_M(5, 0) = -SecForcesStr1c(iNoOfCells, 5, 0, 1)
                dblForces_M(5, 1) = dblForces_M(4, 1)
                'Service I
                dblForcesSer_M(0, 0) = -SecForcesSer1a(iNoOfCells, 5, 0, 1)
                dblForcesSer_M(0, 1) = System.Math.Max(-SecForcesSer1a(iNoOfCells, 5, 2, 0), 0.0)
                dblForcesSer_M(1, 0) = -SecForcesSer1b(iNoOfCells, 5, 0, 1)
                dblForcesSer_M(1, 1) = System.Math.Max(-SecForcesSer1b(iNoOfCells, 5, 2, 0), 0.0)
                dblForcesSer_M(2, 0) = -SecForcesSer1c(iNoOfCells, 5, 0, 1)
                dblForcesSer_M(2, 1) = System.Math.Max(-SecForcesSer1c(iNoOfCells, 5, 2, 0), 0.0)
                If bAreMoreIterationsReqd = True Then
                    'Strength I (W) - Case A
                    dblForces_M(6, 0) = -SecForcesStr2a(iNoOfCells, 5, 0, 0)
                    dblForces_M(6, 1) = System.Math.Max(-SecForcesStr2a(iNoOfCells, 5, 2, 0), 0.0)
                    dblForces_M(7, 0) = -SecForcesStr2a(iNoOfCells, 5, 0, 1)
                    dblForces_M(7, 1) = dblForces_M(6, 1)
                    'Strength I (W) - Case B
                    dblForces_M(8, 0) = -SecForcesStr2b(iNoOfCells, 5, 0, 0)
                    dblForces_M(8, 1) = System.Math.Max(-SecForcesStr2b(iNoOfCells, 5, 2, 0), 0.0)
                    dblForces_M(9, 0) = -SecForcesStr2b(iNoOfCells, 5, 0, 1)
                    dblForces_M(9, 1) = dblForces_M(8, 1)
                    'Strength I (W) - Case C
                    dblForces_M(10, 0) = -SecForcesStr2c(iNoOfCells, 5, 0, 0)
                    dblForces_M(10, 1) = System.Math.Max(-SecForcesStr2c(iNoOfCells, 5, 2, 0), 0.0)
                    dblForces_M(11, 0) = -SecForcesStr2c(iNoOfCells, 5, 0, 1)
                    dblForces_M(11, 1) = dblForces_M(10, 1)
                End If

                ' The same minimum-moment floor as at the top is applied. The mid-height rows are
                ' what the a bar interaction check later compares against capacity.
                For I = 0 To iLastVehIndex
                    dblForces_M(I, 1) = System.Math.Max(dblForces_M(I, 1), dblForces_M(I, 0) * dblMinEccentricity)
                Next

                'Bottom portion of wall.
                dblWorkPt = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblFloorRein_de, 0.0, "Ext Wall - Btm - Flexure"))
                dblCritSecBtm = dblWorkPt
                'Strength I - Case A
                dblForces_B(0, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr1a(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 0), SecForcesStr1a(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 0))
                dblForces_B(0, 1) = System.Math.Max(MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr1a(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 2, 1), SecForcesStr1a(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 2, 1)), 0.0)
                dblForces_B(1, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr1a(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 1), SecForcesStr1a(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 1))
                dblForces_B(1, 1) = dblForces_B(0, 1)
                'Strength I - Case B
                dblForces_B(2, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr1b(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 0), SecForcesStr1b(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 0))
                dblForces_B(2, 1) = System.Math.Max(MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr1b(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 2, 1), SecForcesStr1b(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 2, 1)), 0.0)
                dblForces_B(3, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr1b(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 1), SecForcesStr1b(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 1))
                dblForces_B(3, 1) = dblForces_B(2, 1)
                'Strength I - Case C
                dblForces_B(4, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr1c(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 0), SecForcesStr1c(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 0))
                dblForces_B(4, 1) = System.Math.Max(MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr1c(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 2, 1), SecForcesStr1c(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 2, 1)), 0.0)
                dblForces_B(5, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr1c(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 1), SecForcesStr1c(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 1))
                dblForces_B(5, 1) = dblForces_B(4, 1)
                'Service I
                dblForcesSer_B(0, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesSer1a(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 1), SecForcesSer1a(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 1))
                dblForcesSer_B(0, 1) = System.Math.Max(MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesSer1a(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 2, 1), SecForcesSer1a(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 2, 1)), 0.0)
                dblForcesSer_B(1, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesSer1b(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 1), SecForcesSer1b(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 1))
                dblForcesSer_B(1, 1) = System.Math.Max(MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesSer1b(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 2, 1), SecForcesSer1b(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 2, 1)), 0.0)
                dblForcesSer_B(2, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesSer1c(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 1), SecForcesSer1c(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 1))
                dblForcesSer_B(2, 1) = System.Math.Max(MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesSer1c(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 2, 1), SecForcesSer1c(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 2, 1)), 0.0)
                If bAreMoreIterationsReqd = True Then
                    'Strength I (W) - Case A
                    dblForces_B(6, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr2a(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 0), SecForcesStr2a(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 0))
                    dblForces_B(6, 1) = System.Math.Max(MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr2a(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 2, 1), SecForcesStr2a(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 2, 1)), 0.0)
                    dblForces_B(7, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr2a(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 1), SecForcesStr2a(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 1))
                    dblForces_B(7, 1) = dblForces_B(6, 1)
                    'Strength I (W) - Case B
                    dblForces_B(8, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr2b(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 0), SecForcesStr2b(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 0))
                    dblForces_B(8, 1) = System.Math.Max(MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr2b(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 2, 1), SecForcesStr2b(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 2, 1)), 0.0)
                    dblForces_B(9, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr2b(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 1), SecForcesStr2b(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 1))
                    dblForces_B(9, 1) = dblForces_B(8, 1)
                    'Strength I (W) - Case C
                    dblForces_B(10, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr2c(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 0), SecForcesStr2c(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 0))
                    dblForces_B(10, 1) = System.Math.Max(MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr2c(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 2, 1), SecForcesStr2c(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 2, 1)), 0.0)
                    dblForces_B(11, 0) = -MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr2c(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 1), SecForcesStr2c(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 1))
                    dblForces_B(11, 1) = dblForces_B(10, 1)
                End If

                For I = 0 To iLastVehIndex
                    dblForces_B(I, 1) = System.Math.Max(dblForces_B(I, 1), dblForces_B(I, 0) * dblMinEccentricity)
                Next

                'Define the column properties for the exterior wall.
                MyColProps1.dblEdgeClTens = dblEdgeClTypical
                MyColProps1.dblEdgeClComp = dblEdgeClTypical
                MyColProps1.dblMinAsTens = MySlabDesign.ExtWallFlexReinf.dblArea
                MyColProps1.bIsExtWall = True
                MyColProps5.dblEdgeClTens = dblEdgeClTypical
                MyColProps5.dblEdgeClComp = dblEdgeClTypical
                MyColProps5.dblMinAsTens = MyFloorDesign.ExtWallFlexReinf.dblArea
                MyColProps5.bIsExtWall = True

                ' Per-thickness Try: sExcp2, or any other exception raised inside it, jumps to the
                ' thickening handler. The three designs then restart from Design 1 at the new
                ' thickness.
                Try
                    'Determine material quantities for each design.
                    For iDsnNo As Integer = 1 To 3
                        Select Case iDsnNo
                            Case 1  'Design 1 - 50% of reinforcing in outside face.
                                ' The section is reset to the current wall thickness by a 12 in.
                                ' strip, so a thickened wall is picked up after a retry. The
                                ' tension ratio is the outside-face share, and the two ratios sum
                                ' to 1.0 in each design (0.667 + 0.333 for Design 2).
                                MyColProps1.dblSecHeight = dblEWallThk
                                MyColProps1.dblSecWidth = 12.0
                                MyColProps1.dblRatioTens = 0.5
                                MyColProps1.dblRatioComp = 0.5
                                MyColProps5.dblSecHeight = dblEWallThk
                                MyColProps5.dblSecWidth = 12.0
                                MyColProps5.dblRatioTens = 0.5
                                MyColProps5.dblRatioComp = 0.5
                                m_strReports += "*** Design 1 ***" & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                            Case 2  'Design 2 - 66.7% of reinforcing in outside face.
                                MyColProps1.dblSecHeight = dblEWallThk
                                MyColProps1.dblSecWidth = 12.0
                                MyColProps1.dblRatioTens = 0.667
                                MyColProps1.dblRatioComp = 0.333
                                MyColProps5.dblSecHeight = dblEWallThk
                                MyColProps5.dblSecWidth = 12.0
                                MyColProps5.dblRatioTens = 0.667
                                MyColProps5.dblRatioComp = 0.333
                                m_strReports += "*** Design 2 ***" & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                            Case 3  'Design 3 - 75% of reinforcing in outside face.
                                MyColProps1.dblSecHeight = dblEWallThk
                                MyColProps1.dblSecWidth = 12.0
                                MyColProps1.dblRatioTens = 0.75
                                MyColProps1.dblRatioComp = 0.25
                                MyColProps5.dblSecHeight = dblEWallThk
                                MyColProps5.dblSecWidth = 12.0
                                MyColProps5.dblRatioTens = 0.75
                                MyColProps5.dblRatioComp = 0.25
                                m_strReports += "*** Design 3 ***" & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                        End Select
                        'Calculate design and capacity of section.
                        MyColDesign2 = GetColumnDesign(MyResistFactors, MyMaterials, MyCulvOptions, MyColProps1, dblForces_T, iLastVehIndex)
                        m_strReports += "--> Column design at top of wall" & Chr(13) & Chr(10)
                        If MyColDesign2.bIsLargerSecReqd = True Then
                            m_strReports += "Wall thickness cannot support applied loads.  Increase wall thickness." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                            Throw sExcp2
                        End If
                        m_strReports = m_strReports + "Minimum reinforcing in outside face to satisfy flexure in slab is " + MyColProps1.dblMinAsTens.ToString("0.000") + " in^2" & Chr(13) & Chr(10)
                        m_strReports = m_strReports + "Critical section is at " + dblCritSecTop.ToString("0.000") + " point." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                        m_strReports += MyColDesign2.strReport

                        ' The bottom design mirrors the top, using MyColProps5 and dblForces_B.
                        ' Both results are needed before any spacing is tried, because the k bars
                        ' follow the top requirement and the m bars follow the bottom one.
                        MyColDesign6 = GetColumnDesign(MyResistFactors, MyMaterials, MyCulvOptions, MyColProps5, dblForces_B, iLastVehIndex)
                        m_strReports += "--> Column design at bottom of wall" & Chr(13) & Chr(10)
                        If MyColDesign6.bIsLargerSecReqd = True Then
                            m_strReports += "Wall thickness cannot support applied loads.  Increase wall thickness." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                            Throw sExcp2
                        End If
                        m_strReports = m_strReports + "Minimum reinforcing in outside face to satisfy flexure in floor is " + MyColProps5.dblMinAsTens.ToString("0.000") + " in^2" & Chr(13) & Chr(10)
                        m_strReports = m_strReports + "Critical section is at " + dblCritSecBtm.ToString("0.000") + " point." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                        m_strReports += MyColDesign6.strReport

                        ' Trial spacings are 6, 9 and 12 in. J also serves as the index into
                        ' iBarSpacing and selects which _Spc pair receives the result.
                        For J = 2 To 4
                            Select Case J
                                Case 2
                                    dblSpacing = 6.0
                                Case 3
                                    dblSpacing = 9.0
                                Case 4
                                    dblSpacing = 12.0
                            End Select

                            'Calculate area of reinforcing.
                            m_strReports = m_strReports + "--> Select outside face reinforcing sizes for " + dblSpacing.ToString("0.0") + " in. spacing" & Chr(13) & Chr(10)
                            ' The per-foot requirement is converted to one bar's share. For
                            ' example, 0.62 in^2/ft at 9 in. spacing gives 0.62 / (12/9) = 0.465
                            ' in^2 per bar.
                            dblReqdAs_k = MyColDesign2.dblReqdAsTens / (12.0 / dblSpacing)
                            dblReqdAs_m = MyColDesign6.dblReqdAsTens / (12.0 / dblSpacing)

                            ' Per-spacing Try: a size beyond #11, in either the strength sizing or
                            ' any crack-control loop, throws sExcp1. The Catch turns that into a
                            ' failed spacing rather than a thicker wall.
                            Try
                                'k Bar
                                I = 4
                                Do Until dblBarSize(I) > dblReqdAs_k Or I = UBound(dblBarSize)
                                    I = I + 1
                                Loop

                                ' Reaching index 12 means #4 through #11 all failed, because
                                ' dblBarSize(12) is 0.
                                If I = UBound(dblBarSize) Then
                                    m_strReports += "Required reinforcing exceeds practical limit for size and spacing.  Member" & Chr(13) & Chr(10)
                                    m_strReports += "thickness will need to be increased." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                                    Throw sExcp1
                                End If

                                kBar_Dsn1.iBarSize = I
                                kBar_Dsn1.dblDiameter = BarDiameter(kBar_Dsn1.iBarSize)
                                kBar_Dsn1.dblSpacing = dblSpacing
                                ' Provided area per foot of the chosen bar: for example, a bar
                                ' area of 0.6 in^2 at 9 in. gives 0.8 in^2/ft. Crack control and
                                ' the later checks use this provided area, not the required area.
                                kBar_Dsn1.dblAsProv = BarArea(kBar_Dsn1.iBarSize) * 12.0 / kBar_Dsn1.dblSpacing
                                m_strReports = m_strReports + "k Bar - As Req'd = " + MyColDesign2.dblReqdAsTens.ToString("0.000") + " in^2 - For #" & kBar_Dsn1.iBarSize & " @ " & kBar_Dsn1.dblSpacing.ToString("0.0") & " in., As Prov'd = " & kBar_Dsn1.dblAsProv.ToString("0.000") & Chr(13) & Chr(10)

                                'm Bar
                                I = 4
                                Do Until dblBarSize(I) > dblReqdAs_m Or I = UBound(dblBarSize)
                                    I = I + 1
                                Loop

                                If I = UBound(dblBarSize) Then
                                    m_strReports += "Required reinforcing exceeds practical limit for size and spacing.  Member" & Chr(13) & Chr(10)
                                    m_strReports += "thickness will need to be increased." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                                    Throw sExcp1
                                End If

                                mBar_Dsn1.iBarSize = I
                                mBar_Dsn1.dblDiameter = BarDiameter(mBar_Dsn1.iBarSize)
                                mBar_Dsn1.dblSpacing = dblSpacing
                                mBar_Dsn1.dblAsProv = BarArea(mBar_Dsn1.iBarSize) * 12.0 / mBar_Dsn1.dblSpacing
                                m_strReports = m_strReports + "m Bar - As Req'd = " + MyColDesign6.dblReqdAsTens.ToString("0.000") + " in^2 - For #" & mBar_Dsn1.iBarSize & " @ " & kBar_Dsn1.dblSpacing.ToString("0.0") & " in., As Prov'd = " & mBar_Dsn1.dblAsProv.ToString("0.000") & Chr(13) & Chr(10) & Chr(13) & Chr(10)

                                '*********************************************************
                                'Check crack control requirements for slab.
                                m_strReports += "--> Check crack control requirements for slab per AASHTO LRFD Art. 5.6.7" & Chr(13) & Chr(10)
                                ' The slab's service moment at the wall corner decides whether
                                ' slab crack control applies. A zero or negative moment skips the
                                ' check and leaves the k bar as sized for strength.
                                If MySlabDesign.ExtWallFlexReinf.dblSerMoment <= 0.0 Then
                                    m_strReports += "No flexural tension exists at critical section under service loads." & Chr(13) & Chr(10)
                                    m_strReports += "Crack control requirements need not be checked." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                                Else
                                    ' Slab crack control uses a 12 in. width, the slab steel
                                    ' depth, the top cover less the wearing surface, and the
                                    ' slab's service moment and axial force. The k bar is
                                    ' therefore checked as the slab's outer steel at the corner.
                                    CrackControl1 = GetCrackControlSpacing(MyMaterials, 12.0, dblSlabRein_de, kBar_Dsn1.dblAsProv, kBar_Dsn1.iBarSize, dblEdgeClTopOfSlab - dblWearSrfceThk, dblExpFactorSlab, MySlabDesign.ExtWallFlexReinf.dblSerMoment, MySlabDesign.ExtWallFlexReinf.dblSerAxialForce)
                                    m_strReports += CrackControl1.strReport
                                    ' Repeats until the spacing is within the required maximum and
                                    ' the service stress is within ReinfStressLimit_fssmax. Each
                                    ' pass raises the k bar one size and recomputes crack control
                                    ' for the new area.
                                    Do Until kBar_Dsn1.dblSpacing <= CrackControl1.dblReqdSpacing And CrackControl1.dblWorkingStress_fs <= ReinfStressLimit_fssmax
                                        kBar_Dsn1.iBarSize = kBar_Dsn1.iBarSize + 1
                                        kBar_Dsn1.dblDiameter = BarDiameter(kBar_Dsn1.iBarSize)
                                        kBar_Dsn1.dblAsProv = BarArea(kBar_Dsn1.iBarSize) * 12.0 / kBar_Dsn1.dblSpacing
                                        ' The size check comes after the increment, so the loop
                                        ' throws as soon as the bar would become #12. The stored
                                        ' size, diameter and area have already changed at that
                                        ' point, but the Catch marks the spacing failed.
                                        If kBar_Dsn1.iBarSize = UBound(dblBarSize) Then
                                            m_strReports += "Required reinforcing exceeds practical limit for size and spacing.  Member" & Chr(13) & Chr(10)
                                            m_strReports += "thickness will need to be increased." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                                            Throw sExcp1
                                        End If
                                        ' Only one reason is reported per pass: when both the
                                        ' spacing and the stress limit fail, the spacing failure
                                        ' is the one written.
                                        If kBar_Dsn1.dblSpacing > CrackControl1.dblReqdSpacing Then
                                            m_strReports += "Crack control requirements are not satisfied." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                                        Else
                                            m_strReports = m_strReports + "fss exceeds service level stress limit (" + ReinfStressLimit_fssmax.ToString("0.0") + " ksi)." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                                        End If
                                        m_strReports = m_strReports + "Increase bar size to #" & kBar_Dsn1.iBarSize & " and recheck crack control requirements." & Chr(13) & Chr(10)
                                        CrackControl1 = GetCrackControlSpacing(MyMaterials, 12.0, dblSlabRein_de, kBar_Dsn1.dblAsProv, kBar_Dsn1.iBarSize, dblEdgeClTopOfSlab - dblWearSrfceThk, dblExpFactorSlab, MySlabDesign.ExtWallFlexReinf.dblSerMoment, MySlabDesign.ExtWallFlexReinf.dblSerAxialForce)
                                        m_strReports += CrackControl1.strReport
                                    Loop
                                    m_strReports += "Crack control requirements are satisfied." & Chr(13) & Chr(10)
                                    If MyCulvOptions.bIsReinfStressLimited = True Then
                                        m_strReports = m_strReports + "fss satisfies service level stress limit (" + ReinfStressLimit_fssmax.ToString("0.0") + " ksi)." & Chr(13) & Chr(10)
                                    End If
                                    m_strReports += Chr(13) & Chr(10)
                                End If
                                '*********************************************************
                                'Check crack control requirements for floor.
                                If MyFloorDesign.ExtWallFlexReinf.dblSerMoment <= 0.0 Then
                                    m_strReports += "No flexural tension exists at critical section under service loads." & Chr(13) & Chr(10)
                                    m_strReports += "Crack control requirements need not be checked." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                                Else
                                    m_strReports += "--> Check crack control requirements for floor per AASHTO LRFD Art. 5.6.7" & Chr(13) & Chr(10)
                                    CrackControl1 = GetCrackControlSpacing(MyMaterials, 12.0, dblFloorRein_de, mBar_Dsn1.dblAsProv, mBar_Dsn1.iBarSize, dblEdgeClBotOfFloor - dblMudMatThick, dblExpFactorFloor, MyFloorDesign.ExtWallFlexReinf.dblSerMoment, MyFloorDesign.ExtWallFlexReinf.dblSerAxialForce)
                                    m_strReports += CrackControl1.strReport
                                    Do Until mBar_Dsn1.dblSpacing <= CrackControl1.dblReqdSpacing And CrackControl1.dblWorkingStress_fs <= ReinfStressLimit_fssmax
                                        mBar_Dsn1.iBarSize = mBar_Dsn1.iBarSize + 1
                                        mBar_Dsn1.dblDiameter = BarDiameter(mBar_Dsn1.iBarSize)
                                        mBar_Dsn1.dblAsProv = BarArea(mBar_Dsn1.iBarSize) * 12.0 / mBar_Dsn1.dblSpacing
                                        If mBar_Dsn1.iBarSize = UBound(dblBarSize) Then
                                            m_strReports += "Required reinforcing exceeds practical limit for size and spacing.  Member" & Chr(13) & Chr(10)
                                            m_strReports += "thickness will need to be increased." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                                            Throw sExcp1
                                        End If
                                        If mBar_Dsn1.dblSpacing > CrackControl1.dblReqdSpacing Then
                                            m_strReports += "Crack control requirements are not satisfied." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                                        Else
                                            m_strReports = m_strReports + "fss exceeds service level stress limit (" + ReinfStressLimit_fssmax.ToString("0.0") + " ksi)." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                                        End If
                                        m_strReports = m_strReports + "Increase bar size to #" & mBar_Dsn1.iBarSize & " and recheck crack control requirements." & Chr(13) & Chr(10)
                                        CrackControl1 = GetCrackControlSpacing(MyMaterials, 12.0, dblFloorRein_de, mBar_Dsn1.dblAsProv, mBar_Dsn1.iBarSize, dblEdgeClBotOfFloor - dblMudMatThick, dblExpFactorFloor, MyFloorDesign.ExtWallFlexReinf.dblSerMoment, MyFloorDesign.ExtWallFlexReinf.dblSerAxialForce)
                                        m_strReports += CrackControl1.strReport
                                    Loop
                                    m_strReports += "Crack control requirements are satisfied." & Chr(13) & Chr(10)
                                    If MyCulvOptions.bIsReinfStressLimited = True Then
                                        m_strReports = m_strReports + "fss satisfies service level stress limit (" + ReinfStressLimit_fssmax.ToString("0.0") + " ksi)." & Chr(13) & Chr(10)
                                    End If
                                    m_strReports += Chr(13) & Chr(10)
                                End If
                                '*********************************************************
                                'Check crack control requirements for top of wall.
                                m_strReports += "--> Check crack control requirements for top of wall per AASHTO LRFD Art. 5.6.7" & Chr(13) & Chr(10)
                                ' Tension screen for the wall top: each service case's P/A - M/S
                                ' is compared with -0.8 times the rupture stress. For a 10 in.
                                ' wall (A = 120, S = 200), P = 12 kip and M = 100 in-kip give 0.1
                                ' - 0.5 = -0.4. That is below -0.384 for f'c = 4, so crack control
                                ' is required.
                                bCheckCrackControl = False
                                For K = 0 To 2
                                    If dblForcesSer_T(K, 0) / dblSectArea - dblForcesSer_T(K, 1) / dblSectModulus < -0.8 * dblTensStress Then
                                        bCheckCrackControl = True
                                        Exit For
                                    End If
                                Next
                                If bCheckCrackControl = False Then
                                    m_strReports += "Maximum tensile stress on concrete due to service loads is less than 80% of" & Chr(13) & Chr(10) & "modulus of rupture.  Crack control provisions are not applicable." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                                End If

                                'If concrete is ever in tension at this pt. for Service I load combo, calculate spacing of reinforcing.
                                If bCheckCrackControl = True Then
                                    ' The governing pair combines the largest service moment with
                                    ' the smallest service axial force, even when they come from
                                    ' different cases. The moment search starts at 0, so the
                                    ' result cannot be negative.
                                    dblSrvceMomentAtCrckLoc = 0.0
                                    For K = 0 To 2
                                        If dblForcesSer_T(K, 1) > dblSrvceMomentAtCrckLoc Then dblSrvceMomentAtCrckLoc = dblForcesSer_T(K, 1)
                                    Next K
                                End If
                                If bCheckCrackControl = True Then
                                    dblSrvceAxialFrccAtCrckLoc = dblForcesSer_T(0, 0)
                                    For K = 1 To 2
                                        If dblForcesSer_T(K, 0) < dblSrvceAxialFrccAtCrckLoc Then dblSrvceAxialFrccAtCrckLoc = dblForcesSer_T(K, 0)
                                    Next K
                                End If
                                'Check crack control, if required.
                                If bCheckCrackControl = True Then
                                    ' Wall crack control passes the full wall thickness as the
                                    ' depth argument, along with typical cover and the wall
                                    ' exposure factor. The k bar is enlarged by the same loop rule
                                    ' as in the slab check, starting from the size left by that
                                    ' check.
                                    CrackControl1 = GetCrackControlSpacing(MyMaterials, 12.0, dblEWallThk, kBar_Dsn1.dblAsProv, kBar_Dsn1.iBarSize, dblEdgeClTypical, dblExpFactorExtWall, dblSrvceMomentAtCrckLoc, dblSrvceAxialFrccAtCrckLoc)
                                    m_strReports += CrackControl1.strReport
                                    Do Until kBar_Dsn1.dblSpacing <= CrackControl1.dblReqdSpacing And CrackControl1.dblWorkingStress_fs <= ReinfStressLimit_fssmax
                                        kBar_Dsn1.iBarSize = kBar_Dsn1.iBarSize + 1
                                        kBar_Dsn1.dblDiameter = BarDiameter(kBar_Dsn1.iBarSize)
                                        kBar_Dsn1.dblAsProv = BarArea(kBar_Dsn1.iBarSize) * 12.0 / kBar_Dsn1.dblSpacing
                                        If kBar_Dsn1.iBarSize = UBound(dblBarSize) Then
                                            m_strReports += "Required reinforcing exceeds practical limit for size and spacing.  Member" & Chr(13) & Chr(10)
                                            m_strReports += "thickness will need to be increased." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                                            Throw sExcp1
                                        End If
                                        If kBar_Dsn1.dblSpacing > CrackControl1.dblReqdSpacing Then
                                            m_strReports += "Crack control requirements are not satified." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                                        Else
                                            m_strReports = m_strReports + "fss exceeds service level stress limit (" + ReinfStressLimit_fssmax.ToString("0.0") + " ksi)." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                                        End If
                                        m_strReports = m_strReports + "Increase bar size to #" & kBar_Dsn1.iBarSize & " and recheck crack control requirements." & Chr(13) & Chr(10)
                                        CrackControl1 = GetCrackControlSpacing(MyMaterials, 12.0, dblEWallThk, kBar_Dsn1.dblAsProv, kBar_Dsn1.iBarSize, dblEdgeClTypical, dblExpFactorExtWall, dblSrvceMomentAtCrckLoc, dblSrvceAxialFrccAtCrckLoc)
                                        m_strReports += CrackControl1.strReport
                                    Loop
                                    m_strReports += "Crack control requirements are satisfied." & Chr(13) & Chr(10)
                                    If MyCulvOptions.bIsReinfStressLimited = True Then
                                        m_strReports = m_strReports + "fss satisfies service level stress limit (" + ReinfStressLimit_fssmax.ToString("0.0") + " ksi)." & Chr(13) & Chr(10)
                                    End If
                                    m_strReports += Chr(13) & Chr(10)
                                End If
                                '*********************************************************
                                'Check crack control requirements for bottom of wall.
                                m_strReports += "--> Check crack control requirements for bottom of wall per AASHTO LRFD" & Chr(13) & Chr(10)
                                m_strReports += "Art. 5.6.7" & Chr(13) & Chr(10)
                                ' The bottom wall check repeats the top procedure with the bottom
                                ' service forces and the m bar. The m bar may already have been
                                ' enlarged by the floor check.
                                bCheckCrackControl = False
                                For K = 0 To 2
                                    If dblForcesSer_B(K, 0) / dblSectArea - dblForcesSer_B(K, 1) / dblSectModulus < -0.8 * dblTensStress Then
                                        bCheckCrackControl = True
                                        Exit For
                                    End If
                                Next
                                If bCheckCrackControl = False Then
                                    m_strReports += "Maximum tensile stress on concrete due to service loads is less than 80% of" & Chr(13) & Chr(10) & "modulus of rupture.  Crack control provisions are not applicable." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                                End If

                                'If concrete is ever in tension at this pt. for Service I load combo, calculate spacing of reinforcing.
                                If bCheckCrackControl = True Then
                                    dblSrvceMomentAtCrckLoc = 0.0
                                    For K = 0 To 2
                                        If dblForcesSer_B(K, 1) > dblSrvceMomentAtCrckLoc Then dblSrvceMomentAtCrckLoc = dblForcesSer_B(K, 1)
                                    Next K
                                End If
                                If bCheckCrackControl = True Then
                                    dblSrvceAxialFrccAtCrckLoc = dblForcesSer_B(0, 0)
                                    For K = 1 To 2
                                        If dblForcesSer_B(K, 0) < dblSrvceAxialFrccAtCrckLoc Then dblSrvceAxialFrccAtCrckLoc = dblForcesSer_B(K, 0)
                                    Next K
                                End If

                                'Check crack control, if required.
                                If bCheckCrackControl = True Then
                                    CrackControl1 = GetCrackControlSpacing(MyMaterials, 12.0, dblEWallThk, mBar_Dsn1.dblAsProv, mBar_Dsn1.iBarSize, dblEdgeClTypical, dblExpFactorExtWall, dblSrvceMomentAtCrckLoc, dblSrvceAxialFrccAtCrckLoc)
                                    m_strReports += CrackControl1.strReport
                                    Do Until mBar_Dsn1.dblSpacing <= CrackControl1.dblReqdSpacing And CrackControl1.dblWorkingStress_fs <= ReinfStressLimit_fssmax
                                        mBar_Dsn1.iBarSize = mBar_Dsn1.iBarSize + 1
                                        mBar_Dsn1.dblDiameter = BarDiameter(mBar_Dsn1.iBarSize)
                                        mBar_Dsn1.dblAsProv = BarArea(mBar_Dsn1.iBarSize) * 12.0 / mBar_Dsn1.dblSpacing
                                        If mBar_Dsn1.iBarSize = UBound(dblBarSize) Then
                                            m_strReports += "Required reinforcing exceeds practical limit for size and spacing.  Member" & Chr(13) & Chr(10)
                                            m_strReports += "thickness will need to be increased." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                                            Throw sExcp1
                                        End If
                                        If mBar_Dsn1.dblSpacing > CrackControl1.dblReqdSpacing Then
                                            m_strReports += "Crack control requirements are not satisfied." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                                        Else
                                            m_strReports = m_strReports + "fss exceeds service level stress limit (" + ReinfStressLimit_fssmax.ToString("0.0") + " ksi)." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                                        End If
                                        m_strReports = m_strReports + "Increase bar size to #" & mBar_Dsn1.iBarSize & " and recheck crack control requirements." & Chr(13) & Chr(10)
                                        CrackControl1 = GetCrackControlSpacing(MyMaterials, 12.0, dblEWallThk, mBar_Dsn1.dblAsProv, mBar_Dsn1.iBarSize, dblEdgeClTypical, dblExpFactorExtWall, dblSrvceMomentAtCrckLoc, dblSrvceAxialFrccAtCrckLoc)
                                        m_strReports += CrackControl1.strReport
                                    Loop
                                    m_strReports += "Crack control requirements are satisfied." & Chr(13) & Chr(10)
                                    If MyCulvOptions.bIsReinfStressLimited = True Then
                                        m_strReports = m_strReports + "fss satisfies service level stress limit (" + ReinfStressLimit_fssmax.ToString("0.0") + " ksi)." & Chr(13) & Chr(10)
                                    End If
                                    m_strReports += Chr(13) & Chr(10)
                                End If
                                '*********************************************************
                                'Calculate weight of reinforcing.
                                m_strReports += "--> Calculate total weight for k and m bars for 3 ft. barrel length" & Chr(13) & Chr(10)

                                ' m bar vertical leg: floor thickness less bottom cover, plus
                                ' trough and cell height, less the haunch and 1 in., rounded down.
                                ' It must be set before the k bar vertical leg, which is measured
                                ' from it.
                                mBar_Dsn1.iVertLegLength = CInt(Math.Floor(dblFloorThick - dblEdgeClBotOfFloor + dblTroughHt + dblCellHt - dblHaunch - 1.0))

                                ' The k bar vertical leg spans the height between the slab top
                                ' cover and the floor bottom cover, less the m bar's vertical leg,
                                ' plus 1.3 development lengths so the two bars overlap. With 100
                                ' in. between covers, a 60 in. m leg and ld = 20 in., the leg is
                                ' 100 - 60 + 26 = 66 in.
                                dblDevLength = GetDevelopmentLength(kBar_Dsn1.iBarSize, kBar_Dsn1.dblSpacing, 0.0, dblEdgeClTypical + BarDiameter(kBar_Dsn1.iBarSize) / 2.0, MyMaterials)
                                kBar_Dsn1.iVertLegLength = CInt(Math.Ceiling(dblSlabThick + dblCellHt + dblTroughHt + dblFloorThick - dblEdgeClBotOfFloor - dblEdgeClTopOfSlab - mBar_Dsn1.iVertLegLength + 1.3 * dblDevLength))

                                ' Development length for the horizontal leg is recomputed with the
                                ' slab geometry arguments. It is added to the distance from the
                                ' wall to the slab's critical point, MySlabDesign.dblCritPtExtWall
                                ' times the slab length. The result stands when no later branch
                                ' replaces it, and the inflection-point branch uses it as a lower
                                ' bound.
                                dblDevLength = GetDevelopmentLength(kBar_Dsn1.iBarSize, kBar_Dsn1.dblSpacing, dblSlabThick - dblEdgeClTopOfSlab - kBar_Dsn1.dblDiameter, dblEdgeClTopOfSlab + kBar_Dsn1.dblDiameter / 2.0, MyMaterials)
                                kBar_Dsn1.iHorizLegLength = CInt(Math.Ceiling(0.5 * dblEWallThk - dblEdgeClTypical + dblMembLength(0) * MySlabDesign.dblCritPtExtWall + dblDevLength))

                                'Modify lengths of kBar; i.e., reduce it for longer slabs.
                                dblLegLength = 0.5
                                For I = 1 To 5
                                    If SecForcesStr(0, I, 2, 0) >= 0.0 Then
                                        dblLegLength = MyStdFun.Interpolate(0.0, SecForcesStr(0, I, 2, 0), SecForcesStr(0, I - 1, 2, 0), I, I - 1) / 10.0
                                        Exit For
                                    End If
                                Next
                                ' With dblLegLength still at 0.5, the leg is set by cell count
                                ' instead. One cell extends past mid-span by 0.65 development
                                ' lengths, and two or three cells depend on the slab's k7Bar. With
                                ' four cells no case matches, so the critical-point length stands.
                                ' A crossing computed at exactly 0.5 also lands in this branch.
                                If dblLegLength = 0.5 Then
                                    Select Case iNoOfCells
                                        Case 1
                                            kBar_Dsn1.iHorizLegLength = CInt(Math.Ceiling(0.5 * dblCellSpan + dblEWallThk - dblEdgeClTypical + 0.65 * GetDevelopmentLength(kBar_Dsn1.iBarSize, kBar_Dsn1.dblSpacing, dblSlabThick - dblEdgeClTopOfSlab - kBar_Dsn1.dblDiameter, dblEdgeClTopOfSlab + kBar_Dsn1.dblDiameter / 2.0, MyMaterials)))
                                        Case 2, 3
                                            'Check if bar is fairly straight.
                                            If MySlabDesign.k7Bar.iFullLength = 0 Then
                                                kBar_Dsn1.iHorizLegLength = CInt(Math.Ceiling(0.5 * dblCellSpan + dblEWallThk - dblEdgeClTypical + 0.65 * GetDevelopmentLength(kBar_Dsn1.iBarSize, kBar_Dsn1.dblSpacing, dblSlabThick - dblEdgeClTopOfSlab - kBar_Dsn1.dblDiameter, dblEdgeClTopOfSlab + kBar_Dsn1.dblDiameter / 2.0, MyMaterials)))
                                            ElseIf MySlabDesign.k7Bar.iBarSize > kBar_Dsn1.iBarSize Then
                                                kBar_Dsn1.iHorizLegLength = CInt(Math.Ceiling(dblMembLength(0) + 0.5 * dblEWallThk - dblEdgeClTypical - MySlabDesign.k7Bar.iEndDim + 1.3 * GetDevelopmentLength(kBar_Dsn1.iBarSize, kBar_Dsn1.dblSpacing, dblSlabThick - dblEdgeClTopOfSlab - kBar_Dsn1.dblDiameter, dblEdgeClTopOfSlab + kBar_Dsn1.dblDiameter / 2.0, MyMaterials)))
                                            Else
                                                kBar_Dsn1.iHorizLegLength = CInt(Math.Ceiling(dblMembLength(0) + 0.5 * dblEWallThk - dblEdgeClTypical - MySlabDesign.k7Bar.iEndDim + 1.3 * GetDevelopmentLength(MySlabDesign.k7Bar.iBarSize, kBar_Dsn1.dblSpacing, dblSlabThick - dblEdgeClTopOfSlab - BarDiameter(MySlabDesign.k7Bar.iBarSize), dblEdgeClTopOfSlab + BarDiameter(MySlabDesign.k7Bar.iBarSize) / 2.0, MyMaterials)))
                                            End If
                                    End Select
                                Else
                                    ' Past the inflection point the bar extends by the largest of
                                    ' three values: the slab depth to the bar center, 12 bar
                                    ' diameters, and 1/16 of the cell span. The outer Max keeps
                                    ' the result from ever shortening the critical-point length.
                                    dblDevLeg = System.Math.Max(dblSlabThick - dblEdgeClTopOfSlab - 0.5 * kBar_Dsn1.dblDiameter, 12.0 * kBar_Dsn1.dblDiameter)
                                    dblDevLeg = System.Math.Max(dblDevLeg, 1.0 / 16.0 * dblCellSpan)
                                    kBar_Dsn1.iHorizLegLength = CInt(System.Math.Max(kBar_Dsn1.iHorizLegLength, System.Math.Ceiling(0.5 * dblEWallThk - dblEdgeClTypical + dblMembLength(0) * dblLegLength + dblDevLeg)))
                                End If

                                ' Full length is the sum of the two legs. The bar count is 36 /
                                ' spacing * 2, giving 12 bars at 6 in., 8 at 9 in. and 6 at 12 in.
                                ' Weight is BarWeight times length in feet times count; for
                                ' example, a 120 in. bar, 8 bars and a BarWeight of 1.5 give 1.5 *
                                ' 10 * 8 = 120, rounded by CInt.
                                kBar_Dsn1.iFullLength = kBar_Dsn1.iHorizLegLength + kBar_Dsn1.iVertLegLength
                                kBar_Dsn1.iNumber = CInt(36.0 / kBar_Dsn1.dblSpacing * 2.0)
                                kBar_Dsn1.iWeight = CInt(BarWeight(kBar_Dsn1.iBarSize) * kBar_Dsn1.iFullLength / 12.0 * kBar_Dsn1.iNumber)

                                ' The m bar horizontal leg repeats the k bar method for the floor,
                                ' member 2*iNoOfCells+1. It uses the floor critical point and a
                                ' development length based on the floor's bottom cover.
                                dblDevLength = GetDevelopmentLength(mBar_Dsn1.iBarSize, mBar_Dsn1.dblSpacing, dblEdgeClBotOfFloor, dblEdgeClBotOfFloor + mBar_Dsn1.dblDiameter / 2.0, MyMaterials)
                                mBar_Dsn1.iHorizLegLength = CInt(Math.Ceiling(0.5 * dblEWallThk - dblEdgeClTypical + dblMembLength(2 * iNoOfCells + 1) * MyFloorDesign.dblCritPtExtWall + dblDevLength))
                                dblLegLength = 0.5
                                ' The floor search reads moment slot 1 and looks for the first
                                ' value at or below zero, the opposite sign test to the slab
                                ' search.
                                For I = 1 To 5
                                    If SecForcesStr(2 * iNoOfCells + 1, I, 2, 1) <= 0.0 Then
                                        dblLegLength = MyStdFun.Interpolate(0.0, SecForcesStr(2 * iNoOfCells + 1, I, 2, 1), SecForcesStr(2 * iNoOfCells + 1, I - 1, 2, 1), I, I - 1) / 10.0
                                        Exit For
                                    End If
                                Next
                                ' This is the same cell-count fallback as for the k bar, using the
                                ' floor's m7Bar and the floor member length.
                                If dblLegLength = 0.5 Then
                                    Select Case iNoOfCells
                                        Case 1
                                            mBar_Dsn1.iHorizLegLength = CInt(Math.Ceiling(0.5 * dblCellSpan + dblEWallThk - dblEdgeClTypical + 0.65 * GetDevelopmentLength(mBar_Dsn1.iBarSize, mBar_Dsn1.dblSpacing, dblEdgeClBotOfFloor, dblEdgeClBotOfFloor + mBar_Dsn1.dblDiameter / 2.0, MyMaterials)))
                                        Case 2, 3
                                            'Check if bar is fairly straight.
                                            If MyFloorDesign.m7Bar.iFullLength = 0 Then
                                                mBar_Dsn1.iHorizLegLength = CInt(Math.Ceiling(0.5 * dblCellSpan + dblEWallThk - dblEdgeClTypical + 0.65 * GetDevelopmentLength(mBar_Dsn1.iBarSize, mBar_Dsn1.dblSpacing, dblEdgeClBotOfFloor, dblEdgeClBotOfFloor + mBar_Dsn1.dblDiameter / 2.0, MyMaterials)))
                                            ElseIf MyFloorDesign.m7Bar.iBarSize > mBar_Dsn1.iBarSize Then
                                                mBar_Dsn1.iHorizLegLength = CInt(Math.Ceiling(dblMembLength(2 * iNoOfCells + 1) + 0.5 * dblEWallThk - dblEdgeClTypical - MyFloorDesign.m7Bar.iEndDim + 1.3 * GetDevelopmentLength(mBar_Dsn1.iBarSize, mBar_Dsn1.dblSpacing, dblEdgeClBotOfFloor, dblEdgeClBotOfFloor + mBar_Dsn1.dblDiameter / 2.0, MyMaterials)))
                                            Else
                                                mBar_Dsn1.iHorizLegLength = CInt(Math.Ceiling(dblMembLength(2 * iNoOfCells + 1) + 0.5 * dblEWallThk - dblEdgeClTypical - MyFloorDesign.m7Bar.iEndDim + 1.3 * GetDevelopmentLength(MyFloorDesign.m7Bar.iBarSize, mBar_Dsn1.dblSpacing, dblEdgeClBotOfFloor, dblEdgeClBotOfFloor + BarDiameter(MyFloorDesign.m7Bar.iBarSize) / 2.0, MyMaterials)))
                                            End If
                                    End Select
                                Else
                                    dblDevLeg = System.Math.Max(dblFloorThick - dblEdgeClBotOfFloor - 0.5 * mBar_Dsn1.dblDiameter, 12.0 * mBar_Dsn1.dblDiameter)
                                    dblDevLeg = System.Math.Max(dblDevLeg, 1.0 / 16.0 * dblCellSpan)
                                    mBar_Dsn1.iHorizLegLength = CInt(System.Math.Max(mBar_Dsn1.iHorizLegLength, System.Math.Ceiling(0.5 * dblEWallThk - dblEdgeClTypical + dblMembLength(2 * iNoOfCells + 1) * dblLegLength + dblDevLeg)))
                                End If

                                mBar_Dsn1.iFullLength = mBar_Dsn1.iHorizLegLength + mBar_Dsn1.iVertLegLength
                                mBar_Dsn1.iNumber = CInt(36.0 / mBar_Dsn1.dblSpacing * 2.0)
                                mBar_Dsn1.iWeight = CInt(BarWeight(mBar_Dsn1.iBarSize) * mBar_Dsn1.iFullLength / 12.0 * mBar_Dsn1.iNumber)

                                m_strReports = m_strReports + "k Bars - #" & kBar_Dsn1.iBarSize & " @ " & kBar_Dsn1.dblSpacing.ToString("0.0") & " in., Horiz. Leg = " _
                                           & MyStdFun.ConvertInchsToFeetInches(kBar_Dsn1.iHorizLegLength) _
                                           & ", Vert. Leg = " _
                                           & MyStdFun.ConvertInchsToFeetInches(kBar_Dsn1.iVertLegLength) _
                                           & ", Length = " & MyStdFun.ConvertInchsToFeetInches(kBar_Dsn1.iFullLength) & Chr(13) & Chr(10)
                                m_strReports = m_strReports + "         No. = " & kBar_Dsn1.iNumber & ", Weight = " & kBar_Dsn1.iWeight & " lbs." & Chr(13) & Chr(10)

                                m_strReports = m_strReports + "m Bars - #" & mBar_Dsn1.iBarSize & " @ " & mBar_Dsn1.dblSpacing.ToString("0.0") & " in., Horiz. Leg = " _
                                           & MyStdFun.ConvertInchsToFeetInches(mBar_Dsn1.iHorizLegLength) _
                                           & ", Vert. Leg = " _
                                           & MyStdFun.ConvertInchsToFeetInches(mBar_Dsn1.iVertLegLength) _
                                           & ", Length = " & MyStdFun.ConvertInchsToFeetInches(mBar_Dsn1.iFullLength) & Chr(13) & Chr(10)
                                m_strReports = m_strReports + "         No. = " & mBar_Dsn1.iNumber & ", Weight = " & mBar_Dsn1.iWeight & " lbs." & Chr(13) & Chr(10)
                                ' The k plus m weight for this spacing is stored at iBarSpacing(J)
                                ' for the least-weight choice. The a bar weight is added only
                                ' after a spacing is chosen.
                                iBarSpacing(J) = kBar_Dsn1.iWeight + mBar_Dsn1.iWeight
                                m_strReports = m_strReports + "Total Weight = " & iBarSpacing(J) & " lbs." & Chr(13) & Chr(10) & Chr(13) & Chr(10)

                            Catch ex As Exception
                                sExcp1 = ex
                                m_strReports = m_strReports + "Required bar size exceeds a #" & (UBound(dblBarSize) - 1) & " and design cannot be achieved.  Step to" + Chr(13) + Chr(10)
                                m_strReports += "next design." + Chr(13) + Chr(10) + Chr(13) + Chr(10)
                                kBar_Dsn1.iBarSize = -1
                                iBarSpacing(J) = 1000000
                            End Try

                            ' Each spacing's k and m records are saved before the next J pass
                            ' rebuilds kBar_Dsn1 and mBar_Dsn1.
                            Select Case J
                                Case 2
                                    kBar_Spc6 = kBar_Dsn1
                                    mBar_Spc6 = mBar_Dsn1
                                Case 3
                                    kBar_Spc9 = kBar_Dsn1
                                    mBar_Spc9 = mBar_Dsn1
                                Case 4
                                    kBar_Spc12 = kBar_Dsn1
                                    mBar_Spc12 = mBar_Dsn1
                            End Select

                        Next J

                        'Check if kBar has an error in the design.
                        If kBar_Spc6.iBarSize = -1 And kBar_Spc9.iBarSize = -1 And kBar_Spc12.iBarSize = -1 Then
                            m_strReports = m_strReports + "--> Required bar size exceeds a #" & (UBound(dblBarSize) - 1) & " for all spacing options.  Increase" + Chr(13) + Chr(10)
                            m_strReports += "wall thickness." + Chr(13) + Chr(10) + Chr(13) + Chr(10)
                            Throw sExcp2
                        End If

                        m_strReports += "--> Select spacing that provides least-weight k and m bars" + Chr(13) + Chr(10)
                        If kBar_Spc6.iBarSize = -1 Then
                            m_strReports += "6 in. spacing - Total Weight = NA" + Chr(13) + Chr(10)
                        Else
                            m_strReports = m_strReports + "6 in. spacing - Total Weight = " & iBarSpacing(2) & " lbs." + Chr(13) + Chr(10)
                        End If
                        If kBar_Spc9.iBarSize = -1 Then
                            m_strReports += "9 in. spacing - Total Weight = NA" + Chr(13) + Chr(10)
                        Else
                            m_strReports = m_strReports + "9 in. spacing - Total Weight = " & iBarSpacing(3) & " lbs." + Chr(13) + Chr(10)
                        End If
                        If kBar_Spc12.iBarSize = -1 Then
                            m_strReports += "12 in. spacing - Total Weight = NA" + Chr(13) + Chr(10)
                        Else
                            m_strReports = m_strReports + "12 in. spacing - Total Weight = " & iBarSpacing(4) & " lbs." + Chr(13) + Chr(10)
                        End If
                        'Select final bar.
                        If iBarSpacing(2) <= iBarSpacing(3) And iBarSpacing(2) <= iBarSpacing(4) Then
                            m_strReports += "Use 6 in. spacing for design." + Chr(13) + Chr(10) + Chr(13) + Chr(10)
                            mBar_Dsn1 = mBar_Spc6
                        ElseIf iBarSpacing(3) <= iBarSpacing(4) Then
                            m_strReports += "Use 9 in. spacing for design." + Chr(13) + Chr(10) + Chr(13) + Chr(10)
                            mBar_Dsn1 = mBar_Spc9
                        Else
                            m_strReports += "Use 12 in. spacing for design." + Chr(13) + Chr(10) + Chr(13) + Chr(10)
                            mBar_Dsn1 = mBar_Spc12
                        End If

                        'a Bars
                        'Select area of reinforcing
                        m_strReports += "--> Select inside face reinforcing size and spacing that results in least-weight" + Chr(13) + Chr(10)
                        ' The inside-face requirement is the larger compression-face area from the
                        ' top and bottom designs, because the a bar is later detailed as one bar
                        ' over the full wall height.
                        dblReqdAs = System.Math.Max(MyColDesign2.dblReqdAsComp, MyColDesign6.dblReqdAsComp)

                        'Check strength of each bar size.
                        bAreMoreSpacings = False
                        ' Inside-face loop: pick a table entry, then check mid-height capacity,
                        ' crack control and shrinkage/temperature steel. Any failure raises
                        ' dblReqdAs just above the current area and repeats the loop. Passing all
                        ' three checks sets bAreMoreSpacings True and ends it.
                        While bAreMoreSpacings = False
                            I = 0
                            ' Linear search of ReinfLimit1 for the first entry whose area reaches
                            ' dblReqdAs. Arriving at the last index throws sExcp2, so running out
                            ' of table entries thickens the wall.
                            Do Until ReinfLimit1.dblArea(I) >= dblReqdAs Or I = UBound(ReinfLimit1.dblArea)
                                I = I + 1
                            Loop

                            'Determine if required area is more than can be practically placed.
                            If I = UBound(ReinfLimit1.dblArea) Then
                                m_strReports += "Required reinforcing exceeds practical limit for size and spacing.  Member" & Chr(13) & Chr(10)
                                m_strReports += "thickness will need to be increased." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                                Throw sExcp2
                            End If

                            ' dbl_de is the wall thickness less typical cover and half the bar
                            ' diameter. That is the depth of the inside-face steel measured from
                            ' the outside face.
                            aBar_FinalDsn.iBarSize = ReinfLimit1.iSize(I)
                            aBar_FinalDsn.dblSpacing = ReinfLimit1.dblSpacing(I)
                            aBar_FinalDsn.dblAsProv = BarArea(aBar_FinalDsn.iBarSize) * 12.0 / aBar_FinalDsn.dblSpacing
                            aBar_FinalDsn.dbl_de = dblEWallThk - dblEdgeClTypical - BarDiameter(aBar_FinalDsn.iBarSize) / 2.0
                            m_strReports = m_strReports + "a Bar - As Req'd = " + dblReqdAs.ToString("0.000") + " in^2 - For #" & aBar_FinalDsn.iBarSize & " @ " & aBar_FinalDsn.dblSpacing.ToString("0.0") & " in., As Prov'd = " & aBar_FinalDsn.dblAsProv.ToString("0.000") & Chr(13) & Chr(10) & Chr(13) & Chr(10)

                            'Check column design.
                            m_strReports += "--> Check column design at mid-height of wall." & Chr(13) & Chr(10)
                            ' Mid-height column: the inside-face a bar is the tension steel and
                            ' the chosen m bar is the compression steel, at typical cover plus
                            ' half its diameter. Height, width and depths are reset here on every
                            ' pass, so the reduction below never compounds.
                            MyColProps3.dblSecHeight = dblEWallThk
                            MyColProps3.dblSecWidth = 12.0
                            MyColProps3.dblAsTens = aBar_FinalDsn.dblAsProv
                            MyColProps3.dblAsComp = mBar_Dsn1.dblAsProv
                            MyColProps3.dbl_dTens = aBar_FinalDsn.dbl_de
                            MyColProps3.dbl_dComp = dblEdgeClTypical + BarDiameter(mBar_Dsn1.iBarSize) / 2.0
                            'Calculate area ratios.
                            If (MyColProps3.dblAsTens + MyColProps3.dblAsComp) / (MyColProps3.dblSecHeight * MyColProps3.dblSecWidth) < 0.135 * MyMaterials.dblConcCompStr / MyMaterials.dblReinfYieldStr Then
                                dblRatio2 = Math.Sqrt((MyColProps3.dblAsComp + MyColProps3.dblAsTens) * Math.Min(100.0, MyMaterials.dblReinfYieldStr / MyMaterials.dblConcCompStr / 0.135) / (MyColProps3.dblSecHeight * MyColProps3.dblSecWidth))
                                MyColProps3.dbl_dTens = MyColProps3.dblSecHeight * dblRatio2 - (MyColProps3.dblSecHeight - MyColProps3.dbl_dTens)
                                MyColProps3.dblSecHeight = MyColProps3.dblSecHeight * dblRatio2
                                MyColProps3.dblSecWidth = MyColProps3.dblSecWidth * dblRatio2
                            End If
                            m_strReports = m_strReports + "Column Properties:" + vbTab + "Height = " + MyColProps3.dblSecHeight.ToString("0.00") + " in" + Chr(13) + Chr(10)
                            m_strReports = m_strReports + vbTab + vbTab + vbTab + "Width = " + MyColProps3.dblSecWidth.ToString("0.00") + " in" + Chr(13) + Chr(10)
                            m_strReports = m_strReports + vbTab + vbTab + vbTab + "As - Tension Face = " + MyColProps3.dblAsTens.ToString("0.000") + " in^2" + Chr(13) + Chr(10)
                            m_strReports = m_strReports + vbTab + vbTab + vbTab + "As - Compression Face = " + MyColProps3.dblAsComp.ToString("0.000") + " in^2" + Chr(13) + Chr(10) + Chr(13) + Chr(10)
                            ' GetInteractionDiagram returns the diagram as dblInterDiaPoints rows
                            ' of axial force and moment up to iUpperBound. The loop below searches
                            ' those rows by axial force.
                            MyColCap1 = GetInteractionDiagram(MyColProps3, MyResistFactors, MyMaterials, MyCulvOptions)

                            'Print axial load and moment results to report.
                            m_strReports += "Load Case" + vbTab + vbTab + "Pu (kip)" + vbTab + "Mu (in-kip)" + vbTab + "PhiMn (in-kip)" + Chr(13) + Chr(10)
                            For J = 0 To iLastVehIndex
                                'Find the moment capacity at the applied axial force.
                                For I = 1 To MyColCap1.iUpperBound
                                    ' For each load row, the first diagram point whose axial value
                                    ' exceeds Pu is paired with the point before it, and the
                                    ' moment capacity is interpolated between them. If no point
                                    ' exceeds Pu, nothing is printed for that row and dblCapacity
                                    ' keeps its earlier value, or 0.
                                    If MyColCap1.dblInterDiaPoints(I, 0) > dblForces_M(J, 0) Then
                                        dblCapacity(J) = MyStdFun.Interpolate(dblForces_M(J, 0), MyColCap1.dblInterDiaPoints(I - 1, 0), MyColCap1.dblInterDiaPoints(I, 0), MyColCap1.dblInterDiaPoints(I - 1, 1), MyColCap1.dblInterDiaPoints(I, 1))
                                        Select Case J
                                            Case 0 To 1
                                                m_strReports = m_strReports + "Str I - Case A" + vbTab + vbTab + dblForces_M(J, 0).ToString("0.0") + vbTab + vbTab + dblForces_M(J, 1).ToString("0.0") + vbTab + vbTab + dblCapacity(J).ToString("0.0")
                                            Case 2 To 3
                                                m_strReports = m_strReports + "Str I - Case B" + vbTab + vbTab + dblForces_M(J, 0).ToString("0.0") + vbTab + vbTab + dblForces_M(J, 1).ToString("0.0") + vbTab + vbTab + dblCapacity(J).ToString("0.0")
                                            Case 4 To 5
                                                m_strReports = m_strReports + "Str I - Case C" + vbTab + vbTab + dblForces_M(J, 0).ToString("0.0") + vbTab + vbTab + dblForces_M(J, 1).ToString("0.0") + vbTab + vbTab + dblCapacity(J).ToString("0.0")
                                            Case 6 To 7
                                                m_strReports = m_strReports + "Str II - Case A" + vbTab + vbTab + dblForces_M(J, 0).ToString("0.0") + vbTab + vbTab + dblForces_M(J, 1).ToString("0.0") + vbTab + vbTab + dblCapacity(J).ToString("0.0")
                                            Case 8 To 9
                                                m_strReports = m_strReports + "Str II - Case B" + vbTab + vbTab + dblForces_M(J, 0).ToString("0.0") + vbTab + vbTab + dblForces_M(J, 1).ToString("0.0") + vbTab + vbTab + dblCapacity(J).ToString("0.0")
                                            Case 10 To 11
                                                m_strReports = m_strReports + "Str II - Case C" + vbTab + vbTab + dblForces_M(J, 0).ToString("0.0") + vbTab + vbTab + dblForces_M(J, 1).ToString("0.0") + vbTab + vbTab + dblCapacity(J).ToString("0.0")
                                        End Select
                                        ' An asterisk marks rows where Mu exceeds the interpolated
                                        ' capacity; the note printed after the table explains the
                                        ' mark.
                                        If dblForces_M(J, 1) > dblCapacity(J) Then
                                            m_strReports += "*" & Chr(13) & Chr(10)
                                        Else
                                            m_strReports += Chr(13) & Chr(10)
                                        End If
                                        Exit For
                                    End If
                                Next
                            Next

                            'Print notes.
                            m_strReports += "* Indicates Mu > PhiMn" & Chr(13) & Chr(10) & Chr(13) & Chr(10)

                            'Check capacity of reinforcing.
                            bAreMoreSpacings = True
                            ' Any row with Mu above capacity fails the a bar. dblReqdAs becomes
                            ' the current area plus 0.001 in^2, so the next search must take an
                            ' entry with strictly more area.
                            For J = 0 To iLastVehIndex
                                If dblCapacity(J) < dblForces_M(J, 1) Then
                                    m_strReports += "Selected a Bar does not provide adequate column capacity.  Increase a Bar area." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                                    dblReqdAs = MyColProps3.dblAsTens + 0.001
                                    bAreMoreSpacings = False
                                    Exit For
                                End If
                            Next
                            If bAreMoreSpacings = True Then m_strReports += "Selected a Bar provides adequate column capacity." & Chr(13) & Chr(10) & Chr(13) & Chr(10)

                            '*********************************************************
                            'Check crack control requirements for mid-height of wall.
                            If bAreMoreSpacings = True Then
                                m_strReports += "--> Check crack control requirements for mid-height of wall per AASHTO LRFD" & Chr(13) & Chr(10) & "Art. 5.6.7" & Chr(13) & Chr(10)
                                bCheckCrackControl = False
                                For K = 0 To 2
                                    If dblForcesSer_M(K, 0) / dblSectArea - dblForcesSer_M(K, 1) / dblSectModulus < -0.8 * dblTensStress Then
                                        bCheckCrackControl = True
                                        Exit For
                                    End If
                                Next
                                If bCheckCrackControl = False Then
                                    m_strReports += "Maximum tensile stress on concrete due to service loads is less than 80% of" & Chr(13) & Chr(10) & "modulus of rupture.  Crack control provisions are not applicable." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                                End If

                                'If concrete is ever in tension at this pt. for Service I load combo, calculate spacing of reinforcing.
                                If bCheckCrackControl = True Then
                                    dblSrvceMomentAtCrckLoc = 0.0
                                    For K = 0 To 2
                                        If dblForcesSer_M(K, 1) > dblSrvceMomentAtCrckLoc Then dblSrvceMomentAtCrckLoc = dblForcesSer_M(K, 1)
                                    Next K
                                End If
                                If bCheckCrackControl = True Then
                                    dblSrvceAxialFrccAtCrckLoc = dblForcesSer_M(0, 0)
                                    For K = 1 To 2
                                        If dblForcesSer_M(K, 0) < dblSrvceAxialFrccAtCrckLoc Then dblSrvceAxialFrccAtCrckLoc = dblForcesSer_M(K, 0)
                                    Next K
                                End If

                                'Check crack control, if required.
                                If bCheckCrackControl = True Then
                                    ' Unlike the outside-face checks, a failure here does not step
                                    ' the bar size in place. It raises dblReqdAs instead, so the
                                    ' table search picks a new size and spacing and the column
                                    ' check reruns.
                                    CrackControl1 = GetCrackControlSpacing(MyMaterials, 12.0, dblEWallThk, aBar_FinalDsn.dblAsProv, aBar_FinalDsn.iBarSize, dblEdgeClTypical, dblExpFactorExtWall, dblSrvceMomentAtCrckLoc, dblSrvceAxialFrccAtCrckLoc)
                                    m_strReports += CrackControl1.strReport
                                    If aBar_FinalDsn.dblSpacing <= CrackControl1.dblReqdSpacing Then
                                        m_strReports += "Crack control requirements are satisfied." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                                    Else
                                        m_strReports += "Crack control requirements are not satified.  Increase a Bar area." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                                        dblReqdAs = MyColProps3.dblAsTens + 0.001
                                        bAreMoreSpacings = False
                                    End If
                                End If
                            End If

                            '*********************************************************
                            'Check reinforcing to ensure adequate reinforcing is provided.
                            If bAreMoreSpacings = True Then
                                m_strReports += "--> Check shrinkage and temperature reinforcing requirements per AASHTO LRFD" & Chr(13) & Chr(10) & "Art. 5.10.6." & Chr(13) & Chr(10)
                                ' Shrinkage and temperature steel is checked against the a bar
                                ' area alone. The requirement comes from GetShrinkAndTempReinf for
                                ' this wall thickness and cell height.
                                If MyColProps3.dblAsTens >= GetShrinkAndTempReinf(dblEWallThk, dblCellHt, MyMaterials) Then
                                    m_strReports = m_strReports + "As Prov. = " & MyColProps3.dblAsTens.ToString("0.000") & " in^2" + " >= As Reqd. = " & GetShrinkAndTempReinf(dblEWallThk, dblCellHt, MyMaterials).ToString("0.000") & " in^2" & Chr(13) & Chr(10)
                                    m_strReports += "Shrinkage and temperature reinforcing requirements are satisfied." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                                Else
                                    m_strReports = m_strReports + "As Prov. = " & MyColProps3.dblAsTens.ToString("0.000") & " in^2" + " < As Reqd. = " & GetShrinkAndTempReinf(dblEWallThk, dblCellHt, MyMaterials).ToString("0.000") & " in^2" & Chr(13) & Chr(10)
                                    m_strReports += "Shrinkage and temperature reinforcing requirements are not satisfied." & Chr(13) & Chr(10)
                                    m_strReports += "Increase a Bar area." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                                    dblReqdAs = MyColProps3.dblAsTens + 0.001
                                    bAreMoreSpacings = False
                                End If
                            End If

                            If bAreMoreSpacings = True Then 'Required reinforcing has been selected, calculate bar lengths and weights.
                                ' The a bar runs the full height from slab top to floor bottom,
                                ' less the vertical end covers, rounded down. Count and weight
                                ' follow the same 36 in., times-two rule as the k and m bars.
                                aBar_FinalDsn.iFullLength = CInt(Math.Floor(dblSlabThick + dblCellHt + dblTroughHt + dblFloorThick - dblEndClVertBarTop - dblEndClVertBarBottom))
                                aBar_FinalDsn.iNumber = CInt(36.0 / aBar_FinalDsn.dblSpacing * 2.0)
                                aBar_FinalDsn.iWeight = CInt(BarWeight(aBar_FinalDsn.iBarSize) * aBar_FinalDsn.iFullLength / 12.0 * aBar_FinalDsn.iNumber)

                                'Print summary data to report.
                                m_strReports += "Selected a Bar satisfies all requirements for inside face of wall." & Chr(13) & Chr(10)
                                m_strReports = m_strReports + "Use #" & aBar_FinalDsn.iBarSize & " @ " & aBar_FinalDsn.dblSpacing.ToString("0.0") & " in., Length = " & MyStdFun.ConvertInchsToFeetInches(aBar_FinalDsn.iFullLength) _
                                                + ", Weight for 3 ft. barrel length = " & aBar_FinalDsn.iWeight & " lbs." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                            End If
                        End While

                        'Print design totals for the design option.
                        m_strReports = m_strReports + "--> Design " + CStr(iDsnNo) + " Summary" + Chr(13) + Chr(10)
                        ' The stored design repeats the least-weight spacing choice and adds the a
                        ' bar weight. The total for design n is the k plus m weight at the chosen
                        ' spacing plus the a bar weight.
                        Select Case iDsnNo
                            Case 1
                                If iBarSpacing(2) <= iBarSpacing(3) And iBarSpacing(2) <= iBarSpacing(4) Then
                                    MyExtWallDesign.Dsn1.kBar = kBar_Spc6
                                    MyExtWallDesign.Dsn1.mBar = mBar_Spc6
                                    MyExtWallDesign.Dsn1.iTotalWeight = iBarSpacing(2) + aBar_FinalDsn.iWeight
                                ElseIf iBarSpacing(3) <= iBarSpacing(4) Then
                                    MyExtWallDesign.Dsn1.kBar = kBar_Spc9
                                    MyExtWallDesign.Dsn1.mBar = mBar_Spc9
                                    MyExtWallDesign.Dsn1.iTotalWeight = iBarSpacing(3) + aBar_FinalDsn.iWeight
                                Else
                                    MyExtWallDesign.Dsn1.kBar = kBar_Spc12
                                    MyExtWallDesign.Dsn1.mBar = mBar_Spc12
                                    MyExtWallDesign.Dsn1.iTotalWeight = iBarSpacing(4) + aBar_FinalDsn.iWeight
                                End If
                                MyExtWallDesign.Dsn1.aBar = aBar_FinalDsn
                                m_strReports = m_strReports + "a Bar - #" & MyExtWallDesign.Dsn1.aBar.iBarSize & " @ " + MyExtWallDesign.Dsn1.aBar.dblSpacing.ToString("0.0") + " in." + Chr(13) + Chr(10)
                                m_strReports = m_strReports + "k Bar - #" & MyExtWallDesign.Dsn1.kBar.iBarSize & " @ " + MyExtWallDesign.Dsn1.kBar.dblSpacing.ToString("0.0") + " in." + Chr(13) + Chr(10)
                                m_strReports = m_strReports + "m Bar - #" & MyExtWallDesign.Dsn1.mBar.iBarSize & " @ " + MyExtWallDesign.Dsn1.mBar.dblSpacing.ToString("0.0") + " in." + Chr(13) + Chr(10)
                                m_strReports = m_strReports + "Total Weight of a, k & m Bars = " & MyExtWallDesign.Dsn1.iTotalWeight & " lbs." + Chr(13) + Chr(10) + Chr(13) + Chr(10)
                            Case 2
                                If iBarSpacing(2) <= iBarSpacing(3) And iBarSpacing(2) <= iBarSpacing(4) Then
                                    MyExtWallDesign.Dsn2.kBar = kBar_Spc6
                                    MyExtWallDesign.Dsn2.mBar = mBar_Spc6
                                    MyExtWallDesign.Dsn2.iTotalWeight = iBarSpacing(2) + aBar_FinalDsn.iWeight
                                ElseIf iBarSpacing(3) <= iBarSpacing(4) Then
                                    MyExtWallDesign.Dsn2.kBar = kBar_Spc9
                                    MyExtWallDesign.Dsn2.mBar = mBar_Spc9
                                    MyExtWallDesign.Dsn2.iTotalWeight = iBarSpacing(3) + aBar_FinalDsn.iWeight
                                Else
                                    MyExtWallDesign.Dsn2.kBar = kBar_Spc12
                                    MyExtWallDesign.Dsn2.mBar = mBar_Spc12
                                    MyExtWallDesign.Dsn2.iTotalWeight = iBarSpacing(4) + aBar_FinalDsn.iWeight
                                End If
                                MyExtWallDesign.Dsn2.aBar = aBar_FinalDsn
                                m_strReports = m_strReports + "a Bar - #" & MyExtWallDesign.Dsn2.aBar.iBarSize & " @ " + MyExtWallDesign.Dsn2.aBar.dblSpacing.ToString("0.0") + " in." + Chr(13) + Chr(10)
                                m_strReports = m_strReports + "k Bar - #" & MyExtWallDesign.Dsn2.kBar.iBarSize & " @ " + MyExtWallDesign.Dsn2.kBar.dblSpacing.ToString("0.0") + " in." + Chr(13) + Chr(10)
                                m_strReports = m_strReports + "m Bar - #" & MyExtWallDesign.Dsn2.mBar.iBarSize & " @ " + MyExtWallDesign.Dsn2.mBar.dblSpacing.ToString("0.0") + " in." + Chr(13) + Chr(10)
                                m_strReports = m_strReports + "Total Weight of a, k & m Bars = " & MyExtWallDesign.Dsn2.iTotalWeight & " lbs." + Chr(13) + Chr(10) + Chr(13) + Chr(10)
                            Case 3
                                If iBarSpacing(2) <= iBarSpacing(3) And iBarSpacing(2) <= iBarSpacing(4) Then
                                    MyExtWallDesign.Dsn3.kBar = kBar_Spc6
                                    MyExtWallDesign.Dsn3.mBar = mBar_Spc6
                                    MyExtWallDesign.Dsn3.iTotalWeight = iBarSpacing(2) + aBar_FinalDsn.iWeight
                                ElseIf iBarSpacing(3) <= iBarSpacing(4) Then
                                    MyExtWallDesign.Dsn3.kBar = kBar_Spc9
                                    MyExtWallDesign.Dsn3.mBar = mBar_Spc9
                                    MyExtWallDesign.Dsn3.iTotalWeight = iBarSpacing(3) + aBar_FinalDsn.iWeight
                                Else
                                    MyExtWallDesign.Dsn3.kBar = kBar_Spc12
                                    MyExtWallDesign.Dsn3.mBar = mBar_Spc12
                                    MyExtWallDesign.Dsn3.iTotalWeight = iBarSpacing(4) + aBar_FinalDsn.iWeight
                                End If
                                MyExtWallDesign.Dsn3.aBar = aBar_FinalDsn
                                m_strReports = m_strReports + "a Bar - #" & MyExtWallDesign.Dsn3.aBar.iBarSize & " @ " + MyExtWallDesign.Dsn3.aBar.dblSpacing.ToString("0.0") + " in." + Chr(13) + Chr(10)
                                m_strReports = m_strReports + "k Bar - #" & MyExtWallDesign.Dsn3.kBar.iBarSize & " @ " + MyExtWallDesign.Dsn3.kBar.dblSpacing.ToString("0.0") + " in." + Chr(13) + Chr(10)
                                m_strReports = m_strReports + "m Bar - #" & MyExtWallDesign.Dsn3.mBar.iBarSize & " @ " + MyExtWallDesign.Dsn3.mBar.dblSpacing.ToString("0.0") + " in." + Chr(13) + Chr(10)
                                m_strReports = m_strReports + "Total Weight of a, k & m Bars = " & MyExtWallDesign.Dsn3.iTotalWeight & " lbs." + Chr(13) + Chr(10) + Chr(13) + Chr(10)
                        End Select
                    Next iDsnNo
                    'End of column design for each wall type.

                    bIsDesignComplete = True
                Catch ex As Exception
                    sExcp2 = ex
                    bIsDesignComplete = False
                    dblEWallThk = dblEWallThk + 0.5
                    dblMinEccentricity = System.Math.Max(0.6 + 0.03 * dblEWallThk, 1.0)
                    dblSectArea = dblEWallThk * 12
                    dblSectModulus = 2 * dblEWallThk ^ 2
                    m_strReports = m_strReports + "--> Increase exterior wall by 0.5 in. to " + dblEWallThk.ToString("0.00") + " in." + Chr(13) + Chr(10)
                    If dblEWallThk <= MyGeometry.dblMaxMembThick Then
                        m_strReports += "Check to see if design requirements can be satisfied with new wall thickness." + Chr(13) + Chr(10) + Chr(13) + Chr(10)
                    Else
                        Throw sExcp3
                    End If
                End Try
            End While

            ' The final choice is the design with the least total weight, with ties going to the
            ' lower design number.
            m_strReports += "--> Summary of three (3) exterior wall designs" & Chr(13) & Chr(10)
            m_strReports = m_strReports + "Design 1 - Total Weight = " & MyExtWallDesign.Dsn1.iTotalWeight & " lbs." + Chr(13) + Chr(10)
            m_strReports = m_strReports + "Design 2 - Total Weight = " & MyExtWallDesign.Dsn2.iTotalWeight & " lbs." + Chr(13) + Chr(10)
            m_strReports = m_strReports + "Design 3 - Total Weight = " & MyExtWallDesign.Dsn3.iTotalWeight & " lbs." + Chr(13) + Chr(10)
            If MyExtWallDesign.Dsn1.iTotalWeight <= MyExtWallDesign.Dsn2.iTotalWeight And MyExtWallDesign.Dsn1.iTotalWeight <= MyExtWallDesign.Dsn3.iTotalWeight Then
                MyExtWallDesign.FinalDsn.aBar = MyExtWallDesign.Dsn1.aBar
                MyExtWallDesign.FinalDsn.kBar = MyExtWallDesign.Dsn1.kBar
                MyExtWallDesign.FinalDsn.mBar = MyExtWallDesign.Dsn1.mBar
                m_strReports += "Use Design 1 for final design." + Chr(13) + Chr(10) + Chr(13) + Chr(10)
            ElseIf MyExtWallDesign.Dsn2.iTotalWeight <= MyExtWallDesign.Dsn3.iTotalWeight Then
                MyExtWallDesign.FinalDsn.aBar = MyExtWallDesign.Dsn2.aBar
                MyExtWallDesign.FinalDsn.kBar = MyExtWallDesign.Dsn2.kBar
                MyExtWallDesign.FinalDsn.mBar = MyExtWallDesign.Dsn2.mBar
                m_strReports += "Use Design 2 for final design." + Chr(13) + Chr(10) + Chr(13) + Chr(10)
            Else
                MyExtWallDesign.FinalDsn.aBar = MyExtWallDesign.Dsn3.aBar
                MyExtWallDesign.FinalDsn.kBar = MyExtWallDesign.Dsn3.kBar
                MyExtWallDesign.FinalDsn.mBar = MyExtWallDesign.Dsn3.mBar
                m_strReports += "Use Design 3 for final design." + Chr(13) + Chr(10) + Chr(13) + Chr(10)
            End If

            'Determine shear capacity of exterior wall.
            bIsDesignComplete = False
            ' Shear loop, with the chosen bars held fixed. A failure thickens the wall by 0.5 in.
            ' and reruns both end checks without redesigning the flexural reinforcing; the
            ' thickness change is left to the reanalysis note below.
            While bIsDesignComplete = False
                Try
                    m_strReports += "*** Check Shear Capacity of Wall Near Top of Wall ***" & Chr(13) & Chr(10) & Chr(13) & Chr(10)

                    'Determine effective shear depth.
                    'Note: The effective shear depth is on the outside face of the exterior wall!
                    dblEffDepthOfShear = dblEWallThk - dblEdgeClTypical - 0.5 * BarDiameter(MyExtWallDesign.FinalDsn.kBar.iBarSize)
                    dblEffBeamDepth = System.Math.Max(dblEffDepthOfShear - MyExtWallDesign.FinalDsn.kBar.dblAsProv * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12.0) / 2.0, _
                                                      System.Math.Max(0.9 * dblEffDepthOfShear, 0.72 * dblEWallThk))

                    'Determine shear capacity for top of wall.
                    dblWorkPt = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblSlabThick - dblWearSrfceThk, dblEffBeamDepth, "Ext Wall - Top - Shear"))
                    ' Shear is read from component 1, slot 0, of SecForcesStr and taken as an
                    ' absolute value. Moment and axial force come from slot 1 at the same point.
                    dblShearForce_T = System.Math.Abs(MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 1, 0), SecForcesStr(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 1, 0)))
                    dblMoment_T = MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 2, 1), SecForcesStr(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 2, 1))
                    dblAxialForce_T = MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 1), SecForcesStr(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 1))
                    m_strReports = m_strReports + "--> Critical section is at " + dblWorkPt.ToString("0.000") + " point." + Chr(13) + Chr(10)
                    m_strReports = m_strReports + "Vu = " + dblShearForce_T.ToString("0.00") + " kip, Mu = " + dblMoment_T.ToString("0.0") + " in-kip, Pu = " + dblAxialForce_T.ToString("0.00") + " kip" + Chr(13) + Chr(10)
                    ShearCap1 = GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, MyExtWallDesign.FinalDsn.kBar.dblAsProv, 12.0, dblEffDepthOfShear, dblEffBeamDepth, dblAxialForce_T, dblShearForce_T, dblMoment_T, "Wall")
                    m_strReports += ShearCap1.strReport
                    ' Passing the top check sets bIsDesignComplete, but the bottom check still
                    ' runs. A bottom failure throws, and the handler clears the flag.
                    If ShearCap1.dblShearCap >= dblShearForce_T Then
                        m_strReports = m_strReports + "PhiVn = " + ShearCap1.dblShearCap.ToString("0.00") + " kip >= Vu = " + dblShearForce_T.ToString("0.00") + " kip" + Chr(13) + Chr(10)
                        m_strReports += "Shear capacity of wall is adequate." + Chr(13) + Chr(10) + Chr(13) + Chr(10)
                        bIsDesignComplete = True
                    Else
                        m_strReports = m_strReports + "PhiVn = " + ShearCap1.dblShearCap.ToString("0.00") + " kip < Vu = " + dblShearForce_T.ToString("0.00") + " kip" + Chr(13) + Chr(10)
                        m_strReports += "Shear capacity of wall is insufficient.  Increase wall thickness." + Chr(13) + Chr(10) + Chr(13) + Chr(10)
                        Throw sExcp2
                    End If

                    m_strReports += "*** Check Shear Capacity of Wall Near Bottom of Wall ***" & Chr(13) & Chr(10) & Chr(13) & Chr(10)

                    'Determine effective shear depth.
                    dblEffDepthOfShear = dblEWallThk - dblEdgeClTypical - 0.5 * BarDiameter(MyExtWallDesign.FinalDsn.mBar.iBarSize)
                    dblEffBeamDepth = System.Math.Max(dblEffDepthOfShear - MyExtWallDesign.FinalDsn.mBar.dblAsProv * MyMaterials.dblReinfYieldStr / (0.85 * MyMaterials.dblConcCompStr * 12.0) / 2.0, _
                                                      System.Math.Max(0.9 * dblEffDepthOfShear, 0.72 * dblEWallThk))

                    'Determine shear capacity for bottom of wall.
                    dblWorkPt = CDbl(MyStdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblFloorThick - dblMudMatThick, dblEffBeamDepth, "Ext Wall - Btm - Shear"))
                    ' At the bottom, shear comes from slot 1 of component 1, while moment and
                    ' axial force use the same slots as at the top.
                    dblShearForce_B = System.Math.Abs(MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 1, 1), SecForcesStr(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 1, 1)))
                    dblMoment_B = MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 2, 1), SecForcesStr(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 2, 1))
                    dblAxialForce_B = MyStdFun.Interpolate(dblWorkPt, Math.Floor(dblWorkPt * 10.0) / 10.0, Math.Ceiling(dblWorkPt * 10.0) / 10.0, SecForcesStr(iNoOfCells, Math.Floor(dblWorkPt * 10.0), 0, 1), SecForcesStr(iNoOfCells, Math.Ceiling(dblWorkPt * 10.0), 0, 1))
                    m_strReports = m_strReports + "--> Critical section is at " + dblWorkPt.ToString("0.000") + " point." + Chr(13) + Chr(10)
                    m_strReports = m_strReports + "Vu = " + dblShearForce_B.ToString("0.00") + " kip, Mu = " + dblMoment_B.ToString("0.0") + " in-kip, Pu = " + dblAxialForce_B.ToString("0.00") + " kip" + Chr(13) + Chr(10)
                    dblEffDepthOfShear = dblEWallThk - dblEdgeClTypical - 0.5 * BarDiameter(MyExtWallDesign.FinalDsn.mBar.iBarSize)
                    ShearCap2 = GetShearCapacity(MyGeometry, MyResistFactors, MyMaterials, MyCulvOptions, MyExtWallDesign.FinalDsn.mBar.dblAsProv, 12.0, dblEffDepthOfShear, dblEffBeamDepth, dblAxialForce_B, dblShearForce_B, dblMoment_B, "Wall")
                    m_strReports += ShearCap2.strReport
                    If ShearCap2.dblShearCap >= dblShearForce_B Then
                        m_strReports = m_strReports + "PhiVn = " + ShearCap2.dblShearCap.ToString("0.00") + " kip >= Vu = " + dblShearForce_B.ToString("0.00") + " kip" + Chr(13) + Chr(10)
                        m_strReports += "Shear capacity of wall is adequate." + Chr(13) + Chr(10) + Chr(13) + Chr(10)
                        bIsDesignComplete = True
                    Else
                        m_strReports = m_strReports + "PhiVn = " + ShearCap2.dblShearCap.ToString("0.00") + " kip < Vu = " + dblShearForce_B.ToString("0.00") + " kip" + Chr(13) + Chr(10)
                        m_strReports += "Shear capacity of wall is insufficient.  Increase wall thickness." + Chr(13) + Chr(10) + Chr(13) + Chr(10)
                        Throw sExcp2
                    End If
                Catch ex As Exception
                    ' This handler only raises the thickness and checks the limit. The
                    ' minimum-moment factor and section properties are not recomputed, because no
                    ' flexural check follows in this loop.
                    sExcp2 = ex
                    bIsDesignComplete = False
                    dblEWallThk = dblEWallThk + 0.5
                    m_strReports = m_strReports + "--> Increase exterior wall by 0.5 in. to " + dblEWallThk.ToString("0.00") + " in." + Chr(13) + Chr(10)
                    If dblEWallThk <= MyGeometry.dblMaxMembThick Then
                        m_strReports += "Check to see if design requirements can be satisfied with new wall thickness." + Chr(13) + Chr(10) + Chr(13) + Chr(10)
                    Else
                        Throw sExcp3
                    End If
                End Try
            End While

            'If wall increased in thickness, reanalyze culvert with new wall thickness.
            If dblEWallThk > MyGeometry.dblExtWallThick Then
                If iNoOfCells = 1 Then
                    m_strReports += "--> Reanalyze culvert with new exterior wall thickness." + Chr(13) + Chr(10) + Chr(13) + Chr(10)
                Else
                    m_strReports += "--> Reanalyze culvert with new exterior wall thickness after interior wall design." + Chr(13) + Chr(10) + Chr(13) + Chr(10)
                End If
            Else
                m_strReports += "--> Final Design" & Chr(13) & Chr(10)
                m_strReports = m_strReports + "a Bar - #" & MyExtWallDesign.FinalDsn.aBar.iBarSize & " @ " & MyExtWallDesign.FinalDsn.aBar.dblSpacing & " in." & Chr(13) & Chr(10)
                m_strReports = m_strReports + "k Bar - #" & MyExtWallDesign.FinalDsn.kBar.iBarSize & " @ " & MyExtWallDesign.FinalDsn.kBar.dblSpacing & " in." & Chr(13) & Chr(10)
                m_strReports = m_strReports + "m Bar - #" & MyExtWallDesign.FinalDsn.mBar.iBarSize & " @ " & MyExtWallDesign.FinalDsn.mBar.dblSpacing & " in." & Chr(13) & Chr(10) & Chr(13) & Chr(10)

                'Check maximum reinforcing requirements for top slab.
                dblEffDepthOfShear = dblSlabThick - dblEdgeClTopOfSlab - 0.5 * BarDiameter(MyExtWallDesign.FinalDsn.kBar.iBarSize)
                ' The maximum outside-face steel for the slab near the wall is 0.634 * rhoBalanced
                ' * 12 * d, where d runs to the k bar center below the top cover.
                dblRhoMaxAs = 0.634 * MyMaterials.dblRhoBalanced * 12.0 * dblEffDepthOfShear
                m_strReports += "--> Check maximum reinforcing requirements for slab near exterior wall." & Chr(13) & Chr(10)
                If MyExtWallDesign.FinalDsn.kBar.dblAsProv > dblRhoMaxAs Then
                    ' The required slab thickness solves the same limit for d, adds half the bar
                    ' diameter and the cover, and rounds up to the next 0.5 in. For example, 8.3 +
                    ' 0.3125 + 2 = 10.61, doubled to 21.2, raised to 22 and halved gives 11.0 in.
                    dblReqdSlabThick = System.Math.Ceiling((MyExtWallDesign.FinalDsn.kBar.dblAsProv / (0.634 * MyMaterials.dblRhoBalanced * 12.0) + 0.5 * BarDiameter(MyExtWallDesign.FinalDsn.kBar.iBarSize) + dblEdgeClTopOfSlab) * 2.0) / 2.0
                    m_strReports = m_strReports + "Reinforcing area provided = " + MyExtWallDesign.FinalDsn.kBar.dblAsProv.ToString("0.000") + " in^2 > Max. reinforcing area to be considered" & Chr(13) & Chr(10) + "tension-controlled = " + dblRhoMaxAs.ToString("0.000") + " in^2" & Chr(13) & Chr(10)
                    m_strReports = m_strReports + "<< Increase slab thickness to " + dblReqdSlabThick.ToString("0.00") + " in. >>" & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                Else
                    dblReqdSlabThick = dblSlabThick
                    m_strReports = m_strReports + "Reinforcing area provided = " + MyExtWallDesign.FinalDsn.kBar.dblAsProv.ToString("0.000") + " in^2 <= Max. reinforcing area to be considered" & Chr(13) & Chr(10) + "tension-controlled = " + dblRhoMaxAs.ToString("0.000") + " in^2" & Chr(13) & Chr(10)
                    m_strReports += "<< Maximum reinforcing requirements are satisfied. >>" & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                End If

                'Check maximum reinforcing requirements for floor.
                dblEffDepthOfShear = dblFloorThick - dblEdgeClBotOfFloor - 0.5 * BarDiameter(MyExtWallDesign.FinalDsn.mBar.iBarSize)
                ' The floor check mirrors the slab check, using the m bar and the bottom cover. A
                ' thicker floor requirement is only reported and returned, not applied here.
                dblRhoMaxAs = 0.634 * MyMaterials.dblRhoBalanced * 12.0 * dblEffDepthOfShear
                m_strReports += "--> Check maximum reinforcing requirements for floor near exterior wall." & Chr(13) & Chr(10)
                If MyExtWallDesign.FinalDsn.mBar.dblAsProv > dblRhoMaxAs Then
                    dblReqdFloorThick = System.Math.Ceiling((MyExtWallDesign.FinalDsn.mBar.dblAsProv / (0.634 * MyMaterials.dblRhoBalanced * 12.0) + 0.5 * BarDiameter(MyExtWallDesign.FinalDsn.mBar.iBarSize) + dblEdgeClBotOfFloor) * 2.0) / 2.0
                    m_strReports = m_strReports + "Reinforcing area provided = " + MyExtWallDesign.FinalDsn.mBar.dblAsProv.ToString("0.000") + " in^2 > Max. reinforcing area to be considered" & Chr(13) & Chr(10) + "tension-controlled = " + dblRhoMaxAs.ToString("0.000") + " in^2" & Chr(13) & Chr(10)
                    m_strReports = m_strReports + "<< Increase floor thickness to " + dblReqdFloorThick.ToString("0.00") + " in. >>" & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                Else
                    dblReqdFloorThick = dblFloorThick
                    m_strReports = m_strReports + "Reinforcing area provided = " + MyExtWallDesign.FinalDsn.mBar.dblAsProv.ToString("0.000") + " in^2 <= Max. reinforcing area to be considered" & Chr(13) & Chr(10) + "tension-controlled = " + dblRhoMaxAs.ToString("0.000") + " in^2" & Chr(13) & Chr(10)
                    m_strReports += "<< Maximum reinforcing requirements are satisfied. >>" & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                End If
            End If

        Catch ex As Exception
            ' Outermost handler: sExcp3 from either thickness limit, or any other exception after
            ' the Try starts, is swallowed. The function still returns whatever thickness, bars
            ' and report it had reached.
            sExcp3 = ex
        End Try

        'Return results.
        Dim MyReturnCopy As New cls_ExtWallDesign
        MyReturnCopy.dblReqdExtWallThick = dblEWallThk
        MyReturnCopy.dblReqdSlabThick = dblReqdSlabThick
        MyReturnCopy.dblReqdFloorThick = dblReqdFloorThick
        MyReturnCopy.FinalDsn.aBar = MyExtWallDesign.FinalDsn.aBar
        MyReturnCopy.FinalDsn.kBar = MyExtWallDesign.FinalDsn.kBar
        MyReturnCopy.FinalDsn.mBar = MyExtWallDesign.FinalDsn.mBar
        MyReturnCopy.strReport = m_strReports
        GetExtWallDesign = MyReturnCopy
    End Function

End Module
