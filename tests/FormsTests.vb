''' <summary>
''' UI tests that drive the program's forms through their controls as a user would: the recent-files
''' menu list, the vehicle editor's add, edit and name-clash rules, and a load-rating run for one
''' cell. The forms are shared default instances, so each test first sets the vehicle list or
''' project it needs. ShowMainWindow is also used by the input form tests; it opens the main window
''' without its start-up boxes and puts the stored report folder back.
''' </summary>
Public Class FormsTests

    ''' <summary>
    ''' Reads each drop-down item's caption in menu order; separators come back as empty strings.
    ''' </summary>
    Private Shared Function MenuTexts(ByVal Menu As ToolStripMenuItem) As String()
        Return (From Item As ToolStripItem In Menu.DropDownItems Select Item.Text).ToArray()
    End Function

    ''' <summary>
    ''' A File menu holding only Exit; the list puts its entries and a separator above it.
    ''' </summary>
    Private Shared Function FileMenu() As ToolStripMenuItem
        Dim Menu As New ToolStripMenuItem("File")
        Menu.DropDownItems.Add("Exit")
        Return Menu
    End Function

    <Fact>
    Public Sub RecentFilesKeepOrderDropDuplicatesAndSurviveNewInstance()
        ' Blanks the three stored entries under the test's own settings key so that earlier runs
        ' leave nothing behind.
        For i = 1 To 3
            SaveSetting("IxtaVanFormsTest", "MRU", "File" & i, "")
        Next
        Dim Menu1 = FileMenu()
        Dim List1 As New MruList("IxtaVanFormsTest", Menu1, 3)
        ' The third path differs from the first only in case, so it replaces it and moves to the
        ' top: a, b, A leaves A then b.
        For Each f In {"/p/a.rcb", "/p/b.rcb", "/P/A.RCB"}
            List1.Add(f)
        Next
        Assert.Equal({"&1 /P/A.RCB", "&2 /p/b.rcb", "", "Exit"}, MenuTexts(Menu1))
        ' Adding c and d to a list of capacity 3 pushes out b, the oldest, leaving d, c, A.
        List1.Add("/p/c.rcb")
        List1.Add("/p/d.rcb")

        ' A second list on a fresh menu reads the same stored settings, and the first menu must
        ' show the same items.
        Dim Menu2 = FileMenu()
        Dim List2 As New MruList("IxtaVanFormsTest", Menu2, 3)
        Dim Opened As String = ""
        AddHandler List2.OpenFile, Sub(f) Opened = f
        ' Item 2 is the third entry, /P/A.RCB, so its click raises OpenFile with that path.
        Menu2.DropDownItems(2).PerformClick()

        Assert.Equal({"&1 /p/d.rcb", "&2 /p/c.rcb", "&3 /P/A.RCB", "", "Exit"}, MenuTexts(Menu2))
        Assert.Equal(MenuTexts(Menu2), MenuTexts(Menu1))
        Assert.Equal("/P/A.RCB", Opened)
        DeleteSetting("IxtaVanFormsTest")
    End Sub

    ' Fills the editor's boxes as a user would.
    Private Shared Function Fill(ByVal Name As String, ByVal Weights() As String, ByVal Spacings() As String) As frm_10_VehicleEditor
        ' The axle count is set first so that the grid has a row for each weight; spacing i goes
        ' into row i only when given, so the last axle has no spacing.
        Dim ed = IxtaVan.My.MyProject.Forms.frm_10_VehicleEditor
        ed.txt_VehicleName.Text = Name
        ed.nud_NoOfAxles.Value = Weights.Length
        For i = 0 To Weights.Length - 1
            ed.dgv_Axles.Rows(i).Cells(1).Value = Weights(i)
            If i < Spacings.Length Then ed.dgv_Axles.Rows(i).Cells(2).Value = Spacings(i)
        Next
        Return ed
    End Function

    ' Opens the editor as the Live Load form's Add Truck and Edit Truck do.
    Private Shared Function Open(Optional ByVal Name As String = Nothing) As frm_10_VehicleEditor
        Dim ed = IxtaVan.My.MyProject.Forms.frm_10_VehicleEditor
        ed.Show()
        If Name Is Nothing Then
            ' Add starts an empty truck; Edit gets the name and the vehicle object taken from the
            ' main form's list by that key.
            ed.Form_LoadAdd()
        Else
            ed.Form_LoadEdit(Name, IxtaVan.My.MyProject.Forms.frm_01_MainAppForm.TheCulvert.VehicleList(Name))
        End If
        Return ed
    End Function

    <Fact>
    Public Sub VehicleEditorAddsTruckAndEditsOne()
        Dim Vehicles As New Collection
        ' The editor saves into the main form's culvert, so pointing its vehicle list at a local
        ' collection lets the test inspect what was added.
        IxtaVan.My.MyProject.Forms.frm_01_MainAppForm.TheCulvert.VehicleList = Vehicles

        Open()
        Fill("T1", {"10", "20"}, {"12"}).cbo_VehicleType.SelectedItem = "Legal"
        IxtaVan.My.MyProject.Forms.frm_10_VehicleEditor.btn_Save.PerformClick()
        Dim Truck As cls_Vehicle = Vehicles("T1")
        ' Two axles give the entered spacing 12 and a second spacing of 0; a new truck is not a
        ' code, internal or live-load vehicle.
        Assert.Equal("Legal 2 10 20 12 0 False False False", String.Join(" ", Truck.strVehicleType, Truck.iNoOfAxles, Truck.dblAxleWeightsIO(0), Truck.dblAxleWeightsIO(1),
                     Truck.dblAxleSpacingIO(0), Truck.dblAxleSpacingIO(1), Truck.bIsCodeVehicle, Truck.bIsInternalVehicle, Truck.bIsLiveLoadItem))

        ' The flag is set before the edit to show that renaming keeps the same object and its
        ' flag: the collection ends with one entry under T2, not a copy.
        Truck.bIsLiveLoadItem = True
        Open("T1")
        Fill("T2", {"10", "20", "30"}, {"12", "14"}).btn_Save.PerformClick()
        Assert.Same(Truck, Vehicles("T2"))
        Assert.Equal(1, Vehicles.Count)
        Assert.Equal("3 30 14 True", String.Join(" ", Truck.iNoOfAxles, Truck.dblAxleWeightsIO(2), Truck.dblAxleSpacingIO(1), Truck.bIsLiveLoadItem))

        ' Edit > Paste in the axle grid of the editor that Live Load's Add Truck opens.
        Dim Main = ShowMainWindow()
        ' This part makes no assertion; it passes if the paste into the editor's grid raises no
        ' exception.
        Main.LiveLoadToolStripMenuItem1.PerformClick()
        IxtaVan.My.MyProject.Forms.frm_09_LiveLoad.btn_AddTruck.PerformClick()
        Dim ed = IxtaVan.My.MyProject.Forms.frm_10_VehicleEditor
        ed.dgv_Axles.Focus()
        Main.PasteToolStripMenuItem1.PerformClick()
        ed.Close()
        Main.CloseAllToolStripMenuItem1.PerformClick()
    End Sub

    <Fact>
    Public Sub VehicleEditorRefusesNameOfAnotherVehicle()
        Dim Vehicles As New Collection
        For Each Name In {"A", "B"}
            Vehicles.Add(New cls_Vehicle With {.strVehicleName = Name, .iNoOfAxles = 1}, Name)
        Next
        IxtaVan.My.MyProject.Forms.frm_01_MainAppForm.TheCulvert.VehicleList = Vehicles

        Open()
        ' A lower-case b clashes with B, so names are compared without regard to case.
        Assert.Contains("already exists", Fill("b", {"5"}, {}).SaveTruck())
        Open("A")
        Assert.Contains("already exists", Fill("B", {"5"}, {}).SaveTruck())
        ' Its own name, in another case, is no clash.
        Dim ed = Fill("a", {"5"}, {})
        Assert.Equal("", ed.SaveTruck())
        ed.Close()
        ' Only A was renamed, to a; B keeps its place and its name.
        Assert.Equal({"a", "B"}, From v As cls_Vehicle In Vehicles Select v.strVehicleName)
    End Sub

    ''' <summary>
    ''' Shows the main window's default instance without its start-up message boxes.
    ''' </summary>
    Friend Shared Function ShowMainWindow() As frm_01_MainAppForm
        ' The default instance is returned, so later calls get this same window.
        Dim Main = IxtaVan.My.MyProject.Forms.frm_01_MainAppForm
        ' The main window's Load warns in a message box about a missing report folder; point the
        ' stored folder at an existing one for the test, then put the stored value back.
        Dim ReportPath = GetSetting("CulvertCalc", "ProgPreferences", "ReportPath", "")
        SaveSetting("CulvertCalc", "ProgPreferences", "ReportPath", IO.Path.GetTempPath())
        Try
            Main.Show()
            ' No disclaimer dialog during the test.
            Main.tmr_DisclaimerPopUp.Enabled = False
        Finally
            SaveSetting("CulvertCalc", "ProgPreferences", "ReportPath", ReportPath)
        End Try
        Return Main
    End Function

    <Fact>
    Public Sub RatingResultsRunButtonFillsSummaryForOneCell()
        Dim Main = ShowMainWindow()
        Dim Results = IxtaVan.My.MyProject.Forms.frm_22_RatingResults
        ' The one-cell project is switched out of design mode before the run.
        ProgRoutineTests.NewProject(1).CulvertOptions.bIsProgramInDesignMode = False
        Results.MdiParent = Main
        Results.Show()
        Results.Activate()
        Results.btn_RunLoadRating.Focus()
        Results.btn_RunLoadRating.PerformClick()
        Main.Hide()
        Assert.Contains("HL93 - Inventory Rating", Results.txt_RatingSummary.Text)
    End Sub

End Class
