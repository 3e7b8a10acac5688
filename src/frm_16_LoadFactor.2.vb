Partial Public Class frm_16_LoadFactor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies every load and exposure factor from the current culvert into its text box. Setting
    ''' Text does not raise LostFocus, so loading never writes anything back into the culvert. Call
    ''' this again whenever TheCulvert is replaced. Otherwise the boxes keep showing the old
    ''' culvert's numbers while edits go into the new one.
    ''' </summary>
    Public Sub frm_16_LoadFactor_LoadValues()
        ' Each Double becomes text through an implicit conversion that uses the current culture.
        ' CDbl in the handlers parses with that same culture. So under a comma-decimal culture
        ' 1.25 shows as 1,25 and still reads back as 1.25.
        With frm_01_MainAppForm.TheCulvert.LoadFactors
            ntxt_S1_DC_MaxGamma.Text = .dblStrength1_DC_MaxGamma
            ntxt_S1_DC_MinGamma.Text = .dblStrength1_DC_MinGamma
            ntxt_S1_DW_MaxGamma.Text = .dblStrength1_DW_MaxGamma
            ntxt_S1_DW_MinGamma.Text = .dblStrength1_DW_MinGamma
            ' Each assignment stands alone, so the order of these lines has no effect. What
            ' matters is that each box gets the field its LostFocus handler later writes.
            ' Otherwise a value would be shown from one slot and saved into another.
            ntxt_S1_EH_MaxGamma.Text = .dblStrength1_EH_MaxGamma
            ntxt_S1_EH_MinGamma.Text = .dblStrength1_EH_MinGamma
            ntxt_S1_EV_MaxGamma.Text = .dblStrength1_EV_MaxGamma
            ntxt_S1_EV_MinGamma.Text = .dblStrength1_EV_MinGamma
            ' LLIM, LS and WA have no Max and Min variants in LoadFactors as used here, so one box
            ' carries the whole factor for each of those loads.
            ntxt_S1_LLIM_Gamma.Text = .dblStrength1_LLIM_Gamma
            ntxt_S1_LS_Gamma.Text = .dblStrength1_LS_Gamma
            ntxt_S1_WA_Gamma.Text = .dblStrength1_WA_Gamma
            ' The Eta block copies the layout of the Gamma block above it. It covers the same
            ' seven loads, with Max and Min pairs only for DC, DW, EH and EV.
            ntxt_S1_DC_MaxEta.Text = .dblStrength1_DC_MaxEta
            ntxt_S1_DC_MinEta.Text = .dblStrength1_DC_MinEta
            ntxt_S1_DW_MaxEta.Text = .dblStrength1_DW_MaxEta
            ntxt_S1_DW_MinEta.Text = .dblStrength1_DW_MinEta
            ntxt_S1_EH_MaxEta.Text = .dblStrength1_EH_MaxEta
            ntxt_S1_EH_MinEta.Text = .dblStrength1_EH_MinEta
            ntxt_S1_EV_MaxEta.Text = .dblStrength1_EV_MaxEta
            ntxt_S1_EV_MinEta.Text = .dblStrength1_EV_MinEta
            ' LS Eta, like LLIM and WA, has one box, so its value applies to both extremes of that
            ' load.
            ntxt_S1_LLIM_Eta.Text = .dblStrength1_LLIM_Eta
            ntxt_S1_LS_Eta.Text = .dblStrength1_LS_Eta
            ntxt_S1_WA_Eta.Text = .dblStrength1_WA_Eta

            ntxt_S2_DC_MaxGamma.Text = .dblStrength2_DC_MaxGamma
            ntxt_S2_DC_MinGamma.Text = .dblStrength2_DC_MinGamma
            ntxt_S2_DW_MaxGamma.Text = .dblStrength2_DW_MaxGamma
            ntxt_S2_DW_MinGamma.Text = .dblStrength2_DW_MinGamma
            ntxt_S2_EH_MaxGamma.Text = .dblStrength2_EH_MaxGamma
            ntxt_S2_EH_MinGamma.Text = .dblStrength2_EH_MinGamma
            ntxt_S2_EV_MaxGamma.Text = .dblStrength2_EV_MaxGamma
            ntxt_S2_EV_MinGamma.Text = .dblStrength2_EV_MinGamma
            ' As in Strength I, LLIM, LS and WA each have a single Strength II Gamma box rather
            ' than a Max and Min pair.
            ntxt_S2_LLIM_Gamma.Text = .dblStrength2_LLIM_Gamma
            ntxt_S2_LS_Gamma.Text = .dblStrength2_LS_Gamma
            ntxt_S2_WA_Gamma.Text = .dblStrength2_WA_Gamma
            ntxt_S2_DC_MaxEta.Text = .dblStrength2_DC_MaxEta
            ntxt_S2_DC_MinEta.Text = .dblStrength2_DC_MinEta
            ntxt_S2_DW_MaxEta.Text = .dblStrength2_DW_MaxEta
            ntxt_S2_DW_MinEta.Text = .dblStrength2_DW_MinEta
            ntxt_S2_EH_MaxEta.Text = .dblStrength2_EH_MaxEta
            ntxt_S2_EH_MinEta.Text = .dblStrength2_EH_MinEta
            ntxt_S2_EV_MaxEta.Text = .dblStrength2_EV_MaxEta
            ntxt_S2_EV_MinEta.Text = .dblStrength2_EV_MinEta
            ntxt_S2_LLIM_Eta.Text = .dblStrength2_LLIM_Eta
            ntxt_S2_LS_Eta.Text = .dblStrength2_LS_Eta
            ntxt_S2_WA_Eta.Text = .dblStrength2_WA_Eta

            ntxt_SRV1_DC_Gamma.Text = .dblService1_DC_Gamma
            ntxt_SRV1_DW_Gamma.Text = .dblService1_DW_Gamma
            ntxt_SRV1_EH_Gamma.Text = .dblService1_EH_Gamma
            ntxt_SRV1_EV_Gamma.Text = .dblService1_EV_Gamma
            ntxt_SRV1_LLIM_Gamma.Text = .dblService1_LLIM_Gamma
            ntxt_SRV1_LS_Gamma.Text = .dblService1_LS_Gamma
            ntxt_SRV1_WA_Gamma.Text = .dblService1_WA_Gamma

            ' The exposure factors live on LoadFactors beside the load factors, so they load and
            ' save exactly like them.
            ntxt_ExposureFactorSlab.Text = .dblExposureFactorSlab
            ' Walls and Floor follow the same one-box-to-one-field rule as Slab. With the blocks
            ' above they make fifty-four boxes, and each one has a LostFocus handler below that
            ' writes back to the field it was loaded from.
            ntxt_ExposureFactorWalls.Text = .dblExposureFactorWalls
            ' Setting Text replaces whatever the box held, so after this method each box shows its
            ' field's current value, however the user left it before.
            ntxt_ExposureFactorFloor.Text = .dblExposureFactorFloor
        End With
    End Sub

    ''' <summary>
    ''' Every handler below follows one pattern. When its box loses focus, the box text is parsed
    ''' with CDbl and stored straight into the matching LoadFactors field of the culvert the main
    ''' form holds at that moment. There is no separate save or cancel step, and the value is live
    ''' as soon as focus leaves the box. LostFocus also fires when the text was not edited, so the
    ''' field is rewritten with whatever the displayed text parses to.
    ''' </summary>
    Private Sub ntxt_S1_DC_MaxGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_DC_MaxGamma.LostFocus
        ' CDbl throws InvalidCastException for empty or non-numeric text such as "" or "1.2x". The
        ' assignment is then skipped and the field keeps its previous value.
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DC_MaxGamma = CDbl(ntxt_S1_DC_MaxGamma.Text)
    End Sub

    ''' <summary>
    ''' The Min factor is stored without being compared to the Max factor. For example, a Min of 1.5
    ''' beside a Max of 1.25 is kept exactly as typed.
    ''' </summary>
    Private Sub ntxt_S1_DC_MinGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_DC_MinGamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DC_MinGamma = CDbl(ntxt_S1_DC_MinGamma.Text)
    End Sub

    Private Sub ntxt_S1_DW_MaxGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_DW_MaxGamma.LostFocus
        ' sender and e are not read here or in any other handler. The text always comes from the
        ' box named in the body, not from the control that raised the event.
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DW_MaxGamma = CDbl(ntxt_S1_DW_MaxGamma.Text)
    End Sub

    Private Sub ntxt_S1_DW_MinGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_DW_MinGamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DW_MinGamma = CDbl(ntxt_S1_DW_MinGamma.Text)
    End Sub

    Private Sub ntxt_S1_EH_MaxGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_EH_MaxGamma.LostFocus
        ' CDbl accepts exponent notation as well as plain decimals, so typing 1.5E0 stores 1.5.
        ' The box keeps showing 1.5E0 until the values are loaded again, because no handler writes
        ' the parsed number back into the text.
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EH_MaxGamma = CDbl(ntxt_S1_EH_MaxGamma.Text)
    End Sub

    Private Sub ntxt_S1_EH_MinGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_EH_MinGamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EH_MinGamma = CDbl(ntxt_S1_EH_MinGamma.Text)
    End Sub

    Private Sub ntxt_S1_EV_MaxGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_EV_MaxGamma.LostFocus
        ' EV has its own Max and Min Gamma pair, stored separately from the EH pair above. Editing
        ' one pair leaves the other untouched.
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EV_MaxGamma = CDbl(ntxt_S1_EV_MaxGamma.Text)
    End Sub

    Private Sub ntxt_S1_EV_MinGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_EV_MinGamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EV_MinGamma = CDbl(ntxt_S1_EV_MinGamma.Text)
    End Sub

    Private Sub ntxt_S1_LLIM_Gamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_LLIM_Gamma.LostFocus
        ' LLIM has one Strength I Gamma box, so this handler alone sets that factor, and there is
        ' no Min counterpart to keep consistent.
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_LLIM_Gamma = CDbl(ntxt_S1_LLIM_Gamma.Text)
    End Sub

    Private Sub ntxt_S1_LS_Gamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_LS_Gamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_LS_Gamma = CDbl(ntxt_S1_LS_Gamma.Text)
    End Sub

    Private Sub ntxt_S1_WA_Gamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_WA_Gamma.LostFocus
        ' WA is the last Strength I Gamma slot. The Eta handlers that follow write dblStrength1_
        ' Eta fields in the same slot order.
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_WA_Gamma = CDbl(ntxt_S1_WA_Gamma.Text)
    End Sub

    ''' <summary>
    ''' The method name reads MaxeEta while the box is ntxt_S1_DC_MaxEta. Only the Handles clause
    ''' decides which control raises the event, so the method name has no effect on behaviour. The
    ''' same holds for the other MaxeEta handlers.
    ''' </summary>
    Private Sub ntxt_S1_DC_MaxeEta_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_DC_MaxEta.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DC_MaxEta = CDbl(ntxt_S1_DC_MaxEta.Text)
    End Sub

    Private Sub ntxt_S1_DC_MinEta_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_DC_MinEta.LostFocus
        ' Max and Min Eta are stored separately, like the Gamma pairs, with no check on which is
        ' larger. A Min Eta of 1.05 with a Max Eta of 1.0 is kept as typed.
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DC_MinEta = CDbl(ntxt_S1_DC_MinEta.Text)
    End Sub

    Private Sub ntxt_S1_DW_MaxeEta_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_DW_MaxEta.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DW_MaxEta = CDbl(ntxt_S1_DW_MaxEta.Text)
    End Sub

    Private Sub ntxt_S1_DW_MinEta_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_DW_MinEta.LostFocus
        ' The DW Min Eta box writes only its own field. The DW Max Eta handler above must be left
        ' in place for the other half of the pair to be saved.
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DW_MinEta = CDbl(ntxt_S1_DW_MinEta.Text)
    End Sub

    Private Sub ntxt_S1_EH_MaxeEta_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_EH_MaxEta.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EH_MaxEta = CDbl(ntxt_S1_EH_MaxEta.Text)
    End Sub

    Private Sub ntxt_S1_EH_MinEta_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_EH_MinEta.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EH_MinEta = CDbl(ntxt_S1_EH_MinEta.Text)
    End Sub

    Private Sub ntxt_S1_EV_MaxeEta_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_EV_MaxEta.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EV_MaxEta = CDbl(ntxt_S1_EV_MaxEta.Text)
    End Sub

    Private Sub ntxt_S1_EV_MinEta_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_EV_MinEta.LostFocus
        ' EV Min Eta is the last of the paired Eta slots for Strength I. The three slots after it
        ' have a single Eta each.
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EV_MinEta = CDbl(ntxt_S1_EV_MinEta.Text)
    End Sub

    Private Sub ntxt_S1_LLIM_Eta_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_LLIM_Eta.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_LLIM_Eta = CDbl(ntxt_S1_LLIM_Eta.Text)
    End Sub

    Private Sub ntxt_S1_LS_Eta_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_LS_Eta.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_LS_Eta = CDbl(ntxt_S1_LS_Eta.Text)
    End Sub

    Private Sub ntxt_S1_WA_Eta_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S1_WA_Eta.LostFocus
        ' Any number CDbl can parse is stored here, including 0, with no bound applied to an Eta
        ' value.
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_WA_Eta = CDbl(ntxt_S1_WA_Eta.Text)
    End Sub
    '2
    Private Sub ntxt_S2_DC_MaxGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_DC_MaxGamma.LostFocus
        ' Each Strength II handler writes a dblStrength2_ field. The control in Handles, the
        ' control read by CDbl and the field assigned must all name the same slot, because nothing
        ' else ties a box to its field.
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DC_MaxGamma = CDbl(ntxt_S2_DC_MaxGamma.Text)
    End Sub

    Private Sub ntxt_S2_DC_MinGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_DC_MinGamma.LostFocus
        ' The Strength II Min Gamma is independent of the Strength I Min Gamma for DC. Typing here
        ' updates only dblStrength2_DC_MinGamma.
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DC_MinGamma = CDbl(ntxt_S2_DC_MinGamma.Text)
    End Sub

    Private Sub ntxt_S2_DW_MaxGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_DW_MaxGamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DW_MaxGamma = CDbl(ntxt_S2_DW_MaxGamma.Text)
    End Sub

    Private Sub ntxt_S2_DW_MinGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_DW_MinGamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DW_MinGamma = CDbl(ntxt_S2_DW_MinGamma.Text)
    End Sub

    Private Sub ntxt_S2_EH_MaxGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_EH_MaxGamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EH_MaxGamma = CDbl(ntxt_S2_EH_MaxGamma.Text)
    End Sub

    Private Sub ntxt_S2_EH_MinGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_EH_MinGamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EH_MinGamma = CDbl(ntxt_S2_EH_MinGamma.Text)
    End Sub

    Private Sub ntxt_S2_EV_MaxGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_EV_MaxGamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EV_MaxGamma = CDbl(ntxt_S2_EV_MaxGamma.Text)
    End Sub

    Private Sub ntxt_S2_EV_MinGamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_EV_MinGamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EV_MinGamma = CDbl(ntxt_S2_EV_MinGamma.Text)
    End Sub

    Private Sub ntxt_S2_LLIM_Gamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_LLIM_Gamma.LostFocus
        ' The Strength II LLIM Gamma box is the only writer of dblStrength2_LLIM_Gamma in this
        ' form.
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_LLIM_Gamma = CDbl(ntxt_S2_LLIM_Gamma.Text)
    End Sub

    Private Sub ntxt_S2_LS_Gamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_LS_Gamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_LS_Gamma = CDbl(ntxt_S2_LS_Gamma.Text)
    End Sub

    Private Sub ntxt_S2_WA_Gamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_WA_Gamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_WA_Gamma = CDbl(ntxt_S2_WA_Gamma.Text)
    End Sub

    ''' <summary>
    ''' Handles binds this to ntxt_S2_DC_MaxEta, whatever the method is called.
    ''' </summary>
    Private Sub ntxt_S2_DC_MaxeEta_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_DC_MaxEta.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DC_MaxEta = CDbl(ntxt_S2_DC_MaxEta.Text)
    End Sub

    Private Sub ntxt_S2_DC_MinEta_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_DC_MinEta.LostFocus
        ' As with Strength I, nothing compares this Min Eta with the Strength II Max Eta for DC.
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DC_MinEta = CDbl(ntxt_S2_DC_MinEta.Text)
    End Sub

    Private Sub ntxt_S2_DW_MaxeEta_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_DW_MaxEta.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DW_MaxEta = CDbl(ntxt_S2_DW_MaxEta.Text)
    End Sub

    Private Sub ntxt_S2_DW_MinEta_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_DW_MinEta.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DW_MinEta = CDbl(ntxt_S2_DW_MinEta.Text)
    End Sub

    Private Sub ntxt_S2_EH_MaxeEta_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_EH_MaxEta.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EH_MaxEta = CDbl(ntxt_S2_EH_MaxEta.Text)
    End Sub

    Private Sub ntxt_S2_EH_MinEta_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_EH_MinEta.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EH_MinEta = CDbl(ntxt_S2_EH_MinEta.Text)
    End Sub

    Private Sub ntxt_S2_EV_MaxeEta_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_EV_MaxEta.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EV_MaxEta = CDbl(ntxt_S2_EV_MaxEta.Text)
    End Sub

    Private Sub ntxt_S2_EV_MinEta_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_EV_MinEta.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EV_MinEta = CDbl(ntxt_S2_EV_MinEta.Text)
    End Sub

    Private Sub ntxt_S2_LLIM_Eta_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_LLIM_Eta.LostFocus
        ' LLIM Eta for Strength II, like every single-slot Eta, has no Max or Min partner to keep
        ' in step.
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_LLIM_Eta = CDbl(ntxt_S2_LLIM_Eta.Text)
    End Sub

    Private Sub ntxt_S2_LS_Eta_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_LS_Eta.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_LS_Eta = CDbl(ntxt_S2_LS_Eta.Text)
    End Sub

    Private Sub ntxt_S2_WA_Eta_LostFocus(sender As Object, e As EventArgs) Handles ntxt_S2_WA_Eta.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_WA_Eta = CDbl(ntxt_S2_WA_Eta.Text)
    End Sub
    'SRV1
    Private Sub ntxt_SRV1_DC_Gamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_SRV1_DC_Gamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblService1_DC_Gamma = CDbl(ntxt_SRV1_DC_Gamma.Text)
    End Sub

    Private Sub ntxt_SRV1_DW_Gamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_SRV1_DW_Gamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblService1_DW_Gamma = CDbl(ntxt_SRV1_DW_Gamma.Text)
    End Sub

    Private Sub ntxt_SRV1_EH_Gamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_SRV1_EH_Gamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblService1_EH_Gamma = CDbl(ntxt_SRV1_EH_Gamma.Text)
    End Sub

    Private Sub ntxt_SRV1_EV_Gamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_SRV1_EV_Gamma.LostFocus
        ' EV is stored as a single Service I Gamma, unlike the Max and Min EV pairs of both
        ' Strength blocks.
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblService1_EV_Gamma = CDbl(ntxt_SRV1_EV_Gamma.Text)
    End Sub

    Private Sub ntxt_SRV1_LLIM_Gamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_SRV1_LLIM_Gamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblService1_LLIM_Gamma = CDbl(ntxt_SRV1_LLIM_Gamma.Text)
    End Sub

    Private Sub ntxt_SRV1_LS_Gamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_SRV1_LS_Gamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblService1_LS_Gamma = CDbl(ntxt_SRV1_LS_Gamma.Text)
    End Sub

    Private Sub ntxt_SRV1_WA_Gamma_LostFocus(sender As Object, e As EventArgs) Handles ntxt_SRV1_WA_Gamma.LostFocus
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblService1_WA_Gamma = CDbl(ntxt_SRV1_WA_Gamma.Text)
    End Sub

    Private Sub ntxt_ExposureFactorSlab_LostFocus(sender As Object, e As EventArgs) Handles ntxt_ExposureFactorSlab.LostFocus
        ' No range check is made before storing, so zero or negative exposure factors reach the
        ' culvert exactly as typed.
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblExposureFactorSlab = CDbl(ntxt_ExposureFactorSlab.Text)
    End Sub

    Private Sub ntxt_ExposureFactorWalls_LostFocus(sender As Object, e As EventArgs) Handles ntxt_ExposureFactorWalls.LostFocus
        ' The Walls factor is written exactly like the Slab factor, into its own field on
        ' LoadFactors. It is not derived from the slab value.
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblExposureFactorWalls = CDbl(ntxt_ExposureFactorWalls.Text)
    End Sub

    Private Sub ntxt_ExposureFactorFloor_LostFocus(sender As Object, e As EventArgs) Handles ntxt_ExposureFactorFloor.LostFocus
        ' Floor is the last of the fifty-four handlers. Each box loaded by
        ' frm_16_LoadFactor_LoadValues is written back by exactly one of them.
        frm_01_MainAppForm.TheCulvert.LoadFactors.dblExposureFactorFloor = CDbl(ntxt_ExposureFactorFloor.Text)
    End Sub

End Class
