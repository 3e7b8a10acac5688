Partial Class frm_16_LoadFactor
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_16_LoadFactor))
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.btn_RestoreDefaults = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ntxt_S2_DC_MaxGamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S2_DC_MinGamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S2_EH_MinGamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S2_EV_MaxGamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S2_EH_MaxGamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S2_DW_MinGamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S2_DW_MaxGamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S2_EV_MinGamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S2_LLIM_Gamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S2_LS_Gamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S2_WA_Gamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S2_DC_MaxEta = New IxtaVan.NumericTextBox()
        Me.ntxt_S2_EH_MinEta = New IxtaVan.NumericTextBox()
        Me.ntxt_S2_EH_MaxEta = New IxtaVan.NumericTextBox()
        Me.ntxt_S2_EV_MaxEta = New IxtaVan.NumericTextBox()
        Me.ntxt_S2_EV_MinEta = New IxtaVan.NumericTextBox()
        Me.ntxt_S2_LLIM_Eta = New IxtaVan.NumericTextBox()
        Me.ntxt_S2_LS_Eta = New IxtaVan.NumericTextBox()
        Me.ntxt_S2_WA_Eta = New IxtaVan.NumericTextBox()
        Me.ntxt_S2_DW_MinEta = New IxtaVan.NumericTextBox()
        Me.ntxt_S2_DW_MaxEta = New IxtaVan.NumericTextBox()
        Me.ntxt_S2_DC_MinEta = New IxtaVan.NumericTextBox()
        Me.ntxt_SRV1_DC_Gamma = New IxtaVan.NumericTextBox()
        Me.ntxt_SRV1_DW_Gamma = New IxtaVan.NumericTextBox()
        Me.ntxt_SRV1_EH_Gamma = New IxtaVan.NumericTextBox()
        Me.ntxt_SRV1_EV_Gamma = New IxtaVan.NumericTextBox()
        Me.ntxt_SRV1_LLIM_Gamma = New IxtaVan.NumericTextBox()
        Me.ntxt_ExposureFactorSlab = New IxtaVan.NumericTextBox()
        Me.ntxt_SRV1_LS_Gamma = New IxtaVan.NumericTextBox()
        Me.ntxt_ExposureFactorWalls = New IxtaVan.NumericTextBox()
        Me.ntxt_SRV1_WA_Gamma = New IxtaVan.NumericTextBox()
        Me.ntxt_ExposureFactorFloor = New IxtaVan.NumericTextBox()
        Me.ntxt_S1_DC_MaxGamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S1_DC_MinGamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S1_DW_MaxGamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S1_DW_MinGamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S1_EH_MaxGamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S1_DC_MaxEta = New IxtaVan.NumericTextBox()
        Me.ntxt_S1_EH_MinGamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S1_WA_Eta = New IxtaVan.NumericTextBox()
        Me.ntxt_S1_LS_Eta = New IxtaVan.NumericTextBox()
        Me.ntxt_S1_EV_MaxGamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S1_LLIM_Eta = New IxtaVan.NumericTextBox()
        Me.ntxt_S1_EV_MinEta = New IxtaVan.NumericTextBox()
        Me.ntxt_S1_EV_MinGamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S1_EV_MaxEta = New IxtaVan.NumericTextBox()
        Me.ntxt_S1_EH_MinEta = New IxtaVan.NumericTextBox()
        Me.ntxt_S1_LLIM_Gamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S1_EH_MaxEta = New IxtaVan.NumericTextBox()
        Me.ntxt_S1_DW_MinEta = New IxtaVan.NumericTextBox()
        Me.ntxt_S1_LS_Gamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S1_DW_MaxEta = New IxtaVan.NumericTextBox()
        Me.ntxt_S1_WA_Gamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S1_DC_MinEta = New IxtaVan.NumericTextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_Close
        '
        Me.btn_Close.Location = New System.Drawing.Point(219, 344)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(75, 23)
        Me.btn_Close.TabIndex = 4
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'btn_RestoreDefaults
        '
        Me.btn_RestoreDefaults.Location = New System.Drawing.Point(300, 344)
        Me.btn_RestoreDefaults.Name = "btn_RestoreDefaults"
        Me.btn_RestoreDefaults.Size = New System.Drawing.Size(128, 23)
        Me.btn_RestoreDefaults.TabIndex = 5
        Me.btn_RestoreDefaults.Text = "Restore Defaults"
        Me.btn_RestoreDefaults.UseVisualStyleBackColor = True
        '
        'ntxt_S2_DC_MaxGamma
        '
        Me.ntxt_S2_DC_MaxGamma.CheckRange = True
        Me.ntxt_S2_DC_MaxGamma.DataErrExists = False
        Me.ntxt_S2_DC_MaxGamma.Location = New System.Drawing.Point(77, 32)
        Me.ntxt_S2_DC_MaxGamma.MaxValue = 10.0!
        Me.ntxt_S2_DC_MaxGamma.MinValue = 0.0!
        Me.ntxt_S2_DC_MaxGamma.Name = "ntxt_S2_DC_MaxGamma"
        Me.ntxt_S2_DC_MaxGamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S2_DC_MaxGamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S2_DC_MaxGamma.TabIndex = 1
        Me.ntxt_S2_DC_MaxGamma.Text = "1.25"
        Me.ntxt_S2_DC_MaxGamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S2_DC_MaxGamma, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S2_DC_MaxGamma.VarName = "Strength 2 DC (Max) Load Factor"
        '
        'ntxt_S2_DC_MinGamma
        '
        Me.ntxt_S2_DC_MinGamma.CheckRange = True
        Me.ntxt_S2_DC_MinGamma.DataErrExists = False
        Me.ntxt_S2_DC_MinGamma.Location = New System.Drawing.Point(77, 58)
        Me.ntxt_S2_DC_MinGamma.MaxValue = 10.0!
        Me.ntxt_S2_DC_MinGamma.MinValue = 0.0!
        Me.ntxt_S2_DC_MinGamma.Name = "ntxt_S2_DC_MinGamma"
        Me.ntxt_S2_DC_MinGamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S2_DC_MinGamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S2_DC_MinGamma.TabIndex = 2
        Me.ntxt_S2_DC_MinGamma.Text = "0.90"
        Me.ntxt_S2_DC_MinGamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S2_DC_MinGamma, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S2_DC_MinGamma.VarName = "Strength 2 DC (Min) Load Factor"
        '
        'ntxt_S2_EH_MinGamma
        '
        Me.ntxt_S2_EH_MinGamma.CheckRange = True
        Me.ntxt_S2_EH_MinGamma.DataErrExists = False
        Me.ntxt_S2_EH_MinGamma.Location = New System.Drawing.Point(77, 162)
        Me.ntxt_S2_EH_MinGamma.MaxValue = 10.0!
        Me.ntxt_S2_EH_MinGamma.MinValue = 0.0!
        Me.ntxt_S2_EH_MinGamma.Name = "ntxt_S2_EH_MinGamma"
        Me.ntxt_S2_EH_MinGamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S2_EH_MinGamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S2_EH_MinGamma.TabIndex = 6
        Me.ntxt_S2_EH_MinGamma.Text = "1.35"
        Me.ntxt_S2_EH_MinGamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S2_EH_MinGamma, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S2_EH_MinGamma.VarName = "Strength 2 EH (Min) Load Factor"
        '
        'ntxt_S2_EV_MaxGamma
        '
        Me.ntxt_S2_EV_MaxGamma.CheckRange = True
        Me.ntxt_S2_EV_MaxGamma.DataErrExists = False
        Me.ntxt_S2_EV_MaxGamma.Location = New System.Drawing.Point(77, 188)
        Me.ntxt_S2_EV_MaxGamma.MaxValue = 10.0!
        Me.ntxt_S2_EV_MaxGamma.MinValue = 0.0!
        Me.ntxt_S2_EV_MaxGamma.Name = "ntxt_S2_EV_MaxGamma"
        Me.ntxt_S2_EV_MaxGamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S2_EV_MaxGamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S2_EV_MaxGamma.TabIndex = 7
        Me.ntxt_S2_EV_MaxGamma.Text = "1.30"
        Me.ntxt_S2_EV_MaxGamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S2_EV_MaxGamma, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S2_EV_MaxGamma.VarName = "Strength 2 EV (Max) Load Factor"
        '
        'ntxt_S2_EH_MaxGamma
        '
        Me.ntxt_S2_EH_MaxGamma.CheckRange = True
        Me.ntxt_S2_EH_MaxGamma.DataErrExists = False
        Me.ntxt_S2_EH_MaxGamma.Location = New System.Drawing.Point(77, 136)
        Me.ntxt_S2_EH_MaxGamma.MaxValue = 10.0!
        Me.ntxt_S2_EH_MaxGamma.MinValue = 0.0!
        Me.ntxt_S2_EH_MaxGamma.Name = "ntxt_S2_EH_MaxGamma"
        Me.ntxt_S2_EH_MaxGamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S2_EH_MaxGamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S2_EH_MaxGamma.TabIndex = 5
        Me.ntxt_S2_EH_MaxGamma.Text = "1.35"
        Me.ntxt_S2_EH_MaxGamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S2_EH_MaxGamma, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S2_EH_MaxGamma.VarName = "Strength 2 EH (Max) Load Factor"
        '
        'ntxt_S2_DW_MinGamma
        '
        Me.ntxt_S2_DW_MinGamma.CheckRange = True
        Me.ntxt_S2_DW_MinGamma.DataErrExists = False
        Me.ntxt_S2_DW_MinGamma.Location = New System.Drawing.Point(77, 110)
        Me.ntxt_S2_DW_MinGamma.MaxValue = 10.0!
        Me.ntxt_S2_DW_MinGamma.MinValue = 0.0!
        Me.ntxt_S2_DW_MinGamma.Name = "ntxt_S2_DW_MinGamma"
        Me.ntxt_S2_DW_MinGamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S2_DW_MinGamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S2_DW_MinGamma.TabIndex = 4
        Me.ntxt_S2_DW_MinGamma.Text = "0.65"
        Me.ntxt_S2_DW_MinGamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S2_DW_MinGamma, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S2_DW_MinGamma.VarName = "Strength 2 DW (Min) Load Factor"
        '
        'ntxt_S2_DW_MaxGamma
        '
        Me.ntxt_S2_DW_MaxGamma.CheckRange = True
        Me.ntxt_S2_DW_MaxGamma.DataErrExists = False
        Me.ntxt_S2_DW_MaxGamma.Location = New System.Drawing.Point(77, 84)
        Me.ntxt_S2_DW_MaxGamma.MaxValue = 10.0!
        Me.ntxt_S2_DW_MaxGamma.MinValue = 0.0!
        Me.ntxt_S2_DW_MaxGamma.Name = "ntxt_S2_DW_MaxGamma"
        Me.ntxt_S2_DW_MaxGamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S2_DW_MaxGamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S2_DW_MaxGamma.TabIndex = 3
        Me.ntxt_S2_DW_MaxGamma.Text = "1.50"
        Me.ntxt_S2_DW_MaxGamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S2_DW_MaxGamma, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S2_DW_MaxGamma.VarName = "Strength 2 DW (Max) Load Factor"
        '
        'ntxt_S2_EV_MinGamma
        '
        Me.ntxt_S2_EV_MinGamma.CheckRange = True
        Me.ntxt_S2_EV_MinGamma.DataErrExists = False
        Me.ntxt_S2_EV_MinGamma.Location = New System.Drawing.Point(77, 214)
        Me.ntxt_S2_EV_MinGamma.MaxValue = 10.0!
        Me.ntxt_S2_EV_MinGamma.MinValue = 0.0!
        Me.ntxt_S2_EV_MinGamma.Name = "ntxt_S2_EV_MinGamma"
        Me.ntxt_S2_EV_MinGamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S2_EV_MinGamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S2_EV_MinGamma.TabIndex = 8
        Me.ntxt_S2_EV_MinGamma.Text = "0.90"
        Me.ntxt_S2_EV_MinGamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S2_EV_MinGamma, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S2_EV_MinGamma.VarName = "Strength 2 EV (Min) Load Factor"
        '
        'ntxt_S2_LLIM_Gamma
        '
        Me.ntxt_S2_LLIM_Gamma.CheckRange = True
        Me.ntxt_S2_LLIM_Gamma.DataErrExists = False
        Me.ntxt_S2_LLIM_Gamma.Location = New System.Drawing.Point(77, 240)
        Me.ntxt_S2_LLIM_Gamma.MaxValue = 10.0!
        Me.ntxt_S2_LLIM_Gamma.MinValue = 0.0!
        Me.ntxt_S2_LLIM_Gamma.Name = "ntxt_S2_LLIM_Gamma"
        Me.ntxt_S2_LLIM_Gamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S2_LLIM_Gamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S2_LLIM_Gamma.TabIndex = 9
        Me.ntxt_S2_LLIM_Gamma.Text = "1.35"
        Me.ntxt_S2_LLIM_Gamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S2_LLIM_Gamma, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S2_LLIM_Gamma.VarName = "Strength 2 LL + IM Load Factor"
        '
        'ntxt_S2_LS_Gamma
        '
        Me.ntxt_S2_LS_Gamma.CheckRange = True
        Me.ntxt_S2_LS_Gamma.DataErrExists = False
        Me.ntxt_S2_LS_Gamma.Location = New System.Drawing.Point(77, 266)
        Me.ntxt_S2_LS_Gamma.MaxValue = 10.0!
        Me.ntxt_S2_LS_Gamma.MinValue = 0.0!
        Me.ntxt_S2_LS_Gamma.Name = "ntxt_S2_LS_Gamma"
        Me.ntxt_S2_LS_Gamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S2_LS_Gamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S2_LS_Gamma.TabIndex = 10
        Me.ntxt_S2_LS_Gamma.Text = "1.35"
        Me.ntxt_S2_LS_Gamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S2_LS_Gamma, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S2_LS_Gamma.VarName = "Strength 2 LS Load Factor"
        '
        'ntxt_S2_WA_Gamma
        '
        Me.ntxt_S2_WA_Gamma.CheckRange = True
        Me.ntxt_S2_WA_Gamma.DataErrExists = False
        Me.ntxt_S2_WA_Gamma.Location = New System.Drawing.Point(77, 292)
        Me.ntxt_S2_WA_Gamma.MaxValue = 10.0!
        Me.ntxt_S2_WA_Gamma.MinValue = 0.0!
        Me.ntxt_S2_WA_Gamma.Name = "ntxt_S2_WA_Gamma"
        Me.ntxt_S2_WA_Gamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S2_WA_Gamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S2_WA_Gamma.TabIndex = 11
        Me.ntxt_S2_WA_Gamma.Text = "1.00"
        Me.ntxt_S2_WA_Gamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S2_WA_Gamma, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S2_WA_Gamma.VarName = "Strength 2 WA Load Factor"
        '
        'ntxt_S2_DC_MaxEta
        '
        Me.ntxt_S2_DC_MaxEta.CheckRange = True
        Me.ntxt_S2_DC_MaxEta.DataErrExists = False
        Me.ntxt_S2_DC_MaxEta.Location = New System.Drawing.Point(152, 32)
        Me.ntxt_S2_DC_MaxEta.MaxValue = 10.0!
        Me.ntxt_S2_DC_MaxEta.MinValue = 0.0!
        Me.ntxt_S2_DC_MaxEta.Name = "ntxt_S2_DC_MaxEta"
        Me.ntxt_S2_DC_MaxEta.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S2_DC_MaxEta.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S2_DC_MaxEta.TabIndex = 12
        Me.ntxt_S2_DC_MaxEta.Text = "1.00"
        Me.ntxt_S2_DC_MaxEta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S2_DC_MaxEta, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S2_DC_MaxEta.VarName = "Strength 2 DC (Max) Load Modifier"
        '
        'ntxt_S2_EH_MinEta
        '
        Me.ntxt_S2_EH_MinEta.CheckRange = True
        Me.ntxt_S2_EH_MinEta.DataErrExists = False
        Me.ntxt_S2_EH_MinEta.Location = New System.Drawing.Point(152, 162)
        Me.ntxt_S2_EH_MinEta.MaxValue = 10.0!
        Me.ntxt_S2_EH_MinEta.MinValue = 0.0!
        Me.ntxt_S2_EH_MinEta.Name = "ntxt_S2_EH_MinEta"
        Me.ntxt_S2_EH_MinEta.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S2_EH_MinEta.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S2_EH_MinEta.TabIndex = 17
        Me.ntxt_S2_EH_MinEta.Text = "1.00"
        Me.ntxt_S2_EH_MinEta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S2_EH_MinEta, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S2_EH_MinEta.VarName = "Strength 2 EH (Min) Load Modifier"
        '
        'ntxt_S2_EH_MaxEta
        '
        Me.ntxt_S2_EH_MaxEta.CheckRange = True
        Me.ntxt_S2_EH_MaxEta.DataErrExists = False
        Me.ntxt_S2_EH_MaxEta.Location = New System.Drawing.Point(152, 136)
        Me.ntxt_S2_EH_MaxEta.MaxValue = 10.0!
        Me.ntxt_S2_EH_MaxEta.MinValue = 0.0!
        Me.ntxt_S2_EH_MaxEta.Name = "ntxt_S2_EH_MaxEta"
        Me.ntxt_S2_EH_MaxEta.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S2_EH_MaxEta.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S2_EH_MaxEta.TabIndex = 16
        Me.ntxt_S2_EH_MaxEta.Text = "1.05"
        Me.ntxt_S2_EH_MaxEta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S2_EH_MaxEta, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S2_EH_MaxEta.VarName = "Strength 2 EH (Max) Load Modifier"
        '
        'ntxt_S2_EV_MaxEta
        '
        Me.ntxt_S2_EV_MaxEta.CheckRange = True
        Me.ntxt_S2_EV_MaxEta.DataErrExists = False
        Me.ntxt_S2_EV_MaxEta.Location = New System.Drawing.Point(152, 188)
        Me.ntxt_S2_EV_MaxEta.MaxValue = 10.0!
        Me.ntxt_S2_EV_MaxEta.MinValue = 0.0!
        Me.ntxt_S2_EV_MaxEta.Name = "ntxt_S2_EV_MaxEta"
        Me.ntxt_S2_EV_MaxEta.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S2_EV_MaxEta.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S2_EV_MaxEta.TabIndex = 18
        Me.ntxt_S2_EV_MaxEta.Text = "1.05"
        Me.ntxt_S2_EV_MaxEta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S2_EV_MaxEta, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S2_EV_MaxEta.VarName = "Strength 2 EV (Max) Load Modifier"
        '
        'ntxt_S2_EV_MinEta
        '
        Me.ntxt_S2_EV_MinEta.CheckRange = True
        Me.ntxt_S2_EV_MinEta.DataErrExists = False
        Me.ntxt_S2_EV_MinEta.Location = New System.Drawing.Point(152, 214)
        Me.ntxt_S2_EV_MinEta.MaxValue = 10.0!
        Me.ntxt_S2_EV_MinEta.MinValue = 0.0!
        Me.ntxt_S2_EV_MinEta.Name = "ntxt_S2_EV_MinEta"
        Me.ntxt_S2_EV_MinEta.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S2_EV_MinEta.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S2_EV_MinEta.TabIndex = 19
        Me.ntxt_S2_EV_MinEta.Text = "1.00"
        Me.ntxt_S2_EV_MinEta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S2_EV_MinEta, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S2_EV_MinEta.VarName = "Strength 2 EV (Min) Load Modifier"
        '
        'ntxt_S2_LLIM_Eta
        '
        Me.ntxt_S2_LLIM_Eta.CheckRange = True
        Me.ntxt_S2_LLIM_Eta.DataErrExists = False
        Me.ntxt_S2_LLIM_Eta.Location = New System.Drawing.Point(152, 240)
        Me.ntxt_S2_LLIM_Eta.MaxValue = 10.0!
        Me.ntxt_S2_LLIM_Eta.MinValue = 0.0!
        Me.ntxt_S2_LLIM_Eta.Name = "ntxt_S2_LLIM_Eta"
        Me.ntxt_S2_LLIM_Eta.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S2_LLIM_Eta.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S2_LLIM_Eta.TabIndex = 20
        Me.ntxt_S2_LLIM_Eta.Text = "1.00"
        Me.ntxt_S2_LLIM_Eta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S2_LLIM_Eta, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S2_LLIM_Eta.VarName = "Strength 2 LL + IM  Load Modifier"
        '
        'ntxt_S2_LS_Eta
        '
        Me.ntxt_S2_LS_Eta.CheckRange = True
        Me.ntxt_S2_LS_Eta.DataErrExists = False
        Me.ntxt_S2_LS_Eta.Location = New System.Drawing.Point(152, 266)
        Me.ntxt_S2_LS_Eta.MaxValue = 10.0!
        Me.ntxt_S2_LS_Eta.MinValue = 0.0!
        Me.ntxt_S2_LS_Eta.Name = "ntxt_S2_LS_Eta"
        Me.ntxt_S2_LS_Eta.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S2_LS_Eta.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S2_LS_Eta.TabIndex = 21
        Me.ntxt_S2_LS_Eta.Text = "1.00"
        Me.ntxt_S2_LS_Eta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S2_LS_Eta, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S2_LS_Eta.VarName = "Strength 2 LS Load Modifier"
        '
        'ntxt_S2_WA_Eta
        '
        Me.ntxt_S2_WA_Eta.CheckRange = True
        Me.ntxt_S2_WA_Eta.DataErrExists = False
        Me.ntxt_S2_WA_Eta.Location = New System.Drawing.Point(152, 292)
        Me.ntxt_S2_WA_Eta.MaxValue = 10.0!
        Me.ntxt_S2_WA_Eta.MinValue = 0.0!
        Me.ntxt_S2_WA_Eta.Name = "ntxt_S2_WA_Eta"
        Me.ntxt_S2_WA_Eta.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S2_WA_Eta.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S2_WA_Eta.TabIndex = 22
        Me.ntxt_S2_WA_Eta.Text = "1.00"
        Me.ntxt_S2_WA_Eta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S2_WA_Eta, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S2_WA_Eta.VarName = "Strength 2 WA Load Modifier"
        '
        'ntxt_S2_DW_MinEta
        '
        Me.ntxt_S2_DW_MinEta.CheckRange = True
        Me.ntxt_S2_DW_MinEta.DataErrExists = False
        Me.ntxt_S2_DW_MinEta.Location = New System.Drawing.Point(152, 110)
        Me.ntxt_S2_DW_MinEta.MaxValue = 10.0!
        Me.ntxt_S2_DW_MinEta.MinValue = 0.0!
        Me.ntxt_S2_DW_MinEta.Name = "ntxt_S2_DW_MinEta"
        Me.ntxt_S2_DW_MinEta.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S2_DW_MinEta.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S2_DW_MinEta.TabIndex = 15
        Me.ntxt_S2_DW_MinEta.Text = "1.00"
        Me.ntxt_S2_DW_MinEta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S2_DW_MinEta, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S2_DW_MinEta.VarName = "Strength 2 DW (Min) Load Modifier"
        '
        'ntxt_S2_DW_MaxEta
        '
        Me.ntxt_S2_DW_MaxEta.CheckRange = True
        Me.ntxt_S2_DW_MaxEta.DataErrExists = False
        Me.ntxt_S2_DW_MaxEta.Location = New System.Drawing.Point(152, 84)
        Me.ntxt_S2_DW_MaxEta.MaxValue = 10.0!
        Me.ntxt_S2_DW_MaxEta.MinValue = 0.0!
        Me.ntxt_S2_DW_MaxEta.Name = "ntxt_S2_DW_MaxEta"
        Me.ntxt_S2_DW_MaxEta.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S2_DW_MaxEta.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S2_DW_MaxEta.TabIndex = 14
        Me.ntxt_S2_DW_MaxEta.Text = "1.00"
        Me.ntxt_S2_DW_MaxEta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S2_DW_MaxEta, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S2_DW_MaxEta.VarName = "Strength 2 DW (Max) Load Modifier"
        '
        'ntxt_S2_DC_MinEta
        '
        Me.ntxt_S2_DC_MinEta.CheckRange = True
        Me.ntxt_S2_DC_MinEta.DataErrExists = False
        Me.ntxt_S2_DC_MinEta.Location = New System.Drawing.Point(152, 58)
        Me.ntxt_S2_DC_MinEta.MaxValue = 10.0!
        Me.ntxt_S2_DC_MinEta.MinValue = 0.0!
        Me.ntxt_S2_DC_MinEta.Name = "ntxt_S2_DC_MinEta"
        Me.ntxt_S2_DC_MinEta.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S2_DC_MinEta.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S2_DC_MinEta.TabIndex = 13
        Me.ntxt_S2_DC_MinEta.Text = "1.00"
        Me.ntxt_S2_DC_MinEta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S2_DC_MinEta, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S2_DC_MinEta.VarName = "Strength 2 DC (Min) Load Modifier"
        '
        'ntxt_SRV1_DC_Gamma
        '
        Me.ntxt_SRV1_DC_Gamma.CheckRange = True
        Me.ntxt_SRV1_DC_Gamma.DataErrExists = False
        Me.ntxt_SRV1_DC_Gamma.Location = New System.Drawing.Point(68, 32)
        Me.ntxt_SRV1_DC_Gamma.MaxValue = 10.0!
        Me.ntxt_SRV1_DC_Gamma.MinValue = 0.0!
        Me.ntxt_SRV1_DC_Gamma.Name = "ntxt_SRV1_DC_Gamma"
        Me.ntxt_SRV1_DC_Gamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_SRV1_DC_Gamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_SRV1_DC_Gamma.TabIndex = 1
        Me.ntxt_SRV1_DC_Gamma.Text = "1.00"
        Me.ntxt_SRV1_DC_Gamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_SRV1_DC_Gamma, "0 (Min.) / 10 (Max.)")
        Me.ntxt_SRV1_DC_Gamma.VarName = "Service 1 DC Load Factor"
        '
        'ntxt_SRV1_DW_Gamma
        '
        Me.ntxt_SRV1_DW_Gamma.CheckRange = True
        Me.ntxt_SRV1_DW_Gamma.DataErrExists = False
        Me.ntxt_SRV1_DW_Gamma.Location = New System.Drawing.Point(68, 58)
        Me.ntxt_SRV1_DW_Gamma.MaxValue = 10.0!
        Me.ntxt_SRV1_DW_Gamma.MinValue = 0.0!
        Me.ntxt_SRV1_DW_Gamma.Name = "ntxt_SRV1_DW_Gamma"
        Me.ntxt_SRV1_DW_Gamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_SRV1_DW_Gamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_SRV1_DW_Gamma.TabIndex = 2
        Me.ntxt_SRV1_DW_Gamma.Text = "1.00"
        Me.ntxt_SRV1_DW_Gamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_SRV1_DW_Gamma, "0 (Min.) / 10 (Max.)")
        Me.ntxt_SRV1_DW_Gamma.VarName = "Service 1 DW Load Factor"
        '
        'ntxt_SRV1_EH_Gamma
        '
        Me.ntxt_SRV1_EH_Gamma.CheckRange = True
        Me.ntxt_SRV1_EH_Gamma.DataErrExists = False
        Me.ntxt_SRV1_EH_Gamma.Location = New System.Drawing.Point(68, 84)
        Me.ntxt_SRV1_EH_Gamma.MaxValue = 10.0!
        Me.ntxt_SRV1_EH_Gamma.MinValue = 0.0!
        Me.ntxt_SRV1_EH_Gamma.Name = "ntxt_SRV1_EH_Gamma"
        Me.ntxt_SRV1_EH_Gamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_SRV1_EH_Gamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_SRV1_EH_Gamma.TabIndex = 3
        Me.ntxt_SRV1_EH_Gamma.Tag = ""
        Me.ntxt_SRV1_EH_Gamma.Text = "1.00"
        Me.ntxt_SRV1_EH_Gamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_SRV1_EH_Gamma, "0 (Min.) / 10 (Max.)")
        Me.ntxt_SRV1_EH_Gamma.VarName = "Service 1 EH Load Factor"
        '
        'ntxt_SRV1_EV_Gamma
        '
        Me.ntxt_SRV1_EV_Gamma.CheckRange = True
        Me.ntxt_SRV1_EV_Gamma.DataErrExists = False
        Me.ntxt_SRV1_EV_Gamma.Location = New System.Drawing.Point(68, 110)
        Me.ntxt_SRV1_EV_Gamma.MaxValue = 10.0!
        Me.ntxt_SRV1_EV_Gamma.MinValue = 0.0!
        Me.ntxt_SRV1_EV_Gamma.Name = "ntxt_SRV1_EV_Gamma"
        Me.ntxt_SRV1_EV_Gamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_SRV1_EV_Gamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_SRV1_EV_Gamma.TabIndex = 4
        Me.ntxt_SRV1_EV_Gamma.Tag = ""
        Me.ntxt_SRV1_EV_Gamma.Text = "1.00"
        Me.ntxt_SRV1_EV_Gamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_SRV1_EV_Gamma, "0 (Min.) / 10 (Max.)")
        Me.ntxt_SRV1_EV_Gamma.VarName = "Service 1 EV Load Factor"
        '
        'ntxt_SRV1_LLIM_Gamma
        '
        Me.ntxt_SRV1_LLIM_Gamma.CheckRange = True
        Me.ntxt_SRV1_LLIM_Gamma.DataErrExists = False
        Me.ntxt_SRV1_LLIM_Gamma.Location = New System.Drawing.Point(68, 136)
        Me.ntxt_SRV1_LLIM_Gamma.MaxValue = 10.0!
        Me.ntxt_SRV1_LLIM_Gamma.MinValue = 0.0!
        Me.ntxt_SRV1_LLIM_Gamma.Name = "ntxt_SRV1_LLIM_Gamma"
        Me.ntxt_SRV1_LLIM_Gamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_SRV1_LLIM_Gamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_SRV1_LLIM_Gamma.TabIndex = 5
        Me.ntxt_SRV1_LLIM_Gamma.Tag = ""
        Me.ntxt_SRV1_LLIM_Gamma.Text = "1.00"
        Me.ntxt_SRV1_LLIM_Gamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_SRV1_LLIM_Gamma, "0 (Min.) / 10 (Max.)")
        Me.ntxt_SRV1_LLIM_Gamma.VarName = "Service 1 LL + IM Load Factor"
        '
        'ntxt_ExposureFactorSlab
        '
        Me.ntxt_ExposureFactorSlab.CheckRange = True
        Me.ntxt_ExposureFactorSlab.DataErrExists = False
        Me.ntxt_ExposureFactorSlab.Location = New System.Drawing.Point(68, 240)
        Me.ntxt_ExposureFactorSlab.MaxValue = 1.0!
        Me.ntxt_ExposureFactorSlab.MinValue = 0.1!
        Me.ntxt_ExposureFactorSlab.Name = "ntxt_ExposureFactorSlab"
        Me.ntxt_ExposureFactorSlab.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_ExposureFactorSlab.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_ExposureFactorSlab.TabIndex = 8
        Me.ntxt_ExposureFactorSlab.Text = "1.00"
        Me.ntxt_ExposureFactorSlab.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_ExposureFactorSlab, "0.1 (Min.) / 1 (Max.)")
        Me.ntxt_ExposureFactorSlab.VarName = "Service 1 Slab Exposure Factor"
        '
        'ntxt_SRV1_LS_Gamma
        '
        Me.ntxt_SRV1_LS_Gamma.CheckRange = True
        Me.ntxt_SRV1_LS_Gamma.DataErrExists = False
        Me.ntxt_SRV1_LS_Gamma.Location = New System.Drawing.Point(68, 162)
        Me.ntxt_SRV1_LS_Gamma.MaxValue = 10.0!
        Me.ntxt_SRV1_LS_Gamma.MinValue = 0.0!
        Me.ntxt_SRV1_LS_Gamma.Name = "ntxt_SRV1_LS_Gamma"
        Me.ntxt_SRV1_LS_Gamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_SRV1_LS_Gamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_SRV1_LS_Gamma.TabIndex = 6
        Me.ntxt_SRV1_LS_Gamma.Tag = ""
        Me.ntxt_SRV1_LS_Gamma.Text = "1.00"
        Me.ntxt_SRV1_LS_Gamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_SRV1_LS_Gamma, "0 (Min.) / 10 (Max.)")
        Me.ntxt_SRV1_LS_Gamma.VarName = "Service 1 LS Load Factor"
        '
        'ntxt_ExposureFactorWalls
        '
        Me.ntxt_ExposureFactorWalls.CheckRange = True
        Me.ntxt_ExposureFactorWalls.DataErrExists = False
        Me.ntxt_ExposureFactorWalls.Location = New System.Drawing.Point(68, 266)
        Me.ntxt_ExposureFactorWalls.MaxValue = 1.0!
        Me.ntxt_ExposureFactorWalls.MinValue = 0.1!
        Me.ntxt_ExposureFactorWalls.Name = "ntxt_ExposureFactorWalls"
        Me.ntxt_ExposureFactorWalls.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_ExposureFactorWalls.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_ExposureFactorWalls.TabIndex = 9
        Me.ntxt_ExposureFactorWalls.Text = "1.00"
        Me.ntxt_ExposureFactorWalls.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_ExposureFactorWalls, "0.1 (Min.) / 1 (Max.)")
        Me.ntxt_ExposureFactorWalls.VarName = "Service 1 Walls Exposure Factor"
        '
        'ntxt_SRV1_WA_Gamma
        '
        Me.ntxt_SRV1_WA_Gamma.CheckRange = True
        Me.ntxt_SRV1_WA_Gamma.DataErrExists = False
        Me.ntxt_SRV1_WA_Gamma.Location = New System.Drawing.Point(68, 188)
        Me.ntxt_SRV1_WA_Gamma.MaxValue = 10.0!
        Me.ntxt_SRV1_WA_Gamma.MinValue = 0.0!
        Me.ntxt_SRV1_WA_Gamma.Name = "ntxt_SRV1_WA_Gamma"
        Me.ntxt_SRV1_WA_Gamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_SRV1_WA_Gamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_SRV1_WA_Gamma.TabIndex = 7
        Me.ntxt_SRV1_WA_Gamma.Tag = ""
        Me.ntxt_SRV1_WA_Gamma.Text = "1.00"
        Me.ntxt_SRV1_WA_Gamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_SRV1_WA_Gamma, "0 (Min.) / 10 (Max.)")
        Me.ntxt_SRV1_WA_Gamma.VarName = "Service 1 WA Load Factor"
        '
        'ntxt_ExposureFactorFloor
        '
        Me.ntxt_ExposureFactorFloor.CheckRange = True
        Me.ntxt_ExposureFactorFloor.DataErrExists = False
        Me.ntxt_ExposureFactorFloor.Location = New System.Drawing.Point(68, 292)
        Me.ntxt_ExposureFactorFloor.MaxValue = 1.0!
        Me.ntxt_ExposureFactorFloor.MinValue = 0.1!
        Me.ntxt_ExposureFactorFloor.Name = "ntxt_ExposureFactorFloor"
        Me.ntxt_ExposureFactorFloor.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_ExposureFactorFloor.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_ExposureFactorFloor.TabIndex = 10
        Me.ntxt_ExposureFactorFloor.Tag = ""
        Me.ntxt_ExposureFactorFloor.Text = "1.00"
        Me.ntxt_ExposureFactorFloor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_ExposureFactorFloor, "0.1 (Min.) / 1 (Max.)")
        Me.ntxt_ExposureFactorFloor.VarName = "Service 1 Floor Exposure Factor"
        '
        'ntxt_S1_DC_MaxGamma
        '
        Me.ntxt_S1_DC_MaxGamma.CheckRange = True
        Me.ntxt_S1_DC_MaxGamma.DataErrExists = False
        Me.ntxt_S1_DC_MaxGamma.Location = New System.Drawing.Point(77, 32)
        Me.ntxt_S1_DC_MaxGamma.MaxValue = 10.0!
        Me.ntxt_S1_DC_MaxGamma.MinValue = 0.0!
        Me.ntxt_S1_DC_MaxGamma.Name = "ntxt_S1_DC_MaxGamma"
        Me.ntxt_S1_DC_MaxGamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S1_DC_MaxGamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S1_DC_MaxGamma.TabIndex = 1
        Me.ntxt_S1_DC_MaxGamma.Text = "1.25"
        Me.ntxt_S1_DC_MaxGamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S1_DC_MaxGamma, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S1_DC_MaxGamma.VarName = "Strength 1 DC (Max) Load Factor"
        '
        'ntxt_S1_DC_MinGamma
        '
        Me.ntxt_S1_DC_MinGamma.CheckRange = True
        Me.ntxt_S1_DC_MinGamma.DataErrExists = False
        Me.ntxt_S1_DC_MinGamma.Location = New System.Drawing.Point(77, 58)
        Me.ntxt_S1_DC_MinGamma.MaxValue = 10.0!
        Me.ntxt_S1_DC_MinGamma.MinValue = 0.0!
        Me.ntxt_S1_DC_MinGamma.Name = "ntxt_S1_DC_MinGamma"
        Me.ntxt_S1_DC_MinGamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S1_DC_MinGamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S1_DC_MinGamma.TabIndex = 2
        Me.ntxt_S1_DC_MinGamma.Text = "0.90"
        Me.ntxt_S1_DC_MinGamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S1_DC_MinGamma, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S1_DC_MinGamma.VarName = "Strength 1 DC (Min) Load Factor"
        '
        'ntxt_S1_DW_MaxGamma
        '
        Me.ntxt_S1_DW_MaxGamma.CheckRange = True
        Me.ntxt_S1_DW_MaxGamma.DataErrExists = False
        Me.ntxt_S1_DW_MaxGamma.Location = New System.Drawing.Point(77, 84)
        Me.ntxt_S1_DW_MaxGamma.MaxValue = 10.0!
        Me.ntxt_S1_DW_MaxGamma.MinValue = 0.0!
        Me.ntxt_S1_DW_MaxGamma.Name = "ntxt_S1_DW_MaxGamma"
        Me.ntxt_S1_DW_MaxGamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S1_DW_MaxGamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S1_DW_MaxGamma.TabIndex = 3
        Me.ntxt_S1_DW_MaxGamma.Text = "1.50"
        Me.ntxt_S1_DW_MaxGamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S1_DW_MaxGamma, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S1_DW_MaxGamma.VarName = "Strength 1 DW (Max) Load Factor"
        '
        'ntxt_S1_DW_MinGamma
        '
        Me.ntxt_S1_DW_MinGamma.CheckRange = True
        Me.ntxt_S1_DW_MinGamma.DataErrExists = False
        Me.ntxt_S1_DW_MinGamma.Location = New System.Drawing.Point(77, 110)
        Me.ntxt_S1_DW_MinGamma.MaxValue = 10.0!
        Me.ntxt_S1_DW_MinGamma.MinValue = 0.0!
        Me.ntxt_S1_DW_MinGamma.Name = "ntxt_S1_DW_MinGamma"
        Me.ntxt_S1_DW_MinGamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S1_DW_MinGamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S1_DW_MinGamma.TabIndex = 4
        Me.ntxt_S1_DW_MinGamma.Text = "0.65"
        Me.ntxt_S1_DW_MinGamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S1_DW_MinGamma, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S1_DW_MinGamma.VarName = "Strength 1 DW (Min) Load Factor"
        '
        'ntxt_S1_EH_MaxGamma
        '
        Me.ntxt_S1_EH_MaxGamma.CheckRange = True
        Me.ntxt_S1_EH_MaxGamma.DataErrExists = False
        Me.ntxt_S1_EH_MaxGamma.Location = New System.Drawing.Point(77, 136)
        Me.ntxt_S1_EH_MaxGamma.MaxValue = 10.0!
        Me.ntxt_S1_EH_MaxGamma.MinValue = 0.0!
        Me.ntxt_S1_EH_MaxGamma.Name = "ntxt_S1_EH_MaxGamma"
        Me.ntxt_S1_EH_MaxGamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S1_EH_MaxGamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S1_EH_MaxGamma.TabIndex = 5
        Me.ntxt_S1_EH_MaxGamma.Text = "1.35"
        Me.ntxt_S1_EH_MaxGamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S1_EH_MaxGamma, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S1_EH_MaxGamma.VarName = "Strength 1 EH (Max) Load Factor"
        '
        'ntxt_S1_DC_MaxEta
        '
        Me.ntxt_S1_DC_MaxEta.CheckRange = True
        Me.ntxt_S1_DC_MaxEta.DataErrExists = False
        Me.ntxt_S1_DC_MaxEta.Location = New System.Drawing.Point(152, 32)
        Me.ntxt_S1_DC_MaxEta.MaxValue = 10.0!
        Me.ntxt_S1_DC_MaxEta.MinValue = 0.0!
        Me.ntxt_S1_DC_MaxEta.Name = "ntxt_S1_DC_MaxEta"
        Me.ntxt_S1_DC_MaxEta.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S1_DC_MaxEta.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S1_DC_MaxEta.TabIndex = 12
        Me.ntxt_S1_DC_MaxEta.Text = "1.00"
        Me.ntxt_S1_DC_MaxEta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S1_DC_MaxEta, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S1_DC_MaxEta.VarName = "Strength 1 DC (Max) Load Modifier"
        '
        'ntxt_S1_EH_MinGamma
        '
        Me.ntxt_S1_EH_MinGamma.CheckRange = True
        Me.ntxt_S1_EH_MinGamma.DataErrExists = False
        Me.ntxt_S1_EH_MinGamma.Location = New System.Drawing.Point(77, 162)
        Me.ntxt_S1_EH_MinGamma.MaxValue = 10.0!
        Me.ntxt_S1_EH_MinGamma.MinValue = 0.0!
        Me.ntxt_S1_EH_MinGamma.Name = "ntxt_S1_EH_MinGamma"
        Me.ntxt_S1_EH_MinGamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S1_EH_MinGamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S1_EH_MinGamma.TabIndex = 6
        Me.ntxt_S1_EH_MinGamma.Text = "1.35"
        Me.ntxt_S1_EH_MinGamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S1_EH_MinGamma, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S1_EH_MinGamma.VarName = "Strength 1 EH (Min) Load Factor"
        '
        'ntxt_S1_WA_Eta
        '
        Me.ntxt_S1_WA_Eta.CheckRange = True
        Me.ntxt_S1_WA_Eta.DataErrExists = False
        Me.ntxt_S1_WA_Eta.Location = New System.Drawing.Point(152, 292)
        Me.ntxt_S1_WA_Eta.MaxValue = 10.0!
        Me.ntxt_S1_WA_Eta.MinValue = 0.0!
        Me.ntxt_S1_WA_Eta.Name = "ntxt_S1_WA_Eta"
        Me.ntxt_S1_WA_Eta.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S1_WA_Eta.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S1_WA_Eta.TabIndex = 22
        Me.ntxt_S1_WA_Eta.Text = "1.00"
        Me.ntxt_S1_WA_Eta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S1_WA_Eta, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S1_WA_Eta.VarName = "Strength 1 WA Load Modifier"
        '
        'ntxt_S1_LS_Eta
        '
        Me.ntxt_S1_LS_Eta.CheckRange = True
        Me.ntxt_S1_LS_Eta.DataErrExists = False
        Me.ntxt_S1_LS_Eta.Location = New System.Drawing.Point(152, 266)
        Me.ntxt_S1_LS_Eta.MaxValue = 10.0!
        Me.ntxt_S1_LS_Eta.MinValue = 0.0!
        Me.ntxt_S1_LS_Eta.Name = "ntxt_S1_LS_Eta"
        Me.ntxt_S1_LS_Eta.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S1_LS_Eta.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S1_LS_Eta.TabIndex = 21
        Me.ntxt_S1_LS_Eta.Text = "1.00"
        Me.ntxt_S1_LS_Eta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S1_LS_Eta, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S1_LS_Eta.VarName = "Strength 1 LS Load Modifier"
        '
        'ntxt_S1_EV_MaxGamma
        '
        Me.ntxt_S1_EV_MaxGamma.CheckRange = True
        Me.ntxt_S1_EV_MaxGamma.DataErrExists = False
        Me.ntxt_S1_EV_MaxGamma.Location = New System.Drawing.Point(77, 188)
        Me.ntxt_S1_EV_MaxGamma.MaxValue = 10.0!
        Me.ntxt_S1_EV_MaxGamma.MinValue = 0.0!
        Me.ntxt_S1_EV_MaxGamma.Name = "ntxt_S1_EV_MaxGamma"
        Me.ntxt_S1_EV_MaxGamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S1_EV_MaxGamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S1_EV_MaxGamma.TabIndex = 7
        Me.ntxt_S1_EV_MaxGamma.Text = "1.30"
        Me.ntxt_S1_EV_MaxGamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S1_EV_MaxGamma, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S1_EV_MaxGamma.VarName = "Strength 1 EV (Max) Load Factor"
        '
        'ntxt_S1_LLIM_Eta
        '
        Me.ntxt_S1_LLIM_Eta.CheckRange = True
        Me.ntxt_S1_LLIM_Eta.DataErrExists = False
        Me.ntxt_S1_LLIM_Eta.Location = New System.Drawing.Point(152, 240)
        Me.ntxt_S1_LLIM_Eta.MaxValue = 10.0!
        Me.ntxt_S1_LLIM_Eta.MinValue = 0.0!
        Me.ntxt_S1_LLIM_Eta.Name = "ntxt_S1_LLIM_Eta"
        Me.ntxt_S1_LLIM_Eta.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S1_LLIM_Eta.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S1_LLIM_Eta.TabIndex = 20
        Me.ntxt_S1_LLIM_Eta.Text = "1.00"
        Me.ntxt_S1_LLIM_Eta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S1_LLIM_Eta, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S1_LLIM_Eta.VarName = "Strength 1 LL + IM  Load Modifier"
        '
        'ntxt_S1_EV_MinEta
        '
        Me.ntxt_S1_EV_MinEta.CheckRange = True
        Me.ntxt_S1_EV_MinEta.DataErrExists = False
        Me.ntxt_S1_EV_MinEta.Location = New System.Drawing.Point(152, 214)
        Me.ntxt_S1_EV_MinEta.MaxValue = 10.0!
        Me.ntxt_S1_EV_MinEta.MinValue = 0.0!
        Me.ntxt_S1_EV_MinEta.Name = "ntxt_S1_EV_MinEta"
        Me.ntxt_S1_EV_MinEta.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S1_EV_MinEta.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S1_EV_MinEta.TabIndex = 19
        Me.ntxt_S1_EV_MinEta.Text = "1.00"
        Me.ntxt_S1_EV_MinEta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S1_EV_MinEta, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S1_EV_MinEta.VarName = "Strength 1 EV (Min) Load Modifier"
        '
        'ntxt_S1_EV_MinGamma
        '
        Me.ntxt_S1_EV_MinGamma.CheckRange = True
        Me.ntxt_S1_EV_MinGamma.DataErrExists = False
        Me.ntxt_S1_EV_MinGamma.Location = New System.Drawing.Point(77, 214)
        Me.ntxt_S1_EV_MinGamma.MaxValue = 10.0!
        Me.ntxt_S1_EV_MinGamma.MinValue = 0.0!
        Me.ntxt_S1_EV_MinGamma.Name = "ntxt_S1_EV_MinGamma"
        Me.ntxt_S1_EV_MinGamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S1_EV_MinGamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S1_EV_MinGamma.TabIndex = 8
        Me.ntxt_S1_EV_MinGamma.Text = "0.90"
        Me.ntxt_S1_EV_MinGamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S1_EV_MinGamma, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S1_EV_MinGamma.VarName = "Strength 1 EV (Min) Load Factor"
        '
        'ntxt_S1_EV_MaxEta
        '
        Me.ntxt_S1_EV_MaxEta.CheckRange = True
        Me.ntxt_S1_EV_MaxEta.DataErrExists = False
        Me.ntxt_S1_EV_MaxEta.Location = New System.Drawing.Point(152, 188)
        Me.ntxt_S1_EV_MaxEta.MaxValue = 10.0!
        Me.ntxt_S1_EV_MaxEta.MinValue = 0.0!
        Me.ntxt_S1_EV_MaxEta.Name = "ntxt_S1_EV_MaxEta"
        Me.ntxt_S1_EV_MaxEta.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S1_EV_MaxEta.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S1_EV_MaxEta.TabIndex = 18
        Me.ntxt_S1_EV_MaxEta.Text = "1.05"
        Me.ntxt_S1_EV_MaxEta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S1_EV_MaxEta, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S1_EV_MaxEta.VarName = "Strength 1 EV (Max) Load Modifier"
        '
        'ntxt_S1_EH_MinEta
        '
        Me.ntxt_S1_EH_MinEta.CheckRange = True
        Me.ntxt_S1_EH_MinEta.DataErrExists = False
        Me.ntxt_S1_EH_MinEta.Location = New System.Drawing.Point(152, 162)
        Me.ntxt_S1_EH_MinEta.MaxValue = 10.0!
        Me.ntxt_S1_EH_MinEta.MinValue = 0.0!
        Me.ntxt_S1_EH_MinEta.Name = "ntxt_S1_EH_MinEta"
        Me.ntxt_S1_EH_MinEta.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S1_EH_MinEta.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S1_EH_MinEta.TabIndex = 17
        Me.ntxt_S1_EH_MinEta.Text = "1.00"
        Me.ntxt_S1_EH_MinEta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S1_EH_MinEta, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S1_EH_MinEta.VarName = "Strength 1 EH (Min) Load Modifier"
        '
        'ntxt_S1_LLIM_Gamma
        '
        Me.ntxt_S1_LLIM_Gamma.CheckRange = True
        Me.ntxt_S1_LLIM_Gamma.DataErrExists = False
        Me.ntxt_S1_LLIM_Gamma.Location = New System.Drawing.Point(77, 240)
        Me.ntxt_S1_LLIM_Gamma.MaxValue = 10.0!
        Me.ntxt_S1_LLIM_Gamma.MinValue = 0.0!
        Me.ntxt_S1_LLIM_Gamma.Name = "ntxt_S1_LLIM_Gamma"
        Me.ntxt_S1_LLIM_Gamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S1_LLIM_Gamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S1_LLIM_Gamma.TabIndex = 9
        Me.ntxt_S1_LLIM_Gamma.Text = "1.75"
        Me.ntxt_S1_LLIM_Gamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S1_LLIM_Gamma, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S1_LLIM_Gamma.VarName = "Strength 1 LL + IM Load Factor"
        '
        'ntxt_S1_EH_MaxEta
        '
        Me.ntxt_S1_EH_MaxEta.CheckRange = True
        Me.ntxt_S1_EH_MaxEta.DataErrExists = False
        Me.ntxt_S1_EH_MaxEta.Location = New System.Drawing.Point(152, 136)
        Me.ntxt_S1_EH_MaxEta.MaxValue = 10.0!
        Me.ntxt_S1_EH_MaxEta.MinValue = 0.0!
        Me.ntxt_S1_EH_MaxEta.Name = "ntxt_S1_EH_MaxEta"
        Me.ntxt_S1_EH_MaxEta.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S1_EH_MaxEta.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S1_EH_MaxEta.TabIndex = 16
        Me.ntxt_S1_EH_MaxEta.Text = "1.05"
        Me.ntxt_S1_EH_MaxEta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S1_EH_MaxEta, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S1_EH_MaxEta.VarName = "Strength 1 EH (Max) Load Modifier"
        '
        'ntxt_S1_DW_MinEta
        '
        Me.ntxt_S1_DW_MinEta.CheckRange = True
        Me.ntxt_S1_DW_MinEta.DataErrExists = False
        Me.ntxt_S1_DW_MinEta.Location = New System.Drawing.Point(152, 110)
        Me.ntxt_S1_DW_MinEta.MaxValue = 10.0!
        Me.ntxt_S1_DW_MinEta.MinValue = 0.0!
        Me.ntxt_S1_DW_MinEta.Name = "ntxt_S1_DW_MinEta"
        Me.ntxt_S1_DW_MinEta.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S1_DW_MinEta.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S1_DW_MinEta.TabIndex = 15
        Me.ntxt_S1_DW_MinEta.Text = "1.00"
        Me.ntxt_S1_DW_MinEta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S1_DW_MinEta, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S1_DW_MinEta.VarName = "Strength 1 DW (Min) Load Modifier"
        '
        'ntxt_S1_LS_Gamma
        '
        Me.ntxt_S1_LS_Gamma.CheckRange = True
        Me.ntxt_S1_LS_Gamma.DataErrExists = False
        Me.ntxt_S1_LS_Gamma.Location = New System.Drawing.Point(77, 266)
        Me.ntxt_S1_LS_Gamma.MaxValue = 10.0!
        Me.ntxt_S1_LS_Gamma.MinValue = 0.0!
        Me.ntxt_S1_LS_Gamma.Name = "ntxt_S1_LS_Gamma"
        Me.ntxt_S1_LS_Gamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S1_LS_Gamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S1_LS_Gamma.TabIndex = 10
        Me.ntxt_S1_LS_Gamma.Text = "1.75"
        Me.ntxt_S1_LS_Gamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S1_LS_Gamma, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S1_LS_Gamma.VarName = "Strength 1 LS Load Factor"
        '
        'ntxt_S1_DW_MaxEta
        '
        Me.ntxt_S1_DW_MaxEta.CheckRange = True
        Me.ntxt_S1_DW_MaxEta.DataErrExists = False
        Me.ntxt_S1_DW_MaxEta.Location = New System.Drawing.Point(152, 84)
        Me.ntxt_S1_DW_MaxEta.MaxValue = 10.0!
        Me.ntxt_S1_DW_MaxEta.MinValue = 0.0!
        Me.ntxt_S1_DW_MaxEta.Name = "ntxt_S1_DW_MaxEta"
        Me.ntxt_S1_DW_MaxEta.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S1_DW_MaxEta.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S1_DW_MaxEta.TabIndex = 14
        Me.ntxt_S1_DW_MaxEta.Text = "1.00"
        Me.ntxt_S1_DW_MaxEta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S1_DW_MaxEta, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S1_DW_MaxEta.VarName = "Strength 1 DW (Max) Load Modifier"
        '
        'ntxt_S1_WA_Gamma
        '
        Me.ntxt_S1_WA_Gamma.CheckRange = True
        Me.ntxt_S1_WA_Gamma.DataErrExists = False
        Me.ntxt_S1_WA_Gamma.Location = New System.Drawing.Point(77, 292)
        Me.ntxt_S1_WA_Gamma.MaxValue = 10.0!
        Me.ntxt_S1_WA_Gamma.MinValue = 0.0!
        Me.ntxt_S1_WA_Gamma.Name = "ntxt_S1_WA_Gamma"
        Me.ntxt_S1_WA_Gamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S1_WA_Gamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S1_WA_Gamma.TabIndex = 11
        Me.ntxt_S1_WA_Gamma.Text = "1.00"
        Me.ntxt_S1_WA_Gamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S1_WA_Gamma, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S1_WA_Gamma.VarName = "Strength 1 WA Load Factor"
        '
        'ntxt_S1_DC_MinEta
        '
        Me.ntxt_S1_DC_MinEta.CheckRange = True
        Me.ntxt_S1_DC_MinEta.DataErrExists = False
        Me.ntxt_S1_DC_MinEta.Location = New System.Drawing.Point(152, 58)
        Me.ntxt_S1_DC_MinEta.MaxValue = 10.0!
        Me.ntxt_S1_DC_MinEta.MinValue = 0.0!
        Me.ntxt_S1_DC_MinEta.Name = "ntxt_S1_DC_MinEta"
        Me.ntxt_S1_DC_MinEta.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S1_DC_MinEta.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S1_DC_MinEta.TabIndex = 13
        Me.ntxt_S1_DC_MinEta.Text = "1.00"
        Me.ntxt_S1_DC_MinEta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S1_DC_MinEta, "0 (Min.) / 10 (Max.)")
        Me.ntxt_S1_DC_MinEta.VarName = "Strength 1 DC (Min) Load Modifier"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ntxt_S2_DC_MinEta)
        Me.GroupBox2.Controls.Add(Me.ntxt_S2_DW_MaxEta)
        Me.GroupBox2.Controls.Add(Me.ntxt_S2_DW_MinEta)
        Me.GroupBox2.Controls.Add(Me.ntxt_S2_WA_Eta)
        Me.GroupBox2.Controls.Add(Me.ntxt_S2_LS_Eta)
        Me.GroupBox2.Controls.Add(Me.ntxt_S2_LLIM_Eta)
        Me.GroupBox2.Controls.Add(Me.ntxt_S2_EV_MinEta)
        Me.GroupBox2.Controls.Add(Me.ntxt_S2_EV_MaxEta)
        Me.GroupBox2.Controls.Add(Me.ntxt_S2_EH_MaxEta)
        Me.GroupBox2.Controls.Add(Me.ntxt_S2_EH_MinEta)
        Me.GroupBox2.Controls.Add(Me.ntxt_S2_DC_MaxEta)
        Me.GroupBox2.Controls.Add(Me.ntxt_S2_WA_Gamma)
        Me.GroupBox2.Controls.Add(Me.ntxt_S2_LS_Gamma)
        Me.GroupBox2.Controls.Add(Me.ntxt_S2_LLIM_Gamma)
        Me.GroupBox2.Controls.Add(Me.ntxt_S2_EV_MinGamma)
        Me.GroupBox2.Controls.Add(Me.ntxt_S2_DW_MaxGamma)
        Me.GroupBox2.Controls.Add(Me.ntxt_S2_DW_MinGamma)
        Me.GroupBox2.Controls.Add(Me.ntxt_S2_EH_MaxGamma)
        Me.GroupBox2.Controls.Add(Me.ntxt_S2_EV_MaxGamma)
        Me.GroupBox2.Controls.Add(Me.ntxt_S2_EH_MinGamma)
        Me.GroupBox2.Controls.Add(Me.ntxt_S2_DC_MinGamma)
        Me.GroupBox2.Controls.Add(Me.ntxt_S2_DC_MaxGamma)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label57)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Location = New System.Drawing.Point(246, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(232, 326)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Strength II"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(10, 217)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(50, 13)
        Me.Label27.TabIndex = 107
        Me.Label27.Text = "EV (Min.)"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(10, 165)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(51, 13)
        Me.Label26.TabIndex = 106
        Me.Label26.Text = "EH (Min.)"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(10, 113)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(55, 13)
        Me.Label25.TabIndex = 105
        Me.Label25.Text = "DW (Min.)"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(10, 61)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(51, 13)
        Me.Label23.TabIndex = 104
        Me.Label23.Text = "DC (Min.)"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(77, 16)
        Me.Label24.Margin = New System.Windows.Forms.Padding(3)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(64, 13)
        Me.Label24.TabIndex = 101
        Me.Label24.Text = "Load Factor"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(149, 16)
        Me.Label57.Margin = New System.Windows.Forms.Padding(3)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(71, 13)
        Me.Label57.TabIndex = 99
        Me.Label57.Text = "Load Modifier"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(10, 35)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(54, 13)
        Me.Label18.TabIndex = 87
        Me.Label18.Text = "DC (Max.)"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(10, 87)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(58, 13)
        Me.Label17.TabIndex = 88
        Me.Label17.Text = "DW (Max.)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(10, 139)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(54, 13)
        Me.Label16.TabIndex = 89
        Me.Label16.Text = "EH (Max.)"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(10, 191)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 13)
        Me.Label15.TabIndex = 90
        Me.Label15.Text = "EV (Max.)"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(10, 243)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(37, 13)
        Me.Label14.TabIndex = 91
        Me.Label14.Text = "LL+IM"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(10, 269)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(20, 13)
        Me.Label13.TabIndex = 92
        Me.Label13.Text = "LS"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(10, 295)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(25, 13)
        Me.Label12.TabIndex = 93
        Me.Label12.Text = "WA"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.ntxt_ExposureFactorFloor)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.ntxt_SRV1_WA_Gamma)
        Me.GroupBox1.Controls.Add(Me.ntxt_ExposureFactorWalls)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.ntxt_SRV1_LS_Gamma)
        Me.GroupBox1.Controls.Add(Me.ntxt_ExposureFactorSlab)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.ntxt_SRV1_LLIM_Gamma)
        Me.GroupBox1.Controls.Add(Me.ntxt_SRV1_EV_Gamma)
        Me.GroupBox1.Controls.Add(Me.ntxt_SRV1_EH_Gamma)
        Me.GroupBox1.Controls.Add(Me.ntxt_SRV1_DW_Gamma)
        Me.GroupBox1.Controls.Add(Me.ntxt_SRV1_DC_Gamma)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label47)
        Me.GroupBox1.Controls.Add(Me.Label51)
        Me.GroupBox1.Controls.Add(Me.Label48)
        Me.GroupBox1.Controls.Add(Me.Label52)
        Me.GroupBox1.Controls.Add(Me.Label49)
        Me.GroupBox1.Controls.Add(Me.Label53)
        Me.GroupBox1.Controls.Add(Me.Label50)
        Me.GroupBox1.Location = New System.Drawing.Point(484, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(149, 326)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Service I"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(59, 224)
        Me.Label19.Margin = New System.Windows.Forms.Padding(3)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(84, 13)
        Me.Label19.TabIndex = 117
        Me.Label19.Text = "Exposure Factor"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(10, 295)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(30, 13)
        Me.Label31.TabIndex = 73
        Me.Label31.Text = "Floor"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(10, 269)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(33, 13)
        Me.Label29.TabIndex = 71
        Me.Label29.Text = "Walls"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(10, 243)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(28, 13)
        Me.Label20.TabIndex = 69
        Me.Label20.Text = "Slab"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(68, 16)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 103
        Me.Label2.Text = "Load Factor"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(10, 35)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(22, 13)
        Me.Label47.TabIndex = 69
        Me.Label47.Text = "DC"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(10, 191)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(25, 13)
        Me.Label51.TabIndex = 77
        Me.Label51.Text = "WA"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(10, 61)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(26, 13)
        Me.Label48.TabIndex = 71
        Me.Label48.Text = "DW"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(10, 165)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(20, 13)
        Me.Label52.TabIndex = 79
        Me.Label52.Text = "LS"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(10, 87)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(22, 13)
        Me.Label49.TabIndex = 73
        Me.Label49.Text = "EH"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(10, 139)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(37, 13)
        Me.Label53.TabIndex = 81
        Me.Label53.Text = "LL+IM"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(10, 113)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(21, 13)
        Me.Label50.TabIndex = 75
        Me.Label50.Text = "EV"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_DC_MinEta)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_WA_Gamma)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_DW_MaxEta)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_LS_Gamma)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_DW_MinEta)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_EH_MaxEta)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_LLIM_Gamma)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_EH_MinEta)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_EV_MaxEta)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_EV_MinGamma)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_EV_MinEta)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_LLIM_Eta)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_EV_MaxGamma)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_LS_Eta)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_WA_Eta)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_EH_MinGamma)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_DC_MaxEta)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_EH_MaxGamma)
        Me.GroupBox3.Controls.Add(Me.Label54)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_DW_MinGamma)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_DW_MaxGamma)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_DC_MinGamma)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_DC_MaxGamma)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(232, 326)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Strength I"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(10, 217)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(50, 13)
        Me.Label21.TabIndex = 101
        Me.Label21.Text = "EV (Min.)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(10, 165)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(51, 13)
        Me.Label11.TabIndex = 100
        Me.Label11.Text = "EH (Min.)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(10, 113)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 13)
        Me.Label10.TabIndex = 99
        Me.Label10.Text = "DW (Min.)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 98
        Me.Label1.Text = "DC (Min.)"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(77, 16)
        Me.Label22.Margin = New System.Windows.Forms.Padding(3)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(64, 13)
        Me.Label22.TabIndex = 97
        Me.Label22.Text = "Load Factor"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(149, 16)
        Me.Label54.Margin = New System.Windows.Forms.Padding(3)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(71, 13)
        Me.Label54.TabIndex = 8
        Me.Label54.Text = "Load Modifier"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(10, 295)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(25, 13)
        Me.Label9.TabIndex = 84
        Me.Label9.Text = "WA"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "DC (Max.)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(10, 269)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(20, 13)
        Me.Label8.TabIndex = 83
        Me.Label8.Text = "LS"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(10, 243)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 82
        Me.Label7.Text = "LL+IM"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(10, 191)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 13)
        Me.Label6.TabIndex = 81
        Me.Label6.Text = "EV (Max.)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 139)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 80
        Me.Label5.Text = "EH (Max.)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 87)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 79
        Me.Label4.Text = "DW (Max.)"
        '
        'frm_16_LoadFactor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(641, 375)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btn_RestoreDefaults)
        Me.Controls.Add(Me.btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_16_LoadFactor"
        Me.Text = "Load Factors, Load Modifiers and Exposure Factors"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
