''' <summary>
''' Edits the fill, installation and water-load inputs of the culvert model reached through
''' frm_01_MainAppForm.TheCulvert, reading and writing its Geometry, Materials and CulvertOptions
''' parts. On load, and again after defaults are restored, frm_06_DesignFillProperties_LoadValues
''' copies the model's values into the controls and then re-applies which inputs are enabled.
''' Checkbox and combo handlers write their option flag into the model at once and switch which
''' related inputs can be edited. Numeric boxes write back to the model only when they lose focus.
''' The form keeps no values of its own, so it shows whatever the model holds when it loads.
''' </summary>
Public Class frm_06_DesignFillProperties

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

    Private Sub frm_06_DesignFillProperties_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub frm_06_DesignFillProperties_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Reloading from the model on every load means the form picks up any change made to
        ' TheCulvert while it was closed.
        frm_06_DesignFillProperties_LoadValues()
    End Sub

    Private Sub chk_MultipleFillHeights_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_MultipleFillHeights.CheckedChanged
        UpdateFillHeight_Options()
        frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsDesignForMultipleFillHeights = chk_MultipleFillHeights.Checked
    End Sub

    ''' <summary>
    ''' Exactly one input mode is editable at a time: checked enables the min, max and increment
    ''' range and locks the single fill depth; unchecked does the reverse.
    ''' </summary>
    Sub UpdateFillHeight_Options()
        Dim chkMultFH As Boolean
        chkMultFH = chk_MultipleFillHeights.Checked
        Select Case chkMultFH
            Case True
                lbl_MinFillHeight.Enabled = True
                ntxt_MinFillHeight.Enabled = True
                lbl_MaxFillHeight.Enabled = True
                ntxt_MaxFillHeight.Enabled = True
                lbl_IncFillHeight.Enabled = True
                ntxt_IncFillHeight.Enabled = True
                ntxt_FillDepth.Enabled = False
            Case False
                lbl_MinFillHeight.Enabled = False
                ntxt_MinFillHeight.Enabled = False
                lbl_MaxFillHeight.Enabled = False
                ntxt_MaxFillHeight.Enabled = False
                lbl_IncFillHeight.Enabled = False
                ntxt_IncFillHeight.Enabled = False
                ntxt_FillDepth.Enabled = True
        End Select
    End Sub

    Private Sub cbo_InstallationCondition_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_InstallationCondition.SelectedIndexChanged
        UpdateInstallationCondition()
        With frm_01_MainAppForm.TheCulvert.CulvertOptions
            ' Index 0 maps to embankment (True) and index 1 to trench (False), mirroring the
            ' mapping in LoadValues; with no selection (-1) the model flag is left unchanged.
            Select Case cbo_InstallationCondition.SelectedIndex
                Case 0
                    .bIsInstallConditionEmbank = True
                Case 1
                    .bIsInstallConditionEmbank = False
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Embankment enables only the backfill-compaction choice, and trench enables only the trench
    ''' soil-structure factor. With no selection, both controls keep their current enabled state.
    ''' </summary>
    Public Sub UpdateInstallationCondition()
        Select Case cbo_InstallationCondition.SelectedIndex
            Case 0
                chk_bIsBacfillCompacted.Enabled = True
                ntxt_SoilStructFactorTrench.Enabled = False
            Case 1
                chk_bIsBacfillCompacted.Enabled = False
                ntxt_SoilStructFactorTrench.Enabled = True
            Case Else 'Do Nothing if nothing selected
        End Select
    End Sub

    Private Sub chk_IsWaterLoadApplied_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_IsWaterLoadApplied.CheckedChanged
        Update_WaterLoad()
        frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsWaterLoadApplied = chk_IsWaterLoadApplied.Checked
    End Sub

    ''' <summary>
    ''' The water head can be entered only while hydrostatic load is applied. Its stored value is
    ''' kept either way and is not cleared when the box is disabled.
    ''' </summary>
    Public Sub Update_WaterLoad()
        Dim chkWaterLoadApplied As Boolean
        chkWaterLoadApplied = chk_IsWaterLoadApplied.Checked
        Select Case chkWaterLoadApplied
            Case True
                lbl_IsWaterLoadApplied.Enabled = True
                ntxt_WaterHead.Enabled = True
            Case False
                lbl_IsWaterLoadApplied.Enabled = False
                ntxt_WaterHead.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Resets only five values: pavement thickness 10, water head 0, embankment install, compacted
    ''' backfill and water load on. Fill heights, the multiple-fill-heights flag and the trench
    ''' factor keep their current model values.
    ''' </summary>
    Private Sub btn_RestoreDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_RestoreDefaults.Click
        'Fill
        With frm_01_MainAppForm.TheCulvert.Geometry
            .dblPvmtThick = 10
            .dblWaterHeadIO = 0
        End With

        'Options
        With frm_01_MainAppForm.TheCulvert.CulvertOptions
            .bIsInstallConditionEmbank = True
            .bIsBacfillCompacted = True
            .bIsWaterLoadApplied = True
        End With
        ' Reloading pushes the new defaults into the controls; the change events it raises write
        ' the same values back to the model.
        Call frm_06_DesignFillProperties_LoadValues()
    End Sub

    ''' <summary>
    ''' Fills the controls from the model and must run before the user edits, since the LostFocus
    ''' handlers would otherwise copy stale control text into the model.
    ''' </summary>
    Public Sub frm_06_DesignFillProperties_LoadValues()
        'Fill Height
        With frm_01_MainAppForm.TheCulvert.Geometry
            ntxt_MinFillHeight.Text = .dblMinFillHeightIO
            ntxt_MaxFillHeight.Text = .dblMaxFillHeightIO
            ntxt_IncFillHeight.Text = .dblIncFillHeightIO
            ntxt_FillDepth.Text = .dblFillDepthIO
            ntxt_PavementThick.Text = .dblPvmtThick
            ntxt_WaterHead.Text = .dblWaterHeadIO
        End With

        'Soil-Structure Interaction Factor
        With frm_01_MainAppForm.TheCulvert.Materials
            ntxt_SoilStructFactorTrench.Text = .dblSoilStructFactorTrench
        End With

        'Options
        With frm_01_MainAppForm.TheCulvert.CulvertOptions

            chk_MultipleFillHeights.Checked = .bIsDesignForMultipleFillHeights 'Fill
            ' Setting Checked raises CheckedChanged only when the value actually changes, so the
            ' enabled state is applied explicitly here to cover an unchanged value.
            UpdateFillHeight_Options()

            chk_bIsBacfillCompacted.Checked = .bIsBacfillCompacted  'Soil-Struct Interaction Factor
            ' A True flag selects index 0 and False selects index 1, matching the combo handler.
            ' Changing SelectedIndex raises that handler, which writes the same flag back.
            Select Case .bIsInstallConditionEmbank
                Case False
                    cbo_InstallationCondition.SelectedIndex = 1
                Case True
                    cbo_InstallationCondition.SelectedIndex = 0
            End Select

            ' Called directly for the same reason as the fill-height update: SelectedIndexChanged
            ' does not fire when the index is already the target.
            UpdateInstallationCondition()

            chk_IsWaterLoadApplied.Checked = .bIsWaterLoadApplied   'Hydrostatic Pressure Inside Culvert
            Update_WaterLoad()
        End With
    End Sub


    ''' <summary>
    ''' Each box reaches the model only on leaving it, not while typing. The Text string is assigned
    ''' straight to the model field, so any conversion follows that field's type.
    ''' </summary>
    Private Sub ntxt_MinFillHeight_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntxt_MinFillHeight.LostFocus
        With frm_01_MainAppForm.TheCulvert.Geometry
            .dblMinFillHeightIO = ntxt_MinFillHeight.Text
        End With
    End Sub
    Private Sub ntxt_MaxFillHeight_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntxt_MaxFillHeight.LostFocus
        With frm_01_MainAppForm.TheCulvert.Geometry
            .dblMaxFillHeightIO = ntxt_MaxFillHeight.Text
        End With
    End Sub
    Private Sub ntxt_IncFillHeight_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntxt_IncFillHeight.LostFocus
        With frm_01_MainAppForm.TheCulvert.Geometry
            .dblIncFillHeightIO = ntxt_IncFillHeight.Text
        End With
    End Sub
    Private Sub ntxt_FillDepth_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntxt_FillDepth.LostFocus
        With frm_01_MainAppForm.TheCulvert.Geometry
            .dblFillDepthIO = ntxt_FillDepth.Text
        End With
    End Sub
    Private Sub ntxt_PavementThick_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntxt_PavementThick.LostFocus
        With frm_01_MainAppForm.TheCulvert.Geometry
            .dblPvmtThick = ntxt_PavementThick.Text
        End With
    End Sub
    Private Sub ntxt_WaterHead_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntxt_WaterHead.LostFocus
        With frm_01_MainAppForm.TheCulvert.Geometry
            .dblWaterHeadIO = ntxt_WaterHead.Text
        End With
    End Sub

    ''' <summary>
    ''' This handler is the only one that writes the value and then reads it back from the model
    ''' into the box.
    ''' </summary>
    Private Sub ntxt_SoilStructFactorTrench_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntxt_SoilStructFactorTrench.LostFocus
        With frm_01_MainAppForm.TheCulvert.Materials
            .dblSoilStructFactorTrench = ntxt_SoilStructFactorTrench.Text
        End With
        ntxt_SoilStructFactorTrench.Text = frm_01_MainAppForm.TheCulvert.Materials.dblSoilStructFactorTrench 'update in case textbox resets to a default
    End Sub

    Private Sub chk_bIsBacfillCompacted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_bIsBacfillCompacted.CheckedChanged
        ' Writes the flag even while the checkbox is disabled for trench installs, so the stored
        ' compaction choice survives switching installation condition.
        frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsBacfillCompacted = chk_bIsBacfillCompacted.Checked
    End Sub

End Class
