Partial Class frm_19_RatingReinfInput
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_19_RatingReinfInput))
        Me.gbox_Slab = New System.Windows.Forms.GroupBox()
        Me.ntxt_Slab_Top_Wall_Rt_Eff_Shear = New IxtaVan.NumericTextBox()
        Me.ntxt_Slab_Top_Wall_Rt_Eff_Flex = New IxtaVan.NumericTextBox()
        Me.ntxt_Slab_Top_Wall_Rt_Spa = New IxtaVan.NumericTextBox()
        Me.cbo_Slab_Top_Wall_Rt_Bar2 = New System.Windows.Forms.ComboBox()
        Me.cbo_Slab_Top_Wall_Rt_Bar1 = New System.Windows.Forms.ComboBox()
        Me.lbl_Slab_Top_Wall_Rt = New System.Windows.Forms.Label()
        Me.ntxt_Slab_Btm_Ext_Eff_Shear = New IxtaVan.NumericTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ntxt_Slab_Top_Wall_Lt_Eff_Shear = New IxtaVan.NumericTextBox()
        Me.ntxt_Slab_Top_Corner_Eff_Shear = New IxtaVan.NumericTextBox()
        Me.ntxt_Slab_Top_Wall_Lt_Eff_Flex = New IxtaVan.NumericTextBox()
        Me.ntxt_Slab_Top_Corner_Eff_Flex = New IxtaVan.NumericTextBox()
        Me.ntxt_Slab_Btm_Int_Eff_Flex = New IxtaVan.NumericTextBox()
        Me.ntxt_Slab_Btm_Ext_Eff_Flex = New IxtaVan.NumericTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ntxt_Slab_Top_Wall_Lt_Spa = New IxtaVan.NumericTextBox()
        Me.cbo_Slab_Top_Wall_Lt_Bar2 = New System.Windows.Forms.ComboBox()
        Me.cbo_Slab_Top_Wall_Lt_Bar1 = New System.Windows.Forms.ComboBox()
        Me.lbl_Slab_Top_Wall_Lt = New System.Windows.Forms.Label()
        Me.ntxt_Slab_Top_Corner_Spa = New IxtaVan.NumericTextBox()
        Me.cbo_Slab_Top_Corner_Bar2 = New System.Windows.Forms.ComboBox()
        Me.cbo_Slab_Top_Corner_Bar1 = New System.Windows.Forms.ComboBox()
        Me.lbl_Slab_Top_Corner = New System.Windows.Forms.Label()
        Me.ntxt_Slab_Btm_Int_Spa = New IxtaVan.NumericTextBox()
        Me.cbo_Slab_Btm_Int_Bar2 = New System.Windows.Forms.ComboBox()
        Me.cbo_Slab_Btm_Int_Bar1 = New System.Windows.Forms.ComboBox()
        Me.lbl_Slab_Btm_Int = New System.Windows.Forms.Label()
        Me.ntxt_Slab_Btm_Ext_Spa = New IxtaVan.NumericTextBox()
        Me.cbo_Slab_Btm_Ext_Bar2 = New System.Windows.Forms.ComboBox()
        Me.cbo_Slab_Btm_Ext_Bar1 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl_Slab_Btm_Ext = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbox_Floor = New System.Windows.Forms.GroupBox()
        Me.ntxt_Floor_Btm_Wall_Rt_Eff_Shear = New IxtaVan.NumericTextBox()
        Me.ntxt_Floor_Btm_Wall_Rt_Eff_Flex = New IxtaVan.NumericTextBox()
        Me.ntxt_Floor_Btm_Wall_Rt_Spa = New IxtaVan.NumericTextBox()
        Me.cbo_Floor_Btm_Wall_Rt_Bar2 = New System.Windows.Forms.ComboBox()
        Me.cbo_Floor_Btm_Wall_Rt_Bar1 = New System.Windows.Forms.ComboBox()
        Me.lbl_Floor_Btm_Wall_Rt = New System.Windows.Forms.Label()
        Me.ntxt_Floor_Top_Ext_Eff_Shear = New IxtaVan.NumericTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ntxt_Floor_Btm_Wall_Lt_Eff_Shear = New IxtaVan.NumericTextBox()
        Me.ntxt_Floor_Btm_Corner_Eff_Shear = New IxtaVan.NumericTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ntxt_Floor_Btm_Wall_Lt_Eff_Flex = New IxtaVan.NumericTextBox()
        Me.ntxt_Floor_Btm_Corner_Eff_Flex = New IxtaVan.NumericTextBox()
        Me.ntxt_Floor_Top_Int_Eff_Flex = New IxtaVan.NumericTextBox()
        Me.ntxt_Floor_Top_Ext_Eff_Flex = New IxtaVan.NumericTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ntxt_Floor_Btm_Wall_Lt_Spa = New IxtaVan.NumericTextBox()
        Me.cbo_Floor_Btm_Wall_Lt_Bar2 = New System.Windows.Forms.ComboBox()
        Me.cbo_Floor_Btm_Wall_Lt_Bar1 = New System.Windows.Forms.ComboBox()
        Me.lbl_Floor_Btm_Wall_Lt = New System.Windows.Forms.Label()
        Me.ntxt_Floor_Btm_Corner_Spa = New IxtaVan.NumericTextBox()
        Me.cbo_Floor_Btm_Corner_Bar2 = New System.Windows.Forms.ComboBox()
        Me.cbo_Floor_Btm_Corner_Bar1 = New System.Windows.Forms.ComboBox()
        Me.lbl_Floor_Btm_Corner = New System.Windows.Forms.Label()
        Me.ntxt_Floor_Top_Int_Spa = New IxtaVan.NumericTextBox()
        Me.cbo_Floor_Top_Int_Bar2 = New System.Windows.Forms.ComboBox()
        Me.cbo_Floor_Top_Int_Bar1 = New System.Windows.Forms.ComboBox()
        Me.lbl_Floor_Top_Int = New System.Windows.Forms.Label()
        Me.ntxt_Floor_Top_Ext_Spa = New IxtaVan.NumericTextBox()
        Me.cbo_Floor_Top_Ext_Bar2 = New System.Windows.Forms.ComboBox()
        Me.cbo_Floor_Top_Ext_Bar1 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lbl_Floor_Top_Ext = New System.Windows.Forms.Label()
        Me.gbox_ExtWall = New System.Windows.Forms.GroupBox()
        Me.ntxt_ExtWall_MidHeight_Spa = New IxtaVan.NumericTextBox()
        Me.cbo_ExtWall_MidHeight_Bar2 = New System.Windows.Forms.ComboBox()
        Me.cbo_ExtWall_MidHeight_Bar1 = New System.Windows.Forms.ComboBox()
        Me.lbl_ExtWall_MidHeight = New System.Windows.Forms.Label()
        Me.ntxt_ExtWall_BtmCorner_Spa = New IxtaVan.NumericTextBox()
        Me.cbo_ExtWall_BtmCorner_Bar2 = New System.Windows.Forms.ComboBox()
        Me.cbo_ExtWall_BtmCorner_Bar1 = New System.Windows.Forms.ComboBox()
        Me.lbl_ExtWall_BtmCorner = New System.Windows.Forms.Label()
        Me.ntxt_ExtWall_TopCorner_Spa = New IxtaVan.NumericTextBox()
        Me.cbo_ExtWall_TopCorner_Bar2 = New System.Windows.Forms.ComboBox()
        Me.cbo_ExtWall_TopCorner_Bar1 = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lbl_ExtWall_TopCorner = New System.Windows.Forms.Label()
        Me.gbox_IntWall = New System.Windows.Forms.GroupBox()
        Me.ntxt_IntWall_Spa = New IxtaVan.NumericTextBox()
        Me.cbo_IntWall_Bar2 = New System.Windows.Forms.ComboBox()
        Me.cbo_IntWall_Bar1 = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lbl_IntWall = New System.Windows.Forms.Label()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.btn_RestoreDefaults = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btn_UpdateCritSec = New System.Windows.Forms.Button()
        Me.txt_CritSec = New System.Windows.Forms.TextBox()
        Me.gbox_CritSec = New System.Windows.Forms.GroupBox()
        Me.gbox_Slab.SuspendLayout()
        Me.gbox_Floor.SuspendLayout()
        Me.gbox_ExtWall.SuspendLayout()
        Me.gbox_IntWall.SuspendLayout()
        Me.gbox_CritSec.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbox_Slab
        '
        Me.gbox_Slab.Controls.Add(Me.ntxt_Slab_Top_Wall_Rt_Eff_Shear)
        Me.gbox_Slab.Controls.Add(Me.ntxt_Slab_Top_Wall_Rt_Eff_Flex)
        Me.gbox_Slab.Controls.Add(Me.ntxt_Slab_Top_Wall_Rt_Spa)
        Me.gbox_Slab.Controls.Add(Me.cbo_Slab_Top_Wall_Rt_Bar2)
        Me.gbox_Slab.Controls.Add(Me.cbo_Slab_Top_Wall_Rt_Bar1)
        Me.gbox_Slab.Controls.Add(Me.lbl_Slab_Top_Wall_Rt)
        Me.gbox_Slab.Controls.Add(Me.ntxt_Slab_Btm_Ext_Eff_Shear)
        Me.gbox_Slab.Controls.Add(Me.Label8)
        Me.gbox_Slab.Controls.Add(Me.Label7)
        Me.gbox_Slab.Controls.Add(Me.ntxt_Slab_Top_Wall_Lt_Eff_Shear)
        Me.gbox_Slab.Controls.Add(Me.ntxt_Slab_Top_Corner_Eff_Shear)
        Me.gbox_Slab.Controls.Add(Me.ntxt_Slab_Top_Wall_Lt_Eff_Flex)
        Me.gbox_Slab.Controls.Add(Me.ntxt_Slab_Top_Corner_Eff_Flex)
        Me.gbox_Slab.Controls.Add(Me.ntxt_Slab_Btm_Int_Eff_Flex)
        Me.gbox_Slab.Controls.Add(Me.ntxt_Slab_Btm_Ext_Eff_Flex)
        Me.gbox_Slab.Controls.Add(Me.Label2)
        Me.gbox_Slab.Controls.Add(Me.ntxt_Slab_Top_Wall_Lt_Spa)
        Me.gbox_Slab.Controls.Add(Me.cbo_Slab_Top_Wall_Lt_Bar2)
        Me.gbox_Slab.Controls.Add(Me.cbo_Slab_Top_Wall_Lt_Bar1)
        Me.gbox_Slab.Controls.Add(Me.lbl_Slab_Top_Wall_Lt)
        Me.gbox_Slab.Controls.Add(Me.ntxt_Slab_Top_Corner_Spa)
        Me.gbox_Slab.Controls.Add(Me.cbo_Slab_Top_Corner_Bar2)
        Me.gbox_Slab.Controls.Add(Me.cbo_Slab_Top_Corner_Bar1)
        Me.gbox_Slab.Controls.Add(Me.lbl_Slab_Top_Corner)
        Me.gbox_Slab.Controls.Add(Me.ntxt_Slab_Btm_Int_Spa)
        Me.gbox_Slab.Controls.Add(Me.cbo_Slab_Btm_Int_Bar2)
        Me.gbox_Slab.Controls.Add(Me.cbo_Slab_Btm_Int_Bar1)
        Me.gbox_Slab.Controls.Add(Me.lbl_Slab_Btm_Int)
        Me.gbox_Slab.Controls.Add(Me.ntxt_Slab_Btm_Ext_Spa)
        Me.gbox_Slab.Controls.Add(Me.cbo_Slab_Btm_Ext_Bar2)
        Me.gbox_Slab.Controls.Add(Me.cbo_Slab_Btm_Ext_Bar1)
        Me.gbox_Slab.Controls.Add(Me.Label5)
        Me.gbox_Slab.Controls.Add(Me.Label4)
        Me.gbox_Slab.Controls.Add(Me.Label3)
        Me.gbox_Slab.Controls.Add(Me.lbl_Slab_Btm_Ext)
        Me.gbox_Slab.Location = New System.Drawing.Point(8, 8)
        Me.gbox_Slab.Name = "gbox_Slab"
        Me.gbox_Slab.Size = New System.Drawing.Size(510, 182)
        Me.gbox_Slab.TabIndex = 1
        Me.gbox_Slab.TabStop = False
        Me.gbox_Slab.Text = "Slab"
        '
        'ntxt_Slab_Top_Wall_Rt_Eff_Shear
        '
        Me.ntxt_Slab_Top_Wall_Rt_Eff_Shear.CheckRange = True
        Me.ntxt_Slab_Top_Wall_Rt_Eff_Shear.DataErrExists = False
        Me.ntxt_Slab_Top_Wall_Rt_Eff_Shear.Location = New System.Drawing.Point(441, 102)
        Me.ntxt_Slab_Top_Wall_Rt_Eff_Shear.MaxValue = 100.0!
        Me.ntxt_Slab_Top_Wall_Rt_Eff_Shear.MinValue = 0.0!
        Me.ntxt_Slab_Top_Wall_Rt_Eff_Shear.Name = "ntxt_Slab_Top_Wall_Rt_Eff_Shear"
        Me.ntxt_Slab_Top_Wall_Rt_Eff_Shear.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_Slab_Top_Wall_Rt_Eff_Shear.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_Slab_Top_Wall_Rt_Eff_Shear.TabIndex = 23
        Me.ntxt_Slab_Top_Wall_Rt_Eff_Shear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ntxt_Slab_Top_Wall_Rt_Eff_Shear.VarName = Nothing
        '
        'ntxt_Slab_Top_Wall_Rt_Eff_Flex
        '
        Me.ntxt_Slab_Top_Wall_Rt_Eff_Flex.CheckRange = True
        Me.ntxt_Slab_Top_Wall_Rt_Eff_Flex.DataErrExists = False
        Me.ntxt_Slab_Top_Wall_Rt_Eff_Flex.Location = New System.Drawing.Point(375, 102)
        Me.ntxt_Slab_Top_Wall_Rt_Eff_Flex.MaxValue = 100.0!
        Me.ntxt_Slab_Top_Wall_Rt_Eff_Flex.MinValue = 0.0!
        Me.ntxt_Slab_Top_Wall_Rt_Eff_Flex.Name = "ntxt_Slab_Top_Wall_Rt_Eff_Flex"
        Me.ntxt_Slab_Top_Wall_Rt_Eff_Flex.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_Slab_Top_Wall_Rt_Eff_Flex.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_Slab_Top_Wall_Rt_Eff_Flex.TabIndex = 18
        Me.ntxt_Slab_Top_Wall_Rt_Eff_Flex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ntxt_Slab_Top_Wall_Rt_Eff_Flex.VarName = Nothing
        '
        'ntxt_Slab_Top_Wall_Rt_Spa
        '
        Me.ntxt_Slab_Top_Wall_Rt_Spa.CheckRange = True
        Me.ntxt_Slab_Top_Wall_Rt_Spa.DataErrExists = False
        Me.ntxt_Slab_Top_Wall_Rt_Spa.Location = New System.Drawing.Point(309, 102)
        Me.ntxt_Slab_Top_Wall_Rt_Spa.MaxValue = 24.0!
        Me.ntxt_Slab_Top_Wall_Rt_Spa.MinValue = 3.0!
        Me.ntxt_Slab_Top_Wall_Rt_Spa.Name = "ntxt_Slab_Top_Wall_Rt_Spa"
        Me.ntxt_Slab_Top_Wall_Rt_Spa.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_Slab_Top_Wall_Rt_Spa.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_Slab_Top_Wall_Rt_Spa.TabIndex = 13
        Me.ntxt_Slab_Top_Wall_Rt_Spa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_Slab_Top_Wall_Rt_Spa, "3 (Min.) / 24 (Max.)")
        Me.ntxt_Slab_Top_Wall_Rt_Spa.VarName = Nothing
        '
        'cbo_Slab_Top_Wall_Rt_Bar2
        '
        Me.cbo_Slab_Top_Wall_Rt_Bar2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Slab_Top_Wall_Rt_Bar2.FormattingEnabled = True
        Me.cbo_Slab_Top_Wall_Rt_Bar2.Items.AddRange(New Object() {"None", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cbo_Slab_Top_Wall_Rt_Bar2.Location = New System.Drawing.Point(248, 102)
        Me.cbo_Slab_Top_Wall_Rt_Bar2.Name = "cbo_Slab_Top_Wall_Rt_Bar2"
        Me.cbo_Slab_Top_Wall_Rt_Bar2.Size = New System.Drawing.Size(52, 21)
        Me.cbo_Slab_Top_Wall_Rt_Bar2.TabIndex = 8
        '
        'cbo_Slab_Top_Wall_Rt_Bar1
        '
        Me.cbo_Slab_Top_Wall_Rt_Bar1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Slab_Top_Wall_Rt_Bar1.FormattingEnabled = True
        Me.cbo_Slab_Top_Wall_Rt_Bar1.Items.AddRange(New Object() {"3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cbo_Slab_Top_Wall_Rt_Bar1.Location = New System.Drawing.Point(187, 102)
        Me.cbo_Slab_Top_Wall_Rt_Bar1.Name = "cbo_Slab_Top_Wall_Rt_Bar1"
        Me.cbo_Slab_Top_Wall_Rt_Bar1.Size = New System.Drawing.Size(52, 21)
        Me.cbo_Slab_Top_Wall_Rt_Bar1.TabIndex = 3
        '
        'lbl_Slab_Top_Wall_Rt
        '
        Me.lbl_Slab_Top_Wall_Rt.AutoSize = True
        Me.lbl_Slab_Top_Wall_Rt.Location = New System.Drawing.Point(6, 105)
        Me.lbl_Slab_Top_Wall_Rt.Name = "lbl_Slab_Top_Wall_Rt"
        Me.lbl_Slab_Top_Wall_Rt.Size = New System.Drawing.Size(152, 13)
        Me.lbl_Slab_Top_Wall_Rt.TabIndex = 35
        Me.lbl_Slab_Top_Wall_Rt.Text = "Top - Interior Wall - Interior Cell"
        '
        'ntxt_Slab_Btm_Ext_Eff_Shear
        '
        Me.ntxt_Slab_Btm_Ext_Eff_Shear.CheckRange = True
        Me.ntxt_Slab_Btm_Ext_Eff_Shear.DataErrExists = False
        Me.ntxt_Slab_Btm_Ext_Eff_Shear.Location = New System.Drawing.Point(441, 127)
        Me.ntxt_Slab_Btm_Ext_Eff_Shear.MaxValue = 100.0!
        Me.ntxt_Slab_Btm_Ext_Eff_Shear.MinValue = 0.0!
        Me.ntxt_Slab_Btm_Ext_Eff_Shear.Name = "ntxt_Slab_Btm_Ext_Eff_Shear"
        Me.ntxt_Slab_Btm_Ext_Eff_Shear.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_Slab_Btm_Ext_Eff_Shear.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_Slab_Btm_Ext_Eff_Shear.TabIndex = 24
        Me.ntxt_Slab_Btm_Ext_Eff_Shear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ntxt_Slab_Btm_Ext_Eff_Shear.VarName = Nothing
        Me.ntxt_Slab_Btm_Ext_Eff_Shear.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(387, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(106, 13)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "Percent Effective (%)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(441, 33)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "Shear"
        '
        'ntxt_Slab_Top_Wall_Lt_Eff_Shear
        '
        Me.ntxt_Slab_Top_Wall_Lt_Eff_Shear.CheckRange = True
        Me.ntxt_Slab_Top_Wall_Lt_Eff_Shear.DataErrExists = False
        Me.ntxt_Slab_Top_Wall_Lt_Eff_Shear.Location = New System.Drawing.Point(441, 77)
        Me.ntxt_Slab_Top_Wall_Lt_Eff_Shear.MaxValue = 100.0!
        Me.ntxt_Slab_Top_Wall_Lt_Eff_Shear.MinValue = 0.0!
        Me.ntxt_Slab_Top_Wall_Lt_Eff_Shear.Name = "ntxt_Slab_Top_Wall_Lt_Eff_Shear"
        Me.ntxt_Slab_Top_Wall_Lt_Eff_Shear.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_Slab_Top_Wall_Lt_Eff_Shear.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_Slab_Top_Wall_Lt_Eff_Shear.TabIndex = 22
        Me.ntxt_Slab_Top_Wall_Lt_Eff_Shear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ntxt_Slab_Top_Wall_Lt_Eff_Shear.VarName = Nothing
        '
        'ntxt_Slab_Top_Corner_Eff_Shear
        '
        Me.ntxt_Slab_Top_Corner_Eff_Shear.CheckRange = True
        Me.ntxt_Slab_Top_Corner_Eff_Shear.DataErrExists = False
        Me.ntxt_Slab_Top_Corner_Eff_Shear.Location = New System.Drawing.Point(441, 52)
        Me.ntxt_Slab_Top_Corner_Eff_Shear.MaxValue = 100.0!
        Me.ntxt_Slab_Top_Corner_Eff_Shear.MinValue = 0.0!
        Me.ntxt_Slab_Top_Corner_Eff_Shear.Name = "ntxt_Slab_Top_Corner_Eff_Shear"
        Me.ntxt_Slab_Top_Corner_Eff_Shear.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_Slab_Top_Corner_Eff_Shear.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_Slab_Top_Corner_Eff_Shear.TabIndex = 21
        Me.ntxt_Slab_Top_Corner_Eff_Shear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ntxt_Slab_Top_Corner_Eff_Shear.VarName = Nothing
        '
        'ntxt_Slab_Top_Wall_Lt_Eff_Flex
        '
        Me.ntxt_Slab_Top_Wall_Lt_Eff_Flex.CheckRange = True
        Me.ntxt_Slab_Top_Wall_Lt_Eff_Flex.DataErrExists = False
        Me.ntxt_Slab_Top_Wall_Lt_Eff_Flex.Location = New System.Drawing.Point(375, 77)
        Me.ntxt_Slab_Top_Wall_Lt_Eff_Flex.MaxValue = 100.0!
        Me.ntxt_Slab_Top_Wall_Lt_Eff_Flex.MinValue = 0.0!
        Me.ntxt_Slab_Top_Wall_Lt_Eff_Flex.Name = "ntxt_Slab_Top_Wall_Lt_Eff_Flex"
        Me.ntxt_Slab_Top_Wall_Lt_Eff_Flex.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_Slab_Top_Wall_Lt_Eff_Flex.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_Slab_Top_Wall_Lt_Eff_Flex.TabIndex = 17
        Me.ntxt_Slab_Top_Wall_Lt_Eff_Flex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ntxt_Slab_Top_Wall_Lt_Eff_Flex.VarName = Nothing
        '
        'ntxt_Slab_Top_Corner_Eff_Flex
        '
        Me.ntxt_Slab_Top_Corner_Eff_Flex.CheckRange = True
        Me.ntxt_Slab_Top_Corner_Eff_Flex.DataErrExists = False
        Me.ntxt_Slab_Top_Corner_Eff_Flex.Location = New System.Drawing.Point(375, 52)
        Me.ntxt_Slab_Top_Corner_Eff_Flex.MaxValue = 100.0!
        Me.ntxt_Slab_Top_Corner_Eff_Flex.MinValue = 0.0!
        Me.ntxt_Slab_Top_Corner_Eff_Flex.Name = "ntxt_Slab_Top_Corner_Eff_Flex"
        Me.ntxt_Slab_Top_Corner_Eff_Flex.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_Slab_Top_Corner_Eff_Flex.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_Slab_Top_Corner_Eff_Flex.TabIndex = 16
        Me.ntxt_Slab_Top_Corner_Eff_Flex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ntxt_Slab_Top_Corner_Eff_Flex.VarName = Nothing
        '
        'ntxt_Slab_Btm_Int_Eff_Flex
        '
        Me.ntxt_Slab_Btm_Int_Eff_Flex.CheckRange = True
        Me.ntxt_Slab_Btm_Int_Eff_Flex.DataErrExists = False
        Me.ntxt_Slab_Btm_Int_Eff_Flex.Location = New System.Drawing.Point(375, 152)
        Me.ntxt_Slab_Btm_Int_Eff_Flex.MaxValue = 100.0!
        Me.ntxt_Slab_Btm_Int_Eff_Flex.MinValue = 0.0!
        Me.ntxt_Slab_Btm_Int_Eff_Flex.Name = "ntxt_Slab_Btm_Int_Eff_Flex"
        Me.ntxt_Slab_Btm_Int_Eff_Flex.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_Slab_Btm_Int_Eff_Flex.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_Slab_Btm_Int_Eff_Flex.TabIndex = 20
        Me.ntxt_Slab_Btm_Int_Eff_Flex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ntxt_Slab_Btm_Int_Eff_Flex.VarName = Nothing
        '
        'ntxt_Slab_Btm_Ext_Eff_Flex
        '
        Me.ntxt_Slab_Btm_Ext_Eff_Flex.CheckRange = True
        Me.ntxt_Slab_Btm_Ext_Eff_Flex.DataErrExists = False
        Me.ntxt_Slab_Btm_Ext_Eff_Flex.Location = New System.Drawing.Point(375, 127)
        Me.ntxt_Slab_Btm_Ext_Eff_Flex.MaxValue = 100.0!
        Me.ntxt_Slab_Btm_Ext_Eff_Flex.MinValue = 0.0!
        Me.ntxt_Slab_Btm_Ext_Eff_Flex.Name = "ntxt_Slab_Btm_Ext_Eff_Flex"
        Me.ntxt_Slab_Btm_Ext_Eff_Flex.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_Slab_Btm_Ext_Eff_Flex.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_Slab_Btm_Ext_Eff_Flex.TabIndex = 19
        Me.ntxt_Slab_Btm_Ext_Eff_Flex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ntxt_Slab_Btm_Ext_Eff_Flex.VarName = Nothing
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(375, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Flexure"
        '
        'ntxt_Slab_Top_Wall_Lt_Spa
        '
        Me.ntxt_Slab_Top_Wall_Lt_Spa.CheckRange = True
        Me.ntxt_Slab_Top_Wall_Lt_Spa.DataErrExists = False
        Me.ntxt_Slab_Top_Wall_Lt_Spa.Location = New System.Drawing.Point(309, 77)
        Me.ntxt_Slab_Top_Wall_Lt_Spa.MaxValue = 24.0!
        Me.ntxt_Slab_Top_Wall_Lt_Spa.MinValue = 3.0!
        Me.ntxt_Slab_Top_Wall_Lt_Spa.Name = "ntxt_Slab_Top_Wall_Lt_Spa"
        Me.ntxt_Slab_Top_Wall_Lt_Spa.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_Slab_Top_Wall_Lt_Spa.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_Slab_Top_Wall_Lt_Spa.TabIndex = 12
        Me.ntxt_Slab_Top_Wall_Lt_Spa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_Slab_Top_Wall_Lt_Spa, "3 (Min.) / 24 (Max.)")
        Me.ntxt_Slab_Top_Wall_Lt_Spa.VarName = Nothing
        '
        'cbo_Slab_Top_Wall_Lt_Bar2
        '
        Me.cbo_Slab_Top_Wall_Lt_Bar2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Slab_Top_Wall_Lt_Bar2.FormattingEnabled = True
        Me.cbo_Slab_Top_Wall_Lt_Bar2.Items.AddRange(New Object() {"None", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cbo_Slab_Top_Wall_Lt_Bar2.Location = New System.Drawing.Point(248, 77)
        Me.cbo_Slab_Top_Wall_Lt_Bar2.Name = "cbo_Slab_Top_Wall_Lt_Bar2"
        Me.cbo_Slab_Top_Wall_Lt_Bar2.Size = New System.Drawing.Size(52, 21)
        Me.cbo_Slab_Top_Wall_Lt_Bar2.TabIndex = 7
        '
        'cbo_Slab_Top_Wall_Lt_Bar1
        '
        Me.cbo_Slab_Top_Wall_Lt_Bar1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Slab_Top_Wall_Lt_Bar1.FormattingEnabled = True
        Me.cbo_Slab_Top_Wall_Lt_Bar1.Items.AddRange(New Object() {"3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cbo_Slab_Top_Wall_Lt_Bar1.Location = New System.Drawing.Point(187, 77)
        Me.cbo_Slab_Top_Wall_Lt_Bar1.Name = "cbo_Slab_Top_Wall_Lt_Bar1"
        Me.cbo_Slab_Top_Wall_Lt_Bar1.Size = New System.Drawing.Size(52, 21)
        Me.cbo_Slab_Top_Wall_Lt_Bar1.TabIndex = 2
        '
        'lbl_Slab_Top_Wall_Lt
        '
        Me.lbl_Slab_Top_Wall_Lt.AutoSize = True
        Me.lbl_Slab_Top_Wall_Lt.Location = New System.Drawing.Point(6, 80)
        Me.lbl_Slab_Top_Wall_Lt.Name = "lbl_Slab_Top_Wall_Lt"
        Me.lbl_Slab_Top_Wall_Lt.Size = New System.Drawing.Size(155, 13)
        Me.lbl_Slab_Top_Wall_Lt.TabIndex = 17
        Me.lbl_Slab_Top_Wall_Lt.Text = "Top - Interior Wall - Exterior Cell"
        '
        'ntxt_Slab_Top_Corner_Spa
        '
        Me.ntxt_Slab_Top_Corner_Spa.CheckRange = True
        Me.ntxt_Slab_Top_Corner_Spa.DataErrExists = False
        Me.ntxt_Slab_Top_Corner_Spa.Location = New System.Drawing.Point(309, 52)
        Me.ntxt_Slab_Top_Corner_Spa.MaxValue = 24.0!
        Me.ntxt_Slab_Top_Corner_Spa.MinValue = 3.0!
        Me.ntxt_Slab_Top_Corner_Spa.Name = "ntxt_Slab_Top_Corner_Spa"
        Me.ntxt_Slab_Top_Corner_Spa.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_Slab_Top_Corner_Spa.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_Slab_Top_Corner_Spa.TabIndex = 11
        Me.ntxt_Slab_Top_Corner_Spa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_Slab_Top_Corner_Spa, "3 (Min.) / 24 (Max.)")
        Me.ntxt_Slab_Top_Corner_Spa.VarName = Nothing
        '
        'cbo_Slab_Top_Corner_Bar2
        '
        Me.cbo_Slab_Top_Corner_Bar2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Slab_Top_Corner_Bar2.FormattingEnabled = True
        Me.cbo_Slab_Top_Corner_Bar2.Items.AddRange(New Object() {"None", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cbo_Slab_Top_Corner_Bar2.Location = New System.Drawing.Point(248, 52)
        Me.cbo_Slab_Top_Corner_Bar2.Name = "cbo_Slab_Top_Corner_Bar2"
        Me.cbo_Slab_Top_Corner_Bar2.Size = New System.Drawing.Size(52, 21)
        Me.cbo_Slab_Top_Corner_Bar2.TabIndex = 6
        '
        'cbo_Slab_Top_Corner_Bar1
        '
        Me.cbo_Slab_Top_Corner_Bar1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Slab_Top_Corner_Bar1.FormattingEnabled = True
        Me.cbo_Slab_Top_Corner_Bar1.Items.AddRange(New Object() {"3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cbo_Slab_Top_Corner_Bar1.Location = New System.Drawing.Point(187, 52)
        Me.cbo_Slab_Top_Corner_Bar1.Name = "cbo_Slab_Top_Corner_Bar1"
        Me.cbo_Slab_Top_Corner_Bar1.Size = New System.Drawing.Size(52, 21)
        Me.cbo_Slab_Top_Corner_Bar1.TabIndex = 1
        '
        'lbl_Slab_Top_Corner
        '
        Me.lbl_Slab_Top_Corner.AutoSize = True
        Me.lbl_Slab_Top_Corner.Location = New System.Drawing.Point(6, 55)
        Me.lbl_Slab_Top_Corner.Name = "lbl_Slab_Top_Corner"
        Me.lbl_Slab_Top_Corner.Size = New System.Drawing.Size(66, 13)
        Me.lbl_Slab_Top_Corner.TabIndex = 13
        Me.lbl_Slab_Top_Corner.Text = "Top - Corner"
        '
        'ntxt_Slab_Btm_Int_Spa
        '
        Me.ntxt_Slab_Btm_Int_Spa.CheckRange = True
        Me.ntxt_Slab_Btm_Int_Spa.DataErrExists = False
        Me.ntxt_Slab_Btm_Int_Spa.Location = New System.Drawing.Point(309, 152)
        Me.ntxt_Slab_Btm_Int_Spa.MaxValue = 24.0!
        Me.ntxt_Slab_Btm_Int_Spa.MinValue = 3.0!
        Me.ntxt_Slab_Btm_Int_Spa.Name = "ntxt_Slab_Btm_Int_Spa"
        Me.ntxt_Slab_Btm_Int_Spa.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_Slab_Btm_Int_Spa.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_Slab_Btm_Int_Spa.TabIndex = 15
        Me.ntxt_Slab_Btm_Int_Spa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_Slab_Btm_Int_Spa, "3 (Min.) / 24 (Max.)")
        Me.ntxt_Slab_Btm_Int_Spa.VarName = Nothing
        '
        'cbo_Slab_Btm_Int_Bar2
        '
        Me.cbo_Slab_Btm_Int_Bar2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Slab_Btm_Int_Bar2.FormattingEnabled = True
        Me.cbo_Slab_Btm_Int_Bar2.Items.AddRange(New Object() {"None", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cbo_Slab_Btm_Int_Bar2.Location = New System.Drawing.Point(248, 152)
        Me.cbo_Slab_Btm_Int_Bar2.Name = "cbo_Slab_Btm_Int_Bar2"
        Me.cbo_Slab_Btm_Int_Bar2.Size = New System.Drawing.Size(52, 21)
        Me.cbo_Slab_Btm_Int_Bar2.TabIndex = 10
        '
        'cbo_Slab_Btm_Int_Bar1
        '
        Me.cbo_Slab_Btm_Int_Bar1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Slab_Btm_Int_Bar1.FormattingEnabled = True
        Me.cbo_Slab_Btm_Int_Bar1.Items.AddRange(New Object() {"3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cbo_Slab_Btm_Int_Bar1.Location = New System.Drawing.Point(187, 152)
        Me.cbo_Slab_Btm_Int_Bar1.Name = "cbo_Slab_Btm_Int_Bar1"
        Me.cbo_Slab_Btm_Int_Bar1.Size = New System.Drawing.Size(52, 21)
        Me.cbo_Slab_Btm_Int_Bar1.TabIndex = 5
        '
        'lbl_Slab_Btm_Int
        '
        Me.lbl_Slab_Btm_Int.AutoSize = True
        Me.lbl_Slab_Btm_Int.Location = New System.Drawing.Point(6, 155)
        Me.lbl_Slab_Btm_Int.Name = "lbl_Slab_Btm_Int"
        Me.lbl_Slab_Btm_Int.Size = New System.Drawing.Size(150, 13)
        Me.lbl_Slab_Btm_Int.TabIndex = 9
        Me.lbl_Slab_Btm_Int.Text = "Bottom - Midspan - Interior Cell"
        '
        'ntxt_Slab_Btm_Ext_Spa
        '
        Me.ntxt_Slab_Btm_Ext_Spa.CheckRange = True
        Me.ntxt_Slab_Btm_Ext_Spa.DataErrExists = False
        Me.ntxt_Slab_Btm_Ext_Spa.Location = New System.Drawing.Point(309, 127)
        Me.ntxt_Slab_Btm_Ext_Spa.MaxValue = 24.0!
        Me.ntxt_Slab_Btm_Ext_Spa.MinValue = 3.0!
        Me.ntxt_Slab_Btm_Ext_Spa.Name = "ntxt_Slab_Btm_Ext_Spa"
        Me.ntxt_Slab_Btm_Ext_Spa.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_Slab_Btm_Ext_Spa.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_Slab_Btm_Ext_Spa.TabIndex = 14
        Me.ntxt_Slab_Btm_Ext_Spa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_Slab_Btm_Ext_Spa, "3 (Min.) / 24 (Max.)")
        Me.ntxt_Slab_Btm_Ext_Spa.VarName = Nothing
        '
        'cbo_Slab_Btm_Ext_Bar2
        '
        Me.cbo_Slab_Btm_Ext_Bar2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Slab_Btm_Ext_Bar2.FormattingEnabled = True
        Me.cbo_Slab_Btm_Ext_Bar2.Items.AddRange(New Object() {"None", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cbo_Slab_Btm_Ext_Bar2.Location = New System.Drawing.Point(248, 127)
        Me.cbo_Slab_Btm_Ext_Bar2.Name = "cbo_Slab_Btm_Ext_Bar2"
        Me.cbo_Slab_Btm_Ext_Bar2.Size = New System.Drawing.Size(52, 21)
        Me.cbo_Slab_Btm_Ext_Bar2.TabIndex = 9
        '
        'cbo_Slab_Btm_Ext_Bar1
        '
        Me.cbo_Slab_Btm_Ext_Bar1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Slab_Btm_Ext_Bar1.FormattingEnabled = True
        Me.cbo_Slab_Btm_Ext_Bar1.Items.AddRange(New Object() {"3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cbo_Slab_Btm_Ext_Bar1.Location = New System.Drawing.Point(187, 127)
        Me.cbo_Slab_Btm_Ext_Bar1.Name = "cbo_Slab_Btm_Ext_Bar1"
        Me.cbo_Slab_Btm_Ext_Bar1.Size = New System.Drawing.Size(52, 21)
        Me.cbo_Slab_Btm_Ext_Bar1.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(306, 33)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Spacing (in)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(245, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Bar 2 Size"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(184, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Bar 1 Size"
        '
        'lbl_Slab_Btm_Ext
        '
        Me.lbl_Slab_Btm_Ext.AutoSize = True
        Me.lbl_Slab_Btm_Ext.Location = New System.Drawing.Point(6, 130)
        Me.lbl_Slab_Btm_Ext.Name = "lbl_Slab_Btm_Ext"
        Me.lbl_Slab_Btm_Ext.Size = New System.Drawing.Size(153, 13)
        Me.lbl_Slab_Btm_Ext.TabIndex = 0
        Me.lbl_Slab_Btm_Ext.Text = "Bottom - Midspan - Exterior Cell"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(281, 135)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 13)
        Me.Label1.TabIndex = 1
        '
        'gbox_Floor
        '
        Me.gbox_Floor.Controls.Add(Me.ntxt_Floor_Btm_Wall_Rt_Eff_Shear)
        Me.gbox_Floor.Controls.Add(Me.ntxt_Floor_Btm_Wall_Rt_Eff_Flex)
        Me.gbox_Floor.Controls.Add(Me.ntxt_Floor_Btm_Wall_Rt_Spa)
        Me.gbox_Floor.Controls.Add(Me.cbo_Floor_Btm_Wall_Rt_Bar2)
        Me.gbox_Floor.Controls.Add(Me.cbo_Floor_Btm_Wall_Rt_Bar1)
        Me.gbox_Floor.Controls.Add(Me.lbl_Floor_Btm_Wall_Rt)
        Me.gbox_Floor.Controls.Add(Me.ntxt_Floor_Top_Ext_Eff_Shear)
        Me.gbox_Floor.Controls.Add(Me.Label10)
        Me.gbox_Floor.Controls.Add(Me.ntxt_Floor_Btm_Wall_Lt_Eff_Shear)
        Me.gbox_Floor.Controls.Add(Me.ntxt_Floor_Btm_Corner_Eff_Shear)
        Me.gbox_Floor.Controls.Add(Me.Label9)
        Me.gbox_Floor.Controls.Add(Me.ntxt_Floor_Btm_Wall_Lt_Eff_Flex)
        Me.gbox_Floor.Controls.Add(Me.ntxt_Floor_Btm_Corner_Eff_Flex)
        Me.gbox_Floor.Controls.Add(Me.ntxt_Floor_Top_Int_Eff_Flex)
        Me.gbox_Floor.Controls.Add(Me.ntxt_Floor_Top_Ext_Eff_Flex)
        Me.gbox_Floor.Controls.Add(Me.Label6)
        Me.gbox_Floor.Controls.Add(Me.ntxt_Floor_Btm_Wall_Lt_Spa)
        Me.gbox_Floor.Controls.Add(Me.cbo_Floor_Btm_Wall_Lt_Bar2)
        Me.gbox_Floor.Controls.Add(Me.cbo_Floor_Btm_Wall_Lt_Bar1)
        Me.gbox_Floor.Controls.Add(Me.lbl_Floor_Btm_Wall_Lt)
        Me.gbox_Floor.Controls.Add(Me.ntxt_Floor_Btm_Corner_Spa)
        Me.gbox_Floor.Controls.Add(Me.cbo_Floor_Btm_Corner_Bar2)
        Me.gbox_Floor.Controls.Add(Me.cbo_Floor_Btm_Corner_Bar1)
        Me.gbox_Floor.Controls.Add(Me.lbl_Floor_Btm_Corner)
        Me.gbox_Floor.Controls.Add(Me.ntxt_Floor_Top_Int_Spa)
        Me.gbox_Floor.Controls.Add(Me.cbo_Floor_Top_Int_Bar2)
        Me.gbox_Floor.Controls.Add(Me.cbo_Floor_Top_Int_Bar1)
        Me.gbox_Floor.Controls.Add(Me.lbl_Floor_Top_Int)
        Me.gbox_Floor.Controls.Add(Me.ntxt_Floor_Top_Ext_Spa)
        Me.gbox_Floor.Controls.Add(Me.cbo_Floor_Top_Ext_Bar2)
        Me.gbox_Floor.Controls.Add(Me.cbo_Floor_Top_Ext_Bar1)
        Me.gbox_Floor.Controls.Add(Me.Label12)
        Me.gbox_Floor.Controls.Add(Me.Label13)
        Me.gbox_Floor.Controls.Add(Me.Label14)
        Me.gbox_Floor.Controls.Add(Me.lbl_Floor_Top_Ext)
        Me.gbox_Floor.Location = New System.Drawing.Point(8, 196)
        Me.gbox_Floor.Name = "gbox_Floor"
        Me.gbox_Floor.Size = New System.Drawing.Size(510, 182)
        Me.gbox_Floor.TabIndex = 2
        Me.gbox_Floor.TabStop = False
        Me.gbox_Floor.Text = "Floor"
        '
        'ntxt_Floor_Btm_Wall_Rt_Eff_Shear
        '
        Me.ntxt_Floor_Btm_Wall_Rt_Eff_Shear.CheckRange = True
        Me.ntxt_Floor_Btm_Wall_Rt_Eff_Shear.DataErrExists = False
        Me.ntxt_Floor_Btm_Wall_Rt_Eff_Shear.Location = New System.Drawing.Point(441, 102)
        Me.ntxt_Floor_Btm_Wall_Rt_Eff_Shear.MaxValue = 100.0!
        Me.ntxt_Floor_Btm_Wall_Rt_Eff_Shear.MinValue = 0.0!
        Me.ntxt_Floor_Btm_Wall_Rt_Eff_Shear.Name = "ntxt_Floor_Btm_Wall_Rt_Eff_Shear"
        Me.ntxt_Floor_Btm_Wall_Rt_Eff_Shear.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_Floor_Btm_Wall_Rt_Eff_Shear.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_Floor_Btm_Wall_Rt_Eff_Shear.TabIndex = 23
        Me.ntxt_Floor_Btm_Wall_Rt_Eff_Shear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ntxt_Floor_Btm_Wall_Rt_Eff_Shear.VarName = Nothing
        '
        'ntxt_Floor_Btm_Wall_Rt_Eff_Flex
        '
        Me.ntxt_Floor_Btm_Wall_Rt_Eff_Flex.CheckRange = True
        Me.ntxt_Floor_Btm_Wall_Rt_Eff_Flex.DataErrExists = False
        Me.ntxt_Floor_Btm_Wall_Rt_Eff_Flex.Location = New System.Drawing.Point(375, 102)
        Me.ntxt_Floor_Btm_Wall_Rt_Eff_Flex.MaxValue = 100.0!
        Me.ntxt_Floor_Btm_Wall_Rt_Eff_Flex.MinValue = 0.0!
        Me.ntxt_Floor_Btm_Wall_Rt_Eff_Flex.Name = "ntxt_Floor_Btm_Wall_Rt_Eff_Flex"
        Me.ntxt_Floor_Btm_Wall_Rt_Eff_Flex.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_Floor_Btm_Wall_Rt_Eff_Flex.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_Floor_Btm_Wall_Rt_Eff_Flex.TabIndex = 18
        Me.ntxt_Floor_Btm_Wall_Rt_Eff_Flex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ntxt_Floor_Btm_Wall_Rt_Eff_Flex.VarName = Nothing
        '
        'ntxt_Floor_Btm_Wall_Rt_Spa
        '
        Me.ntxt_Floor_Btm_Wall_Rt_Spa.CheckRange = True
        Me.ntxt_Floor_Btm_Wall_Rt_Spa.DataErrExists = False
        Me.ntxt_Floor_Btm_Wall_Rt_Spa.Location = New System.Drawing.Point(309, 102)
        Me.ntxt_Floor_Btm_Wall_Rt_Spa.MaxValue = 24.0!
        Me.ntxt_Floor_Btm_Wall_Rt_Spa.MinValue = 3.0!
        Me.ntxt_Floor_Btm_Wall_Rt_Spa.Name = "ntxt_Floor_Btm_Wall_Rt_Spa"
        Me.ntxt_Floor_Btm_Wall_Rt_Spa.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_Floor_Btm_Wall_Rt_Spa.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_Floor_Btm_Wall_Rt_Spa.TabIndex = 13
        Me.ntxt_Floor_Btm_Wall_Rt_Spa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_Floor_Btm_Wall_Rt_Spa, "3 (Min.) / 24 (Max.)")
        Me.ntxt_Floor_Btm_Wall_Rt_Spa.VarName = Nothing
        '
        'cbo_Floor_Btm_Wall_Rt_Bar2
        '
        Me.cbo_Floor_Btm_Wall_Rt_Bar2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Floor_Btm_Wall_Rt_Bar2.FormattingEnabled = True
        Me.cbo_Floor_Btm_Wall_Rt_Bar2.Items.AddRange(New Object() {"None", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cbo_Floor_Btm_Wall_Rt_Bar2.Location = New System.Drawing.Point(248, 102)
        Me.cbo_Floor_Btm_Wall_Rt_Bar2.Name = "cbo_Floor_Btm_Wall_Rt_Bar2"
        Me.cbo_Floor_Btm_Wall_Rt_Bar2.Size = New System.Drawing.Size(52, 21)
        Me.cbo_Floor_Btm_Wall_Rt_Bar2.TabIndex = 8
        '
        'cbo_Floor_Btm_Wall_Rt_Bar1
        '
        Me.cbo_Floor_Btm_Wall_Rt_Bar1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Floor_Btm_Wall_Rt_Bar1.FormattingEnabled = True
        Me.cbo_Floor_Btm_Wall_Rt_Bar1.Items.AddRange(New Object() {"3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cbo_Floor_Btm_Wall_Rt_Bar1.Location = New System.Drawing.Point(187, 102)
        Me.cbo_Floor_Btm_Wall_Rt_Bar1.Name = "cbo_Floor_Btm_Wall_Rt_Bar1"
        Me.cbo_Floor_Btm_Wall_Rt_Bar1.Size = New System.Drawing.Size(52, 21)
        Me.cbo_Floor_Btm_Wall_Rt_Bar1.TabIndex = 3
        '
        'lbl_Floor_Btm_Wall_Rt
        '
        Me.lbl_Floor_Btm_Wall_Rt.AutoSize = True
        Me.lbl_Floor_Btm_Wall_Rt.Location = New System.Drawing.Point(6, 105)
        Me.lbl_Floor_Btm_Wall_Rt.Name = "lbl_Floor_Btm_Wall_Rt"
        Me.lbl_Floor_Btm_Wall_Rt.Size = New System.Drawing.Size(166, 13)
        Me.lbl_Floor_Btm_Wall_Rt.TabIndex = 39
        Me.lbl_Floor_Btm_Wall_Rt.Text = "Bottom - Interior Wall - Interior Cell"
        '
        'ntxt_Floor_Top_Ext_Eff_Shear
        '
        Me.ntxt_Floor_Top_Ext_Eff_Shear.CheckRange = True
        Me.ntxt_Floor_Top_Ext_Eff_Shear.DataErrExists = False
        Me.ntxt_Floor_Top_Ext_Eff_Shear.Location = New System.Drawing.Point(441, 127)
        Me.ntxt_Floor_Top_Ext_Eff_Shear.MaxValue = 100.0!
        Me.ntxt_Floor_Top_Ext_Eff_Shear.MinValue = 0.0!
        Me.ntxt_Floor_Top_Ext_Eff_Shear.Name = "ntxt_Floor_Top_Ext_Eff_Shear"
        Me.ntxt_Floor_Top_Ext_Eff_Shear.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_Floor_Top_Ext_Eff_Shear.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_Floor_Top_Ext_Eff_Shear.TabIndex = 24
        Me.ntxt_Floor_Top_Ext_Eff_Shear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ntxt_Floor_Top_Ext_Eff_Shear.VarName = Nothing
        Me.ntxt_Floor_Top_Ext_Eff_Shear.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(441, 33)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 13)
        Me.Label10.TabIndex = 33
        Me.Label10.Text = "Shear"
        '
        'ntxt_Floor_Btm_Wall_Lt_Eff_Shear
        '
        Me.ntxt_Floor_Btm_Wall_Lt_Eff_Shear.CheckRange = True
        Me.ntxt_Floor_Btm_Wall_Lt_Eff_Shear.DataErrExists = False
        Me.ntxt_Floor_Btm_Wall_Lt_Eff_Shear.Location = New System.Drawing.Point(441, 77)
        Me.ntxt_Floor_Btm_Wall_Lt_Eff_Shear.MaxValue = 100.0!
        Me.ntxt_Floor_Btm_Wall_Lt_Eff_Shear.MinValue = 0.0!
        Me.ntxt_Floor_Btm_Wall_Lt_Eff_Shear.Name = "ntxt_Floor_Btm_Wall_Lt_Eff_Shear"
        Me.ntxt_Floor_Btm_Wall_Lt_Eff_Shear.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_Floor_Btm_Wall_Lt_Eff_Shear.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_Floor_Btm_Wall_Lt_Eff_Shear.TabIndex = 22
        Me.ntxt_Floor_Btm_Wall_Lt_Eff_Shear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ntxt_Floor_Btm_Wall_Lt_Eff_Shear.VarName = Nothing
        '
        'ntxt_Floor_Btm_Corner_Eff_Shear
        '
        Me.ntxt_Floor_Btm_Corner_Eff_Shear.CheckRange = True
        Me.ntxt_Floor_Btm_Corner_Eff_Shear.DataErrExists = False
        Me.ntxt_Floor_Btm_Corner_Eff_Shear.Location = New System.Drawing.Point(441, 52)
        Me.ntxt_Floor_Btm_Corner_Eff_Shear.MaxValue = 100.0!
        Me.ntxt_Floor_Btm_Corner_Eff_Shear.MinValue = 0.0!
        Me.ntxt_Floor_Btm_Corner_Eff_Shear.Name = "ntxt_Floor_Btm_Corner_Eff_Shear"
        Me.ntxt_Floor_Btm_Corner_Eff_Shear.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_Floor_Btm_Corner_Eff_Shear.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_Floor_Btm_Corner_Eff_Shear.TabIndex = 21
        Me.ntxt_Floor_Btm_Corner_Eff_Shear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ntxt_Floor_Btm_Corner_Eff_Shear.VarName = Nothing
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(387, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(106, 13)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "Percent Effective (%)"
        '
        'ntxt_Floor_Btm_Wall_Lt_Eff_Flex
        '
        Me.ntxt_Floor_Btm_Wall_Lt_Eff_Flex.CheckRange = True
        Me.ntxt_Floor_Btm_Wall_Lt_Eff_Flex.DataErrExists = False
        Me.ntxt_Floor_Btm_Wall_Lt_Eff_Flex.Location = New System.Drawing.Point(375, 77)
        Me.ntxt_Floor_Btm_Wall_Lt_Eff_Flex.MaxValue = 100.0!
        Me.ntxt_Floor_Btm_Wall_Lt_Eff_Flex.MinValue = 0.0!
        Me.ntxt_Floor_Btm_Wall_Lt_Eff_Flex.Name = "ntxt_Floor_Btm_Wall_Lt_Eff_Flex"
        Me.ntxt_Floor_Btm_Wall_Lt_Eff_Flex.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_Floor_Btm_Wall_Lt_Eff_Flex.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_Floor_Btm_Wall_Lt_Eff_Flex.TabIndex = 17
        Me.ntxt_Floor_Btm_Wall_Lt_Eff_Flex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ntxt_Floor_Btm_Wall_Lt_Eff_Flex.VarName = Nothing
        '
        'ntxt_Floor_Btm_Corner_Eff_Flex
        '
        Me.ntxt_Floor_Btm_Corner_Eff_Flex.CheckRange = True
        Me.ntxt_Floor_Btm_Corner_Eff_Flex.DataErrExists = False
        Me.ntxt_Floor_Btm_Corner_Eff_Flex.Location = New System.Drawing.Point(375, 52)
        Me.ntxt_Floor_Btm_Corner_Eff_Flex.MaxValue = 100.0!
        Me.ntxt_Floor_Btm_Corner_Eff_Flex.MinValue = 0.0!
        Me.ntxt_Floor_Btm_Corner_Eff_Flex.Name = "ntxt_Floor_Btm_Corner_Eff_Flex"
        Me.ntxt_Floor_Btm_Corner_Eff_Flex.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_Floor_Btm_Corner_Eff_Flex.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_Floor_Btm_Corner_Eff_Flex.TabIndex = 16
        Me.ntxt_Floor_Btm_Corner_Eff_Flex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ntxt_Floor_Btm_Corner_Eff_Flex.VarName = Nothing
        '
        'ntxt_Floor_Top_Int_Eff_Flex
        '
        Me.ntxt_Floor_Top_Int_Eff_Flex.CheckRange = True
        Me.ntxt_Floor_Top_Int_Eff_Flex.DataErrExists = False
        Me.ntxt_Floor_Top_Int_Eff_Flex.Location = New System.Drawing.Point(375, 152)
        Me.ntxt_Floor_Top_Int_Eff_Flex.MaxValue = 100.0!
        Me.ntxt_Floor_Top_Int_Eff_Flex.MinValue = 0.0!
        Me.ntxt_Floor_Top_Int_Eff_Flex.Name = "ntxt_Floor_Top_Int_Eff_Flex"
        Me.ntxt_Floor_Top_Int_Eff_Flex.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_Floor_Top_Int_Eff_Flex.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_Floor_Top_Int_Eff_Flex.TabIndex = 20
        Me.ntxt_Floor_Top_Int_Eff_Flex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ntxt_Floor_Top_Int_Eff_Flex.VarName = Nothing
        '
        'ntxt_Floor_Top_Ext_Eff_Flex
        '
        Me.ntxt_Floor_Top_Ext_Eff_Flex.CheckRange = True
        Me.ntxt_Floor_Top_Ext_Eff_Flex.DataErrExists = False
        Me.ntxt_Floor_Top_Ext_Eff_Flex.Location = New System.Drawing.Point(375, 127)
        Me.ntxt_Floor_Top_Ext_Eff_Flex.MaxValue = 100.0!
        Me.ntxt_Floor_Top_Ext_Eff_Flex.MinValue = 0.0!
        Me.ntxt_Floor_Top_Ext_Eff_Flex.Name = "ntxt_Floor_Top_Ext_Eff_Flex"
        Me.ntxt_Floor_Top_Ext_Eff_Flex.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_Floor_Top_Ext_Eff_Flex.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_Floor_Top_Ext_Eff_Flex.TabIndex = 19
        Me.ntxt_Floor_Top_Ext_Eff_Flex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ntxt_Floor_Top_Ext_Eff_Flex.VarName = Nothing
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(375, 33)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 13)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "Flexure"
        '
        'ntxt_Floor_Btm_Wall_Lt_Spa
        '
        Me.ntxt_Floor_Btm_Wall_Lt_Spa.CheckRange = True
        Me.ntxt_Floor_Btm_Wall_Lt_Spa.DataErrExists = False
        Me.ntxt_Floor_Btm_Wall_Lt_Spa.Location = New System.Drawing.Point(309, 77)
        Me.ntxt_Floor_Btm_Wall_Lt_Spa.MaxValue = 24.0!
        Me.ntxt_Floor_Btm_Wall_Lt_Spa.MinValue = 3.0!
        Me.ntxt_Floor_Btm_Wall_Lt_Spa.Name = "ntxt_Floor_Btm_Wall_Lt_Spa"
        Me.ntxt_Floor_Btm_Wall_Lt_Spa.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_Floor_Btm_Wall_Lt_Spa.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_Floor_Btm_Wall_Lt_Spa.TabIndex = 12
        Me.ntxt_Floor_Btm_Wall_Lt_Spa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_Floor_Btm_Wall_Lt_Spa, "3 (Min.) / 24 (Max.)")
        Me.ntxt_Floor_Btm_Wall_Lt_Spa.VarName = Nothing
        '
        'cbo_Floor_Btm_Wall_Lt_Bar2
        '
        Me.cbo_Floor_Btm_Wall_Lt_Bar2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Floor_Btm_Wall_Lt_Bar2.FormattingEnabled = True
        Me.cbo_Floor_Btm_Wall_Lt_Bar2.Items.AddRange(New Object() {"None", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cbo_Floor_Btm_Wall_Lt_Bar2.Location = New System.Drawing.Point(248, 77)
        Me.cbo_Floor_Btm_Wall_Lt_Bar2.Name = "cbo_Floor_Btm_Wall_Lt_Bar2"
        Me.cbo_Floor_Btm_Wall_Lt_Bar2.Size = New System.Drawing.Size(52, 21)
        Me.cbo_Floor_Btm_Wall_Lt_Bar2.TabIndex = 7
        '
        'cbo_Floor_Btm_Wall_Lt_Bar1
        '
        Me.cbo_Floor_Btm_Wall_Lt_Bar1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Floor_Btm_Wall_Lt_Bar1.FormattingEnabled = True
        Me.cbo_Floor_Btm_Wall_Lt_Bar1.Items.AddRange(New Object() {"3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cbo_Floor_Btm_Wall_Lt_Bar1.Location = New System.Drawing.Point(187, 77)
        Me.cbo_Floor_Btm_Wall_Lt_Bar1.Name = "cbo_Floor_Btm_Wall_Lt_Bar1"
        Me.cbo_Floor_Btm_Wall_Lt_Bar1.Size = New System.Drawing.Size(52, 21)
        Me.cbo_Floor_Btm_Wall_Lt_Bar1.TabIndex = 2
        '
        'lbl_Floor_Btm_Wall_Lt
        '
        Me.lbl_Floor_Btm_Wall_Lt.AutoSize = True
        Me.lbl_Floor_Btm_Wall_Lt.Location = New System.Drawing.Point(6, 80)
        Me.lbl_Floor_Btm_Wall_Lt.Name = "lbl_Floor_Btm_Wall_Lt"
        Me.lbl_Floor_Btm_Wall_Lt.Size = New System.Drawing.Size(169, 13)
        Me.lbl_Floor_Btm_Wall_Lt.TabIndex = 17
        Me.lbl_Floor_Btm_Wall_Lt.Text = "Bottom - Interior Wall - Exterior Cell"
        '
        'ntxt_Floor_Btm_Corner_Spa
        '
        Me.ntxt_Floor_Btm_Corner_Spa.CheckRange = True
        Me.ntxt_Floor_Btm_Corner_Spa.DataErrExists = False
        Me.ntxt_Floor_Btm_Corner_Spa.Location = New System.Drawing.Point(309, 52)
        Me.ntxt_Floor_Btm_Corner_Spa.MaxValue = 24.0!
        Me.ntxt_Floor_Btm_Corner_Spa.MinValue = 3.0!
        Me.ntxt_Floor_Btm_Corner_Spa.Name = "ntxt_Floor_Btm_Corner_Spa"
        Me.ntxt_Floor_Btm_Corner_Spa.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_Floor_Btm_Corner_Spa.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_Floor_Btm_Corner_Spa.TabIndex = 11
        Me.ntxt_Floor_Btm_Corner_Spa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_Floor_Btm_Corner_Spa, "3 (Min.) / 24 (Max.)")
        Me.ntxt_Floor_Btm_Corner_Spa.VarName = Nothing
        '
        'cbo_Floor_Btm_Corner_Bar2
        '
        Me.cbo_Floor_Btm_Corner_Bar2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Floor_Btm_Corner_Bar2.FormattingEnabled = True
        Me.cbo_Floor_Btm_Corner_Bar2.Items.AddRange(New Object() {"None", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cbo_Floor_Btm_Corner_Bar2.Location = New System.Drawing.Point(248, 52)
        Me.cbo_Floor_Btm_Corner_Bar2.Name = "cbo_Floor_Btm_Corner_Bar2"
        Me.cbo_Floor_Btm_Corner_Bar2.Size = New System.Drawing.Size(52, 21)
        Me.cbo_Floor_Btm_Corner_Bar2.TabIndex = 6
        '
        'cbo_Floor_Btm_Corner_Bar1
        '
        Me.cbo_Floor_Btm_Corner_Bar1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Floor_Btm_Corner_Bar1.FormattingEnabled = True
        Me.cbo_Floor_Btm_Corner_Bar1.Items.AddRange(New Object() {"3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cbo_Floor_Btm_Corner_Bar1.Location = New System.Drawing.Point(187, 52)
        Me.cbo_Floor_Btm_Corner_Bar1.Name = "cbo_Floor_Btm_Corner_Bar1"
        Me.cbo_Floor_Btm_Corner_Bar1.Size = New System.Drawing.Size(52, 21)
        Me.cbo_Floor_Btm_Corner_Bar1.TabIndex = 1
        '
        'lbl_Floor_Btm_Corner
        '
        Me.lbl_Floor_Btm_Corner.AutoSize = True
        Me.lbl_Floor_Btm_Corner.Location = New System.Drawing.Point(6, 55)
        Me.lbl_Floor_Btm_Corner.Name = "lbl_Floor_Btm_Corner"
        Me.lbl_Floor_Btm_Corner.Size = New System.Drawing.Size(80, 13)
        Me.lbl_Floor_Btm_Corner.TabIndex = 13
        Me.lbl_Floor_Btm_Corner.Text = "Bottom - Corner"
        '
        'ntxt_Floor_Top_Int_Spa
        '
        Me.ntxt_Floor_Top_Int_Spa.CheckRange = True
        Me.ntxt_Floor_Top_Int_Spa.DataErrExists = False
        Me.ntxt_Floor_Top_Int_Spa.Location = New System.Drawing.Point(309, 152)
        Me.ntxt_Floor_Top_Int_Spa.MaxValue = 24.0!
        Me.ntxt_Floor_Top_Int_Spa.MinValue = 3.0!
        Me.ntxt_Floor_Top_Int_Spa.Name = "ntxt_Floor_Top_Int_Spa"
        Me.ntxt_Floor_Top_Int_Spa.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_Floor_Top_Int_Spa.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_Floor_Top_Int_Spa.TabIndex = 15
        Me.ntxt_Floor_Top_Int_Spa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_Floor_Top_Int_Spa, "3 (Min.) / 24 (Max.)")
        Me.ntxt_Floor_Top_Int_Spa.VarName = Nothing
        '
        'cbo_Floor_Top_Int_Bar2
        '
        Me.cbo_Floor_Top_Int_Bar2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Floor_Top_Int_Bar2.FormattingEnabled = True
        Me.cbo_Floor_Top_Int_Bar2.Items.AddRange(New Object() {"None", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cbo_Floor_Top_Int_Bar2.Location = New System.Drawing.Point(248, 152)
        Me.cbo_Floor_Top_Int_Bar2.Name = "cbo_Floor_Top_Int_Bar2"
        Me.cbo_Floor_Top_Int_Bar2.Size = New System.Drawing.Size(52, 21)
        Me.cbo_Floor_Top_Int_Bar2.TabIndex = 10
        '
        'cbo_Floor_Top_Int_Bar1
        '
        Me.cbo_Floor_Top_Int_Bar1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Floor_Top_Int_Bar1.FormattingEnabled = True
        Me.cbo_Floor_Top_Int_Bar1.Items.AddRange(New Object() {"3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cbo_Floor_Top_Int_Bar1.Location = New System.Drawing.Point(187, 152)
        Me.cbo_Floor_Top_Int_Bar1.Name = "cbo_Floor_Top_Int_Bar1"
        Me.cbo_Floor_Top_Int_Bar1.Size = New System.Drawing.Size(52, 21)
        Me.cbo_Floor_Top_Int_Bar1.TabIndex = 5
        '
        'lbl_Floor_Top_Int
        '
        Me.lbl_Floor_Top_Int.AutoSize = True
        Me.lbl_Floor_Top_Int.Location = New System.Drawing.Point(6, 155)
        Me.lbl_Floor_Top_Int.Name = "lbl_Floor_Top_Int"
        Me.lbl_Floor_Top_Int.Size = New System.Drawing.Size(136, 13)
        Me.lbl_Floor_Top_Int.TabIndex = 9
        Me.lbl_Floor_Top_Int.Text = "Top - Midspan - Interior Cell"
        '
        'ntxt_Floor_Top_Ext_Spa
        '
        Me.ntxt_Floor_Top_Ext_Spa.CheckRange = True
        Me.ntxt_Floor_Top_Ext_Spa.DataErrExists = False
        Me.ntxt_Floor_Top_Ext_Spa.Location = New System.Drawing.Point(309, 127)
        Me.ntxt_Floor_Top_Ext_Spa.MaxValue = 24.0!
        Me.ntxt_Floor_Top_Ext_Spa.MinValue = 3.0!
        Me.ntxt_Floor_Top_Ext_Spa.Name = "ntxt_Floor_Top_Ext_Spa"
        Me.ntxt_Floor_Top_Ext_Spa.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_Floor_Top_Ext_Spa.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_Floor_Top_Ext_Spa.TabIndex = 14
        Me.ntxt_Floor_Top_Ext_Spa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_Floor_Top_Ext_Spa, "3 (Min.) / 24 (Max.)")
        Me.ntxt_Floor_Top_Ext_Spa.VarName = Nothing
        '
        'cbo_Floor_Top_Ext_Bar2
        '
        Me.cbo_Floor_Top_Ext_Bar2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Floor_Top_Ext_Bar2.FormattingEnabled = True
        Me.cbo_Floor_Top_Ext_Bar2.Items.AddRange(New Object() {"None", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cbo_Floor_Top_Ext_Bar2.Location = New System.Drawing.Point(248, 127)
        Me.cbo_Floor_Top_Ext_Bar2.Name = "cbo_Floor_Top_Ext_Bar2"
        Me.cbo_Floor_Top_Ext_Bar2.Size = New System.Drawing.Size(52, 21)
        Me.cbo_Floor_Top_Ext_Bar2.TabIndex = 9
        '
        'cbo_Floor_Top_Ext_Bar1
        '
        Me.cbo_Floor_Top_Ext_Bar1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Floor_Top_Ext_Bar1.FormattingEnabled = True
        Me.cbo_Floor_Top_Ext_Bar1.Items.AddRange(New Object() {"3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cbo_Floor_Top_Ext_Bar1.Location = New System.Drawing.Point(187, 127)
        Me.cbo_Floor_Top_Ext_Bar1.Name = "cbo_Floor_Top_Ext_Bar1"
        Me.cbo_Floor_Top_Ext_Bar1.Size = New System.Drawing.Size(52, 21)
        Me.cbo_Floor_Top_Ext_Bar1.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(306, 33)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(63, 13)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Spacing (in)"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(245, 33)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(55, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Bar 2 Size"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(184, 33)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(55, 13)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Bar 1 Size"
        '
        'lbl_Floor_Top_Ext
        '
        Me.lbl_Floor_Top_Ext.AutoSize = True
        Me.lbl_Floor_Top_Ext.Location = New System.Drawing.Point(6, 130)
        Me.lbl_Floor_Top_Ext.Name = "lbl_Floor_Top_Ext"
        Me.lbl_Floor_Top_Ext.Size = New System.Drawing.Size(139, 13)
        Me.lbl_Floor_Top_Ext.TabIndex = 0
        Me.lbl_Floor_Top_Ext.Text = "Top - Midspan - Exterior Cell"
        '
        'gbox_ExtWall
        '
        Me.gbox_ExtWall.Controls.Add(Me.ntxt_ExtWall_MidHeight_Spa)
        Me.gbox_ExtWall.Controls.Add(Me.cbo_ExtWall_MidHeight_Bar2)
        Me.gbox_ExtWall.Controls.Add(Me.cbo_ExtWall_MidHeight_Bar1)
        Me.gbox_ExtWall.Controls.Add(Me.lbl_ExtWall_MidHeight)
        Me.gbox_ExtWall.Controls.Add(Me.ntxt_ExtWall_BtmCorner_Spa)
        Me.gbox_ExtWall.Controls.Add(Me.cbo_ExtWall_BtmCorner_Bar2)
        Me.gbox_ExtWall.Controls.Add(Me.cbo_ExtWall_BtmCorner_Bar1)
        Me.gbox_ExtWall.Controls.Add(Me.lbl_ExtWall_BtmCorner)
        Me.gbox_ExtWall.Controls.Add(Me.ntxt_ExtWall_TopCorner_Spa)
        Me.gbox_ExtWall.Controls.Add(Me.cbo_ExtWall_TopCorner_Bar2)
        Me.gbox_ExtWall.Controls.Add(Me.cbo_ExtWall_TopCorner_Bar1)
        Me.gbox_ExtWall.Controls.Add(Me.Label19)
        Me.gbox_ExtWall.Controls.Add(Me.Label20)
        Me.gbox_ExtWall.Controls.Add(Me.Label21)
        Me.gbox_ExtWall.Controls.Add(Me.lbl_ExtWall_TopCorner)
        Me.gbox_ExtWall.Location = New System.Drawing.Point(524, 8)
        Me.gbox_ExtWall.Name = "gbox_ExtWall"
        Me.gbox_ExtWall.Size = New System.Drawing.Size(358, 115)
        Me.gbox_ExtWall.TabIndex = 3
        Me.gbox_ExtWall.TabStop = False
        Me.gbox_ExtWall.Text = "Exterior Wall"
        '
        'ntxt_ExtWall_MidHeight_Spa
        '
        Me.ntxt_ExtWall_MidHeight_Spa.CheckRange = True
        Me.ntxt_ExtWall_MidHeight_Spa.DataErrExists = False
        Me.ntxt_ExtWall_MidHeight_Spa.Location = New System.Drawing.Point(289, 85)
        Me.ntxt_ExtWall_MidHeight_Spa.MaxValue = 24.0!
        Me.ntxt_ExtWall_MidHeight_Spa.MinValue = 3.0!
        Me.ntxt_ExtWall_MidHeight_Spa.Name = "ntxt_ExtWall_MidHeight_Spa"
        Me.ntxt_ExtWall_MidHeight_Spa.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_ExtWall_MidHeight_Spa.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_ExtWall_MidHeight_Spa.TabIndex = 9
        Me.ntxt_ExtWall_MidHeight_Spa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_ExtWall_MidHeight_Spa, "3 (Min.) / 24 (Max.)")
        Me.ntxt_ExtWall_MidHeight_Spa.VarName = Nothing
        '
        'cbo_ExtWall_MidHeight_Bar2
        '
        Me.cbo_ExtWall_MidHeight_Bar2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ExtWall_MidHeight_Bar2.FormattingEnabled = True
        Me.cbo_ExtWall_MidHeight_Bar2.Items.AddRange(New Object() {"None", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cbo_ExtWall_MidHeight_Bar2.Location = New System.Drawing.Point(228, 85)
        Me.cbo_ExtWall_MidHeight_Bar2.Name = "cbo_ExtWall_MidHeight_Bar2"
        Me.cbo_ExtWall_MidHeight_Bar2.Size = New System.Drawing.Size(52, 21)
        Me.cbo_ExtWall_MidHeight_Bar2.TabIndex = 6
        '
        'cbo_ExtWall_MidHeight_Bar1
        '
        Me.cbo_ExtWall_MidHeight_Bar1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ExtWall_MidHeight_Bar1.FormattingEnabled = True
        Me.cbo_ExtWall_MidHeight_Bar1.Items.AddRange(New Object() {"3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cbo_ExtWall_MidHeight_Bar1.Location = New System.Drawing.Point(167, 85)
        Me.cbo_ExtWall_MidHeight_Bar1.Name = "cbo_ExtWall_MidHeight_Bar1"
        Me.cbo_ExtWall_MidHeight_Bar1.Size = New System.Drawing.Size(52, 21)
        Me.cbo_ExtWall_MidHeight_Bar1.TabIndex = 3
        '
        'lbl_ExtWall_MidHeight
        '
        Me.lbl_ExtWall_MidHeight.AutoSize = True
        Me.lbl_ExtWall_MidHeight.Location = New System.Drawing.Point(6, 88)
        Me.lbl_ExtWall_MidHeight.Name = "lbl_ExtWall_MidHeight"
        Me.lbl_ExtWall_MidHeight.Size = New System.Drawing.Size(122, 13)
        Me.lbl_ExtWall_MidHeight.TabIndex = 13
        Me.lbl_ExtWall_MidHeight.Text = "Inside Face - Mid-Height"
        '
        'ntxt_ExtWall_BtmCorner_Spa
        '
        Me.ntxt_ExtWall_BtmCorner_Spa.CheckRange = True
        Me.ntxt_ExtWall_BtmCorner_Spa.DataErrExists = False
        Me.ntxt_ExtWall_BtmCorner_Spa.Location = New System.Drawing.Point(289, 60)
        Me.ntxt_ExtWall_BtmCorner_Spa.MaxValue = 24.0!
        Me.ntxt_ExtWall_BtmCorner_Spa.MinValue = 3.0!
        Me.ntxt_ExtWall_BtmCorner_Spa.Name = "ntxt_ExtWall_BtmCorner_Spa"
        Me.ntxt_ExtWall_BtmCorner_Spa.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_ExtWall_BtmCorner_Spa.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_ExtWall_BtmCorner_Spa.TabIndex = 8
        Me.ntxt_ExtWall_BtmCorner_Spa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_ExtWall_BtmCorner_Spa, "3 (Min.) / 24 (Max.)")
        Me.ntxt_ExtWall_BtmCorner_Spa.VarName = Nothing
        '
        'cbo_ExtWall_BtmCorner_Bar2
        '
        Me.cbo_ExtWall_BtmCorner_Bar2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ExtWall_BtmCorner_Bar2.FormattingEnabled = True
        Me.cbo_ExtWall_BtmCorner_Bar2.Items.AddRange(New Object() {"None", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cbo_ExtWall_BtmCorner_Bar2.Location = New System.Drawing.Point(228, 60)
        Me.cbo_ExtWall_BtmCorner_Bar2.Name = "cbo_ExtWall_BtmCorner_Bar2"
        Me.cbo_ExtWall_BtmCorner_Bar2.Size = New System.Drawing.Size(52, 21)
        Me.cbo_ExtWall_BtmCorner_Bar2.TabIndex = 5
        '
        'cbo_ExtWall_BtmCorner_Bar1
        '
        Me.cbo_ExtWall_BtmCorner_Bar1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ExtWall_BtmCorner_Bar1.FormattingEnabled = True
        Me.cbo_ExtWall_BtmCorner_Bar1.Items.AddRange(New Object() {"3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cbo_ExtWall_BtmCorner_Bar1.Location = New System.Drawing.Point(167, 60)
        Me.cbo_ExtWall_BtmCorner_Bar1.Name = "cbo_ExtWall_BtmCorner_Bar1"
        Me.cbo_ExtWall_BtmCorner_Bar1.Size = New System.Drawing.Size(52, 21)
        Me.cbo_ExtWall_BtmCorner_Bar1.TabIndex = 2
        '
        'lbl_ExtWall_BtmCorner
        '
        Me.lbl_ExtWall_BtmCorner.AutoSize = True
        Me.lbl_ExtWall_BtmCorner.Location = New System.Drawing.Point(6, 63)
        Me.lbl_ExtWall_BtmCorner.Name = "lbl_ExtWall_BtmCorner"
        Me.lbl_ExtWall_BtmCorner.Size = New System.Drawing.Size(146, 13)
        Me.lbl_ExtWall_BtmCorner.TabIndex = 9
        Me.lbl_ExtWall_BtmCorner.Text = "Outside Face - Bottom Corner"
        '
        'ntxt_ExtWall_TopCorner_Spa
        '
        Me.ntxt_ExtWall_TopCorner_Spa.CheckRange = True
        Me.ntxt_ExtWall_TopCorner_Spa.DataErrExists = False
        Me.ntxt_ExtWall_TopCorner_Spa.Location = New System.Drawing.Point(289, 35)
        Me.ntxt_ExtWall_TopCorner_Spa.MaxValue = 24.0!
        Me.ntxt_ExtWall_TopCorner_Spa.MinValue = 3.0!
        Me.ntxt_ExtWall_TopCorner_Spa.Name = "ntxt_ExtWall_TopCorner_Spa"
        Me.ntxt_ExtWall_TopCorner_Spa.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_ExtWall_TopCorner_Spa.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_ExtWall_TopCorner_Spa.TabIndex = 7
        Me.ntxt_ExtWall_TopCorner_Spa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_ExtWall_TopCorner_Spa, "3 (Min.) / 24 (Max.)")
        Me.ntxt_ExtWall_TopCorner_Spa.VarName = Nothing
        '
        'cbo_ExtWall_TopCorner_Bar2
        '
        Me.cbo_ExtWall_TopCorner_Bar2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ExtWall_TopCorner_Bar2.FormattingEnabled = True
        Me.cbo_ExtWall_TopCorner_Bar2.Items.AddRange(New Object() {"None", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cbo_ExtWall_TopCorner_Bar2.Location = New System.Drawing.Point(228, 35)
        Me.cbo_ExtWall_TopCorner_Bar2.Name = "cbo_ExtWall_TopCorner_Bar2"
        Me.cbo_ExtWall_TopCorner_Bar2.Size = New System.Drawing.Size(52, 21)
        Me.cbo_ExtWall_TopCorner_Bar2.TabIndex = 4
        '
        'cbo_ExtWall_TopCorner_Bar1
        '
        Me.cbo_ExtWall_TopCorner_Bar1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ExtWall_TopCorner_Bar1.FormattingEnabled = True
        Me.cbo_ExtWall_TopCorner_Bar1.Items.AddRange(New Object() {"3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cbo_ExtWall_TopCorner_Bar1.Location = New System.Drawing.Point(167, 35)
        Me.cbo_ExtWall_TopCorner_Bar1.Name = "cbo_ExtWall_TopCorner_Bar1"
        Me.cbo_ExtWall_TopCorner_Bar1.Size = New System.Drawing.Size(52, 21)
        Me.cbo_ExtWall_TopCorner_Bar1.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(286, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(63, 13)
        Me.Label19.TabIndex = 3
        Me.Label19.Text = "Spacing (in)"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(225, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(55, 13)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "Bar 2 Size"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(164, 16)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(55, 13)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "Bar 1 Size"
        '
        'lbl_ExtWall_TopCorner
        '
        Me.lbl_ExtWall_TopCorner.AutoSize = True
        Me.lbl_ExtWall_TopCorner.Location = New System.Drawing.Point(6, 38)
        Me.lbl_ExtWall_TopCorner.Name = "lbl_ExtWall_TopCorner"
        Me.lbl_ExtWall_TopCorner.Size = New System.Drawing.Size(132, 13)
        Me.lbl_ExtWall_TopCorner.TabIndex = 0
        Me.lbl_ExtWall_TopCorner.Text = "Outside Face - Top Corner"
        '
        'gbox_IntWall
        '
        Me.gbox_IntWall.Controls.Add(Me.ntxt_IntWall_Spa)
        Me.gbox_IntWall.Controls.Add(Me.cbo_IntWall_Bar2)
        Me.gbox_IntWall.Controls.Add(Me.cbo_IntWall_Bar1)
        Me.gbox_IntWall.Controls.Add(Me.Label24)
        Me.gbox_IntWall.Controls.Add(Me.Label25)
        Me.gbox_IntWall.Controls.Add(Me.Label26)
        Me.gbox_IntWall.Controls.Add(Me.lbl_IntWall)
        Me.gbox_IntWall.Location = New System.Drawing.Point(524, 129)
        Me.gbox_IntWall.Name = "gbox_IntWall"
        Me.gbox_IntWall.Size = New System.Drawing.Size(358, 65)
        Me.gbox_IntWall.TabIndex = 4
        Me.gbox_IntWall.TabStop = False
        Me.gbox_IntWall.Text = "Interior Wall"
        '
        'ntxt_IntWall_Spa
        '
        Me.ntxt_IntWall_Spa.CheckRange = True
        Me.ntxt_IntWall_Spa.DataErrExists = False
        Me.ntxt_IntWall_Spa.Location = New System.Drawing.Point(289, 35)
        Me.ntxt_IntWall_Spa.MaxValue = 24.0!
        Me.ntxt_IntWall_Spa.MinValue = 3.0!
        Me.ntxt_IntWall_Spa.Name = "ntxt_IntWall_Spa"
        Me.ntxt_IntWall_Spa.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_IntWall_Spa.Size = New System.Drawing.Size(60, 20)
        Me.ntxt_IntWall_Spa.TabIndex = 3
        Me.ntxt_IntWall_Spa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_IntWall_Spa, "3 (Min.) / 24 (Max.)")
        Me.ntxt_IntWall_Spa.VarName = Nothing
        '
        'cbo_IntWall_Bar2
        '
        Me.cbo_IntWall_Bar2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_IntWall_Bar2.FormattingEnabled = True
        Me.cbo_IntWall_Bar2.Items.AddRange(New Object() {"None", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cbo_IntWall_Bar2.Location = New System.Drawing.Point(228, 35)
        Me.cbo_IntWall_Bar2.Name = "cbo_IntWall_Bar2"
        Me.cbo_IntWall_Bar2.Size = New System.Drawing.Size(52, 21)
        Me.cbo_IntWall_Bar2.TabIndex = 2
        '
        'cbo_IntWall_Bar1
        '
        Me.cbo_IntWall_Bar1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_IntWall_Bar1.FormattingEnabled = True
        Me.cbo_IntWall_Bar1.Items.AddRange(New Object() {"3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cbo_IntWall_Bar1.Location = New System.Drawing.Point(167, 35)
        Me.cbo_IntWall_Bar1.Name = "cbo_IntWall_Bar1"
        Me.cbo_IntWall_Bar1.Size = New System.Drawing.Size(52, 21)
        Me.cbo_IntWall_Bar1.TabIndex = 1
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(286, 16)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(63, 13)
        Me.Label24.TabIndex = 3
        Me.Label24.Text = "Spacing (in)"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(225, 16)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(55, 13)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "Bar 2 Size"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(164, 16)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(55, 13)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "Bar 1 Size"
        '
        'lbl_IntWall
        '
        Me.lbl_IntWall.AutoSize = True
        Me.lbl_IntWall.Location = New System.Drawing.Point(6, 38)
        Me.lbl_IntWall.Name = "lbl_IntWall"
        Me.lbl_IntWall.Size = New System.Drawing.Size(54, 13)
        Me.lbl_IntWall.TabIndex = 0
        Me.lbl_IntWall.Text = "One Face"
        '
        'btn_Close
        '
        Me.btn_Close.Location = New System.Drawing.Point(345, 384)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(75, 23)
        Me.btn_Close.TabIndex = 5
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'btn_RestoreDefaults
        '
        Me.btn_RestoreDefaults.Location = New System.Drawing.Point(426, 384)
        Me.btn_RestoreDefaults.Name = "btn_RestoreDefaults"
        Me.btn_RestoreDefaults.Size = New System.Drawing.Size(99, 23)
        Me.btn_RestoreDefaults.TabIndex = 6
        Me.btn_RestoreDefaults.Text = "Restore Defaults"
        Me.btn_RestoreDefaults.UseVisualStyleBackColor = True
        '
        'btn_UpdateCritSec
        '
        Me.btn_UpdateCritSec.Location = New System.Drawing.Point(131, 148)
        Me.btn_UpdateCritSec.Name = "btn_UpdateCritSec"
        Me.btn_UpdateCritSec.Size = New System.Drawing.Size(75, 23)
        Me.btn_UpdateCritSec.TabIndex = 7
        Me.btn_UpdateCritSec.Text = "Update"
        Me.btn_UpdateCritSec.UseVisualStyleBackColor = True
        '
        'txt_CritSec
        '
        Me.txt_CritSec.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CritSec.Location = New System.Drawing.Point(6, 19)
        Me.txt_CritSec.Multiline = True
        Me.txt_CritSec.Name = "txt_CritSec"
        Me.txt_CritSec.ReadOnly = True
        Me.txt_CritSec.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_CritSec.Size = New System.Drawing.Size(343, 123)
        Me.txt_CritSec.TabIndex = 8
        '
        'gbox_CritSec
        '
        Me.gbox_CritSec.Controls.Add(Me.btn_UpdateCritSec)
        Me.gbox_CritSec.Controls.Add(Me.txt_CritSec)
        Me.gbox_CritSec.Location = New System.Drawing.Point(524, 201)
        Me.gbox_CritSec.Name = "gbox_CritSec"
        Me.gbox_CritSec.Size = New System.Drawing.Size(358, 177)
        Me.gbox_CritSec.TabIndex = 9
        Me.gbox_CritSec.TabStop = False
        Me.gbox_CritSec.Text = "Critical Section Locations"
        '
        'frm_19_RatingReinfInput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(890, 414)
        Me.Controls.Add(Me.btn_RestoreDefaults)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.gbox_IntWall)
        Me.Controls.Add(Me.gbox_ExtWall)
        Me.Controls.Add(Me.gbox_Floor)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.gbox_Slab)
        Me.Controls.Add(Me.gbox_CritSec)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_19_RatingReinfInput"
        Me.Text = "Reinforcing"
        Me.gbox_Slab.ResumeLayout(False)
        Me.gbox_Slab.PerformLayout()
        Me.gbox_Floor.ResumeLayout(False)
        Me.gbox_Floor.PerformLayout()
        Me.gbox_ExtWall.ResumeLayout(False)
        Me.gbox_ExtWall.PerformLayout()
        Me.gbox_IntWall.ResumeLayout(False)
        Me.gbox_IntWall.PerformLayout()
        Me.gbox_CritSec.ResumeLayout(False)
        Me.gbox_CritSec.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
