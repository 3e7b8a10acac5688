''' <summary>
''' Edits the shared report path preference by loading it into the text box, writing it back only on
''' OK, and saving the preferences on every close.
''' </summary>
Public Class frm_24_Preferences

    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        DialogResult = Windows.Forms.DialogResult.OK
        ' This is the only place ReportPath is assigned, so Cancel or the window's close button
        ' keeps the stored path, which FormClosing then saves unchanged.
        frm_01_MainAppForm.ProgPrefs.ReportPath = txt_ReportPath.Text
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frm_24_Preferences_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, after OK_Button_Click has stored the new path.
        frm_01_MainAppForm.ProgPrefs.Save_Preferences("CulvertCalc")
    End Sub

    Private Sub frm_24_Preferences_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        txt_ReportPath.Text = frm_01_MainAppForm.ProgPrefs.ReportPath
    End Sub

    Private Sub btn_BrowseReportPath_Click(sender As System.Object, e As System.EventArgs) Handles btn_BrowseReportPath.Click

        ' A cancelled folder dialog leaves the typed path untouched.
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            txt_ReportPath.Text = FolderBrowserDialog1.SelectedPath
        End If

    End Sub
End Class
