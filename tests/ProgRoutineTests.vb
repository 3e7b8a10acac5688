''' <summary>
''' Tests drive ProgRoutine on a project that NewProject puts on the main window's default instance,
''' where the engine reports its results. NewProject also calls the form's non-public
''' CreateNewVehicleList through reflection, so the project has a vehicle list before any input is
''' converted. Each test calls ConvertInput before the design or rating step. Results are then read
''' back from the default instances of the results and rating-results forms, so every test shares
''' that global window state.
''' </summary>
Public Class ProgRoutineTests
    ' A fresh project on the main window's default instance, through which the engine reports.
    Friend Shared Function NewProject(ByVal iCells As Integer) As Classes
        Dim f = IxtaVan.My.MyProject.Forms.frm_01_MainAppForm
        f.TheCulvert = New Classes
        ' Reflection is needed because the method is not public, and the later lookup of "SU4
        ' Truck" by name depends on the list this call builds.
        f.GetType().GetMethod("CreateNewVehicleList", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, Nothing)
        f.TheCulvert.Geometry.iNoOfCells = iCells
        Return f.TheCulvert
    End Function

    <Fact>
    Public Sub AutoDesignGivesOneDesignedRowAndReportPerFillDepth()
        Dim c = NewProject(2)
        c.CulvertOptions.bIsDesignForMultipleFillHeights = True
        c.Geometry.dblMaxFillHeightIO = 4
        Dim pr As New ProgRoutine
        c.ReinfTable = New cls_ReinfTable
        pr.ConvertInput(c)
        pr.Main(c)
        ' Two cells put their rows into RCB_Double_DataSet. The count of three is one row for each
        ' fill depth that the default minimum and increment give up to the maximum of 4.
        Assert.Equal(3, IxtaVan.My.MyProject.Forms.frm_21_Results.ResultsGridViewDataSets.Tables("RCB_Double_DataSet").Rows.Count)
        For Each r As cls_Report In c.ShortDesignReports
            Assert.Contains("Auto Design Report", r.strReport)
        Next
    End Sub

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub LoadRatingReportsSlabFloorAndWallFactors(ByVal bIsLRFR As Boolean)
        Dim c = NewProject(1)
        c.VehicleList("SU4 Truck").bIsLiveLoadItem = True
        c.CulvertOptions.bIsProgramInDesignMode = False
        c.CulvertOptions.bIsRatingMethodLRFR = bIsLRFR
        c.Geometry.dblFillDepthIO = 2
        With c.Geometry
            .dblSlabThick = .dblMinSlabThick : .dblFloorThick = .dblMinFloorThick : .dblExtWallThick = .dblMinExtWallThick
        End With
        Dim pr As New ProgRoutine
        pr.ConvertInput(c)
        If bIsLRFR Then pr.PerformLRFR(c) Else pr.PerformLFR(c)
        Dim L As String = c.LongRatingReport.strReport
        Assert.Contains("Slab - ", L) : Assert.Contains("Floor - ", L) : Assert.Contains("Exterior Wall - ", L)
        Assert.Equal(bIsLRFR, L.Contains("Rating Factor Summary Table"))
        ' The owner truck's rating weight is its factor times half its 54-kip weight, in tons.
        Dim m = Text.RegularExpressions.Regex.Match(IxtaVan.My.MyProject.Forms.frm_22_RatingResults.txt_RatingSummary.Text,
                                                    "SU4 Truck - Operating Rating\s+Rating Factor = ([\d.]+) - Rating Weight = ([\d.]+) Tons")
        Assert.True(m.Success)
        ' The rating weight is taken from the printed factor. For example, a factor of 1.20 gives
        ' 1.20 × 54 / 2 = 32.4 tons, and the ±0.2 allowance absorbs the rounding of the two
        ' printed numbers.
        Assert.InRange(CDbl(m.Groups(2).Value) - CDbl(m.Groups(1).Value) * 54 / 2, -0.2, 0.2)
    End Sub
End Class
