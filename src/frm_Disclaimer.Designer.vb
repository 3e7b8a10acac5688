<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Disclaimer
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
        Me.txt_Disclaimer = New System.Windows.Forms.TextBox()
        Me.btn_Accept = New System.Windows.Forms.Button()
        Me.btn_AcceptOnce = New System.Windows.Forms.Button()
        Me.btn_Decline = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txt_Disclaimer
        '
        Me.txt_Disclaimer.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Disclaimer.Location = New System.Drawing.Point(12, 12)
        Me.txt_Disclaimer.Multiline = True
        Me.txt_Disclaimer.Name = "txt_Disclaimer"
        Me.txt_Disclaimer.ReadOnly = True
        Me.txt_Disclaimer.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Disclaimer.Size = New System.Drawing.Size(460, 200)
        Me.txt_Disclaimer.TabIndex = 3
        Me.txt_Disclaimer.TabStop = False
        Me.txt_Disclaimer.Text = "This program is a tool to assist a qualified engineer in the analysis, design and " & _
            "load rating of reinforced concrete box culverts. It is provided ""as is"", without " & _
            "warranty of any kind, express or implied." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "The results depend on the input and on the assumptions of the analysis model. The " & _
            "user is responsible for checking the input, for verifying the results independently " & _
            "and for all decisions based on them. The authors accept no liability for any loss " & _
            "or damage arising from the use of this program." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Accept to use the program and not be asked again, Accept This Time to be asked " & _
            "again at the next start, or Decline to close the program."
        '
        'btn_Accept
        '
        Me.btn_Accept.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.btn_Accept.Location = New System.Drawing.Point(142, 224)
        Me.btn_Accept.Name = "btn_Accept"
        Me.btn_Accept.Size = New System.Drawing.Size(100, 23)
        Me.btn_Accept.TabIndex = 0
        Me.btn_Accept.Text = "Accept"
        Me.btn_Accept.UseVisualStyleBackColor = True
        '
        'btn_AcceptOnce
        '
        Me.btn_AcceptOnce.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.btn_AcceptOnce.Location = New System.Drawing.Point(252, 224)
        Me.btn_AcceptOnce.Name = "btn_AcceptOnce"
        Me.btn_AcceptOnce.Size = New System.Drawing.Size(110, 23)
        Me.btn_AcceptOnce.TabIndex = 1
        Me.btn_AcceptOnce.Text = "Accept This Time"
        Me.btn_AcceptOnce.UseVisualStyleBackColor = True
        '
        'btn_Decline
        '
        Me.btn_Decline.DialogResult = System.Windows.Forms.DialogResult.No
        Me.btn_Decline.Location = New System.Drawing.Point(372, 224)
        Me.btn_Decline.Name = "btn_Decline"
        Me.btn_Decline.Size = New System.Drawing.Size(100, 23)
        Me.btn_Decline.TabIndex = 2
        Me.btn_Decline.Text = "Decline"
        Me.btn_Decline.UseVisualStyleBackColor = True
        '
        'frm_Disclaimer
        '
        Me.AcceptButton = Me.btn_Accept
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 259)
        Me.Controls.Add(Me.btn_Decline)
        Me.Controls.Add(Me.btn_AcceptOnce)
        Me.Controls.Add(Me.btn_Accept)
        Me.Controls.Add(Me.txt_Disclaimer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Disclaimer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Disclaimer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_Disclaimer As System.Windows.Forms.TextBox
    Friend WithEvents btn_Accept As System.Windows.Forms.Button
    Friend WithEvents btn_AcceptOnce As System.Windows.Forms.Button
    Friend WithEvents btn_Decline As System.Windows.Forms.Button

End Class
