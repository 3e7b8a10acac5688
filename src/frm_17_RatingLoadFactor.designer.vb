<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_17_RatingLoadFactor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_17_RatingLoadFactor))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ntxt_S2_LLIM_Permit_Gamma = New IxtaVan.NumericTextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ntxt_S2_EV_MinGamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S2_DW_MaxGamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S2_DW_MinGamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S2_EH_MaxGamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S2_EV_MaxGamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S2_EH_MinGamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S2_DC_MinGamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S2_DC_MaxGamma = New IxtaVan.NumericTextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ntxt_S1_LLIM_Legal_Gamma = New IxtaVan.NumericTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ntxt_S1_LLIM_Dsn_Opr_Gamma = New IxtaVan.NumericTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ntxt_S1_LLIM_Dsn_Inv_Gamma = New IxtaVan.NumericTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ntxt_S1_EV_MinGamma = New IxtaVan.NumericTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ntxt_S1_EV_MaxGamma = New IxtaVan.NumericTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ntxt_S1_EH_MinGamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S1_EH_MaxGamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S1_DW_MinGamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S1_DW_MaxGamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S1_DC_MinGamma = New IxtaVan.NumericTextBox()
        Me.ntxt_S1_DC_MaxGamma = New IxtaVan.NumericTextBox()
        Me.btn_RestoreDefaults = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ntxt_LFR_Gamma = New IxtaVan.NumericTextBox()
        Me.ntxt_LFR_Beta_MinEH = New IxtaVan.NumericTextBox()
        Me.ntxt_LFR_Beta_MaxEH = New IxtaVan.NumericTextBox()
        Me.ntxt_LFR_Beta_EV = New IxtaVan.NumericTextBox()
        Me.ntxt_LFR_Beta_LLIM_Inv = New IxtaVan.NumericTextBox()
        Me.ntxt_LFR_Beta_DC = New IxtaVan.NumericTextBox()
        Me.ntxt_LFR_Beta_LLIM_Opr = New IxtaVan.NumericTextBox()
        Me.ntxt_SystemFactor = New IxtaVan.NumericTextBox()
        Me.ntxt_ConditionFactor = New IxtaVan.NumericTextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "DC (Max.)"
        '
        'btn_Close
        '
        Me.btn_Close.Location = New System.Drawing.Point(324, 349)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(75, 23)
        Me.btn_Close.TabIndex = 3
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 79
        Me.Label4.Text = "DW (Max.)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 123)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 80
        Me.Label5.Text = "EH (Max.)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 175)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 13)
        Me.Label6.TabIndex = 81
        Me.Label6.Text = "EV (Max.)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 227)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(113, 13)
        Me.Label7.TabIndex = 82
        Me.Label7.Text = "LL+IM / LS (Dsn. Inv.)"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(6, 175)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 13)
        Me.Label15.TabIndex = 90
        Me.Label15.Text = "EV (Max.)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(6, 123)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(54, 13)
        Me.Label16.TabIndex = 89
        Me.Label16.Text = "EH (Max.)"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(6, 71)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(58, 13)
        Me.Label17.TabIndex = 88
        Me.Label17.Text = "DW (Max.)"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(6, 19)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(54, 13)
        Me.Label18.TabIndex = 87
        Me.Label18.Text = "DC (Max.)"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ntxt_S2_LLIM_Permit_Gamma)
        Me.GroupBox2.Controls.Add(Me.Label19)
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
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Location = New System.Drawing.Point(218, 19)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(196, 254)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Strength II Load Factors"
        '
        'ntxt_S2_LLIM_Permit_Gamma
        '
        Me.ntxt_S2_LLIM_Permit_Gamma.CheckRange = True
        Me.ntxt_S2_LLIM_Permit_Gamma.DataErrExists = False
        Me.ntxt_S2_LLIM_Permit_Gamma.Location = New System.Drawing.Point(115, 224)
        Me.ntxt_S2_LLIM_Permit_Gamma.MaxValue = 10.0!
        Me.ntxt_S2_LLIM_Permit_Gamma.MinValue = 0.1!
        Me.ntxt_S2_LLIM_Permit_Gamma.Name = "ntxt_S2_LLIM_Permit_Gamma"
        Me.ntxt_S2_LLIM_Permit_Gamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S2_LLIM_Permit_Gamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S2_LLIM_Permit_Gamma.TabIndex = 9
        Me.ntxt_S2_LLIM_Permit_Gamma.Text = "1.40"
        Me.ntxt_S2_LLIM_Permit_Gamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S2_LLIM_Permit_Gamma, "0.1 (Min.) / 10 (Max.)")
        Me.ntxt_S2_LLIM_Permit_Gamma.VarName = "Strength 1 LL + IM Load Factor"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(6, 227)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(99, 13)
        Me.Label19.TabIndex = 107
        Me.Label19.Text = "LL+IM / LS (Permit)"
        '
        'ntxt_S2_EV_MinGamma
        '
        Me.ntxt_S2_EV_MinGamma.CheckRange = True
        Me.ntxt_S2_EV_MinGamma.DataErrExists = False
        Me.ntxt_S2_EV_MinGamma.Location = New System.Drawing.Point(115, 198)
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
        'ntxt_S2_DW_MaxGamma
        '
        Me.ntxt_S2_DW_MaxGamma.CheckRange = True
        Me.ntxt_S2_DW_MaxGamma.DataErrExists = False
        Me.ntxt_S2_DW_MaxGamma.Location = New System.Drawing.Point(115, 68)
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
        'ntxt_S2_DW_MinGamma
        '
        Me.ntxt_S2_DW_MinGamma.CheckRange = True
        Me.ntxt_S2_DW_MinGamma.DataErrExists = False
        Me.ntxt_S2_DW_MinGamma.Location = New System.Drawing.Point(115, 94)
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
        'ntxt_S2_EH_MaxGamma
        '
        Me.ntxt_S2_EH_MaxGamma.CheckRange = True
        Me.ntxt_S2_EH_MaxGamma.DataErrExists = False
        Me.ntxt_S2_EH_MaxGamma.Location = New System.Drawing.Point(115, 120)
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
        'ntxt_S2_EV_MaxGamma
        '
        Me.ntxt_S2_EV_MaxGamma.CheckRange = True
        Me.ntxt_S2_EV_MaxGamma.DataErrExists = False
        Me.ntxt_S2_EV_MaxGamma.Location = New System.Drawing.Point(115, 172)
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
        'ntxt_S2_EH_MinGamma
        '
        Me.ntxt_S2_EH_MinGamma.CheckRange = True
        Me.ntxt_S2_EH_MinGamma.DataErrExists = False
        Me.ntxt_S2_EH_MinGamma.Location = New System.Drawing.Point(115, 146)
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
        'ntxt_S2_DC_MinGamma
        '
        Me.ntxt_S2_DC_MinGamma.CheckRange = True
        Me.ntxt_S2_DC_MinGamma.DataErrExists = False
        Me.ntxt_S2_DC_MinGamma.Location = New System.Drawing.Point(115, 42)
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
        'ntxt_S2_DC_MaxGamma
        '
        Me.ntxt_S2_DC_MaxGamma.CheckRange = True
        Me.ntxt_S2_DC_MaxGamma.DataErrExists = False
        Me.ntxt_S2_DC_MaxGamma.Location = New System.Drawing.Point(115, 16)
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
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(6, 201)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(50, 13)
        Me.Label27.TabIndex = 107
        Me.Label27.Text = "EV (Min.)"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(6, 149)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(51, 13)
        Me.Label26.TabIndex = 106
        Me.Label26.Text = "EH (Min.)"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(6, 97)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(55, 13)
        Me.Label25.TabIndex = 105
        Me.Label25.Text = "DW (Min.)"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(6, 45)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(51, 13)
        Me.Label23.TabIndex = 104
        Me.Label23.Text = "DC (Min.)"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_LLIM_Legal_Gamma)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_LLIM_Dsn_Opr_Gamma)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_LLIM_Dsn_Inv_Gamma)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_EV_MinGamma)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_EV_MaxGamma)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_EH_MinGamma)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_EH_MaxGamma)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_DW_MinGamma)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_DW_MaxGamma)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_DC_MinGamma)
        Me.GroupBox3.Controls.Add(Me.ntxt_S1_DC_MaxGamma)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(206, 306)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Strength I Load Factors"
        '
        'ntxt_S1_LLIM_Legal_Gamma
        '
        Me.ntxt_S1_LLIM_Legal_Gamma.CheckRange = True
        Me.ntxt_S1_LLIM_Legal_Gamma.DataErrExists = False
        Me.ntxt_S1_LLIM_Legal_Gamma.Location = New System.Drawing.Point(125, 276)
        Me.ntxt_S1_LLIM_Legal_Gamma.MaxValue = 10.0!
        Me.ntxt_S1_LLIM_Legal_Gamma.MinValue = 0.1!
        Me.ntxt_S1_LLIM_Legal_Gamma.Name = "ntxt_S1_LLIM_Legal_Gamma"
        Me.ntxt_S1_LLIM_Legal_Gamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S1_LLIM_Legal_Gamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S1_LLIM_Legal_Gamma.TabIndex = 11
        Me.ntxt_S1_LLIM_Legal_Gamma.Text = "2.00"
        Me.ntxt_S1_LLIM_Legal_Gamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S1_LLIM_Legal_Gamma, "0.1 (Min.) / 10 (Max.)")
        Me.ntxt_S1_LLIM_Legal_Gamma.VarName = "Strength 1 LL + IM Load Factor"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 279)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 13)
        Me.Label9.TabIndex = 105
        Me.Label9.Text = "LL+IM / LS (Legal)"
        '
        'ntxt_S1_LLIM_Dsn_Opr_Gamma
        '
        Me.ntxt_S1_LLIM_Dsn_Opr_Gamma.CheckRange = True
        Me.ntxt_S1_LLIM_Dsn_Opr_Gamma.DataErrExists = False
        Me.ntxt_S1_LLIM_Dsn_Opr_Gamma.Location = New System.Drawing.Point(125, 250)
        Me.ntxt_S1_LLIM_Dsn_Opr_Gamma.MaxValue = 10.0!
        Me.ntxt_S1_LLIM_Dsn_Opr_Gamma.MinValue = 0.1!
        Me.ntxt_S1_LLIM_Dsn_Opr_Gamma.Name = "ntxt_S1_LLIM_Dsn_Opr_Gamma"
        Me.ntxt_S1_LLIM_Dsn_Opr_Gamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S1_LLIM_Dsn_Opr_Gamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S1_LLIM_Dsn_Opr_Gamma.TabIndex = 10
        Me.ntxt_S1_LLIM_Dsn_Opr_Gamma.Text = "1.35"
        Me.ntxt_S1_LLIM_Dsn_Opr_Gamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S1_LLIM_Dsn_Opr_Gamma, "0.1 (Min.) / 10 (Max.)")
        Me.ntxt_S1_LLIM_Dsn_Opr_Gamma.VarName = "Strength 1 LL + IM Load Factor"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 253)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 13)
        Me.Label2.TabIndex = 103
        Me.Label2.Text = "LL+IM / LS (Dsn. Opr.)"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(6, 201)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(50, 13)
        Me.Label21.TabIndex = 101
        Me.Label21.Text = "EV (Min.)"
        '
        'ntxt_S1_LLIM_Dsn_Inv_Gamma
        '
        Me.ntxt_S1_LLIM_Dsn_Inv_Gamma.CheckRange = True
        Me.ntxt_S1_LLIM_Dsn_Inv_Gamma.DataErrExists = False
        Me.ntxt_S1_LLIM_Dsn_Inv_Gamma.Location = New System.Drawing.Point(125, 224)
        Me.ntxt_S1_LLIM_Dsn_Inv_Gamma.MaxValue = 10.0!
        Me.ntxt_S1_LLIM_Dsn_Inv_Gamma.MinValue = 0.1!
        Me.ntxt_S1_LLIM_Dsn_Inv_Gamma.Name = "ntxt_S1_LLIM_Dsn_Inv_Gamma"
        Me.ntxt_S1_LLIM_Dsn_Inv_Gamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_S1_LLIM_Dsn_Inv_Gamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_S1_LLIM_Dsn_Inv_Gamma.TabIndex = 9
        Me.ntxt_S1_LLIM_Dsn_Inv_Gamma.Text = "1.75"
        Me.ntxt_S1_LLIM_Dsn_Inv_Gamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_S1_LLIM_Dsn_Inv_Gamma, "0.1 (Min.) / 10 (Max.)")
        Me.ntxt_S1_LLIM_Dsn_Inv_Gamma.VarName = "Strength 1 LL + IM Load Factor"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 149)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(51, 13)
        Me.Label11.TabIndex = 100
        Me.Label11.Text = "EH (Min.)"
        '
        'ntxt_S1_EV_MinGamma
        '
        Me.ntxt_S1_EV_MinGamma.CheckRange = True
        Me.ntxt_S1_EV_MinGamma.DataErrExists = False
        Me.ntxt_S1_EV_MinGamma.Location = New System.Drawing.Point(125, 198)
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
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 97)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 13)
        Me.Label10.TabIndex = 99
        Me.Label10.Text = "DW (Min.)"
        '
        'ntxt_S1_EV_MaxGamma
        '
        Me.ntxt_S1_EV_MaxGamma.CheckRange = True
        Me.ntxt_S1_EV_MaxGamma.DataErrExists = False
        Me.ntxt_S1_EV_MaxGamma.Location = New System.Drawing.Point(125, 172)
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 98
        Me.Label1.Text = "DC (Min.)"
        '
        'ntxt_S1_EH_MinGamma
        '
        Me.ntxt_S1_EH_MinGamma.CheckRange = True
        Me.ntxt_S1_EH_MinGamma.DataErrExists = False
        Me.ntxt_S1_EH_MinGamma.Location = New System.Drawing.Point(125, 146)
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
        'ntxt_S1_EH_MaxGamma
        '
        Me.ntxt_S1_EH_MaxGamma.CheckRange = True
        Me.ntxt_S1_EH_MaxGamma.DataErrExists = False
        Me.ntxt_S1_EH_MaxGamma.Location = New System.Drawing.Point(125, 120)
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
        'ntxt_S1_DW_MinGamma
        '
        Me.ntxt_S1_DW_MinGamma.CheckRange = True
        Me.ntxt_S1_DW_MinGamma.DataErrExists = False
        Me.ntxt_S1_DW_MinGamma.Location = New System.Drawing.Point(125, 94)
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
        'ntxt_S1_DW_MaxGamma
        '
        Me.ntxt_S1_DW_MaxGamma.CheckRange = True
        Me.ntxt_S1_DW_MaxGamma.DataErrExists = False
        Me.ntxt_S1_DW_MaxGamma.Location = New System.Drawing.Point(125, 68)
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
        'ntxt_S1_DC_MinGamma
        '
        Me.ntxt_S1_DC_MinGamma.CheckRange = True
        Me.ntxt_S1_DC_MinGamma.DataErrExists = False
        Me.ntxt_S1_DC_MinGamma.Location = New System.Drawing.Point(125, 42)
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
        'ntxt_S1_DC_MaxGamma
        '
        Me.ntxt_S1_DC_MaxGamma.CheckRange = True
        Me.ntxt_S1_DC_MaxGamma.DataErrExists = False
        Me.ntxt_S1_DC_MaxGamma.Location = New System.Drawing.Point(125, 16)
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
        'btn_RestoreDefaults
        '
        Me.btn_RestoreDefaults.Location = New System.Drawing.Point(405, 349)
        Me.btn_RestoreDefaults.Name = "btn_RestoreDefaults"
        Me.btn_RestoreDefaults.Size = New System.Drawing.Size(128, 23)
        Me.btn_RestoreDefaults.TabIndex = 4
        Me.btn_RestoreDefaults.Text = "Restore Defaults"
        Me.btn_RestoreDefaults.UseVisualStyleBackColor = True
        '
        'ntxt_LFR_Gamma
        '
        Me.ntxt_LFR_Gamma.CheckRange = True
        Me.ntxt_LFR_Gamma.DataErrExists = False
        Me.ntxt_LFR_Gamma.Location = New System.Drawing.Point(115, 16)
        Me.ntxt_LFR_Gamma.MaxValue = 10.0!
        Me.ntxt_LFR_Gamma.MinValue = 0.1!
        Me.ntxt_LFR_Gamma.Name = "ntxt_LFR_Gamma"
        Me.ntxt_LFR_Gamma.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_LFR_Gamma.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_LFR_Gamma.TabIndex = 1
        Me.ntxt_LFR_Gamma.Text = "1.30"
        Me.ntxt_LFR_Gamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_LFR_Gamma, "0.1 (Min.) / 10 (Max.)")
        Me.ntxt_LFR_Gamma.VarName = "LFR Gamma Factor"
        '
        'ntxt_LFR_Beta_MinEH
        '
        Me.ntxt_LFR_Beta_MinEH.CheckRange = True
        Me.ntxt_LFR_Beta_MinEH.DataErrExists = False
        Me.ntxt_LFR_Beta_MinEH.Location = New System.Drawing.Point(115, 146)
        Me.ntxt_LFR_Beta_MinEH.MaxValue = 10.0!
        Me.ntxt_LFR_Beta_MinEH.MinValue = 0.0!
        Me.ntxt_LFR_Beta_MinEH.Name = "ntxt_LFR_Beta_MinEH"
        Me.ntxt_LFR_Beta_MinEH.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_LFR_Beta_MinEH.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_LFR_Beta_MinEH.TabIndex = 6
        Me.ntxt_LFR_Beta_MinEH.Text = "0.50"
        Me.ntxt_LFR_Beta_MinEH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_LFR_Beta_MinEH, "0 (Min.) / 10 (Max.)")
        Me.ntxt_LFR_Beta_MinEH.VarName = "LFR EH (Min.) Beta Factor"
        '
        'ntxt_LFR_Beta_MaxEH
        '
        Me.ntxt_LFR_Beta_MaxEH.CheckRange = True
        Me.ntxt_LFR_Beta_MaxEH.DataErrExists = False
        Me.ntxt_LFR_Beta_MaxEH.Location = New System.Drawing.Point(115, 120)
        Me.ntxt_LFR_Beta_MaxEH.MaxValue = 10.0!
        Me.ntxt_LFR_Beta_MaxEH.MinValue = 0.0!
        Me.ntxt_LFR_Beta_MaxEH.Name = "ntxt_LFR_Beta_MaxEH"
        Me.ntxt_LFR_Beta_MaxEH.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_LFR_Beta_MaxEH.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_LFR_Beta_MaxEH.TabIndex = 5
        Me.ntxt_LFR_Beta_MaxEH.Text = "1.00"
        Me.ntxt_LFR_Beta_MaxEH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_LFR_Beta_MaxEH, "0 (Min.) / 10 (Max.)")
        Me.ntxt_LFR_Beta_MaxEH.VarName = "LFR EH (Max.) Beta Factor"
        '
        'ntxt_LFR_Beta_EV
        '
        Me.ntxt_LFR_Beta_EV.CheckRange = True
        Me.ntxt_LFR_Beta_EV.DataErrExists = False
        Me.ntxt_LFR_Beta_EV.Location = New System.Drawing.Point(115, 94)
        Me.ntxt_LFR_Beta_EV.MaxValue = 10.0!
        Me.ntxt_LFR_Beta_EV.MinValue = 0.0!
        Me.ntxt_LFR_Beta_EV.Name = "ntxt_LFR_Beta_EV"
        Me.ntxt_LFR_Beta_EV.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_LFR_Beta_EV.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_LFR_Beta_EV.TabIndex = 4
        Me.ntxt_LFR_Beta_EV.Text = "1.00"
        Me.ntxt_LFR_Beta_EV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_LFR_Beta_EV, "0 (Min.) / 10 (Max.)")
        Me.ntxt_LFR_Beta_EV.VarName = "LFR EV Beta Factor"
        '
        'ntxt_LFR_Beta_LLIM_Inv
        '
        Me.ntxt_LFR_Beta_LLIM_Inv.CheckRange = True
        Me.ntxt_LFR_Beta_LLIM_Inv.DataErrExists = False
        Me.ntxt_LFR_Beta_LLIM_Inv.Location = New System.Drawing.Point(115, 42)
        Me.ntxt_LFR_Beta_LLIM_Inv.MaxValue = 10.0!
        Me.ntxt_LFR_Beta_LLIM_Inv.MinValue = 0.1!
        Me.ntxt_LFR_Beta_LLIM_Inv.Name = "ntxt_LFR_Beta_LLIM_Inv"
        Me.ntxt_LFR_Beta_LLIM_Inv.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_LFR_Beta_LLIM_Inv.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_LFR_Beta_LLIM_Inv.TabIndex = 2
        Me.ntxt_LFR_Beta_LLIM_Inv.Text = "1.67"
        Me.ntxt_LFR_Beta_LLIM_Inv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_LFR_Beta_LLIM_Inv, "0.1 (Min.) / 10 (Max.)")
        Me.ntxt_LFR_Beta_LLIM_Inv.VarName = "LFR LL + IM Beta Factor"
        '
        'ntxt_LFR_Beta_DC
        '
        Me.ntxt_LFR_Beta_DC.CheckRange = True
        Me.ntxt_LFR_Beta_DC.DataErrExists = False
        Me.ntxt_LFR_Beta_DC.Location = New System.Drawing.Point(115, 16)
        Me.ntxt_LFR_Beta_DC.MaxValue = 10.0!
        Me.ntxt_LFR_Beta_DC.MinValue = 0.0!
        Me.ntxt_LFR_Beta_DC.Name = "ntxt_LFR_Beta_DC"
        Me.ntxt_LFR_Beta_DC.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_LFR_Beta_DC.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_LFR_Beta_DC.TabIndex = 1
        Me.ntxt_LFR_Beta_DC.Text = "1.00"
        Me.ntxt_LFR_Beta_DC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_LFR_Beta_DC, "0 (Min.) / 10 (Max.)")
        Me.ntxt_LFR_Beta_DC.VarName = "LFR DC Beta Factor"
        '
        'ntxt_LFR_Beta_LLIM_Opr
        '
        Me.ntxt_LFR_Beta_LLIM_Opr.CheckRange = True
        Me.ntxt_LFR_Beta_LLIM_Opr.DataErrExists = False
        Me.ntxt_LFR_Beta_LLIM_Opr.Location = New System.Drawing.Point(115, 68)
        Me.ntxt_LFR_Beta_LLIM_Opr.MaxValue = 10.0!
        Me.ntxt_LFR_Beta_LLIM_Opr.MinValue = 0.1!
        Me.ntxt_LFR_Beta_LLIM_Opr.Name = "ntxt_LFR_Beta_LLIM_Opr"
        Me.ntxt_LFR_Beta_LLIM_Opr.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_LFR_Beta_LLIM_Opr.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_LFR_Beta_LLIM_Opr.TabIndex = 3
        Me.ntxt_LFR_Beta_LLIM_Opr.Text = "1.00"
        Me.ntxt_LFR_Beta_LLIM_Opr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_LFR_Beta_LLIM_Opr, "0.1 (Min.) / 10 (Max.)")
        Me.ntxt_LFR_Beta_LLIM_Opr.VarName = "LFR LL + IM Beta Factor"
        '
        'ntxt_SystemFactor
        '
        Me.ntxt_SystemFactor.CheckRange = True
        Me.ntxt_SystemFactor.DataErrExists = False
        Me.ntxt_SystemFactor.Location = New System.Drawing.Point(115, 42)
        Me.ntxt_SystemFactor.MaxValue = 1.0!
        Me.ntxt_SystemFactor.MinValue = 0.85!
        Me.ntxt_SystemFactor.Name = "ntxt_SystemFactor"
        Me.ntxt_SystemFactor.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_SystemFactor.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_SystemFactor.TabIndex = 2
        Me.ntxt_SystemFactor.Text = "1.00"
        Me.ntxt_SystemFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_SystemFactor, "0.85 (Min.) / 1 (Max.)")
        Me.ntxt_SystemFactor.VarName = Nothing
        '
        'ntxt_ConditionFactor
        '
        Me.ntxt_ConditionFactor.CheckRange = True
        Me.ntxt_ConditionFactor.DataErrExists = False
        Me.ntxt_ConditionFactor.Location = New System.Drawing.Point(115, 16)
        Me.ntxt_ConditionFactor.MaxValue = 1.0!
        Me.ntxt_ConditionFactor.MinValue = 0.85!
        Me.ntxt_ConditionFactor.Name = "ntxt_ConditionFactor"
        Me.ntxt_ConditionFactor.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_ConditionFactor.Size = New System.Drawing.Size(64, 20)
        Me.ntxt_ConditionFactor.TabIndex = 1
        Me.ntxt_ConditionFactor.Text = "1.00"
        Me.ntxt_ConditionFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_ConditionFactor, "0.85 (Min.) / 1 (Max.)")
        Me.ntxt_ConditionFactor.VarName = Nothing
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GroupBox8)
        Me.GroupBox4.Controls.Add(Me.GroupBox3)
        Me.GroupBox4.Controls.Add(Me.GroupBox2)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(622, 331)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Load and Resistance Factor Rating"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.ntxt_SystemFactor)
        Me.GroupBox8.Controls.Add(Me.Label37)
        Me.GroupBox8.Controls.Add(Me.ntxt_ConditionFactor)
        Me.GroupBox8.Controls.Add(Me.Label36)
        Me.GroupBox8.Location = New System.Drawing.Point(420, 19)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(196, 72)
        Me.GroupBox8.TabIndex = 3
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Capacity Factors"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(6, 45)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(74, 13)
        Me.Label37.TabIndex = 2
        Me.Label37.Text = "System Factor"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(6, 19)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(84, 13)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "Condition Factor"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Controls.Add(Me.GroupBox7)
        Me.GroupBox5.Location = New System.Drawing.Point(636, 8)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(208, 254)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Load Factor Rating"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.ntxt_LFR_Gamma)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 20)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(196, 46)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Gamma Factor"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(6, 19)
        Me.Label30.Margin = New System.Windows.Forms.Padding(3)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(46, 13)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "Group X"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.ntxt_LFR_Beta_LLIM_Opr)
        Me.GroupBox7.Controls.Add(Me.Label20)
        Me.GroupBox7.Controls.Add(Me.ntxt_LFR_Beta_MinEH)
        Me.GroupBox7.Controls.Add(Me.Label28)
        Me.GroupBox7.Controls.Add(Me.ntxt_LFR_Beta_MaxEH)
        Me.GroupBox7.Controls.Add(Me.Label32)
        Me.GroupBox7.Controls.Add(Me.ntxt_LFR_Beta_EV)
        Me.GroupBox7.Controls.Add(Me.Label33)
        Me.GroupBox7.Controls.Add(Me.ntxt_LFR_Beta_LLIM_Inv)
        Me.GroupBox7.Controls.Add(Me.Label34)
        Me.GroupBox7.Controls.Add(Me.ntxt_LFR_Beta_DC)
        Me.GroupBox7.Controls.Add(Me.Label35)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 72)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(196, 176)
        Me.GroupBox7.TabIndex = 2
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Beta Factors"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 71)
        Me.Label20.Margin = New System.Windows.Forms.Padding(3)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(90, 13)
        Me.Label20.TabIndex = 14
        Me.Label20.Text = "LL+IM / LS (Opr.)"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(6, 149)
        Me.Label28.Margin = New System.Windows.Forms.Padding(3)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(51, 13)
        Me.Label28.TabIndex = 12
        Me.Label28.Text = "EH (Min.)"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(6, 123)
        Me.Label32.Margin = New System.Windows.Forms.Padding(3)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(54, 13)
        Me.Label32.TabIndex = 10
        Me.Label32.Text = "EH (Max.)"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(6, 97)
        Me.Label33.Margin = New System.Windows.Forms.Padding(3)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(21, 13)
        Me.Label33.TabIndex = 8
        Me.Label33.Text = "EV"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(6, 45)
        Me.Label34.Margin = New System.Windows.Forms.Padding(3)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(88, 13)
        Me.Label34.TabIndex = 6
        Me.Label34.Text = "LL+IM / LS (Inv.)"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(6, 19)
        Me.Label35.Margin = New System.Windows.Forms.Padding(3)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(22, 13)
        Me.Label35.TabIndex = 4
        Me.Label35.Text = "DC"
        '
        'frm_17_RatingLoadFactor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(852, 380)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.btn_RestoreDefaults)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.GroupBox4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_17_RatingLoadFactor"
        Me.Text = "Load Factors"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_RestoreDefaults As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ntxt_S1_LLIM_Dsn_Inv_Gamma As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_S1_EV_MinGamma As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_S1_EV_MaxGamma As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_S1_EH_MinGamma As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_S1_EH_MaxGamma As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_S1_DW_MinGamma As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_S1_DW_MaxGamma As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_S1_DC_MinGamma As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_S1_DC_MaxGamma As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_S2_EV_MinGamma As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_S2_DW_MaxGamma As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_S2_DW_MinGamma As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_S2_EH_MaxGamma As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_S2_EV_MaxGamma As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_S2_EH_MinGamma As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_S2_DC_MinGamma As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_S2_DC_MaxGamma As IxtaVan.NumericTextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents ntxt_LFR_Gamma As IxtaVan.NumericTextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents ntxt_LFR_Beta_MinEH As IxtaVan.NumericTextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents ntxt_LFR_Beta_MaxEH As IxtaVan.NumericTextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ntxt_LFR_Beta_EV As IxtaVan.NumericTextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents ntxt_LFR_Beta_LLIM_Inv As IxtaVan.NumericTextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents ntxt_LFR_Beta_DC As IxtaVan.NumericTextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents ntxt_S2_LLIM_Permit_Gamma As IxtaVan.NumericTextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ntxt_S1_LLIM_Legal_Gamma As IxtaVan.NumericTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ntxt_S1_LLIM_Dsn_Opr_Gamma As IxtaVan.NumericTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ntxt_LFR_Beta_LLIM_Opr As IxtaVan.NumericTextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents ntxt_SystemFactor As IxtaVan.NumericTextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents ntxt_ConditionFactor As IxtaVan.NumericTextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
End Class
