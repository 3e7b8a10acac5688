' Builds a tab-separated text table of the minimum and maximum moment, shear and axial force at
' eleven stations along each member, for one load case. The single function reads a
' four-dimensional envelope array indexed by member, station, force type and min/max, and picks
' which member indices to print and how to label them from the cell count. The cell count selects
' one of three fixed layouts of member blocks; any other value yields only the headings. The
' function keeps no state between calls and returns the finished text to its caller.
Partial Module ReportWriter


    ''' <summary>
    ''' The envelope is read as dblSecForceEnvl(member, station, force, bound): station runs 0 to
    ''' 10, force 2 is moment, 1 is shear and 0 is axial, and bound 0 is the minimum and 1 the
    ''' maximum. A matched case needs the array to hold at least 11 stations, 3 force types and 2
    ''' bounds, or indexing throws IndexOutOfRangeException; the three-cell layout reads member
    ''' index 8, so it needs at least nine members.
    ''' </summary>
    Function PrintLiveLoadEnvelope(ByVal iNoOfCells As Integer, ByVal dblSecForceEnvl(,,,) As Double, ByVal strLoadName As String) As String
        Dim strMessage As String
        ' The load name is inserted verbatim, so a tab or line break inside it shifts the table's
        ' columns.
        strMessage = "Load Case" & vbTab & strLoadName & vbNewLine
        ' Four leading tabs push the force titles past the member and section columns so each
        ' title sits above its Min./Max. pair in the row below.
        strMessage = strMessage & vbTab & vbTab & vbTab & vbTab & "Moment (in-kip)" & vbTab & "Shear (kip)" & vbTab & "Axial Force (kip)" & vbNewLine
        ' Each of the three force types gets a Min. column followed by a Max. column, matching
        ' bound index 0 then 1 in every data row.
        strMessage = strMessage & "Member" & vbTab & vbTab & "Section" & vbTab & vbTab & "Min." & vbTab & "Max." & vbTab & "Min." & vbTab & "Max." & vbTab & "Min." & vbTab & "Max." & vbNewLine
        ' Only 1, 2 or 3 match a case; any other count, including zero or a negative value, skips
        ' every block, never touches the array and returns just the three heading lines plus two
        ' blank lines.
        Select Case iNoOfCells
            Case 1 'one cell
                ' Stations 0 to 10 print as fractions of the member length: iCount 3 gives 3 /
                ' 10.0 = 0.3, shown as "0.3", and iCount 10 shows "1.0".
                For iCount = 0 To 10
                    ' The member label appears only on the first row of a block; later rows start
                    ' with two tabs instead, so the label is not repeated down the table.
                    If iCount = 0 Then
                        ' Moments are formatted to one decimal place, while shear and axial force
                        ' get two; ToString with a format string uses the current culture, so the
                        ' decimal separator follows the machine's settings.
                        strMessage = strMessage & "Slab" & vbTab & vbTab & (iCount / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForceEnvl(0, iCount, 2, 0).ToString("0.0") & vbTab & dblSecForceEnvl(0, iCount, 2, 1).ToString("0.0") & vbTab & dblSecForceEnvl(0, iCount, 1, 0).ToString("0.00") & vbTab & dblSecForceEnvl(0, iCount, 1, 1).ToString("0.00") & vbTab & dblSecForceEnvl(0, iCount, 0, 0).ToString("0.00") & vbTab & dblSecForceEnvl(0, iCount, 0, 1).ToString("0.00") & vbNewLine
                    Else
                        ' Two leading tabs stand in for the label column so the section value
                        ' lines up under the label rows.
                        strMessage = strMessage & vbTab & vbTab & (iCount / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForceEnvl(0, iCount, 2, 0).ToString("0.0") & vbTab & dblSecForceEnvl(0, iCount, 2, 1).ToString("0.0") & vbTab & dblSecForceEnvl(0, iCount, 1, 0).ToString("0.00") & vbTab & dblSecForceEnvl(0, iCount, 1, 1).ToString("0.00") & vbTab & dblSecForceEnvl(0, iCount, 0, 0).ToString("0.00") & vbTab & dblSecForceEnvl(0, iCount, 0, 1).ToString("0.00") & vbNewLine
                    End If

                Next
                ' A blank line separates each member's eleven rows from the next member's block.
                strMessage = strMessage & vbNewLine
                ' In the one-cell layout the second block reads member index 1, labelled as the
                ' wall.
                For iCount = 0 To 10
                    If iCount = 0 Then
                        strMessage = strMessage & "Wall" & vbTab & vbTab & (iCount / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForceEnvl(1, iCount, 2, 0).ToString("0.0") & vbTab & dblSecForceEnvl(1, iCount, 2, 1).ToString("0.0") & vbTab & dblSecForceEnvl(1, iCount, 1, 0).ToString("0.00") & vbTab & dblSecForceEnvl(1, iCount, 1, 1).ToString("0.00") & vbTab & dblSecForceEnvl(1, iCount, 0, 0).ToString("0.00") & vbTab & dblSecForceEnvl(1, iCount, 0, 1).ToString("0.00") & vbNewLine
                    Else
                        strMessage = strMessage & vbTab & vbTab & (iCount / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForceEnvl(1, iCount, 2, 0).ToString("0.0") & vbTab & dblSecForceEnvl(1, iCount, 2, 1).ToString("0.0") & vbTab & dblSecForceEnvl(1, iCount, 1, 0).ToString("0.00") & vbTab & dblSecForceEnvl(1, iCount, 1, 1).ToString("0.00") & vbTab & dblSecForceEnvl(1, iCount, 0, 0).ToString("0.00") & vbTab & dblSecForceEnvl(1, iCount, 0, 1).ToString("0.00") & vbNewLine
                    End If

                Next
                strMessage = strMessage & vbNewLine
                ' The one-cell floor block reads member index 3; index 2 is not printed in this
                ' layout.
                For iCount = 0 To 10
                    If iCount = 0 Then
                        ' Column order in every row is moment min, moment max, shear min, shear
                        ' max, axial min, axial max, so the force index runs 2, 2, 1, 1, 0, 0
                        ' while the bound alternates 0, 1.
                        strMessage = strMessage & "Floor" & vbTab & vbTab & (iCount / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForceEnvl(3, iCount, 2, 0).ToString("0.0") & vbTab & dblSecForceEnvl(3, iCount, 2, 1).ToString("0.0") & vbTab & dblSecForceEnvl(3, iCount, 1, 0).ToString("0.00") & vbTab & dblSecForceEnvl(3, iCount, 1, 1).ToString("0.00") & vbTab & dblSecForceEnvl(3, iCount, 0, 0).ToString("0.00") & vbTab & dblSecForceEnvl(3, iCount, 0, 1).ToString("0.00") & vbNewLine
                    Else
                        strMessage = strMessage & vbTab & vbTab & (iCount / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForceEnvl(3, iCount, 2, 0).ToString("0.0") & vbTab & dblSecForceEnvl(3, iCount, 2, 1).ToString("0.0") & vbTab & dblSecForceEnvl(3, iCount, 1, 0).ToString("0.00") & vbTab & dblSecForceEnvl(3, iCount, 1, 1).ToString("0.00") & vbTab & dblSecForceEnvl(3, iCount, 0, 0).ToString("0.00") & vbTab & dblSecForceEnvl(3, iCount, 0, 1).ToString("0.00") & vbNewLine
                    End If

                Next


            ' The two-cell layout prints four blocks from member indices 0, 2, 3 and 5; indices 1
            ' and 4 are not printed.
            Case 2 'two cells
                ' The slab block is identical to the one-cell slab block, reading member index 0.
                For iCount = 0 To 10
                    If iCount = 0 Then
                        strMessage = strMessage & "Slab" & vbTab & vbTab & (iCount / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForceEnvl(0, iCount, 2, 0).ToString("0.0") & vbTab & dblSecForceEnvl(0, iCount, 2, 1).ToString("0.0") & vbTab & dblSecForceEnvl(0, iCount, 1, 0).ToString("0.00") & vbTab & dblSecForceEnvl(0, iCount, 1, 1).ToString("0.00") & vbTab & dblSecForceEnvl(0, iCount, 0, 0).ToString("0.00") & vbTab & dblSecForceEnvl(0, iCount, 0, 1).ToString("0.00") & vbNewLine
                    Else
                        strMessage = strMessage & vbTab & vbTab & (iCount / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForceEnvl(0, iCount, 2, 0).ToString("0.0") & vbTab & dblSecForceEnvl(0, iCount, 2, 1).ToString("0.0") & vbTab & dblSecForceEnvl(0, iCount, 1, 0).ToString("0.00") & vbTab & dblSecForceEnvl(0, iCount, 1, 1).ToString("0.00") & vbTab & dblSecForceEnvl(0, iCount, 0, 0).ToString("0.00") & vbTab & dblSecForceEnvl(0, iCount, 0, 1).ToString("0.00") & vbNewLine
                    End If

                Next
                ' Separates the slab block from the exterior wall block.
                strMessage = strMessage & vbNewLine
                For iCount = 0 To 10
                    If iCount = 0 Then
                        ' "Ext. Wall" is followed by a single tab rather than two because the
                        ' label itself is nine characters; with eight-column tab stops one tab
                        ' still brings the section column to column 16, the same place that "Slab"
                        ' plus two tabs reaches.
                        strMessage = strMessage & "Ext. Wall" & vbTab & (iCount / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForceEnvl(2, iCount, 2, 0).ToString("0.0") & vbTab & dblSecForceEnvl(2, iCount, 2, 1).ToString("0.0") & vbTab & dblSecForceEnvl(2, iCount, 1, 0).ToString("0.00") & vbTab & dblSecForceEnvl(2, iCount, 1, 1).ToString("0.00") & vbTab & dblSecForceEnvl(2, iCount, 0, 0).ToString("0.00") & vbTab & dblSecForceEnvl(2, iCount, 0, 1).ToString("0.00") & vbNewLine
                    Else
                        strMessage = strMessage & vbTab & vbTab & (iCount / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForceEnvl(2, iCount, 2, 0).ToString("0.0") & vbTab & dblSecForceEnvl(2, iCount, 2, 1).ToString("0.0") & vbTab & dblSecForceEnvl(2, iCount, 1, 0).ToString("0.00") & vbTab & dblSecForceEnvl(2, iCount, 1, 1).ToString("0.00") & vbTab & dblSecForceEnvl(2, iCount, 0, 0).ToString("0.00") & vbTab & dblSecForceEnvl(2, iCount, 0, 1).ToString("0.00") & vbNewLine
                    End If

                Next
                strMessage = strMessage & vbNewLine
                ' The interior wall block reads member index 3, the same index the one-cell layout
                ' prints as its floor.
                For iCount = 0 To 10
                    If iCount = 0 Then
                        ' Like the exterior wall label, "Int. Wall" is long enough that one tab
                        ' keeps the section column aligned with the other rows.
                        strMessage = strMessage & "Int. Wall" & vbTab & (iCount / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForceEnvl(3, iCount, 2, 0).ToString("0.0") & vbTab & dblSecForceEnvl(3, iCount, 2, 1).ToString("0.0") & vbTab & dblSecForceEnvl(3, iCount, 1, 0).ToString("0.00") & vbTab & dblSecForceEnvl(3, iCount, 1, 1).ToString("0.00") & vbTab & dblSecForceEnvl(3, iCount, 0, 0).ToString("0.00") & vbTab & dblSecForceEnvl(3, iCount, 0, 1).ToString("0.00") & vbNewLine
                    Else
                        strMessage = strMessage & vbTab & vbTab & (iCount / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForceEnvl(3, iCount, 2, 0).ToString("0.0") & vbTab & dblSecForceEnvl(3, iCount, 2, 1).ToString("0.0") & vbTab & dblSecForceEnvl(3, iCount, 1, 0).ToString("0.00") & vbTab & dblSecForceEnvl(3, iCount, 1, 1).ToString("0.00") & vbTab & dblSecForceEnvl(3, iCount, 0, 0).ToString("0.00") & vbTab & dblSecForceEnvl(3, iCount, 0, 1).ToString("0.00") & vbNewLine
                    End If

                Next
                strMessage = strMessage & vbNewLine
                ' The two-cell floor block reads member index 5.
                For iCount = 0 To 10
                    If iCount = 0 Then
                        ' Same column layout and formats as every other data row: moment "0.0",
                        ' shear and axial "0.00".
                        strMessage = strMessage & "Floor" & vbTab & vbTab & (iCount / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForceEnvl(5, iCount, 2, 0).ToString("0.0") & vbTab & dblSecForceEnvl(5, iCount, 2, 1).ToString("0.0") & vbTab & dblSecForceEnvl(5, iCount, 1, 0).ToString("0.00") & vbTab & dblSecForceEnvl(5, iCount, 1, 1).ToString("0.00") & vbTab & dblSecForceEnvl(5, iCount, 0, 0).ToString("0.00") & vbTab & dblSecForceEnvl(5, iCount, 0, 1).ToString("0.00") & vbNewLine
                    Else
                        strMessage = strMessage & vbTab & vbTab & (iCount / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForceEnvl(5, iCount, 2, 0).ToString("0.0") & vbTab & dblSecForceEnvl(5, iCount, 2, 1).ToString("0.0") & vbTab & dblSecForceEnvl(5, iCount, 1, 0).ToString("0.00") & vbTab & dblSecForceEnvl(5, iCount, 1, 1).ToString("0.00") & vbTab & dblSecForceEnvl(5, iCount, 0, 0).ToString("0.00") & vbTab & dblSecForceEnvl(5, iCount, 0, 1).ToString("0.00") & vbNewLine
                    End If

                Next


            ' The three-cell layout prints six blocks, two slab spans, two walls and two floor
            ' spans, from member indices 0, 1, 3, 4, 7 and 8; indices 2, 5 and 6 are not printed.
            Case 3 ' three cell
                For iCount = 0 To 10
                    If iCount = 0 Then
                        ' Span-numbered labels such as "Slab-Span 1" run eleven characters, so one
                        ' tab reaches the same section column as the shorter labels.
                        strMessage = strMessage & "Slab-Span 1" & vbTab & (iCount / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForceEnvl(0, iCount, 2, 0).ToString("0.0") & vbTab & dblSecForceEnvl(0, iCount, 2, 1).ToString("0.0") & vbTab & dblSecForceEnvl(0, iCount, 1, 0).ToString("0.00") & vbTab & dblSecForceEnvl(0, iCount, 1, 1).ToString("0.00") & vbTab & dblSecForceEnvl(0, iCount, 0, 0).ToString("0.00") & vbTab & dblSecForceEnvl(0, iCount, 0, 1).ToString("0.00") & vbNewLine
                    Else
                        strMessage = strMessage & vbTab & vbTab & (iCount / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForceEnvl(0, iCount, 2, 0).ToString("0.0") & vbTab & dblSecForceEnvl(0, iCount, 2, 1).ToString("0.0") & vbTab & dblSecForceEnvl(0, iCount, 1, 0).ToString("0.00") & vbTab & dblSecForceEnvl(0, iCount, 1, 1).ToString("0.00") & vbTab & dblSecForceEnvl(0, iCount, 0, 0).ToString("0.00") & vbTab & dblSecForceEnvl(0, iCount, 0, 1).ToString("0.00") & vbNewLine
                    End If

                Next
                strMessage = strMessage & vbNewLine
                ' The second slab span reads member index 1, directly after the first span at
                ' index 0.
                For iCount = 0 To 10
                    If iCount = 0 Then
                        strMessage = strMessage & "Slab-Span 2" & vbTab & (iCount / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForceEnvl(1, iCount, 2, 0).ToString("0.0") & vbTab & dblSecForceEnvl(1, iCount, 2, 1).ToString("0.0") & vbTab & dblSecForceEnvl(1, iCount, 1, 0).ToString("0.00") & vbTab & dblSecForceEnvl(1, iCount, 1, 1).ToString("0.00") & vbTab & dblSecForceEnvl(1, iCount, 0, 0).ToString("0.00") & vbTab & dblSecForceEnvl(1, iCount, 0, 1).ToString("0.00") & vbNewLine
                    Else
                        strMessage = strMessage & vbTab & vbTab & (iCount / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForceEnvl(1, iCount, 2, 0).ToString("0.0") & vbTab & dblSecForceEnvl(1, iCount, 2, 1).ToString("0.0") & vbTab & dblSecForceEnvl(1, iCount, 1, 0).ToString("0.00") & vbTab & dblSecForceEnvl(1, iCount, 1, 1).ToString("0.00") & vbTab & dblSecForceEnvl(1, iCount, 0, 0).ToString("0.00") & vbTab & dblSecForceEnvl(1, iCount, 0, 1).ToString("0.00") & vbNewLine
                    End If
                Next
                strMessage = strMessage & vbNewLine
                ' The exterior wall in this layout reads member index 3, one higher than in the
                ' two-cell layout.
                For iCount = 0 To 10
                    If iCount = 0 Then
                        ' Uses the same single-tab label spacing as the two-cell wall rows.
                        strMessage = strMessage & "Ext. Wall" & vbTab & (iCount / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForceEnvl(3, iCount, 2, 0).ToString("0.0") & vbTab & dblSecForceEnvl(3, iCount, 2, 1).ToString("0.0") & vbTab & dblSecForceEnvl(3, iCount, 1, 0).ToString("0.00") & vbTab & dblSecForceEnvl(3, iCount, 1, 1).ToString("0.00") & vbTab & dblSecForceEnvl(3, iCount, 0, 0).ToString("0.00") & vbTab & dblSecForceEnvl(3, iCount, 0, 1).ToString("0.00") & vbNewLine
                    Else
                        strMessage = strMessage & vbTab & vbTab & (iCount / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForceEnvl(3, iCount, 2, 0).ToString("0.0") & vbTab & dblSecForceEnvl(3, iCount, 2, 1).ToString("0.0") & vbTab & dblSecForceEnvl(3, iCount, 1, 0).ToString("0.00") & vbTab & dblSecForceEnvl(3, iCount, 1, 1).ToString("0.00") & vbTab & dblSecForceEnvl(3, iCount, 0, 0).ToString("0.00") & vbTab & dblSecForceEnvl(3, iCount, 0, 1).ToString("0.00") & vbNewLine
                    End If

                Next
                strMessage = strMessage & vbNewLine
                ' The interior wall reads member index 4.
                For iCount = 0 To 10
                    If iCount = 0 Then
                        strMessage = strMessage & "Int. Wall" & vbTab & (iCount / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForceEnvl(4, iCount, 2, 0).ToString("0.0") & vbTab & dblSecForceEnvl(4, iCount, 2, 1).ToString("0.0") & vbTab & dblSecForceEnvl(4, iCount, 1, 0).ToString("0.00") & vbTab & dblSecForceEnvl(4, iCount, 1, 1).ToString("0.00") & vbTab & dblSecForceEnvl(4, iCount, 0, 0).ToString("0.00") & vbTab & dblSecForceEnvl(4, iCount, 0, 1).ToString("0.00") & vbNewLine
                    Else
                        strMessage = strMessage & vbTab & vbTab & (iCount / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForceEnvl(4, iCount, 2, 0).ToString("0.0") & vbTab & dblSecForceEnvl(4, iCount, 2, 1).ToString("0.0") & vbTab & dblSecForceEnvl(4, iCount, 1, 0).ToString("0.00") & vbTab & dblSecForceEnvl(4, iCount, 1, 1).ToString("0.00") & vbTab & dblSecForceEnvl(4, iCount, 0, 0).ToString("0.00") & vbTab & dblSecForceEnvl(4, iCount, 0, 1).ToString("0.00") & vbNewLine
                    End If

                Next
                ' A blank line separates the wall blocks from the floor spans.
                strMessage = strMessage & vbNewLine

                ' The floor spans start at member index 7, so indices 5 and 6 are skipped between
                ' the walls and the floors.
                For iCount = 0 To 10
                    If iCount = 0 Then
                        ' "Floor-Span 1" is twelve characters; one tab still brings the section
                        ' value to column 16.
                        strMessage = strMessage & "Floor-Span 1" & vbTab & (iCount / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForceEnvl(7, iCount, 2, 0).ToString("0.0") & vbTab & dblSecForceEnvl(7, iCount, 2, 1).ToString("0.0") & vbTab & dblSecForceEnvl(7, iCount, 1, 0).ToString("0.00") & vbTab & dblSecForceEnvl(7, iCount, 1, 1).ToString("0.00") & vbTab & dblSecForceEnvl(7, iCount, 0, 0).ToString("0.00") & vbTab & dblSecForceEnvl(7, iCount, 0, 1).ToString("0.00") & vbNewLine
                    Else
                        strMessage = strMessage & vbTab & vbTab & (iCount / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForceEnvl(7, iCount, 2, 0).ToString("0.0") & vbTab & dblSecForceEnvl(7, iCount, 2, 1).ToString("0.0") & vbTab & dblSecForceEnvl(7, iCount, 1, 0).ToString("0.00") & vbTab & dblSecForceEnvl(7, iCount, 1, 1).ToString("0.00") & vbTab & dblSecForceEnvl(7, iCount, 0, 0).ToString("0.00") & vbTab & dblSecForceEnvl(7, iCount, 0, 1).ToString("0.00") & vbNewLine
                    End If

                Next
                strMessage = strMessage & vbNewLine
                ' The last block reads member index 8, the highest index this function ever reads,
                ' which sets the minimum size of the array's first dimension for this case.
                For iCount = 0 To 10
                    If iCount = 0 Then
                        ' Same row layout as the first floor span, one member index higher.
                        strMessage = strMessage & "Floor-Span 2" & vbTab & (iCount / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForceEnvl(8, iCount, 2, 0).ToString("0.0") & vbTab & dblSecForceEnvl(8, iCount, 2, 1).ToString("0.0") & vbTab & dblSecForceEnvl(8, iCount, 1, 0).ToString("0.00") & vbTab & dblSecForceEnvl(8, iCount, 1, 1).ToString("0.00") & vbTab & dblSecForceEnvl(8, iCount, 0, 0).ToString("0.00") & vbTab & dblSecForceEnvl(8, iCount, 0, 1).ToString("0.00") & vbNewLine
                    Else
                        strMessage = strMessage & vbTab & vbTab & (iCount / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForceEnvl(8, iCount, 2, 0).ToString("0.0") & vbTab & dblSecForceEnvl(8, iCount, 2, 1).ToString("0.0") & vbTab & dblSecForceEnvl(8, iCount, 1, 0).ToString("0.00") & vbTab & dblSecForceEnvl(8, iCount, 1, 1).ToString("0.00") & vbTab & dblSecForceEnvl(8, iCount, 0, 0).ToString("0.00") & vbTab & dblSecForceEnvl(8, iCount, 0, 1).ToString("0.00") & vbNewLine
                    End If

                Next
        End Select

        ' Two trailing line breaks end the load case's table, so that output joined after it
        ' starts below a blank line; they are added even when no case matched.
        strMessage = strMessage & vbNewLine
        strMessage = strMessage & vbNewLine

        ' The whole table is returned as one string; nothing is written to a file or screen here,
        ' so the caller decides where it goes.
        PrintLiveLoadEnvelope = strMessage

    End Function

End Module
