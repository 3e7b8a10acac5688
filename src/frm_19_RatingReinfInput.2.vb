' Lets the user enter rating reinforcement for each culvert region (slab, floor, exterior wall and
' interior wall) and writes every entry straight into the TheCulvert object on the main form's
' default instance, so no separate save step runs in this code. Combo boxes pass their chosen bar
' through ConvertBarForIO whenever the selection changes. Numeric boxes store a CDbl of their text
' only when they lose focus. UpdateGraphics is the only method here that changes the layout: for a
' cell count of 1, 2 or 3 it enables or disables the interior and wall-junction input groups. It
' only toggles Enabled and writes nothing to TheCulvert, so values already stored for a group that
' it disables stay in place.
Partial Public Class frm_19_RatingReinfInput
    Inherits System.Windows.Forms.Form

    '---------------------------------------------------------------------------------------------------------
    '   RATING REINFORCEMENT INPUT DIALOG
    '---------------------------------------------------------------------------------------------------------

    Public Sub UpdateGraphics(ByVal iNoOfCells As Integer)
        'This sub takes the no of cells (i.e 1, 2 or 3) and updates the graphics / labels
        '   (Disable stuff which doesn't apply, enable stuff which does)

        Select Case iNoOfCells
            ' With one cell, every slab-bottom interior, wall-junction and floor-top interior
            ' input is switched off, and so is the interior wall group box. The exterior and
            ' corner inputs are not named anywhere in this Select, so their Enabled state never
            ' changes here.
            Case 1
                ' Each group is switched as one block of two bar combos, a spacing box, a flexure
                ' efficiency box, a shear efficiency box for wall groups only, and the label.
                ' Switching them together keeps the label's grey state matching its inputs.
                cbo_Slab_Btm_Int_Bar1.Enabled = False
                cbo_Slab_Btm_Int_Bar2.Enabled = False
                ntxt_Slab_Btm_Int_Spa.Enabled = False
                ntxt_Slab_Btm_Int_Eff_Flex.Enabled = False
                lbl_Slab_Btm_Int.Enabled = False
                '----
                cbo_Slab_Top_Wall_Lt_Bar1.Enabled = False
                ' Bar2 is disabled together with Bar1, so a group is never left half editable.
                cbo_Slab_Top_Wall_Lt_Bar2.Enabled = False
                ntxt_Slab_Top_Wall_Lt_Spa.Enabled = False
                ntxt_Slab_Top_Wall_Lt_Eff_Flex.Enabled = False
                ntxt_Slab_Top_Wall_Lt_Eff_Shear.Enabled = False
                lbl_Slab_Top_Wall_Lt.Enabled = False
                '----
                cbo_Slab_Top_Wall_Rt_Bar1.Enabled = False
                cbo_Slab_Top_Wall_Rt_Bar2.Enabled = False
                ntxt_Slab_Top_Wall_Rt_Spa.Enabled = False
                ntxt_Slab_Top_Wall_Rt_Eff_Flex.Enabled = False
                ntxt_Slab_Top_Wall_Rt_Eff_Shear.Enabled = False
                lbl_Slab_Top_Wall_Rt.Enabled = False
                '------
                cbo_Floor_Top_Int_Bar1.Enabled = False
                cbo_Floor_Top_Int_Bar2.Enabled = False
                ntxt_Floor_Top_Int_Spa.Enabled = False
                ntxt_Floor_Top_Int_Eff_Flex.Enabled = False
                lbl_Floor_Top_Int.Enabled = False
                '----
                cbo_Floor_Btm_Wall_Lt_Bar1.Enabled = False
                cbo_Floor_Btm_Wall_Lt_Bar2.Enabled = False
                ntxt_Floor_Btm_Wall_Lt_Spa.Enabled = False
                ntxt_Floor_Btm_Wall_Lt_Eff_Flex.Enabled = False
                ntxt_Floor_Btm_Wall_Lt_Eff_Shear.Enabled = False
                lbl_Floor_Btm_Wall_Lt.Enabled = False
                '----
                cbo_Floor_Btm_Wall_Rt_Bar1.Enabled = False
                cbo_Floor_Btm_Wall_Rt_Bar2.Enabled = False
                ntxt_Floor_Btm_Wall_Rt_Spa.Enabled = False
                ntxt_Floor_Btm_Wall_Rt_Eff_Flex.Enabled = False
                ntxt_Floor_Btm_Wall_Rt_Eff_Shear.Enabled = False
                lbl_Floor_Btm_Wall_Rt.Enabled = False
                '------
                gbox_IntWall.Enabled = False

            ' With two cells, only the left-wall groups at the slab top and floor bottom come back
            ' on, along with the interior wall box. Going from 3 to 2 disables 22 controls: 5 in
            ' each of the two interior groups (2 combos, spacing, flex, label) and 6 in each of
            ' the two right-wall groups, which also have a shear box.
            Case 2
                ' The slab-bottom interior group is off for one and two cells, so only the
                ' three-cell case enables it.
                cbo_Slab_Btm_Int_Bar1.Enabled = False
                cbo_Slab_Btm_Int_Bar2.Enabled = False
                ntxt_Slab_Btm_Int_Spa.Enabled = False
                ntxt_Slab_Btm_Int_Eff_Flex.Enabled = False
                lbl_Slab_Btm_Int.Enabled = False
                '----
                cbo_Slab_Top_Wall_Lt_Bar1.Enabled = True
                cbo_Slab_Top_Wall_Lt_Bar2.Enabled = True
                ntxt_Slab_Top_Wall_Lt_Spa.Enabled = True
                ntxt_Slab_Top_Wall_Lt_Eff_Flex.Enabled = True
                ntxt_Slab_Top_Wall_Lt_Eff_Shear.Enabled = True
                lbl_Slab_Top_Wall_Lt.Enabled = True
                '----
                cbo_Slab_Top_Wall_Rt_Bar1.Enabled = False
                cbo_Slab_Top_Wall_Rt_Bar2.Enabled = False
                ntxt_Slab_Top_Wall_Rt_Spa.Enabled = False
                ntxt_Slab_Top_Wall_Rt_Eff_Flex.Enabled = False
                ntxt_Slab_Top_Wall_Rt_Eff_Shear.Enabled = False
                lbl_Slab_Top_Wall_Rt.Enabled = False
                '------
                cbo_Floor_Top_Int_Bar1.Enabled = False
                cbo_Floor_Top_Int_Bar2.Enabled = False
                ntxt_Floor_Top_Int_Spa.Enabled = False
                ntxt_Floor_Top_Int_Eff_Flex.Enabled = False
                lbl_Floor_Top_Int.Enabled = False
                '----
                cbo_Floor_Btm_Wall_Lt_Bar1.Enabled = True
                ' In every case the floor-bottom left-wall inputs have the same on/off state as
                ' the slab-top left-wall inputs above. Keep the two blocks in step when editing a
                ' case.
                cbo_Floor_Btm_Wall_Lt_Bar2.Enabled = True
                ntxt_Floor_Btm_Wall_Lt_Spa.Enabled = True
                ntxt_Floor_Btm_Wall_Lt_Eff_Flex.Enabled = True
                ntxt_Floor_Btm_Wall_Lt_Eff_Shear.Enabled = True
                lbl_Floor_Btm_Wall_Lt.Enabled = True
                '----
                cbo_Floor_Btm_Wall_Rt_Bar1.Enabled = False
                cbo_Floor_Btm_Wall_Rt_Bar2.Enabled = False
                ntxt_Floor_Btm_Wall_Rt_Spa.Enabled = False
                ntxt_Floor_Btm_Wall_Rt_Eff_Flex.Enabled = False
                ntxt_Floor_Btm_Wall_Rt_Eff_Shear.Enabled = False
                lbl_Floor_Btm_Wall_Rt.Enabled = False
                '------
                gbox_IntWall.Enabled = True

            ' Three cells enable every group this method controls. A value other than 1, 2 or 3
            ' matches no Case and there is no Case Else, so every control keeps whatever Enabled
            ' state it already had.
            Case 3
                ' Only this case turns on the slab-bottom and floor-top interior groups. For one
                ' or two cells they stay disabled, whatever order the calls came in.
                cbo_Slab_Btm_Int_Bar1.Enabled = True
                cbo_Slab_Btm_Int_Bar2.Enabled = True
                ntxt_Slab_Btm_Int_Spa.Enabled = True
                ntxt_Slab_Btm_Int_Eff_Flex.Enabled = True
                lbl_Slab_Btm_Int.Enabled = True
                '----
                cbo_Slab_Top_Wall_Lt_Bar1.Enabled = True
                cbo_Slab_Top_Wall_Lt_Bar2.Enabled = True
                ntxt_Slab_Top_Wall_Lt_Spa.Enabled = True
                ntxt_Slab_Top_Wall_Lt_Eff_Flex.Enabled = True
                ntxt_Slab_Top_Wall_Lt_Eff_Shear.Enabled = True
                lbl_Slab_Top_Wall_Lt.Enabled = True
                '----
                cbo_Slab_Top_Wall_Rt_Bar1.Enabled = True
                cbo_Slab_Top_Wall_Rt_Bar2.Enabled = True
                ntxt_Slab_Top_Wall_Rt_Spa.Enabled = True
                ntxt_Slab_Top_Wall_Rt_Eff_Flex.Enabled = True
                ntxt_Slab_Top_Wall_Rt_Eff_Shear.Enabled = True
                lbl_Slab_Top_Wall_Rt.Enabled = True
                '------
                cbo_Floor_Top_Int_Bar1.Enabled = True
                cbo_Floor_Top_Int_Bar2.Enabled = True
                ntxt_Floor_Top_Int_Spa.Enabled = True
                ntxt_Floor_Top_Int_Eff_Flex.Enabled = True
                lbl_Floor_Top_Int.Enabled = True
                '----
                cbo_Floor_Btm_Wall_Lt_Bar1.Enabled = True
                cbo_Floor_Btm_Wall_Lt_Bar2.Enabled = True
                ntxt_Floor_Btm_Wall_Lt_Spa.Enabled = True
                ntxt_Floor_Btm_Wall_Lt_Eff_Flex.Enabled = True
                ntxt_Floor_Btm_Wall_Lt_Eff_Shear.Enabled = True
                lbl_Floor_Btm_Wall_Lt.Enabled = True
                '----
                cbo_Floor_Btm_Wall_Rt_Bar1.Enabled = True
                cbo_Floor_Btm_Wall_Rt_Bar2.Enabled = True
                ntxt_Floor_Btm_Wall_Rt_Spa.Enabled = True
                ntxt_Floor_Btm_Wall_Rt_Eff_Flex.Enabled = True
                ntxt_Floor_Btm_Wall_Rt_Eff_Shear.Enabled = True
                lbl_Floor_Btm_Wall_Rt.Enabled = True
                '------
                gbox_IntWall.Enabled = True


        End Select
    End Sub

    '-------------
    'SLAB... Bottom... SLAB... EXTERIOR
    '-------------
    Private Sub cbo_Slab_Btm_Ext_Bar1_LostFocus(sender As Object, e As EventArgs) Handles cbo_Slab_Btm_Ext_Bar1.SelectedIndexChanged
        ' Despite the LostFocus name, this handles SelectedIndexChanged. The bar is stored as soon
        ' as the choice changes, including when code sets the selection while filling the form.
        ' With no item selected, SelectedItem is Nothing, and that result of CStr is what
        ' ConvertBarForIO receives.
        My.Forms.frm_01_MainAppForm.TheCulvert.SlabRatingBtmExt.strBar1 = ConvertBarForIO(CStr(cbo_Slab_Btm_Ext_Bar1.SelectedItem))
    End Sub
    ''' <summary>
    ''' Bar2 has its own field in the same region object, so changing one combo never overwrites or
    ''' resets the other bar.
    ''' </summary>
    Private Sub cbo_Slab_Btm_Ext_Bar2_LostFocus(sender As Object, e As EventArgs) Handles cbo_Slab_Btm_Ext_Bar2.SelectedIndexChanged
        My.Forms.frm_01_MainAppForm.TheCulvert.SlabRatingBtmExt.strBar2 = ConvertBarForIO(CStr(cbo_Slab_Btm_Ext_Bar2.SelectedItem))
    End Sub
    ''' <summary>
    ''' Unlike the combos, this box writes only on LostFocus. Until focus leaves it, TheCulvert
    ''' still holds the previous spacing.
    ''' </summary>
    Private Sub ntxt_Slab_Btm_Ext_Spa_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Slab_Btm_Ext_Spa.LostFocus
        ' CDbl throws InvalidCastException on empty or non-numeric text, so a cleared box raises
        ' an error here rather than storing zero. It also parses with the current culture, so the
        ' accepted decimal separator depends on the machine's settings.
        My.Forms.frm_01_MainAppForm.TheCulvert.SlabRatingBtmExt.dblSpa = CDbl(ntxt_Slab_Btm_Ext_Spa.Text)
    End Sub
    Private Sub ntxt_Slab_Btm_Ext_Eff_Flex_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Slab_Btm_Ext_Eff_Flex.LostFocus
        ' The exterior slab-bottom region has flexure efficiency but no shear efficiency. Only the
        ' corner and wall-junction regions in this class store dblShearEff.
        My.Forms.frm_01_MainAppForm.TheCulvert.SlabRatingBtmExt.dblFlexEff = CDbl(ntxt_Slab_Btm_Ext_Eff_Flex.Text)
    End Sub

    '-------------
    'SLAB... Bottom... SLAB... INTERIOR
    '-------------
    Private Sub cbo_Slab_Btm_Int_Bar1_LostFocus(sender As Object, e As EventArgs) Handles cbo_Slab_Btm_Int_Bar1.SelectedIndexChanged
        ' Writes to SlabRatingBtmInt. A combo disabled by UpdateGraphics still raises
        ' SelectedIndexChanged if code changes its selection, so this field can be written even
        ' when fewer than three cells are in use.
        My.Forms.frm_01_MainAppForm.TheCulvert.SlabRatingBtmInt.strBar1 = ConvertBarForIO(CStr(cbo_Slab_Btm_Int_Bar1.SelectedItem))
    End Sub
    Private Sub cbo_Slab_Btm_Int_Bar2_LostFocus(sender As Object, e As EventArgs) Handles cbo_Slab_Btm_Int_Bar2.SelectedIndexChanged
        My.Forms.frm_01_MainAppForm.TheCulvert.SlabRatingBtmInt.strBar2 = ConvertBarForIO(CStr(cbo_Slab_Btm_Int_Bar2.SelectedItem))
    End Sub
    ''' <summary>
    ''' Same focus-driven CDbl conversion as the exterior spacing, but it targets the interior
    ''' region object, so the two spacings are held independently.
    ''' </summary>
    Private Sub ntxt_Slab_Btm_Int_Spa_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Slab_Btm_Int_Spa.LostFocus
        My.Forms.frm_01_MainAppForm.TheCulvert.SlabRatingBtmInt.dblSpa = CDbl(ntxt_Slab_Btm_Int_Spa.Text)
    End Sub
    Private Sub ntxt_Slab_Btm_Int_Eff_Flex_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Slab_Btm_Int_Eff_Flex.LostFocus
        ' Flexure efficiency for the interior slab bottom. This box is enabled only in the
        ' three-cell case of UpdateGraphics.
        My.Forms.frm_01_MainAppForm.TheCulvert.SlabRatingBtmInt.dblFlexEff = CDbl(ntxt_Slab_Btm_Int_Eff_Flex.Text)
    End Sub

    '-------------
    'SLAB... Top... CORNER 
    '-------------
    Private Sub cbo_Slab_Top_Corner_Bar1_LostFocus(sender As Object, e As EventArgs) Handles cbo_Slab_Top_Corner_Bar1.SelectedIndexChanged
        ' The slab-top corner group is never toggled by UpdateGraphics, so it stays editable for
        ' every cell count.
        My.Forms.frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner.strBar1 = ConvertBarForIO(CStr(cbo_Slab_Top_Corner_Bar1.SelectedItem))
    End Sub
    Private Sub cbo_Slab_Top_Corner_Bar2_LostFocus(sender As Object, e As EventArgs) Handles cbo_Slab_Top_Corner_Bar2.SelectedIndexChanged
        My.Forms.frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner.strBar2 = ConvertBarForIO(CStr(cbo_Slab_Top_Corner_Bar2.SelectedItem))
    End Sub
    Private Sub ntxt_Slab_Top_Corner_Spa_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Slab_Top_Corner_Spa.LostFocus
        ' Stores into SlabRatingTopCorner.dblSpa. Each region object keeps its own spacing, so
        ' editing one region never changes another.
        My.Forms.frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner.dblSpa = CDbl(ntxt_Slab_Top_Corner_Spa.Text)
    End Sub
    Private Sub ntxt_Slab_Top_Corner_Eff_Flex_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Slab_Top_Corner_Eff_Flex.LostFocus
        My.Forms.frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner.dblFlexEff = CDbl(ntxt_Slab_Top_Corner_Eff_Flex.Text)
    End Sub
    ''' <summary>
    ''' Shear efficiency is the fifth stored value and appears only for corner and wall-junction
    ''' regions. Like the other numeric boxes, it takes effect only when focus leaves.
    ''' </summary>
    Private Sub ntxt_Slab_Top_Corner_Eff_Shear_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Slab_Top_Corner_Eff_Shear.LostFocus
        My.Forms.frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner.dblShearEff = CDbl(ntxt_Slab_Top_Corner_Eff_Shear.Text)
    End Sub
    '-------------
    'SLAB... Top... WALL LEFT
    '-------------
    Private Sub cbo_Slab_Top_Wall_Lt_Bar1_LostFocus(sender As Object, e As EventArgs) Handles cbo_Slab_Top_Wall_Lt_Bar1.SelectedIndexChanged
        ' Left-wall slab-top region, stored in SlabRatingTopLtWall. Its controls are enabled for
        ' two and three cells.
        My.Forms.frm_01_MainAppForm.TheCulvert.SlabRatingTopLtWall.strBar1 = ConvertBarForIO(CStr(cbo_Slab_Top_Wall_Lt_Bar1.SelectedItem))
    End Sub
    Private Sub cbo_Slab_Top_Wall_Lt_Bar2_LostFocus(sender As Object, e As EventArgs) Handles cbo_Slab_Top_Wall_Lt_Bar2.SelectedIndexChanged
        My.Forms.frm_01_MainAppForm.TheCulvert.SlabRatingTopLtWall.strBar2 = ConvertBarForIO(CStr(cbo_Slab_Top_Wall_Lt_Bar2.SelectedItem))
    End Sub
    Private Sub ntxt_Slab_Top_Wall_Lt_Spa_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Slab_Top_Wall_Lt_Spa.LostFocus
        ' Spacing for the left-wall slab-top region. If UpdateGraphics disables this box while it
        ' holds a value, the value already written to SlabRatingTopLtWall stays there.
        My.Forms.frm_01_MainAppForm.TheCulvert.SlabRatingTopLtWall.dblSpa = CDbl(ntxt_Slab_Top_Wall_Lt_Spa.Text)
    End Sub
    Private Sub ntxt_Slab_Top_Wall_Lt_Eff_Flex_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Slab_Top_Wall_Lt_Eff_Flex.LostFocus
        My.Forms.frm_01_MainAppForm.TheCulvert.SlabRatingTopLtWall.dblFlexEff = CDbl(ntxt_Slab_Top_Wall_Lt_Eff_Flex.Text)
    End Sub
    Private Sub ntxt_Slab_Top_Wall_Lt_Eff_Shear_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Slab_Top_Wall_Lt_Eff_Shear.LostFocus
        ' The wall-junction groups carry both flexure and shear efficiency, unlike the interior
        ' mid-span groups, which have only flexure.
        My.Forms.frm_01_MainAppForm.TheCulvert.SlabRatingTopLtWall.dblShearEff = CDbl(ntxt_Slab_Top_Wall_Lt_Eff_Shear.Text)
    End Sub

    '-------------
    'SLAB... Top... WALL RIGHT
    '-------------
    Private Sub cbo_Slab_Top_Wall_Rt_Bar1_LostFocus(sender As Object, e As EventArgs) Handles cbo_Slab_Top_Wall_Rt_Bar1.SelectedIndexChanged
        ' Right-wall slab-top region, stored in SlabRatingTopRtWall. Its controls are enabled only
        ' when UpdateGraphics receives 3.
        My.Forms.frm_01_MainAppForm.TheCulvert.SlabRatingTopRtWall.strBar1 = ConvertBarForIO(CStr(cbo_Slab_Top_Wall_Rt_Bar1.SelectedItem))
    End Sub
    Private Sub cbo_Slab_Top_Wall_Rt_Bar2_LostFocus(sender As Object, e As EventArgs) Handles cbo_Slab_Top_Wall_Rt_Bar2.SelectedIndexChanged
        My.Forms.frm_01_MainAppForm.TheCulvert.SlabRatingTopRtWall.strBar2 = ConvertBarForIO(CStr(cbo_Slab_Top_Wall_Rt_Bar2.SelectedItem))
    End Sub
    Private Sub ntxt_Slab_Top_Wall_Rt_Spa_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Slab_Top_Wall_Rt_Spa.LostFocus
        ' Spacing for the right-wall slab-top region. It follows the same CDbl and empty-text rule
        ' as every other numeric box in this class.
        My.Forms.frm_01_MainAppForm.TheCulvert.SlabRatingTopRtWall.dblSpa = CDbl(ntxt_Slab_Top_Wall_Rt_Spa.Text)
    End Sub
    Private Sub ntxt_Slab_Top_Wall_Rt_Eff_Flex_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Slab_Top_Wall_Rt_Eff_Flex.LostFocus
        My.Forms.frm_01_MainAppForm.TheCulvert.SlabRatingTopRtWall.dblFlexEff = CDbl(ntxt_Slab_Top_Wall_Rt_Eff_Flex.Text)
    End Sub
    Private Sub ntxt_Slab_Top_Wall_Rt_Eff_Shear_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Slab_Top_Wall_Rt_Eff_Shear.LostFocus
        ' Right-wall shear efficiency. It is the last slab input, and after it the floor handlers
        ' follow the same layout with top and bottom swapped.
        My.Forms.frm_01_MainAppForm.TheCulvert.SlabRatingTopRtWall.dblShearEff = CDbl(ntxt_Slab_Top_Wall_Rt_Eff_Shear.Text)
    End Sub

    '-------------
    'FLOOR... Top... EXTERIOR
    '-------------
    Private Sub cbo_Floor_Top_Ext_Bar1_LostFocus(sender As Object, e As EventArgs) Handles cbo_Floor_Top_Ext_Bar1.SelectedIndexChanged
        ' Floor-top exterior region, never named in UpdateGraphics, so it is editable for any cell
        ' count, matching the slab-bottom exterior region.
        My.Forms.frm_01_MainAppForm.TheCulvert.FloorRatingTopExt.strBar1 = ConvertBarForIO(CStr(cbo_Floor_Top_Ext_Bar1.SelectedItem))
    End Sub
    Private Sub cbo_Floor_Top_Ext_Bar2_LostFocus(sender As Object, e As EventArgs) Handles cbo_Floor_Top_Ext_Bar2.SelectedIndexChanged
        My.Forms.frm_01_MainAppForm.TheCulvert.FloorRatingTopExt.strBar2 = ConvertBarForIO(CStr(cbo_Floor_Top_Ext_Bar2.SelectedItem))
    End Sub
    Private Sub ntxt_Floor_Top_Ext_Spa_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Floor_Top_Ext_Spa.LostFocus
        ' Stores the floor-top exterior spacing in FloorRatingTopExt when the box loses focus.
        My.Forms.frm_01_MainAppForm.TheCulvert.FloorRatingTopExt.dblSpa = CDbl(ntxt_Floor_Top_Ext_Spa.Text)
    End Sub
    Private Sub ntxt_Floor_Top_Ext_Eff_Flex_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Floor_Top_Ext_Eff_Flex.LostFocus
        My.Forms.frm_01_MainAppForm.TheCulvert.FloorRatingTopExt.dblFlexEff = CDbl(ntxt_Floor_Top_Ext_Eff_Flex.Text)
    End Sub
    '-------------
    'FLOOR... Top... INTERIOR
    '-------------
    Private Sub cbo_Floor_Top_Int_Bar1_LostFocus(sender As Object, e As EventArgs) Handles cbo_Floor_Top_Int_Bar1.SelectedIndexChanged
        ' Floor-top interior region. In UpdateGraphics it has the same on/off state as the
        ' slab-bottom interior region, on only for three cells.
        My.Forms.frm_01_MainAppForm.TheCulvert.FloorRatingTopInt.strBar1 = ConvertBarForIO(CStr(cbo_Floor_Top_Int_Bar1.SelectedItem))
    End Sub
    Private Sub cbo_Floor_Top_Int_Bar2_LostFocus(sender As Object, e As EventArgs) Handles cbo_Floor_Top_Int_Bar2.SelectedIndexChanged
        My.Forms.frm_01_MainAppForm.TheCulvert.FloorRatingTopInt.strBar2 = ConvertBarForIO(CStr(cbo_Floor_Top_Int_Bar2.SelectedItem))
    End Sub
    Private Sub ntxt_Floor_Top_Int_Spa_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Floor_Top_Int_Spa.LostFocus
        ' Floor-top interior spacing. A disabled box cannot take focus from the user, so this runs
        ' only while three cells are selected, unless focus is moved by code.
        My.Forms.frm_01_MainAppForm.TheCulvert.FloorRatingTopInt.dblSpa = CDbl(ntxt_Floor_Top_Int_Spa.Text)
    End Sub
    Private Sub ntxt_Floor_Top_Int_Eff_Flex_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Floor_Top_Int_Eff_Flex.LostFocus
        My.Forms.frm_01_MainAppForm.TheCulvert.FloorRatingTopInt.dblFlexEff = CDbl(ntxt_Floor_Top_Int_Eff_Flex.Text)
    End Sub

    '-------------
    'FLOOR... Bottom... CORNER
    '-------------
    Private Sub cbo_Floor_Btm_Corner_Bar1_LostFocus(sender As Object, e As EventArgs) Handles cbo_Floor_Btm_Corner_Bar1.SelectedIndexChanged
        ' Floor-bottom corner region, stored in FloorRatingBtmCorner. Like the slab-top corner, it
        ' is never disabled by UpdateGraphics.
        My.Forms.frm_01_MainAppForm.TheCulvert.FloorRatingBtmCorner.strBar1 = ConvertBarForIO(CStr(cbo_Floor_Btm_Corner_Bar1.SelectedItem))
    End Sub
    Private Sub cbo_Floor_Btm_Corner_Bar2_LostFocus(sender As Object, e As EventArgs) Handles cbo_Floor_Btm_Corner_Bar2.SelectedIndexChanged
        My.Forms.frm_01_MainAppForm.TheCulvert.FloorRatingBtmCorner.strBar2 = ConvertBarForIO(CStr(cbo_Floor_Btm_Corner_Bar2.SelectedItem))
    End Sub
    Private Sub ntxt_Floor_Btm_Corner_Spa_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Floor_Btm_Corner_Spa.LostFocus
        ' Spacing for the floor-bottom corner. An empty box throws in CDbl instead of clearing the
        ' stored value.
        My.Forms.frm_01_MainAppForm.TheCulvert.FloorRatingBtmCorner.dblSpa = CDbl(ntxt_Floor_Btm_Corner_Spa.Text)
    End Sub
    Private Sub ntxt_Floor_Btm_Corner_Eff_Flex_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Floor_Btm_Corner_Eff_Flex.LostFocus
        My.Forms.frm_01_MainAppForm.TheCulvert.FloorRatingBtmCorner.dblFlexEff = CDbl(ntxt_Floor_Btm_Corner_Eff_Flex.Text)
    End Sub
    Private Sub ntxt_Floor_Btm_Corner_Eff_Shear_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Floor_Btm_Corner_Eff_Shear.LostFocus
        ' The floor-bottom corner is the only floor region outside the wall junctions that stores
        ' a shear efficiency.
        My.Forms.frm_01_MainAppForm.TheCulvert.FloorRatingBtmCorner.dblShearEff = CDbl(ntxt_Floor_Btm_Corner_Eff_Shear.Text)
    End Sub
    '-------------
    'FLOOR... Bottom... WALL LEFT
    '-------------
    Private Sub cbo_Floor_Btm_Wall_Lt_Bar1_LostFocus(sender As Object, e As EventArgs) Handles cbo_Floor_Btm_Wall_Lt_Bar1.SelectedIndexChanged
        ' Floor-bottom left-wall region, stored in FloorRatingBtmLtWall. It is enabled for two and
        ' three cells, alongside the slab-top left-wall region.
        My.Forms.frm_01_MainAppForm.TheCulvert.FloorRatingBtmLtWall.strBar1 = ConvertBarForIO(CStr(cbo_Floor_Btm_Wall_Lt_Bar1.SelectedItem))
    End Sub
    Private Sub cbo_Floor_Btm_Wall_Lt_Bar2_LostFocus(sender As Object, e As EventArgs) Handles cbo_Floor_Btm_Wall_Lt_Bar2.SelectedIndexChanged
        My.Forms.frm_01_MainAppForm.TheCulvert.FloorRatingBtmLtWall.strBar2 = ConvertBarForIO(CStr(cbo_Floor_Btm_Wall_Lt_Bar2.SelectedItem))
    End Sub
    Private Sub ntxt_Floor_Btm_Wall_Lt_Spa_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Floor_Btm_Wall_Lt_Spa.LostFocus
        ' Floor-bottom left-wall spacing. It is written independently of the slab-top left-wall
        ' spacing, even though UpdateGraphics toggles both together.
        My.Forms.frm_01_MainAppForm.TheCulvert.FloorRatingBtmLtWall.dblSpa = CDbl(ntxt_Floor_Btm_Wall_Lt_Spa.Text)
    End Sub
    Private Sub ntxt_Floor_Btm_Wall_Lt_Eff_Flex_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Floor_Btm_Wall_Lt_Eff_Flex.LostFocus
        My.Forms.frm_01_MainAppForm.TheCulvert.FloorRatingBtmLtWall.dblFlexEff = CDbl(ntxt_Floor_Btm_Wall_Lt_Eff_Flex.Text)
    End Sub
    Private Sub ntxt_Floor_Btm_Wall_Lt_Eff_Shear_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Floor_Btm_Wall_Lt_Eff_Shear.LostFocus
        ' Shear efficiency for the floor-bottom left wall. Its value stays in FloorRatingBtmLtWall
        ' whenever later calls disable the box.
        My.Forms.frm_01_MainAppForm.TheCulvert.FloorRatingBtmLtWall.dblShearEff = CDbl(ntxt_Floor_Btm_Wall_Lt_Eff_Shear.Text)
    End Sub
    '-------------
    'FLOOR... Bottom... WALL RIGHT
    '-------------
    Private Sub cbo_Floor_Btm_Wall_Rt_Bar1_LostFocus(sender As Object, e As EventArgs) Handles cbo_Floor_Btm_Wall_Rt_Bar1.SelectedIndexChanged
        ' Floor-bottom right-wall region, stored in FloorRatingBtmRtWall. It is enabled only for
        ' three cells, like the slab-top right wall.
        My.Forms.frm_01_MainAppForm.TheCulvert.FloorRatingBtmRtWall.strBar1 = ConvertBarForIO(CStr(cbo_Floor_Btm_Wall_Rt_Bar1.SelectedItem))
    End Sub
    Private Sub cbo_Floor_Btm_Wall_Rt_Bar2_LostFocus(sender As Object, e As EventArgs) Handles cbo_Floor_Btm_Wall_Rt_Bar2.SelectedIndexChanged
        My.Forms.frm_01_MainAppForm.TheCulvert.FloorRatingBtmRtWall.strBar2 = ConvertBarForIO(CStr(cbo_Floor_Btm_Wall_Rt_Bar2.SelectedItem))
    End Sub
    Private Sub ntxt_Floor_Btm_Wall_Rt_Spa_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Floor_Btm_Wall_Rt_Spa.LostFocus
        ' Floor-bottom right-wall spacing, committed on LostFocus through CDbl.
        My.Forms.frm_01_MainAppForm.TheCulvert.FloorRatingBtmRtWall.dblSpa = CDbl(ntxt_Floor_Btm_Wall_Rt_Spa.Text)
    End Sub
    Private Sub ntxt_Floor_Btm_Wall_Rt_Eff_Flex_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Floor_Btm_Wall_Rt_Eff_Flex.LostFocus
        My.Forms.frm_01_MainAppForm.TheCulvert.FloorRatingBtmRtWall.dblFlexEff = CDbl(ntxt_Floor_Btm_Wall_Rt_Eff_Flex.Text)
    End Sub
    Private Sub ntxt_Floor_Btm_Wall_Rt_Eff_Shear_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Floor_Btm_Wall_Rt_Eff_Shear.LostFocus
        ' Each numeric handler assigns exactly one field, so the order in which the user fills the
        ' boxes makes no difference to what TheCulvert ends up holding.
        My.Forms.frm_01_MainAppForm.TheCulvert.FloorRatingBtmRtWall.dblShearEff = CDbl(ntxt_Floor_Btm_Wall_Rt_Eff_Shear.Text)
    End Sub
    '------- ------- ----- ------- ------- ----- ------- ------- ----- ------- -------
    '   EXT WALL
    '------- ------- ----- ------- ------- ----- ------- ------- ----- ------- -------
    Private Sub cbo_ExtWall_TopCorner_Bar1_LostFocus(sender As Object, e As EventArgs) Handles cbo_ExtWall_TopCorner_Bar1.SelectedIndexChanged
        ' The exterior wall regions store only two bars and a spacing. This class sets no
        ' efficiency fields on ExtWallRatingTopCorner, ExtWallRatingBtmCorner or
        ' ExtWallRatingMidHeight.
        My.Forms.frm_01_MainAppForm.TheCulvert.ExtWallRatingTopCorner.strBar1 = ConvertBarForIO(CStr(cbo_ExtWall_TopCorner_Bar1.SelectedItem))
    End Sub
    Private Sub cbo_ExtWall_TopCorner_Bar2_LostFocus(sender As Object, e As EventArgs) Handles cbo_ExtWall_TopCorner_Bar2.SelectedIndexChanged
        My.Forms.frm_01_MainAppForm.TheCulvert.ExtWallRatingTopCorner.strBar2 = ConvertBarForIO(CStr(cbo_ExtWall_TopCorner_Bar2.SelectedItem))
    End Sub
    Private Sub ntxt_ExtWall_TopCorner_Spa_LostFocus(sender As Object, e As EventArgs) Handles ntxt_ExtWall_TopCorner_Spa.LostFocus
        ' Top-corner exterior wall spacing. UpdateGraphics never touches the exterior wall inputs.
        My.Forms.frm_01_MainAppForm.TheCulvert.ExtWallRatingTopCorner.dblSpa = CDbl(ntxt_ExtWall_TopCorner_Spa.Text)
    End Sub
    '------- ------- ----- ------- ------- ----- ------- ------- ----- ------- -------
    Private Sub cbo_ExtWall_BtmCorner_Bar1_LostFocus(sender As Object, e As EventArgs) Handles cbo_ExtWall_BtmCorner_Bar1.SelectedIndexChanged
        ' The bottom corner of the exterior wall is a separate object from the top corner, so
        ' their bars and spacing are stored independently.
        My.Forms.frm_01_MainAppForm.TheCulvert.ExtWallRatingBtmCorner.strBar1 = ConvertBarForIO(CStr(cbo_ExtWall_BtmCorner_Bar1.SelectedItem))
    End Sub
    Private Sub cbo_ExtWall_BtmCorner_Bar2_LostFocus(sender As Object, e As EventArgs) Handles cbo_ExtWall_BtmCorner_Bar2.SelectedIndexChanged
        My.Forms.frm_01_MainAppForm.TheCulvert.ExtWallRatingBtmCorner.strBar2 = ConvertBarForIO(CStr(cbo_ExtWall_BtmCorner_Bar2.SelectedItem))
    End Sub
    Private Sub ntxt_ExtWall_BtmCorner_Spa_LostFocus(sender As Object, e As EventArgs) Handles ntxt_ExtWall_BtmCorner_Spa.LostFocus
        ' Bottom-corner exterior wall spacing, committed when the box loses focus.
        My.Forms.frm_01_MainAppForm.TheCulvert.ExtWallRatingBtmCorner.dblSpa = CDbl(ntxt_ExtWall_BtmCorner_Spa.Text)
    End Sub
    '------- ------- ----- ------- ------- ----- ------- ------- ----- ------- -------
    Private Sub cbo_ExtWall_MidHeight_Bar1_LostFocus(sender As Object, e As EventArgs) Handles cbo_ExtWall_MidHeight_Bar1.SelectedIndexChanged
        ' The mid-height exterior wall region follows the same three-field pattern as the two
        ' exterior wall corners.
        My.Forms.frm_01_MainAppForm.TheCulvert.ExtWallRatingMidHeight.strBar1 = ConvertBarForIO(CStr(cbo_ExtWall_MidHeight_Bar1.SelectedItem))
    End Sub
    Private Sub cbo_ExtWall_MidHeight_Bar2_LostFocus(sender As Object, e As EventArgs) Handles cbo_ExtWall_MidHeight_Bar2.SelectedIndexChanged
        My.Forms.frm_01_MainAppForm.TheCulvert.ExtWallRatingMidHeight.strBar2 = ConvertBarForIO(CStr(cbo_ExtWall_MidHeight_Bar2.SelectedItem))
    End Sub
    Private Sub ntxt_ExtWall_MidHeight_Spa_LostFocus(sender As Object, e As EventArgs) Handles ntxt_ExtWall_MidHeight_Spa.LostFocus
        ' Mid-height exterior wall spacing. An empty or non-numeric entry throws in CDbl, as in
        ' every other spacing box.
        My.Forms.frm_01_MainAppForm.TheCulvert.ExtWallRatingMidHeight.dblSpa = CDbl(ntxt_ExtWall_MidHeight_Spa.Text)
    End Sub
    '------- ------- ----- ------- ------- ----- ------- ------- ----- ------- -------
    '   INT WALL
    '------- ------- ----- ------- ------- ----- ------- ------- ----- ------- -------
    Private Sub cbo_IntWall_Bar1_LostFocus(sender As Object, e As EventArgs) Handles cbo_IntWall_Bar1.SelectedIndexChanged
        ' This combo is bound to IntWallRating.strBar1. It sits under gbox_IntWall, which
        ' UpdateGraphics disables for one cell, and disabling a container disables its child
        ' controls too. The stored bar is not cleared, so IntWallRating keeps its last value.
        My.Forms.frm_01_MainAppForm.TheCulvert.IntWallRating.strBar1 = ConvertBarForIO(CStr(cbo_IntWall_Bar1.SelectedItem))
    End Sub

End Class
