''' <summary>
''' Edits a culvert's geometry in millimetres on a form, while the shared geometry object on the
''' main form's culvert holds spans and heights in feet and thicknesses and dimensions in inches. On
''' load, each input box caches its back colour, then LoadValues converts the stored values to
''' millimetres, picks the barrel configuration and lays out the drawing. Changing the barrel
''' configuration swaps the culvert picture and moves the boxes over it, and it also updates the
''' results grids and reinforcement input forms. Each box writes its value back, converted to
''' imperial units, when it loses focus. Closing is refused while any top-level numeric box reports
''' a data error.
''' </summary>
Public Class frm_05_MetricRatingGeometry

#Region " Private Event Arguments "

    ''' <summary>
    ''' Only direct children in Me.Controls are visited, so a numeric box placed inside a panel or
    ''' group box is not checked here.
    ''' </summary>
    Private Sub frm_05_MetricRatingGeometry_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        For Each TheControl In Me.Controls

            ' The type is matched by its name string, so a type with another name, including one
            ' derived from NumericTextBox, is skipped.
            If TheControl.GetType.Name = "NumericTextBox" Then

                With CType(TheControl, NumericTextBox)

                    If .DataErrExists = True Then

                        MsgBox("Data entry error is present.", MsgBoxStyle.OkOnly, "Data Entry Error")
                        ' Cancelling keeps the form open so the user can correct the flagged box.
                        e.Cancel = True

                        ' Leaving at the first error shows one message, however many boxes are in
                        ' error.
                        Exit Sub

                    End If
                End With

            End If

        Next

    End Sub

#End Region

#Region " Page Load "

    ''' <summary>
    ''' The back colours must be cached before LoadValues runs, because loading selects the barrel
    ''' configuration and lays out the boxes.
    ''' </summary>
    Private Sub frm_05_MetricRatingGeometry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Cache setting of controls before disabling them:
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

        ' Load textboxes from globals
        frm_05_MetricRatingGeometry_LoadValues()

    End Sub

#End Region

#Region " Page Unload "

#End Region

#Region " Control Click Events "

    ''' <summary>
    ''' Writes default slab, floor, wall and detail sizes in inches to the geometry and leaves the
    ''' clear span and clear height as they are, then refreshes the boxes. Each constant is rounded
    ''' to two decimals, the same precision the LostFocus handlers store. For example,
    ''' 7.874015748031496 becomes 7.87, and LoadValues then shows Round(7.87 × 25.4) =
    ''' Round(199.898) = 200 mm.
    ''' </summary>
    Private Sub btn_RestoreDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_RestoreDefaults.Click

        Dim MyGeometry As cls_Geometry

        MyGeometry = frm_01_MainAppForm.TheCulvert.Geometry

        'Restore default values for Culvert Geometry, changes in metric required to v2.1.1  : 
        With MyGeometry
            .dblMinSlabThick = Math.Round(7.874015748031496, 2)
            .dblMinFloorThick = Math.Round(9.84251968503937, 2)
            .dblMinExtWallThick = Math.Round(8.858267716535433, 2)
            .dblMinIntWallThick = Math.Round(8.858267716535433, 2)
            ' A zero wearing-surface thickness is displayed as 0 mm.
            .dblIntegralWearThick = 0
            .dblMudMatThick = Math.Round(1.968503937007874, 2)
            .dblHaunch = Math.Round(5.905511811023622, 2)
            .dblTroughHeight = Math.Round(3.937007874015748, 2)
            .dblTroughLength = Math.Round(3.937007874015748, 2)
            .dblTroughTaperLength = Math.Round(5.905511811023622, 2)
            ' 2.952755905511811 rounds to 2.95 in, which reloads as Round(74.93) = 75 mm.
            .dblFloorExtension = Math.Round(2.952755905511811, 2)
        End With

        'Load (ReLoad) data:
        frm_05_MetricRatingGeometry_LoadValues()

    End Sub

    ''' <summary>
    ''' This also fires when LoadValues sets SelectedIndex, but only if the index actually changes.
    ''' Indexes 0, 1 and 2 map to 1, 2 and 3 cells.
    ''' </summary>
    Private Sub cbo_BarrelConfig_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_BarrelConfig.SelectedIndexChanged

        ' The layout is refreshed before the results grids are switched, so this form's picture
        ' matches the new selection.
        UpdateGraphics()

        'Show and enable the appropriat dgv:
        Select Case cbo_BarrelConfig.SelectedIndex
            Case 0
                ' Exactly one reinforcement grid on the results form is left visible for each
                ' configuration.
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
        End Select

        ' Update graphic on the Rating and Reinforcement Inputs form
        frm_19_RatingReinfInput.UpdateGraphics(cbo_BarrelConfig.SelectedIndex + 1)
        ' Both reinforcement input forms take the 1-based cell count, not the combo index.
        frm_20_MetricRatingReinfInput.UpdateGraphics(cbo_BarrelConfig.SelectedIndex + 1)
        frm_01_MainAppForm.TheCulvert.Geometry.iNoOfCells = cbo_BarrelConfig.SelectedIndex + 1

    End Sub

    Private Sub btn_Close_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        ' Closing goes through the FormClosing handler, which may cancel it.
        Me.Close()
    End Sub

#End Region

#Region " Update Graphics "

    ''' <summary>
    ''' Dispatches on the combo index. An index outside 0 to 2, such as -1 when nothing is selected,
    ''' leaves the current layout unchanged.
    ''' </summary>
    Private Sub UpdateGraphics()

        ' Control graphics

        Select Case cbo_BarrelConfig.SelectedIndex
            Case 0 'Single Barrel
                UpdateSingleGraphics()
            Case 1 'Double Barrel
                UpdateDoubleGraphics()
            Case 2 'Triple Barrel
                UpdateTripleGraphics()
        End Select

    End Sub

    ''' <summary>
    ''' All three pictures are 840 by 360 and sit at (1, 59), so the box coordinates below are
    ''' positions over the drawing.
    ''' </summary>
    Private Sub UpdateSingleGraphics()

        With pbox_Single
            .Visible = True
            .Width = 840
            .Height = 360
            .Location = New Point(1, 59)
        End With
        With pbox_Double
            .Visible = False
        End With
        With pbox_Triple
            .Visible = False
        End With

        With ntxt_ClearSpan
            .Width = 30
            .Height = 20
            .Location = New Point(401, 203)
        End With

        With ntxt_ClearHeight
            .Width = 30
            .Height = 20
            .Location = New Point(4, 217)
        End With

        With ntxt_SlabThick
            .Width = 30
            .Height = 20
            .Location = New Point(4, 92)
        End With

        With ntxt_FloorThick
            .Width = 30
            .Height = 20
            .Location = New Point(4, 358)
        End With

        With ntxt_ExtWallThick
            .Width = 30
            .Height = 20
            .Location = New Point(768, 203)
        End With

        With ntxt_IntWallThick
            ' A single barrel has no interior wall, so that box is hidden and moved to the corner.
            ' The double and triple layouts must make it visible again.
            .Visible = False
            .Width = 30
            .Height = 20
            .Location = New Point(0, 0)
        End With

        With ntxt_TroughHeight
            .Width = 30
            .Height = 20
            .Location = New Point(4, 334)
        End With

        With ntxt_TroughLength
            .Width = 30
            .Height = 20
            .Location = New Point(143, 245)
        End With

        With ntxt_TroughTaperLength
            .Width = 30
            .Height = 20
            .Location = New Point(170, 280)
        End With

        With ntxt_SlabWearingSurfThick
            .Width = 30
            .Height = 20
            .Location = New Point(790, 81)
        End With
        With ntxt_FloorMudMatThick
            .Width = 30
            .Height = 20
            .Location = New Point(800, 371)
        End With
        With ntxt_FloorExtension
            .Width = 30
            .Height = 20
            .Location = New Point(776, 280)
        End With

        With ntxt_Haunch
            .Width = 30
            .Height = 20
            .Location = New Point(156, 157)
        End With
        ' The label sits just under the span box: 5 px to its right and 23 px below it, which
        ' clears the box's 20 px height by 3 px.
        With lbl_S
            .Width = 20
            .Height = 13
            .Location = New Point(406, 226)
        End With

    End Sub

    ''' <summary>
    ''' Differs from the single layout only in the span box, which moves to x 555, and the interior
    ''' wall box, which is shown at x 351. The span label follows the span box to x 560.
    ''' </summary>
    Private Sub UpdateDoubleGraphics()

        With pbox_Single
            .Visible = False
        End With
        With pbox_Double
            .Visible = True
            .Width = 840
            .Height = 360
            .Location = New Point(1, 59)
        End With
        With pbox_Triple
            .Visible = False
        End With

        With ntxt_ClearSpan
            .Width = 30
            .Height = 20
            .Location = New Point(555, 203)
        End With
        With ntxt_ClearHeight
            .Width = 30
            .Height = 20
            .Location = New Point(4, 217)
        End With

        With ntxt_SlabThick
            .Width = 30
            .Height = 20
            .Location = New Point(4, 92)
        End With

        With ntxt_FloorThick
            .Width = 30
            .Height = 20
            .Location = New Point(4, 358)
        End With

        With ntxt_ExtWallThick
            .Width = 30
            .Height = 20
            .Location = New Point(768, 203)
        End With

        With ntxt_IntWallThick
            ' Visibility must be set here because the single layout may have hidden this box.
            .Visible = True
            .Width = 30
            .Height = 20
            .Location = New Point(351, 203)
        End With

        With ntxt_TroughHeight
            .Width = 30
            .Height = 20
            .Location = New Point(4, 334)
        End With

        With ntxt_TroughLength
            .Width = 30
            .Height = 20
            .Location = New Point(143, 245)
        End With

        With ntxt_TroughTaperLength
            .Width = 30
            .Height = 20
            .Location = New Point(170, 280)
        End With

        With ntxt_SlabWearingSurfThick
            .Width = 30
            .Height = 20
            .Location = New Point(790, 81)
        End With
        With ntxt_FloorMudMatThick
            .Width = 30
            .Height = 20
            .Location = New Point(800, 371)
        End With
        With ntxt_FloorExtension
            .Width = 30
            .Height = 20
            .Location = New Point(776, 280)
        End With

        With ntxt_Haunch
            .Width = 30
            .Height = 20
            .Location = New Point(156, 157)
        End With
        With lbl_S
            .Width = 20
            .Height = 13
            .Location = New Point(560, 226)
        End With

    End Sub

    ''' <summary>
    ''' Matches the single layout except that the interior wall box is shown at x 556. The span box
    ''' and its label go back to x 401 and x 406.
    ''' </summary>
    Private Sub UpdateTripleGraphics()

        With pbox_Single
            .Visible = False
        End With
        With pbox_Double
            .Visible = False
        End With
        With pbox_Triple
            .Visible = True
            .Width = 840
            .Height = 360
            .Location = New Point(1, 59)
        End With

        With ntxt_ClearSpan
            .Width = 30
            .Height = 20
            .Location = New Point(401, 203)
        End With

        With ntxt_ClearHeight
            .Width = 30
            .Height = 20
            .Location = New Point(4, 217)
        End With

        With ntxt_SlabThick
            .Width = 30
            .Height = 20
            .Location = New Point(4, 92)
        End With

        With ntxt_FloorThick
            .Width = 30
            .Height = 20
            .Location = New Point(4, 358)
        End With

        With ntxt_ExtWallThick
            .Width = 30
            .Height = 20
            .Location = New Point(768, 203)
        End With

        With ntxt_IntWallThick
            .Visible = True
            .Width = 30
            .Height = 20
            .Location = New Point(556, 203)
        End With

        With ntxt_TroughHeight
            .Width = 30
            .Height = 20
            .Location = New Point(4, 334)
        End With

        With ntxt_TroughLength
            .Width = 30
            .Height = 20
            .Location = New Point(143, 245)
        End With

        With ntxt_TroughTaperLength
            .Width = 30
            .Height = 20
            .Location = New Point(170, 280)
        End With

        With ntxt_SlabWearingSurfThick
            .Width = 30
            .Height = 20
            .Location = New Point(790, 81)
        End With
        With ntxt_FloorMudMatThick
            .Width = 30
            .Height = 20
            .Location = New Point(800, 371)
        End With
        With ntxt_FloorExtension
            .Width = 30
            .Height = 20
            .Location = New Point(776, 280)
        End With

        With ntxt_Haunch
            .Width = 30
            .Height = 20
            .Location = New Point(156, 157)
        End With
        With lbl_S
            .Width = 20
            .Height = 13
            .Location = New Point(406, 226)
        End With

    End Sub

#End Region

#Region " Textbox Loading And Lost Focus Events "

    ''' <summary>
    ''' Public so that other code can refresh the boxes after changing the geometry. It is also
    ''' called on load and after defaults are restored.
    ''' </summary>
    Public Sub frm_05_MetricRatingGeometry_LoadValues()

        Dim MyGeometry As cls_Geometry

        MyGeometry = frm_01_MainAppForm.TheCulvert.Geometry

        ' Default to single barrel
        If MyGeometry.iNoOfCells = 0 Then MyGeometry.iNoOfCells = 1

        ' Control graphics
        cbo_BarrelConfig.SelectedIndex = MyGeometry.iNoOfCells - 1

        With MyGeometry

            ' Culvert geometry
            ntxt_ClearSpan.Text = CStr(System.Math.Round(.dblCellSpanIO * 12 * 25.4))
            ntxt_ClearHeight.Text = CStr(System.Math.Round(.dblCellHeightIO * 12 * 25.4))

            ' Slab and Floor geometry
            ntxt_SlabThick.Text = CStr(System.Math.Round(.dblMinSlabThick * 25.4))
            ntxt_FloorThick.Text = CStr(System.Math.Round(.dblMinFloorThick * 25.4))
            ntxt_ExtWallThick.Text = CStr(System.Math.Round(.dblMinExtWallThick * 25.4))
            ntxt_IntWallThick.Text = CStr(System.Math.Round(.dblMinIntWallThick * 25.4))

            ntxt_SlabWearingSurfThick.Text = CStr(System.Math.Round(.dblIntegralWearThick * 25.4))
            ntxt_FloorMudMatThick.Text = CStr(System.Math.Round(.dblMudMatThick * 25.4))

            'Dimensions:
            ntxt_Haunch.Text = CStr(System.Math.Round(.dblHaunch * 25.4))
            ntxt_TroughHeight.Text = CStr(System.Math.Round(.dblTroughHeight * 25.4))
            ntxt_TroughLength.Text = CStr(System.Math.Round(.dblTroughLength * 25.4))
            ntxt_TroughTaperLength.Text = CStr(System.Math.Round(.dblTroughTaperLength * 25.4))
            ntxt_FloorExtension.Text = CStr(System.Math.Round(.dblFloorExtension * 25.4))

        End With

        'Update Graphics - to locate lables correctly:
        UpdateGraphics()
    End Sub

    'Culvert data:
    Private Sub ntxt_ClearSpan_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxt_ClearSpan.LostFocus
        ' Converts millimetres to feet and keeps three decimals. For example, 1000 mm gives 1000 /
        ' 25.4 / 12 = 3.28084, stored as 3.281, which reloads as Round(1000.05) = 1000. A step of
        ' 0.001 ft is 0.3048 mm, so any whole-millimetre entry reloads unchanged. Empty or
        ' non-numeric text makes CDbl throw, and nothing here catches it.
        frm_01_MainAppForm.TheCulvert.Geometry.dblCellSpanIO = Math.Round(CDbl(ntxt_ClearSpan.Text) / 25.4 / 12, 3)
    End Sub
    Private Sub ntxt_ClearHeight_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxt_ClearHeight.LostFocus
        ' Uses the same feet conversion and three-decimal rounding as the clear span.
        frm_01_MainAppForm.TheCulvert.Geometry.dblCellHeightIO = Math.Round(CDbl(ntxt_ClearHeight.Text) / 25.4 / 12, 3)
    End Sub

    'Slab and Floor data:
    Private Sub ntxt_SlabThick_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxt_SlabThick.LostFocus
        ' Thickness handlers store inches to two decimals. A step of 0.01 in is 0.254 mm, which is
        ' less than half a millimetre, so a whole-millimetre entry survives a reload. For example,
        ' 200 mm gives 7.874, stored as 7.87, which shows as 200 again.
        frm_01_MainAppForm.TheCulvert.Geometry.dblMinSlabThick = Math.Round(CDbl(ntxt_SlabThick.Text) / 25.4, 2)
    End Sub
    Private Sub ntxt_FloorThick_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxt_FloorThick.LostFocus
        frm_01_MainAppForm.TheCulvert.Geometry.dblMinFloorThick = Math.Round(CDbl(ntxt_FloorThick.Text) / 25.4, 2)
    End Sub
    Private Sub ntxt_ExtWallThick_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxt_ExtWallThick.LostFocus
        frm_01_MainAppForm.TheCulvert.Geometry.dblMinExtWallThick = Math.Round(CDbl(ntxt_ExtWallThick.Text) / 25.4, 2)
    End Sub
    Private Sub ntxt_IntWallThick_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxt_IntWallThick.LostFocus
        frm_01_MainAppForm.TheCulvert.Geometry.dblMinIntWallThick = Math.Round(CDbl(ntxt_IntWallThick.Text) / 25.4, 2)
    End Sub

    Private Sub ntxt_SlabWearingSurfThick_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxt_SlabWearingSurfThick.LostFocus
        ' The wearing surface and mud mat follow the same inch conversion, so an entry of 0 stores
        ' 0.
        frm_01_MainAppForm.TheCulvert.Geometry.dblIntegralWearThick = Math.Round(CDbl(ntxt_SlabWearingSurfThick.Text) / 25.4, 2)
    End Sub
    Private Sub ntxt_FloorMudMatThick_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxt_FloorMudMatThick.LostFocus
        frm_01_MainAppForm.TheCulvert.Geometry.dblMudMatThick = Math.Round(CDbl(ntxt_FloorMudMatThick.Text) / 25.4, 2)
    End Sub

    'Dimensions:
    Private Sub ntxt_Haunch_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxt_Haunch.LostFocus
        ' Haunch, trough and floor extension sizes are also stored as inches to two decimals. For
        ' example, 150 mm gives 5.906, stored as 5.91, which reloads as Round(150.114) = 150.
        frm_01_MainAppForm.TheCulvert.Geometry.dblHaunch = Math.Round(CDbl(ntxt_Haunch.Text) / 25.4, 2)
    End Sub
    Private Sub ntxt_TroughHeight_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxt_TroughHeight.LostFocus
        frm_01_MainAppForm.TheCulvert.Geometry.dblTroughHeight = Math.Round(CDbl(ntxt_TroughHeight.Text) / 25.4, 2)
    End Sub
    Private Sub ntxt_TroughLength_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxt_TroughLength.LostFocus
        frm_01_MainAppForm.TheCulvert.Geometry.dblTroughLength = Math.Round(CDbl(ntxt_TroughLength.Text) / 25.4, 2)
    End Sub
    Private Sub ntxt_TroughTaperLength_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxt_TroughTaperLength.LostFocus
        frm_01_MainAppForm.TheCulvert.Geometry.dblTroughTaperLength = Math.Round(CDbl(ntxt_TroughTaperLength.Text) / 25.4, 2)
    End Sub
    Private Sub ntxt_FloorExtension_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxt_FloorExtension.LostFocus
        ' As with every handler here, the value is written only on LostFocus, so the box must lose
        ' focus before its value reaches the geometry.
        frm_01_MainAppForm.TheCulvert.Geometry.dblFloorExtension = Math.Round(CDbl(ntxt_FloorExtension.Text) / 25.4, 2)
    End Sub

#End Region

End Class
