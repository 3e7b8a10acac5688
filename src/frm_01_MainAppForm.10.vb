' Prompts to save before a new project and runs load ratings on the shared TheCulvert object.
' RunLoadRating rates the culvert as it stands, with each thickness reset to its minimum.
' RateDesign first overwrites TheCulvert's geometry and all fourteen reinforcement ratings with
' the values passed in. Both methods call CalcCode.ConvertInput before a Perform routine, so the
' rating works on freshly converted input.
Partial Public Class frm_01_MainAppForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks Yes/No/Cancel only when the project file exists and has unsaved changes, or when it
    ''' does not exist and the new file has changes. In every other case the function falls through
    ''' and returns the default MsgBoxResult value 0, which matches none of the dialog's answers.
    ''' </summary>
    Private Function SaveFileDialog() As MsgBoxResult

        If System.IO.File.Exists(AppInfo.ProjectFile) Then
            If FileIO.CheckSavedFileForChanges(AppInfo.ProjectFile) Then
                Return MsgBox("Do you want to save changes to " + AppInfo.ProjectFile.ToString + "?", MsgBoxStyle.YesNoCancel, "New Project")
            End If
        ElseIf CheckForChangesToNewFile() Then
            Return MsgBox("Do you want to save file?", MsgBoxStyle.YesNoCancel, "New Project")
        End If

    End Function

    Public Sub RunLoadRating()

        Dim MyCtrl As Control
        Dim MyForm As Form

        ' With no open MDI child, MyForm is Nothing and refocusing is skipped.
        MyForm = ActiveMdiChild
        If MyForm IsNot Nothing Then
            MyCtrl = MyForm.ActiveControl
            RefocusCurrentControl(MyForm, MyCtrl)
        End If

        With TheCulvert
            ' Each thickness is set to its stored minimum, discarding values left from an earlier
            ' rating, so this rating always starts from minimum section sizes.
            .Geometry.dblSlabThick = .Geometry.dblMinSlabThick
            .Geometry.dblFloorThick = .Geometry.dblMinFloorThick
            .Geometry.dblExtWallThick = .Geometry.dblMinExtWallThick
            .Geometry.dblIntWallThick = .Geometry.dblMinIntWallThick
        End With

        CalcCode.ConvertInput(TheCulvert)

        If TheCulvert.CulvertOptions.bIsRatingMethodLRFR Then
            CalcCode.PerformLRFR(TheCulvert)
        Else
            CalcCode.PerformLFR(TheCulvert)
        End If

    End Sub

    Public Sub RateDesign(MyGeometry As cls_Geometry, MySlabRatingTopCorner As cls_RatingReinf, MySlabRatingTopLtWall As cls_RatingReinf, MySlabRatingTopRtWall As cls_RatingReinf, MySlabRatingBtmExt As cls_RatingReinf, MySlabRatingBtmInt As cls_RatingReinf, MyFloorRatingBtmCorner As cls_RatingReinf, MyFloorRatingBtmLtWall As cls_RatingReinf, MyFloorRatingBtmRtWall As cls_RatingReinf, MyFloorRatingTopExt As cls_RatingReinf, MyFloorRatingTopInt As cls_RatingReinf, MyExtWallRatingTopCorner As cls_RatingReinf, MyExtWallRatingBtmCorner As cls_RatingReinf, MyExtWallRatingMidHeight As cls_RatingReinf, MyIntWallRating As cls_RatingReinf)

        With TheCulvert
            .Geometry.dblFillDepthIO = MyGeometry.dblFillDepthIO
            .Geometry.iNoOfCells = MyGeometry.iNoOfCells
            .Geometry.dblCellSpanIO = MyGeometry.dblCellSpanIO
            .Geometry.dblCellHeightIO = MyGeometry.dblCellHeightIO
            ' Thicknesses come from the supplied geometry rather than the minimums RunLoadRating
            ' uses. Geometry fields not copied here keep whatever TheCulvert already held.
            .Geometry.dblSlabThick = MyGeometry.dblSlabThick
            .Geometry.dblFloorThick = MyGeometry.dblFloorThick
            .Geometry.dblExtWallThick = MyGeometry.dblExtWallThick
            .Geometry.dblIntWallThick = MyGeometry.dblIntWallThick
            .SlabRatingTopCorner = MySlabRatingTopCorner
            .SlabRatingTopLtWall = MySlabRatingTopLtWall
            .SlabRatingTopRtWall = MySlabRatingTopRtWall
            .SlabRatingBtmExt = MySlabRatingBtmExt
            .SlabRatingBtmInt = MySlabRatingBtmInt
            .FloorRatingBtmCorner = MyFloorRatingBtmCorner
            .FloorRatingBtmLtWall = MyFloorRatingBtmLtWall
            .FloorRatingBtmRtWall = MyFloorRatingBtmRtWall
            .FloorRatingTopExt = MyFloorRatingTopExt
            .FloorRatingTopInt = MyFloorRatingTopInt
            .ExtWallRatingTopCorner = MyExtWallRatingTopCorner
            .ExtWallRatingBtmCorner = MyExtWallRatingBtmCorner
            .ExtWallRatingMidHeight = MyExtWallRatingMidHeight
            .IntWallRating = MyIntWallRating
        End With

        CalcCode.ConvertInput(TheCulvert)
        ' Unlike RunLoadRating, this ignores bIsRatingMethodLRFR and always rates by LRFR.
        CalcCode.PerformLRFR(TheCulvert)

    End Sub

End Class
