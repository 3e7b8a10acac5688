Partial Module FileIO
    'This module contains classes and procedures for handling the input and output XML files
    '
    '**************************************************************************************************************
    'ROUTINE PURPOSE:
    'This routine checks to see if program data has changed by comparing it to the data stored in an XML file.
    '
    'PARAMETERS:
    '   Input:
    '       1. FileName = String that represents the name of the filename to be compared to
    '
    '   Returns:
    '       1. Boolean - flag to indicate whether data has changed
    '
    '
    '*************************************************************************************************************
    Public Function CheckSavedFileForChanges(ByVal FileName As String) As Boolean
        ' Counts cls_Vehicle elements directly under the root, whether or not any name matches. An
        ' element with no children still counts.
        Dim iNoOfSavedVehicles As Integer
        ' Counts name matches between in-memory vehicles and saved entries, once per matching
        ' pair. It can exceed the number of saved entries when names repeat in memory.
        Dim iNoOfRecognizedVehicles As Integer
        ' Counts the vehicles in VehicleList at the time of the call, before the file is opened.
        Dim iNoOfActualVehicles As Integer
        'Load XML data into Dom object
        Dim mDom As New Xml.XmlDocument
        ' Set only inside the Try, after Load has succeeded. XmlDocument.Load raises an error for
        ' a file that has no root element, so the walk below never starts from a missing root. An
        ' empty file, or one with no root, goes to the Catch and returns True.
        Dim mRoot As Xml.XmlElement
        ' Declared at this scope because it is the loop variable of the outer For Each below. It
        ' holds each direct child node of the root in turn, not only elements.
        Dim mElement As Xml.XmlNode
        'Load vehicles count
        For Each NextVehicle As cls_Vehicle In frm_01_MainAppForm.TheCulvert.VehicleList
            ' This count runs outside the Try, so an exception from TheCulvert or VehicleList
            ' being Nothing reaches the caller instead of the message box below. The total
            ' reflects the list before the file is read and is used only in the count check after
            ' the loop.
            iNoOfActualVehicles += 1
        Next
        'Initialize flag to indicate whether saved file differs from current file
        CheckSavedFileForChanges = False

        ' The function result is set to False before the Try, and every difference found below
        ' leaves at once through Return True. The first mismatch ends the scan and later sections
        ' are not read. A malformed value further down the file therefore raises no error once a
        ' difference has been found.
        Try
            'Load XML data into DOM object
            mDom.Load(FileName)
            ' Only the root's direct children are treated as sections, and each is read one level
            ' down. The root's own name is never checked. Well-formed XML whose children carry
            ' other names finds no section to compare, and the count check then reports a change
            ' only if VehicleList is not empty.
            mRoot = mDom.DocumentElement

            'Check for corruption in XML file and assign values from file to user variables
            For Each mElement In mRoot
                ' Children of a section are walked in document order. XmlDocument.Load drops
                ' insignificant whitespace by default. Comment and text nodes carry names such as
                ' #comment and #text, which match no case, so they are skipped. A section element
                ' with no children compares nothing.
                For Each FirstLevelNode As Xml.XmlNode In mElement.ChildNodes
                    ' The parent element's name chooses the section and the child's name chooses
                    ' the field. Any name with no case here is passed over without notice. Each
                    ' field the project file stores needs a case in its section, or a change to
                    ' that field alone is never detected. The check runs one way only: a member
                    ' that is absent from the file is not noticed. cls_Vehicle has no case here,
                    ' so its children do nothing in this loop and are handled after it.
                    Select Case mElement.Name
                        ' Cover values map one to one onto ConcreteCover members of the same name,
                        ' and each goes through CDbl.
                        Case "cls_ConcreteCover"
                            ' XmlNode.Name returns the qualified name. A child written with a
                            ' namespace prefix, such as a:dblEdgeClTypical, keeps that prefix and
                            ' matches no label in any section. The section names in the outer
                            ' Select are read the same way, so a prefixed section is skipped as a
                            ' whole.
                            Select Case FirstLevelNode.Name
                                ' A section may hold the same tag more than once. Each copy is
                                ' compared in turn against the same member. A later copy that
                                ' differs reports a change even when an earlier copy matched.
                                Case "dblEdgeClTypical"
                                    ' The comparison is exact Double equality, so the saved text
                                    ' must parse back to the very same value. A value saved with
                                    ' fewer digits than it holds reads as changed. For example,
                                    ' 0.1 + 0.2 is held as 0.30000000000000004, so if it was saved
                                    ' as 0.3 the field reports a change. CDbl parses with the
                                    ' current culture. A file written with a point as the decimal
                                    ' separator and read under a culture that uses a comma either
                                    ' converts to a different number or throws into the Catch. An
                                    ' empty element gives an empty string, which CDbl cannot
                                    ' convert.
                                    If frm_01_MainAppForm.TheCulvert.ConcreteCover.dblEdgeClTypical <> CDbl(FirstLevelNode.InnerXml) Then
                                        ' Return inside the Try leaves the function at once with
                                        ' True. No exception is raised, so the Catch and its
                                        ' message box are skipped. Neither the cls_Vehicle walk
                                        ' nor the count check runs.
                                        Return True
                                    End If
                                ' Only the parsed value is compared, never the saved text. Under a
                                ' culture that uses a point as its decimal separator, a held 2
                                ' matches a saved "2", "2.0" or "2.00", because each parses to the
                                ' same Double.
                                Case "dblEdgeClTopOfSlab"
                                    ' The member is read before the saved text is converted,
                                    ' because VB evaluates the left operand of <> first. If
                                    ' ConcreteCover is Nothing, the error goes to the Catch and
                                    ' the function returns True after the message box. TheCulvert
                                    ' itself has already been used by the count loop before the
                                    ' Try.
                                    If frm_01_MainAppForm.TheCulvert.ConcreteCover.dblEdgeClTopOfSlab <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' Numeric values are read with InnerXml, which returns the
                                ' element's markup, not its decoded text. A value wrapped in
                                ' CDATA, such as <![CDATA[2]]>, reaches CDbl with the markup
                                ' around it and cannot convert. The call then ends in the Catch
                                ' and returns True.
                                Case "dblEdgeClTopOfFloor"
                                    If frm_01_MainAppForm.TheCulvert.ConcreteCover.dblEdgeClTopOfFloor <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' dblEdgeClBottomOfFloor and dblEdgeClTopOfFloor differ only in
                                ' Bottom and Top. When one case is copied from the other, the
                                ' label and the member must both change. Otherwise one member is
                                ' compared against the other's saved value.
                                Case "dblEdgeClBottomOfFloor"
                                    If frm_01_MainAppForm.TheCulvert.ConcreteCover.dblEdgeClBottomOfFloor <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' The two dblEndClVertBar tags differ only in their Top or Bottom
                                ' suffix. A copied case that changes the label but not the member
                                ' compares a Bottom value with the Top member, and reports a
                                ' change whenever the two differ.
                                Case "dblEndClVertBarTop"
                                    If frm_01_MainAppForm.TheCulvert.ConcreteCover.dblEndClVertBarTop <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblEndClVertBarBottom"
                                    If frm_01_MainAppForm.TheCulvert.ConcreteCover.dblEndClVertBarBottom <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' dblEndClTransvBar is the last cover tag with a case. Any further
                                ' child of cls_ConcreteCover falls through the inner Select and is
                                ' passed over without error.
                                Case "dblEndClTransvBar"
                                    If frm_01_MainAppForm.TheCulvert.ConcreteCover.dblEndClTransvBar <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                            End Select

                        ' Flags go through String2Boolean, so the spellings accepted in the file
                        ' are whatever that helper accepts. Case labels must match the tag text
                        ' exactly, character for character, as the file writes them. Changing the
                        ' spelling of a label such as bIsBacfillCompacted on one side only makes
                        ' that field be skipped.
                        Case "cls_CulvOptions"
                            ' This Select is reached once for each child of a cls_CulvOptions
                            ' section. Each flag is compared only against its own saved value. No
                            ' rule that ties one flag to another is checked here, so any
                            ' combination matches as long as file and memory agree.
                            Select Case FirstLevelNode.Name
                                ' String2Boolean is given InnerXml, not InnerText, so it receives
                                ' the raw markup of the element. A flag element that holds a
                                ' comment or a CDATA section passes that markup along as part of
                                ' the string.
                                Case "bIsInstallConditionEmbank"
                                    ' Once String2Boolean returns, both sides are Boolean, so the
                                    ' test is exact. Any saved spelling that the helper maps to
                                    ' the held value counts as unchanged.
                                    If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsInstallConditionEmbank <> String2Boolean(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "bIsBacfillCompacted"
                                    If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsBacfillCompacted <> String2Boolean(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' The flags whose names begin with bIsLL, including
                                ' bIsLLDistribParallelToSpan, bIsLLNeglectedForDeepFills and
                                ' bIsLLDistPerLRFD5thEd, are compared independently. Nothing here
                                ' keeps them consistent with each other.
                                Case "bIsLLSoilPressDistribTriangular"
                                    If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsLLSoilPressDistribTriangular <> String2Boolean(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "bIsOverlappingAxleLoadsMerged"
                                    If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsOverlappingAxleLoadsMerged <> String2Boolean(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "bIsLLDistribParallelToSpan"
                                    If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsLLDistribParallelToSpan <> String2Boolean(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "bIsDisappearingAxleEffectUsed"
                                    If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsDisappearingAxleEffectUsed <> String2Boolean(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' iMaxPercentIM and dblPercentIM in cls_LiveLoad are compared
                                ' whatever this flag holds. An edit to either of them reports a
                                ' change even while the flag is false.
                                Case "bIsIMApplied"
                                    If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsIMApplied <> String2Boolean(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "bIsLaneLoadApplied"
                                    If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsLaneLoadApplied <> String2Boolean(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' dblWaterHead in cls_Geometry and dblWaterWt in cls_Materials are
                                ' compared whatever this flag holds. Editing either value while
                                ' the flag is off still reports a change.
                                Case "bIsWaterLoadApplied"
                                    If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsWaterLoadApplied <> String2Boolean(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' dblUserSurchargeDepth in cls_Materials is compared whatever this
                                ' flag holds, so an edit to it alone is still reported.
                                Case "bIsConstSurchargeDepthUsed"
                                    If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsConstSurchargeDepthUsed <> String2Boolean(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' dblFillDepth and the dblMinFillHeight, dblMaxFillHeight and
                                ' dblIncFillHeight range in cls_Geometry are all compared,
                                ' whatever this flag holds. An edit to either set reports a change
                                ' in both modes.
                                Case "bIsDesignForMultipleFillHeights"
                                    If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsDesignForMultipleFillHeights <> String2Boolean(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "bIsLLNeglectedForDeepFills"
                                    If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsLLNeglectedForDeepFills <> String2Boolean(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' dblMinIntWallThick in cls_Geometry is still compared when this
                                ' flag is set. A change to that value alone reports a change,
                                ' whatever the flag holds.
                                Case "bIsIntWallThickSameAsExt"
                                    If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsIntWallThickSameAsExt <> String2Boolean(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' dblAxleSpacingIncrement in cls_LiveLoad, and the spacing arrays
                                ' in each cls_Vehicle entry, are compared whatever this flag
                                ' holds.
                                Case "bIsVariableAxleSpacingUsed"
                                    If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsVariableAxleSpacingUsed <> String2Boolean(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' bIsShearCapPerMCFT and the next flag, bIsShearCapPerSimple, are
                                ' compared separately. If file and memory agree, a pair with both
                                ' true or both false matches, because no rule between the two is
                                ' checked.
                                Case "bIsShearCapPerMCFT"
                                    If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsShearCapPerMCFT <> String2Boolean(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "bIsShearCapPerSimple"
                                    If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsShearCapPerSimple <> String2Boolean(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "bIsShearCritSectLocatBasedOnFillDepth"
                                    If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsShearCritSectLocatBasedOnFillDepth <> String2Boolean(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' The dblMin wall and slab thickness values in cls_Geometry are
                                ' compared whatever this flag holds.
                                Case "bIsDefaultWallThicknessUsed"
                                    If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsDefaultWallThicknessUsed <> String2Boolean(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' The clsRatingReinf sections are compared whatever this flag
                                ' holds. A changed rating bar or spacing reports a change in
                                ' either mode.
                                Case "bIsProgramInDesignMode"
                                    If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsProgramInDesignMode <> String2Boolean(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "bIsFlexCritSectionInHaunch"
                                    If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsFlexCritSectionInHaunch <> String2Boolean(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "bIsAxialLoadInWallsNeglected"
                                    If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsAxialLoadInWallsNeglected <> String2Boolean(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "bIsRatingMethodLRFR"
                                    If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsRatingMethodLRFR <> String2Boolean(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "bIsOfficeLoadingUsed"
                                    If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsOfficeLoadingUsed <> String2Boolean(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "bIsReinfStressLimited"
                                    If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsReinfStressLimited <> String2Boolean(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "bIsLLDistPerLRFD5thEd"
                                    If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsLLDistPerLRFD5thEd <> String2Boolean(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' The dblShearEff values in the clsRatingReinf sections are still
                                ' compared when this flag is set. Those cases read no option flag
                                ' at all.
                                Case "bIsShearCapacityExcluded"
                                    If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsShearCapacityExcluded <> String2Boolean(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' No unit conversion happens anywhere in this function. Every
                                ' numeric value is compared exactly as held against exactly as
                                ' parsed, whatever this flag holds.
                                Case "bIsInputInEnglishUnits"
                                    If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsInputInEnglishUnits <> String2Boolean(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' bIsWallHinged is the last flag with a case. Any further child of
                                ' cls_CulvOptions is skipped without notice.
                                Case "bIsWallHinged"
                                    If frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsWallHinged <> String2Boolean(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                            End Select

                        ' Several tags here pair with members that carry an IO suffix:
                        ' dblCellSpan, dblCellHeight, dblBarrelLength, dblFillDepth,
                        ' dblMinFillHeight, dblMaxFillHeight, dblIncFillHeight and dblWaterHead.
                        ' The thickness, haunch, trough, extension and pavement tags pair with
                        ' plain members of the same name. A field copied from a neighbour must
                        ' keep the right pairing, because the tag in the file never carries the
                        ' suffix.
                        Case "cls_Geometry"
                            ' Values must sit in element text. A value written as an attribute, as
                            ' in <dblHaunch value="3"/>, leaves InnerXml empty, so CDbl fails and
                            ' the call ends in the Catch.
                            Select Case FirstLevelNode.Name
                                Case "iNoOfCells"
                                    ' The saved text is converted to Double before comparison. "2"
                                    ' and "2.0" both match a count of 2, and "2.5" is compared as
                                    ' 2.5 without rounding.
                                    If frm_01_MainAppForm.TheCulvert.Geometry.iNoOfCells <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' The tag is dblCellSpan, but the value read from memory is
                                ' dblCellSpanIO. Where the decimal separator is a point, a held 12
                                ' matches a saved "12.0", while a held 12 against a saved "12.01"
                                ' reports a change.
                                Case "dblCellSpan"
                                    If frm_01_MainAppForm.TheCulvert.Geometry.dblCellSpanIO <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblCellHeight"
                                    If frm_01_MainAppForm.TheCulvert.Geometry.dblCellHeightIO <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblBarrelLength"
                                    If frm_01_MainAppForm.TheCulvert.Geometry.dblBarrelLengthIO <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' From dblMinSlabThick through dblPvmtThick the members carry no
                                ' IO suffix. The suffixed pairing starts again at dblFillDepth, so
                                ' a case copied across that boundary must add or drop the suffix.
                                Case "dblMinSlabThick"
                                    If frm_01_MainAppForm.TheCulvert.Geometry.dblMinSlabThick <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblMinFloorThick"
                                    If frm_01_MainAppForm.TheCulvert.Geometry.dblMinFloorThick <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblMinExtWallThick"
                                    If frm_01_MainAppForm.TheCulvert.Geometry.dblMinExtWallThick <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblMinIntWallThick"
                                    If frm_01_MainAppForm.TheCulvert.Geometry.dblMinIntWallThick <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblIntegralWearThick"
                                    If frm_01_MainAppForm.TheCulvert.Geometry.dblIntegralWearThick <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblMudMatThick"
                                    If frm_01_MainAppForm.TheCulvert.Geometry.dblMudMatThick <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' If a held Double here is NaN, <> against any parsed value is
                                ' True, because NaN equals nothing, not even NaN. That field would
                                ' then report a change on every call.
                                Case "dblHaunch"
                                    If frm_01_MainAppForm.TheCulvert.Geometry.dblHaunch <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' dblTroughHeight, dblTroughLength and dblTroughTaperLength are
                                ' compared one by one. No relation among the three is checked, so
                                ' only a difference in a single value matters.
                                Case "dblTroughHeight"
                                    If frm_01_MainAppForm.TheCulvert.Geometry.dblTroughHeight <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblTroughLength"
                                    If frm_01_MainAppForm.TheCulvert.Geometry.dblTroughLength <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblTroughTaperLength"
                                    If frm_01_MainAppForm.TheCulvert.Geometry.dblTroughTaperLength <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblFloorExtension"
                                    If frm_01_MainAppForm.TheCulvert.Geometry.dblFloorExtension <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblPvmtThick"
                                    If frm_01_MainAppForm.TheCulvert.Geometry.dblPvmtThick <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' dblFillDepth pairs with dblFillDepthIO. It is compared even when
                                ' the range tags below are also present, so the file and memory
                                ' must agree on all four values.
                                Case "dblFillDepth"
                                    If frm_01_MainAppForm.TheCulvert.Geometry.dblFillDepthIO <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' The range tags are compared independently, and no order among
                                ' them is checked. Memory holding a minimum of 10 and a maximum of
                                ' 5 matches a file that holds the same two numbers.
                                Case "dblMinFillHeight"
                                    If frm_01_MainAppForm.TheCulvert.Geometry.dblMinFillHeightIO <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblMaxFillHeight"
                                    If frm_01_MainAppForm.TheCulvert.Geometry.dblMaxFillHeightIO <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' A saved increment of 0 is compared like any other value. Nothing
                                ' here divides by it or steps through the range, so a zero raises
                                ' no error in this function.
                                Case "dblIncFillHeight"
                                    If frm_01_MainAppForm.TheCulvert.Geometry.dblIncFillHeightIO <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblWaterHead"
                                    If frm_01_MainAppForm.TheCulvert.Geometry.dblWaterHeadIO <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' dblMaxMembThick is the last Geometry tag with a case. Any
                                ' unknown tag after it in the section is skipped.
                                Case "dblMaxMembThick"
                                    If frm_01_MainAppForm.TheCulvert.Geometry.dblMaxMembThick <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                            End Select

                        ' dblMaxFillDepthIM and dblAxleSpacingIncrement pair with IO members, and
                        ' the other tags pair with members of the same name.
                        Case "cls_LiveLoad"
                            ' Seven tags have cases in this section. Any other child of
                            ' cls_LiveLoad is skipped without notice, so a new live-load value
                            ' needs its own case here before an edit to it alone can be detected.
                            Select Case FirstLevelNode.Name
                                Case "iMaxPercentIM"
                                    ' iMaxPercentIM is compared as a Double like its neighbours,
                                    ' so the saved text is not rounded first.
                                    If frm_01_MainAppForm.TheCulvert.LiveLoad.iMaxPercentIM <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' dblPercentIM and iMaxPercentIM are compared separately, and no
                                ' relation between them is checked. Each one is caught on its own
                                ' when it is edited.
                                Case "dblPercentIM"
                                    If frm_01_MainAppForm.TheCulvert.LiveLoad.dblPercentIM <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' The tag lacks the IO suffix that its member,
                                ' dblMaxFillDepthIMIO, carries. The suffix is added after the IM
                                ' part, not in place of it, so the member name ends in IMIO.
                                Case "dblMaxFillDepthIM"
                                    If frm_01_MainAppForm.TheCulvert.LiveLoad.dblMaxFillDepthIMIO <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblMaxStepDist"
                                    If frm_01_MainAppForm.TheCulvert.LiveLoad.dblMaxStepDist <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' dblTirePatchLength and dblTirePatchWidth are compared one by
                                ' one. If memory holds a length of 20 and a width of 10 and the
                                ' two are swapped, the first of the two tags found in the file
                                ' returns True.
                                Case "dblTirePatchLength"
                                    If frm_01_MainAppForm.TheCulvert.LiveLoad.dblTirePatchLength <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblTirePatchWidth"
                                    If frm_01_MainAppForm.TheCulvert.LiveLoad.dblTirePatchWidth <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' dblAxleSpacingIncrement is compared against
                                ' dblAxleSpacingIncrementIO only. It is not checked against the
                                ' per-vehicle spacing arrays read in the cls_Vehicle walk.
                                Case "dblAxleSpacingIncrement"
                                    If frm_01_MainAppForm.TheCulvert.LiveLoad.dblAxleSpacingIncrementIO <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If

                            End Select

                        ' Every load factor tag pairs with the LoadFactors member of exactly the
                        ' same name, and this section has no IO members. The groups run by load
                        ' type (DC, DW, EH, EV, LLIM, LS, WA), then the exposure factors, the LRFR
                        ' set and the LFR set. Their order here does not matter, because each
                        ' child is looked up by name.
                        Case "cls_LoadFactors"
                            ' Gamma and Eta tags are separate cases, even within one group, so an
                            ' edit to any single factor reports a change. Nothing here checks that
                            ' a Min factor stays at or below its Max.
                            Select Case FirstLevelNode.Name
                                ' The DC group has nine cases: Max and Min Gamma and Max and Min
                                ' Eta for both Strength1 and Strength2, then one Service1 Gamma.
                                ' The DW, EH and EV groups below repeat this shape.
                                Case "dblStrength1_DC_MaxGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DC_MaxGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength1_DC_MinGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DC_MinGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength1_DC_MaxEta"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DC_MaxEta <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength1_DC_MinEta"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DC_MinEta <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength2_DC_MaxGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DC_MaxGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength2_DC_MinGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DC_MinGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength2_DC_MaxEta"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DC_MaxEta <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength2_DC_MinEta"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DC_MinEta <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblService1_DC_Gamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblService1_DC_Gamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If

                                ' A case copied from the DC group must change DC to DW in both the
                                ' label and the member. If only the label changes, the DC member
                                ' is compared with the saved DW value and a change is reported
                                ' whenever the two differ.
                                Case "dblStrength1_DW_MaxGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DW_MaxGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength1_DW_MinGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DW_MinGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength1_DW_MaxEta"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DW_MaxEta <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength1_DW_MinEta"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DW_MinEta <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength2_DW_MaxGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DW_MaxGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength2_DW_MinGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DW_MinGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength2_DW_MaxEta"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DW_MaxEta <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength2_DW_MinEta"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DW_MinEta <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblService1_DW_Gamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblService1_DW_Gamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If

                                ' The EH group has the same nine cases as DC. Its Min cases are
                                ' compared exactly as the Max cases are.
                                Case "dblStrength1_EH_MaxGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EH_MaxGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength1_EH_MinGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EH_MinGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength1_EH_MaxEta"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EH_MaxEta <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength1_EH_MinEta"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EH_MinEta <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength2_EH_MaxGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EH_MaxGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength2_EH_MinGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EH_MinGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength2_EH_MaxEta"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EH_MaxEta <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength2_EH_MinEta"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EH_MinEta <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblService1_EH_Gamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblService1_EH_Gamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If

                                Case "dblStrength1_EV_MaxGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EV_MaxGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength1_EV_MinGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EV_MinGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength1_EV_MaxEta"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EV_MaxEta <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength1_EV_MinEta"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EV_MinEta <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength2_EV_MaxGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EV_MaxGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength2_EV_MinGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EV_MinGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength2_EV_MaxEta"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EV_MaxEta <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength2_EV_MinEta"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EV_MinEta <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblService1_EV_Gamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblService1_EV_Gamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If

                                ' The LLIM group has five cases rather than nine: one Gamma and
                                ' one Eta for each of Strength1 and Strength2, plus Service1
                                ' Gamma. The LS and WA groups below share this shape.
                                Case "dblStrength1_LLIM_Gamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_LLIM_Gamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength1_LLIM_Eta"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_LLIM_Eta <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength2_LLIM_Gamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_LLIM_Gamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength2_LLIM_Eta"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_LLIM_Eta <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblService1_LLIM_Gamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblService1_LLIM_Gamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If

                                Case "dblStrength1_LS_Gamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_LS_Gamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength1_LS_Eta"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_LS_Eta <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength2_LS_Gamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_LS_Gamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength2_LS_Eta"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_LS_Eta <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblService1_LS_Gamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblService1_LS_Gamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If

                                Case "dblStrength1_WA_Gamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_WA_Gamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength1_WA_Eta"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_WA_Eta <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength2_WA_Gamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_WA_Gamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblStrength2_WA_Eta"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_WA_Eta <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblService1_WA_Gamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblService1_WA_Gamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If

                                ' Three dblExposureFactor tags follow, one for each suffix. Each
                                ' is compared against its own member and does not depend on any
                                ' group above.
                                Case "dblExposureFactorSlab"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblExposureFactorSlab <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblExposureFactorWalls"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblExposureFactorWalls <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblExposureFactorFloor"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblExposureFactorFloor <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If

                                ' LRFR factors are compared whatever bIsRatingMethodLRFR holds, so
                                ' a change to a factor of the method not in use still reports a
                                ' change.
                                Case "dblLRFR_Strength1_DC_MaxGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_DC_MaxGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblLRFR_Strength1_DC_MinGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_DC_MinGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblLRFR_Strength2_DC_MaxGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_DC_MaxGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblLRFR_Strength2_DC_MinGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_DC_MinGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If

                                Case "dblLRFR_Strength1_DW_MaxGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_DW_MaxGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblLRFR_Strength1_DW_MinGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_DW_MinGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblLRFR_Strength2_DW_MaxGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_DW_MaxGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblLRFR_Strength2_DW_MinGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_DW_MinGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If

                                Case "dblLRFR_Strength1_EH_MaxGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_EH_MaxGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblLRFR_Strength1_EH_MinGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_EH_MinGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblLRFR_Strength2_EH_MaxGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_EH_MaxGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblLRFR_Strength2_EH_MinGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_EH_MinGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If

                                Case "dblLRFR_Strength1_EV_MaxGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_EV_MaxGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblLRFR_Strength1_EV_MinGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_EV_MinGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblLRFR_Strength2_EV_MaxGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_EV_MaxGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblLRFR_Strength2_EV_MinGamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_EV_MinGamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If

                                ' The four LRFR LLIM cases carry a suffix after Gamma: _Dsn_Inv,
                                ' _Dsn_Opr, _Legal and _Permit. The last one pairs with Strength2
                                ' rather than Strength1, so a copied label and its member must
                                ' keep that exact spelling.
                                Case "dblLRFR_Strength1_LLIM_Gamma_Dsn_Inv"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_LLIM_Gamma_Dsn_Inv <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblLRFR_Strength1_LLIM_Gamma_Dsn_Opr"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_LLIM_Gamma_Dsn_Opr <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblLRFR_Strength1_LLIM_Gamma_Legal"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_LLIM_Gamma_Legal <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblLRFR_Strength2_LLIM_Gamma_Permit"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_LLIM_Gamma_Permit <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If

                                ' dblLRFR_ConditionFactor and dblLRFR_SystemFactor are single
                                ' values, not grouped by Strength. Each is compared on its own.
                                Case "dblLRFR_ConditionFactor"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_ConditionFactor <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblLRFR_SystemFactor"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_SystemFactor <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If

                                ' LFR factors are likewise compared regardless of which rating
                                ' method is selected.
                                Case "dblLFR_Gamma"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblLFR_Gamma <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' The LFR Beta tags put the load name in their suffix. In MaxEH
                                ' and MinEH, Max and Min come before EH, unlike the Strength
                                ' groups where they follow the load name, so a copied label must
                                ' keep this order.
                                Case "dblLFR_Beta_DC"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblLFR_Beta_DC <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblLFR_Beta_LLIM_Inv"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblLFR_Beta_LLIM_Inv <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblLFR_Beta_LLIM_Opr"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblLFR_Beta_LLIM_Opr <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblLFR_Beta_EV"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblLFR_Beta_EV <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblLFR_Beta_MaxEH"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblLFR_Beta_MaxEH <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' dblLFR_Beta_MinEH is the last load-factor tag with a case. Any
                                ' further tag in cls_LoadFactors is skipped.
                                Case "dblLFR_Beta_MinEH"
                                    If frm_01_MainAppForm.TheCulvert.LoadFactors.dblLFR_Beta_MinEH <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If

                            End Select

                        ' The unit-weight tags (dblConcWt, dblSoilWt, dblPvmtWt, dblWaterWt) and
                        ' dblUserSurchargeDepth pair with IO members. The strength, friction
                        ' angle, factor, reinforcement and aggregate tags pair with members of the
                        ' same name.
                        Case "cls_Materials"
                            ' IO members and plain members alternate in this section. Each case
                            ' has to be checked on its own to see which member it reads before it
                            ' is copied or renamed.
                            Select Case FirstLevelNode.Name
                                ' dblConcWt reads dblConcWtIO, while the next tag, dblConcCompStr,
                                ' reads a plain member. A held 150 matches a saved "150", since
                                ' both sides become the same Double.
                                Case "dblConcWt"
                                    If frm_01_MainAppForm.TheCulvert.Materials.dblConcWtIO <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblConcCompStr"
                                    If frm_01_MainAppForm.TheCulvert.Materials.dblConcCompStr <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblSoilWt"
                                    If frm_01_MainAppForm.TheCulvert.Materials.dblSoilWtIO <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblSoilIntFricAng"
                                    If frm_01_MainAppForm.TheCulvert.Materials.dblSoilIntFricAng <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblPvmtWt"
                                    If frm_01_MainAppForm.TheCulvert.Materials.dblPvmtWtIO <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblWaterWt"
                                    If frm_01_MainAppForm.TheCulvert.Materials.dblWaterWtIO <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblSoilStructFactorTrench"
                                    If frm_01_MainAppForm.TheCulvert.Materials.dblSoilStructFactorTrench <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblFillInterFactor"
                                    If frm_01_MainAppForm.TheCulvert.Materials.dblFillInterFactor <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' dblReinfYieldStr and iReinfGrade are compared separately, and no
                                ' rule ties one to the other. File and memory that hold the same
                                ' pair match, whatever that pair is.
                                Case "dblReinfYieldStr"
                                    If frm_01_MainAppForm.TheCulvert.Materials.dblReinfYieldStr <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "iReinfGrade"
                                    ' iReinfGrade is compared against the Double from CDbl, so the
                                    ' saved text is not rounded first.
                                    If frm_01_MainAppForm.TheCulvert.Materials.iReinfGrade <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                ' dblUserSurchargeDepth pairs with dblUserSurchargeDepthIO,
                                ' although it sits among plain members. A case copied from a
                                ' neighbour must add the suffix.
                                Case "dblUserSurchargeDepth"
                                    If frm_01_MainAppForm.TheCulvert.Materials.dblUserSurchargeDepthIO <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblMaxAggSize"
                                    If frm_01_MainAppForm.TheCulvert.Materials.dblMaxAggSize <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblReinfStressLimit"
                                    ' dblReinfStressLimit is compared even when
                                    ' bIsReinfStressLimited is false.
                                    If frm_01_MainAppForm.TheCulvert.Materials.dblReinfStressLimit <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                            End Select

                        ' Text fields are compared against InnerText with no conversion, so &, <
                        ' and > compare as typed. VB string comparison treats Nothing and an empty
                        ' string as equal, so an unset field matches an empty element.
                        Case "cls_ProjectInfo"
                            ' InnerText returns decoded text and joins the text of every
                            ' descendant. A child element inside a text tag therefore has its text
                            ' folded into the compared string rather than skipped, and a CDATA
                            ' value compares by its content.
                            Select Case FirstLevelNode.Name
                                ' Nothing is trimmed. A held "12" and a saved " 12" differ by the
                                ' leading space and report a change.
                                Case "strProjectNum"
                                    If frm_01_MainAppForm.TheCulvert.ProjectInfo.strProjectNum <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "strCounty"
                                    If frm_01_MainAppForm.TheCulvert.ProjectInfo.strCounty <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "strDesignNum"
                                    If frm_01_MainAppForm.TheCulvert.ProjectInfo.strDesignNum <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "strRouteNum"
                                    If frm_01_MainAppForm.TheCulvert.ProjectInfo.strRouteNum <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "strFeatureCrossed"
                                    If frm_01_MainAppForm.TheCulvert.ProjectInfo.strFeatureCrossed <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "strDesignedBy"
                                    If frm_01_MainAppForm.TheCulvert.ProjectInfo.strDesignedBy <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                ' strComments may hold several lines. Its saved text is compared
                                ' with the member character for character, so any difference in
                                ' line endings between the two counts as a change.
                                Case "strComments"
                                    If frm_01_MainAppForm.TheCulvert.ProjectInfo.strComments <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                            End Select

                        ' All eleven clsRatingReinf sections share the same five tags. Each maps
                        ' to the TheCulvert member formed by inserting Rating after the element
                        ' part of the section name. For example, ExtWallBtmCorner maps to
                        ' ExtWallRatingBtmCorner, SlabTopRtWall to SlabRatingTopRtWall and IntWall
                        ' to IntWallRating. A block copied for a new location needs both its case
                        ' label and its member renamed.
                        Case "clsRatingReinf_ExtWallBtmCorner"
                            ' The outer Select has already fixed which member object these five
                            ' cases read. Only the child's tag is chosen here, and a tag outside
                            ' the five is skipped.
                            Select Case FirstLevelNode.Name
                                Case "dblBar1"
                                    ' The tags are named dblBar1 and dblBar2, but they pair with
                                    ' the string members strBar1 and strBar2 and are compared as
                                    ' raw text, not as numbers. A saved 5 and a held 5.0 count as
                                    ' different. dblSpa, dblFlexEff
                                    ' and dblShearEff go through CDbl like the other numeric
                                    ' fields.
                                    If frm_01_MainAppForm.TheCulvert.ExtWallRatingBtmCorner.strBar1 <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "dblBar2"
                                    If frm_01_MainAppForm.TheCulvert.ExtWallRatingBtmCorner.strBar2 <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                ' dblSpa goes through CDbl, so a held 6 matches a saved "6.0"
                                ' here. The two bar strings above compare as text and would not
                                ' treat "6" and "6.0" as equal.
                                Case "dblSpa"
                                    If frm_01_MainAppForm.TheCulvert.ExtWallRatingBtmCorner.dblSpa <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblFlexEff"
                                    If frm_01_MainAppForm.TheCulvert.ExtWallRatingBtmCorner.dblFlexEff <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblShearEff"
                                    If frm_01_MainAppForm.TheCulvert.ExtWallRatingBtmCorner.dblShearEff <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                            End Select

                        ' This block has the same five cases as the one above, and only the member
                        ' object changes. An edit to one block's cases leaves the other ten blocks
                        ' as they were, so a change to the shared layout must be made in each
                        ' block.
                        Case "clsRatingReinf_ExtWallMidHeight"
                            Select Case FirstLevelNode.Name
                                Case "dblBar1"
                                    If frm_01_MainAppForm.TheCulvert.ExtWallRatingMidHeight.strBar1 <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "dblBar2"
                                    If frm_01_MainAppForm.TheCulvert.ExtWallRatingMidHeight.strBar2 <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "dblSpa"
                                    If frm_01_MainAppForm.TheCulvert.ExtWallRatingMidHeight.dblSpa <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblFlexEff"
                                    If frm_01_MainAppForm.TheCulvert.ExtWallRatingMidHeight.dblFlexEff <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblShearEff"
                                    If frm_01_MainAppForm.TheCulvert.ExtWallRatingMidHeight.dblShearEff <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                            End Select

                        Case "clsRatingReinf_ExtWallTopCorner"
                            Select Case FirstLevelNode.Name
                                Case "dblBar1"
                                    If frm_01_MainAppForm.TheCulvert.ExtWallRatingTopCorner.strBar1 <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "dblBar2"
                                    If frm_01_MainAppForm.TheCulvert.ExtWallRatingTopCorner.strBar2 <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "dblSpa"
                                    If frm_01_MainAppForm.TheCulvert.ExtWallRatingTopCorner.dblSpa <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblFlexEff"
                                    If frm_01_MainAppForm.TheCulvert.ExtWallRatingTopCorner.dblFlexEff <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblShearEff"
                                    If frm_01_MainAppForm.TheCulvert.ExtWallRatingTopCorner.dblShearEff <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                            End Select

                        ' The Floor sections are FloorBtmCorner, FloorBtmLtWall and
                        ' FloorBtmRtWall, then FloorTopExt and FloorTopInt. Each reads its own
                        ' member, and a label paired with the wrong Floor member compares one
                        ' location's saved values with another location's values in memory.
                        Case "clsRatingReinf_FloorBtmCorner"
                            Select Case FirstLevelNode.Name
                                Case "dblBar1"
                                    If frm_01_MainAppForm.TheCulvert.FloorRatingBtmCorner.strBar1 <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "dblBar2"
                                    If frm_01_MainAppForm.TheCulvert.FloorRatingBtmCorner.strBar2 <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "dblSpa"
                                    If frm_01_MainAppForm.TheCulvert.FloorRatingBtmCorner.dblSpa <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblFlexEff"
                                    If frm_01_MainAppForm.TheCulvert.FloorRatingBtmCorner.dblFlexEff <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblShearEff"
                                    If frm_01_MainAppForm.TheCulvert.FloorRatingBtmCorner.dblShearEff <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                            End Select

                        ' FloorBtmLtWall and FloorBtmRtWall differ only in Lt and Rt. When one
                        ' block is copied from the other, that pair of letters must change in both
                        ' the label and the member.
                        Case "clsRatingReinf_FloorBtmLtWall"
                            Select Case FirstLevelNode.Name
                                Case "dblBar1"
                                    If frm_01_MainAppForm.TheCulvert.FloorRatingBtmLtWall.strBar1 <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "dblBar2"
                                    If frm_01_MainAppForm.TheCulvert.FloorRatingBtmLtWall.strBar2 <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "dblSpa"
                                    If frm_01_MainAppForm.TheCulvert.FloorRatingBtmLtWall.dblSpa <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblFlexEff"
                                    If frm_01_MainAppForm.TheCulvert.FloorRatingBtmLtWall.dblFlexEff <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblShearEff"
                                    If frm_01_MainAppForm.TheCulvert.FloorRatingBtmLtWall.dblShearEff <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                            End Select

                        Case "clsRatingReinf_FloorBtmRtWall"
                            Select Case FirstLevelNode.Name
                                Case "dblBar1"
                                    If frm_01_MainAppForm.TheCulvert.FloorRatingBtmRtWall.strBar1 <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "dblBar2"
                                    If frm_01_MainAppForm.TheCulvert.FloorRatingBtmRtWall.strBar2 <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "dblSpa"
                                    If frm_01_MainAppForm.TheCulvert.FloorRatingBtmRtWall.dblSpa <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblFlexEff"
                                    If frm_01_MainAppForm.TheCulvert.FloorRatingBtmRtWall.dblFlexEff <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblShearEff"
                                    If frm_01_MainAppForm.TheCulvert.FloorRatingBtmRtWall.dblShearEff <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                            End Select

                        Case "clsRatingReinf_FloorTopExt"
                            Select Case FirstLevelNode.Name
                                Case "dblBar1"
                                    If frm_01_MainAppForm.TheCulvert.FloorRatingTopExt.strBar1 <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "dblBar2"
                                    If frm_01_MainAppForm.TheCulvert.FloorRatingTopExt.strBar2 <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "dblSpa"
                                    If frm_01_MainAppForm.TheCulvert.FloorRatingTopExt.dblSpa <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblFlexEff"
                                    If frm_01_MainAppForm.TheCulvert.FloorRatingTopExt.dblFlexEff <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblShearEff"
                                    If frm_01_MainAppForm.TheCulvert.FloorRatingTopExt.dblShearEff <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                            End Select

                        Case "clsRatingReinf_FloorTopInt"
                            Select Case FirstLevelNode.Name
                                Case "dblBar1"
                                    If frm_01_MainAppForm.TheCulvert.FloorRatingTopInt.strBar1 <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "dblBar2"
                                    If frm_01_MainAppForm.TheCulvert.FloorRatingTopInt.strBar2 <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "dblSpa"
                                    If frm_01_MainAppForm.TheCulvert.FloorRatingTopInt.dblSpa <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblFlexEff"
                                    If frm_01_MainAppForm.TheCulvert.FloorRatingTopInt.dblFlexEff <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblShearEff"
                                    If frm_01_MainAppForm.TheCulvert.FloorRatingTopInt.dblShearEff <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                            End Select

                        ' IntWall is the one section whose member name ends in Rating. Nothing
                        ' follows IntWall in the section name, so Rating is appended.
                        Case "clsRatingReinf_IntWall"
                            Select Case FirstLevelNode.Name
                                Case "dblBar1"
                                    If frm_01_MainAppForm.TheCulvert.IntWallRating.strBar1 <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "dblBar2"
                                    If frm_01_MainAppForm.TheCulvert.IntWallRating.strBar2 <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "dblSpa"
                                    If frm_01_MainAppForm.TheCulvert.IntWallRating.dblSpa <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblFlexEff"
                                    If frm_01_MainAppForm.TheCulvert.IntWallRating.dblFlexEff <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblShearEff"
                                    If frm_01_MainAppForm.TheCulvert.IntWallRating.dblShearEff <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                            End Select

                        ' SlabBtmExt and SlabBtmInt differ only in Ext and Int. A copied block
                        ' must change that word in both its label and its member.
                        Case "clsRatingReinf_SlabBtmExt"
                            Select Case FirstLevelNode.Name
                                Case "dblBar1"
                                    If frm_01_MainAppForm.TheCulvert.SlabRatingBtmExt.strBar1 <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "dblBar2"
                                    If frm_01_MainAppForm.TheCulvert.SlabRatingBtmExt.strBar2 <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "dblSpa"
                                    If frm_01_MainAppForm.TheCulvert.SlabRatingBtmExt.dblSpa <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblFlexEff"
                                    If frm_01_MainAppForm.TheCulvert.SlabRatingBtmExt.dblFlexEff <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblShearEff"
                                    If frm_01_MainAppForm.TheCulvert.SlabRatingBtmExt.dblShearEff <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                            End Select

                        Case "clsRatingReinf_SlabBtmInt"
                            Select Case FirstLevelNode.Name
                                Case "dblBar1"
                                    If frm_01_MainAppForm.TheCulvert.SlabRatingBtmInt.strBar1 <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "dblBar2"
                                    If frm_01_MainAppForm.TheCulvert.SlabRatingBtmInt.strBar2 <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "dblSpa"
                                    If frm_01_MainAppForm.TheCulvert.SlabRatingBtmInt.dblSpa <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblFlexEff"
                                    If frm_01_MainAppForm.TheCulvert.SlabRatingBtmInt.dblFlexEff <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblShearEff"
                                    If frm_01_MainAppForm.TheCulvert.SlabRatingBtmInt.dblShearEff <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                            End Select

                        Case "clsRatingReinf_SlabTopCorner"
                            Select Case FirstLevelNode.Name
                                Case "dblBar1"
                                    If frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner.strBar1 <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "dblBar2"
                                    If frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner.strBar2 <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "dblSpa"
                                    If frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner.dblSpa <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblFlexEff"
                                    If frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner.dblFlexEff <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblShearEff"
                                    If frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner.dblShearEff <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                            End Select

                        Case "clsRatingReinf_SlabTopLtWall"
                            Select Case FirstLevelNode.Name
                                Case "dblBar1"
                                    If frm_01_MainAppForm.TheCulvert.SlabRatingTopLtWall.strBar1 <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "dblBar2"
                                    If frm_01_MainAppForm.TheCulvert.SlabRatingTopLtWall.strBar2 <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "dblSpa"
                                    If frm_01_MainAppForm.TheCulvert.SlabRatingTopLtWall.dblSpa <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblFlexEff"
                                    If frm_01_MainAppForm.TheCulvert.SlabRatingTopLtWall.dblFlexEff <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblShearEff"
                                    If frm_01_MainAppForm.TheCulvert.SlabRatingTopLtWall.dblShearEff <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                            End Select

                        ' SlabTopRtWall is the last section with a case. Any other root child
                        ' name, apart from cls_Vehicle, which is handled after this loop, compares
                        ' nothing.
                        Case "clsRatingReinf_SlabTopRtWall"
                            Select Case FirstLevelNode.Name
                                Case "dblBar1"
                                    If frm_01_MainAppForm.TheCulvert.SlabRatingTopRtWall.strBar1 <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "dblBar2"
                                    If frm_01_MainAppForm.TheCulvert.SlabRatingTopRtWall.strBar2 <> FirstLevelNode.InnerText Then
                                        Return True
                                    End If
                                Case "dblSpa"
                                    If frm_01_MainAppForm.TheCulvert.SlabRatingTopRtWall.dblSpa <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblFlexEff"
                                    If frm_01_MainAppForm.TheCulvert.SlabRatingTopRtWall.dblFlexEff <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblShearEff"
                                    If frm_01_MainAppForm.TheCulvert.SlabRatingTopRtWall.dblShearEff <> CDbl(FirstLevelNode.InnerXml) Then
                                        Return True
                                    End If
                            End Select

                    End Select
                Next FirstLevelNode
                'Parse individual items in cls_Vehicle class
                If mElement.Name = "cls_Vehicle" Then
                    'Increment count of saved vehicles in XML document
                    iNoOfSavedVehicles += 1
                    ' Every in-memory vehicle is tried against this one saved entry, so the work
                    ' is the saved count times the list size times the packets per entry. An empty
                    ' VehicleList skips the body. The entry is still counted as saved, so a saved
                    ' vehicle with nothing in memory ends as a change at the count check below.
                    For Each NextVehicle As cls_Vehicle In frm_01_MainAppForm.TheCulvert.VehicleList
                        'Loop through XML nodes and sub-nodes
                        For Each Packet As Xml.XmlNode In mElement
                            ' Packets are compared in document order against the in-memory vehicle
                            ' currently being tried, which is why the position of strVehicleName
                            ' decides which vehicle the later packets are checked against.
                            Select Case Packet.Name
                                'Compare values for each variable with that currently present in Vehicle List
                                Case "strVehicleName"
                                    ' A name match is the only thing that pairs a saved entry with
                                    ' an in-memory vehicle. The count rises once per matching
                                    ' pair, not once per saved entry. If two in-memory vehicles
                                    ' share a name, one saved entry under that name raises the
                                    ' count by two.
                                    If NextVehicle.strVehicleName = Packet.InnerText Then
                                        'Increment count of recognized vehicles
                                        iNoOfRecognizedVehicles = iNoOfRecognizedVehicles + 1
                                    Else
                                        ' Exit For leaves only the packet loop, so the walk moves
                                        ' on to the next in-memory vehicle and the rest of this
                                        ' saved entry is not compared with the one whose name
                                        ' differed. This only guards the packets that come after
                                        ' strVehicleName in the saved entry. A packet placed
                                        ' before it has already been compared against every
                                        ' in-memory vehicle, named or not. With vehicles A and B
                                        ' in memory and a saved entry for B that lists iNoOfAxles
                                        ' first, A's axle count is compared with B's and can
                                        ' return True when nothing was edited. Each cls_Vehicle
                                        ' element therefore needs strVehicleName as its first
                                        ' child. An entry with no strVehicleName at all has every
                                        ' packet compared against every in-memory vehicle.
                                        Exit For 'Quit evaluating if string comparison is not true
                                    End If
                                ' This case is reached for a vehicle only after strVehicleName has
                                ' matched it, or when the entry puts iNoOfAxles before its name. A
                                ' held 3 matches a saved "3" or "3.0".
                                Case "iNoOfAxles"
                                    ' iNoOfAxles is compared as a Double. The number of axle tags
                                    ' in the entry is not checked against it, so axle tags past
                                    ' the axle count are still compared.
                                    If NextVehicle.iNoOfAxles <> CDbl(Packet.InnerXml) Then
                                        ' Returning here skips the rest of the vehicle walk and
                                        ' the count check. A later missing or extra vehicle is not
                                        ' examined.
                                        Return True
                                    End If
                                Case "strVehicleType"
                                    ' The vehicle type is compared as raw text, with no
                                    ' trimming or conversion.
                                    If NextVehicle.strVehicleType <> Packet.InnerText Then
                                        Return True
                                    End If
                                Case "bIsLiveLoadItem"
                                    ' The three vehicle flags go through String2Boolean, as the
                                    ' option flags do.
                                    If NextVehicle.bIsLiveLoadItem <> String2Boolean(Packet.InnerXml) Then
                                        Return True
                                    End If
                                ' bIsCodeVehicle is compared on its own. No rule links it to
                                ' bIsInternalVehicle or bIsLiveLoadItem here.
                                Case "bIsCodeVehicle"
                                    If NextVehicle.bIsCodeVehicle <> String2Boolean(Packet.InnerXml) Then
                                        Return True
                                    End If
                                Case "bIsInternalVehicle"
                                    If NextVehicle.bIsInternalVehicle <> String2Boolean(Packet.InnerXml) Then
                                        Return True
                                    End If
                                Case "dblAxle01_Weight"
                                    ' Axle tag number n maps to array index n - 1, so
                                    ' dblAxle01_Weight reads index 0 and dblAxle10_Spacing reads
                                    ' index 9. Weight n and spacing n share that index. Only axle
                                    ' tags present in the file are compared. An index outside the
                                    ' in-memory array throws into the Catch. Axle values are
                                    ' converted through String2Single, not CDbl.
                                    If NextVehicle.dblAxleWeightsIO(0) <> String2Single(Packet.InnerXml, 0.0F, False) Then
                                        Return True
                                    End If
                                ' Spacing n and weight n read the same index of two different
                                ' arrays. A case copied from a weight tag must switch the array
                                ' and keep the index.
                                Case "dblAxle01_Spacing"
                                    If NextVehicle.dblAxleSpacingIO(0) <> String2Single(Packet.InnerXml, 0.0F, False) Then
                                        Return True
                                    End If
                                ' Axle 02 reads index 1. If String2Single returns a Single and the
                                ' array holds Doubles, the Single is widened before the test. A
                                ' held 0.1 and a saved "0.1" then differ, since 0.1 as a Single
                                ' widens to about 0.100000001490116.
                                Case "dblAxle02_Weight"
                                    If NextVehicle.dblAxleWeightsIO(1) <> String2Single(Packet.InnerXml, 0.0F, False) Then
                                        Return True
                                    End If
                                Case "dblAxle02_Spacing"
                                    If NextVehicle.dblAxleSpacingIO(1) <> String2Single(Packet.InnerXml, 0.0F, False) Then
                                        Return True
                                    End If
                                ' Only two-digit axle numbers have cases. A file that writes
                                ' dblAxle3_Weight without the leading zero matches no case, and
                                ' that value is skipped.
                                Case "dblAxle03_Weight"
                                    If NextVehicle.dblAxleWeightsIO(2) <> String2Single(Packet.InnerXml, 0.0F, False) Then
                                        Return True
                                    End If
                                Case "dblAxle03_Spacing"
                                    If NextVehicle.dblAxleSpacingIO(2) <> String2Single(Packet.InnerXml, 0.0F, False) Then
                                        Return True
                                    End If
                                Case "dblAxle04_Weight"
                                    If NextVehicle.dblAxleWeightsIO(3) <> String2Single(Packet.InnerXml, 0.0F, False) Then
                                        Return True
                                    End If
                                Case "dblAxle04_Spacing"
                                    If NextVehicle.dblAxleSpacingIO(3) <> String2Single(Packet.InnerXml, 0.0F, False) Then
                                        Return True
                                    End If
                                Case "dblAxle05_Weight"
                                    If NextVehicle.dblAxleWeightsIO(4) <> String2Single(Packet.InnerXml, 0.0F, False) Then
                                        Return True
                                    End If
                                Case "dblAxle05_Spacing"
                                    If NextVehicle.dblAxleSpacingIO(4) <> String2Single(Packet.InnerXml, 0.0F, False) Then
                                        Return True
                                    End If
                                Case "dblAxle06_Weight"
                                    If NextVehicle.dblAxleWeightsIO(5) <> String2Single(Packet.InnerXml, 0.0F, False) Then
                                        Return True
                                    End If
                                Case "dblAxle06_Spacing"
                                    If NextVehicle.dblAxleSpacingIO(5) <> String2Single(Packet.InnerXml, 0.0F, False) Then
                                        Return True
                                    End If
                                Case "dblAxle07_Weight"
                                    If NextVehicle.dblAxleWeightsIO(6) <> String2Single(Packet.InnerXml, 0.0F, False) Then
                                        Return True
                                    End If
                                Case "dblAxle07_Spacing"
                                    If NextVehicle.dblAxleSpacingIO(6) <> String2Single(Packet.InnerXml, 0.0F, False) Then
                                        Return True
                                    End If
                                Case "dblAxle08_Weight"
                                    If NextVehicle.dblAxleWeightsIO(7) <> String2Single(Packet.InnerXml, 0.0F, False) Then
                                        Return True
                                    End If
                                Case "dblAxle08_Spacing"
                                    If NextVehicle.dblAxleSpacingIO(7) <> String2Single(Packet.InnerXml, 0.0F, False) Then
                                        Return True
                                    End If
                                Case "dblAxle09_Weight"
                                    If NextVehicle.dblAxleWeightsIO(8) <> String2Single(Packet.InnerXml, 0.0F, False) Then
                                        Return True
                                    End If
                                Case "dblAxle09_Spacing"
                                    If NextVehicle.dblAxleSpacingIO(8) <> String2Single(Packet.InnerXml, 0.0F, False) Then
                                        Return True
                                    End If
                                ' Axle 10 is the highest axle with a case. A dblAxle11 tag in the
                                ' file is skipped without notice, and any axle held in memory past
                                ' index 9 is never read.
                                Case "dblAxle10_Weight"
                                    If NextVehicle.dblAxleWeightsIO(9) <> String2Single(Packet.InnerXml, 0.0F, False) Then
                                        Return True
                                    End If
                                ' This is the last packet case. Unknown tags in a vehicle entry
                                ' fall past this Select and are skipped, and the walk moves on to
                                ' the next packet.
                                Case "dblAxle10_Spacing"
                                    If NextVehicle.dblAxleSpacingIO(9) <> String2Single(Packet.InnerXml, 0.0F, False) Then
                                        Return True
                                    End If
                            End Select
                        Next Packet
                    Next NextVehicle
                End If
            Next mElement

            'Check for cases where the saved vehicles count does not match what is in the current pg mem
            If iNoOfSavedVehicles > iNoOfActualVehicles Then
                ' Reached only when every compared field matched. With A, B and C in memory and A,
                ' B in the file, saved is 2 and recognized is 2, and 2 < 3 reports the missing C.
                ' With A and B in memory and A, B, C in the file, saved 3 > 2 reports the extra
                ' entry. With A and B in memory and A, C in the file, saved 2 is not above 2, but
                ' only A is recognized, and 1 < 2 reports the renamed vehicle. When both lists are
                ' empty all three counts stay at 0 and the function returns False.
                Return True                               'Return true that data has changed
            ElseIf iNoOfRecognizedVehicles < iNoOfActualVehicles Then
                'Some vehicles are missing
                Return True
            End If

        Catch ex As Exception
            ' A missing file, XML that does not parse, a value CDbl cannot convert, or an axle tag
            ' whose index falls outside its array counts as changed, so the caller still offers to
            ' save.
            MsgBox("Program error.  " & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "CulvertCalc Program Error")
            ' MsgBox is modal, so the caller gets True only after the box is closed. Every failure
            ' inside the Try, from loading the file to the last comparison, takes this one path,
            ' and nothing is retried. The earlier default of False is not used here.
            Return True

        End Try
    End Function

End Module
