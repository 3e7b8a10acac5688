''' <summary>
''' The About window, shown by Help > About as a modeless MDI child. It shows the title and version
''' from the assembly attributes (My.Application.Info).
''' </summary>
Public Class frm_23_About

    Private Sub frm_23_About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbl_Title.Text = My.Application.Info.Title & "  Version " & My.Application.Info.Version.ToString
    End Sub

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

End Class
