<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_05_MetricRatingGeometry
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_05_MetricRatingGeometry))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ntxt_SlabThick = New IxtaVan.NumericTextBox()
        Me.ntxt_IntWallThick = New IxtaVan.NumericTextBox()
        Me.ntxt_FloorExtension = New IxtaVan.NumericTextBox()
        Me.ntxt_SlabWearingSurfThick = New IxtaVan.NumericTextBox()
        Me.ntxt_FloorMudMatThick = New IxtaVan.NumericTextBox()
        Me.ntxt_TroughTaperLength = New IxtaVan.NumericTextBox()
        Me.ntxt_ExtWallThick = New IxtaVan.NumericTextBox()
        Me.ntxt_ClearSpan = New IxtaVan.NumericTextBox()
        Me.ntxt_TroughLength = New IxtaVan.NumericTextBox()
        Me.ntxt_Haunch = New IxtaVan.NumericTextBox()
        Me.ntxt_ClearHeight = New IxtaVan.NumericTextBox()
        Me.ntxt_TroughHeight = New IxtaVan.NumericTextBox()
        Me.ntxt_FloorThick = New IxtaVan.NumericTextBox()
        Me.cbo_BarrelConfig = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btn_RestoreDefaults = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.pbox_Single = New System.Windows.Forms.PictureBox()
        Me.pbox_Triple = New System.Windows.Forms.PictureBox()
        Me.pbox_Double = New System.Windows.Forms.PictureBox()
        Me.lbl_S = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        CType(Me.pbox_Single, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbox_Triple, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbox_Double, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ntxt_SlabThick
        '
        Me.ntxt_SlabThick.BackColor = System.Drawing.SystemColors.Control
        Me.ntxt_SlabThick.CheckRange = True
        Me.ntxt_SlabThick.DataErrExists = False
        Me.ntxt_SlabThick.Location = New System.Drawing.Point(4, 92)
        Me.ntxt_SlabThick.MaxValue = 900!
        Me.ntxt_SlabThick.MinValue = 200!
        Me.ntxt_SlabThick.Name = "ntxt_SlabThick"
        Me.ntxt_SlabThick.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_SlabThick.ShortcutsEnabled = False
        Me.ntxt_SlabThick.Size = New System.Drawing.Size(30, 20)
        Me.ntxt_SlabThick.TabIndex = 5
        Me.ntxt_SlabThick.Text = "200"
        Me.ntxt_SlabThick.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_SlabThick, "Slab Thickness (mm) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "200 (Min.) / 900 (Max.)")
        Me.ntxt_SlabThick.VarName = "Slab Thickness"
        '
        'ntxt_IntWallThick
        '
        Me.ntxt_IntWallThick.BackColor = System.Drawing.SystemColors.Control
        Me.ntxt_IntWallThick.CheckRange = True
        Me.ntxt_IntWallThick.DataErrExists = False
        Me.ntxt_IntWallThick.Location = New System.Drawing.Point(556, 203)
        Me.ntxt_IntWallThick.MaxValue = 900!
        Me.ntxt_IntWallThick.MinValue = 200!
        Me.ntxt_IntWallThick.Name = "ntxt_IntWallThick"
        Me.ntxt_IntWallThick.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_IntWallThick.Size = New System.Drawing.Size(30, 20)
        Me.ntxt_IntWallThick.TabIndex = 12
        Me.ntxt_IntWallThick.Text = "200"
        Me.ntxt_IntWallThick.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_IntWallThick, "Interior Wall Thickness (mm)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "200 (Min.) / 900 (Max.)")
        Me.ntxt_IntWallThick.VarName = "Interior Wall Thickness"
        '
        'ntxt_FloorExtension
        '
        Me.ntxt_FloorExtension.BackColor = System.Drawing.SystemColors.Control
        Me.ntxt_FloorExtension.CheckRange = True
        Me.ntxt_FloorExtension.DataErrExists = False
        Me.ntxt_FloorExtension.Location = New System.Drawing.Point(776, 280)
        Me.ntxt_FloorExtension.MaxValue = 230!
        Me.ntxt_FloorExtension.MinValue = 0!
        Me.ntxt_FloorExtension.Name = "ntxt_FloorExtension"
        Me.ntxt_FloorExtension.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_FloorExtension.Size = New System.Drawing.Size(30, 20)
        Me.ntxt_FloorExtension.TabIndex = 13
        Me.ntxt_FloorExtension.Text = "75"
        Me.ntxt_FloorExtension.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_FloorExtension, "Floor Extension Beyond Outside Face Of Exterior Wall (mm)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0 (Min.) / 230 (Max.)")
        Me.ntxt_FloorExtension.VarName = "Floor Extension Beyond Ext. Wall"
        '
        'ntxt_SlabWearingSurfThick
        '
        Me.ntxt_SlabWearingSurfThick.BackColor = System.Drawing.SystemColors.Control
        Me.ntxt_SlabWearingSurfThick.CheckRange = True
        Me.ntxt_SlabWearingSurfThick.DataErrExists = False
        Me.ntxt_SlabWearingSurfThick.Location = New System.Drawing.Point(790, 81)
        Me.ntxt_SlabWearingSurfThick.MaxValue = 75!
        Me.ntxt_SlabWearingSurfThick.MinValue = 0!
        Me.ntxt_SlabWearingSurfThick.Name = "ntxt_SlabWearingSurfThick"
        Me.ntxt_SlabWearingSurfThick.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_SlabWearingSurfThick.Size = New System.Drawing.Size(30, 20)
        Me.ntxt_SlabWearingSurfThick.TabIndex = 12
        Me.ntxt_SlabWearingSurfThick.Text = "0"
        Me.ntxt_SlabWearingSurfThick.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_SlabWearingSurfThick, "Integral Wearing Surface Thickness (mm)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0 (Min.) / 75 (Max.)")
        Me.ntxt_SlabWearingSurfThick.VarName = "Integral Slab Wearing Surface Thickness"
        '
        'ntxt_FloorMudMatThick
        '
        Me.ntxt_FloorMudMatThick.BackColor = System.Drawing.SystemColors.Control
        Me.ntxt_FloorMudMatThick.CheckRange = True
        Me.ntxt_FloorMudMatThick.DataErrExists = False
        Me.ntxt_FloorMudMatThick.Location = New System.Drawing.Point(800, 371)
        Me.ntxt_FloorMudMatThick.MaxValue = 75!
        Me.ntxt_FloorMudMatThick.MinValue = 0!
        Me.ntxt_FloorMudMatThick.Name = "ntxt_FloorMudMatThick"
        Me.ntxt_FloorMudMatThick.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_FloorMudMatThick.Size = New System.Drawing.Size(30, 20)
        Me.ntxt_FloorMudMatThick.TabIndex = 14
        Me.ntxt_FloorMudMatThick.Text = "0"
        Me.ntxt_FloorMudMatThick.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_FloorMudMatThick, "Mud Mat Thickness (mm)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0 (Min.) / 75 (Max.)")
        Me.ntxt_FloorMudMatThick.VarName = "Mud Mat Thickness"
        '
        'ntxt_TroughTaperLength
        '
        Me.ntxt_TroughTaperLength.BackColor = System.Drawing.SystemColors.Control
        Me.ntxt_TroughTaperLength.CheckRange = True
        Me.ntxt_TroughTaperLength.DataErrExists = False
        Me.ntxt_TroughTaperLength.Location = New System.Drawing.Point(170, 280)
        Me.ntxt_TroughTaperLength.MaxValue = 203.2!
        Me.ntxt_TroughTaperLength.MinValue = 0!
        Me.ntxt_TroughTaperLength.Name = "ntxt_TroughTaperLength"
        Me.ntxt_TroughTaperLength.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_TroughTaperLength.Size = New System.Drawing.Size(30, 20)
        Me.ntxt_TroughTaperLength.TabIndex = 10
        Me.ntxt_TroughTaperLength.Text = "150"
        Me.ntxt_TroughTaperLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_TroughTaperLength, "Width of Tapered Portion of Frost Trough (mm)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0 (Min.) / 203.2 (Max.)")
        Me.ntxt_TroughTaperLength.VarName = "Frost Trough - Width of Tapered"
        '
        'ntxt_ExtWallThick
        '
        Me.ntxt_ExtWallThick.BackColor = System.Drawing.SystemColors.Control
        Me.ntxt_ExtWallThick.CheckRange = True
        Me.ntxt_ExtWallThick.DataErrExists = False
        Me.ntxt_ExtWallThick.Location = New System.Drawing.Point(768, 203)
        Me.ntxt_ExtWallThick.MaxValue = 900!
        Me.ntxt_ExtWallThick.MinValue = 200!
        Me.ntxt_ExtWallThick.Name = "ntxt_ExtWallThick"
        Me.ntxt_ExtWallThick.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_ExtWallThick.Size = New System.Drawing.Size(30, 20)
        Me.ntxt_ExtWallThick.TabIndex = 7
        Me.ntxt_ExtWallThick.Text = "200"
        Me.ntxt_ExtWallThick.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_ExtWallThick, "Exterior Wall Thickness (mm)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "200 (Min.) / 900 (Max.)")
        Me.ntxt_ExtWallThick.VarName = "Exterior Wall Thickness"
        '
        'ntxt_ClearSpan
        '
        Me.ntxt_ClearSpan.BackColor = System.Drawing.SystemColors.Control
        Me.ntxt_ClearSpan.CheckRange = True
        Me.ntxt_ClearSpan.DataErrExists = False
        Me.ntxt_ClearSpan.Location = New System.Drawing.Point(401, 203)
        Me.ntxt_ClearSpan.MaxValue = 8000!
        Me.ntxt_ClearSpan.MinValue = 900!
        Me.ntxt_ClearSpan.Name = "ntxt_ClearSpan"
        Me.ntxt_ClearSpan.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_ClearSpan.ShortcutsEnabled = False
        Me.ntxt_ClearSpan.Size = New System.Drawing.Size(30, 20)
        Me.ntxt_ClearSpan.TabIndex = 3
        Me.ntxt_ClearSpan.Text = "900"
        Me.ntxt_ClearSpan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_ClearSpan, "Clear Span (mm)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "900 (Min.) / 8000 (Max.)")
        Me.ntxt_ClearSpan.VarName = "Clear Span"
        '
        'ntxt_TroughLength
        '
        Me.ntxt_TroughLength.BackColor = System.Drawing.SystemColors.Control
        Me.ntxt_TroughLength.CheckRange = True
        Me.ntxt_TroughLength.DataErrExists = False
        Me.ntxt_TroughLength.Location = New System.Drawing.Point(143, 245)
        Me.ntxt_TroughLength.MaxValue = 152.4!
        Me.ntxt_TroughLength.MinValue = 0!
        Me.ntxt_TroughLength.Name = "ntxt_TroughLength"
        Me.ntxt_TroughLength.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_TroughLength.Size = New System.Drawing.Size(30, 20)
        Me.ntxt_TroughLength.TabIndex = 9
        Me.ntxt_TroughLength.Text = "100"
        Me.ntxt_TroughLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_TroughLength, "Width Of Constant Depth Portion of Frost Trough (mm)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0 (Min.) / 152.4 (Max.)")
        Me.ntxt_TroughLength.VarName = "Frost Trough - Width Of Constant Depth Width"
        '
        'ntxt_Haunch
        '
        Me.ntxt_Haunch.BackColor = System.Drawing.SystemColors.Control
        Me.ntxt_Haunch.CheckRange = True
        Me.ntxt_Haunch.DataErrExists = False
        Me.ntxt_Haunch.Location = New System.Drawing.Point(156, 157)
        Me.ntxt_Haunch.MaxValue = 300!
        Me.ntxt_Haunch.MinValue = 0!
        Me.ntxt_Haunch.Name = "ntxt_Haunch"
        Me.ntxt_Haunch.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_Haunch.Size = New System.Drawing.Size(30, 20)
        Me.ntxt_Haunch.TabIndex = 8
        Me.ntxt_Haunch.Text = "150"
        Me.ntxt_Haunch.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_Haunch, "Haunch Length/Width (mm)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0 (Min.) / 300 (Max.)")
        Me.ntxt_Haunch.VarName = "Haunch Length/Width"
        '
        'ntxt_ClearHeight
        '
        Me.ntxt_ClearHeight.BackColor = System.Drawing.SystemColors.Control
        Me.ntxt_ClearHeight.CheckRange = True
        Me.ntxt_ClearHeight.DataErrExists = False
        Me.ntxt_ClearHeight.Location = New System.Drawing.Point(4, 217)
        Me.ntxt_ClearHeight.MaxValue = 6000!
        Me.ntxt_ClearHeight.MinValue = 900!
        Me.ntxt_ClearHeight.Name = "ntxt_ClearHeight"
        Me.ntxt_ClearHeight.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_ClearHeight.Size = New System.Drawing.Size(30, 20)
        Me.ntxt_ClearHeight.TabIndex = 4
        Me.ntxt_ClearHeight.Text = "900"
        Me.ntxt_ClearHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_ClearHeight, "Clear Height (mm)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "900 (Min.) / 6000 (Max.)")
        Me.ntxt_ClearHeight.VarName = "Clear Height"
        '
        'ntxt_TroughHeight
        '
        Me.ntxt_TroughHeight.BackColor = System.Drawing.SystemColors.Control
        Me.ntxt_TroughHeight.CheckRange = True
        Me.ntxt_TroughHeight.DataErrExists = False
        Me.ntxt_TroughHeight.Location = New System.Drawing.Point(4, 334)
        Me.ntxt_TroughHeight.MaxValue = 300!
        Me.ntxt_TroughHeight.MinValue = 0!
        Me.ntxt_TroughHeight.Name = "ntxt_TroughHeight"
        Me.ntxt_TroughHeight.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_TroughHeight.Size = New System.Drawing.Size(30, 20)
        Me.ntxt_TroughHeight.TabIndex = 11
        Me.ntxt_TroughHeight.Text = "100"
        Me.ntxt_TroughHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_TroughHeight, "Frost Trough Height (mm)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0 (Min.) / 300 (Max.)")
        Me.ntxt_TroughHeight.VarName = "Frost Trough Height"
        '
        'ntxt_FloorThick
        '
        Me.ntxt_FloorThick.BackColor = System.Drawing.SystemColors.Control
        Me.ntxt_FloorThick.CheckRange = True
        Me.ntxt_FloorThick.DataErrExists = False
        Me.ntxt_FloorThick.Location = New System.Drawing.Point(4, 358)
        Me.ntxt_FloorThick.MaxValue = 1000!
        Me.ntxt_FloorThick.MinValue = 200!
        Me.ntxt_FloorThick.Name = "ntxt_FloorThick"
        Me.ntxt_FloorThick.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_FloorThick.Size = New System.Drawing.Size(30, 20)
        Me.ntxt_FloorThick.TabIndex = 6
        Me.ntxt_FloorThick.Text = "250"
        Me.ntxt_FloorThick.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_FloorThick, "Floor Thickness (mm)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "200 (Min.) / 1000 (Max.)")
        Me.ntxt_FloorThick.VarName = "Floor Thickness"
        '
        'cbo_BarrelConfig
        '
        Me.cbo_BarrelConfig.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_BarrelConfig.FormattingEnabled = True
        Me.cbo_BarrelConfig.Items.AddRange(New Object() {"Single", "Twin", "Triple"})
        Me.cbo_BarrelConfig.Location = New System.Drawing.Point(16, 32)
        Me.cbo_BarrelConfig.Name = "cbo_BarrelConfig"
        Me.cbo_BarrelConfig.Size = New System.Drawing.Size(99, 21)
        Me.cbo_BarrelConfig.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 13)
        Me.Label5.TabIndex = 95
        Me.Label5.Text = "Barrel Configuration"
        '
        'btn_RestoreDefaults
        '
        Me.btn_RestoreDefaults.Location = New System.Drawing.Point(407, 431)
        Me.btn_RestoreDefaults.Name = "btn_RestoreDefaults"
        Me.btn_RestoreDefaults.Size = New System.Drawing.Size(113, 23)
        Me.btn_RestoreDefaults.TabIndex = 16
        Me.btn_RestoreDefaults.Text = "Restore Defaults"
        Me.btn_RestoreDefaults.UseVisualStyleBackColor = True
        '
        'btn_Close
        '
        Me.btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Close.Location = New System.Drawing.Point(326, 431)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(75, 23)
        Me.btn_Close.TabIndex = 15
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'pbox_Single
        '
        Me.pbox_Single.Image = My.Resources.Resources.Single_480h
        Me.pbox_Single.Location = New System.Drawing.Point(582, 5)
        Me.pbox_Single.Name = "pbox_Single"
        Me.pbox_Single.Size = New System.Drawing.Size(122, 107)
        Me.pbox_Single.TabIndex = 130
        Me.pbox_Single.TabStop = False
        '
        'pbox_Triple
        '
        Me.pbox_Triple.Image = My.Resources.Resources.Triple_Int_Wall_480h
        Me.pbox_Triple.Location = New System.Drawing.Point(1, 59)
        Me.pbox_Triple.Name = "pbox_Triple"
        Me.pbox_Triple.Size = New System.Drawing.Size(845, 366)
        Me.pbox_Triple.TabIndex = 132
        Me.pbox_Triple.TabStop = False
        '
        'pbox_Double
        '
        Me.pbox_Double.Image = My.Resources.Resources.Twin_Int_Wall_480h1
        Me.pbox_Double.Location = New System.Drawing.Point(710, 5)
        Me.pbox_Double.Name = "pbox_Double"
        Me.pbox_Double.Size = New System.Drawing.Size(125, 107)
        Me.pbox_Double.TabIndex = 131
        Me.pbox_Double.TabStop = False
        '
        'lbl_S
        '
        Me.lbl_S.AutoSize = True
        Me.lbl_S.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_S.Location = New System.Drawing.Point(406, 226)
        Me.lbl_S.Name = "lbl_S"
        Me.lbl_S.Size = New System.Drawing.Size(20, 13)
        Me.lbl_S.TabIndex = 138
        Me.lbl_S.Text = "(S)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Window
        Me.Label2.Location = New System.Drawing.Point(45, 95)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 13)
        Me.Label2.TabIndex = 139
        Me.Label2.Text = "(A)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Window
        Me.Label3.Location = New System.Drawing.Point(44, 220)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 13)
        Me.Label3.TabIndex = 140
        Me.Label3.Text = "(H)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Window
        Me.Label4.Location = New System.Drawing.Point(45, 361)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 13)
        Me.Label4.TabIndex = 141
        Me.Label4.Text = "(B)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Window
        Me.Label6.Location = New System.Drawing.Point(773, 226)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 13)
        Me.Label6.TabIndex = 142
        Me.Label6.Text = "(C)"
        '
        'frm_05_MetricRatingGeometry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(847, 461)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_S)
        Me.Controls.Add(Me.ntxt_SlabThick)
        Me.Controls.Add(Me.ntxt_IntWallThick)
        Me.Controls.Add(Me.ntxt_FloorExtension)
        Me.Controls.Add(Me.ntxt_SlabWearingSurfThick)
        Me.Controls.Add(Me.ntxt_FloorMudMatThick)
        Me.Controls.Add(Me.ntxt_TroughTaperLength)
        Me.Controls.Add(Me.ntxt_ExtWallThick)
        Me.Controls.Add(Me.ntxt_ClearSpan)
        Me.Controls.Add(Me.ntxt_TroughLength)
        Me.Controls.Add(Me.ntxt_Haunch)
        Me.Controls.Add(Me.ntxt_ClearHeight)
        Me.Controls.Add(Me.ntxt_TroughHeight)
        Me.Controls.Add(Me.ntxt_FloorThick)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.btn_RestoreDefaults)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cbo_BarrelConfig)
        Me.Controls.Add(Me.pbox_Single)
        Me.Controls.Add(Me.pbox_Triple)
        Me.Controls.Add(Me.pbox_Double)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(9, 121)
        Me.Name = "frm_05_MetricRatingGeometry"
        Me.Text = "Culvert Geometry"
        CType(Me.pbox_Single, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbox_Triple, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbox_Double, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents cbo_BarrelConfig As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btn_RestoreDefaults As System.Windows.Forms.Button
    Friend WithEvents ntxt_ClearSpan As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_IntWallThick As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_ExtWallThick As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_FloorThick As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_SlabThick As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_ClearHeight As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_SlabWearingSurfThick As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_FloorMudMatThick As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_Haunch As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_TroughHeight As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_TroughLength As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_TroughTaperLength As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_FloorExtension As IxtaVan.NumericTextBox
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents pbox_Single As System.Windows.Forms.PictureBox
    Friend WithEvents pbox_Double As System.Windows.Forms.PictureBox
    Friend WithEvents pbox_Triple As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_S As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
