' Shows the main form culvert's load factors, and both opening the form and restoring defaults
' fill its controls through frm_16_LoadFactor_LoadValues.
Partial Public Class frm_16_LoadFactor
    Inherits System.Windows.Forms.Form

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click

        Me.Close()

    End Sub

    Private Sub frm_16_LoadFactor_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub frm_16_LoadFactor_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call frm_16_LoadFactor_LoadValues()

    End Sub

    ''' <summary>
    ''' Puts a new cls_LoadFactors object on the culvert rather than resetting each field, then
    ''' reloads the controls so they show it.
    ''' </summary>
    Private Sub btn_RestoreDefaults_Click(sender As Object, e As EventArgs) Handles btn_RestoreDefaults.Click

        ' Set values to default
        My.Forms.frm_01_MainAppForm.TheCulvert.LoadFactors = New cls_LoadFactors()

        ' Show the values in the screen
        Call frm_16_LoadFactor_LoadValues()

    End Sub

End Class
