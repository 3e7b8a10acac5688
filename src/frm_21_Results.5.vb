' Turns the current culvert's geometry and reinforcement schedule into one row of the results data
' set. Select_And_Populate_Triple binds dgv_SingleReinfData to RCBTripleDataSetBindingSource. It
' then copies values from the culvert held by frm_01_MainAppForm into a fresh
' cls_TripleDataGridViewOperations object. Last, it hands that object to Add_RCB_Triple_DataRow
' together with ResultsGridViewDataSets. The form only reads the shared culvert object and never
' assigns to it, and the close button just closes the form.
Partial Public Class frm_21_Results
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' iIndex is copied unchanged into the row object's Index, with no range check here. Each call
    ''' builds a new operations object, so no values carry over from an earlier call.
    ''' </summary>
    Public Sub Select_And_Populate_Triple(ByVal iIndex As Integer)

        Dim datagrid_results As New cls_TripleDataGridViewOperations

        ' Binding and refreshing happen first. The new row is appended only at the very end of the
        ' method, after this refresh has already run.
        dgv_SingleReinfData.DataSource = Me.RCBTripleDataSetBindingSource
        dgv_SingleReinfData.Refresh()
        dgv_SingleReinfData.RefreshEdit()

        With frm_01_MainAppForm.TheCulvert.Geometry

            datagrid_results.Index = iIndex

            ' Fill depth is the only geometry value that is divided and formatted. It is divided
            ' by 12 and given two decimals, so a depth of 30 gives "2.50".
            datagrid_results.DIM_FILL = (.dblFillDepth / 12).ToString("0.00")
            ' Span, height and the three thicknesses are passed through as they are, with no unit
            ' conversion or formatting.
            datagrid_results.DIM_S = .dblCellSpanIO
            datagrid_results.DIM_H = .dblCellHeightIO
            datagrid_results.DIM_A = .dblSlabThick
            datagrid_results.DIM_B = .dblFloorThick
            datagrid_results.DIM_C = .dblExtWallThick

        End With

        With frm_01_MainAppForm.TheCulvert.ReinfTable

            ' The a1 and a2 marks also supply the lettered dimensions D and E through their last
            ' spacing. Their lengths go through ConvertInchsToFeetInches, like every other length
            ' below.
            With .a1
                datagrid_results.DIM_D = .dblLastSpace
                datagrid_results.A1_SIZE = .iBarSize
                datagrid_results.A1_SP = .dblSpacing
                datagrid_results.A1_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
            End With

            With .a2
                datagrid_results.DIM_E = .dblLastSpace
                datagrid_results.A2_SIZE = .iBarSize
                datagrid_results.A2_SP = .dblSpacing
                datagrid_results.A2_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
            End With

            ' The b, e and f mark pairs give a bar count in place of a length, so no conversion is
            ' applied to them.
            With .b1
                datagrid_results.B1_SIZE = .iBarSize
                datagrid_results.B1_SP = .dblSpacing
                datagrid_results.B1_NO = .iNumber
            End With

            With .b2
                datagrid_results.B2_SIZE = .iBarSize
                datagrid_results.B2_SP = .dblSpacing
                datagrid_results.B2_NO = .iNumber
            End With

            With .e1
                datagrid_results.E1_SIZE = .iBarSize
                datagrid_results.E1_SP = .dblSpacing
                datagrid_results.E1_NO = .iNumber
            End With

            With .e2
                datagrid_results.E2_SIZE = .iBarSize
                datagrid_results.E2_SP = .dblSpacing
                datagrid_results.E2_NO = .iNumber
            End With

            With .f1
                datagrid_results.F1_SIZE = .iBarSize
                datagrid_results.F1_SP = .dblSpacing
                datagrid_results.F1_NO = .iNumber
            End With

            With .f2
                datagrid_results.F2_SIZE = .iBarSize
                datagrid_results.F2_SP = .dblSpacing
                datagrid_results.F2_NO = .iNumber
            End With

            With .k1
                datagrid_results.K1_SIZE = .iBarSize
                datagrid_results.K1_SP = .dblSpacing
                datagrid_results.K1_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
            End With

            With .k2
                ' Marks k2, k3 and k7, and later m2, m3 and m7, also supply the lettered end
                ' dimensions T, R, U, W, X and Z. Each one is converted from its integer end
                ' dimension.
                datagrid_results.DIM_T = MyStdFun.ConvertInchsToFeetInches(.iEndDim)
                datagrid_results.K2_SIZE = .iBarSize
                datagrid_results.K2_SP = .dblSpacing
                datagrid_results.K2_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
            End With

            With .k3
                datagrid_results.DIM_R = MyStdFun.ConvertInchsToFeetInches(.iEndDim)
                datagrid_results.K3_SIZE = .iBarSize
                datagrid_results.K3_SP = .dblSpacing
                datagrid_results.K3_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
            End With

            With .k4
                datagrid_results.K4_SIZE = .iBarSize
                datagrid_results.K4_SP = .dblSpacing
                datagrid_results.K4_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
                ' k4 and m4 are the only marks that carry separate horizontal and vertical leg
                ' lengths. Both legs are converted the same way as the full length.
                datagrid_results.K4_H = MyStdFun.ConvertInchsToFeetInches(.iHorizLegLength)
                datagrid_results.K4_V = MyStdFun.ConvertInchsToFeetInches(.iVertLegLength)
            End With

            With .k6
                datagrid_results.K6_SIZE = .iBarSize
                datagrid_results.K6_SP = .dblSpacing
                datagrid_results.K6_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
            End With

            With .k7
                datagrid_results.DIM_U = MyStdFun.ConvertInchsToFeetInches(.iEndDim)
                datagrid_results.K7_SIZE = .iBarSize
                datagrid_results.K7_SP = .dblSpacing
                datagrid_results.K7_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
            End With

            With .k9
                datagrid_results.K9_SIZE = .iBarSize
                datagrid_results.K9_SP = .dblSpacing
                datagrid_results.K9_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
            End With

            ' The m marks mirror the k marks one for one, using the same suffixes and the same
            ' conversions.
            With .m1
                datagrid_results.M1_SIZE = .iBarSize
                datagrid_results.M1_SP = .dblSpacing
                datagrid_results.M1_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
            End With

            With .m2
                datagrid_results.DIM_W = MyStdFun.ConvertInchsToFeetInches(.iEndDim)
                datagrid_results.M2_SIZE = .iBarSize
                datagrid_results.M2_SP = .dblSpacing
                datagrid_results.M2_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
            End With

            With .m3
                datagrid_results.DIM_X = MyStdFun.ConvertInchsToFeetInches(.iEndDim)
                datagrid_results.M3_SIZE = .iBarSize
                datagrid_results.M3_SP = .dblSpacing
                datagrid_results.M3_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
            End With

            With .m4
                datagrid_results.M4_SIZE = .iBarSize
                datagrid_results.M4_SP = .dblSpacing
                datagrid_results.M4_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
                datagrid_results.M4_H = MyStdFun.ConvertInchsToFeetInches(.iHorizLegLength)
                datagrid_results.M4_V = MyStdFun.ConvertInchsToFeetInches(.iVertLegLength)
            End With

            With .m6
                datagrid_results.M6_SIZE = .iBarSize
                datagrid_results.M6_SP = .dblSpacing
                datagrid_results.M6_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
            End With

            With .m7
                datagrid_results.DIM_Z = MyStdFun.ConvertInchsToFeetInches(.iEndDim)
                datagrid_results.M7_SIZE = .iBarSize
                datagrid_results.M7_SP = .dblSpacing
                datagrid_results.M7_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
            End With

            With .m9
                datagrid_results.M9_SIZE = .iBarSize
                datagrid_results.M9_SP = .dblSpacing
                datagrid_results.M9_L = MyStdFun.ConvertInchsToFeetInches(.iFullLength)
            End With

            ' This inner With names the same ReinfTable as the enclosing block, so the totals come
            ' from the same object. Concrete quantities are rounded to three decimals, so 12.3456
            ' becomes "12.346". Steel weight per foot is rounded to two decimals.
            With frm_01_MainAppForm.TheCulvert.ReinfTable
                datagrid_results.CONC_SLAB = .dblSlabConc.ToString("0.000")
                datagrid_results.CONC_FLOOR = .dblFloorConc.ToString("0.000")
                datagrid_results.CONC_WALLS = .dblWallsConc.ToString("0.000")
                datagrid_results.CONC_TOTAL = .dblTotalConc.ToString("0.000")
                datagrid_results.STEEL_LBSFT = .dblReinfWtPerFt.ToString("0.00")
            End With

        End With

        ' This is called only after every property above has been assigned. The row goes into the
        ' table named RCB_Triple_Dataset inside ResultsGridViewDataSets.
        datagrid_results.Add_RCB_Triple_DataRow(Me.ResultsGridViewDataSets, "RCB_Triple_Dataset")

    End Sub

    ''' <summary>
    ''' The handler only closes the form and does not save or clear anything first.
    ''' </summary>
    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

End Class
