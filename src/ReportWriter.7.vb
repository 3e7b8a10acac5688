' Builds a plain-text report of a reinforcing table as a single string, with tab-separated columns
' and CR-LF line breaks. GetTableSummary reads the cell count from the geometry object; that count
' decides which bar entries of the reinforcing table are listed. It then appends four sections in
' a fixed order: the bar table with total weight, bar end dimensions for two- or three-cell
' layouts, bent bar leg dimensions, and concrete and reinforcing quantities. Every inch length
' passes through StdFun.ConvertInchsToFeetInches before printing, and the function only reads its
' two arguments.
Partial Module ReportWriter

    ''' <summary>
    ''' Returns the whole report. The one-, two- and three-cell layouts are hard-coded. With any
    ''' other iNoOfCells value the bar table gets no rows and no total weight line, and the
    ''' end-dimension section is skipped. The bent bar section still prints its header with no rows,
    ''' and the quantities section is still printed in full.
    ''' </summary>
    Public Function GetTableSummary(ByVal MyGeometry As cls_Geometry, ByVal MyReinfTable As cls_ReinfTable) As String

        Dim retstr As String
        ' This instance is used only for its inch to feet-and-inches conversion, which is applied
        ' to full lengths, end dimensions and leg lengths.
        Dim MyStdFun As New StdFun
        ' Sections and rows are separated by a blank line, because each one ends with two vbCrLf.
        Dim sTemp As String = "*** Reinforcing Table ***" & vbCrLf & vbCrLf
        ' Each bar row fills either the No. column or the Length column and prints "--" in the
        ' other one. Horizontal and longitudinal bars (b, e, f) show iNumber. The a, k and m bars
        ' show the converted iFullLength instead.
        sTemp = sTemp & "Bar" & vbTab & "Location" & vbTab & vbTab & "No." & vbTab & "Length" & vbTab & "Spacing (in.)" & vbCrLf & vbCrLf

        Dim MyRT As cls_ReinfTable = MyReinfTable
        ' The row count grows with the cell count: 12 rows for one cell, 20 for two (adding a2,
        ' b2, k4, k6, k7, m4, m6, m7), and 22 for three (adding k3 and m3).
        Select Case MyGeometry.iNoOfCells
            Case 1

                With MyRT.a1
                    ' Bar size and mark are joined with no separator, so an iBarSize of 5 prints
                    ' as "5a1". The a1 row has two tabs after its location label where other rows
                    ' have one. dblSpacing uses default Double formatting, so 12 prints as "12"
                    ' and 7.5 as "7.5".
                    sTemp += (.iBarSize & "a1" & vbTab & "Ext. Walls, FFV" & vbTab & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.b1
                    ' The b1 row prints the bar count and "--" for length, the opposite of the a1
                    ' row above.
                    sTemp += (.iBarSize & "b1" & vbTab & "Ext. Walls, Horiz." & vbTab & .iNumber & vbTab & "--" & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.e1
                    sTemp += (.iBarSize & "e1" & vbTab & "Slab, Bott. Longit." & vbTab & .iNumber & vbTab & "--" & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.e2
                    sTemp += (.iBarSize & "e2" & vbTab & "Slab, Top Longit." & vbTab & .iNumber & vbTab & "--" & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.f1
                    sTemp += (.iBarSize & "f1" & vbTab & "Floor, Top Longit." & vbTab & .iNumber & vbTab & "--" & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.f2
                    sTemp += (.iBarSize & "f2" & vbTab & "Floor, Bott. Longit." & vbTab & .iNumber & vbTab & "--" & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.k1
                    sTemp += (.iBarSize & "k1" & vbTab & "Slab, Bott. Transv." & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.k2
                    ' In the one-cell layout k2 is labelled as the top corner bar. In the two- and
                    ' three-cell layouts k2 is labelled "Slab, Bott. Transv." and k4 takes the
                    ' corner label. m2 and m4 follow the same pattern for the floor.
                    sTemp += (.iBarSize & "k2" & vbTab & "Slab, Top Corner" & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.k9
                    ' k9 and m9 print "--" in the spacing column, so their dblSpacing never
                    ' appears in the report.
                    sTemp += (.iBarSize & "k9" & vbTab & "Slab, Top Transv." & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & "--") & vbCrLf & vbCrLf
                End With

                With MyRT.m1
                    sTemp += (.iBarSize & "m1" & vbTab & "Floor, Top Transv." & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.m2
                    sTemp += (.iBarSize & "m2" & vbTab & "Floor, Bott. Corner" & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.m9
                    sTemp += (.iBarSize & "m9" & vbTab & "Floor, Bott. Transv." & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & "--") & vbCrLf & vbCrLf
                End With

                ' The total weight line sits inside each case, so it appears only when the cell
                ' count matched one of the three layouts.
                sTemp += "--> Total Weight = " & MyRT.iTotalReinfWt & " lbs." & vbCrLf & vbCrLf

            ' The two-cell layout adds interior wall bars (a2, b2) and the extra transverse slab
            ' and floor bars to the one-cell list.
            Case 2

                With MyRT.a1
                    sTemp += (.iBarSize & "a1" & vbTab & "Ext. Walls, FFV" & vbTab & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.a2
                    sTemp += (.iBarSize & "a2" & vbTab & "Int. Wall, Vert." & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.b1
                    sTemp += (.iBarSize & "b1" & vbTab & "Ext. Walls, Horiz." & vbTab & .iNumber & vbTab & "--" & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.b2
                    sTemp += (.iBarSize & "b2" & vbTab & "Int. Walls, Horiz." & vbTab & .iNumber & vbTab & "--" & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.e1
                    sTemp += (.iBarSize & "e1" & vbTab & "Slab, Bott. Longit." & vbTab & .iNumber & vbTab & "--" & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.e2
                    sTemp += (.iBarSize & "e2" & vbTab & "Slab, Top Longit." & vbTab & .iNumber & vbTab & "--" & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.f1
                    sTemp += (.iBarSize & "f1" & vbTab & "Floor, Top Longit." & vbTab & .iNumber & vbTab & "--" & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.f2
                    sTemp += (.iBarSize & "f2" & vbTab & "Floor, Bott. Longit." & vbTab & .iNumber & vbTab & "--" & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.k1
                    sTemp += (.iBarSize & "k1" & vbTab & "Slab, Bott. Transv." & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.k2
                    sTemp += (.iBarSize & "k2" & vbTab & "Slab, Bott. Transv." & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.k4
                    sTemp += (.iBarSize & "k4" & vbTab & "Slab, Top Corner" & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.k6
                    sTemp += (.iBarSize & "k6" & vbTab & "Slab, Top Transv." & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.k7
                    sTemp += (.iBarSize & "k7" & vbTab & "Slab, Top Transv." & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.k9
                    sTemp += (.iBarSize & "k9" & vbTab & "Slab, Top Transv." & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & "--") & vbCrLf & vbCrLf
                End With

                With MyRT.m1
                    sTemp += (.iBarSize & "m1" & vbTab & "Floor, Top Transv." & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.m2
                    sTemp += (.iBarSize & "m2" & vbTab & "Floor, Top Transv." & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.m4
                    sTemp += (.iBarSize & "m4" & vbTab & "Floor, Bott. Corner" & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.m6
                    sTemp += (.iBarSize & "m6" & vbTab & "Floor, Bott. Transv." & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.m7
                    sTemp += (.iBarSize & "m7" & vbTab & "Floor, Bott. Transv." & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.m9
                    sTemp += (.iBarSize & "m9" & vbTab & "Floor, Bott. Transv." & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & "--") & vbCrLf & vbCrLf
                End With

                sTemp += "--> Total Weight = " & MyRT.iTotalReinfWt & " lbs." & vbCrLf & vbCrLf

            ' The three-cell layout is the two-cell list plus k3 after k2 and m3 after m2, with
            ' the same labels and formats.
            Case 3

                With MyRT.a1
                    sTemp += (.iBarSize & "a1" & vbTab & "Ext. Walls, FFV" & vbTab & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.a2
                    sTemp += (.iBarSize & "a2" & vbTab & "Int. Wall, Vert." & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.b1
                    sTemp += (.iBarSize & "b1" & vbTab & "Ext. Walls, Horiz." & vbTab & .iNumber & vbTab & "--" & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.b2
                    sTemp += (.iBarSize & "b2" & vbTab & "Int. Walls, Horiz." & vbTab & .iNumber & vbTab & "--" & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.e1
                    sTemp += (.iBarSize & "e1" & vbTab & "Slab, Bott. Longit." & vbTab & .iNumber & vbTab & "--" & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.e2
                    sTemp += (.iBarSize & "e2" & vbTab & "Slab, Top Longit." & vbTab & .iNumber & vbTab & "--" & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.f1
                    sTemp += (.iBarSize & "f1" & vbTab & "Floor, Top Longit." & vbTab & .iNumber & vbTab & "--" & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.f2
                    sTemp += (.iBarSize & "f2" & vbTab & "Floor, Bott. Longit." & vbTab & .iNumber & vbTab & "--" & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.k1
                    sTemp += (.iBarSize & "k1" & vbTab & "Slab, Bott. Transv." & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.k2
                    sTemp += (.iBarSize & "k2" & vbTab & "Slab, Bott. Transv." & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.k3
                    sTemp += (.iBarSize & "k3" & vbTab & "Slab, Bott. Transv." & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.k4
                    sTemp += (.iBarSize & "k4" & vbTab & "Slab, Top Corner" & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.k6
                    sTemp += (.iBarSize & "k6" & vbTab & "Slab, Top Transv." & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.k7
                    sTemp += (.iBarSize & "k7" & vbTab & "Slab, Top Transv." & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.k9
                    sTemp += (.iBarSize & "k9" & vbTab & "Slab, Top Transv." & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & "--") & vbCrLf & vbCrLf
                End With

                With MyRT.m1
                    sTemp += (.iBarSize & "m1" & vbTab & "Floor, Top Transv." & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.m2
                    sTemp += (.iBarSize & "m2" & vbTab & "Floor, Top Transv." & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.m3
                    sTemp += (.iBarSize & "m3" & vbTab & "Floor, Top Transv." & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.m4
                    sTemp += (.iBarSize & "m4" & vbTab & "Floor, Bott. Corner" & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.m6
                    sTemp += (.iBarSize & "m6" & vbTab & "Floor, Bott. Transv." & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.m7
                    sTemp += (.iBarSize & "m7" & vbTab & "Floor, Bott. Transv." & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & .dblSpacing) & vbCrLf & vbCrLf
                End With

                With MyRT.m9
                    sTemp += (.iBarSize & "m9" & vbTab & "Floor, Bott. Transv." & vbTab & "--" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iFullLength) & vbTab & "--") & vbCrLf & vbCrLf
                End With

                sTemp += "--> Total Weight = " & MyRT.iTotalReinfWt & " lbs." & vbCrLf & vbCrLf

        End Select
        ' Clearing MyRT only drops this local reference. Later sections read the same table
        ' through MyReinfTable or through new locals.
        MyRT = Nothing

        ' End dimensions are printed only for two or three cells. The one-cell layout has no rows
        ' in this section and no heading.
        Select Case MyGeometry.iNoOfCells
            Case 2, 3
                sTemp += "*** Bar End Dimensions ***" & vbCrLf & vbCrLf
                sTemp += ("Bar" & vbTab & "Dimension") & vbCrLf
                ' k2, k7, m2 and m7 are listed for both multi-cell layouts. k3 and m3 are inserted
                ' only for three cells, in the same slab-then-floor order as the bar table.
                sTemp += ("k2" & vbTab & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.k2.iEndDim)) & vbCrLf
                If MyGeometry.iNoOfCells = 3 Then sTemp += ("k3" & vbTab & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.k3.iEndDim)) & vbCrLf
                sTemp += ("k7" & vbTab & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.k7.iEndDim)) & vbCrLf
                sTemp += ("m2" & vbTab & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.m2.iEndDim)) & vbCrLf
                If MyGeometry.iNoOfCells = 3 Then sTemp += ("m3" & vbTab & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.m3.iEndDim)) & vbCrLf
                sTemp += ("m7" & vbTab & MyStdFun.ConvertInchsToFeetInches(MyReinfTable.m7.iEndDim)) & vbCrLf
                ' The closing note depends on the cell count. Only the three-cell note adds the
                ' remark about k7 and m7 being measured to the end in the exterior span.
                If MyGeometry.iNoOfCells = 3 Then
                    sTemp += ("End dimensions measured from centerline of interior wall.  For k7 and m7," & vbCrLf & "distance is to end in exterior span.") & vbCrLf & vbCrLf
                Else
                    sTemp += ("End dimensions measured from centerline of interior wall.") & vbCrLf & vbCrLf
                End If
        End Select

        ' This heading is printed for every cell count, even when the Select below adds no rows.
        sTemp += "*** Bent Bar Dimensions ***" & vbCrLf & vbCrLf
        sTemp += ("Bar" & vbTab & "Horiz. Leg" & vbTab & "Vert. Leg") & vbCrLf

        Dim MyRT2 As cls_ReinfTable = MyReinfTable
        ' Each layout lists the two bars it labels as corner bars in the bar table: k2 and m2 for
        ' one cell, k4 and m4 for two or three cells. The two- and three-cell cases are identical.
        Select Case MyGeometry.iNoOfCells

            Case 1

                With MyRT2.k2
                    ' The two tabs after the horizontal leg keep the vertical leg value under the
                    ' "Vert. Leg" heading, which follows the wider "Horiz. Leg" heading.
                    sTemp += ("k2" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iHorizLegLength) & vbTab & vbTab & MyStdFun.ConvertInchsToFeetInches(.iVertLegLength)) & vbCrLf
                End With

                With MyRT2.m2
                    ' The second row of each case ends with a blank line, which closes this
                    ' section before the quantities heading.
                    sTemp += ("m2" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iHorizLegLength) & vbTab & vbTab & MyStdFun.ConvertInchsToFeetInches(.iVertLegLength)) & vbCrLf & vbCrLf
                End With


            Case 2

                With MyRT2.k4
                    sTemp += ("k4" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iHorizLegLength) & vbTab & vbTab & MyStdFun.ConvertInchsToFeetInches(.iVertLegLength)) & vbCrLf
                End With

                With MyRT2.m4
                    sTemp += ("m4" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iHorizLegLength) & vbTab & vbTab & MyStdFun.ConvertInchsToFeetInches(.iVertLegLength)) & vbCrLf & vbCrLf
                End With

            Case 3

                With MyRT2.k4
                    sTemp += ("k4" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iHorizLegLength) & vbTab & vbTab & MyStdFun.ConvertInchsToFeetInches(.iVertLegLength)) & vbCrLf
                End With

                With MyRT2.m4
                    sTemp += ("m4" & vbTab & MyStdFun.ConvertInchsToFeetInches(.iHorizLegLength) & vbTab & vbTab & MyStdFun.ConvertInchsToFeetInches(.iVertLegLength)) & vbCrLf & vbCrLf
                End With

        End Select
        MyRT2 = Nothing

        ' The quantities section does not depend on the cell count and is always appended.
        sTemp += "*** Quantities ***" & vbCrLf & vbCrLf

        Dim MyRT3 As cls_ReinfTable = MyReinfTable
        sTemp += "--> Concrete" & vbCrLf
        ' The "0.000" format rounds to three decimals, so 1.23456 prints as "1.235". The decimal
        ' separator follows the current culture.
        sTemp += ("Slab - " & MyRT3.dblSlabConc.ToString("0.000") & " CY per ft.") & vbCrLf
        sTemp += ("Walls - " & MyRT3.dblWallsConc.ToString("0.000") & " CY per ft.") & vbCrLf
        sTemp += ("Floor - " & MyRT3.dblFloorConc.ToString("0.000") & " CY per ft.") & vbCrLf
        ' The total is read from dblTotalConc and not summed here. If it holds an unrounded sum,
        ' the printed lines can disagree in the last digit. For example, three parts of 0.1234
        ' each print as 0.123, but a total of 0.3702 prints as 0.370.
        sTemp += ("Total - " & MyRT3.dblTotalConc.ToString("0.000") & " CY per ft.") & vbCrLf & vbCrLf

        sTemp += "--> Reinforcing" & vbCrLf
        ' Reinforcing weight per foot uses two decimals, unlike the three used for concrete. The
        ' whole-structure weight in the bar table is printed unformatted.
        sTemp += ("Total - " & MyRT3.dblReinfWtPerFt.ToString("0.00") & " lbs. per ft.") & vbCrLf & vbCrLf
        MyRT3 = Nothing

        ' The report is returned as one string. Nothing is written to a file or control here.
        retstr = sTemp
        Return retstr

    End Function

End Module
