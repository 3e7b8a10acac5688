''' <summary>
''' Shows and edits a culvert's fill depth, pavement thickness, trench soil-structure factor,
''' installation condition and backfill compaction in millimetres, while the shared culvert object
''' on the main form stores depth in feet and thickness in inches. On load and after restoring
''' defaults, the stored values are converted to millimetres and written into the controls. Each
''' text box writes its value back, converted, when it loses focus. The checkbox and combo box store
''' their state when they change. The combo's index 0 or 1 sets the embankment flag and decides
''' whether the compaction checkbox or the trench-factor box is enabled.
''' </summary>
Public Class frm_08_MetricRatingFillProperties

    '-----------------------------------------------------------------------------------------
    '   USEFUL FORMULAS
    '
    '   1000 mm = 1m = 39.3700787 in; 
    '   1 in = 25.4 mm
    '-----------------------------------------------------------------------------------------

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        ' Values are written to the culvert object as each control loses focus or changes, so
        ' closing needs no separate save step.
        Me.Close()
    End Sub

    Private Sub frm_08_MetricRatingFillProperties_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub frm_08_MetricRatingFillProperties_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '-----------------------------------------------------------------------------------------
        '   LOAD INITIAL VALUES
        '-----------------------------------------------------------------------------------------
        frm_08_MetricRatingFillProperties_LoadValues()
    End Sub

#Region " SoilStructFactor Checked Changed Event"

    '-----------------------------------------------------------------------------------------
    '   SOIL STRUCTURE INTERACTION FACTOR
    '-----------------------------------------------------------------------------------------
    Private Sub cbo_InstallationCondition_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_InstallationCondition.SelectedIndexChanged
        ' Only the combo's index is read here, so enabling the controls before storing the flag
        ' gives the same result. For example, index 1 stores False, enables the trench factor and
        ' disables the compaction checkbox.
        Call UpdateInstallationCondition()

        With frm_01_MainAppForm.TheCulvert.CulvertOptions
            Select Case cbo_InstallationCondition.SelectedIndex
                Case 0 'Embankment
                    .bIsInstallConditionEmbank = True
                Case 1 'Trench
                    .bIsInstallConditionEmbank = False
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Only indexes 0 and 1 are handled; any other index, such as -1 when nothing is selected,
    ''' leaves both controls' Enabled state as it was.
    ''' </summary>
    Public Sub UpdateInstallationCondition()
        Select Case cbo_InstallationCondition.SelectedIndex
            Case 0 'Embankment
                chk_bIsBacfillCompacted.Enabled = True
                ntxt_SoilStructFactorTrench.Enabled = False
            Case 1 'Trench
                chk_bIsBacfillCompacted.Enabled = False
                ntxt_SoilStructFactorTrench.Enabled = True
        End Select
    End Sub


#End Region

#Region " Sub procedures "

    ''' <summary>
    ''' A 250 mm default gives 250 / 25.4 = 9.8425, stored as 9.84 in. The reload then shows
    ''' Round(9.84 * 25.4) = Round(249.936) = 250 mm.
    ''' </summary>
    Private Sub btn_RestoreDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_RestoreDefaults.Click

        '-----------------------------------------------------------------------------------------
        '   RESTORE PROPERTIES TO THEIR DEFAULT VALUES
        '-----------------------------------------------------------------------------------------

        ' Convert from Millimeters to Inches
        frm_01_MainAppForm.TheCulvert.Geometry.dblPvmtThick = Math.Round(250 / 25.4, 2)

        'Selects 'Embankment' initally
        With frm_01_MainAppForm.TheCulvert.CulvertOptions
            .bIsInstallConditionEmbank = True
            .bIsBacfillCompacted = True
        End With

        ' Setting Checked and SelectedIndex during the reload fires their change handlers, which
        ' write the same values back to the culvert object.
        frm_08_MetricRatingFillProperties_LoadValues()

    End Sub

    ''' <summary>
    ''' Feet become millimetres through 12 in per foot, so 2.5 ft shows as 2.5 * 12 * 25.4 = 762 mm.
    ''' Math.Round with no digits gives whole millimetres and rounds halves to even.
    ''' </summary>
    Public Sub frm_08_MetricRatingFillProperties_LoadValues()

        Dim bIsTrue As Boolean = True

        With frm_01_MainAppForm.TheCulvert.Geometry

            ' Convert from Feet to Millimeters
            ntxt_FillDepth.Text = CStr(Math.Round(.dblFillDepthIO * 12 * 25.4))

            ' Convert from Inches to Millimeters
            ntxt_PavementThick.Text = CStr(Math.Round(.dblPvmtThick * 25.4))

        End With

        With frm_01_MainAppForm.TheCulvert.Materials

            ntxt_SoilStructFactorTrench.Text = CStr(.dblSoilStructFactorTrench)

        End With

        With frm_01_MainAppForm.TheCulvert.CulvertOptions
            chk_bIsBacfillCompacted.Checked = .bIsBacfillCompacted

            ' Matching against bIsTrue works like an If test: True selects Embankment (index 0),
            ' and anything else selects Trench (index 1).
            Select Case .bIsInstallConditionEmbank
                Case Is = bIsTrue 'Embankment
                    cbo_InstallationCondition.SelectedIndex = 0
                Case Else  'Trench
                    cbo_InstallationCondition.SelectedIndex = 1
            End Select

            ' Called directly because SelectedIndexChanged does not fire when the index is already
            ' the value being set, and then the enabled states would not refresh.
            Call UpdateInstallationCondition()
        End With

    End Sub

    ''' <summary>
    ''' 762 mm / 25.4 / 12 = 2.5 ft, kept to 3 decimals. CDbl raises an exception if the text is
    ''' empty or not a number.
    ''' </summary>
    Private Sub ntxt_FillDepth_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntxt_FillDepth.LostFocus
        '-----------------------------------------------------------------------------------------
        '   FILL DEPTH
        '-----------------------------------------------------------------------------------------

        ' Get user entry
        ' Convert from Millimeters to Feet
        frm_01_MainAppForm.TheCulvert.Geometry.dblFillDepthIO = _
                Math.Round(CDbl(ntxt_FillDepth.Text) / 25.4 / 12, 3)

    End Sub

    ''' <summary>
    ''' Kept to 2 decimals, so 250 mm is stored as 9.84 in.
    ''' </summary>
    Private Sub ntxt_PavementThick_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntxt_PavementThick.LostFocus
        '-----------------------------------------------------------------------------------------
        '   PAVEMENT THICKNESS
        '-----------------------------------------------------------------------------------------

        ' Convert from Millimeters to Inches
        frm_01_MainAppForm.TheCulvert.Geometry.dblPvmtThick = _
                Math.Round(CDbl(ntxt_PavementThick.Text) / 25.4, 2)

    End Sub

    Private Sub ntxt_SoilStructFactorTrench_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntxt_SoilStructFactorTrench.LostFocus
        '-----------------------------------------------------------------------------------------
        '   SOIL STRUCTURE INTERACTION FACTOR
        '-----------------------------------------------------------------------------------------
        frm_01_MainAppForm.TheCulvert.Materials.dblSoilStructFactorTrench = _
            CDbl(ntxt_SoilStructFactorTrench.Text)
        ' The factor has no units and is not converted. Writing it back shows the Double's own
        ' formatting, so "1.50" becomes "1.5".
        ntxt_SoilStructFactorTrench.Text = _
            CStr(frm_01_MainAppForm.TheCulvert.Materials.dblSoilStructFactorTrench)
    End Sub

    Private Sub chk_bIsBacfillCompacted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_bIsBacfillCompacted.CheckedChanged
        '-----------------------------------------------------------------------------------------
        '   IS BACKFILL COMPACTED
        '-----------------------------------------------------------------------------------------
        frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsBacfillCompacted = chk_bIsBacfillCompacted.Checked
    End Sub


#End Region


End Class
