''' <summary>
''' The results window of rating mode. The rating engine writes txt_RatingSummary (also while the
''' form is hidden or not yet shown), and the two report buttons open the reports of the last
''' rating through frm_21_Results.OpenReport.
''' </summary>
Public Class frm_22_RatingResults

    ''' <summary>
    ''' The clicked button is the active control of this MDI child, which RunLoadRating reads.
    ''' </summary>
    Private Sub btn_RunLoadRating_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_RunLoadRating.Click

        frm_01_MainAppForm.RunLoadRating()

    End Sub

    ''' <summary>
    ''' An empty report name means no rating has been run yet, so the user is prompted instead of
    ''' opening a report.
    ''' </summary>
    Private Sub btn_ShortRatingReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ShortRatingReport.Click

        Dim truTemp As cls_Report

        truTemp = frm_01_MainAppForm.TheCulvert.ShortRatingReport
        If truTemp.strReportName = "" Then
            MsgBox("Press Run Load Rating button first.", MsgBoxStyle.OkOnly, "Load Rating Report")
        Else
            frm_21_Results.OpenReport(truTemp)
        End If

    End Sub

    Private Sub btn_LongRatingReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_LongRatingReport.Click

        Dim truTemp As cls_Report

        truTemp = frm_01_MainAppForm.TheCulvert.LongRatingReport
        If truTemp.strReportName = "" Then
            MsgBox("Press Run Load Rating button first.", MsgBoxStyle.OkOnly, "Load Rating Report")
        Else
            frm_21_Results.OpenReport(truTemp)
        End If

    End Sub

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

End Class
