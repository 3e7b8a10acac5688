''' <summary>
''' Displays and edits seven text fields of the project information held in
''' frm_01_MainAppForm.TheCulvert.ProjectInfo. On load, frm_02_ProjInfo_LoadValues copies each field
''' into its text box. Each text box writes its text back to its matching field when it loses focus,
''' so the shared object is updated one field at a time rather than on close. The close button only
''' closes the form, and the closing handler does nothing, so a change is stored only once its box
''' has lost focus.
''' </summary>
Public Class frm_02_ProjInfo

    Private Sub btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

    Private Sub frm_02_ProjInfo_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub frm_02_ProjInfo_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Call frm_02_ProjInfo_LoadValues()
    End Sub

    ''' <summary>
    ''' Being Public, this can also be called from outside the form to reread the shared object into
    ''' the boxes; doing so overwrites any edits not yet written back.
    ''' </summary>
    Public Sub frm_02_ProjInfo_LoadValues()

        Dim thePrjInfo As cls_ProjectInfo = frm_01_MainAppForm.TheCulvert.ProjectInfo

        txt_ProjNum.Text = thePrjInfo.strProjectNum
        txt_CountyName.Text = thePrjInfo.strCounty
        txt_DesignNum.Text = thePrjInfo.strDesignNum
        txt_RouteNum.Text = thePrjInfo.strRouteNum
        txt_FeatureCrossed.Text = thePrjInfo.strFeatureCrossed
        txt_DesignBy.Text = thePrjInfo.strDesignedBy
        txt_Comments.Text = thePrjInfo.strComments

        ' Only this local variable is cleared; the ProjectInfo object stays attached to
        ' TheCulvert.
        thePrjInfo = Nothing

    End Sub

    ''' <summary>
    ''' Each handler looks up ProjectInfo through TheCulvert at the moment of writing, so the text
    ''' goes to whatever object TheCulvert holds then.
    ''' </summary>
    Private Sub txt_ProjNum_LostFocus(sender As Object, e As System.EventArgs) Handles txt_ProjNum.LostFocus
        frm_01_MainAppForm.TheCulvert.ProjectInfo.strProjectNum = txt_ProjNum.Text
    End Sub

    Private Sub txt_CountyName_LostFocus(sender As Object, e As System.EventArgs) Handles txt_CountyName.LostFocus
        frm_01_MainAppForm.TheCulvert.ProjectInfo.strCounty = txt_CountyName.Text
    End Sub

    Private Sub txt_DesignNum_LostFocus(sender As Object, e As System.EventArgs) Handles txt_DesignNum.LostFocus
        frm_01_MainAppForm.TheCulvert.ProjectInfo.strDesignNum = txt_DesignNum.Text
    End Sub

    Private Sub txt_RouteNum_LostFocus(sender As Object, e As System.EventArgs) Handles txt_RouteNum.LostFocus
        frm_01_MainAppForm.TheCulvert.ProjectInfo.strRouteNum = txt_RouteNum.Text
    End Sub

    Private Sub txt_FeatureCrossed_LostFocus(sender As Object, e As System.EventArgs) Handles txt_FeatureCrossed.LostFocus
        frm_01_MainAppForm.TheCulvert.ProjectInfo.strFeatureCrossed = txt_FeatureCrossed.Text
    End Sub

    Private Sub txt_DesignBy_LostFocus(sender As Object, e As System.EventArgs) Handles txt_DesignBy.LostFocus
        frm_01_MainAppForm.TheCulvert.ProjectInfo.strDesignedBy = txt_DesignBy.Text
    End Sub

    Private Sub txt_Comments_LostFocus(sender As Object, e As System.EventArgs) Handles txt_Comments.LostFocus
        frm_01_MainAppForm.TheCulvert.ProjectInfo.strComments = txt_Comments.Text
    End Sub
End Class
