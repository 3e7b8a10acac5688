' Builds the plain-text design summary report for a one-, two- or three-barrel box culvert from a
' geometry object and a reinforcing table that are already filled in. GetDesignSummary reads
' cls_Geometry for member thicknesses and the barrel count, and cls_ReinfTable for per-bar counts,
' lengths, weights, spacings, end and leg dimensions, and concrete and steel quantities. The
' barrel count in iNoOfCells decides which bar marks are listed in each section. Lengths stored in
' inches are passed through StdFun.ConvertInchsToFeetInches before printing. Nothing is computed
' or changed here; the method only formats values into one string that it returns.
Partial Module ReportWriter

    ''' <summary>
    ''' Appends six sections to one string in a fixed order: banner, member thicknesses, reinforcing
    ''' table, bar end dimensions, bent bar dimensions and quantities. MyGeometry.iNoOfCells must be
    ''' 1, 2 or 3 for the barrel-specific sections to have rows. Any other value still produces the
    ''' banner, thicknesses, table headings, the bent bar heading and the quantities, but no bar
    ''' rows and no total weight line. A Nothing argument throws NullReferenceException at its first
    ''' member access.
    ''' </summary>
    Public Function GetDesignSummary(ByVal MyGeometry As cls_Geometry, ByVal MyReinfTable As cls_ReinfTable) As String

        ' Creates the design summary for a culvert design

        Dim sOut As String
        ' A new helper is created on each call and is used only for the inch-to-feet-and-inches
        ' conversions below.
        Dim MyStdFun As New StdFun

        ' Initialize the design summary
        sOut = "**********************" & vbNewLine
        sOut &= "*** DESIGN SUMMARY ***" & vbNewLine
        sOut &= "**********************" & vbNewLine & vbNewLine

        ' Add member thicknesses
        sOut &= "*** Member Thicknesses ***" & vbNewLine
        ' Thicknesses are printed with exactly two decimals, so a slab of 8 prints as "8.00 in."
        ' and 7.125 rounds to "7.13 in.".
        sOut &= "Slab - " & MyGeometry.dblSlabThick.ToString("0.00") & " in." & vbNewLine
        sOut &= "Exterior Wall - " & MyGeometry.dblExtWallThick.ToString("0.00") & " in." & vbNewLine
        ' The test is "greater than 1", not a match on 2 or 3, so any count above one prints the
        ' interior wall line, even a count that gets no bar rows below.
        If MyGeometry.iNoOfCells > 1 Then '                                                        If TWO OR THREE BARREL
            sOut &= "Interior Wall - " & MyGeometry.dblIntWallThick.ToString("0.00") & " in." & vbNewLine
        End If
        ' The extra vbNewLine leaves a blank line that separates this section from the reinforcing
        ' table.
        sOut &= "Floor - " & MyGeometry.dblFloorThick.ToString("0.00") & " in." & vbNewLine & vbNewLine

        ' Add reinforcing table
        sOut &= "*** Reinforcing Table ***" & vbNewLine
        ' Fields are separated by tabs, not padded to fixed widths. The doubled tab after
        ' "Location" leaves room for longer location labels, so column alignment depends on the
        ' viewer's tab stops.
        sOut &= "Bar" & vbTab & "Location" & vbTab & vbTab & "No." & vbTab & "Length" & vbTab & "Weight" & vbTab & "Spacing" & vbNewLine
        ' The second heading line carries the units for the weight and spacing columns. It is
        ' followed by a blank line before the first bar row.
        sOut &= vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "(lbs.)" & vbTab & "(in.)" & vbNewLine & vbNewLine

        ' The With blocks are nested. Inside "With .a1", a leading dot resolves to
        ' MyReinfTable.a1, while after that block closes it resolves back to MyReinfTable, as with
        ' .iTotalReinfWt.
        With MyReinfTable
            ' There is no Case Else, so a barrel count outside 1 to 3 skips every bar row and the
            ' total weight line without raising an error.
            Select Case MyGeometry.iNoOfCells
                Case 1 '------------------------------------------------------------------------------------------------------- ONE BARREL
                    With .a1
                        ' Each row starts with the bar size joined directly to the mark. For
                        ' example, iBarSize 5 gives "5a1". The row then lists the count, the
                        ' converted full length, the weight and the spacing. Integers and
                        ' dblSpacing use default conversion, so a spacing of 12.5 prints as "12.5"
                        ' and 12 prints as "12".
                        sOut &= .iBarSize & "a1" & vbTab & "Ext. Walls, FFV" & vbTab & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .b1
                        ' Unlike the a1 row, rows with longer location labels get a single tab
                        ' after the label, because the label itself is assumed to run past the
                        ' next tab stop.
                        sOut &= .iBarSize & "b1" & vbTab & "Ext. Walls, Horiz." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .e1
                        sOut &= .iBarSize & "e1" & vbTab & "Slab, Bott. Longit." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .e2
                        sOut &= .iBarSize & "e2" & vbTab & "Slab, Top Longit." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .f1
                        sOut &= .iBarSize & "f1" & vbTab & "Floor, Top Longit." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .f2
                        sOut &= .iBarSize & "f2" & vbTab & "Floor, Bott. Longit." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .k1
                        sOut &= .iBarSize & "k1" & vbTab & "Slab, Bott. Transv." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .k2
                        ' For one barrel, k2 is the slab top corner bar. The bent bar section
                        ' below reports k2 leg lengths for this case.
                        sOut &= .iBarSize & "k2" & vbTab & "Slab, Top Corner" & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .k9
                        sOut &= .iBarSize & "k9" & vbTab & "Slab, Top Transv." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .m1
                        sOut &= .iBarSize & "m1" & vbTab & "Floor, Top Transv." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .m2
                        ' For one barrel, m2 is the floor bottom corner bar, matching the m2 legs
                        ' listed in the bent bar section.
                        sOut &= .iBarSize & "m2" & vbTab & "Floor, Bott. Corner" & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .m9
                        sOut &= .iBarSize & "m9" & vbTab & "Floor, Bott. Transv." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    ' The total weight comes from the table's own iTotalReinfWt field. It is not
                    ' summed from the rows printed above.
                    sOut &= "--> Total Weight = " & .iTotalReinfWt & " lbs." & vbNewLine & vbNewLine
                ' Two barrels add the interior wall bars a2 and b2, plus the k4, k6, k7, m4, m6
                ' and m7 marks. The k2 and m2 marks take on transverse roles here.
                Case 2 '-------------------------------------------------------------------------------------------------------- TWO BARREL
                    With .a1
                        sOut &= .iBarSize & "a1" & vbTab & "Ext. Walls, FFV" & vbTab & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .a2
                        sOut &= .iBarSize & "a2" & vbTab & "Int. Wall, Vert." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .b1
                        sOut &= .iBarSize & "b1" & vbTab & "Ext. Walls, Horiz." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .b2
                        sOut &= .iBarSize & "b2" & vbTab & "Int. Walls, Horiz." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .e1
                        sOut &= .iBarSize & "e1" & vbTab & "Slab, Bott. Longit." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .e2
                        sOut &= .iBarSize & "e2" & vbTab & "Slab, Top Longit." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .f1
                        sOut &= .iBarSize & "f1" & vbTab & "Floor, Top Longit." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .f2
                        sOut &= .iBarSize & "f2" & vbTab & "Floor, Bott. Longit." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .k1
                        sOut &= .iBarSize & "k1" & vbTab & "Slab, Bott. Transv." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .k2
                        ' In the two- and three-barrel cases, k2 is labelled as a bottom
                        ' transverse bar rather than the corner bar. Its end dimension is listed
                        ' in the bar end section instead of its legs.
                        sOut &= .iBarSize & "k2" & vbTab & "Slab, Bott. Transv." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .k4
                        ' From two barrels upward, k4 carries the slab top corner role, and the
                        ' bent bar section reports k4 instead of k2.
                        sOut &= .iBarSize & "k4" & vbTab & "Slab, Top Corner" & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .k6
                        sOut &= .iBarSize & "k6" & vbTab & "Slab, Top Transv." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .k7
                        sOut &= .iBarSize & "k7" & vbTab & "Slab, Top Transv." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .k9
                        sOut &= .iBarSize & "k9" & vbTab & "Slab, Top Transv." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .m1
                        sOut &= .iBarSize & "m1" & vbTab & "Floor, Top Transv." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .m2
                        ' m2 is labelled as a floor top transverse bar here. The floor bottom
                        ' corner role moves to m4 on the next row.
                        sOut &= .iBarSize & "m2" & vbTab & "Floor, Top Transv." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .m4
                        sOut &= .iBarSize & "m4" & vbTab & "Floor, Bott. Corner" & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .m6
                        sOut &= .iBarSize & "m6" & vbTab & "Floor, Bott. Transv." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .m7
                        sOut &= .iBarSize & "m7" & vbTab & "Floor, Bott. Transv." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .m9
                        sOut &= .iBarSize & "m9" & vbTab & "Floor, Bott. Transv." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    ' Same total line as the one-barrel case, repeated so each case ends its own
                    ' table.
                    sOut &= "--> Total Weight = " & .iTotalReinfWt & " lbs." & vbNewLine & vbNewLine
                ' Three barrels list every two-barrel mark in the same order, plus k3 after k2 and
                ' m3 after m2.
                Case 3 '------------------------------------------------------------------------------------------------------ THREE BARREL
                    With .a1
                        sOut &= .iBarSize & "a1" & vbTab & "Ext. Walls, FFV" & vbTab & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .a2
                        sOut &= .iBarSize & "a2" & vbTab & "Int. Wall, Vert." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .b1
                        sOut &= .iBarSize & "b1" & vbTab & "Ext. Walls, Horiz." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .b2
                        sOut &= .iBarSize & "b2" & vbTab & "Int. Walls, Horiz." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .e1
                        sOut &= .iBarSize & "e1" & vbTab & "Slab, Bott. Longit." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .e2
                        sOut &= .iBarSize & "e2" & vbTab & "Slab, Top Longit." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .f1
                        sOut &= .iBarSize & "f1" & vbTab & "Floor, Top Longit." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .f2
                        sOut &= .iBarSize & "f2" & vbTab & "Floor, Bott. Longit." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .k1
                        sOut &= .iBarSize & "k1" & vbTab & "Slab, Bott. Transv." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .k2
                        sOut &= .iBarSize & "k2" & vbTab & "Slab, Bott. Transv." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .k3
                        ' k3 exists only in the three-barrel table. Its end dimension is also
                        ' printed only in the three-barrel end dimension list.
                        sOut &= .iBarSize & "k3" & vbTab & "Slab, Bott. Transv." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .k4
                        sOut &= .iBarSize & "k4" & vbTab & "Slab, Top Corner" & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .k6
                        sOut &= .iBarSize & "k6" & vbTab & "Slab, Top Transv." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .k7
                        sOut &= .iBarSize & "k7" & vbTab & "Slab, Top Transv." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .k9
                        sOut &= .iBarSize & "k9" & vbTab & "Slab, Top Transv." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .m1
                        sOut &= .iBarSize & "m1" & vbTab & "Floor, Top Transv." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .m2
                        sOut &= .iBarSize & "m2" & vbTab & "Floor, Top Transv." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .m3
                        sOut &= .iBarSize & "m3" & vbTab & "Floor, Top Transv." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .m4
                        sOut &= .iBarSize & "m4" & vbTab & "Floor, Bott. Corner" & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .m6
                        sOut &= .iBarSize & "m6" & vbTab & "Floor, Bott. Transv." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .m7
                        sOut &= .iBarSize & "m7" & vbTab & "Floor, Bott. Transv." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    With .m9
                        sOut &= .iBarSize & "m9" & vbTab & "Floor, Bott. Transv." & vbTab & .iNumber & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .iWeight & vbTab & .dblSpacing & vbNewLine & vbNewLine
                    End With
                    ' The total closes the three-barrel table, followed by a blank line before the
                    ' next section.
                    sOut &= "--> Total Weight = " & .iTotalReinfWt & " lbs." & vbNewLine & vbNewLine
            End Select
        End With

        ' Add bar end dimensions
        Select Case MyGeometry.iNoOfCells
            ' A one-barrel design gets no end dimension section at all, since this Select has no
            ' Case 1. Each listed value is the bar's iEndDim passed through the same
            ' feet-and-inches conversion as the lengths.
            Case 2 '---------------------------------------------------------------------------------------------- ONLY FOR TWO BARREL
                sOut &= "*** Bar End Dimensions ***" & vbNewLine
                sOut &= "Bar" & vbTab & "Dimension" & vbNewLine
                sOut &= "k2" & vbTab & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.k2.iEndDim) & vbNewLine
                sOut &= "k7" & vbTab & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.k7.iEndDim) & vbNewLine
                sOut &= "m2" & vbTab & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.m2.iEndDim) & vbNewLine
                sOut &= "m7" & vbTab & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.m7.iEndDim) & vbNewLine
                ' The closing note fixes the reference point for the four values above, so a
                ' reader knows they are measured from the interior wall centerline.
                sOut &= "End dimensions measured from centerline of interior wall." & vbNewLine & vbNewLine
            ' The list is the two-barrel list with k3 and m3 inserted after k2 and m2. The note
            ' adds a different reference for k7 and m7.
            Case 3 '---------------------------------------------------------------------------------------------- ONLY FOR THREE BARREL
                sOut &= "*** Bar End Dimensions ***" & vbNewLine
                sOut &= "Bar" & vbTab & "Dimension" & vbNewLine
                sOut &= "k2" & vbTab & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.k2.iEndDim) & vbNewLine
                sOut &= "k3" & vbTab & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.k3.iEndDim) & vbNewLine
                sOut &= "k7" & vbTab & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.k7.iEndDim) & vbNewLine
                sOut &= "m2" & vbTab & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.m2.iEndDim) & vbNewLine
                sOut &= "m3" & vbTab & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.m3.iEndDim) & vbNewLine
                sOut &= "m7" & vbTab & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.m7.iEndDim) & vbNewLine
                ' The line continuation keeps a long note in one statement. Its embedded vbNewLine
                ' splits the note over two printed lines.
                sOut &= "End dimensions measured from centerline of interior wall.  For k7 and m7," & vbNewLine _
                        & "distance is to end in exterior span." & vbNewLine & vbNewLine
        End Select

        ' Add bent bar dimensions
        sOut &= "*** Bent Bar Dimensions ***" & vbNewLine
        ' This heading is written for every barrel count, so an unsupported count leaves it
        ' followed only by the quantities section.
        sOut &= "Bar" & vbTab & "Horiz. Leg" & vbTab & "Vert. Leg" & vbNewLine
        With MyReinfTable
            Select Case MyGeometry.iNoOfCells
                ' Leg lengths are reported only for the corner bars: k2 and m2 for one barrel. The
                ' doubled tab before the vertical leg matches the doubled tab in the heading.
                Case 1 '------------------------------------------------------------------------------- ONE BARREL
                    With .k2
                        sOut &= "k2" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iHorizLegLength) & vbTab & vbTab & MyStdFun.ConvertInchsToFeetInches(.iVertLegLength) & vbNewLine
                    End With
                    With .m2
                        sOut &= "m2" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iHorizLegLength) & vbTab & vbTab & MyStdFun.ConvertInchsToFeetInches(.iVertLegLength) & vbNewLine & vbNewLine
                    End With
                ' For two and three barrels the corner bars are k4 and m4, matching their "Corner"
                ' labels in the reinforcing table.
                Case 2 '------------------------------------------------------------------------------- TWO BARREL
                    With .k4
                        sOut &= "k4" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iHorizLegLength) & vbTab & vbTab & MyStdFun.ConvertInchsToFeetInches(.iVertLegLength) & vbNewLine
                    End With
                    With .m4
                        sOut &= "m4" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iHorizLegLength) & vbTab & vbTab & MyStdFun.ConvertInchsToFeetInches(.iVertLegLength) & vbNewLine & vbNewLine
                    End With
                ' This repeats the two-barrel block unchanged, since the corner marks do not
                ' change with the third barrel.
                Case 3 '------------------------------------------------------------------------------ THREE BARREL
                    With .k4
                        sOut &= "k4" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iHorizLegLength) & vbTab & vbTab & MyStdFun.ConvertInchsToFeetInches(.iVertLegLength) & vbNewLine
                    End With
                    With .m4
                        sOut &= "m4" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iHorizLegLength) & vbTab & vbTab & MyStdFun.ConvertInchsToFeetInches(.iVertLegLength) & vbNewLine & vbNewLine
                    End With
            End Select
        End With

        ' Add quantities
        sOut &= "*** Quantities ***" & vbNewLine
        ' Quantities are printed for any barrel count, straight from fields on MyReinfTable.
        With MyReinfTable
            sOut &= "--> Concrete" & vbNewLine
            ' Concrete volumes use three decimals, so a slab value of 0.41666 prints as "0.417 CY
            ' per ft.".
            sOut &= "Slab - " & .dblSlabConc.ToString("0.000") & " CY per ft." & vbNewLine
            sOut &= "Walls - " & .dblWallsConc.ToString("0.000") & " CY per ft." & vbNewLine
            sOut &= "Floor - " & .dblFloorConc.ToString("0.000") & " CY per ft." & vbNewLine
            ' The total is read from dblTotalConc, not added from the three lines above, so
            ' rounding can make the printed parts differ slightly from the printed total.
            sOut &= "Total - " & .dblTotalConc.ToString("0.000") & " CY per ft." & vbNewLine & vbNewLine
            sOut &= "--> Reinforcing" & vbNewLine
            ' The steel weight per foot uses two decimals, unlike the whole-number total weight in
            ' the reinforcing table. For example, 123.456 prints as "123.46".
            sOut &= "Total - " & .dblReinfWtPerFt.ToString("0.00") & " lbs. per ft." & vbNewLine & vbNewLine
        End With

        ' Prepare for the exit
        GetDesignSummary = sOut

    End Function

End Module
