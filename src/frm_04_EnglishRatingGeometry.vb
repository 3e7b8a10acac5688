''' <summary>
''' Edits the culvert geometry held in frm_01_MainAppForm.TheCulvert.Geometry by placing numeric
''' boxes over one of three barrel drawings. On load, the boxes record their starting back colors
''' and are filled from the shared geometry by frm_04_EnglishRatingGeometry_LoadValues, which also
''' picks the barrel configuration and lays out the drawing. Each box writes its value back to the
''' geometry when it loses focus, so the model changes field by field rather than on close. Changing
''' the barrel configuration repositions the layout, switches which reinforcement grid
''' frm_21_Results shows, passes the cell count to both reinforcement input forms and stores it.
''' Closing is refused while any numeric box reports a data entry error.
''' </summary>
Public Class frm_04_EnglishRatingGeometry

    ''' <summary>
    ''' Blocks closing while any numeric box flags an entry error. Only controls sitting directly in
    ''' Me.Controls are visited, and they are matched by their type name string. The first box with
    ''' DataErrExists shows one message, cancels the close and ends the scan.
    ''' </summary>
    Private Sub frm_04_EnglishRatingGeometry_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim child As Object
        For Each child In Me.Controls
            If child.GetType.Name = "NumericTextBox" Then
                If CType(child, NumericTextBox).DataErrExists = True Then
                    MsgBox("Data entry error is present.", , "Data Entry Error")
                    e.Cancel = True 'Keep form open
                    Exit Sub
                End If
            End If
        Next
    End Sub '-----------------------------------------------------------------------------------------

    ''' <summary>
    ''' Records each numeric box's designer back color into OriginalBackColor before any value is
    ''' loaded. The stored color is therefore the one the box starts with, not one set while values
    ''' are filled in.
    ''' </summary>
    Private Sub frm_04_EnglishRatingGeometry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ntxt_ClearSpan.OriginalBackColor = ntxt_ClearSpan.BackColor
        ntxt_ClearHeight.OriginalBackColor = ntxt_ClearHeight.BackColor
        ntxt_SlabThick.OriginalBackColor = ntxt_SlabThick.BackColor
        ntxt_FloorThick.OriginalBackColor = ntxt_FloorThick.BackColor
        ntxt_ExtWallThick.OriginalBackColor = ntxt_ExtWallThick.BackColor
        ntxt_IntWallThick.OriginalBackColor = ntxt_IntWallThick.BackColor
        ntxt_TroughHeight.OriginalBackColor = ntxt_TroughHeight.BackColor
        ntxt_TroughLength.OriginalBackColor = ntxt_TroughLength.BackColor
        ntxt_TroughTaperLength.OriginalBackColor = ntxt_TroughTaperLength.BackColor
        ntxt_SlabWearingSurfThick.OriginalBackColor = ntxt_SlabWearingSurfThick.BackColor
        ntxt_FloorMudMatThick.OriginalBackColor = ntxt_FloorMudMatThick.BackColor
        ntxt_FloorExtension.OriginalBackColor = ntxt_FloorExtension.BackColor
        ntxt_Haunch.OriginalBackColor = ntxt_Haunch.BackColor

        ' Fills the boxes from the shared geometry and lays out the drawing for the stored cell
        ' count.
        frm_04_EnglishRatingGeometry_LoadValues()

    End Sub '-----------------------------------------------------------------------------------------

    ''' <summary>
    ''' Resets member thicknesses, trough, haunch, floor extension and barrel length to fixed
    ''' defaults in the shared geometry. Clear span and clear height are left as entered. The boxes
    ''' are refilled afterwards so they show the new values.
    ''' </summary>
    Private Sub btn_RestoreDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_RestoreDefaults.Click

        With frm_01_MainAppForm.TheCulvert.Geometry
            ' Barrel length and maximum member thickness have no box on this form, so their reset
            ' does not show here.
            .dblBarrelLengthIO = 38
            .dblMinSlabThick = 8
            .dblMinFloorThick = 10
            ' Both wall minimums follow clear height, with a floor of 9: a clear height of 12
            ' gives 12, and a clear height of 6 gives 9. The value read is whatever
            ' dblCellHeightIO holds now, so an edit still in the clear height box counts only
            ' after that box has lost focus.
            .dblMinExtWallThick = Math.Max(9, .dblCellHeightIO)
            .dblMinIntWallThick = Math.Max(9, .dblCellHeightIO)
            .dblIntegralWearThick = 0
            .dblMudMatThick = 2
            .dblHaunch = 6
            .dblTroughHeight = 4
            .dblTroughLength = 4
            .dblTroughTaperLength = 6
            .dblFloorExtension = 3
            .dblMaxMembThick = 36
        End With
        ' Both option flags go back to True along with the defaults. Nothing on this form reads
        ' them.
        frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsIntWallThickSameAsExt = True
        frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsDefaultWallThicknessUsed = True

        frm_04_EnglishRatingGeometry_LoadValues()

    End Sub '-----------------------------------------------------------------------------------------

    ''' <summary>
    ''' Runs when the configuration list changes, including when
    ''' frm_04_EnglishRatingGeometry_LoadValues sets SelectedIndex to a different value. The layout
    ''' is updated first, then the results form shows only the reinforcement grid that matches the
    ''' cell count.
    ''' </summary>
    Private Sub cbo_BarrelConfig_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_BarrelConfig.SelectedIndexChanged

        UpdateGraphics()

        Select Case cbo_BarrelConfig.SelectedIndex
            Case 0
                frm_21_Results.dgv_SingleReinfData.Visible = True
                frm_21_Results.dgv_TwinReinfData.Visible = False
                frm_21_Results.dgv_TripleReinfData.Visible = False
                frm_01_MainAppForm.TheCulvert.Geometry.iNoOfCells = 1
            Case 1
                frm_21_Results.dgv_SingleReinfData.Visible = False
                frm_21_Results.dgv_TwinReinfData.Visible = True
                frm_21_Results.dgv_TripleReinfData.Visible = False
                frm_01_MainAppForm.TheCulvert.Geometry.iNoOfCells = 2
            Case 2
                frm_21_Results.dgv_SingleReinfData.Visible = False
                frm_21_Results.dgv_TwinReinfData.Visible = False
                frm_21_Results.dgv_TripleReinfData.Visible = True
                frm_01_MainAppForm.TheCulvert.Geometry.iNoOfCells = 3
            ' An index outside 0 to 2, such as -1 when nothing is selected, leaves the grids and
            ' the count untouched in this block.
            Case Else
        End Select

        ' Both reinforcement input forms receive the cell count, which is the index plus one:
        ' index 2 passes 3.
        frm_19_RatingReinfInput.UpdateGraphics(cbo_BarrelConfig.SelectedIndex + 1)
        frm_20_MetricRatingReinfInput.UpdateGraphics(cbo_BarrelConfig.SelectedIndex + 1)

        ' Stored again for every index, so -1 stores 0. frm_04_EnglishRatingGeometry_LoadValues
        ' turns a stored 0 back into one cell.
        frm_01_MainAppForm.TheCulvert.Geometry.iNoOfCells = cbo_BarrelConfig.SelectedIndex + 1

    End Sub '-----------------------------------------------------------------------------------------

    Private Sub btn_Close_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub '-----------------------------------------------------------------------------------------

    ''' <summary>
    ''' Picks the layout routine from the selected index. With no selection (-1), or any index above
    ''' 2, the current layout is kept unchanged.
    ''' </summary>
    Private Sub UpdateGraphics()

        Select Case cbo_BarrelConfig.SelectedIndex
            Case 0
                UpdateSingleGraphics()
            Case 1
                UpdateDoubleGraphics()
            Case 2
                UpdateTripleGraphics()
            Case Else
                Exit Sub
        End Select

    End Sub '-----------------------------------------------------------------------------------------

    ''' <summary>
    ''' Shows the single-cell drawing at 840 by 360 and places every numeric box and the S label
    ''' over it at fixed positions. The three layout routines set the same sizes and share most
    ''' coordinates. Only the picture shown and the positions of the clear span box, interior wall
    ''' box and S label differ between them.
    ''' </summary>
    Private Sub UpdateSingleGraphics()

        pbox_Single.Visible = True
        pbox_Single.Width = 840
        pbox_Single.Height = 360
        ' One Point is reused for every placement. Point is a structure, so each assignment to
        ' Location copies the current X and Y, and later changes to pboxLocation do not move
        ' controls already placed.
        Dim pboxLocation As New Point()
        pboxLocation.X = 1 : pboxLocation.Y = 59
        pbox_Single.Location = pboxLocation

        pbox_Double.Visible = False
        pbox_Triple.Visible = False

        ntxt_ClearSpan.Width = 30 : ntxt_ClearSpan.Height = 20
        pboxLocation.X = 401 : pboxLocation.Y = 203
        ntxt_ClearSpan.Location = pboxLocation
        ntxt_ClearHeight.Width = 30 : ntxt_ClearHeight.Height = 20
        pboxLocation.X = 4 : pboxLocation.Y = 217
        ntxt_ClearHeight.Location = pboxLocation
        ntxt_SlabThick.Width = 30 : ntxt_SlabThick.Height = 20
        pboxLocation.X = 4 : pboxLocation.Y = 92
        ntxt_SlabThick.Location = pboxLocation
        ntxt_FloorThick.Width = 30 : ntxt_FloorThick.Height = 20
        pboxLocation.X = 4 : pboxLocation.Y = 358
        ntxt_FloorThick.Location = pboxLocation
        ntxt_ExtWallThick.Width = 30 : ntxt_ExtWallThick.Height = 20
        pboxLocation.X = 768 : pboxLocation.Y = 203
        ntxt_ExtWallThick.Location = pboxLocation
        ' A single cell has no interior wall, so this box is hidden and parked at the corner. The
        ' two- and three-cell layouts make it visible again.
        ntxt_IntWallThick.Visible = False
        ntxt_IntWallThick.Width = 30 : ntxt_IntWallThick.Height = 20
        pboxLocation.X = 0 : pboxLocation.Y = 0
        ntxt_IntWallThick.Location = pboxLocation
        ntxt_TroughHeight.Width = 30 : ntxt_TroughHeight.Height = 20
        pboxLocation.X = 4 : pboxLocation.Y = 334
        ntxt_TroughHeight.Location = pboxLocation
        ntxt_TroughLength.Width = 30 : ntxt_TroughLength.Height = 20
        pboxLocation.X = 143 : pboxLocation.Y = 245
        ntxt_TroughLength.Location = pboxLocation
        ntxt_TroughTaperLength.Width = 30 : ntxt_TroughTaperLength.Height = 20
        pboxLocation.X = 170 : pboxLocation.Y = 280
        ntxt_TroughTaperLength.Location = pboxLocation
        ntxt_SlabWearingSurfThick.Width = 30 : ntxt_SlabWearingSurfThick.Height = 20
        pboxLocation.X = 790 : pboxLocation.Y = 81
        ntxt_SlabWearingSurfThick.Location = pboxLocation
        ntxt_FloorMudMatThick.Width = 30 : ntxt_FloorMudMatThick.Height = 20
        pboxLocation.X = 800 : pboxLocation.Y = 371
        ntxt_FloorMudMatThick.Location = pboxLocation
        ntxt_FloorExtension.Width = 30 : ntxt_FloorExtension.Height = 20
        pboxLocation.X = 776 : pboxLocation.Y = 280
        ntxt_FloorExtension.Location = pboxLocation
        ntxt_Haunch.Width = 30 : ntxt_Haunch.Height = 20
        pboxLocation.X = 156 : pboxLocation.Y = 157
        ntxt_Haunch.Location = pboxLocation
        ' The S label sits 5 pixels right of and 23 below the clear span box (401,203 gives
        ' 406,226). Every layout keeps this offset.
        lbl_S.Width = 20 : lbl_S.Height = 13
        pboxLocation.X = 406 : pboxLocation.Y = 226
        lbl_S.Location = pboxLocation

    End Sub '-----------------------------------------------------------------------------------------

    ''' <summary>
    ''' Two-cell layout: the clear span box moves right to 555, the S label follows it to 560, and
    ''' the interior wall box appears at 351.
    ''' </summary>
    Private Sub UpdateDoubleGraphics()

        pbox_Single.Visible = False
        pbox_Double.Visible = True
        pbox_Double.Width = 840
        pbox_Double.Height = 360
        Dim pboxLocation As New Point()
        pboxLocation.X = 1 : pboxLocation.Y = 59
        pbox_Double.Location = pboxLocation

        pbox_Triple.Visible = False

        ntxt_ClearSpan.Width = 30 : ntxt_ClearSpan.Height = 20
        pboxLocation.X = 555 : pboxLocation.Y = 203
        ntxt_ClearSpan.Location = pboxLocation
        ntxt_ClearHeight.Width = 30 : ntxt_ClearHeight.Height = 20
        pboxLocation.X = 4 : pboxLocation.Y = 217
        ntxt_ClearHeight.Location = pboxLocation
        ntxt_SlabThick.Width = 30 : ntxt_SlabThick.Height = 20
        pboxLocation.X = 4 : pboxLocation.Y = 92
        ntxt_SlabThick.Location = pboxLocation
        ntxt_FloorThick.Width = 30 : ntxt_FloorThick.Height = 20
        pboxLocation.X = 4 : pboxLocation.Y = 358
        ntxt_FloorThick.Location = pboxLocation
        ntxt_ExtWallThick.Width = 30 : ntxt_ExtWallThick.Height = 20
        pboxLocation.X = 768 : pboxLocation.Y = 203
        ntxt_ExtWallThick.Location = pboxLocation
        ' Made visible again here because the single-cell layout may have hidden it.
        ntxt_IntWallThick.Visible = True
        ntxt_IntWallThick.Width = 30 : ntxt_IntWallThick.Height = 20
        pboxLocation.X = 351 : pboxLocation.Y = 203
        ntxt_IntWallThick.Location = pboxLocation
        ntxt_TroughHeight.Width = 30 : ntxt_TroughHeight.Height = 20
        pboxLocation.X = 4 : pboxLocation.Y = 334
        ntxt_TroughHeight.Location = pboxLocation
        ntxt_TroughLength.Width = 30 : ntxt_TroughLength.Height = 20
        pboxLocation.X = 143 : pboxLocation.Y = 245
        ntxt_TroughLength.Location = pboxLocation
        ntxt_TroughTaperLength.Width = 30 : ntxt_TroughTaperLength.Height = 20
        pboxLocation.X = 170 : pboxLocation.Y = 280
        ntxt_TroughTaperLength.Location = pboxLocation
        ntxt_SlabWearingSurfThick.Width = 30 : ntxt_SlabWearingSurfThick.Height = 20
        pboxLocation.X = 790 : pboxLocation.Y = 81
        ntxt_SlabWearingSurfThick.Location = pboxLocation
        ntxt_FloorMudMatThick.Width = 30 : ntxt_FloorMudMatThick.Height = 20
        pboxLocation.X = 800 : pboxLocation.Y = 371
        ntxt_FloorMudMatThick.Location = pboxLocation
        ntxt_FloorExtension.Width = 30 : ntxt_FloorExtension.Height = 20
        pboxLocation.X = 776 : pboxLocation.Y = 280
        ntxt_FloorExtension.Location = pboxLocation
        ntxt_Haunch.Width = 30 : ntxt_Haunch.Height = 20
        pboxLocation.X = 156 : pboxLocation.Y = 157
        ntxt_Haunch.Location = pboxLocation
        lbl_S.Width = 20 : lbl_S.Height = 13
        pboxLocation.X = 560 : pboxLocation.Y = 226
        lbl_S.Location = pboxLocation

    End Sub '-----------------------------------------------------------------------------------------

    ''' <summary>
    ''' Three-cell layout: the clear span box and S label return to the single-cell positions, and
    ''' the interior wall box is shown at 556.
    ''' </summary>
    Private Sub UpdateTripleGraphics()

        pbox_Single.Visible = False
        pbox_Double.Visible = False
        pbox_Triple.Visible = True
        pbox_Triple.Width = 840
        pbox_Triple.Height = 360
        Dim pboxLocation As New Point()
        pboxLocation.X = 1 : pboxLocation.Y = 59
        pbox_Triple.Location = pboxLocation

        ntxt_ClearSpan.Width = 30 : ntxt_ClearSpan.Height = 20
        pboxLocation.X = 401 : pboxLocation.Y = 203
        ntxt_ClearSpan.Location = pboxLocation
        ntxt_ClearHeight.Width = 30 : ntxt_ClearHeight.Height = 20
        pboxLocation.X = 4 : pboxLocation.Y = 217
        ntxt_ClearHeight.Location = pboxLocation
        ntxt_SlabThick.Width = 30 : ntxt_SlabThick.Height = 20
        pboxLocation.X = 4 : pboxLocation.Y = 92
        ntxt_SlabThick.Location = pboxLocation
        ntxt_FloorThick.Width = 30 : ntxt_FloorThick.Height = 20
        pboxLocation.X = 4 : pboxLocation.Y = 358
        ntxt_FloorThick.Location = pboxLocation
        ntxt_ExtWallThick.Width = 30 : ntxt_ExtWallThick.Height = 20
        pboxLocation.X = 768 : pboxLocation.Y = 203
        ntxt_ExtWallThick.Location = pboxLocation
        ntxt_IntWallThick.Visible = True
        ntxt_IntWallThick.Width = 30 : ntxt_IntWallThick.Height = 20
        pboxLocation.X = 556 : pboxLocation.Y = 203
        ntxt_IntWallThick.Location = pboxLocation
        ntxt_TroughHeight.Width = 30 : ntxt_TroughHeight.Height = 20
        pboxLocation.X = 4 : pboxLocation.Y = 334
        ntxt_TroughHeight.Location = pboxLocation
        ntxt_TroughLength.Width = 30 : ntxt_TroughLength.Height = 20
        pboxLocation.X = 143 : pboxLocation.Y = 245
        ntxt_TroughLength.Location = pboxLocation
        ntxt_TroughTaperLength.Width = 30 : ntxt_TroughTaperLength.Height = 20
        pboxLocation.X = 170 : pboxLocation.Y = 280
        ntxt_TroughTaperLength.Location = pboxLocation
        ntxt_SlabWearingSurfThick.Width = 30 : ntxt_SlabWearingSurfThick.Height = 20
        pboxLocation.X = 790 : pboxLocation.Y = 81
        ntxt_SlabWearingSurfThick.Location = pboxLocation
        ntxt_FloorMudMatThick.Width = 30 : ntxt_FloorMudMatThick.Height = 20
        pboxLocation.X = 800 : pboxLocation.Y = 371
        ntxt_FloorMudMatThick.Location = pboxLocation
        ntxt_FloorExtension.Width = 30 : ntxt_FloorExtension.Height = 20
        pboxLocation.X = 776 : pboxLocation.Y = 280
        ntxt_FloorExtension.Location = pboxLocation
        ntxt_Haunch.Width = 30 : ntxt_Haunch.Height = 20
        pboxLocation.X = 156 : pboxLocation.Y = 157
        ntxt_Haunch.Location = pboxLocation
        lbl_S.Width = 20 : lbl_S.Height = 13
        pboxLocation.X = 406 : pboxLocation.Y = 226
        lbl_S.Location = pboxLocation

    End Sub '-----------------------------------------------------------------------------------------

    ''' <summary>
    ''' Public so the form can be refreshed from the shared geometry. It pushes the cell count and
    ''' every dimension into the controls, turning each Double into text through implicit
    ''' conversion; for example, 8 shows as "8". The only value it writes back is the cell-count
    ''' guard below.
    ''' </summary>
    Public Sub frm_04_EnglishRatingGeometry_LoadValues()

        Dim ratingGeom As cls_Geometry = frm_01_MainAppForm.TheCulvert.Geometry

        ' A count of 0, which the configuration handler stores when nothing is selected, is
        ' treated as one cell so SelectedIndex receives 0 rather than -1. This also writes 1 into
        ' the shared geometry.
        If ratingGeom.iNoOfCells = 0 Then ratingGeom.iNoOfCells = 1

        ' If this index differs from the current one, the configuration handler runs here, before
        ' the boxes are filled. If it is the same, no change event fires.
        cbo_BarrelConfig.SelectedIndex = ratingGeom.iNoOfCells - 1
        ntxt_ClearSpan.Text = ratingGeom.dblCellSpanIO
        ntxt_ClearHeight.Text = ratingGeom.dblCellHeightIO
        ntxt_SlabThick.Text = ratingGeom.dblMinSlabThick
        ntxt_FloorThick.Text = ratingGeom.dblMinFloorThick
        ntxt_ExtWallThick.Text = ratingGeom.dblMinExtWallThick
        ntxt_IntWallThick.Text = ratingGeom.dblMinIntWallThick
        ntxt_SlabWearingSurfThick.Text = ratingGeom.dblIntegralWearThick
        ntxt_FloorMudMatThick.Text = ratingGeom.dblMudMatThick
        ntxt_Haunch.Text = ratingGeom.dblHaunch
        ntxt_TroughHeight.Text = ratingGeom.dblTroughHeight
        ntxt_TroughLength.Text = ratingGeom.dblTroughLength
        ntxt_TroughTaperLength.Text = ratingGeom.dblTroughTaperLength
        ntxt_FloorExtension.Text = ratingGeom.dblFloorExtension

        ' Clears only the local variable; the geometry object stays with TheCulvert.
        ratingGeom = Nothing

        ' Called directly because setting SelectedIndex to the index it already holds raises no
        ' change event. Without this call the layout would stay as it was.
        UpdateGraphics()

    End Sub '-----------------------------------------------------------------------------------------

    ''' <summary>
    ''' Each LostFocus handler copies its box's text straight into the matching geometry field, so
    ''' the model updates one field at a time as the user moves between boxes. The conversion to
    ''' Double follows the current culture. Text that cannot be converted, including an empty box,
    ''' throws an exception instead of being stored.
    ''' </summary>
    Private Sub ntxt_ClearSpan_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntxt_ClearSpan.LostFocus
        frm_01_MainAppForm.TheCulvert.Geometry.dblCellSpanIO = ntxt_ClearSpan.Text
    End Sub '-----------------------------------------------------------------------------------------

    ''' <summary>
    ''' Restore defaults reads clear height for its wall minimums, so the value must be committed
    ''' here first for those defaults to use it.
    ''' </summary>
    Private Sub ntxt_ClearHeight_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntxt_ClearHeight.LostFocus
        frm_01_MainAppForm.TheCulvert.Geometry.dblCellHeightIO = CDbl(ntxt_ClearHeight.Text)
    End Sub '-----------------------------------------------------------------------------------------

    Private Sub ntxt_SlabThick_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntxt_SlabThick.LostFocus
        frm_01_MainAppForm.TheCulvert.Geometry.dblMinSlabThick = CDbl(ntxt_SlabThick.Text)
    End Sub '-----------------------------------------------------------------------------------------

    Private Sub ntxt_FloorThick_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntxt_FloorThick.LostFocus
        frm_01_MainAppForm.TheCulvert.Geometry.dblMinFloorThick = ntxt_FloorThick.Text
    End Sub '-----------------------------------------------------------------------------------------

    ''' <summary>
    ''' Changing the exterior wall does not update the interior wall, whatever
    ''' bIsIntWallThickSameAsExt holds.
    ''' </summary>
    Private Sub ntxt_ExtWallThick_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntxt_ExtWallThick.LostFocus
        frm_01_MainAppForm.TheCulvert.Geometry.dblMinExtWallThick = CDbl(ntxt_ExtWallThick.Text)
    End Sub '-----------------------------------------------------------------------------------------

    ''' <summary>
    ''' Shown only in the two- and three-cell layouts, but the single-cell layout keeps the stored
    ''' value rather than clearing it.
    ''' </summary>
    Private Sub ntxt_IntWallThick_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntxt_IntWallThick.LostFocus
        frm_01_MainAppForm.TheCulvert.Geometry.dblMinIntWallThick = CDbl(ntxt_IntWallThick.Text)
    End Sub '-----------------------------------------------------------------------------------------

    ''' <summary>
    ''' Restore defaults sets this wearing surface to 0, so a value typed here overrides that
    ''' default only once focus leaves the box.
    ''' </summary>
    Private Sub ntxt_SlabWearingSurfThick_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntxt_SlabWearingSurfThick.LostFocus
        frm_01_MainAppForm.TheCulvert.Geometry.dblIntegralWearThick = CDbl(ntxt_SlabWearingSurfThick.Text)
    End Sub '-----------------------------------------------------------------------------------------

    Private Sub ntxt_FloorMudMatThick_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntxt_FloorMudMatThick.LostFocus
        frm_01_MainAppForm.TheCulvert.Geometry.dblMudMatThick = CDbl(ntxt_FloorMudMatThick.Text)
    End Sub '-----------------------------------------------------------------------------------------

    Private Sub ntxt_Haunch_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntxt_Haunch.LostFocus
        frm_01_MainAppForm.TheCulvert.Geometry.dblHaunch = CDbl(ntxt_Haunch.Text)
    End Sub '-----------------------------------------------------------------------------------------

    ''' <summary>
    ''' Trough height, trough length and taper length are stored separately. None of these handlers
    ''' checks them against each other or against floor thickness.
    ''' </summary>
    Private Sub ntxt_TroughHeight_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntxt_TroughHeight.LostFocus
        frm_01_MainAppForm.TheCulvert.Geometry.dblTroughHeight = CDbl(ntxt_TroughHeight.Text)
    End Sub '-----------------------------------------------------------------------------------------

    Private Sub ntxt_TroughLength_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntxt_TroughLength.LostFocus
        frm_01_MainAppForm.TheCulvert.Geometry.dblTroughLength = CDbl(ntxt_TroughLength.Text)
    End Sub '-----------------------------------------------------------------------------------------

    Private Sub ntxt_TroughTaperLength_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntxt_TroughTaperLength.LostFocus
        frm_01_MainAppForm.TheCulvert.Geometry.dblTroughTaperLength = CDbl(ntxt_TroughTaperLength.Text)
    End Sub '-----------------------------------------------------------------------------------------

    ''' <summary>
    ''' Like every handler here, this one does not refresh the drawing or other boxes. Only
    ''' frm_04_EnglishRatingGeometry_LoadValues redraws the form from the geometry.
    ''' </summary>
    Private Sub ntxt_FloorExtension_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntxt_FloorExtension.LostFocus
        frm_01_MainAppForm.TheCulvert.Geometry.dblFloorExtension = CDbl(ntxt_FloorExtension.Text)
    End Sub '-----------------------------------------------------------------------------------------

End Class
