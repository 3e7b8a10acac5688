''' <summary>
''' A dialog for editing the culvert's material properties, which live on the shared
''' frm_01_MainAppForm.TheCulvert.Materials object rather than on this form. Loading copies the
''' stored values into the text boxes. Each box writes its text back to the matching field when it
''' loses focus, so the shared object is updated one field at a time. Restore Defaults writes fixed
''' values straight to the shared object and then refreshes the boxes from it.
''' </summary>
Public Class frm_12_EnglishRatingMaterials

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

    Private Sub frm_12_EnglishRatingMaterials_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    End Sub

    Private Sub frm_12_EnglishRatingMaterials_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills the boxes from whatever values the shared object already holds, so earlier edits
        ' reappear when the form is reopened.
        frm_12_EnglishRatingMaterials_LoadValues()
    End Sub

    Private Sub btn_RestoreDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_RestoreDefaults.Click
        ' Writes straight to the shared object, so the defaults take effect without any box losing
        ' focus; water weight and max aggregate size are reset too, although no box shows them.
        With frm_01_MainAppForm.TheCulvert.Materials
            .dblConcWtIO = 0.15 : ' Unit weight of Concrete kcf
            .dblConcCompStr = 4.0 : ' Concrete compressive strength ksi
            .dblSoilWtIO = 0.12 : ' Soil unit Weight kcf
            .dblSoilIntFricAng = 30.0#
            .dblWaterWtIO = 0.0624 : 'Weight of Water
            .dblPvmtWtIO = 0.15 : ' Pavement unit weight
            .dblReinfYieldStr = 60.0 : ' Rebar yield strength ksi
            .dblMaxAggSize = 0.75 : ' Max Aggregate Size
        End With
        ' Needed because setting the fields does not update the boxes, and a later LostFocus would
        ' copy the old text back over the defaults.
        Call frm_12_EnglishRatingMaterials_LoadValues()
    End Sub

    ''' <summary>
    ''' Copies from the model to the boxes only, covering six of the eight material fields.
    ''' </summary>
    Sub frm_12_EnglishRatingMaterials_LoadValues()
        With frm_01_MainAppForm.TheCulvert.Materials
            ntxt_ConcUnitWeight.Text = .dblConcWtIO
            ntxt_ConcCompStrength.Text = .dblConcCompStr
            ntxt_SoilUnitWeight.Text = .dblSoilWtIO
            ntxt_SoilIntFricAng.Text = .dblSoilIntFricAng
            ntxt_PvmtWt.Text = .dblPvmtWtIO
            ntxt_ReinfYieldStr.Text = .dblReinfYieldStr
        End With
    End Sub

    ''' <summary>
    ''' Each LostFocus handler implicitly converts its box's text to the field's type and stores it
    ''' on the shared object.
    ''' </summary>
    Private Sub ntxt_ConcUnitWeight_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxt_ConcUnitWeight.LostFocus
        frm_01_MainAppForm.TheCulvert.Materials.dblConcWtIO = ntxt_ConcUnitWeight.Text
    End Sub

    Private Sub ntxt_ConcCompStrength_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxt_ConcCompStrength.LostFocus
        frm_01_MainAppForm.TheCulvert.Materials.dblConcCompStr = ntxt_ConcCompStrength.Text
    End Sub

    Private Sub ntxt_SoilUnitWeight_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxt_SoilUnitWeight.LostFocus
        frm_01_MainAppForm.TheCulvert.Materials.dblSoilWtIO = ntxt_SoilUnitWeight.Text
    End Sub

    Private Sub ntxt_SoilIntFricAng_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxt_SoilIntFricAng.LostFocus
        frm_01_MainAppForm.TheCulvert.Materials.dblSoilIntFricAng = ntxt_SoilIntFricAng.Text
    End Sub

    Private Sub ntxt_PvmntWt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxt_PvmtWt.LostFocus
        frm_01_MainAppForm.TheCulvert.Materials.dblPvmtWtIO = ntxt_PvmtWt.Text
    End Sub
    Private Sub ntxt_ReinfYieldStr_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxt_ReinfYieldStr.LostFocus
        frm_01_MainAppForm.TheCulvert.Materials.dblReinfYieldStr = ntxt_ReinfYieldStr.Text
    End Sub
End Class
