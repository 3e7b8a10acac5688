Imports System.Math
Imports IxtaVan.CommonConversions
Imports IxtaVan.LoadRating
Imports IxtaVan.BridgeDesign

Partial Public Class frm_19_RatingReinfInput
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Despite its name, this runs on every selection change: the chosen item is converted by
    ''' ConvertBarForIO and stored immediately in IntWallRating.strBar2.
    ''' </summary>
    Private Sub cbo_IntWall_Bar2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_IntWall_Bar2.SelectedIndexChanged
        frm_01_MainAppForm.TheCulvert.IntWallRating.strBar2 = ConvertBarForIO(CStr(cbo_IntWall_Bar2.SelectedItem))
    End Sub

    ''' <summary>
    ''' CDbl raises an exception if the box text is empty or not numeric, so the stored spacing only
    ''' changes when the text parses.
    ''' </summary>
    Private Sub ntxt_IntWall_Spa_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxt_IntWall_Spa.LostFocus
        frm_01_MainAppForm.TheCulvert.IntWallRating.dblSpa = CDbl(ntxt_IntWall_Spa.Text)
    End Sub

    ''' <summary>
    ''' Each critical-section pair follows the same pattern: FindCritPt is called with 0 for
    ''' flexure, then again with a depth derived from the reinforcement for shear. The returned
    ''' value is scaled by a member length from StructAnalysis to give inches.
    ''' </summary>
    Private Sub btn_UpdateCritSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_UpdateCritSec.Click
        Dim ThisStdFun As New StdFun, dblCritSecLoc As Double, dblWallThick As Double
        Dim dblDistFromExtWall As Double, dblDistFromIntWall As Double, strText As String
        Dim dblArea As Double, dblNegMoment As Double, dblThick As Double, dblTopBarDia As Double

        With frm_01_MainAppForm.TheCulvert
            ' The IO inputs are scaled by 12 so lengths match the inch distances printed below.
            .Geometry.dblCellSpan = .Geometry.dblCellSpanIO * 12
            .Geometry.dblCellHeight = .Geometry.dblCellHeightIO * 12
            ' Working thicknesses are overwritten with the minimum values, so the report always
            ' reflects the minimum sections rather than any earlier thickness.
            .Geometry.dblSlabThick = .Geometry.dblMinSlabThick
            .Geometry.dblFloorThick = .Geometry.dblMinFloorThick
            .Geometry.dblExtWallThick = .Geometry.dblMinExtWallThick
            .Geometry.dblIntWallThick = .Geometry.dblMinIntWallThick
            .Geometry.dblFillDepth = .Geometry.dblFillDepthIO * 12
            ' Must come after the geometry assignments above, because the analysis is built from
            ' .Geometry and its member lengths are used for every distance below.
            .StructAnalysis = StructAnalysis.GetStructureGeometry(.Geometry)
            strText = "*** Slab ***" & vbCrLf & "Critical section near exterior wall-" & vbCrLf
            ' dblWallThick here holds the slab thickness less the integral wearing thickness, not
            ' a wall thickness.
            dblWallThick = .Geometry.dblSlabThick - .Geometry.dblIntegralWearThick
            dblCritSecLoc = CDbl(ThisStdFun.FindCritPt(.Geometry, .CulvertOptions, .StructAnalysis, dblWallThick, 0, "Slab - Corner - Flexure"))
            ' The critical point is a fraction of member 0, offset by half the exterior wall; e.g.
            ' wall 8, fraction 0.05, length 120 gives 4 + 6 = 10.0 in.
            dblDistFromExtWall = .Geometry.dblExtWallThick / 2 + dblCritSecLoc * .StructAnalysis.dblMembLength(0)
            strText = strText & "Flexure - " & dblDistFromExtWall.ToString("0.0") & " in. from outside face of exterior wall" & vbCrLf
            ' dblTopBarDia actually holds a depth: slab thickness minus top cover minus half the
            ' larger of the two bar diameters.
            dblTopBarDia = .Geometry.dblSlabThick - .ConcreteCover.dblEdgeClTopOfSlab - Max(RatingBarDiameter(.SlabRatingTopCorner.strBar1), RatingBarDiameter(.SlabRatingTopCorner.strBar2)) / 2
            ' Steel area per 12 in. width: e.g. bar areas 0.31 and 0.20 at spacing 6 give 0.51 *
            ' 12 / 6 = 1.02.
            dblArea = (RatingBarArea(.SlabRatingTopCorner.strBar1) + RatingBarArea(.SlabRatingTopCorner.strBar2)) * 12 / .SlabRatingTopCorner.dblSpa
            ' Depth minus half the compression block a = As*fy/(0.85*f'c*12), floored by
            ' max(0.9*depth, 0.72*thickness). With depth 10, As 1.02, fy 60, f'c 4 and thickness
            ' 12: a = 1.5, giving 9.25 against the floor 9.0, so 9.25.
            dblNegMoment = Max(dblTopBarDia - (dblArea * .Materials.dblReinfYieldStr / (0.85 * .Materials.dblConcCompStr * 12) / 2), Max(0.9 * dblTopBarDia, 0.72 * dblWallThick))
            dblCritSecLoc = CDbl(ThisStdFun.FindCritPt(.Geometry, .CulvertOptions, .StructAnalysis, dblWallThick, dblNegMoment, "Slab - Corner - Shear"))
            dblDistFromExtWall = .Geometry.dblExtWallThick / 2 + dblCritSecLoc * .StructAnalysis.dblMembLength(0)
            strText = strText & "Shear - " & dblDistFromExtWall.ToString("0.0") & " in. from outside face of exterior wall" & vbCrLf & vbCrLf
            ' Interior-wall sections exist only with more than one cell.
            If .Geometry.iNoOfCells > 1 Then
                strText = strText & "Critical section near interior wall in exterior span-" & vbCrLf
                dblCritSecLoc = CDbl(ThisStdFun.FindCritPt(.Geometry, .CulvertOptions, .StructAnalysis, dblWallThick, 0, "Slab - Lt Int Wall - Flexure"))
                ' Measured back from the far end of member 0, since the interior wall sits at that
                ' end; e.g. fraction 0.9 of 120 gives 12.0 in.
                dblDistFromIntWall = (1 - dblCritSecLoc) * .StructAnalysis.dblMembLength(0)
                strText = strText & "Flexure - " & dblDistFromIntWall.ToString("0.0") & " in. from centerline of interior wall" & vbCrLf
                dblTopBarDia = .Geometry.dblSlabThick - .ConcreteCover.dblEdgeClTopOfSlab - Max(RatingBarDiameter(.SlabRatingTopLtWall.strBar1), RatingBarDiameter(.SlabRatingTopLtWall.strBar2)) / 2
                dblArea = (RatingBarArea(.SlabRatingTopLtWall.strBar1) + RatingBarArea(.SlabRatingTopLtWall.strBar2)) * 12 / .SlabRatingTopLtWall.dblSpa
                dblNegMoment = Max(dblTopBarDia - (dblArea * .Materials.dblReinfYieldStr / (0.85 * .Materials.dblConcCompStr * 12) / 2), Max(0.9 * dblTopBarDia, 0.72 * dblWallThick))
                dblCritSecLoc = CDbl(ThisStdFun.FindCritPt(.Geometry, .CulvertOptions, .StructAnalysis, dblWallThick, dblNegMoment, "Slab - Lt Int Wall - Shear"))
                dblDistFromIntWall = (1 - dblCritSecLoc) * .StructAnalysis.dblMembLength(0)
                strText = strText & "Shear - " & dblDistFromIntWall.ToString("0.0") & " in. from centerline of interior wall" & vbCrLf & vbCrLf
            End If
            ' Only a three-cell culvert has an interior span; its slab is member 1, measured from
            ' its start at the interior wall.
            If .Geometry.iNoOfCells = 3 Then
                strText = strText & "Critical section near interior wall in interior span-" & vbCrLf
                dblCritSecLoc = CDbl(ThisStdFun.FindCritPt(.Geometry, .CulvertOptions, .StructAnalysis, dblWallThick, 0, "Slab - Rt Int Wall - Flexure"))
                dblDistFromIntWall = dblCritSecLoc * .StructAnalysis.dblMembLength(1)
                strText = strText & "Flexure - " & dblDistFromIntWall.ToString("0.0") & " in. from centerline of interior wall" & vbCrLf
                dblTopBarDia = .Geometry.dblSlabThick - .ConcreteCover.dblEdgeClTopOfSlab - Max(RatingBarDiameter(.SlabRatingTopRtWall.strBar1), RatingBarDiameter(.SlabRatingTopRtWall.strBar2)) / 2
                dblArea = (RatingBarArea(.SlabRatingTopRtWall.strBar1) + RatingBarArea(.SlabRatingTopRtWall.strBar2)) * 12 / .SlabRatingTopRtWall.dblSpa
                dblNegMoment = Max(dblTopBarDia - (dblArea * .Materials.dblReinfYieldStr / (0.85 * .Materials.dblConcCompStr * 12) / 2), Max(0.9 * dblTopBarDia, 0.72 * dblWallThick))
                dblCritSecLoc = CDbl(ThisStdFun.FindCritPt(.Geometry, .CulvertOptions, .StructAnalysis, dblWallThick, dblNegMoment, "Slab - Rt Int Wall - Shear"))
                dblDistFromIntWall = dblCritSecLoc * .StructAnalysis.dblMembLength(1)
                strText = strText & "Shear - " & dblDistFromIntWall.ToString("0.0") & " in. from centerline of interior wall" & vbCrLf & vbCrLf
            End If
            strText = strText & "*** Floor ***" & vbCrLf & "Critical section near exterior wall-" & vbCrLf
            ' The floor uses its thickness less the mud-mat thickness, and bottom cover in place
            ' of top cover.
            dblWallThick = .Geometry.dblFloorThick - .Geometry.dblMudMatThick
            dblCritSecLoc = CDbl(ThisStdFun.FindCritPt(.Geometry, .CulvertOptions, .StructAnalysis, dblWallThick, 0, "Floor - Corner - Flexure"))
            ' The floor exterior member is indexed iNoOfCells*2+1, e.g. 5 for two cells, rather
            ' than 0 as for the slab.
            dblDistFromExtWall = .Geometry.dblExtWallThick / 2 + dblCritSecLoc * .StructAnalysis.dblMembLength(.Geometry.iNoOfCells * 2 + 1)
            strText = strText & "Flexure - " & dblDistFromExtWall.ToString("0.0") & " in. from outside face of exterior wall" & vbCrLf
            dblThick = .Geometry.dblFloorThick - .ConcreteCover.dblEdgeClBottomOfFloor - Max(RatingBarDiameter(.FloorRatingBtmCorner.strBar1), RatingBarDiameter(.FloorRatingBtmCorner.strBar2)) / 2
            dblArea = (RatingBarArea(.FloorRatingBtmCorner.strBar1) + RatingBarArea(.FloorRatingBtmCorner.strBar2)) * 12 / .FloorRatingBtmCorner.dblSpa
            dblNegMoment = Max(dblThick - (dblArea * .Materials.dblReinfYieldStr / (0.85 * .Materials.dblConcCompStr * 12) / 2), Max(0.9 * dblThick, 0.72 * dblWallThick))
            dblCritSecLoc = CDbl(ThisStdFun.FindCritPt(.Geometry, .CulvertOptions, .StructAnalysis, dblWallThick, dblNegMoment, "Floor - Corner - Shear"))
            dblDistFromExtWall = .Geometry.dblExtWallThick / 2 + dblCritSecLoc * .StructAnalysis.dblMembLength(.Geometry.iNoOfCells * 2 + 1)
            strText = strText & "Shear - " & dblDistFromExtWall.ToString("0.0") & " in. from outside face of exterior wall" & vbCrLf & vbCrLf
            If .Geometry.iNoOfCells > 1 Then
                strText = strText & "Critical section near interior wall in exterior span-" & vbCrLf
                dblCritSecLoc = CDbl(ThisStdFun.FindCritPt(.Geometry, .CulvertOptions, .StructAnalysis, dblWallThick, 0, "Floor - Lt Int Wall - Flexure"))
                ' Same end-of-member measurement as the slab, applied to the floor exterior
                ' member.
                dblDistFromIntWall = (1 - dblCritSecLoc) * .StructAnalysis.dblMembLength(.Geometry.iNoOfCells * 2 + 1)
                strText = strText & "Flexure - " & dblDistFromIntWall.ToString("0.0") & " in. from centerline of interior wall" & vbCrLf
                dblThick = .Geometry.dblFloorThick - .ConcreteCover.dblEdgeClBottomOfFloor - Max(RatingBarDiameter(.FloorRatingBtmLtWall.strBar1), RatingBarDiameter(.FloorRatingBtmLtWall.strBar2)) / 2
                dblArea = (RatingBarArea(.FloorRatingBtmLtWall.strBar1) + RatingBarArea(.FloorRatingBtmLtWall.strBar2)) * 12 / .FloorRatingBtmLtWall.dblSpa
                dblNegMoment = Max(dblThick - (dblArea * .Materials.dblReinfYieldStr / (0.85 * .Materials.dblConcCompStr * 12) / 2), Max(0.9 * dblThick, 0.72 * dblWallThick))
                dblCritSecLoc = CDbl(ThisStdFun.FindCritPt(.Geometry, .CulvertOptions, .StructAnalysis, dblWallThick, dblNegMoment, "Floor - Lt Int Wall - Shear"))
                dblDistFromIntWall = (1 - dblCritSecLoc) * .StructAnalysis.dblMembLength(.Geometry.iNoOfCells * 2 + 1)
                strText = strText & "Shear - " & dblDistFromIntWall.ToString("0.0") & " in. from centerline of interior wall" & vbCrLf & vbCrLf
            End If
            If .Geometry.iNoOfCells = 3 Then
                strText = strText & "Critical section near interior wall in interior span-" & vbCrLf
                dblCritSecLoc = CDbl(ThisStdFun.FindCritPt(.Geometry, .CulvertOptions, .StructAnalysis, dblWallThick, 0, "Floor - Rt Int Wall - Flexure"))
                ' The interior floor span is the next member, iNoOfCells*2+2, measured from its
                ' start.
                dblDistFromIntWall = dblCritSecLoc * .StructAnalysis.dblMembLength(.Geometry.iNoOfCells * 2 + 2)
                strText = strText & "Flexure - " & dblDistFromIntWall.ToString("0.0") & " in. from centerline of interior wall" & vbCrLf
                dblThick = .Geometry.dblFloorThick - .ConcreteCover.dblEdgeClBottomOfFloor - Max(RatingBarDiameter(.FloorRatingBtmRtWall.strBar1), RatingBarDiameter(.FloorRatingBtmRtWall.strBar2)) / 2
                dblArea = (RatingBarArea(.FloorRatingBtmRtWall.strBar1) + RatingBarArea(.FloorRatingBtmRtWall.strBar2)) * 12 / .FloorRatingBtmRtWall.dblSpa
                dblNegMoment = Max(dblThick - (dblArea * .Materials.dblReinfYieldStr / (0.85 * .Materials.dblConcCompStr * 12) / 2), Max(0.9 * dblThick, 0.72 * dblWallThick))
                dblCritSecLoc = CDbl(ThisStdFun.FindCritPt(.Geometry, .CulvertOptions, .StructAnalysis, dblWallThick, dblNegMoment, "Floor - Rt Int Wall - Shear"))
                dblDistFromIntWall = dblCritSecLoc * .StructAnalysis.dblMembLength(.Geometry.iNoOfCells * 2 + 2)
                strText = strText & "Shear - " & dblDistFromIntWall.ToString("0.0") & " in. from centerline of interior wall" & vbCrLf & vbCrLf
            End If
        End With
        ' The text box is replaced, not appended to, so each click shows only the latest results.
        txt_CritSec.Text = strText

    End Sub
End Class
