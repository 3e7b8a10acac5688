''' <summary>
''' Lets the user view and edit seven concrete cover values held on the culvert model reached
''' through frm_01_MainAppForm.TheCulvert.ConcreteCover. On load, and after defaults are restored,
''' the LoadValues routine copies every model value into its text box. Each box then writes its text
''' back to the same model field when it loses focus, so edits are committed field by field and
''' nothing is saved on close. Restoring defaults swaps in a fresh cls_ConcreteCover object, so the
''' boxes must be reloaded afterwards to match it.
''' </summary>
Public Class frm_14_ConcreteCoverDimensions

#Region "Control Event Handlers"

    '----------------------------------------------------------------------------------------------------------------------
    'Restore the default values of code
    '----------------------------------------------------------------------------------------------------------------------
    Private Sub btn_RestoreDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_RestoreDefaults.Click
        ' Create a new ConcreteCover instance using appropriate values filled in.
        frm_01_MainAppForm.TheCulvert.ConcreteCover = New cls_ConcreteCover
        ' Reload straight after replacing the object; otherwise the boxes keep showing the old
        ' values, and the next LostFocus would copy that stale text into the new instance.
        frm_14_ConcreteCoverDimensions_LoadValues()
    End Sub 'btn_RestoreDefaults_Click

    '------------------------------------------------------------------------------------------------------------------------
    'Load Form
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub frm_14_ConcreteCoverDimensions_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Fill the boxes before the user sees the form, so each box starts from the value
        ' currently held in the model.
        frm_14_ConcreteCoverDimensions_LoadValues()
    End Sub 'frm_14_ConcreteCoverDimensions_Load

    '------------------------------------------------------------------------------------------------------------------------
    'Closing of Form
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub frm_14_ConcreteCoverDimensions_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    End Sub 'frm_14_ConcreteCoverDimensions_FormClosing

#Region "XML Input"

#Region "Form Creation"

    '----------------------------------------------------------------------------------------------------------------------
    'Close Button - Closes Form
    '----------------------------------------------------------------------------------------------------------------------
    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        ' No saving happens here; values were already written to the model as each box lost focus,
        ' and the FormClosing handler does nothing.
        Me.Close()
    End Sub 'btn_Close_Click

    '----------------------------------------------------------------------------------------------------------------------
    'Load values from the culvert's concrete cover data to the form
    '----------------------------------------------------------------------------------------------------------------------
    Public Sub frm_14_ConcreteCoverDimensions_LoadValues()
        ' Reads the shared culvert object each time, so the boxes show whatever instance is
        ' currently assigned, including one just created by Restore Defaults. Each value is turned
        ' into text by the Text assignment.
        With frm_01_MainAppForm.TheCulvert.ConcreteCover
            ntxt_EdgeCLTyp.Text = .dblEdgeClTypical
            ntxt_EdgeCLTopSlab.Text = .dblEdgeClTopOfSlab
            ntxt_EdgeCLTopFloor.Text = .dblEdgeClTopOfFloor
            ntxt_EgdeCLBottFloor.Text = .dblEdgeClBottomOfFloor
            ntxt_EndCLVertTop.Text = .dblEndClVertBarTop
            ntxt_EndCLVertBott.Text = .dblEndClVertBarBottom
            ntxt_EndCLTransv.Text = .dblEndClTransvBar
        End With ' With ConcreteCover
    End Sub 'frm_14_ConcreteCoverDimensions_LoadValues 

#End Region ' Form Creation 

#Region "Form Control"

    Private Sub ntxt_EdgeCLTyp_LostFocus(sender As Object, e As EventArgs) Handles ntxt_EdgeCLTyp.LostFocus
        ' Commits this box to the model as soon as focus leaves it. The text is assigned directly,
        ' relying on implicit conversion to the field's type, so text that cannot convert raises
        ' an exception here. The handlers below follow the same pattern of one box writing to one
        ' field.
        frm_01_MainAppForm.TheCulvert.ConcreteCover.dblEdgeClTypical = ntxt_EdgeCLTyp.Text
    End Sub 'ntxt_EdgeCLTyp_LostFocus

    Private Sub ntxt_EdgeCLTopSlab_LostFocus(sender As Object, e As EventArgs) Handles ntxt_EdgeCLTopSlab.LostFocus
        frm_01_MainAppForm.TheCulvert.ConcreteCover.dblEdgeClTopOfSlab = ntxt_EdgeCLTopSlab.Text
    End Sub 'ntxt_EdgeCLTopSlab_LostFocus

    Private Sub ntxt_EdgeCLTopFloor_LostFocus(sender As Object, e As EventArgs) Handles ntxt_EdgeCLTopFloor.LostFocus
        frm_01_MainAppForm.TheCulvert.ConcreteCover.dblEdgeClTopOfFloor = ntxt_EdgeCLTopFloor.Text
    End Sub 'ntxt_EdgeCLTopFloor_LostFocus

    Private Sub ntxt_EgdeCLBottFloor_LostFocus(sender As Object, e As EventArgs) Handles ntxt_EgdeCLBottFloor.LostFocus
        frm_01_MainAppForm.TheCulvert.ConcreteCover.dblEdgeClBottomOfFloor = ntxt_EgdeCLBottFloor.Text
    End Sub 'ntxt_EgdeCLBottFloor_LostFocus

    Private Sub ntxt_EndCLVertTop_LostFocus(sender As Object, e As EventArgs) Handles ntxt_EndCLVertTop.LostFocus
        frm_01_MainAppForm.TheCulvert.ConcreteCover.dblEndClVertBarTop = ntxt_EndCLVertTop.Text
    End Sub 'ntxt_EndCLVertTop_LostFocus

    Private Sub ntxt_EndCLVertBott_LostFocus(sender As Object, e As EventArgs) Handles ntxt_EndCLVertBott.LostFocus
        frm_01_MainAppForm.TheCulvert.ConcreteCover.dblEndClVertBarBottom = ntxt_EndCLVertBott.Text
    End Sub 'ntxt_EndCLVertBott_LostFocus

    Private Sub ntxt_EndCLTransv_LostFocus(sender As Object, e As EventArgs) Handles ntxt_EndCLTransv.LostFocus
        frm_01_MainAppForm.TheCulvert.ConcreteCover.dblEndClTransvBar = ntxt_EndCLTransv.Text
    End Sub 'ntxt_EndCLTransv_LostFocus

#End Region ' Form Control 

#End Region ' XML Input 

#End Region ' Control Event Handlers 

End Class 'frm_14_ConcreteCoverDimensions
