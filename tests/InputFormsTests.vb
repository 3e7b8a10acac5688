''' <summary>
''' UI tests for the input windows, each run inside a MessageAnswerer that records every message box
''' and closes it. StartProject opens the main window with no child windows and a fresh one-cell
''' project; EndProject returns to design mode and closes the children, because the forms are shared
''' default instances and later tests expect that state. The tests cover box validation and what
''' reaches the model, a cancelled save, switching units with an input window open, and reopening
''' saved projects from the recent-files list.
''' </summary>
Public Class InputFormsTests
    ' The main window as the program shows it, with a fresh one-cell project and no child window.
    Private Shared Function StartProject() As frm_01_MainAppForm
        Dim Main = FormsTests.ShowMainWindow()
        Main.CloseAllToolStripMenuItem1.PerformClick()
        ProgRoutineTests.NewProject(1)
        Return Main
    End Function

    ' Back to design mode with no child window, as the other tests expect.
    Private Shared Sub EndProject(ByVal Main As frm_01_MainAppForm)
        Main.DesignToolStripMenuItem.PerformClick()
        Main.CloseAllToolStripMenuItem1.PerformClick()
        Main.Hide()
    End Sub

    <Fact>
    Public Sub EmptiedBoxShowsItsMessageAndLeavesTheModel()
        ' Every box is answered No.
        Using Answers As New MessageAnswerer
            Dim Main = StartProject()
            Dim g = IxtaVan.My.MyProject.Forms.frm_03_DesignGeometry
            Main.CulvertGeometryToolStripMenuItem1.PerformClick()
            ' The model is given a known 7 so the test can show that a cleared box leaves it
            ' untouched.
            Main.TheCulvert.Geometry.dblCellSpanIO = 7
            g.ntxt_ClearSpan.Focus()
            g.ntxt_ClearSpan.Text = ""
            ' Moving the focus to the next box is what makes the cleared Clear Span box check its
            ' value.
            g.ntxt_ClearHeight.Focus()
            Assert.Equal({"Value for Clear Span is not a numeric value.  Please re-enter a numeric value."}, Answers.Texts)
            Assert.Equal(7.0, Main.TheCulvert.Geometry.dblCellSpanIO)
            g.ntxt_ClearSpan.Focus()
            g.ntxt_ClearSpan.Text = "12"
            g.ntxt_ClearHeight.Focus()
            Assert.Equal(12.0, Main.TheCulvert.Geometry.dblCellSpanIO)
            ' A pasted "12,5" is checked as the 125 it is stored as.
            g.ntxt_ClearSpan.Focus()
            g.ntxt_ClearSpan.Text = "12,5"
            g.ntxt_ClearHeight.Focus()
            ' After the message the box is set back to 12, so the later steps start from a valid
            ' span.
            Assert.Equal("Clear Span value is greater than maximum value.  Re-enter a valid value.", Answers.Texts.Last())
            g.ntxt_ClearSpan.Text = "12"
            g.ntxt_ClearHeight.Focus()
            ' An emptied exterior wall box mirrored into the interior one.
            g.chk_UseDefaultWallThickness.Checked = False
            g.ntxt_ExtWallThick.Text = ""
            g.ntxt_ExtWallThick.Text = "9"
            ' Default walls taken while the height box is empty.
            g.ntxt_ClearHeight.Text = ""
            g.chk_UseDefaultWallThickness.Checked = True
            ' Taking the default walls with the height box empty must still leave the minimum
            ' exterior wall at 9.0.
            Assert.Equal(9.0, Main.TheCulvert.Geometry.dblMinExtWallThick)
            ' The height is filled in again so that the window holds valid values when it closes.
            g.ntxt_ClearHeight.Text = "3"
            EndProject(Main)
        End Using
    End Sub

    <Fact>
    Public Sub ProjectStaysWhenItsSaveIsCancelledInTheDialog()
        ' The save prompt is answered Yes and the file dialog that follows is cancelled, so the
        ' new project must not replace the current one.
        Using Answers As New MessageAnswerer(DialogResult.Yes)
            Dim Main = StartProject()
            Main.TheCulvert.Geometry.dblFillDepthIO = 12
            Main.NewProjectToolStripMenuItem1.PerformClick()
            Assert.Equal({"Do you want to save file?"}, Answers.Texts)
            Assert.Equal(12.0, Main.TheCulvert.Geometry.dblFillDepthIO)
            ' The fill is reset so that the shared project does not carry 12 into later tests.
            Main.TheCulvert.Geometry.dblFillDepthIO = 0
            EndProject(Main)
        End Using
    End Sub

    <Fact>
    Public Sub ReinforcingWindowWithHiddenBoxesGivesWayToTheMetricOne()
        Using Answers As New MessageAnswerer
            Dim Main = StartProject()
            ' The reinforcing window opens in English units; switching to metric must replace it
            ' with the metric window and raise no numeric-value box from its hidden controls.
            Main.EnglishUnitsToolStripMenuItem.PerformClick()
            Main.ReinforcingToolStripMenuItem.PerformClick()
            Main.MetricUnitsToolStripMenuItem.PerformClick()
            Assert.Empty(From t In Answers.Texts Where t.Contains("numeric"))
            Assert.Equal({"frm_20_MetricRatingReinfInput"}, From f As Form In Main.MdiChildren Select f.Name)
            EndProject(Main)
        End Using
    End Sub

    <Fact>
    Public Sub MetricGeometryAcceptsTheDefaultCulvert()
        Using Answers As New MessageAnswerer
            Dim Main = StartProject()
            Main.MetricUnitsToolStripMenuItem.PerformClick()
            Main.CulvertGeometryToolStripMenuItem1.PerformClick()
            ' Switching to design with the metric geometry window shown must raise no value
            ' message and leave the design geometry window as the only child.
            Main.DesignToolStripMenuItem.PerformClick()
            Assert.Empty(From t In Answers.Texts Where t.Contains("value"))
            Assert.Equal({"frm_03_DesignGeometry"}, From f As Form In Main.MdiChildren Select f.Name)
            EndProject(Main)
        End Using
    End Sub

    <Fact>
    Public Sub RecentFileOpenedFromAMetricBoxKeepsItsOwnValuesAndMode()
        Using Answers As New MessageAnswerer
            Dim Main = StartProject()
            Dim Design = IO.Path.GetTempFileName(), Metric = IO.Path.GetTempFileName()
            ' The user's recent files, put back at the end.
            Dim RecentFiles = (From i In Enumerable.Range(1, 10) Select GetSetting("CulvertCalc", "MRU", "File" & i, "")).ToArray()
            Main.TheCulvert.Geometry.dblFillDepthIO = 12
            Main.AppInfo.ProjectFile = Design
            ' Saving to Design puts it on the recent list, where its menu item's Tag holds the
            ' path used to find it below.
            Main.SaveToolStripMenuItem1.PerformClick()
            Main.NewProjectToolStripMenuItem1.PerformClick()
            Main.MetricUnitsToolStripMenuItem.PerformClick()
            Main.FillPropertiesToolStripMenuItem1.PerformClick()
            ' The metric project is saved with the cursor left in its Fill Height box.
            Dim m = IxtaVan.My.MyProject.Forms.frm_08_MetricRatingFillProperties
            m.ntxt_FillDepth.Focus()
            m.ntxt_FillDepth.Text = "4877"
            Main.AppInfo.ProjectFile = Metric
            Main.SaveToolStripMenuItem1.PerformClick()
            ' The save must not move the focus out of the metric box.
            Assert.True(m.ntxt_FillDepth.Focused)

            Dim Recent = From i As ToolStripItem In Main.FileToolStripMenuItem1.DropDownItems Where Design.Equals(i.Tag)
            ' Opening the English file from the list must load its 12-ft fill, show it in the
            ' design fill window and leave metric mode off.
            Recent.First().PerformClick()
            ' DoEvents lets the work queued by the click run before the checks.
            Application.DoEvents()
            Assert.Equal(12.0, Main.TheCulvert.Geometry.dblFillDepthIO)
            Assert.Equal("12", IxtaVan.My.MyProject.Forms.frm_06_DesignFillProperties.ntxt_FillDepth.Text)
            Assert.False(Main.MetricUnitsToolStripMenuItem.Checked)
            ' Switching to metric again must leave the metric fill window as the only child.
            Main.MetricUnitsToolStripMenuItem.PerformClick()
            Assert.Equal({"frm_08_MetricRatingFillProperties"}, From f As Form In Main.MdiChildren Select f.Name)
            ' A new project from that box, saved, starts with no fill either.
            m.ntxt_FillDepth.Focus()
            m.ntxt_FillDepth.Text = "4877"
            Main.SaveToolStripMenuItem1.PerformClick()
            Main.NewProjectToolStripMenuItem1.PerformClick()
            Assert.Equal(0.0, Main.TheCulvert.Geometry.dblFillDepthIO)
            IO.File.Delete(Design) : IO.File.Delete(Metric)
            ' A recent file that is gone leaves the project's vehicles.
            Recent.First().PerformClick()
            Assert.Contains("HL93 Truck", From v As cls_Vehicle In Main.TheCulvert.VehicleList Select v.strVehicleName)
            ' Puts back the ten recent entries read at the start.
            For i = 1 To 10
                SaveSetting("CulvertCalc", "MRU", "File" & i, RecentFiles(i - 1))
            Next
            EndProject(Main)
        End Using
    End Sub
End Class
