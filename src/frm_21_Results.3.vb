' Runs a design check on the reinforcement row the user picked in the results grid for a one, two
' or three-cell box and writes the recalculated quantities back into that row. The click handler
' picks a DataTable from ResultsGridViewDataSets based on the culvert's cell count, renumbers its
' "Index" column, and finds the row that matches the grid's current row. That row's columns are
' copied into a new cls_Geometry and cls_ReinfTable, which go to frm_01_MainAppForm.DesignCheck.
' The concrete and reinforcement totals it returns are stored back into the same DataRow. Every
' failure ends in one "Run Auto Design first" message box.
Option Explicit On
Imports System.Math
Partial Public Class frm_21_Results
    Inherits System.Windows.Forms.Form

#Region " Button Design Check "
    ''' <summary>
    ''' Handles the Design Check button. The Try block covers everything from table lookup to
    ''' write-back, so a missing table, no selected grid row, a null or unconvertible cell, or a
    ''' failure inside DesignCheck all end at the same Catch and message. Option Strict is not set
    ''' here, so each dRow(...) value is converted to the target field's type at run time.
    ''' </summary>
    Private Sub btn_DesignCheck_Click(sender As Object, e As EventArgs) Handles btn_DesignCheck.Click
        Dim dTable As New DataTable
        ' Stays Nothing unless a matching row is found. Any later dRow(...) access then throws,
        ' and that exception is also reported through the shared Catch.
        Dim dRow As DataRow = Nothing
        Dim ReinfData As New cls_ReinfTable
        Dim FoundGeometry As New cls_Geometry
        ' Counts rows while the "Index" column is renumbered. Only one Case runs per click, so
        ' starting at 0 gives indexes 1..N.
        Dim IndexCounter As Integer = 0
        ' Created ahead of time so the zero check on column "A" can throw it. The "Catch ex"
        ' clause below reuses this same local variable instead of declaring a new one.
        Dim ex As New Exception
        dRow = Nothing
        ' Set before the Try block, so the flag stays True even when the check fails or the user
        ' is sent back to run Auto Design. This handler never resets it.
        frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsProgramInDesignMode = True
        ' Changes the group box caption whatever the outcome of the check.
        Me.gbox_Results.Text = "Summary of Noncompliant Elements"
        Try
            ' Only 1, 2 and 3 cells have a branch. For any other value no row is chosen,
            ' DesignCheck still runs on empty objects, and the first write-back to the Nothing
            ' dRow throws into the Catch.
            Select Case frm_01_MainAppForm.TheCulvert.Geometry.iNoOfCells
                Case 1
                    ' Single-cell results table. Its schema must include every column name read
                    ' below, or the indexer throws and the message box is shown.
                    dTable = ResultsGridViewDataSets.Tables("RCB_Single_DataSet")

                    ' Overwrites "Index" with 1-based positions in the table's current row order
                    ' each time the button is clicked. For example, three rows become 1, 2, 3 no
                    ' matter what the column held before.
                    For Each drSingle In dTable.Rows
                        IndexCounter += 1
                        drSingle("Index") = IndexCounter
                    Next
                    ' The loop variable is inferred as Object because DataRowCollection enumerates
                    ' Object, so the comparison is late-bound and the row needs DirectCast.
                    For Each drSingle In dTable.Rows
                        ' Grid rows are 0-based and the renumbered Index is 1-based, hence the +1.
                        ' The match assumes the grid's row position lines up with the table's row
                        ' order. If the grid has no current row, CurrentRow is Nothing and the
                        ' access throws.
                        If drSingle("Index") = dgv_SingleReinfData.CurrentRow.Index + 1 Then
                            dRow = DirectCast(drSingle, DataRow)
                            Exit For
                        End If
                    Next
                    ' A zero in column "A" (the slab thickness) marks a row with no design in it.
                    ' Throwing the pre-made exception sends control straight to the message asking
                    ' the user to run Auto Design or enter data.
                    If dRow("A") = 0 Then
                        Throw ex
                    End If
                    ' The cell count is hard-coded per branch to match the table that was
                    ' selected.
                    FoundGeometry.iNoOfCells = 1
                    FoundGeometry.dblFillDepthIO = dRow("FILL")
                    FoundGeometry.dblCellSpanIO = dRow("S")
                    FoundGeometry.dblCellHeightIO = dRow("H")
                    ' Columns A, B and C give slab, floor and exterior wall thickness. A has
                    ' already been checked as nonzero.
                    FoundGeometry.dblSlabThick = dRow("A")
                    FoundGeometry.dblFloorThick = dRow("B")
                    FoundGeometry.dblExtWallThick = dRow("C")
                    With ReinfData.a1
                        ' Column "D" is stored as the a1 bar's last space. Only the a-series bars
                        ' read a letter column for this.
                        .dblLastSpace = dRow("D")
                        .iBarSize = dRow("a1 SIZE")
                        .dblSpacing = dRow("a1 SP")
                        ' Length columns hold feet-and-inches values that MyStdFun converts to
                        ' whole inches before they are stored in the integer length field.
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("a1 L"))
                    End With
                    ' The b, e and f bars read a count from their "NO" column instead of a length,
                    ' and get no diameter or area here.
                    With ReinfData.b1
                        .iBarSize = dRow("b1 SIZE")
                        .dblSpacing = dRow("b1 SP")
                        .iNumber = dRow("b1 NO")
                    End With
                    With ReinfData.e1
                        .iBarSize = dRow("e1 SIZE")
                        .dblSpacing = dRow("e1 SP")
                        .iNumber = dRow("e1 NO")
                    End With
                    With ReinfData.e2
                        .iBarSize = dRow("e2 SIZE")
                        .dblSpacing = dRow("e2 SP")
                        .iNumber = dRow("e2 NO")
                    End With
                    With ReinfData.f1
                        .iBarSize = dRow("f1 SIZE")
                        .dblSpacing = dRow("f1 SP")
                        .iNumber = dRow("f1 NO")
                    End With
                    With ReinfData.f2
                        .iBarSize = dRow("f2 SIZE")
                        .dblSpacing = dRow("f2 SP")
                        .iNumber = dRow("f2 NO")
                    End With
                    ' For the k and m bars that have a diameter and provided area, both are
                    ' derived from bar size after size and spacing are read. That is why .iBarSize
                    ' and .dblSpacing must be set first within each With block.
                    With ReinfData.k1
                        .iBarSize = dRow("k1 SIZE")
                        .dblSpacing = dRow("k1 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("k1 L"))
                        .dblDiameter = BarDiameter(.iBarSize)
                        ' Provided area is bar area times the number of bars in 12 (spacing
                        ' units). For example, if BarArea returns 0.44 and spacing is 8, then 0.44
                        ' × 12 / 8 = 0.66. A zero spacing makes this divide by zero.
                        .dblAsProv = BarArea(.iBarSize) * 12.0 / .dblSpacing
                    End With
                    ' In the single-cell layout the k2 and m2 bars carry horizontal and vertical
                    ' leg lengths from their "H" and "V" columns. The multi-cell branches read an
                    ' end dimension for k2 and m2 instead.
                    With ReinfData.k2
                        .iBarSize = dRow("k2 SIZE")
                        .dblSpacing = dRow("k2 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("k2 L"))
                        .iHorizLegLength = MyStdFun.ConvertFeetInchesToInches(dRow("k2 H"))
                        .iVertLegLength = MyStdFun.ConvertFeetInchesToInches(dRow("k2 V"))
                        .dblDiameter = BarDiameter(.iBarSize)
                        .dblAsProv = BarArea(.iBarSize) * 12.0 / .dblSpacing
                    End With
                    ' The k9 and m9 bars get only size, spacing and length, with no diameter or
                    ' provided area.
                    With ReinfData.k9
                        .iBarSize = dRow("k9 SIZE")
                        .dblSpacing = dRow("k9 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("k9 L"))
                    End With
                    With ReinfData.m1
                        .iBarSize = dRow("m1 SIZE")
                        .dblSpacing = dRow("m1 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("m1 L"))
                        .dblDiameter = BarDiameter(.iBarSize)
                        .dblAsProv = BarArea(.iBarSize) * 12.0 / .dblSpacing
                    End With
                    With ReinfData.m2
                        .iBarSize = dRow("m2 SIZE")
                        .dblSpacing = dRow("m2 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("m2 L"))
                        .iHorizLegLength = MyStdFun.ConvertFeetInchesToInches(dRow("m2 H"))
                        .iVertLegLength = MyStdFun.ConvertFeetInchesToInches(dRow("m2 V"))
                        .dblDiameter = BarDiameter(.iBarSize)
                        .dblAsProv = BarArea(.iBarSize) * 12.0 / .dblSpacing
                    End With
                    With ReinfData.m9
                        .iBarSize = dRow("m9 SIZE")
                        .dblSpacing = dRow("m9 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("m9 L"))
                    End With
                    ' The row's current quantities are loaded into ReinfData before the check. The
                    ' write-back after DesignCheck compares against the row, not against these
                    ' copies.
                    ReinfData.dblSlabConc = dRow("CONC SLAB")
                    ReinfData.dblFloorConc = dRow("CONC FLOOR")
                    ReinfData.dblWallsConc = dRow("CONC WALLS")
                    ReinfData.dblTotalConc = dRow("CONC TOTAL")
                    ReinfData.dblReinfWtPerFt = dRow("REINF")
                Case 2
                    ' Two-cell results table, read from dgv_TwinReinfData's current row. It adds
                    ' the a2, b2, k4, k6, k7, m4, m6 and m7 bars to the single-cell set.
                    dTable = ResultsGridViewDataSets.Tables("RCB_Double_DataSet")
                    ' Same renumber-then-match sequence as the single-cell branch.
                    For Each drSingle In dTable.Rows
                        IndexCounter += 1
                        drSingle("Index") = IndexCounter
                    Next
                    For Each drSingle In dTable.Rows
                        ' Same 1-based match as above, but against the twin grid's current row.
                        If drSingle("Index") = dgv_TwinReinfData.CurrentRow.Index + 1 Then
                            dRow = DirectCast(drSingle, DataRow)
                            Exit For
                        End If
                    Next
                    If dRow("A") = 0 Then
                        Throw ex
                    End If
                    FoundGeometry.iNoOfCells = 2
                    FoundGeometry.dblFillDepthIO = dRow("FILL")
                    FoundGeometry.dblCellSpanIO = dRow("S")
                    FoundGeometry.dblCellHeightIO = dRow("H")
                    FoundGeometry.dblSlabThick = dRow("A")
                    FoundGeometry.dblFloorThick = dRow("B")
                    FoundGeometry.dblExtWallThick = dRow("C")
                    ' Interior wall thickness is taken from the same column "C" as the exterior
                    ' wall, so both walls get one value.
                    FoundGeometry.dblIntWallThick = dRow("C")
                    With ReinfData.a1
                        .dblLastSpace = dRow("D")
                        .iBarSize = dRow("a1 SIZE")
                        .dblSpacing = dRow("a1 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("a1 L"))
                    End With
                    With ReinfData.a2
                        ' Column "E" gives a2's last space, in the same way "D" does for a1.
                        .dblLastSpace = dRow("E")
                        .iBarSize = dRow("a2 SIZE")
                        .dblSpacing = dRow("a2 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("a2 L"))
                    End With
                    With ReinfData.b1
                        .iBarSize = dRow("b1 SIZE")
                        .dblSpacing = dRow("b1 SP")
                        .iNumber = dRow("b1 NO")
                    End With
                    With ReinfData.b2
                        .iBarSize = dRow("b2 SIZE")
                        .dblSpacing = dRow("b2 SP")
                        .iNumber = dRow("b2 NO")
                    End With
                    With ReinfData.e1
                        .iBarSize = dRow("e1 SIZE")
                        .dblSpacing = dRow("e1 SP")
                        .iNumber = dRow("e1 NO")
                    End With
                    With ReinfData.e2
                        .iBarSize = dRow("e2 SIZE")
                        .dblSpacing = dRow("e2 SP")
                        .iNumber = dRow("e2 NO")
                    End With
                    With ReinfData.f1
                        .iBarSize = dRow("f1 SIZE")
                        .dblSpacing = dRow("f1 SP")
                        .iNumber = dRow("f1 NO")
                    End With
                    With ReinfData.f2
                        .iBarSize = dRow("f2 SIZE")
                        .dblSpacing = dRow("f2 SP")
                        .iNumber = dRow("f2 NO")
                    End With
                    With ReinfData.k1
                        .iBarSize = dRow("k1 SIZE")
                        .dblSpacing = dRow("k1 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("k1 L"))
                        .dblDiameter = BarDiameter(.iBarSize)
                        .dblAsProv = BarArea(.iBarSize) * 12.0 / .dblSpacing
                    End With
                    With ReinfData.k2
                        ' In the two-cell layout k2 takes its end dimension from column "U", and
                        ' its "H"/"V" legs move to k4. The three-cell branch reads k2's end
                        ' dimension from "T".
                        .iEndDim = MyStdFun.ConvertFeetInchesToInches(dRow("U"))
                        .iBarSize = dRow("k2 SIZE")
                        .dblSpacing = dRow("k2 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("k2 L"))
                        .dblDiameter = BarDiameter(.iBarSize)
                        .dblAsProv = BarArea(.iBarSize) * 12.0 / .dblSpacing
                    End With
                    ' The k4 bar holds the leg lengths here, read from "k4 H" and "k4 V", the way
                    ' k2 does in the single-cell case.
                    With ReinfData.k4
                        .iBarSize = dRow("k4 SIZE")
                        .dblSpacing = dRow("k4 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("k4 L"))
                        .iHorizLegLength = MyStdFun.ConvertFeetInchesToInches(dRow("k4 H"))
                        .iVertLegLength = MyStdFun.ConvertFeetInchesToInches(dRow("k4 V"))
                        .dblDiameter = BarDiameter(.iBarSize)
                        .dblAsProv = BarArea(.iBarSize) * 12.0 / .dblSpacing
                    End With
                    With ReinfData.k6
                        .iBarSize = dRow("k6 SIZE")
                        .dblSpacing = dRow("k6 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("k6 L"))
                        .dblDiameter = BarDiameter(.iBarSize)
                        .dblAsProv = BarArea(.iBarSize) * 12.0 / .dblSpacing
                    End With
                    With ReinfData.k7
                        ' k7's end dimension comes from "W" in the two-cell table, but from "U" in
                        ' the three-cell table.
                        .iEndDim = MyStdFun.ConvertFeetInchesToInches(dRow("W"))
                        .iBarSize = dRow("k7 SIZE")
                        .dblSpacing = dRow("k7 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("k7 L"))
                        .dblDiameter = BarDiameter(.iBarSize)
                        .dblAsProv = BarArea(.iBarSize) * 12.0 / .dblSpacing
                    End With
                    With ReinfData.k9
                        .iBarSize = dRow("k9 SIZE")
                        .dblSpacing = dRow("k9 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("k9 L"))
                    End With
                    With ReinfData.m1
                        .iBarSize = dRow("m1 SIZE")
                        .dblSpacing = dRow("m1 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("m1 L"))
                        .dblDiameter = BarDiameter(.iBarSize)
                        .dblAsProv = BarArea(.iBarSize) * 12.0 / .dblSpacing
                    End With
                    With ReinfData.m2
                        ' m2's end dimension comes from "X" here, and from "W" in the three-cell
                        ' table.
                        .iEndDim = MyStdFun.ConvertFeetInchesToInches(dRow("X"))
                        .iBarSize = dRow("m2 SIZE")
                        .dblSpacing = dRow("m2 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("m2 L"))
                        .dblDiameter = BarDiameter(.iBarSize)
                        .dblAsProv = BarArea(.iBarSize) * 12.0 / .dblSpacing
                    End With
                    ' Like k4, m4 carries the horizontal and vertical leg lengths in the
                    ' multi-cell layouts.
                    With ReinfData.m4
                        .iBarSize = dRow("m4 SIZE")
                        .dblSpacing = dRow("m4 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("m4 L"))
                        .iHorizLegLength = MyStdFun.ConvertFeetInchesToInches(dRow("m4 H"))
                        .iVertLegLength = MyStdFun.ConvertFeetInchesToInches(dRow("m4 V"))
                        .dblDiameter = BarDiameter(.iBarSize)
                        .dblAsProv = BarArea(.iBarSize) * 12.0 / .dblSpacing
                    End With
                    With ReinfData.m6
                        .iBarSize = dRow("m6 SIZE")
                        .dblSpacing = dRow("m6 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("m6 L"))
                        .dblDiameter = BarDiameter(.iBarSize)
                        .dblAsProv = BarArea(.iBarSize) * 12.0 / .dblSpacing
                    End With
                    With ReinfData.m7
                        ' m7 reads its end dimension from "Z" in both the two-cell and three-cell
                        ' branches.
                        .iEndDim = MyStdFun.ConvertFeetInchesToInches(dRow("Z"))
                        .iBarSize = dRow("m7 SIZE")
                        .dblSpacing = dRow("m7 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("m7 L"))
                        .dblDiameter = BarDiameter(.iBarSize)
                        .dblAsProv = BarArea(.iBarSize) * 12.0 / .dblSpacing
                    End With
                    With ReinfData.m9
                        .iBarSize = dRow("m9 SIZE")
                        .dblSpacing = dRow("m9 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("m9 L"))
                    End With
                    ' Quantity columns are loaded the same way as in the single-cell branch.
                    ReinfData.dblSlabConc = dRow("CONC SLAB")
                    ReinfData.dblFloorConc = dRow("CONC FLOOR")
                    ReinfData.dblWallsConc = dRow("CONC WALLS")
                    ReinfData.dblTotalConc = dRow("CONC TOTAL")
                    ReinfData.dblReinfWtPerFt = dRow("REINF")
                Case 3
                    ' Three-cell results table, matched against dgv_TripleReinfData. It adds the
                    ' k3 and m3 bars with their own end dimensions.
                    dTable = ResultsGridViewDataSets.Tables("RCB_Triple_DataSet")

                    For Each drSingle In dTable.Rows
                        IndexCounter += 1
                        drSingle("Index") = IndexCounter
                    Next
                    For Each drSingle In dTable.Rows
                        ' Same 1-based position match, against the triple grid.
                        If drSingle("Index") = dgv_TripleReinfData.CurrentRow.Index + 1 Then
                            dRow = DirectCast(drSingle, DataRow)
                            Exit For
                        End If
                    Next
                    If dRow("A") = 0 Then
                        Throw ex
                    End If
                    FoundGeometry.iNoOfCells = 3
                    FoundGeometry.dblFillDepthIO = dRow("FILL")
                    FoundGeometry.dblCellSpanIO = dRow("S")
                    FoundGeometry.dblCellHeightIO = dRow("H")
                    FoundGeometry.dblSlabThick = dRow("A")
                    FoundGeometry.dblFloorThick = dRow("B")
                    FoundGeometry.dblExtWallThick = dRow("C")
                    ' As in the two-cell case, interior and exterior walls share column "C".
                    FoundGeometry.dblIntWallThick = dRow("C")
                    With ReinfData.a1
                        .dblLastSpace = dRow("D")
                        .iBarSize = dRow("a1 SIZE")
                        .dblSpacing = dRow("a1 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("a1 L"))
                    End With
                    With ReinfData.a2
                        .dblLastSpace = dRow("E")
                        .iBarSize = dRow("a2 SIZE")
                        .dblSpacing = dRow("a2 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("a2 L"))
                    End With
                    With ReinfData.b1
                        .iBarSize = dRow("b1 SIZE")
                        .dblSpacing = dRow("b1 SP")
                        .iNumber = dRow("b1 NO")
                    End With
                    With ReinfData.b2
                        .iBarSize = dRow("b2 SIZE")
                        .dblSpacing = dRow("b2 SP")
                        .iNumber = dRow("b2 NO")
                    End With
                    With ReinfData.e1
                        .iBarSize = dRow("e1 SIZE")
                        .dblSpacing = dRow("e1 SP")
                        .iNumber = dRow("e1 NO")
                    End With
                    With ReinfData.e2
                        .iBarSize = dRow("e2 SIZE")
                        .dblSpacing = dRow("e2 SP")
                        .iNumber = dRow("e2 NO")
                    End With
                    With ReinfData.f1
                        .iBarSize = dRow("f1 SIZE")
                        .dblSpacing = dRow("f1 SP")
                        .iNumber = dRow("f1 NO")
                    End With
                    With ReinfData.f2
                        .iBarSize = dRow("f2 SIZE")
                        .dblSpacing = dRow("f2 SP")
                        .iNumber = dRow("f2 NO")
                    End With
                    With ReinfData.k1
                        .iBarSize = dRow("k1 SIZE")
                        .dblSpacing = dRow("k1 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("k1 L"))
                        .dblDiameter = BarDiameter(.iBarSize)
                        .dblAsProv = BarArea(.iBarSize) * 12.0 / .dblSpacing
                    End With
                    With ReinfData.k2
                        ' The three-cell table shifts the end-dimension letters: k2 reads "T" and
                        ' k3 reads "R".
                        .iEndDim = MyStdFun.ConvertFeetInchesToInches(dRow("T"))
                        .iBarSize = dRow("k2 SIZE")
                        .dblSpacing = dRow("k2 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("k2 L"))
                        .dblDiameter = BarDiameter(.iBarSize)
                        .dblAsProv = BarArea(.iBarSize) * 12.0 / .dblSpacing
                    End With
                    With ReinfData.k3
                        .iEndDim = MyStdFun.ConvertFeetInchesToInches(dRow("R"))
                        .iBarSize = dRow("k3 SIZE")
                        .dblSpacing = dRow("k3 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("k3 L"))
                        .dblDiameter = BarDiameter(.iBarSize)
                        .dblAsProv = BarArea(.iBarSize) * 12.0 / .dblSpacing
                    End With
                    With ReinfData.k4
                        .iBarSize = dRow("k4 SIZE")
                        .dblSpacing = dRow("k4 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("k4 L"))
                        .iHorizLegLength = MyStdFun.ConvertFeetInchesToInches(dRow("k4 H"))
                        .iVertLegLength = MyStdFun.ConvertFeetInchesToInches(dRow("k4 V"))
                        .dblDiameter = BarDiameter(.iBarSize)
                        .dblAsProv = BarArea(.iBarSize) * 12.0 / .dblSpacing
                    End With
                    With ReinfData.k6
                        .iBarSize = dRow("k6 SIZE")
                        .dblSpacing = dRow("k6 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("k6 L"))
                        .dblDiameter = BarDiameter(.iBarSize)
                        .dblAsProv = BarArea(.iBarSize) * 12.0 / .dblSpacing
                    End With
                    With ReinfData.k7
                        ' k7 uses "U" here, the column k2 used in the two-cell table.
                        .iEndDim = MyStdFun.ConvertFeetInchesToInches(dRow("U"))
                        .iBarSize = dRow("k7 SIZE")
                        .dblSpacing = dRow("k7 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("k7 L"))
                        .dblDiameter = BarDiameter(.iBarSize)
                        .dblAsProv = BarArea(.iBarSize) * 12.0 / .dblSpacing
                    End With
                    With ReinfData.k9
                        .iBarSize = dRow("k9 SIZE")
                        .dblSpacing = dRow("k9 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("k9 L"))
                    End With
                    With ReinfData.m1
                        .iBarSize = dRow("m1 SIZE")
                        .dblSpacing = dRow("m1 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("m1 L"))
                        .dblDiameter = BarDiameter(.iBarSize)
                        .dblAsProv = BarArea(.iBarSize) * 12.0 / .dblSpacing
                    End With
                    With ReinfData.m2
                        ' m2 and m3 take "W" and "X", one letter earlier than the two-cell mapping
                        ' for m2.
                        .iEndDim = MyStdFun.ConvertFeetInchesToInches(dRow("W"))
                        .iBarSize = dRow("m2 SIZE")
                        .dblSpacing = dRow("m2 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("m2 L"))
                        .dblDiameter = BarDiameter(.iBarSize)
                        .dblAsProv = BarArea(.iBarSize) * 12.0 / .dblSpacing
                    End With
                    With ReinfData.m3
                        .iEndDim = MyStdFun.ConvertFeetInchesToInches(dRow("X"))
                        .iBarSize = dRow("m3 SIZE")
                        .dblSpacing = dRow("m3 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("m3 L"))
                        .dblDiameter = BarDiameter(.iBarSize)
                        .dblAsProv = BarArea(.iBarSize) * 12.0 / .dblSpacing
                    End With
                    With ReinfData.m4
                        .iBarSize = dRow("m4 SIZE")
                        .dblSpacing = dRow("m4 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("m4 L"))
                        .iHorizLegLength = MyStdFun.ConvertFeetInchesToInches(dRow("m4 H"))
                        .iVertLegLength = MyStdFun.ConvertFeetInchesToInches(dRow("m4 V"))
                        .dblDiameter = BarDiameter(.iBarSize)
                        .dblAsProv = BarArea(.iBarSize) * 12.0 / .dblSpacing
                    End With
                    With ReinfData.m6
                        .iBarSize = dRow("m6 SIZE")
                        .dblSpacing = dRow("m6 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("m6 L"))
                        .dblDiameter = BarDiameter(.iBarSize)
                        .dblAsProv = BarArea(.iBarSize) * 12.0 / .dblSpacing
                    End With
                    With ReinfData.m7
                        ' m7 keeps column "Z", the same as in the two-cell branch.
                        .iEndDim = MyStdFun.ConvertFeetInchesToInches(dRow("Z"))
                        .iBarSize = dRow("m7 SIZE")
                        .dblSpacing = dRow("m7 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("m7 L"))
                        .dblDiameter = BarDiameter(.iBarSize)
                        .dblAsProv = BarArea(.iBarSize) * 12.0 / .dblSpacing
                    End With
                    With ReinfData.m9
                        .iBarSize = dRow("m9 SIZE")
                        .dblSpacing = dRow("m9 SP")
                        .iFullLength = MyStdFun.ConvertFeetInchesToInches(dRow("m9 L"))
                    End With
                    ' Quantity columns are loaded before the check, the same as in the other
                    ' branches.
                    ReinfData.dblSlabConc = dRow("CONC SLAB")
                    ReinfData.dblFloorConc = dRow("CONC FLOOR")
                    ReinfData.dblWallsConc = dRow("CONC WALLS")
                    ReinfData.dblTotalConc = dRow("CONC TOTAL")
                    ReinfData.dblReinfWtPerFt = dRow("REINF")

            End Select

            ' The returned object replaces the local ReinfData, so the comparisons below read
            ' whatever DesignCheck produced. The design-mode flag set above is part of the shared
            ' culvert state DesignCheck runs under.
            ReinfData = frm_01_MainAppForm.DesignCheck(FoundGeometry, ReinfData)
            ' Each quantity column is assigned only when its value differs from the recalculated
            ' one, so matching columns are left untouched. These writes change the row inside
            ' ResultsGridViewDataSets itself.
            If dRow("CONC SLAB") <> ReinfData.dblSlabConc Then dRow("CONC SLAB") = ReinfData.dblSlabConc
            If dRow("CONC FLOOR") <> ReinfData.dblFloorConc Then dRow("CONC FLOOR") = ReinfData.dblFloorConc
            If dRow("CONC WALLS") <> ReinfData.dblWallsConc Then dRow("CONC WALLS") = ReinfData.dblWallsConc
            If dRow("CONC TOTAL") <> ReinfData.dblTotalConc Then dRow("CONC TOTAL") = ReinfData.dblTotalConc
            ' Reinforcement weight per foot is the last value written back. No other bar data from
            ' the check is stored into the row.
            If dRow("REINF") <> ReinfData.dblReinfWtPerFt Then dRow("REINF") = ReinfData.dblReinfWtPerFt
        Catch ex
            ' The same prompt is shown for every failure, so the user never sees which step or
            ' column caused it.
            MsgBox("Run Auto Design first or enter data into table.", MsgBoxStyle.OkOnly, "Design Check")
        End Try
    End Sub

#End Region

End Class
