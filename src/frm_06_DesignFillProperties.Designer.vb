<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_06_DesignFillProperties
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_06_DesignFillProperties))
        Me.chk_MultipleFillHeights = New System.Windows.Forms.CheckBox()
        Me.lbl_MinFillHeight = New System.Windows.Forms.Label()
        Me.lbl_MaxFillHeight = New System.Windows.Forms.Label()
        Me.lbl_PavementThick = New System.Windows.Forms.Label()
        Me.lbl_IncFillHeight = New System.Windows.Forms.Label()
        Me.lbl_FillHeight = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ntxt_WaterHead = New IxtaVan.NumericTextBox()
        Me.ntxt_PavementThick = New IxtaVan.NumericTextBox()
        Me.ntxt_SoilStructFactorTrench = New IxtaVan.NumericTextBox()
        Me.ntxt_IncFillHeight = New IxtaVan.NumericTextBox()
        Me.ntxt_MaxFillHeight = New IxtaVan.NumericTextBox()
        Me.ntxt_FillDepth = New IxtaVan.NumericTextBox()
        Me.ntxt_MinFillHeight = New IxtaVan.NumericTextBox()
        Me.lbl_IsWaterLoadApplied = New System.Windows.Forms.Label()
        Me.chk_bIsBacfillCompacted = New System.Windows.Forms.CheckBox()
        Me.lbl_SoilStructFactor = New System.Windows.Forms.Label()
        Me.gBox_FillHeight = New System.Windows.Forms.GroupBox()
        Me.gBox_SoilStr = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbo_InstallationCondition = New System.Windows.Forms.ComboBox()
        Me.btn_RestoreDefaults = New System.Windows.Forms.Button()
        Me.gBox_Hydro = New System.Windows.Forms.GroupBox()
        Me.chk_IsWaterLoadApplied = New System.Windows.Forms.CheckBox()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.gBox_FillHeight.SuspendLayout()
        Me.gBox_SoilStr.SuspendLayout()
        Me.gBox_Hydro.SuspendLayout()
        Me.SuspendLayout()
        '
        'chk_MultipleFillHeights
        '
        Me.chk_MultipleFillHeights.AutoSize = True
        Me.chk_MultipleFillHeights.Location = New System.Drawing.Point(6, 19)
        Me.chk_MultipleFillHeights.Name = "chk_MultipleFillHeights"
        Me.chk_MultipleFillHeights.Size = New System.Drawing.Size(200, 17)
        Me.chk_MultipleFillHeights.TabIndex = 1
        Me.chk_MultipleFillHeights.Text = "Design Barrel For Multiple Fill Heights"
        Me.chk_MultipleFillHeights.UseVisualStyleBackColor = True
        '
        'lbl_MinFillHeight
        '
        Me.lbl_MinFillHeight.AutoSize = True
        Me.lbl_MinFillHeight.Enabled = False
        Me.lbl_MinFillHeight.Location = New System.Drawing.Point(6, 82)
        Me.lbl_MinFillHeight.Name = "lbl_MinFillHeight"
        Me.lbl_MinFillHeight.Size = New System.Drawing.Size(91, 13)
        Me.lbl_MinFillHeight.TabIndex = 66
        Me.lbl_MinFillHeight.Text = "Min. Fill Height (ft)"
        '
        'lbl_MaxFillHeight
        '
        Me.lbl_MaxFillHeight.AutoSize = True
        Me.lbl_MaxFillHeight.Enabled = False
        Me.lbl_MaxFillHeight.Location = New System.Drawing.Point(115, 83)
        Me.lbl_MaxFillHeight.Name = "lbl_MaxFillHeight"
        Me.lbl_MaxFillHeight.Size = New System.Drawing.Size(94, 13)
        Me.lbl_MaxFillHeight.TabIndex = 58
        Me.lbl_MaxFillHeight.Text = "Max. Fill Height (ft)"
        '
        'lbl_PavementThick
        '
        Me.lbl_PavementThick.AutoSize = True
        Me.lbl_PavementThick.Location = New System.Drawing.Point(14, 180)
        Me.lbl_PavementThick.Name = "lbl_PavementThick"
        Me.lbl_PavementThick.Size = New System.Drawing.Size(124, 13)
        Me.lbl_PavementThick.TabIndex = 64
        Me.lbl_PavementThick.Text = "Pavement Thickness (in)"
        '
        'lbl_IncFillHeight
        '
        Me.lbl_IncFillHeight.AutoSize = True
        Me.lbl_IncFillHeight.Enabled = False
        Me.lbl_IncFillHeight.Location = New System.Drawing.Point(6, 122)
        Me.lbl_IncFillHeight.Name = "lbl_IncFillHeight"
        Me.lbl_IncFillHeight.Size = New System.Drawing.Size(118, 13)
        Me.lbl_IncFillHeight.TabIndex = 60
        Me.lbl_IncFillHeight.Text = "Fill Height Increment (ft)"
        '
        'lbl_FillHeight
        '
        Me.lbl_FillHeight.AutoSize = True
        Me.lbl_FillHeight.Location = New System.Drawing.Point(6, 43)
        Me.lbl_FillHeight.Name = "lbl_FillHeight"
        Me.lbl_FillHeight.Size = New System.Drawing.Size(68, 13)
        Me.lbl_FillHeight.TabIndex = 62
        Me.lbl_FillHeight.Text = "Fill Height (ft)"
        '
        'ntxt_WaterHead
        '
        Me.ntxt_WaterHead.CheckRange = True
        Me.ntxt_WaterHead.DataErrExists = False
        Me.ntxt_WaterHead.Location = New System.Drawing.Point(6, 55)
        Me.ntxt_WaterHead.MaxValue = 100!
        Me.ntxt_WaterHead.MinValue = 0!
        Me.ntxt_WaterHead.Name = "ntxt_WaterHead"
        Me.ntxt_WaterHead.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_WaterHead.Size = New System.Drawing.Size(100, 20)
        Me.ntxt_WaterHead.TabIndex = 2
        Me.ntxt_WaterHead.Text = "20"
        Me.ntxt_WaterHead.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_WaterHead, "0 (Min.) / 100 (Max.)")
        Me.ntxt_WaterHead.VarName = "Water Height"
        '
        'ntxt_PavementThick
        '
        Me.ntxt_PavementThick.CheckRange = True
        Me.ntxt_PavementThick.DataErrExists = False
        Me.ntxt_PavementThick.Location = New System.Drawing.Point(17, 196)
        Me.ntxt_PavementThick.MaxValue = 24!
        Me.ntxt_PavementThick.MinValue = 0!
        Me.ntxt_PavementThick.Name = "ntxt_PavementThick"
        Me.ntxt_PavementThick.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_PavementThick.Size = New System.Drawing.Size(100, 20)
        Me.ntxt_PavementThick.TabIndex = 2
        Me.ntxt_PavementThick.Text = "10"
        Me.ntxt_PavementThick.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_PavementThick, "0 (Min.) / 24 (Max.)")
        Me.ntxt_PavementThick.VarName = "Pavement Thickness"
        '
        'ntxt_SoilStructFactorTrench
        '
        Me.ntxt_SoilStructFactorTrench.CheckRange = True
        Me.ntxt_SoilStructFactorTrench.DataErrExists = False
        Me.ntxt_SoilStructFactorTrench.Location = New System.Drawing.Point(9, 101)
        Me.ntxt_SoilStructFactorTrench.MaxValue = 5.0!
        Me.ntxt_SoilStructFactorTrench.MinValue = 0!
        Me.ntxt_SoilStructFactorTrench.Name = "ntxt_SoilStructFactorTrench"
        Me.ntxt_SoilStructFactorTrench.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_SoilStructFactorTrench.Size = New System.Drawing.Size(100, 20)
        Me.ntxt_SoilStructFactorTrench.TabIndex = 3
        Me.ntxt_SoilStructFactorTrench.Text = "0"
        Me.ntxt_SoilStructFactorTrench.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_SoilStructFactorTrench, "0 (Min.) / 5 (Max.)")
        Me.ntxt_SoilStructFactorTrench.VarName = "Soil-Structure Interaction Factor"
        '
        'ntxt_IncFillHeight
        '
        Me.ntxt_IncFillHeight.CheckRange = True
        Me.ntxt_IncFillHeight.DataErrExists = False
        Me.ntxt_IncFillHeight.Location = New System.Drawing.Point(9, 138)
        Me.ntxt_IncFillHeight.MaxValue = 55!
        Me.ntxt_IncFillHeight.MinValue = 0.25!
        Me.ntxt_IncFillHeight.Name = "ntxt_IncFillHeight"
        Me.ntxt_IncFillHeight.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_IncFillHeight.Size = New System.Drawing.Size(100, 20)
        Me.ntxt_IncFillHeight.TabIndex = 5
        Me.ntxt_IncFillHeight.Text = "1"
        Me.ntxt_IncFillHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_IncFillHeight, "0.25 (Min.) / 55 (Max.)")
        Me.ntxt_IncFillHeight.VarName = "Fill Height Increment"
        '
        'ntxt_MaxFillHeight
        '
        Me.ntxt_MaxFillHeight.CheckRange = True
        Me.ntxt_MaxFillHeight.DataErrExists = False
        Me.ntxt_MaxFillHeight.Location = New System.Drawing.Point(118, 99)
        Me.ntxt_MaxFillHeight.MaxValue = 100!
        Me.ntxt_MaxFillHeight.MinValue = 1!
        Me.ntxt_MaxFillHeight.Name = "ntxt_MaxFillHeight"
        Me.ntxt_MaxFillHeight.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_MaxFillHeight.Size = New System.Drawing.Size(100, 20)
        Me.ntxt_MaxFillHeight.TabIndex = 4
        Me.ntxt_MaxFillHeight.Text = "0"
        Me.ntxt_MaxFillHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_MaxFillHeight, "1 (Min.) / 100 (Max.)")
        Me.ntxt_MaxFillHeight.VarName = "Max. Fill Height"
        '
        'ntxt_FillDepth
        '
        Me.ntxt_FillDepth.CheckRange = True
        Me.ntxt_FillDepth.DataErrExists = False
        Me.ntxt_FillDepth.Location = New System.Drawing.Point(9, 59)
        Me.ntxt_FillDepth.MaxValue = 100!
        Me.ntxt_FillDepth.MinValue = 0!
        Me.ntxt_FillDepth.Name = "ntxt_FillDepth"
        Me.ntxt_FillDepth.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_FillDepth.Size = New System.Drawing.Size(100, 20)
        Me.ntxt_FillDepth.TabIndex = 2
        Me.ntxt_FillDepth.Text = "20"
        Me.ntxt_FillDepth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_FillDepth, "0 (Min.) / 100 (Max.)")
        Me.ntxt_FillDepth.VarName = "Fill Height"
        '
        'ntxt_MinFillHeight
        '
        Me.ntxt_MinFillHeight.CheckRange = True
        Me.ntxt_MinFillHeight.DataErrExists = False
        Me.ntxt_MinFillHeight.Location = New System.Drawing.Point(9, 98)
        Me.ntxt_MinFillHeight.MaxValue = 99!
        Me.ntxt_MinFillHeight.MinValue = 0!
        Me.ntxt_MinFillHeight.Name = "ntxt_MinFillHeight"
        Me.ntxt_MinFillHeight.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_MinFillHeight.Size = New System.Drawing.Size(100, 20)
        Me.ntxt_MinFillHeight.TabIndex = 3
        Me.ntxt_MinFillHeight.Text = "0"
        Me.ntxt_MinFillHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_MinFillHeight, "0 (Min.) / 99 (Max.)")
        Me.ntxt_MinFillHeight.VarName = "Min. Fill Height"
        '
        'lbl_IsWaterLoadApplied
        '
        Me.lbl_IsWaterLoadApplied.AutoSize = True
        Me.lbl_IsWaterLoadApplied.Location = New System.Drawing.Point(3, 39)
        Me.lbl_IsWaterLoadApplied.Name = "lbl_IsWaterLoadApplied"
        Me.lbl_IsWaterLoadApplied.Size = New System.Drawing.Size(191, 13)
        Me.lbl_IsWaterLoadApplied.TabIndex = 68
        Me.lbl_IsWaterLoadApplied.Text = "Water Height Above Bottom of Slab (ft)"
        '
        'chk_bIsBacfillCompacted
        '
        Me.chk_bIsBacfillCompacted.AutoSize = True
        Me.chk_bIsBacfillCompacted.Location = New System.Drawing.Point(9, 64)
        Me.chk_bIsBacfillCompacted.Name = "chk_bIsBacfillCompacted"
        Me.chk_bIsBacfillCompacted.Size = New System.Drawing.Size(187, 17)
        Me.chk_bIsBacfillCompacted.TabIndex = 2
        Me.chk_bIsBacfillCompacted.Text = "Backfill Is Compacted Along Walls"
        Me.chk_bIsBacfillCompacted.UseVisualStyleBackColor = True
        '
        'lbl_SoilStructFactor
        '
        Me.lbl_SoilStructFactor.AutoSize = True
        Me.lbl_SoilStructFactor.Location = New System.Drawing.Point(6, 85)
        Me.lbl_SoilStructFactor.Name = "lbl_SoilStructFactor"
        Me.lbl_SoilStructFactor.Size = New System.Drawing.Size(156, 13)
        Me.lbl_SoilStructFactor.TabIndex = 77
        Me.lbl_SoilStructFactor.Text = "Soil-Structure Interaction Factor"
        '
        'gBox_FillHeight
        '
        Me.gBox_FillHeight.Controls.Add(Me.ntxt_IncFillHeight)
        Me.gBox_FillHeight.Controls.Add(Me.ntxt_MaxFillHeight)
        Me.gBox_FillHeight.Controls.Add(Me.ntxt_FillDepth)
        Me.gBox_FillHeight.Controls.Add(Me.ntxt_MinFillHeight)
        Me.gBox_FillHeight.Controls.Add(Me.chk_MultipleFillHeights)
        Me.gBox_FillHeight.Controls.Add(Me.lbl_IncFillHeight)
        Me.gBox_FillHeight.Controls.Add(Me.lbl_MinFillHeight)
        Me.gBox_FillHeight.Controls.Add(Me.lbl_MaxFillHeight)
        Me.gBox_FillHeight.Controls.Add(Me.lbl_FillHeight)
        Me.gBox_FillHeight.Location = New System.Drawing.Point(8, 8)
        Me.gBox_FillHeight.Name = "gBox_FillHeight"
        Me.gBox_FillHeight.Size = New System.Drawing.Size(225, 165)
        Me.gBox_FillHeight.TabIndex = 1
        Me.gBox_FillHeight.TabStop = False
        Me.gBox_FillHeight.Text = "Fill Heights"
        '
        'gBox_SoilStr
        '
        Me.gBox_SoilStr.Controls.Add(Me.ntxt_SoilStructFactorTrench)
        Me.gBox_SoilStr.Controls.Add(Me.Label2)
        Me.gBox_SoilStr.Controls.Add(Me.cbo_InstallationCondition)
        Me.gBox_SoilStr.Controls.Add(Me.lbl_SoilStructFactor)
        Me.gBox_SoilStr.Controls.Add(Me.chk_bIsBacfillCompacted)
        Me.gBox_SoilStr.Location = New System.Drawing.Point(239, 8)
        Me.gBox_SoilStr.Name = "gBox_SoilStr"
        Me.gBox_SoilStr.Size = New System.Drawing.Size(221, 127)
        Me.gBox_SoilStr.TabIndex = 3
        Me.gBox_SoilStr.TabStop = False
        Me.gBox_SoilStr.Text = "Soil-Structure Interaction Factor"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Installation Condition"
        '
        'cbo_InstallationCondition
        '
        Me.cbo_InstallationCondition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_InstallationCondition.FormattingEnabled = True
        Me.cbo_InstallationCondition.Items.AddRange(New Object() {"Embankment", "Trench"})
        Me.cbo_InstallationCondition.Location = New System.Drawing.Point(9, 36)
        Me.cbo_InstallationCondition.Name = "cbo_InstallationCondition"
        Me.cbo_InstallationCondition.Size = New System.Drawing.Size(121, 21)
        Me.cbo_InstallationCondition.TabIndex = 1
        '
        'btn_RestoreDefaults
        '
        Me.btn_RestoreDefaults.Location = New System.Drawing.Point(223, 228)
        Me.btn_RestoreDefaults.Name = "btn_RestoreDefaults"
        Me.btn_RestoreDefaults.Size = New System.Drawing.Size(104, 23)
        Me.btn_RestoreDefaults.TabIndex = 6
        Me.btn_RestoreDefaults.Text = "Restore Defaults"
        Me.btn_RestoreDefaults.UseVisualStyleBackColor = True
        '
        'gBox_Hydro
        '
        Me.gBox_Hydro.Controls.Add(Me.chk_IsWaterLoadApplied)
        Me.gBox_Hydro.Controls.Add(Me.ntxt_WaterHead)
        Me.gBox_Hydro.Controls.Add(Me.lbl_IsWaterLoadApplied)
        Me.gBox_Hydro.Location = New System.Drawing.Point(239, 141)
        Me.gBox_Hydro.Name = "gBox_Hydro"
        Me.gBox_Hydro.Size = New System.Drawing.Size(221, 81)
        Me.gBox_Hydro.TabIndex = 4
        Me.gBox_Hydro.TabStop = False
        Me.gBox_Hydro.Text = "Hydrostatic Pressure Inside Culvert"
        '
        'chk_IsWaterLoadApplied
        '
        Me.chk_IsWaterLoadApplied.AutoSize = True
        Me.chk_IsWaterLoadApplied.Location = New System.Drawing.Point(6, 19)
        Me.chk_IsWaterLoadApplied.Name = "chk_IsWaterLoadApplied"
        Me.chk_IsWaterLoadApplied.Size = New System.Drawing.Size(161, 17)
        Me.chk_IsWaterLoadApplied.TabIndex = 1
        Me.chk_IsWaterLoadApplied.Text = "Include Hydrostatic Pressure"
        Me.chk_IsWaterLoadApplied.UseVisualStyleBackColor = True
        '
        'btn_Close
        '
        Me.btn_Close.Location = New System.Drawing.Point(142, 228)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(75, 23)
        Me.btn_Close.TabIndex = 5
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'frm_06_DesignFillProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(468, 258)
        Me.Controls.Add(Me.gBox_Hydro)
        Me.Controls.Add(Me.ntxt_PavementThick)
        Me.Controls.Add(Me.btn_RestoreDefaults)
        Me.Controls.Add(Me.gBox_SoilStr)
        Me.Controls.Add(Me.gBox_FillHeight)
        Me.Controls.Add(Me.lbl_PavementThick)
        Me.Controls.Add(Me.btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_06_DesignFillProperties"
        Me.Text = "Fill Properties"
        Me.gBox_FillHeight.ResumeLayout(False)
        Me.gBox_FillHeight.PerformLayout()
        Me.gBox_SoilStr.ResumeLayout(False)
        Me.gBox_SoilStr.PerformLayout()
        Me.gBox_Hydro.ResumeLayout(False)
        Me.gBox_Hydro.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chk_MultipleFillHeights As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_MinFillHeight As System.Windows.Forms.Label
    Friend WithEvents lbl_MaxFillHeight As System.Windows.Forms.Label
    Friend WithEvents lbl_PavementThick As System.Windows.Forms.Label
    Friend WithEvents lbl_IncFillHeight As System.Windows.Forms.Label
    Friend WithEvents lbl_FillHeight As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lbl_IsWaterLoadApplied As System.Windows.Forms.Label
    Friend WithEvents chk_bIsBacfillCompacted As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_SoilStructFactor As System.Windows.Forms.Label
    Friend WithEvents gBox_FillHeight As System.Windows.Forms.GroupBox
    Friend WithEvents gBox_SoilStr As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbo_InstallationCondition As System.Windows.Forms.ComboBox
    Friend WithEvents btn_RestoreDefaults As System.Windows.Forms.Button
    Friend WithEvents ntxt_IncFillHeight As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_MaxFillHeight As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_MinFillHeight As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_SoilStructFactorTrench As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_FillDepth As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_PavementThick As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_WaterHead As IxtaVan.NumericTextBox
    Friend WithEvents gBox_Hydro As System.Windows.Forms.GroupBox
    Friend WithEvents chk_IsWaterLoadApplied As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Close As Button
End Class
