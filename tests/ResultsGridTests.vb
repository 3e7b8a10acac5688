''' <summary>
''' Each test opens the results window as an MDI child of the main window and runs auto design for
''' fills of 2 and 10 ft. It then drives the single-cell grid the way a user would, through button
''' clicks, menu copy and paste, and synthetic mouse and key input. The checks look at the grid's
''' fill column and the RCB_Single_DataSet rows, and confirm that a new auto design run replaces
''' whatever was edited or pasted.
''' </summary>
Public Class ResultsGridTests
    ' The results window of a one-cell 10 ft by 6 ft project designed for fills of 2 and 10 ft.
    Private Shared Function ShowResults() As frm_21_Results
        Dim Main = FormsTests.ShowMainWindow()
        Dim c = ProgRoutineTests.NewProject(1)
        c.Geometry.dblCellSpanIO = 10
        c.Geometry.dblCellHeightIO = 6
        c.CulvertOptions.bIsDesignForMultipleFillHeights = True
        c.Geometry.dblMinFillHeightIO = 2
        c.Geometry.dblMaxFillHeightIO = 10
        c.Geometry.dblIncFillHeightIO = 8
        Dim R = IxtaVan.My.MyProject.Forms.frm_21_Results
        R.MdiParent = Main
        R.Show()
        R.Activate()
        ' Focus goes to the button before the click, as it would for a user.
        R.btn_AutoDesign.Focus()
        R.btn_AutoDesign.PerformClick()
        Return R
    End Function

    Private Shared Function Fills(ByVal R As frm_21_Results) As String()
        ' Column 1 holds the fill depth, and the empty new row at the bottom is skipped.
        Return (From Row As DataGridViewRow In R.dgv_SingleReinfData.Rows Where Not Row.IsNewRow Select CStr(Row.Cells(1).Value)).ToArray()
    End Function

    ' A click on a row's header, as the mouse gives it to the grid.
    Private Shared Sub ClickHeader(ByVal dgv As DataGridView, ByVal RowIndex As Integer)
        Dim Bounds = dgv.GetRowDisplayRectangle(RowIndex, False)
        ' The point is 5 pixels inside the row's left edge and at half its height, which falls on
        ' the row header.
        Dim Click As New MouseEventArgs(MouseButtons.Left, 1, Bounds.X + 5, Bounds.Y + Bounds.Height \ 2, 0)
        For Each Name In {"OnMouseDown", "OnMouseUp"}
            ' A real click reaches the grid through these protected handlers, so reflection calls
            ' them in the order down, then up.
            GetType(DataGridView).GetMethod(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dgv, {Click})
        Next
        ' DoEvents lets any messages the clicks queued be handled before the test goes on.
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub AutoDesignShowsARowForEachFillDepthRunAfterRun()
        Dim R = ShowResults()
        Assert.Equal({"2.00", "10.00"}, Fills(R))
        R.btn_AutoDesign.PerformClick()
        ' The second run shows the same two rows rather than adding to the earlier ones.
        Assert.Equal({"2.00", "10.00"}, Fills(R))
        R.Close()
    End Sub

    <Fact>
    Public Sub CopiedRowPastedOnTheNewRowIsAddedAsOneRow()
        Dim R = ShowResults()
        Dim Main = IxtaVan.My.MyProject.Forms.frm_01_MainAppForm
        Dim g = R.dgv_SingleReinfData
        g.Focus()
        ClickHeader(g, 1)
        Main.CopyToolStripMenuItem1.PerformClick()
        ' Clicking the header of NewRowIndex makes the paste target the empty new row.
        ClickHeader(g, g.NewRowIndex)
        Main.PasteToolStripMenuItem1.PerformClick()

        Dim Texts = Function(i As Integer) String.Join("|", From c As DataGridViewCell In g.Rows(i).Cells Where c.OwningColumn.Visible Select c.FormattedValue)
        Assert.Equal(3, R.ResultsGridViewDataSets.RCB_Single_DataSet.Rows.Count)
        Assert.Equal({"2.00", "10.00", "10.00"}, Fills(R))
        ' The pasted row matches the copied one cell for cell, in every visible column.
        Assert.Equal(Texts(1), Texts(2))
        ' The next auto design shows its own rows again.
        R.btn_AutoDesign.PerformClick()
        Assert.Equal({"2.00", "10.00"}, Fills(R))
        ' Pasted into an emptied grid with no row current, the line becomes a row.
        R.ResultsGridViewDataSets.RCB_Single_DataSet.Clear()
        ' With no current cell the paste has no row to land on, so it must add one.
        g.CurrentCell = Nothing
        Main.PasteToolStripMenuItem1.PerformClick()
        Assert.Equal({"10.00"}, Fills(R))
        R.Close()
    End Sub

    <Fact>
    Public Sub CopyWithAnEmptySelectionCopiesNothing()
        Dim R = ShowResults()
        Dim Main = IxtaVan.My.MyProject.Forms.frm_01_MainAppForm
        Clipboard.SetText("kept")
        R.dgv_SingleReinfData.Focus()
        R.dgv_SingleReinfData.CurrentCell = R.dgv_SingleReinfData.Rows(0).Cells(4)
        R.dgv_SingleReinfData.BeginEdit(False)
        Assert.Equal("DataGridViewTextBoxEditingControl", R.ActiveControl.GetType().Name)
        ' A caret with nothing selected makes the copy have no text.
        CType(R.ActiveControl, TextBox).Select(0, 0)
        Main.CopyToolStripMenuItem1.PerformClick()
        Assert.Equal("kept", Clipboard.GetText())
        R.dgv_SingleReinfData.CancelEdit()
        R.Close()
    End Sub

    <Fact>
    Public Sub EnterOnTheLastRowAddsNoRowAndTheRowIsChecked()
        Dim R = ShowResults()
        Dim g = R.dgv_SingleReinfData
        g.Focus()
        g.CurrentCell = g.Rows(1).Cells(4)
        g.BeginEdit(True)
        R.ActiveControl.Text = "7"
        ' Enter as the keyboard gives it to the cell's editing box.
        Dim Enter = Message.Create(R.ActiveControl.Handle, &H100, New IntPtr(Keys.Enter), IntPtr.Zero)
        R.ActiveControl.PreProcessMessage(Enter)
        Application.DoEvents()
        Assert.Equal({"2.00", "10.00"}, Fills(R))
        Assert.Equal(2, R.ResultsGridViewDataSets.RCB_Single_DataSet.Rows.Count)
        R.btn_DesignCheck.PerformClick()
        ' The edited value 7 is stored in column A of the second row.
        Assert.Equal(7.0, CDbl(R.ResultsGridViewDataSets.RCB_Single_DataSet.Rows(1)("A")))
        ' The thinner slab of the edited row fails its check.
        Assert.Contains("Insufficient moment capacity", R.txt_Results.Text)
        R.btn_AutoDesign.PerformClick()
        Assert.Equal({"2.00", "10.00"}, Fills(R))
        R.Close()
    End Sub
End Class
