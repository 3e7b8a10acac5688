<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_02_ProjInfo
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_02_ProjInfo))
        Me.lbl_Comments = New System.Windows.Forms.Label()
        Me.txt_Comments = New System.Windows.Forms.TextBox()
        Me.lbl_Designed_By = New System.Windows.Forms.Label()
        Me.txt_DesignBy = New System.Windows.Forms.TextBox()
        Me.lbl_Feature_Crossed = New System.Windows.Forms.Label()
        Me.txt_FeatureCrossed = New System.Windows.Forms.TextBox()
        Me.lbl_Route_Num = New System.Windows.Forms.Label()
        Me.txt_RouteNum = New System.Windows.Forms.TextBox()
        Me.lbl_Design_Num = New System.Windows.Forms.Label()
        Me.txt_DesignNum = New System.Windows.Forms.TextBox()
        Me.lbl_County_Name = New System.Windows.Forms.Label()
        Me.txt_CountyName = New System.Windows.Forms.TextBox()
        Me.lbl_ProjName = New System.Windows.Forms.Label()
        Me.txt_ProjNum = New System.Windows.Forms.TextBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_Comments
        '
        Me.lbl_Comments.AutoSize = True
        Me.lbl_Comments.Location = New System.Drawing.Point(5, 279)
        Me.lbl_Comments.Name = "lbl_Comments"
        Me.lbl_Comments.Size = New System.Drawing.Size(56, 13)
        Me.lbl_Comments.TabIndex = 27
        Me.lbl_Comments.Text = "Comments"
        '
        'txt_Comments
        '
        Me.txt_Comments.Location = New System.Drawing.Point(8, 297)
        Me.txt_Comments.Multiline = True
        Me.txt_Comments.Name = "txt_Comments"
        Me.txt_Comments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Comments.Size = New System.Drawing.Size(320, 95)
        Me.txt_Comments.TabIndex = 6
        Me.ToolTip.SetToolTip(Me.txt_Comments, "Comments")
        '
        'lbl_Designed_By
        '
        Me.lbl_Designed_By.AutoSize = True
        Me.lbl_Designed_By.Location = New System.Drawing.Point(5, 234)
        Me.lbl_Designed_By.Name = "lbl_Designed_By"
        Me.lbl_Designed_By.Size = New System.Drawing.Size(67, 13)
        Me.lbl_Designed_By.TabIndex = 25
        Me.lbl_Designed_By.Text = "Designed By"
        '
        'txt_DesignBy
        '
        Me.txt_DesignBy.Location = New System.Drawing.Point(8, 252)
        Me.txt_DesignBy.Name = "txt_DesignBy"
        Me.txt_DesignBy.Size = New System.Drawing.Size(320, 20)
        Me.txt_DesignBy.TabIndex = 5
        Me.ToolTip.SetToolTip(Me.txt_DesignBy, "Designed By")
        '
        'lbl_Feature_Crossed
        '
        Me.lbl_Feature_Crossed.AutoSize = True
        Me.lbl_Feature_Crossed.Location = New System.Drawing.Point(5, 189)
        Me.lbl_Feature_Crossed.Name = "lbl_Feature_Crossed"
        Me.lbl_Feature_Crossed.Size = New System.Drawing.Size(84, 13)
        Me.lbl_Feature_Crossed.TabIndex = 23
        Me.lbl_Feature_Crossed.Text = "Feature Crossed"
        '
        'txt_FeatureCrossed
        '
        Me.txt_FeatureCrossed.Location = New System.Drawing.Point(8, 207)
        Me.txt_FeatureCrossed.Name = "txt_FeatureCrossed"
        Me.txt_FeatureCrossed.Size = New System.Drawing.Size(320, 20)
        Me.txt_FeatureCrossed.TabIndex = 4
        Me.ToolTip.SetToolTip(Me.txt_FeatureCrossed, "Feature Crossed")
        '
        'lbl_Route_Num
        '
        Me.lbl_Route_Num.AutoSize = True
        Me.lbl_Route_Num.Location = New System.Drawing.Point(5, 144)
        Me.lbl_Route_Num.Name = "lbl_Route_Num"
        Me.lbl_Route_Num.Size = New System.Drawing.Size(76, 13)
        Me.lbl_Route_Num.TabIndex = 21
        Me.lbl_Route_Num.Text = "Route Number"
        '
        'txt_RouteNum
        '
        Me.txt_RouteNum.Location = New System.Drawing.Point(8, 162)
        Me.txt_RouteNum.Name = "txt_RouteNum"
        Me.txt_RouteNum.Size = New System.Drawing.Size(320, 20)
        Me.txt_RouteNum.TabIndex = 3
        Me.ToolTip.SetToolTip(Me.txt_RouteNum, "Route Number")
        '
        'lbl_Design_Num
        '
        Me.lbl_Design_Num.AutoSize = True
        Me.lbl_Design_Num.Location = New System.Drawing.Point(5, 99)
        Me.lbl_Design_Num.Name = "lbl_Design_Num"
        Me.lbl_Design_Num.Size = New System.Drawing.Size(80, 13)
        Me.lbl_Design_Num.TabIndex = 19
        Me.lbl_Design_Num.Text = "Design Number"
        '
        'txt_DesignNum
        '
        Me.txt_DesignNum.Location = New System.Drawing.Point(8, 117)
        Me.txt_DesignNum.Name = "txt_DesignNum"
        Me.txt_DesignNum.Size = New System.Drawing.Size(320, 20)
        Me.txt_DesignNum.TabIndex = 2
        Me.ToolTip.SetToolTip(Me.txt_DesignNum, "Design Number")
        '
        'lbl_County_Name
        '
        Me.lbl_County_Name.AutoSize = True
        Me.lbl_County_Name.Location = New System.Drawing.Point(5, 54)
        Me.lbl_County_Name.Name = "lbl_County_Name"
        Me.lbl_County_Name.Size = New System.Drawing.Size(71, 13)
        Me.lbl_County_Name.TabIndex = 17
        Me.lbl_County_Name.Text = "County Name"
        '
        'txt_CountyName
        '
        Me.txt_CountyName.Location = New System.Drawing.Point(8, 72)
        Me.txt_CountyName.Name = "txt_CountyName"
        Me.txt_CountyName.Size = New System.Drawing.Size(320, 20)
        Me.txt_CountyName.TabIndex = 1
        Me.ToolTip.SetToolTip(Me.txt_CountyName, "County Name")
        '
        'lbl_ProjName
        '
        Me.lbl_ProjName.AutoSize = True
        Me.lbl_ProjName.Location = New System.Drawing.Point(5, 9)
        Me.lbl_ProjName.Name = "lbl_ProjName"
        Me.lbl_ProjName.Size = New System.Drawing.Size(80, 13)
        Me.lbl_ProjName.TabIndex = 15
        Me.lbl_ProjName.Text = "Project Number"
        '
        'txt_ProjNum
        '
        Me.txt_ProjNum.Location = New System.Drawing.Point(8, 27)
        Me.txt_ProjNum.Name = "txt_ProjNum"
        Me.txt_ProjNum.Size = New System.Drawing.Size(320, 20)
        Me.txt_ProjNum.TabIndex = 0
        Me.ToolTip.SetToolTip(Me.txt_ProjNum, "Project Name")
        '
        'btn_Close
        '
        Me.btn_Close.Location = New System.Drawing.Point(131, 398)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(75, 23)
        Me.btn_Close.TabIndex = 31
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'frm_01_ProjInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(336, 428)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.lbl_Comments)
        Me.Controls.Add(Me.txt_Comments)
        Me.Controls.Add(Me.lbl_Designed_By)
        Me.Controls.Add(Me.txt_DesignBy)
        Me.Controls.Add(Me.lbl_Feature_Crossed)
        Me.Controls.Add(Me.txt_FeatureCrossed)
        Me.Controls.Add(Me.lbl_Route_Num)
        Me.Controls.Add(Me.txt_RouteNum)
        Me.Controls.Add(Me.lbl_Design_Num)
        Me.Controls.Add(Me.txt_DesignNum)
        Me.Controls.Add(Me.lbl_County_Name)
        Me.Controls.Add(Me.txt_CountyName)
        Me.Controls.Add(Me.lbl_ProjName)
        Me.Controls.Add(Me.txt_ProjNum)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_01_ProjInfo"
        Me.Text = "Project Information"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_Comments As System.Windows.Forms.Label
    Friend WithEvents txt_Comments As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Designed_By As System.Windows.Forms.Label
    Friend WithEvents txt_DesignBy As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Feature_Crossed As System.Windows.Forms.Label
    Friend WithEvents txt_FeatureCrossed As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Route_Num As System.Windows.Forms.Label
    Friend WithEvents txt_RouteNum As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Design_Num As System.Windows.Forms.Label
    Friend WithEvents txt_DesignNum As System.Windows.Forms.TextBox
    Friend WithEvents lbl_County_Name As System.Windows.Forms.Label
    Friend WithEvents txt_CountyName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ProjName As System.Windows.Forms.Label
    Friend WithEvents txt_ProjNum As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents btn_Close As System.Windows.Forms.Button
End Class
