''' <summary>
''' Adds or edits a user truck, opened modeless by the Live Load form's Add Truck and Edit Truck
''' buttons. Save writes the truck into frm_01_MainAppForm.TheCulvert.VehicleList itself (keyed
''' by name) and refreshes the Live Load list when that form is open; Cancel writes nothing.
''' Weights are in kip, and the spacing of axle i is the gap to axle i + 1 in ft.
''' </summary>
Public Class frm_10_VehicleEditor

    ' The key of the truck being edited and the truck itself (the live object of the list); an
    ' empty name and Nothing while adding.
    Private m_EditName As String = ""
    Private m_Truck As cls_Vehicle

    ''' <summary>
    ''' Clears the controls for a new truck.
    ''' </summary>
    Public Sub Form_LoadAdd()
        m_EditName = ""
        m_Truck = Nothing

        Me.Text = "Add Truck"
        txt_VehicleName.Text = ""
        cbo_VehicleType.SelectedItem = "Design"
        dgv_Axles.Rows.Clear()
        nud_NoOfAxles.Value = 2
        SetAxleRows()
    End Sub

    ''' <summary>
    ''' Shows the values of the truck stored in the list under VehicleName.
    ''' </summary>
    Public Sub Form_LoadEdit(ByVal VehicleName As String, ByVal TruckEditor As cls_Vehicle)
        m_EditName = VehicleName
        m_Truck = TruckEditor

        Me.Text = "Edit Truck"
        txt_VehicleName.Text = TruckEditor.strVehicleName
        cbo_VehicleType.SelectedItem = TruckEditor.strVehicleType
        dgv_Axles.Rows.Clear()
        nud_NoOfAxles.Value = TruckEditor.iNoOfAxles
        SetAxleRows()
        For i As Integer = 0 To TruckEditor.iNoOfAxles - 1
            dgv_Axles.Rows(i).Cells(1).Value = TruckEditor.dblAxleWeightsIO(i)
            If i < TruckEditor.iNoOfAxles - 1 Then
                dgv_Axles.Rows(i).Cells(2).Value = TruckEditor.dblAxleSpacingIO(i)
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Gives the grid one row per axle, keeping the values of the rows that remain. The last
    ''' axle has no spacing.
    ''' </summary>
    Private Sub SetAxleRows()
        Dim n As Integer = nud_NoOfAxles.Value

        Do While dgv_Axles.Rows.Count > n
            dgv_Axles.Rows.RemoveAt(dgv_Axles.Rows.Count - 1)
        Loop
        Do While dgv_Axles.Rows.Count < n
            dgv_Axles.Rows.Add(dgv_Axles.Rows.Count + 1, "", "")
        Loop
        For i As Integer = 0 To n - 1
            dgv_Axles.Rows(i).Cells(2).ReadOnly = (i = n - 1)
            If i = n - 1 Then dgv_Axles.Rows(i).Cells(2).Value = ""
        Next i
    End Sub

    Private Sub nud_NoOfAxles_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_NoOfAxles.ValueChanged
        SetAxleRows()
    End Sub

    ''' <summary>
    ''' Checks the entries and, if they pass, writes the truck into the vehicle list. Returns the
    ''' reason for refusing, or "" when the truck was written. A name already used by another
    ''' vehicle is refused, since the list is keyed by name (ignoring case).
    ''' </summary>
    Friend Function SaveTruck() As String
        Dim VehicleList As Collection = frm_01_MainAppForm.TheCulvert.VehicleList
        Dim VehicleName As String = Trim(txt_VehicleName.Text)
        Dim n As Integer = nud_NoOfAxles.Value
        Dim Weights(9) As Double
        Dim Spacings(9) As Double
        Dim Truck As cls_Vehicle
        Dim Position As Integer

        If VehicleName = "" Then Return "Enter a truck name."
        If String.Compare(VehicleName, m_EditName, True) <> 0 AndAlso VehicleList.Contains(VehicleName) Then
            Return "A vehicle named " & VehicleName & " already exists. Enter another name."
        End If
        If n < 1 Or n > 10 Then Return "The number of axles must be 1 to 10."
        For i As Integer = 0 To n - 1
            If Not IsNumeric(dgv_Axles.Rows(i).Cells(1).Value) OrElse CDbl(dgv_Axles.Rows(i).Cells(1).Value) <= 0 Then
                Return "The weight of axle " & (i + 1) & " must be a number greater than 0."
            End If
            Weights(i) = CDbl(dgv_Axles.Rows(i).Cells(1).Value)
            If i < n - 1 Then
                If Not IsNumeric(dgv_Axles.Rows(i).Cells(2).Value) OrElse CDbl(dgv_Axles.Rows(i).Cells(2).Value) <= 0 Then
                    Return "The spacing after axle " & (i + 1) & " must be a number greater than 0."
                End If
                Spacings(i) = CDbl(dgv_Axles.Rows(i).Cells(2).Value)
            End If
        Next i

        ' A new truck starts unticked; an edited one keeps its place and its live load tick.
        If m_Truck Is Nothing Then
            Truck = New cls_Vehicle
        Else
            Truck = m_Truck
        End If
        Truck.strVehicleName = VehicleName
        Truck.strVehicleType = cbo_VehicleType.SelectedItem
        Truck.iNoOfAxles = n
        Truck.bIsCodeVehicle = False
        Truck.bIsInternalVehicle = False
        For i As Integer = 0 To 9
            Truck.dblAxleWeightsIO(i) = Weights(i)
            Truck.dblAxleSpacingIO(i) = Spacings(i)
        Next i

        If m_Truck Is Nothing Then
            VehicleList.Add(Truck, VehicleName)
        ElseIf VehicleName <> m_EditName Then
            ' Collection keys cannot change, so a rename takes the truck out and puts it back at
            ' the same place under the new key.
            For Position = 1 To VehicleList.Count
                If VehicleList(Position) Is Truck Then Exit For
            Next Position
            VehicleList.Remove(m_EditName)
            If Position <= VehicleList.Count Then
                VehicleList.Add(Truck, VehicleName, Before:=Position)
            Else
                VehicleList.Add(Truck, VehicleName)
            End If
        End If
        m_EditName = VehicleName
        m_Truck = Truck

        Return ""
    End Function

    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Dim ErrMsg As String

        ' Ends the edit of the current cell so its text is in the grid.
        dgv_Axles.EndEdit()
        ErrMsg = SaveTruck()
        If ErrMsg <> "" Then
            MsgBox(ErrMsg, MsgBoxStyle.OkOnly, "Data Entry Error")
            Exit Sub
        End If

        ' The default instance is not touched when the Live Load form is closed, since that would
        ' create a hidden one.
        If Application.OpenForms("frm_09_LiveLoad") IsNot Nothing Then
            CType(Application.OpenForms("frm_09_LiveLoad"), frm_09_LiveLoad).RefreshVehicleList()
        End If
        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub

End Class
