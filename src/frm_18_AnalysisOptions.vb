''' <summary>
''' Shows and edits the analysis options kept on frm_01_MainAppForm.TheCulvert, mostly in
''' CulvertOptions plus the reinforcing stress limit in Materials. frm_18_AnalysisOptions_LoadValues
''' copies that shared model state into the controls. Each control's change handler writes straight
''' back to the model, so there is no separate save step. Restore Defaults overwrites the model and
''' then reloads the controls. Because loading sets control values, it can fire those same handlers,
''' which write the values back to the model and may reach other forms.
''' </summary>
Public Class frm_18_AnalysisOptions

    Private Sub btn_RestoreDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_RestoreDefaults.Click
        With frm_01_MainAppForm.TheCulvert.CulvertOptions
            ' Shear Capacity Options
            .bIsShearCapPerMCFT = False
            ' With MCFT False and Simple True, LoadValues selects index 0 in the shear method
            ' combo.
            .bIsShearCapPerSimple = True

            ' Critical Section Location Options
            .bIsShearCritSectLocatBasedOnFillDepth = True
            ' True here shows the haunch checkbox unchecked, because the checkbox is the inverse
            ' of this flag.
            .bIsFlexCritSectionInHaunch = True

            ' LOAD RATING Options
            .bIsRatingMethodLRFR = True
            .bIsAxialLoadInWallsNeglected = True
            .bIsOfficeLoadingUsed = False

            ' Reinforcing Service Level Stress Check Option
            .bIsReinfStressLimited = True

            ' Additional Analysis Options
            .bIsShearCapacityExcluded = False
            .bIsWallHinged = False
        End With

        ' Set outside the With block because the limit lives on Materials rather than
        ' CulvertOptions.
        frm_01_MainAppForm.TheCulvert.Materials.dblReinfStressLimit = 60.0#

        ' Reloads the controls so they show the defaults just written; any resulting change events
        ' store the same values again.
        Call frm_18_AnalysisOptions_LoadValues()
    End Sub

    Private Sub frm_18_AnalysisOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call frm_18_AnalysisOptions_LoadValues()
    End Sub

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

    Public Sub frm_18_AnalysisOptions_LoadValues()
        ' This subroutine loads values into the options page

        ' Shear Capacity Options
        If (frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsShearCapPerMCFT = True) And (frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsShearCapPerSimple = True) Then
            cbo_ShearCalcMethod.SelectedIndex = 2
        ElseIf (frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsShearCapPerMCFT = True) And (frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsShearCapPerSimple = False) Then
            cbo_ShearCalcMethod.SelectedIndex = 1
        Else
            cbo_ShearCalcMethod.SelectedIndex = 0
        End If

        ' Critical Section Location Options
        chk_VaryShearCriticalSection.Checked = frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsShearCritSectLocatBasedOnFillDepth
        ' Inverted: the checkbox is checked when the flag is False.
        chk_FlexuralCriticalSectionInHaunch.Checked = Not (frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsFlexCritSectionInHaunch)

        ' LOAD RATING Options
        chk_NeglectAxialLoad.Checked = frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsAxialLoadInWallsNeglected

        ' Additional Analysis Options
        chk_ExcludeShearRating.Checked = frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsShearCapacityExcluded
        chk_WallBottomsHinged.Checked = frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsWallHinged

        ' Reinforcing Service Level Stress Check Option
        chk_LimitServiceLevelStress.Checked = frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsReinfStressLimited
        ' Must follow the checkbox assignment, since it reads Checked. It is called directly
        ' because CheckedChanged does not fire when the value is unchanged.
        Call Update_ReinfStress()
        ' The Double is converted to text implicitly.
        ntxt_ServiceLevelStressLimit.Text = frm_01_MainAppForm.TheCulvert.Materials.dblReinfStressLimit

        If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsRatingMethodLRFR = True Then
            ' Changing the index runs the handler, which toggles the dependent controls and calls
            ' the main form's Open methods.
            cbo_RatingMethod.SelectedIndex = 0
        Else
            cbo_RatingMethod.SelectedIndex = 1
        End If

        If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsOfficeLoadingUsed = True Then
            cbo_EarthSpec.SelectedIndex = 1
        Else
            cbo_EarthSpec.SelectedIndex = 0
        End If
    End Sub

    Private Sub cbo_ShearCalcMethod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_ShearCalcMethod.SelectedIndexChanged
        With frm_01_MainAppForm.TheCulvert.CulvertOptions
            ' The exact inverse of the LoadValues mapping. Index -1 (no selection) matches no case
            ' and leaves both flags as they were.
            Select Case cbo_ShearCalcMethod.SelectedIndex
                Case 0
                    .bIsShearCapPerSimple = True
                    .bIsShearCapPerMCFT = False
                Case 1
                    .bIsShearCapPerSimple = False
                    .bIsShearCapPerMCFT = True
                Case 2
                    .bIsShearCapPerSimple = True
                    .bIsShearCapPerMCFT = True
            End Select
        End With
    End Sub

    Private Sub chk_VaryShearCriticalSection_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_VaryShearCriticalSection.CheckedChanged
        frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsShearCritSectLocatBasedOnFillDepth = chk_VaryShearCriticalSection.Checked
    End Sub

    Private Sub chk_FlexuralCriticalSectionInHaunch_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_FlexuralCriticalSectionInHaunch.CheckedChanged
        ' Inverted on write as well, so checked stores False.
        frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsFlexCritSectionInHaunch = Not chk_FlexuralCriticalSectionInHaunch.Checked
    End Sub

    Private Sub chk_NeglectAxialLoad_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_NeglectAxialLoad.CheckedChanged
        frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsAxialLoadInWallsNeglected = chk_NeglectAxialLoad.Checked
    End Sub

    Private Sub chk_ExcludeShearRating_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ExcludeShearRating.CheckedChanged
        frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsShearCapacityExcluded = chk_ExcludeShearRating.Checked
    End Sub

    Private Sub chk_WallBottomHinged_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_WallBottomsHinged.CheckedChanged
        ' Both reinforcement input forms are updated before the flag is stored, passing the new
        ' checkbox state directly.
        frm_19_RatingReinfInput.UpdateBottCornerBars(chk_WallBottomsHinged.Checked)
        frm_20_MetricRatingReinfInput.UpdateBottCornerBars(chk_WallBottomsHinged.Checked)
        frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsWallHinged = chk_WallBottomsHinged.Checked
    End Sub

    Private Sub cbo_RatingMethod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_RatingMethod.SelectedIndexChanged
        ' Both cases set the flag first, then enable either the earth spec or the shear method
        ' controls, and then call the same three Open methods on the main form.
        Select Case cbo_RatingMethod.SelectedIndex
            Case 0
                frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsRatingMethodLRFR = True
                cbo_EarthSpec.Enabled = False
                lbl_EarthSpec.Enabled = False
                lbl_ShearMethod.Enabled = True
                cbo_ShearCalcMethod.Enabled = True
                frm_01_MainAppForm.OpenLiveLoadProperties()
                frm_01_MainAppForm.OpenMaterials()
                frm_01_MainAppForm.OpenFillProperties()
            Case 1
                frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsRatingMethodLRFR = False
                cbo_EarthSpec.Enabled = True
                lbl_EarthSpec.Enabled = True
                lbl_ShearMethod.Enabled = False
                cbo_ShearCalcMethod.Enabled = False
                frm_01_MainAppForm.OpenLiveLoadProperties()
                frm_01_MainAppForm.OpenMaterials()
                frm_01_MainAppForm.OpenFillProperties()
        End Select
    End Sub

    Private Sub cbo_EarthSpec_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_EarthSpec.SelectedIndexChanged
        ' Any other index, such as -1, leaves the flag unchanged.
        Select Case cbo_EarthSpec.SelectedIndex
            Case 0
                frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsOfficeLoadingUsed = False
            Case 1
                frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsOfficeLoadingUsed = True
        End Select
    End Sub

    Private Sub chk_LimitServiceLevelStress_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_LimitServiceLevelStress.CheckedChanged
        ' Refreshes the enabled state of the limit input before the flag is stored.
        Call Update_ReinfStress()
        frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsReinfStressLimited = chk_LimitServiceLevelStress.Checked
    End Sub

    ''' <summary>
    ''' Enables the percent-of-yield label and the limit text box only while the limit checkbox is
    ''' checked. It is public, and LoadValues calls it as well.
    ''' </summary>
    Public Sub Update_ReinfStress()
        Select Case Me.chk_LimitServiceLevelStress.Checked
            Case True
                Me.lbl_PercentYieldStress.Enabled = True
                Me.ntxt_ServiceLevelStressLimit.Enabled = True
            Case Else
                Me.lbl_PercentYieldStress.Enabled = False
                Me.ntxt_ServiceLevelStressLimit.Enabled = False
        End Select
    End Sub

    Private Sub ntxt_ServiceLevelStressLimit_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxt_ServiceLevelStressLimit.LostFocus
        ' The value is stored only when the box loses focus, with the text converted to Double
        ' implicitly, so a typed value does not reach the model until the user leaves the field.
        frm_01_MainAppForm.TheCulvert.Materials.dblReinfStressLimit = Me.ntxt_ServiceLevelStressLimit.Text
    End Sub

End Class
