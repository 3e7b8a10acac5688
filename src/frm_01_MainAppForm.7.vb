' Handles the main window's menus by opening MDI child forms, choosing the design or rating
' variant from bIsProgramInDesignMode and, for some rating forms, the English or metric variant
' from bIsInputInEnglishUnits. The Open... routines reset which controls on a child form are
' enabled, read-only or hidden, so the form matches the current mode and rating method. They run
' right after a form is shown and again when the mode is switched. Switching to design closes each
' visible rating form, shows its design counterpart at the same position, then refreshes the forms
' that serve both modes. The live load lock saves the fill interaction factor and the LL
' distribution flag into temp fields on TheCulvert, and the unlock branch reads them back.
Partial Public Class frm_01_MainAppForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Locks or unlocks the live load form's inputs to match the current program mode and rating
    ''' method.
    ''' </summary>
    Public Sub OpenLiveLoadProperties()

        ' Only rating mode with bIsRatingMethodLRFR off takes the locking branch; design mode, or
        ' rating with LRFR, takes the unlocking branch below.
        If TheCulvert.CulvertOptions.bIsProgramInDesignMode = False And TheCulvert.CulvertOptions.bIsRatingMethodLRFR = False Then
            With frm_09_LiveLoad
                ' The user's combo index and factor text are saved before being overwritten, so
                ' the unlock branch can put them back. The text is assigned to a Double by
                ' implicit conversion, so the box must hold numeric text.
                TheCulvert.Materials.dblTempFillInterFactorIndex = .cbo_FillInterFactor.SelectedIndex
                TheCulvert.Materials.dblTempFillInterFactor = .ntxt_FillInterFactor.Text

                .lbl_FillInterFactorCbo.Enabled = False
                ' Entry 2 is the one whose text box carries the factor value, as the unlock
                ' branch's checks on index 2 show. Here it is forced and given a fixed value.
                .cbo_FillInterFactor.SelectedIndex = 2

                .cbo_FillInterFactor.Enabled = False
                .lbl_FillInterFactor.Enabled = False
                .ntxt_FillInterFactor.Enabled = False

                ' The fixed 1.75 is written both to the box and directly to the model, so the
                ' model holds it even though the box is disabled.
                .ntxt_FillInterFactor.Text = 1.75
                TheCulvert.Materials.dblFillInterFactor = 1.75

                .lbl_LLDistCode.Enabled = False

                ' The current LL distribution flag is saved so the unlock branch can restore it
                ' once the form is unlocked.
                TheCulvert.CulvertOptions.bTempIsLLDistPerLRFD5thEd = TheCulvert.CulvertOptions.bIsLLDistPerLRFD5thEd

                ' With its items cleared, the combo has nothing to select while locked. The unlock
                ' branch refills it and sets the selection again.
                .cbo_LLDistCode.Items.Clear()
                .cbo_LLDistCode.Enabled = False
                .lbl_TirePatchLength.Enabled = False
                .ntxt_TirePatchLength.ReadOnly = True
                ' Setting the foreground colour to match the background hides the value, while
                ' ReadOnly blocks editing. The same pair is used on every locked box below.
                .ntxt_TirePatchLength.BackColor = SystemColors.Control
                .ntxt_TirePatchLength.ForeColor = SystemColors.Control
                .lbl_TirePatchWidth.Enabled = False
                .ntxt_TirePatchWidth.ReadOnly = True
                .ntxt_TirePatchWidth.BackColor = SystemColors.Control
                .ntxt_TirePatchWidth.ForeColor = SystemColors.Control

                .chk_ConstSurchargeDepth.Enabled = False
                .lbl_ConstSurchargeDepth.Enabled = False
                ' The surcharge and impact boxes stay Enabled but become ReadOnly with hidden
                ' text, unlike the tire patch boxes, whose Enabled state is left alone.
                .ntxt_ConstSurchargeDepth.Enabled = True
                .ntxt_ConstSurchargeDepth.ReadOnly = True
                .ntxt_ConstSurchargeDepth.BackColor = SystemColors.Control
                .ntxt_ConstSurchargeDepth.ForeColor = SystemColors.Control

                .lbl_MaxFillDepthIM.Enabled = False
                .ntxt_MaxFillDepthIM.Enabled = True
                .ntxt_MaxFillDepthIM.ReadOnly = True
                .ntxt_MaxFillDepthIM.BackColor = SystemColors.Control
                .ntxt_MaxFillDepthIM.ForeColor = SystemColors.Control
                .lbl_MaxPercentIM.Enabled = False
                .ntxt_MaxPercentIM.Enabled = True
                .ntxt_MaxPercentIM.ReadOnly = True
                .ntxt_MaxPercentIM.BackColor = SystemColors.Control
                .ntxt_MaxPercentIM.ForeColor = SystemColors.Control
                .chk_LaneLoadApplied.Enabled = False
            End With
        Else
            With frm_09_LiveLoad
                ' Restores the values saved by the locked branch, only when the form is still
                ' locked. This happens before the LL distribution flag is reset, so the flag reset
                ' below has the last word.
                Dim bWasLocked As Boolean = .ntxt_TirePatchLength.ReadOnly
                ' The tire patch length box is made ReadOnly only by the locking branch and is
                ' cleared further down in this branch. Its state therefore shows whether the lock
                ' was the last thing applied.
                If bWasLocked Then
                    ' The index was saved in a Double field, and it is converted back for
                    ' SelectedIndex.
                    .cbo_FillInterFactor.SelectedIndex = TheCulvert.Materials.dblTempFillInterFactorIndex
                    .ntxt_FillInterFactor.Text = TheCulvert.Materials.dblTempFillInterFactor
                End If
                ' With entry 2 selected, the model factor comes from the temp field, which holds
                ' the value saved at the last lock.
                If .cbo_FillInterFactor.SelectedIndex = 2 Then TheCulvert.Materials.dblFillInterFactor = TheCulvert.Materials.dblTempFillInterFactor
                .lbl_FillInterFactorCbo.Enabled = True
                .cbo_FillInterFactor.Enabled = True
                ' Only entry 2 enables the factor label and box. For other entries they keep their
                ' current state, which after a lock is disabled.
                If .cbo_FillInterFactor.SelectedIndex = 2 Then
                    .lbl_FillInterFactor.Enabled = True
                    .ntxt_FillInterFactor.Enabled = True
                End If

                .lbl_LLDistCode.Enabled = True
                ' The list is rebuilt on every call. Index 0 stands for bIsLLDistPerLRFD5thEd =
                ' True and index 1 for False, as the selection below shows.
                .cbo_LLDistCode.Items.Clear()
                .cbo_LLDistCode.Items.Add("LRFD 6th Edition prior to 2013 Interims")
                .cbo_LLDistCode.Items.Add("LRFD 8th Edition")
                .cbo_LLDistCode.Enabled = True

                ' The saved flag is restored only right after a lock, so a flag set while the form
                ' was unlocked is not overwritten by an old saved value.
                If bWasLocked Then
                    TheCulvert.CulvertOptions.bIsLLDistPerLRFD5thEd = TheCulvert.CulvertOptions.bTempIsLLDistPerLRFD5thEd 'Reset choice (This may be changed after FillInterFactor is changed)
                End If

                ' A selection must be set again because Clear reset it to -1. For example, a
                ' restored flag of False selects index 1.
                If TheCulvert.CulvertOptions.bIsLLDistPerLRFD5thEd Then
                    .cbo_LLDistCode.SelectedIndex = 0
                Else
                    .cbo_LLDistCode.SelectedIndex = 1
                End If
                .lbl_TirePatchLength.Enabled = True
                ' Color.Empty drops the explicit colours so the box falls back to its default
                ' appearance and the hidden text shows again.
                .ntxt_TirePatchLength.ReadOnly = False
                .ntxt_TirePatchLength.BackColor = Color.Empty
                .ntxt_TirePatchLength.ForeColor = Color.Empty
                .lbl_TirePatchWidth.Enabled = True
                .ntxt_TirePatchWidth.ReadOnly = False
                .ntxt_TirePatchWidth.BackColor = Color.Empty
                .ntxt_TirePatchWidth.ForeColor = Color.Empty

                .chk_ConstSurchargeDepth.Enabled = True
                .ntxt_ConstSurchargeDepth.ReadOnly = False
                .ntxt_ConstSurchargeDepth.BackColor = Color.Empty
                .ntxt_ConstSurchargeDepth.ForeColor = Color.Empty

                ' The surcharge depth input is available only while its checkbox is ticked.
                If .chk_ConstSurchargeDepth.Checked Then
                    .lbl_ConstSurchargeDepth.Enabled = True
                    .ntxt_ConstSurchargeDepth.Enabled = True
                Else
                    .lbl_ConstSurchargeDepth.Enabled = False
                    .ntxt_ConstSurchargeDepth.Enabled = False
                End If

                .ntxt_MaxFillDepthIM.ReadOnly = False
                .ntxt_MaxFillDepthIM.BackColor = Color.Empty
                .ntxt_MaxFillDepthIM.ForeColor = Color.Empty
                .ntxt_MaxPercentIM.ReadOnly = False
                .ntxt_MaxPercentIM.BackColor = Color.Empty
                .ntxt_MaxPercentIM.ForeColor = Color.Empty

                ' chk_IMApplied is not touched by the locking branch, so its checked state alone
                ' decides whether both impact limits can be edited.
                If .chk_IMApplied.Checked Then
                    .lbl_MaxFillDepthIM.Enabled = True
                    .ntxt_MaxFillDepthIM.Enabled = True
                    .lbl_MaxPercentIM.Enabled = True
                    .ntxt_MaxPercentIM.Enabled = True
                Else
                    .lbl_MaxFillDepthIM.Enabled = False
                    .ntxt_MaxFillDepthIM.Enabled = False
                    .lbl_MaxPercentIM.Enabled = False
                    .ntxt_MaxPercentIM.Enabled = False
                End If
                ' The lane load checkbox is re-enabled unconditionally, since only the locking
                ' branch ever disables it.
                .chk_LaneLoadApplied.Enabled = True

            End With
        End If

    End Sub

    ''' <summary>
    ''' In design mode this opens the design materials form. Otherwise it opens the rating materials
    ''' form for the current units and then calls OpenMaterials to apply the lock state. The design
    ''' path never calls OpenMaterials.
    ''' </summary>
    Private Sub MaterialsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaterialsToolStripMenuItem1.Click
        If TheCulvert.CulvertOptions.bIsProgramInDesignMode Then
            With frm_11_DesignMaterials
                .MdiParent = Me
                .Show()
                .Activate()
            End With
        Else
            If TheCulvert.CulvertOptions.bIsInputInEnglishUnits Then
                With frm_12_EnglishRatingMaterials
                    .MdiParent = Me
                    .Show()
                    .Activate()
                End With
            Else
                With frm_13_MetricRatingMaterials
                    .MdiParent = Me
                    .Show()
                    .Activate()
                End With
            End If
            OpenMaterials()
        End If
    End Sub

    ''' <summary>
    ''' Applies the same lock condition as OpenLiveLoadProperties to soil unit weight, internal
    ''' friction angle and pavement weight. It updates both the English and the metric rating forms,
    ''' whichever of them is on screen.
    ''' </summary>
    Public Sub OpenMaterials()
        'This sub updates text boxes if Program Mode was changed

        If TheCulvert.CulvertOptions.bIsProgramInDesignMode = False And TheCulvert.CulvertOptions.bIsRatingMethodLRFR = False Then

            ' While locked, each of the three inputs is made read-only, its label is greyed and
            ' its text is hidden by matching the colours.
            With frm_12_EnglishRatingMaterials
                .lbl_SoilUnitWt.Enabled = False
                .ntxt_SoilUnitWeight.ReadOnly = True
                .ntxt_SoilUnitWeight.BackColor = SystemColors.Control
                .ntxt_SoilUnitWeight.ForeColor = SystemColors.Control

                .lbl_SoilIntFricAng.Enabled = False
                .ntxt_SoilIntFricAng.ReadOnly = True
                .ntxt_SoilIntFricAng.BackColor = SystemColors.Control
                .ntxt_SoilIntFricAng.ForeColor = SystemColors.Control

                .lbl_PvmtWt.Enabled = False
                .ntxt_PvmtWt.ReadOnly = True
                .ntxt_PvmtWt.BackColor = SystemColors.Control
                .ntxt_PvmtWt.ForeColor = SystemColors.Control
            End With

            With frm_13_MetricRatingMaterials
                .lbl_SoilUnitWt.Enabled = False
                .ntxt_SoilUnitWeight.ReadOnly = True
                .ntxt_SoilUnitWeight.BackColor = SystemColors.Control
                .ntxt_SoilUnitWeight.ForeColor = SystemColors.Control

                .lbl_SoilIntFricAng.Enabled = False
                .ntxt_SoilIntFricAng.ReadOnly = True
                .ntxt_SoilIntFricAng.BackColor = SystemColors.Control
                .ntxt_SoilIntFricAng.ForeColor = SystemColors.Control

                .lbl_PvmtWt.Enabled = False
                .ntxt_PvmtWt.ReadOnly = True
                .ntxt_PvmtWt.BackColor = SystemColors.Control
                .ntxt_PvmtWt.ForeColor = SystemColors.Control
            End With
        Else
            ' The unlocked branch reverses every change from the locked branch, with the same
            ' three inputs on both forms.
            With frm_12_EnglishRatingMaterials
                .lbl_SoilUnitWt.Enabled = True
                .ntxt_SoilUnitWeight.ReadOnly = False
                .ntxt_SoilUnitWeight.BackColor = Color.Empty
                .ntxt_SoilUnitWeight.ForeColor = Color.Empty

                .lbl_SoilIntFricAng.Enabled = True
                .ntxt_SoilIntFricAng.ReadOnly = False
                .ntxt_SoilIntFricAng.BackColor = Color.Empty
                .ntxt_SoilIntFricAng.ForeColor = Color.Empty

                .lbl_PvmtWt.Enabled = True
                .ntxt_PvmtWt.ReadOnly = False
                .ntxt_PvmtWt.BackColor = Color.Empty
                .ntxt_PvmtWt.ForeColor = Color.Empty
            End With

            With frm_13_MetricRatingMaterials
                .lbl_SoilUnitWt.Enabled = True
                .ntxt_SoilUnitWeight.ReadOnly = False
                .ntxt_SoilUnitWeight.BackColor = Color.Empty
                .ntxt_SoilUnitWeight.ForeColor = Color.Empty

                .lbl_SoilIntFricAng.Enabled = True
                .ntxt_SoilIntFricAng.ReadOnly = False
                .ntxt_SoilIntFricAng.BackColor = Color.Empty
                .ntxt_SoilIntFricAng.ForeColor = Color.Empty

                .lbl_PvmtWt.Enabled = True
                .ntxt_PvmtWt.ReadOnly = False
                .ntxt_PvmtWt.BackColor = Color.Empty
                .ntxt_PvmtWt.ForeColor = Color.Empty
            End With
        End If

    End Sub

    ''' <summary>
    ''' The metric cover form is used only in rating mode with metric units. Design mode always uses
    ''' frm_14, whatever the units flag says.
    ''' </summary>
    Private Sub ConcreteCoverDimensionsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConcreteCoverDimensionsToolStripMenuItem1.Click
        If Not TheCulvert.CulvertOptions.bIsInputInEnglishUnits And Not TheCulvert.CulvertOptions.bIsProgramInDesignMode Then
            With frm_15_MetricConcreteCoverDimensions
                .MdiParent = Me
                .Show()
                .Activate()
            End With
        Else
            With frm_14_ConcreteCoverDimensions
                .MdiParent = Me
                .Show()
                .Activate()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Picks the load factor form by program mode alone, without checking the units.
    ''' </summary>
    Private Sub LoadFactorsLoadModifiersAndExposureFactorsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadFactorsLoadModifiersAndExposureFactorsToolStripMenuItem1.Click
        If TheCulvert.CulvertOptions.bIsProgramInDesignMode Then
            With frm_16_LoadFactor
                .MdiParent = Me
                .Show()
                .Activate()
            End With
        Else
            With frm_17_RatingLoadFactor
                .MdiParent = Me
                .Show()
                .Activate()
            End With
        End If
    End Sub

    Private Sub AnalysisOptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalysisOptionsToolStripMenuItem.Click
        With frm_18_AnalysisOptions
            .MdiParent = Me
            .Show()
            .Activate()
        End With
        ' Runs after Show so the already-loaded form's enabled states reflect the mode in effect
        ' when it is opened.
        OpenAnalysisOptions()
    End Sub

    ''' <summary>
    ''' Enables either the design-only or the rating-only controls on the analysis options form and
    ''' disables the rest.
    ''' </summary>
    Private Sub OpenAnalysisOptions()
        If TheCulvert.CulvertOptions.bIsProgramInDesignMode Then
            With frm_18_AnalysisOptions
                .chk_LimitServiceLevelStress.Enabled = True
                ' The stress limit label and box are enabled only when the checkbox is ticked.
                ' When it is unticked, this branch leaves them in their current state.
                If .chk_LimitServiceLevelStress.Checked Then
                    .lbl_PercentYieldStress.Enabled = True
                    .ntxt_ServiceLevelStressLimit.Enabled = True
                End If
                .chk_NeglectAxialLoad.Enabled = False
                .chk_ExcludeShearRating.Enabled = False
                .chk_WallBottomsHinged.Enabled = False
                .cbo_RatingMethod.Enabled = False
            End With
        Else
            With frm_18_AnalysisOptions
                ' In rating mode the stress limit controls are disabled whatever the checkbox
                ' state, and the rating-only options become available.
                .chk_LimitServiceLevelStress.Enabled = False
                .lbl_PercentYieldStress.Enabled = False
                .ntxt_ServiceLevelStressLimit.Enabled = False
                .chk_NeglectAxialLoad.Enabled = True
                .chk_ExcludeShearRating.Enabled = True
                .chk_WallBottomsHinged.Enabled = True
                .cbo_RatingMethod.Enabled = True
            End With
        End If
    End Sub

    ''' <summary>
    ''' The metric reinforcement form is used only for rating with metric units. Either form is
    ''' given the current cell count and wall hinge flag before Show, so it opens already drawn for
    ''' the current geometry.
    ''' </summary>
    Private Sub ReinforcingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReinforcingToolStripMenuItem.Click
        If Not TheCulvert.CulvertOptions.bIsInputInEnglishUnits And Not TheCulvert.CulvertOptions.bIsProgramInDesignMode Then
            With frm_20_MetricRatingReinfInput
                .MdiParent = Me
                .UpdateGraphics(TheCulvert.Geometry.iNoOfCells)
                .UpdateBottCornerBars(TheCulvert.CulvertOptions.bIsWallHinged)
                .Show()
                .Activate()
            End With
        Else
            With frm_19_RatingReinfInput
                .MdiParent = Me
                .UpdateGraphics(TheCulvert.Geometry.iNoOfCells)
                .UpdateBottCornerBars(TheCulvert.CulvertOptions.bIsWallHinged)
                .Show()
                .Activate()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Opens the results form that matches the program mode. Switching to design closes the rating
    ''' results form without opening this one.
    ''' </summary>
    Private Sub AnalysisResultsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalysisAndResultsToolStripMenuItem.Click
        If TheCulvert.CulvertOptions.bIsProgramInDesignMode Then
            With frm_21_Results
                .MdiParent = Me
                .Show()
                .Activate()
            End With
        Else
            With frm_22_RatingResults
                .MdiParent = Me
                .Show()
                .Activate()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Builds the manuals folder path and hands the PDF's full path to Process.Start. When a
    ''' debugger is attached it climbs two folders first; for example, a startup path of
    ''' C:\App\bin\Debug becomes C:\App\resources\ once GetFullPath collapses the "..".
    ''' </summary>
    Private Sub UserManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserManualToolStripMenuItem.Click
        ' Goes to resource folder. If debugger is attached it should go to folder outside bin->debug folder.

        Dim sPath As String

        If System.Diagnostics.Debugger.IsAttached = True Then
            sPath = IO.Path.GetFullPath(Application.StartupPath & "\..\..\resources\")
        Else
            sPath = Application.StartupPath & "\resources\"
        End If

        ' Any failure to find or open the file comes from Process.Start, since the path is not
        ' checked here.
        System.Diagnostics.Process.Start(sPath & "CulvertCalc User Manual.pdf")
    End Sub

    ''' <summary>
    ''' Uses the same folder logic as the user manual handler, but opens the technical manual.
    ''' </summary>
    Private Sub TechManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TechManualToolStripMenuItem.Click
        ' Goes to resource folder. If debugger is attached it should go to folder outside bin->debug folder.

        Dim sPath As String
        If System.Diagnostics.Debugger.IsAttached = True Then
            sPath = IO.Path.GetFullPath(Application.StartupPath & "\..\..\resources\")
        Else
            sPath = Application.StartupPath & "\resources\"
        End If

        System.Diagnostics.Process.Start(sPath & "CulvertCalc Technical Manual.pdf")
    End Sub

    ''' <summary>
    ''' Opens the About form as an MDI child.
    ''' </summary>
    Private Sub AboutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem1.Click
        With frm_23_About
            .MdiParent = Me
            .Show()
            .Activate()
        End With
    End Sub

    ''' <summary>
    ''' Switches to design mode only when the Design item is not already checked, so clicking it
    ''' again in design mode does nothing. winDummy only holds a screen position between closing a
    ''' rating form and showing its design counterpart.
    ''' </summary>
    Private Sub DesignToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesignToolStripMenuItem.Click
        'I need this dummy variable to keep open windows in the same location when switching
        Dim winDummy As New Windows.Forms.Form

        If DesignToolStripMenuItem.Checked = False Then

            ' Cancel leaves the mode and all forms unchanged. Yes saves before switching. No
            ' switches without saving.
            Select Case SaveFileDialog()
                Case MsgBoxResult.Cancel
                    Exit Sub

                Case MsgBoxResult.Yes
                    SaveFile()

                Case MsgBoxResult.No

            End Select

            ' The flag is set before the refresh calls at the end, because those routines read it
            ' to choose which state to apply.
            TheCulvert.CulvertOptions.bIsProgramInDesignMode = True

            DesignToolStripMenuItem.Checked = True
            RatingToolStripMenuItem.Checked = False
            ' Both unit items are unchecked along with Rating, so none of them shows a tick while
            ' in design mode.
            EnglishUnitsToolStripMenuItem.Checked = False
            MetricUnitsToolStripMenuItem.Checked = False

            ' The reinforcement menu item is hidden, and any open reinforcement form is closed
            ' further down.
            ReinforcingToolStripMenuItem.Visible = False

            ' For each pair of rating forms, the English form is checked first. Whichever one is
            ' found is closed, and the design form is shown where it stood.
            If frm_04_EnglishRatingGeometry.Visible = True Or frm_05_MetricRatingGeometry.Visible Then

                If frm_04_EnglishRatingGeometry.Visible Then
                    winDummy.Location = frm_04_EnglishRatingGeometry.Location
                    frm_04_EnglishRatingGeometry.Close()
                Else
                    winDummy.Location = frm_05_MetricRatingGeometry.Location
                    frm_05_MetricRatingGeometry.Close()
                End If

                With frm_03_DesignGeometry
                    .MdiParent = Me
                    .Show()
                    ' The position is applied after Show, so the design form takes the closed
                    ' form's place on screen.
                    .Location = winDummy.Location
                End With

            End If

            If frm_07_EnglishRatingFillProperties.Visible = True Or frm_08_MetricRatingFillProperties.Visible Then

                If frm_07_EnglishRatingFillProperties.Visible Then
                    winDummy.Location = frm_07_EnglishRatingFillProperties.Location
                    frm_07_EnglishRatingFillProperties.Close()
                Else
                    winDummy.Location = frm_08_MetricRatingFillProperties.Location
                    frm_08_MetricRatingFillProperties.Close()
                End If

                With frm_06_DesignFillProperties
                    .MdiParent = Me
                    .Show()
                    .Location = winDummy.Location
                End With

            End If

            If frm_12_EnglishRatingMaterials.Visible = True Or frm_13_MetricRatingMaterials.Visible = True Then

                If frm_12_EnglishRatingMaterials.Visible Then
                    winDummy.Location = frm_12_EnglishRatingMaterials.Location
                    frm_12_EnglishRatingMaterials.Close()
                Else
                    winDummy.Location = frm_13_MetricRatingMaterials.Location
                    frm_13_MetricRatingMaterials.Close()
                End If

                With frm_11_DesignMaterials
                    .MdiParent = Me
                    .Show()
                    .Location = winDummy.Location
                End With

            End If

            ' Only the metric cover form is replaced, because frm_14 already serves design mode
            ' and can stay open as it is.
            If frm_15_MetricConcreteCoverDimensions.Visible Then

                winDummy.Location = frm_15_MetricConcreteCoverDimensions.Location
                frm_15_MetricConcreteCoverDimensions.Close()

                With frm_14_ConcreteCoverDimensions
                    .MdiParent = Me
                    .Show()
                    .Location = winDummy.Location
                End With

            End If

            ' The rating load factor form is swapped for the design one at the same position.
            If frm_17_RatingLoadFactor.Visible Then

                winDummy.Location = frm_17_RatingLoadFactor.Location
                frm_17_RatingLoadFactor.Close()

                With frm_16_LoadFactor
                    .MdiParent = Me
                    .Show()
                    .Location = winDummy.Location
                End With

            End If

            ' Rating-only forms with no design counterpart are closed without a replacement form
            ' being opened.
            If frm_19_RatingReinfInput.Visible Then
                frm_19_RatingReinfInput.Close()
            End If

            If frm_20_MetricRatingReinfInput.Visible Then
                frm_20_MetricRatingReinfInput.Close()
            End If

            If frm_22_RatingResults.Visible Then
                frm_22_RatingResults.Close()
            End If

            ' Forms used in both modes are refreshed in place, and only when visible, instead of
            ' being closed and replaced.
            If frm_02_ProjInfo.Visible Then
                OpenProjectInformation()
            End If

            If frm_09_LiveLoad.Visible Then
                ' With the design flag now set, this takes the unlock branch. If the form had been
                ' locked, it restores the saved fill factor and the LL distribution choice.
                OpenLiveLoadProperties()
            End If

            If frm_18_AnalysisOptions.Visible Then
                OpenAnalysisOptions()
            End If

            ' The status bar label is updated last, after every form change has been made.
            stat_Mode.Text = "Design"
        End If
    End Sub

End Class
