' Builds the reinforcing section of the rating report as one tab-separated text table, with one
' row per reinforcement location. A unit flag on the culvert options picks how bar sizes and
' spacing are printed: as stored, or as a metric value and the stored value joined by a slash. The
' number of cells then picks which of the fourteen rating objects are read and in what order. Both
' bottom-corner rows are written only when walls are not hinged. Each row takes its bar sizes,
' spacing and efficiency values from one rating object, and the finished table is returned as a
' single string.
Partial Module ReportWriter


    ' ###########################################################
    ' ###      Create Rating Reinforcing Table        ###
    ' ###########################################################
    ' 11-30-20: Add addidtional headers for shear
    Public Function GetRatingReinforcingTable(ByVal MyGeometry As cls_Geometry,
                                                   ByVal MyCulvOptions As cls_CulvOptions,
                                                   ByVal MySlabRatingTopCorner As cls_RatingReinf, ByVal MySlabRatingTopLtWall As cls_RatingReinf, ByVal MySlabRatingTopRtWall As cls_RatingReinf,
                                                   ByVal MySlabRatingBtmExt As cls_RatingReinf, ByVal MySlabRatingBtmInt As cls_RatingReinf,
                                                   ByVal MyFloorRatingBtmCorner As cls_RatingReinf, ByVal MyFloorRatingBtmLtWall As cls_RatingReinf, ByVal MyFloorRatingBtmRtWall As cls_RatingReinf,
                                                   ByVal MyFloorRatingTopExt As cls_RatingReinf, ByVal MyFloorRatingTopInt As cls_RatingReinf,
                                                   ByVal MyExtWallRatingTopCorner As cls_RatingReinf, ByVal MyExtWallRatingBtmCorner As cls_RatingReinf,
                                                   ByVal MyExtWallRatingMidHeight As cls_RatingReinf, ByVal MyIntWallRating As cls_RatingReinf) As String
        ' Every row is appended to this one string. Because .NET strings are immutable, each &
        ' makes a new copy that holds all the text so far, and the largest table adds fourteen
        ' rows this way.
        Dim strReport As String = ""

        ' The title sits on its own line with a blank line after it. Which header pair follows
        ' depends on the unit flag tested next.
        strReport = "*** Reinforcing Table ***" & vbCrLf & vbCrLf


        ' The English branch prints bar sizes and spacing exactly as stored. The Else branch
        ' prints each of them twice, a metric value first and the stored value after a slash, and
        ' needs a wider spacing column for that.
        If MyCulvOptions.bIsInputInEnglishUnits Then
            ' First header line. The four leading tabs skip past the Location column, so "Reinf.
            ' Size" starts over Bar 1 and "Percent Eff." starts over the Flex. column.
            strReport = strReport & vbTab & vbTab & vbTab & vbTab & "Reinf. Size" & vbTab & "Spa." & vbTab & "Percent Eff." & vbCrLf
            ' Second header line. It names the six cells every data row fills: location, Bar 1,
            ' Bar 2, spacing in inches, flexure and shear. The double vbCrLf leaves a blank line
            ' before the first row.
            strReport = strReport & "Location" & vbTab & vbTab & vbTab & "Bar 1" & vbTab & "Bar 2" & vbTab & "(in.)" & vbTab & "Flex." & vbTab & "Shear" & vbCrLf & vbCrLf

            ' Only counts of 1, 2 and 3 have rows, and there is no Case Else. Any other value
            ' leaves just the title and headers. Full tables have 7, 10 and 14 rows for one, two
            ' and three cells, and two fewer when walls are hinged.
            Select Case MyGeometry.iNoOfCells
                Case 1 ' Single culvert
                    ' The single-cell table reads only the corner, exterior-midspan and
                    ' exterior-wall objects. The left/right-of-wall, interior-cell and
                    ' interior-wall arguments are never touched in this case.
                    With MySlabRatingTopCorner
                        ' Short labels get more padding tabs than long ones: three here, and one
                        ' for the "Lt. of Int. Wall" labels. This puts Bar 1 in the same tab
                        ' column on every row.
                        strReport = strReport & "Slab-Top-Corner" & vbTab & vbTab & vbTab & .strBar1 & vbTab

                        ' A stored Bar 2 of "0" marks a row with no second bar and prints as
                        ' "---". The test is an exact string comparison, so a value such as "00"
                        ' is printed as it is.
                        If .strBar2 = "0" Then
                            ' Slab top corner is one of the rows that fill both efficiency
                            ' columns. Spacing, flexure and shear are printed with their default
                            ' string conversion, without rounding.
                            strReport = strReport & "---" & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                        Else
                            ' Same tail as the dash line above; only the Bar 2 cell differs, so
                            ' the columns after it stay aligned either way.
                            strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                        End If
                    End With

                    With MySlabRatingBtmExt
                        ' Bottom midspan of the slab. This row is written regardless of wall
                        ' fixity, so it appears in every single-cell table.
                        strReport = strReport & "Slab-Btm.-Midspan" & vbTab & vbTab & .strBar1 & vbTab

                        If .strBar2 = "0" Then
                            ' Midspan rows report flexure only. The shear cell is the literal
                            ' "---", whatever dblShearEff holds on this object.
                            strReport = strReport & "---" & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & "---" & vbCrLf & vbCrLf
                        Else
                            strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & "---" & vbCrLf & vbCrLf
                        End If
                    End With

                    ' Every rating object read in the chosen case must be non-Nothing, because
                    ' member access through With on Nothing throws a NullReferenceException.
                    With MyFloorRatingBtmCorner
                        ' When bIsWallHinged is True, this whole row, label included, is left out
                        ' rather than filled with dashes. A hinged single-cell table therefore has
                        ' 5 rows instead of 7.
                        If MyCulvOptions.bIsWallHinged = False Then
                            strReport = strReport & "Floor-Btm.-Corner" & vbTab & vbTab & .strBar1 & vbTab

                            ' Floor bottom corner shows both flexure and shear, the same as the
                            ' slab top corner, when it is written at all.
                            If .strBar2 = "0" Then
                                strReport = strReport & "---" & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                            Else
                                strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                            End If
                        End If
                    End With 'MyFloorRatingBtmCorner

                    ' Floor top midspan is always written, hinged or not.
                    With MyFloorRatingTopExt
                        strReport = strReport & "Floor-Top-Midspan" & vbTab & vbTab & .strBar1 & vbTab

                        If .strBar2 = "0" Then
                            ' As with the slab bottom midspan, flexure is printed and the shear
                            ' cell is a fixed dash.
                            strReport = strReport & "---" & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & "---" & vbCrLf & vbCrLf
                        Else
                            strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & "---" & vbCrLf & vbCrLf
                        End If
                    End With 'MyFloorRatingTopExt

                    ' The three exterior-wall rows and the interior-wall row carry bar sizes and
                    ' spacing only.
                    With MyExtWallRatingTopCorner
                        strReport = strReport & "Ext. Wall-Outside-Top" & vbTab & vbTab & .strBar1 & vbTab

                        If .strBar2 = "0" Then
                            ' Both efficiency cells are literal dashes on wall rows, so any
                            ' dblFlexEff or dblShearEff held by wall objects never reaches the
                            ' table.
                            strReport = strReport & "---" & vbTab & .dblSpa & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                        Else
                            strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                        End If
                    End With 'MyExtWallRatingTopCorner

                    With MyExtWallRatingBtmCorner
                        ' The outside-bottom wall row shares the hinge test with the floor bottom
                        ' corner. Both rows appear together or are both omitted.
                        If MyCulvOptions.bIsWallHinged = False Then
                            strReport = strReport & "Ext. Wall-Outside-Btm." & vbTab & vbTab & .strBar1 & vbTab

                            ' When written, this row has the same wall layout as the outside-top
                            ' row: bars, spacing, then two dashes.
                            If .strBar2 = "0" Then
                                strReport = strReport & "---" & vbTab & .dblSpa & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                            Else
                                strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                            End If
                        End If
                    End With 'MyExtWallRatingBtmCorner

                    With MyExtWallRatingMidHeight
                        ' Inside mid-height wall row. It is the last row of the single-cell table,
                        ' since one cell has no interior wall.
                        strReport = strReport & "Ext. Wall-Inside-Mid." & vbTab & vbTab & .strBar1 & vbTab

                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab & .dblSpa & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                        Else
                            strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                        End If
                    End With 'MyExtWallRatingMidHeight

                ' The two-cell table adds the slab and floor locations to the left of the interior
                ' wall and the interior-wall row itself. The right-of-wall and interior-cell
                ' objects stay unread here.
                Case 2 ' 2 cell

                    With MySlabRatingTopCorner
                        ' Rows keep the single-cell order, with the new left-of-wall rows inserted
                        ' after the matching corner rows.
                        strReport = strReport & "Slab-Top-Corner" & vbTab & vbTab & vbTab & .strBar1 & vbTab

                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                        Else
                            strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                        End If
                    End With 'MySlabRatingTopCorner

                    With MySlabRatingTopLtWall
                        ' This longer label is followed by one tab instead of three, so its Bar 1
                        ' still lands in the shared tab column.
                        strReport = strReport & "Slab-Top-Lt. of Int. Wall" & vbTab & .strBar1 & vbTab

                        ' The left-of-wall slab row fills both flexure and shear, like the corner
                        ' row above it.
                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                        Else
                            strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                        End If
                    End With 'MySlabRatingTopLtWall

                    With MySlabRatingBtmExt
                        ' With two cells the slab bottom midspan keeps the plain label of the
                        ' single-cell table, with no cell suffix.
                        strReport = strReport & "Slab-Btm.-Midspan" & vbTab & vbTab & .strBar1 & vbTab

                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & "---" & vbCrLf & vbCrLf
                        Else
                            strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & "---" & vbCrLf & vbCrLf
                        End If
                    End With 'MySlabRatingBtmExt

                    With MyFloorRatingBtmCorner
                        ' The same hinge test applies here: a hinged two-cell table loses this row
                        ' and the outside-bottom wall row, leaving 8 rows.
                        If MyCulvOptions.bIsWallHinged = False Then
                            strReport = strReport & "Floor-Btm.-Corner" & vbTab & vbTab & .strBar1 & vbTab

                            If .strBar2 = "0" Then
                                strReport = strReport & "---" & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                            Else
                                strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                            End If
                        End If
                    End With 'MyFloorRatingBtmCorner

                    With MyFloorRatingBtmLtWall
                        ' The floor bottom left of the interior wall is written whether or not
                        ' walls are hinged, with both efficiency values.
                        strReport = strReport & "Floor-Btm.-Lt. of Int. Wall" & vbTab & .strBar1 & vbTab

                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                        Else
                            strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                        End If
                    End With 'MyFloorRatingBtmLtWall

                    With MyFloorRatingTopExt
                        ' Floor top midspan: flexure only, and shear is a fixed dash.
                        strReport = strReport & "Floor-Top-Midspan" & vbTab & vbTab & .strBar1 & vbTab

                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & "---" & vbCrLf & vbCrLf
                        Else
                            strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & "---" & vbCrLf & vbCrLf
                        End If
                    End With 'MyFloorRatingTopExt

                    ' The exterior-wall rows repeat the single-cell layout exactly.
                    With MyExtWallRatingTopCorner
                        strReport = strReport & "Ext. Wall-Outside-Top" & vbTab & vbTab & .strBar1 & vbTab

                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab & .dblSpa & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                        Else
                            strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                        End If
                    End With 'MyExtWallRatingTopCorner

                    ' When hinged, this row is skipped, and the table goes from the outside-top
                    ' wall row straight to the inside mid-height row.
                    With MyExtWallRatingBtmCorner
                        If MyCulvOptions.bIsWallHinged = False Then
                            strReport = strReport & "Ext. Wall-Outside-Btm." & vbTab & vbTab & .strBar1 & vbTab

                            If .strBar2 = "0" Then
                                strReport = strReport & "---" & vbTab & .dblSpa & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                            Else
                                strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                            End If
                        End If
                    End With 'MyExtWallRatingBtmCorner

                    ' The inside mid-height row comes before the interior-wall row in multi-cell
                    ' tables.
                    With MyExtWallRatingMidHeight
                        strReport = strReport & "Ext. Wall-Inside-Mid." & vbTab & vbTab & .strBar1 & vbTab

                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab & .dblSpa & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                        Else
                            strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                        End If
                    End With 'MyExtWallRatingMidHeight

                    With MyIntWallRating
                        ' The interior-wall row appears only for two and three cells. It shows
                        ' bars and spacing, with dashes in both efficiency cells.
                        strReport = strReport & "Int. Wall-One Face" & vbTab & vbTab & .strBar1 & vbTab

                        ' The dash rule for Bar 2 is the same here as in every other row.
                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab & .dblSpa & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                        Else
                            strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                        End If
                    End With 'MyIntWallRating

                ' The three-cell table is the only case that reads all fourteen rating arguments,
                ' adding the right-of-wall and interior-cell locations.
                Case 3 ' 3 cell

                    ' Row order: slab top (corner, left, right), slab bottom (exterior, interior),
                    ' floor bottom (corner, left, right), floor top (exterior, interior), then the
                    ' walls.
                    With MySlabRatingTopCorner
                        strReport = strReport & "Slab-Top-Corner" & vbTab & vbTab & vbTab & .strBar1 & vbTab

                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                        Else
                            strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                        End If
                    End With 'MySlabRatingTopCorner

                    ' The left-of-wall slab row is the same as in the two-cell table.
                    With MySlabRatingTopLtWall
                        strReport = strReport & "Slab-Top-Lt. of Int. Wall" & vbTab & .strBar1 & vbTab

                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                        Else
                            strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                        End If
                    End With 'MySlabRatingTopLtWall

                    With MySlabRatingTopRtWall
                        ' The right-of-wall slab row is read only in this case. It fills flexure
                        ' and shear like the other slab-top rows.
                        strReport = strReport & "Slab-Top-Rt. of Int. Wall" & vbTab & .strBar1 & vbTab

                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                        Else
                            strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                        End If
                    End With 'MySlabRatingTopRtWall

                    With MySlabRatingBtmExt
                        ' With three cells, separate rows exist for the exterior and interior cell
                        ' midspans, so the label carries an "Ext. Cell" suffix that the smaller
                        ' tables do not.
                        strReport = strReport & "Slab-Btm.-Midspan-Ext. Cell" & vbTab & .strBar1 & vbTab

                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & "---" & vbCrLf & vbCrLf
                        Else
                            strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & "---" & vbCrLf & vbCrLf
                        End If
                    End With 'MySlabRatingBtmExt
                    With MySlabRatingBtmInt
                        ' The interior-cell midspan row prints flexure only, with a dash for
                        ' shear, like its exterior counterpart.
                        strReport = strReport & "Slab-Btm.-Midspan-Int. Cell" & vbTab & .strBar1 & vbTab

                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & "---" & vbCrLf & vbCrLf
                        Else
                            strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & "---" & vbCrLf & vbCrLf
                        End If
                    End With 'MySlabRatingBtmInt

                    ' The hinge test still removes the floor bottom corner. A hinged three-cell
                    ' table has 12 rows.
                    With MyFloorRatingBtmCorner
                        If MyCulvOptions.bIsWallHinged = False Then
                            strReport = strReport & "Floor-Btm.-Corner" & vbTab & vbTab & .strBar1 & vbTab

                            If .strBar2 = "0" Then
                                strReport = strReport & "---" & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                            Else
                                strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                            End If
                        End If
                    End With 'MyFloorRatingBtmCorner

                    ' The left and right floor-bottom rows come right after the corner row and are
                    ' never gated by the hinge flag.
                    With MyFloorRatingBtmLtWall
                        strReport = strReport & "Floor-Btm.-Lt. of Int. Wall" & vbTab & .strBar1 & vbTab

                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                        Else
                            strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                        End If
                    End With 'MyFloorRatingBtmLtWall

                    With MyFloorRatingBtmRtWall
                        ' The right-of-wall floor row is three-cell only and fills both flexure
                        ' and shear.
                        strReport = strReport & "Floor-Btm.-Rt. of Int. Wall" & vbTab & .strBar1 & vbTab

                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                        Else
                            strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                        End If
                    End With 'MyFloorRatingBtmRtWall

                    With MyFloorRatingTopExt
                        ' The exterior-cell floor top midspan carries a cell suffix, matching the
                        ' slab bottom rows of this case.
                        strReport = strReport & "Floor-Top-Midspan-Ext. Cell" & vbTab & .strBar1 & vbTab

                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & "---" & vbCrLf & vbCrLf
                        Else
                            strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & "---" & vbCrLf & vbCrLf
                        End If
                    End With 'MyFloorRatingTopExt

                    With MyFloorRatingTopInt
                        ' The interior-cell floor top midspan shows flexure only, with a dash in
                        ' the shear cell.
                        strReport = strReport & "Floor-Top-Midspan-Int. Cell" & vbTab & .strBar1 & vbTab

                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & "---" & vbCrLf & vbCrLf
                        Else
                            strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & .dblFlexEff & vbTab & "---" & vbCrLf & vbCrLf
                        End If
                    End With 'MyFloorRatingTopInt

                    ' The wall rows close the three-cell table in the same order as the two-cell
                    ' one.
                    With MyExtWallRatingTopCorner
                        strReport = strReport & "Ext. Wall-Outside-Top" & vbTab & vbTab & .strBar1 & vbTab

                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab & .dblSpa & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                        Else
                            strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                        End If
                    End With 'MyExtWallRatingTopCorner

                    ' The outside-bottom wall row is omitted when hinged, as in the other cell
                    ' counts.
                    With MyExtWallRatingBtmCorner
                        If MyCulvOptions.bIsWallHinged = False Then
                            strReport = strReport & "Ext. Wall-Outside-Btm." & vbTab & vbTab & .strBar1 & vbTab

                            If .strBar2 = "0" Then
                                strReport = strReport & "---" & vbTab & .dblSpa & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                            Else
                                strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                            End If
                        End If
                    End With 'MyExtWallRatingBtmCorner

                    ' Inside mid-height wall: bars and spacing, then two dashes.
                    With MyExtWallRatingMidHeight
                        strReport = strReport & "Ext. Wall-Inside-Mid." & vbTab & vbTab & .strBar1 & vbTab

                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab & .dblSpa & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                        Else
                            strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                        End If
                    End With 'MyExtWallRatingMidHeight

                    With MyIntWallRating
                        ' The interior-wall row is last, and one interior-wall object serves this
                        ' row in both the two- and three-cell tables.
                        strReport = strReport & "Int. Wall-One Face" & vbTab & vbTab & .strBar1 & vbTab

                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab & .dblSpa & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                        Else
                            strReport = strReport & .strBar2 & vbTab & .dblSpa & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                        End If
                    End With 'MyIntWallRating

            End Select

            ' SI units
        Else


            ' The SI header puts an extra tab after "Spa.", where each spacing cell is wider
            ' because it holds two numbers joined by a slash.
            strReport = strReport & vbTab & vbTab & vbTab & vbTab & "Reinf. Size" & vbTab & "Spa." & vbTab & vbTab & "Percent Eff." & vbCrLf
            ' "(mm/in)" follows the order of every row's spacing cell: millimetres first, stored
            ' inches second. The bar cells use the same metric/stored pattern.
            strReport = strReport & "Location" & vbTab & vbTab & vbTab & "Bar 1" & vbTab & "Bar 2" & vbTab & "(mm/in)" & vbTab & vbTab & "Flex." & vbTab & "Shear" & vbCrLf & vbCrLf

            ' Same cell-count switch as the English branch, with the same locations in the same
            ' order and the same hinge gating. Only the formatting of bars and spacing differs,
            ' and again no case exists beyond three cells.
            Select Case MyGeometry.iNoOfCells
                Case 1 ' Single culvert
                    With MySlabRatingTopCorner
                        ' Each bar cell shows the ConvertBarToMetric result for the stored size, a
                        ' slash, then the stored size itself.
                        strReport = strReport & "Slab-Top-Corner" & vbTab & vbTab & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                        ' A stored "0" is never passed to ConvertBarToMetric. The dash is written
                        ' instead.
                        If .strBar2 = "0" Then
                            ' Unlike the English branch, the dash case appends only the Bar 2
                            ' cell. The spacing and efficiency tail follows in one statement
                            ' shared by both branches.
                            strReport = strReport & "---" & vbTab
                        Else
                            strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                        End If

                        ' Spacing is stored in inches and converted at 25.4 mm per inch. A dblSpa
                        ' of 6 gives 152.4, which rounds to 152, so the cell prints "152/6".
                        ' Math.Round without a mode rounds halves to even, so a stored 7.125
                        ' prints as 7.12 after the slash.
                        strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                    End With 'MySlabRatingTopCorner

                    With MySlabRatingBtmExt
                        ' Slab bottom midspan, written for every single-cell table.
                        strReport = strReport & "Slab-Btm.-Midspan" & vbTab & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab
                        Else
                            strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                        End If

                        ' As in English units, midspan rows print flexure and a literal dash for
                        ' shear. Efficiency values are never unit-converted.
                        strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & .dblFlexEff & vbTab & "---" & vbCrLf & vbCrLf
                    End With 'MySlabRatingBtmExt

                    With MyFloorRatingBtmCorner
                        ' When walls are hinged, the floor bottom corner row is left out, along
                        ' with its ConvertBarToMetric calls.
                        If MyCulvOptions.bIsWallHinged = False Then
                            strReport = strReport & "Floor-Btm.-Corner" & vbTab & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                            If .strBar2 = "0" Then
                                strReport = strReport & "---" & vbTab
                            Else
                                strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                            End If
                            ' The floor bottom corner fills both efficiency cells, with the same
                            ' rounding of spacing as every SI row.
                            strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                        End If
                    End With 'MyFloorRatingBtmCorner

                    With MyFloorRatingTopExt
                        ' The floor top midspan row is written regardless of the hinge flag.
                        strReport = strReport & "Floor-Top-Midspan" & vbTab & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab
                        Else
                            strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                        End If


                        ' The spacing cell uses 0 decimals for millimetres and 2 for inches, so
                        ' for example 12 in prints as "305/12" (304.8 rounds up).
                        strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & .dblFlexEff & vbTab & "---" & vbCrLf & vbCrLf
                    End With 'MyFloorRatingTopExt

                    With MyExtWallRatingTopCorner
                        ' The wall rows need only bar sizes and spacing from their objects.
                        strReport = strReport & "Ext. Wall-Outside-Top" & vbTab & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab
                        Else
                            strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                        End If


                        ' Both efficiency cells are dashes on wall rows in the SI table as well.
                        strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                    End With 'MyExtWallRatingTopCorner

                    With MyExtWallRatingBtmCorner
                        ' The outside-bottom wall row shares the hinge test with the floor bottom
                        ' corner, so a hinged single-cell SI table also has 5 rows.
                        If MyCulvOptions.bIsWallHinged = False Then
                            strReport = strReport & "Ext. Wall-Outside-Btm." & vbTab & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                            If .strBar2 = "0" Then
                                strReport = strReport & "---" & vbTab
                            Else
                                strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                            End If
                            ' When written, this row prints the converted spacing and two dashes.
                            strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                        End If
                    End With 'MyExtWallRatingBtmCorner

                    With MyExtWallRatingMidHeight
                        ' Inside mid-height wall row, the last row for one cell.
                        strReport = strReport & "Ext. Wall-Inside-Mid." & vbTab & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab
                        Else
                            strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                        End If


                        ' The last single-cell row still ends with a blank line. The closing
                        ' vbCrLf is added after the Select.
                        strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                    End With 'MyExtWallRatingMidHeight

                ' The two-cell SI rows mirror the English two-cell list, reading the left-of-wall
                ' and interior-wall objects but not the right-of-wall or interior-cell ones.
                Case 2 ' 2 cell
                    ' The first row is the slab top corner with both efficiency values.
                    With MySlabRatingTopCorner
                        strReport = strReport & "Slab-Top-Corner" & vbTab & vbTab & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab
                        Else
                            strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                        End If
                        strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                    End With 'MySlabRatingTopCorner

                    With MySlabRatingTopLtWall
                        ' The long label takes one tab, as in the English table.
                        strReport = strReport & "Slab-Top-Lt. of Int. Wall" & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab
                        Else
                            strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                        End If
                        ' The left-of-wall slab row prints both efficiency values, unconverted.
                        strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                    End With 'MySlabRatingTopLtWall

                    ' The two-cell slab bottom midspan keeps the unsuffixed label.
                    With MySlabRatingBtmExt
                        strReport = strReport & "Slab-Btm.-Midspan" & vbTab & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab
                        Else
                            strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                        End If

                        ' Flexure only on this midspan row; shear is a dash.
                        strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & .dblFlexEff & vbTab & "---" & vbCrLf & vbCrLf
                    End With 'MySlabRatingBtmExt

                    ' The hinge flag gates this row and the outside-bottom wall row, leaving 8 of
                    ' 10 rows when hinged.
                    With MyFloorRatingBtmCorner
                        If MyCulvOptions.bIsWallHinged = False Then
                            strReport = strReport & "Floor-Btm.-Corner" & vbTab & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                            If .strBar2 = "0" Then
                                strReport = strReport & "---" & vbTab
                            Else
                                strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                            End If
                            ' The corner row fills flexure and shear after the converted spacing.
                            strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                        End If
                    End With 'MyFloorRatingBtmCorner

                    ' The floor bottom left of the interior wall is always written for two cells.
                    With MyFloorRatingBtmLtWall
                        strReport = strReport & "Floor-Btm.-Lt. of Int. Wall" & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab
                        Else
                            strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                        End If
                        ' Both efficiency values are printed for this floor-bottom row.
                        strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                    End With 'MyFloorRatingBtmLtWall

                    ' Floor top midspan: the same label as for one cell.
                    With MyFloorRatingTopExt
                        strReport = strReport & "Floor-Top-Midspan" & vbTab & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab
                        Else
                            strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                        End If


                        ' Shear is a dash for floor top midspan rows.
                        strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & .dblFlexEff & vbTab & "---" & vbCrLf & vbCrLf
                    End With 'MyFloorRatingTopExt

                    ' The exterior-wall rows follow with bars and spacing only.
                    With MyExtWallRatingTopCorner
                        strReport = strReport & "Ext. Wall-Outside-Top" & vbTab & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab
                        Else
                            strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                        End If


                        ' Two dashes stand in the efficiency cells of the outside-top wall row.
                        strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                    End With 'MyExtWallRatingTopCorner

                    ' Omitted when hinged, together with the floor bottom corner above.
                    With MyExtWallRatingBtmCorner
                        If MyCulvOptions.bIsWallHinged = False Then
                            strReport = strReport & "Ext. Wall-Outside-Btm." & vbTab & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                            If .strBar2 = "0" Then
                                strReport = strReport & "---" & vbTab
                            Else
                                strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                            End If
                            ' Same wall layout as the outside-top row.
                            strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                        End If
                    End With 'MyExtWallRatingBtmCorner

                    ' Inside mid-height wall precedes the interior-wall row.
                    With MyExtWallRatingMidHeight
                        strReport = strReport & "Ext. Wall-Inside-Mid." & vbTab & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab
                        Else
                            strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                        End If


                        ' Wall rows never print an efficiency value in either unit branch.
                        strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                    End With 'MyExtWallRatingMidHeight

                    ' The interior-wall row appears only for two and three cells.
                    With MyIntWallRating
                        strReport = strReport & "Int. Wall-One Face" & vbTab & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab
                        Else
                            strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                        End If
                        ' It ends like every wall row: converted spacing, then two dashes.
                        strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                    End With 'MyIntWallRating

                ' The three-cell SI table reads all fourteen rating objects, in the same order as
                ' the English three-cell table.
                Case 3 ' 3 cell
                    ' The slab top rows come first: corner, left of the interior wall, right of
                    ' the interior wall.
                    With MySlabRatingTopCorner
                        strReport = strReport & "Slab-Top-Corner" & vbTab & vbTab & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab
                        Else
                            strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                        End If
                        ' The corner row prints both efficiency values after the millimetre/inch
                        ' spacing.
                        strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                    End With 'MySlabRatingTopCorner

                    ' Left-of-wall slab top, both efficiency values.
                    With MySlabRatingTopLtWall
                        strReport = strReport & "Slab-Top-Lt. of Int. Wall" & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab
                        Else
                            strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                        End If
                        strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                    End With 'MySlabRatingTopLtWall

                    ' The right-of-wall slab top row appears only in three-cell tables.
                    With MySlabRatingTopRtWall
                        strReport = strReport & "Slab-Top-Rt. of Int. Wall" & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab
                        Else
                            strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                        End If
                        ' This row fills flexure and shear like the other slab-top rows.
                        strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                    End With 'MySlabRatingTopRtWall

                    ' The exterior-cell slab bottom midspan row is labelled here without the "Ext.
                    ' Cell" suffix that the English three-cell table uses.
                    With MySlabRatingBtmExt
                        strReport = strReport & "Slab-Btm.-Midspan" & vbTab & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab
                        Else
                            strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                        End If

                        ' Flexure only, with a dash for shear.
                        strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & .dblFlexEff & vbTab & "---" & vbCrLf & vbCrLf
                    End With 'MySlabRatingBtmExt
                    With MySlabRatingBtmInt
                        ' The interior-cell slab bottom midspan is read only in the three-cell
                        ' case.
                        strReport = strReport & "Slab-Btm.-Midspan-Int. Cell" & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab
                        Else
                            strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                        End If

                        ' Flexure only on the interior midspan row as well.
                        strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & .dblFlexEff & vbTab & "---" & vbCrLf & vbCrLf
                    End With 'MySlabRatingBtmInt

                    ' The hinge test removes the floor bottom corner, leaving 12 rows in a hinged
                    ' three-cell table.
                    With MyFloorRatingBtmCorner
                        If MyCulvOptions.bIsWallHinged = False Then
                            strReport = strReport & "Floor-Btm.-Corner" & vbTab & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                            If .strBar2 = "0" Then
                                strReport = strReport & "---" & vbTab
                            Else
                                strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                            End If
                            ' When written, the corner row prints both efficiency values.
                            strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                        End If
                    End With 'MyFloorRatingBtmCorner

                    ' The left and right floor-bottom rows are never gated by the hinge flag.
                    With MyFloorRatingBtmLtWall
                        strReport = strReport & "Floor-Btm.-Lt. of Int. Wall" & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab
                        Else
                            strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                        End If
                        ' Both efficiency values are printed for the left-of-wall floor row.
                        strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                    End With 'MyFloorRatingBtmLtWall

                    ' The right-of-wall floor-bottom row is three-cell only.
                    With MyFloorRatingBtmRtWall
                        strReport = strReport & "Floor-Btm.-Rt. of Int. Wall" & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab
                        Else
                            strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                        End If
                        ' It fills flexure and shear like the other floor-bottom rows.
                        strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & .dblFlexEff & vbTab & .dblShearEff & vbCrLf & vbCrLf
                    End With 'MyFloorRatingBtmRtWall

                    ' The exterior-cell floor top midspan row uses the plain label here, unlike
                    ' the English three-cell table.
                    With MyFloorRatingTopExt
                        strReport = strReport & "Floor-Top-Midspan" & vbTab & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab
                        Else
                            strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                        End If


                        ' Flexure only, with shear dashed.
                        strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & .dblFlexEff & vbTab & "---" & vbCrLf & vbCrLf
                    End With 'MyFloorRatingTopExt

                    ' The interior-cell floor top midspan is read only for three cells.
                    With MyFloorRatingTopInt
                        strReport = strReport & "Floor-Top-Midspan-Int. Cell" & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab
                        Else
                            strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                        End If


                        ' Flexure only; the shear cell is a dash.
                        strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & .dblFlexEff & vbTab & "---" & vbCrLf & vbCrLf
                    End With 'MyFloorRatingTopInt

                    ' The wall rows close the three-cell SI table.
                    With MyExtWallRatingTopCorner
                        strReport = strReport & "Ext. Wall-Outside-Top" & vbTab & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab
                        Else
                            strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                        End If


                        ' The efficiency cells are dashes for the outside-top wall.
                        strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                    End With 'MyExtWallRatingTopCorner

                    ' Skipped when walls are hinged.
                    With MyExtWallRatingBtmCorner
                        If MyCulvOptions.bIsWallHinged = False Then
                            strReport = strReport & "Ext. Wall-Outside-Btm." & vbTab & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                            If .strBar2 = "0" Then
                                strReport = strReport & "---" & vbTab
                            Else
                                strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                            End If
                            ' Same layout as the outside-top wall row when present.
                            strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                        End If
                    End With 'MyExtWallRatingBtmCorner

                    ' Inside mid-height wall row.
                    With MyExtWallRatingMidHeight
                        strReport = strReport & "Ext. Wall-Inside-Mid." & vbTab & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab
                        Else
                            strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                        End If


                        ' Two dashes follow the spacing on this wall row.
                        strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                    End With 'MyExtWallRatingMidHeight

                    ' The interior-wall row is the final row of the three-cell table.
                    With MyIntWallRating
                        strReport = strReport & "Int. Wall-One Face" & vbTab & vbTab & MyStdFun.ConvertBarToMetric(.strBar1) & "/" & .strBar1 & vbTab
                        If .strBar2 = "0" Then
                            strReport = strReport & "---" & vbTab
                        Else
                            strReport = strReport & MyStdFun.ConvertBarToMetric(.strBar2) & "/" & .strBar2 & vbTab
                        End If
                        ' The last row ends with its own blank line, like every other row.
                        strReport = strReport & Math.Round(.dblSpa * 25.4, 0) & "/" & Math.Round(.dblSpa, 2) & vbTab & "---" & vbTab & "---" & vbCrLf & vbCrLf
                    End With 'MyIntWallRating

            End Select
        End If

        ' Adds one more break, so the text ends with three CRLFs after the last row. The same
        ' holds when no rows were written, since the header also ends with two.
        strReport = strReport & vbCrLf

        ' Returned without trimming, so the trailing line breaks are part of the result.
        Return strReport

    End Function


End Module
