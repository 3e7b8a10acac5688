<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_08_MetricRatingFillProperties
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_08_MetricRatingFillProperties))
        Me.lbl_PavementThick = New System.Windows.Forms.Label()
        Me.lbl_FillHeight = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ntxt_PavementThick = New IxtaVan.NumericTextBox()
        Me.ntxt_SoilStructFactorTrench = New IxtaVan.NumericTextBox()
        Me.ntxt_FillDepth = New IxtaVan.NumericTextBox()
        Me.chk_bIsBacfillCompacted = New System.Windows.Forms.CheckBox()
        Me.lbl_SoilStructFactor = New System.Windows.Forms.Label()
        Me.gBox_SoilStr = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbo_InstallationCondition = New System.Windows.Forms.ComboBox()
        Me.btn_RestoreDefaults = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.gBox_SoilStr.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_PavementThick
        '
        Me.lbl_PavementThick.AutoSize = True
        Me.lbl_PavementThick.Location = New System.Drawing.Point(5, 54)
        Me.lbl_PavementThick.Name = "lbl_PavementThick"
        Me.lbl_PavementThick.Size = New System.Drawing.Size(132, 13)
        Me.lbl_PavementThick.TabIndex = 64
        Me.lbl_PavementThick.Text = "Pavement Thickness (mm)"
        '
        'lbl_FillHeight
        '
        Me.lbl_FillHeight.AutoSize = True
        Me.lbl_FillHeight.Location = New System.Drawing.Point(5, 9)
        Me.lbl_FillHeight.Name = "lbl_FillHeight"
        Me.lbl_FillHeight.Size = New System.Drawing.Size(78, 13)
        Me.lbl_FillHeight.TabIndex = 62
        Me.lbl_FillHeight.Text = "Fill Height (mm)"
        '
        'ToolTip
        '
        '
        'ntxt_PavementThick
        '
        Me.ntxt_PavementThick.CheckRange = True
        Me.ntxt_PavementThick.DataErrExists = False
        Me.ntxt_PavementThick.Location = New System.Drawing.Point(8, 72)
        Me.ntxt_PavementThick.MaxValue = 600.0!
        Me.ntxt_PavementThick.MinValue = 0!
        Me.ntxt_PavementThick.Name = "ntxt_PavementThick"
        Me.ntxt_PavementThick.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_PavementThick.Size = New System.Drawing.Size(100, 20)
        Me.ntxt_PavementThick.TabIndex = 2
        Me.ntxt_PavementThick.Text = "250"
        Me.ntxt_PavementThick.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_PavementThick, "0 (Min.) / 600 (Max.)")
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
        'ntxt_FillDepth
        '
        Me.ntxt_FillDepth.CheckRange = True
        Me.ntxt_FillDepth.DataErrExists = False
        Me.ntxt_FillDepth.Location = New System.Drawing.Point(8, 27)
        Me.ntxt_FillDepth.MaxValue = 30000.0!
        Me.ntxt_FillDepth.MinValue = 0!
        Me.ntxt_FillDepth.Name = "ntxt_FillDepth"
        Me.ntxt_FillDepth.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_FillDepth.Size = New System.Drawing.Size(100, 20)
        Me.ntxt_FillDepth.TabIndex = 2
        Me.ntxt_FillDepth.Text = "900"
        Me.ntxt_FillDepth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_FillDepth, "0 (Min.) / 30,000 (Max.)")
        Me.ntxt_FillDepth.VarName = "Fill Height"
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
        'gBox_SoilStr
        '
        Me.gBox_SoilStr.Controls.Add(Me.ntxt_SoilStructFactorTrench)
        Me.gBox_SoilStr.Controls.Add(Me.Label2)
        Me.gBox_SoilStr.Controls.Add(Me.cbo_InstallationCondition)
        Me.gBox_SoilStr.Controls.Add(Me.lbl_SoilStructFactor)
        Me.gBox_SoilStr.Controls.Add(Me.chk_bIsBacfillCompacted)
        Me.gBox_SoilStr.Location = New System.Drawing.Point(150, 8)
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
        Me.btn_RestoreDefaults.Location = New System.Drawing.Point(179, 141)
        Me.btn_RestoreDefaults.Name = "btn_RestoreDefaults"
        Me.btn_RestoreDefaults.Size = New System.Drawing.Size(104, 23)
        Me.btn_RestoreDefaults.TabIndex = 6
        Me.btn_RestoreDefaults.Text = "Restore Defaults"
        Me.btn_RestoreDefaults.UseVisualStyleBackColor = True
        '
        'btn_Close
        '
        Me.btn_Close.Location = New System.Drawing.Point(98, 141)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(75, 23)
        Me.btn_Close.TabIndex = 5
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'frm_08_MetricRatingFillProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(379, 171)
        Me.Controls.Add(Me.ntxt_FillDepth)
        Me.Controls.Add(Me.ntxt_PavementThick)
        Me.Controls.Add(Me.lbl_FillHeight)
        Me.Controls.Add(Me.btn_RestoreDefaults)
        Me.Controls.Add(Me.gBox_SoilStr)
        Me.Controls.Add(Me.lbl_PavementThick)
        Me.Controls.Add(Me.btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_08_MetricRatingFillProperties"
        Me.Text = "Fill Properties"
        Me.gBox_SoilStr.ResumeLayout(False)
        Me.gBox_SoilStr.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_PavementThick As System.Windows.Forms.Label
    Friend WithEvents lbl_FillHeight As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents chk_bIsBacfillCompacted As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_SoilStructFactor As System.Windows.Forms.Label
    Friend WithEvents gBox_SoilStr As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbo_InstallationCondition As System.Windows.Forms.ComboBox
    Friend WithEvents btn_RestoreDefaults As System.Windows.Forms.Button
    Friend WithEvents ntxt_SoilStructFactorTrench As NumericTextBox
    Friend WithEvents ntxt_FillDepth As NumericTextBox
    Friend WithEvents ntxt_PavementThick As NumericTextBox
    Friend WithEvents btn_Close As System.Windows.Forms.Button
End Class
