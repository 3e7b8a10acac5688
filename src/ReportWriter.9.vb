Partial Module ReportWriter


    ' ###########################################################
    ' ###      Create Rating Summary Table        ###
    ' ###########################################################
    ''' <summary>
    ''' Tabulates the rating factors that the rating functions left on each rated vehicle, one block
    ''' per vehicle and one row per rated location: the slab (dblSlabRating), the floor
    ''' (dblFloorRating), the exterior wall (dblExtWallRating) and, for two or three cells, the
    ''' interior wall (dblIntWallRating). Vehicles are picked as in the rating loop of PerformLRFR:
    ''' the first active code vehicle, labelled HL93, then every active non-code vehicle. Rows not
    ''' computed in this run are left out, since the arrays are never cleared: the floor and
    ''' exterior wall bottom-corner rows when the walls are hinged, and every shear row when shear
    ''' is excluded.
    ''' </summary>
    Public Function GetRatingSummaryTable(ByVal MyGeometry As cls_Geometry, ByVal MyCulvOptions As cls_CulvOptions, _
                                          ByVal MyVehicleList As Collection) As String
        Dim strReport As String
        Dim MyVehicle As cls_Vehicle
        Dim iNoOfCodeVehicles As Integer = 0
        Dim bIsSingleFactor As Boolean
        ' Slab and floor rows share their location text after the member name; rows from
        ' iShearRow on are shear rows.
        Dim strSpanLabels() As String
        Dim iShearRow As Integer

        Select Case MyGeometry.iNoOfCells
            Case 1
                strSpanLabels = {"Flexure near Exterior Wall", "Flexure at Midspan", "Shear near Exterior Wall"}
                iShearRow = 2
            Case 2
                strSpanLabels = {"Flexure near Exterior Wall", "Flexure near Midspan", "Flexure near Interior Wall", _
                                 "Shear near Exterior Wall", "Shear near Interior Wall"}
                iShearRow = 3
            Case 3
                strSpanLabels = {"Flexure near Exterior Wall", "Flexure near Midspan of Exterior Span", _
                                 "Flexure at Interior Wall in Exterior Span", "Flexure at Interior Wall in Interior Span", _
                                 "Flexure at Midspan of Interior Span", "Shear near Exterior Wall", _
                                 "Shear near Interior Wall in Exterior Span", "Shear near Interior Wall in Interior Span"}
                iShearRow = 5
            Case Else
                ' No slab or floor rows for any other cell count.
                strSpanLabels = {}
                iShearRow = 0
        End Select

        strReport = "*** Rating Factor Summary Table ***" & vbCrLf & vbCrLf

        For Each MyVehicle In MyVehicleList
            ' Same guard as the rating loop, so only the vehicles rated in this run are listed.
            If MyVehicle.bIsLiveLoadItem And MyVehicle.bIsCodeVehicle And iNoOfCodeVehicles = 0 Then
                strReport &= "HL93" & vbCrLf
                iNoOfCodeVehicles = iNoOfCodeVehicles + 1
            ElseIf MyVehicle.bIsLiveLoadItem And Not MyVehicle.bIsCodeVehicle Then
                strReport &= MyVehicle.strVehicleName & vbCrLf
            Else
                Continue For
            End If

            ' Legal and Permit ratings print one factor, the operating one, as the rating
            ' reports do.
            bIsSingleFactor = (MyVehicle.strVehicleType = "Legal" Or MyVehicle.strVehicleType = "Permit")
            If bIsSingleFactor Then
                strReport &= GetRatingSummaryCell("Location") & MyVehicle.strVehicleType & " Factor" & vbCrLf
            Else
                strReport &= GetRatingSummaryCell("Location") & "Inventory" & vbTab & "Operating" & vbCrLf
            End If

            For iRow As Integer = 0 To strSpanLabels.Length - 1
                If iRow < iShearRow Or Not MyCulvOptions.bIsShearCapacityExcluded Then
                    strReport &= GetRatingSummaryRow("Slab - " & strSpanLabels(iRow), MyVehicle.dblSlabRating, iRow, bIsSingleFactor)
                End If
            Next
            For iRow As Integer = 0 To strSpanLabels.Length - 1
                ' Floor row 0 is the bottom corner, not rated when the walls are hinged.
                If (iRow < iShearRow Or Not MyCulvOptions.bIsShearCapacityExcluded) And Not (iRow = 0 And MyCulvOptions.bIsWallHinged) Then
                    strReport &= GetRatingSummaryRow("Floor - " & strSpanLabels(iRow), MyVehicle.dblFloorRating, iRow, bIsSingleFactor)
                End If
            Next

            strReport &= GetRatingSummaryRow("Exterior Wall - Flexural/Axial Interaction near Top of Wall", MyVehicle.dblExtWallRating, 0, bIsSingleFactor)
            If Not MyCulvOptions.bIsWallHinged Then
                strReport &= GetRatingSummaryRow("Exterior Wall - Flexural/Axial Interaction near Bottom of Wall", MyVehicle.dblExtWallRating, 1, bIsSingleFactor)
            End If
            strReport &= GetRatingSummaryRow("Exterior Wall - Flexural/Axial Interaction at Mid-Height of Wall", MyVehicle.dblExtWallRating, 2, bIsSingleFactor)
            If Not MyCulvOptions.bIsShearCapacityExcluded Then
                strReport &= GetRatingSummaryRow("Exterior Wall - Shear near Top of Wall", MyVehicle.dblExtWallRating, 3, bIsSingleFactor)
                strReport &= GetRatingSummaryRow("Exterior Wall - Shear near Bottom of Wall", MyVehicle.dblExtWallRating, 4, bIsSingleFactor)
            End If

            If MyGeometry.iNoOfCells > 1 Then
                strReport &= GetRatingSummaryRow("Interior Wall - Flexural/Axial Interaction near Top of Wall", MyVehicle.dblIntWallRating, 0, bIsSingleFactor)
                strReport &= GetRatingSummaryRow("Interior Wall - Flexural/Axial Interaction near Bottom of Wall", MyVehicle.dblIntWallRating, 1, bIsSingleFactor)
            End If
            strReport &= vbCrLf
        Next

        Return strReport
    End Function

    ''' <summary>
    ''' One row of the rating summary table: the location, then inventory and operating factors
    ''' from columns 0 and 1 of row iRow, or the operating factor alone.
    ''' </summary>
    Private Function GetRatingSummaryRow(ByVal strLocation As String, ByVal dblRating(,) As Double, ByVal iRow As Integer, _
                                         ByVal bIsSingleFactor As Boolean) As String
        If bIsSingleFactor Then
            Return GetRatingSummaryCell(strLocation) & dblRating(iRow, 1).ToString("0.00") & vbCrLf
        End If
        Return GetRatingSummaryCell(strLocation) & dblRating(iRow, 0).ToString("0.00") & vbTab & dblRating(iRow, 1).ToString("0.00") & vbCrLf
    End Function

    ''' <summary>
    ''' Pads a location with tabs to column 72 (tab stops every 8 columns), so the factors line up
    ''' under the headings; the longest location text is 64 characters.
    ''' </summary>
    Private Function GetRatingSummaryCell(ByVal strLocation As String) As String
        Return strLocation & New String(ControlChars.Tab, Math.Max(1, 9 - strLocation.Length \ 8))
    End Function

End Module
