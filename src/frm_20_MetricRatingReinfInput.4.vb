' Handles part of the metric reinforcement-rating input form. Bar and spacing choices for the
' exterior wall mid-height and interior wall ratings are copied into the shared culvert model in
' frm_01_MainAppForm.TheCulvert, with bar names converted and millimetre spacings turned into
' inches. The update button rebuilds the structural analysis from the current geometry and calls
' StdFun.FindCritPt to locate flexure and shear critical sections on the top slab and the floor.
' Each returned value is scaled by a member length into inches, then reported in millimetres in
' txt_CritSec. The shear cases read slab and floor bar and spacing values from the model, so those
' must already be set when the button is pressed.
Partial Public Class frm_20_MetricRatingReinfInput
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Despite its name, this runs on every selection change, so the model follows the combo box at
    ''' once; the selected item goes through MyStdFun.ConvertBarToEnglish before it is stored.
    ''' </summary>
    Private Sub cbo_ExtWall_MidHeight_Bar2_LostFocus(sender As Object, e As EventArgs) Handles cbo_ExtWall_MidHeight_Bar2.SelectedIndexChanged
        frm_01_MainAppForm.TheCulvert.ExtWallRatingMidHeight.strBar2 = MyStdFun.ConvertBarToEnglish(cbo_ExtWall_MidHeight_Bar2.SelectedItem)
    End Sub

    ''' <summary>
    ''' Spacing is typed in millimetres and stored in inches, rounded to two decimals; for example
    ''' 150 mm gives 150 / 25.4 = 5.9055, stored as 5.91.
    ''' </summary>
    Private Sub ntxt_ExtWall_MidHeight_Spa_LostFocus(sender As Object, e As EventArgs) Handles ntxt_ExtWall_MidHeight_Spa.LostFocus
        frm_01_MainAppForm.TheCulvert.ExtWallRatingMidHeight.dblSpa = Math.Round(CDbl(ntxt_ExtWall_MidHeight_Spa.Text) / 25.4, 2)
    End Sub

    ''' <summary>
    ''' Like the exterior wall handlers, this stores the converted bar in the interior wall rating
    ''' record on each selection change.
    ''' </summary>
    Private Sub cbo_IntWall_Bar1_LostFocus(sender As Object, e As EventArgs) Handles cbo_IntWall_Bar1.SelectedIndexChanged
        frm_01_MainAppForm.TheCulvert.IntWallRating.strBar1 = MyStdFun.ConvertBarToEnglish(cbo_IntWall_Bar1.SelectedItem)
    End Sub

    Private Sub cbo_IntWall_Bar2_LostFocus(sender As Object, e As EventArgs) Handles cbo_IntWall_Bar2.SelectedIndexChanged
        frm_01_MainAppForm.TheCulvert.IntWallRating.strBar2 = MyStdFun.ConvertBarToEnglish(cbo_IntWall_Bar2.SelectedItem)
    End Sub

    ''' <summary>
    ''' Same millimetre-to-inch conversion as the exterior wall spacing; 200 mm is stored as 7.87.
    ''' </summary>
    Private Sub ntxt_IntWall_Spa_LostFocus(sender As Object, e As EventArgs) Handles ntxt_IntWall_Spa.LostFocus
        frm_01_MainAppForm.TheCulvert.IntWallRating.dblSpa = Math.Round(CDbl(ntxt_IntWall_Spa.Text) / 25.4, 2)
    End Sub

    ''' <summary>
    ''' Recomputes every critical section for the top slab and floor and shows them as one text
    ''' report. It overwrites several Geometry fields and replaces StructAnalysis, so later readers
    ''' of the model see the values set here.
    ''' </summary>
    Private Sub btn_UpdateCritSec_Click(sender As Object, e As EventArgs) Handles btn_UpdateCritSec.Click
        Dim StdFun As New StdFun
        Dim SlabThick, SectionCutDistance As Double
        Dim EffDepth, dblAsPerFt As Double
        Dim _dblAsPt1 As Double
        Dim strResults As String

        With frm_01_MainAppForm.TheCulvert
            ' Spans, heights and fill depth are scaled by 12 into the inch values used below; a
            ' span IO of 10 becomes 120.
            .Geometry.dblCellSpan = .Geometry.dblCellSpanIO * 12
            .Geometry.dblCellHeight = .Geometry.dblCellHeightIO * 12
            ' Member thicknesses are reset to their minimum values, so the analysis always runs on
            ' the minimum sections rather than any thickness stored earlier.
            .Geometry.dblSlabThick = .Geometry.dblMinSlabThick
            .Geometry.dblFloorThick = .Geometry.dblMinFloorThick
            .Geometry.dblExtWallThick = .Geometry.dblMinExtWallThick
            .Geometry.dblIntWallThick = .Geometry.dblMinIntWallThick
            .Geometry.dblFillDepth = .Geometry.dblFillDepthIO * 12
            ' The analysis must be rebuilt after the geometry updates, because every dblMembLength
            ' lookup below reads from it.
            .StructAnalysis = StructAnalysis.GetStructureGeometry(.Geometry)

            strResults = "*** Slab ***" & vbCrLf & "Critical section near exterior wall-" & vbCrLf

            ' Integral wearing thickness is left out of the thickness passed to FindCritPt and to
            ' the 0.72 factor, while the effective depth still starts from the full dblSlabThick.
            SlabThick = .Geometry.dblSlabThick - .Geometry.dblIntegralWearThick
            ' Flexure calls pass 0 as the depth argument; only the shear calls pass a computed
            ' depth.
            SectionCutDistance = StdFun.FindCritPt(.Geometry, .CulvertOptions, .StructAnalysis, SlabThick, 0, "Slab - Corner - Flexure")

            ' The result is scaled by member 0's length, and half the exterior wall thickness is
            ' added to measure from the outside face. For a 12 in wall, a result of 0.1 and a 120
            ' in member, this gives 6 + 12 = 18 in, shown as 457 mm.
            SectionCutDistance = .Geometry.dblExtWallThick / 2 + SectionCutDistance * .StructAnalysis.dblMembLength(0)
            strResults = strResults & "Flexure - " & (SectionCutDistance * 25.4).ToString("0") & " mm from outside face of exterior wall" & vbCrLf


            ' Effective depth runs from the top of the slab, past the clear cover, to the centre
            ' of the larger of the two bars.
            EffDepth = .Geometry.dblSlabThick - .ConcreteCover.dblEdgeClTopOfSlab - Math.Max(LoadRating.RatingBarDiameter(.SlabRatingTopCorner.strBar1), LoadRating.RatingBarDiameter(.SlabRatingTopCorner.strBar2)) / 2
            ' Steel area per 12 in strip, not a ratio. For example, two
            ' bars of 0.31 in² at 6 in spacing give 0.62 × 12 / 6 = 1.24 in²/ft.
            dblAsPerFt = (LoadRating.RatingBarArea(.SlabRatingTopCorner.strBar1) + LoadRating.RatingBarArea(.SlabRatingTopCorner.strBar2)) * 12 / .SlabRatingTopCorner.dblSpa
            ' Shear depth is the largest of three values: d minus half the stress-block depth over
            ' a 12 in strip, 0.9 d, and 0.72 times the reduced thickness. With d = 10, As = 1.24,
            ' yield 60, concrete 4 and thickness 12, the first is 10 − 74.4 / 40.8 / 2 = 9.09. It
            ' beats 9.0 and 8.64, so 9.09 is passed on.
            _dblAsPt1 = Math.Max(EffDepth - dblAsPerFt * .Materials.dblReinfYieldStr / (0.85 * .Materials.dblConcCompStr * 12) / 2, Math.Max(0.9 * EffDepth, 0.72 * SlabThick))
            SectionCutDistance = StdFun.FindCritPt(.Geometry, .CulvertOptions, .StructAnalysis, SlabThick, _dblAsPt1, "Slab - Corner - Shear")

            SectionCutDistance = .Geometry.dblExtWallThick / 2 + SectionCutDistance * .StructAnalysis.dblMembLength(0)
            strResults = strResults & "Shear - " & (SectionCutDistance * 25.4).ToString("0") & " mm from outside face of exterior wall" & vbCrLf & vbCrLf

            ' Sections near interior walls are only reported for more than one cell; the
            ' interior-span case further down runs only for exactly three cells.
            If (.Geometry.iNoOfCells > 1) Then
                strResults = strResults & "Critical section near interior wall in exterior span-" & vbCrLf
                SectionCutDistance = StdFun.FindCritPt(.Geometry, .CulvertOptions, .StructAnalysis, SlabThick, 0, "Slab - Lt Int Wall - Flexure")
                ' This distance is measured back from the member's far end at the interior wall
                ' centreline, so the complement of the result is used.
                SectionCutDistance = (1 - SectionCutDistance) * .StructAnalysis.dblMembLength(0)
                strResults = strResults & "Flexure - " & (SectionCutDistance * 25.4).ToString("0") & " mm from centerline of interior wall" & vbCrLf

                EffDepth = .Geometry.dblSlabThick - .ConcreteCover.dblEdgeClTopOfSlab - Math.Max(LoadRating.RatingBarDiameter(.SlabRatingTopLtWall.strBar1), LoadRating.RatingBarDiameter(.SlabRatingTopLtWall.strBar2)) / 2
                dblAsPerFt = (LoadRating.RatingBarArea(.SlabRatingTopLtWall.strBar1) + LoadRating.RatingBarArea(.SlabRatingTopLtWall.strBar2)) * 12 / .SlabRatingTopLtWall.dblSpa
                _dblAsPt1 = Math.Max(EffDepth - dblAsPerFt * .Materials.dblReinfYieldStr / (0.85 * .Materials.dblConcCompStr * 12) / 2, Math.Max(0.9 * EffDepth, 0.72 * SlabThick))
                SectionCutDistance = StdFun.FindCritPt(.Geometry, .CulvertOptions, .StructAnalysis, SlabThick, _dblAsPt1, "Slab - Lt Int Wall - Shear")
                SectionCutDistance = (1 - SectionCutDistance) * .StructAnalysis.dblMembLength(0)
                strResults = strResults & "Shear - " & (SectionCutDistance * 25.4).ToString("0") & " mm from centerline of interior wall" & vbCrLf & vbCrLf

            End If
            If (.Geometry.iNoOfCells = 3) Then
                strResults = strResults & "Critical section near interior wall in interior span-" & vbCrLf
                SectionCutDistance = StdFun.FindCritPt(.Geometry, .CulvertOptions, .StructAnalysis, SlabThick, 0, "Slab - Rt Int Wall - Flexure")
                ' The interior span is member 1, and the distance is taken from its start at the
                ' wall centreline, so no complement is needed.
                SectionCutDistance = SectionCutDistance * .StructAnalysis.dblMembLength(1)
                strResults = strResults & "Flexure - " & (SectionCutDistance * 25.4).ToString("0") & " mm from centerline of interior wall" & vbCrLf

                EffDepth = .Geometry.dblSlabThick - .ConcreteCover.dblEdgeClTopOfSlab - Math.Max(LoadRating.RatingBarDiameter(.SlabRatingTopRtWall.strBar1), LoadRating.RatingBarDiameter(.SlabRatingTopRtWall.strBar2)) / 2
                dblAsPerFt = (LoadRating.RatingBarArea(.SlabRatingTopRtWall.strBar1) + LoadRating.RatingBarArea(.SlabRatingTopRtWall.strBar2)) * 12 / .SlabRatingTopRtWall.dblSpa
                _dblAsPt1 = Math.Max(EffDepth - dblAsPerFt * .Materials.dblReinfYieldStr / (0.85 * .Materials.dblConcCompStr * 12) / 2, Math.Max(0.9 * EffDepth, 0.72 * SlabThick))
                SectionCutDistance = StdFun.FindCritPt(.Geometry, .CulvertOptions, .StructAnalysis, SlabThick, _dblAsPt1, "Slab - Rt Int Wall - Shear")
                SectionCutDistance = SectionCutDistance * .StructAnalysis.dblMembLength(1)
                strResults = strResults & "Shear - " & (SectionCutDistance * 25.4).ToString("0") & " mm from centerline of interior wall" & vbCrLf & vbCrLf

            End If

            strResults = strResults & "*** Floor ***" & vbCrLf & "Critical section near exterior wall-" & vbCrLf

            ' Floor thickness leaves out the mud mat, the same way the slab leaves out the wearing
            ' thickness.
            SlabThick = .Geometry.dblFloorThick - .Geometry.dblMudMatThick
            SectionCutDistance = StdFun.FindCritPt(.Geometry, .CulvertOptions, .StructAnalysis, SlabThick, 0, "Floor - Corner - Flexure")
            ' Floor members are indexed after the slab and wall members, so the exterior floor
            ' span is member 2 × cells + 1. With three cells that is member 7, and the interior
            ' floor span used below is member 8.
            SectionCutDistance = .Geometry.dblExtWallThick / 2 + SectionCutDistance * .StructAnalysis.dblMembLength(2 * .Geometry.iNoOfCells + 1)
            strResults = strResults & "Flexure - " & (SectionCutDistance * 25.4).ToString("0") & " mm from outside face of exterior wall" & vbCrLf

            ' Floor effective depth is taken from the bottom clear cover, since the floor rating
            ' bars read here are bottom bars.
            EffDepth = .Geometry.dblFloorThick - .ConcreteCover.dblEdgeClBottomOfFloor - Math.Max(LoadRating.RatingBarDiameter(.FloorRatingBtmCorner.strBar1), LoadRating.RatingBarDiameter(.FloorRatingBtmCorner.strBar2)) / 2
            dblAsPerFt = (LoadRating.RatingBarArea(.FloorRatingBtmCorner.strBar1) + LoadRating.RatingBarArea(.FloorRatingBtmCorner.strBar2)) * 12 / .FloorRatingBtmCorner.dblSpa
            _dblAsPt1 = Math.Max(EffDepth - dblAsPerFt * .Materials.dblReinfYieldStr / (0.85 * .Materials.dblConcCompStr * 12) / 2, Math.Max(0.9 * EffDepth, 0.72 * SlabThick))
            SectionCutDistance = StdFun.FindCritPt(.Geometry, .CulvertOptions, .StructAnalysis, SlabThick, _dblAsPt1, "Floor - Corner - Shear")
            SectionCutDistance = .Geometry.dblExtWallThick / 2 + SectionCutDistance * .StructAnalysis.dblMembLength(2 * .Geometry.iNoOfCells + 1)
            strResults = strResults & "Shear - " & (SectionCutDistance * 25.4).ToString("0") & " mm from outside face of exterior wall" & vbCrLf & vbCrLf

            If (.Geometry.iNoOfCells > 1) Then
                strResults = strResults & "Critical section near interior wall in exterior span-" & vbCrLf
                SectionCutDistance = StdFun.FindCritPt(.Geometry, .CulvertOptions, .StructAnalysis, SlabThick, 0, "Floor - Lt Int Wall - Flexure")
                ' As for the slab, the complement places this section relative to the interior
                ' wall end of the exterior floor span.
                SectionCutDistance = (1 - SectionCutDistance) * .StructAnalysis.dblMembLength(2 * .Geometry.iNoOfCells + 1)
                strResults = strResults & "Flexure - " & (SectionCutDistance * 25.4).ToString("0") & " mm from centerline of interior wall" & vbCrLf

                EffDepth = .Geometry.dblFloorThick - .ConcreteCover.dblEdgeClBottomOfFloor - Math.Max(LoadRating.RatingBarDiameter(.FloorRatingBtmLtWall.strBar1), LoadRating.RatingBarDiameter(.FloorRatingBtmLtWall.strBar2)) / 2
                dblAsPerFt = (LoadRating.RatingBarArea(.FloorRatingBtmLtWall.strBar1) + LoadRating.RatingBarArea(.FloorRatingBtmLtWall.strBar2)) * 12 / .FloorRatingBtmLtWall.dblSpa
                _dblAsPt1 = Math.Max(EffDepth - dblAsPerFt * .Materials.dblReinfYieldStr / (0.85 * .Materials.dblConcCompStr * 12) / 2, Math.Max(0.9 * EffDepth, 0.72 * SlabThick))
                SectionCutDistance = StdFun.FindCritPt(.Geometry, .CulvertOptions, .StructAnalysis, SlabThick, _dblAsPt1, "Floor - Lt Int Wall - Shear")
                SectionCutDistance = (1 - SectionCutDistance) * .StructAnalysis.dblMembLength(2 * .Geometry.iNoOfCells + 1)
                strResults = strResults & "Shear - " & (SectionCutDistance * 25.4).ToString("0") & " mm from centerline of interior wall" & vbCrLf & vbCrLf
            End If

            If (.Geometry.iNoOfCells = 3) Then
                strResults = strResults & "Critical section near interior wall in interior span-" & vbCrLf
                SectionCutDistance = StdFun.FindCritPt(.Geometry, .CulvertOptions, .StructAnalysis, SlabThick, 0, "Floor - Rt Int Wall - Flexure")
                ' With three cells this reads member 8 and measures from its start, matching the
                ' slab's interior-span case.
                SectionCutDistance = SectionCutDistance * .StructAnalysis.dblMembLength(2 * .Geometry.iNoOfCells + 2)
                strResults = strResults & "Flexure - " & (SectionCutDistance * 25.4).ToString("0") & " mm from centerline of interior wall" & vbCrLf

                EffDepth = .Geometry.dblFloorThick - .ConcreteCover.dblEdgeClBottomOfFloor - Math.Max(LoadRating.RatingBarDiameter(.FloorRatingBtmRtWall.strBar1), LoadRating.RatingBarDiameter(.FloorRatingBtmRtWall.strBar2)) / 2
                dblAsPerFt = (LoadRating.RatingBarArea(.FloorRatingBtmRtWall.strBar1) + LoadRating.RatingBarArea(.FloorRatingBtmRtWall.strBar2)) * 12 / .FloorRatingBtmRtWall.dblSpa
                _dblAsPt1 = Math.Max(EffDepth - dblAsPerFt * .Materials.dblReinfYieldStr / (0.85 * .Materials.dblConcCompStr * 12) / 2, Math.Max(0.9 * EffDepth, 0.72 * SlabThick))
                SectionCutDistance = StdFun.FindCritPt(.Geometry, .CulvertOptions, .StructAnalysis, SlabThick, _dblAsPt1, "Floor - Rt Int Wall - Shear")
                SectionCutDistance = SectionCutDistance * .StructAnalysis.dblMembLength(2 * .Geometry.iNoOfCells + 2)
                strResults = strResults & "Shear - " & (SectionCutDistance * 25.4).ToString("0") & " mm from centerline of interior wall" & vbCrLf & vbCrLf
            End If

        End With

        ' The finished report replaces the whole text box content instead of adding to it.
        txt_CritSec.Text = strResults


    End Sub

End Class
