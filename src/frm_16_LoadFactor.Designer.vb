<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_16_LoadFactor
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

    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_RestoreDefaults As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ntxt_S2_DC_MinEta As NumericTextBox
    Friend WithEvents ntxt_S2_DW_MaxEta As NumericTextBox
    Friend WithEvents ntxt_S2_DW_MinEta As NumericTextBox
    Friend WithEvents ntxt_S2_WA_Eta As NumericTextBox
    Friend WithEvents ntxt_S2_LS_Eta As NumericTextBox
    Friend WithEvents ntxt_S2_LLIM_Eta As NumericTextBox
    Friend WithEvents ntxt_S2_EV_MinEta As NumericTextBox
    Friend WithEvents ntxt_S2_EV_MaxEta As NumericTextBox
    Friend WithEvents ntxt_S2_EH_MaxEta As NumericTextBox
    Friend WithEvents ntxt_S2_EH_MinEta As NumericTextBox
    Friend WithEvents ntxt_S2_DC_MaxEta As NumericTextBox
    Friend WithEvents ntxt_S2_WA_Gamma As NumericTextBox
    Friend WithEvents ntxt_S2_LS_Gamma As NumericTextBox
    Friend WithEvents ntxt_S2_LLIM_Gamma As NumericTextBox
    Friend WithEvents ntxt_S2_EV_MinGamma As NumericTextBox
    Friend WithEvents ntxt_S2_DW_MaxGamma As NumericTextBox
    Friend WithEvents ntxt_S2_DW_MinGamma As NumericTextBox
    Friend WithEvents ntxt_S2_EH_MaxGamma As NumericTextBox
    Friend WithEvents ntxt_S2_EV_MaxGamma As NumericTextBox
    Friend WithEvents ntxt_S2_EH_MinGamma As NumericTextBox
    Friend WithEvents ntxt_S2_DC_MinGamma As NumericTextBox
    Friend WithEvents ntxt_S2_DC_MaxGamma As NumericTextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ntxt_ExposureFactorFloor As NumericTextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents ntxt_SRV1_WA_Gamma As NumericTextBox
    Friend WithEvents ntxt_ExposureFactorWalls As NumericTextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ntxt_SRV1_LS_Gamma As NumericTextBox
    Friend WithEvents ntxt_ExposureFactorSlab As NumericTextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ntxt_SRV1_LLIM_Gamma As NumericTextBox
    Friend WithEvents ntxt_SRV1_EV_Gamma As NumericTextBox
    Friend WithEvents ntxt_SRV1_EH_Gamma As NumericTextBox
    Friend WithEvents ntxt_SRV1_DW_Gamma As NumericTextBox
    Friend WithEvents ntxt_SRV1_DC_Gamma As NumericTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ntxt_S1_DC_MinEta As NumericTextBox
    Friend WithEvents ntxt_S1_WA_Gamma As NumericTextBox
    Friend WithEvents ntxt_S1_DW_MaxEta As NumericTextBox
    Friend WithEvents ntxt_S1_LS_Gamma As NumericTextBox
    Friend WithEvents ntxt_S1_DW_MinEta As NumericTextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ntxt_S1_EH_MaxEta As NumericTextBox
    Friend WithEvents ntxt_S1_LLIM_Gamma As NumericTextBox
    Friend WithEvents ntxt_S1_EH_MinEta As NumericTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ntxt_S1_EV_MaxEta As NumericTextBox
    Friend WithEvents ntxt_S1_EV_MinGamma As NumericTextBox
    Friend WithEvents ntxt_S1_EV_MinEta As NumericTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ntxt_S1_LLIM_Eta As NumericTextBox
    Friend WithEvents ntxt_S1_EV_MaxGamma As NumericTextBox
    Friend WithEvents ntxt_S1_LS_Eta As NumericTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ntxt_S1_WA_Eta As NumericTextBox
    Friend WithEvents ntxt_S1_EH_MinGamma As NumericTextBox
    Friend WithEvents ntxt_S1_DC_MaxEta As NumericTextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ntxt_S1_EH_MaxGamma As NumericTextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents ntxt_S1_DW_MinGamma As NumericTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ntxt_S1_DW_MaxGamma As NumericTextBox
    Friend WithEvents ntxt_S1_DC_MinGamma As NumericTextBox
    Friend WithEvents ntxt_S1_DC_MaxGamma As NumericTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
