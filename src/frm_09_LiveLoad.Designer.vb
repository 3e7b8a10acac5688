<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_09_LiveLoad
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_09_LiveLoad))
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.chklst_Vehicles = New System.Windows.Forms.CheckedListBox()
        Me.lbl_FillInterFactorCbo = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbo_LLSoilPressDistrib = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chk_DisregardLL = New System.Windows.Forms.CheckBox()
        Me.chk_DisappearingAxle = New System.Windows.Forms.CheckBox()
        Me.chk_OverlappingAxleLoadsMerged = New System.Windows.Forms.CheckBox()
        Me.chk_DistributeParallelToSpan = New System.Windows.Forms.CheckBox()
        Me.chk_LaneLoadApplied = New System.Windows.Forms.CheckBox()
        Me.chk_IMApplied = New System.Windows.Forms.CheckBox()
        Me.lbl_MaxPercentIM = New System.Windows.Forms.Label()
        Me.lbl_MaxFillDepthIM = New System.Windows.Forms.Label()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cbo_LLDistCode = New System.Windows.Forms.ComboBox()
        Me.lbl_LLDistCode = New System.Windows.Forms.Label()
        Me.lbl_FillInterFactor = New System.Windows.Forms.Label()
        Me.cbo_FillInterFactor = New System.Windows.Forms.ComboBox()
        Me.lbl_TirePatchWidth = New System.Windows.Forms.Label()
        Me.lbl_TirePatchLength = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lbl_AxleSpacingIncrement = New System.Windows.Forms.Label()
        Me.chk_VariableAxleSpacing = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.chk_ConstSurchargeDepth = New System.Windows.Forms.CheckBox()
        Me.lbl_ConstSurchargeDepth = New System.Windows.Forms.Label()
        Me.btn_RestoreDefaults = New System.Windows.Forms.Button()
        Me.btn_AddTruck = New System.Windows.Forms.Button()
        Me.btn_LoadLibrary = New System.Windows.Forms.Button()
        Me.btn_EditTruck = New System.Windows.Forms.Button()
        Me.btn_DeleteTruck = New System.Windows.Forms.Button()
        Me.btn_SaveLibrary = New System.Windows.Forms.Button()
        Me.ntxt_ConstSurchargeDepth = New IxtaVan.NumericTextBox()
        Me.ntxt_AxleSpacingIncrement = New IxtaVan.NumericTextBox()
        Me.ntxt_MaxStepDist = New IxtaVan.NumericTextBox()
        Me.ntxt_TirePatchWidth = New IxtaVan.NumericTextBox()
        Me.ntxt_TirePatchLength = New IxtaVan.NumericTextBox()
        Me.ntxt_FillInterFactor = New IxtaVan.NumericTextBox()
        Me.ntxt_MaxFillDepthIM = New IxtaVan.NumericTextBox()
        Me.ntxt_MaxPercentIM = New IxtaVan.NumericTextBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        '
        'chklst_Vehicles
        '
        Me.chklst_Vehicles.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.chklst_Vehicles.CheckOnClick = True
        Me.chklst_Vehicles.FormattingEnabled = True
        Me.chklst_Vehicles.Location = New System.Drawing.Point(8, 16)
        Me.chklst_Vehicles.Name = "chklst_Vehicles"
        Me.chklst_Vehicles.Size = New System.Drawing.Size(170, 150)
        Me.chklst_Vehicles.TabIndex = 0
        '
        'lbl_FillInterFactorCbo
        '
        Me.lbl_FillInterFactorCbo.AutoSize = True
        Me.lbl_FillInterFactorCbo.Location = New System.Drawing.Point(6, 19)
        Me.lbl_FillInterFactorCbo.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_FillInterFactorCbo.Name = "lbl_FillInterFactorCbo"
        Me.lbl_FillInterFactorCbo.Size = New System.Drawing.Size(105, 13)
        Me.lbl_FillInterFactorCbo.TabIndex = 2
        Me.lbl_FillInterFactorCbo.Text = "Fill Interaction Factor"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 19)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(173, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Live Load Step Distance (Max.) (in)"
        '
        'cbo_LLSoilPressDistrib
        '
        Me.cbo_LLSoilPressDistrib.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_LLSoilPressDistrib.FormattingEnabled = True
        Me.cbo_LLSoilPressDistrib.Items.AddRange(New Object() {"Rigid Body", "Uniform"})
        Me.cbo_LLSoilPressDistrib.Location = New System.Drawing.Point(9, 84)
        Me.cbo_LLSoilPressDistrib.Name = "cbo_LLSoilPressDistrib"
        Me.cbo_LLSoilPressDistrib.Size = New System.Drawing.Size(121, 21)
        Me.cbo_LLSoilPressDistrib.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 65)
        Me.Label7.Margin = New System.Windows.Forms.Padding(3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(216, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Distribution Pattern for Soil Pressure on Floor"
        '
        'chk_DisregardLL
        '
        Me.chk_DisregardLL.AutoSize = True
        Me.chk_DisregardLL.Location = New System.Drawing.Point(9, 207)
        Me.chk_DisregardLL.Name = "chk_DisregardLL"
        Me.chk_DisregardLL.Size = New System.Drawing.Size(216, 17)
        Me.chk_DisregardLL.TabIndex = 6
        Me.chk_DisregardLL.Text = "Neglect Live Load as Permitted by Code"
        Me.chk_DisregardLL.UseVisualStyleBackColor = True
        '
        'chk_DisappearingAxle
        '
        Me.chk_DisappearingAxle.AutoSize = True
        Me.chk_DisappearingAxle.Location = New System.Drawing.Point(9, 64)
        Me.chk_DisappearingAxle.Name = "chk_DisappearingAxle"
        Me.chk_DisappearingAxle.Size = New System.Drawing.Size(200, 17)
        Me.chk_DisappearingAxle.TabIndex = 2
        Me.chk_DisappearingAxle.Text = "Account for Disappearing Axle Effect"
        Me.chk_DisappearingAxle.UseVisualStyleBackColor = True
        '
        'chk_OverlappingAxleLoadsMerged
        '
        Me.chk_OverlappingAxleLoadsMerged.AutoSize = True
        Me.chk_OverlappingAxleLoadsMerged.Location = New System.Drawing.Point(9, 230)
        Me.chk_OverlappingAxleLoadsMerged.Name = "chk_OverlappingAxleLoadsMerged"
        Me.chk_OverlappingAxleLoadsMerged.Size = New System.Drawing.Size(224, 17)
        Me.chk_OverlappingAxleLoadsMerged.TabIndex = 7
        Me.chk_OverlappingAxleLoadsMerged.Text = "Merge Overlapping Distributed Axle Loads"
        Me.chk_OverlappingAxleLoadsMerged.UseVisualStyleBackColor = True
        '
        'chk_DistributeParallelToSpan
        '
        Me.chk_DistributeParallelToSpan.AutoSize = True
        Me.chk_DistributeParallelToSpan.Location = New System.Drawing.Point(9, 253)
        Me.chk_DistributeParallelToSpan.Name = "chk_DistributeParallelToSpan"
        Me.chk_DistributeParallelToSpan.Size = New System.Drawing.Size(298, 17)
        Me.chk_DistributeParallelToSpan.TabIndex = 8
        Me.chk_DistributeParallelToSpan.Text = "Distribute Axle Loads Parallel to Span for Fill Heights < 2 ft"
        Me.chk_DistributeParallelToSpan.UseVisualStyleBackColor = True
        '
        'chk_LaneLoadApplied
        '
        Me.chk_LaneLoadApplied.AutoSize = True
        Me.chk_LaneLoadApplied.Location = New System.Drawing.Point(9, 88)
        Me.chk_LaneLoadApplied.Name = "chk_LaneLoadApplied"
        Me.chk_LaneLoadApplied.Size = New System.Drawing.Size(144, 17)
        Me.chk_LaneLoadApplied.TabIndex = 3
        Me.chk_LaneLoadApplied.Text = "Include HL93 Lane Load"
        Me.chk_LaneLoadApplied.UseVisualStyleBackColor = True
        '
        'chk_IMApplied
        '
        Me.chk_IMApplied.AutoSize = True
        Me.chk_IMApplied.Location = New System.Drawing.Point(9, 18)
        Me.chk_IMApplied.Name = "chk_IMApplied"
        Me.chk_IMApplied.Size = New System.Drawing.Size(184, 17)
        Me.chk_IMApplied.TabIndex = 1
        Me.chk_IMApplied.Text = "Include Dynamic Load Allowance"
        Me.chk_IMApplied.UseVisualStyleBackColor = True
        '
        'lbl_MaxPercentIM
        '
        Me.lbl_MaxPercentIM.AutoSize = True
        Me.lbl_MaxPercentIM.Location = New System.Drawing.Point(6, 42)
        Me.lbl_MaxPercentIM.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_MaxPercentIM.Name = "lbl_MaxPercentIM"
        Me.lbl_MaxPercentIM.Size = New System.Drawing.Size(150, 13)
        Me.lbl_MaxPercentIM.TabIndex = 21
        Me.lbl_MaxPercentIM.Text = "Max. Percentage of Live Load"
        '
        'lbl_MaxFillDepthIM
        '
        Me.lbl_MaxFillDepthIM.AutoSize = True
        Me.lbl_MaxFillDepthIM.Location = New System.Drawing.Point(6, 87)
        Me.lbl_MaxFillDepthIM.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_MaxFillDepthIM.Name = "lbl_MaxFillDepthIM"
        Me.lbl_MaxFillDepthIM.Size = New System.Drawing.Size(192, 13)
        Me.lbl_MaxFillDepthIM.TabIndex = 23
        Me.lbl_MaxFillDepthIM.Text = "Neglect for Fill Depths Greater Than (ft)"
        '
        'btn_Close
        '
        Me.btn_Close.Location = New System.Drawing.Point(297, 388)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(75, 23)
        Me.btn_Close.TabIndex = 11
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ntxt_MaxFillDepthIM)
        Me.GroupBox1.Controls.Add(Me.ntxt_MaxPercentIM)
        Me.GroupBox1.Controls.Add(Me.chk_IMApplied)
        Me.GroupBox1.Controls.Add(Me.lbl_MaxPercentIM)
        Me.GroupBox1.Controls.Add(Me.lbl_MaxFillDepthIM)
        Me.GroupBox1.Location = New System.Drawing.Point(534, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(236, 137)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dynamic Load Allowance"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chklst_Vehicles)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(184, 175)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Design Vehicles"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cbo_LLDistCode)
        Me.GroupBox3.Controls.Add(Me.lbl_LLDistCode)
        Me.GroupBox3.Controls.Add(Me.lbl_FillInterFactor)
        Me.GroupBox3.Controls.Add(Me.cbo_FillInterFactor)
        Me.GroupBox3.Controls.Add(Me.ntxt_TirePatchWidth)
        Me.GroupBox3.Controls.Add(Me.ntxt_TirePatchLength)
        Me.GroupBox3.Controls.Add(Me.ntxt_FillInterFactor)
        Me.GroupBox3.Controls.Add(Me.lbl_TirePatchWidth)
        Me.GroupBox3.Controls.Add(Me.lbl_TirePatchLength)
        Me.GroupBox3.Controls.Add(Me.lbl_FillInterFactorCbo)
        Me.GroupBox3.Controls.Add(Me.chk_DistributeParallelToSpan)
        Me.GroupBox3.Controls.Add(Me.chk_OverlappingAxleLoadsMerged)
        Me.GroupBox3.Controls.Add(Me.chk_DisregardLL)
        Me.GroupBox3.Controls.Add(Me.cbo_LLSoilPressDistrib)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Location = New System.Drawing.Point(198, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(330, 277)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Live Load Distribution Options"
        '
        'cbo_LLDistCode
        '
        Me.cbo_LLDistCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_LLDistCode.FormattingEnabled = True
        Me.cbo_LLDistCode.Items.AddRange(New Object() {"LRFD 6th Edition prior to 2013 Interims", "LRFD 8th Edition"})
        Me.cbo_LLDistCode.Location = New System.Drawing.Point(9, 130)
        Me.cbo_LLDistCode.Name = "cbo_LLDistCode"
        Me.cbo_LLDistCode.Size = New System.Drawing.Size(238, 21)
        Me.cbo_LLDistCode.TabIndex = 34
        '
        'lbl_LLDistCode
        '
        Me.lbl_LLDistCode.AutoSize = True
        Me.lbl_LLDistCode.Location = New System.Drawing.Point(6, 111)
        Me.lbl_LLDistCode.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_LLDistCode.Name = "lbl_LLDistCode"
        Me.lbl_LLDistCode.Size = New System.Drawing.Size(199, 13)
        Me.lbl_LLDistCode.TabIndex = 35
        Me.lbl_LLDistCode.Text = "AASHTO Code for Live Load Distribution"
        '
        'lbl_FillInterFactor
        '
        Me.lbl_FillInterFactor.AutoSize = True
        Me.lbl_FillInterFactor.Location = New System.Drawing.Point(146, 19)
        Me.lbl_FillInterFactor.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_FillInterFactor.Name = "lbl_FillInterFactor"
        Me.lbl_FillInterFactor.Size = New System.Drawing.Size(133, 13)
        Me.lbl_FillInterFactor.TabIndex = 33
        Me.lbl_FillInterFactor.Text = "Enter Fill Interaction Factor"
        '
        'cbo_FillInterFactor
        '
        Me.cbo_FillInterFactor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_FillInterFactor.FormattingEnabled = True
        Me.cbo_FillInterFactor.Items.AddRange(New Object() {"1.00", "1.15", "Other"})
        Me.cbo_FillInterFactor.Location = New System.Drawing.Point(9, 38)
        Me.cbo_FillInterFactor.Name = "cbo_FillInterFactor"
        Me.cbo_FillInterFactor.Size = New System.Drawing.Size(121, 21)
        Me.cbo_FillInterFactor.TabIndex = 1
        '
        'lbl_TirePatchWidth
        '
        Me.lbl_TirePatchWidth.AutoSize = True
        Me.lbl_TirePatchWidth.Location = New System.Drawing.Point(146, 157)
        Me.lbl_TirePatchWidth.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_TirePatchWidth.Name = "lbl_TirePatchWidth"
        Me.lbl_TirePatchWidth.Size = New System.Drawing.Size(104, 13)
        Me.lbl_TirePatchWidth.TabIndex = 21
        Me.lbl_TirePatchWidth.Text = "Tire Patch Width (in)"
        '
        'lbl_TirePatchLength
        '
        Me.lbl_TirePatchLength.AutoSize = True
        Me.lbl_TirePatchLength.Location = New System.Drawing.Point(6, 157)
        Me.lbl_TirePatchLength.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_TirePatchLength.Name = "lbl_TirePatchLength"
        Me.lbl_TirePatchLength.Size = New System.Drawing.Size(109, 13)
        Me.lbl_TirePatchLength.TabIndex = 20
        Me.lbl_TirePatchLength.Text = "Tire Patch Length (in)"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ntxt_AxleSpacingIncrement)
        Me.GroupBox4.Controls.Add(Me.lbl_AxleSpacingIncrement)
        Me.GroupBox4.Controls.Add(Me.chk_VariableAxleSpacing)
        Me.GroupBox4.Controls.Add(Me.ntxt_MaxStepDist)
        Me.GroupBox4.Controls.Add(Me.chk_LaneLoadApplied)
        Me.GroupBox4.Controls.Add(Me.chk_DisappearingAxle)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Location = New System.Drawing.Point(534, 151)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(236, 185)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Live Load Options"
        '
        'lbl_AxleSpacingIncrement
        '
        Me.lbl_AxleSpacingIncrement.AutoSize = True
        Me.lbl_AxleSpacingIncrement.Location = New System.Drawing.Point(6, 136)
        Me.lbl_AxleSpacingIncrement.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_AxleSpacingIncrement.Name = "lbl_AxleSpacingIncrement"
        Me.lbl_AxleSpacingIncrement.Size = New System.Drawing.Size(134, 13)
        Me.lbl_AxleSpacingIncrement.TabIndex = 13
        Me.lbl_AxleSpacingIncrement.Text = "Axle Spacing Increment (ft)"
        '
        'chk_VariableAxleSpacing
        '
        Me.chk_VariableAxleSpacing.AutoSize = True
        Me.chk_VariableAxleSpacing.Location = New System.Drawing.Point(9, 112)
        Me.chk_VariableAxleSpacing.Name = "chk_VariableAxleSpacing"
        Me.chk_VariableAxleSpacing.Size = New System.Drawing.Size(187, 17)
        Me.chk_VariableAxleSpacing.TabIndex = 4
        Me.chk_VariableAxleSpacing.Text = "Account for Variable Axle Spacing"
        Me.chk_VariableAxleSpacing.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.ntxt_ConstSurchargeDepth)
        Me.GroupBox5.Controls.Add(Me.chk_ConstSurchargeDepth)
        Me.GroupBox5.Controls.Add(Me.lbl_ConstSurchargeDepth)
        Me.GroupBox5.Location = New System.Drawing.Point(198, 291)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(330, 91)
        Me.GroupBox5.TabIndex = 8
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Live Load Surcharge"
        '
        'chk_ConstSurchargeDepth
        '
        Me.chk_ConstSurchargeDepth.AutoSize = True
        Me.chk_ConstSurchargeDepth.Location = New System.Drawing.Point(9, 19)
        Me.chk_ConstSurchargeDepth.Name = "chk_ConstSurchargeDepth"
        Me.chk_ConstSurchargeDepth.Size = New System.Drawing.Size(209, 17)
        Me.chk_ConstSurchargeDepth.TabIndex = 1
        Me.chk_ConstSurchargeDepth.Text = "Use Constant Equivalent Height of Soil"
        Me.chk_ConstSurchargeDepth.UseVisualStyleBackColor = True
        '
        'lbl_ConstSurchargeDepth
        '
        Me.lbl_ConstSurchargeDepth.AutoSize = True
        Me.lbl_ConstSurchargeDepth.Location = New System.Drawing.Point(6, 42)
        Me.lbl_ConstSurchargeDepth.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_ConstSurchargeDepth.Name = "lbl_ConstSurchargeDepth"
        Me.lbl_ConstSurchargeDepth.Size = New System.Drawing.Size(138, 13)
        Me.lbl_ConstSurchargeDepth.TabIndex = 10
        Me.lbl_ConstSurchargeDepth.Text = "Equivalent Height of Soil (ft)"
        '
        'btn_RestoreDefaults
        '
        Me.btn_RestoreDefaults.Location = New System.Drawing.Point(378, 388)
        Me.btn_RestoreDefaults.Name = "btn_RestoreDefaults"
        Me.btn_RestoreDefaults.Size = New System.Drawing.Size(104, 23)
        Me.btn_RestoreDefaults.TabIndex = 12
        Me.btn_RestoreDefaults.Text = "Restore Defaults"
        Me.btn_RestoreDefaults.UseVisualStyleBackColor = True
        '
        'btn_AddTruck
        '
        Me.btn_AddTruck.Location = New System.Drawing.Point(48, 218)
        Me.btn_AddTruck.Name = "btn_AddTruck"
        Me.btn_AddTruck.Size = New System.Drawing.Size(101, 23)
        Me.btn_AddTruck.TabIndex = 3
        Me.btn_AddTruck.Text = "Add Truck"
        Me.btn_AddTruck.UseVisualStyleBackColor = True
        '
        'btn_LoadLibrary
        '
        Me.btn_LoadLibrary.Location = New System.Drawing.Point(48, 189)
        Me.btn_LoadLibrary.Name = "btn_LoadLibrary"
        Me.btn_LoadLibrary.Size = New System.Drawing.Size(101, 23)
        Me.btn_LoadLibrary.TabIndex = 2
        Me.btn_LoadLibrary.Text = "Load Library"
        Me.btn_LoadLibrary.UseVisualStyleBackColor = True
        '
        'btn_EditTruck
        '
        Me.btn_EditTruck.Location = New System.Drawing.Point(48, 247)
        Me.btn_EditTruck.Name = "btn_EditTruck"
        Me.btn_EditTruck.Size = New System.Drawing.Size(101, 23)
        Me.btn_EditTruck.TabIndex = 4
        Me.btn_EditTruck.Text = "Edit Truck"
        Me.btn_EditTruck.UseVisualStyleBackColor = True
        '
        'btn_DeleteTruck
        '
        Me.btn_DeleteTruck.Location = New System.Drawing.Point(48, 276)
        Me.btn_DeleteTruck.Name = "btn_DeleteTruck"
        Me.btn_DeleteTruck.Size = New System.Drawing.Size(101, 23)
        Me.btn_DeleteTruck.TabIndex = 5
        Me.btn_DeleteTruck.Text = "Delete Truck"
        Me.btn_DeleteTruck.UseVisualStyleBackColor = True
        '
        'btn_SaveLibrary
        '
        Me.btn_SaveLibrary.Location = New System.Drawing.Point(48, 305)
        Me.btn_SaveLibrary.Name = "btn_SaveLibrary"
        Me.btn_SaveLibrary.Size = New System.Drawing.Size(101, 23)
        Me.btn_SaveLibrary.TabIndex = 6
        Me.btn_SaveLibrary.Text = "Save Library"
        Me.btn_SaveLibrary.UseVisualStyleBackColor = True
        '
        'ntxt_ConstSurchargeDepth
        '
        Me.ntxt_ConstSurchargeDepth.CheckRange = True
        Me.ntxt_ConstSurchargeDepth.DataErrExists = False
        Me.ntxt_ConstSurchargeDepth.Location = New System.Drawing.Point(9, 61)
        Me.ntxt_ConstSurchargeDepth.MaxValue = 10.0!
        Me.ntxt_ConstSurchargeDepth.MinValue = 0.0!
        Me.ntxt_ConstSurchargeDepth.Name = "ntxt_ConstSurchargeDepth"
        Me.ntxt_ConstSurchargeDepth.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_ConstSurchargeDepth.Size = New System.Drawing.Size(100, 20)
        Me.ntxt_ConstSurchargeDepth.TabIndex = 2
        Me.ntxt_ConstSurchargeDepth.Text = "0"
        Me.ntxt_ConstSurchargeDepth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_ConstSurchargeDepth, "0 (Min.) / 10 (Max.)")
        Me.ntxt_ConstSurchargeDepth.VarName = "Equivalent Height of Soil"
        '
        'ntxt_AxleSpacingIncrement
        '
        Me.ntxt_AxleSpacingIncrement.CheckRange = True
        Me.ntxt_AxleSpacingIncrement.DataErrExists = False
        Me.ntxt_AxleSpacingIncrement.Location = New System.Drawing.Point(9, 155)
        Me.ntxt_AxleSpacingIncrement.MaxValue = 8.0!
        Me.ntxt_AxleSpacingIncrement.MinValue = 1.0!
        Me.ntxt_AxleSpacingIncrement.Name = "ntxt_AxleSpacingIncrement"
        Me.ntxt_AxleSpacingIncrement.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_AxleSpacingIncrement.Size = New System.Drawing.Size(100, 20)
        Me.ntxt_AxleSpacingIncrement.TabIndex = 5
        Me.ntxt_AxleSpacingIncrement.Text = "0"
        Me.ntxt_AxleSpacingIncrement.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_AxleSpacingIncrement, "1 (Min.) / 8 (Max.)")
        Me.ntxt_AxleSpacingIncrement.VarName = "Live Load Step Distance"
        '
        'ntxt_MaxStepDist
        '
        Me.ntxt_MaxStepDist.CheckRange = True
        Me.ntxt_MaxStepDist.DataErrExists = False
        Me.ntxt_MaxStepDist.Location = New System.Drawing.Point(9, 38)
        Me.ntxt_MaxStepDist.MaxValue = 30.0!
        Me.ntxt_MaxStepDist.MinValue = 1.0!
        Me.ntxt_MaxStepDist.Name = "ntxt_MaxStepDist"
        Me.ntxt_MaxStepDist.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_MaxStepDist.Size = New System.Drawing.Size(100, 20)
        Me.ntxt_MaxStepDist.TabIndex = 1
        Me.ntxt_MaxStepDist.Text = "0"
        Me.ntxt_MaxStepDist.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_MaxStepDist, "1 (Min.) / 30 (Max.)")
        Me.ntxt_MaxStepDist.VarName = "Live Load Step Distance"
        '
        'ntxt_TirePatchWidth
        '
        Me.ntxt_TirePatchWidth.CheckRange = True
        Me.ntxt_TirePatchWidth.DataErrExists = False
        Me.ntxt_TirePatchWidth.Location = New System.Drawing.Point(149, 176)
        Me.ntxt_TirePatchWidth.MaxValue = 50.0!
        Me.ntxt_TirePatchWidth.MinValue = 0.0!
        Me.ntxt_TirePatchWidth.Name = "ntxt_TirePatchWidth"
        Me.ntxt_TirePatchWidth.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_TirePatchWidth.Size = New System.Drawing.Size(100, 20)
        Me.ntxt_TirePatchWidth.TabIndex = 5
        Me.ntxt_TirePatchWidth.Text = "0"
        Me.ntxt_TirePatchWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_TirePatchWidth, "Measured Perpendicular to Span - 0 (Min.) / 50 (Max.)")
        Me.ntxt_TirePatchWidth.VarName = "Tire Patch Width"
        '
        'ntxt_TirePatchLength
        '
        Me.ntxt_TirePatchLength.CheckRange = True
        Me.ntxt_TirePatchLength.DataErrExists = False
        Me.ntxt_TirePatchLength.Location = New System.Drawing.Point(9, 176)
        Me.ntxt_TirePatchLength.MaxValue = 50.0!
        Me.ntxt_TirePatchLength.MinValue = 0.0!
        Me.ntxt_TirePatchLength.Name = "ntxt_TirePatchLength"
        Me.ntxt_TirePatchLength.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_TirePatchLength.Size = New System.Drawing.Size(100, 20)
        Me.ntxt_TirePatchLength.TabIndex = 4
        Me.ntxt_TirePatchLength.Text = "0"
        Me.ntxt_TirePatchLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_TirePatchLength, "Measured Parallel to Span - 0 (Min.) / 50 (Max.)")
        Me.ntxt_TirePatchLength.VarName = "Tire Patch Length"
        '
        'ntxt_FillInterFactor
        '
        Me.ntxt_FillInterFactor.CheckRange = True
        Me.ntxt_FillInterFactor.DataErrExists = False
        Me.ntxt_FillInterFactor.Location = New System.Drawing.Point(149, 39)
        Me.ntxt_FillInterFactor.MaxValue = 5.0!
        Me.ntxt_FillInterFactor.MinValue = 0.0!
        Me.ntxt_FillInterFactor.Name = "ntxt_FillInterFactor"
        Me.ntxt_FillInterFactor.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_FillInterFactor.Size = New System.Drawing.Size(100, 20)
        Me.ntxt_FillInterFactor.TabIndex = 2
        Me.ntxt_FillInterFactor.Text = "0"
        Me.ntxt_FillInterFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_FillInterFactor, "0 (Min.) / 5 (Max.)")
        Me.ntxt_FillInterFactor.VarName = "Fill Interaction Factor"
        '
        'ntxt_MaxFillDepthIM
        '
        Me.ntxt_MaxFillDepthIM.CheckRange = True
        Me.ntxt_MaxFillDepthIM.DataErrExists = False
        Me.ntxt_MaxFillDepthIM.Location = New System.Drawing.Point(9, 106)
        Me.ntxt_MaxFillDepthIM.MaxValue = 100.0!
        Me.ntxt_MaxFillDepthIM.MinValue = 0.1!
        Me.ntxt_MaxFillDepthIM.Name = "ntxt_MaxFillDepthIM"
        Me.ntxt_MaxFillDepthIM.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_MaxFillDepthIM.Size = New System.Drawing.Size(100, 20)
        Me.ntxt_MaxFillDepthIM.TabIndex = 3
        Me.ntxt_MaxFillDepthIM.Text = "0"
        Me.ntxt_MaxFillDepthIM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_MaxFillDepthIM, "0.1 (Min.) / 100 (Max.)")
        Me.ntxt_MaxFillDepthIM.VarName = "Neglect for Fill Depths Greater Than"
        '
        'ntxt_MaxPercentIM
        '
        Me.ntxt_MaxPercentIM.CheckRange = True
        Me.ntxt_MaxPercentIM.DataErrExists = False
        Me.ntxt_MaxPercentIM.Location = New System.Drawing.Point(9, 61)
        Me.ntxt_MaxPercentIM.MaxValue = 100.0!
        Me.ntxt_MaxPercentIM.MinValue = 0.0!
        Me.ntxt_MaxPercentIM.Name = "ntxt_MaxPercentIM"
        Me.ntxt_MaxPercentIM.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_MaxPercentIM.Size = New System.Drawing.Size(100, 20)
        Me.ntxt_MaxPercentIM.TabIndex = 2
        Me.ntxt_MaxPercentIM.Text = "33"
        Me.ntxt_MaxPercentIM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.ntxt_MaxPercentIM, "0 (Min.) / 100 (Max.)")
        Me.ntxt_MaxPercentIM.VarName = "Max. Percentage of Live Load"
        '
        'frm_09_LiveLoad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(778, 418)
        Me.Controls.Add(Me.btn_SaveLibrary)
        Me.Controls.Add(Me.btn_DeleteTruck)
        Me.Controls.Add(Me.btn_EditTruck)
        Me.Controls.Add(Me.btn_LoadLibrary)
        Me.Controls.Add(Me.btn_AddTruck)
        Me.Controls.Add(Me.btn_RestoreDefaults)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_09_LiveLoad"
        Me.Text = "Live Load"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents chklst_Vehicles As System.Windows.Forms.CheckedListBox
    Friend WithEvents lbl_FillInterFactorCbo As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbo_LLSoilPressDistrib As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chk_DisregardLL As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DisappearingAxle As System.Windows.Forms.CheckBox
    Friend WithEvents chk_OverlappingAxleLoadsMerged As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DistributeParallelToSpan As System.Windows.Forms.CheckBox
    Friend WithEvents chk_LaneLoadApplied As System.Windows.Forms.CheckBox
    Friend WithEvents chk_IMApplied As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_MaxPercentIM As System.Windows.Forms.Label
    Friend WithEvents lbl_MaxFillDepthIM As System.Windows.Forms.Label
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_TirePatchWidth As System.Windows.Forms.Label
    Friend WithEvents lbl_TirePatchLength As System.Windows.Forms.Label
    Friend WithEvents ntxt_MaxFillDepthIM As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_MaxPercentIM As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_MaxStepDist As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_TirePatchWidth As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_TirePatchLength As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_FillInterFactor As IxtaVan.NumericTextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ntxt_ConstSurchargeDepth As IxtaVan.NumericTextBox
    Friend WithEvents chk_ConstSurchargeDepth As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_ConstSurchargeDepth As System.Windows.Forms.Label
    Friend WithEvents lbl_FillInterFactor As System.Windows.Forms.Label
    Friend WithEvents cbo_FillInterFactor As System.Windows.Forms.ComboBox
    Friend WithEvents btn_RestoreDefaults As System.Windows.Forms.Button
    Friend WithEvents btn_AddTruck As System.Windows.Forms.Button
    Friend WithEvents btn_LoadLibrary As System.Windows.Forms.Button
    Friend WithEvents btn_EditTruck As System.Windows.Forms.Button
    Friend WithEvents btn_DeleteTruck As System.Windows.Forms.Button
    Friend WithEvents btn_SaveLibrary As System.Windows.Forms.Button
    Friend WithEvents ntxt_AxleSpacingIncrement As IxtaVan.NumericTextBox
    Friend WithEvents lbl_AxleSpacingIncrement As System.Windows.Forms.Label
    Friend WithEvents chk_VariableAxleSpacing As System.Windows.Forms.CheckBox
    Friend WithEvents cbo_LLDistCode As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_LLDistCode As System.Windows.Forms.Label
End Class
