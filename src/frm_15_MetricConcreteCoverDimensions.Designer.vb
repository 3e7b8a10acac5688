<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_15_MetricConcreteCoverDimensions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_15_MetricConcreteCoverDimensions))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ntxt_EgdeCLBottFloor = New IxtaVan.NumericTextBox()
        Me.ntxt_EdgeCLTopFloor = New IxtaVan.NumericTextBox()
        Me.ntxt_EdgeCLTopSlab = New IxtaVan.NumericTextBox()
        Me.ntxt_EdgeCLTyp = New IxtaVan.NumericTextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ntxt_EndCLTransv = New IxtaVan.NumericTextBox()
        Me.ntxt_EndCLVertBott = New IxtaVan.NumericTextBox()
        Me.ntxt_EndCLVertTop = New IxtaVan.NumericTextBox()
        Me.btn_RestoreDefaults = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 19)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Typical (mm)"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 64)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Top Of Slab (mm)"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 109)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Top Of Floor (mm)"
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 154)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Bottom Of Floor (mm)"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 19)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(114, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Vertical Bar - Top (mm)"
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 64)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(157, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Vertical Bar - Bottom (Min.) (mm)"
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 109)
        Me.Label7.Margin = New System.Windows.Forms.Padding(3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Transverse Bar (mm)"
        'btn_Close
        Me.btn_Close.Location = New System.Drawing.Point(67, 218)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(75, 23)
        Me.btn_Close.TabIndex = 3
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.ntxt_EgdeCLBottFloor)
        Me.GroupBox1.Controls.Add(Me.ntxt_EdgeCLTopFloor)
        Me.GroupBox1.Controls.Add(Me.ntxt_EdgeCLTopSlab)
        Me.GroupBox1.Controls.Add(Me.ntxt_EdgeCLTyp)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(122, 204)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Edge Clearance"
        'ntxt_EgdeCLBottFloor
        Me.ntxt_EgdeCLBottFloor.CheckRange = True
        Me.ntxt_EgdeCLBottFloor.DataErrExists = False
        Me.ntxt_EgdeCLBottFloor.Location = New System.Drawing.Point(9, 173)
        Me.ntxt_EgdeCLBottFloor.MaxValue = 100.0!
        Me.ntxt_EgdeCLBottFloor.MinValue = 25.0!
        Me.ntxt_EgdeCLBottFloor.Name = "ntxt_EgdeCLBottFloor"
        Me.ntxt_EgdeCLBottFloor.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_EgdeCLBottFloor.Size = New System.Drawing.Size(69, 20)
        Me.ntxt_EgdeCLBottFloor.TabIndex = 4
        Me.ntxt_EgdeCLBottFloor.Text = "90"
        Me.ntxt_EgdeCLBottFloor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_EgdeCLBottFloor, "25 (Min.) / 100 (Max.)")
        Me.ntxt_EgdeCLBottFloor.VarName = "Bottom of Floor Edge Clearance"
        'ntxt_EdgeCLTopFloor
        Me.ntxt_EdgeCLTopFloor.CheckRange = True
        Me.ntxt_EdgeCLTopFloor.DataErrExists = False
        Me.ntxt_EdgeCLTopFloor.Location = New System.Drawing.Point(9, 128)
        Me.ntxt_EdgeCLTopFloor.MaxValue = 100.0!
        Me.ntxt_EdgeCLTopFloor.MinValue = 25.0!
        Me.ntxt_EdgeCLTopFloor.Name = "ntxt_EdgeCLTopFloor"
        Me.ntxt_EdgeCLTopFloor.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_EdgeCLTopFloor.Size = New System.Drawing.Size(69, 20)
        Me.ntxt_EdgeCLTopFloor.TabIndex = 3
        Me.ntxt_EdgeCLTopFloor.Text = "60"
        Me.ntxt_EdgeCLTopFloor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_EdgeCLTopFloor, "25 (Min.) / 100 (Max.)")
        Me.ntxt_EdgeCLTopFloor.VarName = "Top of Floor Edge Clearance"
        'ntxt_EdgeCLTopSlab
        Me.ntxt_EdgeCLTopSlab.CheckRange = True
        Me.ntxt_EdgeCLTopSlab.DataErrExists = False
        Me.ntxt_EdgeCLTopSlab.Location = New System.Drawing.Point(9, 83)
        Me.ntxt_EdgeCLTopSlab.MaxValue = 100.0!
        Me.ntxt_EdgeCLTopSlab.MinValue = 25.0!
        Me.ntxt_EdgeCLTopSlab.Name = "ntxt_EdgeCLTopSlab"
        Me.ntxt_EdgeCLTopSlab.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_EdgeCLTopSlab.Size = New System.Drawing.Size(69, 20)
        Me.ntxt_EdgeCLTopSlab.TabIndex = 2
        Me.ntxt_EdgeCLTopSlab.Text = "50"
        Me.ntxt_EdgeCLTopSlab.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_EdgeCLTopSlab, "25 (Min.) / 100 (Max.)")
        Me.ntxt_EdgeCLTopSlab.VarName = "Top of Slab Edge Clearance"
        'ntxt_EdgeCLTyp
        Me.ntxt_EdgeCLTyp.CheckRange = True
        Me.ntxt_EdgeCLTyp.DataErrExists = False
        Me.ntxt_EdgeCLTyp.Location = New System.Drawing.Point(9, 38)
        Me.ntxt_EdgeCLTyp.MaxValue = 100.0!
        Me.ntxt_EdgeCLTyp.MinValue = 25.0!
        Me.ntxt_EdgeCLTyp.Name = "ntxt_EdgeCLTyp"
        Me.ntxt_EdgeCLTyp.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_EdgeCLTyp.Size = New System.Drawing.Size(69, 20)
        Me.ntxt_EdgeCLTyp.TabIndex = 1
        Me.ntxt_EdgeCLTyp.Text = "50"
        Me.ntxt_EdgeCLTyp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_EdgeCLTyp, "25 (Min.) / 100 (Max.)")
        Me.ntxt_EdgeCLTyp.VarName = "Typical Edge Clearance"
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.ntxt_EndCLTransv)
        Me.GroupBox2.Controls.Add(Me.ntxt_EndCLVertBott)
        Me.GroupBox2.Controls.Add(Me.ntxt_EndCLVertTop)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Location = New System.Drawing.Point(136, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(179, 204)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "End Clearance"
        'ntxt_EndCLTransv
        Me.ntxt_EndCLTransv.CheckRange = True
        Me.ntxt_EndCLTransv.DataErrExists = False
        Me.ntxt_EndCLTransv.Location = New System.Drawing.Point(9, 128)
        Me.ntxt_EndCLTransv.MaxValue = 100.0!
        Me.ntxt_EndCLTransv.MinValue = 25.0!
        Me.ntxt_EndCLTransv.Name = "ntxt_EndCLTransv"
        Me.ntxt_EndCLTransv.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_EndCLTransv.Size = New System.Drawing.Size(69, 20)
        Me.ntxt_EndCLTransv.TabIndex = 3
        Me.ntxt_EndCLTransv.Text = "50"
        Me.ntxt_EndCLTransv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_EndCLTransv, "25 (Min.) / 100 (Max.)")
        Me.ntxt_EndCLTransv.VarName = "Transverse Bar End Clearance"
        'ntxt_EndCLVertBott
        Me.ntxt_EndCLVertBott.CheckRange = True
        Me.ntxt_EndCLVertBott.DataErrExists = False
        Me.ntxt_EndCLVertBott.Location = New System.Drawing.Point(9, 83)
        Me.ntxt_EndCLVertBott.MaxValue = 100.0!
        Me.ntxt_EndCLVertBott.MinValue = 25.0!
        Me.ntxt_EndCLVertBott.Name = "ntxt_EndCLVertBott"
        Me.ntxt_EndCLVertBott.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_EndCLVertBott.Size = New System.Drawing.Size(69, 20)
        Me.ntxt_EndCLVertBott.TabIndex = 2
        Me.ntxt_EndCLVertBott.Text = "90"
        Me.ntxt_EndCLVertBott.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_EndCLVertBott, "25 (Min.) / 100 (Max.)")
        Me.ntxt_EndCLVertBott.VarName = "Vertical Bar - Bottom End Clearance"
        'ntxt_EndCLVertTop
        Me.ntxt_EndCLVertTop.CheckRange = True
        Me.ntxt_EndCLVertTop.DataErrExists = False
        Me.ntxt_EndCLVertTop.Location = New System.Drawing.Point(9, 38)
        Me.ntxt_EndCLVertTop.MaxValue = 100.0!
        Me.ntxt_EndCLVertTop.MinValue = 25.0!
        Me.ntxt_EndCLVertTop.Name = "ntxt_EndCLVertTop"
        Me.ntxt_EndCLVertTop.OriginalBackColor = System.Drawing.Color.Empty
        Me.ntxt_EndCLVertTop.Size = New System.Drawing.Size(69, 20)
        Me.ntxt_EndCLVertTop.TabIndex = 1
        Me.ntxt_EndCLVertTop.Text = "50"
        Me.ntxt_EndCLVertTop.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ntxt_EndCLVertTop, "25 (Min.) / 100 (Max.)")
        Me.ntxt_EndCLVertTop.VarName = "Vertical Bar - Top End Clearance"
        'btn_RestoreDefaults
        Me.btn_RestoreDefaults.Location = New System.Drawing.Point(148, 218)
        Me.btn_RestoreDefaults.Name = "btn_RestoreDefaults"
        Me.btn_RestoreDefaults.Size = New System.Drawing.Size(99, 23)
        Me.btn_RestoreDefaults.TabIndex = 4
        Me.btn_RestoreDefaults.Text = "Restore Defaults"
        Me.btn_RestoreDefaults.UseVisualStyleBackColor = True
        'frm_17_MetricConcreteCoverDimensions
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(323, 248)
        Me.Controls.Add(Me.btn_RestoreDefaults)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_17_MetricConcreteCoverDimensions"
        Me.Text = "Concrete Cover Dimensions"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_RestoreDefaults As System.Windows.Forms.Button
    Friend WithEvents ntxt_EgdeCLBottFloor As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_EdgeCLTopFloor As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_EdgeCLTopSlab As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_EdgeCLTyp As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_EndCLTransv As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_EndCLVertBott As IxtaVan.NumericTextBox
    Friend WithEvents ntxt_EndCLVertTop As IxtaVan.NumericTextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
