' Builds the structural-analysis section of the culvert report as one plain-text string from a
' culvert object whose geometry, model properties and section forces are already computed.
' GetStructuralAnalysisReport appends its blocks in a fixed order: member thicknesses, a member
' property table, unfactored section forces for six load cases, and live-load envelopes. It then
' adds either the factored load combinations (design mode) or one envelope per owner-defined
' vehicle (rating mode). Member rows and array indices are chosen by the number of cells, with
' layouts written out for 1, 2 and 3 cells, and each member is reported at eleven sections from
' 0.0 to 1.0 of its length. Envelope text comes from PrintLiveLoadEnvelope, and the vehicle counts
' for the code and design-mode blocks are read from the culvert held by frm_01_MainAppForm rather
' than from the argument.
Partial Module ReportWriter

    ''' <summary>
    ''' Reads MyCulvert and returns the finished text; nothing on the culvert is assigned here.
    ''' Every block is appended to strReport with the &amp; operator and every line ends with
    ''' vbCrLf, so the result grows with the cell count and the number of vehicles. Geometry,
    ''' StructAnalysis, SectionForces, LoadFactors and CulvertOptions are all read directly, so the
    ''' caller must have filled them first. A cell count outside 1 to 3 matches no Case, so the
    ''' member rows are left out of every table.
    ''' </summary>
    Public Function GetStructuralAnalysisReport(ByVal MyCulvert As Classes) As String

        'Create strings
        Dim strReport As String, strServ1 As String = "", strCurrLine As String = " "
        Dim strCaseOfLoading As String = " "

        'vehicle used for reading vehicles list
        Dim Vehicle As New cls_Vehicle

        'Defines arrays for section forces
        Dim dblSecForces2(,,) As Double
        Dim dblSecForces3(,,,) As Double

        'Defines counter
        Dim intCounter As Integer

        'Begins report
        strReport = "**************************************" & vbCrLf
        strReport = strReport & "*** STRUCTURAL ANALYSIS OF CULVERT ***" & vbCrLf
        strReport = strReport & "**************************************" & vbCrLf
        strReport = strReport & vbCrLf

        'Writes properties of model
        With MyCulvert.Geometry
            ' Lists the full member thicknesses from Geometry with two decimals in inches. The
            ' model table below reduces the slab by dblIntegralWearThick and the floor by
            ' dblMudMatThick, so the two blocks can show different values for those members.
            strReport = strReport & "--> Actual member thicknesses used for analysis are:" & vbCrLf
            strReport = strReport & "Slab - " & .dblSlabThick.ToString("0.00") & " in" & vbCrLf
            strReport = strReport & "Exterior Wall - " & .dblExtWallThick.ToString("0.00") & " in" & vbCrLf
            ' A single-cell layout gets no interior-wall line; any other cell count, including 2
            ' and 3, prints it.
            If .iNoOfCells <> 1 Then
                strReport = strReport & "Interior Wall - " & .dblIntWallThick.ToString("0.00") & " in" & vbCrLf
            End If
            strReport = strReport & "Floor - " & .dblFloorThick.ToString("0.00") & " in" & vbCrLf
            strReport = strReport & vbCrLf
        End With

        ' dblMembLength, dblMembArea and dblMembMomentI are indexed by model member number. The
        ' index used for each row depends on how each cell layout numbers its members. Only one
        ' member of each kind is listed, so some indices never appear in this table.
        With MyCulvert.StructAnalysis
            strReport = strReport & "*** Structural Model Properties ***" & vbCrLf
            strReport = strReport & vbCrLf
            ' Each case repeats the same header row and differs only in its rows and member
            ' indices. The Thickness column subtracts dblIntegralWearThick from the slab and
            ' dblMudMatThick from the floor, while the walls print unchanged. For example, a 12.00
            ' in slab with 0.50 in of wear prints 11.50.
            Select Case MyCulvert.Geometry.iNoOfCells
                Case 1
                    strReport = strReport & "Member" & vbTab & vbTab & "Thickness (in)" & vbTab & "Length (in)" & vbTab & "Area (in^2)" & vbTab & "Mom. of I. (in^4)" & vbCrLf
                    ' The Length, Area and Mom. of I. columns of the slab row come from member 0
                    ' of the StructAnalysis arrays, formatted with two decimals.
                    strReport = strReport & "Slab" & vbTab & vbTab & (MyCulvert.Geometry.dblSlabThick - MyCulvert.Geometry.dblIntegralWearThick).ToString("0.00") & vbTab & vbTab & .dblMembLength(0).ToString("0.00") & vbTab & vbTab & .dblMembArea(0).ToString("0.00") & vbTab & vbTab & .dblMembMomentI(0).ToString("0.00") & vbCrLf
                    strReport = strReport & "Wall" & vbTab & vbTab & MyCulvert.Geometry.dblExtWallThick.ToString("0.00") & vbTab & vbTab & .dblMembLength(1).ToString("0.00") & vbTab & vbTab & .dblMembArea(1).ToString("0.00") & vbTab & vbTab & .dblMembMomentI(1).ToString("0.00") & vbCrLf
                    ' In the single-cell model the floor is member 3; member 2 is not listed in
                    ' this table.
                    strReport = strReport & "Floor" & vbTab & vbTab & (MyCulvert.Geometry.dblFloorThick - MyCulvert.Geometry.dblMudMatThick).ToString("0.00") & vbTab & vbTab & .dblMembLength(3).ToString("0.00") & vbTab & vbTab & .dblMembArea(3).ToString("0.00") & vbTab & vbTab & .dblMembMomentI(3).ToString("0.00") & vbCrLf
                ' Two cells: slab member 0, exterior wall member 2, interior wall member 3, floor
                ' member 5. The wall labels are nine characters long, so they get one tab instead
                ' of two. With tab stops every eight characters, this keeps their numbers in the
                ' same column as the Slab and Floor rows.
                Case 2
                    strReport = strReport & "Member" & vbTab & vbTab & "Thickness (in)" & vbTab & "Length (in)" & vbTab & "Area (in^2)" & vbTab & "Mom. of I. (in^4)" & vbCrLf
                    strReport = strReport & "Slab" & vbTab & vbTab & (MyCulvert.Geometry.dblSlabThick - MyCulvert.Geometry.dblIntegralWearThick).ToString("0.00") & vbTab & vbTab & .dblMembLength(0).ToString("0.00") & vbTab & vbTab & .dblMembArea(0).ToString("0.00") & vbTab & vbTab & .dblMembMomentI(0).ToString("0.00") & vbCrLf
                    strReport = strReport & "Ext. Wall" & vbTab & MyCulvert.Geometry.dblExtWallThick.ToString("0.00") & vbTab & vbTab & .dblMembLength(2).ToString("0.00") & vbTab & vbTab & .dblMembArea(2).ToString("0.00") & vbTab & vbTab & .dblMembMomentI(2).ToString("0.00") & vbCrLf
                    strReport = strReport & "Int. Wall" & vbTab & MyCulvert.Geometry.dblIntWallThick.ToString("0.00") & vbTab & vbTab & .dblMembLength(3).ToString("0.00") & vbTab & vbTab & .dblMembArea(3).ToString("0.00") & vbTab & vbTab & .dblMembMomentI(3).ToString("0.00") & vbCrLf
                    strReport = strReport & "Floor" & vbTab & vbTab & (MyCulvert.Geometry.dblFloorThick - MyCulvert.Geometry.dblMudMatThick).ToString("0.00") & vbTab & vbTab & .dblMembLength(5).ToString("0.00") & vbTab & vbTab & .dblMembArea(5).ToString("0.00") & vbTab & vbTab & .dblMembMomentI(5).ToString("0.00") & vbCrLf
                ' Three cells: the slab and floor each get two rows, using members 0 and 1 for the
                ' slab spans and 7 and 8 for the floor spans; the walls are members 3 and 4. Both
                ' spans show the same reduced thickness because a single slab thickness and a
                ' single floor thickness apply.
                Case 3
                    strReport = strReport & "Member" & vbTab & vbTab & "Thickness (in)" & vbTab & "Length (in)" & vbTab & "Area (in^2)" & vbTab & "Mom. of I. (in^4)" & vbCrLf
                    strReport = strReport & "Slab-Span 1" & vbTab & (MyCulvert.Geometry.dblSlabThick - MyCulvert.Geometry.dblIntegralWearThick).ToString("0.00") & vbTab & vbTab & .dblMembLength(0).ToString("0.00") & vbTab & vbTab & .dblMembArea(0).ToString("0.00") & vbTab & vbTab & .dblMembMomentI(0).ToString("0.00") & vbCrLf
                    strReport = strReport & "Slab-Span 2" & vbTab & (MyCulvert.Geometry.dblSlabThick - MyCulvert.Geometry.dblIntegralWearThick).ToString("0.00") & vbTab & vbTab & .dblMembLength(1).ToString("0.00") & vbTab & vbTab & .dblMembArea(1).ToString("0.00") & vbTab & vbTab & .dblMembMomentI(1).ToString("0.00") & vbCrLf
                    strReport = strReport & "Ext. Wall" & vbTab & MyCulvert.Geometry.dblExtWallThick.ToString("0.00") & vbTab & vbTab & .dblMembLength(3).ToString("0.00") & vbTab & vbTab & .dblMembArea(3).ToString("0.00") & vbTab & vbTab & .dblMembMomentI(3).ToString("0.00") & vbCrLf
                    strReport = strReport & "Int. Wall" & vbTab & MyCulvert.Geometry.dblIntWallThick.ToString("0.00") & vbTab & vbTab & .dblMembLength(4).ToString("0.00") & vbTab & vbTab & .dblMembArea(4).ToString("0.00") & vbTab & vbTab & .dblMembMomentI(4).ToString("0.00") & vbCrLf
                    strReport = strReport & "Floor-Span 1" & vbTab & (MyCulvert.Geometry.dblFloorThick - MyCulvert.Geometry.dblMudMatThick).ToString("0.00") & vbTab & vbTab & .dblMembLength(7).ToString("0.00") & vbTab & vbTab & .dblMembArea(7).ToString("0.00") & vbTab & vbTab & .dblMembMomentI(7).ToString("0.00") & vbCrLf
                    strReport = strReport & "Floor-Span 2" & vbTab & (MyCulvert.Geometry.dblFloorThick - MyCulvert.Geometry.dblMudMatThick).ToString("0.00") & vbTab & vbTab & .dblMembLength(8).ToString("0.00") & vbTab & vbTab & .dblMembArea(8).ToString("0.00") & vbTab & vbTab & .dblMembMomentI(8).ToString("0.00") & vbCrLf
            End Select
        End With
        ' Two blank lines separate the major blocks; the same pair of line breaks closes every
        ' load case and combination below.
        strReport = strReport & vbCrLf
        strReport = strReport & vbCrLf

        'Writes results of structural analysis
        With MyCulvert.SectionForces
            ' Lists unfactored section forces: one table per load case, with a block of rows per
            ' member at eleven sections.
            strReport = strReport & "*** Analysis Results - Section Forces ***" & vbCrLf
            strReport = strReport & vbCrLf

            ' Cases 1 to 6 map to DC, DW, EV, EH, WA and LS in that fixed order. The order matters
            ' because the rating-mode filter after the tables tests the case numbers 2 and 5, not
            ' the labels.
            For intCase = 1 To 6

                ' There is no Case Else, so the loop range 1 to 6 must match the cases listed
                ' here, or dblSecForces2 would keep the previous case's array.
                Select Case intCase
                    Case 1
                        dblSecForces2 = .dblSecForcesDC
                        strCaseOfLoading = "DC"
                    Case 2
                        dblSecForces2 = .dblSecForcesDW
                        strCaseOfLoading = "DW"
                    Case 3
                        dblSecForces2 = .dblSecForcesEV
                        strCaseOfLoading = "EV"
                    Case 4
                        dblSecForces2 = .dblSecForcesEH
                        strCaseOfLoading = "EH"
                    Case 5
                        dblSecForces2 = .dblSecForcesWA
                        strCaseOfLoading = "WA"
                    Case 6
                        dblSecForces2 = .dblSecForcesLS
                        strCaseOfLoading = "LS"
                End Select

                ' The table text is written to strServ1, not strReport, so that a case suppressed
                ' in rating mode can be discarded whole after it has been formatted.
                strServ1 = strServ1 & "Load Case" & vbTab & strCaseOfLoading & vbCrLf
                strServ1 = strServ1 & vbCrLf
                ' The columns appear as moment, shear, axial, while the third array index runs 2,
                ' 1, 0 for the same columns. Changing one order without the other would mislabel
                ' the values.
                strServ1 = strServ1 & "Member" & vbTab & vbTab & "Section" & vbTab & vbTab & "Moment (in-kip)" & vbTab & "Shear (kip)" & vbTab & "Axial Force (kip)" & vbCrLf

                'Reads modelled members
                Select Case MyCulvert.Geometry.iNoOfCells
                    ' Single cell: slab is member 0, wall member 1 and floor member 3, the same
                    ' indices used in the property table above.
                    Case 1
                        ' intCurrPos runs 0 to 10; divided by 10.0, it gives the fractional
                        ' position in the Section column, so 7 prints as 0.7. The same integer is
                        ' the second array index, so each array must hold at least eleven sections
                        ' per member.
                        For intCurrPos = 0 To 10
                            ' Only the first section row carries the member name. Later rows start
                            ' with two tabs so that the member column stays blank and the eleven
                            ' rows read as one block.
                            If intCurrPos = 0 Then
                                ' Moment is printed with one decimal and shear and axial force
                                ' with two, the same formats used for every member below.
                                strServ1 = strServ1 & "Slab" & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces2(0, intCurrPos, 2).ToString("0.0") & vbTab & vbTab & dblSecForces2(0, intCurrPos, 1).ToString("0.00") & vbTab & vbTab & dblSecForces2(0, intCurrPos, 0).ToString("0.00") & vbCrLf
                            Else
                                strServ1 = strServ1 & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces2(0, intCurrPos, 2).ToString("0.0") & vbTab & vbTab & dblSecForces2(0, intCurrPos, 1).ToString("0.00") & vbTab & vbTab & dblSecForces2(0, intCurrPos, 0).ToString("0.00") & vbCrLf
                            End If
                        Next
                        strServ1 = strServ1 & vbCrLf
                        For intCurrPos = 0 To 10
                            If intCurrPos = 0 Then
                                strServ1 = strServ1 & "Wall" & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces2(1, intCurrPos, 2).ToString("0.0") & vbTab & vbTab & dblSecForces2(1, intCurrPos, 1).ToString("0.00") & vbTab & vbTab & dblSecForces2(1, intCurrPos, 0).ToString("0.00") & vbCrLf
                            Else
                                strServ1 = strServ1 & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces2(1, intCurrPos, 2).ToString("0.0") & vbTab & vbTab & dblSecForces2(1, intCurrPos, 1).ToString("0.00") & vbTab & vbTab & dblSecForces2(1, intCurrPos, 0).ToString("0.00") & vbCrLf
                            End If
                        Next
                        strServ1 = strServ1 & vbCrLf
                        For intCurrPos = 0 To 10
                            If intCurrPos = 0 Then
                                strServ1 = strServ1 & "Floor" & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces2(3, intCurrPos, 2).ToString("0.0") & vbTab & vbTab & dblSecForces2(3, intCurrPos, 1).ToString("0.00") & vbTab & vbTab & dblSecForces2(3, intCurrPos, 0).ToString("0.00") & vbCrLf
                            Else
                                strServ1 = strServ1 & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces2(3, intCurrPos, 2).ToString("0.0") & vbTab & vbTab & dblSecForces2(3, intCurrPos, 1).ToString("0.00") & vbTab & vbTab & dblSecForces2(3, intCurrPos, 0).ToString("0.00") & vbCrLf
                            End If
                        Next
                    ' Two cells: slab 0, exterior wall 2, interior wall 3 and floor 5, matching
                    ' the property table. Each member is its own block separated by a blank line.
                    Case 2
                        For intCurrPos = 0 To 10
                            If intCurrPos = 0 Then
                                strServ1 = strServ1 & "Slab" & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces2(0, intCurrPos, 2).ToString("0.0") & vbTab & vbTab & dblSecForces2(0, intCurrPos, 1).ToString("0.00") & vbTab & vbTab & dblSecForces2(0, intCurrPos, 0).ToString("0.00") & vbCrLf
                            Else
                                strServ1 = strServ1 & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces2(0, intCurrPos, 2).ToString("0.0") & vbTab & vbTab & dblSecForces2(0, intCurrPos, 1).ToString("0.00") & vbTab & vbTab & dblSecForces2(0, intCurrPos, 0).ToString("0.00") & vbCrLf
                            End If
                        Next
                        strServ1 = strServ1 & vbCrLf
                        For intCurrPos = 0 To 10
                            If intCurrPos = 0 Then
                                strServ1 = strServ1 & "Ext. Wall" & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces2(2, intCurrPos, 2).ToString("0.0") & vbTab & vbTab & dblSecForces2(2, intCurrPos, 1).ToString("0.00") & vbTab & vbTab & dblSecForces2(2, intCurrPos, 0).ToString("0.00") & vbCrLf
                            Else
                                strServ1 = strServ1 & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces2(2, intCurrPos, 2).ToString("0.0") & vbTab & vbTab & dblSecForces2(2, intCurrPos, 1).ToString("0.00") & vbTab & vbTab & dblSecForces2(2, intCurrPos, 0).ToString("0.00") & vbCrLf
                            End If
                        Next
                        strServ1 = strServ1 & vbCrLf
                        For intCurrPos = 0 To 10
                            If intCurrPos = 0 Then
                                strServ1 = strServ1 & "Int. Wall" & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces2(3, intCurrPos, 2).ToString("0.0") & vbTab & vbTab & dblSecForces2(3, intCurrPos, 1).ToString("0.00") & vbTab & vbTab & dblSecForces2(3, intCurrPos, 0).ToString("0.00") & vbCrLf
                            Else
                                strServ1 = strServ1 & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces2(3, intCurrPos, 2).ToString("0.0") & vbTab & vbTab & dblSecForces2(3, intCurrPos, 1).ToString("0.00") & vbTab & vbTab & dblSecForces2(3, intCurrPos, 0).ToString("0.00") & vbCrLf
                            End If
                        Next
                        strServ1 = strServ1 & vbCrLf
                        For intCurrPos = 0 To 10
                            If intCurrPos = 0 Then
                                strServ1 = strServ1 & "Floor" & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces2(5, intCurrPos, 2).ToString("0.0") & vbTab & vbTab & dblSecForces2(5, intCurrPos, 1).ToString("0.00") & vbTab & vbTab & dblSecForces2(5, intCurrPos, 0).ToString("0.00") & vbCrLf
                            Else
                                strServ1 = strServ1 & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces2(5, intCurrPos, 2).ToString("0.0") & vbTab & vbTab & dblSecForces2(5, intCurrPos, 1).ToString("0.00") & vbTab & vbTab & dblSecForces2(5, intCurrPos, 0).ToString("0.00") & vbCrLf
                            End If
                        Next
                    ' Three cells: slab spans 0 and 1, exterior wall 3, interior wall 4, floor
                    ' spans 7 and 8. The longer labels are followed by a single tab to stay
                    ' aligned with the two-tab short labels.
                    Case 3
                        For intCurrPos = 0 To 10
                            If intCurrPos = 0 Then
                                strServ1 = strServ1 & "Slab-Span 1" & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces2(0, intCurrPos, 2).ToString("0.0") & vbTab & vbTab & dblSecForces2(0, intCurrPos, 1).ToString("0.00") & vbTab & vbTab & dblSecForces2(0, intCurrPos, 0).ToString("0.00") & vbCrLf
                            Else
                                strServ1 = strServ1 & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces2(0, intCurrPos, 2).ToString("0.0") & vbTab & vbTab & dblSecForces2(0, intCurrPos, 1).ToString("0.00") & vbTab & vbTab & dblSecForces2(0, intCurrPos, 0).ToString("0.00") & vbCrLf
                            End If
                        Next
                        strServ1 = strServ1 & vbCrLf
                        For intCurrPos = 0 To 10
                            If intCurrPos = 0 Then
                                strServ1 = strServ1 & "Slab-Span 2" & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces2(1, intCurrPos, 2).ToString("0.0") & vbTab & vbTab & dblSecForces2(1, intCurrPos, 1).ToString("0.00") & vbTab & vbTab & dblSecForces2(1, intCurrPos, 0).ToString("0.00") & vbCrLf
                            Else
                                strServ1 = strServ1 & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces2(1, intCurrPos, 2).ToString("0.0") & vbTab & vbTab & dblSecForces2(1, intCurrPos, 1).ToString("0.00") & vbTab & vbTab & dblSecForces2(1, intCurrPos, 0).ToString("0.00") & vbCrLf
                            End If
                        Next
                        strServ1 = strServ1 & vbCrLf
                        For intCurrPos = 0 To 10
                            If intCurrPos = 0 Then
                                strServ1 = strServ1 & "Ext. Wall" & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces2(3, intCurrPos, 2).ToString("0.0") & vbTab & vbTab & dblSecForces2(3, intCurrPos, 1).ToString("0.00") & vbTab & vbTab & dblSecForces2(3, intCurrPos, 0).ToString("0.00") & vbCrLf
                            Else
                                strServ1 = strServ1 & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces2(3, intCurrPos, 2).ToString("0.0") & vbTab & vbTab & dblSecForces2(3, intCurrPos, 1).ToString("0.00") & vbTab & vbTab & dblSecForces2(3, intCurrPos, 0).ToString("0.00") & vbCrLf
                            End If
                        Next
                        strServ1 = strServ1 & vbCrLf
                        For intCurrPos = 0 To 10
                            If intCurrPos = 0 Then
                                strServ1 = strServ1 & "Int. Wall" & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces2(4, intCurrPos, 2).ToString("0.0") & vbTab & vbTab & dblSecForces2(4, intCurrPos, 1).ToString("0.00") & vbTab & vbTab & dblSecForces2(4, intCurrPos, 0).ToString("0.00") & vbCrLf
                            Else
                                strServ1 = strServ1 & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces2(4, intCurrPos, 2).ToString("0.0") & vbTab & vbTab & dblSecForces2(4, intCurrPos, 1).ToString("0.00") & vbTab & vbTab & dblSecForces2(4, intCurrPos, 0).ToString("0.00") & vbCrLf
                            End If
                        Next
                        strServ1 = strServ1 & vbCrLf
                        For intCurrPos = 0 To 10
                            If intCurrPos = 0 Then
                                strServ1 = strServ1 & "Floor-Span 1" & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces2(7, intCurrPos, 2).ToString("0.0") & vbTab & vbTab & dblSecForces2(7, intCurrPos, 1).ToString("0.00") & vbTab & vbTab & dblSecForces2(7, intCurrPos, 0).ToString("0.00") & vbCrLf
                            Else
                                strServ1 = strServ1 & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces2(7, intCurrPos, 2).ToString("0.0") & vbTab & vbTab & dblSecForces2(7, intCurrPos, 1).ToString("0.00") & vbTab & vbTab & dblSecForces2(7, intCurrPos, 0).ToString("0.00") & vbCrLf
                            End If
                        Next
                        strServ1 = strServ1 & vbCrLf
                        For intCurrPos = 0 To 10
                            If intCurrPos = 0 Then
                                strServ1 = strServ1 & "Floor-Span 2" & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces2(8, intCurrPos, 2).ToString("0.0") & vbTab & vbTab & dblSecForces2(8, intCurrPos, 1).ToString("0.00") & vbTab & vbTab & dblSecForces2(8, intCurrPos, 0).ToString("0.00") & vbCrLf
                            Else
                                strServ1 = strServ1 & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces2(8, intCurrPos, 2).ToString("0.0") & vbTab & vbTab & dblSecForces2(8, intCurrPos, 1).ToString("0.00") & vbTab & vbTab & dblSecForces2(8, intCurrPos, 0).ToString("0.00") & vbCrLf
                            End If
                        Next

                End Select

                ' The two trailing blank lines go into the buffer, not the report, so a discarded
                ' case takes its spacing with it and leaves no extra gap.
                strServ1 = strServ1 & vbCrLf
                strServ1 = strServ1 & vbCrLf

                ' Design mode writes all six unfactored cases. Rating mode always drops the WA
                ' case, and drops DW unless bIsRatingMethodLRFR is set. For example, a rating run
                ' with bIsRatingMethodLRFR False reports DC, EV, EH and LS only.
                If MyCulvert.CulvertOptions.bIsProgramInDesignMode = False Then
                    If intCase = 5 Then
                        strServ1 = ""

                    ElseIf intCase = 2 And MyCulvert.CulvertOptions.bIsRatingMethodLRFR = False Then
                        ' The buffer is cleared in every branch; without that, this case's text
                        ' would be carried into the next case and printed ahead of its table.
                        strServ1 = ""
                    Else
                        strReport = strReport & strServ1
                        strServ1 = ""
                    End If
                Else
                    strReport = strReport & strServ1
                    strServ1 = ""
                End If

            Next

        End With

        'Adds live load envelope result to report
        'gets number of vehicles defined that will be included in live load analysis
        intCounter = 0
        ' A vehicle counts when it is both a live-load item and a code vehicle. While
        ' bIsLaneLoadApplied is set, each vehicle in the list also adds one, whatever its flags.
        ' For example, three vehicles with one code live-load item and lane load on give 1 + 3 =
        ' 4. An empty list leaves the count at 0, and the envelope is skipped. The list read is
        ' frm_01_MainAppForm.TheCulvert.VehicleList, not MyCulvert.VehicleList.
        For Each Vehicle In frm_01_MainAppForm.TheCulvert.VehicleList
            If Vehicle.bIsLiveLoadItem = True And Vehicle.bIsCodeVehicle = True Then
                intCounter = intCounter + 1
            End If
            If MyCulvert.CulvertOptions.bIsLaneLoadApplied = True Then
                intCounter = intCounter + 1
            End If
        Next
        'prints live load
        If intCounter > 0 Then
            ' The same dblSecForcesLLIMCode array is printed in every mode; only the label
            ' differs. HS20 appears only for a rating run with bIsRatingMethodLRFR False, while
            ' design mode and LRFR rating both show HL93.
            If MyCulvert.CulvertOptions.bIsProgramInDesignMode = False And MyCulvert.CulvertOptions.bIsRatingMethodLRFR = False Then
                strReport = strReport & PrintLiveLoadEnvelope(MyCulvert.Geometry.iNoOfCells, MyCulvert.SectionForces.dblSecForcesLLIMCode, "LL+IM - HS20")
            Else
                strReport = strReport & PrintLiveLoadEnvelope(MyCulvert.Geometry.iNoOfCells, MyCulvert.SectionForces.dblSecForcesLLIMCode, "LL+IM - HL93")
            End If
        End If

        'Adds owner-vehicles to report (use of program in design mode)
        intCounter = 0
        ' Design mode continues with the owner-vehicle envelope and all factored combinations. The
        ' Else branch for rating mode prints per-vehicle envelopes instead, so combinations never
        ' appear in a rating report.
        If MyCulvert.CulvertOptions.bIsProgramInDesignMode = True Then
            ' Counts live-load items that are not code vehicles, again from the main form's
            ' culvert; only whether the total is above zero is used.
            For Each Vehicle In frm_01_MainAppForm.TheCulvert.VehicleList
                If Vehicle.bIsLiveLoadItem = True And Vehicle.bIsCodeVehicle = False Then
                    intCounter = intCounter + 1
                End If
            Next

            If intCounter > 0 Then
                ' In design mode all owner-defined vehicles share the single envelope array
                ' dblSecForcesLLIMOwner. Rating mode, by contrast, prints each vehicle's own
                ' array.
                strReport = strReport & PrintLiveLoadEnvelope(MyCulvert.Geometry.iNoOfCells, MyCulvert.SectionForces.dblSecForcesLLIMOwner, "LL+IM - Owner-Defined Vehicles")
            End If

            'writes load combinations
            For intCodeCase = 1 To 11

                With MyCulvert.LoadFactors

                    ' Each case sets the four-index result array, the title and the formula line.
                    ' In the strength cases each printed factor is gamma times eta with two
                    ' decimals. Terms printed as 0.00 are fixed text and are not computed from
                    ' LoadFactors.
                    Select Case intCodeCase
                        Case 1
                            dblSecForces3 = MyCulvert.SectionForces.dblSecForcesStr1a
                            strCaseOfLoading = "Strength I - Case A"
                            ' Case A uses the maximum DC, DW and EV factors. For EH it uses the
                            ' minimum gamma times the minimum eta times 0.5, so a gamma of 0.90
                            ' with an eta of 1.00 prints 0.45*EH. LS is printed as 0.00.
                            strCurrLine = "Q = " & (.dblStrength1_DC_MaxGamma * .dblStrength1_DC_MaxEta).ToString("0.00") & "*DC + " & (.dblStrength1_DW_MaxGamma * .dblStrength1_DW_MaxEta).ToString("0.00") & "*DW + " & (.dblStrength1_EV_MaxGamma * .dblStrength1_EV_MaxEta).ToString("0.00") & "*EV + " & (.dblStrength1_EH_MinGamma * .dblStrength1_EH_MinEta * 0.5).ToString("0.00") & "*EH + " & (.dblStrength1_LLIM_Gamma * .dblStrength1_LLIM_Eta).ToString("0.00") & "*LL+IM + " & (.dblStrength1_WA_Gamma * .dblStrength1_WA_Eta).ToString("0.00") & "*WA + 0.00*LS"
                        Case 2
                            dblSecForces3 = MyCulvert.SectionForces.dblSecForcesStr1b
                            strCaseOfLoading = "Strength I - Case B"
                            ' Case B takes the minimum DC, DW and EV factors with the maximum EH
                            ' and the LS factor, and prints LL+IM and WA as 0.00.
                            strCurrLine = "Q = " & (.dblStrength1_DC_MinGamma * .dblStrength1_DC_MinEta).ToString("0.00") & "*DC + " & (.dblStrength1_DW_MinGamma * .dblStrength1_DW_MinEta).ToString("0.00") & "*DW + " & (.dblStrength1_EV_MinGamma * .dblStrength1_EV_MinEta).ToString("0.00") & "*EV + " & (.dblStrength1_EH_MaxGamma * .dblStrength1_EH_MaxEta).ToString("0.00") & "*EH + 0.00*LL+IM + 0.00*WA + " & (.dblStrength1_LS_Gamma * .dblStrength1_LS_Eta).ToString("0.00") & "*LS"
                        Case 3
                            dblSecForces3 = MyCulvert.SectionForces.dblSecForcesStr1c
                            strCaseOfLoading = "Strength I - Case C"
                            ' Case C takes the maximum permanent-load factors together with LL+IM
                            ' and LS, and prints WA as 0.00.
                            strCurrLine = "Q = " & (.dblStrength1_DC_MaxGamma * .dblStrength1_DC_MaxEta).ToString("0.00") & "*DC + " & (.dblStrength1_DW_MaxGamma * .dblStrength1_DW_MaxEta).ToString("0.00") & "*DW + " & (.dblStrength1_EV_MaxGamma * .dblStrength1_EV_MaxEta).ToString("0.00") & "*EV + " & (.dblStrength1_EH_MaxGamma * .dblStrength1_EH_MaxEta).ToString("0.00") & "*EH + " & (.dblStrength1_LLIM_Gamma * .dblStrength1_LLIM_Eta).ToString("0.00") & "*LL+IM + 0.00*WA + " & (.dblStrength1_LS_Gamma * .dblStrength1_LS_Eta).ToString("0.00") & "*LS"
                        Case 4
                            dblSecForces3 = MyCulvert.SectionForces.dblSecForcesStr2a
                            strCaseOfLoading = "Strength II - Case A"
                            strCurrLine = "Q = " & (.dblStrength2_DC_MaxGamma * .dblStrength2_DC_MaxEta).ToString("0.00") & "*DC + " & (.dblStrength2_DW_MaxGamma * .dblStrength2_DW_MaxEta).ToString("0.00") & "*DW + " & (.dblStrength2_EV_MaxGamma * .dblStrength2_EV_MaxEta).ToString("0.00") & "*EV + " & (.dblStrength2_EH_MinGamma * .dblStrength2_EH_MinEta * 0.5).ToString("0.00") & "*EH + " & (.dblStrength2_LLIM_Gamma * .dblStrength2_LLIM_Eta).ToString("0.00") & "*LL+IM + " & (.dblStrength2_WA_Gamma * .dblStrength2_WA_Eta).ToString("0.00") & "*WA + 0.00*LS"
                        Case 5
                            dblSecForces3 = MyCulvert.SectionForces.dblSecForcesStr2b
                            strCaseOfLoading = "Strength II - Case B"
                            strCurrLine = "Q = " & (.dblStrength2_DC_MinGamma * .dblStrength2_DC_MinEta).ToString("0.00") & "*DC + " & (.dblStrength2_DW_MinGamma * .dblStrength2_DW_MinEta).ToString("0.00") & "*DW + " & (.dblStrength2_EV_MinGamma * .dblStrength2_EV_MinEta).ToString("0.00") & "*EV + " & (.dblStrength2_EH_MaxGamma * .dblStrength2_EH_MaxEta).ToString("0.00") & "*EH + 0.00*LL+IM + 0.00*WA + " & (.dblStrength2_LS_Gamma * .dblStrength2_LS_Eta).ToString("0.00") & "*LS"
                        Case 6
                            dblSecForces3 = MyCulvert.SectionForces.dblSecForcesStr2c
                            strCaseOfLoading = "Strength II - Case C"
                            strCurrLine = "Q = " & (.dblStrength2_DC_MaxGamma * .dblStrength2_DC_MaxEta).ToString("0.00") & "*DC + " & (.dblStrength2_DW_MaxGamma * .dblStrength2_DW_MaxEta).ToString("0.00") & "*DW + " & (.dblStrength2_EV_MaxGamma * .dblStrength2_EV_MaxEta).ToString("0.00") & "*EV + " & (.dblStrength2_EH_MaxGamma * .dblStrength2_EH_MaxEta).ToString("0.00") & "*EH + " & (.dblStrength2_LLIM_Gamma * .dblStrength2_LLIM_Eta).ToString("0.00") & "*LL+IM + 0.00*WA + " & (.dblStrength2_LS_Gamma * .dblStrength2_LS_Eta).ToString("0.00") & "*LS"
                        Case 7
                            ' The governing envelopes have no single formula, so strCurrLine is a
                            ' single space and the formula line prints as blank.
                            dblSecForces3 = MyCulvert.SectionForces.dblSecForcesStr
                            strCaseOfLoading = "Governing Strength Envelope"
                            strCurrLine = " "
                        Case 8
                            dblSecForces3 = MyCulvert.SectionForces.dblSecForcesSer1a
                            strCaseOfLoading = "Service I - Case A"
                            ' Service factors are plain gammas with no eta. Case A halves the EH
                            ' gamma, as strength case A does, so a gamma of 1.00 prints 0.50*EH.
                            strCurrLine = "Q = " & .dblService1_DC_Gamma.ToString("0.00") & "*DC + " & .dblService1_DW_Gamma.ToString("0.00") & "*DW + " & .dblService1_EV_Gamma.ToString("0.00") & "*EV + " & (.dblService1_EH_Gamma * 0.5).ToString("0.00") & "*EH + " & .dblService1_LLIM_Gamma.ToString("0.00") & "*LL+IM + " & .dblService1_WA_Gamma.ToString("0.00") & "*WA + 0.00*LS"
                        Case 9
                            dblSecForces3 = MyCulvert.SectionForces.dblSecForcesSer1b
                            strCaseOfLoading = "Service I - Case B"
                            ' Cases B and C use the full EH gamma. B prints LL+IM and WA as 0.00,
                            ' while C prints only WA as 0.00.
                            strCurrLine = "Q = " & .dblService1_DC_Gamma.ToString("0.00") & "*DC + " & .dblService1_DW_Gamma.ToString("0.00") & "*DW + " & .dblService1_EV_Gamma.ToString("0.00") & "*EV + " & .dblService1_EH_Gamma.ToString("0.00") & "*EH + 0.00*LL+IM + 0.00*WA + " & .dblService1_LS_Gamma.ToString("0.00") & "*LS"
                        Case 10
                            dblSecForces3 = MyCulvert.SectionForces.dblSecForcesSer1c
                            strCaseOfLoading = "Service I - Case C"
                            strCurrLine = "Q = " & .dblService1_DC_Gamma.ToString("0.00") & "*DC + " & .dblService1_DW_Gamma.ToString("0.00") & "*DW + " & .dblService1_EV_Gamma.ToString("0.00") & "*EV + " & .dblService1_EH_Gamma.ToString("0.00") & "*EH + " & .dblService1_LLIM_Gamma.ToString("0.00") & "*LL+IM + 0.00*WA + " & .dblService1_LS_Gamma.ToString("0.00") & "*LS"
                        Case 11
                            dblSecForces3 = MyCulvert.SectionForces.dblSecForcesSer1
                            strCaseOfLoading = "Governing Service Envelope"
                            strCurrLine = " "
                    End Select

                End With

                ' Combination text is appended straight to strReport; unlike the unfactored cases,
                ' no combination is filtered by mode or rating method.
                strReport = strReport & "Load Combination - " & strCaseOfLoading & vbCrLf
                strReport = strReport & strCurrLine & vbCrLf
                strReport = strReport & vbCrLf
                ' The first header row places each quantity over a Min./Max. pair in the second
                ' row. The four leading tabs skip past the Member and Section columns.
                strReport = strReport & vbTab & vbTab & vbTab & vbTab & "Moment (in-kip)" & vbTab & "Shear (kip)" & vbTab & "Axial Force (kip)" & vbCrLf
                strReport = strReport & "Member" & vbTab & vbTab & "Section" & vbTab & vbTab & "Min." & vbTab & "Max." & vbTab & "Min." & vbTab & "Max." & vbTab & "Min." & vbTab & "Max." & vbCrLf

                ' Members are selected by cell count with the same indices as the unfactored
                ' tables. The fourth index 0 is printed before 1, so each quantity shows its
                ' minimum and then its maximum.
                Select Case MyCulvert.Geometry.iNoOfCells
                    Case 1
                        For intCurrPos = 0 To 10
                            If intCurrPos = 0 Then
                                ' Moment bounds use one decimal and shear and axial bounds two,
                                ' matching the unfactored tables.
                                strReport = strReport & "Slab" & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces3(0, intCurrPos, 2, 0).ToString("0.0") & vbTab & dblSecForces3(0, intCurrPos, 2, 1).ToString("0.0") & vbTab & dblSecForces3(0, intCurrPos, 1, 0).ToString("0.00") & vbTab & dblSecForces3(0, intCurrPos, 1, 1).ToString("0.00") & vbTab & dblSecForces3(0, intCurrPos, 0, 0).ToString("0.00") & vbTab & dblSecForces3(0, intCurrPos, 0, 1).ToString("0.00") & vbCrLf
                            Else
                                strReport = strReport & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces3(0, intCurrPos, 2, 0).ToString("0.0") & vbTab & dblSecForces3(0, intCurrPos, 2, 1).ToString("0.0") & vbTab & dblSecForces3(0, intCurrPos, 1, 0).ToString("0.00") & vbTab & dblSecForces3(0, intCurrPos, 1, 1).ToString("0.00") & vbTab & dblSecForces3(0, intCurrPos, 0, 0).ToString("0.00") & vbTab & dblSecForces3(0, intCurrPos, 0, 1).ToString("0.00") & vbCrLf
                            End If
                        Next
                        strReport = strReport & vbCrLf
                        For intCurrPos = 0 To 10
                            If intCurrPos = 0 Then
                                strReport = strReport & "Wall" & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces3(1, intCurrPos, 2, 0).ToString("0.0") & vbTab & dblSecForces3(1, intCurrPos, 2, 1).ToString("0.0") & vbTab & dblSecForces3(1, intCurrPos, 1, 0).ToString("0.00") & vbTab & dblSecForces3(1, intCurrPos, 1, 1).ToString("0.00") & vbTab & dblSecForces3(1, intCurrPos, 0, 0).ToString("0.00") & vbTab & dblSecForces3(1, intCurrPos, 0, 1).ToString("0.00") & vbCrLf
                            Else
                                strReport = strReport & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces3(1, intCurrPos, 2, 0).ToString("0.0") & vbTab & dblSecForces3(1, intCurrPos, 2, 1).ToString("0.0") & vbTab & dblSecForces3(1, intCurrPos, 1, 0).ToString("0.00") & vbTab & dblSecForces3(1, intCurrPos, 1, 1).ToString("0.00") & vbTab & dblSecForces3(1, intCurrPos, 0, 0).ToString("0.00") & vbTab & dblSecForces3(1, intCurrPos, 0, 1).ToString("0.00") & vbCrLf
                            End If
                        Next
                        strReport = strReport & vbCrLf
                        For intCurrPos = 0 To 10
                            If intCurrPos = 0 Then
                                strReport = strReport & "Floor" & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces3(3, intCurrPos, 2, 0).ToString("0.0") & vbTab & dblSecForces3(3, intCurrPos, 2, 1).ToString("0.0") & vbTab & dblSecForces3(3, intCurrPos, 1, 0).ToString("0.00") & vbTab & dblSecForces3(3, intCurrPos, 1, 1).ToString("0.00") & vbTab & dblSecForces3(3, intCurrPos, 0, 0).ToString("0.00") & vbTab & dblSecForces3(3, intCurrPos, 0, 1).ToString("0.00") & vbCrLf
                            Else
                                strReport = strReport & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces3(3, intCurrPos, 2, 0).ToString("0.0") & vbTab & dblSecForces3(3, intCurrPos, 2, 1).ToString("0.0") & vbTab & dblSecForces3(3, intCurrPos, 1, 0).ToString("0.00") & vbTab & dblSecForces3(3, intCurrPos, 1, 1).ToString("0.00") & vbTab & dblSecForces3(3, intCurrPos, 0, 0).ToString("0.00") & vbTab & dblSecForces3(3, intCurrPos, 0, 1).ToString("0.00") & vbCrLf
                            End If
                        Next
                    Case 2
                        For intCurrPos = 0 To 10
                            If intCurrPos = 0 Then
                                strReport = strReport & "Slab" & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces3(0, intCurrPos, 2, 0).ToString("0.0") & vbTab & dblSecForces3(0, intCurrPos, 2, 1).ToString("0.0") & vbTab & dblSecForces3(0, intCurrPos, 1, 0).ToString("0.00") & vbTab & dblSecForces3(0, intCurrPos, 1, 1).ToString("0.00") & vbTab & dblSecForces3(0, intCurrPos, 0, 0).ToString("0.00") & vbTab & dblSecForces3(0, intCurrPos, 0, 1).ToString("0.00") & vbCrLf
                            Else
                                strReport = strReport & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces3(0, intCurrPos, 2, 0).ToString("0.0") & vbTab & dblSecForces3(0, intCurrPos, 2, 1).ToString("0.0") & vbTab & dblSecForces3(0, intCurrPos, 1, 0).ToString("0.00") & vbTab & dblSecForces3(0, intCurrPos, 1, 1).ToString("0.00") & vbTab & dblSecForces3(0, intCurrPos, 0, 0).ToString("0.00") & vbTab & dblSecForces3(0, intCurrPos, 0, 1).ToString("0.00") & vbCrLf
                            End If
                        Next
                        strReport = strReport & vbCrLf
                        For intCurrPos = 0 To 10
                            If intCurrPos = 0 Then
                                strReport = strReport & "Ext. Wall" & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces3(2, intCurrPos, 2, 0).ToString("0.0") & vbTab & dblSecForces3(2, intCurrPos, 2, 1).ToString("0.0") & vbTab & dblSecForces3(2, intCurrPos, 1, 0).ToString("0.00") & vbTab & dblSecForces3(2, intCurrPos, 1, 1).ToString("0.00") & vbTab & dblSecForces3(2, intCurrPos, 0, 0).ToString("0.00") & vbTab & dblSecForces3(2, intCurrPos, 0, 1).ToString("0.00") & vbCrLf
                            Else
                                strReport = strReport & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces3(2, intCurrPos, 2, 0).ToString("0.0") & vbTab & dblSecForces3(2, intCurrPos, 2, 1).ToString("0.0") & vbTab & dblSecForces3(2, intCurrPos, 1, 0).ToString("0.00") & vbTab & dblSecForces3(2, intCurrPos, 1, 1).ToString("0.00") & vbTab & dblSecForces3(2, intCurrPos, 0, 0).ToString("0.00") & vbTab & dblSecForces3(2, intCurrPos, 0, 1).ToString("0.00") & vbCrLf
                            End If
                        Next
                        strReport = strReport & vbCrLf
                        For intCurrPos = 0 To 10
                            If intCurrPos = 0 Then
                                strReport = strReport & "Int. Wall" & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces3(3, intCurrPos, 2, 0).ToString("0.0") & vbTab & dblSecForces3(3, intCurrPos, 2, 1).ToString("0.0") & vbTab & dblSecForces3(3, intCurrPos, 1, 0).ToString("0.00") & vbTab & dblSecForces3(3, intCurrPos, 1, 1).ToString("0.00") & vbTab & dblSecForces3(3, intCurrPos, 0, 0).ToString("0.00") & vbTab & dblSecForces3(3, intCurrPos, 0, 1).ToString("0.00") & vbCrLf
                            Else
                                strReport = strReport & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces3(3, intCurrPos, 2, 0).ToString("0.0") & vbTab & dblSecForces3(3, intCurrPos, 2, 1).ToString("0.0") & vbTab & dblSecForces3(3, intCurrPos, 1, 0).ToString("0.00") & vbTab & dblSecForces3(3, intCurrPos, 1, 1).ToString("0.00") & vbTab & dblSecForces3(3, intCurrPos, 0, 0).ToString("0.00") & vbTab & dblSecForces3(3, intCurrPos, 0, 1).ToString("0.00") & vbCrLf
                            End If
                        Next
                        strReport = strReport & vbCrLf
                        For intCurrPos = 0 To 10
                            If intCurrPos = 0 Then
                                strReport = strReport & "Floor" & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces3(5, intCurrPos, 2, 0).ToString("0.0") & vbTab & dblSecForces3(5, intCurrPos, 2, 1).ToString("0.0") & vbTab & dblSecForces3(5, intCurrPos, 1, 0).ToString("0.00") & vbTab & dblSecForces3(5, intCurrPos, 1, 1).ToString("0.00") & vbTab & dblSecForces3(5, intCurrPos, 0, 0).ToString("0.00") & vbTab & dblSecForces3(5, intCurrPos, 0, 1).ToString("0.00") & vbCrLf
                            Else
                                strReport = strReport & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces3(5, intCurrPos, 2, 0).ToString("0.0") & vbTab & dblSecForces3(5, intCurrPos, 2, 1).ToString("0.0") & vbTab & dblSecForces3(5, intCurrPos, 1, 0).ToString("0.00") & vbTab & dblSecForces3(5, intCurrPos, 1, 1).ToString("0.00") & vbTab & dblSecForces3(5, intCurrPos, 0, 0).ToString("0.00") & vbTab & dblSecForces3(5, intCurrPos, 0, 1).ToString("0.00") & vbCrLf
                            End If
                        Next
                    Case 3
                        For intCurrPos = 0 To 10
                            If intCurrPos = 0 Then
                                strReport = strReport & "Slab-Span 1" & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces3(0, intCurrPos, 2, 0).ToString("0.0") & vbTab & dblSecForces3(0, intCurrPos, 2, 1).ToString("0.0") & vbTab & dblSecForces3(0, intCurrPos, 1, 0).ToString("0.00") & vbTab & dblSecForces3(0, intCurrPos, 1, 1).ToString("0.00") & vbTab & dblSecForces3(0, intCurrPos, 0, 0).ToString("0.00") & vbTab & dblSecForces3(0, intCurrPos, 0, 1).ToString("0.00") & vbCrLf
                            Else
                                strReport = strReport & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces3(0, intCurrPos, 2, 0).ToString("0.0") & vbTab & dblSecForces3(0, intCurrPos, 2, 1).ToString("0.0") & vbTab & dblSecForces3(0, intCurrPos, 1, 0).ToString("0.00") & vbTab & dblSecForces3(0, intCurrPos, 1, 1).ToString("0.00") & vbTab & dblSecForces3(0, intCurrPos, 0, 0).ToString("0.00") & vbTab & dblSecForces3(0, intCurrPos, 0, 1).ToString("0.00") & vbCrLf
                            End If
                        Next
                        strReport = strReport & vbCrLf
                        For intCurrPos = 0 To 10
                            If intCurrPos = 0 Then
                                strReport = strReport & "Slab-Span 2" & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces3(1, intCurrPos, 2, 0).ToString("0.0") & vbTab & dblSecForces3(1, intCurrPos, 2, 1).ToString("0.0") & vbTab & dblSecForces3(1, intCurrPos, 1, 0).ToString("0.00") & vbTab & dblSecForces3(1, intCurrPos, 1, 1).ToString("0.00") & vbTab & dblSecForces3(1, intCurrPos, 0, 0).ToString("0.00") & vbTab & dblSecForces3(1, intCurrPos, 0, 1).ToString("0.00") & vbCrLf
                            Else
                                strReport = strReport & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces3(1, intCurrPos, 2, 0).ToString("0.0") & vbTab & dblSecForces3(1, intCurrPos, 2, 1).ToString("0.0") & vbTab & dblSecForces3(1, intCurrPos, 1, 0).ToString("0.00") & vbTab & dblSecForces3(1, intCurrPos, 1, 1).ToString("0.00") & vbTab & dblSecForces3(1, intCurrPos, 0, 0).ToString("0.00") & vbTab & dblSecForces3(1, intCurrPos, 0, 1).ToString("0.00") & vbCrLf
                            End If
                        Next
                        strReport = strReport & vbCrLf
                        For intCurrPos = 0 To 10
                            If intCurrPos = 0 Then
                                strReport = strReport & "Ext. Wall" & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces3(3, intCurrPos, 2, 0).ToString("0.0") & vbTab & dblSecForces3(3, intCurrPos, 2, 1).ToString("0.0") & vbTab & dblSecForces3(3, intCurrPos, 1, 0).ToString("0.00") & vbTab & dblSecForces3(3, intCurrPos, 1, 1).ToString("0.00") & vbTab & dblSecForces3(3, intCurrPos, 0, 0).ToString("0.00") & vbTab & dblSecForces3(3, intCurrPos, 0, 1).ToString("0.00") & vbCrLf
                            Else
                                strReport = strReport & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces3(3, intCurrPos, 2, 0).ToString("0.0") & vbTab & dblSecForces3(3, intCurrPos, 2, 1).ToString("0.0") & vbTab & dblSecForces3(3, intCurrPos, 1, 0).ToString("0.00") & vbTab & dblSecForces3(3, intCurrPos, 1, 1).ToString("0.00") & vbTab & dblSecForces3(3, intCurrPos, 0, 0).ToString("0.00") & vbTab & dblSecForces3(3, intCurrPos, 0, 1).ToString("0.00") & vbCrLf
                            End If
                        Next
                        strReport = strReport & vbCrLf
                        For intCurrPos = 0 To 10
                            If intCurrPos = 0 Then
                                strReport = strReport & "Int. Wall" & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces3(4, intCurrPos, 2, 0).ToString("0.0") & vbTab & dblSecForces3(4, intCurrPos, 2, 1).ToString("0.0") & vbTab & dblSecForces3(4, intCurrPos, 1, 0).ToString("0.00") & vbTab & dblSecForces3(4, intCurrPos, 1, 1).ToString("0.00") & vbTab & dblSecForces3(4, intCurrPos, 0, 0).ToString("0.00") & vbTab & dblSecForces3(4, intCurrPos, 0, 1).ToString("0.00") & vbCrLf
                            Else
                                strReport = strReport & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces3(4, intCurrPos, 2, 0).ToString("0.0") & vbTab & dblSecForces3(4, intCurrPos, 2, 1).ToString("0.0") & vbTab & dblSecForces3(4, intCurrPos, 1, 0).ToString("0.00") & vbTab & dblSecForces3(4, intCurrPos, 1, 1).ToString("0.00") & vbTab & dblSecForces3(4, intCurrPos, 0, 0).ToString("0.00") & vbTab & dblSecForces3(4, intCurrPos, 0, 1).ToString("0.00") & vbCrLf
                            End If
                        Next
                        strReport = strReport & vbCrLf
                        For intCurrPos = 0 To 10
                            If intCurrPos = 0 Then
                                strReport = strReport & "Floor-Span 1" & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces3(7, intCurrPos, 2, 0).ToString("0.0") & vbTab & dblSecForces3(7, intCurrPos, 2, 1).ToString("0.0") & vbTab & dblSecForces3(7, intCurrPos, 1, 0).ToString("0.00") & vbTab & dblSecForces3(7, intCurrPos, 1, 1).ToString("0.00") & vbTab & dblSecForces3(7, intCurrPos, 0, 0).ToString("0.00") & vbTab & dblSecForces3(7, intCurrPos, 0, 1).ToString("0.00") & vbCrLf
                            Else
                                strReport = strReport & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces3(7, intCurrPos, 2, 0).ToString("0.0") & vbTab & dblSecForces3(7, intCurrPos, 2, 1).ToString("0.0") & vbTab & dblSecForces3(7, intCurrPos, 1, 0).ToString("0.00") & vbTab & dblSecForces3(7, intCurrPos, 1, 1).ToString("0.00") & vbTab & dblSecForces3(7, intCurrPos, 0, 0).ToString("0.00") & vbTab & dblSecForces3(7, intCurrPos, 0, 1).ToString("0.00") & vbCrLf
                            End If
                        Next
                        strReport = strReport & vbCrLf
                        For intCurrPos = 0 To 10
                            If intCurrPos = 0 Then
                                strReport = strReport & "Floor-Span 2" & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces3(8, intCurrPos, 2, 0).ToString("0.0") & vbTab & dblSecForces3(8, intCurrPos, 2, 1).ToString("0.0") & vbTab & dblSecForces3(8, intCurrPos, 1, 0).ToString("0.00") & vbTab & dblSecForces3(8, intCurrPos, 1, 1).ToString("0.00") & vbTab & dblSecForces3(8, intCurrPos, 0, 0).ToString("0.00") & vbTab & dblSecForces3(8, intCurrPos, 0, 1).ToString("0.00") & vbCrLf
                            Else
                                strReport = strReport & vbTab & vbTab & (intCurrPos / 10.0).ToString("0.0") & vbTab & vbTab & dblSecForces3(8, intCurrPos, 2, 0).ToString("0.0") & vbTab & dblSecForces3(8, intCurrPos, 2, 1).ToString("0.0") & vbTab & dblSecForces3(8, intCurrPos, 1, 0).ToString("0.00") & vbTab & dblSecForces3(8, intCurrPos, 1, 1).ToString("0.00") & vbTab & dblSecForces3(8, intCurrPos, 0, 0).ToString("0.00") & vbTab & dblSecForces3(8, intCurrPos, 0, 1).ToString("0.00") & vbCrLf
                            End If
                        Next
                End Select
                ' Two blank lines end each combination before the Strength II skip check runs.
                strReport = strReport & vbCrLf
                strReport = strReport & vbCrLf

                'skips Strength II cases when no owner-defined vehicle is included
                If intCodeCase = 3 Then
                    ' Visual Basic allows the For counter to be changed inside the loop, and that
                    ' is used here to jump. After case 3 the counter is set to 6, so Next makes it
                    ' 7 and the three Strength II cases are skipped. If the main form's list holds
                    ' any live-load item that is not a code vehicle, the counter is put back to 3
                    ' and Next moves on to 4. For example, a list of code vehicles only prints
                    ' cases 1, 2, 3, 7, 8, 9, 10 and 11.
                    intCodeCase = 6
                    For Each Vehicle In frm_01_MainAppForm.TheCulvert.VehicleList
                        If Vehicle.bIsLiveLoadItem = True And Vehicle.bIsCodeVehicle = False Then
                            ' Exit For leaves only the vehicle loop; the combination loop carries
                            ' on from the restored counter.
                            intCodeCase = 3
                            Exit For
                        End If
                    Next
                End If
            Next

        Else
            'Adds owner-defined vehicles to the report (use of program in rating mode)
            For Each Vehicle In MyCulvert.VehicleList
                ' Rating mode reads MyCulvert.VehicleList, unlike the counts above. It prints one
                ' envelope per owner-defined live-load vehicle in list order, each from that
                ' vehicle's own dblSecForcesLLIM and labelled with its strVehicleName. If there is
                ' no such vehicle, nothing is added here.
                If Vehicle.bIsLiveLoadItem = True And Vehicle.bIsCodeVehicle = False Then
                    strReport = strReport & PrintLiveLoadEnvelope(MyCulvert.Geometry.iNoOfCells, Vehicle.dblSecForcesLLIM, "LL+IM - " & Vehicle.strVehicleName)
                End If
            Next
        End If

        'Returns Report
        Return strReport

    End Function

End Module
