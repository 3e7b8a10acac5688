' Designer half of the main application window, declaring the menu, toolbar, status-bar and timer
' controls as WithEvents fields so that Handles clauses in the other half of the partial class can
' bind to them. It also holds the public model objects that the rest of the form shares. The
' constructor creates those objects before InitializeComponent builds the controls. Dispose
' releases the designer's component container and then the base form.
Imports System.ComponentModel
Imports Microsoft.VisualBasic.ApplicationServices
Imports IxtaVan.UnitModule


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_01_MainAppForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field rewires its Handles-bound event handlers whenever it is reassigned, so
    ''' the controls are only ever set up through InitializeComponent.
    ''' </summary>
    Friend WithEvents CopyToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectAllToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolBarToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusBarToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InputFormsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProjectInformationToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FillPropertiesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LiveLoadToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MaterialsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConcreteCoverDimensionsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadFactorsLoadModifiersAndExposureFactorsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnalysisAndResultsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CascadeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileVerticalToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileHorizontalToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseAllToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArrangeIconsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TechManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CulvertGeometryToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ProgBar_MainForm1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents stat_MainForm1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CutToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CopyToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PasteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PreferencesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can touch these controls
    ''' directly without marshalling.
    ''' </summary>
    Friend WithEvents tmr_DisclaimerPopUp As System.Windows.Forms.Timer
    ''' <summary>
    ''' The Design and Rating items sit under this Mode menu, and the stat_Mode label gives the
    ''' status bar a separate place to show text.
    ''' </summary>
    Friend WithEvents ModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesignToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RatingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents stat_Mode As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ReinforcingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnalysisOptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The English and Metric items are separate menu entries, so any choice between them has to be
    ''' enforced by handlers rather than by the menu itself.
    ''' </summary>
    Friend WithEvents EnglishUnitsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MetricUnitsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' TheCulvert and NewCulvert are two distinct instances of the same type, so changes to one do
    ''' not affect the other unless code copies between them.
    ''' </summary>
    Public TheCulvert As Classes
    Public NewCulvert As Classes
    ''' <summary>
    ''' AppInfo and ReportInfo are likewise separate objects of one type, each created fresh in the
    ''' constructor.
    ''' </summary>
    Public AppInfo As cls_ApplicationInformation
    Public ReportInfo As cls_ApplicationInformation
    Public ProgPrefs As Prog_Preferences
    ''' <summary>
    ''' CalcCode is private, so only this form's own code can reach this instance.
    ''' </summary>
    Private CalcCode As ProgRoutine
    ''' <summary>
    ''' m_MruList is not created in the constructor, so it stays Nothing, and none of its events are
    ''' handled, until some other code assigns it.
    ''' </summary>
    Private WithEvents m_MruList As MruList

    ''' <summary>
    ''' The model objects are assigned before InitializeComponent, so any event handler fired while
    ''' the controls are being built already sees these fields as non-Nothing.
    ''' </summary>
    Public Sub New()
        TheCulvert = New Classes()
        NewCulvert = New Classes()
        AppInfo = New cls_ApplicationInformation()
        ReportInfo = New cls_ApplicationInformation()
        ProgPrefs = New Prog_Preferences()
        CalcCode = New ProgRoutine()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally ensures the base form is disposed even if disposing the container
        ' throws.
        Try
            ' components is Nothing when the designer created no container, which the null check
            ' allows for; managed resources are released only when disposing is True, not during
            ' finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passing disposing on lets the base Form release its own handle and child controls in
            ' the same mode.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
