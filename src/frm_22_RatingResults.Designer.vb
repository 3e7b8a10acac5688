<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_22_RatingResults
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
        Me.gbox_RatingResults = New System.Windows.Forms.GroupBox()
        Me.txt_RatingSummary = New System.Windows.Forms.TextBox()
        Me.btn_RunLoadRating = New System.Windows.Forms.Button()
        Me.btn_ShortRatingReport = New System.Windows.Forms.Button()
        Me.btn_LongRatingReport = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.gbox_RatingResults.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbox_RatingResults
        '
        Me.gbox_RatingResults.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbox_RatingResults.Controls.Add(Me.txt_RatingSummary)
        Me.gbox_RatingResults.Location = New System.Drawing.Point(12, 12)
        Me.gbox_RatingResults.Name = "gbox_RatingResults"
        Me.gbox_RatingResults.Size = New System.Drawing.Size(600, 300)
        Me.gbox_RatingResults.TabIndex = 4
        Me.gbox_RatingResults.TabStop = False
        Me.gbox_RatingResults.Text = "Load Rating Results"
        '
        'txt_RatingSummary
        '
        Me.txt_RatingSummary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_RatingSummary.BackColor = System.Drawing.SystemColors.Window
        Me.txt_RatingSummary.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.txt_RatingSummary.Location = New System.Drawing.Point(6, 19)
        Me.txt_RatingSummary.Multiline = True
        Me.txt_RatingSummary.Name = "txt_RatingSummary"
        Me.txt_RatingSummary.ReadOnly = True
        Me.txt_RatingSummary.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_RatingSummary.Size = New System.Drawing.Size(588, 275)
        Me.txt_RatingSummary.TabIndex = 0
        Me.txt_RatingSummary.TabStop = False
        '
        'btn_RunLoadRating
        '
        Me.btn_RunLoadRating.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_RunLoadRating.Location = New System.Drawing.Point(12, 322)
        Me.btn_RunLoadRating.Name = "btn_RunLoadRating"
        Me.btn_RunLoadRating.Size = New System.Drawing.Size(150, 23)
        Me.btn_RunLoadRating.TabIndex = 0
        Me.btn_RunLoadRating.Text = "Run Load Rating"
        Me.btn_RunLoadRating.UseVisualStyleBackColor = True
        '
        'btn_ShortRatingReport
        '
        Me.btn_ShortRatingReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_ShortRatingReport.Location = New System.Drawing.Point(168, 322)
        Me.btn_ShortRatingReport.Name = "btn_ShortRatingReport"
        Me.btn_ShortRatingReport.Size = New System.Drawing.Size(150, 23)
        Me.btn_ShortRatingReport.TabIndex = 1
        Me.btn_ShortRatingReport.Text = "Short Load Rating Report"
        Me.btn_ShortRatingReport.UseVisualStyleBackColor = True
        '
        'btn_LongRatingReport
        '
        Me.btn_LongRatingReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_LongRatingReport.Location = New System.Drawing.Point(324, 322)
        Me.btn_LongRatingReport.Name = "btn_LongRatingReport"
        Me.btn_LongRatingReport.Size = New System.Drawing.Size(150, 23)
        Me.btn_LongRatingReport.TabIndex = 2
        Me.btn_LongRatingReport.Text = "Long Load Rating Report"
        Me.btn_LongRatingReport.UseVisualStyleBackColor = True
        '
        'btn_Close
        '
        Me.btn_Close.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Close.Location = New System.Drawing.Point(537, 322)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(75, 23)
        Me.btn_Close.TabIndex = 3
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'frm_22_RatingResults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 357)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.btn_LongRatingReport)
        Me.Controls.Add(Me.btn_ShortRatingReport)
        Me.Controls.Add(Me.btn_RunLoadRating)
        Me.Controls.Add(Me.gbox_RatingResults)
        Me.Name = "frm_22_RatingResults"
        Me.Text = "Load Rating Results"
        Me.gbox_RatingResults.ResumeLayout(False)
        Me.gbox_RatingResults.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbox_RatingResults As System.Windows.Forms.GroupBox
    Friend WithEvents txt_RatingSummary As System.Windows.Forms.TextBox
    Friend WithEvents btn_RunLoadRating As System.Windows.Forms.Button
    Friend WithEvents btn_ShortRatingReport As System.Windows.Forms.Button
    Friend WithEvents btn_LongRatingReport As System.Windows.Forms.Button
    Friend WithEvents btn_Close As System.Windows.Forms.Button

End Class
