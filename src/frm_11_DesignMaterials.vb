''' <summary>
''' Lets the user view and edit the material properties held in
''' frm_01_MainAppForm.TheCulvert.Materials, which this form reads and writes directly with no local
''' copy. Loading the form and restoring defaults both run frm_11_DesignMaterials_LoadValues to copy
''' the stored values into the controls. Each text box writes its value back when it loses focus.
''' The reinforcement combo box turns its selected index into a yield strength and grade pair. Edits
''' therefore take effect at once, not when the form closes.
''' </summary>
Public Class frm_11_DesignMaterials
    '------------------
    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub
    '------------------
    Private Sub frm_11_DesignMaterials_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub
    '------------------
    Private Sub frm_11_DesignMaterials_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        '~~~~~~~~~~~~
        Call frm_11_DesignMaterials_LoadValues()
        '~~~~~~~~~~~~
    End Sub
    '------------------
    Private Sub btn_RestoreDefaults_Click(sender As Object, e As EventArgs) Handles btn_RestoreDefaults.Click

        ' Overwrites the shared materials object, then reloads the controls so they show the new
        ' values; the default pair of yield 60 and grade 706 comes back as combo index 3.
        With frm_01_MainAppForm.TheCulvert.Materials

            .dblConcWtIO = 0.15
            .dblConcCompStr = 4
            .dblSoilWtIO = 0.12
            .dblSoilIntFricAng = 30
            .dblWaterWtIO = 0.0624
            .dblPvmtWtIO = 0.15
            .dblReinfYieldStr = 60
            .iReinfGrade = 706
            .dblMaxAggSize = 0.75

        End With

        '~~~~~~~~~~~~
        Call frm_11_DesignMaterials_LoadValues()
        '~~~~~~~~~~~~

    End Sub
    '------------------
    Sub frm_11_DesignMaterials_LoadValues()

        With frm_01_MainAppForm.TheCulvert.Materials

            ' Text is assigned from Double values by implicit conversion, so each box shows the
            ' number's default string form in the current culture.
            ntxt_ConcUnitWeight.Text = .dblConcWtIO
            ntxt_ConcCompStrength.Text = .dblConcCompStr
            ntxt_SoilUnitWeight.Text = .dblSoilWtIO
            ntxt_SoilIntFricAng.Text = .dblSoilIntFricAng
            ntxt_WaterWt.Text = .dblWaterWtIO
            ntxt_PvmntWt.Text = .dblPvmtWtIO

            ' This is the inverse of the mapping in cbo_ReinfDesignation_SelectedIndexChanged. A
            ' yield of 75 picks index 1 whatever the grade, and a yield or grade not listed here
            ' leaves the selection unchanged. Setting SelectedIndex to a new value raises
            ' SelectedIndexChanged, which writes the pair for that index back to Materials.
            Select Case .dblReinfYieldStr

                Case 60

                    Select Case .iReinfGrade

                        Case 615

                            cbo_ReinfDesignation.SelectedIndex = 0

                        Case 706

                            cbo_ReinfDesignation.SelectedIndex = 3

                    End Select

                Case 75

                    cbo_ReinfDesignation.SelectedIndex = 1

                Case 80

                    Select Case .iReinfGrade

                        Case 615

                            cbo_ReinfDesignation.SelectedIndex = 2

                        Case 706

                            cbo_ReinfDesignation.SelectedIndex = 4

                    End Select

            End Select

            ntxt_MaxAggSize.Text = .dblMaxAggSize

        End With

    End Sub
    '------------------
    Private Sub ntxt_ConcUnitWeight_LostFocus(sender As Object, e As EventArgs) Handles ntxt_ConcUnitWeight.LostFocus

        ' Runs on every focus loss, even without an edit. CDbl parses with the current culture and
        ' throws on empty or non-numeric text, and then the stored value stays as it was.
        frm_01_MainAppForm.TheCulvert.Materials.dblConcWtIO = CDbl(ntxt_ConcUnitWeight.Text)

    End Sub
    '------------------
    Private Sub ntxt_ConcCompStrength_LostFocus(sender As Object, e As EventArgs) Handles ntxt_ConcCompStrength.LostFocus

        frm_01_MainAppForm.TheCulvert.Materials.dblConcCompStr = CDbl(ntxt_ConcCompStrength.Text)

    End Sub
    '------------------
    Private Sub ntxt_SoilUnitWeight_LostFocus(sender As Object, e As EventArgs) Handles ntxt_SoilUnitWeight.LostFocus

        frm_01_MainAppForm.TheCulvert.Materials.dblSoilWtIO = CDbl(ntxt_SoilUnitWeight.Text)

    End Sub
    '------------------
    Private Sub ntxt_SoilIntFricAng_LostFocus(sender As Object, e As EventArgs) Handles ntxt_SoilIntFricAng.LostFocus

        frm_01_MainAppForm.TheCulvert.Materials.dblSoilIntFricAng = CDbl(ntxt_SoilIntFricAng.Text)

    End Sub
    '------------------
    Private Sub ntxt_WaterWt_LostFocus(sender As Object, e As EventArgs) Handles ntxt_WaterWt.LostFocus

        frm_01_MainAppForm.TheCulvert.Materials.dblWaterWtIO = CDbl(ntxt_WaterWt.Text)

    End Sub
    '------------------
    Private Sub ntxt_PvmntWt_LostFocus(sender As Object, e As EventArgs) Handles ntxt_PvmntWt.LostFocus

        frm_01_MainAppForm.TheCulvert.Materials.dblPvmtWtIO = CDbl(ntxt_PvmntWt.Text)

    End Sub
    '------------------
    Private Sub ntxt_MaxAggSize_LostFocus(sender As Object, e As EventArgs) Handles ntxt_MaxAggSize.LostFocus

        ' Same write-back pattern as the other text boxes, so the same parsing rules apply.
        frm_01_MainAppForm.TheCulvert.Materials.dblMaxAggSize = CDbl(ntxt_MaxAggSize.Text)

    End Sub
    '------------------
    Private Sub cbo_ReinfDesignation_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_ReinfDesignation.SelectedIndexChanged

        ' Each index sets yield and grade together; for example, index 2 stores 80 and 615. Any
        ' other index, such as -1 when nothing is selected, leaves both values as they were.
        Select Case cbo_ReinfDesignation.SelectedIndex

            Case 0

                frm_01_MainAppForm.TheCulvert.Materials.dblReinfYieldStr = 60
                frm_01_MainAppForm.TheCulvert.Materials.iReinfGrade = 615

            Case 1

                frm_01_MainAppForm.TheCulvert.Materials.dblReinfYieldStr = 75
                frm_01_MainAppForm.TheCulvert.Materials.iReinfGrade = 615

            Case 2

                frm_01_MainAppForm.TheCulvert.Materials.dblReinfYieldStr = 80
                frm_01_MainAppForm.TheCulvert.Materials.iReinfGrade = 615

            Case 3

                frm_01_MainAppForm.TheCulvert.Materials.dblReinfYieldStr = 60
                frm_01_MainAppForm.TheCulvert.Materials.iReinfGrade = 706

            Case 4

                frm_01_MainAppForm.TheCulvert.Materials.dblReinfYieldStr = 80
                frm_01_MainAppForm.TheCulvert.Materials.iReinfGrade = 706

        End Select

    End Sub
    '------------------
End Class
