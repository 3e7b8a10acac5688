''' <summary>
''' Lets the user edit the culvert's material properties, reading and writing the Materials object
''' held by frm_01_MainAppForm.TheCulvert directly instead of keeping a local copy. On load,
''' LoadValues fills the controls from that object, multiplying unit weights by 16000 and mapping
''' strengths to combo indexes. Each text box writes its value back when it loses focus, and each
''' combo writes back whenever its selection changes. Restore Defaults overwrites the stored values
''' and then reloads the controls.
''' </summary>
Public Class frm_13_MetricRatingMaterials

	Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
		Me.Close()
	End Sub

    Private Sub frm_13_MetricRatingMaterials_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Everything is handled as it happens 
    End Sub

    Private Sub frm_13_MetricRatingMaterials_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        frm_13_MetricRatingMaterials_LoadValues()
    End Sub

    ''' <summary>
    ''' Defaults are in the stored unit, so 0.15 and 0.12 appear as 2400 and 1920 once LoadValues
    ''' multiplies them by 16000.
    ''' </summary>
    Private Sub btn_RestoreDefaults_Click(sender As Object, e As EventArgs) Handles btn_RestoreDefaults.Click
        Dim tempMaterial As cls_Materials

        tempMaterial = frm_01_MainAppForm.TheCulvert.Materials

        With tempMaterial
            .dblConcWtIO = 0.15
            .dblConcCompStr = 4.0
            .dblSoilWtIO = 0.12
            .dblSoilIntFricAng = 30.0
            .dblPvmtWtIO = 0.15
            .dblReinfYieldStr = 60.0
        End With

        ' Reloading is needed because otherwise a text box still holding its old text would write
        ' that stale value back when it next loses focus.
        Call frm_13_MetricRatingMaterials_LoadValues()

    End Sub

    Sub frm_13_MetricRatingMaterials_LoadValues()
        Dim tempMaterial As cls_Materials

        tempMaterial = frm_01_MainAppForm.TheCulvert.Materials

        With tempMaterial
            ' Scales the stored value by 16000 and rounds to a whole number, so 0.15 is shown as
            ' 2400.
            ntxt_ConcUnitWeight.Text = CStr(System.Math.Round(.dblConcWtIO() * 16000))
            Select Case .dblConcCompStr
                Case 2.5 : cbo_ConcCompStrength.SelectedIndex = 0
                Case 3.0 : cbo_ConcCompStrength.SelectedIndex = 1
                Case 3.5 : cbo_ConcCompStrength.SelectedIndex = 2
                Case 4.0 : cbo_ConcCompStrength.SelectedIndex = 3
                Case 4.5 : cbo_ConcCompStrength.SelectedIndex = 4
                Case 5.0 : cbo_ConcCompStrength.SelectedIndex = 5
                Case 5.5 : cbo_ConcCompStrength.SelectedIndex = 6
                Case 6.0 : cbo_ConcCompStrength.SelectedIndex = 7
                Case 7.0 : cbo_ConcCompStrength.SelectedIndex = 8
                Case 7.5 : cbo_ConcCompStrength.SelectedIndex = 9
                ' An unlisted strength selects index 3 (4.0); if that changes the selection, the
                ' change handler then stores 4.0 in place of the original value.
                Case Else : cbo_ConcCompStrength.SelectedIndex = 3
            End Select
            ntxt_SoilUnitWeight.Text = CStr(System.Math.Round(.dblSoilWtIO() * 16000))
            ntxt_SoilIntFricAng.Text = CStr(.dblSoilIntFricAng())
            ' The stored double is compared against whole numbers, so 60.0 matches Case 60;
            ' anything else falls back to index 3 (60).
            Select Case .dblReinfYieldStr
                Case 36 : cbo_ReinfYieldStr.SelectedIndex = 0
                Case 40 : cbo_ReinfYieldStr.SelectedIndex = 1
                Case 50 : cbo_ReinfYieldStr.SelectedIndex = 2
                Case 60 : cbo_ReinfYieldStr.SelectedIndex = 3
                Case Else : cbo_ReinfYieldStr.SelectedIndex = 3
            End Select
            ntxt_PvmtWt.Text = CStr(System.Math.Round(.dblPvmtWtIO() * 16000))
        End With
        ' This only clears the local reference; the shared Materials object keeps the updated
        ' values.
        tempMaterial = Nothing
    End Sub

    Private Sub ntxt_ConcUnitWeight_LostFocus(sender As Object, e As EventArgs) Handles ntxt_ConcUnitWeight.LostFocus
        ' This reverses the load scaling, rounding to three decimals, so 2410 becomes 0.151 and
        ' reloads as 2416. CDbl throws on empty or non-numeric text.
        frm_01_MainAppForm.TheCulvert.Materials.dblConcWtIO = System.Math.Round(CDbl(ntxt_ConcUnitWeight.Text) / 16000, 3)
    End Sub

    Private Sub cbo_ConcCompStrength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_ConcCompStrength.SelectedIndexChanged
        Dim tempMaterials As cls_Materials

        tempMaterials = frm_01_MainAppForm.TheCulvert.Materials

        With tempMaterials
            ' These indexes must stay in the same order as the mapping in LoadValues. An index of
            ' -1 (no selection) matches no case and leaves the stored strength unchanged.
            Select Case cbo_ConcCompStrength.SelectedIndex
                Case 0 : .dblConcCompStr = 2.5
                Case 1 : .dblConcCompStr = 3.0
                Case 2 : .dblConcCompStr = 3.5
                Case 3 : .dblConcCompStr = 4.0
                Case 4 : .dblConcCompStr = 4.5
                Case 5 : .dblConcCompStr = 5.0
                Case 6 : .dblConcCompStr = 5.5
                Case 7 : .dblConcCompStr = 6.0
                Case 8 : .dblConcCompStr = 7.0
                Case 9 : .dblConcCompStr = 7.5
            End Select
        End With

        tempMaterials = Nothing
    End Sub

    Private Sub ntxt_SoilUnitWeight_LostFocus(sender As Object, e As EventArgs) Handles ntxt_SoilUnitWeight.LostFocus
        frm_01_MainAppForm.TheCulvert.Materials.dblSoilWtIO = System.Math.Round(CDbl(ntxt_SoilUnitWeight.Text) / 16000, 3)
    End Sub

    Private Sub ntxt_SoilIntFricAng_LostFocus(sender As Object, e As EventArgs) Handles ntxt_SoilIntFricAng.LostFocus
        ' The angle is stored exactly as typed, with no scaling or rounding.
        frm_01_MainAppForm.TheCulvert.Materials.dblSoilIntFricAng = CDbl(ntxt_SoilIntFricAng.Text)
    End Sub

    Private Sub cbo_ReinfYieldStr_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_ReinfYieldStr.SelectedIndexChanged
        Dim tempMaterials As cls_Materials

        tempMaterials = frm_01_MainAppForm.TheCulvert.Materials

        With tempMaterials
            ' Like the strength list, this mapping must mirror LoadValues, and unmatched indexes
            ' leave the value unchanged.
            Select Case cbo_ReinfYieldStr.SelectedIndex
                Case 0 : .dblReinfYieldStr = 36.0
                Case 1 : .dblReinfYieldStr = 40.0
                Case 2 : .dblReinfYieldStr = 50.0
                Case 3 : .dblReinfYieldStr = 60.0
            End Select
        End With

        tempMaterials = Nothing
    End Sub

    Private Sub ntxt_PvmntWt_LostFocus(sender As Object, e As EventArgs) Handles ntxt_PvmtWt.LostFocus
        ' This uses the same /16000 scaling and three-decimal rounding as the other unit weights.
        frm_01_MainAppForm.TheCulvert.Materials.dblPvmtWtIO = System.Math.Round(CDbl(ntxt_PvmtWt.Text) / 16000, 3)
    End Sub

End Class
