' Builds the input echo part of a culvert report as one plain-text string, reading the project,
' geometry, fill, live load, material, cover, load factor and option objects held by the MyCulvert
' argument and returning the text. Three CulvertOptions flags steer every section: design mode
' versus rating, LRFR versus LFR rating, and English versus metric units. Each unit test has the
' form "design mode Or English", so metric output can only appear in a rating. Sections are
' appended in a fixed order, each closed by blank lines, so the caller gets the text already laid
' out. The vehicle list is the one input read from TheCulvert on the main application form instead
' of from MyCulvert.
Partial Module ReportWriter

    '''<summary>
    ''' GetInputEchoReport - 
    ''' This routine reads the values in the objects of the main culvert object and writes them out.
    '''</summary>
    Public Function GetInputEchoReport(ByVal MyCulvert As Classes) As String

        ' Every section appends to this one string with the & operator, so the report reads top to
        ' bottom in the order the blocks below run. Moving a block moves its section in the
        ' output. Each append builds a new string, and the final value is returned unchanged at
        ' the end.
        Dim strOutput As String
        ' Loop variable for the live load section; the For Each reassigns it to each item of the
        ' vehicle list in turn, so the instance created here is not what gets reported.
        Dim vehicle As New cls_Vehicle
        ' Set to 1 when any vehicle is flagged, not incremented, so it works as a yes/no marker.
        ' Its only reader is the zero test after the vehicle loop, which prints "None." when no
        ' vehicle was flagged.
        Dim nTtlLiveLoadsUsed As Int32
        ' Width in inches that the deep-fill live load line divides by 12. It keeps this 0 when
        ' iNoOfCells is not 1, 2 or 3, and that line then reads "0.0 ft".
        Dim dblSpanToUse As Double = 0
        ' Captured once at entry, so the printed stamp is when the report started. It is later
        ' turned into text by implicit conversion, which follows the current culture, so the date
        ' and time format depends on the machine's regional settings.
        Dim dtReportTime As DateTime = Now

        'Set my culvert width to be the greatest of 96" or the span of an entire cell dimension
        Select Case MyCulvert.Geometry.iNoOfCells
            ' Single cell: the larger of 96 in and the cell span. A 72 in span gives 96 in,
            ' printed as 8.0 ft; a 120 in span gives 120 in, printed as 10.0 ft.
            Case 1
                dblSpanToUse = Math.Max(96, MyCulvert.Geometry.dblCellSpan)
            ' Twin cell: both spans plus the one interior wall, with no 96 in floor applied. A 120
            ' in span with a 10 in wall gives 250 in, printed as 20.8 ft.
            Case 2
                dblSpanToUse = (2 * MyCulvert.Geometry.dblCellSpan) + MyCulvert.Geometry.dblIntWallThick
            ' Triple cell: three spans plus two interior walls. A 120 in span with 10 in walls
            ' gives 380 in, printed as 31.7 ft.
            Case 3
                dblSpanToUse = (3 * MyCulvert.Geometry.dblCellSpan) + (2 * MyCulvert.Geometry.dblIntWallThick)
        End Select

        '*************************************************************************
        'First, output some program identification to the string builder object
        '*************************************************************************
        strOutput = "*****************************************************************************" & vbCrLf &
                    "*                                                                           *" & vbCrLf &
                    "*  CulvertCalc - Version 3.1                                                *" & vbCrLf &
                    "*                                                                           *" & vbCrLf &
                    "*  Release History:                                                         *" & vbCrLf &
                    "*  Version 3.1 - Released 04-01-2021 - Changed default setting to checked   *" & vbCrLf &
                    "*                     for the 'Limit Service Level Stress for Reinforcing   *" & vbCrLf &
                    "*                     Steel' analysis option                                *" & vbCrLf &
                    "*  Version 3.0 - Released 07-01-2020 - Updated to conform with AASHTO       *" & vbCrLf &
                    "*                     LRFD 8th Edition                                      *" & vbCrLf &
                    "*  Version 2.1 - Released 01-31-2017 - Added rating feature for RCB         *" & vbCrLf &
                    "*                     culverts with no bottom corner bars                   *" & vbCrLf &
                    "*  Version 2.0 - Released 10-02-2015 - Added LRFR and LFR components        *" & vbCrLf &
                    "*  Version 1.0 - Released 05-01-2012 - Original version                     *" & vbCrLf &
                    "*                                                                           *" & vbCrLf &
                    "*  Reinforced concrete box culvert analysis, design and rating.             *" & vbCrLf &
                    "*                                                                           *" & vbCrLf &
                    "*  Design based on the AASHTO LRFD Bridge Design Specifications,            *" & vbCrLf &
                    "*  8th Edition                                                              *" & vbCrLf &
                    "*                                                                           *" & vbCrLf &
                    "*  Rating based on the AASHTO LRFD Bridge Design Specifications,            *" & vbCrLf &
                    "*  5th Edition, 2010 with Interims through 2010 and AASHTO                  *" & vbCrLf &
                    "*  Standard Specifications for Highway Bridges, 17th Edition, 2002.         *" & vbCrLf &
                    "*                                                                           *" & vbCrLf &
                    "*  Developed for:" & vbTab & "Example Highway Agency                              *" & vbCrLf &
                    "*" & vbTab & vbTab & vbTab & "Bridges and Structures Bureau                       *" & vbCrLf &
                    "*                                                                           *" & vbCrLf &
                    "*  Developed by:" & vbTab & "Example Engineering Consultants                     *" & vbCrLf &
                    "*" & vbTab & vbTab & vbTab & "100 Example Street, Suite 1                         *" & vbCrLf &
                    "*" & vbTab & vbTab & vbTab & "Sampletown, ST 00000                                *" & vbCrLf &
                    "*                                                                           *" & vbCrLf &
                    "*****************************************************************************" & vbCrLf &
                    "" & vbCrLf

        '***********************************************************************************
        'See if we are in LFR mode or LRFR mode, and put some information into the report
        'that indicates whether the mode is design or rating
        '************************************************************************************
        If MyCulvert.CulvertOptions.bIsProgramInDesignMode Then
            ' In design mode a bar size of 0 in a1 selects the auto design heading, and any other
            ' size selects the design check heading. The same test in the geometry section chooses
            ' between minimum and actual thicknesses, so the heading and the thickness list stay
            ' consistent only while both tests match.
            If MyCulvert.ReinfTable.a1.iBarSize = 0 Then 'We are in design mode
                strOutput = strOutput & "**************************** Auto Design Report *****************************" & vbCrLf
            Else
                strOutput = strOutput & "*************************** Design Check Report *****************************" & vbCrLf
            End If
        ElseIf MyCulvert.CulvertOptions.bIsRatingMethodLRFR Then
            ' Rating headings: bIsRatingMethodLRFR true gives the LRFR title, false the LFR title.
            ' In design mode this flag is not read for the heading.
            strOutput = strOutput & "************************* Load Rating (LRFR) Report *************************" & vbCrLf
        Else
            strOutput = strOutput & "************************** Load Rating (LFR) Report *************************" & vbCrLf
        End If
        strOutput = strOutput & "" & vbCrLf
        '************************************************************************************

        'Note the date and time that the report was created
        strOutput = strOutput & dtReportTime & vbCrLf
        strOutput = strOutput & "" & vbCrLf

        '***************************************************************************
        'Output a header
        '***************************************************************************
        strOutput = strOutput & "***********************" & vbCrLf
        strOutput = strOutput & "*** INPUT DATA ECHO ***" & vbCrLf
        strOutput = strOutput & "***********************" & vbCrLf
        strOutput = strOutput & "" & vbCrLf

        '***************************************************************************
        'Put in the project information from cls_ProjectInfo
        '***************************************************************************
        With MyCulvert.ProjectInfo
            ' Project fields are written exactly as stored, with tabs to line up the values. The
            ' mode only changes two labels: strProjectNum is called Project Number in design and
            ' Maintenance Number in rating, and strDesignedBy is called Designed By or Rating By.
            strOutput = strOutput & "*** Project Information ***" & vbCrLf
            strOutput = strOutput & "" & vbCrLf
            If MyCulvert.CulvertOptions.bIsProgramInDesignMode Then
                strOutput = strOutput & "Project Number:" & vbTab & vbTab & .strProjectNum & vbCrLf
            Else
                strOutput = strOutput & "Maintenance Number:" & vbTab & .strProjectNum & vbCrLf
            End If
            strOutput = strOutput & "County Name:" & vbTab & vbTab & .strCounty & vbCrLf
            strOutput = strOutput & "Design Number:" & vbTab & vbTab & .strDesignNum & vbCrLf
            strOutput = strOutput & "Route Number:" & vbTab & vbTab & .strRouteNum & vbCrLf
            strOutput = strOutput & "Feature Crossed:" & vbTab & .strFeatureCrossed & vbCrLf
            If MyCulvert.CulvertOptions.bIsProgramInDesignMode Then
                strOutput = strOutput & "Designed By:" & vbTab & vbTab & .strDesignedBy & vbCrLf
            Else
                strOutput = strOutput & "Rating By:" & vbTab & vbTab & .strDesignedBy & vbCrLf
            End If
            strOutput = strOutput & "" & vbCrLf
            strOutput = strOutput & "Comments:" & vbCrLf
            ' strComments gets its own line below the label. Any line breaks inside it pass
            ' straight into the report, and an empty value leaves a blank line.
            strOutput = strOutput & .strComments & vbCrLf
            strOutput = strOutput & "" & vbCrLf
            strOutput = strOutput & "" & vbCrLf
        End With

        '***************************************************************************
        'Get the important values from cls_Geometry 
        '***************************************************************************
        With MyCulvert.Geometry
            ' Geometry lengths are held in inches. Feet come from dividing by 12 and millimetres
            ' from multiplying by 25.4. Design and English rating print the raw quotient, while
            ' metric rating rounds each figure.
            strOutput = strOutput & "*** Culvert Geometry ***" & vbCrLf
            strOutput = strOutput & "" & vbCrLf
            ' The design branch never reads bIsInputInEnglishUnits; design output is always
            ' English, and the unit choice only matters once rating is active.
            If MyCulvert.CulvertOptions.bIsProgramInDesignMode Then
                'NOTE: For design, we use the minimum thickness requirements and not the
                'as shown thicknesses
                Select Case .iNoOfCells
                    Case 1
                        ' Span and height are divided by 12 without rounding, so a 100 in span
                        ' prints as 8.33333333333333 ft while 96 in prints as 8 ft. A cell count
                        ' outside 1 to 3 matches no case and writes no title line.
                        strOutput = strOutput & "Design is for a " & .dblCellSpan / 12 & " ft x " & .dblCellHeight / 12 & " ft Single Barrel RCB Culvert" & vbCrLf
                    Case 2
                        strOutput = strOutput & "Design is for a " & .dblCellSpan / 12 & " ft x " & .dblCellHeight / 12 & " ft Twin Barrel RCB Culvert" & vbCrLf
                    Case 3
                        strOutput = strOutput & "Design is for a " & .dblCellSpan / 12 & " ft x " & .dblCellHeight / 12 & " ft Triple Barrel RCB Culvert" & vbCrLf
                End Select
                strOutput = strOutput & "Barrel length is " & .dblBarrelLength / 12 & " ft." & vbCrLf
                ' With a zero bar size in a1, the minimum thicknesses (the dblMin fields) are
                ' listed; otherwise the actual dblSlabThick, dblExtWallThick, dblIntWallThick and
                ' dblFloorThick values are listed. This matches the Auto Design and Design Check
                ' headings chosen earlier.
                If MyCulvert.ReinfTable.a1.iBarSize = 0 Then 'We are in design mode
                    strOutput = strOutput & "Minimum member thicknesses are:" & vbCrLf
                    strOutput = strOutput & "Slab - " & .dblMinSlabThick & " in." & vbCrLf
                    strOutput = strOutput & "Exterior Wall - " & .dblMinExtWallThick & " in." & vbCrLf
                    ' The interior wall line is skipped only when the count is exactly 1. Any
                    ' other value, including 0, prints it.
                    If .iNoOfCells <> 1 Then
                        strOutput = strOutput & "Interior Wall - " & .dblMinIntWallThick & " in." & vbCrLf
                    End If
                    strOutput = strOutput & "Floor - " & .dblMinFloorThick & " in" & vbCrLf
                Else
                    strOutput = strOutput & "Member thicknesses are:" & vbCrLf
                    strOutput = strOutput & "Slab - " & .dblSlabThick & " in." & vbCrLf
                    strOutput = strOutput & "Exterior Wall - " & .dblExtWallThick & " in." & vbCrLf
                    If .iNoOfCells <> 1 Then
                        strOutput = strOutput & "Interior Wall - " & .dblIntWallThick & " in." & vbCrLf
                    End If
                    strOutput = strOutput & "Floor - " & .dblFloorThick & " in" & vbCrLf
                End If
            Else
                'Synchronize the strings as necessary for rating
                If MyCulvert.CulvertOptions.bIsInputInEnglishUnits Then
                    ' English rating prints the same lines as a design check, with actual
                    ' thicknesses, and differs only in the "Load rating is for a" wording.
                    Select Case .iNoOfCells
                        Case 1
                            strOutput = strOutput & "Load rating is for a " & .dblCellSpan / 12 & " ft x " & .dblCellHeight / 12 & " ft Single Barrel RCB Culvert" & vbCrLf
                        Case 2
                            strOutput = strOutput & "Load rating is for a " & .dblCellSpan / 12 & " ft x " & .dblCellHeight / 12 & " ft Twin Barrel RCB Culvert" & vbCrLf
                        Case 3
                            strOutput = strOutput & "Load rating is for a " & .dblCellSpan / 12 & " ft x " & .dblCellHeight / 12 & " ft Triple Barrel RCB Culvert" & vbCrLf
                    End Select
                    strOutput = strOutput & "Member thicknesses are:" & vbCrLf
                    strOutput = strOutput & "Slab - " & .dblSlabThick & " in." & vbCrLf
                    strOutput = strOutput & "Exterior Wall - " & .dblExtWallThick & " in." & vbCrLf
                    If .iNoOfCells <> 1 Then
                        strOutput = strOutput & "Interior Wall - " & .dblIntWallThick & " in." & vbCrLf
                    End If
                    strOutput = strOutput & "Floor - " & .dblFloorThick & " in." & vbCrLf
                Else
                    'We are in metric mode
                    Select Case .iNoOfCells
                        Case 1
                            ' Metric pairs each size with its feet value. Millimetres are rounded
                            ' to a whole number by Math.Round, which rounds exact halves to the
                            ' even neighbour; feet are rounded to 2 decimals. A 96 in span gives
                            ' 2438.4 mm, printed as 2438 mm (8 ft).
                            strOutput = strOutput & "Load rating is for a " & Math.Round((.dblCellSpan * 25.4)) & " mm x " & Math.Round((.dblCellHeight * 25.4)) &
                                " mm (" & Math.Round((.dblCellSpan / 12), 2) & " ft x " & Math.Round((.dblCellHeight / 12), 2) &
                                " ft) Single Barrel RCB Culvert" & vbCrLf
                        Case 2
                            strOutput = strOutput & "Load rating is for a " & Math.Round((.dblCellSpan * 25.4)) & " mm x " & Math.Round((.dblCellHeight * 25.4)) &
                                " mm (" & Math.Round((.dblCellSpan / 12), 2) & " ft x " & Math.Round((.dblCellHeight / 12), 2) &
                                " ft) Twin Barrel RCB Culvert" & vbCrLf
                        Case 3
                            strOutput = strOutput & "Load rating is for a " & Math.Round((.dblCellSpan * 25.4)) & " mm x " & Math.Round((.dblCellHeight * 25.4)) &
                                " mm (" & Math.Round((.dblCellSpan / 12), 2) & " ft x " & Math.Round((.dblCellHeight / 12), 2) &
                                " ft) Triple Barrel RCB Culvert" & vbCrLf
                    End Select
                    strOutput = strOutput & "Member thicknesses are:" & vbCrLf
                    ' Thicknesses print as whole millimetres followed by inches rounded to 2
                    ' decimals. An 8 in slab gives 203.2 mm, printed as "203 mm (8 in)". Because
                    ' the rounded Double is concatenated without a format, trailing zeros are
                    ' dropped.
                    strOutput = strOutput & "Slab - " & Math.Round((.dblSlabThick * 25.4)) & " mm (" & Math.Round(.dblSlabThick, 2) & " in)." & vbCrLf
                    strOutput = strOutput & "Exterior Wall - " & Math.Round((.dblExtWallThick * 25.4)) & " mm (" & Math.Round(.dblExtWallThick, 2) & " in)." & vbCrLf
                    If .iNoOfCells <> 1 Then
                        strOutput = strOutput & "Interior Wall - " & Math.Round((.dblIntWallThick * 25.4)) & " mm (" & Math.Round(.dblIntWallThick, 2) & " in)." & vbCrLf
                    End If
                    strOutput = strOutput & "Floor - " & Math.Round((.dblFloorThick * 25.4)) & " mm (" & Math.Round(.dblFloorThick, 2) & " in)." & vbCrLf
                End If
            End If
            ' The same design-or-English test as the other unit splits. Only a metric rating
            ' reaches the Else branch, and the English branch prints each stored inch value as is.
            If MyCulvert.CulvertOptions.bIsProgramInDesignMode Or MyCulvert.CulvertOptions.bIsInputInEnglishUnits Then
                strOutput = strOutput & "Integral wearing surface thickness is " & .dblIntegralWearThick & " in." & vbCrLf
                strOutput = strOutput & "Mud mat thickness is " & .dblMudMatThick & " in." & vbCrLf
                ' dblHaunch is one value printed as both the haunch length and the haunch width.
                strOutput = strOutput & "Haunch length and width is " & .dblHaunch & " in." & vbCrLf
                strOutput = strOutput & "Frost trough dimensions are:" & vbCrLf
                strOutput = strOutput & "Height - " & .dblTroughHeight & " in." & vbCrLf
                strOutput = strOutput & "Width of constant depth portion - " & .dblTroughLength & " in." & vbCrLf
                strOutput = strOutput & "Width of tapered portion - " & .dblTroughTaperLength & " in." & vbCrLf
                ' Two blank lines end the geometry section in both branches, keeping the layout
                ' the same as every other section.
                strOutput = strOutput & "Floor extends beyond outside face of exterior wall " & .dblFloorExtension & " in." & vbCrLf
                strOutput = strOutput & "" & vbCrLf
                strOutput = strOutput & "" & vbCrLf
            Else
                'We are in metric mode
                strOutput = strOutput & "Integral wearing surface thickness is " & Math.Round((.dblIntegralWearThick * 25.4)) & " mm (" & Math.Round(.dblIntegralWearThick, 2) & " in)." & vbCrLf
                ' Metric detail dimensions follow the same pattern as the thicknesses. A 3 in mud
                ' mat gives 76.2 mm, printed as "76 mm (3 in)".
                strOutput = strOutput & "Mud mat thickness is " & Math.Round((.dblMudMatThick * 25.4)) & " mm (" & Math.Round(.dblMudMatThick, 2) & " in)." & vbCrLf
                strOutput = strOutput & "Haunch length and width is " & Math.Round((.dblHaunch * 25.4)) & " mm (" & Math.Round(.dblHaunch, 2) & " in)." & vbCrLf
                strOutput = strOutput & "Frost trough dimensions are:" & vbCrLf
                strOutput = strOutput & "Height - " & Math.Round((.dblTroughHeight * 25.4)) & " mm (" & Math.Round(.dblTroughHeight, 2) & " in)." & vbCrLf
                strOutput = strOutput & "Width of constant depth portion - " & Math.Round((.dblTroughLength * 25.4)) & " mm (" & Math.Round(.dblTroughLength, 2) & " in)." & vbCrLf
                strOutput = strOutput & "Width of tapered portion - " & Math.Round((.dblTroughTaperLength * 25.4)) & " mm (" & Math.Round(.dblTroughTaperLength, 2) & " in)." & vbCrLf
                strOutput = strOutput & "Floor extends beyond outside face of exterior wall " & Math.Round((.dblFloorExtension * 25.4)) & " mm (" & Math.Round(.dblFloorExtension, 2) & " in)." & vbCrLf
                strOutput = strOutput & "" & vbCrLf
                strOutput = strOutput & "" & vbCrLf
            End If
        End With

        '***************************************************************************
        'Get the fill properties from cls_Geometry 
        '***************************************************************************
        With MyCulvert.Geometry
            ' The fill section prints the depth and pavement thickness, then either the LFR earth
            ' pressure basis or the LRFD installation details, depending on mode.
            strOutput = strOutput & "*** Fill Properties ***" & vbCrLf
            strOutput = strOutput & "" & vbCrLf
            If MyCulvert.CulvertOptions.bIsProgramInDesignMode Then
                ' Design fill depth is in feet and not rounded: 30 in prints as 2.5 ft and 100 in
                ' as 8.33333333333333 ft.
                strOutput = strOutput & "Design fill depth is " & .dblFillDepth / 12 & " ft." & vbCrLf
            Else
                If MyCulvert.CulvertOptions.bIsInputInEnglishUnits Then
                    strOutput = strOutput & "Fill depth for load rating is " & .dblFillDepth / 12 & " ft." & vbCrLf
                Else
                    ' Metric fill pairs whole millimetres with feet to 2 decimals: 120 in prints
                    ' as "3048 mm (10 ft)".
                    strOutput = strOutput & "Fill depth for load rating is " & Math.Round((.dblFillDepth * 25.4)) & " mm (" &
                        Math.Round((.dblFillDepth / 12), 2) & " ft)." & vbCrLf
                End If
            End If
            strOutput = strOutput & "" & vbCrLf
            If MyCulvert.CulvertOptions.bIsProgramInDesignMode Or MyCulvert.CulvertOptions.bIsInputInEnglishUnits Then
                ' Pavement thickness stays in inches in design and English rating, with no
                ' conversion to feet.
                strOutput = strOutput & "Pavement thickness is " & .dblPvmtThick & " in." & vbCrLf
            Else
                strOutput = strOutput & "Pavement thickness is " & Math.Round((.dblPvmtThick * 25.4)) & " mm (" & Math.Round(.dblPvmtThick, 2) & " in)." & vbCrLf
            End If
            strOutput = strOutput & "" & vbCrLf
            ' LFR means not in design mode and not LRFR. Design mode always goes to the Else
            ' branch, even when the LRFR flag is also set, so a design reports LRFD installation
            ' data.
            If Not MyCulvert.CulvertOptions.bIsProgramInDesignMode And Not MyCulvert.CulvertOptions.bIsRatingMethodLRFR Then
                'We must be analyzing per LFR specifications here
                If MyCulvert.CulvertOptions.bIsOfficeLoadingUsed Then
                    strOutput = strOutput & "Load rating uses 'Office' loading for vertical and horizontal earth pressure." & vbCrLf
                Else
                    strOutput = strOutput & "Load rating follows AASHTO Std. Spec. Art. 6.2.1 for vertical and horizontal" & vbCrLf & "earth pressure." & vbCrLf
                End If
            Else
                'We must be analyzing per LRFD specifications here in LRFR or LRFD or both

                'Get the installation condition first
                If MyCulvert.CulvertOptions.bIsInstallConditionEmbank Then
                    ' Embankment installs report compacted or uncompacted side backfill;
                    ' bIsBacfillCompacted is read only for embankments. A trench prints one line
                    ' whatever that flag holds.
                    If MyCulvert.CulvertOptions.bIsBacfillCompacted Then
                        strOutput = strOutput &
                                "Embankment installation condition with compacted backfill along sides of culvert." & vbCrLf
                    Else
                        strOutput = strOutput &
                                "Embankment installation condition with uncompacted backfill along sides of culvert." & vbCrLf
                    End If
                Else
                    strOutput = strOutput & "Trench installation condition." & vbCrLf
                End If
                ' The soil-structure interaction factor comes from MembLoadsEV, not from the
                ' option flags, and prints to 2 decimals. It shows whatever that object holds when
                ' this function runs.
                strOutput = strOutput & "Soil-structure interaction factor is " & MyCulvert.MembLoadsEV.dblSoilStructFactor.ToString("0.00") & "." & vbCrLf
                If MyCulvert.CulvertOptions.bIsProgramInDesignMode Then
                    'For design only
                    strOutput = strOutput & vbCrLf
                    ' Water depth is printed only in design, in feet to 2 decimals; 54 in prints
                    ' as 4.50 ft. The water unit weight in the materials section is also limited
                    ' to design.
                    strOutput = strOutput & "Depth of water above bottom of slab is " & (.dblWaterHead / 12).ToString("0.00") & " ft." & vbCrLf
                End If
            End If
            strOutput = strOutput & vbCrLf
            strOutput = strOutput & vbCrLf
        End With

        '***************************************************************************
        'Get the live load details from cls_LiveLoad 
        '***************************************************************************
        With MyCulvert.LiveLoad
            ' This section lists the flagged vehicles, then one line per live load option. Most
            ' options print in all modes, with the verb changed for design or rating, and LFR
            ' replaces several lines with fixed text.
            strOutput = strOutput & "*** Live Load Details ***" & vbCrLf
            strOutput = strOutput & "" & vbCrLf
            ' The heading changes with the mode. The vehicles that follow come from TheCulvert on
            ' the main form, not from the MyCulvert argument, and a vehicle is listed only when
            ' its bIsLiveLoadItem is true.
            If MyCulvert.CulvertOptions.bIsProgramInDesignMode Then
                strOutput = strOutput & "Live load vehicles used for design:" & vbCrLf
            Else
                strOutput = strOutput & "Live load vehicles used for rating:" & vbCrLf
            End If

            'Initialize the counter to keep track of the number of live loads used
            nTtlLiveLoadsUsed = 0

            'Write out the data for each vehicle in the vehicle List.
            '**********************************************************************************
            'Setup a FOR EACH loop using the VehicleList property.
            '*******************************************************************************
            For Each vehicle In My.Forms.frm_01_MainAppForm.TheCulvert.VehicleList
                'Only report on Live Load vehicles that are being used.
                If vehicle.bIsLiveLoadItem Then
                    'Keep track of how many live loads are being used
                    nTtlLiveLoadsUsed = 1

                    'Get each vehicle's data from the vehicle object.
                    '**********************************************************************************
                    'The names of the vehicles will vary a bit,
                    'depending on whether we are talking about design or rating -
                    'we must accomodate either scenario
                    '*******************************************************************************
                    'Output the Truck Name
                    strOutput = strOutput & "Truck Name - " & vehicle.strVehicleName & vbCrLf
                    'Output the Truck Type if we are rating
                    If Not MyCulvert.CulvertOptions.bIsProgramInDesignMode Then _
                    strOutput = strOutput & "Truck Type - " & vehicle.strVehicleType & vbCrLf
                    'Output the number of axles
                    strOutput = strOutput & "Number of Axles - " & vehicle.iNoOfAxles & vbCrLf
                    'Output the axle weights
                    strOutput = strOutput & "Axle Weights (kip) - "
                    ' Weights use indices 0 to iNoOfAxles - 1, each with one decimal, with a comma
                    ' after every one but the last. Three axles of 8, 32 and 32 kip print "8.0,
                    ' 32.0, 32.0". Zero axles leave the label with nothing after it.
                    For ii = 0 To (vehicle.iNoOfAxles - 1)
                        strOutput = strOutput & vehicle.dblAxleWeights(ii).ToString("0.0")
                        If ii <> (vehicle.iNoOfAxles - 1) Then strOutput = strOutput & ", "
                    Next
                    strOutput = strOutput & vbCrLf
                    'Output the axle spacings - handle the variable axle spacing case
                    strOutput = strOutput & "Axle Spacings (ft) - "
                    ' With variable spacing on, three vehicles matched by exact name print fixed
                    ' spacing ranges instead of their stored spacings. Any other name falls
                    ' through to the stored values even when the option is on. Renaming one of
                    ' these vehicles changes which text it gets.
                    If vehicle.strVehicleName = "HL93 Truck" And MyCulvert.CulvertOptions.bIsVariableAxleSpacingUsed Then
                        'We must have a variable axle spacing for the HL93 truck
                        strOutput = strOutput & "14.0, 14.0 to 30.0"
                    ElseIf vehicle.strVehicleName = "HS20 Truck" And MyCulvert.CulvertOptions.bIsVariableAxleSpacingUsed Then
                        'We must have a variable axle spacing for the HS20 truck
                        strOutput = strOutput & "14.0, 14.0 to 30.0"
                    ElseIf vehicle.strVehicleName = "SU8 Truck" And MyCulvert.CulvertOptions.bIsVariableAxleSpacingUsed Then
                        'We must have a variable axle spacing for the SU8 truck
                        strOutput = strOutput & "6.0 to 14.0, 4.0, 4.0, 4.0, 4.0, 4.0, 4.0"
                    Else
                        'Do the normal case of writing out the axle spacings as they appear in the vehicle object
                        For ii = 0 To (vehicle.iNoOfAxles - 2) 'Ignore the last axle spacing, if any
                            ' There is one spacing fewer than there are axles, so indices run from
                            ' 0 to iNoOfAxles - 2. Three axles print two spacings, such as "14.0,
                            ' 14.0". A single axle makes the loop empty, leaving the label alone
                            ' on its line.
                            strOutput = strOutput & vehicle.dblAxleSpacingIO(ii).ToString("0.0")
                            If ii <> (vehicle.iNoOfAxles - 2) Then strOutput = strOutput & ", "
                        Next
                    End If
                    strOutput = strOutput & vbCrLf
                    ' A blank line closes each vehicle block. When no vehicle is flagged the loop
                    ' writes nothing, and the "None." line after it takes the place of the list.
                    strOutput = strOutput & vbCrLf

                End If
            Next

            'For none used, output "None"
            If nTtlLiveLoadsUsed = 0 Then strOutput = strOutput & "None." & vbCrLf & vbCrLf

            'Output the tire patch length and width
            If Not MyCulvert.CulvertOptions.bIsProgramInDesignMode And Not MyCulvert.CulvertOptions.bIsRatingMethodLRFR Then
                'In this case, we are analyzing under LFR specification
                strOutput = strOutput & "Fill interaction factor is 1.75." & vbCrLf
                ' LFR prints a fixed fill interaction factor of 1.75 and a not-applicable note,
                ' without reading Materials.dblFillInterFactor or the tire patch values.
                strOutput = strOutput & "Tire patch length and width are not applicable for LFR." & vbCrLf
            Else
                'We must be analyzing under LRFD specifications LRFR or LRFD or both
                strOutput = strOutput &
                            "Fill interaction factor is " & MyCulvert.Materials.dblFillInterFactor.ToString("0.00") & "." & vbCrLf
                ' For design and LRFR, the fill interaction factor is read from Materials and
                ' printed to 2 decimals. The tire patch sizes come from LiveLoad in inches,
                ' unformatted. The step distance line after this block prints in every mode.
                strOutput = strOutput & "Tire patch length is " & MyCulvert.LiveLoad.dblTirePatchLength & " in." & vbCrLf
                strOutput = strOutput & "Tire patch width is " & MyCulvert.LiveLoad.dblTirePatchWidth & " in." & vbCrLf
            End If

            'Output the other useful data directly
            strOutput = strOutput & "Maximum live load step distance is " & .dblMaxStepDist & " in." & vbCrLf
            ' Design and LRFR choose between the same two distribution sentences. A true
            ' bIsLLDistPerLRFD5thEd prints the pre-2013-interim wording and false prints the 8th
            ' Edition wording. LFR always cites the Standard Specifications and never reads that
            ' flag.
            If MyCulvert.CulvertOptions.bIsProgramInDesignMode Then
                'We are doing designing, so only report on the original LRFD Code
                If MyCulvert.CulvertOptions.bIsLLDistPerLRFD5thEd Then
                    strOutput = strOutput & "Live load distributed per AASHTO LRFD 6th Edition prior to 2013 Interims." & vbCrLf
                Else
                    strOutput = strOutput & "Live load distributed per AASHTO LRFD 8th Edition." & vbCrLf
                End If
            ElseIf MyCulvert.CulvertOptions.bIsRatingMethodLRFR Then
                If MyCulvert.CulvertOptions.bIsLLDistPerLRFD5thEd Then
                    strOutput = strOutput & "Live load distributed per AASHTO LRFD 6th Edition prior to 2013 Interims." & vbCrLf
                Else
                    strOutput = strOutput & "Live load distributed per AASHTO LRFD 8th Edition." & vbCrLf
                End If
            Else
                strOutput = strOutput & "Live load distributed per AASHTO Standard Specifications." & vbCrLf
            End If
            ' bIsLLSoilPressDistribTriangular true prints "rigid body" and false prints "uniform".
            ' The line appears in every mode.
            If MyCulvert.CulvertOptions.bIsLLSoilPressDistribTriangular Then
                strOutput = strOutput & "Distribution pattern for soil pressure acting on floor is rigid body." & vbCrLf
            Else
                strOutput = strOutput & "Distribution pattern for soil pressure acting on floor is uniform." & vbCrLf
            End If
            If MyCulvert.CulvertOptions.bIsLLNeglectedForDeepFills Then
                ' The threshold is dblSpanToUse from the start of the function, shown in feet to
                ' one decimal. A twin cell with 120 in spans and a 10 in wall prints 20.8 ft.
                strOutput = strOutput & "Live load is neglected for fill depths greater than " & (dblSpanToUse / 12).ToString("0.0") & " ft." & vbCrLf
            Else
                strOutput = strOutput & "Live load is included for all fill depths." & vbCrLf
            End If
            ' Design and rating read the same disappearing-axle flag; only the leading word
            ' changes.
            If MyCulvert.CulvertOptions.bIsProgramInDesignMode Then
                'We are doing designing, so only report on the original LRFD Code
                If MyCulvert.CulvertOptions.bIsDisappearingAxleEffectUsed Then
                    strOutput = strOutput & "Design will account for Disappearing Axle Effect." & vbCrLf
                Else
                    strOutput = strOutput & "Design will not account for Disappearing Axle Effect." & vbCrLf
                End If
            Else
                If MyCulvert.CulvertOptions.bIsDisappearingAxleEffectUsed Then
                    strOutput = strOutput & "Rating will account for Disappearing Axle Effect." & vbCrLf
                Else
                    strOutput = strOutput & "Rating will not account for Disappearing Axle Effect." & vbCrLf
                End If
            End If
            ' Overlap merging has one wording for all modes and depends only on
            ' bIsOverlappingAxleLoadsMerged.
            If MyCulvert.CulvertOptions.bIsOverlappingAxleLoadsMerged Then
                strOutput = strOutput & "Overlapping distributed axle loads will be merged." & vbCrLf
            Else
                strOutput = strOutput & "Overlapping distributed axle loads will not be merged." & vbCrLf
            End If
            'Handle the variable axle spacing situation
            If MyCulvert.CulvertOptions.bIsProgramInDesignMode Then
                'We are doing designing, so only report on the original LRFD Code
                If MyCulvert.CulvertOptions.bIsVariableAxleSpacingUsed Then
                    ' The increment is printed only when variable spacing is on. It is written to
                    ' one decimal as a feet value with no division by 12, unlike the inch fields
                    ' elsewhere in this section.
                    strOutput = strOutput & "Variable axle spacing will be accounted for in design." & vbCrLf
                    strOutput = strOutput & "Variable axle spacing increment is " & .dblAxleSpacingIncrementIO.ToString("0.0") & " ft." & vbCrLf
                Else
                    strOutput = strOutput & "Variable axle spacing will not be accounted for in design." & vbCrLf
                End If
            Else
                If MyCulvert.CulvertOptions.bIsVariableAxleSpacingUsed Then
                    strOutput = strOutput & "Variable axle spacing will be accounted for in rating." & vbCrLf
                    strOutput = strOutput & "Variable axle spacing increment is " & .dblAxleSpacingIncrementIO.ToString("0.0") & " ft." & vbCrLf
                Else
                    strOutput = strOutput & "Variable axle spacing will not be accounted for in rating." & vbCrLf
                End If
            End If
            ' The 2 ft limit is fixed text; no fill depth value is read for this line.
            If MyCulvert.CulvertOptions.bIsLLDistribParallelToSpan Then
                strOutput = strOutput & "Live load will be distributed parallel to span for fill depths less than 2 ft." & vbCrLf
            Else
                strOutput = strOutput & "Live load will not be distributed parallel to span for fill depths less than 2 ft." & vbCrLf
            End If
            ' LFR always says lane load is excluded and ignores bIsLaneLoadApplied. Design and
            ' LRFR report the flag, with only the final word changed.
            If Not MyCulvert.CulvertOptions.bIsProgramInDesignMode And Not MyCulvert.CulvertOptions.bIsRatingMethodLRFR Then
                'We are in rating mode but analyzing at a rating level of LFR, LFR does not include the lane load
                strOutput = strOutput & "Lane Load will not be included in rating." & vbCrLf
            ElseIf MyCulvert.CulvertOptions.bIsProgramInDesignMode Then
                'We are doing designing, so only report on the original LRFD Code
                If MyCulvert.CulvertOptions.bIsLaneLoadApplied Then
                    strOutput = strOutput & "HL93 Lane Load will be included in design." & vbCrLf
                Else
                    strOutput = strOutput & "HL93 Lane Load will not be included in design." & vbCrLf
                End If
            Else
                If MyCulvert.CulvertOptions.bIsLaneLoadApplied Then
                    strOutput = strOutput & "HL93 Lane Load will be included in rating." & vbCrLf
                Else
                    strOutput = strOutput & "HL93 Lane Load will not be included in rating." & vbCrLf
                End If
            End If

            'Handle the IM situation
            If MyCulvert.CulvertOptions.bIsProgramInDesignMode Then
                'We are doing designing, so only report on the original LRFD Code
                If MyCulvert.CulvertOptions.bIsIMApplied Then
                    ' When the dynamic load allowance is on, design and LRFR also print
                    ' iMaxPercentIM and the fill cutoff converted from inches to feet to one
                    ' decimal; a cutoff of 96 in prints 8.0 ft. Both extra lines are left out when
                    ' the flag is off.
                    strOutput = strOutput & "Dynamic load allowance will be included in design." & vbCrLf
                    strOutput = strOutput & "Maximum percentage of live load is " & .iMaxPercentIM & "%." & vbCrLf
                    strOutput = strOutput &
                                "Dynamic load allowance will be neglected for fill depths greater than " & (.dblMaxFillDepthIM / 12).ToString("0.0") & " ft." &
                                vbCrLf
                Else
                    strOutput = strOutput & "Dynamic load allowance will not be included in design." & vbCrLf
                End If
            ElseIf MyCulvert.CulvertOptions.bIsRatingMethodLRFR Then
                If MyCulvert.CulvertOptions.bIsIMApplied Then
                    strOutput = strOutput & "Dynamic load allowance will be included in rating." & vbCrLf
                    strOutput = strOutput & "Maximum percentage of live load is " & .iMaxPercentIM & "%." & vbCrLf
                    strOutput = strOutput &
                                "Dynamic load allowance will be neglected for fill depths greater than " & (.dblMaxFillDepthIM / 12).ToString("0.0") & " ft." &
                                vbCrLf
                Else
                    strOutput = strOutput & "Dynamic load allowance will not be included in rating." & vbCrLf
                End If
            Else
                If MyCulvert.CulvertOptions.bIsIMApplied Then
                    ' LFR prints a fixed 3 ft impact cutoff and reads neither iMaxPercentIM nor
                    ' dblMaxFillDepthIM.
                    strOutput = strOutput & "Impact will be included in rating if fill depth is less than 3 ft." & vbCrLf
                Else
                    strOutput = strOutput & "Impact will not be included in rating." & vbCrLf
                End If
            End If

            'Handle the concrete surcharge depth situation
            If Not MyCulvert.CulvertOptions.bIsProgramInDesignMode And Not MyCulvert.CulvertOptions.bIsRatingMethodLRFR Then
                'We are analyzing for LFR, so skip to next case
                strOutput = strOutput & ""
            ElseIf MyCulvert.CulvertOptions.bIsConstSurchargeDepthUsed Then
                ' LFR appends an empty string, so no surcharge line appears. Otherwise a constant
                ' depth is taken from Materials.dblUserSurchargeDepth, or the calculated one from
                ' MembLoadsLS.dblEqHeight. Both are inch values printed in feet to 2 decimals, so
                ' 24 in prints as 2.00 ft.
                strOutput = strOutput & "Constant equivalent height of soil for live load surcharge is " & (MyCulvert.Materials.dblUserSurchargeDepth / 12).ToString("0.00") & " ft." & vbCrLf
            Else
                strOutput = strOutput & "Calculated equivalent height of soil for live load surcharge is " & (MyCulvert.MembLoadsLS.dblEqHeight / 12).ToString("0.00") & " ft." & vbCrLf
            End If
            strOutput = strOutput & vbCrLf
            strOutput = strOutput & vbCrLf

        End With

        '*******************************************************************************
        'Get the material-type properties from cls_Materials that do not vary with fill
        '*******************************************************************************
        With MyCulvert.Materials
            strOutput = strOutput & "*** Material Properties ***" & vbCrLf
            ' Unit weights are held per cubic inch, and multiplying by 1728 gives kcf. A stored
            ' 0.15/1728 prints as 0.150 kcf. Strengths and the aggregate size are printed as
            ' stored.
            strOutput = strOutput & "" & vbCrLf
            'Figure out the correct units for this project so we can display the material properties in the correct units
            If MyCulvert.CulvertOptions.bIsProgramInDesignMode Or MyCulvert.CulvertOptions.bIsInputInEnglishUnits Then
                'We are in English mode
                strOutput = strOutput & "Concrete unit weight -" & vbTab & vbTab & vbTab & (.dblConcWt * 1728).ToString("0.000") & " kcf" & vbCrLf
                strOutput = strOutput & "Concrete compressive strength -" & vbTab & vbTab & .dblConcCompStr & " ksi" & vbCrLf
                ' The maximum aggregate size appears only in design, and so does the water unit
                ' weight further down.
                If MyCulvert.CulvertOptions.bIsProgramInDesignMode Then
                    strOutput = strOutput & "Maximum aggregate size -" & vbTab & vbTab & .dblMaxAggSize & " in." & vbCrLf
                End If
                strOutput = strOutput & "Reinforcing yield strength -" & vbTab & vbTab & .dblReinfYieldStr & " ksi" & vbCrLf
                strOutput = strOutput & "Reinforcing specification -" & vbTab & vbTab & "ASTM A" & .iReinfGrade & vbCrLf
                ' LFR prints a fixed soil weight, 0.140 kcf with office loading or 0.120 kcf
                ' without, and leaves out the friction angle. LRFD paths print dblSoilWt and
                ' dblSoilIntFricAng.
                If Not MyCulvert.CulvertOptions.bIsProgramInDesignMode And Not MyCulvert.CulvertOptions.bIsRatingMethodLRFR Then
                    'We are in LFR mode - Set the soil unit weight to a constant value
                    If MyCulvert.CulvertOptions.bIsOfficeLoadingUsed Then
                        strOutput = strOutput & "Soil unit weight -" & vbTab & vbTab & vbTab & "0.140 kcf" & vbCrLf
                    Else
                        strOutput = strOutput & "Soil unit weight -" & vbTab & vbTab & vbTab & "0.120 kcf" & vbCrLf
                    End If
                Else
                    'We are in LRFD
                    strOutput = strOutput & "Soil unit weight -" & vbTab & vbTab & vbTab & (.dblSoilWt * 1728).ToString("0.000") & " kcf" & vbCrLf
                    strOutput = strOutput & "Effective friction angle of soil -" & vbTab & .dblSoilIntFricAng & " degrees" & vbCrLf
                End If
                strOutput = strOutput & "Pavement unit weight -" & vbTab & vbTab & vbTab & (.dblPvmtWt * 1728).ToString("0.000") & " kcf" & vbCrLf
                If MyCulvert.CulvertOptions.bIsProgramInDesignMode Then
                    strOutput = strOutput & "Water unit weight -" & vbTab & vbTab & vbTab & (.dblWaterWt * 1728).ToString("0.000") & " kcf" & vbCrLf
                End If
            Else
                'We are rating, so output metric
                strOutput = strOutput & "Concrete unit weight -" & vbTab & vbTab & vbTab & Math.Round((.dblConcWt * 1728 * 16000)) & " kg/m3 (" & (.dblConcWt * 1728).ToString("0.000") & " kcf)" & vbCrLf
                ' Metric weights multiply kcf by 16000 and round to a whole number, so 0.150 kcf
                ' prints as "2400 kg/m3 (0.150 kcf)". The strength label has no line end, because
                ' the lookup below finishes the line.
                strOutput = strOutput & "Concrete compressive strength -" & vbTab & vbTab
                Dim dblConcStrFromCulvert As Double = .dblConcCompStr
                ' The stored ksi value must equal one of the listed values exactly as a Double,
                ' and the MPa text is fixed, not computed. A value such as 3.2 matches no case and
                ' appends neither text nor a line break, so the next label follows on the same
                ' line.
                Select Case dblConcStrFromCulvert
                    Case 2.5
                        strOutput = strOutput & "17 MPa (2.5 ksi)" & vbCrLf
                    Case 3
                        strOutput = strOutput & "20 MPa (3 ksi)" & vbCrLf
                    Case 3.5
                        strOutput = strOutput & "24 MPa (3.5 ksi)" & vbCrLf
                    Case 4
                        strOutput = strOutput & "28 MPa (4 ksi)" & vbCrLf
                    Case 4.5
                        strOutput = strOutput & "31 MPa (4.5 ksi)" & vbCrLf
                    Case 5
                        strOutput = strOutput & "35 MPa (5 ksi)" & vbCrLf
                    Case 5.5
                        strOutput = strOutput & "38 MPa (5.5 ksi)" & vbCrLf
                    Case 6
                        strOutput = strOutput & "41 MPa (6 ksi)" & vbCrLf
                    Case 7
                        strOutput = strOutput & "48 MPa (7 ksi)" & vbCrLf
                    Case 7.5
                        strOutput = strOutput & "52 MPa (7.5 ksi)" & vbCrLf
                End Select
                strOutput = strOutput & "Reinforcing yield strength -" & vbTab & vbTab
                ' Yield strength is rounded to whole ksi before matching, so 59.6 matches 60 and
                ' prints "400 MPa (60 ksi)". A grade not in the list appends nothing, with the
                ' same effect on the next line as the concrete lookup.
                Dim dblReinfFyRounded As Double = Math.Round(.dblReinfYieldStr, 0)
                Select Case dblReinfFyRounded
                    Case 36
                        strOutput = strOutput & "250 MPa (36 ksi)" & vbCrLf
                    Case 40
                        strOutput = strOutput & "275 MPa (40 ksi)" & vbCrLf
                    Case 50
                        strOutput = strOutput & "345 MPa (50 ksi)" & vbCrLf
                    Case 60
                        strOutput = strOutput & "400 MPa (60 ksi)" & vbCrLf
                End Select
                ' In a metric rating, LFR prints a fixed soil unit weight chosen by
                ' bIsOfficeLoadingUsed, as in the English branch. 2240 kg/m3 is 0.140 × 16000 and
                ' 1920 kg/m3 is 0.120 × 16000, the same factor used for the computed
                ' weights.
                If Not MyCulvert.CulvertOptions.bIsRatingMethodLRFR Then
                    'We are in LFR mode - Set the soil unit weight to a constant value
                    If MyCulvert.CulvertOptions.bIsOfficeLoadingUsed Then
                        ' This test checks only bIsRatingMethodLRFR, because the metric branch is
                        ' never reached in design mode.
                        strOutput = strOutput & "Soil unit weight -" & vbTab & vbTab & vbTab & "2240 kg/m3 (0.140 kcf)" & vbCrLf
                    Else
                        strOutput = strOutput & "Soil unit weight -" & vbTab & vbTab & vbTab & "1920 kg/m3 (0.120 kcf)" & vbCrLf
                    End If
                Else
                    'We are in LRFD
                    strOutput = strOutput & "Soil unit weight -" & vbTab & vbTab & vbTab & Math.Round((.dblSoilWt * 1728 * 16000)) & " kg/m3 (" & (.dblSoilWt * 1728).ToString("0.000") & " kcf)" & vbCrLf
                    ' The friction angle is printed in degrees as stored, in both unit systems.
                    strOutput = strOutput & "Effective friction angle of soil -" & vbTab & .dblSoilIntFricAng & " degrees" & vbCrLf
                End If
                ' Pavement weight is printed in both kg/m3 and kcf. No water weight appears here,
                ' because metric output occurs only in rating and water weight is shown only in
                ' design.
                strOutput = strOutput & "Pavement unit weight -" & vbTab & vbTab & vbTab & Math.Round((.dblPvmtWt * 1728 * 16000)) & " kg/m3 (" & (.dblPvmtWt * 1728).ToString("0.000") & " kcf)" & vbCrLf
            End If
            strOutput = strOutput & "" & vbCrLf
            strOutput = strOutput & "" & vbCrLf
        End With

        '***************************************************************************
        'Get the concrete cover dimensions from cls_ConcreteCover 
        '***************************************************************************
        With MyCulvert.ConcreteCover
            ' Cover uses the same design-or-English unit test as geometry and materials, and both
            ' branches print the same seven clearances in the same order, so the two lists stay
            ' aligned.
            strOutput = strOutput & "*** Concrete Cover Dimensions ***" & vbCrLf
            strOutput = strOutput & "" & vbCrLf
            'Figure out the correct units for this project so we can display the material properties in the correct units
            If MyCulvert.CulvertOptions.bIsProgramInDesignMode Or MyCulvert.CulvertOptions.bIsInputInEnglishUnits Then
                'We are in English mode
                strOutput = strOutput & "Typical edge clearance -" & vbTab & vbTab & vbTab & .dblEdgeClTypical & " in." & vbCrLf
                strOutput = strOutput & "Top of slab edge clearance -" & vbTab & vbTab & vbTab & .dblEdgeClTopOfSlab & " in." & vbCrLf
                strOutput = strOutput & "Top of floor edge clearance -" & vbTab & vbTab & vbTab & .dblEdgeClTopOfFloor & " in." & vbCrLf
                strOutput = strOutput & "Bottom of floor edge clearance -" & vbTab & vbTab & .dblEdgeClBottomOfFloor & " in." & vbCrLf
                strOutput = strOutput & "End clearance at top of vertical bars -" & vbTab & vbTab & .dblEndClVertBarTop & " in." & vbCrLf
                strOutput = strOutput & "End clearance at bottom of vertical bars -" & vbTab & .dblEndClVertBarBottom & " in." & vbCrLf
                strOutput = strOutput & "End clearance for transverse bars -" & vbTab & vbTab & .dblEndClTransvBar & " in." & vbCrLf
            Else
                'We are in metric mode
                strOutput = strOutput & "Typical edge clearance -" & vbTab & vbTab & vbTab & Math.Round((.dblEdgeClTypical * 25.4)) & " mm (" & Math.Round(.dblEdgeClTypical, 2) & " in)" & vbCrLf
                ' Metric clearances give whole millimetres followed by inches to 2 decimals; a 2
                ' in clearance gives 50.8 mm and prints as "51 mm (2 in)".
                strOutput = strOutput & "Top of slab edge clearance -" & vbTab & vbTab & vbTab & Math.Round((.dblEdgeClTopOfSlab * 25.4)) & " mm (" & Math.Round(.dblEdgeClTopOfSlab, 2) & " in)" & vbCrLf
                strOutput = strOutput & "Top of floor edge clearance -" & vbTab & vbTab & vbTab & Math.Round((.dblEdgeClTopOfFloor * 25.4)) & " mm (" & Math.Round(.dblEdgeClTopOfFloor, 2) & " in)" & vbCrLf
                strOutput = strOutput & "Bottom of floor edge clearance -" & vbTab & vbTab & Math.Round((.dblEdgeClBottomOfFloor * 25.4)) & " mm (" & Math.Round(.dblEdgeClBottomOfFloor, 2) & " in)" & vbCrLf
                strOutput = strOutput & "End clearance at top of vertical bars -" & vbTab & vbTab & Math.Round((.dblEndClVertBarTop * 25.4)) & " mm (" & Math.Round(.dblEndClVertBarTop, 2) & " in)" & vbCrLf
                strOutput = strOutput & "End clearance at bottom of vertical bars -" & vbTab & Math.Round((.dblEndClVertBarBottom * 25.4)) & " mm (" & Math.Round(.dblEndClVertBarBottom, 2) & " in)" & vbCrLf
                strOutput = strOutput & "End clearance for transverse bars -" & vbTab & vbTab & Math.Round((.dblEndClTransvBar * 25.4)) & " mm (" & Math.Round(.dblEndClTransvBar, 2) & " in)" & vbCrLf
            End If
            strOutput = strOutput & "" & vbCrLf
            strOutput = strOutput & "" & vbCrLf
        End With


        '***************************************************************************
        'Get the load factors from cls_LoadFactors 
        '***************************************************************************
        With MyCulvert.LoadFactors

            'Handle the gamma factor for strength I for LFR
            If Not MyCulvert.CulvertOptions.bIsProgramInDesignMode And Not MyCulvert.CulvertOptions.bIsRatingMethodLRFR Then

                'We are in LFR mode
                strOutput = strOutput & "*** Load Factors ***" & vbCrLf
                strOutput = strOutput & "" & vbCrLf
                ' LFR prints the single Group X gamma and then the beta factor for each load, each
                ' to 2 decimals, so 1.3 prints as 1.30. LRFR and LRFD print their own headings
                ' inside their branches because the titles differ.
                strOutput = strOutput & "Gamma Factor-" & vbCrLf
                strOutput = strOutput & "Group X - " & vbTab & .dblLFR_Gamma.ToString("0.00") & vbCrLf
                strOutput = strOutput & "" & vbCrLf
                strOutput = strOutput & "Beta Factor-" & vbCrLf
                strOutput = strOutput & "DC" & vbTab & vbTab & .dblLFR_Beta_DC.ToString("0.00") & vbCrLf
                strOutput = strOutput & "LL+IM (Inv.)" & vbTab & .dblLFR_Beta_LLIM_Inv.ToString("0.00") & vbCrLf
                strOutput = strOutput & "LL+IM (Opr.)" & vbTab & .dblLFR_Beta_LLIM_Opr.ToString("0.00") & vbCrLf
                strOutput = strOutput & "EV" & vbTab & vbTab & .dblLFR_Beta_EV.ToString("0.00") & vbCrLf
                strOutput = strOutput & "EH (Max.)" & vbTab & .dblLFR_Beta_MaxEH.ToString("0.00") & vbCrLf
                strOutput = strOutput & "EH (Min.)" & vbTab & .dblLFR_Beta_MinEH.ToString("0.00") & vbCrLf
            ElseIf Not MyCulvert.CulvertOptions.bIsProgramInDesignMode And MyCulvert.CulvertOptions.bIsRatingMethodLRFR Then
                'We are in LRFR mode - Output the LRFR gamma factors
                strOutput = strOutput & "*** Load Factors ***" & vbCrLf
                strOutput = strOutput & "" & vbCrLf
                strOutput = strOutput & "Strength I-" & vbCrLf
                strOutput = strOutput & "Load" & vbTab & vbTab & vbTab & "Load Factor" & vbCrLf
                strOutput = strOutput & "DC (Max.)" & vbTab & vbTab & .dblLRFR_Strength1_DC_MaxGamma.ToString("0.00") & vbCrLf
                strOutput = strOutput & "DC (Min.)" & vbTab & vbTab & .dblLRFR_Strength1_DC_MinGamma.ToString("0.00") & vbCrLf
                strOutput = strOutput & "DW (Max.)" & vbTab & vbTab & .dblLRFR_Strength1_DW_MaxGamma.ToString("0.00") & vbCrLf
                strOutput = strOutput & "DW (Min.)" & vbTab & vbTab & .dblLRFR_Strength1_DW_MinGamma.ToString("0.00") & vbCrLf
                strOutput = strOutput & "EH (Max.)" & vbTab & vbTab & .dblLRFR_Strength1_EH_MaxGamma.ToString("0.00") & vbCrLf
                strOutput = strOutput & "EH (Min.)" & vbTab & vbTab & .dblLRFR_Strength1_EH_MinGamma.ToString("0.00") & vbCrLf
                strOutput = strOutput & "EV (Max.)" & vbTab & vbTab & .dblLRFR_Strength1_EV_MaxGamma.ToString("0.00") & vbCrLf
                strOutput = strOutput & "EV (Min.)" & vbTab & vbTab & .dblLRFR_Strength1_EV_MinGamma.ToString("0.00") & vbCrLf
                strOutput = strOutput & "LL+IM / LS (Dsn. Inv.)" & vbTab & .dblLRFR_Strength1_LLIM_Gamma_Dsn_Inv.ToString("0.00") & vbCrLf
                strOutput = strOutput & "LL+IM / LS (Dsn. Opr.)" & vbTab & .dblLRFR_Strength1_LLIM_Gamma_Dsn_Opr.ToString("0.00") & vbCrLf
                strOutput = strOutput & "LL+IM / LS (Legal)" & vbTab & .dblLRFR_Strength1_LLIM_Gamma_Legal.ToString("0.00") & vbCrLf
                strOutput = strOutput & "" & vbCrLf
                strOutput = strOutput & "Strength II-" & vbCrLf
                strOutput = strOutput & "Load" & vbTab & vbTab & vbTab & "Load Factor" & vbCrLf
                strOutput = strOutput & "DC (Max.)" & vbTab & vbTab & .dblLRFR_Strength2_DC_MaxGamma.ToString("0.00") & vbCrLf
                strOutput = strOutput & "DC (Min.)" & vbTab & vbTab & .dblLRFR_Strength2_DC_MinGamma.ToString("0.00") & vbCrLf
                strOutput = strOutput & "DW (Max.)" & vbTab & vbTab & .dblLRFR_Strength2_DW_MaxGamma.ToString("0.00") & vbCrLf
                strOutput = strOutput & "DW (Min.)" & vbTab & vbTab & .dblLRFR_Strength2_DW_MinGamma.ToString("0.00") & vbCrLf
                strOutput = strOutput & "EH (Max.)" & vbTab & vbTab & .dblLRFR_Strength2_EH_MaxGamma.ToString("0.00") & vbCrLf
                strOutput = strOutput & "EH (Min.)" & vbTab & vbTab & .dblLRFR_Strength2_EH_MinGamma.ToString("0.00") & vbCrLf
                strOutput = strOutput & "EV (Max.)" & vbTab & vbTab & .dblLRFR_Strength2_EV_MaxGamma.ToString("0.00") & vbCrLf
                strOutput = strOutput & "EV (Min.)" & vbTab & vbTab & .dblLRFR_Strength2_EV_MinGamma.ToString("0.00") & vbCrLf
                strOutput = strOutput & "LL+IM / LS (Permit)" & vbTab & .dblLRFR_Strength2_LLIM_Gamma_Permit.ToString("0.00") & vbCrLf
                strOutput = strOutput & "" & vbCrLf
                strOutput = strOutput & "Capacity Factors-" & vbCrLf
                strOutput = strOutput & "Condition Factor" & vbTab & .dblLRFR_ConditionFactor.ToString("0.00") & vbCrLf
                strOutput = strOutput & "System Factor" & vbTab & vbTab & .dblLRFR_SystemFactor.ToString("0.00") & vbCrLf
            Else
                'We are in LRFD mode - Use the LRFD generic factors output
                strOutput = strOutput & "*** Load Factors, Load Modifiers and Exposure Factors ***" & vbCrLf
                strOutput = strOutput & "" & vbCrLf
                strOutput = strOutput & "Strength I-" & vbCrLf
                strOutput = strOutput & "Load" & vbTab & vbTab & "Load Factor" & vbTab & "Load Modifier" & vbCrLf
                ' Columns are separated by tabs and the labels are padded with extra tabs to line
                ' them up. Short labels such as "LS" and "LL + IM" use two tabs, and changing a
                ' label can shift its row.
                strOutput = strOutput & "DC (Max.)" & vbTab & .dblStrength1_DC_MaxGamma.ToString("0.00") & vbTab & vbTab & .dblStrength1_DC_MaxEta.ToString("0.00") & vbCrLf
                strOutput = strOutput & "DC (Min.)" & vbTab & .dblStrength1_DC_MinGamma.ToString("0.00") & vbTab & vbTab & .dblStrength1_DC_MinEta.ToString("0.00") & vbCrLf
                strOutput = strOutput & "DW (Max.)" & vbTab & .dblStrength1_DW_MaxGamma.ToString("0.00") & vbTab & vbTab & .dblStrength1_DW_MaxEta.ToString("0.00") & vbCrLf
                strOutput = strOutput & "DW (Min.)" & vbTab & .dblStrength1_DW_MinGamma.ToString("0.00") & vbTab & vbTab & .dblStrength1_DW_MinEta.ToString("0.00") & vbCrLf
                strOutput = strOutput & "EH (Max.)" & vbTab & .dblStrength1_EH_MaxGamma.ToString("0.00") & vbTab & vbTab & .dblStrength1_EH_MaxEta.ToString("0.00") & vbCrLf
                strOutput = strOutput & "EH (Min.)" & vbTab & .dblStrength1_EH_MinGamma.ToString("0.00") & vbTab & vbTab & .dblStrength1_EH_MinEta.ToString("0.00") & vbCrLf
                strOutput = strOutput & "EV (Max.)" & vbTab & .dblStrength1_EV_MaxGamma.ToString("0.00") & vbTab & vbTab & .dblStrength1_EV_MaxEta.ToString("0.00") & vbCrLf
                strOutput = strOutput & "EV (Min.)" & vbTab & .dblStrength1_EV_MinGamma.ToString("0.00") & vbTab & vbTab & .dblStrength1_EV_MinEta.ToString("0.00") & vbCrLf
                strOutput = strOutput & "LL + IM" & vbTab & vbTab & .dblStrength1_LLIM_Gamma.ToString("0.00") & vbTab & vbTab & .dblStrength1_LLIM_Eta.ToString("0.00") & vbCrLf
                strOutput = strOutput & "LS" & vbTab & vbTab & .dblStrength1_LS_Gamma.ToString("0.00") & vbTab & vbTab & .dblStrength1_LS_Eta.ToString("0.00") & vbCrLf
                strOutput = strOutput & "WA" & vbTab & vbTab & .dblStrength1_WA_Gamma.ToString("0.00") & vbTab & vbTab & .dblStrength1_WA_Eta.ToString("0.00") & vbCrLf
                strOutput = strOutput & "" & vbCrLf

                strOutput = strOutput & "Strength II-" & vbCrLf
                strOutput = strOutput & "Load" & vbTab & vbTab & "Load Factor" & vbTab & "Load Modifier" & vbCrLf
                strOutput = strOutput & "DC (Max.)" & vbTab & .dblStrength2_DC_MaxGamma.ToString("0.00") & vbTab & vbTab & .dblStrength2_DC_MaxEta.ToString("0.00") & vbCrLf
                strOutput = strOutput & "DC (Min.)" & vbTab & .dblStrength2_DC_MinGamma.ToString("0.00") & vbTab & vbTab & .dblStrength2_DC_MinEta.ToString("0.00") & vbCrLf
                strOutput = strOutput & "DW (Max.)" & vbTab & .dblStrength2_DW_MaxGamma.ToString("0.00") & vbTab & vbTab & .dblStrength2_DW_MaxEta.ToString("0.00") & vbCrLf
                strOutput = strOutput & "DW (Min.)" & vbTab & .dblStrength2_DW_MinGamma.ToString("0.00") & vbTab & vbTab & .dblStrength2_DW_MinEta.ToString("0.00") & vbCrLf
                strOutput = strOutput & "EH (Max.)" & vbTab & .dblStrength2_EH_MaxGamma.ToString("0.00") & vbTab & vbTab & .dblStrength2_EH_MaxEta.ToString("0.00") & vbCrLf
                strOutput = strOutput & "EH (Min.)" & vbTab & .dblStrength2_EH_MinGamma.ToString("0.00") & vbTab & vbTab & .dblStrength2_EH_MinEta.ToString("0.00") & vbCrLf
                strOutput = strOutput & "EV (Max.)" & vbTab & .dblStrength2_EV_MaxGamma.ToString("0.00") & vbTab & vbTab & .dblStrength2_EV_MaxEta.ToString("0.00") & vbCrLf
                strOutput = strOutput & "EV (Min.)" & vbTab & .dblStrength2_EV_MinGamma.ToString("0.00") & vbTab & vbTab & .dblStrength2_EV_MinEta.ToString("0.00") & vbCrLf
                strOutput = strOutput & "LL + IM" & vbTab & vbTab & .dblStrength2_LLIM_Gamma.ToString("0.00") & vbTab & vbTab & .dblStrength2_LLIM_Eta.ToString("0.00") & vbCrLf
                strOutput = strOutput & "LS" & vbTab & vbTab & .dblStrength2_LS_Gamma.ToString("0.00") & vbTab & vbTab & .dblStrength2_LS_Eta.ToString("0.00") & vbCrLf
                strOutput = strOutput & "WA" & vbTab & vbTab & .dblStrength2_WA_Gamma.ToString("0.00") & vbTab & vbTab & .dblStrength2_WA_Eta.ToString("0.00") & vbCrLf
                strOutput = strOutput & "" & vbCrLf

                strOutput = strOutput & "Service I-" & vbCrLf
                strOutput = strOutput & "Load" & vbTab & vbTab & "Load Factor" & vbCrLf
                strOutput = strOutput & "DC" & vbTab & vbTab & .dblService1_DC_Gamma.ToString("0.00") & vbCrLf
                strOutput = strOutput & "DW" & vbTab & vbTab & .dblService1_DW_Gamma.ToString("0.00") & vbCrLf
                strOutput = strOutput & "EH" & vbTab & vbTab & .dblService1_EH_Gamma.ToString("0.00") & vbCrLf
                strOutput = strOutput & "EV" & vbTab & vbTab & .dblService1_EV_Gamma.ToString("0.00") & vbCrLf
                strOutput = strOutput & "LL + IM" & vbTab & vbTab & .dblService1_LLIM_Gamma.ToString("0.00") & vbCrLf
                strOutput = strOutput & "LS" & vbTab & vbTab & .dblService1_LS_Gamma.ToString("0.00") & vbCrLf
                strOutput = strOutput & "WA" & vbTab & vbTab & .dblService1_WA_Gamma.ToString("0.00") & vbCrLf
                strOutput = strOutput & "" & vbCrLf

                ' The three exposure factors (slab, walls, floor) are printed to 2 decimals with
                ' no load column.
                strOutput = strOutput & "Exposure Factors-" & vbCrLf
                strOutput = strOutput & "Slab" & vbTab & vbTab & .dblExposureFactorSlab.ToString("0.00") & vbCrLf
                strOutput = strOutput & "Walls" & vbTab & vbTab & .dblExposureFactorWalls.ToString("0.00") & vbCrLf
                strOutput = strOutput & "Floor" & vbTab & vbTab & .dblExposureFactorFloor.ToString("0.00") & vbCrLf
            End If
            ' Two blank lines close the load factor section on all three paths.
            strOutput = strOutput & "" & vbCrLf
            strOutput = strOutput & "" & vbCrLf

        End With
        '***************************************************************************
        'Get the Analysis Options as recorded in cls_CulvOptions
        '***************************************************************************
        With MyCulvert.CulvertOptions
            strOutput = strOutput & "*** Analysis Options ***" & vbCrLf & vbCrLf
            ' The first two analysis options print in every mode, before the design and rating
            ' paths split.
            If .bIsShearCritSectLocatBasedOnFillDepth Then
                strOutput = strOutput & "Shear critical section location in slab varies with fill depth." & vbCrLf
            Else
                strOutput = strOutput & "Shear critical section location in slab does not vary with fill depth." & vbCrLf
            End If
            If .bIsFlexCritSectionInHaunch Then
                strOutput = strOutput & "Flexural critical section location varies within haunch." & vbCrLf
            Else
                strOutput = strOutput & "Flexural critical section location set at end of haunch." & vbCrLf
            End If
            If MyCulvert.CulvertOptions.bIsProgramInDesignMode Then
                'Shear capacity analysis method if we are designing
                If .bIsShearCapPerMCFT And .bIsShearCapPerSimple Then
                    strOutput = strOutput & "Best Result"
                ElseIf .bIsShearCapPerMCFT Then
                    strOutput = strOutput & "MCFT (Art. 5.7.3.4.2)"
                Else
                    strOutput = strOutput & "Simplified (Art. 5.7.3.4.1)"
                End If
                strOutput = strOutput & " shear capacity calculation method." & vbCrLf
                If .bIsReinfStressLimited Then
                    ' The stress limit uses the "0" format, which rounds to a whole percent, so
                    ' 79.6 prints as 80%.
                    strOutput = strOutput & "Reinforcing service level stress limited to " & MyCulvert.Materials.dblReinfStressLimit.ToString("0") & "% of yield strength." & vbCrLf
                Else
                    strOutput = strOutput & "Reinforcing service level stress is not limited." & vbCrLf
                End If

            Else
                'Shear capacity analysis method if we are rating

                'Report on shear capacity analysis method if we are analyzing under LRFR
                If MyCulvert.CulvertOptions.bIsRatingMethodLRFR Then
                    ' In rating, only LRFR prints the shear method line; LFR leaves it out. The
                    ' axial load, shear exclusion and wall hinge lines then print for every
                    ' rating.
                    If .bIsShearCapPerMCFT And .bIsShearCapPerSimple Then
                        strOutput = strOutput & "Best Result"
                    ElseIf .bIsShearCapPerMCFT Then
                        strOutput = strOutput & "MCFT (Art. 5.7.3.4.2)"
                    Else
                        strOutput = strOutput & "Simplified (Art. 5.7.3.4.1)"
                    End If
                    strOutput = strOutput & " shear capacity calculation method." & vbCrLf
                End If
                If .bIsAxialLoadInWallsNeglected Then
                    strOutput = strOutput & "Axial load in walls will be neglected when permitted by code." & vbCrLf
                Else
                    strOutput = strOutput & "Axial load in walls will be accounted for in the wall ratings." & vbCrLf
                End If
                If .bIsShearCapacityExcluded Then
                    strOutput = strOutput & "Shear capacity will be excluded from load rating." & vbCrLf
                Else
                    strOutput = strOutput & "Shear capacity will be included in load rating." & vbCrLf
                End If
                If .bIsWallHinged Then
                    strOutput = strOutput & "Analysis will include hinges at the bottom of each wall." & vbCrLf
                Else
                    strOutput = strOutput & "Analysis will not include hinges at the bottom of each wall." & vbCrLf
                End If
            End If
            strOutput = strOutput & vbCrLf
            strOutput = strOutput & vbCrLf

        End With

        ' Returns the finished text to the caller. This function writes nothing to a file or
        ' control itself.
        Return strOutput

    End Function

End Module
