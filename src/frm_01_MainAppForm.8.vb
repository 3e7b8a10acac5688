' Handles the main window's unit-system menu choices. Each choice offers to save, then puts the
' culvert into rating mode in English or metric units. It then swaps each open input window for
' its counterpart in the new mode and units, keeping the window's screen position. A timer shows
' the disclaimer at startup until the user has accepted it. A preferences window and a focus
' helper are also here.
Imports System.Runtime.InteropServices

Partial Public Class frm_01_MainAppForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selecting English units always puts the program in rating mode, so design-mode windows are
    ''' replaced as well as metric ones.
    ''' </summary>
    Private Sub EnglishUnitsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnglishUnitsToolStripMenuItem.Click

        ' This form is never shown. It only holds a Location while one window is closed and its
        ' replacement is opened.
        Dim TempForm As New Form

        ' The menu checks are set together below, so clicking the unit system already in use does
        ' nothing, with no save prompt.
        If EnglishUnitsToolStripMenuItem.Checked Then Exit Sub

        ' The save prompt comes before any state changes. Cancel leaves mode, units and windows
        ' exactly as they were. No goes on without saving.
        Select Case SaveFileDialog()

            Case MsgBoxResult.Cancel : Exit Sub

            Case MsgBoxResult.Yes : SaveFile()

            Case MsgBoxResult.No : ' do nothing

        End Select

        ' Both flags change before any window is swapped. The Open routines called near the end
        ' therefore run with the new values.
        TheCulvert.CulvertOptions.bIsProgramInDesignMode = False
        TheCulvert.CulvertOptions.bIsInputInEnglishUnits = True
        ' Only one item of each menu pair is checked: Design or Rating, English or Metric.
        DesignToolStripMenuItem.Checked = False
        RatingToolStripMenuItem.Checked = True
        EnglishUnitsToolStripMenuItem.Checked = True
        MetricUnitsToolStripMenuItem.Checked = False
        ' The reinforcing input is shown here because it belongs to rating mode.
        ReinforcingToolStripMenuItem.Visible = True

        ' The design window is checked first. If it is visible, its position is the one carried
        ' over.
        If frm_03_DesignGeometry.Visible Or frm_05_MetricRatingGeometry.Visible Then

            If frm_03_DesignGeometry.Visible Then
                TempForm.Location = frm_03_DesignGeometry.Location
                frm_03_DesignGeometry.Close()

            Else
                TempForm.Location = frm_05_MetricRatingGeometry.Location
                frm_05_MetricRatingGeometry.Close()

            End If

            frm_04_EnglishRatingGeometry.MdiParent = Me
            frm_04_EnglishRatingGeometry.Show()
            ' Location is set after Show so the form's own start position cannot override it. The
            ' new window then appears where the closed one was.
            frm_04_EnglishRatingGeometry.Location = TempForm.Location

        End If

        ' if Fill Properties is open in Metric update to English
        If frm_06_DesignFillProperties.Visible Or frm_08_MetricRatingFillProperties.Visible Then

            If frm_06_DesignFillProperties.Visible Then
                TempForm.Location = frm_06_DesignFillProperties.Location
                frm_06_DesignFillProperties.Close()

            Else
                TempForm.Location = frm_08_MetricRatingFillProperties.Location
                frm_08_MetricRatingFillProperties.Close()

            End If

            ' Fill properties are swapped in the same way as geometry: design or metric out,
            ' English rating in.
            frm_07_EnglishRatingFillProperties.MdiParent = Me
            frm_07_EnglishRatingFillProperties.Show()
            frm_07_EnglishRatingFillProperties.Location = TempForm.Location

        End If

        ' if Materials is open in Metric update to English
        If frm_11_DesignMaterials.Visible Or frm_13_MetricRatingMaterials.Visible Then

            If frm_11_DesignMaterials.Visible Then
                TempForm.Location = frm_11_DesignMaterials.Location
                frm_11_DesignMaterials.Close()

            Else
                TempForm.Location = frm_13_MetricRatingMaterials.Location
                frm_13_MetricRatingMaterials.Close()

            End If

            ' Materials are swapped in the same way.
            frm_12_EnglishRatingMaterials.MdiParent = Me
            frm_12_EnglishRatingMaterials.Show()
            frm_12_EnglishRatingMaterials.Location = TempForm.Location

        End If

        ' if design concrete cover input is open in metric then switch to englsih
        If frm_15_MetricConcreteCoverDimensions.Visible Then
            ' This replaces the metric cover window with the other cover window at the same
            ' position.
            TempForm.Location = frm_15_MetricConcreteCoverDimensions.Location
            frm_15_MetricConcreteCoverDimensions.Close()
            frm_14_ConcreteCoverDimensions.MdiParent = Me
            frm_14_ConcreteCoverDimensions.Show()
            frm_14_ConcreteCoverDimensions.Location = TempForm.Location
        End If

        ' if design load factor input is open then switch to rating load factor input
        If frm_16_LoadFactor.Visible Then
            ' The design load factor window is replaced by the rating one whatever the units,
            ' since both handlers leave design mode.
            TempForm.Location = frm_16_LoadFactor.Location
            frm_16_LoadFactor.Close()
            frm_17_RatingLoadFactor.MdiParent = Me
            frm_17_RatingLoadFactor.Show()
            frm_17_RatingLoadFactor.Location = TempForm.Location
        End If

        ' After the swap, the reinforcement window is redrawn for the current number of cells and
        ' wall hinge setting, which come from the shared culvert object.
        If frm_20_MetricRatingReinfInput.Visible Then
            TempForm.Location = frm_20_MetricRatingReinfInput.Location
            frm_20_MetricRatingReinfInput.Close()
            frm_19_RatingReinfInput.MdiParent = Me
            frm_19_RatingReinfInput.Show()
            frm_19_RatingReinfInput.Location = TempForm.Location
            frm_19_RatingReinfInput.UpdateGraphics(TheCulvert.Geometry.iNoOfCells)
            frm_19_RatingReinfInput.UpdateBottCornerBars(TheCulvert.CulvertOptions.bIsWallHinged)
        End If

        ' Results are closed and no counterpart is opened in their place.
        If frm_21_Results.Visible Then
            frm_21_Results.Close()
        End If

        ' Windows with no unit-specific counterpart are passed to their Open routines again once
        ' the mode and units have changed.
        If frm_02_ProjInfo.Visible = True Then OpenProjectInformation()

        ' The English fill window is visible here only if it was swapped in above or was already
        ' open.
        If frm_07_EnglishRatingFillProperties.Visible = True Then OpenFillProperties()

        If frm_09_LiveLoad.Visible = True Then OpenLiveLoadProperties()

        If frm_12_EnglishRatingMaterials.Visible Then OpenMaterials()


        If frm_18_AnalysisOptions.Visible = True Then OpenAnalysisOptions()

        ' The status bar mode text always reads Rating after a unit change.
        stat_Mode.Text = "Rating"

    End Sub

    ''' <summary>
    ''' Mirrors the English handler. It clears the English flag, closes English rating windows and
    ''' opens the metric ones.
    ''' </summary>
    Private Sub MetricUnitsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MetricUnitsToolStripMenuItem.Click

        ' This form is never shown. It only carries a window position from the closed form to its
        ' replacement.
        Dim TempForm As New Form

        If MetricUnitsToolStripMenuItem.Checked Then Exit Sub

        ' Cancel leaves everything untouched. Yes saves before switching.
        Select Case SaveFileDialog()
            Case MsgBoxResult.Cancel : Exit Sub
            Case MsgBoxResult.Yes : SaveFile()
            Case MsgBoxResult.No : ' do nothing

        End Select

        ' Rating mode and metric input are set before any window is swapped.
        TheCulvert.CulvertOptions.bIsProgramInDesignMode = False
        TheCulvert.CulvertOptions.bIsInputInEnglishUnits = False
        DesignToolStripMenuItem.Checked = False
        RatingToolStripMenuItem.Checked = True
        EnglishUnitsToolStripMenuItem.Checked = False
        MetricUnitsToolStripMenuItem.Checked = True
        ReinforcingToolStripMenuItem.Visible = True

            ' if Geometry is open update to Metric
        If frm_03_DesignGeometry.Visible Or frm_04_EnglishRatingGeometry.Visible Then

            If frm_03_DesignGeometry.Visible Then
                TempForm.Location = frm_03_DesignGeometry.Location
                frm_03_DesignGeometry.Close()

            Else
                TempForm.Location = frm_04_EnglishRatingGeometry.Location
                frm_04_EnglishRatingGeometry.Close()

            End If

            frm_05_MetricRatingGeometry.MdiParent = Me
            frm_05_MetricRatingGeometry.Show()
            frm_05_MetricRatingGeometry.Location = TempForm.Location

        End If

            ' if Fill Properties is open in English update to Metric
        If frm_06_DesignFillProperties.Visible Or frm_07_EnglishRatingFillProperties.Visible Then

            If frm_06_DesignFillProperties.Visible Then
                TempForm.Location = frm_06_DesignFillProperties.Location
                frm_06_DesignFillProperties.Close()

            Else
                TempForm.Location = frm_07_EnglishRatingFillProperties.Location
                frm_07_EnglishRatingFillProperties.Close()

            End If

            frm_08_MetricRatingFillProperties.MdiParent = Me
            frm_08_MetricRatingFillProperties.Show()
            frm_08_MetricRatingFillProperties.Location = TempForm.Location

        End If

            ' if Materials is open in English update to Metric
        If frm_11_DesignMaterials.Visible Or frm_12_EnglishRatingMaterials.Visible Then

            If frm_11_DesignMaterials.Visible Then
                TempForm.Location = frm_11_DesignMaterials.Location
                frm_11_DesignMaterials.Close()

            Else
                TempForm.Location = frm_12_EnglishRatingMaterials.Location
                frm_12_EnglishRatingMaterials.Close()

            End If

            frm_13_MetricRatingMaterials.MdiParent = Me
                frm_13_MetricRatingMaterials.Show()
                frm_13_MetricRatingMaterials.Location = TempForm.Location

        End If

        ' if design concrete cover input is open in english then switch to metric
        If frm_14_ConcreteCoverDimensions.Visible Then
            TempForm.Location = frm_14_ConcreteCoverDimensions.Location
            frm_14_ConcreteCoverDimensions.Close()
            frm_15_MetricConcreteCoverDimensions.MdiParent = Me
            frm_15_MetricConcreteCoverDimensions.Show()
            frm_15_MetricConcreteCoverDimensions.Location = TempForm.Location
        End If

        ' if design load factor input is open then switch to rating load factor input
        If frm_16_LoadFactor.Visible Then
            TempForm.Location = frm_16_LoadFactor.Location
            frm_16_LoadFactor.Close()
            frm_17_RatingLoadFactor.MdiParent = Me
            frm_17_RatingLoadFactor.Show()
            frm_17_RatingLoadFactor.Location = TempForm.Location
        End If

        ' The English reinforcement window gives way to the metric one, which is then redrawn for
        ' the cell count and hinge setting.
        If frm_19_RatingReinfInput.Visible Then
            TempForm.Location = frm_19_RatingReinfInput.Location
            frm_19_RatingReinfInput.Close()
            frm_20_MetricRatingReinfInput.MdiParent = Me
            frm_20_MetricRatingReinfInput.Show()
            frm_20_MetricRatingReinfInput.Location = TempForm.Location
            frm_20_MetricRatingReinfInput.UpdateGraphics(TheCulvert.Geometry.iNoOfCells)
            frm_20_MetricRatingReinfInput.UpdateBottCornerBars(TheCulvert.CulvertOptions.bIsWallHinged)
        End If

        ' Results are closed without a replacement.
        If frm_21_Results.Visible Then
                frm_21_Results.Close()
            End If

        If frm_02_ProjInfo.Visible = True Then OpenProjectInformation()

        ' After the swap, only the metric fill window can be open in rating mode, so that is the
        ' one checked.
        If frm_08_MetricRatingFillProperties.Visible = True Then OpenFillProperties()

        If frm_09_LiveLoad.Visible = True Then OpenLiveLoadProperties()

        If frm_13_MetricRatingMaterials.Visible Then OpenMaterials()


        If frm_18_AnalysisOptions.Visible = True Then OpenAnalysisOptions()

        ' The status bar shows Rating because metric input is always used in rating mode.
        stat_Mode.Text = "Rating"

    End Sub

    ''' <summary>
    ''' Uses the single default instance of the preferences window. Activate brings it to the front
    ''' if it is already open.
    ''' </summary>
    Private Sub PreferencesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PreferencesToolStripMenuItem.Click

        frm_24_Preferences.MdiParent = Me
        frm_24_Preferences.Show()
        frm_24_Preferences.Activate()

    End Sub

    Private Sub tmr_DisclaimerPopUp_Tick(sender As Object, e As EventArgs) Handles tmr_DisclaimerPopUp.Tick

        Dim ReadDisclaimer As String
        Dim result As DialogResult

        ' The timer is turned off first. Without this, ticks could go on firing while the modal
        ' disclaimer is open and show it again.
        tmr_DisclaimerPopUp.Enabled = False

        ' GetSetting returns the empty default when nothing has been stored. UCase lets the stored
        ' "Yes" match "YES".
        ReadDisclaimer = UCase(GetSetting("CulvertCalc", "Disclaimer", "DisclaimerRead", ""))

        If ReadDisclaimer <> "YES" Then
            result = frm_Disclaimer.ShowDialog()

            ' Retry stores nothing, so the disclaimer appears again on the next start. Yes stores
            ' acceptance. Any other result ends the application at once.
            If result = DialogResult.Retry Then
            ElseIf result = DialogResult.Yes Then
                SaveSetting("CulvertCalc", "Disclaimer", "DisclaimerRead", "Yes")
            Else : End
            End If

        End If

    End Sub

    ''' <summary>
    ''' Focus is moved off ThatControl and straight back, so it gets focus again. ThatForm is not
    ''' used.
    ''' </summary>
    Public Sub RefocusCurrentControl(ThatForm As Form, ThatControl As Control)

        Dim NextControl As Control

        ' Passing False to GetNextControl finds the control before ThatControl in the main form's
        ' tab order.
        NextControl = Me.GetNextControl(ThatControl, False)

        ' Disabled controls cannot take focus, so the search steps forward until it reaches an
        ' enabled one.
        Do While NextControl.Enabled = False
            NextControl = Me.GetNextControl(NextControl, True)
        Loop

        ' Focusing another control first ensures that the next line really moves focus back onto
        ' ThatControl.
        NextControl.Focus()
        ThatControl.Focus()

    End Sub

End Class
