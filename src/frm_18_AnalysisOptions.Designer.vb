<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_18_AnalysisOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_18_AnalysisOptions))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chk_FlexuralCriticalSectionInHaunch = New System.Windows.Forms.CheckBox()
        Me.chk_VaryShearCriticalSection = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lbl_ShearMethod = New System.Windows.Forms.Label()
        Me.cbo_ShearCalcMethod = New System.Windows.Forms.ComboBox()
        Me.btn_RestoreDefaults = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chk_WallBottomsHinged = New System.Windows.Forms.CheckBox()
        Me.chk_ExcludeShearRating = New System.Windows.Forms.CheckBox()
        Me.lbl_EarthSpec = New System.Windows.Forms.Label()
        Me.cbo_EarthSpec = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbo_RatingMethod = New System.Windows.Forms.ComboBox()
        Me.chk_NeglectAxialLoad = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lbl_PercentYieldStress = New System.Windows.Forms.Label()
        Me.ntxt_ServiceLevelStressLimit = New IxtaVan.NumericTextBox()
        Me.chk_LimitServiceLevelStress = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chk_FlexuralCriticalSectionInHaunch)
        Me.GroupBox1.Controls.Add(Me.chk_VaryShearCriticalSection)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(327, 67)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Critical Section Location"
        '
        'chk_FlexuralCriticalSectionInHaunch
        '
        Me.chk_FlexuralCriticalSectionInHaunch.AutoSize = True
        Me.chk_FlexuralCriticalSectionInHaunch.Location = New System.Drawing.Point(6, 42)
        Me.chk_FlexuralCriticalSectionInHaunch.Name = "chk_FlexuralCriticalSectionInHaunch"
        Me.chk_FlexuralCriticalSectionInHaunch.Size = New System.Drawing.Size(285, 17)
        Me.chk_FlexuralCriticalSectionInHaunch.TabIndex = 2
        Me.chk_FlexuralCriticalSectionInHaunch.Text = "Set Flexural Critical Section Location at End of Haunch"
        Me.chk_FlexuralCriticalSectionInHaunch.UseVisualStyleBackColor = True
        '
        'chk_VaryShearCriticalSection
        '
        Me.chk_VaryShearCriticalSection.AutoSize = True
        Me.chk_VaryShearCriticalSection.Location = New System.Drawing.Point(6, 19)
        Me.chk_VaryShearCriticalSection.Name = "chk_VaryShearCriticalSection"
        Me.chk_VaryShearCriticalSection.Size = New System.Drawing.Size(299, 17)
        Me.chk_VaryShearCriticalSection.TabIndex = 1
        Me.chk_VaryShearCriticalSection.Text = "Vary Shear Critical Section Location in Slab with Fill Depth"
        Me.chk_VaryShearCriticalSection.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lbl_ShearMethod)
        Me.GroupBox2.Controls.Add(Me.cbo_ShearCalcMethod)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 81)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(327, 68)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Shear Capacity"
        '
        'lbl_ShearMethod
        '
        Me.lbl_ShearMethod.AutoSize = True
        Me.lbl_ShearMethod.Location = New System.Drawing.Point(6, 19)
        Me.lbl_ShearMethod.Name = "lbl_ShearMethod"
        Me.lbl_ShearMethod.Size = New System.Drawing.Size(98, 13)
        Me.lbl_ShearMethod.TabIndex = 48
        Me.lbl_ShearMethod.Text = "Calculation Method"
        '
        'cbo_ShearCalcMethod
        '
        Me.cbo_ShearCalcMethod.FormattingEnabled = True
        Me.cbo_ShearCalcMethod.Items.AddRange(New Object() {"Simplified (Art. 5.7.3.4.1)", "MCFT (Art. 5.7.3.4.2)", "Best Result"})
        Me.cbo_ShearCalcMethod.Location = New System.Drawing.Point(9, 38)
        Me.cbo_ShearCalcMethod.Name = "cbo_ShearCalcMethod"
        Me.cbo_ShearCalcMethod.Size = New System.Drawing.Size(150, 21)
        Me.cbo_ShearCalcMethod.TabIndex = 3
        '
        'btn_RestoreDefaults
        '
        Me.btn_RestoreDefaults.Location = New System.Drawing.Point(163, 389)
        Me.btn_RestoreDefaults.Name = "btn_RestoreDefaults"
        Me.btn_RestoreDefaults.Size = New System.Drawing.Size(99, 23)
        Me.btn_RestoreDefaults.TabIndex = 5
        Me.btn_RestoreDefaults.Text = "Restore Defaults"
        Me.btn_RestoreDefaults.UseVisualStyleBackColor = True
        '
        'btn_Close
        '
        Me.btn_Close.Location = New System.Drawing.Point(82, 389)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(75, 23)
        Me.btn_Close.TabIndex = 4
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chk_WallBottomsHinged)
        Me.GroupBox3.Controls.Add(Me.chk_ExcludeShearRating)
        Me.GroupBox3.Controls.Add(Me.lbl_EarthSpec)
        Me.GroupBox3.Controls.Add(Me.cbo_EarthSpec)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.cbo_RatingMethod)
        Me.GroupBox3.Controls.Add(Me.chk_NeglectAxialLoad)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 246)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(327, 137)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Load Rating"
        '
        'chk_WallBottomsHinged
        '
        Me.chk_WallBottomsHinged.AutoSize = True
        Me.chk_WallBottomsHinged.Location = New System.Drawing.Point(6, 65)
        Me.chk_WallBottomsHinged.Name = "chk_WallBottomsHinged"
        Me.chk_WallBottomsHinged.Size = New System.Drawing.Size(210, 17)
        Me.chk_WallBottomsHinged.TabIndex = 54
        Me.chk_WallBottomsHinged.Text = "Analyze with Hinges at Bottom of Walls"
        Me.chk_WallBottomsHinged.UseVisualStyleBackColor = True
        '
        'chk_ExcludeShearRating
        '
        Me.chk_ExcludeShearRating.AutoSize = True
        Me.chk_ExcludeShearRating.Location = New System.Drawing.Point(6, 42)
        Me.chk_ExcludeShearRating.Name = "chk_ExcludeShearRating"
        Me.chk_ExcludeShearRating.Size = New System.Drawing.Size(223, 17)
        Me.chk_ExcludeShearRating.TabIndex = 53
        Me.chk_ExcludeShearRating.Text = "Exclude Shear Capacity from Load Rating"
        Me.chk_ExcludeShearRating.UseVisualStyleBackColor = True
        '
        'lbl_EarthSpec
        '
        Me.lbl_EarthSpec.AutoSize = True
        Me.lbl_EarthSpec.Location = New System.Drawing.Point(164, 88)
        Me.lbl_EarthSpec.Name = "lbl_EarthSpec"
        Me.lbl_EarthSpec.Size = New System.Drawing.Size(140, 13)
        Me.lbl_EarthSpec.TabIndex = 52
        Me.lbl_EarthSpec.Text = "Earth Pressure Specification"
        '
        'cbo_EarthSpec
        '
        Me.cbo_EarthSpec.FormattingEnabled = True
        Me.cbo_EarthSpec.Items.AddRange(New Object() {"AASHTO Standard Spec.", "NorneTia Office Loading"})
        Me.cbo_EarthSpec.Location = New System.Drawing.Point(167, 107)
        Me.cbo_EarthSpec.Name = "cbo_EarthSpec"
        Me.cbo_EarthSpec.Size = New System.Drawing.Size(150, 21)
        Me.cbo_EarthSpec.TabIndex = 51
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 13)
        Me.Label2.TabIndex = 50
        Me.Label2.Text = "Load Rating Method"
        '
        'cbo_RatingMethod
        '
        Me.cbo_RatingMethod.FormattingEnabled = True
        Me.cbo_RatingMethod.Items.AddRange(New Object() {"LRFR", "LFR"})
        Me.cbo_RatingMethod.Location = New System.Drawing.Point(9, 107)
        Me.cbo_RatingMethod.Name = "cbo_RatingMethod"
        Me.cbo_RatingMethod.Size = New System.Drawing.Size(150, 21)
        Me.cbo_RatingMethod.TabIndex = 49
        '
        'chk_NeglectAxialLoad
        '
        Me.chk_NeglectAxialLoad.AutoSize = True
        Me.chk_NeglectAxialLoad.Location = New System.Drawing.Point(6, 19)
        Me.chk_NeglectAxialLoad.Name = "chk_NeglectAxialLoad"
        Me.chk_NeglectAxialLoad.Size = New System.Drawing.Size(276, 17)
        Me.chk_NeglectAxialLoad.TabIndex = 2
        Me.chk_NeglectAxialLoad.Text = "Neglect Axial Load in Walls When Permitted by Code"
        Me.chk_NeglectAxialLoad.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lbl_PercentYieldStress)
        Me.GroupBox4.Controls.Add(Me.ntxt_ServiceLevelStressLimit)
        Me.GroupBox4.Controls.Add(Me.chk_LimitServiceLevelStress)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 155)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(327, 85)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Reinforcing Service Level Stress"
        '
        'lbl_PercentYieldStress
        '
        Me.lbl_PercentYieldStress.AutoSize = True
        Me.lbl_PercentYieldStress.Location = New System.Drawing.Point(3, 39)
        Me.lbl_PercentYieldStress.Name = "lbl_PercentYieldStress"
        Me.lbl_PercentYieldStress.Size = New System.Drawing.Size(114, 13)
        Me.lbl_PercentYieldStress.TabIndex = 49
        Me.lbl_PercentYieldStress.Text = "Percent of Yield Stress"
        '
        'ntxt_ServiceLevelStressLimit
        '
        Me.ntxt_ServiceLevelStressLimit.CheckRange = True
        Me.ntxt_ServiceLevelStressLimit.DataErrExists = False
        Me.ntxt_ServiceLevelStressLimit.Location = New System.Drawing.Point(6, 55)
        Me.ntxt_ServiceLevelStressLimit.MaxValue = 100.0!
        Me.ntxt_ServiceLevelStressLimit.MinValue = 1.0!
        Me.ntxt_ServiceLevelStressLimit.Name = "ntxt_ServiceLevelStressLimit"
        Me.ntxt_ServiceLevelStressLimit.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_ServiceLevelStressLimit.Size = New System.Drawing.Size(100, 20)
        Me.ntxt_ServiceLevelStressLimit.TabIndex = 1
        Me.ntxt_ServiceLevelStressLimit.Text = "60"
        Me.ntxt_ServiceLevelStressLimit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_ServiceLevelStressLimit, "1 (Min.) / 100 (Max.)")
        Me.ntxt_ServiceLevelStressLimit.VarName = Nothing
        '
        'chk_LimitServiceLevelStress
        '
        Me.chk_LimitServiceLevelStress.AutoSize = True
        Me.chk_LimitServiceLevelStress.Location = New System.Drawing.Point(6, 19)
        Me.chk_LimitServiceLevelStress.Name = "chk_LimitServiceLevelStress"
        Me.chk_LimitServiceLevelStress.Size = New System.Drawing.Size(246, 17)
        Me.chk_LimitServiceLevelStress.TabIndex = 0
        Me.chk_LimitServiceLevelStress.Text = "Limit Service Level Stress for Reinforcing Steel"
        Me.chk_LimitServiceLevelStress.UseVisualStyleBackColor = True
        '
        'frm_18_AnalysisOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(343, 419)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btn_RestoreDefaults)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_18_AnalysisOptions"
        Me.Text = "Analysis Options"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chk_FlexuralCriticalSectionInHaunch As System.Windows.Forms.CheckBox
    Friend WithEvents chk_VaryShearCriticalSection As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_ShearMethod As System.Windows.Forms.Label
    Friend WithEvents cbo_ShearCalcMethod As System.Windows.Forms.ComboBox
    Friend WithEvents btn_RestoreDefaults As System.Windows.Forms.Button
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbo_RatingMethod As System.Windows.Forms.ComboBox
    Friend WithEvents chk_NeglectAxialLoad As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_EarthSpec As System.Windows.Forms.Label
    Friend WithEvents cbo_EarthSpec As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_PercentYieldStress As System.Windows.Forms.Label
    Friend WithEvents ntxt_ServiceLevelStressLimit As IxtaVan.NumericTextBox
    Friend WithEvents chk_LimitServiceLevelStress As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chk_ExcludeShearRating As System.Windows.Forms.CheckBox
    Friend WithEvents chk_WallBottomsHinged As System.Windows.Forms.CheckBox
End Class
