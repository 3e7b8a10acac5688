' Designer-generated partial form that declares reinforcement-input controls: two six-control rows
' (three numeric text boxes, two combo boxes and a label each) and a critical-section text box,
' button and group box. The constructor builds the form through InitializeComponent, and Dispose
' releases the shared components container.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_20_MetricRatingReinfInput
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Top-wall-right row; the floor-bottom row below repeats the same six-control layout.
    ''' </summary>
    Friend WithEvents ntxt_Slab_Top_Wall_Rt_Eff_Shear As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_Slab_Top_Wall_Rt_Eff_Flex As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_Slab_Top_Wall_Rt_Spa As IxtaVan.NumericTextBox
    Friend WithEvents cbo_Slab_Top_Wall_Rt_Bar2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_Slab_Top_Wall_Rt_Bar1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Slab_Top_Wall_Rt As System.Windows.Forms.Label
    Friend WithEvents ntxt_Floor_Btm_Wall_Rt_Eff_Shear As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_Floor_Btm_Wall_Rt_Eff_Flex As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_Floor_Btm_Wall_Rt_Spa As IxtaVan.NumericTextBox
    Friend WithEvents cbo_Floor_Btm_Wall_Rt_Bar2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_Floor_Btm_Wall_Rt_Bar1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Floor_Btm_Wall_Rt As System.Windows.Forms.Label
    Friend WithEvents btn_UpdateCritSec As System.Windows.Forms.Button
    Friend WithEvents txt_CritSec As System.Windows.Forms.TextBox
    Friend WithEvents gbox_CritSec As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' Field initializers run before the constructor body, so MyStdFun exists before
    ''' InitializeComponent is called.
    ''' </summary>
    Dim MyStdFun As New StdFun

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees the base form is disposed even if disposing components throws.
        Try
            ' Components are released only on explicit disposal, and only if a container was ever
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
