Partial Public Class frm_01_MainAppForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_01_MainAppForm))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewProjectToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.PreferencesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolBarToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBarToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesignToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RatingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnglishUnitsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MetricUnitsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InputFormsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProjectInformationToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CulvertGeometryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FillPropertiesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LiveLoadToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MaterialsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConcreteCoverDimensionsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadFactorsLoadModifiersAndExposureFactorsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnalysisOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReinforcingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnalysisAndResultsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CascadeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileVerticalToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileHorizontalToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseAllToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArrangeIconsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TechManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CascadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileVerticalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileHorizontalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArrangeIconsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewProjectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProjectInformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CulvertGeometryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FillPropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LiveLoadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MaterialsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConcreteCoverDimensionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadFactorsLoadModifiersAndExposureFactorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnalysisResultsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.NewToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.OpenToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.SaveToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.CopyToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.PasteToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ProgBar_MainForm1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.stat_Mode = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.stat_MainForm1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProgBar_MainForm = New System.Windows.Forms.ToolStripProgressBar()
        Me.stat_MainForm = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.tmr_DisclaimerPopUp = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem1, Me.EditToolStripMenuItem1, Me.ToolStripMenuItem9, Me.ModeToolStripMenuItem, Me.InputFormsToolStripMenuItem, Me.AnalysisAndResultsToolStripMenuItem, Me.ToolStripMenuItem1, Me.HelpToolStripMenuItem1})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.ToolStripMenuItem1
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1207, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileToolStripMenuItem1
        '
        Me.FileToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewProjectToolStripMenuItem1, Me.OpenToolStripMenuItem1, Me.toolStripSeparator, Me.SaveToolStripMenuItem1, Me.SaveAsToolStripMenuItem1, Me.ToolStripSeparator6, Me.PreferencesToolStripMenuItem, Me.toolStripSeparator9, Me.ExitToolStripMenuItem1})
        Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1"
        Me.FileToolStripMenuItem1.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem1.Text = "&File"
        '
        'NewProjectToolStripMenuItem1
        '
        Me.NewProjectToolStripMenuItem1.Image = CType(resources.GetObject("NewProjectToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.NewProjectToolStripMenuItem1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewProjectToolStripMenuItem1.Name = "NewProjectToolStripMenuItem1"
        Me.NewProjectToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewProjectToolStripMenuItem1.Size = New System.Drawing.Size(146, 22)
        Me.NewProjectToolStripMenuItem1.Text = "&New"
        '
        'OpenToolStripMenuItem1
        '
        Me.OpenToolStripMenuItem1.Image = CType(resources.GetObject("OpenToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripMenuItem1.Name = "OpenToolStripMenuItem1"
        Me.OpenToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem1.Size = New System.Drawing.Size(146, 22)
        Me.OpenToolStripMenuItem1.Text = "&Open"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(143, 6)
        '
        'SaveToolStripMenuItem1
        '
        Me.SaveToolStripMenuItem1.Image = CType(resources.GetObject("SaveToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.SaveToolStripMenuItem1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripMenuItem1.Name = "SaveToolStripMenuItem1"
        Me.SaveToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem1.Size = New System.Drawing.Size(146, 22)
        Me.SaveToolStripMenuItem1.Text = "&Save"
        '
        'SaveAsToolStripMenuItem1
        '
        Me.SaveAsToolStripMenuItem1.Name = "SaveAsToolStripMenuItem1"
        Me.SaveAsToolStripMenuItem1.Size = New System.Drawing.Size(146, 22)
        Me.SaveAsToolStripMenuItem1.Text = "Save &As"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(143, 6)
        '
        'PreferencesToolStripMenuItem
        '
        Me.PreferencesToolStripMenuItem.Name = "PreferencesToolStripMenuItem"
        Me.PreferencesToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.PreferencesToolStripMenuItem.Text = "P&references..."
        '
        'toolStripSeparator9
        '
        Me.toolStripSeparator9.Name = "toolStripSeparator9"
        Me.toolStripSeparator9.Size = New System.Drawing.Size(143, 6)
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(146, 22)
        Me.ExitToolStripMenuItem1.Text = "E&xit"
        '
        'EditToolStripMenuItem1
        '
        Me.EditToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CutToolStripMenuItem1, Me.CopyToolStripMenuItem1, Me.PasteToolStripMenuItem1, Me.toolStripSeparator11, Me.SelectAllToolStripMenuItem1})
        Me.EditToolStripMenuItem1.Name = "EditToolStripMenuItem1"
        Me.EditToolStripMenuItem1.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem1.Text = "&Edit"
        '
        'CutToolStripMenuItem1
        '
        Me.CutToolStripMenuItem1.Image = CType(resources.GetObject("CutToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.CutToolStripMenuItem1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CutToolStripMenuItem1.Name = "CutToolStripMenuItem1"
        Me.CutToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CutToolStripMenuItem1.Size = New System.Drawing.Size(164, 22)
        Me.CutToolStripMenuItem1.Text = "Cu&t"
        '
        'CopyToolStripMenuItem1
        '
        Me.CopyToolStripMenuItem1.Image = CType(resources.GetObject("CopyToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyToolStripMenuItem1.Name = "CopyToolStripMenuItem1"
        Me.CopyToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem1.Size = New System.Drawing.Size(164, 22)
        Me.CopyToolStripMenuItem1.Text = "&Copy"
        '
        'PasteToolStripMenuItem1
        '
        Me.PasteToolStripMenuItem1.Image = CType(resources.GetObject("PasteToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.PasteToolStripMenuItem1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PasteToolStripMenuItem1.Name = "PasteToolStripMenuItem1"
        Me.PasteToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteToolStripMenuItem1.Size = New System.Drawing.Size(164, 22)
        Me.PasteToolStripMenuItem1.Text = "&Paste"
        '
        'toolStripSeparator11
        '
        Me.toolStripSeparator11.Name = "toolStripSeparator11"
        Me.toolStripSeparator11.Size = New System.Drawing.Size(161, 6)
        '
        'SelectAllToolStripMenuItem1
        '
        Me.SelectAllToolStripMenuItem1.Name = "SelectAllToolStripMenuItem1"
        Me.SelectAllToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.SelectAllToolStripMenuItem1.Size = New System.Drawing.Size(164, 22)
        Me.SelectAllToolStripMenuItem1.Text = "Select &All"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolBarToolStripMenuItem1, Me.StatusBarToolStripMenuItem1})
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(44, 20)
        Me.ToolStripMenuItem9.Text = "&View"
        '
        'ToolBarToolStripMenuItem1
        '
        Me.ToolBarToolStripMenuItem1.Checked = True
        Me.ToolBarToolStripMenuItem1.CheckOnClick = True
        Me.ToolBarToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolBarToolStripMenuItem1.Name = "ToolBarToolStripMenuItem1"
        Me.ToolBarToolStripMenuItem1.Size = New System.Drawing.Size(126, 22)
        Me.ToolBarToolStripMenuItem1.Text = "&Toolbar"
        '
        'StatusBarToolStripMenuItem1
        '
        Me.StatusBarToolStripMenuItem1.Checked = True
        Me.StatusBarToolStripMenuItem1.CheckOnClick = True
        Me.StatusBarToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.StatusBarToolStripMenuItem1.Name = "StatusBarToolStripMenuItem1"
        Me.StatusBarToolStripMenuItem1.Size = New System.Drawing.Size(126, 22)
        Me.StatusBarToolStripMenuItem1.Text = "&Status Bar"
        '
        'ModeToolStripMenuItem
        '
        Me.ModeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DesignToolStripMenuItem, Me.RatingToolStripMenuItem})
        Me.ModeToolStripMenuItem.Name = "ModeToolStripMenuItem"
        Me.ModeToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.ModeToolStripMenuItem.Text = "Mode"
        '
        'DesignToolStripMenuItem
        '
        Me.DesignToolStripMenuItem.Checked = True
        Me.DesignToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DesignToolStripMenuItem.Name = "DesignToolStripMenuItem"
        Me.DesignToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.DesignToolStripMenuItem.Text = "Design"
        '
        'RatingToolStripMenuItem
        '
        Me.RatingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnglishUnitsToolStripMenuItem, Me.MetricUnitsToolStripMenuItem})
        Me.RatingToolStripMenuItem.Name = "RatingToolStripMenuItem"
        Me.RatingToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.RatingToolStripMenuItem.Text = "Rating"
        '
        'EnglishUnitsToolStripMenuItem
        '
        Me.EnglishUnitsToolStripMenuItem.Name = "EnglishUnitsToolStripMenuItem"
        Me.EnglishUnitsToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.EnglishUnitsToolStripMenuItem.Text = "English Units"
        '
        'MetricUnitsToolStripMenuItem
        '
        Me.MetricUnitsToolStripMenuItem.Name = "MetricUnitsToolStripMenuItem"
        Me.MetricUnitsToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.MetricUnitsToolStripMenuItem.Text = "Metric Units"
        '
        'InputFormsToolStripMenuItem
        '
        Me.InputFormsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProjectInformationToolStripMenuItem1, Me.CulvertGeometryToolStripMenuItem1, Me.FillPropertiesToolStripMenuItem1, Me.LiveLoadToolStripMenuItem1, Me.MaterialsToolStripMenuItem1, Me.ConcreteCoverDimensionsToolStripMenuItem1, Me.LoadFactorsLoadModifiersAndExposureFactorsToolStripMenuItem1, Me.AnalysisOptionsToolStripMenuItem, Me.ReinforcingToolStripMenuItem})
        Me.InputFormsToolStripMenuItem.Name = "InputFormsToolStripMenuItem"
        Me.InputFormsToolStripMenuItem.Size = New System.Drawing.Size(83, 20)
        Me.InputFormsToolStripMenuItem.Text = "Input Forms"
        '
        'ProjectInformationToolStripMenuItem1
        '
        Me.ProjectInformationToolStripMenuItem1.Name = "ProjectInformationToolStripMenuItem1"
        Me.ProjectInformationToolStripMenuItem1.Size = New System.Drawing.Size(340, 22)
        Me.ProjectInformationToolStripMenuItem1.Text = "Project Information"
        '
        'CulvertGeometryToolStripMenuItem1
        '
        Me.CulvertGeometryToolStripMenuItem1.Name = "CulvertGeometryToolStripMenuItem1"
        Me.CulvertGeometryToolStripMenuItem1.Size = New System.Drawing.Size(340, 22)
        Me.CulvertGeometryToolStripMenuItem1.Text = "Culvert Geometry"
        '
        'FillPropertiesToolStripMenuItem1
        '
        Me.FillPropertiesToolStripMenuItem1.Name = "FillPropertiesToolStripMenuItem1"
        Me.FillPropertiesToolStripMenuItem1.Size = New System.Drawing.Size(340, 22)
        Me.FillPropertiesToolStripMenuItem1.Text = "Fill Properties"
        '
        'LiveLoadToolStripMenuItem1
        '
        Me.LiveLoadToolStripMenuItem1.Name = "LiveLoadToolStripMenuItem1"
        Me.LiveLoadToolStripMenuItem1.Size = New System.Drawing.Size(340, 22)
        Me.LiveLoadToolStripMenuItem1.Text = "Live Load"
        '
        'MaterialsToolStripMenuItem1
        '
        Me.MaterialsToolStripMenuItem1.Name = "MaterialsToolStripMenuItem1"
        Me.MaterialsToolStripMenuItem1.Size = New System.Drawing.Size(340, 22)
        Me.MaterialsToolStripMenuItem1.Text = "Materials"
        '
        'ConcreteCoverDimensionsToolStripMenuItem1
        '
        Me.ConcreteCoverDimensionsToolStripMenuItem1.Name = "ConcreteCoverDimensionsToolStripMenuItem1"
        Me.ConcreteCoverDimensionsToolStripMenuItem1.Size = New System.Drawing.Size(340, 22)
        Me.ConcreteCoverDimensionsToolStripMenuItem1.Text = "Concrete Cover Dimensions"
        '
        'LoadFactorsLoadModifiersAndExposureFactorsToolStripMenuItem1
        '
        Me.LoadFactorsLoadModifiersAndExposureFactorsToolStripMenuItem1.Name = "LoadFactorsLoadModifiersAndExposureFactorsToolStripMenuItem1"
        Me.LoadFactorsLoadModifiersAndExposureFactorsToolStripMenuItem1.Size = New System.Drawing.Size(340, 22)
        Me.LoadFactorsLoadModifiersAndExposureFactorsToolStripMenuItem1.Text = "Load Factors, Load Modifiers and Exposure Factors"
        '
        'AnalysisOptionsToolStripMenuItem
        '
        Me.AnalysisOptionsToolStripMenuItem.Name = "AnalysisOptionsToolStripMenuItem"
        Me.AnalysisOptionsToolStripMenuItem.Size = New System.Drawing.Size(340, 22)
        Me.AnalysisOptionsToolStripMenuItem.Text = "Analysis Options"
        '
        'ReinforcingToolStripMenuItem
        '
        Me.ReinforcingToolStripMenuItem.Name = "ReinforcingToolStripMenuItem"
        Me.ReinforcingToolStripMenuItem.Size = New System.Drawing.Size(340, 22)
        Me.ReinforcingToolStripMenuItem.Text = "Reinforcing"
        Me.ReinforcingToolStripMenuItem.Visible = False
        '
        'AnalysisAndResultsToolStripMenuItem
        '
        Me.AnalysisAndResultsToolStripMenuItem.Name = "AnalysisAndResultsToolStripMenuItem"
        Me.AnalysisAndResultsToolStripMenuItem.Size = New System.Drawing.Size(125, 20)
        Me.AnalysisAndResultsToolStripMenuItem.Text = "Analysis and Results"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CascadeToolStripMenuItem1, Me.TileVerticalToolStripMenuItem1, Me.TileHorizontalToolStripMenuItem1, Me.CloseAllToolStripMenuItem1, Me.ArrangeIconsToolStripMenuItem1})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(68, 20)
        Me.ToolStripMenuItem1.Text = "&Windows"
        '
        'CascadeToolStripMenuItem1
        '
        Me.CascadeToolStripMenuItem1.Name = "CascadeToolStripMenuItem1"
        Me.CascadeToolStripMenuItem1.Size = New System.Drawing.Size(151, 22)
        Me.CascadeToolStripMenuItem1.Text = "&Cascade"
        '
        'TileVerticalToolStripMenuItem1
        '
        Me.TileVerticalToolStripMenuItem1.Name = "TileVerticalToolStripMenuItem1"
        Me.TileVerticalToolStripMenuItem1.Size = New System.Drawing.Size(151, 22)
        Me.TileVerticalToolStripMenuItem1.Text = "Tile &Vertical"
        '
        'TileHorizontalToolStripMenuItem1
        '
        Me.TileHorizontalToolStripMenuItem1.Name = "TileHorizontalToolStripMenuItem1"
        Me.TileHorizontalToolStripMenuItem1.Size = New System.Drawing.Size(151, 22)
        Me.TileHorizontalToolStripMenuItem1.Text = "Tile &Horizontal"
        '
        'CloseAllToolStripMenuItem1
        '
        Me.CloseAllToolStripMenuItem1.Name = "CloseAllToolStripMenuItem1"
        Me.CloseAllToolStripMenuItem1.Size = New System.Drawing.Size(151, 22)
        Me.CloseAllToolStripMenuItem1.Text = "C&lose All"
        '
        'ArrangeIconsToolStripMenuItem1
        '
        Me.ArrangeIconsToolStripMenuItem1.Name = "ArrangeIconsToolStripMenuItem1"
        Me.ArrangeIconsToolStripMenuItem1.Size = New System.Drawing.Size(151, 22)
        Me.ArrangeIconsToolStripMenuItem1.Text = "&Arrange Icons"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UserManualToolStripMenuItem, Me.TechManualToolStripMenuItem, Me.toolStripSeparator12, Me.AboutToolStripMenuItem1})
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem1.Text = "&Help"
        '
        'UserManualToolStripMenuItem
        '
        Me.UserManualToolStripMenuItem.Name = "UserManualToolStripMenuItem"
        Me.UserManualToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.UserManualToolStripMenuItem.Text = "&User Manual"
        '
        'TechManualToolStripMenuItem
        '
        Me.TechManualToolStripMenuItem.Name = "TechManualToolStripMenuItem"
        Me.TechManualToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.TechManualToolStripMenuItem.Text = "&Technical Manual"
        '
        'toolStripSeparator12
        '
        Me.toolStripSeparator12.Name = "toolStripSeparator12"
        Me.toolStripSeparator12.Size = New System.Drawing.Size(177, 6)
        '
        'AboutToolStripMenuItem1
        '
        Me.AboutToolStripMenuItem1.Name = "AboutToolStripMenuItem1"
        Me.AboutToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.AboutToolStripMenuItem1.Text = "&About CulvertCalc..."
        '
        'WindowsMenu
        '
        Me.WindowsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewWindowToolStripMenuItem, Me.CascadeToolStripMenuItem, Me.TileVerticalToolStripMenuItem, Me.TileHorizontalToolStripMenuItem, Me.CloseAllToolStripMenuItem, Me.ArrangeIconsToolStripMenuItem})
        Me.WindowsMenu.Name = "WindowsMenu"
        Me.WindowsMenu.Size = New System.Drawing.Size(62, 20)
        Me.WindowsMenu.Text = "&Windows"
        '
        'NewWindowToolStripMenuItem
        '
        Me.NewWindowToolStripMenuItem.Name = "NewWindowToolStripMenuItem"
        Me.NewWindowToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.NewWindowToolStripMenuItem.Text = "&New Window"
        '
        'CascadeToolStripMenuItem
        '
        Me.CascadeToolStripMenuItem.Name = "CascadeToolStripMenuItem"
        Me.CascadeToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.CascadeToolStripMenuItem.Text = "&Cascade"
        '
        'TileVerticalToolStripMenuItem
        '
        Me.TileVerticalToolStripMenuItem.Name = "TileVerticalToolStripMenuItem"
        Me.TileVerticalToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.TileVerticalToolStripMenuItem.Text = "Tile &Vertical"
        '
        'TileHorizontalToolStripMenuItem
        '
        Me.TileHorizontalToolStripMenuItem.Name = "TileHorizontalToolStripMenuItem"
        Me.TileHorizontalToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.TileHorizontalToolStripMenuItem.Text = "Tile &Horizontal"
        '
        'CloseAllToolStripMenuItem
        '
        Me.CloseAllToolStripMenuItem.Name = "CloseAllToolStripMenuItem"
        Me.CloseAllToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.CloseAllToolStripMenuItem.Text = "C&lose All"
        '
        'ArrangeIconsToolStripMenuItem
        '
        Me.ArrangeIconsToolStripMenuItem.Name = "ArrangeIconsToolStripMenuItem"
        Me.ArrangeIconsToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ArrangeIconsToolStripMenuItem.Text = "&Arrange Icons"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewProjectToolStripMenuItem, Me.OpenToolStripMenuItem, Me.ToolStripSeparator3, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.ToolStripSeparator4, Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.PrintSetupToolStripMenuItem, Me.ToolStripSeparator5, Me.ExitToolStripMenuItem})
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(35, 20)
        Me.FileMenu.Text = "&File"
        '
        'NewProjectToolStripMenuItem
        '
        Me.NewProjectToolStripMenuItem.Image = CType(resources.GetObject("NewProjectToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewProjectToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.NewProjectToolStripMenuItem.Name = "NewProjectToolStripMenuItem"
        Me.NewProjectToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewProjectToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.NewProjectToolStripMenuItem.Text = "&New"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = CType(resources.GetObject("OpenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.OpenToolStripMenuItem.Text = "&Open"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(143, 6)
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Image = CType(resources.GetObject("SaveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.SaveToolStripMenuItem.Text = "&Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save &As"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(143, 6)
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Image = CType(resources.GetObject("PrintToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.PrintToolStripMenuItem.Text = "&Print"
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Image = CType(resources.GetObject("PrintPreviewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintPreviewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "Print Pre&view"
        '
        'PrintSetupToolStripMenuItem
        '
        Me.PrintSetupToolStripMenuItem.Name = "PrintSetupToolStripMenuItem"
        Me.PrintSetupToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.PrintSetupToolStripMenuItem.Text = "Print Setup"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(143, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'EditMenu
        '
        Me.EditMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.ToolStripSeparator7, Me.SelectAllToolStripMenuItem})
        Me.EditMenu.Name = "EditMenu"
        Me.EditMenu.Size = New System.Drawing.Size(37, 20)
        Me.EditMenu.Text = "&Edit"
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Image = CType(resources.GetObject("CutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CutToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.CutToolStripMenuItem.Text = "Cu&t"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Image = CType(resources.GetObject("CopyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.CopyToolStripMenuItem.Text = "&Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Image = CType(resources.GetObject("PasteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PasteToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.PasteToolStripMenuItem.Text = "&Paste"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(161, 6)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select &All"
        '
        'ViewMenu
        '
        Me.ViewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolBarToolStripMenuItem, Me.StatusBarToolStripMenuItem})
        Me.ViewMenu.Name = "ViewMenu"
        Me.ViewMenu.Size = New System.Drawing.Size(41, 20)
        Me.ViewMenu.Text = "&View"
        '
        'ToolBarToolStripMenuItem
        '
        Me.ToolBarToolStripMenuItem.Checked = True
        Me.ToolBarToolStripMenuItem.CheckOnClick = True
        Me.ToolBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolBarToolStripMenuItem.Name = "ToolBarToolStripMenuItem"
        Me.ToolBarToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.ToolBarToolStripMenuItem.Text = "&Toolbar"
        '
        'StatusBarToolStripMenuItem
        '
        Me.StatusBarToolStripMenuItem.Checked = True
        Me.StatusBarToolStripMenuItem.CheckOnClick = True
        Me.StatusBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.StatusBarToolStripMenuItem.Name = "StatusBarToolStripMenuItem"
        Me.StatusBarToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.StatusBarToolStripMenuItem.Text = "&Status Bar"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProjectInformationToolStripMenuItem, Me.CulvertGeometryToolStripMenuItem, Me.FillPropertiesToolStripMenuItem, Me.LiveLoadToolStripMenuItem, Me.MaterialsToolStripMenuItem, Me.ConcreteCoverDimensionsToolStripMenuItem, Me.LoadFactorsLoadModifiersAndExposureFactorsToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(77, 20)
        Me.ToolStripMenuItem2.Text = "&Input Forms"
        '
        'ProjectInformationToolStripMenuItem
        '
        Me.ProjectInformationToolStripMenuItem.Name = "ProjectInformationToolStripMenuItem"
        Me.ProjectInformationToolStripMenuItem.Size = New System.Drawing.Size(340, 22)
        Me.ProjectInformationToolStripMenuItem.Text = "Project Information"
        '
        'CulvertGeometryToolStripMenuItem
        '
        Me.CulvertGeometryToolStripMenuItem.Name = "CulvertGeometryToolStripMenuItem"
        Me.CulvertGeometryToolStripMenuItem.Size = New System.Drawing.Size(340, 22)
        Me.CulvertGeometryToolStripMenuItem.Text = "Culvert Geometry"
        '
        'FillPropertiesToolStripMenuItem
        '
        Me.FillPropertiesToolStripMenuItem.Name = "FillPropertiesToolStripMenuItem"
        Me.FillPropertiesToolStripMenuItem.Size = New System.Drawing.Size(340, 22)
        Me.FillPropertiesToolStripMenuItem.Text = "Fill Properties"
        '
        'LiveLoadToolStripMenuItem
        '
        Me.LiveLoadToolStripMenuItem.Name = "LiveLoadToolStripMenuItem"
        Me.LiveLoadToolStripMenuItem.Size = New System.Drawing.Size(340, 22)
        Me.LiveLoadToolStripMenuItem.Text = "Live Load"
        '
        'MaterialsToolStripMenuItem
        '
        Me.MaterialsToolStripMenuItem.Name = "MaterialsToolStripMenuItem"
        Me.MaterialsToolStripMenuItem.Size = New System.Drawing.Size(340, 22)
        Me.MaterialsToolStripMenuItem.Text = "Materials"
        '
        'ConcreteCoverDimensionsToolStripMenuItem
        '
        Me.ConcreteCoverDimensionsToolStripMenuItem.Name = "ConcreteCoverDimensionsToolStripMenuItem"
        Me.ConcreteCoverDimensionsToolStripMenuItem.Size = New System.Drawing.Size(340, 22)
        Me.ConcreteCoverDimensionsToolStripMenuItem.Text = "Concrete Cover Dimensions"
        '
        'LoadFactorsLoadModifiersAndExposureFactorsToolStripMenuItem
        '
        Me.LoadFactorsLoadModifiersAndExposureFactorsToolStripMenuItem.Name = "LoadFactorsLoadModifiersAndExposureFactorsToolStripMenuItem"
        Me.LoadFactorsLoadModifiersAndExposureFactorsToolStripMenuItem.Size = New System.Drawing.Size(340, 22)
        Me.LoadFactorsLoadModifiersAndExposureFactorsToolStripMenuItem.Text = "Load Factors, Load Modifiers and Exposure Factors"
        '
        'AnalysisResultsToolStripMenuItem
        '
        Me.AnalysisResultsToolStripMenuItem.Name = "AnalysisResultsToolStripMenuItem"
        Me.AnalysisResultsToolStripMenuItem.Size = New System.Drawing.Size(117, 20)
        Me.AnalysisResultsToolStripMenuItem.Text = "Analysis and Results"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.IndexToolStripMenuItem, Me.SearchToolStripMenuItem, Me.ToolStripSeparator8, Me.AboutToolStripMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(40, 20)
        Me.HelpMenu.Text = "&Help"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.ContentsToolStripMenuItem.Text = "&Contents"
        '
        'IndexToolStripMenuItem
        '
        Me.IndexToolStripMenuItem.Image = CType(resources.GetObject("IndexToolStripMenuItem.Image"), System.Drawing.Image)
        Me.IndexToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.IndexToolStripMenuItem.Name = "IndexToolStripMenuItem"
        Me.IndexToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.IndexToolStripMenuItem.Text = "&Index"
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Image = CType(resources.GetObject("SearchToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SearchToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.SearchToolStripMenuItem.Text = "&Search"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(165, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.AboutToolStripMenuItem.Text = "&About ..."
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripButton1, Me.OpenToolStripButton1, Me.SaveToolStripButton1, Me.ToolStripSeparator10, Me.CutToolStripButton, Me.CopyToolStripButton, Me.PasteToolStripButton})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1207, 25)
        Me.ToolStrip.TabIndex = 6
        Me.ToolStrip.Text = "ToolStrip"
        '
        'NewToolStripButton1
        '
        Me.NewToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton1.Image = CType(resources.GetObject("NewToolStripButton1.Image"), System.Drawing.Image)
        Me.NewToolStripButton1.ImageTransparentColor = System.Drawing.Color.Black
        Me.NewToolStripButton1.Name = "NewToolStripButton1"
        Me.NewToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.NewToolStripButton1.Text = "New"
        '
        'OpenToolStripButton1
        '
        Me.OpenToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton1.Image = CType(resources.GetObject("OpenToolStripButton1.Image"), System.Drawing.Image)
        Me.OpenToolStripButton1.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenToolStripButton1.Name = "OpenToolStripButton1"
        Me.OpenToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.OpenToolStripButton1.Text = "Open"
        '
        'SaveToolStripButton1
        '
        Me.SaveToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton1.Image = CType(resources.GetObject("SaveToolStripButton1.Image"), System.Drawing.Image)
        Me.SaveToolStripButton1.ImageTransparentColor = System.Drawing.Color.Black
        Me.SaveToolStripButton1.Name = "SaveToolStripButton1"
        Me.SaveToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolStripButton1.Text = "Save"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'CutToolStripButton
        '
        Me.CutToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CutToolStripButton.Image = CType(resources.GetObject("CutToolStripButton.Image"), System.Drawing.Image)
        Me.CutToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CutToolStripButton.Name = "CutToolStripButton"
        Me.CutToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.CutToolStripButton.Text = "C&ut"
        '
        'CopyToolStripButton
        '
        Me.CopyToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopyToolStripButton.Image = CType(resources.GetObject("CopyToolStripButton.Image"), System.Drawing.Image)
        Me.CopyToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyToolStripButton.Name = "CopyToolStripButton"
        Me.CopyToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.CopyToolStripButton.Text = "&Copy"
        '
        'PasteToolStripButton
        '
        Me.PasteToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PasteToolStripButton.Image = CType(resources.GetObject("PasteToolStripButton.Image"), System.Drawing.Image)
        Me.PasteToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PasteToolStripButton.Name = "PasteToolStripButton"
        Me.PasteToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PasteToolStripButton.Text = "&Paste"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgBar_MainForm1, Me.stat_Mode, Me.ToolStripSeparator13, Me.stat_MainForm1})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 844)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(1207, 23)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ProgBar_MainForm1
        '
        Me.ProgBar_MainForm1.Name = "ProgBar_MainForm1"
        Me.ProgBar_MainForm1.Size = New System.Drawing.Size(100, 17)
        Me.ProgBar_MainForm1.Step = 1
        Me.ProgBar_MainForm1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'stat_Mode
        '
        Me.stat_Mode.Name = "stat_Mode"
        Me.stat_Mode.Size = New System.Drawing.Size(121, 18)
        Me.stat_Mode.Text = "ToolStripStatusLabel1"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 23)
        '
        'stat_MainForm1
        '
        Me.stat_MainForm1.Name = "stat_MainForm1"
        Me.stat_MainForm1.Size = New System.Drawing.Size(121, 18)
        Me.stat_MainForm1.Text = "ToolStripStatusLabel1"
        '
        'ProgBar_MainForm
        '
        Me.ProgBar_MainForm.Name = "ProgBar_MainForm"
        Me.ProgBar_MainForm.Size = New System.Drawing.Size(100, 16)
        Me.ProgBar_MainForm.Step = 5
        Me.ProgBar_MainForm.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'stat_MainForm
        '
        Me.stat_MainForm.Name = "stat_MainForm"
        Me.stat_MainForm.Size = New System.Drawing.Size(111, 17)
        Me.stat_MainForm.Text = "ToolStripStatusLabel1"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(100, 16)
        '
        'tmr_DisclaimerPopUp
        '
        Me.tmr_DisclaimerPopUp.Interval = 2000
        '
        'frm_01_MainAppForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(1207, 867)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "frm_MainAppForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RCB Designer"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
