' The main window keeps its child editing windows in step with the shared
' TheCulvert.CulvertOptions flags: design or rating mode, and English or metric input.
' LoadDataIntoOpenForms goes through each group of alternative forms. Where one form of a group is
' visible, it closes that form if it no longer fits the flags, shows the matching form at the same
' screen position, and tells it to reload its values. Last, it updates the main window's own mode
' text and menu checks. The menu click handlers use the same flags to pick a form, open it inside
' this window and bring it to the front. Helpers such as OpenProjectInformation and
' OpenFillProperties run after the form is shown or reloaded, to adjust its labels and the
' pavement thickness field.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class frm_01_MainAppForm
    Inherits System.Windows.Forms.Form

#Region " ** Load Values Form Region ** "

    ''' <summary>
    ''' Only groups that already have a visible form are touched, and groups with no visible form
    ''' stay closed. Example: rating mode with English units, and only the metric geometry form
    ''' open. The design form is not visible and the English form is not visible, so the position is
    ''' taken from the metric form. The metric form is closed, and the English rating form opens at
    ''' that spot and loads its values.
    ''' </summary>
    Private Sub LoadDataIntoOpenForms()

        'First, check which forms are open and load data.

        'Load data into the open Geometry form. There can be only one.
        Dim tmpForm As New Form
        ' There is a single project information form for both modes, so it is only reloaded and
        ' relabelled, never swapped.
        If frm_02_ProjInfo.Visible = True Then
            frm_02_ProjInfo.frm_02_ProjInfo_LoadValues()
            OpenProjectInformation()
        End If

        ' The group is entered when at least one of its three forms is visible. That is what lets
        ' the inner Else branches assume the remaining form must be the open one.
        If frm_03_DesignGeometry.Visible = True Or _
            frm_04_EnglishRatingGeometry.Visible = True Or _
            frm_05_MetricRatingGeometry.Visible = True Then

            ' Design mode takes precedence over units: in design mode the design form is used
            ' whatever bIsInputInEnglishUnits holds.
            If TheCulvert.CulvertOptions.bIsProgramInDesignMode = True Then
                'Hide and show the proper form and reload data. There are always three forms, only one is open.
                If frm_03_DesignGeometry.Visible = False Then
                    ' The design form is not visible, yet one of the three is. So if the English
                    ' form is not the open one, the metric form must be, and that is the one the
                    ' Else branch closes.
                    If frm_04_EnglishRatingGeometry.Visible = True Then
                        tmpForm.Location = frm_04_EnglishRatingGeometry.Location
                        frm_04_EnglishRatingGeometry.Close()
                    Else
                        tmpForm.Location = frm_05_MetricRatingGeometry.Location
                        frm_05_MetricRatingGeometry.Close()
                    End If
                    ' MdiParent is set before Show so the form opens inside this window. The
                    ' copied Location is applied after Show so it is the last position set on the
                    ' form.
                    frm_03_DesignGeometry.MdiParent = Me
                    frm_03_DesignGeometry.Show()
                    frm_03_DesignGeometry.Location = tmpForm.Location
                End If
                ' LoadValues runs whether or not a swap happened, so a form that already matches
                ' the flags is still refreshed from the current culvert data.
                frm_03_DesignGeometry.frm_03_DesignGeometry_LoadValues()


            ElseIf TheCulvert.CulvertOptions.bIsInputInEnglishUnits = True Then
                If frm_04_EnglishRatingGeometry.Visible = False Then
                    If frm_03_DesignGeometry.Visible = True Then
                        tmpForm.Location = frm_03_DesignGeometry.Location
                        frm_03_DesignGeometry.Close()
                    Else
                        tmpForm.Location = frm_05_MetricRatingGeometry.Location
                        frm_05_MetricRatingGeometry.Close()
                    End If
                    frm_04_EnglishRatingGeometry.MdiParent = Me
                    frm_04_EnglishRatingGeometry.Show()
                    frm_04_EnglishRatingGeometry.Location = tmpForm.Location
                End If
                frm_04_EnglishRatingGeometry.frm_04_EnglishRatingGeometry_LoadValues()

            Else
                If frm_05_MetricRatingGeometry.Visible = False Then
                    If frm_03_DesignGeometry.Visible = True Then
                        tmpForm.Location = frm_03_DesignGeometry.Location
                        frm_03_DesignGeometry.Close()
                    Else
                        tmpForm.Location = frm_04_EnglishRatingGeometry.Location
                        frm_04_EnglishRatingGeometry.Close()
                    End If
                    frm_05_MetricRatingGeometry.MdiParent = Me
                    frm_05_MetricRatingGeometry.Show()
                    frm_05_MetricRatingGeometry.Location = tmpForm.Location
                End If
                frm_05_MetricRatingGeometry.frm_05_MetricRatingGeometry_LoadValues()
            End If
        End If

        ' Fill properties follow the same three-form pattern. Only the two rating branches go on
        ' to call OpenFillProperties, which sets the pavement thickness field on the rating forms.
        If frm_06_DesignFillProperties.Visible = True Or _
            frm_07_EnglishRatingFillProperties.Visible = True Or _
            frm_08_MetricRatingFillProperties.Visible = True Then

            If TheCulvert.CulvertOptions.bIsProgramInDesignMode = True Then
                'Hide and show the proper form and reload data. There are always three forms, only one is open.
                If frm_06_DesignFillProperties.Visible = False Then
                    If frm_07_EnglishRatingFillProperties.Visible = True Then
                        tmpForm.Location = frm_07_EnglishRatingFillProperties.Location
                        frm_07_EnglishRatingFillProperties.Close()
                    Else
                        tmpForm.Location = frm_08_MetricRatingFillProperties.Location
                        frm_08_MetricRatingFillProperties.Close()
                    End If
                    frm_06_DesignFillProperties.MdiParent = Me
                    frm_06_DesignFillProperties.Show()
                    frm_06_DesignFillProperties.Location = tmpForm.Location
                End If
                frm_06_DesignFillProperties.frm_06_DesignFillProperties_LoadValues()

            ElseIf TheCulvert.CulvertOptions.bIsInputInEnglishUnits = True Then
                If frm_07_EnglishRatingFillProperties.Visible = False Then
                    If frm_06_DesignFillProperties.Visible = True Then
                        tmpForm.Location = frm_06_DesignFillProperties.Location
                        frm_06_DesignFillProperties.Close()
                    Else
                        tmpForm.Location = frm_08_MetricRatingFillProperties.Location
                        frm_08_MetricRatingFillProperties.Close()
                    End If
                    frm_07_EnglishRatingFillProperties.MdiParent = Me
                    frm_07_EnglishRatingFillProperties.Show()
                    frm_07_EnglishRatingFillProperties.Location = tmpForm.Location
                End If
                frm_07_EnglishRatingFillProperties.frm_07_EnglishRatingFillProperties_LoadValues()
                ' OpenFillProperties runs after LoadValues, so the field's enabled or read-only
                ' state is settled after the values are in place.
                OpenFillProperties()

            Else
                If frm_08_MetricRatingFillProperties.Visible = False Then
                    If frm_06_DesignFillProperties.Visible = True Then
                        tmpForm.Location = frm_06_DesignFillProperties.Location
                        frm_06_DesignFillProperties.Close()
                    Else
                        tmpForm.Location = frm_07_EnglishRatingFillProperties.Location
                        frm_07_EnglishRatingFillProperties.Close()
                    End If
                    frm_08_MetricRatingFillProperties.MdiParent = Me
                    frm_08_MetricRatingFillProperties.Show()
                    frm_08_MetricRatingFillProperties.Location = tmpForm.Location
                End If
                frm_08_MetricRatingFillProperties.frm_08_MetricRatingFillProperties_LoadValues()
                OpenFillProperties()

            End If
        End If

        ' Live load has one form for every mode, so it is reloaded in place and then passed to
        ' OpenLiveLoadProperties.
        If frm_09_LiveLoad.Visible = True Then
            frm_09_LiveLoad.frm_09_LiveLoadEditor_LoadValues()
            OpenLiveLoadProperties()
        End If

        ' Materials use the same three-form swap. The rating branches also call OpenMaterials
        ' after loading, but the design branch does not.
        If frm_11_DesignMaterials.Visible = True Or _
            frm_12_EnglishRatingMaterials.Visible = True Or _
             frm_13_MetricRatingMaterials.Visible = True Then

            If TheCulvert.CulvertOptions.bIsProgramInDesignMode = True Then
                'Hide and show the proper form and reload data. There are always three forms, only one is open.
                If frm_11_DesignMaterials.Visible = False Then
                    If frm_12_EnglishRatingMaterials.Visible = True Then
                        tmpForm.Location = frm_12_EnglishRatingMaterials.Location
                        frm_12_EnglishRatingMaterials.Close()
                    Else
                        tmpForm.Location = frm_13_MetricRatingMaterials.Location
                        frm_13_MetricRatingMaterials.Close()
                    End If
                    frm_11_DesignMaterials.MdiParent = Me
                    frm_11_DesignMaterials.Show()
                    frm_11_DesignMaterials.Location = tmpForm.Location
                End If
                frm_11_DesignMaterials.frm_11_DesignMaterials_LoadValues()

            ElseIf TheCulvert.CulvertOptions.bIsInputInEnglishUnits = True Then
                If frm_12_EnglishRatingMaterials.Visible = False Then
                    If frm_11_DesignMaterials.Visible = True Then
                        tmpForm.Location = frm_11_DesignMaterials.Location
                        frm_11_DesignMaterials.Close()
                    Else
                        tmpForm.Location = frm_13_MetricRatingMaterials.Location
                        frm_13_MetricRatingMaterials.Close()
                    End If
                    frm_12_EnglishRatingMaterials.MdiParent = Me
                    frm_12_EnglishRatingMaterials.Show()
                    frm_12_EnglishRatingMaterials.Location = tmpForm.Location
                End If
                frm_12_EnglishRatingMaterials.frm_12_EnglishRatingMaterials_LoadValues()
                OpenMaterials()

            Else
                If frm_13_MetricRatingMaterials.Visible = False Then
                    If frm_11_DesignMaterials.Visible = True Then
                        tmpForm.Location = frm_11_DesignMaterials.Location
                        frm_11_DesignMaterials.Close()
                    Else
                        tmpForm.Location = frm_12_EnglishRatingMaterials.Location
                        frm_12_EnglishRatingMaterials.Close()
                    End If
                    frm_13_MetricRatingMaterials.MdiParent = Me
                    frm_13_MetricRatingMaterials.Show()
                    frm_13_MetricRatingMaterials.Location = tmpForm.Location
                End If
                frm_13_MetricRatingMaterials.frm_13_MetricRatingMaterials_LoadValues()
                OpenMaterials()
            End If
        End If

        ' Concrete cover has only two forms, split by units.
        If frm_14_ConcreteCoverDimensions.Visible = True Or _
            frm_15_MetricConcreteCoverDimensions.Visible = True Then

            ' The English cover form serves design mode too. The metric cover form is used only
            ' for metric input in rating mode.
            If TheCulvert.CulvertOptions.bIsInputInEnglishUnits = True Or _
                        TheCulvert.CulvertOptions.bIsProgramInDesignMode = True Then
                'Hide and show the proper form and reload data. There are always two forms, only one is open.
                If frm_14_ConcreteCoverDimensions.Visible = False Then
                    ' With two forms and at least one visible, the form that is not the wanted one
                    ' must be the open one, so it is closed without checking.
                    tmpForm.Location = frm_15_MetricConcreteCoverDimensions.Location
                    frm_15_MetricConcreteCoverDimensions.Close()
                    frm_14_ConcreteCoverDimensions.MdiParent = Me
                    frm_14_ConcreteCoverDimensions.Show()
                    frm_14_ConcreteCoverDimensions.Location = tmpForm.Location
                End If
                frm_14_ConcreteCoverDimensions.frm_14_ConcreteCoverDimensions_LoadValues()

            Else
                If frm_15_MetricConcreteCoverDimensions.Visible = False Then
                    tmpForm.Location = frm_14_ConcreteCoverDimensions.Location
                    frm_14_ConcreteCoverDimensions.Close()
                    frm_15_MetricConcreteCoverDimensions.MdiParent = Me
                    frm_15_MetricConcreteCoverDimensions.Show()
                    frm_15_MetricConcreteCoverDimensions.Location = tmpForm.Location
                End If
                frm_15_MetricConcreteCoverDimensions.frm_15_MetricConcreteCoverDimensions_LoadValues()

            End If
        End If

        ' Load factor forms are chosen by mode alone, and the units flag plays no part here.
        If frm_16_LoadFactor.Visible = True Or _
                frm_17_RatingLoadFactor.Visible = True Then

            If TheCulvert.CulvertOptions.bIsProgramInDesignMode = True Then
                'Hide and show the proper form and reload data. There are always two forms, only one is open.
                If frm_16_LoadFactor.Visible = False Then
                    tmpForm.Location = frm_17_RatingLoadFactor.Location
                    frm_17_RatingLoadFactor.Close()
                    frm_16_LoadFactor.MdiParent = Me
                    frm_16_LoadFactor.Show()
                    frm_16_LoadFactor.Location = tmpForm.Location
                End If
                frm_16_LoadFactor.frm_16_LoadFactor_LoadValues()

            Else
                If frm_17_RatingLoadFactor.Visible = False Then
                    tmpForm.Location = frm_16_LoadFactor.Location
                    frm_16_LoadFactor.Close()
                    frm_17_RatingLoadFactor.MdiParent = Me
                    frm_17_RatingLoadFactor.Show()
                    frm_17_RatingLoadFactor.Location = tmpForm.Location
                End If
                frm_17_RatingLoadFactor.frm_17_RatingLoadFactor_LoadValues()

            End If
        End If


        If frm_18_AnalysisOptions.Visible = True Then
            frm_18_AnalysisOptions.frm_18_AnalysisOptions_LoadValues()
            OpenAnalysisOptions()
        End If

        ' Reinforcement input forms are chosen by units alone, whatever the mode. The Reinforcing
        ' menu item itself is only offered in rating mode, see frm_MainAppForm_LoadValues.
        If frm_19_RatingReinfInput.Visible = True Or _
           frm_20_MetricRatingReinfInput.Visible = True Then

            If TheCulvert.CulvertOptions.bIsInputInEnglishUnits = True Then
                'Hide and show the proper form and reload data. There are always two forms, only one is open.
                If frm_19_RatingReinfInput.Visible = False Then
                    tmpForm.Location = frm_20_MetricRatingReinfInput.Location
                    frm_20_MetricRatingReinfInput.Close()
                    frm_19_RatingReinfInput.MdiParent = Me
                    frm_19_RatingReinfInput.Show()
                    frm_19_RatingReinfInput.Location = tmpForm.Location
                End If
                frm_19_RatingReinfInput.frm_19_RatingReinfInput_LoadValues()

            Else
                If frm_20_MetricRatingReinfInput.Visible = False Then
                    tmpForm.Location = frm_19_RatingReinfInput.Location
                    frm_19_RatingReinfInput.Close()
                    frm_20_MetricRatingReinfInput.MdiParent = Me
                    frm_20_MetricRatingReinfInput.Show()
                    frm_20_MetricRatingReinfInput.Location = tmpForm.Location
                End If
                frm_20_MetricRatingReinfInput.frm_20_MetricRatingReinfInput_LoadValues()

            End If
        End If

        ' The design results form is only reloaded, never swapped. Hiding it in rating mode is
        ' left to frm_MainAppForm_LoadValues.
        If frm_21_Results.Visible = True Then
            frm_21_Results.frm_21_Results_LoadValues()
        End If

        ' The main window's own update runs last, after every child form has been handled.
        frm_MainAppForm_LoadValues()

    End Sub

    ''' <summary>
    ''' Sets the status text and menu checks for the current mode. In design mode it hides the
    ''' rating-only results and load factor forms, and in rating mode it hides the design-only ones.
    ''' These forms are hidden through Visible = False rather than closed.
    ''' </summary>
    Private Sub frm_MainAppForm_LoadValues()

        If TheCulvert.CulvertOptions.bIsProgramInDesignMode = True Then
            stat_Mode.Text = "Design"
            ReinforcingToolStripMenuItem.Visible = False
            'Close the analysis result form.
            If frm_22_RatingResults.Visible = True Then frm_22_RatingResults.Visible = False

            'Close the Load Factor form.
            If frm_17_RatingLoadFactor.Visible = True Then frm_17_RatingLoadFactor.Visible = False

            'Close Menu
            DesignToolStripMenuItem.Checked = True
            ' In design mode none of the unit items is checked; units only show as checked in
            ' rating mode.
            RatingToolStripMenuItem.Checked = False
            EnglishUnitsToolStripMenuItem.Checked = False
            MetricUnitsToolStripMenuItem.Checked = False

        Else
            stat_Mode.Text = "Rating"
            ' The Reinforcing menu is shown only in rating mode, matching the reinforcement input
            ' forms that are chosen only by units.
            ReinforcingToolStripMenuItem.Visible = True
            'Close the Design Analysis results form.
            If frm_21_Results.Visible = True Then frm_21_Results.Visible = False

            'Close the Load Factor form.
            If frm_16_LoadFactor.Visible = True Then frm_16_LoadFactor.Visible = False

            'Close Menu
            DesignToolStripMenuItem.Checked = False
            RatingToolStripMenuItem.Checked = True

            ' In rating mode exactly one of the two unit items ends up checked, following
            ' bIsInputInEnglishUnits.
            If TheCulvert.CulvertOptions.bIsInputInEnglishUnits = True Then
                EnglishUnitsToolStripMenuItem.Checked = True
                MetricUnitsToolStripMenuItem.Checked = False
            Else
                EnglishUnitsToolStripMenuItem.Checked = False
                MetricUnitsToolStripMenuItem.Checked = True
            End If

        End If

    End Sub


#End Region

#Region " ** MenuItem Form Opening Region ** "

    ''' <summary>
    ''' The form is shown and activated first, then relabelled for the current mode by
    ''' OpenProjectInformation.
    ''' </summary>
    Private Sub ProjectInformationToolStripMenuItem1_Click_1(sender As Object, e As EventArgs) Handles ProjectInformationToolStripMenuItem1.Click
        frm_02_ProjInfo.MdiParent = Me
        frm_02_ProjInfo.Show()
        frm_02_ProjInfo.Activate()
        OpenProjectInformation()
    End Sub
    Private Sub OpenProjectInformation()

        ' Rating mode reuses the same two fields with different captions; design mode restores the
        ' design captions. Both branches set both labels, so switching modes in either direction
        ' leaves no stale caption.
        If TheCulvert.CulvertOptions.bIsProgramInDesignMode = False Then
            frm_02_ProjInfo.lbl_ProjName.Text = "Maintenance Number"
            frm_02_ProjInfo.lbl_Designed_By.Text = "Rating By"
        Else
            frm_02_ProjInfo.lbl_ProjName.Text = "Project Number"
            frm_02_ProjInfo.lbl_Designed_By.Text = "Designed By"
        End If

    End Sub


    ''' <summary>
    ''' Picks the geometry form by the same rule as LoadDataIntoOpenForms: design mode first, then
    ''' units. It does not close the other geometry forms; that is left to LoadDataIntoOpenForms.
    ''' </summary>
    Private Sub CulvertGeometryToolStripMenuItem1_Click_1(sender As Object, e As EventArgs) Handles CulvertGeometryToolStripMenuItem1.Click
        If TheCulvert.CulvertOptions.bIsProgramInDesignMode = True Then
            frm_03_DesignGeometry.MdiParent = Me
            frm_03_DesignGeometry.Show()
            frm_03_DesignGeometry.Activate()
        Else
            If TheCulvert.CulvertOptions.bIsInputInEnglishUnits = True Then
                frm_04_EnglishRatingGeometry.MdiParent = Me
                frm_04_EnglishRatingGeometry.Show()
                frm_04_EnglishRatingGeometry.Activate()
            Else
                frm_05_MetricRatingGeometry.MdiParent = Me
                frm_05_MetricRatingGeometry.Show()
                frm_05_MetricRatingGeometry.Activate()
            End If
        End If
    End Sub

#End Region

#Region " ** Fill Properties Menu and Form Opening ** "

    ''' <summary>
    ''' Chooses the fill form by mode and then units. Only the rating forms need OpenFillProperties,
    ''' which is called after Show so the field state applies to the form now on screen.
    ''' </summary>
    Private Sub FillPropertiesToolStripMenuItem1_Click_1(sender As Object, e As EventArgs) Handles FillPropertiesToolStripMenuItem1.Click
        If TheCulvert.CulvertOptions.bIsProgramInDesignMode = True Then
            frm_06_DesignFillProperties.MdiParent = Me
            frm_06_DesignFillProperties.Show()
            frm_06_DesignFillProperties.Activate()
        Else
            If TheCulvert.CulvertOptions.bIsInputInEnglishUnits = True Then
                frm_07_EnglishRatingFillProperties.MdiParent = Me
                frm_07_EnglishRatingFillProperties.Show()
                frm_07_EnglishRatingFillProperties.Activate()
                OpenFillProperties()
            Else
                frm_08_MetricRatingFillProperties.MdiParent = Me
                frm_08_MetricRatingFillProperties.Show()
                frm_08_MetricRatingFillProperties.Activate()
                OpenFillProperties()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the pavement thickness field on both the English and the metric rating fill forms,
    ''' whichever of them is open. The field is locked only when the program is in rating mode and
    ''' the rating method is not LRFR. Design mode, or rating with LRFR, unlocks it.
    ''' </summary>
    Public Sub OpenFillProperties()

        'Show Pavement thickness if it is a Design Project and must be used for HL-93 live loading.
        If TheCulvert.CulvertOptions.bIsProgramInDesignMode = False And _
                TheCulvert.CulvertOptions.bIsRatingMethodLRFR = False Then
            With frm_07_EnglishRatingFillProperties
                .lbl_PavementThick.Enabled = False
                .ntxt_PavementThick.ReadOnly = True
                .ntxt_PavementThick.BackColor = System.Drawing.SystemColors.Control
                ' The text colour is set to the same system colour as the background, so any value
                ' in the read-only box blends in and cannot be seen.
                .ntxt_PavementThick.ForeColor = System.Drawing.SystemColors.Control
            End With
            With frm_08_MetricRatingFillProperties
                .lbl_PavementThick.Enabled = False
                .ntxt_PavementThick.ReadOnly = True
                .ntxt_PavementThick.BackColor = System.Drawing.SystemColors.Control
                .ntxt_PavementThick.ForeColor = System.Drawing.SystemColors.Control
            End With
        Else
            With frm_07_EnglishRatingFillProperties
                .lbl_PavementThick.Enabled = True
                .ntxt_PavementThick.ReadOnly = False
                ' Color.Empty lets the box fall back to its default colours, undoing the matching
                ' system colours set in the locked branch.
                .ntxt_PavementThick.BackColor = System.Drawing.Color.Empty
                .ntxt_PavementThick.ForeColor = System.Drawing.Color.Empty
            End With
            With frm_08_MetricRatingFillProperties
                .lbl_PavementThick.Enabled = True
                .ntxt_PavementThick.ReadOnly = False
                .ntxt_PavementThick.BackColor = System.Drawing.Color.Empty
                .ntxt_PavementThick.ForeColor = System.Drawing.Color.Empty
            End With
        End If
    End Sub

#End Region

#Region " ** Live Load ** "

    ''' <summary>
    ''' Live load has a single form for every mode. It is opened inside this window and brought to
    ''' the front before OpenLiveLoadProperties runs.
    ''' </summary>
    Private Sub LiveLoadToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles LiveLoadToolStripMenuItem1.Click
        frm_09_LiveLoad.MdiParent = Me
        frm_09_LiveLoad.Show()
        frm_09_LiveLoad.Activate()
        OpenLiveLoadProperties()
    End Sub
#End Region

End Class
