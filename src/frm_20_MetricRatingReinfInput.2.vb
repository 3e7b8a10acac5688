' Shows and resets reinforcement inputs for the culvert rating locations held on
' frm_01_MainAppForm.TheCulvert. The culvert object is the shared state between the handlers. The
' load handler and the restore-defaults button both end in
' frm_20_MetricRatingReinfInput_LoadValues, which copies each location's stored fields into its
' combo boxes and text boxes. Bar strings pass through MyStdFun.ConvertBarToMetric, and spacings
' are multiplied by 25.4 and rounded. Restore defaults overwrites the fields of all fourteen
' locations before reloading, so the controls match what was just stored. UpdateBottCornerBars
' enables or disables the bottom corner inputs from a flag its caller supplies.
Partial Public Class frm_20_MetricRatingReinfInput
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Close raises FormClosing before the form goes away; that handler takes no action, so closing
    ''' is never cancelled from it.
    ''' </summary>
    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

    Private Sub frm_20_MetricRatingReinfInput_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' Fills the controls from TheCulvert each time the form loads, so the dialog opens on the
    ''' stored values rather than on designer defaults.
    ''' </summary>
    Private Sub frm_20_MetricRatingReinfInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frm_20_MetricRatingReinfInput_LoadValues()
    End Sub

    ''' <summary>
    ''' Gives every rating location the same defaults: bar strings "4" and "0", spacing 5.91, and
    ''' flexural and shear efficiency of 100. Spacing 5.91 later shows as 150, because 5.91 × 25.4 =
    ''' 150.114, which rounds to 150.
    ''' </summary>
    Private Sub btn_RestoreDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_RestoreDefaults.Click

        With frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner
            .strBar1 = "4"
            .strBar2 = "0"
            .dblSpa = 5.91
            .dblFlexEff = 100
            .dblShearEff = 100
        End With
        With frm_01_MainAppForm.TheCulvert.SlabRatingTopLtWall
            .strBar1 = "4"
            .strBar2 = "0"
            .dblSpa = 5.91
            .dblFlexEff = 100
            .dblShearEff = 100
        End With
        With frm_01_MainAppForm.TheCulvert.SlabRatingTopRtWall
            .strBar1 = "4"
            .strBar2 = "0"
            .dblSpa = 5.91
            .dblFlexEff = 100
            .dblShearEff = 100
        End With

        ' Shear efficiency is reset for this location as well, although this dialog has no
        ' control for it.
        With frm_01_MainAppForm.TheCulvert.SlabRatingBtmExt
            .strBar1 = "4"
            .strBar2 = "0"
            .dblSpa = 5.91
            .dblFlexEff = 100
            .dblShearEff = 100
        End With
        With frm_01_MainAppForm.TheCulvert.SlabRatingBtmInt
            .strBar1 = "4"
            .strBar2 = "0"
            .dblSpa = 5.91
            .dblFlexEff = 100
            .dblShearEff = 100
        End With

        ' The floor locations take the same defaults as the slab: first the bottom corner and the
        ' two walls, then the top exterior and interior positions.
        With frm_01_MainAppForm.TheCulvert.FloorRatingBtmCorner
            .strBar1 = "4"
            .strBar2 = "0"
            .dblSpa = 5.91
            .dblFlexEff = 100
            .dblShearEff = 100
        End With
        With frm_01_MainAppForm.TheCulvert.FloorRatingBtmLtWall
            .strBar1 = "4"
            .strBar2 = "0"
            .dblSpa = 5.91
            .dblFlexEff = 100
            .dblShearEff = 100
        End With
        With frm_01_MainAppForm.TheCulvert.FloorRatingBtmRtWall
            .strBar1 = "4"
            .strBar2 = "0"
            .dblSpa = 5.91
            .dblFlexEff = 100
            .dblShearEff = 100
        End With
        ' As with the bottom exterior slab location, shear efficiency is reset here too.
        With frm_01_MainAppForm.TheCulvert.FloorRatingTopExt
            .strBar1 = "4"
            .strBar2 = "0"
            .dblSpa = 5.91
            .dblFlexEff = 100
            .dblShearEff = 100
        End With
        With frm_01_MainAppForm.TheCulvert.FloorRatingTopInt
            .strBar1 = "4"
            .strBar2 = "0"
            .dblSpa = 5.91
            .dblFlexEff = 100
            .dblShearEff = 100
        End With

        ' Wall locations also get both efficiencies set to 100, although LoadValues shows only
        ' their bars and spacing.
        With frm_01_MainAppForm.TheCulvert.ExtWallRatingTopCorner
            .strBar1 = "4"
            .strBar2 = "0"
            .dblSpa = 5.91
            .dblFlexEff = 100
            .dblShearEff = 100
        End With
        With frm_01_MainAppForm.TheCulvert.ExtWallRatingBtmCorner
            .strBar1 = "4"
            .strBar2 = "0"
            .dblSpa = 5.91
            .dblFlexEff = 100
            .dblShearEff = 100
        End With
        With frm_01_MainAppForm.TheCulvert.ExtWallRatingMidHeight
            .strBar1 = "4"
            .strBar2 = "0"
            .dblSpa = 5.91
            .dblFlexEff = 100
            .dblShearEff = 100
        End With
        With frm_01_MainAppForm.TheCulvert.IntWallRating
            .strBar1 = "4"
            .strBar2 = "0"
            .dblSpa = 5.91
            .dblFlexEff = 100
            .dblShearEff = 100
        End With

        ' This must come after all the assignments above. Called earlier, the controls would show
        ' a mix of old and new values, and without it they would keep showing the old values while
        ' TheCulvert holds the defaults.
        frm_20_MetricRatingReinfInput_LoadValues()

    End Sub

    ''' <summary>
    ''' Only pushes stored values into the controls and reads nothing back from them. Each bar
    ''' string is converted and set as SelectedItem, so an entry is picked only when the converted
    ''' value matches one of that combo's items. Spacing is shown as the stored value times 25.4,
    ''' rounded to a whole number; for example, 6 gives 152.4, which shows as 152. Efficiencies are
    ''' shown as stored. Because it is Public, code outside the form can call it to refresh the
    ''' controls after changing TheCulvert.
    ''' </summary>
    Public Sub frm_20_MetricRatingReinfInput_LoadValues()

        With frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner
            cbo_Slab_Top_Corner_Bar1.SelectedItem = MyStdFun.ConvertBarToMetric(.strBar1)
            cbo_Slab_Top_Corner_Bar2.SelectedItem = MyStdFun.ConvertBarToMetric(.strBar2)
            ' Math.Round rounds half to even, so a product of exactly 152.5 shows as 152, not 153.
            ' The Double result becomes the text by implicit conversion.
            ntxt_Slab_Top_Corner_Spa.Text = Math.Round(.dblSpa * 25.4)
            ntxt_Slab_Top_Corner_Eff_Flex.Text = .dblFlexEff
            ntxt_Slab_Top_Corner_Eff_Shear.Text = .dblShearEff
        End With

        With frm_01_MainAppForm.TheCulvert.SlabRatingTopLtWall
            cbo_Slab_Top_Wall_Lt_Bar1.SelectedItem = MyStdFun.ConvertBarToMetric(.strBar1)
            cbo_Slab_Top_Wall_Lt_Bar2.SelectedItem = MyStdFun.ConvertBarToMetric(.strBar2)
            ntxt_Slab_Top_Wall_Lt_Spa.Text = Math.Round(.dblSpa * 25.4)
            ntxt_Slab_Top_Wall_Lt_Eff_Flex.Text = .dblFlexEff
            ntxt_Slab_Top_Wall_Lt_Eff_Shear.Text = .dblShearEff
        End With

        With frm_01_MainAppForm.TheCulvert.SlabRatingTopRtWall
            cbo_Slab_Top_Wall_Rt_Bar1.SelectedItem = MyStdFun.ConvertBarToMetric(.strBar1)
            cbo_Slab_Top_Wall_Rt_Bar2.SelectedItem = MyStdFun.ConvertBarToMetric(.strBar2)
            ntxt_Slab_Top_Wall_Rt_Spa.Text = Math.Round(.dblSpa * 25.4)
            ntxt_Slab_Top_Wall_Rt_Eff_Flex.Text = .dblFlexEff
            ntxt_Slab_Top_Wall_Rt_Eff_Shear.Text = .dblShearEff
        End With

        With frm_01_MainAppForm.TheCulvert.SlabRatingBtmExt
            cbo_Slab_Btm_Ext_Bar1.SelectedItem = MyStdFun.ConvertBarToMetric(.strBar1)
            cbo_Slab_Btm_Ext_Bar2.SelectedItem = MyStdFun.ConvertBarToMetric(.strBar2)
            ntxt_Slab_Btm_Ext_Spa.Text = Math.Round(.dblSpa * 25.4)
            ntxt_Slab_Btm_Ext_Eff_Flex.Text = .dblFlexEff
        End With
        ' Like the bottom exterior position, the bottom interior slab position shows bars, spacing
        ' and flexural efficiency only.
        With frm_01_MainAppForm.TheCulvert.SlabRatingBtmInt
            cbo_Slab_Btm_Int_Bar1.SelectedItem = MyStdFun.ConvertBarToMetric(.strBar1)
            cbo_Slab_Btm_Int_Bar2.SelectedItem = MyStdFun.ConvertBarToMetric(.strBar2)
            ntxt_Slab_Btm_Int_Spa.Text = Math.Round(.dblSpa * 25.4)
            ntxt_Slab_Btm_Int_Eff_Flex.Text = .dblFlexEff
        End With

        ' The floor bottom corner and wall positions show all five values. They match the top slab
        ' layout rather than the bottom slab one.
        With frm_01_MainAppForm.TheCulvert.FloorRatingBtmCorner
            cbo_Floor_Btm_Corner_Bar1.SelectedItem = MyStdFun.ConvertBarToMetric(.strBar1)
            cbo_Floor_Btm_Corner_Bar2.SelectedItem = MyStdFun.ConvertBarToMetric(.strBar2)
            ntxt_Floor_Btm_Corner_Spa.Text = Math.Round(.dblSpa * 25.4)
            ntxt_Floor_Btm_Corner_Eff_Flex.Text = .dblFlexEff
            ntxt_Floor_Btm_Corner_Eff_Shear.Text = .dblShearEff
        End With
        With frm_01_MainAppForm.TheCulvert.FloorRatingBtmLtWall
            cbo_Floor_Btm_Wall_Lt_Bar1.SelectedItem = MyStdFun.ConvertBarToMetric(.strBar1)
            cbo_Floor_Btm_Wall_Lt_Bar2.SelectedItem = MyStdFun.ConvertBarToMetric(.strBar2)
            ntxt_Floor_Btm_Wall_Lt_Spa.Text = Math.Round(.dblSpa * 25.4)
            ntxt_Floor_Btm_Wall_Lt_Eff_Flex.Text = .dblFlexEff
            ntxt_Floor_Btm_Wall_Lt_Eff_Shear.Text = .dblShearEff
        End With
        With frm_01_MainAppForm.TheCulvert.FloorRatingBtmRtWall
            cbo_Floor_Btm_Wall_Rt_Bar1.SelectedItem = MyStdFun.ConvertBarToMetric(.strBar1)
            cbo_Floor_Btm_Wall_Rt_Bar2.SelectedItem = MyStdFun.ConvertBarToMetric(.strBar2)
            ntxt_Floor_Btm_Wall_Rt_Spa.Text = Math.Round(.dblSpa * 25.4)
            ntxt_Floor_Btm_Wall_Rt_Eff_Flex.Text = .dblFlexEff
            ntxt_Floor_Btm_Wall_Rt_Eff_Shear.Text = .dblShearEff
        End With
        ' The top floor positions follow the bottom slab pattern: bars, spacing and flexural
        ' efficiency, with the stored shear efficiency left off the form.
        With frm_01_MainAppForm.TheCulvert.FloorRatingTopExt
            cbo_Floor_Top_Ext_Bar1.SelectedItem = MyStdFun.ConvertBarToMetric(.strBar1)
            cbo_Floor_Top_Ext_Bar2.SelectedItem = MyStdFun.ConvertBarToMetric(.strBar2)
            ntxt_Floor_Top_Ext_Spa.Text = Math.Round(.dblSpa * 25.4)
            ntxt_Floor_Top_Ext_Eff_Flex.Text = .dblFlexEff
        End With
        With frm_01_MainAppForm.TheCulvert.FloorRatingTopInt
            cbo_Floor_Top_Int_Bar1.SelectedItem = MyStdFun.ConvertBarToMetric(.strBar1)
            cbo_Floor_Top_Int_Bar2.SelectedItem = MyStdFun.ConvertBarToMetric(.strBar2)
            ntxt_Floor_Top_Int_Spa.Text = Math.Round(.dblSpa * 25.4)
            ntxt_Floor_Top_Int_Eff_Flex.Text = .dblFlexEff
        End With

        ' In this method the wall locations show only bars and spacing; their stored efficiencies
        ' reach no control.
        With frm_01_MainAppForm.TheCulvert.ExtWallRatingTopCorner
            cbo_ExtWall_TopCorner_Bar1.SelectedItem = MyStdFun.ConvertBarToMetric(.strBar1)
            cbo_ExtWall_TopCorner_Bar2.SelectedItem = MyStdFun.ConvertBarToMetric(.strBar2)
            ntxt_ExtWall_TopCorner_Spa.Text = Math.Round(.dblSpa * 25.4)
        End With

        With frm_01_MainAppForm.TheCulvert.ExtWallRatingBtmCorner
            cbo_ExtWall_BtmCorner_Bar1.SelectedItem = MyStdFun.ConvertBarToMetric(.strBar1)
            cbo_ExtWall_BtmCorner_Bar2.SelectedItem = MyStdFun.ConvertBarToMetric(.strBar2)
            ntxt_ExtWall_BtmCorner_Spa.Text = Math.Round(.dblSpa * 25.4)
        End With
        With frm_01_MainAppForm.TheCulvert.ExtWallRatingMidHeight
            cbo_ExtWall_MidHeight_Bar1.SelectedItem = MyStdFun.ConvertBarToMetric(.strBar1)
            cbo_ExtWall_MidHeight_Bar2.SelectedItem = MyStdFun.ConvertBarToMetric(.strBar2)
            ntxt_ExtWall_MidHeight_Spa.Text = Math.Round(.dblSpa * 25.4)
        End With

        With frm_01_MainAppForm.TheCulvert.IntWallRating
            cbo_IntWall_Bar1.SelectedItem = MyStdFun.ConvertBarToMetric(.strBar1)
            cbo_IntWall_Bar2.SelectedItem = MyStdFun.ConvertBarToMetric(.strBar2)
            ntxt_IntWall_Spa.Text = Math.Round(.dblSpa * 25.4)
        End With

    End Sub

    ''' <summary>
    ''' Changes only the Enabled state and leaves every value as it is. When bIsWallHinged is True,
    ''' all eight floor and exterior wall bottom corner controls are disabled: they stay visible but
    ''' cannot be edited. When it is False, the same eight are enabled. The floor corner has bars,
    ''' spacing and both efficiencies, while the wall corner has bars and spacing only.
    ''' </summary>
    Public Sub UpdateBottCornerBars(ByVal bIsWallHinged As Boolean)
        ' A Boolean has just two values, so one of the two branches always runs and every call
        ' sets all eight controls.
        Select Case bIsWallHinged
            Case False
                cbo_Floor_Btm_Corner_Bar1.Enabled = True
                cbo_Floor_Btm_Corner_Bar2.Enabled = True
                ntxt_Floor_Btm_Corner_Spa.Enabled = True
                ntxt_Floor_Btm_Corner_Eff_Flex.Enabled = True
                ntxt_Floor_Btm_Corner_Eff_Shear.Enabled = True
                cbo_ExtWall_BtmCorner_Bar1.Enabled = True
                cbo_ExtWall_BtmCorner_Bar2.Enabled = True
                ntxt_ExtWall_BtmCorner_Spa.Enabled = True
            Case True
                cbo_Floor_Btm_Corner_Bar1.Enabled = False
                cbo_Floor_Btm_Corner_Bar2.Enabled = False
                ntxt_Floor_Btm_Corner_Spa.Enabled = False
                ntxt_Floor_Btm_Corner_Eff_Flex.Enabled = False
                ntxt_Floor_Btm_Corner_Eff_Shear.Enabled = False
                cbo_ExtWall_BtmCorner_Bar1.Enabled = False
                cbo_ExtWall_BtmCorner_Bar2.Enabled = False
                ntxt_ExtWall_BtmCorner_Spa.Enabled = False
        End Select

    End Sub


End Class
