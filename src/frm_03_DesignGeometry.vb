Public Class frm_03_DesignGeometry
    ''' <summary>
    ''' Blocks closing while any NumericTextBox reports a data entry error. Matching goes by the
    ''' short type name, so only controls whose class is named exactly NumericTextBox are checked.
    ''' All of them sit directly on the form, which is why walking Me.Controls without recursion
    ''' reaches them. Boxes hidden for the current layout, such as the interior wall box on a single
    ''' cell, are checked too.
    ''' </summary>
    Private Sub frm_03_DesignGeometry_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Inspect Data Entry Error Boolean for all NumericTextBox Objects
        For Each obj In Me.Controls
            'Tests controls for type 'NumericTextBox'
            If obj.GetType().Name = "NumericTextBox" Then
                'Tests the 'DataErrExists' Flag for each NumericTextBox
                If DirectCast(obj, NumericTextBox).DataErrExists Then
                    ' Only one message is shown per close attempt, however many boxes are in
                    ' error.
                    MsgBox("Data entry error is present.", , "Data Entry Error")
                    ' Cancelling keeps the dialog open. The model may already hold the bad value,
                    ' since each LostFocus handler writes it without looking at the error flag.
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' The designer leaves OriginalBackColor as Color.Empty. These copies record each box's real
    ''' starting colour before LoadValues puts any value in.
    ''' </summary>
    Private Sub frm_03_DesignGeometry_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Allows a stable base for copying to olds then setting newold based on new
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

        ntxt_MaxMembThick.OriginalBackColor = ntxt_MaxMembThick.BackColor

        ' sets checkbox flags ... then loads values
        frm_03_DesignGeometry_LoadValues()
    End Sub

    ''' <summary>
    ''' Cell count, span and height are left as they are; only thicknesses, trough, haunch and
    ''' lengths are reset.
    ''' </summary>
    Private Sub btn_RestoreDefaults_Click(sender As Object, e As System.EventArgs) Handles btn_RestoreDefaults.Click
        'Purpose: Resets Culvert Model to default values
        '
        ' Inputs: N/A
        ' Outputs: N/A

        'Restores values to default then updates the form
        With frm_01_MainAppForm.TheCulvert.Geometry
            .dblBarrelLengthIO = 38
            .dblMinSlabThick = 8
            .dblMinFloorThick = 10
            ' The default follows the current clear height without flooring. For example, a height
            ' of 14 gives 14, and a height of 6 gives 9.
            .dblMinExtWallThick = Math.Max(9, .dblCellHeightIO)
            .dblMinIntWallThick = Math.Max(9, .dblCellHeightIO)
            .dblIntegralWearThick = 0.0
            .dblMudMatThick = 2.0
            .dblHaunch = 6.0
            .dblTroughHeight = 4
            .dblTroughLength = 4
            .dblTroughTaperLength = 6
            .dblFloorExtension = 3
            .dblMaxMembThick = 36
        End With

        'Sets the Default thickness flag
        frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsIntWallThickSameAsExt = True
        'Sets the Default wall thickness flag
        frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsDefaultWallThicknessUsed = True

        ' Reloading fires the same chain of change handlers as on load, so the text boxes and
        ' model end up consistent.
        frm_03_DesignGeometry_LoadValues()
    End Sub


    ''' <summary>
    ''' Index 0, 1 and 2 mean one, two and three cells. If SelectedIndex is -1, no case matches,
    ''' UpdateGraphics does nothing and iNoOfCells becomes 0, which LoadValues later treats as 1.
    ''' </summary>
    Private Sub cbo_BarrelConfig_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cbo_BarrelConfig.SelectedIndexChanged
        'Purpose: Sets the number of Cells within geometry
        '
        ' Inputs: N/A
        ' Outputs: N/A

        'Updates graphic elements and enables/disables barrel length input
        UpdateGraphics()


        Select Case cbo_BarrelConfig.SelectedIndex
            Case 0
                ' A single cell has no interior walls, so the same-thickness option is always
                ' disabled here.
                chk_bIsExtWallThickSameAsIntWall.Enabled = False                                  ' 06-17-16
                'Sets reinforcement form to single reinforcing
                frm_21_Results.dgv_SingleReinfData.Visible = True
                frm_21_Results.dgv_TwinReinfData.Visible = False
                frm_21_Results.dgv_TripleReinfData.Visible = False

                'Sets number of cells
                frm_01_MainAppForm.TheCulvert.Geometry.iNoOfCells = 1

            Case 1

                ' Default wall thickness forces the same-thickness option on, so it stays disabled
                ' while default mode is checked.
                If chk_UseDefaultWallThickness.Checked = True Then      '06-17-16
                    chk_bIsExtWallThickSameAsIntWall.Enabled = False
                Else
                    chk_bIsExtWallThickSameAsIntWall.Enabled = True
                End If                                                    ' 06-17-16

                'Sets reinforcement form to twin reinforcing
                frm_21_Results.dgv_SingleReinfData.Visible = False
                frm_21_Results.dgv_TwinReinfData.Visible = True
                frm_21_Results.dgv_TripleReinfData.Visible = False

                'Sets number of cells        
                frm_01_MainAppForm.TheCulvert.Geometry.iNoOfCells = 2

            Case 2

                If chk_UseDefaultWallThickness.Checked = True Then       ' 06-17-16
                    chk_bIsExtWallThickSameAsIntWall.Enabled = False
                Else
                    chk_bIsExtWallThickSameAsIntWall.Enabled = True
                End If                                                     ' 06-17-16

                'Sets reinforcement form to triple reinforcing
                frm_21_Results.dgv_SingleReinfData.Visible = False
                frm_21_Results.dgv_TwinReinfData.Visible = False
                frm_21_Results.dgv_TripleReinfData.Visible = True

                'Sets number of cells
                frm_01_MainAppForm.TheCulvert.Geometry.iNoOfCells = 3

        End Select

        'Updates the Rating Forms Graphics
        frm_19_RatingReinfInput.UpdateGraphics(cbo_BarrelConfig.SelectedIndex + 1)
        ' The rating forms take the cell count (1 to 3), not the combo index.
        frm_20_MetricRatingReinfInput.UpdateGraphics(cbo_BarrelConfig.SelectedIndex + 1)

        'Sets number of cells - set once again to catch event where updating formats scroll bar
        frm_01_MainAppForm.TheCulvert.Geometry.iNoOfCells = cbo_BarrelConfig.SelectedIndex + 1

    End Sub

    Private Sub btn_Close_Click_1(sender As Object, e As System.EventArgs) Handles btn_Close.Click
        'Purpose: Closes the form
        '
        ' Inputs: N/A
        ' Outputs: N/A

        Me.Close()
    End Sub

    ''' <summary>
    ''' Each layout shows one diagram and moves the entry boxes to sit over that diagram's dimension
    ''' lines. Changing a picture means re-tuning these coordinates.
    ''' </summary>
    Private Sub UpdateGraphics()
        'Purpose: Changes the selected graphic and enable/disable disabled textboxes
        '
        ' Inputs: N/A
        ' Outputs: N/A

        Select Case cbo_BarrelConfig.SelectedIndex
            Case 0
                UpdateSingleGraphics()
            Case 1
                UpdateDoubleGraphics()
            Case 2
                UpdateTripleGraphics()
        End Select
    End Sub
    Private Sub UpdateSingleGraphics()
        'Purpose: Updates the locations of the entry fields and edits the picture box to single culvert
        '
        ' Inputs: N/A
        ' Outputs: N/A

        'Declares variable
        Dim MyLittlePoint As Point

        'Sets visibility
        pbox_Single.Visible = True
        ' The designer gives this picture a thumbnail size. Every layout resizes its own picture
        ' to 840 x 360 at (1, 59) and hides the other two.
        pbox_Single.Width = 840
        pbox_Single.Height = 360
        MyLittlePoint.X = 1
        MyLittlePoint.Y = 59
        pbox_Single.Location = MyLittlePoint
        pbox_Double.Visible = False
        pbox_Triple.Visible = False

        'Sets x and y locations
        ntxt_ClearSpan.Width = 30
        ntxt_ClearSpan.Height = 20
        MyLittlePoint.X = 401
        MyLittlePoint.Y = 203
        ntxt_ClearSpan.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_ClearHeight.Width = 30
        ntxt_ClearHeight.Height = 20
        MyLittlePoint.X = 4
        MyLittlePoint.Y = 217
        ntxt_ClearHeight.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_SlabThick.Width = 30
        ntxt_SlabThick.Height = 20
        MyLittlePoint.X = 4
        MyLittlePoint.Y = 92
        ntxt_SlabThick.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_FloorThick.Width = 30
        ntxt_FloorThick.Height = 20
        MyLittlePoint.X = 4
        MyLittlePoint.Y = 358
        ntxt_FloorThick.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_ExtWallThick.Width = 30
        ntxt_ExtWallThick.Height = 20
        MyLittlePoint.X = 768
        MyLittlePoint.Y = 203
        ntxt_ExtWallThick.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_IntWallThick.Visible = False
        ntxt_IntWallThick.Width = 30
        ntxt_IntWallThick.Height = 20
        MyLittlePoint.X = 0
        MyLittlePoint.Y = 0
        ntxt_IntWallThick.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_TroughHeight.Width = 30
        ntxt_TroughHeight.Height = 20
        MyLittlePoint.X = 4
        MyLittlePoint.Y = 334
        ntxt_TroughHeight.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_TroughLength.Width = 30
        ntxt_TroughLength.Height = 20
        MyLittlePoint.X = 143
        MyLittlePoint.Y = 245
        ntxt_TroughLength.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_TroughTaperLength.Width = 30
        ntxt_TroughTaperLength.Height = 20
        MyLittlePoint.X = 170
        MyLittlePoint.Y = 280
        ntxt_TroughTaperLength.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_SlabWearingSurfThick.Width = 30
        ntxt_SlabWearingSurfThick.Height = 20
        MyLittlePoint.X = 790
        MyLittlePoint.Y = 81
        Me.ntxt_SlabWearingSurfThick.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_FloorMudMatThick.Width = 30
        ntxt_FloorMudMatThick.Height = 20
        MyLittlePoint.X = 800
        MyLittlePoint.Y = 371
        ntxt_FloorMudMatThick.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_FloorExtension.Width = 30
        ntxt_FloorExtension.Height = 20
        MyLittlePoint.X = 776
        MyLittlePoint.Y = 280
        ntxt_FloorExtension.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_Haunch.Width = 30
        ntxt_Haunch.Height = 20
        MyLittlePoint.X = 156
        MyLittlePoint.Y = 157
        ntxt_Haunch.Location = MyLittlePoint

        'Sets x and y locations
        lbl_S.Width = 20
        lbl_S.Height = 13
        MyLittlePoint.X = 406
        MyLittlePoint.Y = 226
        lbl_S.Location = MyLittlePoint

    End Sub

    Private Sub UpdateDoubleGraphics()
        'Purpose: Updates the locations of the entry fields and edits the picture box to double culvert
        '
        ' Inputs: N/A
        ' Outputs: N/A

        'Declares variable
        Dim MyLittlePoint As Point

        'Sets visibility
        pbox_Single.Visible = False
        pbox_Double.Visible = True
        pbox_Double.Width = 840
        pbox_Double.Height = 360
        MyLittlePoint.X = 1
        MyLittlePoint.Y = 59
        pbox_Double.Location = MyLittlePoint
        pbox_Triple.Visible = False

        'Sets x and y locations
        ntxt_ClearSpan.Width = 30
        ntxt_ClearSpan.Height = 20
        ' In the twin diagram the interior wall box takes the middle spot at 351, so the span box
        ' and its (S) label shift right to 555 and 560.
        MyLittlePoint.X = 555
        MyLittlePoint.Y = 203
        ntxt_ClearSpan.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_ClearHeight.Width = 30
        ntxt_ClearHeight.Height = 20
        MyLittlePoint.X = 4
        MyLittlePoint.Y = 217
        ntxt_ClearHeight.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_SlabThick.Width = 30
        ntxt_SlabThick.Height = 20
        MyLittlePoint.X = 4
        MyLittlePoint.Y = 92
        ntxt_SlabThick.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_FloorThick.Width = 30
        ntxt_FloorThick.Height = 20
        MyLittlePoint.X = 4
        MyLittlePoint.Y = 358
        ntxt_FloorThick.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_ExtWallThick.Width = 30
        ntxt_ExtWallThick.Height = 20
        MyLittlePoint.X = 768
        MyLittlePoint.Y = 203
        ntxt_ExtWallThick.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_IntWallThick.Visible = True
        ntxt_IntWallThick.Width = 30
        ntxt_IntWallThick.Height = 20
        MyLittlePoint.X = 351
        MyLittlePoint.Y = 203
        ntxt_IntWallThick.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_TroughHeight.Width = 30
        ntxt_TroughHeight.Height = 20
        MyLittlePoint.X = 4
        MyLittlePoint.Y = 334
        ntxt_TroughHeight.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_TroughLength.Width = 30
        ntxt_TroughLength.Height = 20
        MyLittlePoint.X = 143
        MyLittlePoint.Y = 245
        ntxt_TroughLength.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_TroughTaperLength.Width = 30
        ntxt_TroughTaperLength.Height = 20
        MyLittlePoint.X = 170
        MyLittlePoint.Y = 280
        ntxt_TroughTaperLength.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_SlabWearingSurfThick.Width = 30
        ntxt_SlabWearingSurfThick.Height = 20
        MyLittlePoint.X = 790
        MyLittlePoint.Y = 81
        Me.ntxt_SlabWearingSurfThick.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_FloorMudMatThick.Width = 30
        ntxt_FloorMudMatThick.Height = 20
        MyLittlePoint.X = 800
        MyLittlePoint.Y = 371
        ntxt_FloorMudMatThick.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_FloorExtension.Width = 30
        ntxt_FloorExtension.Height = 20
        MyLittlePoint.X = 776
        MyLittlePoint.Y = 280
        ntxt_FloorExtension.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_Haunch.Width = 30
        ntxt_Haunch.Height = 20
        MyLittlePoint.X = 156
        MyLittlePoint.Y = 157
        ntxt_Haunch.Location = MyLittlePoint

        'Sets x and y locations
        lbl_S.Width = 20
        lbl_S.Height = 13
        MyLittlePoint.X = 560
        MyLittlePoint.Y = 226
        lbl_S.Location = MyLittlePoint


    End Sub

    Private Sub UpdateTripleGraphics()
        'Purpose: Updates the locations of the entry fields and edits the picture box to triple culvert
        '
        ' Inputs: N/A
        ' Outputs: N/A

        'Declares variable
        Dim MyLittlePoint As Point

        'Sets visibility
        pbox_Single.Visible = False
        pbox_Double.Visible = False
        pbox_Triple.Visible = True
        pbox_Triple.Width = 840
        pbox_Triple.Height = 360
        MyLittlePoint.X = 1
        MyLittlePoint.Y = 59
        pbox_Triple.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_ClearSpan.Width = 30
        ntxt_ClearSpan.Height = 20
        MyLittlePoint.X = 401
        MyLittlePoint.Y = 203
        ntxt_ClearSpan.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_ClearHeight.Width = 30
        ntxt_ClearHeight.Height = 20
        MyLittlePoint.X = 4
        MyLittlePoint.Y = 217
        ntxt_ClearHeight.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_SlabThick.Width = 30
        ntxt_SlabThick.Height = 20
        MyLittlePoint.X = 4
        MyLittlePoint.Y = 92
        ntxt_SlabThick.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_FloorThick.Width = 30
        ntxt_FloorThick.Height = 20
        MyLittlePoint.X = 4
        MyLittlePoint.Y = 358
        ntxt_FloorThick.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_ExtWallThick.Width = 30
        ntxt_ExtWallThick.Height = 20
        MyLittlePoint.X = 768
        MyLittlePoint.Y = 203
        ntxt_ExtWallThick.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_IntWallThick.Visible = True
        ntxt_IntWallThick.Width = 30
        ntxt_IntWallThick.Height = 20
        ' In the triple diagram the span returns to 401 and the interior wall sits to its right at
        ' 556.
        MyLittlePoint.X = 556
        MyLittlePoint.Y = 203
        ntxt_IntWallThick.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_TroughHeight.Width = 30
        ntxt_TroughHeight.Height = 20
        MyLittlePoint.X = 4
        MyLittlePoint.Y = 334
        ntxt_TroughHeight.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_TroughLength.Width = 30
        ntxt_TroughLength.Height = 20
        MyLittlePoint.X = 143
        MyLittlePoint.Y = 245
        ntxt_TroughLength.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_TroughTaperLength.Width = 30
        ntxt_TroughTaperLength.Height = 20
        MyLittlePoint.X = 170
        MyLittlePoint.Y = 280
        ntxt_TroughTaperLength.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_SlabWearingSurfThick.Width = 30
        ntxt_SlabWearingSurfThick.Height = 20
        MyLittlePoint.X = 790
        MyLittlePoint.Y = 81
        Me.ntxt_SlabWearingSurfThick.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_FloorMudMatThick.Width = 30
        ntxt_FloorMudMatThick.Height = 20
        MyLittlePoint.X = 800
        MyLittlePoint.Y = 371
        ntxt_FloorMudMatThick.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_FloorExtension.Width = 30
        ntxt_FloorExtension.Height = 20
        MyLittlePoint.X = 776
        MyLittlePoint.Y = 280
        ntxt_FloorExtension.Location = MyLittlePoint

        'Sets x and y locations
        ntxt_Haunch.Width = 30
        ntxt_Haunch.Height = 20
        MyLittlePoint.X = 156
        MyLittlePoint.Y = 157
        ntxt_Haunch.Location = MyLittlePoint

        'Sets x and y locations
        lbl_S.Width = 20
        lbl_S.Height = 13
        MyLittlePoint.X = 406
        MyLittlePoint.Y = 226
        lbl_S.Location = MyLittlePoint

    End Sub

    ''' <summary>
    ''' Pushes the model into the form. Order matters because each assignment below fires that
    ''' control's event handler, and those handlers write back into the model. iNoOfCells must be 1
    ''' to 3, mapping to combo index 0 to 2. A value of 0 is turned into 1, and anything above 3 has
    ''' no matching item.
    ''' </summary>
    Sub frm_03_DesignGeometry_LoadValues()
        'Purpose: Updates form entries with new model values
        '
        ' Inputs: N/A
        ' Outputs: N/A

        With frm_01_MainAppForm.TheCulvert.Geometry

            'Error catch conditional on 'iNoOfCells' which can cause 'Index out of range exceptions' when combobox is empty
            If .iNoOfCells = 0 Then .iNoOfCells = 1

            'Re-loads Values from CulvertModel into DesignGeometry Form
            cbo_BarrelConfig.SelectedIndex = .iNoOfCells - 1                   ' 'Barrel Configuration


            ' These run after the combo so the cell count is already set when the checkbox
            ' handlers decide what to enable. Their handlers read the text boxes, which still hold
            ' the previous values until the lines below overwrite them.
            chk_UseDefaultWallThickness.Checked = frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsDefaultWallThicknessUsed
            chk_bIsExtWallThickSameAsIntWall.Checked = frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsIntWallThickSameAsExt


            ' Assigning a Double to Text converts it with the current culture's number format.
            ntxt_ClearSpan.Text = .dblCellSpanIO                               ' 'Clear Span"
            ' This must stay ahead of the wall thickness lines. With default wall thickness on,
            ' its TextChanged handler derives the exterior thickness and stores it in
            ' dblMinExtWallThick, so the next lines reload that derived value rather than a stale
            ' one.
            ntxt_ClearHeight.Text = .dblCellHeightIO                           ' 'Clear Height"
            ntxt_BarrelLength.Text = .dblBarrelLengthIO                        ' 'Barrel Length"

            ntxt_SlabThick.Text = .dblMinSlabThick                             ' 'Min Slab Thickness"
            ntxt_FloorThick.Text = .dblMinFloorThick                           ' 'Min Floor Thickness"
            ' When the same-thickness box is checked, this fires ntxt_ExtWallThick_TextChanged,
            ' which copies the value into dblMinIntWallThick before the next line reads it.
            ntxt_ExtWallThick.Text = .dblMinExtWallThick                       ' 'Min Ext Wall Thickness"
            ntxt_IntWallThick.Text = .dblMinIntWallThick                       ' 'Min Int Wall Thickness"
            ntxt_SlabWearingSurfThick.Text = .dblIntegralWearThick             'Integral Wearing Surface Thick"
            ntxt_FloorMudMatThick.Text = .dblMudMatThick                       ' 'Mud Mat Thickness"

            ntxt_Haunch.Text = .dblHaunch                                      ' Haunch"
            ntxt_TroughHeight.Text = .dblTroughHeight                          ' 'Trough Height"
            ntxt_TroughLength.Text = .dblTroughLength                          ' 'Trough Length"
            ntxt_TroughTaperLength.Text = .dblTroughTaperLength                ' 'Trough Taper Length"

            ntxt_FloorExtension.Text = .dblFloorExtension                      ' 'Floor Extension
            ntxt_MaxMembThick.Text = .dblMaxMembThick                          ' 'Max Member  Thickness"


            UpdateGraphics()  ' Need to update graphics as allowed
        End With


    End Sub

    ''' <summary>
    ''' Checked means the interior wall copies the exterior value and is locked. Unchecking only
    ''' unlocks it; the copied value stays until the user edits it.
    ''' </summary>
    Private Sub chk_bIsExtWallThickSameAsIntWall_CheckedChanged(sender As Object, e As System.EventArgs) Handles chk_bIsExtWallThickSameAsIntWall.CheckedChanged
        'Purpose: Enables disables the Wall thickness text box based on the Int Wall CheckBox
        '
        ' Inputs: N/A
        ' Outputs: N/A

        If chk_bIsExtWallThickSameAsIntWall.Checked = True Then
            ntxt_IntWallThick.Enabled = False
            ntxt_IntWallThick.Text = ntxt_ExtWallThick.Text
            frm_01_MainAppForm.TheCulvert.Geometry.dblMinIntWallThick = ntxt_ExtWallThick.Text
        Else
            ntxt_IntWallThick.Enabled = True
        End If
        'Update boolean flag
        frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsIntWallThickSameAsExt = chk_bIsExtWallThickSameAsIntWall.Checked

    End Sub

    ''' <summary>
    ''' While linked, every change to the exterior text, typed or set by default mode, is mirrored
    ''' into the interior box and model at once. That covers the case where the interior box never
    ''' gets focus.
    ''' </summary>
    Private Sub ntxt_ExtWallThick_TextChanged(sender As Object, e As System.EventArgs) Handles ntxt_ExtWallThick.TextChanged
        'Purpose: Updates the ext wall thickness text
        '
        ' Inputs: N/A
        ' Outputs: N/A

        If chk_bIsExtWallThickSameAsIntWall.Checked = True Then
            ntxt_IntWallThick.Text = ntxt_ExtWallThick.Text
            frm_01_MainAppForm.TheCulvert.Geometry.dblMinIntWallThick = Val(ntxt_IntWallThick.Text)
        End If

    End Sub

    ''' <summary>
    ''' Default mode sets the exterior wall to the larger of 9 and the whole part of the clear
    ''' height. For example, a height of 12.7 gives 12, and a height of 8 gives 9. It also forces
    ''' interior to follow exterior and locks that choice.
    ''' </summary>
    Private Sub chk_UseDefaultWallThickness_CheckedChanged(sender As Object, e As System.EventArgs) Handles chk_UseDefaultWallThickness.CheckedChanged
        'Purpose: Sets the wall thickness based on the clear height
        '
        ' Inputs: N/A
        ' Outputs: N/A

        If chk_UseDefaultWallThickness.Checked = True Then
            ntxt_ExtWallThick.Enabled = False

            ' set chk_bIsExtWallThickSameAsIntWall.Checked = True and disable chk_bIsExtWallThickSameAsIntWall
            chk_bIsExtWallThickSameAsIntWall.Checked = True
            chk_bIsExtWallThickSameAsIntWall.Enabled = False

            'Updates boolean flags
            frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsIntWallThickSameAsExt = True
            frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsDefaultWallThicknessUsed = True

            'Sets the value of ExtWallThick then updates the model value
            If Val(ntxt_ClearHeight.Text) > 9 Then
                ntxt_ExtWallThick.Text = Math.Floor(Val(ntxt_ClearHeight.Text))
                frm_01_MainAppForm.TheCulvert.Geometry.dblMinExtWallThick = Math.Floor(Val(ntxt_ClearHeight.Text))
            Else
                ntxt_ExtWallThick.Text = 9
                frm_01_MainAppForm.TheCulvert.Geometry.dblMinExtWallThick = 9
            End If
        Else
            ntxt_ExtWallThick.Enabled = True

            ' if number of cells > 1 then allow chk_bIsExtWallThickSameAsIntWall
            If cbo_BarrelConfig.SelectedIndex <> 0 Then
                chk_bIsExtWallThickSameAsIntWall.Enabled = True
            End If

            'Updates boolean
            frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsDefaultWallThicknessUsed = False
        End If
    End Sub

    ''' <summary>
    ''' This runs on every keystroke while default mode is on. Val reads only the leading number, so
    ''' empty or non-numeric text gives 0 and the wall falls back to 9. For example, "15x" gives 15.
    ''' </summary>
    Private Sub ntxt_ClearHeight_TextChanged(sender As Object, e As System.EventArgs) Handles ntxt_ClearHeight.TextChanged
        'Purpose: Updates the ext wall thickness value in culvertmodel
        '
        ' Inputs: N/A
        ' Outputs: N/A

        If chk_UseDefaultWallThickness.Checked = True Then
            If Val(ntxt_ClearHeight.Text) > 9 Then
                ntxt_ExtWallThick.Text = Math.Floor(Val(ntxt_ClearHeight.Text))
            Else
                ntxt_ExtWallThick.Text = 9
            End If

            frm_01_MainAppForm.TheCulvert.Geometry.dblMinExtWallThick = ntxt_ExtWallThick.Text
        End If
    End Sub
    ''' <summary>
    ''' The model is updated only when focus leaves the box. Text converts implicitly to Double
    ''' here, so empty or non-numeric text raises InvalidCastException. Values outside the box's
    ''' range are still written.
    ''' </summary>
    Private Sub ntxt_ClearSpan_LostFocus(sender As Object, e As System.EventArgs) Handles ntxt_ClearSpan.LostFocus

        'Updates model
        frm_01_MainAppForm.TheCulvert.Geometry.dblCellSpanIO = ntxt_ClearSpan.Text

    End Sub

    ''' <summary>
    ''' The derived wall thickness is already kept in step while typing by the TextChanged handler.
    ''' This handler only stores the height itself.
    ''' </summary>
    Private Sub ntxt_ClearHeight_LostFocus(sender As Object, e As System.EventArgs) Handles ntxt_ClearHeight.LostFocus

        'Updates model
        frm_01_MainAppForm.TheCulvert.Geometry.dblCellHeightIO = ntxt_ClearHeight.Text

    End Sub

    Private Sub ntxt_SlabThick_LostFocus(sender As Object, e As System.EventArgs) Handles ntxt_SlabThick.LostFocus

        'Updates model
        frm_01_MainAppForm.TheCulvert.Geometry.dblMinSlabThick = ntxt_SlabThick.Text

    End Sub

    Private Sub ntxt_FloorThick_LostFocus(sender As Object, e As System.EventArgs) Handles ntxt_FloorThick.LostFocus

        'Updates model
        frm_01_MainAppForm.TheCulvert.Geometry.dblMinFloorThick = ntxt_FloorThick.Text

    End Sub

    Private Sub ntxt_ExtWallThick_LostFocus(sender As Object, e As System.EventArgs) Handles ntxt_ExtWallThick.LostFocus

        'Updates model
        frm_01_MainAppForm.TheCulvert.Geometry.dblMinExtWallThick = ntxt_ExtWallThick.Text

    End Sub

    ''' <summary>
    ''' While the interior box is linked it is disabled and cannot take focus, so the TextChanged
    ''' sync is what updates the model then.
    ''' </summary>
    Private Sub ntxt_IntWallThick_LostFocus(sender As Object, e As System.EventArgs) Handles ntxt_IntWallThick.LostFocus

        'Updates model
        frm_01_MainAppForm.TheCulvert.Geometry.dblMinIntWallThick = ntxt_IntWallThick.Text

    End Sub

    Private Sub ntxt_SlabWearingSurfThick_LostFocus(sender As Object, e As System.EventArgs) Handles ntxt_SlabWearingSurfThick.LostFocus

        'Updates model
        frm_01_MainAppForm.TheCulvert.Geometry.dblIntegralWearThick = ntxt_SlabWearingSurfThick.Text

    End Sub

    Private Sub ntxt_FloorMudMatThick_LostFocus(sender As Object, e As System.EventArgs) Handles ntxt_FloorMudMatThick.LostFocus

        'Updates model
        frm_01_MainAppForm.TheCulvert.Geometry.dblMudMatThick = ntxt_FloorMudMatThick.Text

    End Sub


    Private Sub ntxt_Haunch_LostFocus(sender As Object, e As System.EventArgs) Handles ntxt_Haunch.LostFocus

        'Updates model
        frm_01_MainAppForm.TheCulvert.Geometry.dblHaunch = ntxt_Haunch.Text

    End Sub

    Private Sub ntxt_TroughHeight_LostFocus(sender As Object, e As System.EventArgs) Handles ntxt_TroughHeight.LostFocus

        'Updates model
        frm_01_MainAppForm.TheCulvert.Geometry.dblTroughHeight = ntxt_TroughHeight.Text

    End Sub

    Private Sub ntxt_TroughLength_LostFocus(sender As Object, e As System.EventArgs) Handles ntxt_TroughLength.LostFocus

        'Updates model
        frm_01_MainAppForm.TheCulvert.Geometry.dblTroughLength = ntxt_TroughLength.Text

    End Sub

    Private Sub ntxt_TroughTaperLength_LostFocus(sender As Object, e As System.EventArgs) Handles ntxt_TroughTaperLength.LostFocus

        'Updates model
        frm_01_MainAppForm.TheCulvert.Geometry.dblTroughTaperLength = ntxt_TroughTaperLength.Text

    End Sub

    Private Sub ntxt_FloorExtension_LostFocus(sender As Object, e As System.EventArgs) Handles ntxt_FloorExtension.LostFocus
        'Updates model
        frm_01_MainAppForm.TheCulvert.Geometry.dblFloorExtension = ntxt_FloorExtension.Text
    End Sub

    Private Sub ntxt_MaxMembThick_LostFocus(sender As Object, e As System.EventArgs) Handles ntxt_MaxMembThick.LostFocus
        'Updates model
        frm_01_MainAppForm.TheCulvert.Geometry.dblMaxMembThick = ntxt_MaxMembThick.Text

    End Sub

    Private Sub ntxt_BarrelLength_LostFocus(sender As Object, e As System.EventArgs) Handles ntxt_BarrelLength.LostFocus
        'Updates model
        frm_01_MainAppForm.TheCulvert.Geometry.dblBarrelLengthIO = ntxt_BarrelLength.Text

    End Sub
End Class
