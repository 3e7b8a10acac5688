' Dialog for the rating reinforcement of each culvert section (top slab, floor, exterior wall and
' interior wall), kept on the shared TheCulvert object of frm_01_MainAppForm.
' frm_19_RatingReinfInput_LoadValues copies each section's two bar codes, spacing and efficiencies
' into the controls, turning a stored bar code of "0" into the list entry "None". It then
' refreshes the graphics for the cell count and enables or disables the bottom corner controls by
' the wall hinge option. Load and Restore Defaults both end in that same load, and ConvertBarForIO
' gives the reverse mapping from list text back to a stored code.
Option Explicit On

Partial Public Class frm_19_RatingReinfInput
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closing raises FormClosing, whose handler in this class has no statements, so closing reads
    ''' nothing back from the controls.
    ''' </summary>
    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

    Private Sub frm_19_RatingReinfInput_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' Fills the controls from the current model, so the dialog opens on the stored values rather
    ''' than on what the designer set.
    ''' </summary>
    Private Sub frm_19_RatingReinfInput_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call frm_19_RatingReinfInput_LoadValues()

    End Sub

    ''' <summary>
    ''' Writes straight to the shared TheCulvert sections, not to the controls, so the reset takes
    ''' effect in the model at once. Every section gets the same values: Bar1 "4", Bar2 "0" (shown
    ''' as "None"), spacing 6, and flexure and shear efficiency 100.
    ''' </summary>
    Private Sub btn_RestoreDefaults_Click(sender As Object, e As EventArgs) Handles btn_RestoreDefaults.Click

        With frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner
            .strBar1 = "4"
            .strBar2 = "0"
            .dblSpa = 6
            .dblFlexEff = 100
            .dblShearEff = 100
        End With

        With frm_01_MainAppForm.TheCulvert.SlabRatingTopLtWall
            .strBar1 = "4"
            .strBar2 = "0"
            .dblSpa = 6
            .dblFlexEff = 100
            .dblShearEff = 100
        End With

        With frm_01_MainAppForm.TheCulvert.SlabRatingTopRtWall
            .strBar1 = "4"
            .strBar2 = "0"
            .dblSpa = 6
            .dblFlexEff = 100
            .dblShearEff = 100
        End With

        ' Shear efficiency is reset for this section as well, although this dialog has no control
        ' for it.
        With frm_01_MainAppForm.TheCulvert.SlabRatingBtmExt
            .strBar1 = "4"
            .strBar2 = "0"
            .dblSpa = 6
            .dblFlexEff = 100
            .dblShearEff = 100
        End With

        With frm_01_MainAppForm.TheCulvert.SlabRatingBtmInt
            .strBar1 = "4"
            .strBar2 = "0"
            .dblSpa = 6
            .dblFlexEff = 100
            .dblShearEff = 100
        End With

        With frm_01_MainAppForm.TheCulvert.FloorRatingBtmCorner
            .strBar1 = "4"
            .strBar2 = "0"
            .dblSpa = 6
            .dblFlexEff = 100
            .dblShearEff = 100
        End With

        With frm_01_MainAppForm.TheCulvert.FloorRatingBtmLtWall
            .strBar1 = "4"
            .strBar2 = "0"
            .dblSpa = 6
            .dblFlexEff = 100
            .dblShearEff = 100
        End With

        With frm_01_MainAppForm.TheCulvert.FloorRatingBtmRtWall
            .strBar1 = "4"
            .strBar2 = "0"
            .dblSpa = 6
            .dblFlexEff = 100
            .dblShearEff = 100
        End With

        ' As with the slab bottom exterior section, shear efficiency is reset here too.
        With frm_01_MainAppForm.TheCulvert.FloorRatingTopExt
            .strBar1 = "4"
            .strBar2 = "0"
            .dblSpa = 6
            .dblFlexEff = 100
            .dblShearEff = 100
        End With

        With frm_01_MainAppForm.TheCulvert.FloorRatingTopInt
            .strBar1 = "4"
            .strBar2 = "0"
            .dblSpa = 6
            .dblFlexEff = 100
            .dblShearEff = 100
        End With

        With frm_01_MainAppForm.TheCulvert.ExtWallRatingTopCorner
            .strBar1 = "4"
            .strBar2 = "0"
            .dblSpa = 6
            .dblFlexEff = 100
            .dblShearEff = 100
        End With

        With frm_01_MainAppForm.TheCulvert.ExtWallRatingBtmCorner
            .strBar1 = "4"
            .strBar2 = "0"
            .dblSpa = 6
            .dblFlexEff = 100
            .dblShearEff = 100
        End With

        With frm_01_MainAppForm.TheCulvert.ExtWallRatingMidHeight
            .strBar1 = "4"
            .strBar2 = "0"
            .dblSpa = 6
            .dblFlexEff = 100
            .dblShearEff = 100
        End With

        With frm_01_MainAppForm.TheCulvert.IntWallRating
            .strBar1 = "4"
            .strBar2 = "0"
            .dblSpa = 6
            .dblFlexEff = 100
            .dblShearEff = 100
        End With

        ' Needed because the block above changed only the model; without this reload the controls
        ' would still show the old values. It also reapplies the graphics update and the hinge
        ' enabling.
        Call frm_19_RatingReinfInput_LoadValues()


    End Sub


    ''' <summary>
    ''' Public, and it pushes model values into controls only, never the other way. Bar strings pass
    ''' through ConvertBarForList before they are matched against combo items, so a stored "0"
    ''' selects "None". Each Double is given to a Text property by implicit conversion, so a spacing
    ''' of 6 shows as "6".
    ''' </summary>
    Public Sub frm_19_RatingReinfInput_LoadValues()


        With frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner
            cbo_Slab_Top_Corner_Bar1.SelectedItem = ConvertBarForList(.strBar1)
            cbo_Slab_Top_Corner_Bar2.SelectedItem = ConvertBarForList(.strBar2)
            ntxt_Slab_Top_Corner_Spa.Text = .dblSpa
            ntxt_Slab_Top_Corner_Eff_Flex.Text = .dblFlexEff
            ntxt_Slab_Top_Corner_Eff_Shear.Text = .dblShearEff
        End With

        With frm_01_MainAppForm.TheCulvert.SlabRatingTopLtWall
            cbo_Slab_Top_Wall_Lt_Bar1.SelectedItem = ConvertBarForList(.strBar1)
            cbo_Slab_Top_Wall_Lt_Bar2.SelectedItem = ConvertBarForList(.strBar2)
            ntxt_Slab_Top_Wall_Lt_Spa.Text = .dblSpa
            ntxt_Slab_Top_Wall_Lt_Eff_Flex.Text = .dblFlexEff
            ntxt_Slab_Top_Wall_Lt_Eff_Shear.Text = .dblShearEff
        End With

        With frm_01_MainAppForm.TheCulvert.SlabRatingTopRtWall
            cbo_Slab_Top_Wall_Rt_Bar1.SelectedItem = ConvertBarForList(.strBar1)
            cbo_Slab_Top_Wall_Rt_Bar2.SelectedItem = ConvertBarForList(.strBar2)
            ntxt_Slab_Top_Wall_Rt_Spa.Text = .dblSpa
            ntxt_Slab_Top_Wall_Rt_Eff_Flex.Text = .dblFlexEff
            ntxt_Slab_Top_Wall_Rt_Eff_Shear.Text = .dblShearEff
        End With

        ' For the bottom exterior and interior slab sections only spacing and flexure efficiency
        ' are shown; their stored shear efficiency is not displayed in this dialog.
        With frm_01_MainAppForm.TheCulvert.SlabRatingBtmExt
            cbo_Slab_Btm_Ext_Bar1.SelectedItem = ConvertBarForList(.strBar1)
            cbo_Slab_Btm_Ext_Bar2.SelectedItem = ConvertBarForList(.strBar2)
            ntxt_Slab_Btm_Ext_Spa.Text = .dblSpa
            ntxt_Slab_Btm_Ext_Eff_Flex.Text = .dblFlexEff
        End With

        With frm_01_MainAppForm.TheCulvert.SlabRatingBtmInt
            cbo_Slab_Btm_Int_Bar1.SelectedItem = ConvertBarForList(.strBar1)
            cbo_Slab_Btm_Int_Bar2.SelectedItem = ConvertBarForList(.strBar2)
            ntxt_Slab_Btm_Int_Spa.Text = .dblSpa
            ntxt_Slab_Btm_Int_Eff_Flex.Text = .dblFlexEff
        End With


        With frm_01_MainAppForm.TheCulvert.FloorRatingBtmCorner
            cbo_Floor_Btm_Corner_Bar1.SelectedItem = ConvertBarForList(.strBar1)
            cbo_Floor_Btm_Corner_Bar2.SelectedItem = ConvertBarForList(.strBar2)
            ntxt_Floor_Btm_Corner_Spa.Text = .dblSpa
            ntxt_Floor_Btm_Corner_Eff_Flex.Text = .dblFlexEff
            ntxt_Floor_Btm_Corner_Eff_Shear.Text = .dblShearEff
        End With

        With frm_01_MainAppForm.TheCulvert.FloorRatingBtmLtWall
            cbo_Floor_Btm_Wall_Lt_Bar1.SelectedItem = ConvertBarForList(.strBar1)
            cbo_Floor_Btm_Wall_Lt_Bar2.SelectedItem = ConvertBarForList(.strBar2)
            ntxt_Floor_Btm_Wall_Lt_Spa.Text = .dblSpa
            ntxt_Floor_Btm_Wall_Lt_Eff_Flex.Text = .dblFlexEff
            ntxt_Floor_Btm_Wall_Lt_Eff_Shear.Text = .dblShearEff
        End With

        With frm_01_MainAppForm.TheCulvert.FloorRatingBtmRtWall
            cbo_Floor_Btm_Wall_Rt_Bar1.SelectedItem = ConvertBarForList(.strBar1)
            cbo_Floor_Btm_Wall_Rt_Bar2.SelectedItem = ConvertBarForList(.strBar2)
            ntxt_Floor_Btm_Wall_Rt_Spa.Text = .dblSpa
            ntxt_Floor_Btm_Wall_Rt_Eff_Flex.Text = .dblFlexEff
            ntxt_Floor_Btm_Wall_Rt_Eff_Shear.Text = .dblShearEff
        End With


        ' As with the slab bottom sections, the floor top sections show flexure but not shear
        ' efficiency.
        With frm_01_MainAppForm.TheCulvert.FloorRatingTopExt
            cbo_Floor_Top_Ext_Bar1.SelectedItem = ConvertBarForList(.strBar1)
            cbo_Floor_Top_Ext_Bar2.SelectedItem = ConvertBarForList(.strBar2)
            ntxt_Floor_Top_Ext_Spa.Text = .dblSpa
            ntxt_Floor_Top_Ext_Eff_Flex.Text = .dblFlexEff
        End With

        With frm_01_MainAppForm.TheCulvert.FloorRatingTopInt
            cbo_Floor_Top_Int_Bar1.SelectedItem = ConvertBarForList(.strBar1)
            cbo_Floor_Top_Int_Bar2.SelectedItem = ConvertBarForList(.strBar2)
            ntxt_Floor_Top_Int_Spa.Text = .dblSpa
            ntxt_Floor_Top_Int_Eff_Flex.Text = .dblFlexEff
        End With

        ' The exterior and interior wall sections show only bars and spacing; any efficiencies
        ' kept on these sections have no control here.
        With frm_01_MainAppForm.TheCulvert.ExtWallRatingTopCorner
            cbo_ExtWall_TopCorner_Bar1.SelectedItem = ConvertBarForList(.strBar1)
            cbo_ExtWall_TopCorner_Bar2.SelectedItem = ConvertBarForList(.strBar2)
            ntxt_ExtWall_TopCorner_Spa.Text = .dblSpa
        End With

        With frm_01_MainAppForm.TheCulvert.ExtWallRatingBtmCorner
            cbo_ExtWall_BtmCorner_Bar1.SelectedItem = ConvertBarForList(.strBar1)
            cbo_ExtWall_BtmCorner_Bar2.SelectedItem = ConvertBarForList(.strBar2)
            ntxt_ExtWall_BtmCorner_Spa.Text = .dblSpa
        End With

        With frm_01_MainAppForm.TheCulvert.ExtWallRatingMidHeight
            cbo_ExtWall_MidHeight_Bar1.SelectedItem = ConvertBarForList(.strBar1)
            cbo_ExtWall_MidHeight_Bar2.SelectedItem = ConvertBarForList(.strBar2)
            ntxt_ExtWall_MidHeight_Spa.Text = .dblSpa
        End With

        With frm_01_MainAppForm.TheCulvert.IntWallRating
            cbo_IntWall_Bar1.SelectedItem = ConvertBarForList(.strBar1)
            cbo_IntWall_Bar2.SelectedItem = ConvertBarForList(.strBar2)
            ntxt_IntWall_Spa.Text = .dblSpa
        End With

        ' Runs after all the values are in place, passing the model's cell count so the drawing
        ' matches the current geometry.
        Call UpdateGraphics(frm_01_MainAppForm.TheCulvert.Geometry.iNoOfCells)

        ' Runs last, so the enabled state follows the hinge option after the values are loaded.
        ' Disabled controls still hold their loaded values.
        Call UpdateBottCornerBars(frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsWallHinged)

    End Sub


    ''' <summary>
    ''' Maps a stored bar code to its list text by exact string match. For example, "0" becomes
    ''' "None" and "4" stays "4". Any other text, such as " 0", passes through unchanged and so
    ''' selects only an item with that exact text.
    ''' </summary>
    Public Function ConvertBarForList(ByVal BarIO As String) As String
        Dim BarList As String = ""

        Select Case BarIO
            Case Is = "0"
                BarList = "None"
            Case Else
                BarList = BarIO
        End Select

        Return BarList

    End Function
    ''' <summary>
    ''' Inverse of ConvertBarForList: "None" becomes "0" and every other entry is returned as given,
    ''' so a round trip of "0" through both functions gives "0" again.
    ''' </summary>
    Public Function ConvertBarForIO(ByVal BarList As String) As String
        Dim BarIO As String = ""

        Select Case BarList
            Case Is = "None"
                BarIO = "0"
            Case Else
                BarIO = BarList
        End Select

        Return BarIO

    End Function


    ''' <summary>
    ''' The two cases cover both Boolean values. True disables the five floor bottom corner controls
    ''' and the three exterior wall bottom corner controls, and False enables them again. Values are
    ''' neither cleared nor changed, so a later switch back to False shows whatever the controls
    ''' held before.
    ''' </summary>
    Public Sub UpdateBottCornerBars(ByVal bIsWallHinged As Boolean)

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
