Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.IxtaVan.frm_01_MainAppForm
        End Sub
    End Class
End Namespace
