''' <summary>
''' Shows and edits the rating load and capacity factors kept in
''' frm_01_MainAppForm.TheCulvert.LoadFactors, with one text box for each factor. On load, and again
''' after defaults are restored, frm_17_RatingLoadFactor_LoadValues copies each factor into its box.
''' Each box's LostFocus handler copies its text back into the matching member, so the form keeps no
''' copy of its own and the shared culvert object holds the only values. Restore Defaults swaps in a
''' fresh cls_LoadFactors and then reloads the boxes. That order matters because every handler
''' writes to whatever object TheCulvert.LoadFactors holds at the moment focus leaves a box.
''' </summary>
Public Class frm_17_RatingLoadFactor

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

    Private Sub frm_17_RatingLoadFactor_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    ''' <summary>
    ''' Fills the boxes from the culvert's current factors before the form is shown, so the form
    ''' opens with stored values and not designer defaults.
    ''' </summary>
    Private Sub frm_17_RatingLoadFactor_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.frm_17_RatingLoadFactor_LoadValues()
    End Sub

    Private Sub btn_RestoreDefaults_Click(sender As Object, e As EventArgs) Handles btn_RestoreDefaults.Click
        ' Replaces the whole factor object rather than resetting members one by one, so every
        ' factor, including ones not shown here, takes whatever a newly constructed
        ' cls_LoadFactors holds.
        frm_01_MainAppForm.TheCulvert.LoadFactors = New cls_LoadFactors()
        ' Reloading must follow the swap. Without it the boxes would still show the old numbers,
        ' and the next LostFocus would copy an old value into the new object, mixing old and
        ' default factors.
        frm_17_RatingLoadFactor_LoadValues()
    End Sub

    ''' <summary>
    ''' Public, so code outside this form can refresh the boxes after it changes or replaces
    ''' TheCulvert.LoadFactors. It only reads the model and never writes to it.
    ''' </summary>
    Public Sub frm_17_RatingLoadFactor_LoadValues()
        ' With evaluates TheCulvert.LoadFactors once, so all boxes below come from one object.
        ' Each member is turned into text by implicit conversion when assigned to Text.
        With frm_01_MainAppForm.TheCulvert.LoadFactors
            'Strength 1
            ntxt_S1_DC_MaxGamma.Text = .dblLRFR_Strength1_DC_MaxGamma
            ntxt_S1_DC_MinGamma.Text = .dblLRFR_Strength1_DC_MinGamma
            ntxt_S1_DW_MaxGamma.Text = .dblLRFR_Strength1_DW_MaxGamma
            ntxt_S1_DW_MinGamma.Text = .dblLRFR_Strength1_DW_MinGamma
            ntxt_S1_EH_MaxGamma.Text = .dblLRFR_Strength1_EH_MaxGamma
            ntxt_S1_EH_MinGamma.Text = .dblLRFR_Strength1_EH_MinGamma
            ntxt_S1_EV_MaxGamma.Text = .dblLRFR_Strength1_EV_MaxGamma
            ntxt_S1_EV_MinGamma.Text = .dblLRFR_Strength1_EV_MinGamma
            ' Strength 1 has three live-load gammas, one each for design inventory, design
            ' operating and legal loading. Strength 2 below has a single permit gamma instead.
            ntxt_S1_LLIM_Dsn_Inv_Gamma.Text = .dblLRFR_Strength1_LLIM_Gamma_Dsn_Inv
            ntxt_S1_LLIM_Dsn_Opr_Gamma.Text = .dblLRFR_Strength1_LLIM_Gamma_Dsn_Opr
            ntxt_S1_LLIM_Legal_Gamma.Text = .dblLRFR_Strength1_LLIM_Gamma_Legal

            'Strength 2
            ntxt_S2_DC_MaxGamma.Text = .dblLRFR_Strength2_DC_MaxGamma
            ntxt_S2_DC_MinGamma.Text = .dblLRFR_Strength2_DC_MinGamma
            ntxt_S2_DW_MaxGamma.Text = .dblLRFR_Strength2_DW_MaxGamma
            ntxt_S2_DW_MinGamma.Text = .dblLRFR_Strength2_DW_MinGamma
            ntxt_S2_EH_MaxGamma.Text = .dblLRFR_Strength2_EH_MaxGamma
            ntxt_S2_EH_MinGamma.Text = .dblLRFR_Strength2_EH_MinGamma
            ntxt_S2_EV_MaxGamma.Text = .dblLRFR_Strength2_EV_MaxGamma
            ntxt_S2_EV_MinGamma.Text = .dblLRFR_Strength2_EV_MinGamma
            ntxt_S2_LLIM_Permit_Gamma.Text = .dblLRFR_Strength2_LLIM_Gamma_Permit

            'Capacity Factors
            ntxt_ConditionFactor.Text = .dblLRFR_ConditionFactor
            ntxt_SystemFactor.Text = .dblLRFR_SystemFactor

            'Load Factor Rating
            ntxt_LFR_Gamma.Text = .dblLFR_Gamma

            'Beta
            ntxt_LFR_Beta_DC.Text = .dblLFR_Beta_DC
            ntxt_LFR_Beta_LLIM_Inv.Text = .dblLFR_Beta_LLIM_Inv
            ntxt_LFR_Beta_LLIM_Opr.Text = .dblLFR_Beta_LLIM_Opr
            ntxt_LFR_Beta_EV.Text = .dblLFR_Beta_EV
            ntxt_LFR_Beta_MaxEH.Text = .dblLFR_Beta_MaxEH
            ntxt_LFR_Beta_MinEH.Text = .dblLFR_Beta_MinEH
        End With
    End Sub

    ' Strength 1 DC Max Gamma
    Private Sub ntxt_S1_DC_MaxGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_DC_MaxGamma.LostFocus
        ' Writes the box's text back into the model only when focus leaves the box, not on each
        ' keystroke. The path through frm_01_MainAppForm.TheCulvert is read anew on each event, so
        ' after Restore Defaults the value goes into the new object. The string is converted
        ' implicitly to the member's type on assignment.
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_DC_MaxGamma = ntxt_S1_DC_MaxGamma.Text
    End Sub

    ' Strength 1 DC Min Gamma
    Private Sub ntxt_S1_DC_MinGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_DC_MinGamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_DC_MinGamma = ntxt_S1_DC_MinGamma.Text
    End Sub

    ' Strength 1 DW Max Gamma
    Private Sub ntxt_S1_DW_MaxGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_DW_MaxGamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_DW_MaxGamma = ntxt_S1_DW_MaxGamma.Text
    End Sub

    ' Strength 1 DW Min Gamma
    Private Sub ntxt_S1_DW_MinGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_DW_MinGamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_DW_MinGamma = ntxt_S1_DW_MinGamma.Text
    End Sub

    ' Strength 1 EH Max Gamma
    Private Sub ntxt_S1_EH_MaxGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_EH_MaxGamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_EH_MaxGamma = ntxt_S1_EH_MaxGamma.Text
    End Sub

    ' Strength 1 EH Min Gamma
    Private Sub ntxt_S1_EH_MinGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_EH_MinGamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_EH_MinGamma = ntxt_S1_EH_MinGamma.Text
    End Sub

    ' Strength 1 EV Max Gamma
    Private Sub ntxt_S1_EV_MaxGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_EV_MaxGamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_EV_MaxGamma = ntxt_S1_EV_MaxGamma.Text
    End Sub

    ' Strength 1 EV Min Gamma
    Private Sub ntxt_S1_EV_MinGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_EV_MinGamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_EV_MinGamma = ntxt_S1_EV_MinGamma.Text
    End Sub

    ' Strength 1 LL + IM/LS Design Inventory Gamma
    Private Sub ntxt_S1_LLIM_Dsn_Inv_Gamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_LLIM_Dsn_Inv_Gamma.LostFocus
        ' Each LostFocus handler below follows the same pattern as the one above: one box maps to
        ' exactly one member, and the member names match those read in
        ' frm_17_RatingLoadFactor_LoadValues.
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_LLIM_Gamma_Dsn_Inv = ntxt_S1_LLIM_Dsn_Inv_Gamma.Text
    End Sub

    ' Strength 1 LL + IM/LS Design Operating Gamma
    Private Sub ntxt_S1_LLIM_Dsn_Opr_Gamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_LLIM_Dsn_Opr_Gamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_LLIM_Gamma_Dsn_Opr = ntxt_S1_LLIM_Dsn_Opr_Gamma.Text
    End Sub

    ' Strength 1 LL + IM/LS Legal Gamma
    Private Sub ntxt_S1_LLIM_Legal_Gamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_LLIM_Legal_Gamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_LLIM_Gamma_Legal = ntxt_S1_LLIM_Legal_Gamma.Text
    End Sub

    ' Strength 2 DC Max Gamma
    Private Sub ntxt_S2_DC_MaxGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_DC_MaxGamma.LostFocus
        ' Strength 2 values are stored in their own members, so editing a Strength 2 box leaves
        ' the Strength 1 factor of the same load type unchanged.
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_DC_MaxGamma = ntxt_S2_DC_MaxGamma.Text
    End Sub

    ' Strength 2 DC Min Gamma
    Private Sub ntxt_S2_DC_MinGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_DC_MinGamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_DC_MinGamma = ntxt_S2_DC_MinGamma.Text
    End Sub

    ' Strength 2 DW Max Gamma
    Private Sub ntxt_S2_DW_MaxGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_DW_MaxGamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_DW_MaxGamma = ntxt_S2_DW_MaxGamma.Text
    End Sub

    ' Strength 2 DW Min Gamma
    Private Sub ntxt_S2_DW_MinGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_DW_MinGamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_DW_MinGamma = ntxt_S2_DW_MinGamma.Text
    End Sub

    ' Strength 2 EH Max Gamma
    Private Sub ntxt_S2_EH_MaxGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_EH_MaxGamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_EH_MaxGamma = ntxt_S2_EH_MaxGamma.Text
    End Sub

    ' Strength 2 EH Min Gamma
    Private Sub ntxt_S2_EH_MinGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_EH_MinGamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_EH_MinGamma = ntxt_S2_EH_MinGamma.Text
    End Sub

    ' Strength 2 EV Max Gamma
    Private Sub ntxt_S2_EV_MaxGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_EV_MaxGamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_EV_MaxGamma = ntxt_S2_EV_MaxGamma.Text
    End Sub

    ' Strength 2 EV Min Gamma
    Private Sub ntxt_S2_EV_MinGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_EV_MinGamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_EV_MinGamma = ntxt_S2_EV_MinGamma.Text
    End Sub

    ' Strength 2 LL + IM/LS Permit Gamma
    Private Sub ntxt_S2_LLIM_Permit_Gamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_LLIM_Permit_Gamma.LostFocus
        ' The permit gamma exists only under Strength 2; Strength 1 has no permit member to
        ' update.
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_LLIM_Gamma_Permit = ntxt_S2_LLIM_Permit_Gamma.Text
    End Sub

    ' Capacity Factors
    Private Sub ntxt_ConditionFactor_LostFocus(sender As Object, e As EventArgs) Handles ntxt_ConditionFactor.LostFocus
        ' Condition and system factors are written back the same way as the gammas: one box, one
        ' member, on LostFocus.
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_ConditionFactor = ntxt_ConditionFactor.Text
    End Sub

    Private Sub ntxt_SystemFactor_LostFocus(sender As Object, e As EventArgs) Handles ntxt_SystemFactor.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_SystemFactor = ntxt_SystemFactor.Text
    End Sub

    ' Load Factor Rating
    Private Sub ntxt_LFR_Gamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_LFR_Gamma.LostFocus
        ' Updates only the load factor rating gamma; the Strength 1 and Strength 2 gammas are
        ' untouched.
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblLFR_Gamma = ntxt_LFR_Gamma.Text
    End Sub

    ' Beta Factors
    Private Sub ntxt_LFR_Beta_DC_LostFocus(sender As Object, e As EventArgs) Handles ntxt_LFR_Beta_DC.LostFocus
        ' Each beta is stored independently. Entering a max EH beta, for example, does not change
        ' the min EH beta or any gamma.
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblLFR_Beta_DC = ntxt_LFR_Beta_DC.Text
    End Sub
    Private Sub ntxt_LFR_Beta_LLIM_Inv_LostFocus(sender As Object, e As EventArgs) Handles ntxt_LFR_Beta_LLIM_Inv.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblLFR_Beta_LLIM_Inv = ntxt_LFR_Beta_LLIM_Inv.Text
    End Sub
    Private Sub ntxt_LFR_Beta_LLIM_Opr_LostFocus(sender As Object, e As EventArgs) Handles ntxt_LFR_Beta_LLIM_Opr.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblLFR_Beta_LLIM_Opr = ntxt_LFR_Beta_LLIM_Opr.Text
    End Sub
    Private Sub ntxt_LFR_Beta_EV_LostFocus(sender As Object, e As EventArgs) Handles ntxt_LFR_Beta_EV.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblLFR_Beta_EV = ntxt_LFR_Beta_EV.Text
    End Sub
    Private Sub ntxt_LFR_Beta_MaxEH_LostFocus(sender As Object, e As EventArgs) Handles ntxt_LFR_Beta_MaxEH.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblLFR_Beta_MaxEH = ntxt_LFR_Beta_MaxEH.Text
    End Sub
    Private Sub ntxt_LFR_Beta_MinEH_LostFocus(sender As Object, e As EventArgs) Handles ntxt_LFR_Beta_MinEH.LostFocus
        ' Last of the write-back handlers. Each box shown by frm_17_RatingLoadFactor_LoadValues
        ' has exactly one LostFocus handler that writes its member back.
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblLFR_Beta_MinEH = ntxt_LFR_Beta_MinEH.Text
    End Sub

End Class
