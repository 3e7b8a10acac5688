Partial Public Class frm_21_Results
    Inherits System.Windows.Forms.Form

    Private Sub frm_21_Results_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs)

    End Sub

    Public Sub frm_21_Results_Load _
    (sender As Object,
    e As System.EventArgs) Handles MyBase.Load
        frm_21_Results_LoadValues()
    End Sub

    ''' <summary>
    ''' Shows only the grid for 1, 2 or 3 cells. The report buttons read the selected row from the
    ''' grid for the same cell count, so both must switch on the same value.
    ''' </summary>
    Public Sub frm_21_Results_LoadValues()
        ' Any other cell count changes no visibility and leaves the grids as they already were.
        Select Case frm_01_MainAppForm.TheCulvert.Geometry.iNoOfCells
            Case 1
                Me.dgv_SingleReinfData.Visible = True
                Me.dgv_TwinReinfData.Visible = False
                Me.dgv_TripleReinfData.Visible = False
            Case 2
                Me.dgv_SingleReinfData.Visible = False
                Me.dgv_TwinReinfData.Visible = True
                Me.dgv_TripleReinfData.Visible = False
            Case 3
                Me.dgv_SingleReinfData.Visible = False
                Me.dgv_TwinReinfData.Visible = False
                Me.dgv_TripleReinfData.Visible = True
        End Select
    End Sub

    Private Sub btn_AutoDesign_Click _
(sender As Object,
e As System.EventArgs) _
Handles btn_AutoDesign.Click
        ' Set design mode flag to true
        frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsProgramInDesignMode = True
        ' User message
        Me.gbox_Results.Text = "Summary of Noncompliant Elements"
        ' Under Mono a bound grid with its new row fails when rows reach its table, or loses or
        ' hides some of them: the grids have no new row during the run, and are bound again after
        ' it, which makes their first row current as on Windows.
        Dim Grids() As DataGridView = {dgv_SingleReinfData, dgv_TwinReinfData, dgv_TripleReinfData}
        For Each dgv As DataGridView In Grids
            dgv.AllowUserToAddRows = False
        Next
        ' Autodesign
        frm_01_MainAppForm.AutoDesign()
        For Each dgv As DataGridView In Grids
            dgv.AllowUserToAddRows = True
            Dim bs As BindingSource = dgv.DataSource
            dgv.DataSource = Nothing
            dgv.DataSource = bs
        Next
    End Sub

    ''' <summary>
    ''' Under Mono a click on a row header selects the row without making it current, and a bound
    ''' grid whose new row is made current adds empty rows to its table: a header click makes its
    ''' row current, as on Windows, and under Mono a click on the new row only selects it, so that
    ''' a paste on it adds one row. The paste, the checks and the reports work on the current row.
    ''' </summary>
    Private Sub ReinfData_MouseDown(sender As Object, e As MouseEventArgs) Handles dgv_SingleReinfData.MouseDown, dgv_TwinReinfData.MouseDown, dgv_TripleReinfData.MouseDown
        Dim dgv As DataGridView = sender
        Dim Hit As DataGridView.HitTestInfo = dgv.HitTest(e.X, e.Y)
        If Hit.RowIndex >= 0 AndAlso dgv.Rows(Hit.RowIndex).IsNewRow AndAlso Type.GetType("Mono.Runtime") IsNot Nothing Then
            ' The click then lands on no row; the new row comes back, selected alone, after it.
            dgv.AllowUserToAddRows = False
            dgv.BeginInvoke(Sub()
                                dgv.AllowUserToAddRows = True
                                dgv.ClearSelection()
                                dgv.Rows(dgv.NewRowIndex).Selected = True
                            End Sub)
        ElseIf Hit.Type = DataGridViewHitTestType.RowHeader Then
            dgv.CurrentCell = dgv.Rows(Hit.RowIndex).Cells((From c As DataGridViewColumn In dgv.Columns Where c.Visible Order By c.DisplayIndex).First().Index)
        End If
    End Sub

    ''' <summary>
    ''' Under Mono, Enter or Down on a grid's last row would make its new row current, which adds
    ''' empty rows to the table as a click on it would (ReinfData_MouseDown). There the keys end
    ''' the edit and select the new row alone, as that click does; the edited row stays current.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        For Each dgv As DataGridView In {dgv_SingleReinfData, dgv_TwinReinfData, dgv_TripleReinfData}
            If (keyData = Keys.Enter Or keyData = Keys.Down) AndAlso dgv.ContainsFocus AndAlso dgv.AllowUserToAddRows AndAlso
                dgv.CurrentCell IsNot Nothing AndAlso dgv.CurrentCell.RowIndex = dgv.NewRowIndex - 1 AndAlso Type.GetType("Mono.Runtime") IsNot Nothing Then
                dgv.EndEdit()
                dgv.ClearSelection()
                dgv.Rows(dgv.NewRowIndex).Selected = True
                Return True
            End If
        Next
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub btn_LongAutoReport_Click _
    (sender As Object,
    e As System.EventArgs) Handles btn_LongAutoReport.Click
        ' Prepare report
        Dim TheReport As New cls_Report
        ' Any failure here shows the same "Run Auto Design first." message. That covers a missing
        ' report, a grid with no current row, and a failed cast alike.
        Try

            ' Any other cell count leaves TheReport as the new cls_Report created above, and that
            ' report is opened.
            Select Case frm_01_MainAppForm.TheCulvert.Geometry.iNoOfCells
                Case 1
                    ' Grid row indices start at 0 but reports are looked up from 1, so row 0 opens
                    ' report 1 and row 2 opens report 3. Grid rows and stored reports must stay in
                    ' the same order.
                    TheReport = _
                        CType(frm_01_MainAppForm.TheCulvert.LongDesignReports( _
                                                                Me.dgv_SingleReinfData.CurrentRow.Index _
                                                                + 1),  _
                                                            cls_Report)
                Case 2
                    TheReport = _
                        CType(frm_01_MainAppForm.TheCulvert.LongDesignReports( _
                                                                Me.dgv_TwinReinfData.CurrentRow.Index _
                                                                + 1),  _
                                                          cls_Report)
                Case 3
                    TheReport = _
                        CType(frm_01_MainAppForm.TheCulvert.LongDesignReports( _
                                                                Me.dgv_TripleReinfData.CurrentRow.Index _
                                                                + 1),  _
                                                          cls_Report)
            End Select

            OpenReport(TheReport)
        Catch ex As Exception
            MsgBox("Run Auto Design first.", , "Auto Design Report")
        End Try

    End Sub

    Private Sub btn_ShortAutoReport_Click_1 _
    (sender As Object,
    e As System.EventArgs) Handles btn_ShortAutoReport.Click
        ' Prepare report
        Dim TheReport As New cls_Report
        Try

            Select Case frm_01_MainAppForm.TheCulvert.Geometry.iNoOfCells
                Case 1
                    ' Same mapping as the long report: row index plus 1, so the short and long
                    ' lists must line up with the grid rows.
                    TheReport = _
                        CType(frm_01_MainAppForm.TheCulvert.ShortDesignReports( _
                                                                Me.dgv_SingleReinfData.CurrentRow.Index _
                                                                + 1),  _
                                                               cls_Report)

                Case 2
                    TheReport = _
                        CType(frm_01_MainAppForm.TheCulvert.ShortDesignReports( _
                                                                Me.dgv_TwinReinfData.CurrentRow.Index _
                                                                + 1),  _
                                                              cls_Report)
                Case 3
                    TheReport = _
                        CType(frm_01_MainAppForm.TheCulvert.ShortDesignReports( _
                                                                Me.dgv_TripleReinfData.CurrentRow.Index _
                                                                + 1),  _
                                                              cls_Report)
            End Select
            OpenReport(TheReport)
        Catch ex As Exception
            MsgBox("Run Auto Design first.", , "Auto Design Report")
        End Try

    End Sub

End Class
