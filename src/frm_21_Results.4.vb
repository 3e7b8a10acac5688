' Displays a culvert's design-check reports and loads its computed reinforcement results into the
' results grid. The two button handlers take the long or the short check report from the shared
' TheCulvert object on frm_01_MainAppForm. If the report has no name, they ask the user to run the
' check; otherwise OpenReport writes the report text to a file under the ReportPath preference and
' opens that file in Notepad. Select_And_Populate_Single and Select_And_Populate_Twin bind the
' grid to the single-cell or twin-cell binding source, copy geometry, bar and quantity values from
' TheCulvert onto a grid-operations object, and then append one row to the named dataset in
' ResultsGridViewDataSets. All four read whatever TheCulvert holds at the moment of the call.
Partial Public Class frm_21_Results
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Run btn_LongCheckReport_Click when btn_LongCheckReport is clicked.
    ''' </summary>
    ''' <param name="sender">source of the click event</param>
    ''' <param name="e">event data</param>
    Private Sub btn_LongCheckReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_LongCheckReport.Click

        Dim LongReport As New cls_Report

        ' The report is read from the shared culvert object on the main form, so it holds whatever
        ' the most recent design check stored there.
        LongReport = frm_01_MainAppForm.TheCulvert.LongCheckReport
        ' An empty report name is taken to mean that no check has produced a report yet. In VB the
        ' = comparison treats a Nothing string as equal to "", so an unset name also leads to the
        ' prompt.
        If LongReport.strReportName = "" Then
            MsgBox("Select data row to check and press Run Design Check button.", _
                   MsgBoxStyle.OkOnly, "Design Check Report")
        Else
            ' OpenReport uses the report name as the file name, which is why the empty-name case
            ' has to be filtered out before this call.
            OpenReport(LongReport)
        End If

    End Sub

    ''' <summary>
    ''' Run btn_ShortCheckReport_Click when btn_ShortCheckReport is clicked.
    ''' </summary>
    ''' <param name="sender">source of the click event</param>
    ''' <param name="e">event data</param>
    Private Sub btn_ShortCheckReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ShortCheckReport.Click

        Dim ShortReport As New cls_Report

        ' The short report comes from the same shared culvert object and goes through the same
        ' empty-name test and OpenReport path as the long report.
        ShortReport = frm_01_MainAppForm.TheCulvert.ShortCheckReport
        If ShortReport.strReportName = "" Then
            MsgBox("Select data row to check and press Run Design Check button.", _
                   MsgBoxStyle.OkOnly, "Design Check Report")
        Else
            OpenReport(ShortReport)
        End If

    End Sub

    ''' <summary>
    ''' The report text is written to disk first and then shown in Notepad, so the file must be
    ''' complete before Notepad starts. Exceptions from creating or writing the file are not caught
    ''' here, and when one occurs Notepad is never launched.
    ''' </summary>
    Friend Sub OpenReport(ByVal MyReport As cls_Report)
        ' Opens and displays a Design Check Report in notepad

        Dim FullReportName As String
        Dim ReportWriter As System.IO.StreamWriter

        ' GetFullPath resolves a relative ReportPath against the process's current directory. For
        ' example, "Reports" becomes the current directory followed by \Reports.
        FullReportName = System.IO.Path.GetFullPath(frm_01_MainAppForm.ProgPrefs.ReportPath)
        ' The folder and the file name are joined with a literal backslash, so strReportName is
        ' placed directly inside that folder under the name it already has.
        FullReportName = FullReportName & "\" & MyReport.strReportName

        ' A StreamWriter built from only a path creates the file or overwrites it. Running a check
        ' again therefore replaces any earlier report that has the same name.
        ReportWriter = New System.IO.StreamWriter(FullReportName)
        ' WriteLine writes the whole report string and adds one line break after it.
        ReportWriter.WriteLine(MyReport.strReport)
        ' Close flushes the buffered text and releases the file. Without it, Notepad could open an
        ' empty or partial file, or find it still locked.
        ReportWriter.Close()

        Dim AMyProcessInfo As System.Diagnostics.ProcessStartInfo = New System.Diagnostics.ProcessStartInfo()
        AMyProcessInfo.FileName = "notepad.exe"
        AMyProcessInfo.Arguments = FullReportName
        ' Process.Start returns at once, so the form does not wait for Notepad. The saved report
        ' file stays on disk after Notepad closes.
        System.Diagnostics.Process.Start(AMyProcessInfo)


    End Sub

    ''' <summary>
    ''' iIndex is stored as the row's Index, and no other step uses it. The grid is rebound before
    ''' any values are staged, and the row is added only by the final call.
    ''' </summary>
    Public Sub Select_And_Populate_Single(ByVal iIndex As Integer)
        Dim aDataGridViewOperations As New cls_SingleDataGridViewOperations

        ' The same dgv_SingleReinfData grid also serves twin results, so each populate method sets
        ' its own binding source before adding a row.
        dgv_SingleReinfData.DataSource = RCBSingleDataSetBindingSource
        dgv_SingleReinfData.Refresh()
        dgv_SingleReinfData.RefreshEdit()

        With frm_01_MainAppForm.TheCulvert.Geometry
            aDataGridViewOperations.Index = iIndex

            Dim dblFill As Double
            ' The fill depth is divided by 12.0 and formatted to two decimals. For example, 54
            ' becomes 4.5 and is shown as "4.50".
            dblFill = (.dblFillDepth) / 12.0
            aDataGridViewOperations.DIM_FILL = dblFill.ToString("0.00")

            ' Span, height and the three thicknesses are passed as raw doubles. Unlike the fill,
            ' they get no formatting here.
            aDataGridViewOperations.DIM_S = .dblCellSpanIO
            aDataGridViewOperations.DIM_H = .dblCellHeightIO
            aDataGridViewOperations.DIM_A = .dblSlabThick
            aDataGridViewOperations.DIM_B = .dblFloorThick
            aDataGridViewOperations.DIM_C = .dblExtWallThick
        End With

        With frm_01_MainAppForm.TheCulvert.ReinfTable.a1
            ' DIM_D is not a geometry value. It is taken from the a1 bar's dblLastSpace.
            aDataGridViewOperations.DIM_D = .dblLastSpace
            aDataGridViewOperations.A1_SIZE = .iBarSize
            aDataGridViewOperations.A1_SP = .dblSpacing
            ' Bar lengths are held as integer inches and passed through
            ' MyStdFun.ConvertInchsToFeetInches before they reach the row.
            aDataGridViewOperations.A1_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
        End With

        With frm_01_MainAppForm.TheCulvert.ReinfTable.b1
            ' The b, e and f bar marks supply a bar count (iNumber) where other marks supply a
            ' length.
            aDataGridViewOperations.B1_SIZE = .iBarSize
            aDataGridViewOperations.B1_SP = .dblSpacing
            aDataGridViewOperations.B1_NO = .iNumber
        End With

        With frm_01_MainAppForm.TheCulvert.ReinfTable.e1
            aDataGridViewOperations.E1_SIZE = .iBarSize
            aDataGridViewOperations.E1_SP = .dblSpacing
            aDataGridViewOperations.E1_NO = .iNumber
        End With
        With frm_01_MainAppForm.TheCulvert.ReinfTable.e2
            aDataGridViewOperations.E2_SIZE = .iBarSize
            aDataGridViewOperations.E2_SP = .dblSpacing
            aDataGridViewOperations.E2_NO = .iNumber
        End With

        With frm_01_MainAppForm.TheCulvert.ReinfTable.f1
            aDataGridViewOperations.F1_SIZE = .iBarSize
            aDataGridViewOperations.F1_SP = .dblSpacing
            aDataGridViewOperations.F1_NO = .iNumber
        End With
        With frm_01_MainAppForm.TheCulvert.ReinfTable.f2
            aDataGridViewOperations.F2_SIZE = .iBarSize
            aDataGridViewOperations.F2_SP = .dblSpacing
            aDataGridViewOperations.F2_NO = .iNumber
        End With

        With frm_01_MainAppForm.TheCulvert.ReinfTable.k1
            aDataGridViewOperations.K1_SIZE = .iBarSize
            aDataGridViewOperations.K1_SP = .dblSpacing
            aDataGridViewOperations.K1_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
        End With
        With frm_01_MainAppForm.TheCulvert.ReinfTable.k2
            aDataGridViewOperations.K2_SIZE = .iBarSize
            aDataGridViewOperations.K2_SP = .dblSpacing
            aDataGridViewOperations.K2_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
            ' k2 and m2 are the bent bars in the single-cell layout, so only they add horizontal
            ' and vertical leg lengths.
            aDataGridViewOperations.K2_H = MyStdFun.ConvertInchsToFeetInches(.iHorizLegLength)
            aDataGridViewOperations.K2_V = MyStdFun.ConvertInchsToFeetInches(.iVertLegLength)
        End With

        With frm_01_MainAppForm.TheCulvert.ReinfTable.k9
            aDataGridViewOperations.K9_SIZE = .iBarSize
            aDataGridViewOperations.K9_SP = .dblSpacing
            aDataGridViewOperations.K9_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
        End With

        With frm_01_MainAppForm.TheCulvert.ReinfTable.m1
            aDataGridViewOperations.M1_SIZE = .iBarSize
            aDataGridViewOperations.M1_SP = .dblSpacing
            aDataGridViewOperations.M1_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
        End With
        With frm_01_MainAppForm.TheCulvert.ReinfTable.m2
            aDataGridViewOperations.M2_SIZE = .iBarSize
            aDataGridViewOperations.M2_SP = .dblSpacing
            aDataGridViewOperations.M2_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
            aDataGridViewOperations.M2_H = MyStdFun.ConvertInchsToFeetInches(.iHorizLegLength)
            aDataGridViewOperations.M2_V = MyStdFun.ConvertInchsToFeetInches(.iVertLegLength)
        End With

        With frm_01_MainAppForm.TheCulvert.ReinfTable.m9
            aDataGridViewOperations.M9_SIZE = .iBarSize
            aDataGridViewOperations.M9_SP = .dblSpacing
            aDataGridViewOperations.M9_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
        End With
        With frm_01_MainAppForm.TheCulvert.ReinfTable
            ' Concrete quantities are formatted to three decimals and steel weight per foot to
            ' two. For example, 1.23456 becomes "1.235". ToString with a format uses the current
            ' culture's decimal separator.
            aDataGridViewOperations.CONC_SLAB = .dblSlabConc.ToString("0.000")
            aDataGridViewOperations.CONC_FLOOR = .dblFloorConc.ToString("0.000")
            aDataGridViewOperations.CONC_WALLS = .dblWallsConc.ToString("0.000")
            aDataGridViewOperations.CONC_TOTAL = .dblTotalConc.ToString("0.000")
            aDataGridViewOperations.STEEL_LBSFT = .dblReinfWtPerFt.ToString("0.00")
        End With

        ' The staged values become a row in the dataset named "RCB_Single_Dataset" inside
        ' ResultsGridViewDataSets. The dataset name must match what Add_RCB_Single_DataRow
        ' expects.
        aDataGridViewOperations.Add_RCB_Single_DataRow(ResultsGridViewDataSets, "RCB_Single_Dataset")

    End Sub

    ''' <summary>
    ''' This follows the single-cell pattern, using cls_DoubleDataGridViewOperations and the twin
    ''' bar marks: a2, b2, k4, k6, k7, m4, m6 and m7 in addition to the shared marks. It also fills
    ''' the end dimensions DIM_E, DIM_U, DIM_W, DIM_X and DIM_Z.
    ''' </summary>
    Public Sub Select_And_Populate_Twin(ByVal iIndex As Integer)
        Dim aDataGridViewOperations As New cls_DoubleDataGridViewOperations

        ' The same grid is rebound to the twin binding source, which replaces the single-cell
        ' binding for as long as it is shown.
        dgv_SingleReinfData.DataSource = RCBTwinDataSetBindingSource
        dgv_SingleReinfData.Refresh()
        dgv_SingleReinfData.RefreshEdit()

        With frm_01_MainAppForm.TheCulvert.Geometry
            aDataGridViewOperations.Index = iIndex

            ' The fill conversion matches the single-cell method: divide by 12.0, then format with
            ' two decimals.
            Dim dblFill As Double
            dblFill = (.dblFillDepth) / 12.0
            aDataGridViewOperations.DIM_FILL = dblFill.ToString("0.00")

            aDataGridViewOperations.DIM_S = .dblCellSpanIO
            aDataGridViewOperations.DIM_H = .dblCellHeightIO
            aDataGridViewOperations.DIM_A = .dblSlabThick
            aDataGridViewOperations.DIM_B = .dblFloorThick
            aDataGridViewOperations.DIM_C = .dblExtWallThick
        End With

        With frm_01_MainAppForm.TheCulvert.ReinfTable.a1
            aDataGridViewOperations.DIM_D = .dblLastSpace
            aDataGridViewOperations.A1_SIZE = .iBarSize
            aDataGridViewOperations.A1_SP = .dblSpacing
            aDataGridViewOperations.A1_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
        End With
        With frm_01_MainAppForm.TheCulvert.ReinfTable.a2
            ' DIM_E mirrors DIM_D and takes the a2 bar's last space instead of the a1 bar's.
            aDataGridViewOperations.DIM_E = .dblLastSpace
            aDataGridViewOperations.A2_SIZE = .iBarSize
            aDataGridViewOperations.A2_SP = .dblSpacing
            aDataGridViewOperations.A2_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
        End With

        With frm_01_MainAppForm.TheCulvert.ReinfTable.b1
            aDataGridViewOperations.B1_SIZE = .iBarSize
            aDataGridViewOperations.B1_SP = .dblSpacing
            aDataGridViewOperations.B1_NO = .iNumber
        End With
        ' b2 adds a second counted bar mark, supplying size, spacing and number like b1.
        With frm_01_MainAppForm.TheCulvert.ReinfTable.b2
            aDataGridViewOperations.B2_SIZE = .iBarSize
            aDataGridViewOperations.B2_SP = .dblSpacing
            aDataGridViewOperations.B2_NO = .iNumber
        End With

        With frm_01_MainAppForm.TheCulvert.ReinfTable.e1
            aDataGridViewOperations.E1_SIZE = .iBarSize
            aDataGridViewOperations.E1_SP = .dblSpacing
            aDataGridViewOperations.E1_NO = .iNumber
        End With
        With frm_01_MainAppForm.TheCulvert.ReinfTable.e2
            aDataGridViewOperations.E2_SIZE = .iBarSize
            aDataGridViewOperations.E2_SP = .dblSpacing
            aDataGridViewOperations.E2_NO = .iNumber
        End With

        With frm_01_MainAppForm.TheCulvert.ReinfTable.f1
            aDataGridViewOperations.F1_SIZE = .iBarSize
            aDataGridViewOperations.F1_SP = .dblSpacing
            aDataGridViewOperations.F1_NO = .iNumber
        End With
        With frm_01_MainAppForm.TheCulvert.ReinfTable.f2
            aDataGridViewOperations.F2_SIZE = .iBarSize
            aDataGridViewOperations.F2_SP = .dblSpacing
            aDataGridViewOperations.F2_NO = .iNumber
        End With

        With frm_01_MainAppForm.TheCulvert.ReinfTable.k1
            aDataGridViewOperations.K1_SIZE = .iBarSize
            aDataGridViewOperations.K1_SP = .dblSpacing
            aDataGridViewOperations.K1_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
        End With
        ' k2x,k2y... etc not included
        With frm_01_MainAppForm.TheCulvert.ReinfTable.k2
            ' In the twin layout k2 supplies the end dimension DIM_U instead of leg lengths. Its
            ' iEndDim is converted from inches like the bar lengths.
            aDataGridViewOperations.DIM_U = MyStdFun.ConvertInchsToFeetInches(.iEndDim)
            aDataGridViewOperations.K2_SIZE = .iBarSize
            aDataGridViewOperations.K2_SP = .dblSpacing
            aDataGridViewOperations.K2_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
        End With
        With frm_01_MainAppForm.TheCulvert.ReinfTable.k4
            aDataGridViewOperations.K4_SIZE = .iBarSize
            aDataGridViewOperations.K4_SP = .dblSpacing
            aDataGridViewOperations.K4_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
            ' Here k4 and m4 are the marks that carry horizontal and vertical leg lengths, the
            ' role k2 and m2 have in the single-cell method.
            aDataGridViewOperations.K4_H = MyStdFun.ConvertInchsToFeetInches(.iHorizLegLength)
            aDataGridViewOperations.K4_V = MyStdFun.ConvertInchsToFeetInches(.iVertLegLength)
        End With

        ' k5x,k5y... etc not included
        With frm_01_MainAppForm.TheCulvert.ReinfTable.k6
            aDataGridViewOperations.K6_SIZE = .iBarSize
            aDataGridViewOperations.K6_SP = .dblSpacing
            aDataGridViewOperations.K6_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
        End With
        With frm_01_MainAppForm.TheCulvert.ReinfTable.k7
            ' DIM_W comes from k7's end dimension, in the same way that DIM_U comes from k2.
            aDataGridViewOperations.DIM_W = MyStdFun.ConvertInchsToFeetInches(.iEndDim)
            aDataGridViewOperations.K7_SIZE = .iBarSize
            aDataGridViewOperations.K7_SP = .dblSpacing
            aDataGridViewOperations.K7_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
        End With

        ' k8x,k8y... etc not included
        With frm_01_MainAppForm.TheCulvert.ReinfTable.k9
            aDataGridViewOperations.K9_SIZE = .iBarSize
            aDataGridViewOperations.K9_SP = .dblSpacing
            aDataGridViewOperations.K9_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
        End With

        ' m1x,m1y... etc not included
        With frm_01_MainAppForm.TheCulvert.ReinfTable.m1
            aDataGridViewOperations.M1_SIZE = .iBarSize
            aDataGridViewOperations.M1_SP = .dblSpacing
            aDataGridViewOperations.M1_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
        End With
        With frm_01_MainAppForm.TheCulvert.ReinfTable.m2
            ' DIM_X comes from m2's end dimension, the m-series counterpart of DIM_U.
            aDataGridViewOperations.DIM_X = MyStdFun.ConvertInchsToFeetInches(.iEndDim)
            aDataGridViewOperations.M2_SIZE = .iBarSize
            aDataGridViewOperations.M2_SP = .dblSpacing
            aDataGridViewOperations.M2_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
        End With

        With frm_01_MainAppForm.TheCulvert.ReinfTable.m4
            aDataGridViewOperations.M4_SIZE = .iBarSize
            aDataGridViewOperations.M4_SP = .dblSpacing
            aDataGridViewOperations.M4_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
            aDataGridViewOperations.M4_H = MyStdFun.ConvertInchsToFeetInches(.iHorizLegLength)
            aDataGridViewOperations.M4_V = MyStdFun.ConvertInchsToFeetInches(.iVertLegLength)
        End With

        ' m5x,m5y... etc not included
        With frm_01_MainAppForm.TheCulvert.ReinfTable.m6
            aDataGridViewOperations.M6_SIZE = .iBarSize
            aDataGridViewOperations.M6_SP = .dblSpacing
            aDataGridViewOperations.M6_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
        End With
        With frm_01_MainAppForm.TheCulvert.ReinfTable.m7
            ' DIM_Z comes from m7's end dimension, the m-series counterpart of DIM_W.
            aDataGridViewOperations.DIM_Z = MyStdFun.ConvertInchsToFeetInches(.iEndDim)
            aDataGridViewOperations.M7_SIZE = .iBarSize
            aDataGridViewOperations.M7_SP = .dblSpacing
            aDataGridViewOperations.M7_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
        End With

        ' m8x,m8y... etc not included
        With frm_01_MainAppForm.TheCulvert.ReinfTable.m9
            aDataGridViewOperations.M9_SIZE = .iBarSize
            aDataGridViewOperations.M9_SP = .dblSpacing
            aDataGridViewOperations.M9_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
        End With

        With frm_01_MainAppForm.TheCulvert.ReinfTable
            ' The quantity formatting is the same as in the single-cell method: three decimals for
            ' concrete and two for steel weight.
            aDataGridViewOperations.CONC_SLAB = .dblSlabConc.ToString("0.000")
            aDataGridViewOperations.CONC_FLOOR = .dblFloorConc.ToString("0.000")
            aDataGridViewOperations.CONC_WALLS = .dblWallsConc.ToString("0.000")
            aDataGridViewOperations.CONC_TOTAL = .dblTotalConc.ToString("0.000")
            aDataGridViewOperations.STEEL_LBSFT = .dblReinfWtPerFt.ToString("0.00")
        End With

        ' The row goes into "RCB_Double_Dataset", so single-cell and twin results are kept in
        ' separate datasets within ResultsGridViewDataSets.
        aDataGridViewOperations.Add_RCB_Double_DataRow(ResultsGridViewDataSets, "RCB_Double_Dataset")
    End Sub

End Class
