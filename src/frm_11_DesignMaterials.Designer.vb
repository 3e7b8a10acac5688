<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_11_DesignMaterials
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_11_DesignMaterials))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lbl_SoilUnitWt = New System.Windows.Forms.Label()
        Me.lbl_SoilIntFricAng = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ntxt_MaxAggSize = New IxtaVan.NumericTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ntxt_ConcCompStrength = New IxtaVan.NumericTextBox()
        Me.ntxt_ConcUnitWeight = New IxtaVan.NumericTextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ntxt_SoilIntFricAng = New IxtaVan.NumericTextBox()
        Me.ntxt_SoilUnitWeight = New IxtaVan.NumericTextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ntxt_WaterWt = New IxtaVan.NumericTextBox()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ntxt_PvmntWt = New IxtaVan.NumericTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_RestoreDefaults = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cbo_ReinfDesignation = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ntxt_ReinfYieldStr = New IxtaVan.NumericTextBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 19)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Unit Weight (kcf)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 64)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(132, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Compressive Strength (ksi)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(32736, 176)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(142, 13)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "(Default 0.150, Must be =>0)"
        '
        'lbl_SoilUnitWt
        '
        Me.lbl_SoilUnitWt.AutoSize = True
        Me.lbl_SoilUnitWt.Location = New System.Drawing.Point(6, 18)
        Me.lbl_SoilUnitWt.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_SoilUnitWt.Name = "lbl_SoilUnitWt"
        Me.lbl_SoilUnitWt.Size = New System.Drawing.Size(87, 13)
        Me.lbl_SoilUnitWt.TabIndex = 18
        Me.lbl_SoilUnitWt.Text = "Unit Weight (kcf)"
        '
        'lbl_SoilIntFricAng
        '
        Me.lbl_SoilIntFricAng.AutoSize = True
        Me.lbl_SoilIntFricAng.Location = New System.Drawing.Point(6, 64)
        Me.lbl_SoilIntFricAng.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_SoilIntFricAng.Name = "lbl_SoilIntFricAng"
        Me.lbl_SoilIntFricAng.Size = New System.Drawing.Size(143, 13)
        Me.lbl_SoilIntFricAng.TabIndex = 21
        Me.lbl_SoilIntFricAng.Text = "Effective Friction Angle (deg)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 19)
        Me.Label19.Margin = New System.Windows.Forms.Padding(3)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(87, 13)
        Me.Label19.TabIndex = 24
        Me.Label19.Text = "Unit Weight (kcf)"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ntxt_MaxAggSize)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.ntxt_ConcCompStrength)
        Me.GroupBox1.Controls.Add(Me.ntxt_ConcUnitWeight)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(154, 158)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Concrete"
        '
        'ntxt_MaxAggSize
        '
        Me.ntxt_MaxAggSize.CheckRange = True
        Me.ntxt_MaxAggSize.DataErrExists = False
        Me.ntxt_MaxAggSize.Location = New System.Drawing.Point(9, 129)
        Me.ntxt_MaxAggSize.MaxValue = 2.0!
        Me.ntxt_MaxAggSize.MinValue = 0.25!
        Me.ntxt_MaxAggSize.Name = "ntxt_MaxAggSize"
        Me.ntxt_MaxAggSize.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_MaxAggSize.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_MaxAggSize.TabIndex = 4
        Me.ntxt_MaxAggSize.Text = "3.5"
        Me.ntxt_MaxAggSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_MaxAggSize, "0.25 (Min.) / 2.0 (Max.)")
        Me.ntxt_MaxAggSize.VarName = "Max. Aggregate Size"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 110)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(122, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Max. Aggregate Size (in)"
        '
        'ntxt_ConcCompStrength
        '
        Me.ntxt_ConcCompStrength.CheckRange = True
        Me.ntxt_ConcCompStrength.DataErrExists = False
        Me.ntxt_ConcCompStrength.Location = New System.Drawing.Point(9, 83)
        Me.ntxt_ConcCompStrength.MaxValue = 20.0!
        Me.ntxt_ConcCompStrength.MinValue = 1.0!
        Me.ntxt_ConcCompStrength.Name = "ntxt_ConcCompStrength"
        Me.ntxt_ConcCompStrength.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_ConcCompStrength.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_ConcCompStrength.TabIndex = 2
        Me.ntxt_ConcCompStrength.Text = "3.5"
        Me.ntxt_ConcCompStrength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_ConcCompStrength, "1 (Min.) / 20 (Max.)")
        Me.ntxt_ConcCompStrength.VarName = "Concrete Compressive Strength"
        '
        'ntxt_ConcUnitWeight
        '
        Me.ntxt_ConcUnitWeight.CheckRange = True
        Me.ntxt_ConcUnitWeight.DataErrExists = False
        Me.ntxt_ConcUnitWeight.Location = New System.Drawing.Point(9, 37)
        Me.ntxt_ConcUnitWeight.MaxValue = 1.0!
        Me.ntxt_ConcUnitWeight.MinValue = 0!
        Me.ntxt_ConcUnitWeight.Name = "ntxt_ConcUnitWeight"
        Me.ntxt_ConcUnitWeight.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_ConcUnitWeight.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_ConcUnitWeight.TabIndex = 1
        Me.ntxt_ConcUnitWeight.Text = "0.15"
        Me.ntxt_ConcUnitWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_ConcUnitWeight, "0 (Min.) / 1 (Max.)")
        Me.ntxt_ConcUnitWeight.VarName = "Concrete Unit Weight"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ntxt_SoilIntFricAng)
        Me.GroupBox2.Controls.Add(Me.ntxt_SoilUnitWeight)
        Me.GroupBox2.Controls.Add(Me.lbl_SoilUnitWt)
        Me.GroupBox2.Controls.Add(Me.lbl_SoilIntFricAng)
        Me.GroupBox2.Location = New System.Drawing.Point(168, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(163, 112)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Soil"
        '
        'ntxt_SoilIntFricAng
        '
        Me.ntxt_SoilIntFricAng.CheckRange = True
        Me.ntxt_SoilIntFricAng.DataErrExists = False
        Me.ntxt_SoilIntFricAng.Location = New System.Drawing.Point(9, 83)
        Me.ntxt_SoilIntFricAng.MaxValue = 89.0!
        Me.ntxt_SoilIntFricAng.MinValue = 0!
        Me.ntxt_SoilIntFricAng.Name = "ntxt_SoilIntFricAng"
        Me.ntxt_SoilIntFricAng.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_SoilIntFricAng.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_SoilIntFricAng.TabIndex = 2
        Me.ntxt_SoilIntFricAng.Text = "30"
        Me.ntxt_SoilIntFricAng.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_SoilIntFricAng, "0 (Min.) / 89 (Max.)")
        Me.ntxt_SoilIntFricAng.VarName = "Effective Friction Angle"
        '
        'ntxt_SoilUnitWeight
        '
        Me.ntxt_SoilUnitWeight.CheckRange = True
        Me.ntxt_SoilUnitWeight.DataErrExists = False
        Me.ntxt_SoilUnitWeight.Location = New System.Drawing.Point(9, 37)
        Me.ntxt_SoilUnitWeight.MaxValue = 1.0!
        Me.ntxt_SoilUnitWeight.MinValue = 0!
        Me.ntxt_SoilUnitWeight.Name = "ntxt_SoilUnitWeight"
        Me.ntxt_SoilUnitWeight.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_SoilUnitWeight.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_SoilUnitWeight.TabIndex = 1
        Me.ntxt_SoilUnitWeight.Text = "0.125"
        Me.ntxt_SoilUnitWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_SoilUnitWeight, "0 (Min.) / 1 (Max.)")
        Me.ntxt_SoilUnitWeight.VarName = "Soil Unit Weight"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ntxt_WaterWt)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Location = New System.Drawing.Point(168, 126)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(163, 67)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Water"
        '
        'ntxt_WaterWt
        '
        Me.ntxt_WaterWt.CheckRange = True
        Me.ntxt_WaterWt.DataErrExists = False
        Me.ntxt_WaterWt.Location = New System.Drawing.Point(9, 38)
        Me.ntxt_WaterWt.MaxValue = 1.0!
        Me.ntxt_WaterWt.MinValue = 0!
        Me.ntxt_WaterWt.Name = "ntxt_WaterWt"
        Me.ntxt_WaterWt.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_WaterWt.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_WaterWt.TabIndex = 1
        Me.ntxt_WaterWt.Text = "0.070"
        Me.ntxt_WaterWt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_WaterWt, "0 (Min.) / 1 (Max.)")
        Me.ntxt_WaterWt.VarName = "Water Unit Weight"
        '
        'btn_Close
        '
        Me.btn_Close.Location = New System.Drawing.Point(74, 276)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(75, 23)
        Me.btn_Close.TabIndex = 6
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ntxt_PvmntWt)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Location = New System.Drawing.Point(168, 199)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(163, 67)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Pavement"
        '
        'ntxt_PvmntWt
        '
        Me.ntxt_PvmntWt.CheckRange = True
        Me.ntxt_PvmntWt.DataErrExists = False
        Me.ntxt_PvmntWt.Location = New System.Drawing.Point(9, 38)
        Me.ntxt_PvmntWt.MaxValue = 1.0!
        Me.ntxt_PvmntWt.MinValue = 0!
        Me.ntxt_PvmntWt.Name = "ntxt_PvmntWt"
        Me.ntxt_PvmntWt.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_PvmntWt.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_PvmntWt.TabIndex = 1
        Me.ntxt_PvmntWt.Text = "0.150"
        Me.ntxt_PvmntWt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_PvmntWt, "0 (Min.) / 1 (Max.)")
        Me.ntxt_PvmntWt.VarName = "Pavement Unit Weight"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 19)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 13)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "Unit Weight (kcf)"
        '
        'btn_RestoreDefaults
        '
        Me.btn_RestoreDefaults.Location = New System.Drawing.Point(155, 276)
        Me.btn_RestoreDefaults.Name = "btn_RestoreDefaults"
        Me.btn_RestoreDefaults.Size = New System.Drawing.Size(110, 23)
        Me.btn_RestoreDefaults.TabIndex = 7
        Me.btn_RestoreDefaults.Text = "Restore Defaults"
        Me.btn_RestoreDefaults.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cbo_ReinfDesignation)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 172)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(154, 50)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Reinforcing Steel"
        '
        'cbo_ReinfDesignation
        '
        Me.cbo_ReinfDesignation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ReinfDesignation.FormattingEnabled = True
        Me.cbo_ReinfDesignation.Items.AddRange(New Object() {"ASTM A615 Grade 60", "ASTM A615 Grade 75", "ASTM A615 Grade 80", "ASTM A706 Grade 60", "ASTM A706 Grade 80"})
        Me.cbo_ReinfDesignation.Location = New System.Drawing.Point(9, 20)
        Me.cbo_ReinfDesignation.Name = "cbo_ReinfDesignation"
        Me.cbo_ReinfDesignation.Size = New System.Drawing.Size(130, 21)
        Me.cbo_ReinfDesignation.TabIndex = 137
        '
        'ntxt_ReinfYieldStr
        '
        Me.ntxt_ReinfYieldStr.CheckRange = True
        Me.ntxt_ReinfYieldStr.DataErrExists = False
        Me.ntxt_ReinfYieldStr.Location = New System.Drawing.Point(17, 250)
        Me.ntxt_ReinfYieldStr.MaxValue = 100.0!
        Me.ntxt_ReinfYieldStr.MinValue = 10.0!
        Me.ntxt_ReinfYieldStr.Name = "ntxt_ReinfYieldStr"
        Me.ntxt_ReinfYieldStr.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_ReinfYieldStr.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_ReinfYieldStr.TabIndex = 1
        Me.ntxt_ReinfYieldStr.Text = "60"
        Me.ntxt_ReinfYieldStr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_ReinfYieldStr, "10 (Min.) / 100 (Max.)")
        Me.ntxt_ReinfYieldStr.VarName = "Reinforcing Steel Yield Strength"
        Me.ntxt_ReinfYieldStr.Visible = False
        '
        'frm_11_DesignMaterials
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(339, 307)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.ntxt_ReinfYieldStr)
        Me.Controls.Add(Me.btn_RestoreDefaults)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label10)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_11_DesignMaterials"
        Me.Text = "Materials"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lbl_SoilUnitWt As System.Windows.Forms.Label
    Friend WithEvents lbl_SoilIntFricAng As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_RestoreDefaults As System.Windows.Forms.Button
    Friend WithEvents ntxt_ConcCompStrength As NumericTextBox
    Friend WithEvents ntxt_ConcUnitWeight As NumericTextBox
    Friend WithEvents ntxt_SoilIntFricAng As NumericTextBox
    Friend WithEvents ntxt_SoilUnitWeight As NumericTextBox
    Friend WithEvents ntxt_WaterWt As NumericTextBox
    Friend WithEvents ntxt_PvmntWt As NumericTextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ntxt_ReinfYieldStr As NumericTextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ntxt_MaxAggSize As NumericTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbo_ReinfDesignation As ComboBox
End Class
