''' <summary>
''' Edits the live-load settings of the culvert model owned by the main form, and manages the list
''' of vehicles used as live loads. On Load, every control is filled from the model. After that,
''' each control writes straight back: text boxes on LostFocus, and combos and checkboxes in their
''' change handlers. There is no separate apply step. The Update_* routines enable or disable the
''' dependent inputs from checkbox states and from the design/LRFR mode flags. Because loading sets
''' Checked and SelectedIndex in code, the user-facing handlers also fire during a load and write
''' the just-read values back into the model. The checked list mirrors each vehicle's
''' bIsLiveLoadItem flag. It is matched to vehicles by name when adding, editing, deleting, loading
''' or saving truck libraries.
''' </summary>
Public Class frm_09_LiveLoad

#Region "App Info"
    ''' <summary>
    ''' Per-form instance whose LastDirectoryForFileAccess and VehicleFile seed the truck-library
    ''' open and save dialogs. Both are updated after each successful dialog, so a save defaults to
    ''' the last file loaded or saved through this form.
    ''' </summary>
    Public AppInfo As New cls_ApplicationInformation

#End Region

#Region "Form: Closing, Loading, & Unloading "
    Private Sub frm_09_LiveLoad_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub
    ''' <summary>
    ''' LoadValues fills every control from the model, then the three enable passes run against the
    ''' final checkbox states. LoadValues already ends with the same three passes, so this repeat
    ''' only reaffirms them.
    ''' </summary>
    Public Sub frm_09_LiveLoadEditor_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        frm_09_LiveLoadEditor_LoadValues()
        Update_DynLoads()
        Update_Surcharge()
        Update_VariableAxleSpacing()

    End Sub

#End Region

#Region "Update Fields (Visible/Enabled)"

    ' Visibility of Controls
    Private Sub cbo_FillInterFactor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_FillInterFactor.SelectedIndexChanged
        ' Enabling runs first from the new index alone, then the model factor is written. Index 0
        ' stores 1.0, index 1 stores 1.15, and index 2 stores whatever the custom box holds. Index
        ' -1 matches no case and leaves the stored factor unchanged.
        UpdateFillInterFactor()
        With frm_01_MainAppForm.TheCulvert.Materials
            Select Case cbo_FillInterFactor.SelectedIndex
                Case 0
                    .dblFillInterFactor = 1.0
                Case 1
                    .dblFillInterFactor = 1.15
                Case 2
                    ' Implicit String-to-Double conversion, so the box must hold a number when the
                    ' custom entry is picked. During LoadValues the box is filled before index 2
                    ' is selected, so this reads the loaded custom value.
                    .dblFillInterFactor = ntxt_FillInterFactor.Text
            End Select
        End With
    End Sub
    ''' <summary>
    ''' The custom-factor box and its label are enabled only for index 2, and only in design mode or
    ''' when the rating method is LRFR. Every other index, and index 2 in non-LRFR rating mode,
    ''' disables both. Example: rating mode, LRFR off, index 2 gives a disabled box that still shows
    ''' the loaded factor.
    ''' </summary>
    Public Sub UpdateFillInterFactor()
        Select Case cbo_FillInterFactor.SelectedIndex
            Case -1
                lbl_FillInterFactor.Enabled = False
                ntxt_FillInterFactor.Enabled = False
            Case 0
                lbl_FillInterFactor.Enabled = False
                ntxt_FillInterFactor.Enabled = False
            Case 1
                lbl_FillInterFactor.Enabled = False
                ntxt_FillInterFactor.Enabled = False
            Case 2
                If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsProgramInDesignMode = False And _
                    frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsRatingMethodLRFR = False Then

                    lbl_FillInterFactor.Enabled = False
                    ntxt_FillInterFactor.Enabled = False
                Else
                    lbl_FillInterFactor.Enabled = True
                    ntxt_FillInterFactor.Enabled = True
                End If
        End Select
    End Sub
    ''' <summary>
    ''' The enable pass reads the checkbox directly, so it does not depend on the model flag written
    ''' after it.
    ''' </summary>
    Private Sub chk_IMApplied_CheckedChanged(sender As Object, e As EventArgs) Handles chk_IMApplied.CheckedChanged
        Update_DynLoads()
        frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsIMApplied = chk_IMApplied.Checked
    End Sub
    ''' <summary>
    ''' In design mode or LRFR rating, the impact limit inputs follow the checkbox: enabled when
    ''' ticked, disabled when not. In non-LRFR rating mode the first branch is empty, so these
    ''' controls keep whatever Enabled state they already had.
    ''' </summary>
    Public Sub Update_DynLoads()
        Dim bChecked As Boolean = True
        If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsProgramInDesignMode = False And _
                    frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsRatingMethodLRFR = False Then

        ElseIf chk_IMApplied.Checked = bChecked Then
            lbl_MaxPercentIM.Enabled = True
            ntxt_MaxPercentIM.Enabled = True
            lbl_MaxFillDepthIM.Enabled = True
            ntxt_MaxFillDepthIM.Enabled = True
        Else
            lbl_MaxPercentIM.Enabled = False
            ntxt_MaxPercentIM.Enabled = False
            lbl_MaxFillDepthIM.Enabled = False
            ntxt_MaxFillDepthIM.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as the impact checkbox: controls first, then the model flag.
    ''' </summary>
    Private Sub chk_ConstSurchargeDepth_CheckedChanged(sender As Object, e As EventArgs) Handles chk_ConstSurchargeDepth.CheckedChanged
        Update_Surcharge()
        frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsConstSurchargeDepthUsed = chk_ConstSurchargeDepth.Checked
    End Sub
    ''' <summary>
    ''' The surcharge depth box and its label follow the checkbox alone, with no mode condition.
    ''' </summary>
    Public Sub Update_Surcharge()
        Dim bChecked As Boolean = True
        If chk_ConstSurchargeDepth.Checked = bChecked Then
            lbl_ConstSurchargeDepth.Enabled = True
            ntxt_ConstSurchargeDepth.Enabled = True
        Else
            lbl_ConstSurchargeDepth.Enabled = False
            ntxt_ConstSurchargeDepth.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Controls first, then the model flag, as with the other dependent checkboxes.
    ''' </summary>
    Private Sub chk_VariableAxleSpacing_CheckedChanged(sender As Object, e As EventArgs) Handles chk_VariableAxleSpacing.CheckedChanged
        Update_VariableAxleSpacing()
        frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsVariableAxleSpacingUsed = chk_VariableAxleSpacing.Checked
    End Sub
    ''' <summary>
    ''' The increment box and its label follow the checkbox alone, with no mode condition.
    ''' </summary>
    Public Sub Update_VariableAxleSpacing()
        Dim bChecked As Boolean = True
        If chk_VariableAxleSpacing.Checked = bChecked Then
            lbl_AxleSpacingIncrement.Enabled = True
            ntxt_AxleSpacingIncrement.Enabled = True
        Else
            lbl_AxleSpacingIncrement.Enabled = False
            ntxt_AxleSpacingIncrement.Enabled = False
        End If
    End Sub

#End Region

#Region "Load Controls"

    ''' <summary>
    ''' Pushes the model into the controls in three groups: LiveLoad numbers, then Materials fill
    ''' factor and surcharge depth, then CulvertOptions selections and checkboxes. It then rebuilds
    ''' the vehicle list. Setting SelectedIndex or Checked here raises the same handlers a user
    ''' would, so each one writes the value back. That round trip holds only while each handler's
    ''' control-to-model mapping is the exact inverse of the model-to-control mapping used here.
    ''' </summary>
    Public Sub frm_09_LiveLoadEditor_LoadValues()
        Dim bChecked As Boolean = True
        ' Loading Live Load values
        With frm_01_MainAppForm.TheCulvert.LiveLoad

            ' Numbers are shown through implicit conversion to text. They are read back only by
            ' the LostFocus handlers further down.
            ntxt_TirePatchLength.Text = .dblTirePatchLength
            ntxt_TirePatchWidth.Text = .dblTirePatchWidth
            ntxt_MaxStepDist.Text = .dblMaxStepDist
            ntxt_MaxPercentIM.Text = .iMaxPercentIM
            ntxt_MaxFillDepthIM.Text = .dblMaxFillDepthIMIO
            ntxt_AxleSpacingIncrement.Text = .dblAxleSpacingIncrementIO
        End With

        ' Fill Interaction Factor / Use Constant Surcharge / Depth of Const Surcharge
        With frm_01_MainAppForm.TheCulvert.Materials
            ' Assigning temp data values to ensure that if the user cancels then the
            ' changes made in this form are not used in the analysis.
            .dblTempFillInterFactor = .dblFillInterFactor

            ' Exact Double matching: 1.0 selects index 0 and 1.15 selects index 1. Any other
            ' value, such as 1.2, selects the custom entry with 1.2 shown in the box. The temp
            ' index records the choice alongside the temp factor saved above.
            Select Case .dblFillInterFactor
                Case 1.0
                    cbo_FillInterFactor.SelectedIndex = 0
                    .dblTempFillInterFactorIndex = 0
                Case 1.15
                    cbo_FillInterFactor.SelectedIndex = 1
                    .dblTempFillInterFactorIndex = 1
                Case Else
                    ' The box is filled before index 2 is set because the index change raises the
                    ' combo handler, which reads this box back into the factor.
                    ntxt_FillInterFactor.Text = .dblFillInterFactor
                    cbo_FillInterFactor.SelectedIndex = 2
                    .dblTempFillInterFactorIndex = 2
            End Select
            ' Called explicitly because setting SelectedIndex to its current value raises no
            ' change event. Without this call, the handler's enable pass would not run in that
            ' case.
            UpdateFillInterFactor()

            ' Like the LostFocus handler, the surcharge depth is read from and written to
            ' Materials, not LiveLoad.
            ntxt_ConstSurchargeDepth.Text = .dblUserSurchargeDepthIO
        End With


        ' Assigning Appropriate Values and Visual Options to the Form
        With frm_01_MainAppForm.TheCulvert.CulvertOptions
            ' True maps to index 0 and False to index 1. The combo handler applies the same
            ' mapping in reverse.
            Select Case .bIsLLSoilPressDistribTriangular
                Case True
                    cbo_LLSoilPressDistrib.SelectedIndex = 0
                Case False
                    cbo_LLSoilPressDistrib.SelectedIndex = 1
            End Select

            ' The code list is rebuilt on every load so exactly these two entries exist before an
            ' index is chosen below.
            cbo_LLDistCode.Items.Clear()
            cbo_LLDistCode.Items.Add("LRFD 6th Edition prior to 2013 Interims")
            cbo_LLDistCode.Items.Add("LRFD 8th Edition")
            ' True selects entry 0 and False selects entry 1. The handler maps back the same way
            ' and copies the result into the temp flag.
            Select Case .bIsLLDistPerLRFD5thEd    'LRFD Code for Live Load Distribution
                Case False
                    cbo_LLDistCode.SelectedIndex = 1
                Case True
                    cbo_LLDistCode.SelectedIndex = 0
            End Select

            ' Each assignment can raise its CheckedChanged handler, which writes the same value
            ' back. For the impact, surcharge and axle-spacing boxes, that handler also runs its
            ' enable pass.
            chk_DisregardLL.Checked = .bIsLLNeglectedForDeepFills
            chk_DisappearingAxle.Checked = .bIsDisappearingAxleEffectUsed
            chk_OverlappingAxleLoadsMerged.Checked = .bIsOverlappingAxleLoadsMerged
            chk_DistributeParallelToSpan.Checked = .bIsLLDistribParallelToSpan
            chk_LaneLoadApplied.Checked = .bIsLaneLoadApplied
            chk_IMApplied.Checked = .bIsIMApplied

            chk_ConstSurchargeDepth.Checked = .bIsConstSurchargeDepthUsed

            chk_VariableAxleSpacing.Checked = .bIsVariableAxleSpacingUsed

            ' Run explicitly because a checkbox already holding the loaded value raises no
            ' CheckedChanged, so its enable pass would otherwise be skipped.
            Update_DynLoads()
            Update_Surcharge()
            Update_VariableAxleSpacing()
        End With
        RefreshVehicleList()

    End Sub

#End Region

#Region "Vehicles and Truck List and Library"

    ''' <summary>
    ''' Rebuilds the checked list from the model in collection order. Each vehicle gets one entry,
    ''' labelled by name and checked when bIsLiveLoadItem is true. The other handlers match entries
    ''' back to vehicles by this name.
    ''' </summary>
    Public Sub RefreshVehicleList()
        Dim Vehicle As New cls_Vehicle

        chklst_Vehicles.Items.Clear()
        For Each Vehicle In frm_01_MainAppForm.TheCulvert.VehicleList
            chklst_Vehicles.Items.Add(Vehicle.strVehicleName, Vehicle.bIsLiveLoadItem)
        Next Vehicle
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the check state changes, so the new state is taken from e.NewValue.
    ''' The vehicle is identified by the list's selected item, and nothing is updated while no item
    ''' is selected.
    ''' </summary>
    Private Sub chklst_Vehicles_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles chklst_Vehicles.ItemCheck

        If IsNothing(chklst_Vehicles.SelectedItem) = False Then
            Dim VehicleName As String = chklst_Vehicles.SelectedItem.ToString()
            Dim OnLiveList As Boolean
            If e.NewValue = CheckState.Checked Then
                OnLiveList = True
            Else
                OnLiveList = False
            End If
            UpdateVehicleList(VehicleName, OnLiveList)
        End If

    End Sub

    ''' <summary>
    ''' Sets the live-load flag on every vehicle whose name equals the given one. Repeated names all
    ''' change together, and an unknown name changes nothing.
    ''' </summary>
    Public Sub UpdateVehicleList(ByVal VehicleName As String, ByVal OnLiveList As Boolean)
        Dim Vehicle As cls_Vehicle

        For Each Vehicle In frm_01_MainAppForm.TheCulvert.VehicleList
            If Vehicle.strVehicleName = VehicleName Then
                Vehicle.bIsLiveLoadItem = OnLiveList
            End If
        Next Vehicle
    End Sub

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click

        ' Closing performs no save of its own. Values reach the model only through the change and
        ' LostFocus handlers.
        Me.Close()

    End Sub
    ''' <summary>
    ''' Writes the defaults into the model first and then reloads the form from it, so the controls
    ''' and the handlers they raise agree with the defaults. The factor 1.15 reloads as combo index
    ''' 1. Both LRFD code flags become False, which reloads as the second code entry. The surcharge
    ''' depth and the vehicle list are not among the reset values and keep their contents.
    ''' </summary>
    Private Sub btn_RestoreDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_RestoreDefaults.Click

        With frm_01_MainAppForm.TheCulvert.LiveLoad
            .dblTirePatchLength = 10.0
            .dblTirePatchWidth = 20.0
            .dblMaxStepDist = 12.0
            .iMaxPercentIM = 33
            .dblMaxFillDepthIMIO = 8.0
            .dblAxleSpacingIncrementIO = 4.0
        End With

        frm_01_MainAppForm.TheCulvert.Materials.dblFillInterFactor = 1.15

        With frm_01_MainAppForm.TheCulvert.CulvertOptions
            .bIsLLSoilPressDistribTriangular = True
            .bIsLLNeglectedForDeepFills = True
            .bIsDisappearingAxleEffectUsed = True
            .bIsOverlappingAxleLoadsMerged = True
            .bIsLLDistribParallelToSpan = True
            .bIsLaneLoadApplied = False
            .bIsIMApplied = True
            .bIsConstSurchargeDepthUsed = False
            .bIsVariableAxleSpacingUsed = True
            .bIsLLDistPerLRFD5thEd = False
            .bTempIsLLDistPerLRFD5thEd = False
        End With

        frm_09_LiveLoadEditor_LoadValues()

    End Sub
    ''' <summary>
    ''' The editor is a child window of the main form and is switched to add mode after it is shown.
    ''' This handler does not rebuild the list here.
    ''' </summary>
    Private Sub btn_AddTruck_Click(sender As Object, e As EventArgs) Handles btn_AddTruck.Click
        frm_10_VehicleEditor.MdiParent = frm_01_MainAppForm
        frm_10_VehicleEditor.Show()
        frm_10_VehicleEditor.Form_LoadAdd()
    End Sub
    Private Sub btn_LoadLibrary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_LoadLibrary.Click

        ' The Using block disposes the dialog. Cancelling changes nothing, including the
        ' remembered directory.
        Using NewOpenFile As New OpenFileDialog
            NewOpenFile.Title = "Opening Truck Library"
            NewOpenFile.InitialDirectory = AppInfo.LastDirectoryForFileAccess
            NewOpenFile.Filter = "Truck Libraries (*.trk)|*.trk|All Files (*.*)|*.*"
            If NewOpenFile.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' The returned collection replaces the culvert's list. The directory and file name
                ' are remembered only after a file was chosen, and the checked list is then
                ' rebuilt from the new list.
                frm_01_MainAppForm.TheCulvert.VehicleList = AddLibraryToVehicleList(NewOpenFile.FileName)
                AppInfo.LastDirectoryForFileAccess = My.Computer.FileSystem.GetFileInfo(NewOpenFile.FileName).DirectoryName
                AppInfo.VehicleFile = NewOpenFile.FileName
                RefreshVehicleList()
            End If
        End Using

    End Sub

    ''' <summary>
    ''' Each library vehicle is passed to AppendVehicleWithCheck against the current VehicleList,
    ''' and only the collection from the last call is returned. If the file yields no vehicles, the
    ''' loop never runs and the current VehicleList is returned unchanged.
    ''' </summary>
    Public Function AddLibraryToVehicleList(ByVal Fname) As Collection

        Dim TempList As Collection = frm_01_MainAppForm.TheCulvert.VehicleList
        Dim Vehicle As cls_Vehicle
        ' Fname is declared without a type, so it reaches ReadVehicleFile as Object.
        Dim NewList As New Collection

        ' Reading Vehicle List from Truck Library
        NewList = ReadVehicleFile(Fname)

        For Each Vehicle In NewList
            TempList = AppendVehicleWithCheck(frm_01_MainAppForm.TheCulvert.VehicleList, Vehicle)
        Next
        AddLibraryToVehicleList = TempList

    End Function
    ''' <summary>
    ''' The guards run in order: first the no-selection check, then each built-in vehicle name. Each
    ''' guard shows a message and exits, leaving the model untouched. Only a name that passes every
    ''' test reaches the confirmation prompt.
    ''' </summary>
    Private Sub btn_DeleteTruck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_DeleteTruck.Click

        Dim vItem As Object
        Dim MyMsg As String
        Dim MyTitle As String
        Dim ListIndex As Integer

        Dim VehicleEditor As New cls_Vehicle

        vItem = chklst_Vehicles.SelectedItem
        ' vItem is Object, so these comparisons are late-bound. With no selection the test for
        ' Nothing succeeds; otherwise the selected entry is compared with each built-in name in
        ' turn.
        If vItem = Nothing Then
            MyMsg = "Select truck from list to delete."
            MyTitle = "Delete Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If

        ' Built-in vehicles are protected only by exact name match, so a copy saved under another
        ' name, such as "HL93 Truck 2", passes every test and can be deleted.
        If vItem = "HL93 Truck" Then
            MyMsg = "HL93 Truck cannot be deleted from list."
            MyTitle = "Delete Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If

        If vItem = "HL93 Tandem" Then
            MyMsg = "HL93 Tandem cannot be deleted from list."
            MyTitle = "Delete Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "HS20 Truck" Then
            MyMsg = "HS20 Truck cannot be deleted from list."
            MyTitle = "Delete Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "HS20 Alternate Military" Then
            MyMsg = "HS20 Alternate Military cannot be deleted from list."
            MyTitle = "Delete Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "SU4 Truck" Then
            MyMsg = "SU4 Truck cannot be deleted from list."
            MyTitle = "Delete Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "SU5 Truck" Then
            MyMsg = "SU5 Truck cannot be deleted from list."
            MyTitle = "Delete Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "SU6 Truck" Then
            MyMsg = "SU6 Truck cannot be deleted from list."
            MyTitle = "Delete Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "SU7 Truck" Then
            MyMsg = "SU7 Truck cannot be deleted from list."
            MyTitle = "Delete Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "SU8 Truck" Then
            MyMsg = "SU8 Truck cannot be deleted from list."
            MyTitle = "Delete Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "Type 4" Then
            MyMsg = "Type 4 cannot be deleted from list."
            MyTitle = "Delete Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "Type 3S3A" Then
            MyMsg = "Type 3S3A cannot be deleted from list."
            MyTitle = "Delete Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "Type 3-3" Then
            MyMsg = "Type 3-3 cannot be deleted from list."
            MyTitle = "Delete Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If

        If vItem = "Type 3S3B" Then
            MyMsg = "Type 3S3B cannot be deleted from list."
            MyTitle = "Delete Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "Type 4S3" Then
            MyMsg = "Type 4S3 cannot be deleted from list."
            MyTitle = "Delete Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "Type 5-2" Then
            MyMsg = "Type 5-2 cannot be deleted from list."
            MyTitle = "Delete Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "90 kip 6-Axle" Then
            MyMsg = "90 kip 6-Axle cannot be deleted from list."
            MyTitle = "Delete Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "136 kip (A) 7-Axle" Then
            MyMsg = "136 kip (A) 7-Axle cannot be deleted from list."
            MyTitle = "Delete Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "136 kip (B) 7-Axle" Then
            MyMsg = "136 kip (B) 7-Axle cannot be deleted from list."
            MyTitle = "Delete Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "156 kip 8-Axle" Then
            MyMsg = "156 kip 8-Axle cannot be deleted from list."
            MyTitle = "Delete Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "EV2" Then
            MyMsg = "EV2 cannot be deleted from list."
            MyTitle = "Delete Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "EV3" Then
            MyMsg = "EV3 cannot be deleted from list."
            MyTitle = "Delete Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If

        ' The selected entry is read again as a String and shown in the OK/Cancel prompt. Only OK
        ' removes anything.
        Dim SelectedVehicle As String = chklst_Vehicles.SelectedItem
        If MsgBox("Delete " & SelectedVehicle & "?", MsgBoxStyle.OkCancel, "Delete Truck") = vbOK Then
            ' Collection.Remove with a String argument removes by key, so this relies on each
            ' vehicle having been stored under its name as key.
            frm_01_MainAppForm.TheCulvert.VehicleList.Remove(SelectedVehicle)
        End If

        ' Runs whether or not the deletion was confirmed, so the list always matches the model
        ' afterwards.
        RefreshVehicleList()

    End Sub
    ''' <summary>
    ''' Writes the culvert's whole vehicle list, checked or not, to the chosen file. The dialog
    ''' starts in the last used directory with the last loaded or saved file name. Both are updated
    ''' only after OK.
    ''' </summary>
    Private Sub btn_SaveLibrary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SaveLibrary.Click

        Dim VehicleList As New Collection

        VehicleList = frm_01_MainAppForm.TheCulvert.VehicleList

        Using newSaveFile As New SaveFileDialog
            newSaveFile.Title = "Saving Truck Library"
            newSaveFile.InitialDirectory = AppInfo.LastDirectoryForFileAccess
            newSaveFile.FileName = AppInfo.VehicleFile
            newSaveFile.Filter = "Vehicle Files (*.trk)|*.trk|All Files (*.*)|*.*"
            If newSaveFile.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                WriteVehicleFile(newSaveFile.FileName, VehicleList)
                AppInfo.LastDirectoryForFileAccess = My.Computer.FileSystem.GetFileInfo(newSaveFile.FileName).DirectoryName
                AppInfo.VehicleFile = newSaveFile.FileName
            End If
        End Using

    End Sub

    ''' <summary>
    ''' Same guard sequence as delete, with edit wording. A vehicle that passes the guards is
    ''' fetched by name and handed to the editor.
    ''' </summary>
    Private Sub btn_EditTruck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_EditTruck.Click

        Dim vItem As Object
        Dim MyMsg As String
        Dim MyTitle As String
        Dim VehicleName As String

        Dim TruckEditor As New cls_Vehicle

        vItem = chklst_Vehicles.SelectedItem
        If vItem = Nothing Then
            MyMsg = "Select truck from list to edit."
            MyTitle = "Edit Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If

        If vItem = "HL93 Truck" Then
            MyMsg = "HL93 Truck cannot be edited."
            MyTitle = "Edit Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If

        If vItem = "HL93 Tandem" Then
            MyMsg = "HL93 Tandem cannot be edited."
            MyTitle = "Edit Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "HS20 Truck" Then
            MyMsg = "HS20 Truck cannot be edited."
            MyTitle = "Edit Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "HS20 Alternate Military" Then
            MyMsg = "HS20 Alternate Military cannot be edited."
            MyTitle = "Edit Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "SU4 Truck" Then
            MyMsg = "SU4 Truck cannot be edited."
            MyTitle = "Edit Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "SU5 Truck" Then
            MyMsg = "SU5 Truck cannot be edited."
            MyTitle = "Edit Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "SU6 Truck" Then
            MyMsg = "SU6 Truck cannot be edited."
            MyTitle = "Edit Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "SU7 Truck" Then
            MyMsg = "SU7 Truck cannot be edited."
            MyTitle = "Edit Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "SU8 Truck" Then
            MyMsg = "SU8 Truck cannot be edited."
            MyTitle = "Edit Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "Type 4" Then
            MyMsg = "Type 4 cannot be edited."
            MyTitle = "Edit Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "Type 3S3A" Then
            MyMsg = "Type 3S3A cannot be edited."
            MyTitle = "Edit Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If

        If vItem = "Type 3-3" Then
            MyMsg = "Type 3-3 cannot be edited."
            MyTitle = "Edit Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "Type 3S3B" Then
            MyMsg = "Type 3S3B cannot be edited."
            MyTitle = "Edit Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "Type 4S3" Then
            MyMsg = "Type 4S3 cannot be edited."
            MyTitle = "Edit Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "Type 5-2" Then
            MyMsg = "Type 5-2 cannot be edited."
            MyTitle = "Edit Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "90 kip 6-Axle" Then
            MyMsg = "90 kip 6-Axle cannot be edited."
            MyTitle = "Edit Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "136 kip (A) 7-Axle" Then
            MyMsg = "136 kip (A) 7-Axle cannot be edited."
            MyTitle = "Edit Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "136 kip (B) 7-Axle" Then
            MyMsg = "136 kip (B) 7-Axle cannot be edited."
            MyTitle = "Edit Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "156 kip 8-Axle" Then
            MyMsg = "156 kip 8-Axle cannot be edited."
            MyTitle = "Edit Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "EV2" Then
            MyMsg = "EV2 cannot be edited."
            MyTitle = "Edit Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If
        If vItem = "EV3" Then
            MyMsg = "EV3 cannot be edited."
            MyTitle = "Edit Truck"
            MsgBox(MyMsg, MsgBoxStyle.OkOnly, MyTitle)
            Exit Sub
        End If

        VehicleName = chklst_Vehicles.SelectedItem

        ' Item with a String argument looks up by key, so the selected name must be the vehicle's
        ' key in the collection. The fetched reference replaces the cls_Vehicle created above and
        ' is what the editor receives.
        TruckEditor = frm_01_MainAppForm.TheCulvert.VehicleList.Item(VehicleName)

        frm_10_VehicleEditor.MdiParent = frm_01_MainAppForm
        frm_10_VehicleEditor.Show()
        ' The editor is shown first and then given both the name and the vehicle. Any list refresh
        ' after editing is left to code outside this handler.
        frm_10_VehicleEditor.Form_LoadEdit(VehicleName, TruckEditor)


    End Sub

#End Region

#Region "Save and Update Numeric Textboxes"
    ' Fill Interaction Factor
    Private Sub ntxt_FillInterFactor_LostFocus(sender As Object, e As EventArgs) Handles ntxt_FillInterFactor.LostFocus
        ' Each LostFocus handler commits its box to the model through implicit conversion from
        ' text. A typed value reaches the model only when focus leaves the box. This box can take
        ' focus only while enabled, so under the enable rules above the custom entry is then
        ' selected.
        frm_01_MainAppForm.TheCulvert.Materials.dblFillInterFactor = ntxt_FillInterFactor.Text
    End Sub
    ' Tire Patch Length
    Private Sub ntxt_TirePatchLength_LostFocus(sender As Object, e As EventArgs) Handles ntxt_TirePatchLength.LostFocus
        ' Stored on LiveLoad; the defaults restore this to 10.0.
        frm_01_MainAppForm.TheCulvert.LiveLoad.dblTirePatchLength = ntxt_TirePatchLength.Text
    End Sub
    ' Tire Patch Width
    Private Sub ntxt_TirePatchWidth_LostFocus(sender As Object, e As EventArgs) Handles ntxt_TirePatchWidth.LostFocus
        ' Stored on LiveLoad; the defaults restore this to 20.0.
        frm_01_MainAppForm.TheCulvert.LiveLoad.dblTirePatchWidth = ntxt_TirePatchWidth.Text
    End Sub
    ' Max. Step Distance
    Private Sub ntxt_MaxStepDist_LostFocus(sender As Object, e As EventArgs) Handles ntxt_MaxStepDist.LostFocus
        ' Stored on LiveLoad; the defaults restore this to 12.0.
        frm_01_MainAppForm.TheCulvert.LiveLoad.dblMaxStepDist = ntxt_MaxStepDist.Text
    End Sub
    ' Max. Percentage of Live Load
    Private Sub ntxt_MaxPercentIM_LostFocus(sender As Object, e As EventArgs) Handles ntxt_MaxPercentIM.LostFocus
        ' The target is an Integer, so a fractional entry is converted to a whole number on
        ' storing.
        frm_01_MainAppForm.TheCulvert.LiveLoad.iMaxPercentIM = ntxt_MaxPercentIM.Text
    End Sub
    ' Fill Depth for Max Percentage of Live Load
    Private Sub ntxt_MaxFillDepthIM_LostFocus(sender As Object, e As EventArgs) Handles ntxt_MaxFillDepthIM.LostFocus
        ' One of the two impact inputs that Update_DynLoads enables or disables.
        frm_01_MainAppForm.TheCulvert.LiveLoad.dblMaxFillDepthIMIO = ntxt_MaxFillDepthIM.Text
    End Sub
    ' Axle Spacing Increment
    Private Sub ntxt_AxleSpacingIncrement_LostFocus(sender As Object, e As EventArgs) Handles ntxt_AxleSpacingIncrement.LostFocus
        ' Editable only while variable axle spacing is ticked.
        frm_01_MainAppForm.TheCulvert.LiveLoad.dblAxleSpacingIncrementIO = ntxt_AxleSpacingIncrement.Text
    End Sub
    ' Depth of Const Surcharge from Live Loads
    Private Sub ntxt_ConstSurchargeDepth_LostFocus(sender As Object, e As EventArgs) Handles ntxt_ConstSurchargeDepth.LostFocus
        ' Stored on Materials alongside the fill factor, and editable only while the constant
        ' surcharge checkbox is ticked.
        frm_01_MainAppForm.TheCulvert.Materials.dblUserSurchargeDepthIO = ntxt_ConstSurchargeDepth.Text
    End Sub
#End Region

#Region "Save and Update Comboboxes"
    ''' <summary>
    ''' Index 0 stores triangular as True and index 1 stores False. Index -1 leaves the flag
    ''' unchanged.
    ''' </summary>
    Private Sub cbo_LLSoilPressDistrib_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_LLSoilPressDistrib.SelectedIndexChanged
        ' Live Load Soil Pressure Distribution
        With frm_01_MainAppForm.TheCulvert.CulvertOptions
            Select Case cbo_LLSoilPressDistrib.SelectedIndex
                Case 0
                    .bIsLLSoilPressDistribTriangular = True
                Case 1
                    .bIsLLSoilPressDistribTriangular = False
            End Select
        End With
    End Sub

    ''' <summary>
    ''' The temp flag is copied after every change, including index -1, which leaves the main flag
    ''' alone. Both flags therefore stay equal after any selection event.
    ''' </summary>
    Private Sub cbo_LLDistCode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_LLDistCode.SelectedIndexChanged
        With frm_01_MainAppForm.TheCulvert.CulvertOptions
            Select Case cbo_LLDistCode.SelectedIndex
                Case 0     'LRFD Code for Live Load Distribution
                    .bIsLLDistPerLRFD5thEd = True
                Case 1
                    .bIsLLDistPerLRFD5thEd = False
            End Select
            .bTempIsLLDistPerLRFD5thEd = .bIsLLDistPerLRFD5thEd 'LRFD Code for Live Load Distribution
        End With
    End Sub
#End Region

#Region "Save Checkboxes"
    ''' <summary>
    ''' This and the following checkboxes only store their state. They drive no enable logic on this
    ''' form.
    ''' </summary>
    Private Sub chk_DisregardLL_CheckedChanged(sender As Object, e As EventArgs) Handles chk_DisregardLL.CheckedChanged
        ' Neglect Live Loads as Permitted by Code
        frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsLLNeglectedForDeepFills = chk_DisregardLL.Checked
    End Sub
    Private Sub chk_DisappearingAxle_CheckedChanged(sender As Object, e As EventArgs) Handles chk_DisappearingAxle.CheckedChanged
        ' Account for Disappearing Axle Effect
        frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsDisappearingAxleEffectUsed = chk_DisappearingAxle.Checked
    End Sub
    ''' <summary>
    ''' Stored on CulvertOptions and restored to True by the defaults.
    ''' </summary>
    Private Sub chk_OverlappingAxleLoadsMerged_CheckedChanged(sender As Object, e As EventArgs) Handles chk_OverlappingAxleLoadsMerged.CheckedChanged
        ' Merge Overlapping Distributed Axle Loads
        frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsOverlappingAxleLoadsMerged = chk_OverlappingAxleLoadsMerged.Checked
    End Sub
    ''' <summary>
    ''' Stored on CulvertOptions and restored to True by the defaults.
    ''' </summary>
    Private Sub chk_DistributeParallelToSpan_CheckedChanged(sender As Object, e As EventArgs) Handles chk_DistributeParallelToSpan.CheckedChanged
        ' Distribute Axle Loads Parallel to Span for Fill Heights < 2 ft
        frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsLLDistribParallelToSpan = chk_DistributeParallelToSpan.Checked
    End Sub
    ''' <summary>
    ''' The only checkbox here whose default is False.
    ''' </summary>
    Private Sub chk_LaneLoadApplied_CheckedChanged(sender As Object, e As EventArgs) Handles chk_LaneLoadApplied.CheckedChanged
        ' Include HL93 Lane Loading
        frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsLaneLoadApplied = chk_LaneLoadApplied.Checked
    End Sub
#End Region

End Class
