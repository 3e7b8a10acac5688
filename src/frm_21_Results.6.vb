' Runs a load rating for the box culvert design the user has picked in one of three results grids,
' and opens the short or long rating report held on the shared culvert. The rating handler chooses
' the data table and grid that match the shared culvert's cell count and finds the selected row.
' It copies that row's geometry and bar sizes and spacings into a new cls_Geometry and fourteen
' cls_RatingReinf objects, then passes them all to frm_01_MainAppForm.RateDesign. The design-mode
' flag on the shared culvert options is cleared before this work starts and set again after
' RateDesign returns. The report handlers only read reports stored on
' frm_01_MainAppForm.TheCulvert, and they show a prompt instead while the stored report name is
' empty.
Partial Public Class frm_21_Results
    Inherits System.Windows.Forms.Form

#Region "   Perform Rating Calculations"

#Region "   Load Rating"

    ''' <summary>
    ''' Builds the rating inputs from the grid row the user has selected and runs the rating. Any
    ''' failure along the way, from a missing row to a zero top value, ends in the same message box
    ''' and leaves without rating.
    ''' </summary>
    Private Sub btn_LoadRating_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_LoadRating.Click

        ' Stays Nothing when no table row matches the grid selection, so the later read of "A"
        ' raises an exception that the Catch handles like the explicit throw.
        Dim theRow As DataRow
        Dim dtDesignSelection As New DataTable
        Dim tCulvertToDesign As New cls_Geometry
        Dim iIndex As Integer = 0
        ' Thrown only as a signal. The Catch below names this same variable and takes any
        ' Exception, so every failure inside the Try reaches the one message box.
        Dim exError As New Exception

        ' The chosen case fills only some of these fourteen objects. Whatever a case leaves
        ' untouched still goes to RateDesign as a newly constructed object; for example, a single
        ' cell leaves K6, K7, K3, M6, M7, M3 and A2 untouched.
        Dim tRatingReinf_K4 As New cls_RatingReinf
        Dim tRatingReinf_K6 As New cls_RatingReinf
        Dim tRatingReinf_K7 As New cls_RatingReinf
        Dim tRatingReinf_K1 As New cls_RatingReinf
        Dim tRatingReinf_K3 As New cls_RatingReinf
        Dim tRatingReinf_M4 As New cls_RatingReinf
        Dim tRatingReinf_M6 As New cls_RatingReinf
        Dim tRatingReinf_M7 As New cls_RatingReinf
        Dim tRatingReinf_M1 As New cls_RatingReinf
        Dim tRatingReinf_M3 As New cls_RatingReinf
        Dim tRatingReinf_Mh2 As New cls_RatingReinf
        Dim tRatingReinf_Mh4 As New cls_RatingReinf
        Dim tRatingReinf_A1 As New cls_RatingReinf
        Dim tRatingReinf_A2 As New cls_RatingReinf

        theRow = Nothing

        ' Cleared before any table is read. It is set back to True only after RateDesign returns
        ' normally.
        frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsProgramInDesignMode = False

        Me.gbox_Results.Text = "Load Rating Results"

        Try
            ' A cell count outside 1 to 3 matches no case, so RateDesign still runs but gets only
            ' default-constructed geometry and reinforcement.
            Select Case frm_01_MainAppForm.TheCulvert.Geometry.iNoOfCells
                Case 1
                    dtDesignSelection = ResultsGridViewDataSets.Tables("RCB_Single_DataSet")

                    ' Renumbers every row from 1 in table order on each click. This keeps "Index"
                    ' in step with the grid's zero-based CurrentRow.Index plus one, even after
                    ' rows are added or removed.
                    For Each dataRows In dtDesignSelection.Rows
                        iIndex += 1
                        dataRows("Index") = iIndex
                    Next

                    For Each Record In dtDesignSelection.Rows
                        ' The match relies on the grid showing rows in table order. For example,
                        ' selecting the third grid row (Index 2) matches the record numbered 3.
                        If Record("Index") = dgv_SingleReinfData.CurrentRow.Index + 1 Then
                            theRow = Record
                            Exit For
                        End If
                    Next

                    ' A zero in "A" marks a row with no design, so the throw sends control to the
                    ' prompt to run Auto Design first.
                    If theRow("A") = 0 Then
                        Throw exError
                    End If

                    ' Column A becomes the slab thickness, B the floor thickness and C the
                    ' exterior wall thickness, with fill, span and height copied straight across.
                    tCulvertToDesign.iNoOfCells = 1
                    tCulvertToDesign.dblFillDepthIO = (theRow("FILL"))
                    tCulvertToDesign.dblCellSpanIO = (theRow("S"))
                    tCulvertToDesign.dblCellHeightIO = (theRow("H"))
                    tCulvertToDesign.dblSlabThick = (theRow("A"))
                    tCulvertToDesign.dblFloorThick = (theRow("B"))
                    tCulvertToDesign.dblExtWallThick = (theRow("C"))

                    ' A single cell has no k4 or m4 columns. Its k2 values therefore feed both K4
                    ' and Mh2, and its m2 values feed both M4 and Mh4.
                    tRatingReinf_K4.strBar1 = (theRow("k2 SIZE"))
                    tRatingReinf_K4.dblSpa = (theRow("k2 SP"))
                    ' Every reinforcement object in every case gets 100 for both flexural and
                    ' shear efficiency, so no selection here lowers either value.
                    tRatingReinf_K4.dblFlexEff = 100
                    tRatingReinf_K4.dblShearEff = 100

                    tRatingReinf_K1.strBar1 = (theRow("k1 SIZE"))
                    tRatingReinf_K1.dblSpa = (theRow("k1 SP"))
                    tRatingReinf_K1.dblFlexEff = 100
                    tRatingReinf_K1.dblShearEff = 100

                    tRatingReinf_M4.strBar1 = (theRow("m2 SIZE"))
                    tRatingReinf_M4.dblSpa = (theRow("m2 SP"))
                    tRatingReinf_M4.dblFlexEff = 100
                    tRatingReinf_M4.dblShearEff = 100

                    tRatingReinf_M1.strBar1 = (theRow("m1 SIZE"))
                    tRatingReinf_M1.dblSpa = (theRow("m1 SP"))
                    tRatingReinf_M1.dblFlexEff = 100
                    tRatingReinf_M1.dblShearEff = 100

                    tRatingReinf_Mh2.strBar1 = (theRow("k2 SIZE"))
                    tRatingReinf_Mh2.dblSpa = (theRow("k2 SP"))
                    tRatingReinf_Mh2.dblFlexEff = 100
                    tRatingReinf_Mh2.dblShearEff = 100

                    tRatingReinf_Mh4.strBar1 = (theRow("m2 SIZE"))
                    tRatingReinf_Mh4.dblSpa = (theRow("m2 SP"))
                    tRatingReinf_Mh4.dblFlexEff = 100
                    tRatingReinf_Mh4.dblShearEff = 100

                    tRatingReinf_A1.strBar1 = (theRow("a1 SIZE"))
                    tRatingReinf_A1.dblSpa = (theRow("a1 SP"))
                    tRatingReinf_A1.dblFlexEff = 100
                    tRatingReinf_A1.dblShearEff = 100
                ' Same lookup as the single-cell case, but against the twin table and the twin
                ' grid's selection.
                Case 2
                    dtDesignSelection = ResultsGridViewDataSets.Tables("RCB_Double_DataSet")

                    For Each dataRows In dtDesignSelection.Rows
                        iIndex += 1
                        dataRows("Index") = iIndex
                    Next

                    For Each Record In dtDesignSelection.Rows
                        If Record("Index") = dgv_TwinReinfData.CurrentRow.Index + 1 Then
                            theRow = Record
                            Exit For
                        End If
                    Next

                    If theRow("A") = 0 Then
                        Throw exError
                    End If

                    tCulvertToDesign.iNoOfCells = 2
                    tCulvertToDesign.dblFillDepthIO = (theRow("FILL"))
                    tCulvertToDesign.dblCellSpanIO = (theRow("S"))
                    tCulvertToDesign.dblCellHeightIO = (theRow("H"))
                    tCulvertToDesign.dblSlabThick = (theRow("A"))
                    tCulvertToDesign.dblFloorThick = (theRow("B"))
                    tCulvertToDesign.dblExtWallThick = (theRow("C"))
                    ' Column C serves as both the exterior and the interior wall thickness, since
                    ' the row has no separate interior value.
                    tCulvertToDesign.dblIntWallThick = (theRow("C"))

                    tRatingReinf_K4.strBar1 = (theRow("k4 SIZE"))
                    tRatingReinf_K4.dblSpa = (theRow("k4 SP"))
                    tRatingReinf_K4.dblFlexEff = 100
                    tRatingReinf_K4.dblShearEff = 100

                    tRatingReinf_K1.strBar1 = (theRow("k1 SIZE"))
                    ' The twin and triple layouts give K1, K6, M1 and M6 (and K3, K7, M3, M7 for
                    ' three cells) a second bar size. Each object still carries only the spacing
                    ' of its first bar's column.
                    tRatingReinf_K1.strBar2 = (theRow("k2 SIZE"))
                    tRatingReinf_K1.dblSpa = (theRow("k1 SP"))
                    tRatingReinf_K1.dblFlexEff = 100
                    tRatingReinf_K1.dblShearEff = 100

                    tRatingReinf_K6.strBar1 = (theRow("k6 SIZE"))
                    tRatingReinf_K6.strBar2 = (theRow("k7 SIZE"))
                    tRatingReinf_K6.dblSpa = (theRow("k6 SP"))
                    tRatingReinf_K6.dblFlexEff = 100
                    tRatingReinf_K6.dblShearEff = 100

                    tRatingReinf_M4.strBar1 = (theRow("m4 SIZE"))
                    tRatingReinf_M4.dblSpa = (theRow("m4 SP"))
                    tRatingReinf_M4.dblFlexEff = 100
                    tRatingReinf_M4.dblShearEff = 100

                    tRatingReinf_M1.strBar1 = (theRow("m1 SIZE"))
                    tRatingReinf_M1.strBar2 = (theRow("m2 SIZE"))
                    tRatingReinf_M1.dblSpa = (theRow("m1 SP"))
                    tRatingReinf_M1.dblFlexEff = 100
                    tRatingReinf_M1.dblShearEff = 100

                    tRatingReinf_M6.strBar1 = (theRow("m6 SIZE"))
                    tRatingReinf_M6.strBar2 = (theRow("m7 SIZE"))
                    tRatingReinf_M6.dblSpa = (theRow("m6 SP"))
                    tRatingReinf_M6.dblFlexEff = 100
                    tRatingReinf_M6.dblShearEff = 100

                    tRatingReinf_Mh2.strBar1 = (theRow("k4 SIZE"))
                    tRatingReinf_Mh2.dblSpa = (theRow("k4 SP"))
                    tRatingReinf_Mh2.dblFlexEff = 100
                    tRatingReinf_Mh2.dblShearEff = 100

                    tRatingReinf_Mh4.strBar1 = (theRow("m4 SIZE"))
                    tRatingReinf_Mh4.dblSpa = (theRow("m4 SP"))
                    tRatingReinf_Mh4.dblFlexEff = 100
                    tRatingReinf_Mh4.dblShearEff = 100

                    tRatingReinf_A1.strBar1 = (theRow("a1 SIZE"))
                    tRatingReinf_A1.dblSpa = (theRow("a1 SP"))
                    tRatingReinf_A1.dblFlexEff = 100
                    tRatingReinf_A1.dblShearEff = 100

                    tRatingReinf_A2.strBar1 = (theRow("a2 SIZE"))
                    ' The a2 spacing is doubled before rating. A row with "a2 SP" of 12 gives A2 a
                    ' spacing of 24, while A1 keeps its column value unchanged.
                    tRatingReinf_A2.dblSpa = (theRow("a2 SP") * 2)
                    tRatingReinf_A2.dblFlexEff = 100
                    tRatingReinf_A2.dblShearEff = 100
                ' Same lookup as the other cases, against the triple table and the triple grid's
                ' selection.
                Case 3
                    dtDesignSelection = ResultsGridViewDataSets.Tables("RCB_Triple_DataSet")

                    For Each dataRows In dtDesignSelection.Rows
                        iIndex += 1
                        dataRows("Index") = iIndex
                    Next

                    For Each Record In dtDesignSelection.Rows
                        If Record("Index") = dgv_TripleReinfData.CurrentRow.Index + 1 Then
                            theRow = Record
                            Exit For
                        End If
                    Next

                    If theRow("A") = 0 Then
                        Throw exError
                    End If

                    tCulvertToDesign.iNoOfCells = 3
                    tCulvertToDesign.dblFillDepthIO = (theRow("FILL"))
                    tCulvertToDesign.dblCellSpanIO = (theRow("S"))
                    tCulvertToDesign.dblCellHeightIO = (theRow("H"))
                    tCulvertToDesign.dblSlabThick = (theRow("A"))
                    tCulvertToDesign.dblFloorThick = (theRow("B"))
                    tCulvertToDesign.dblExtWallThick = (theRow("C"))
                    tCulvertToDesign.dblIntWallThick = (theRow("C"))

                    tRatingReinf_K4.strBar1 = (theRow("k4 SIZE"))
                    tRatingReinf_K4.dblSpa = (theRow("k4 SP"))
                    tRatingReinf_K4.dblFlexEff = 100
                    tRatingReinf_K4.dblShearEff = 100

                    tRatingReinf_K1.strBar1 = (theRow("k1 SIZE"))
                    tRatingReinf_K1.strBar2 = (theRow("k2 SIZE"))
                    tRatingReinf_K1.dblSpa = (theRow("k1 SP"))
                    tRatingReinf_K1.dblFlexEff = 100
                    tRatingReinf_K1.dblShearEff = 100

                    tRatingReinf_K6.strBar1 = (theRow("k6 SIZE"))
                    tRatingReinf_K6.strBar2 = (theRow("k7 SIZE"))
                    tRatingReinf_K6.dblSpa = (theRow("k6 SP"))
                    tRatingReinf_K6.dblFlexEff = 100
                    tRatingReinf_K6.dblShearEff = 100

                    ' K7 gets the same bars and spacing as K6, and M7 below likewise repeats M6.
                    tRatingReinf_K7.strBar1 = (theRow("k6 SIZE"))
                    tRatingReinf_K7.strBar2 = (theRow("k7 SIZE"))
                    tRatingReinf_K7.dblSpa = (theRow("k6 SP"))
                    tRatingReinf_K7.dblFlexEff = 100
                    tRatingReinf_K7.dblShearEff = 100

                    ' K3 shares K1's first bar and spacing but takes "k3 SIZE" as its second bar.
                    ' M3 follows the same pattern with the m columns.
                    tRatingReinf_K3.strBar1 = (theRow("k1 SIZE"))
                    tRatingReinf_K3.strBar2 = (theRow("k3 SIZE"))
                    tRatingReinf_K3.dblSpa = (theRow("k1 SP"))
                    tRatingReinf_K3.dblFlexEff = 100
                    tRatingReinf_K3.dblShearEff = 100

                    tRatingReinf_M4.strBar1 = (theRow("m4 SIZE"))
                    tRatingReinf_M4.dblSpa = (theRow("m4 SP"))
                    tRatingReinf_M4.dblFlexEff = 100
                    tRatingReinf_M4.dblShearEff = 100

                    tRatingReinf_M1.strBar1 = (theRow("m1 SIZE"))
                    tRatingReinf_M1.strBar2 = (theRow("m2 SIZE"))
                    tRatingReinf_M1.dblSpa = (theRow("m1 SP"))
                    tRatingReinf_M1.dblFlexEff = 100
                    tRatingReinf_M1.dblShearEff = 100

                    tRatingReinf_M6.strBar1 = (theRow("m6 SIZE"))
                    tRatingReinf_M6.strBar2 = (theRow("m7 SIZE"))
                    tRatingReinf_M6.dblSpa = (theRow("m6 SP"))
                    tRatingReinf_M6.dblFlexEff = 100
                    tRatingReinf_M6.dblShearEff = 100

                    tRatingReinf_M7.strBar1 = (theRow("m6 SIZE"))
                    tRatingReinf_M7.strBar2 = (theRow("m7 SIZE"))
                    tRatingReinf_M7.dblSpa = (theRow("m6 SP"))
                    tRatingReinf_M7.dblFlexEff = 100
                    tRatingReinf_M7.dblShearEff = 100

                    tRatingReinf_M3.strBar1 = (theRow("m1 SIZE"))
                    tRatingReinf_M3.strBar2 = (theRow("m3 SIZE"))
                    tRatingReinf_M3.dblSpa = (theRow("m1 SP"))
                    tRatingReinf_M3.dblFlexEff = 100
                    tRatingReinf_M3.dblShearEff = 100

                    tRatingReinf_Mh2.strBar1 = (theRow("k4 SIZE"))
                    tRatingReinf_Mh2.dblSpa = (theRow("k4 SP"))
                    tRatingReinf_Mh2.dblFlexEff = 100
                    tRatingReinf_Mh2.dblShearEff = 100

                    tRatingReinf_Mh4.strBar1 = (theRow("m4 SIZE"))
                    tRatingReinf_Mh4.dblSpa = (theRow("m4 SP"))
                    tRatingReinf_Mh4.dblFlexEff = 100
                    tRatingReinf_Mh4.dblShearEff = 100

                    tRatingReinf_A1.strBar1 = (theRow("a1 SIZE"))
                    tRatingReinf_A1.dblSpa = (theRow("a1 SP"))
                    tRatingReinf_A1.dblFlexEff = 100
                    tRatingReinf_A1.dblShearEff = 100

                    tRatingReinf_A2.strBar1 = (theRow("a2 SIZE"))
                    tRatingReinf_A2.dblSpa = (theRow("a2 SP") * 2)
                    tRatingReinf_A2.dblFlexEff = 100
                    tRatingReinf_A2.dblShearEff = 100
            End Select

            ' Argument order must match RateDesign's parameter list exactly. Every parameter here
            ' has the same type, so a swapped pair would still compile.
            frm_01_MainAppForm.RateDesign(tCulvertToDesign, tRatingReinf_K4, tRatingReinf_K6, tRatingReinf_K7, tRatingReinf_K1, tRatingReinf_K3, tRatingReinf_M4, tRatingReinf_M6, tRatingReinf_M7, tRatingReinf_M1, tRatingReinf_M3, tRatingReinf_Mh2, tRatingReinf_Mh4, tRatingReinf_A1, tRatingReinf_A2)
            ' Reached only when RateDesign returns without throwing.
            frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsProgramInDesignMode = True
            ' Clears the summary on the rating results form so it shows no text left over from an
            ' earlier run.
            frm_22_RatingResults.txt_RatingSummary.Text = ""
        Catch exError
            ' The same text is shown for every caught exception, whether the row was missing, had
            ' a zero "A", or RateDesign failed.
            MsgBox("Run Auto Design first or enter data into table.", MsgBoxStyle.OkOnly, "Run Load Rating")
            Exit Sub
        End Try

    End Sub

#End Region

#Region "   Load Rating Reports"

    ''' <summary>
    ''' Opens the short rating report stored on the shared culvert, if it has one.
    ''' </summary>
    Private Sub btn_ShortRatingReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ShortRatingReport.Click

        Dim truTemp As New cls_Report
        truTemp = frm_01_MainAppForm.TheCulvert.ShortRatingReport
        ' An empty report name is taken to mean no rating has been run yet. The user is prompted
        ' instead of OpenReport being called.
        If truTemp.strReportName = "" Then
            MsgBox("Select data row to rate and press Run Load Rating button.", MsgBoxStyle.OkOnly, "Load Rating Report")
            Exit Sub
        Else
            OpenReport(truTemp)
        End If

    End Sub

    ''' <summary>
    ''' Same as the short report handler, but reads LongRatingReport.
    ''' </summary>
    Private Sub btn_LongRatingReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_LongRatingReport.Click

        Dim truTemp As New cls_Report

        truTemp = frm_01_MainAppForm.TheCulvert.LongRatingReport
        If truTemp.strReportName = "" Then
            MsgBox("Select data row to rate and press Run Load Rating button.", MsgBoxStyle.OkOnly, "Load Rating Report")
            Exit Sub
        Else
            OpenReport(truTemp)
        End If

    End Sub

#End Region

#End Region

End Class
