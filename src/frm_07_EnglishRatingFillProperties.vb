''' <summary>
''' Lets the user view and edit the fill and installation properties of the culvert object held by
''' the main application form. On load, stored geometry, material and option values are copied into
''' the controls. Control enabling then follows the chosen installation condition. Edits are written
''' straight back to the shared culvert object, text boxes on LostFocus and the checkbox and combo
''' box on change, so the form has no separate save step. Restore Defaults resets some values on the
''' culvert and then reloads the controls from it.
''' </summary>
Public Class frm_07_EnglishRatingFillProperties

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

    Private Sub frm_07_EnglishRatingFillProperties_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub frm_07_EnglishRatingFillProperties_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        frm_07_EnglishRatingFillProperties_LoadValues()
    End Sub

    Private Sub cbo_InstallationCondition_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_InstallationCondition.SelectedIndexChanged
        UpdateInstallationCondition()

        'Set Installation Condition Property of the Culvert Options class
        With frm_01_MainAppForm.TheCulvert.CulvertOptions
            ' Index 0 means embankment and 1 means trench; with no selection (-1) the flag is left
            ' unchanged.
            Select Case cbo_InstallationCondition.SelectedIndex
                Case 0
                    .bIsInstallConditionEmbank = True
                Case 1
                    .bIsInstallConditionEmbank = False
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Embankment enables only the backfill-compacted checkbox, and trench enables only the trench
    ''' soil factor box; with no selection both keep their current state.
    ''' </summary>
    Sub UpdateInstallationCondition()
        Select Case cbo_InstallationCondition.SelectedIndex
            Case 0
                chk_bIsBacfillCompacted.Enabled = True
                ntxt_SoilStructFactorTrench.Enabled = False
            Case 1
                chk_bIsBacfillCompacted.Enabled = False
                ntxt_SoilStructFactorTrench.Enabled = True
        End Select


    End Sub
        
    ''' <summary>
    ''' Only pavement thickness and the two option flags are reset; fill depth and the trench soil
    ''' factor keep their current values.
    ''' </summary>
    Private Sub btn_RestoreDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_RestoreDefaults.Click
        frm_01_MainAppForm.TheCulvert.Geometry.dblPvmtThick = 10

        With frm_01_MainAppForm.TheCulvert.CulvertOptions
            .bIsInstallConditionEmbank = True
            .bIsBacfillCompacted = True
        End With

        ' Reloading is needed because the controls do not watch the culvert object for changes.
        frm_07_EnglishRatingFillProperties_LoadValues()
    End Sub

    Sub frm_07_EnglishRatingFillProperties_LoadValues()
        'Stored IO variables are loaded on to the screen
        With frm_01_MainAppForm.TheCulvert.Geometry
            ntxt_FillDepth.Text = .dblFillDepthIO
            ntxt_PavementThick.Text = .dblPvmtThick
        End With

        With frm_01_MainAppForm.TheCulvert.Materials
            ntxt_SoilStructFactorTrench.Text = .dblSoilStructFactorTrench
        End With

        With frm_01_MainAppForm.TheCulvert.CulvertOptions
            chk_bIsBacfillCompacted.Checked = .bIsBacfillCompacted

            ' Called directly because setting SelectedIndex to the index it already has raises no
            ' SelectedIndexChanged event.
            Select Case .bIsInstallConditionEmbank
                Case Is = True
                    cbo_InstallationCondition.SelectedIndex = 0
                Case Is = False
                    cbo_InstallationCondition.SelectedIndex = 1
            End Select

            UpdateInstallationCondition()
        End With

    End Sub

    Private Sub ntxt_FillDepth_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxt_FillDepth.LostFocus
        ' The text is converted implicitly to Double, and the value is stored only once focus
        ' leaves the box.
        frm_01_MainAppForm.TheCulvert.Geometry.dblFillDepthIO = ntxt_FillDepth.Text
    End Sub

    Private Sub ntxt_PavementThick_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxt_PavementThick.LostFocus
        frm_01_MainAppForm.TheCulvert.Geometry.dblPvmtThick = ntxt_PavementThick.Text
    End Sub

    Private Sub ntxt_SoilStructFactorTrench_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxt_SoilStructFactorTrench.LostFocus
        frm_01_MainAppForm.TheCulvert.Materials.dblSoilStructFactorTrench = ntxt_SoilStructFactorTrench.Text
        ' Writing the stored value back makes the box show what the Materials property actually
        ' holds after the assignment.
        ntxt_SoilStructFactorTrench.Text = frm_01_MainAppForm.TheCulvert.Materials.dblSoilStructFactorTrench
    End Sub

    Private Sub chk_bIsBacfillCompacted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_bIsBacfillCompacted.CheckedChanged
        ' This also runs when LoadValues sets Checked, which simply stores the same value again.
        frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsBacfillCompacted = chk_bIsBacfillCompacted.Checked
    End Sub
End Class
