' Keeps this culvert rating input form and the shared model behind it in step. UpdateGraphics
' turns the interior and wall-side input rows on or off according to the value passed in. The
' event handlers copy each edited value into the matching rating object on
' frm_01_MainAppForm.TheCulvert as soon as it changes. Bar combo boxes pass their selected item
' through MyStdFun.ConvertBarToEnglish, spacing boxes are divided by 25.4 and rounded to two
' decimals, and the Eff boxes are stored as typed. No handler here reads the model back, so each
' model field holds whatever its control last sent.
Imports IxtaVan.MyStdFun
Partial Public Class frm_20_MetricRatingReinfInput
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every branch sets Enabled on the same set of row controls plus gbox_IntWall, so each call
    ''' fully replaces the state left by an earlier call rather than adding to it. The exterior and
    ''' corner rows handled further down are never touched here and keep their state for any value.
    ''' </summary>
    Public Sub UpdateGraphics(ByVal iCells As Integer)

        ' Values other than 1, 2 or 3 match no Case and there is no Case Else, so every control
        ' keeps its previous Enabled state.
        Select Case iCells
            ' With 1, every listed row and the interior wall group box are disabled, and only the
            ' controls this method does not touch stay available.
            Case 1
                cbo_Slab_Btm_Int_Bar1.Enabled = False
                cbo_Slab_Btm_Int_Bar2.Enabled = False
                ntxt_Slab_Btm_Int_Spa.Enabled = False
                ntxt_Slab_Btm_Int_Eff_Flex.Enabled = False
                lbl_Slab_Btm_Int.Enabled = False

                cbo_Slab_Top_Wall_Lt_Bar1.Enabled = False
                cbo_Slab_Top_Wall_Lt_Bar2.Enabled = False
                ntxt_Slab_Top_Wall_Lt_Spa.Enabled = False
                ntxt_Slab_Top_Wall_Lt_Eff_Flex.Enabled = False
                ntxt_Slab_Top_Wall_Lt_Eff_Shear.Enabled = False
                lbl_Slab_Top_Wall_Lt.Enabled = False

                cbo_Slab_Top_Wall_Rt_Bar1.Enabled = False
                cbo_Slab_Top_Wall_Rt_Bar2.Enabled = False
                ntxt_Slab_Top_Wall_Rt_Spa.Enabled = False
                ntxt_Slab_Top_Wall_Rt_Eff_Flex.Enabled = False
                ntxt_Slab_Top_Wall_Rt_Eff_Shear.Enabled = False
                lbl_Slab_Top_Wall_Rt.Enabled = False

                cbo_Floor_Top_Int_Bar1.Enabled = False
                cbo_Floor_Top_Int_Bar2.Enabled = False
                ntxt_Floor_Top_Int_Spa.Enabled = False
                ntxt_Floor_Top_Int_Eff_Flex.Enabled = False
                lbl_Floor_Top_Int.Enabled = False

                cbo_Floor_Btm_Wall_Lt_Bar1.Enabled = False
                cbo_Floor_Btm_Wall_Lt_Bar2.Enabled = False
                ntxt_Floor_Btm_Wall_Lt_Spa.Enabled = False
                ntxt_Floor_Btm_Wall_Lt_Eff_Flex.Enabled = False
                ntxt_Floor_Btm_Wall_Lt_Eff_Shear.Enabled = False
                lbl_Floor_Btm_Wall_Lt.Enabled = False

                cbo_Floor_Btm_Wall_Rt_Bar1.Enabled = False
                cbo_Floor_Btm_Wall_Rt_Bar2.Enabled = False
                ntxt_Floor_Btm_Wall_Rt_Spa.Enabled = False
                ntxt_Floor_Btm_Wall_Rt_Eff_Flex.Enabled = False
                ntxt_Floor_Btm_Wall_Rt_Eff_Shear.Enabled = False
                lbl_Floor_Btm_Wall_Rt.Enabled = False

                gbox_IntWall.Enabled = False
            ' With 2, only the left-wall rows (slab top and floor bottom) and gbox_IntWall are
            ' enabled, while the interior slab bottom and floor top rows and both right-wall rows
            ' stay disabled. For example, going from 3 down to 2 turns the right-wall and interior
            ' rows off again.
            Case 2

                cbo_Slab_Btm_Int_Bar1.Enabled = False
                cbo_Slab_Btm_Int_Bar2.Enabled = False
                ntxt_Slab_Btm_Int_Spa.Enabled = False
                ntxt_Slab_Btm_Int_Eff_Flex.Enabled = False
                lbl_Slab_Btm_Int.Enabled = False

                cbo_Slab_Top_Wall_Lt_Bar1.Enabled = True
                cbo_Slab_Top_Wall_Lt_Bar2.Enabled = True
                ntxt_Slab_Top_Wall_Lt_Spa.Enabled = True
                ntxt_Slab_Top_Wall_Lt_Eff_Flex.Enabled = True
                ntxt_Slab_Top_Wall_Lt_Eff_Shear.Enabled = True
                lbl_Slab_Top_Wall_Lt.Enabled = True

                cbo_Slab_Top_Wall_Rt_Bar1.Enabled = False
                cbo_Slab_Top_Wall_Rt_Bar2.Enabled = False
                ntxt_Slab_Top_Wall_Rt_Spa.Enabled = False
                ntxt_Slab_Top_Wall_Rt_Eff_Flex.Enabled = False
                ntxt_Slab_Top_Wall_Rt_Eff_Shear.Enabled = False
                lbl_Slab_Top_Wall_Rt.Enabled = False

                cbo_Floor_Top_Int_Bar1.Enabled = False
                cbo_Floor_Top_Int_Bar2.Enabled = False
                ntxt_Floor_Top_Int_Spa.Enabled = False
                ntxt_Floor_Top_Int_Eff_Flex.Enabled = False
                lbl_Floor_Top_Int.Enabled = False

                cbo_Floor_Btm_Wall_Lt_Bar1.Enabled = True
                cbo_Floor_Btm_Wall_Lt_Bar2.Enabled = True
                ntxt_Floor_Btm_Wall_Lt_Spa.Enabled = True
                ntxt_Floor_Btm_Wall_Lt_Eff_Flex.Enabled = True
                ntxt_Floor_Btm_Wall_Lt_Eff_Shear.Enabled = True
                lbl_Floor_Btm_Wall_Lt.Enabled = True

                cbo_Floor_Btm_Wall_Rt_Bar1.Enabled = False
                cbo_Floor_Btm_Wall_Rt_Bar2.Enabled = False
                ntxt_Floor_Btm_Wall_Rt_Spa.Enabled = False
                ntxt_Floor_Btm_Wall_Rt_Eff_Flex.Enabled = False
                ntxt_Floor_Btm_Wall_Rt_Eff_Shear.Enabled = False
                lbl_Floor_Btm_Wall_Rt.Enabled = False

                ' The interior wall group box is enabled for both 2 and 3, so only 1 disables it.
                gbox_IntWall.Enabled = True
            ' With 3, every row in the list is enabled, including both right-wall rows and the
            ' interior rows.
            Case 3
                cbo_Slab_Btm_Int_Bar1.Enabled = True
                cbo_Slab_Btm_Int_Bar2.Enabled = True
                ntxt_Slab_Btm_Int_Spa.Enabled = True
                ntxt_Slab_Btm_Int_Eff_Flex.Enabled = True
                lbl_Slab_Btm_Int.Enabled = True

                cbo_Slab_Top_Wall_Lt_Bar1.Enabled = True
                cbo_Slab_Top_Wall_Lt_Bar2.Enabled = True
                ntxt_Slab_Top_Wall_Lt_Spa.Enabled = True
                ntxt_Slab_Top_Wall_Lt_Eff_Flex.Enabled = True
                ntxt_Slab_Top_Wall_Lt_Eff_Shear.Enabled = True
                lbl_Slab_Top_Wall_Lt.Enabled = True

                cbo_Slab_Top_Wall_Rt_Bar1.Enabled = True
                cbo_Slab_Top_Wall_Rt_Bar2.Enabled = True
                ntxt_Slab_Top_Wall_Rt_Spa.Enabled = True
                ntxt_Slab_Top_Wall_Rt_Eff_Flex.Enabled = True
                ntxt_Slab_Top_Wall_Rt_Eff_Shear.Enabled = True
                lbl_Slab_Top_Wall_Rt.Enabled = True

                cbo_Floor_Top_Int_Bar1.Enabled = True
                cbo_Floor_Top_Int_Bar2.Enabled = True
                ntxt_Floor_Top_Int_Spa.Enabled = True
                ntxt_Floor_Top_Int_Eff_Flex.Enabled = True
                lbl_Floor_Top_Int.Enabled = True

                cbo_Floor_Btm_Wall_Lt_Bar1.Enabled = True
                cbo_Floor_Btm_Wall_Lt_Bar2.Enabled = True
                ntxt_Floor_Btm_Wall_Lt_Spa.Enabled = True
                ntxt_Floor_Btm_Wall_Lt_Eff_Flex.Enabled = True
                ntxt_Floor_Btm_Wall_Lt_Eff_Shear.Enabled = True
                lbl_Floor_Btm_Wall_Lt.Enabled = True

                cbo_Floor_Btm_Wall_Rt_Bar1.Enabled = True
                cbo_Floor_Btm_Wall_Rt_Bar2.Enabled = True
                ntxt_Floor_Btm_Wall_Rt_Spa.Enabled = True
                ntxt_Floor_Btm_Wall_Rt_Eff_Flex.Enabled = True
                ntxt_Floor_Btm_Wall_Rt_Eff_Shear.Enabled = True
                lbl_Floor_Btm_Wall_Rt.Enabled = True

                gbox_IntWall.Enabled = True
        End Select

    End Sub

#Region "Slab Rating Text Box Events"

    ''' <summary>
    ''' This handler is wired to SelectedIndexChanged, so the model updates the moment a bar is
    ''' picked, including when code changes the selection. The selected item is passed as Object to
    ''' ConvertBarToEnglish, and the result lands in SlabRatingBtmExt.strBar1.
    ''' </summary>
    Private Sub cbo_Slab_Btm_Ext_Bar1_LostFocus(sender As Object, e As EventArgs) Handles cbo_Slab_Btm_Ext_Bar1.SelectedIndexChanged
        frm_01_MainAppForm.TheCulvert.SlabRatingBtmExt.strBar1 = MyStdFun.ConvertBarToEnglish(cbo_Slab_Btm_Ext_Bar1.SelectedItem)
    End Sub

    ''' <summary>
    ''' This is the second bar for the same exterior bottom slab location, kept in strBar2 and
    ''' converted the same way as Bar1.
    ''' </summary>
    Private Sub cbo_Slab_Btm_Ext_Bar2_LostFocus(sender As Object, e As EventArgs) Handles cbo_Slab_Btm_Ext_Bar2.SelectedIndexChanged
        frm_01_MainAppForm.TheCulvert.SlabRatingBtmExt.strBar2 = MyStdFun.ConvertBarToEnglish(cbo_Slab_Btm_Ext_Bar2.SelectedItem)
    End Sub

    ''' <summary>
    ''' Divides the typed spacing by 25.4, the millimetres in an inch, and rounds to two decimals
    ''' before storing it in dblSpa, so 300 becomes 11.811... and is stored as 11.81. Text goes
    ''' through Visual Basic's implicit string-to-number conversion, so it must hold a number or the
    ''' conversion raises InvalidCastException inside this handler. Math.Round with a digit count
    ''' rounds exact midpoints to even.
    ''' </summary>
    Private Sub ntxt_Slab_Btm_Ext_Spa_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Slab_Btm_Ext_Spa.LostFocus
        frm_01_MainAppForm.TheCulvert.SlabRatingBtmExt.dblSpa = Math.Round(ntxt_Slab_Btm_Ext_Spa.Text / 25.4, 2)
    End Sub

    ''' <summary>
    ''' dblFlexEff takes the text through implicit conversion only, with no unit change and no
    ''' rounding, unlike spacing, so an entry of 0.9 is kept as 0.9.
    ''' </summary>
    Private Sub ntxt_Slab_Btm_Ext_Eff_Flex_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Slab_Btm_Ext_Eff_Flex.LostFocus
        frm_01_MainAppForm.TheCulvert.SlabRatingBtmExt.dblFlexEff = ntxt_Slab_Btm_Ext_Eff_Flex.Text
    End Sub

    ''' <summary>
    ''' UpdateGraphics disables these interior bottom slab combos for 1 and 2, but disabling does
    ''' not clear SlabRatingBtmInt, which keeps the last bar value sent.
    ''' </summary>
    Private Sub cbo_Slab_Btm_Int_Bar1_LostFocus(sender As Object, e As EventArgs) Handles cbo_Slab_Btm_Int_Bar1.SelectedIndexChanged
        frm_01_MainAppForm.TheCulvert.SlabRatingBtmInt.strBar1 = MyStdFun.ConvertBarToEnglish(cbo_Slab_Btm_Int_Bar1.SelectedItem)
    End Sub

    Private Sub cbo_Slab_Btm_Int_Bar2_LostFocus(sender As Object, e As EventArgs) Handles cbo_Slab_Btm_Int_Bar2.SelectedIndexChanged
        frm_01_MainAppForm.TheCulvert.SlabRatingBtmInt.strBar2 = MyStdFun.ConvertBarToEnglish(cbo_Slab_Btm_Int_Bar2.SelectedItem)
    End Sub

    ''' <summary>
    ''' This uses the same millimetre-to-inch step as the exterior spacing: 200 / 25.4 = 7.874...,
    ''' stored as 7.87.
    ''' </summary>
    Private Sub ntxt_Slab_Btm_Int_Spa_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Slab_Btm_Int_Spa.LostFocus
        frm_01_MainAppForm.TheCulvert.SlabRatingBtmInt.dblSpa = Math.Round(ntxt_Slab_Btm_Int_Spa.Text / 25.4, 2)
    End Sub

    ''' <summary>
    ''' The value is stored unconverted in SlabRatingBtmInt.dblFlexEff, and only this location is
    ''' written, since the exterior one has its own handler.
    ''' </summary>
    Private Sub ntxt_Slab_Btm_Int_Eff_Flex_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Slab_Btm_Int_Eff_Flex.LostFocus
        frm_01_MainAppForm.TheCulvert.SlabRatingBtmInt.dblFlexEff = ntxt_Slab_Btm_Int_Eff_Flex.Text
    End Sub

#End Region

#Region "Slab Shear and Moment Text Box Events"

    ''' <summary>
    ''' Top corner slab bars go to SlabRatingTopCorner, and UpdateGraphics never changes these
    ''' combos, so they accept input for every value it handles.
    ''' </summary>
    Private Sub cbo_Slab_Top_Corner_Bar1_LostFocus(sender As Object, e As EventArgs) Handles cbo_Slab_Top_Corner_Bar1.SelectedIndexChanged
        frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner.strBar1 = MyStdFun.ConvertBarToEnglish(cbo_Slab_Top_Corner_Bar1.SelectedItem)
    End Sub

    Private Sub cbo_Slab_Top_Corner_Bar2_LostFocus(sender As Object, e As EventArgs) Handles cbo_Slab_Top_Corner_Bar2.SelectedIndexChanged
        frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner.strBar2 = MyStdFun.ConvertBarToEnglish(cbo_Slab_Top_Corner_Bar2.SelectedItem)
    End Sub

    ''' <summary>
    ''' The spacing is rounded to two decimals after dividing by 25.4, so 150 gives 5.9055... and is
    ''' stored as 5.91.
    ''' </summary>
    Private Sub ntxt_Slab_Top_Corner_Spa_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Slab_Top_Corner_Spa.LostFocus
        frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner.dblSpa = Math.Round(ntxt_Slab_Top_Corner_Spa.Text / 25.4, 2)
    End Sub

    Private Sub ntxt_Slab_Top_Corner_Eff_Flex_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Slab_Top_Corner_Eff_Flex.LostFocus
        frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner.dblFlexEff = ntxt_Slab_Top_Corner_Eff_Flex.Text
    End Sub

    ''' <summary>
    ''' Corner and wall locations also carry dblShearEff, which is set straight from the text with
    ''' no conversion or rounding, the same way as dblFlexEff.
    ''' </summary>
    Private Sub ntxt_Slab_Top_Corner_Eff_Shear_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Slab_Top_Corner_Eff_Shear.LostFocus
        frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner.dblShearEff = ntxt_Slab_Top_Corner_Eff_Shear.Text
    End Sub

    ''' <summary>
    ''' These left-wall slab bars are enabled for 2 and 3 by UpdateGraphics, so with 1 a user cannot
    ''' pick them and SlabRatingTopLtWall keeps its earlier bar values.
    ''' </summary>
    Private Sub cbo_Slab_Top_Wall_Lt_Bar1_LostFocus(sender As Object, e As EventArgs) Handles cbo_Slab_Top_Wall_Lt_Bar1.SelectedIndexChanged
        frm_01_MainAppForm.TheCulvert.SlabRatingTopLtWall.strBar1 = MyStdFun.ConvertBarToEnglish(cbo_Slab_Top_Wall_Lt_Bar1.SelectedItem)
    End Sub

    Private Sub cbo_Slab_Top_Wall_Lt_Bar2_LostFocus(sender As Object, e As EventArgs) Handles cbo_Slab_Top_Wall_Lt_Bar2.SelectedIndexChanged
        frm_01_MainAppForm.TheCulvert.SlabRatingTopLtWall.strBar2 = MyStdFun.ConvertBarToEnglish(cbo_Slab_Top_Wall_Lt_Bar2.SelectedItem)
    End Sub

    ''' <summary>
    ''' Left-wall slab spacing is converted like every other spacing box before reaching
    ''' SlabRatingTopLtWall.dblSpa, so 125 / 25.4 = 4.9212... is stored as 4.92.
    ''' </summary>
    Private Sub ntxt_Slab_Top_Wall_Lt_Spa_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Slab_Top_Wall_Lt_Spa.LostFocus
        frm_01_MainAppForm.TheCulvert.SlabRatingTopLtWall.dblSpa = Math.Round(ntxt_Slab_Top_Wall_Lt_Spa.Text / 25.4, 2)
    End Sub

    Private Sub ntxt_Slab_Top_Wall_Lt_Eff_Flex_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Slab_Top_Wall_Lt_Eff_Flex.LostFocus
        frm_01_MainAppForm.TheCulvert.SlabRatingTopLtWall.dblFlexEff = ntxt_Slab_Top_Wall_Lt_Eff_Flex.Text
    End Sub

    Private Sub ntxt_Slab_Top_Wall_Lt_Eff_Shear_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Slab_Top_Wall_Lt_Eff_Shear.LostFocus
        frm_01_MainAppForm.TheCulvert.SlabRatingTopLtWall.dblShearEff = ntxt_Slab_Top_Wall_Lt_Eff_Shear.Text
    End Sub

    ''' <summary>
    ''' Right-wall slab bars are enabled only when UpdateGraphics gets 3, and they feed
    ''' SlabRatingTopRtWall.
    ''' </summary>
    Private Sub cbo_Slab_Top_Wall_Rt_Bar1_LostFocus(sender As Object, e As EventArgs) Handles cbo_Slab_Top_Wall_Rt_Bar1.SelectedIndexChanged
        frm_01_MainAppForm.TheCulvert.SlabRatingTopRtWall.strBar1 = MyStdFun.ConvertBarToEnglish(cbo_Slab_Top_Wall_Rt_Bar1.SelectedItem)
    End Sub

    Private Sub cbo_Slab_Top_Wall_Rt_Bar2_LostFocus(sender As Object, e As EventArgs) Handles cbo_Slab_Top_Wall_Rt_Bar2.SelectedIndexChanged
        frm_01_MainAppForm.TheCulvert.SlabRatingTopRtWall.strBar2 = MyStdFun.ConvertBarToEnglish(cbo_Slab_Top_Wall_Rt_Bar2.SelectedItem)
    End Sub

    ''' <summary>
    ''' Spacing reaches the model only when the box loses focus, so a value that has been typed but
    ''' not yet left is not in SlabRatingTopRtWall.dblSpa.
    ''' </summary>
    Private Sub ntxt_Slab_Top_Wall_Rt_Spa_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Slab_Top_Wall_Rt_Spa.LostFocus
        frm_01_MainAppForm.TheCulvert.SlabRatingTopRtWall.dblSpa = Math.Round(ntxt_Slab_Top_Wall_Rt_Spa.Text / 25.4, 2)
    End Sub

    Private Sub ntxt_Slab_Top_Wall_Rt_Eff_Flex_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Slab_Top_Wall_Rt_Eff_Flex.LostFocus
        frm_01_MainAppForm.TheCulvert.SlabRatingTopRtWall.dblFlexEff = ntxt_Slab_Top_Wall_Rt_Eff_Flex.Text
    End Sub

    Private Sub ntxt_Slab_Top_Wall_Rt_Eff_Shear_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Slab_Top_Wall_Rt_Eff_Shear.LostFocus
        frm_01_MainAppForm.TheCulvert.SlabRatingTopRtWall.dblShearEff = ntxt_Slab_Top_Wall_Rt_Eff_Shear.Text
    End Sub

#End Region

#Region "Floor Text Box Events"

    ''' <summary>
    ''' The floor handlers mirror the slab ones but write to the floor rating objects, and the top
    ''' exterior floor location goes to FloorRatingTopExt.
    ''' </summary>
    Private Sub cbo_Floor_Top_Ext_Bar1_LostFocus(sender As Object, e As EventArgs) Handles cbo_Floor_Top_Ext_Bar1.SelectedIndexChanged
        frm_01_MainAppForm.TheCulvert.FloorRatingTopExt.strBar1 = MyStdFun.ConvertBarToEnglish(cbo_Floor_Top_Ext_Bar1.SelectedItem)
    End Sub

    Private Sub cbo_Floor_Top_Ext_Bar2_LostFocus(sender As Object, e As EventArgs) Handles cbo_Floor_Top_Ext_Bar2.SelectedIndexChanged
        frm_01_MainAppForm.TheCulvert.FloorRatingTopExt.strBar2 = MyStdFun.ConvertBarToEnglish(cbo_Floor_Top_Ext_Bar2.SelectedItem)
    End Sub

    ''' <summary>
    ''' An entry of 250 gives 250 / 25.4 = 9.8425..., which is stored as 9.84 in
    ''' FloorRatingTopExt.dblSpa.
    ''' </summary>
    Private Sub ntxt_Floor_Top_Ext_Spa_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Floor_Top_Ext_Spa.LostFocus
        frm_01_MainAppForm.TheCulvert.FloorRatingTopExt.dblSpa = Math.Round(ntxt_Floor_Top_Ext_Spa.Text / 25.4, 2)
    End Sub

    Private Sub ntxt_Floor_Top_Ext_Eff_Flex_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Floor_Top_Ext_Eff_Flex.LostFocus
        frm_01_MainAppForm.TheCulvert.FloorRatingTopExt.dblFlexEff = ntxt_Floor_Top_Ext_Eff_Flex.Text
    End Sub

    ''' <summary>
    ''' Interior floor top bars are disabled by UpdateGraphics for 1 and 2 and enabled only for 3.
    ''' </summary>
    Private Sub cbo_Floor_Top_Int_Bar1_LostFocus(sender As Object, e As EventArgs) Handles cbo_Floor_Top_Int_Bar1.SelectedIndexChanged
        frm_01_MainAppForm.TheCulvert.FloorRatingTopInt.strBar1 = MyStdFun.ConvertBarToEnglish(cbo_Floor_Top_Int_Bar1.SelectedItem)
    End Sub

    Private Sub cbo_Floor_Top_Int_Bar2_LostFocus(sender As Object, e As EventArgs) Handles cbo_Floor_Top_Int_Bar2.SelectedIndexChanged
        frm_01_MainAppForm.TheCulvert.FloorRatingTopInt.strBar2 = MyStdFun.ConvertBarToEnglish(cbo_Floor_Top_Int_Bar2.SelectedItem)
    End Sub

    ''' <summary>
    ''' This is the same divide-and-round conversion, so an entry of 0 stores 0, and the result is
    ''' written to FloorRatingTopInt.dblSpa.
    ''' </summary>
    Private Sub ntxt_Floor_Top_Int_Spa_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Floor_Top_Int_Spa.LostFocus
        frm_01_MainAppForm.TheCulvert.FloorRatingTopInt.dblSpa = Math.Round(ntxt_Floor_Top_Int_Spa.Text / 25.4, 2)
    End Sub

    Private Sub ntxt_Floor_Top_Int_Eff_Flex_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Floor_Top_Int_Eff_Flex.LostFocus
        frm_01_MainAppForm.TheCulvert.FloorRatingTopInt.dblFlexEff = ntxt_Floor_Top_Int_Eff_Flex.Text
    End Sub

#End Region

#Region "Floor Shear and Moment Text Box Events"

    ''' <summary>
    ''' Bottom corner floor bars go to FloorRatingBtmCorner, and like the top slab corner these
    ''' controls are outside UpdateGraphics and stay usable.
    ''' </summary>
    Private Sub cbo_Floor_Btm_Corner_Bar1_LostFocus(sender As Object, e As EventArgs) Handles cbo_Floor_Btm_Corner_Bar1.SelectedIndexChanged
        frm_01_MainAppForm.TheCulvert.FloorRatingBtmCorner.strBar1 = MyStdFun.ConvertBarToEnglish(cbo_Floor_Btm_Corner_Bar1.SelectedItem)
    End Sub

    Private Sub cbo_Floor_Btm_Corner_Bar2_LostFocus(sender As Object, e As EventArgs) Handles cbo_Floor_Btm_Corner_Bar2.SelectedIndexChanged
        frm_01_MainAppForm.TheCulvert.FloorRatingBtmCorner.strBar2 = MyStdFun.ConvertBarToEnglish(cbo_Floor_Btm_Corner_Bar2.SelectedItem)
    End Sub

    Private Sub ntxt_Floor_Btm_Corner_Spa_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Floor_Btm_Corner_Spa.LostFocus
        frm_01_MainAppForm.TheCulvert.FloorRatingBtmCorner.dblSpa = Math.Round(ntxt_Floor_Btm_Corner_Spa.Text / 25.4, 2)
    End Sub

    Private Sub ntxt_Floor_Btm_Corner_Eff_Flex_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Floor_Btm_Corner_Eff_Flex.LostFocus
        frm_01_MainAppForm.TheCulvert.FloorRatingBtmCorner.dblFlexEff = ntxt_Floor_Btm_Corner_Eff_Flex.Text
    End Sub

    ''' <summary>
    ''' dblShearEff for the floor bottom corner is stored as typed, with no unit change.
    ''' </summary>
    Private Sub ntxt_Floor_Btm_Corner_Eff_Shear_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Floor_Btm_Corner_Eff_Shear.LostFocus
        frm_01_MainAppForm.TheCulvert.FloorRatingBtmCorner.dblShearEff = ntxt_Floor_Btm_Corner_Eff_Shear.Text
    End Sub

    ''' <summary>
    ''' Left-wall floor bars feed FloorRatingBtmLtWall, and UpdateGraphics enables and disables them
    ''' together with the left-wall slab row.
    ''' </summary>
    Private Sub cbo_Floor_Btm_Wall_Lt_Bar1_LostFocus(sender As Object, e As EventArgs) Handles cbo_Floor_Btm_Wall_Lt_Bar1.SelectedIndexChanged
        frm_01_MainAppForm.TheCulvert.FloorRatingBtmLtWall.strBar1 = MyStdFun.ConvertBarToEnglish(cbo_Floor_Btm_Wall_Lt_Bar1.SelectedItem)
    End Sub

    Private Sub cbo_Floor_Btm_Wall_Lt_Bar2_LostFocus(sender As Object, e As EventArgs) Handles cbo_Floor_Btm_Wall_Lt_Bar2.SelectedIndexChanged
        frm_01_MainAppForm.TheCulvert.FloorRatingBtmLtWall.strBar2 = MyStdFun.ConvertBarToEnglish(cbo_Floor_Btm_Wall_Lt_Bar2.SelectedItem)
    End Sub

    ''' <summary>
    ''' Spacing for FloorRatingBtmLtWall is converted the same way: 175 / 25.4 = 6.889..., stored as
    ''' 6.89.
    ''' </summary>
    Private Sub ntxt_Floor_Btm_Wall_Lt_Spa_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Floor_Btm_Wall_Lt_Spa.LostFocus
        frm_01_MainAppForm.TheCulvert.FloorRatingBtmLtWall.dblSpa = Math.Round(ntxt_Floor_Btm_Wall_Lt_Spa.Text / 25.4, 2)
    End Sub

    Private Sub ntxt_Floor_Btm_Wall_Lt_Eff_Flex_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Floor_Btm_Wall_Lt_Eff_Flex.LostFocus
        frm_01_MainAppForm.TheCulvert.FloorRatingBtmLtWall.dblFlexEff = ntxt_Floor_Btm_Wall_Lt_Eff_Flex.Text
    End Sub

    Private Sub ntxt_Floor_Btm_Wall_Lt_Eff_Shear_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Floor_Btm_Wall_Lt_Eff_Shear.LostFocus
        frm_01_MainAppForm.TheCulvert.FloorRatingBtmLtWall.dblShearEff = ntxt_Floor_Btm_Wall_Lt_Eff_Shear.Text
    End Sub

    ''' <summary>
    ''' Right-wall floor bars are enabled together with the right-wall slab row, and only for 3.
    ''' </summary>
    Private Sub cbo_Floor_Btm_Wall_Rt_Bar1_LostFocus(sender As Object, e As EventArgs) Handles cbo_Floor_Btm_Wall_Rt_Bar1.SelectedIndexChanged
        frm_01_MainAppForm.TheCulvert.FloorRatingBtmRtWall.strBar1 = MyStdFun.ConvertBarToEnglish(cbo_Floor_Btm_Wall_Rt_Bar1.SelectedItem)
    End Sub

    Private Sub cbo_Floor_Btm_Wall_Rt_Bar2_LostFocus(sender As Object, e As EventArgs) Handles cbo_Floor_Btm_Wall_Rt_Bar2.SelectedIndexChanged
        frm_01_MainAppForm.TheCulvert.FloorRatingBtmRtWall.strBar2 = MyStdFun.ConvertBarToEnglish(cbo_Floor_Btm_Wall_Rt_Bar2.SelectedItem)
    End Sub

    ''' <summary>
    ''' Spacing for FloorRatingBtmRtWall also updates only on LostFocus and is stored in inches to
    ''' two decimals.
    ''' </summary>
    Private Sub ntxt_Floor_Btm_Wall_Rt_Spa_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Floor_Btm_Wall_Rt_Spa.LostFocus
        frm_01_MainAppForm.TheCulvert.FloorRatingBtmRtWall.dblSpa = Math.Round(ntxt_Floor_Btm_Wall_Rt_Spa.Text / 25.4, 2)
    End Sub

    Private Sub ntxt_Floor_Btm_Wall_Rt_Eff_Flex_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Floor_Btm_Wall_Rt_Eff_Flex.LostFocus
        frm_01_MainAppForm.TheCulvert.FloorRatingBtmRtWall.dblFlexEff = ntxt_Floor_Btm_Wall_Rt_Eff_Flex.Text
    End Sub

    ''' <summary>
    ''' This handler sets dblShearEff for the right wall from the text without conversion.
    ''' </summary>
    Private Sub ntxt_Floor_Btm_Wall_Rt_Eff_Shear_LostFocus(sender As Object, e As EventArgs) Handles ntxt_Floor_Btm_Wall_Rt_Eff_Shear.LostFocus
        frm_01_MainAppForm.TheCulvert.FloorRatingBtmRtWall.dblShearEff = ntxt_Floor_Btm_Wall_Rt_Eff_Shear.Text
    End Sub

#End Region

#Region "Wall Text Box Events"

    ''' <summary>
    ''' The exterior wall handlers here set bars and spacing but no Eff values, and TopCorner values
    ''' go to ExtWallRatingTopCorner.
    ''' </summary>
    Private Sub cbo_ExtWall_TopCorner_Bar1_LostFocus(sender As Object, e As EventArgs) Handles cbo_ExtWall_TopCorner_Bar1.SelectedIndexChanged
        frm_01_MainAppForm.TheCulvert.ExtWallRatingTopCorner.strBar1 = MyStdFun.ConvertBarToEnglish(cbo_ExtWall_TopCorner_Bar1.SelectedItem)
    End Sub

    Private Sub cbo_ExtWall_TopCorner_Bar2_LostFocus(sender As Object, e As EventArgs) Handles cbo_ExtWall_TopCorner_Bar2.SelectedIndexChanged
        frm_01_MainAppForm.TheCulvert.ExtWallRatingTopCorner.strBar2 = MyStdFun.ConvertBarToEnglish(cbo_ExtWall_TopCorner_Bar2.SelectedItem)
    End Sub

    ''' <summary>
    ''' This uses the same 25.4 division and two-decimal rounding, so 100 gives 3.937... and is
    ''' stored as 3.94.
    ''' </summary>
    Private Sub ntxt_ExtWall_TopCorner_Spa_LostFocus(sender As Object, e As EventArgs) Handles ntxt_ExtWall_TopCorner_Spa.LostFocus
        frm_01_MainAppForm.TheCulvert.ExtWallRatingTopCorner.dblSpa = Math.Round(ntxt_ExtWall_TopCorner_Spa.Text / 25.4, 2)
    End Sub

    ''' <summary>
    ''' The bottom corner of the exterior wall is kept in ExtWallRatingBtmCorner, separate from the
    ''' top corner.
    ''' </summary>
    Private Sub cbo_ExtWall_BtmCorner_Bar1_LostFocus(sender As Object, e As EventArgs) Handles cbo_ExtWall_BtmCorner_Bar1.SelectedIndexChanged
        frm_01_MainAppForm.TheCulvert.ExtWallRatingBtmCorner.strBar1 = MyStdFun.ConvertBarToEnglish(cbo_ExtWall_BtmCorner_Bar1.SelectedItem)
    End Sub

    Private Sub cbo_ExtWall_BtmCorner_Bar2_LostFocus(sender As Object, e As EventArgs) Handles cbo_ExtWall_BtmCorner_Bar2.SelectedIndexChanged
        frm_01_MainAppForm.TheCulvert.ExtWallRatingBtmCorner.strBar2 = MyStdFun.ConvertBarToEnglish(cbo_ExtWall_BtmCorner_Bar2.SelectedItem)
    End Sub

    ''' <summary>
    ''' As with every spacing handler, rounding happens after the unit change, so the stored value
    ''' carries two decimals no matter how many the typed millimetre text had.
    ''' </summary>
    Private Sub ntxt_ExtWall_BtmCorner_Spa_LostFocus(sender As Object, e As EventArgs) Handles ntxt_ExtWall_BtmCorner_Spa.LostFocus
        frm_01_MainAppForm.TheCulvert.ExtWallRatingBtmCorner.dblSpa = Math.Round(ntxt_ExtWall_BtmCorner_Spa.Text / 25.4, 2)
    End Sub

    ''' <summary>
    ''' This handler sets only Bar1 of ExtWallRatingMidHeight, through the same ConvertBarToEnglish
    ''' call as the other bar combos.
    ''' </summary>
    Private Sub cbo_ExtWall_MidHeight_Bar1_LostFocus(sender As Object, e As EventArgs) Handles cbo_ExtWall_MidHeight_Bar1.SelectedIndexChanged
        frm_01_MainAppForm.TheCulvert.ExtWallRatingMidHeight.strBar1 = MyStdFun.ConvertBarToEnglish(cbo_ExtWall_MidHeight_Bar1.SelectedItem)
    End Sub

#End Region

End Class
