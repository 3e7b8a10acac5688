Partial Class frm_20_MetricRatingReinfInput
    Inherits System.Windows.Forms.Form

    Friend WithEvents gbox_Slab As System.Windows.Forms.GroupBox
    Friend WithEvents cbo_Slab_Btm_Ext_Bar1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Slab_Btm_Ext As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbo_Slab_Btm_Ext_Bar2 As System.Windows.Forms.ComboBox
    Friend WithEvents ntxt_Slab_Btm_Int_Spa As IxtaVan.NumericTextBox
    Friend WithEvents cbo_Slab_Btm_Int_Bar2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_Slab_Btm_Int_Bar1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Slab_Btm_Int As System.Windows.Forms.Label
    Friend WithEvents ntxt_Slab_Btm_Ext_Spa As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_Slab_Top_Wall_Lt_Spa As IxtaVan.NumericTextBox
    Friend WithEvents cbo_Slab_Top_Wall_Lt_Bar2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_Slab_Top_Wall_Lt_Bar1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Slab_Top_Wall_Lt As System.Windows.Forms.Label
    Friend WithEvents ntxt_Slab_Top_Corner_Spa As IxtaVan.NumericTextBox
    Friend WithEvents cbo_Slab_Top_Corner_Bar2 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Slab_Top_Corner As System.Windows.Forms.Label
    Friend WithEvents gbox_Floor As System.Windows.Forms.GroupBox
    Friend WithEvents ntxt_Floor_Btm_Wall_Lt_Spa As IxtaVan.NumericTextBox
    Friend WithEvents cbo_Floor_Btm_Wall_Lt_Bar2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_Floor_Btm_Wall_Lt_Bar1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Floor_Btm_Wall_Lt As System.Windows.Forms.Label
    Friend WithEvents ntxt_Floor_Btm_Corner_Spa As IxtaVan.NumericTextBox
    Friend WithEvents cbo_Floor_Btm_Corner_Bar2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_Floor_Btm_Corner_Bar1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Floor_Btm_Corner As System.Windows.Forms.Label
    Friend WithEvents ntxt_Floor_Top_Int_Spa As IxtaVan.NumericTextBox
    Friend WithEvents cbo_Floor_Top_Int_Bar2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_Floor_Top_Int_Bar1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Floor_Top_Int As System.Windows.Forms.Label
    Friend WithEvents ntxt_Floor_Top_Ext_Spa As IxtaVan.NumericTextBox
    Friend WithEvents cbo_Floor_Top_Ext_Bar2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_Floor_Top_Ext_Bar1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lbl_Floor_Top_Ext As System.Windows.Forms.Label
    Friend WithEvents gbox_ExtWall As System.Windows.Forms.GroupBox
    Friend WithEvents ntxt_ExtWall_MidHeight_Spa As IxtaVan.NumericTextBox
    Friend WithEvents cbo_ExtWall_MidHeight_Bar2 As System.Windows.Forms.ComboBox
End Class
