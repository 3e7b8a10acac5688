Imports System.IO

Partial Public Class frm_01_MainAppForm
    Inherits System.Windows.Forms.Form

    Private Sub frm_01_MainAppForm_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim DiagResult As MsgBoxResult
        Dim MdiForm As Form
        Dim ChildForm As Control

        MdiForm = ActiveMdiChild
        If MdiForm IsNot Nothing Then
            ChildForm = MdiForm.ActiveControl
            RefocusCurrentControl(MdiForm, ChildForm)
        End If

        ' Preferences are written before the save prompt, so they are kept even when the close is
        ' then cancelled.
        ProgPrefs.Save_Preferences("CulvertCalc")
        DiagResult = SaveFileDialog()
        Select Case DiagResult
            Case MsgBoxResult.Yes
                SaveFile()
                ' A cancelled Save dialog keeps the application open too.
                e.Cancel = Not System.IO.File.Exists(AppInfo.ProjectFile)
            ' Cancel keeps the application open. No falls through and lets the form close without
            ' saving.
            Case MsgBoxResult.Cancel
                e.Cancel = True
        End Select
    End Sub

    ''' <summary>
    ''' Yes saves, No discards the current project, and Cancel returns before any data is touched.
    ''' </summary>
    Private Sub NewProjectToolStripMenuItem1_Click_1(sender As System.Object, e As System.EventArgs) Handles NewProjectToolStripMenuItem1.Click, NewToolStripButton1.Click
        Dim DiagResult As MsgBoxResult
        Dim MdiForm As Form
        Dim ChildForm As Control

        MdiForm = ActiveMdiChild
        If MdiForm IsNot Nothing Then
            ChildForm = MdiForm.ActiveControl
            RefocusCurrentControl(MdiForm, ChildForm)
        End If

        DiagResult = SaveFileDialog()
        Select Case DiagResult
            Case MsgBoxResult.Yes
                SaveFile()
                ' A cancelled Save dialog leaves the project as it is, as Cancel does.
                If Not System.IO.File.Exists(AppInfo.ProjectFile) Then Exit Sub
            Case MsgBoxResult.No
            Case MsgBoxResult.Cancel
                Exit Sub
        End Select

        ' Old results are cleared because they belong to the inputs being discarded.
        frm_21_Results.txt_Results.Text = ""

        frm_21_Results.ResultsGridViewDataSets.Tables("RCB_Single_DataSet").Clear()
        frm_21_Results.ResultsGridViewDataSets.Tables("RCB_Double_DataSet").Clear()
        frm_21_Results.ResultsGridViewDataSets.Tables("RCB_Triple_DataSet").Clear()

        ' As in OpenFile, the box that holds the cursor gives it up before the project is replaced.
        Controls.OfType(Of MdiClient)().First().Focus()
        TheCulvert = New Classes
        AppInfo = New cls_ApplicationInformation
        AppInfo.LastDirectoryForFileAccess = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Me.Text = "New Project"

        ' Neither unit system is checked for a new project.
        EnglishUnitsToolStripMenuItem.Checked = False
        MetricUnitsToolStripMenuItem.Checked = False

        CreateNewVehicleList()

        ' This runs after the new objects are created so the open forms show the empty project.
        LoadDataIntoOpenForms()
    End Sub

    ''' <summary>
    ''' Cancelling either the save prompt or the open dialog leaves the current project as it is.
    ''' </summary>
    Private Sub OpenToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles OpenToolStripMenuItem1.Click, OpenToolStripButton1.Click
        Dim DiagResult As MsgBoxResult
        Dim MdiForm As Form
        Dim ChildForm As Control

        MdiForm = ActiveMdiChild
        If MdiForm IsNot Nothing Then
            ChildForm = MdiForm.ActiveControl
            RefocusCurrentControl(MdiForm, ChildForm)
        End If

        DiagResult = SaveFileDialog()
        Select Case DiagResult
            Case MsgBoxResult.Yes
                SaveFile()
                ' A cancelled Save dialog leaves the project as it is, as Cancel does.
                If Not System.IO.File.Exists(AppInfo.ProjectFile) Then Exit Sub
            Case MsgBoxResult.No
            Case MsgBoxResult.Cancel
                Exit Sub
        End Select

        Using OpenFileDialog As New OpenFileDialog
            OpenFileDialog.Title = "Opening Project File"
            OpenFileDialog.InitialDirectory = AppInfo.LastDirectoryForFileAccess
            OpenFileDialog.Filter = "Project Files (*.rcb)|*.rcb|All Files (*.*)|*.*"
            If OpenFileDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                OpenFile(OpenFileDialog.FileName)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Opening from the recent-files list goes through the same save prompt as the Open command.
    ''' </summary>
    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        Dim DiagResult As MsgBoxResult
        Dim MdiForm As Form
        Dim ChildForm As Control

        MdiForm = ActiveMdiChild
        If MdiForm IsNot Nothing Then
            ChildForm = MdiForm.ActiveControl
            RefocusCurrentControl(MdiForm, ChildForm)
        End If

        DiagResult = SaveFileDialog()
        Select Case DiagResult
            Case MsgBoxResult.Yes
                SaveFile()
                ' A cancelled Save dialog leaves the project as it is, as Cancel does.
                If Not System.IO.File.Exists(AppInfo.ProjectFile) Then Exit Sub
            Case MsgBoxResult.No
            Case MsgBoxResult.Cancel
                Exit Sub
        End Select

        OpenFile(file_name)

    End Sub

    ''' <summary>
    ''' Loads a project file, refreshes the open forms, and discards results and rating reports that
    ''' belong to the previous inputs.
    ''' </summary>
    Private Sub OpenFile(ByVal File_Name As String)
        ' The box that holds the cursor gives it up to the window's background before the read.
        ' Otherwise it loses the cursor when LoadDataIntoOpenForms closes its window for the
        ' file's mode, and its handler writes the previous project's text into the file just read.
        Controls.OfType(Of MdiClient)().First().Focus()
        AppInfo.ProjectFile = File_Name
        ReadInputParameters(AppInfo.ProjectFile)

        ' The next file dialog starts in this file's folder.
        AppInfo.LastDirectoryForFileAccess = My.Computer.FileSystem.GetFileInfo(File_Name).DirectoryName
        Me.Text = AppInfo.ProjectFile

        LoadDataIntoOpenForms()

        frm_21_Results.txt_Results.Text = ""

        frm_21_Results.ResultsGridViewDataSets.Tables("RCB_Single_DataSet").Clear()
        frm_21_Results.ResultsGridViewDataSets.Tables("RCB_Double_DataSet").Clear()
        frm_21_Results.ResultsGridViewDataSets.Tables("RCB_Triple_DataSet").Clear()

        frm_22_RatingResults.txt_RatingSummary.Text = ""
        TheCulvert.LongRatingReport = New cls_Report
        TheCulvert.ShortRatingReport = New cls_Report

        ' The file is added to the recent list last, only after the read and form refresh have not
        ' thrown.
        m_MruList.Add(File_Name)
    End Sub

    Private Sub SaveToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles SaveToolStripMenuItem1.Click, SaveToolStripButton1.Click
        Dim MdiForm As Form
        Dim ChildForm As Control

        MdiForm = ActiveMdiChild
        If MdiForm IsNot Nothing Then
            ChildForm = MdiForm.ActiveControl
            RefocusCurrentControl(MdiForm, ChildForm)
        End If

        SaveFile()

    End Sub

    ''' <summary>
    ''' If the project file already exists on disk, it is overwritten without a dialog. A new
    ''' project, or one whose file has gone, asks for a name instead. Cancelling that dialog writes
    ''' nothing and leaves the title and recent list unchanged.
    ''' </summary>
    Private Sub SaveFile()
        Using SaveFileDialog As New SaveFileDialog
            If System.IO.File.Exists(AppInfo.ProjectFile) = True Then
                WriteInputParameters(AppInfo.ProjectFile)
                AppInfo.LastDirectoryForFileAccess = My.Computer.FileSystem.GetFileInfo(AppInfo.ProjectFile).DirectoryName
                Me.Text = AppInfo.ProjectFile
                m_MruList.Add(AppInfo.ProjectFile)
            Else
                SaveFileDialog.Title = "Saving Project File"
                SaveFileDialog.InitialDirectory = AppInfo.LastDirectoryForFileAccess
                SaveFileDialog.Filter = "Project Files (*.rcb)|*.rcb|All Files (*.*)|*.*"
                If SaveFileDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                    AppInfo.ProjectFile = SaveFileDialog.FileName
                    WriteInputParameters(AppInfo.ProjectFile)
                    AppInfo.LastDirectoryForFileAccess = My.Computer.FileSystem.GetFileInfo(SaveFileDialog.FileName).DirectoryName
                    Me.Text = AppInfo.ProjectFile
                    m_MruList.Add(AppInfo.ProjectFile)
                End If
            End If
        End Using 'Releases handle and all resources used by the SaveFileDialog
    End Sub

    ''' <summary>
    ''' Always asks for a name, prefilled with the current path.
    ''' </summary>
    Private Sub SaveAsToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles SaveAsToolStripMenuItem1.Click
        Dim MdiForm As Form
        Dim ChildForm As Control

        MdiForm = ActiveMdiChild
        If MdiForm IsNot Nothing Then
            ChildForm = MdiForm.ActiveControl
            RefocusCurrentControl(MdiForm, ChildForm)
        End If

        Using SaveFileDialog As New SaveFileDialog
            SaveFileDialog.Title = "Saving Project File"
            SaveFileDialog.InitialDirectory = AppInfo.LastDirectoryForFileAccess
            SaveFileDialog.Filter = "Project Files (*.rcb)|*.rcb|All Files (*.*)|*.*"
            SaveFileDialog.FileName = AppInfo.ProjectFile
            If SaveFileDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                AppInfo.ProjectFile = SaveFileDialog.FileName
                WriteInputParameters(AppInfo.ProjectFile)
                AppInfo.LastDirectoryForFileAccess = My.Computer.FileSystem.GetFileInfo(AppInfo.ProjectFile).DirectoryName
                Me.Text = AppInfo.ProjectFile
                m_MruList.Add(AppInfo.ProjectFile)
            End If
        End Using 'Releases handle and all resources used by the SaveFileDialog
    End Sub

    Private Sub ExitToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        Me.Close()
    End Sub

    Private Sub CutToolStripMenuItem1_Click_1(sender As System.Object, e As System.EventArgs) Handles CutToolStripMenuItem1.Click, CutToolStripButton.Click
        If IsNothing(ActiveMdiChild) Then Exit Sub

        Dim ActiveMDI As Form = ActiveMdiChild
        ' Controls are matched by type name, so a subclass under any other name is ignored.
        ' NumericTextBox is handled as a TextBox.
        Dim ActiveControl As String = ActiveMDI.ActiveControl.GetType.Name

        Select Case ActiveControl
            Case "TextBox", "DataGridViewTextBoxEditingControl", "NumericTextBox"

                Dim ControlOnForm As TextBox = ActiveMDI.ActiveControl

                CopyToClipboard(ControlOnForm)
                ' Only the selected text is removed. For grids nothing is removed, so Cut acts as
                ' Copy there.
                ControlOnForm.SelectedText = ""

            Case "DataGridView"
                CopyToClipboard(ActiveMDI.ActiveControl)
        End Select
    End Sub

    ''' <summary>
    ''' Puts the selected text of a text box, or the text of a grid's selected cells in its visible
    ''' columns (tab-separated, a line a row, as Windows' GetClipboardContent gives it; Mono's also
    ''' holds the hidden columns), on the clipboard. The clipboard is emptied first so stale
    ''' formats from earlier copies do not linger beside the new text. An empty selection copies
    ''' nothing.
    ''' </summary>
    Private Sub CopyToClipboard(ByVal ThatControl As Control)
        Dim Text As String
        If TypeOf ThatControl Is DataGridView Then
            Text = String.Join(vbCrLf, From Row As DataGridViewRow In CType(ThatControl, DataGridView).Rows
                                       Let Cells = (From Cell As DataGridViewCell In Row.Cells
                                                    Where (Row.Selected Or Cell.Selected) And Cell.OwningColumn.Visible
                                                    Order By Cell.OwningColumn.DisplayIndex
                                                    Select CStr(Cell.FormattedValue)).ToArray()
                                       Where Cells.Length > 0
                                       Select String.Join(vbTab, Cells))
        Else
            Text = CType(ThatControl, TextBox).SelectedText
        End If
        If Text = "" Then Exit Sub
        Clipboard.Clear()
        Clipboard.SetText(Text)
    End Sub

    Private Sub CopyToolStripMenuItem1_Click_1(sender As System.Object, e As System.EventArgs) Handles CopyToolStripMenuItem1.Click, CopyToolStripButton.Click

        If IsNothing(ActiveMdiChild) Then Exit Sub
        Dim ActiveMDI As Form = ActiveMdiChild
        Dim ActiveControl As String = ActiveMDI.ActiveControl.GetType.Name

        Select Case ActiveControl
            Case "TextBox", "DataGridViewTextBoxEditingControl", "NumericTextBox", "DataGridView"

                CopyToClipboard(ActiveMDI.ActiveControl)
        End Select

    End Sub

    Private Sub PasteToolStripMenuItem1_Click_1(sender As System.Object, e As System.EventArgs) Handles PasteToolStripMenuItem1.Click, PasteToolStripButton.Click
        If IsNothing(ActiveMdiChild) Then Exit Sub

        Dim ActiveMDI As Form = ActiveMdiChild
        Dim ActiveControl As String = ActiveMDI.ActiveControl.GetType.Name
        Dim ControlOnForm As TextBox
        Dim DGV_bs As BindingSource
        Dim DGV_dt As DataTable

        Select Case ActiveControl
            Case "TextBox", "DataGridViewTextBoxEditingControl"

                ControlOnForm = ActiveMDI.ActiveControl
                ControlOnForm.SelectedText = Clipboard.GetText

            Case "NumericTextBox"

                ControlOnForm = ActiveMDI.ActiveControl
                ' A numeric box takes the clipboard text only when the whole text is numeric.
                ' Otherwise the paste is silently ignored.
                If IsNumeric(Clipboard.GetText) Then
                    ControlOnForm.SelectedText = Clipboard.GetText
                End If

            Case "DataGridView"
                Dim DGV As DataGridView
                Dim ClipboardText As String
                DGV = ActiveMDI.ActiveControl
                DGV_bs = DGV.DataSource
                ' Grid paste works only for the three results tables. Any other data member, or a
                ' grid with no binding source such as the truck editor's axles, is ignored.
                Select Case DGV_bs?.DataMember
                    Case "RCB_Single_DataSet"
                        DGV_dt = frm_21_Results.ResultsGridViewDataSets.RCB_Single_DataSet
                    Case "RCB_Double_DataSet"
                        DGV_dt = frm_21_Results.ResultsGridViewDataSets.RCB_Double_DataSet
                    Case "RCB_Triple_DataSet"
                        DGV_dt = frm_21_Results.ResultsGridViewDataSets.RCB_Triple_DataSet
                    Case Else
                        ' DGV_dt stays unset for other grids, so this exit is needed before
                        ' calling the paste routine.
                        Exit Sub
                End Select

                ClipboardText = Clipboard.GetText

                Call Paste_DGV_Row(ClipboardText, DGV, DGV_bs, DGV_dt)

        End Select
    End Sub
    ''' <summary>
    ''' Pastes clipboard text into a grid, one clipboard line per row and one tab-separated field
    ''' per column. It starts at the current row and cell, overwrites existing rows, and then
    ''' appends new rows through the BindingSource. For example,
    ''' "1&lt;Tab&gt;2&lt;CR&gt;&lt;LF&gt;3&lt;Tab&gt;4" fills two rows with two columns each.
    ''' </summary>
    Sub Paste_DGV_Row(ByVal ClipboardText As String, ByVal DGV As DataGridView, ByVal DGV_bs As BindingSource, ByVal DGV_dt As DataTable)

        Dim RowIndex As Integer = -1
        Dim ColumnIndex As Integer
        Dim AddedNewRow As Boolean = False

        ' RowIndex stays -1 when there is no current row, so the first line goes into a newly
        ' added row.
        If DGV.CurrentRow Is Nothing = False Then RowIndex = DGV.CurrentRow.Index
        ' Under Mono the new row is only selected, never made current (frm_21_Results' MouseDown).
        If DGV.AllowUserToAddRows AndAlso DGV.Rows(DGV.NewRowIndex).Selected Then RowIndex = DGV.NewRowIndex
        ' A fully selected row, or no row at all, is pasted from the first column. Otherwise
        ' pasting starts at the current cell's column.
        If RowIndex < 0 OrElse DGV.Rows(RowIndex).Selected = True Then
            ColumnIndex = 0
        Else
            ColumnIndex = DGV.CurrentCell.ColumnIndex
        End If

        ' Drops any pending edit on the current item so it is not committed underneath the pasted
        ' values.
        DGV_bs.CancelEdit()

        ' Empty entries are removed, so blank lines and a trailing line break add no rows.
        Dim LinesArray() As String = ClipboardText.Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        ' Mono's grid adds rows of its own when rows reach its list while it has a new row, as the
        ' auto design's grids do, so it has none while the lines are pasted.
        DGV.AllowUserToAddRows = False

        For Each Line As String In LinesArray

            Dim DGV_ColumnIndex As Integer = ColumnIndex Or 0

            Dim DRV As DataRowView
            Dim RowArray() As String = Line.Split(vbTab)

            ' Only the existing rows are overwritten (the grid has no new row here). A line that
            ' would land past them appends a new row instead.
            If RowIndex >= 0 AndAlso RowIndex < DGV.Rows.Count Then
                DRV = CType(DGV.Rows(RowIndex).DataBoundItem, DataRowView)
                ' Once a row has been appended, Rows.Count grows while RowIndex stays put, so this
                ' test could pass again. This flag keeps every later line appending instead of
                ' overwriting.
                If AddedNewRow = True Then
                    DRV = CType(DGV_bs.AddNew(), DataRowView)
                End If
                RowIndex += 1

            Else
                DRV = CType(DGV_bs.AddNew(), DataRowView)
                AddedNewRow = True
            End If

            For Each Item As String In RowArray

                ' A column with no DataPropertyName uses up a field without writing anything.
                If DGV.Columns(DGV_ColumnIndex).DataPropertyName <> "" Then

                    ' Hidden columns are skipped without using up the field, so the field goes
                    ' into the next visible column.
                    If DGV.Columns(DGV_ColumnIndex).Visible = False Then
                        Do
                            DGV_ColumnIndex += 1
                        Loop Until DGV_ColumnIndex >= DGV.ColumnCount OrElse DGV.Columns(DGV_ColumnIndex).Visible = True
                        ' No visible column is left for this field or the ones after it.
                        If DGV_ColumnIndex >= DGV.ColumnCount Then Exit For
                    End If

                    If DGV_dt IsNot Nothing Then
                        ' A read-only table column uses up its field but writes nothing. The jump
                        ' goes straight to the column advance.
                        If DGV_dt.Columns(DGV.Columns(DGV_ColumnIndex).DataPropertyName).ReadOnly = True Then GoTo 1
                    End If

                    ' An empty field is stored as DBNull rather than an empty string.
                    If Item = "" Then
                        DRV(DGV.Columns(DGV_ColumnIndex).DataPropertyName) = DBNull.Value
                    Else
                        DRV(DGV.Columns(DGV_ColumnIndex).DataPropertyName) = Item
                    End If

                End If
1:
                DGV_ColumnIndex += 1
                ' Fields beyond the last grid column are dropped.
                If DGV_ColumnIndex >= DGV.ColumnCount Then Exit For 'exit for loop if we have reached last column

            Next

            ' Each row is committed before the next line is processed. Mono's AddNew leaves the
            ' position where it was, so the row is made the current item first.
            DGV_bs.Position = DGV_bs.IndexOf(DRV)
            DGV_bs.EndEdit()
            DGV.Update()

        Next
        DGV.AllowUserToAddRows = True
        ' Mono's grid may still show an added row twice until its rows are built again.
        DGV_bs.ResetBindings(False)

    End Sub

    Private Sub SelectAllToolStripMenuItem1_Click_1(sender As System.Object, e As System.EventArgs) Handles SelectAllToolStripMenuItem1.Click
        If IsNothing(ActiveMdiChild) Then Exit Sub
        Dim ActiveMDI As Form = ActiveMdiChild
        Dim ActiveControl As String = ActiveMDI.ActiveControl.GetType.Name

        Select Case ActiveControl
            ' Select All does nothing for grids.
            Case "TextBox", "NumericTextBox"

                Dim ControlOnForm As TextBox = ActiveMDI.ActiveControl
                ControlOnForm.SelectAll()

        End Select
    End Sub

    Private Sub ToolBarToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ToolBarToolStripMenuItem1.Click
        If ToolStrip.Visible = True Then
            ToolStrip.Visible = False
        Else
            ToolStrip.Visible = True
        End If

        ' The menu check mark mirrors the toolbar's actual visibility.
        ToolBarToolStripMenuItem.Checked = ToolStrip.Visible
    End Sub

    Private Sub StatusBarToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles StatusBarToolStripMenuItem1.Click
        If StatusStrip.Visible = True Then
            StatusStrip.Visible = False
        Else
            StatusStrip.Visible = True
        End If

        StatusBarToolStripMenuItem.Checked = StatusStrip.Visible
    End Sub

    Private Sub CascadeToolStripMenuItem1_Click_1(sender As System.Object, e As System.EventArgs) Handles CascadeToolStripMenuItem1.Click
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticalToolStripMenuItem1_Click_1(sender As System.Object, e As System.EventArgs) Handles TileVerticalToolStripMenuItem1.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem1_Click_1(sender As System.Object, e As System.EventArgs) Handles TileHorizontalToolStripMenuItem1.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem1_Click_1(sender As System.Object, e As System.EventArgs) Handles ArrangeIconsToolStripMenuItem1.Click
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    Private Sub CloseAllToolStripMenuItem1_Click_1(sender As System.Object, e As System.EventArgs) Handles CloseAllToolStripMenuItem1.Click
        ' Closing a child form may be refused by that form, so some children can stay open.
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub

    Private Sub frm_01_MainAppForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' The recent-files list keeps up to 10 entries.
        m_MruList = New MruList("CulvertCalc", FileToolStripMenuItem1, 10)

        ProgPrefs.Load_Preferences("CulvertCalc")

        Me.Text = "New Project"
        AppInfo.LastDirectoryForFileAccess = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        CreateNewVehicleList()
        ' Child forms are placed at fixed pixel positions.
        frm_06_DesignFillProperties.MdiParent = Me
        frm_06_DesignFillProperties.Show()
        frm_06_DesignFillProperties.Top = 0
        frm_06_DesignFillProperties.Left = 343

        frm_03_DesignGeometry.MdiParent = Me
        frm_03_DesignGeometry.Show()
        frm_03_DesignGeometry.Top = 287
        frm_03_DesignGeometry.Left = 343

        frm_02_ProjInfo.MdiParent = Me
        frm_02_ProjInfo.Show()
        frm_02_ProjInfo.Top = 0
        frm_02_ProjInfo.Left = 0

        stat_MainForm1.Text = "Ready"
        stat_Mode.Text = "Design"

        ProgBar_MainForm1.Visible = False

        ReinforcingToolStripMenuItem.Visible = False

        'program may be opening via a file association (i.e. Windows/Explorer opens a .rcb file.)
        Dim argument As String = ""
        ' Only the first command-line argument is used. A missing or nonexistent file is ignored
        ' and the new project stays.
        If My.Application.CommandLineArgs.Count > 0 Then
            argument = My.Application.CommandLineArgs.Item(0)
            'This allows me to know what document the program should open.
            If argument <> "" AndAlso File.Exists(argument) Then
                ' This runs after the child forms are shown so the loaded data has forms to fill.
                OpenFile(argument)
            End If
        End If

        ' The disclaimer timer starts last, after any command-line file has opened.
        tmr_DisclaimerPopUp.Enabled = True

    End Sub

End Class
