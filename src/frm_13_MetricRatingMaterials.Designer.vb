<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_13_MetricRatingMaterials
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_13_MetricRatingMaterials))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lbl_SoilUnitWt = New System.Windows.Forms.Label()
        Me.lbl_SoilIntFricAng = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbo_ConcCompStrength = New System.Windows.Forms.ComboBox()
        Me.ntxt_ConcUnitWeight = New IxtaVan.NumericTextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ntxt_SoilIntFricAng = New IxtaVan.NumericTextBox()
        Me.ntxt_SoilUnitWeight = New IxtaVan.NumericTextBox()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ntxt_PvmtWt = New IxtaVan.NumericTextBox()
        Me.lbl_PvmtWt = New System.Windows.Forms.Label()
        Me.btn_RestoreDefaults = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cbo_ReinfYieldStr = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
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
        Me.Label2.Size = New System.Drawing.Size(103, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Unit Weight (kg/m3)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 64)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(141, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Compressive Strength (MPa)"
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
        Me.lbl_SoilUnitWt.Size = New System.Drawing.Size(103, 13)
        Me.lbl_SoilUnitWt.TabIndex = 18
        Me.lbl_SoilUnitWt.Text = "Unit Weight (kg/m3)"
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbo_ConcCompStrength)
        Me.GroupBox1.Controls.Add(Me.ntxt_ConcUnitWeight)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(160, 112)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Concrete"
        '
        'cbo_ConcCompStrength
        '
        Me.cbo_ConcCompStrength.FormattingEnabled = True
        Me.cbo_ConcCompStrength.Items.AddRange(New Object() {"17", "20", "24", "28", "31", "35", "38", "41", "48", "52"})
        Me.cbo_ConcCompStrength.Location = New System.Drawing.Point(9, 83)
        Me.cbo_ConcCompStrength.Name = "cbo_ConcCompStrength"
        Me.cbo_ConcCompStrength.Size = New System.Drawing.Size(78, 21)
        Me.cbo_ConcCompStrength.TabIndex = 5
        '
        'ntxt_ConcUnitWeight
        '
        Me.ntxt_ConcUnitWeight.CheckRange = True
        Me.ntxt_ConcUnitWeight.DataErrExists = False
        Me.ntxt_ConcUnitWeight.Location = New System.Drawing.Point(9, 37)
        Me.ntxt_ConcUnitWeight.MaxValue = 10000.0!
        Me.ntxt_ConcUnitWeight.MinValue = 0.0!
        Me.ntxt_ConcUnitWeight.Name = "ntxt_ConcUnitWeight"
        Me.ntxt_ConcUnitWeight.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_ConcUnitWeight.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_ConcUnitWeight.TabIndex = 1
        Me.ntxt_ConcUnitWeight.Text = "2400"
        Me.ntxt_ConcUnitWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_ConcUnitWeight, "0 (Min.) / 10,000 (Max.)")
        Me.ntxt_ConcUnitWeight.VarName = "Concrete Unit Weight"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ntxt_SoilIntFricAng)
        Me.GroupBox2.Controls.Add(Me.ntxt_SoilUnitWeight)
        Me.GroupBox2.Controls.Add(Me.lbl_SoilUnitWt)
        Me.GroupBox2.Controls.Add(Me.lbl_SoilIntFricAng)
        Me.GroupBox2.Location = New System.Drawing.Point(174, 8)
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
        Me.ntxt_SoilIntFricAng.MinValue = 0.0!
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
        Me.ntxt_SoilUnitWeight.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ntxt_SoilUnitWeight.Location = New System.Drawing.Point(9, 37)
        Me.ntxt_SoilUnitWeight.MaxValue = 10000.0!
        Me.ntxt_SoilUnitWeight.MinValue = 0.0!
        Me.ntxt_SoilUnitWeight.Name = "ntxt_SoilUnitWeight"
        Me.ntxt_SoilUnitWeight.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_SoilUnitWeight.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_SoilUnitWeight.TabIndex = 1
        Me.ntxt_SoilUnitWeight.Text = "2000"
        Me.ntxt_SoilUnitWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_SoilUnitWeight, "0 (Min.) / 10,000 (Max.)")
        Me.ntxt_SoilUnitWeight.VarName = "Soil Unit Weight"
        '
        'btn_Close
        '
        Me.btn_Close.Location = New System.Drawing.Point(77, 203)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(75, 23)
        Me.btn_Close.TabIndex = 6
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ntxt_PvmtWt)
        Me.GroupBox4.Controls.Add(Me.lbl_PvmtWt)
        Me.GroupBox4.Location = New System.Drawing.Point(174, 126)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(163, 67)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Pavement"
        '
        'ntxt_PvmtWt
        '
        Me.ntxt_PvmtWt.CheckRange = True
        Me.ntxt_PvmtWt.DataErrExists = False
        Me.ntxt_PvmtWt.Location = New System.Drawing.Point(9, 38)
        Me.ntxt_PvmtWt.MaxValue = 10000.0!
        Me.ntxt_PvmtWt.MinValue = 0.0!
        Me.ntxt_PvmtWt.Name = "ntxt_PvmtWt"
        Me.ntxt_PvmtWt.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_PvmtWt.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_PvmtWt.TabIndex = 1
        Me.ntxt_PvmtWt.Text = "2400"
        Me.ntxt_PvmtWt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_PvmtWt, "0 (Min.) / 10,000 (Max.)")
        Me.ntxt_PvmtWt.VarName = "Pavement Unit Weight"
        '
        'lbl_PvmtWt
        '
        Me.lbl_PvmtWt.AutoSize = True
        Me.lbl_PvmtWt.Location = New System.Drawing.Point(6, 19)
        Me.lbl_PvmtWt.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_PvmtWt.Name = "lbl_PvmtWt"
        Me.lbl_PvmtWt.Size = New System.Drawing.Size(103, 13)
        Me.lbl_PvmtWt.TabIndex = 51
        Me.lbl_PvmtWt.Text = "Unit Weight (kg/m3)"
        '
        'btn_RestoreDefaults
        '
        Me.btn_RestoreDefaults.Location = New System.Drawing.Point(158, 203)
        Me.btn_RestoreDefaults.Name = "btn_RestoreDefaults"
        Me.btn_RestoreDefaults.Size = New System.Drawing.Size(110, 23)
        Me.btn_RestoreDefaults.TabIndex = 7
        Me.btn_RestoreDefaults.Text = "Restore Defaults"
        Me.btn_RestoreDefaults.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cbo_ReinfYieldStr)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 126)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(160, 67)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Reinforcing Steel"
        '
        'cbo_ReinfYieldStr
        '
        Me.cbo_ReinfYieldStr.FormattingEnabled = True
        Me.cbo_ReinfYieldStr.Items.AddRange(New Object() {"250", "275", "345", "400"})
        Me.cbo_ReinfYieldStr.Location = New System.Drawing.Point(9, 39)
        Me.cbo_ReinfYieldStr.Name = "cbo_ReinfYieldStr"
        Me.cbo_ReinfYieldStr.Size = New System.Drawing.Size(78, 21)
        Me.cbo_ReinfYieldStr.TabIndex = 52
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 19)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 13)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "Yield Strength (MPa)"
        '
        'frm_13_MetricRatingMaterials
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(345, 234)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.btn_RestoreDefaults)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label10)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_13_MetricRatingMaterials"
        Me.Text = "Materials"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lbl_SoilUnitWt As System.Windows.Forms.Label
    Friend WithEvents lbl_SoilIntFricAng As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_Close As System.Windows.Forms.Button
	Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
	Friend WithEvents lbl_PvmtWt As System.Windows.Forms.Label
	Friend WithEvents btn_RestoreDefaults As System.Windows.Forms.Button
	Friend WithEvents ntxt_ConcUnitWeight As NumericTextBox
	Friend WithEvents ntxt_SoilIntFricAng As NumericTextBox
	Friend WithEvents ntxt_SoilUnitWeight As NumericTextBox
	Friend WithEvents ntxt_PvmtWt As NumericTextBox
	Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cbo_ConcCompStrength As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_ReinfYieldStr As System.Windows.Forms.ComboBox
End Class
