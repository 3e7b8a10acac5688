<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_19_RatingReinfInput
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents gbox_Slab As System.Windows.Forms.GroupBox
    Friend WithEvents cbo_Slab_Btm_Ext_Bar1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Slab_Btm_Ext As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbo_Slab_Btm_Ext_Bar2 As System.Windows.Forms.ComboBox
    Friend WithEvents ntxt_Slab_Btm_Int_Spa As NumericTextBox
    Friend WithEvents cbo_Slab_Btm_Int_Bar2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_Slab_Btm_Int_Bar1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Slab_Btm_Int As System.Windows.Forms.Label
    Friend WithEvents ntxt_Slab_Btm_Ext_Spa As NumericTextBox
    Friend WithEvents ntxt_Slab_Top_Wall_Lt_Spa As NumericTextBox
    Friend WithEvents cbo_Slab_Top_Wall_Lt_Bar2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_Slab_Top_Wall_Lt_Bar1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Slab_Top_Wall_Lt As System.Windows.Forms.Label
    Friend WithEvents ntxt_Slab_Top_Corner_Spa As NumericTextBox
    Friend WithEvents cbo_Slab_Top_Corner_Bar2 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Slab_Top_Corner As System.Windows.Forms.Label
    Friend WithEvents gbox_Floor As System.Windows.Forms.GroupBox
    Friend WithEvents ntxt_Floor_Btm_Wall_Lt_Spa As NumericTextBox
    Friend WithEvents cbo_Floor_Btm_Wall_Lt_Bar2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_Floor_Btm_Wall_Lt_Bar1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Floor_Btm_Wall_Lt As System.Windows.Forms.Label
    Friend WithEvents ntxt_Floor_Btm_Corner_Spa As NumericTextBox
    Friend WithEvents cbo_Floor_Btm_Corner_Bar2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_Floor_Btm_Corner_Bar1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Floor_Btm_Corner As System.Windows.Forms.Label
    Friend WithEvents ntxt_Floor_Top_Int_Spa As NumericTextBox
    Friend WithEvents cbo_Floor_Top_Int_Bar2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_Floor_Top_Int_Bar1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Floor_Top_Int As System.Windows.Forms.Label
    Friend WithEvents ntxt_Floor_Top_Ext_Spa As NumericTextBox
    Friend WithEvents cbo_Floor_Top_Ext_Bar2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_Floor_Top_Ext_Bar1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lbl_Floor_Top_Ext As System.Windows.Forms.Label
    Friend WithEvents gbox_ExtWall As System.Windows.Forms.GroupBox
    Friend WithEvents ntxt_ExtWall_MidHeight_Spa As NumericTextBox
    Friend WithEvents cbo_ExtWall_MidHeight_Bar2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_ExtWall_MidHeight_Bar1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_ExtWall_MidHeight As System.Windows.Forms.Label
    Friend WithEvents ntxt_ExtWall_BtmCorner_Spa As NumericTextBox
    Friend WithEvents cbo_ExtWall_BtmCorner_Bar2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_ExtWall_BtmCorner_Bar1 As System.Windows.Forms.ComboBox
    Friend WithEvents ntxt_ExtWall_TopCorner_Spa As NumericTextBox
    Friend WithEvents cbo_ExtWall_TopCorner_Bar2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_ExtWall_TopCorner_Bar1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents gbox_IntWall As System.Windows.Forms.GroupBox
    Friend WithEvents ntxt_IntWall_Spa As NumericTextBox
    Friend WithEvents cbo_IntWall_Bar2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_IntWall_Bar1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lbl_IntWall As System.Windows.Forms.Label
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_RestoreDefaults As System.Windows.Forms.Button
    Friend WithEvents cbo_Slab_Top_Corner_Bar1 As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lbl_ExtWall_BtmCorner As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtWall_TopCorner As System.Windows.Forms.Label
    Friend WithEvents ntxt_Slab_Btm_Ext_Eff_Flex As NumericTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ntxt_Slab_Top_Wall_Lt_Eff_Flex As NumericTextBox
    Friend WithEvents ntxt_Slab_Top_Corner_Eff_Flex As NumericTextBox
    Friend WithEvents ntxt_Slab_Btm_Int_Eff_Flex As NumericTextBox
    Friend WithEvents ntxt_Floor_Btm_Wall_Lt_Eff_Flex As NumericTextBox
    Friend WithEvents ntxt_Floor_Btm_Corner_Eff_Flex As NumericTextBox
    Friend WithEvents ntxt_Floor_Top_Int_Eff_Flex As NumericTextBox
    Friend WithEvents ntxt_Floor_Top_Ext_Eff_Flex As NumericTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ntxt_Slab_Top_Wall_Lt_Eff_Shear As NumericTextBox
    Friend WithEvents ntxt_Slab_Top_Corner_Eff_Shear As NumericTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ntxt_Floor_Btm_Wall_Lt_Eff_Shear As NumericTextBox
    Friend WithEvents ntxt_Floor_Btm_Corner_Eff_Shear As NumericTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ntxt_Slab_Btm_Ext_Eff_Shear As NumericTextBox
    Friend WithEvents ntxt_Floor_Top_Ext_Eff_Shear As NumericTextBox
    Friend WithEvents ntxt_Slab_Top_Wall_Rt_Eff_Shear As NumericTextBox
    Friend WithEvents ntxt_Slab_Top_Wall_Rt_Eff_Flex As NumericTextBox
    Friend WithEvents ntxt_Slab_Top_Wall_Rt_Spa As NumericTextBox
    Friend WithEvents cbo_Slab_Top_Wall_Rt_Bar2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_Slab_Top_Wall_Rt_Bar1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Slab_Top_Wall_Rt As System.Windows.Forms.Label
    Friend WithEvents ntxt_Floor_Btm_Wall_Rt_Eff_Shear As NumericTextBox
    Friend WithEvents ntxt_Floor_Btm_Wall_Rt_Eff_Flex As NumericTextBox
    Friend WithEvents ntxt_Floor_Btm_Wall_Rt_Spa As NumericTextBox
    Friend WithEvents cbo_Floor_Btm_Wall_Rt_Bar2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_Floor_Btm_Wall_Rt_Bar1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Floor_Btm_Wall_Rt As System.Windows.Forms.Label
    Friend WithEvents btn_UpdateCritSec As System.Windows.Forms.Button
    Friend WithEvents txt_CritSec As System.Windows.Forms.TextBox
    Friend WithEvents gbox_CritSec As System.Windows.Forms.GroupBox
End Class
