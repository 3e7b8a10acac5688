Partial Class frm_21_Results
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_21_Results))
        Me.btn_LongCheckReport = New System.Windows.Forms.Button()
        Me.btn_ShortAutoReport = New System.Windows.Forms.Button()
        Me.btn_LongAutoReport = New System.Windows.Forms.Button()
        Me.txt_Results = New System.Windows.Forms.TextBox()
        Me.btn_AutoDesign = New System.Windows.Forms.Button()
        Me.btn_DesignCheck = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dgv_SingleReinfData = New System.Windows.Forms.DataGridView()
        Me.IndexDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FILLDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ADataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.A1SIZEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.A1SPDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.A1LDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.B1SIZEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.B1SPDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.B1NODataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.E1SIZEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.E1SPDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.E1NODataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.E2SIZEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.E2SPDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.E2NODataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.F1SIZEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.F1SPDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.F1NODataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.F2SIZEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.F2SPDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.F2NODataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K1SIZEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K1SPDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K1LDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K2SIZEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K2SPDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K2LDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K2HDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K2VDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K9SIZEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K9SPDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K9LDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M1SIZEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M1SPDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M1LDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M2SIZEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M2SPDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M2LDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M2HDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M2VDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M9SIZEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M9SPDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M9LDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CONCSLABDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CONCFLOORDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CONCWALLSDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CONCTOTALDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.REINFDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RCBSingleDataSetBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ResultsGridViewDataSets = New IxtaVan.ResultsGridViewDataSets()
        Me.dgv_TripleReinfData = New System.Windows.Forms.DataGridView()
        Me.IndexDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FILLDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ADataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.XDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.A1SIZEDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.A1SPDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.A1LDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.A2SIZEDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.A2SPDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.A2LDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.B1SIZEDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.B1SPDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.B1NODataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.B2SIZEDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.B2SPDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.B2NODataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.E1SIZEDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.E1SPDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.E1NODataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.E2SIZEDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.E2SPDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.E2NODataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.F1SIZEDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.F1SPDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.F1NODataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.F2SIZEDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.F2SPDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.F2NODataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K1SIZEDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K1SPDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K1LDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K2SIZEDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K2SPDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K2LDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K3SIZEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K3SPDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K3LDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K4SIZEDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K4SPDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K4LDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K4HDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K4VDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K6SIZEDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K6SPDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K6LDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K7SIZEDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K7SPDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K7LDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K9SIZEDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K9SPDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K9LDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M1SIZEDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M1SPDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M1LDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M2SIZEDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M2SPDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M2LDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M3SIZEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M3SPDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M3LDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M4SIZEDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M4SPDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M4LDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M4HDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M4VDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M6SIZEDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M6SPDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M6LDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M7SIZEDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M7SPDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M7LDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M9SIZEDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M9SPDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M9LDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CONCSLABDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CONCFLOORDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CONCWALLSDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CONCTOTALDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.REINFDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RCBTripleDataSetBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.dgv_TwinReinfData = New System.Windows.Forms.DataGridView()
        Me.IndexDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FILLDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ADataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.XDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.A1SIZEDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.A1SPDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.A1LDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.A2SIZEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.A2SPDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.A2LDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.B1SIZEDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.B1SPDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.B1NODataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.B2SIZEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.B2SPDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.B2NODataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.E1SIZEDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.E1SPDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.E1NODataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.E2SIZEDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.E2SPDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.E2NODataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.F1SIZEDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.F1SPDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.F1NODataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.F2SIZEDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.F2SPDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.F2NODataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K1SIZEDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K1SPDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K1LDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K2SIZEDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K2SPDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K2LDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K4SIZEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K4SPDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K4LDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K4HDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K4VDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K6SIZEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K6SPDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K6LDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K7SIZEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K7SPDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K7LDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K9SIZEDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K9SPDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.K9LDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M1SIZEDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M1SPDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M1LDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M2SIZEDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M2SPDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M2LDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M4SIZEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M4SPDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M4LDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M4HDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M4VDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M6SIZEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M6SPDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M6LDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M7SIZEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M7SPDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M7LDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M9SIZEDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M9SPDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M9LDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CONCSLABDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CONCFLOORDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CONCWALLSDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CONCTOTALDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.REINFDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RCBTwinDataSetBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.gbox_Results = New System.Windows.Forms.GroupBox()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.btn_ShortCheckReport = New System.Windows.Forms.Button()
        Me.btn_LoadRating = New System.Windows.Forms.Button()
        Me.btn_ShortRatingReport = New System.Windows.Forms.Button()
        Me.btn_LongRatingReport = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgv_SingleReinfData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RCBSingleDataSetBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResultsGridViewDataSets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_TripleReinfData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RCBTripleDataSetBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_TwinReinfData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RCBTwinDataSetBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbox_Results.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_LongCheckReport
        '
        Me.btn_LongCheckReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_LongCheckReport.Location = New System.Drawing.Point(164, 425)
        Me.btn_LongCheckReport.Name = "btn_LongCheckReport"
        Me.btn_LongCheckReport.Size = New System.Drawing.Size(150, 23)
        Me.btn_LongCheckReport.TabIndex = 6
        Me.btn_LongCheckReport.Text = "Long Design Check Report"
        Me.btn_LongCheckReport.UseVisualStyleBackColor = True
        '
        'btn_ShortAutoReport
        '
        Me.btn_ShortAutoReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_ShortAutoReport.Location = New System.Drawing.Point(8, 396)
        Me.btn_ShortAutoReport.Name = "btn_ShortAutoReport"
        Me.btn_ShortAutoReport.Size = New System.Drawing.Size(150, 23)
        Me.btn_ShortAutoReport.TabIndex = 2
        Me.btn_ShortAutoReport.Text = "Short Auto Design Report"
        Me.btn_ShortAutoReport.UseVisualStyleBackColor = True
        '
        'btn_LongAutoReport
        '
        Me.btn_LongAutoReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_LongAutoReport.Location = New System.Drawing.Point(8, 425)
        Me.btn_LongAutoReport.Name = "btn_LongAutoReport"
        Me.btn_LongAutoReport.Size = New System.Drawing.Size(150, 23)
        Me.btn_LongAutoReport.TabIndex = 3
        Me.btn_LongAutoReport.Text = "Long Auto Design Report"
        Me.btn_LongAutoReport.UseVisualStyleBackColor = True
        '
        'txt_Results
        '
        Me.txt_Results.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Results.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Results.Location = New System.Drawing.Point(6, 19)
        Me.txt_Results.Multiline = True
        Me.txt_Results.Name = "txt_Results"
        Me.txt_Results.ReadOnly = True
        Me.txt_Results.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Results.Size = New System.Drawing.Size(464, 143)
        Me.txt_Results.TabIndex = 38
        Me.txt_Results.TabStop = False
        '
        'btn_AutoDesign
        '
        Me.btn_AutoDesign.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_AutoDesign.Location = New System.Drawing.Point(8, 367)
        Me.btn_AutoDesign.Name = "btn_AutoDesign"
        Me.btn_AutoDesign.Size = New System.Drawing.Size(150, 23)
        Me.btn_AutoDesign.TabIndex = 1
        Me.btn_AutoDesign.Text = "Run Auto Design"
        Me.btn_AutoDesign.UseVisualStyleBackColor = True
        '
        'btn_DesignCheck
        '
        Me.btn_DesignCheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_DesignCheck.Location = New System.Drawing.Point(164, 367)
        Me.btn_DesignCheck.Name = "btn_DesignCheck"
        Me.btn_DesignCheck.Size = New System.Drawing.Size(150, 23)
        Me.btn_DesignCheck.TabIndex = 4
        Me.btn_DesignCheck.Text = "Run Design Check"
        Me.btn_DesignCheck.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.dgv_SingleReinfData)
        Me.GroupBox1.Controls.Add(Me.dgv_TripleReinfData)
        Me.GroupBox1.Controls.Add(Me.dgv_TwinReinfData)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(945, 334)
        Me.GroupBox1.TabIndex = 43
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Reinforcing Data, Culvert Dimensions, and Culvert Quantities"
        '
        'dgv_SingleReinfData
        '
        Me.dgv_SingleReinfData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_SingleReinfData.AutoGenerateColumns = False
        Me.dgv_SingleReinfData.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_SingleReinfData.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv_SingleReinfData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_SingleReinfData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IndexDataGridViewTextBoxColumn, Me.FILLDataGridViewTextBoxColumn, Me.SDataGridViewTextBoxColumn, Me.HDataGridViewTextBoxColumn, Me.ADataGridViewTextBoxColumn, Me.BDataGridViewTextBoxColumn, Me.CDataGridViewTextBoxColumn, Me.DDataGridViewTextBoxColumn, Me.A1SIZEDataGridViewTextBoxColumn, Me.A1SPDataGridViewTextBoxColumn, Me.A1LDataGridViewTextBoxColumn, Me.B1SIZEDataGridViewTextBoxColumn, Me.B1SPDataGridViewTextBoxColumn, Me.B1NODataGridViewTextBoxColumn, Me.E1SIZEDataGridViewTextBoxColumn, Me.E1SPDataGridViewTextBoxColumn, Me.E1NODataGridViewTextBoxColumn, Me.E2SIZEDataGridViewTextBoxColumn, Me.E2SPDataGridViewTextBoxColumn, Me.E2NODataGridViewTextBoxColumn, Me.F1SIZEDataGridViewTextBoxColumn, Me.F1SPDataGridViewTextBoxColumn, Me.F1NODataGridViewTextBoxColumn, Me.F2SIZEDataGridViewTextBoxColumn, Me.F2SPDataGridViewTextBoxColumn, Me.F2NODataGridViewTextBoxColumn, Me.K1SIZEDataGridViewTextBoxColumn, Me.K1SPDataGridViewTextBoxColumn, Me.K1LDataGridViewTextBoxColumn, Me.K2SIZEDataGridViewTextBoxColumn, Me.K2SPDataGridViewTextBoxColumn, Me.K2LDataGridViewTextBoxColumn, Me.K2HDataGridViewTextBoxColumn, Me.K2VDataGridViewTextBoxColumn, Me.K9SIZEDataGridViewTextBoxColumn, Me.K9SPDataGridViewTextBoxColumn, Me.K9LDataGridViewTextBoxColumn, Me.M1SIZEDataGridViewTextBoxColumn, Me.M1SPDataGridViewTextBoxColumn, Me.M1LDataGridViewTextBoxColumn, Me.M2SIZEDataGridViewTextBoxColumn, Me.M2SPDataGridViewTextBoxColumn, Me.M2LDataGridViewTextBoxColumn, Me.M2HDataGridViewTextBoxColumn, Me.M2VDataGridViewTextBoxColumn, Me.M9SIZEDataGridViewTextBoxColumn, Me.M9SPDataGridViewTextBoxColumn, Me.M9LDataGridViewTextBoxColumn, Me.CONCSLABDataGridViewTextBoxColumn, Me.CONCFLOORDataGridViewTextBoxColumn, Me.CONCWALLSDataGridViewTextBoxColumn, Me.CONCTOTALDataGridViewTextBoxColumn, Me.REINFDataGridViewTextBoxColumn})
        Me.dgv_SingleReinfData.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgv_SingleReinfData.DataSource = Me.RCBSingleDataSetBindingSource
        Me.dgv_SingleReinfData.Location = New System.Drawing.Point(6, 19)
        Me.dgv_SingleReinfData.Name = "dgv_SingleReinfData"
        Me.dgv_SingleReinfData.RowHeadersWidth = 15
        Me.dgv_SingleReinfData.Size = New System.Drawing.Size(928, 309)
        Me.dgv_SingleReinfData.TabIndex = 44
        '
        'IndexDataGridViewTextBoxColumn
        '
        Me.IndexDataGridViewTextBoxColumn.DataPropertyName = "Index"
        Me.IndexDataGridViewTextBoxColumn.HeaderText = "Index"
        Me.IndexDataGridViewTextBoxColumn.Name = "IndexDataGridViewTextBoxColumn"
        Me.IndexDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.IndexDataGridViewTextBoxColumn.Visible = False
        Me.IndexDataGridViewTextBoxColumn.Width = 44
        '
        'FILLDataGridViewTextBoxColumn
        '
        Me.FILLDataGridViewTextBoxColumn.DataPropertyName = "FILL"
        Me.FILLDataGridViewTextBoxColumn.HeaderText = "FILL"
        Me.FILLDataGridViewTextBoxColumn.Name = "FILLDataGridViewTextBoxColumn"
        Me.FILLDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FILLDataGridViewTextBoxColumn.Width = 38
        '
        'SDataGridViewTextBoxColumn
        '
        Me.SDataGridViewTextBoxColumn.DataPropertyName = "S"
        Me.SDataGridViewTextBoxColumn.HeaderText = "S"
        Me.SDataGridViewTextBoxColumn.Name = "SDataGridViewTextBoxColumn"
        Me.SDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SDataGridViewTextBoxColumn.Width = 21
        '
        'HDataGridViewTextBoxColumn
        '
        Me.HDataGridViewTextBoxColumn.DataPropertyName = "H"
        Me.HDataGridViewTextBoxColumn.HeaderText = "H"
        Me.HDataGridViewTextBoxColumn.Name = "HDataGridViewTextBoxColumn"
        Me.HDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.HDataGridViewTextBoxColumn.Width = 22
        '
        'ADataGridViewTextBoxColumn
        '
        Me.ADataGridViewTextBoxColumn.DataPropertyName = "A"
        Me.ADataGridViewTextBoxColumn.HeaderText = "A"
        Me.ADataGridViewTextBoxColumn.Name = "ADataGridViewTextBoxColumn"
        Me.ADataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ADataGridViewTextBoxColumn.Width = 21
        '
        'BDataGridViewTextBoxColumn
        '
        Me.BDataGridViewTextBoxColumn.DataPropertyName = "B"
        Me.BDataGridViewTextBoxColumn.HeaderText = "B"
        Me.BDataGridViewTextBoxColumn.Name = "BDataGridViewTextBoxColumn"
        Me.BDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BDataGridViewTextBoxColumn.Width = 21
        '
        'CDataGridViewTextBoxColumn
        '
        Me.CDataGridViewTextBoxColumn.DataPropertyName = "C"
        Me.CDataGridViewTextBoxColumn.HeaderText = "C"
        Me.CDataGridViewTextBoxColumn.Name = "CDataGridViewTextBoxColumn"
        Me.CDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CDataGridViewTextBoxColumn.Width = 21
        '
        'DDataGridViewTextBoxColumn
        '
        Me.DDataGridViewTextBoxColumn.DataPropertyName = "D"
        Me.DDataGridViewTextBoxColumn.HeaderText = "D"
        Me.DDataGridViewTextBoxColumn.Name = "DDataGridViewTextBoxColumn"
        Me.DDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DDataGridViewTextBoxColumn.Width = 22
        '
        'A1SIZEDataGridViewTextBoxColumn
        '
        Me.A1SIZEDataGridViewTextBoxColumn.DataPropertyName = "a1 SIZE"
        Me.A1SIZEDataGridViewTextBoxColumn.HeaderText = "a1 SIZE"
        Me.A1SIZEDataGridViewTextBoxColumn.Name = "A1SIZEDataGridViewTextBoxColumn"
        Me.A1SIZEDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.A1SIZEDataGridViewTextBoxColumn.Width = 59
        '
        'A1SPDataGridViewTextBoxColumn
        '
        Me.A1SPDataGridViewTextBoxColumn.DataPropertyName = "a1 SP"
        Me.A1SPDataGridViewTextBoxColumn.HeaderText = "a1 SP"
        Me.A1SPDataGridViewTextBoxColumn.Name = "A1SPDataGridViewTextBoxColumn"
        Me.A1SPDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.A1SPDataGridViewTextBoxColumn.Width = 47
        '
        'A1LDataGridViewTextBoxColumn
        '
        Me.A1LDataGridViewTextBoxColumn.DataPropertyName = "a1 L"
        Me.A1LDataGridViewTextBoxColumn.HeaderText = "a1 L"
        Me.A1LDataGridViewTextBoxColumn.Name = "A1LDataGridViewTextBoxColumn"
        Me.A1LDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.A1LDataGridViewTextBoxColumn.Width = 38
        '
        'B1SIZEDataGridViewTextBoxColumn
        '
        Me.B1SIZEDataGridViewTextBoxColumn.DataPropertyName = "b1 SIZE"
        Me.B1SIZEDataGridViewTextBoxColumn.HeaderText = "b1 SIZE"
        Me.B1SIZEDataGridViewTextBoxColumn.Name = "B1SIZEDataGridViewTextBoxColumn"
        Me.B1SIZEDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.B1SIZEDataGridViewTextBoxColumn.Width = 59
        '
        'B1SPDataGridViewTextBoxColumn
        '
        Me.B1SPDataGridViewTextBoxColumn.DataPropertyName = "b1 SP"
        Me.B1SPDataGridViewTextBoxColumn.HeaderText = "b1 SP"
        Me.B1SPDataGridViewTextBoxColumn.Name = "B1SPDataGridViewTextBoxColumn"
        Me.B1SPDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.B1SPDataGridViewTextBoxColumn.Width = 47
        '
        'B1NODataGridViewTextBoxColumn
        '
        Me.B1NODataGridViewTextBoxColumn.DataPropertyName = "b1 NO"
        Me.B1NODataGridViewTextBoxColumn.HeaderText = "b1 NO"
        Me.B1NODataGridViewTextBoxColumn.Name = "B1NODataGridViewTextBoxColumn"
        Me.B1NODataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.B1NODataGridViewTextBoxColumn.Width = 49
        '
        'E1SIZEDataGridViewTextBoxColumn
        '
        Me.E1SIZEDataGridViewTextBoxColumn.DataPropertyName = "e1 SIZE"
        Me.E1SIZEDataGridViewTextBoxColumn.HeaderText = "e1 SIZE"
        Me.E1SIZEDataGridViewTextBoxColumn.Name = "E1SIZEDataGridViewTextBoxColumn"
        Me.E1SIZEDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.E1SIZEDataGridViewTextBoxColumn.Width = 59
        '
        'E1SPDataGridViewTextBoxColumn
        '
        Me.E1SPDataGridViewTextBoxColumn.DataPropertyName = "e1 SP"
        Me.E1SPDataGridViewTextBoxColumn.HeaderText = "e1 SP"
        Me.E1SPDataGridViewTextBoxColumn.Name = "E1SPDataGridViewTextBoxColumn"
        Me.E1SPDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.E1SPDataGridViewTextBoxColumn.Width = 47
        '
        'E1NODataGridViewTextBoxColumn
        '
        Me.E1NODataGridViewTextBoxColumn.DataPropertyName = "e1 NO"
        Me.E1NODataGridViewTextBoxColumn.HeaderText = "e1 NO"
        Me.E1NODataGridViewTextBoxColumn.Name = "E1NODataGridViewTextBoxColumn"
        Me.E1NODataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.E1NODataGridViewTextBoxColumn.Width = 49
        '
        'E2SIZEDataGridViewTextBoxColumn
        '
        Me.E2SIZEDataGridViewTextBoxColumn.DataPropertyName = "e2 SIZE"
        Me.E2SIZEDataGridViewTextBoxColumn.HeaderText = "e2 SIZE"
        Me.E2SIZEDataGridViewTextBoxColumn.Name = "E2SIZEDataGridViewTextBoxColumn"
        Me.E2SIZEDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.E2SIZEDataGridViewTextBoxColumn.Width = 59
        '
        'E2SPDataGridViewTextBoxColumn
        '
        Me.E2SPDataGridViewTextBoxColumn.DataPropertyName = "e2 SP"
        Me.E2SPDataGridViewTextBoxColumn.HeaderText = "e2 SP"
        Me.E2SPDataGridViewTextBoxColumn.Name = "E2SPDataGridViewTextBoxColumn"
        Me.E2SPDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.E2SPDataGridViewTextBoxColumn.Width = 47
        '
        'E2NODataGridViewTextBoxColumn
        '
        Me.E2NODataGridViewTextBoxColumn.DataPropertyName = "e2 NO"
        Me.E2NODataGridViewTextBoxColumn.HeaderText = "e2 NO"
        Me.E2NODataGridViewTextBoxColumn.Name = "E2NODataGridViewTextBoxColumn"
        Me.E2NODataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.E2NODataGridViewTextBoxColumn.Width = 49
        '
        'F1SIZEDataGridViewTextBoxColumn
        '
        Me.F1SIZEDataGridViewTextBoxColumn.DataPropertyName = "f1 SIZE"
        Me.F1SIZEDataGridViewTextBoxColumn.HeaderText = "f1 SIZE"
        Me.F1SIZEDataGridViewTextBoxColumn.Name = "F1SIZEDataGridViewTextBoxColumn"
        Me.F1SIZEDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.F1SIZEDataGridViewTextBoxColumn.Width = 56
        '
        'F1SPDataGridViewTextBoxColumn
        '
        Me.F1SPDataGridViewTextBoxColumn.DataPropertyName = "f1 SP"
        Me.F1SPDataGridViewTextBoxColumn.HeaderText = "f1 SP"
        Me.F1SPDataGridViewTextBoxColumn.Name = "F1SPDataGridViewTextBoxColumn"
        Me.F1SPDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.F1SPDataGridViewTextBoxColumn.Width = 44
        '
        'F1NODataGridViewTextBoxColumn
        '
        Me.F1NODataGridViewTextBoxColumn.DataPropertyName = "f1 NO"
        Me.F1NODataGridViewTextBoxColumn.HeaderText = "f1 NO"
        Me.F1NODataGridViewTextBoxColumn.Name = "F1NODataGridViewTextBoxColumn"
        Me.F1NODataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.F1NODataGridViewTextBoxColumn.Width = 46
        '
        'F2SIZEDataGridViewTextBoxColumn
        '
        Me.F2SIZEDataGridViewTextBoxColumn.DataPropertyName = "f2 SIZE"
        Me.F2SIZEDataGridViewTextBoxColumn.HeaderText = "f2 SIZE"
        Me.F2SIZEDataGridViewTextBoxColumn.Name = "F2SIZEDataGridViewTextBoxColumn"
        Me.F2SIZEDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.F2SIZEDataGridViewTextBoxColumn.Width = 56
        '
        'F2SPDataGridViewTextBoxColumn
        '
        Me.F2SPDataGridViewTextBoxColumn.DataPropertyName = "f2 SP"
        Me.F2SPDataGridViewTextBoxColumn.HeaderText = "f2 SP"
        Me.F2SPDataGridViewTextBoxColumn.Name = "F2SPDataGridViewTextBoxColumn"
        Me.F2SPDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.F2SPDataGridViewTextBoxColumn.Width = 44
        '
        'F2NODataGridViewTextBoxColumn
        '
        Me.F2NODataGridViewTextBoxColumn.DataPropertyName = "f2 NO"
        Me.F2NODataGridViewTextBoxColumn.HeaderText = "f2 NO"
        Me.F2NODataGridViewTextBoxColumn.Name = "F2NODataGridViewTextBoxColumn"
        Me.F2NODataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.F2NODataGridViewTextBoxColumn.Width = 46
        '
        'K1SIZEDataGridViewTextBoxColumn
        '
        Me.K1SIZEDataGridViewTextBoxColumn.DataPropertyName = "k1 SIZE"
        Me.K1SIZEDataGridViewTextBoxColumn.HeaderText = "k1 SIZE"
        Me.K1SIZEDataGridViewTextBoxColumn.Name = "K1SIZEDataGridViewTextBoxColumn"
        Me.K1SIZEDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K1SIZEDataGridViewTextBoxColumn.Width = 59
        '
        'K1SPDataGridViewTextBoxColumn
        '
        Me.K1SPDataGridViewTextBoxColumn.DataPropertyName = "k1 SP"
        Me.K1SPDataGridViewTextBoxColumn.HeaderText = "k1 SP"
        Me.K1SPDataGridViewTextBoxColumn.Name = "K1SPDataGridViewTextBoxColumn"
        Me.K1SPDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K1SPDataGridViewTextBoxColumn.Width = 47
        '
        'K1LDataGridViewTextBoxColumn
        '
        Me.K1LDataGridViewTextBoxColumn.DataPropertyName = "k1 L"
        Me.K1LDataGridViewTextBoxColumn.HeaderText = "k1 L"
        Me.K1LDataGridViewTextBoxColumn.Name = "K1LDataGridViewTextBoxColumn"
        Me.K1LDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K1LDataGridViewTextBoxColumn.Width = 38
        '
        'K2SIZEDataGridViewTextBoxColumn
        '
        Me.K2SIZEDataGridViewTextBoxColumn.DataPropertyName = "k2 SIZE"
        Me.K2SIZEDataGridViewTextBoxColumn.HeaderText = "k2 SIZE"
        Me.K2SIZEDataGridViewTextBoxColumn.Name = "K2SIZEDataGridViewTextBoxColumn"
        Me.K2SIZEDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K2SIZEDataGridViewTextBoxColumn.Width = 59
        '
        'K2SPDataGridViewTextBoxColumn
        '
        Me.K2SPDataGridViewTextBoxColumn.DataPropertyName = "k2 SP"
        Me.K2SPDataGridViewTextBoxColumn.HeaderText = "k2 SP"
        Me.K2SPDataGridViewTextBoxColumn.Name = "K2SPDataGridViewTextBoxColumn"
        Me.K2SPDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K2SPDataGridViewTextBoxColumn.Width = 47
        '
        'K2LDataGridViewTextBoxColumn
        '
        Me.K2LDataGridViewTextBoxColumn.DataPropertyName = "k2 L"
        Me.K2LDataGridViewTextBoxColumn.HeaderText = "k2 L"
        Me.K2LDataGridViewTextBoxColumn.Name = "K2LDataGridViewTextBoxColumn"
        Me.K2LDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K2LDataGridViewTextBoxColumn.Width = 38
        '
        'K2HDataGridViewTextBoxColumn
        '
        Me.K2HDataGridViewTextBoxColumn.DataPropertyName = "k2 H"
        Me.K2HDataGridViewTextBoxColumn.HeaderText = "k2 H"
        Me.K2HDataGridViewTextBoxColumn.Name = "K2HDataGridViewTextBoxColumn"
        Me.K2HDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K2HDataGridViewTextBoxColumn.Width = 40
        '
        'K2VDataGridViewTextBoxColumn
        '
        Me.K2VDataGridViewTextBoxColumn.DataPropertyName = "k2 V"
        Me.K2VDataGridViewTextBoxColumn.HeaderText = "k2 V"
        Me.K2VDataGridViewTextBoxColumn.Name = "K2VDataGridViewTextBoxColumn"
        Me.K2VDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K2VDataGridViewTextBoxColumn.Width = 39
        '
        'K9SIZEDataGridViewTextBoxColumn
        '
        Me.K9SIZEDataGridViewTextBoxColumn.DataPropertyName = "k9 SIZE"
        Me.K9SIZEDataGridViewTextBoxColumn.HeaderText = "k9 SIZE"
        Me.K9SIZEDataGridViewTextBoxColumn.Name = "K9SIZEDataGridViewTextBoxColumn"
        Me.K9SIZEDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K9SIZEDataGridViewTextBoxColumn.Width = 59
        '
        'K9SPDataGridViewTextBoxColumn
        '
        Me.K9SPDataGridViewTextBoxColumn.DataPropertyName = "k9 SP"
        Me.K9SPDataGridViewTextBoxColumn.HeaderText = "k9 SP"
        Me.K9SPDataGridViewTextBoxColumn.Name = "K9SPDataGridViewTextBoxColumn"
        Me.K9SPDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K9SPDataGridViewTextBoxColumn.Width = 47
        '
        'K9LDataGridViewTextBoxColumn
        '
        Me.K9LDataGridViewTextBoxColumn.DataPropertyName = "k9 L"
        Me.K9LDataGridViewTextBoxColumn.HeaderText = "k9 L"
        Me.K9LDataGridViewTextBoxColumn.Name = "K9LDataGridViewTextBoxColumn"
        Me.K9LDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K9LDataGridViewTextBoxColumn.Width = 38
        '
        'M1SIZEDataGridViewTextBoxColumn
        '
        Me.M1SIZEDataGridViewTextBoxColumn.DataPropertyName = "m1 SIZE"
        Me.M1SIZEDataGridViewTextBoxColumn.HeaderText = "m1 SIZE"
        Me.M1SIZEDataGridViewTextBoxColumn.Name = "M1SIZEDataGridViewTextBoxColumn"
        Me.M1SIZEDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M1SIZEDataGridViewTextBoxColumn.Width = 61
        '
        'M1SPDataGridViewTextBoxColumn
        '
        Me.M1SPDataGridViewTextBoxColumn.DataPropertyName = "m1 SP"
        Me.M1SPDataGridViewTextBoxColumn.HeaderText = "m1 SP"
        Me.M1SPDataGridViewTextBoxColumn.Name = "M1SPDataGridViewTextBoxColumn"
        Me.M1SPDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M1SPDataGridViewTextBoxColumn.Width = 49
        '
        'M1LDataGridViewTextBoxColumn
        '
        Me.M1LDataGridViewTextBoxColumn.DataPropertyName = "m1 L"
        Me.M1LDataGridViewTextBoxColumn.HeaderText = "m1 L"
        Me.M1LDataGridViewTextBoxColumn.Name = "M1LDataGridViewTextBoxColumn"
        Me.M1LDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M1LDataGridViewTextBoxColumn.Width = 40
        '
        'M2SIZEDataGridViewTextBoxColumn
        '
        Me.M2SIZEDataGridViewTextBoxColumn.DataPropertyName = "m2 SIZE"
        Me.M2SIZEDataGridViewTextBoxColumn.HeaderText = "m2 SIZE"
        Me.M2SIZEDataGridViewTextBoxColumn.Name = "M2SIZEDataGridViewTextBoxColumn"
        Me.M2SIZEDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M2SIZEDataGridViewTextBoxColumn.Width = 61
        '
        'M2SPDataGridViewTextBoxColumn
        '
        Me.M2SPDataGridViewTextBoxColumn.DataPropertyName = "m2 SP"
        Me.M2SPDataGridViewTextBoxColumn.HeaderText = "m2 SP"
        Me.M2SPDataGridViewTextBoxColumn.Name = "M2SPDataGridViewTextBoxColumn"
        Me.M2SPDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M2SPDataGridViewTextBoxColumn.Width = 49
        '
        'M2LDataGridViewTextBoxColumn
        '
        Me.M2LDataGridViewTextBoxColumn.DataPropertyName = "m2 L"
        Me.M2LDataGridViewTextBoxColumn.HeaderText = "m2 L"
        Me.M2LDataGridViewTextBoxColumn.Name = "M2LDataGridViewTextBoxColumn"
        Me.M2LDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M2LDataGridViewTextBoxColumn.Width = 40
        '
        'M2HDataGridViewTextBoxColumn
        '
        Me.M2HDataGridViewTextBoxColumn.DataPropertyName = "m2 H"
        Me.M2HDataGridViewTextBoxColumn.HeaderText = "m2 H"
        Me.M2HDataGridViewTextBoxColumn.Name = "M2HDataGridViewTextBoxColumn"
        Me.M2HDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M2HDataGridViewTextBoxColumn.Width = 42
        '
        'M2VDataGridViewTextBoxColumn
        '
        Me.M2VDataGridViewTextBoxColumn.DataPropertyName = "m2 V"
        Me.M2VDataGridViewTextBoxColumn.HeaderText = "m2 V"
        Me.M2VDataGridViewTextBoxColumn.Name = "M2VDataGridViewTextBoxColumn"
        Me.M2VDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M2VDataGridViewTextBoxColumn.Width = 41
        '
        'M9SIZEDataGridViewTextBoxColumn
        '
        Me.M9SIZEDataGridViewTextBoxColumn.DataPropertyName = "m9 SIZE"
        Me.M9SIZEDataGridViewTextBoxColumn.HeaderText = "m9 SIZE"
        Me.M9SIZEDataGridViewTextBoxColumn.Name = "M9SIZEDataGridViewTextBoxColumn"
        Me.M9SIZEDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M9SIZEDataGridViewTextBoxColumn.Width = 61
        '
        'M9SPDataGridViewTextBoxColumn
        '
        Me.M9SPDataGridViewTextBoxColumn.DataPropertyName = "m9 SP"
        Me.M9SPDataGridViewTextBoxColumn.HeaderText = "m9 SP"
        Me.M9SPDataGridViewTextBoxColumn.Name = "M9SPDataGridViewTextBoxColumn"
        Me.M9SPDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M9SPDataGridViewTextBoxColumn.Width = 49
        '
        'M9LDataGridViewTextBoxColumn
        '
        Me.M9LDataGridViewTextBoxColumn.DataPropertyName = "m9 L"
        Me.M9LDataGridViewTextBoxColumn.HeaderText = "m9 L"
        Me.M9LDataGridViewTextBoxColumn.Name = "M9LDataGridViewTextBoxColumn"
        Me.M9LDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M9LDataGridViewTextBoxColumn.Width = 40
        '
        'CONCSLABDataGridViewTextBoxColumn
        '
        Me.CONCSLABDataGridViewTextBoxColumn.DataPropertyName = "CONC SLAB"
        Me.CONCSLABDataGridViewTextBoxColumn.HeaderText = "CONC SLAB"
        Me.CONCSLABDataGridViewTextBoxColumn.Name = "CONCSLABDataGridViewTextBoxColumn"
        Me.CONCSLABDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CONCSLABDataGridViewTextBoxColumn.Width = 82
        '
        'CONCFLOORDataGridViewTextBoxColumn
        '
        Me.CONCFLOORDataGridViewTextBoxColumn.DataPropertyName = "CONC FLOOR"
        Me.CONCFLOORDataGridViewTextBoxColumn.HeaderText = "CONC FLOOR"
        Me.CONCFLOORDataGridViewTextBoxColumn.Name = "CONCFLOORDataGridViewTextBoxColumn"
        Me.CONCFLOORDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CONCFLOORDataGridViewTextBoxColumn.Width = 92
        '
        'CONCWALLSDataGridViewTextBoxColumn
        '
        Me.CONCWALLSDataGridViewTextBoxColumn.DataPropertyName = "CONC WALLS"
        Me.CONCWALLSDataGridViewTextBoxColumn.HeaderText = "CONC WALLS"
        Me.CONCWALLSDataGridViewTextBoxColumn.Name = "CONCWALLSDataGridViewTextBoxColumn"
        Me.CONCWALLSDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CONCWALLSDataGridViewTextBoxColumn.Width = 93
        '
        'CONCTOTALDataGridViewTextBoxColumn
        '
        Me.CONCTOTALDataGridViewTextBoxColumn.DataPropertyName = "CONC TOTAL"
        Me.CONCTOTALDataGridViewTextBoxColumn.HeaderText = "CONC TOTAL"
        Me.CONCTOTALDataGridViewTextBoxColumn.Name = "CONCTOTALDataGridViewTextBoxColumn"
        Me.CONCTOTALDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CONCTOTALDataGridViewTextBoxColumn.Width = 91
        '
        'REINFDataGridViewTextBoxColumn
        '
        Me.REINFDataGridViewTextBoxColumn.DataPropertyName = "REINF"
        Me.REINFDataGridViewTextBoxColumn.HeaderText = "REINF"
        Me.REINFDataGridViewTextBoxColumn.Name = "REINFDataGridViewTextBoxColumn"
        Me.REINFDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.REINFDataGridViewTextBoxColumn.Width = 50
        '
        'RCBSingleDataSetBindingSource
        '
        Me.RCBSingleDataSetBindingSource.DataMember = "RCB_Single_DataSet"
        Me.RCBSingleDataSetBindingSource.DataSource = Me.ResultsGridViewDataSets
        '
        'ResultsGridViewDataSets
        '
        Me.ResultsGridViewDataSets.DataSetName = "ResultsGridViewDataSets"
        Me.ResultsGridViewDataSets.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'dgv_TripleReinfData
        '
        Me.dgv_TripleReinfData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_TripleReinfData.AutoGenerateColumns = False
        Me.dgv_TripleReinfData.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_TripleReinfData.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgv_TripleReinfData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_TripleReinfData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IndexDataGridViewTextBoxColumn2, Me.FILLDataGridViewTextBoxColumn2, Me.SDataGridViewTextBoxColumn2, Me.HDataGridViewTextBoxColumn2, Me.ADataGridViewTextBoxColumn2, Me.BDataGridViewTextBoxColumn2, Me.CDataGridViewTextBoxColumn2, Me.DDataGridViewTextBoxColumn2, Me.EDataGridViewTextBoxColumn1, Me.RDataGridViewTextBoxColumn, Me.TDataGridViewTextBoxColumn, Me.UDataGridViewTextBoxColumn1, Me.WDataGridViewTextBoxColumn1, Me.XDataGridViewTextBoxColumn1, Me.ZDataGridViewTextBoxColumn1, Me.A1SIZEDataGridViewTextBoxColumn2, Me.A1SPDataGridViewTextBoxColumn2, Me.A1LDataGridViewTextBoxColumn2, Me.A2SIZEDataGridViewTextBoxColumn1, Me.A2SPDataGridViewTextBoxColumn1, Me.A2LDataGridViewTextBoxColumn1, Me.B1SIZEDataGridViewTextBoxColumn2, Me.B1SPDataGridViewTextBoxColumn2, Me.B1NODataGridViewTextBoxColumn2, Me.B2SIZEDataGridViewTextBoxColumn1, Me.B2SPDataGridViewTextBoxColumn1, Me.B2NODataGridViewTextBoxColumn1, Me.E1SIZEDataGridViewTextBoxColumn2, Me.E1SPDataGridViewTextBoxColumn2, Me.E1NODataGridViewTextBoxColumn2, Me.E2SIZEDataGridViewTextBoxColumn2, Me.E2SPDataGridViewTextBoxColumn2, Me.E2NODataGridViewTextBoxColumn2, Me.F1SIZEDataGridViewTextBoxColumn2, Me.F1SPDataGridViewTextBoxColumn2, Me.F1NODataGridViewTextBoxColumn2, Me.F2SIZEDataGridViewTextBoxColumn2, Me.F2SPDataGridViewTextBoxColumn2, Me.F2NODataGridViewTextBoxColumn2, Me.K1SIZEDataGridViewTextBoxColumn2, Me.K1SPDataGridViewTextBoxColumn2, Me.K1LDataGridViewTextBoxColumn2, Me.K2SIZEDataGridViewTextBoxColumn2, Me.K2SPDataGridViewTextBoxColumn2, Me.K2LDataGridViewTextBoxColumn2, Me.K3SIZEDataGridViewTextBoxColumn, Me.K3SPDataGridViewTextBoxColumn, Me.K3LDataGridViewTextBoxColumn, Me.K4SIZEDataGridViewTextBoxColumn1, Me.K4SPDataGridViewTextBoxColumn1, Me.K4LDataGridViewTextBoxColumn1, Me.K4HDataGridViewTextBoxColumn1, Me.K4VDataGridViewTextBoxColumn1, Me.K6SIZEDataGridViewTextBoxColumn1, Me.K6SPDataGridViewTextBoxColumn1, Me.K6LDataGridViewTextBoxColumn1, Me.K7SIZEDataGridViewTextBoxColumn1, Me.K7SPDataGridViewTextBoxColumn1, Me.K7LDataGridViewTextBoxColumn1, Me.K9SIZEDataGridViewTextBoxColumn2, Me.K9SPDataGridViewTextBoxColumn2, Me.K9LDataGridViewTextBoxColumn2, Me.M1SIZEDataGridViewTextBoxColumn2, Me.M1SPDataGridViewTextBoxColumn2, Me.M1LDataGridViewTextBoxColumn2, Me.M2SIZEDataGridViewTextBoxColumn2, Me.M2SPDataGridViewTextBoxColumn2, Me.M2LDataGridViewTextBoxColumn2, Me.M3SIZEDataGridViewTextBoxColumn, Me.M3SPDataGridViewTextBoxColumn, Me.M3LDataGridViewTextBoxColumn, Me.M4SIZEDataGridViewTextBoxColumn1, Me.M4SPDataGridViewTextBoxColumn1, Me.M4LDataGridViewTextBoxColumn1, Me.M4HDataGridViewTextBoxColumn1, Me.M4VDataGridViewTextBoxColumn1, Me.M6SIZEDataGridViewTextBoxColumn1, Me.M6SPDataGridViewTextBoxColumn1, Me.M6LDataGridViewTextBoxColumn1, Me.M7SIZEDataGridViewTextBoxColumn1, Me.M7SPDataGridViewTextBoxColumn1, Me.M7LDataGridViewTextBoxColumn1, Me.M9SIZEDataGridViewTextBoxColumn2, Me.M9SPDataGridViewTextBoxColumn2, Me.M9LDataGridViewTextBoxColumn2, Me.CONCSLABDataGridViewTextBoxColumn2, Me.CONCFLOORDataGridViewTextBoxColumn2, Me.CONCWALLSDataGridViewTextBoxColumn2, Me.CONCTOTALDataGridViewTextBoxColumn2, Me.REINFDataGridViewTextBoxColumn2})
        Me.dgv_TripleReinfData.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgv_TripleReinfData.DataSource = Me.RCBTripleDataSetBindingSource
        Me.dgv_TripleReinfData.Location = New System.Drawing.Point(6, 19)
        Me.dgv_TripleReinfData.Name = "dgv_TripleReinfData"
        Me.dgv_TripleReinfData.RowHeadersWidth = 15
        Me.dgv_TripleReinfData.Size = New System.Drawing.Size(928, 309)
        Me.dgv_TripleReinfData.TabIndex = 43
        '
        'IndexDataGridViewTextBoxColumn2
        '
        Me.IndexDataGridViewTextBoxColumn2.DataPropertyName = "Index"
        Me.IndexDataGridViewTextBoxColumn2.HeaderText = "Index"
        Me.IndexDataGridViewTextBoxColumn2.Name = "IndexDataGridViewTextBoxColumn2"
        Me.IndexDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.IndexDataGridViewTextBoxColumn2.Visible = False
        Me.IndexDataGridViewTextBoxColumn2.Width = 44
        '
        'FILLDataGridViewTextBoxColumn2
        '
        Me.FILLDataGridViewTextBoxColumn2.DataPropertyName = "FILL"
        Me.FILLDataGridViewTextBoxColumn2.HeaderText = "FILL"
        Me.FILLDataGridViewTextBoxColumn2.Name = "FILLDataGridViewTextBoxColumn2"
        Me.FILLDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FILLDataGridViewTextBoxColumn2.Width = 38
        '
        'SDataGridViewTextBoxColumn2
        '
        Me.SDataGridViewTextBoxColumn2.DataPropertyName = "S"
        Me.SDataGridViewTextBoxColumn2.HeaderText = "S"
        Me.SDataGridViewTextBoxColumn2.Name = "SDataGridViewTextBoxColumn2"
        Me.SDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SDataGridViewTextBoxColumn2.Width = 21
        '
        'HDataGridViewTextBoxColumn2
        '
        Me.HDataGridViewTextBoxColumn2.DataPropertyName = "H"
        Me.HDataGridViewTextBoxColumn2.HeaderText = "H"
        Me.HDataGridViewTextBoxColumn2.Name = "HDataGridViewTextBoxColumn2"
        Me.HDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.HDataGridViewTextBoxColumn2.Width = 22
        '
        'ADataGridViewTextBoxColumn2
        '
        Me.ADataGridViewTextBoxColumn2.DataPropertyName = "A"
        Me.ADataGridViewTextBoxColumn2.HeaderText = "A"
        Me.ADataGridViewTextBoxColumn2.Name = "ADataGridViewTextBoxColumn2"
        Me.ADataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ADataGridViewTextBoxColumn2.Width = 21
        '
        'BDataGridViewTextBoxColumn2
        '
        Me.BDataGridViewTextBoxColumn2.DataPropertyName = "B"
        Me.BDataGridViewTextBoxColumn2.HeaderText = "B"
        Me.BDataGridViewTextBoxColumn2.Name = "BDataGridViewTextBoxColumn2"
        Me.BDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BDataGridViewTextBoxColumn2.Width = 21
        '
        'CDataGridViewTextBoxColumn2
        '
        Me.CDataGridViewTextBoxColumn2.DataPropertyName = "C"
        Me.CDataGridViewTextBoxColumn2.HeaderText = "C"
        Me.CDataGridViewTextBoxColumn2.Name = "CDataGridViewTextBoxColumn2"
        Me.CDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CDataGridViewTextBoxColumn2.Width = 21
        '
        'DDataGridViewTextBoxColumn2
        '
        Me.DDataGridViewTextBoxColumn2.DataPropertyName = "D"
        Me.DDataGridViewTextBoxColumn2.HeaderText = "D"
        Me.DDataGridViewTextBoxColumn2.Name = "DDataGridViewTextBoxColumn2"
        Me.DDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DDataGridViewTextBoxColumn2.Width = 22
        '
        'EDataGridViewTextBoxColumn1
        '
        Me.EDataGridViewTextBoxColumn1.DataPropertyName = "E"
        Me.EDataGridViewTextBoxColumn1.HeaderText = "E"
        Me.EDataGridViewTextBoxColumn1.Name = "EDataGridViewTextBoxColumn1"
        Me.EDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.EDataGridViewTextBoxColumn1.Width = 21
        '
        'RDataGridViewTextBoxColumn
        '
        Me.RDataGridViewTextBoxColumn.DataPropertyName = "R"
        Me.RDataGridViewTextBoxColumn.HeaderText = "R"
        Me.RDataGridViewTextBoxColumn.Name = "RDataGridViewTextBoxColumn"
        Me.RDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RDataGridViewTextBoxColumn.Width = 22
        '
        'TDataGridViewTextBoxColumn
        '
        Me.TDataGridViewTextBoxColumn.DataPropertyName = "T"
        Me.TDataGridViewTextBoxColumn.HeaderText = "T"
        Me.TDataGridViewTextBoxColumn.Name = "TDataGridViewTextBoxColumn"
        Me.TDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TDataGridViewTextBoxColumn.Width = 21
        '
        'UDataGridViewTextBoxColumn1
        '
        Me.UDataGridViewTextBoxColumn1.DataPropertyName = "U"
        Me.UDataGridViewTextBoxColumn1.HeaderText = "U"
        Me.UDataGridViewTextBoxColumn1.Name = "UDataGridViewTextBoxColumn1"
        Me.UDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.UDataGridViewTextBoxColumn1.Width = 22
        '
        'WDataGridViewTextBoxColumn1
        '
        Me.WDataGridViewTextBoxColumn1.DataPropertyName = "W"
        Me.WDataGridViewTextBoxColumn1.HeaderText = "W"
        Me.WDataGridViewTextBoxColumn1.Name = "WDataGridViewTextBoxColumn1"
        Me.WDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.WDataGridViewTextBoxColumn1.Width = 25
        '
        'XDataGridViewTextBoxColumn1
        '
        Me.XDataGridViewTextBoxColumn1.DataPropertyName = "X"
        Me.XDataGridViewTextBoxColumn1.HeaderText = "X"
        Me.XDataGridViewTextBoxColumn1.Name = "XDataGridViewTextBoxColumn1"
        Me.XDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.XDataGridViewTextBoxColumn1.Width = 21
        '
        'ZDataGridViewTextBoxColumn1
        '
        Me.ZDataGridViewTextBoxColumn1.DataPropertyName = "Z"
        Me.ZDataGridViewTextBoxColumn1.HeaderText = "Z"
        Me.ZDataGridViewTextBoxColumn1.Name = "ZDataGridViewTextBoxColumn1"
        Me.ZDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ZDataGridViewTextBoxColumn1.Width = 21
        '
        'A1SIZEDataGridViewTextBoxColumn2
        '
        Me.A1SIZEDataGridViewTextBoxColumn2.DataPropertyName = "a1 SIZE"
        Me.A1SIZEDataGridViewTextBoxColumn2.HeaderText = "a1 SIZE"
        Me.A1SIZEDataGridViewTextBoxColumn2.Name = "A1SIZEDataGridViewTextBoxColumn2"
        Me.A1SIZEDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.A1SIZEDataGridViewTextBoxColumn2.Width = 59
        '
        'A1SPDataGridViewTextBoxColumn2
        '
        Me.A1SPDataGridViewTextBoxColumn2.DataPropertyName = "a1 SP"
        Me.A1SPDataGridViewTextBoxColumn2.HeaderText = "a1 SP"
        Me.A1SPDataGridViewTextBoxColumn2.Name = "A1SPDataGridViewTextBoxColumn2"
        Me.A1SPDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.A1SPDataGridViewTextBoxColumn2.Width = 47
        '
        'A1LDataGridViewTextBoxColumn2
        '
        Me.A1LDataGridViewTextBoxColumn2.DataPropertyName = "a1 L"
        Me.A1LDataGridViewTextBoxColumn2.HeaderText = "a1 L"
        Me.A1LDataGridViewTextBoxColumn2.Name = "A1LDataGridViewTextBoxColumn2"
        Me.A1LDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.A1LDataGridViewTextBoxColumn2.Width = 38
        '
        'A2SIZEDataGridViewTextBoxColumn1
        '
        Me.A2SIZEDataGridViewTextBoxColumn1.DataPropertyName = "a2 SIZE"
        Me.A2SIZEDataGridViewTextBoxColumn1.HeaderText = "a2 SIZE"
        Me.A2SIZEDataGridViewTextBoxColumn1.Name = "A2SIZEDataGridViewTextBoxColumn1"
        Me.A2SIZEDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.A2SIZEDataGridViewTextBoxColumn1.Width = 59
        '
        'A2SPDataGridViewTextBoxColumn1
        '
        Me.A2SPDataGridViewTextBoxColumn1.DataPropertyName = "a2 SP"
        Me.A2SPDataGridViewTextBoxColumn1.HeaderText = "a2 SP"
        Me.A2SPDataGridViewTextBoxColumn1.Name = "A2SPDataGridViewTextBoxColumn1"
        Me.A2SPDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.A2SPDataGridViewTextBoxColumn1.Width = 47
        '
        'A2LDataGridViewTextBoxColumn1
        '
        Me.A2LDataGridViewTextBoxColumn1.DataPropertyName = "a2 L"
        Me.A2LDataGridViewTextBoxColumn1.HeaderText = "a2 L"
        Me.A2LDataGridViewTextBoxColumn1.Name = "A2LDataGridViewTextBoxColumn1"
        Me.A2LDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.A2LDataGridViewTextBoxColumn1.Width = 38
        '
        'B1SIZEDataGridViewTextBoxColumn2
        '
        Me.B1SIZEDataGridViewTextBoxColumn2.DataPropertyName = "b1 SIZE"
        Me.B1SIZEDataGridViewTextBoxColumn2.HeaderText = "b1 SIZE"
        Me.B1SIZEDataGridViewTextBoxColumn2.Name = "B1SIZEDataGridViewTextBoxColumn2"
        Me.B1SIZEDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.B1SIZEDataGridViewTextBoxColumn2.Width = 59
        '
        'B1SPDataGridViewTextBoxColumn2
        '
        Me.B1SPDataGridViewTextBoxColumn2.DataPropertyName = "b1 SP"
        Me.B1SPDataGridViewTextBoxColumn2.HeaderText = "b1 SP"
        Me.B1SPDataGridViewTextBoxColumn2.Name = "B1SPDataGridViewTextBoxColumn2"
        Me.B1SPDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.B1SPDataGridViewTextBoxColumn2.Width = 47
        '
        'B1NODataGridViewTextBoxColumn2
        '
        Me.B1NODataGridViewTextBoxColumn2.DataPropertyName = "b1 NO"
        Me.B1NODataGridViewTextBoxColumn2.HeaderText = "b1 NO"
        Me.B1NODataGridViewTextBoxColumn2.Name = "B1NODataGridViewTextBoxColumn2"
        Me.B1NODataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.B1NODataGridViewTextBoxColumn2.Width = 49
        '
        'B2SIZEDataGridViewTextBoxColumn1
        '
        Me.B2SIZEDataGridViewTextBoxColumn1.DataPropertyName = "b2 SIZE"
        Me.B2SIZEDataGridViewTextBoxColumn1.HeaderText = "b2 SIZE"
        Me.B2SIZEDataGridViewTextBoxColumn1.Name = "B2SIZEDataGridViewTextBoxColumn1"
        Me.B2SIZEDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.B2SIZEDataGridViewTextBoxColumn1.Width = 59
        '
        'B2SPDataGridViewTextBoxColumn1
        '
        Me.B2SPDataGridViewTextBoxColumn1.DataPropertyName = "b2 SP"
        Me.B2SPDataGridViewTextBoxColumn1.HeaderText = "b2 SP"
        Me.B2SPDataGridViewTextBoxColumn1.Name = "B2SPDataGridViewTextBoxColumn1"
        Me.B2SPDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.B2SPDataGridViewTextBoxColumn1.Width = 47
        '
        'B2NODataGridViewTextBoxColumn1
        '
        Me.B2NODataGridViewTextBoxColumn1.DataPropertyName = "b2 NO"
        Me.B2NODataGridViewTextBoxColumn1.HeaderText = "b2 NO"
        Me.B2NODataGridViewTextBoxColumn1.Name = "B2NODataGridViewTextBoxColumn1"
        Me.B2NODataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.B2NODataGridViewTextBoxColumn1.Width = 49
        '
        'E1SIZEDataGridViewTextBoxColumn2
        '
        Me.E1SIZEDataGridViewTextBoxColumn2.DataPropertyName = "e1 SIZE"
        Me.E1SIZEDataGridViewTextBoxColumn2.HeaderText = "e1 SIZE"
        Me.E1SIZEDataGridViewTextBoxColumn2.Name = "E1SIZEDataGridViewTextBoxColumn2"
        Me.E1SIZEDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.E1SIZEDataGridViewTextBoxColumn2.Width = 59
        '
        'E1SPDataGridViewTextBoxColumn2
        '
        Me.E1SPDataGridViewTextBoxColumn2.DataPropertyName = "e1 SP"
        Me.E1SPDataGridViewTextBoxColumn2.HeaderText = "e1 SP"
        Me.E1SPDataGridViewTextBoxColumn2.Name = "E1SPDataGridViewTextBoxColumn2"
        Me.E1SPDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.E1SPDataGridViewTextBoxColumn2.Width = 47
        '
        'E1NODataGridViewTextBoxColumn2
        '
        Me.E1NODataGridViewTextBoxColumn2.DataPropertyName = "e1 NO"
        Me.E1NODataGridViewTextBoxColumn2.HeaderText = "e1 NO"
        Me.E1NODataGridViewTextBoxColumn2.Name = "E1NODataGridViewTextBoxColumn2"
        Me.E1NODataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.E1NODataGridViewTextBoxColumn2.Width = 49
        '
        'E2SIZEDataGridViewTextBoxColumn2
        '
        Me.E2SIZEDataGridViewTextBoxColumn2.DataPropertyName = "e2 SIZE"
        Me.E2SIZEDataGridViewTextBoxColumn2.HeaderText = "e2 SIZE"
        Me.E2SIZEDataGridViewTextBoxColumn2.Name = "E2SIZEDataGridViewTextBoxColumn2"
        Me.E2SIZEDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.E2SIZEDataGridViewTextBoxColumn2.Width = 59
        '
        'E2SPDataGridViewTextBoxColumn2
        '
        Me.E2SPDataGridViewTextBoxColumn2.DataPropertyName = "e2 SP"
        Me.E2SPDataGridViewTextBoxColumn2.HeaderText = "e2 SP"
        Me.E2SPDataGridViewTextBoxColumn2.Name = "E2SPDataGridViewTextBoxColumn2"
        Me.E2SPDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.E2SPDataGridViewTextBoxColumn2.Width = 47
        '
        'E2NODataGridViewTextBoxColumn2
        '
        Me.E2NODataGridViewTextBoxColumn2.DataPropertyName = "e2 NO"
        Me.E2NODataGridViewTextBoxColumn2.HeaderText = "e2 NO"
        Me.E2NODataGridViewTextBoxColumn2.Name = "E2NODataGridViewTextBoxColumn2"
        Me.E2NODataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.E2NODataGridViewTextBoxColumn2.Width = 49
        '
        'F1SIZEDataGridViewTextBoxColumn2
        '
        Me.F1SIZEDataGridViewTextBoxColumn2.DataPropertyName = "f1 SIZE"
        Me.F1SIZEDataGridViewTextBoxColumn2.HeaderText = "f1 SIZE"
        Me.F1SIZEDataGridViewTextBoxColumn2.Name = "F1SIZEDataGridViewTextBoxColumn2"
        Me.F1SIZEDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.F1SIZEDataGridViewTextBoxColumn2.Width = 56
        '
        'F1SPDataGridViewTextBoxColumn2
        '
        Me.F1SPDataGridViewTextBoxColumn2.DataPropertyName = "f1 SP"
        Me.F1SPDataGridViewTextBoxColumn2.HeaderText = "f1 SP"
        Me.F1SPDataGridViewTextBoxColumn2.Name = "F1SPDataGridViewTextBoxColumn2"
        Me.F1SPDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.F1SPDataGridViewTextBoxColumn2.Width = 44
        '
        'F1NODataGridViewTextBoxColumn2
        '
        Me.F1NODataGridViewTextBoxColumn2.DataPropertyName = "f1 NO"
        Me.F1NODataGridViewTextBoxColumn2.HeaderText = "f1 NO"
        Me.F1NODataGridViewTextBoxColumn2.Name = "F1NODataGridViewTextBoxColumn2"
        Me.F1NODataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.F1NODataGridViewTextBoxColumn2.Width = 46
        '
        'F2SIZEDataGridViewTextBoxColumn2
        '
        Me.F2SIZEDataGridViewTextBoxColumn2.DataPropertyName = "f2 SIZE"
        Me.F2SIZEDataGridViewTextBoxColumn2.HeaderText = "f2 SIZE"
        Me.F2SIZEDataGridViewTextBoxColumn2.Name = "F2SIZEDataGridViewTextBoxColumn2"
        Me.F2SIZEDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.F2SIZEDataGridViewTextBoxColumn2.Width = 56
        '
        'F2SPDataGridViewTextBoxColumn2
        '
        Me.F2SPDataGridViewTextBoxColumn2.DataPropertyName = "f2 SP"
        Me.F2SPDataGridViewTextBoxColumn2.HeaderText = "f2 SP"
        Me.F2SPDataGridViewTextBoxColumn2.Name = "F2SPDataGridViewTextBoxColumn2"
        Me.F2SPDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.F2SPDataGridViewTextBoxColumn2.Width = 44
        '
        'F2NODataGridViewTextBoxColumn2
        '
        Me.F2NODataGridViewTextBoxColumn2.DataPropertyName = "f2 NO"
        Me.F2NODataGridViewTextBoxColumn2.HeaderText = "f2 NO"
        Me.F2NODataGridViewTextBoxColumn2.Name = "F2NODataGridViewTextBoxColumn2"
        Me.F2NODataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.F2NODataGridViewTextBoxColumn2.Width = 46
        '
        'K1SIZEDataGridViewTextBoxColumn2
        '
        Me.K1SIZEDataGridViewTextBoxColumn2.DataPropertyName = "k1 SIZE"
        Me.K1SIZEDataGridViewTextBoxColumn2.HeaderText = "k1 SIZE"
        Me.K1SIZEDataGridViewTextBoxColumn2.Name = "K1SIZEDataGridViewTextBoxColumn2"
        Me.K1SIZEDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K1SIZEDataGridViewTextBoxColumn2.Width = 59
        '
        'K1SPDataGridViewTextBoxColumn2
        '
        Me.K1SPDataGridViewTextBoxColumn2.DataPropertyName = "k1 SP"
        Me.K1SPDataGridViewTextBoxColumn2.HeaderText = "k1 SP"
        Me.K1SPDataGridViewTextBoxColumn2.Name = "K1SPDataGridViewTextBoxColumn2"
        Me.K1SPDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K1SPDataGridViewTextBoxColumn2.Width = 47
        '
        'K1LDataGridViewTextBoxColumn2
        '
        Me.K1LDataGridViewTextBoxColumn2.DataPropertyName = "k1 L"
        Me.K1LDataGridViewTextBoxColumn2.HeaderText = "k1 L"
        Me.K1LDataGridViewTextBoxColumn2.Name = "K1LDataGridViewTextBoxColumn2"
        Me.K1LDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K1LDataGridViewTextBoxColumn2.Width = 38
        '
        'K2SIZEDataGridViewTextBoxColumn2
        '
        Me.K2SIZEDataGridViewTextBoxColumn2.DataPropertyName = "k2 SIZE"
        Me.K2SIZEDataGridViewTextBoxColumn2.HeaderText = "k2 SIZE"
        Me.K2SIZEDataGridViewTextBoxColumn2.Name = "K2SIZEDataGridViewTextBoxColumn2"
        Me.K2SIZEDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K2SIZEDataGridViewTextBoxColumn2.Width = 59
        '
        'K2SPDataGridViewTextBoxColumn2
        '
        Me.K2SPDataGridViewTextBoxColumn2.DataPropertyName = "k2 SP"
        Me.K2SPDataGridViewTextBoxColumn2.HeaderText = "k2 SP"
        Me.K2SPDataGridViewTextBoxColumn2.Name = "K2SPDataGridViewTextBoxColumn2"
        Me.K2SPDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K2SPDataGridViewTextBoxColumn2.Width = 47
        '
        'K2LDataGridViewTextBoxColumn2
        '
        Me.K2LDataGridViewTextBoxColumn2.DataPropertyName = "k2 L"
        Me.K2LDataGridViewTextBoxColumn2.HeaderText = "k2 L"
        Me.K2LDataGridViewTextBoxColumn2.Name = "K2LDataGridViewTextBoxColumn2"
        Me.K2LDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K2LDataGridViewTextBoxColumn2.Width = 38
        '
        'K3SIZEDataGridViewTextBoxColumn
        '
        Me.K3SIZEDataGridViewTextBoxColumn.DataPropertyName = "k3 SIZE"
        Me.K3SIZEDataGridViewTextBoxColumn.HeaderText = "k3 SIZE"
        Me.K3SIZEDataGridViewTextBoxColumn.Name = "K3SIZEDataGridViewTextBoxColumn"
        Me.K3SIZEDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K3SIZEDataGridViewTextBoxColumn.Width = 59
        '
        'K3SPDataGridViewTextBoxColumn
        '
        Me.K3SPDataGridViewTextBoxColumn.DataPropertyName = "k3 SP"
        Me.K3SPDataGridViewTextBoxColumn.HeaderText = "k3 SP"
        Me.K3SPDataGridViewTextBoxColumn.Name = "K3SPDataGridViewTextBoxColumn"
        Me.K3SPDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K3SPDataGridViewTextBoxColumn.Width = 47
        '
        'K3LDataGridViewTextBoxColumn
        '
        Me.K3LDataGridViewTextBoxColumn.DataPropertyName = "k3 L"
        Me.K3LDataGridViewTextBoxColumn.HeaderText = "k3 L"
        Me.K3LDataGridViewTextBoxColumn.Name = "K3LDataGridViewTextBoxColumn"
        Me.K3LDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K3LDataGridViewTextBoxColumn.Width = 38
        '
        'K4SIZEDataGridViewTextBoxColumn1
        '
        Me.K4SIZEDataGridViewTextBoxColumn1.DataPropertyName = "k4 SIZE"
        Me.K4SIZEDataGridViewTextBoxColumn1.HeaderText = "k4 SIZE"
        Me.K4SIZEDataGridViewTextBoxColumn1.Name = "K4SIZEDataGridViewTextBoxColumn1"
        Me.K4SIZEDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K4SIZEDataGridViewTextBoxColumn1.Width = 59
        '
        'K4SPDataGridViewTextBoxColumn1
        '
        Me.K4SPDataGridViewTextBoxColumn1.DataPropertyName = "k4 SP"
        Me.K4SPDataGridViewTextBoxColumn1.HeaderText = "k4 SP"
        Me.K4SPDataGridViewTextBoxColumn1.Name = "K4SPDataGridViewTextBoxColumn1"
        Me.K4SPDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K4SPDataGridViewTextBoxColumn1.Width = 47
        '
        'K4LDataGridViewTextBoxColumn1
        '
        Me.K4LDataGridViewTextBoxColumn1.DataPropertyName = "k4 L"
        Me.K4LDataGridViewTextBoxColumn1.HeaderText = "k4 L"
        Me.K4LDataGridViewTextBoxColumn1.Name = "K4LDataGridViewTextBoxColumn1"
        Me.K4LDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K4LDataGridViewTextBoxColumn1.Width = 38
        '
        'K4HDataGridViewTextBoxColumn1
        '
        Me.K4HDataGridViewTextBoxColumn1.DataPropertyName = "k4 H"
        Me.K4HDataGridViewTextBoxColumn1.HeaderText = "k4 H"
        Me.K4HDataGridViewTextBoxColumn1.Name = "K4HDataGridViewTextBoxColumn1"
        Me.K4HDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K4HDataGridViewTextBoxColumn1.Width = 40
        '
        'K4VDataGridViewTextBoxColumn1
        '
        Me.K4VDataGridViewTextBoxColumn1.DataPropertyName = "k4 V"
        Me.K4VDataGridViewTextBoxColumn1.HeaderText = "k4 V"
        Me.K4VDataGridViewTextBoxColumn1.Name = "K4VDataGridViewTextBoxColumn1"
        Me.K4VDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K4VDataGridViewTextBoxColumn1.Width = 39
        '
        'K6SIZEDataGridViewTextBoxColumn1
        '
        Me.K6SIZEDataGridViewTextBoxColumn1.DataPropertyName = "k6 SIZE"
        Me.K6SIZEDataGridViewTextBoxColumn1.HeaderText = "k6 SIZE"
        Me.K6SIZEDataGridViewTextBoxColumn1.Name = "K6SIZEDataGridViewTextBoxColumn1"
        Me.K6SIZEDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K6SIZEDataGridViewTextBoxColumn1.Width = 59
        '
        'K6SPDataGridViewTextBoxColumn1
        '
        Me.K6SPDataGridViewTextBoxColumn1.DataPropertyName = "k6 SP"
        Me.K6SPDataGridViewTextBoxColumn1.HeaderText = "k6 SP"
        Me.K6SPDataGridViewTextBoxColumn1.Name = "K6SPDataGridViewTextBoxColumn1"
        Me.K6SPDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K6SPDataGridViewTextBoxColumn1.Width = 47
        '
        'K6LDataGridViewTextBoxColumn1
        '
        Me.K6LDataGridViewTextBoxColumn1.DataPropertyName = "k6 L"
        Me.K6LDataGridViewTextBoxColumn1.HeaderText = "k6 L"
        Me.K6LDataGridViewTextBoxColumn1.Name = "K6LDataGridViewTextBoxColumn1"
        Me.K6LDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K6LDataGridViewTextBoxColumn1.Width = 38
        '
        'K7SIZEDataGridViewTextBoxColumn1
        '
        Me.K7SIZEDataGridViewTextBoxColumn1.DataPropertyName = "k7 SIZE"
        Me.K7SIZEDataGridViewTextBoxColumn1.HeaderText = "k7 SIZE"
        Me.K7SIZEDataGridViewTextBoxColumn1.Name = "K7SIZEDataGridViewTextBoxColumn1"
        Me.K7SIZEDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K7SIZEDataGridViewTextBoxColumn1.Width = 59
        '
        'K7SPDataGridViewTextBoxColumn1
        '
        Me.K7SPDataGridViewTextBoxColumn1.DataPropertyName = "k7 SP"
        Me.K7SPDataGridViewTextBoxColumn1.HeaderText = "k7 SP"
        Me.K7SPDataGridViewTextBoxColumn1.Name = "K7SPDataGridViewTextBoxColumn1"
        Me.K7SPDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K7SPDataGridViewTextBoxColumn1.Width = 47
        '
        'K7LDataGridViewTextBoxColumn1
        '
        Me.K7LDataGridViewTextBoxColumn1.DataPropertyName = "k7 L"
        Me.K7LDataGridViewTextBoxColumn1.HeaderText = "k7 L"
        Me.K7LDataGridViewTextBoxColumn1.Name = "K7LDataGridViewTextBoxColumn1"
        Me.K7LDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K7LDataGridViewTextBoxColumn1.Width = 38
        '
        'K9SIZEDataGridViewTextBoxColumn2
        '
        Me.K9SIZEDataGridViewTextBoxColumn2.DataPropertyName = "k9 SIZE"
        Me.K9SIZEDataGridViewTextBoxColumn2.HeaderText = "k9 SIZE"
        Me.K9SIZEDataGridViewTextBoxColumn2.Name = "K9SIZEDataGridViewTextBoxColumn2"
        Me.K9SIZEDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K9SIZEDataGridViewTextBoxColumn2.Width = 59
        '
        'K9SPDataGridViewTextBoxColumn2
        '
        Me.K9SPDataGridViewTextBoxColumn2.DataPropertyName = "k9 SP"
        Me.K9SPDataGridViewTextBoxColumn2.HeaderText = "k9 SP"
        Me.K9SPDataGridViewTextBoxColumn2.Name = "K9SPDataGridViewTextBoxColumn2"
        Me.K9SPDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K9SPDataGridViewTextBoxColumn2.Width = 47
        '
        'K9LDataGridViewTextBoxColumn2
        '
        Me.K9LDataGridViewTextBoxColumn2.DataPropertyName = "k9 L"
        Me.K9LDataGridViewTextBoxColumn2.HeaderText = "k9 L"
        Me.K9LDataGridViewTextBoxColumn2.Name = "K9LDataGridViewTextBoxColumn2"
        Me.K9LDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K9LDataGridViewTextBoxColumn2.Width = 38
        '
        'M1SIZEDataGridViewTextBoxColumn2
        '
        Me.M1SIZEDataGridViewTextBoxColumn2.DataPropertyName = "m1 SIZE"
        Me.M1SIZEDataGridViewTextBoxColumn2.HeaderText = "m1 SIZE"
        Me.M1SIZEDataGridViewTextBoxColumn2.Name = "M1SIZEDataGridViewTextBoxColumn2"
        Me.M1SIZEDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M1SIZEDataGridViewTextBoxColumn2.Width = 61
        '
        'M1SPDataGridViewTextBoxColumn2
        '
        Me.M1SPDataGridViewTextBoxColumn2.DataPropertyName = "m1 SP"
        Me.M1SPDataGridViewTextBoxColumn2.HeaderText = "m1 SP"
        Me.M1SPDataGridViewTextBoxColumn2.Name = "M1SPDataGridViewTextBoxColumn2"
        Me.M1SPDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M1SPDataGridViewTextBoxColumn2.Width = 49
        '
        'M1LDataGridViewTextBoxColumn2
        '
        Me.M1LDataGridViewTextBoxColumn2.DataPropertyName = "m1 L"
        Me.M1LDataGridViewTextBoxColumn2.HeaderText = "m1 L"
        Me.M1LDataGridViewTextBoxColumn2.Name = "M1LDataGridViewTextBoxColumn2"
        Me.M1LDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M1LDataGridViewTextBoxColumn2.Width = 40
        '
        'M2SIZEDataGridViewTextBoxColumn2
        '
        Me.M2SIZEDataGridViewTextBoxColumn2.DataPropertyName = "m2 SIZE"
        Me.M2SIZEDataGridViewTextBoxColumn2.HeaderText = "m2 SIZE"
        Me.M2SIZEDataGridViewTextBoxColumn2.Name = "M2SIZEDataGridViewTextBoxColumn2"
        Me.M2SIZEDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M2SIZEDataGridViewTextBoxColumn2.Width = 61
        '
        'M2SPDataGridViewTextBoxColumn2
        '
        Me.M2SPDataGridViewTextBoxColumn2.DataPropertyName = "m2 SP"
        Me.M2SPDataGridViewTextBoxColumn2.HeaderText = "m2 SP"
        Me.M2SPDataGridViewTextBoxColumn2.Name = "M2SPDataGridViewTextBoxColumn2"
        Me.M2SPDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M2SPDataGridViewTextBoxColumn2.Width = 49
        '
        'M2LDataGridViewTextBoxColumn2
        '
        Me.M2LDataGridViewTextBoxColumn2.DataPropertyName = "m2 L"
        Me.M2LDataGridViewTextBoxColumn2.HeaderText = "m2 L"
        Me.M2LDataGridViewTextBoxColumn2.Name = "M2LDataGridViewTextBoxColumn2"
        Me.M2LDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M2LDataGridViewTextBoxColumn2.Width = 40
        '
        'M3SIZEDataGridViewTextBoxColumn
        '
        Me.M3SIZEDataGridViewTextBoxColumn.DataPropertyName = "m3 SIZE"
        Me.M3SIZEDataGridViewTextBoxColumn.HeaderText = "m3 SIZE"
        Me.M3SIZEDataGridViewTextBoxColumn.Name = "M3SIZEDataGridViewTextBoxColumn"
        Me.M3SIZEDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M3SIZEDataGridViewTextBoxColumn.Width = 61
        '
        'M3SPDataGridViewTextBoxColumn
        '
        Me.M3SPDataGridViewTextBoxColumn.DataPropertyName = "m3 SP"
        Me.M3SPDataGridViewTextBoxColumn.HeaderText = "m3 SP"
        Me.M3SPDataGridViewTextBoxColumn.Name = "M3SPDataGridViewTextBoxColumn"
        Me.M3SPDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M3SPDataGridViewTextBoxColumn.Width = 49
        '
        'M3LDataGridViewTextBoxColumn
        '
        Me.M3LDataGridViewTextBoxColumn.DataPropertyName = "m3 L"
        Me.M3LDataGridViewTextBoxColumn.HeaderText = "m3 L"
        Me.M3LDataGridViewTextBoxColumn.Name = "M3LDataGridViewTextBoxColumn"
        Me.M3LDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M3LDataGridViewTextBoxColumn.Width = 40
        '
        'M4SIZEDataGridViewTextBoxColumn1
        '
        Me.M4SIZEDataGridViewTextBoxColumn1.DataPropertyName = "m4 SIZE"
        Me.M4SIZEDataGridViewTextBoxColumn1.HeaderText = "m4 SIZE"
        Me.M4SIZEDataGridViewTextBoxColumn1.Name = "M4SIZEDataGridViewTextBoxColumn1"
        Me.M4SIZEDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M4SIZEDataGridViewTextBoxColumn1.Width = 61
        '
        'M4SPDataGridViewTextBoxColumn1
        '
        Me.M4SPDataGridViewTextBoxColumn1.DataPropertyName = "m4 SP"
        Me.M4SPDataGridViewTextBoxColumn1.HeaderText = "m4 SP"
        Me.M4SPDataGridViewTextBoxColumn1.Name = "M4SPDataGridViewTextBoxColumn1"
        Me.M4SPDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M4SPDataGridViewTextBoxColumn1.Width = 49
        '
        'M4LDataGridViewTextBoxColumn1
        '
        Me.M4LDataGridViewTextBoxColumn1.DataPropertyName = "m4 L"
        Me.M4LDataGridViewTextBoxColumn1.HeaderText = "m4 L"
        Me.M4LDataGridViewTextBoxColumn1.Name = "M4LDataGridViewTextBoxColumn1"
        Me.M4LDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M4LDataGridViewTextBoxColumn1.Width = 40
        '
        'M4HDataGridViewTextBoxColumn1
        '
        Me.M4HDataGridViewTextBoxColumn1.DataPropertyName = "m4 H"
        Me.M4HDataGridViewTextBoxColumn1.HeaderText = "m4 H"
        Me.M4HDataGridViewTextBoxColumn1.Name = "M4HDataGridViewTextBoxColumn1"
        Me.M4HDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M4HDataGridViewTextBoxColumn1.Width = 42
        '
        'M4VDataGridViewTextBoxColumn1
        '
        Me.M4VDataGridViewTextBoxColumn1.DataPropertyName = "m4 V"
        Me.M4VDataGridViewTextBoxColumn1.HeaderText = "m4 V"
        Me.M4VDataGridViewTextBoxColumn1.Name = "M4VDataGridViewTextBoxColumn1"
        Me.M4VDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M4VDataGridViewTextBoxColumn1.Width = 41
        '
        'M6SIZEDataGridViewTextBoxColumn1
        '
        Me.M6SIZEDataGridViewTextBoxColumn1.DataPropertyName = "m6 SIZE"
        Me.M6SIZEDataGridViewTextBoxColumn1.HeaderText = "m6 SIZE"
        Me.M6SIZEDataGridViewTextBoxColumn1.Name = "M6SIZEDataGridViewTextBoxColumn1"
        Me.M6SIZEDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M6SIZEDataGridViewTextBoxColumn1.Width = 61
        '
        'M6SPDataGridViewTextBoxColumn1
        '
        Me.M6SPDataGridViewTextBoxColumn1.DataPropertyName = "m6 SP"
        Me.M6SPDataGridViewTextBoxColumn1.HeaderText = "m6 SP"
        Me.M6SPDataGridViewTextBoxColumn1.Name = "M6SPDataGridViewTextBoxColumn1"
        Me.M6SPDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M6SPDataGridViewTextBoxColumn1.Width = 49
        '
        'M6LDataGridViewTextBoxColumn1
        '
        Me.M6LDataGridViewTextBoxColumn1.DataPropertyName = "m6 L"
        Me.M6LDataGridViewTextBoxColumn1.HeaderText = "m6 L"
        Me.M6LDataGridViewTextBoxColumn1.Name = "M6LDataGridViewTextBoxColumn1"
        Me.M6LDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M6LDataGridViewTextBoxColumn1.Width = 40
        '
        'M7SIZEDataGridViewTextBoxColumn1
        '
        Me.M7SIZEDataGridViewTextBoxColumn1.DataPropertyName = "m7 SIZE"
        Me.M7SIZEDataGridViewTextBoxColumn1.HeaderText = "m7 SIZE"
        Me.M7SIZEDataGridViewTextBoxColumn1.Name = "M7SIZEDataGridViewTextBoxColumn1"
        Me.M7SIZEDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M7SIZEDataGridViewTextBoxColumn1.Width = 61
        '
        'M7SPDataGridViewTextBoxColumn1
        '
        Me.M7SPDataGridViewTextBoxColumn1.DataPropertyName = "m7 SP"
        Me.M7SPDataGridViewTextBoxColumn1.HeaderText = "m7 SP"
        Me.M7SPDataGridViewTextBoxColumn1.Name = "M7SPDataGridViewTextBoxColumn1"
        Me.M7SPDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M7SPDataGridViewTextBoxColumn1.Width = 49
        '
        'M7LDataGridViewTextBoxColumn1
        '
        Me.M7LDataGridViewTextBoxColumn1.DataPropertyName = "m7 L"
        Me.M7LDataGridViewTextBoxColumn1.HeaderText = "m7 L"
        Me.M7LDataGridViewTextBoxColumn1.Name = "M7LDataGridViewTextBoxColumn1"
        Me.M7LDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M7LDataGridViewTextBoxColumn1.Width = 40
        '
        'M9SIZEDataGridViewTextBoxColumn2
        '
        Me.M9SIZEDataGridViewTextBoxColumn2.DataPropertyName = "m9 SIZE"
        Me.M9SIZEDataGridViewTextBoxColumn2.HeaderText = "m9 SIZE"
        Me.M9SIZEDataGridViewTextBoxColumn2.Name = "M9SIZEDataGridViewTextBoxColumn2"
        Me.M9SIZEDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M9SIZEDataGridViewTextBoxColumn2.Width = 61
        '
        'M9SPDataGridViewTextBoxColumn2
        '
        Me.M9SPDataGridViewTextBoxColumn2.DataPropertyName = "m9 SP"
        Me.M9SPDataGridViewTextBoxColumn2.HeaderText = "m9 SP"
        Me.M9SPDataGridViewTextBoxColumn2.Name = "M9SPDataGridViewTextBoxColumn2"
        Me.M9SPDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M9SPDataGridViewTextBoxColumn2.Width = 49
        '
        'M9LDataGridViewTextBoxColumn2
        '
        Me.M9LDataGridViewTextBoxColumn2.DataPropertyName = "m9 L"
        Me.M9LDataGridViewTextBoxColumn2.HeaderText = "m9 L"
        Me.M9LDataGridViewTextBoxColumn2.Name = "M9LDataGridViewTextBoxColumn2"
        Me.M9LDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M9LDataGridViewTextBoxColumn2.Width = 40
        '
        'CONCSLABDataGridViewTextBoxColumn2
        '
        Me.CONCSLABDataGridViewTextBoxColumn2.DataPropertyName = "CONC SLAB"
        Me.CONCSLABDataGridViewTextBoxColumn2.HeaderText = "CONC SLAB"
        Me.CONCSLABDataGridViewTextBoxColumn2.Name = "CONCSLABDataGridViewTextBoxColumn2"
        Me.CONCSLABDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CONCSLABDataGridViewTextBoxColumn2.Width = 82
        '
        'CONCFLOORDataGridViewTextBoxColumn2
        '
        Me.CONCFLOORDataGridViewTextBoxColumn2.DataPropertyName = "CONC FLOOR"
        Me.CONCFLOORDataGridViewTextBoxColumn2.HeaderText = "CONC FLOOR"
        Me.CONCFLOORDataGridViewTextBoxColumn2.Name = "CONCFLOORDataGridViewTextBoxColumn2"
        Me.CONCFLOORDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CONCFLOORDataGridViewTextBoxColumn2.Width = 92
        '
        'CONCWALLSDataGridViewTextBoxColumn2
        '
        Me.CONCWALLSDataGridViewTextBoxColumn2.DataPropertyName = "CONC WALLS"
        Me.CONCWALLSDataGridViewTextBoxColumn2.HeaderText = "CONC WALLS"
        Me.CONCWALLSDataGridViewTextBoxColumn2.Name = "CONCWALLSDataGridViewTextBoxColumn2"
        Me.CONCWALLSDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CONCWALLSDataGridViewTextBoxColumn2.Width = 93
        '
        'CONCTOTALDataGridViewTextBoxColumn2
        '
        Me.CONCTOTALDataGridViewTextBoxColumn2.DataPropertyName = "CONC TOTAL"
        Me.CONCTOTALDataGridViewTextBoxColumn2.HeaderText = "CONC TOTAL"
        Me.CONCTOTALDataGridViewTextBoxColumn2.Name = "CONCTOTALDataGridViewTextBoxColumn2"
        Me.CONCTOTALDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CONCTOTALDataGridViewTextBoxColumn2.Width = 91
        '
        'REINFDataGridViewTextBoxColumn2
        '
        Me.REINFDataGridViewTextBoxColumn2.DataPropertyName = "REINF"
        Me.REINFDataGridViewTextBoxColumn2.HeaderText = "REINF"
        Me.REINFDataGridViewTextBoxColumn2.Name = "REINFDataGridViewTextBoxColumn2"
        Me.REINFDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.REINFDataGridViewTextBoxColumn2.Width = 50
        '
        'RCBTripleDataSetBindingSource
        '
        Me.RCBTripleDataSetBindingSource.DataMember = "RCB_Triple_DataSet"
        Me.RCBTripleDataSetBindingSource.DataSource = Me.ResultsGridViewDataSets
        '
        'dgv_TwinReinfData
        '
        Me.dgv_TwinReinfData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_TwinReinfData.AutoGenerateColumns = False
        Me.dgv_TwinReinfData.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_TwinReinfData.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgv_TwinReinfData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_TwinReinfData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IndexDataGridViewTextBoxColumn1, Me.FILLDataGridViewTextBoxColumn1, Me.SDataGridViewTextBoxColumn1, Me.HDataGridViewTextBoxColumn1, Me.ADataGridViewTextBoxColumn1, Me.BDataGridViewTextBoxColumn1, Me.CDataGridViewTextBoxColumn1, Me.DDataGridViewTextBoxColumn1, Me.EDataGridViewTextBoxColumn, Me.UDataGridViewTextBoxColumn, Me.WDataGridViewTextBoxColumn, Me.XDataGridViewTextBoxColumn, Me.ZDataGridViewTextBoxColumn, Me.A1SIZEDataGridViewTextBoxColumn1, Me.A1SPDataGridViewTextBoxColumn1, Me.A1LDataGridViewTextBoxColumn1, Me.A2SIZEDataGridViewTextBoxColumn, Me.A2SPDataGridViewTextBoxColumn, Me.A2LDataGridViewTextBoxColumn, Me.B1SIZEDataGridViewTextBoxColumn1, Me.B1SPDataGridViewTextBoxColumn1, Me.B1NODataGridViewTextBoxColumn1, Me.B2SIZEDataGridViewTextBoxColumn, Me.B2SPDataGridViewTextBoxColumn, Me.B2NODataGridViewTextBoxColumn, Me.E1SIZEDataGridViewTextBoxColumn1, Me.E1SPDataGridViewTextBoxColumn1, Me.E1NODataGridViewTextBoxColumn1, Me.E2SIZEDataGridViewTextBoxColumn1, Me.E2SPDataGridViewTextBoxColumn1, Me.E2NODataGridViewTextBoxColumn1, Me.F1SIZEDataGridViewTextBoxColumn1, Me.F1SPDataGridViewTextBoxColumn1, Me.F1NODataGridViewTextBoxColumn1, Me.F2SIZEDataGridViewTextBoxColumn1, Me.F2SPDataGridViewTextBoxColumn1, Me.F2NODataGridViewTextBoxColumn1, Me.K1SIZEDataGridViewTextBoxColumn1, Me.K1SPDataGridViewTextBoxColumn1, Me.K1LDataGridViewTextBoxColumn1, Me.K2SIZEDataGridViewTextBoxColumn1, Me.K2SPDataGridViewTextBoxColumn1, Me.K2LDataGridViewTextBoxColumn1, Me.K4SIZEDataGridViewTextBoxColumn, Me.K4SPDataGridViewTextBoxColumn, Me.K4LDataGridViewTextBoxColumn, Me.K4HDataGridViewTextBoxColumn, Me.K4VDataGridViewTextBoxColumn, Me.K6SIZEDataGridViewTextBoxColumn, Me.K6SPDataGridViewTextBoxColumn, Me.K6LDataGridViewTextBoxColumn, Me.K7SIZEDataGridViewTextBoxColumn, Me.K7SPDataGridViewTextBoxColumn, Me.K7LDataGridViewTextBoxColumn, Me.K9SIZEDataGridViewTextBoxColumn1, Me.K9SPDataGridViewTextBoxColumn1, Me.K9LDataGridViewTextBoxColumn1, Me.M1SIZEDataGridViewTextBoxColumn1, Me.M1SPDataGridViewTextBoxColumn1, Me.M1LDataGridViewTextBoxColumn1, Me.M2SIZEDataGridViewTextBoxColumn1, Me.M2SPDataGridViewTextBoxColumn1, Me.M2LDataGridViewTextBoxColumn1, Me.M4SIZEDataGridViewTextBoxColumn, Me.M4SPDataGridViewTextBoxColumn, Me.M4LDataGridViewTextBoxColumn, Me.M4HDataGridViewTextBoxColumn, Me.M4VDataGridViewTextBoxColumn, Me.M6SIZEDataGridViewTextBoxColumn, Me.M6SPDataGridViewTextBoxColumn, Me.M6LDataGridViewTextBoxColumn, Me.M7SIZEDataGridViewTextBoxColumn, Me.M7SPDataGridViewTextBoxColumn, Me.M7LDataGridViewTextBoxColumn, Me.M9SIZEDataGridViewTextBoxColumn1, Me.M9SPDataGridViewTextBoxColumn1, Me.M9LDataGridViewTextBoxColumn1, Me.CONCSLABDataGridViewTextBoxColumn1, Me.CONCFLOORDataGridViewTextBoxColumn1, Me.CONCWALLSDataGridViewTextBoxColumn1, Me.CONCTOTALDataGridViewTextBoxColumn1, Me.REINFDataGridViewTextBoxColumn1})
        Me.dgv_TwinReinfData.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgv_TwinReinfData.DataSource = Me.RCBTwinDataSetBindingSource
        Me.dgv_TwinReinfData.Location = New System.Drawing.Point(6, 19)
        Me.dgv_TwinReinfData.Name = "dgv_TwinReinfData"
        Me.dgv_TwinReinfData.RowHeadersWidth = 15
        Me.dgv_TwinReinfData.Size = New System.Drawing.Size(928, 309)
        Me.dgv_TwinReinfData.TabIndex = 42
        '
        'IndexDataGridViewTextBoxColumn1
        '
        Me.IndexDataGridViewTextBoxColumn1.DataPropertyName = "Index"
        Me.IndexDataGridViewTextBoxColumn1.HeaderText = "Index"
        Me.IndexDataGridViewTextBoxColumn1.Name = "IndexDataGridViewTextBoxColumn1"
        Me.IndexDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.IndexDataGridViewTextBoxColumn1.Visible = False
        Me.IndexDataGridViewTextBoxColumn1.Width = 44
        '
        'FILLDataGridViewTextBoxColumn1
        '
        Me.FILLDataGridViewTextBoxColumn1.DataPropertyName = "FILL"
        Me.FILLDataGridViewTextBoxColumn1.HeaderText = "FILL"
        Me.FILLDataGridViewTextBoxColumn1.Name = "FILLDataGridViewTextBoxColumn1"
        Me.FILLDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FILLDataGridViewTextBoxColumn1.Width = 38
        '
        'SDataGridViewTextBoxColumn1
        '
        Me.SDataGridViewTextBoxColumn1.DataPropertyName = "S"
        Me.SDataGridViewTextBoxColumn1.HeaderText = "S"
        Me.SDataGridViewTextBoxColumn1.Name = "SDataGridViewTextBoxColumn1"
        Me.SDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SDataGridViewTextBoxColumn1.Width = 21
        '
        'HDataGridViewTextBoxColumn1
        '
        Me.HDataGridViewTextBoxColumn1.DataPropertyName = "H"
        Me.HDataGridViewTextBoxColumn1.HeaderText = "H"
        Me.HDataGridViewTextBoxColumn1.Name = "HDataGridViewTextBoxColumn1"
        Me.HDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.HDataGridViewTextBoxColumn1.Width = 22
        '
        'ADataGridViewTextBoxColumn1
        '
        Me.ADataGridViewTextBoxColumn1.DataPropertyName = "A"
        Me.ADataGridViewTextBoxColumn1.HeaderText = "A"
        Me.ADataGridViewTextBoxColumn1.Name = "ADataGridViewTextBoxColumn1"
        Me.ADataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ADataGridViewTextBoxColumn1.Width = 21
        '
        'BDataGridViewTextBoxColumn1
        '
        Me.BDataGridViewTextBoxColumn1.DataPropertyName = "B"
        Me.BDataGridViewTextBoxColumn1.HeaderText = "B"
        Me.BDataGridViewTextBoxColumn1.Name = "BDataGridViewTextBoxColumn1"
        Me.BDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BDataGridViewTextBoxColumn1.Width = 21
        '
        'CDataGridViewTextBoxColumn1
        '
        Me.CDataGridViewTextBoxColumn1.DataPropertyName = "C"
        Me.CDataGridViewTextBoxColumn1.HeaderText = "C"
        Me.CDataGridViewTextBoxColumn1.Name = "CDataGridViewTextBoxColumn1"
        Me.CDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CDataGridViewTextBoxColumn1.Width = 21
        '
        'DDataGridViewTextBoxColumn1
        '
        Me.DDataGridViewTextBoxColumn1.DataPropertyName = "D"
        Me.DDataGridViewTextBoxColumn1.HeaderText = "D"
        Me.DDataGridViewTextBoxColumn1.Name = "DDataGridViewTextBoxColumn1"
        Me.DDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DDataGridViewTextBoxColumn1.Width = 22
        '
        'EDataGridViewTextBoxColumn
        '
        Me.EDataGridViewTextBoxColumn.DataPropertyName = "E"
        Me.EDataGridViewTextBoxColumn.HeaderText = "E"
        Me.EDataGridViewTextBoxColumn.Name = "EDataGridViewTextBoxColumn"
        Me.EDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.EDataGridViewTextBoxColumn.Width = 21
        '
        'UDataGridViewTextBoxColumn
        '
        Me.UDataGridViewTextBoxColumn.DataPropertyName = "U"
        Me.UDataGridViewTextBoxColumn.HeaderText = "U"
        Me.UDataGridViewTextBoxColumn.Name = "UDataGridViewTextBoxColumn"
        Me.UDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.UDataGridViewTextBoxColumn.Width = 22
        '
        'WDataGridViewTextBoxColumn
        '
        Me.WDataGridViewTextBoxColumn.DataPropertyName = "W"
        Me.WDataGridViewTextBoxColumn.HeaderText = "W"
        Me.WDataGridViewTextBoxColumn.Name = "WDataGridViewTextBoxColumn"
        Me.WDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.WDataGridViewTextBoxColumn.Width = 25
        '
        'XDataGridViewTextBoxColumn
        '
        Me.XDataGridViewTextBoxColumn.DataPropertyName = "X"
        Me.XDataGridViewTextBoxColumn.HeaderText = "X"
        Me.XDataGridViewTextBoxColumn.Name = "XDataGridViewTextBoxColumn"
        Me.XDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.XDataGridViewTextBoxColumn.Width = 21
        '
        'ZDataGridViewTextBoxColumn
        '
        Me.ZDataGridViewTextBoxColumn.DataPropertyName = "Z"
        Me.ZDataGridViewTextBoxColumn.HeaderText = "Z"
        Me.ZDataGridViewTextBoxColumn.Name = "ZDataGridViewTextBoxColumn"
        Me.ZDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ZDataGridViewTextBoxColumn.Width = 21
        '
        'A1SIZEDataGridViewTextBoxColumn1
        '
        Me.A1SIZEDataGridViewTextBoxColumn1.DataPropertyName = "a1 SIZE"
        Me.A1SIZEDataGridViewTextBoxColumn1.HeaderText = "a1 SIZE"
        Me.A1SIZEDataGridViewTextBoxColumn1.Name = "A1SIZEDataGridViewTextBoxColumn1"
        Me.A1SIZEDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.A1SIZEDataGridViewTextBoxColumn1.Width = 59
        '
        'A1SPDataGridViewTextBoxColumn1
        '
        Me.A1SPDataGridViewTextBoxColumn1.DataPropertyName = "a1 SP"
        Me.A1SPDataGridViewTextBoxColumn1.HeaderText = "a1 SP"
        Me.A1SPDataGridViewTextBoxColumn1.Name = "A1SPDataGridViewTextBoxColumn1"
        Me.A1SPDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.A1SPDataGridViewTextBoxColumn1.Width = 47
        '
        'A1LDataGridViewTextBoxColumn1
        '
        Me.A1LDataGridViewTextBoxColumn1.DataPropertyName = "a1 L"
        Me.A1LDataGridViewTextBoxColumn1.HeaderText = "a1 L"
        Me.A1LDataGridViewTextBoxColumn1.Name = "A1LDataGridViewTextBoxColumn1"
        Me.A1LDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.A1LDataGridViewTextBoxColumn1.Width = 38
        '
        'A2SIZEDataGridViewTextBoxColumn
        '
        Me.A2SIZEDataGridViewTextBoxColumn.DataPropertyName = "a2 SIZE"
        Me.A2SIZEDataGridViewTextBoxColumn.HeaderText = "a2 SIZE"
        Me.A2SIZEDataGridViewTextBoxColumn.Name = "A2SIZEDataGridViewTextBoxColumn"
        Me.A2SIZEDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.A2SIZEDataGridViewTextBoxColumn.Width = 59
        '
        'A2SPDataGridViewTextBoxColumn
        '
        Me.A2SPDataGridViewTextBoxColumn.DataPropertyName = "a2 SP"
        Me.A2SPDataGridViewTextBoxColumn.HeaderText = "a2 SP"
        Me.A2SPDataGridViewTextBoxColumn.Name = "A2SPDataGridViewTextBoxColumn"
        Me.A2SPDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.A2SPDataGridViewTextBoxColumn.Width = 47
        '
        'A2LDataGridViewTextBoxColumn
        '
        Me.A2LDataGridViewTextBoxColumn.DataPropertyName = "a2 L"
        Me.A2LDataGridViewTextBoxColumn.HeaderText = "a2 L"
        Me.A2LDataGridViewTextBoxColumn.Name = "A2LDataGridViewTextBoxColumn"
        Me.A2LDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.A2LDataGridViewTextBoxColumn.Width = 38
        '
        'B1SIZEDataGridViewTextBoxColumn1
        '
        Me.B1SIZEDataGridViewTextBoxColumn1.DataPropertyName = "b1 SIZE"
        Me.B1SIZEDataGridViewTextBoxColumn1.HeaderText = "b1 SIZE"
        Me.B1SIZEDataGridViewTextBoxColumn1.Name = "B1SIZEDataGridViewTextBoxColumn1"
        Me.B1SIZEDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.B1SIZEDataGridViewTextBoxColumn1.Width = 59
        '
        'B1SPDataGridViewTextBoxColumn1
        '
        Me.B1SPDataGridViewTextBoxColumn1.DataPropertyName = "b1 SP"
        Me.B1SPDataGridViewTextBoxColumn1.HeaderText = "b1 SP"
        Me.B1SPDataGridViewTextBoxColumn1.Name = "B1SPDataGridViewTextBoxColumn1"
        Me.B1SPDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.B1SPDataGridViewTextBoxColumn1.Width = 47
        '
        'B1NODataGridViewTextBoxColumn1
        '
        Me.B1NODataGridViewTextBoxColumn1.DataPropertyName = "b1 NO"
        Me.B1NODataGridViewTextBoxColumn1.HeaderText = "b1 NO"
        Me.B1NODataGridViewTextBoxColumn1.Name = "B1NODataGridViewTextBoxColumn1"
        Me.B1NODataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.B1NODataGridViewTextBoxColumn1.Width = 49
        '
        'B2SIZEDataGridViewTextBoxColumn
        '
        Me.B2SIZEDataGridViewTextBoxColumn.DataPropertyName = "b2 SIZE"
        Me.B2SIZEDataGridViewTextBoxColumn.HeaderText = "b2 SIZE"
        Me.B2SIZEDataGridViewTextBoxColumn.Name = "B2SIZEDataGridViewTextBoxColumn"
        Me.B2SIZEDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.B2SIZEDataGridViewTextBoxColumn.Width = 59
        '
        'B2SPDataGridViewTextBoxColumn
        '
        Me.B2SPDataGridViewTextBoxColumn.DataPropertyName = "b2 SP"
        Me.B2SPDataGridViewTextBoxColumn.HeaderText = "b2 SP"
        Me.B2SPDataGridViewTextBoxColumn.Name = "B2SPDataGridViewTextBoxColumn"
        Me.B2SPDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.B2SPDataGridViewTextBoxColumn.Width = 47
        '
        'B2NODataGridViewTextBoxColumn
        '
        Me.B2NODataGridViewTextBoxColumn.DataPropertyName = "b2 NO"
        Me.B2NODataGridViewTextBoxColumn.HeaderText = "b2 NO"
        Me.B2NODataGridViewTextBoxColumn.Name = "B2NODataGridViewTextBoxColumn"
        Me.B2NODataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.B2NODataGridViewTextBoxColumn.Width = 49
        '
        'E1SIZEDataGridViewTextBoxColumn1
        '
        Me.E1SIZEDataGridViewTextBoxColumn1.DataPropertyName = "e1 SIZE"
        Me.E1SIZEDataGridViewTextBoxColumn1.HeaderText = "e1 SIZE"
        Me.E1SIZEDataGridViewTextBoxColumn1.Name = "E1SIZEDataGridViewTextBoxColumn1"
        Me.E1SIZEDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.E1SIZEDataGridViewTextBoxColumn1.Width = 59
        '
        'E1SPDataGridViewTextBoxColumn1
        '
        Me.E1SPDataGridViewTextBoxColumn1.DataPropertyName = "e1 SP"
        Me.E1SPDataGridViewTextBoxColumn1.HeaderText = "e1 SP"
        Me.E1SPDataGridViewTextBoxColumn1.Name = "E1SPDataGridViewTextBoxColumn1"
        Me.E1SPDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.E1SPDataGridViewTextBoxColumn1.Width = 47
        '
        'E1NODataGridViewTextBoxColumn1
        '
        Me.E1NODataGridViewTextBoxColumn1.DataPropertyName = "e1 NO"
        Me.E1NODataGridViewTextBoxColumn1.HeaderText = "e1 NO"
        Me.E1NODataGridViewTextBoxColumn1.Name = "E1NODataGridViewTextBoxColumn1"
        Me.E1NODataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.E1NODataGridViewTextBoxColumn1.Width = 49
        '
        'E2SIZEDataGridViewTextBoxColumn1
        '
        Me.E2SIZEDataGridViewTextBoxColumn1.DataPropertyName = "e2 SIZE"
        Me.E2SIZEDataGridViewTextBoxColumn1.HeaderText = "e2 SIZE"
        Me.E2SIZEDataGridViewTextBoxColumn1.Name = "E2SIZEDataGridViewTextBoxColumn1"
        Me.E2SIZEDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.E2SIZEDataGridViewTextBoxColumn1.Width = 59
        '
        'E2SPDataGridViewTextBoxColumn1
        '
        Me.E2SPDataGridViewTextBoxColumn1.DataPropertyName = "e2 SP"
        Me.E2SPDataGridViewTextBoxColumn1.HeaderText = "e2 SP"
        Me.E2SPDataGridViewTextBoxColumn1.Name = "E2SPDataGridViewTextBoxColumn1"
        Me.E2SPDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.E2SPDataGridViewTextBoxColumn1.Width = 47
        '
        'E2NODataGridViewTextBoxColumn1
        '
        Me.E2NODataGridViewTextBoxColumn1.DataPropertyName = "e2 NO"
        Me.E2NODataGridViewTextBoxColumn1.HeaderText = "e2 NO"
        Me.E2NODataGridViewTextBoxColumn1.Name = "E2NODataGridViewTextBoxColumn1"
        Me.E2NODataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.E2NODataGridViewTextBoxColumn1.Width = 49
        '
        'F1SIZEDataGridViewTextBoxColumn1
        '
        Me.F1SIZEDataGridViewTextBoxColumn1.DataPropertyName = "f1 SIZE"
        Me.F1SIZEDataGridViewTextBoxColumn1.HeaderText = "f1 SIZE"
        Me.F1SIZEDataGridViewTextBoxColumn1.Name = "F1SIZEDataGridViewTextBoxColumn1"
        Me.F1SIZEDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.F1SIZEDataGridViewTextBoxColumn1.Width = 56
        '
        'F1SPDataGridViewTextBoxColumn1
        '
        Me.F1SPDataGridViewTextBoxColumn1.DataPropertyName = "f1 SP"
        Me.F1SPDataGridViewTextBoxColumn1.HeaderText = "f1 SP"
        Me.F1SPDataGridViewTextBoxColumn1.Name = "F1SPDataGridViewTextBoxColumn1"
        Me.F1SPDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.F1SPDataGridViewTextBoxColumn1.Width = 44
        '
        'F1NODataGridViewTextBoxColumn1
        '
        Me.F1NODataGridViewTextBoxColumn1.DataPropertyName = "f1 NO"
        Me.F1NODataGridViewTextBoxColumn1.HeaderText = "f1 NO"
        Me.F1NODataGridViewTextBoxColumn1.Name = "F1NODataGridViewTextBoxColumn1"
        Me.F1NODataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.F1NODataGridViewTextBoxColumn1.Width = 46
        '
        'F2SIZEDataGridViewTextBoxColumn1
        '
        Me.F2SIZEDataGridViewTextBoxColumn1.DataPropertyName = "f2 SIZE"
        Me.F2SIZEDataGridViewTextBoxColumn1.HeaderText = "f2 SIZE"
        Me.F2SIZEDataGridViewTextBoxColumn1.Name = "F2SIZEDataGridViewTextBoxColumn1"
        Me.F2SIZEDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.F2SIZEDataGridViewTextBoxColumn1.Width = 56
        '
        'F2SPDataGridViewTextBoxColumn1
        '
        Me.F2SPDataGridViewTextBoxColumn1.DataPropertyName = "f2 SP"
        Me.F2SPDataGridViewTextBoxColumn1.HeaderText = "f2 SP"
        Me.F2SPDataGridViewTextBoxColumn1.Name = "F2SPDataGridViewTextBoxColumn1"
        Me.F2SPDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.F2SPDataGridViewTextBoxColumn1.Width = 44
        '
        'F2NODataGridViewTextBoxColumn1
        '
        Me.F2NODataGridViewTextBoxColumn1.DataPropertyName = "f2 NO"
        Me.F2NODataGridViewTextBoxColumn1.HeaderText = "f2 NO"
        Me.F2NODataGridViewTextBoxColumn1.Name = "F2NODataGridViewTextBoxColumn1"
        Me.F2NODataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.F2NODataGridViewTextBoxColumn1.Width = 46
        '
        'K1SIZEDataGridViewTextBoxColumn1
        '
        Me.K1SIZEDataGridViewTextBoxColumn1.DataPropertyName = "k1 SIZE"
        Me.K1SIZEDataGridViewTextBoxColumn1.HeaderText = "k1 SIZE"
        Me.K1SIZEDataGridViewTextBoxColumn1.Name = "K1SIZEDataGridViewTextBoxColumn1"
        Me.K1SIZEDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K1SIZEDataGridViewTextBoxColumn1.Width = 59
        '
        'K1SPDataGridViewTextBoxColumn1
        '
        Me.K1SPDataGridViewTextBoxColumn1.DataPropertyName = "k1 SP"
        Me.K1SPDataGridViewTextBoxColumn1.HeaderText = "k1 SP"
        Me.K1SPDataGridViewTextBoxColumn1.Name = "K1SPDataGridViewTextBoxColumn1"
        Me.K1SPDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K1SPDataGridViewTextBoxColumn1.Width = 47
        '
        'K1LDataGridViewTextBoxColumn1
        '
        Me.K1LDataGridViewTextBoxColumn1.DataPropertyName = "k1 L"
        Me.K1LDataGridViewTextBoxColumn1.HeaderText = "k1 L"
        Me.K1LDataGridViewTextBoxColumn1.Name = "K1LDataGridViewTextBoxColumn1"
        Me.K1LDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K1LDataGridViewTextBoxColumn1.Width = 38
        '
        'K2SIZEDataGridViewTextBoxColumn1
        '
        Me.K2SIZEDataGridViewTextBoxColumn1.DataPropertyName = "k2 SIZE"
        Me.K2SIZEDataGridViewTextBoxColumn1.HeaderText = "k2 SIZE"
        Me.K2SIZEDataGridViewTextBoxColumn1.Name = "K2SIZEDataGridViewTextBoxColumn1"
        Me.K2SIZEDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K2SIZEDataGridViewTextBoxColumn1.Width = 59
        '
        'K2SPDataGridViewTextBoxColumn1
        '
        Me.K2SPDataGridViewTextBoxColumn1.DataPropertyName = "k2 SP"
        Me.K2SPDataGridViewTextBoxColumn1.HeaderText = "k2 SP"
        Me.K2SPDataGridViewTextBoxColumn1.Name = "K2SPDataGridViewTextBoxColumn1"
        Me.K2SPDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K2SPDataGridViewTextBoxColumn1.Width = 47
        '
        'K2LDataGridViewTextBoxColumn1
        '
        Me.K2LDataGridViewTextBoxColumn1.DataPropertyName = "k2 L"
        Me.K2LDataGridViewTextBoxColumn1.HeaderText = "k2 L"
        Me.K2LDataGridViewTextBoxColumn1.Name = "K2LDataGridViewTextBoxColumn1"
        Me.K2LDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K2LDataGridViewTextBoxColumn1.Width = 38
        '
        'K4SIZEDataGridViewTextBoxColumn
        '
        Me.K4SIZEDataGridViewTextBoxColumn.DataPropertyName = "k4 SIZE"
        Me.K4SIZEDataGridViewTextBoxColumn.HeaderText = "k4 SIZE"
        Me.K4SIZEDataGridViewTextBoxColumn.Name = "K4SIZEDataGridViewTextBoxColumn"
        Me.K4SIZEDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K4SIZEDataGridViewTextBoxColumn.Width = 59
        '
        'K4SPDataGridViewTextBoxColumn
        '
        Me.K4SPDataGridViewTextBoxColumn.DataPropertyName = "k4 SP"
        Me.K4SPDataGridViewTextBoxColumn.HeaderText = "k4 SP"
        Me.K4SPDataGridViewTextBoxColumn.Name = "K4SPDataGridViewTextBoxColumn"
        Me.K4SPDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K4SPDataGridViewTextBoxColumn.Width = 47
        '
        'K4LDataGridViewTextBoxColumn
        '
        Me.K4LDataGridViewTextBoxColumn.DataPropertyName = "k4 L"
        Me.K4LDataGridViewTextBoxColumn.HeaderText = "k4 L"
        Me.K4LDataGridViewTextBoxColumn.Name = "K4LDataGridViewTextBoxColumn"
        Me.K4LDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K4LDataGridViewTextBoxColumn.Width = 38
        '
        'K4HDataGridViewTextBoxColumn
        '
        Me.K4HDataGridViewTextBoxColumn.DataPropertyName = "k4 H"
        Me.K4HDataGridViewTextBoxColumn.HeaderText = "k4 H"
        Me.K4HDataGridViewTextBoxColumn.Name = "K4HDataGridViewTextBoxColumn"
        Me.K4HDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K4HDataGridViewTextBoxColumn.Width = 40
        '
        'K4VDataGridViewTextBoxColumn
        '
        Me.K4VDataGridViewTextBoxColumn.DataPropertyName = "k4 V"
        Me.K4VDataGridViewTextBoxColumn.HeaderText = "k4 V"
        Me.K4VDataGridViewTextBoxColumn.Name = "K4VDataGridViewTextBoxColumn"
        Me.K4VDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K4VDataGridViewTextBoxColumn.Width = 39
        '
        'K6SIZEDataGridViewTextBoxColumn
        '
        Me.K6SIZEDataGridViewTextBoxColumn.DataPropertyName = "k6 SIZE"
        Me.K6SIZEDataGridViewTextBoxColumn.HeaderText = "k6 SIZE"
        Me.K6SIZEDataGridViewTextBoxColumn.Name = "K6SIZEDataGridViewTextBoxColumn"
        Me.K6SIZEDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K6SIZEDataGridViewTextBoxColumn.Width = 59
        '
        'K6SPDataGridViewTextBoxColumn
        '
        Me.K6SPDataGridViewTextBoxColumn.DataPropertyName = "k6 SP"
        Me.K6SPDataGridViewTextBoxColumn.HeaderText = "k6 SP"
        Me.K6SPDataGridViewTextBoxColumn.Name = "K6SPDataGridViewTextBoxColumn"
        Me.K6SPDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K6SPDataGridViewTextBoxColumn.Width = 47
        '
        'K6LDataGridViewTextBoxColumn
        '
        Me.K6LDataGridViewTextBoxColumn.DataPropertyName = "k6 L"
        Me.K6LDataGridViewTextBoxColumn.HeaderText = "k6 L"
        Me.K6LDataGridViewTextBoxColumn.Name = "K6LDataGridViewTextBoxColumn"
        Me.K6LDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K6LDataGridViewTextBoxColumn.Width = 38
        '
        'K7SIZEDataGridViewTextBoxColumn
        '
        Me.K7SIZEDataGridViewTextBoxColumn.DataPropertyName = "k7 SIZE"
        Me.K7SIZEDataGridViewTextBoxColumn.HeaderText = "k7 SIZE"
        Me.K7SIZEDataGridViewTextBoxColumn.Name = "K7SIZEDataGridViewTextBoxColumn"
        Me.K7SIZEDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K7SIZEDataGridViewTextBoxColumn.Width = 59
        '
        'K7SPDataGridViewTextBoxColumn
        '
        Me.K7SPDataGridViewTextBoxColumn.DataPropertyName = "k7 SP"
        Me.K7SPDataGridViewTextBoxColumn.HeaderText = "k7 SP"
        Me.K7SPDataGridViewTextBoxColumn.Name = "K7SPDataGridViewTextBoxColumn"
        Me.K7SPDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K7SPDataGridViewTextBoxColumn.Width = 47
        '
        'K7LDataGridViewTextBoxColumn
        '
        Me.K7LDataGridViewTextBoxColumn.DataPropertyName = "k7 L"
        Me.K7LDataGridViewTextBoxColumn.HeaderText = "k7 L"
        Me.K7LDataGridViewTextBoxColumn.Name = "K7LDataGridViewTextBoxColumn"
        Me.K7LDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K7LDataGridViewTextBoxColumn.Width = 38
        '
        'K9SIZEDataGridViewTextBoxColumn1
        '
        Me.K9SIZEDataGridViewTextBoxColumn1.DataPropertyName = "k9 SIZE"
        Me.K9SIZEDataGridViewTextBoxColumn1.HeaderText = "k9 SIZE"
        Me.K9SIZEDataGridViewTextBoxColumn1.Name = "K9SIZEDataGridViewTextBoxColumn1"
        Me.K9SIZEDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K9SIZEDataGridViewTextBoxColumn1.Width = 59
        '
        'K9SPDataGridViewTextBoxColumn1
        '
        Me.K9SPDataGridViewTextBoxColumn1.DataPropertyName = "k9 SP"
        Me.K9SPDataGridViewTextBoxColumn1.HeaderText = "k9 SP"
        Me.K9SPDataGridViewTextBoxColumn1.Name = "K9SPDataGridViewTextBoxColumn1"
        Me.K9SPDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K9SPDataGridViewTextBoxColumn1.Width = 47
        '
        'K9LDataGridViewTextBoxColumn1
        '
        Me.K9LDataGridViewTextBoxColumn1.DataPropertyName = "k9 L"
        Me.K9LDataGridViewTextBoxColumn1.HeaderText = "k9 L"
        Me.K9LDataGridViewTextBoxColumn1.Name = "K9LDataGridViewTextBoxColumn1"
        Me.K9LDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.K9LDataGridViewTextBoxColumn1.Width = 38
        '
        'M1SIZEDataGridViewTextBoxColumn1
        '
        Me.M1SIZEDataGridViewTextBoxColumn1.DataPropertyName = "m1 SIZE"
        Me.M1SIZEDataGridViewTextBoxColumn1.HeaderText = "m1 SIZE"
        Me.M1SIZEDataGridViewTextBoxColumn1.Name = "M1SIZEDataGridViewTextBoxColumn1"
        Me.M1SIZEDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M1SIZEDataGridViewTextBoxColumn1.Width = 61
        '
        'M1SPDataGridViewTextBoxColumn1
        '
        Me.M1SPDataGridViewTextBoxColumn1.DataPropertyName = "m1 SP"
        Me.M1SPDataGridViewTextBoxColumn1.HeaderText = "m1 SP"
        Me.M1SPDataGridViewTextBoxColumn1.Name = "M1SPDataGridViewTextBoxColumn1"
        Me.M1SPDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M1SPDataGridViewTextBoxColumn1.Width = 49
        '
        'M1LDataGridViewTextBoxColumn1
        '
        Me.M1LDataGridViewTextBoxColumn1.DataPropertyName = "m1 L"
        Me.M1LDataGridViewTextBoxColumn1.HeaderText = "m1 L"
        Me.M1LDataGridViewTextBoxColumn1.Name = "M1LDataGridViewTextBoxColumn1"
        Me.M1LDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M1LDataGridViewTextBoxColumn1.Width = 40
        '
        'M2SIZEDataGridViewTextBoxColumn1
        '
        Me.M2SIZEDataGridViewTextBoxColumn1.DataPropertyName = "m2 SIZE"
        Me.M2SIZEDataGridViewTextBoxColumn1.HeaderText = "m2 SIZE"
        Me.M2SIZEDataGridViewTextBoxColumn1.Name = "M2SIZEDataGridViewTextBoxColumn1"
        Me.M2SIZEDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M2SIZEDataGridViewTextBoxColumn1.Width = 61
        '
        'M2SPDataGridViewTextBoxColumn1
        '
        Me.M2SPDataGridViewTextBoxColumn1.DataPropertyName = "m2 SP"
        Me.M2SPDataGridViewTextBoxColumn1.HeaderText = "m2 SP"
        Me.M2SPDataGridViewTextBoxColumn1.Name = "M2SPDataGridViewTextBoxColumn1"
        Me.M2SPDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M2SPDataGridViewTextBoxColumn1.Width = 49
        '
        'M2LDataGridViewTextBoxColumn1
        '
        Me.M2LDataGridViewTextBoxColumn1.DataPropertyName = "m2 L"
        Me.M2LDataGridViewTextBoxColumn1.HeaderText = "m2 L"
        Me.M2LDataGridViewTextBoxColumn1.Name = "M2LDataGridViewTextBoxColumn1"
        Me.M2LDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M2LDataGridViewTextBoxColumn1.Width = 40
        '
        'M4SIZEDataGridViewTextBoxColumn
        '
        Me.M4SIZEDataGridViewTextBoxColumn.DataPropertyName = "m4 SIZE"
        Me.M4SIZEDataGridViewTextBoxColumn.HeaderText = "m4 SIZE"
        Me.M4SIZEDataGridViewTextBoxColumn.Name = "M4SIZEDataGridViewTextBoxColumn"
        Me.M4SIZEDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M4SIZEDataGridViewTextBoxColumn.Width = 61
        '
        'M4SPDataGridViewTextBoxColumn
        '
        Me.M4SPDataGridViewTextBoxColumn.DataPropertyName = "m4 SP"
        Me.M4SPDataGridViewTextBoxColumn.HeaderText = "m4 SP"
        Me.M4SPDataGridViewTextBoxColumn.Name = "M4SPDataGridViewTextBoxColumn"
        Me.M4SPDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M4SPDataGridViewTextBoxColumn.Width = 49
        '
        'M4LDataGridViewTextBoxColumn
        '
        Me.M4LDataGridViewTextBoxColumn.DataPropertyName = "m4 L"
        Me.M4LDataGridViewTextBoxColumn.HeaderText = "m4 L"
        Me.M4LDataGridViewTextBoxColumn.Name = "M4LDataGridViewTextBoxColumn"
        Me.M4LDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M4LDataGridViewTextBoxColumn.Width = 40
        '
        'M4HDataGridViewTextBoxColumn
        '
        Me.M4HDataGridViewTextBoxColumn.DataPropertyName = "m4 H"
        Me.M4HDataGridViewTextBoxColumn.HeaderText = "m4 H"
        Me.M4HDataGridViewTextBoxColumn.Name = "M4HDataGridViewTextBoxColumn"
        Me.M4HDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M4HDataGridViewTextBoxColumn.Width = 42
        '
        'M4VDataGridViewTextBoxColumn
        '
        Me.M4VDataGridViewTextBoxColumn.DataPropertyName = "m4 V"
        Me.M4VDataGridViewTextBoxColumn.HeaderText = "m4 V"
        Me.M4VDataGridViewTextBoxColumn.Name = "M4VDataGridViewTextBoxColumn"
        Me.M4VDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M4VDataGridViewTextBoxColumn.Width = 41
        '
        'M6SIZEDataGridViewTextBoxColumn
        '
        Me.M6SIZEDataGridViewTextBoxColumn.DataPropertyName = "m6 SIZE"
        Me.M6SIZEDataGridViewTextBoxColumn.HeaderText = "m6 SIZE"
        Me.M6SIZEDataGridViewTextBoxColumn.Name = "M6SIZEDataGridViewTextBoxColumn"
        Me.M6SIZEDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M6SIZEDataGridViewTextBoxColumn.Width = 61
        '
        'M6SPDataGridViewTextBoxColumn
        '
        Me.M6SPDataGridViewTextBoxColumn.DataPropertyName = "m6 SP"
        Me.M6SPDataGridViewTextBoxColumn.HeaderText = "m6 SP"
        Me.M6SPDataGridViewTextBoxColumn.Name = "M6SPDataGridViewTextBoxColumn"
        Me.M6SPDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M6SPDataGridViewTextBoxColumn.Width = 49
        '
        'M6LDataGridViewTextBoxColumn
        '
        Me.M6LDataGridViewTextBoxColumn.DataPropertyName = "m6 L"
        Me.M6LDataGridViewTextBoxColumn.HeaderText = "m6 L"
        Me.M6LDataGridViewTextBoxColumn.Name = "M6LDataGridViewTextBoxColumn"
        Me.M6LDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M6LDataGridViewTextBoxColumn.Width = 40
        '
        'M7SIZEDataGridViewTextBoxColumn
        '
        Me.M7SIZEDataGridViewTextBoxColumn.DataPropertyName = "m7 SIZE"
        Me.M7SIZEDataGridViewTextBoxColumn.HeaderText = "m7 SIZE"
        Me.M7SIZEDataGridViewTextBoxColumn.Name = "M7SIZEDataGridViewTextBoxColumn"
        Me.M7SIZEDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M7SIZEDataGridViewTextBoxColumn.Width = 61
        '
        'M7SPDataGridViewTextBoxColumn
        '
        Me.M7SPDataGridViewTextBoxColumn.DataPropertyName = "m7 SP"
        Me.M7SPDataGridViewTextBoxColumn.HeaderText = "m7 SP"
        Me.M7SPDataGridViewTextBoxColumn.Name = "M7SPDataGridViewTextBoxColumn"
        Me.M7SPDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M7SPDataGridViewTextBoxColumn.Width = 49
        '
        'M7LDataGridViewTextBoxColumn
        '
        Me.M7LDataGridViewTextBoxColumn.DataPropertyName = "m7 L"
        Me.M7LDataGridViewTextBoxColumn.HeaderText = "m7 L"
        Me.M7LDataGridViewTextBoxColumn.Name = "M7LDataGridViewTextBoxColumn"
        Me.M7LDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M7LDataGridViewTextBoxColumn.Width = 40
        '
        'M9SIZEDataGridViewTextBoxColumn1
        '
        Me.M9SIZEDataGridViewTextBoxColumn1.DataPropertyName = "m9 SIZE"
        Me.M9SIZEDataGridViewTextBoxColumn1.HeaderText = "m9 SIZE"
        Me.M9SIZEDataGridViewTextBoxColumn1.Name = "M9SIZEDataGridViewTextBoxColumn1"
        Me.M9SIZEDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M9SIZEDataGridViewTextBoxColumn1.Width = 61
        '
        'M9SPDataGridViewTextBoxColumn1
        '
        Me.M9SPDataGridViewTextBoxColumn1.DataPropertyName = "m9 SP"
        Me.M9SPDataGridViewTextBoxColumn1.HeaderText = "m9 SP"
        Me.M9SPDataGridViewTextBoxColumn1.Name = "M9SPDataGridViewTextBoxColumn1"
        Me.M9SPDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M9SPDataGridViewTextBoxColumn1.Width = 49
        '
        'M9LDataGridViewTextBoxColumn1
        '
        Me.M9LDataGridViewTextBoxColumn1.DataPropertyName = "m9 L"
        Me.M9LDataGridViewTextBoxColumn1.HeaderText = "m9 L"
        Me.M9LDataGridViewTextBoxColumn1.Name = "M9LDataGridViewTextBoxColumn1"
        Me.M9LDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M9LDataGridViewTextBoxColumn1.Width = 40
        '
        'CONCSLABDataGridViewTextBoxColumn1
        '
        Me.CONCSLABDataGridViewTextBoxColumn1.DataPropertyName = "CONC SLAB"
        Me.CONCSLABDataGridViewTextBoxColumn1.HeaderText = "CONC SLAB"
        Me.CONCSLABDataGridViewTextBoxColumn1.Name = "CONCSLABDataGridViewTextBoxColumn1"
        Me.CONCSLABDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CONCSLABDataGridViewTextBoxColumn1.Width = 82
        '
        'CONCFLOORDataGridViewTextBoxColumn1
        '
        Me.CONCFLOORDataGridViewTextBoxColumn1.DataPropertyName = "CONC FLOOR"
        Me.CONCFLOORDataGridViewTextBoxColumn1.HeaderText = "CONC FLOOR"
        Me.CONCFLOORDataGridViewTextBoxColumn1.Name = "CONCFLOORDataGridViewTextBoxColumn1"
        Me.CONCFLOORDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CONCFLOORDataGridViewTextBoxColumn1.Width = 92
        '
        'CONCWALLSDataGridViewTextBoxColumn1
        '
        Me.CONCWALLSDataGridViewTextBoxColumn1.DataPropertyName = "CONC WALLS"
        Me.CONCWALLSDataGridViewTextBoxColumn1.HeaderText = "CONC WALLS"
        Me.CONCWALLSDataGridViewTextBoxColumn1.Name = "CONCWALLSDataGridViewTextBoxColumn1"
        Me.CONCWALLSDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CONCWALLSDataGridViewTextBoxColumn1.Width = 93
        '
        'CONCTOTALDataGridViewTextBoxColumn1
        '
        Me.CONCTOTALDataGridViewTextBoxColumn1.DataPropertyName = "CONC TOTAL"
        Me.CONCTOTALDataGridViewTextBoxColumn1.HeaderText = "CONC TOTAL"
        Me.CONCTOTALDataGridViewTextBoxColumn1.Name = "CONCTOTALDataGridViewTextBoxColumn1"
        Me.CONCTOTALDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CONCTOTALDataGridViewTextBoxColumn1.Width = 91
        '
        'REINFDataGridViewTextBoxColumn1
        '
        Me.REINFDataGridViewTextBoxColumn1.DataPropertyName = "REINF"
        Me.REINFDataGridViewTextBoxColumn1.HeaderText = "REINF"
        Me.REINFDataGridViewTextBoxColumn1.Name = "REINFDataGridViewTextBoxColumn1"
        Me.REINFDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.REINFDataGridViewTextBoxColumn1.Width = 50
        '
        'RCBTwinDataSetBindingSource
        '
        Me.RCBTwinDataSetBindingSource.DataMember = "RCB_Double_DataSet"
        Me.RCBTwinDataSetBindingSource.DataSource = Me.ResultsGridViewDataSets
        '
        'gbox_Results
        '
        Me.gbox_Results.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbox_Results.Controls.Add(Me.txt_Results)
        Me.gbox_Results.Location = New System.Drawing.Point(476, 350)
        Me.gbox_Results.Name = "gbox_Results"
        Me.gbox_Results.Size = New System.Drawing.Size(477, 168)
        Me.gbox_Results.TabIndex = 44
        Me.gbox_Results.TabStop = False
        Me.gbox_Results.Text = "Summary of Noncompliant Elements"
        '
        'btn_Close
        '
        Me.btn_Close.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_Close.Location = New System.Drawing.Point(201, 495)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(75, 23)
        Me.btn_Close.TabIndex = 7
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'btn_ShortCheckReport
        '
        Me.btn_ShortCheckReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_ShortCheckReport.Location = New System.Drawing.Point(164, 396)
        Me.btn_ShortCheckReport.Name = "btn_ShortCheckReport"
        Me.btn_ShortCheckReport.Size = New System.Drawing.Size(150, 23)
        Me.btn_ShortCheckReport.TabIndex = 5
        Me.btn_ShortCheckReport.Text = "Short Design Check Report"
        Me.btn_ShortCheckReport.UseVisualStyleBackColor = True
        '
        'btn_LoadRating
        '
        Me.btn_LoadRating.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_LoadRating.Location = New System.Drawing.Point(320, 367)
        Me.btn_LoadRating.Name = "btn_LoadRating"
        Me.btn_LoadRating.Size = New System.Drawing.Size(150, 23)
        Me.btn_LoadRating.TabIndex = 50
        Me.btn_LoadRating.Text = "Run Load Rating"
        Me.btn_LoadRating.UseVisualStyleBackColor = True
        '
        'btn_ShortRatingReport
        '
        Me.btn_ShortRatingReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_ShortRatingReport.Location = New System.Drawing.Point(320, 396)
        Me.btn_ShortRatingReport.Name = "btn_ShortRatingReport"
        Me.btn_ShortRatingReport.Size = New System.Drawing.Size(150, 23)
        Me.btn_ShortRatingReport.TabIndex = 51
        Me.btn_ShortRatingReport.Text = "Short Load Rating Report"
        Me.btn_ShortRatingReport.UseVisualStyleBackColor = True
        '
        'btn_LongRatingReport
        '
        Me.btn_LongRatingReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_LongRatingReport.Location = New System.Drawing.Point(320, 425)
        Me.btn_LongRatingReport.Name = "btn_LongRatingReport"
        Me.btn_LongRatingReport.Size = New System.Drawing.Size(150, 23)
        Me.btn_LongRatingReport.TabIndex = 52
        Me.btn_LongRatingReport.Text = "Long Load Rating Report"
        Me.btn_LongRatingReport.UseVisualStyleBackColor = True
        '
        'frm_21_Results
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(961, 524)
        Me.Controls.Add(Me.btn_ShortRatingReport)
        Me.Controls.Add(Me.btn_LongRatingReport)
        Me.Controls.Add(Me.btn_LoadRating)
        Me.Controls.Add(Me.btn_ShortCheckReport)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.gbox_Results)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btn_DesignCheck)
        Me.Controls.Add(Me.btn_AutoDesign)
        Me.Controls.Add(Me.btn_LongCheckReport)
        Me.Controls.Add(Me.btn_LongAutoReport)
        Me.Controls.Add(Me.btn_ShortAutoReport)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_21_Results"
        Me.Text = "Analysis and Results"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgv_SingleReinfData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RCBSingleDataSetBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResultsGridViewDataSets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_TripleReinfData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RCBTripleDataSetBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_TwinReinfData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RCBTwinDataSetBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbox_Results.ResumeLayout(False)
        Me.gbox_Results.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
