' Checks the reinforcement of a culvert's interior wall and returns a text report, a log of failed
' checks and a pass flag. The single function finds two critical points on the wall, one near the
' top and one near the bottom. At each point it reads section forces between tenth-point stations
' and builds one strength table and one service table. Each pair of tables goes through
' GetColumnDesignCheck against the same a2 bar layout. It then compares the a2 full length and
' last-space dimension with values derived from geometry and cover. It reads the vehicle list on
' the main form's culvert, and any failed check clears the pass flag for good.
Partial Module DesignCheck

#Region "Get Interior Wall Design Check"

    ''' <summary>
    ''' Besides its arguments, the result depends on frm_01_MainAppForm.TheCulvert.VehicleList, so
    ''' that list must be filled before the call. In the spacing branch it writes a bar count into
    ''' MyReinfTable.a2.iNumber. The returned flag is True only if both column checks and both
    ''' dimension checks pass.
    ''' </summary>
    Public Function GetIntWallDesignCheck(ByVal MyGeometry As cls_Geometry, ByVal MyStructAnalysis As cls_StructAnalysis, ByVal MySectionForces As cls_SectionForces, ByVal MyResistFactors As cls_ResistFactors, ByVal MyMaterials As cls_Materials, ByVal MyConcreteCover As cls_ConcreteCover, ByVal MyLoadFactors As cls_LoadFactors, ByVal MyCulvOptions As cls_CulvOptions, ByVal MyReinfTable As cls_ReinfTable) As cls_DesignCheck

        ' The local StdFun instance supplies the critical-point search, the interpolation and the
        ' feet-inch formatting used throughout.
        Dim StdFun As New StdFun
        Dim ColDetail1 As New cls_ColumnProperties
        Dim ColDetail2 As New cls_ColumnProperties
        Dim ResultSet12c As New cls_DesignCheck
        Dim ResultSet13t As New cls_DesignCheck
        ' Holds the current critical point, whose value times ten indexes the station axis of the
        ' force arrays. It is reused: first the top point, then overwritten with the bottom point,
        ' so every lookup between the two FindCritPt calls reads at the top.
        Dim Crit_FT_Str1 As Double
        ' The two points are copied here because Crit_FT_Str1 is overwritten before either is
        ' printed in the report.
        Dim dblInteriorWallTopCritical As Double
        Dim dblInteriorWallBottomCritical As Double
        ' Slab depth net of the integral wearing surface; it is handed to FindCritPt as the
        ' available space for the top search.
        Dim dblAvailSlabSpace As Double
        Dim dblAvailFloorSpace As Double
        ' Multiplier of at least 1, applied to column 0 of the strength tables by the fatigue
        ' loops.
        Dim Fat_Fac As Double
        ' Twelve rows (0 to 11) by two columns. Column 0 is a negated interpolated component-0
        ' value, and column 1 is the larger absolute component-2 value over both variants. Rows
        ' 0-5 come from the Str1a/b/c force sets and rows 6-11 from Str2a/b/c; the Str2 rows keep
        ' their default zero unless bStr2 is set.
        Dim dblCritSect_StrengthI(11, 1), dblCritSect_StrengthIII(11, 1) As Double
        ' Three rows, one per Ser1a/b/c set, with the same two-column layout as the strength
        ' tables.
        Dim dblCritSect_ServiceI(2, 1), dblCritSect_ServiceIII(2, 1) As Double
        ' Required a2 length in whole inches, truncated by Math.Floor.
        Dim iNoOfMaxVert As Integer
        Dim dblReqSpacingforSpan8 As Double
        ' Last table row that counts: 5 covers only the Str1 rows, while 11 adds the Str2 rows. It
        ' bounds both fatigue loops and is passed to GetColumnDesignCheck together with the
        ' tables.
        Dim iStr2Loc As Integer
        Dim bStr2 As Boolean
        Dim bIsDesignAdequate As Boolean
        Dim strReport As String
        Dim strNonCompliantLog As String
        Dim ErrorLog As String

        ' Starts as passing, and every later check can only set it False, so one failure anywhere
        ' fails the whole wall.
        bIsDesignAdequate = True
        strNonCompliantLog = ""
        ' Collects only the dimension failures, so they can be grouped under one heading at the
        ' end.
        ErrorLog = ""
        ' - Set top/bottom of walls, and floor thickness
        dblAvailSlabSpace = MyGeometry.dblSlabThick - MyGeometry.dblIntegralWearThick
        ' Floor depth net of the mud mat, used as the available space for the bottom search.
        dblAvailFloorSpace = MyGeometry.dblFloorThick - MyGeometry.dblMudMatThick
        ' Fatigue (Compression) Design per C5.5.3.1
        Fat_Fac = System.Math.Max(0.6 + 0.03 * MyGeometry.dblExtWallThick, 1)
        ' Defaults: no Str2 rows, so tables are used through row 5.
        bStr2 = False
        iStr2Loc = 5
        ' Check live load type
        For Each DummyLLRF In frm_01_MainAppForm.TheCulvert.VehicleList
            If DummyLLRF.bIsLiveLoadItem = True And DummyLLRF.bIsCodeVehicle = False Then
                bStr2 = True
                ' Extends the row limit so the fatigue loops and the column checks cover rows
                ' 6-11.
                iStr2Loc = 11
                Exit For
            End If
        Next

        ' - Get critical section locations in the interior wall ' -----------------------------------------------------------------------
        Crit_FT_Str1 = StdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblAvailSlabSpace, 0, "Int Wall - Top - Flexure")
        dblInteriorWallTopCritical = Crit_FT_Str1

        ' Pattern for every table entry. The station indices are Floor and Ceiling of ten times
        ' the point, and their positions are those indices divided by ten. Interpolate receives
        ' the point, both positions and the two stored values. Example: a point of 0.437 reads
        ' stations 4 and 5 at positions 0.4 and 0.5. The first index, iNoOfCells + 1, is the same
        ' for every lookup; the third picks the force component and the fourth the variant. This
        ' row negates component 0, variant 0.
        dblCritSect_StrengthI(0, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 0), MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 0))
        ' Takes the absolute component-2 values of variants 0 and 1 and keeps the larger, so
        ' column 1 is never negative.
        dblCritSect_StrengthI(0, 1) = Math.Max(Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 0), MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 0))), Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 1), MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 1))))
        ' The odd row repeats the even row with variant 1 of component 0. Because it copies column
        ' 1, each force set yields two rows that differ only in column 0.
        dblCritSect_StrengthI(1, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 1), MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 1))
        dblCritSect_StrengthI(1, 1) = dblCritSect_StrengthI(0, 1)

        ' Rows 2-3 apply the same pattern to the Str1b force set.
        dblCritSect_StrengthI(2, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 0), MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 0))
        dblCritSect_StrengthI(2, 1) = Math.Max(Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 0), MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 0))), Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 1), MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 1))))
        dblCritSect_StrengthI(3, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 1), MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 1))
        dblCritSect_StrengthI(3, 1) = dblCritSect_StrengthI(2, 1)

        ' Rows 4-5 apply it to Str1c, which completes the six rows always checked.
        dblCritSect_StrengthI(4, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 0), MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 0))
        dblCritSect_StrengthI(4, 1) = Math.Max(Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 0), MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 0))), Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 1), MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 1))))
        dblCritSect_StrengthI(5, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 1), MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 1))
        dblCritSect_StrengthI(5, 1) = dblCritSect_StrengthI(4, 1)

        ' Service rows use only variant 1 of component 0, so each set gives one row instead of
        ' two. Column 1 still keeps the larger absolute component-2 value of both variants.
        dblCritSect_ServiceI(0, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesSer1a(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 1), MySectionForces.dblSecForcesSer1a(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 1))
        dblCritSect_ServiceI(0, 1) = Math.Max(Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesSer1a(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 0), MySectionForces.dblSecForcesSer1a(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 0))), Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesSer1a(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 1), MySectionForces.dblSecForcesSer1a(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 1))))

        dblCritSect_ServiceI(1, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesSer1b(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 1), MySectionForces.dblSecForcesSer1b(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 1))
        dblCritSect_ServiceI(1, 1) = Math.Max(Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesSer1b(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 0), MySectionForces.dblSecForcesSer1b(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 0))), Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesSer1b(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 1), MySectionForces.dblSecForcesSer1b(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 1))))
        dblCritSect_ServiceI(2, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesSer1c(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 1), MySectionForces.dblSecForcesSer1c(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 1))
        dblCritSect_ServiceI(2, 1) = Math.Max(Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesSer1c(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 0), MySectionForces.dblSecForcesSer1c(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 0))), Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesSer1c(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 1), MySectionForces.dblSecForcesSer1c(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 1))))

        ' Rows 6-11 are filled from Str2a, Str2b and Str2c only when the vehicle scan set bStr2.
        ' Otherwise they stay zero and iStr2Loc stays 5, so the fatigue loop never touches them.
        If bStr2 = True Then
            dblCritSect_StrengthI(6, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 0), MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 0))
            dblCritSect_StrengthI(6, 1) = Math.Max(Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 0), MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 0))), Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 1), MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 1))))
            dblCritSect_StrengthI(7, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 1), MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 1))
            dblCritSect_StrengthI(7, 1) = dblCritSect_StrengthI(6, 1)

            dblCritSect_StrengthI(8, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 0), MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 0))
            dblCritSect_StrengthI(8, 1) = Math.Max(Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 0), MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 0))), Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 1), MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 1))))
            dblCritSect_StrengthI(9, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 1), MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 1))
            dblCritSect_StrengthI(9, 1) = dblCritSect_StrengthI(8, 1)

            dblCritSect_StrengthI(10, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 0), MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 0))
            dblCritSect_StrengthI(10, 1) = Math.Max(Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 0), MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 0))), Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 1), MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 1))))
            ' strength II
            dblCritSect_StrengthI(11, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 1), MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 1))
            ' Row 11 copies row 10's column 1, as every odd row does, closing the Str2c pair.
            dblCritSect_StrengthI(11, 1) = dblCritSect_StrengthI(10, 1)

        End If
        'Fatigue moment 
        For iRow As Integer = 0 To iStr2Loc
            ' Lifts column 1 to at least column 0 times Fat_Fac. Example: column 0 = 50 and column
            ' 1 = 30 with Fat_Fac 1.2 gives 60. If column 0 is negative the product is negative,
            ' and column 1, never below zero, is left unchanged. This must run after the rows are
            ' filled and before GetColumnDesignCheck reads them.
            dblCritSect_StrengthI(iRow, 1) = Math.Max(dblCritSect_StrengthI(iRow, 1), dblCritSect_StrengthI(iRow, 0) * Fat_Fac)
        Next

        ' at Floor and Bottom of Wall ' -----------------------------------------------------------------------
        Crit_FT_Str1 = StdFun.FindCritPt(MyGeometry, MyCulvOptions, MyStructAnalysis, dblAvailFloorSpace, 0, "Int Wall - Btm - Flexure")
        dblInteriorWallBottomCritical = Crit_FT_Str1
        ' The bottom strength table is built row for row like the top one, so any change to the
        ' top pattern needs the same change here to keep both checks alike.
        dblCritSect_StrengthIII(0, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 0), MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 0))
        dblCritSect_StrengthIII(0, 1) = Math.Max(Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 0), MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 0))), Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 1), MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 1))))
        dblCritSect_StrengthIII(1, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 1), MySectionForces.dblSecForcesStr1a(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 1))
        dblCritSect_StrengthIII(1, 1) = dblCritSect_StrengthIII(0, 1)

        dblCritSect_StrengthIII(2, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 0), MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 0))
        dblCritSect_StrengthIII(2, 1) = Math.Max(Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 0), MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 0))), Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 1), MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 1))))
        dblCritSect_StrengthIII(3, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 1), MySectionForces.dblSecForcesStr1b(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 1))
        dblCritSect_StrengthIII(3, 1) = dblCritSect_StrengthIII(2, 1)

        dblCritSect_StrengthIII(4, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 0), MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 0))
        dblCritSect_StrengthIII(4, 1) = Math.Max(Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 0), MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 0))), Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 1), MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 1))))
        dblCritSect_StrengthIII(5, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 1), MySectionForces.dblSecForcesStr1c(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 1))
        dblCritSect_StrengthIII(5, 1) = dblCritSect_StrengthIII(4, 1)

        ' Bottom service rows mirror the top ones: variant 1 of component 0, and the larger
        ' absolute component 2.
        dblCritSect_ServiceIII(0, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesSer1a(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 1), MySectionForces.dblSecForcesSer1a(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 1))
        dblCritSect_ServiceIII(0, 1) = Math.Max(Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesSer1a(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 0), MySectionForces.dblSecForcesSer1a(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 0))), Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesSer1a(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 1), MySectionForces.dblSecForcesSer1a(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 1))))

        dblCritSect_ServiceIII(1, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesSer1b(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 1), MySectionForces.dblSecForcesSer1b(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 1))
        dblCritSect_ServiceIII(1, 1) = Math.Max(Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesSer1b(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 0), MySectionForces.dblSecForcesSer1b(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 0))), Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesSer1b(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 1), MySectionForces.dblSecForcesSer1b(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 1))))
        dblCritSect_ServiceIII(2, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesSer1c(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 1), MySectionForces.dblSecForcesSer1c(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 1))
        dblCritSect_ServiceIII(2, 1) = Math.Max(Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesSer1c(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 0), MySectionForces.dblSecForcesSer1c(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 0))), Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesSer1c(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 1), MySectionForces.dblSecForcesSer1c(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 1))))

        ' The same gate as at the top, so the bottom Str2 rows also stay zero without a qualifying
        ' vehicle.
        If bStr2 = True Then
            dblCritSect_StrengthIII(6, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 0), MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 0))
            dblCritSect_StrengthIII(6, 1) = Math.Max(Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 0), MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 0))), Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 1), MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 1))))
            dblCritSect_StrengthIII(7, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 1), MySectionForces.dblSecForcesStr2a(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 1))
            dblCritSect_StrengthIII(7, 1) = dblCritSect_StrengthIII(6, 1)

            dblCritSect_StrengthIII(8, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 0), MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 0))
            dblCritSect_StrengthIII(8, 1) = Math.Max(Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 0), MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 0))), Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 1), MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 1))))
            dblCritSect_StrengthIII(9, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 1), MySectionForces.dblSecForcesStr2b(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 1))
            dblCritSect_StrengthIII(9, 1) = dblCritSect_StrengthIII(8, 1)

            dblCritSect_StrengthIII(10, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 0), MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 0))
            dblCritSect_StrengthIII(10, 1) = Math.Max(Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 0), MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 0))), Math.Abs(StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 2, 1), MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 2, 1))))
            dblCritSect_StrengthIII(11, 0) = -StdFun.Interpolate(Crit_FT_Str1, Math.Floor(Crit_FT_Str1 * 10) / 10, Math.Ceiling(Crit_FT_Str1 * 10) / 10, MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells + 1, Math.Floor(Crit_FT_Str1 * 10), 0, 1), MySectionForces.dblSecForcesStr2c(MyGeometry.iNoOfCells + 1, Math.Ceiling(Crit_FT_Str1 * 10), 0, 1))
            dblCritSect_StrengthIII(11, 1) = dblCritSect_StrengthIII(10, 1)
        End If
        'Fatigue moment 
        For iRow As Integer = 0 To iStr2Loc
            ' Same fatigue lift for the bottom table, bounded by the same iStr2Loc.
            dblCritSect_StrengthIII(iRow, 1) = Math.Max(dblCritSect_StrengthIII(iRow, 1), dblCritSect_StrengthIII(iRow, 0) * Fat_Fac)
        Next

        ' -----------------------------------------------------------------------
        ' - SECTION I - INTERIOR WALL - Column Design Check
        ' -----------------------------------------------------------------------
        strReport = "***************************************" & vbNewLine
        strReport = strReport & "*** Interior Wall Reinforcing Check ***" & vbNewLine
        strReport = strReport & "***************************************" & vbNewLine & vbNewLine
        ' - Report and check column design for a2 at top of interior wall ' -----------------------------------------------------------------------
        strReport = strReport & "*** Check Column Design at Top of Wall ***" & vbNewLine & vbNewLine
        ' - Set column detail
        ColDetail1.dblSecHeight = MyGeometry.dblIntWallThick
        ColDetail1.dblSecWidth = 12
        ColDetail1.dblAsTens = MyReinfTable.a2.dblAsProv
        ' Compression steel equals tension steel because the same a2 bar is provided on each face.
        ColDetail1.dblAsComp = ColDetail1.dblAsTens
        ColDetail1.dbl_dTens = MyReinfTable.a2.dbl_de
        ' With equal bars on both faces, the compression bar depth is the wall thickness minus the
        ' tension depth. Example: a 12-in wall with de of 9.5 gives 2.5.
        ColDetail1.dbl_dComp = MyGeometry.dblIntWallThick - MyReinfTable.a2.dbl_de
        ' - Evaluate column design
        ResultSet12c = GetColumnDesignCheck(MyResistFactors, MyMaterials, MyCulvOptions, ColDetail1, dblCritSect_StrengthI, dblCritSect_ServiceI, iStr2Loc, MyLoadFactors.dblExposureFactorWalls, MyReinfTable.a2.dblSpacing * 2)
        ' - Report
        strReport = strReport & "--> Critical section is at " & dblInteriorWallTopCritical.ToString("0.000") & " point." & vbNewLine
        ' Example: an a2 spacing of 6 prints "@ 12.0 in. for each face"; the bar size is printed
        ' as the stored integer after "#".
        strReport = strReport & "Provided reinforcing is #" & MyReinfTable.a2.iBarSize & " @ " & (MyReinfTable.a2.dblSpacing * 2).ToString("0.0") & " in. for each face." & vbNewLine & vbNewLine
        strReport = strReport & ResultSet12c.strReport
        ' The sub-check's report text is always appended. Only a failure adds its log under a
        ' heading and fails the wall.
        If ResultSet12c.bIsDesignAdequate = False Then
            strNonCompliantLog = strNonCompliantLog & "*** Column Design at Top of Interior Wall ***" & vbNewLine
            strNonCompliantLog = strNonCompliantLog & ResultSet12c.strNonCompliantLog & vbNewLine
            bIsDesignAdequate = False
        End If

        ' - Report and check column design for a2 at bottom of interior wall ' -----------------------------------------------------------------------
        strReport = strReport & "*** Check Column Design at Bottom of Wall ***" & vbNewLine & vbNewLine
        ' - Set column detail
        ColDetail2.dblSecHeight = MyGeometry.dblIntWallThick
        ColDetail2.dblSecWidth = 12
        ColDetail2.dblAsTens = MyReinfTable.a2.dblAsProv
        ColDetail2.dblAsComp = ColDetail2.dblAsTens
        ColDetail2.dbl_dTens = MyReinfTable.a2.dbl_de
        ColDetail2.dbl_dComp = MyGeometry.dblIntWallThick - MyReinfTable.a2.dbl_de
        ' - Evaluate column design
        ResultSet13t = GetColumnDesignCheck(MyResistFactors, MyMaterials, MyCulvOptions, ColDetail2, dblCritSect_StrengthIII, dblCritSect_ServiceIII, iStr2Loc, MyLoadFactors.dblExposureFactorWalls, MyReinfTable.a2.dblSpacing * 2)
        ' - Report
        strReport = strReport & "--> Critical section is at " & dblInteriorWallBottomCritical.ToString("0.000") & " point." & vbNewLine
        strReport = strReport & "Provided reinforcing is #" & MyReinfTable.a2.iBarSize & " @ " & (MyReinfTable.a2.dblSpacing * 2).ToString("0.0") & " in. for each face." & vbNewLine & vbNewLine
        strReport = strReport & ResultSet13t.strReport
        ' Same handling as the top check, under its own heading.
        If ResultSet13t.bIsDesignAdequate = False Then
            strNonCompliantLog = strNonCompliantLog & "*** Column Design at Bottom of Interior Wall ***" & vbNewLine
            strNonCompliantLog = strNonCompliantLog & ResultSet13t.strNonCompliantLog & vbNewLine
            bIsDesignAdequate = False
        End If
        ' - Check reinforcing detail and dimensions
        strReport = strReport & "*** Check Interior Wall Reinforcing Dimensions ***" & vbNewLine & vbNewLine
        ' ********************           Vertical Dimension            ********************
        strReport = strReport & "--> a2 - Int. Wall, Vert." & vbNewLine
        ' Required length is slab plus cell height plus trough height plus floor, less the top and
        ' bottom end clearances. Math.Floor truncates it before it is stored as an integer.
        ' Example: 12 + 96 + 0 + 12 − 2 − 2 = 116.
        iNoOfMaxVert = Math.Floor(MyGeometry.dblSlabThick + MyGeometry.dblCellHeight + MyGeometry.dblTroughHeight + MyGeometry.dblFloorThick - MyConcreteCover.dblEndClVertBarTop - MyConcreteCover.dblEndClVertBarBottom)
        ' An exact match passes. A smaller required length means the provided bar is too long, and
        ' the Else branch means it is too short. So a one-inch difference either way fails the
        ' wall.
        If iNoOfMaxVert = MyReinfTable.a2.iFullLength Then
            strReport = strReport & "Required Length = " & StdFun.ConvertInchsToFeetInches(iNoOfMaxVert) & " = Provided Length = " & StdFun.ConvertInchsToFeetInches(MyReinfTable.a2.iFullLength) & vbNewLine
            strReport = strReport & "<< Provided length is correct. >>" & vbNewLine & vbNewLine
        ElseIf iNoOfMaxVert < MyReinfTable.a2.iFullLength Then
            strReport = strReport & "Required Length = " & StdFun.ConvertInchsToFeetInches(iNoOfMaxVert) & " < Provided Length = " & StdFun.ConvertInchsToFeetInches(MyReinfTable.a2.iFullLength) & vbNewLine
            strReport = strReport & "<< Provided length is too long. >>" & vbNewLine & vbNewLine
            ' Dimension entries stay out of strNonCompliantLog until the end, where they are added
            ' under a single heading.
            ErrorLog = ErrorLog & "a2 is too long.  Required Length = " & StdFun.ConvertInchsToFeetInches(iNoOfMaxVert) & vbNewLine & vbNewLine
            bIsDesignAdequate = False
        Else
            strReport = strReport & "Required Length = " & StdFun.ConvertInchsToFeetInches(iNoOfMaxVert) & " > Provided Length = " & StdFun.ConvertInchsToFeetInches(MyReinfTable.a2.iFullLength) & vbNewLine
            strReport = strReport & "<< Provided length is too short. >>" & vbNewLine & vbNewLine
            ErrorLog = ErrorLog & "a2 is too short.  Required Length = " & StdFun.ConvertInchsToFeetInches(iNoOfMaxVert) & vbNewLine & vbNewLine
            bIsDesignAdequate = False
        End If
        ' **********************        Horziontal Direction           **********************
        With MyReinfTable.a2
            ' - Check if length / spacing is integrer
            If Math.IEEERemainder(MyGeometry.dblBarrelLength - 6, .dblSpacing) = 0 Then
                dblReqSpacingforSpan8 = .dblSpacing
            Else
                ' Otherwise a total count goes into a2.iNumber: the whole spaces that fit in the
                ' barrel length less 6, plus 2, times iNoOfCells − 1. Example: barrel 100, spacing
                ' 12, 3 cells: 94 / 12 = 7.83, which floors to 7, so 2 × 9 = 18.
                .iNumber = (MyGeometry.iNoOfCells - 1) * (Math.Floor(((MyGeometry.dblBarrelLength - 6) / .dblSpacing)) + 2)
                ' Recovers the per-wall count and keeps count − 3 full spaces, then splits the
                ' rest between the two end spaces. Continuing the example: 18 / 2 − 3 = 6 spaces
                ' of 12 = 72, so (94 − 72) / 2 = 11.
                dblReqSpacingforSpan8 = (MyGeometry.dblBarrelLength - 6 - (.iNumber / (MyGeometry.iNoOfCells - 1) - 3) * .dblSpacing) / 2
            End If
            ' The comparison uses the unrounded values, but the report prints both rounded to
            ' whole inches. So two values that print alike can still fail here.
            If .dblLastSpace = dblReqSpacingforSpan8 Then
                strReport = strReport & "Required last space dimension (E) = " & StdFun.ConvertInchsToFeetInches(Math.Round(dblReqSpacingforSpan8)) & " = Provided last space dimension = " & StdFun.ConvertInchsToFeetInches(Math.Round(.dblLastSpace)) & vbNewLine
                strReport = strReport & "<< Provided last space dimension is correct. >>" & vbNewLine & vbNewLine
            Else
                ' A mismatch is logged to ErrorLog with the rounded required value and fails the
                ' wall.
                strReport = strReport & "Required last space dimension (E) = " & StdFun.ConvertInchsToFeetInches(Math.Round(dblReqSpacingforSpan8)) & " <> Provided last space dimension = " & StdFun.ConvertInchsToFeetInches(Math.Round(.dblLastSpace)) & vbNewLine
                strReport = strReport & "<< Provided last space dimension is not correct. >>" & vbNewLine & vbNewLine
                ErrorLog = ErrorLog & "Last space dimension for a2 (E) is not correct.  Required last space dimension = " & StdFun.ConvertInchsToFeetInches(Math.Round(dblReqSpacingforSpan8)) & vbNewLine
                bIsDesignAdequate = False
            End If
        End With
        ' - add error log to non-compliance log
        If ErrorLog <> "" Then
            strNonCompliantLog = strNonCompliantLog & "*** Interior Wall Reinforcing Dimensions ***" & vbNewLine & ErrorLog & vbNewLine
        End If

        ' The function name serves as the return variable. It carries the full report, the
        ' combined non-compliance log and the overall flag.
        GetIntWallDesignCheck = New cls_DesignCheck
        GetIntWallDesignCheck.strReport = strReport
        GetIntWallDesignCheck.strNonCompliantLog = strNonCompliantLog
        GetIntWallDesignCheck.bIsDesignAdequate = bIsDesignAdequate

    End Function

#End Region ' end Interior wall Check

End Module
