<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_10_VehicleEditor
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
        Me.lbl_VehicleName = New System.Windows.Forms.Label()
        Me.txt_VehicleName = New System.Windows.Forms.TextBox()
        Me.lbl_VehicleType = New System.Windows.Forms.Label()
        Me.cbo_VehicleType = New System.Windows.Forms.ComboBox()
        Me.lbl_NoOfAxles = New System.Windows.Forms.Label()
        Me.nud_NoOfAxles = New System.Windows.Forms.NumericUpDown()
        Me.dgv_Axles = New System.Windows.Forms.DataGridView()
        Me.col_Axle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Weight = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Spacing = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        CType(Me.nud_NoOfAxles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_Axles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_VehicleName
        '
        Me.lbl_VehicleName.AutoSize = True
        Me.lbl_VehicleName.Location = New System.Drawing.Point(12, 15)
        Me.lbl_VehicleName.Name = "lbl_VehicleName"
        Me.lbl_VehicleName.Size = New System.Drawing.Size(66, 13)
        Me.lbl_VehicleName.TabIndex = 6
        Me.lbl_VehicleName.Text = "Truck Name"
        '
        'txt_VehicleName
        '
        Me.txt_VehicleName.Location = New System.Drawing.Point(110, 12)
        Me.txt_VehicleName.Name = "txt_VehicleName"
        Me.txt_VehicleName.Size = New System.Drawing.Size(200, 20)
        Me.txt_VehicleName.TabIndex = 0
        '
        'lbl_VehicleType
        '
        Me.lbl_VehicleType.AutoSize = True
        Me.lbl_VehicleType.Location = New System.Drawing.Point(12, 42)
        Me.lbl_VehicleType.Name = "lbl_VehicleType"
        Me.lbl_VehicleType.Size = New System.Drawing.Size(61, 13)
        Me.lbl_VehicleType.TabIndex = 7
        Me.lbl_VehicleType.Text = "Truck Type"
        '
        'cbo_VehicleType
        '
        Me.cbo_VehicleType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_VehicleType.Items.AddRange(New Object() {"Design", "Legal", "Permit"})
        Me.cbo_VehicleType.Location = New System.Drawing.Point(110, 39)
        Me.cbo_VehicleType.Name = "cbo_VehicleType"
        Me.cbo_VehicleType.Size = New System.Drawing.Size(100, 21)
        Me.cbo_VehicleType.TabIndex = 1
        '
        'lbl_NoOfAxles
        '
        Me.lbl_NoOfAxles.AutoSize = True
        Me.lbl_NoOfAxles.Location = New System.Drawing.Point(12, 69)
        Me.lbl_NoOfAxles.Name = "lbl_NoOfAxles"
        Me.lbl_NoOfAxles.Size = New System.Drawing.Size(85, 13)
        Me.lbl_NoOfAxles.TabIndex = 8
        Me.lbl_NoOfAxles.Text = "Number of Axles"
        '
        'dgv_Axles
        '
        Me.dgv_Axles.AllowUserToAddRows = False
        Me.dgv_Axles.AllowUserToDeleteRows = False
        Me.dgv_Axles.AllowUserToResizeRows = False
        Me.dgv_Axles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Axles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_Axle, Me.col_Weight, Me.col_Spacing})
        Me.dgv_Axles.Location = New System.Drawing.Point(12, 96)
        Me.dgv_Axles.Name = "dgv_Axles"
        Me.dgv_Axles.RowHeadersVisible = False
        Me.dgv_Axles.Size = New System.Drawing.Size(298, 250)
        Me.dgv_Axles.TabIndex = 3
        '
        'col_Axle
        '
        Me.col_Axle.HeaderText = "Axle"
        Me.col_Axle.Name = "col_Axle"
        Me.col_Axle.ReadOnly = True
        Me.col_Axle.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.col_Axle.Width = 40
        '
        'col_Weight
        '
        Me.col_Weight.HeaderText = "Weight (kip)"
        Me.col_Weight.Name = "col_Weight"
        Me.col_Weight.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.col_Weight.Width = 100
        '
        'col_Spacing
        '
        Me.col_Spacing.HeaderText = "Spacing to Next Axle (ft)"
        Me.col_Spacing.Name = "col_Spacing"
        Me.col_Spacing.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.col_Spacing.Width = 140
        '
        'nud_NoOfAxles
        '
        Me.nud_NoOfAxles.Location = New System.Drawing.Point(110, 67)
        Me.nud_NoOfAxles.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_NoOfAxles.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_NoOfAxles.Name = "nud_NoOfAxles"
        Me.nud_NoOfAxles.Size = New System.Drawing.Size(50, 20)
        Me.nud_NoOfAxles.TabIndex = 2
        Me.nud_NoOfAxles.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btn_Save
        '
        Me.btn_Save.Location = New System.Drawing.Point(154, 356)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(75, 23)
        Me.btn_Save.TabIndex = 4
        Me.btn_Save.Text = "Save"
        Me.btn_Save.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Location = New System.Drawing.Point(235, 356)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(75, 23)
        Me.btn_Cancel.TabIndex = 5
        Me.btn_Cancel.Text = "Cancel"
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'frm_10_VehicleEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(322, 391)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Save)
        Me.Controls.Add(Me.dgv_Axles)
        Me.Controls.Add(Me.nud_NoOfAxles)
        Me.Controls.Add(Me.lbl_NoOfAxles)
        Me.Controls.Add(Me.cbo_VehicleType)
        Me.Controls.Add(Me.lbl_VehicleType)
        Me.Controls.Add(Me.txt_VehicleName)
        Me.Controls.Add(Me.lbl_VehicleName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_10_VehicleEditor"
        Me.Text = "Truck Editor"
        CType(Me.nud_NoOfAxles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_Axles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_VehicleName As System.Windows.Forms.Label
    Friend WithEvents txt_VehicleName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_VehicleType As System.Windows.Forms.Label
    Friend WithEvents cbo_VehicleType As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_NoOfAxles As System.Windows.Forms.Label
    Friend WithEvents nud_NoOfAxles As System.Windows.Forms.NumericUpDown
    Friend WithEvents dgv_Axles As System.Windows.Forms.DataGridView
    Friend WithEvents col_Axle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Weight As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Spacing As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button

End Class
