Public Class MainFormSlipsTests
    ' Exit with no child window open: the closing handler must not throw, and the preferences
    ' must be saved under the name the program reads them back with.
    Private Shared Sub CloseMainForm(ByVal f As frm_01_MainAppForm)
        GetType(frm_01_MainAppForm).GetMethod("frm_01_MainAppForm_FormClosing", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(f, {f, New FormClosingEventArgs(CloseReason.UserClosing, False)})
    End Sub

    <Fact>
    Public Sub ClosingWithNoChildWindowDoesNotThrow()
        Dim f As New frm_01_MainAppForm
        f.ProgPrefs.ReportPath = IO.Path.GetTempPath()
        CloseMainForm(f)
    End Sub

    <Fact>
    Public Sub ClosingSavesPreferencesUnderTheNameTheyAreLoadedWith()
        Dim f As New frm_01_MainAppForm
        SaveSetting("CulvertCalc", "ProgPreferences", "ReportPath", AppDomain.CurrentDomain.BaseDirectory)
        f.ProgPrefs.ReportPath = IO.Path.GetTempPath()
        CloseMainForm(f)
        Assert.Equal(IO.Path.GetTempPath(), GetSetting("CulvertCalc", "ProgPreferences", "ReportPath", ""))
    End Sub

    ' LFR rating locks the fill interaction factor at 1.75; lifting the lock gives back the
    ' user's "Other" value.
    <Fact>
    Public Sub LfrLockStoresFillInteractionFactorAndUnlockRestoresIt()
        Dim m = IxtaVan.My.MyProject.Forms.frm_01_MainAppForm
        m.TheCulvert = New Classes
        m.TheCulvert.Materials.dblFillInterFactor = 1.3
        IxtaVan.My.MyProject.Forms.frm_09_LiveLoad.frm_09_LiveLoadEditor_LoadValues()
        m.TheCulvert.CulvertOptions.bIsProgramInDesignMode = False
        m.TheCulvert.CulvertOptions.bIsRatingMethodLRFR = False
        m.OpenLiveLoadProperties()
        Assert.Equal(1.75, m.TheCulvert.Materials.dblFillInterFactor)
        m.TheCulvert.CulvertOptions.bIsRatingMethodLRFR = True
        m.OpenLiveLoadProperties()
        Assert.Equal(1.3, m.TheCulvert.Materials.dblFillInterFactor)
    End Sub

    <Fact>
    Public Sub WindowListIsOnTheMenuBar()
        Dim f As New frm_01_MainAppForm
        Assert.Contains(f.MenuStrip.MdiWindowListItem, f.MenuStrip.Items.Cast(Of ToolStripItem))
    End Sub
End Class

Public Class ResultsFormSlipsTests
    <Fact>
    Public Sub FirstOpeningShowsOnlyTheGridForTheCellCount()
        IxtaVan.My.MyProject.Forms.frm_01_MainAppForm.TheCulvert.Geometry.iNoOfCells = 2
        Using f As New frm_21_Results
            f.Show()
            Assert.False(f.dgv_SingleReinfData.Visible)
            Assert.True(f.dgv_TwinReinfData.Visible)
        End Using
    End Sub
End Class

Public Class DesignGeometrySlipsTests
    <Fact>
    Public Sub DefaultWallThicknessIsTheOneDesignedWith()
        Dim g = IxtaVan.My.MyProject.Forms.frm_01_MainAppForm.TheCulvert.Geometry
        Using f As New frm_03_DesignGeometry
            f.chk_UseDefaultWallThickness.Checked = False
            f.ntxt_ClearHeight.Text = "12"
            g.dblMinExtWallThick = 0
            f.chk_UseDefaultWallThickness.Checked = True
            Assert.Equal(12.0, g.dblMinExtWallThick)
        End Using
    End Sub
End Class

Public Class MetricRatingReinfSlipsTests
    <Fact>
    Public Sub RestoreDefaultsStoresEnglishBarSize()
        Using f As New frm_20_MetricRatingReinfInput
            f.Show()
            f.btn_RestoreDefaults.PerformClick()
        End Using
        Assert.Equal("4", IxtaVan.My.MyProject.Forms.frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner.strBar1)
    End Sub
End Class

Public Class FileIOSlipsTests
    ' Texts holding &, < and > are saved, found unchanged, and read back as typed.
    <Fact>
    Public Sub TextsWithMarkupCharactersSurviveSaveAndOpen()
        Dim m = IxtaVan.My.MyProject.Forms.frm_01_MainAppForm
        Dim file = IO.Path.GetTempFileName()
        Dim v As New cls_Vehicle With {.strVehicleName = "A&B <1>", .strVehicleType = "T&T"}
        m.TheCulvert = New Classes
        m.TheCulvert.ProjectInfo.strComments = "x < y & z"
        m.TheCulvert.VehicleList.Add(v, v.strVehicleName)
        FileIO.WriteInputParameters(file)
        Assert.False(FileIO.CheckSavedFileForChanges(file))
        m.TheCulvert = New Classes
        FileIO.ReadInputParameters(file)
        Assert.Equal("x < y & z", m.TheCulvert.ProjectInfo.strComments)
        Assert.Equal("T&T", m.TheCulvert.VehicleList("A&B <1>").strVehicleType)
        ' A saved file that no longer reads is a change, so the user is asked to save.
        IO.File.WriteAllText(file, "<")
        Using New MessageAnswerer
            Assert.True(FileIO.CheckSavedFileForChanges(file))
        End Using
        IO.File.Delete(file)
    End Sub
End Class

Public Class ProgRoutineSlipsTests
    ' The echo prints the soil-structure factor the analysis computes, so the analysis must run
    ' first: with no load object yet, an echo written before the analysis throws. The echo lists
    ' the main window's vehicles, so the project is the main window's, as the program runs it.
    <Fact>
    Public Sub DesignCheckRunsTheAnalysisBeforeTheInputEcho()
        Dim c = ProgRoutineTests.NewProject(1)
        c.MembLoadsEV = Nothing
        Dim ex = Record.Exception(Sub() Call New ProgRoutine().RunDesignCheck(c))
        Assert.False(TypeOf ex Is NullReferenceException, ex?.ToString())
    End Sub
End Class

Public Class LiveLoadSlipsTests
    <Fact>
    Public Sub EmptyTruckLibraryKeepsTheVehicleList()
        Dim m = IxtaVan.My.MyProject.Forms.frm_01_MainAppForm
        Dim file = IO.Path.GetTempFileName()
        IO.File.WriteAllText(file, "<Vehicles/>")
        m.TheCulvert = New Classes
        m.TheCulvert.VehicleList.Add(New cls_Vehicle With {.strVehicleName = "HL93 Truck"}, "HL93 Truck")
        Dim l = IxtaVan.My.MyProject.Forms.frm_09_LiveLoad.AddLibraryToVehicleList(file)
        IO.File.Delete(file)
        Assert.Equal(1, l.Count)
    End Sub
End Class
