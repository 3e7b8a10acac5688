' Saves the current culvert model's inputs as an indented UTF-8 XML document. All values are read
' from the culvert object held by the main application form and written in one pass through a
' single XmlTextWriter. The root ProjectFile element holds one child element per input group, in a
' fixed order: concrete cover, options, geometry, live load, load factors, materials, project
' info, fourteen rating reinforcement locations, and then one element per vehicle. Each value is
' turned into text with CStr or Boolean2String at the moment it is written, so the file shows the
' model state at the time of the call. Nothing is kept between calls.
Option Strict Off
Option Explicit On
Partial Module FileIO

    ''' <summary>
    ''' Writes FileName as XML, not as plain ASCII text. The method only reads TheCulvert and its
    ''' sub-objects and never changes them. Every sub-object it touches must be non-null, or a
    ''' NullReferenceException stops the write partway. No Try/Finally surrounds the writer, so any
    ''' exception leaves the method before Close is reached. The file on disk is then left
    ''' incomplete and the writer stays open.
    ''' </summary>
    Public Sub WriteInputParameters(ByVal FileName As String)

        'This subroutine is write user input parameters to an ASCII text file.

        Dim fs As New System.Xml.XmlTextWriter(FileName, System.Text.Encoding.UTF8)
        ' Indented output puts each element on its own line under its parent, so the file can be
        ' read and edited by hand. This only changes the whitespace between elements, never the
        ' text inside them.
        fs.Formatting = System.Xml.Formatting.Indented

        ' Writes the XML declaration with standalone="no". It has to come before any element,
        ' because XmlTextWriter will not accept a declaration once content has been written.
        fs.WriteStartDocument(False)

        ' Single root element. Every group below is nested inside it until the matching
        ' WriteEndElement after the vehicle loop, which keeps the document to one root as XML
        ' requires.
        fs.WriteStartElement("ProjectFile")

        'Write the data dealing with concrete cover to the file
        fs.WriteStartElement("cls_ConcreteCover")
        ' CStr formats a Double with the current culture. For example, 1.5 is saved as "1.5" under
        ' a culture that uses a period and as "1,5" under one that uses a comma. Any code that
        ' reads these values back must parse them with the same culture rules, or the numbers will
        ' be misread.
        fs.WriteElementString("dblEdgeClTypical", CStr(frm_01_MainAppForm.TheCulvert.ConcreteCover.dblEdgeClTypical))
        ' The cover values are written one by one in a fixed order. The element names act as the
        ' keys in the saved file, so renaming a string here changes the file format, not just this
        ' code.
        fs.WriteElementString("dblEdgeClTopOfSlab", CStr(frm_01_MainAppForm.TheCulvert.ConcreteCover.dblEdgeClTopOfSlab))
        fs.WriteElementString("dblEdgeClTopOfFloor", CStr(frm_01_MainAppForm.TheCulvert.ConcreteCover.dblEdgeClTopOfFloor))
        fs.WriteElementString("dblEdgeClBottomOfFloor", CStr(frm_01_MainAppForm.TheCulvert.ConcreteCover.dblEdgeClBottomOfFloor))
        fs.WriteElementString("dblEndClVertBarTop", CStr(frm_01_MainAppForm.TheCulvert.ConcreteCover.dblEndClVertBarTop))
        fs.WriteElementString("dblEndClVertBarBottom", CStr(frm_01_MainAppForm.TheCulvert.ConcreteCover.dblEndClVertBarBottom))
        fs.WriteElementString("dblEndClTransvBar", CStr(frm_01_MainAppForm.TheCulvert.ConcreteCover.dblEndClTransvBar))
        ' WriteEndElement always closes the element opened most recently. The trailing remark
        ' shows which one is meant here. A Start without its matching End would push every later
        ' group inside the wrong parent.
        fs.WriteEndElement()  ', "cls_ConcreteCover"

        'Write the culvert options data
        fs.WriteStartElement("cls_CulvOptions")
        ' The option flags go through the Boolean2String helper, not CStr. Their text form is
        ' therefore set by that helper, and a reader must accept whatever form it produces.
        ' Vehicle flags further down use CStr instead.
        fs.WriteElementString("bIsInstallConditionEmbank", Boolean2String(frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsInstallConditionEmbank))
        ' Element names copy the property names exactly, spelling included. Correcting a spelling
        ' here would change the key written to every new file.
        fs.WriteElementString("bIsBacfillCompacted", Boolean2String(frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsBacfillCompacted))
        fs.WriteElementString("bIsLLSoilPressDistribTriangular", Boolean2String(frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsLLSoilPressDistribTriangular))
        fs.WriteElementString("bIsOverlappingAxleLoadsMerged", Boolean2String(frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsOverlappingAxleLoadsMerged))
        fs.WriteElementString("bIsLLDistribParallelToSpan", Boolean2String(frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsLLDistribParallelToSpan))
        fs.WriteElementString("bIsDisappearingAxleEffectUsed", Boolean2String(frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsDisappearingAxleEffectUsed))
        fs.WriteElementString("bIsIMApplied", Boolean2String(frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsIMApplied))
        fs.WriteElementString("bIsLaneLoadApplied", Boolean2String(frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsLaneLoadApplied))
        fs.WriteElementString("bIsWaterLoadApplied", Boolean2String(frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsWaterLoadApplied))
        fs.WriteElementString("bIsConstSurchargeDepthUsed", Boolean2String(frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsConstSurchargeDepthUsed))
        ' Every option is written whether or not it applies, so the file always holds the complete
        ' options set, one element per flag.
        fs.WriteElementString("bIsDesignForMultipleFillHeights", Boolean2String(frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsDesignForMultipleFillHeights))
        fs.WriteElementString("bIsLLNeglectedForDeepFills", Boolean2String(frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsLLNeglectedForDeepFills))
        fs.WriteElementString("bIsIntWallThickSameAsExt", Boolean2String(frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsIntWallThickSameAsExt))
        fs.WriteElementString("bIsVariableAxleSpacingUsed", Boolean2String(frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsVariableAxleSpacingUsed))
        fs.WriteElementString("bIsShearCapPerMCFT", Boolean2String(frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsShearCapPerMCFT))
        fs.WriteElementString("bIsShearCapPerSimple", Boolean2String(frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsShearCapPerSimple))
        fs.WriteElementString("bIsShearCritSectLocatBasedOnFillDepth", Boolean2String(frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsShearCritSectLocatBasedOnFillDepth))
        fs.WriteElementString("bIsDefaultWallThicknessUsed", Boolean2String(frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsDefaultWallThicknessUsed))
        ' The design/analysis mode flag is saved like any other option. Nothing in this method
        ' branches on it, so the same elements are written in every mode.
        fs.WriteElementString("bIsProgramInDesignMode", Boolean2String(frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsProgramInDesignMode))
        fs.WriteElementString("bIsFlexCritSectionInHaunch", Boolean2String(frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsFlexCritSectionInHaunch))
        fs.WriteElementString("bIsAxialLoadInWallsNeglected", Boolean2String(frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsAxialLoadInWallsNeglected))
        fs.WriteElementString("bIsRatingMethodLRFR", Boolean2String(frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsRatingMethodLRFR))
        fs.WriteElementString("bIsOfficeLoadingUsed", Boolean2String(frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsOfficeLoadingUsed))
        fs.WriteElementString("bIsReinfStressLimited", Boolean2String(frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsReinfStressLimited))
        fs.WriteElementString("bIsLLDistPerLRFD5thEd", Boolean2String(frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsLLDistPerLRFD5thEd))
        fs.WriteElementString("bIsShearCapacityExcluded", Boolean2String(frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsShearCapacityExcluded))
        fs.WriteElementString("bIsInputInEnglishUnits", Boolean2String(frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsInputInEnglishUnits))
        fs.WriteElementString("bIsWallHinged", Boolean2String(frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsWallHinged))
        ' Ends the options group. Geometry values that follow are siblings of it under
        ' ProjectFile, not children.
        fs.WriteEndElement()  ', "cls_CulvOptions"

        'Write geometry data
        fs.WriteStartElement("cls_Geometry")
        ' iNoOfCells is an integer, so CStr writes plain digits with no decimal separator. Culture
        ' only affects the Double values in this group.
        fs.WriteElementString("iNoOfCells", CStr(frm_01_MainAppForm.TheCulvert.Geometry.iNoOfCells))
        ' Several geometry properties end in IO but are written under the name without that
        ' suffix. For example, dblCellSpanIO is saved as "dblCellSpan". A search for the property
        ' name will not find the element name, so the two must be matched by hand when adding
        ' fields.
        fs.WriteElementString("dblCellSpan", CStr(frm_01_MainAppForm.TheCulvert.Geometry.dblCellSpanIO))
        fs.WriteElementString("dblCellHeight", CStr(frm_01_MainAppForm.TheCulvert.Geometry.dblCellHeightIO))
        fs.WriteElementString("dblBarrelLength", CStr(frm_01_MainAppForm.TheCulvert.Geometry.dblBarrelLengthIO))
        ' The minimum member thicknesses are written as stored, with no check against
        ' dblMaxMembThick or against each other.
        fs.WriteElementString("dblMinSlabThick", CStr(frm_01_MainAppForm.TheCulvert.Geometry.dblMinSlabThick))
        fs.WriteElementString("dblMinFloorThick", CStr(frm_01_MainAppForm.TheCulvert.Geometry.dblMinFloorThick))
        fs.WriteElementString("dblMinExtWallThick", CStr(frm_01_MainAppForm.TheCulvert.Geometry.dblMinExtWallThick))
        fs.WriteElementString("dblMinIntWallThick", CStr(frm_01_MainAppForm.TheCulvert.Geometry.dblMinIntWallThick))
        fs.WriteElementString("dblIntegralWearThick", CStr(frm_01_MainAppForm.TheCulvert.Geometry.dblIntegralWearThick))
        fs.WriteElementString("dblMudMatThick", CStr(frm_01_MainAppForm.TheCulvert.Geometry.dblMudMatThick))
        fs.WriteElementString("dblHaunch", CStr(frm_01_MainAppForm.TheCulvert.Geometry.dblHaunch))
        fs.WriteElementString("dblTroughHeight", CStr(frm_01_MainAppForm.TheCulvert.Geometry.dblTroughHeight))
        fs.WriteElementString("dblTroughLength", CStr(frm_01_MainAppForm.TheCulvert.Geometry.dblTroughLength))
        fs.WriteElementString("dblTroughTaperLength", CStr(frm_01_MainAppForm.TheCulvert.Geometry.dblTroughTaperLength))
        fs.WriteElementString("dblFloorExtension", CStr(frm_01_MainAppForm.TheCulvert.Geometry.dblFloorExtension))
        fs.WriteElementString("dblPvmtThick", CStr(frm_01_MainAppForm.TheCulvert.Geometry.dblPvmtThick))
        ' Fill depth and the minimum, maximum and increment fill heights are all written
        ' unconditionally, whatever bIsDesignForMultipleFillHeights holds. The file therefore
        ' always carries both sets of values.
        fs.WriteElementString("dblFillDepth", CStr(frm_01_MainAppForm.TheCulvert.Geometry.dblFillDepthIO))
        fs.WriteElementString("dblMinFillHeight", CStr(frm_01_MainAppForm.TheCulvert.Geometry.dblMinFillHeightIO))
        fs.WriteElementString("dblMaxFillHeight", CStr(frm_01_MainAppForm.TheCulvert.Geometry.dblMaxFillHeightIO))
        fs.WriteElementString("dblIncFillHeight", CStr(frm_01_MainAppForm.TheCulvert.Geometry.dblIncFillHeightIO))
        fs.WriteElementString("dblWaterHead", CStr(frm_01_MainAppForm.TheCulvert.Geometry.dblWaterHeadIO))
        ' dblMaxMembThick has no IO suffix, so its element name and property name are the same.
        fs.WriteElementString("dblMaxMembThick", CStr(frm_01_MainAppForm.TheCulvert.Geometry.dblMaxMembThick))
        ' Ends the geometry group. Twenty-two values sit inside it.
        fs.WriteEndElement()  ', "cls_Geometry"

        'Write live load parameters
        fs.WriteStartElement("cls_LiveLoad")
        ' Live load mixes an integer field with Doubles. As in geometry, dblMaxFillDepthIMIO and
        ' dblAxleSpacingIncrementIO are written under names with the IO suffix dropped.
        fs.WriteElementString("iMaxPercentIM", CStr(frm_01_MainAppForm.TheCulvert.LiveLoad.iMaxPercentIM))
        fs.WriteElementString("dblPercentIM", CStr(frm_01_MainAppForm.TheCulvert.LiveLoad.dblPercentIM))
        fs.WriteElementString("dblMaxFillDepthIM", CStr(frm_01_MainAppForm.TheCulvert.LiveLoad.dblMaxFillDepthIMIO))
        fs.WriteElementString("dblMaxStepDist", CStr(frm_01_MainAppForm.TheCulvert.LiveLoad.dblMaxStepDist))
        fs.WriteElementString("dblTirePatchLength", CStr(frm_01_MainAppForm.TheCulvert.LiveLoad.dblTirePatchLength))
        fs.WriteElementString("dblTirePatchWidth", CStr(frm_01_MainAppForm.TheCulvert.LiveLoad.dblTirePatchWidth))
        fs.WriteElementString("dblAxleSpacingIncrement", CStr(frm_01_MainAppForm.TheCulvert.LiveLoad.dblAxleSpacingIncrementIO))
        ' Ends the live load group.
        fs.WriteEndElement()  ', "cls_LiveLoad"

        'Write load factor parameters
        fs.WriteStartElement("cls_LoadFactors")
        ' The load factors are one flat list with no sub-elements. Each of DC, DW, EH and EV gets
        ' Strength1 and Strength2 values, each with a Max and Min Gamma and a Max and Min Eta,
        ' followed by one Service1 Gamma. That makes nine elements per load type.
        fs.WriteElementString("dblStrength1_DC_MaxGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DC_MaxGamma))
        fs.WriteElementString("dblStrength1_DC_MinGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DC_MinGamma))
        fs.WriteElementString("dblStrength1_DC_MaxEta", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DC_MaxEta))
        fs.WriteElementString("dblStrength1_DC_MinEta", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DC_MinEta))

        ' Strength2 for DC repeats the same four fields as Strength1, so the two limit states are
        ' told apart only by the prefix in the element name.
        fs.WriteElementString("dblStrength2_DC_MaxGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DC_MaxGamma))
        fs.WriteElementString("dblStrength2_DC_MinGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DC_MinGamma))
        fs.WriteElementString("dblStrength2_DC_MaxEta", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DC_MaxEta))
        fs.WriteElementString("dblStrength2_DC_MinEta", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DC_MinEta))

        ' Service1 stores only a single Gamma, with no Max/Min split and no Eta.
        fs.WriteElementString("dblService1_DC_Gamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblService1_DC_Gamma))

        ' DW follows the same nine-value pattern as DC.
        fs.WriteElementString("dblStrength1_DW_MaxGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DW_MaxGamma))
        fs.WriteElementString("dblStrength1_DW_MinGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DW_MinGamma))
        fs.WriteElementString("dblStrength1_DW_MaxEta", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DW_MaxEta))
        fs.WriteElementString("dblStrength1_DW_MinEta", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DW_MinEta))

        fs.WriteElementString("dblStrength2_DW_MaxGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DW_MaxGamma))
        fs.WriteElementString("dblStrength2_DW_MinGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DW_MinGamma))
        fs.WriteElementString("dblStrength2_DW_MaxEta", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DW_MaxEta))
        fs.WriteElementString("dblStrength2_DW_MinEta", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DW_MinEta))

        fs.WriteElementString("dblService1_DW_Gamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblService1_DW_Gamma))

        ' EH follows the same nine-value pattern.
        fs.WriteElementString("dblStrength1_EH_MaxGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EH_MaxGamma))
        fs.WriteElementString("dblStrength1_EH_MinGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EH_MinGamma))
        fs.WriteElementString("dblStrength1_EH_MaxEta", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EH_MaxEta))
        fs.WriteElementString("dblStrength1_EH_MinEta", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EH_MinEta))

        fs.WriteElementString("dblStrength2_EH_MaxGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EH_MaxGamma))
        fs.WriteElementString("dblStrength2_EH_MinGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EH_MinGamma))
        fs.WriteElementString("dblStrength2_EH_MaxEta", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EH_MaxEta))
        fs.WriteElementString("dblStrength2_EH_MinEta", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EH_MinEta))

        fs.WriteElementString("dblService1_EH_Gamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblService1_EH_Gamma))

        ' EV follows the same nine-value pattern.
        fs.WriteElementString("dblStrength1_EV_MaxGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EV_MaxGamma))
        fs.WriteElementString("dblStrength1_EV_MinGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EV_MinGamma))
        fs.WriteElementString("dblStrength1_EV_MaxEta", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EV_MaxEta))
        fs.WriteElementString("dblStrength1_EV_MinEta", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EV_MinEta))

        fs.WriteElementString("dblStrength2_EV_MaxGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EV_MaxGamma))
        fs.WriteElementString("dblStrength2_EV_MinGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EV_MinGamma))
        fs.WriteElementString("dblStrength2_EV_MaxEta", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EV_MaxEta))
        fs.WriteElementString("dblStrength2_EV_MinEta", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EV_MinEta))

        fs.WriteElementString("dblService1_EV_Gamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblService1_EV_Gamma))

        ' LLIM, LS and WA have a single Gamma and Eta for each strength limit state plus a
        ' Service1 Gamma. That is five values each, fewer than the nine used for the permanent
        ' loads above.
        fs.WriteElementString("dblStrength1_LLIM_Gamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_LLIM_Gamma))
        fs.WriteElementString("dblStrength1_LLIM_Eta", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_LLIM_Eta))

        fs.WriteElementString("dblStrength2_LLIM_Gamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_LLIM_Gamma))
        fs.WriteElementString("dblStrength2_LLIM_Eta", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_LLIM_Eta))

        fs.WriteElementString("dblService1_LLIM_Gamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblService1_LLIM_Gamma))

        ' LS uses the same five-value pattern as LLIM.
        fs.WriteElementString("dblStrength1_LS_Gamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_LS_Gamma))
        fs.WriteElementString("dblStrength1_LS_Eta", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_LS_Eta))

        fs.WriteElementString("dblStrength2_LS_Gamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_LS_Gamma))
        fs.WriteElementString("dblStrength2_LS_Eta", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_LS_Eta))

        fs.WriteElementString("dblService1_LS_Gamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblService1_LS_Gamma))

        ' WA uses the same five-value pattern as LLIM.
        fs.WriteElementString("dblStrength1_WA_Gamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_WA_Gamma))
        fs.WriteElementString("dblStrength1_WA_Eta", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_WA_Eta))

        fs.WriteElementString("dblStrength2_WA_Gamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_WA_Gamma))
        fs.WriteElementString("dblStrength2_WA_Eta", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_WA_Eta))

        fs.WriteElementString("dblService1_WA_Gamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblService1_WA_Gamma))

        ' The exposure factors for slab, walls and floor stay inside cls_LoadFactors rather than
        ' in a group of their own.
        fs.WriteElementString("dblExposureFactorSlab", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblExposureFactorSlab))
        fs.WriteElementString("dblExposureFactorWalls", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblExposureFactorWalls))
        fs.WriteElementString("dblExposureFactorFloor", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblExposureFactorFloor))

        'Write load factors for load rating (per the bridge office version 7.7.2010)
        fs.WriteElementString("dblLRFR_Strength1_DC_MaxGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_DC_MaxGamma))
        ' The LRFR values store only Gamma, never Eta, for each of DC, DW, EH and EV under
        ' Strength1 and Strength2. They are still children of cls_LoadFactors, placed after the
        ' design factors.
        fs.WriteElementString("dblLRFR_Strength1_DC_MinGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_DC_MinGamma))

        fs.WriteElementString("dblLRFR_Strength2_DC_MaxGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_DC_MaxGamma))
        fs.WriteElementString("dblLRFR_Strength2_DC_MinGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_DC_MinGamma))

        fs.WriteElementString("dblLRFR_Strength1_DW_MaxGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_DW_MaxGamma))
        fs.WriteElementString("dblLRFR_Strength1_DW_MinGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_DW_MinGamma))

        fs.WriteElementString("dblLRFR_Strength2_DW_MaxGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_DW_MaxGamma))
        fs.WriteElementString("dblLRFR_Strength2_DW_MinGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_DW_MinGamma))

        fs.WriteElementString("dblLRFR_Strength1_EH_MaxGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_EH_MaxGamma))
        fs.WriteElementString("dblLRFR_Strength1_EH_MinGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_EH_MinGamma))

        fs.WriteElementString("dblLRFR_Strength2_EH_MaxGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_EH_MaxGamma))
        fs.WriteElementString("dblLRFR_Strength2_EH_MinGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_EH_MinGamma))

        fs.WriteElementString("dblLRFR_Strength1_EV_MaxGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_EV_MaxGamma))
        fs.WriteElementString("dblLRFR_Strength1_EV_MinGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_EV_MinGamma))

        fs.WriteElementString("dblLRFR_Strength2_EV_MaxGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_EV_MaxGamma))
        fs.WriteElementString("dblLRFR_Strength2_EV_MinGamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_EV_MinGamma))

        ' The live-load rating gammas are not a symmetric set: three Strength1 values are split by
        ' the suffixes Dsn_Inv, Dsn_Opr and Legal, and there is one Strength2 value with the
        ' suffix Permit.
        fs.WriteElementString("dblLRFR_Strength1_LLIM_Gamma_Dsn_Inv", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_LLIM_Gamma_Dsn_Inv))
        fs.WriteElementString("dblLRFR_Strength1_LLIM_Gamma_Dsn_Opr", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_LLIM_Gamma_Dsn_Opr))
        fs.WriteElementString("dblLRFR_Strength1_LLIM_Gamma_Legal", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_LLIM_Gamma_Legal))
        fs.WriteElementString("dblLRFR_Strength2_LLIM_Gamma_Permit", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_LLIM_Gamma_Permit))

        ' The condition and system factors are single values, not split by limit state.
        fs.WriteElementString("dblLRFR_ConditionFactor", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_ConditionFactor))
        fs.WriteElementString("dblLRFR_SystemFactor", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_SystemFactor))

        ' One LFR Gamma is followed by the beta values. EH has a Max and a Min beta, and live load
        ' has Inv and Opr betas.
        fs.WriteElementString("dblLFR_Gamma", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblLFR_Gamma))

        fs.WriteElementString("dblLFR_Beta_DC", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblLFR_Beta_DC))
        fs.WriteElementString("dblLFR_Beta_LLIM_Inv", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblLFR_Beta_LLIM_Inv))
        fs.WriteElementString("dblLFR_Beta_LLIM_Opr", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblLFR_Beta_LLIM_Opr))
        fs.WriteElementString("dblLFR_Beta_EV", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblLFR_Beta_EV))
        fs.WriteElementString("dblLFR_Beta_MaxEH", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblLFR_Beta_MaxEH))
        fs.WriteElementString("dblLFR_Beta_MinEH", CStr(frm_01_MainAppForm.TheCulvert.LoadFactors.dblLFR_Beta_MinEH))

        ' Closes cls_LoadFactors. The order of the elements above is the order they appear in the
        ' file.
        fs.WriteEndElement()  ', "cls_LoadFactors"

        'Write material properties data
        fs.WriteStartElement("cls_Materials")
        ' Weight properties ending in IO are saved without the suffix, the same convention used in
        ' geometry.
        fs.WriteElementString("dblConcWt", CStr(frm_01_MainAppForm.TheCulvert.Materials.dblConcWtIO))
        fs.WriteElementString("dblConcCompStr", CStr(frm_01_MainAppForm.TheCulvert.Materials.dblConcCompStr))
        fs.WriteElementString("dblSoilWt", CStr(frm_01_MainAppForm.TheCulvert.Materials.dblSoilWtIO))
        fs.WriteElementString("dblSoilIntFricAng", CStr(frm_01_MainAppForm.TheCulvert.Materials.dblSoilIntFricAng))
        fs.WriteElementString("dblPvmtWt", CStr(frm_01_MainAppForm.TheCulvert.Materials.dblPvmtWtIO))
        fs.WriteElementString("dblWaterWt", CStr(frm_01_MainAppForm.TheCulvert.Materials.dblWaterWtIO))
        fs.WriteElementString("dblSoilStructFactorTrench", CStr(frm_01_MainAppForm.TheCulvert.Materials.dblSoilStructFactorTrench))
        fs.WriteElementString("dblFillInterFactor", CStr(frm_01_MainAppForm.TheCulvert.Materials.dblFillInterFactor))
        fs.WriteElementString("dblReinfYieldStr", CStr(frm_01_MainAppForm.TheCulvert.Materials.dblReinfYieldStr))
        ' iReinfGrade is written as integer digits next to dblReinfYieldStr. Both are saved, with
        ' no check that they agree.
        fs.WriteElementString("iReinfGrade", CStr(frm_01_MainAppForm.TheCulvert.Materials.iReinfGrade))
        fs.WriteElementString("dblUserSurchargeDepth", CStr(frm_01_MainAppForm.TheCulvert.Materials.dblUserSurchargeDepthIO))
        fs.WriteElementString("dblMaxAggSize", CStr(frm_01_MainAppForm.TheCulvert.Materials.dblMaxAggSize))
        ' dblReinfStressLimit is saved whether or not bIsReinfStressLimited is set.
        fs.WriteElementString("dblReinfStressLimit", CStr(frm_01_MainAppForm.TheCulvert.Materials.dblReinfStressLimit))
        ' Ends the materials group.
        fs.WriteEndElement()  ', "cls_Materials"

        ' Project info strings are written with no conversion. XmlTextWriter escapes characters
        ' such as < and & in element text, so any user text still produces well-formed XML. A
        ' Nothing or empty string becomes an empty element, and the file cannot tell the two
        ' apart.
        fs.WriteStartElement("cls_ProjectInfo")
        fs.WriteElementString("strProjectNum", frm_01_MainAppForm.TheCulvert.ProjectInfo.strProjectNum)
        fs.WriteElementString("strCounty", frm_01_MainAppForm.TheCulvert.ProjectInfo.strCounty)
        fs.WriteElementString("strDesignNum", frm_01_MainAppForm.TheCulvert.ProjectInfo.strDesignNum)
        fs.WriteElementString("strRouteNum", frm_01_MainAppForm.TheCulvert.ProjectInfo.strRouteNum)
        fs.WriteElementString("strFeatureCrossed", frm_01_MainAppForm.TheCulvert.ProjectInfo.strFeatureCrossed)
        fs.WriteElementString("strDesignedBy", frm_01_MainAppForm.TheCulvert.ProjectInfo.strDesignedBy)
        ' The free-text comments are written as one element's text. Indenting does not change what
        ' is inside that text.
        fs.WriteElementString("strComments", frm_01_MainAppForm.TheCulvert.ProjectInfo.strComments)
        fs.WriteEndElement()  ', "cls_ProjectInfo"

        'Write the ext wall bottom corner rating reinf data
        fs.WriteStartElement("clsRatingReinf_ExtWallBtmCorner")
        ' Each rating location writes elements named dblBar1 and dblBar2, but the values come from
        ' the string properties strBar1 and strBar2 with no conversion. The file holds exactly the
        ' text those properties contain, not a number formatted by CStr.
        fs.WriteElementString("dblBar1", frm_01_MainAppForm.TheCulvert.ExtWallRatingBtmCorner.strBar1)
        fs.WriteElementString("dblBar2", frm_01_MainAppForm.TheCulvert.ExtWallRatingBtmCorner.strBar2)
        ' Spacing and the two efficiency values are true Doubles and follow the culture-dependent
        ' CStr formatting.
        fs.WriteElementString("dblSpa", CStr(frm_01_MainAppForm.TheCulvert.ExtWallRatingBtmCorner.dblSpa))
        fs.WriteElementString("dblFlexEff", CStr(frm_01_MainAppForm.TheCulvert.ExtWallRatingBtmCorner.dblFlexEff))
        fs.WriteElementString("dblShearEff", CStr(frm_01_MainAppForm.TheCulvert.ExtWallRatingBtmCorner.dblShearEff))
        ' The same five child names repeat in all fourteen rating elements. Only the parent
        ' element name separates one location from another, so the parent names must stay unique.
        fs.WriteEndElement()  ', "clsRatingReinf_ExtWallBtmCorner"

        'Write the ext wall mid height rating reinf data
        fs.WriteStartElement("clsRatingReinf_ExtWallMidHeight")
        ' Mid-height of the exterior wall uses the same five-field layout as the bottom corner.
        fs.WriteElementString("dblBar1", frm_01_MainAppForm.TheCulvert.ExtWallRatingMidHeight.strBar1)
        fs.WriteElementString("dblBar2", frm_01_MainAppForm.TheCulvert.ExtWallRatingMidHeight.strBar2)
        fs.WriteElementString("dblSpa", CStr(frm_01_MainAppForm.TheCulvert.ExtWallRatingMidHeight.dblSpa))
        fs.WriteElementString("dblFlexEff", CStr(frm_01_MainAppForm.TheCulvert.ExtWallRatingMidHeight.dblFlexEff))
        fs.WriteElementString("dblShearEff", CStr(frm_01_MainAppForm.TheCulvert.ExtWallRatingMidHeight.dblShearEff))
        fs.WriteEndElement()  ', "clsRatingReinf_ExtWallMidHeight"

        'Write the ext wall top corner rating reinf data
        fs.WriteStartElement("clsRatingReinf_ExtWallTopCorner")
        ' Top corner of the exterior wall uses the same five-field layout.
        fs.WriteElementString("dblBar1", frm_01_MainAppForm.TheCulvert.ExtWallRatingTopCorner.strBar1)
        fs.WriteElementString("dblBar2", frm_01_MainAppForm.TheCulvert.ExtWallRatingTopCorner.strBar2)
        fs.WriteElementString("dblSpa", CStr(frm_01_MainAppForm.TheCulvert.ExtWallRatingTopCorner.dblSpa))
        fs.WriteElementString("dblFlexEff", CStr(frm_01_MainAppForm.TheCulvert.ExtWallRatingTopCorner.dblFlexEff))
        fs.WriteElementString("dblShearEff", CStr(frm_01_MainAppForm.TheCulvert.ExtWallRatingTopCorner.dblShearEff))
        fs.WriteEndElement()  ', "clsRatingReinf_ExtWallTopCorner"

        'Write the floor bottom corner rating reinf data
        fs.WriteStartElement("clsRatingReinf_FloorBtmCorner")
        ' The floor locations follow in the order bottom corner, bottom at left wall, bottom at
        ' right wall, top exterior, top interior. Each uses the same five fields.
        fs.WriteElementString("dblBar1", frm_01_MainAppForm.TheCulvert.FloorRatingBtmCorner.strBar1)
        fs.WriteElementString("dblBar2", frm_01_MainAppForm.TheCulvert.FloorRatingBtmCorner.strBar2)
        fs.WriteElementString("dblSpa", CStr(frm_01_MainAppForm.TheCulvert.FloorRatingBtmCorner.dblSpa))
        fs.WriteElementString("dblFlexEff", CStr(frm_01_MainAppForm.TheCulvert.FloorRatingBtmCorner.dblFlexEff))
        fs.WriteElementString("dblShearEff", CStr(frm_01_MainAppForm.TheCulvert.FloorRatingBtmCorner.dblShearEff))
        fs.WriteEndElement()  ', "clsRatingReinf_FloorBtmCorner"

        'Write the floor bottom left wall rating reinf data
        fs.WriteStartElement("clsRatingReinf_FloorBtmLtWall")
        ' Left-wall position of the floor bottom. Its right-wall pair follows, written the same
        ' way.
        fs.WriteElementString("dblBar1", frm_01_MainAppForm.TheCulvert.FloorRatingBtmLtWall.strBar1)
        fs.WriteElementString("dblBar2", frm_01_MainAppForm.TheCulvert.FloorRatingBtmLtWall.strBar2)
        fs.WriteElementString("dblSpa", CStr(frm_01_MainAppForm.TheCulvert.FloorRatingBtmLtWall.dblSpa))
        fs.WriteElementString("dblFlexEff", CStr(frm_01_MainAppForm.TheCulvert.FloorRatingBtmLtWall.dblFlexEff))
        fs.WriteElementString("dblShearEff", CStr(frm_01_MainAppForm.TheCulvert.FloorRatingBtmLtWall.dblShearEff))
        fs.WriteEndElement()  ', "clsRatingReinf_FloorBtmLtWall"

        'Write the floor bottom right wall rating reinf data
        fs.WriteStartElement("clsRatingReinf_FloorBtmRtWall")
        fs.WriteElementString("dblBar1", frm_01_MainAppForm.TheCulvert.FloorRatingBtmRtWall.strBar1)
        fs.WriteElementString("dblBar2", frm_01_MainAppForm.TheCulvert.FloorRatingBtmRtWall.strBar2)
        fs.WriteElementString("dblSpa", CStr(frm_01_MainAppForm.TheCulvert.FloorRatingBtmRtWall.dblSpa))
        fs.WriteElementString("dblFlexEff", CStr(frm_01_MainAppForm.TheCulvert.FloorRatingBtmRtWall.dblFlexEff))
        fs.WriteElementString("dblShearEff", CStr(frm_01_MainAppForm.TheCulvert.FloorRatingBtmRtWall.dblShearEff))
        fs.WriteEndElement()  ', "clsRatingReinf_FloorBtmRtWall"

        'Write the floor top external rating reinf data
        fs.WriteStartElement("clsRatingReinf_FloorTopExt")
        ' Top exterior and top interior of the floor are written separately, so the file keeps two
        ' independent sets of bars for them.
        fs.WriteElementString("dblBar1", frm_01_MainAppForm.TheCulvert.FloorRatingTopExt.strBar1)
        fs.WriteElementString("dblBar2", frm_01_MainAppForm.TheCulvert.FloorRatingTopExt.strBar2)
        fs.WriteElementString("dblSpa", CStr(frm_01_MainAppForm.TheCulvert.FloorRatingTopExt.dblSpa))
        fs.WriteElementString("dblFlexEff", CStr(frm_01_MainAppForm.TheCulvert.FloorRatingTopExt.dblFlexEff))
        fs.WriteElementString("dblShearEff", CStr(frm_01_MainAppForm.TheCulvert.FloorRatingTopExt.dblShearEff))
        fs.WriteEndElement()  ', "clsRatingReinf_FloorTopExt"

        'Write the floor top internal rating reinf data
        fs.WriteStartElement("clsRatingReinf_FloorTopInt")
        fs.WriteElementString("dblBar1", frm_01_MainAppForm.TheCulvert.FloorRatingTopInt.strBar1)
        fs.WriteElementString("dblBar2", frm_01_MainAppForm.TheCulvert.FloorRatingTopInt.strBar2)
        fs.WriteElementString("dblSpa", CStr(frm_01_MainAppForm.TheCulvert.FloorRatingTopInt.dblSpa))
        fs.WriteElementString("dblFlexEff", CStr(frm_01_MainAppForm.TheCulvert.FloorRatingTopInt.dblFlexEff))
        fs.WriteElementString("dblShearEff", CStr(frm_01_MainAppForm.TheCulvert.FloorRatingTopInt.dblShearEff))
        fs.WriteEndElement()  ', "clsRatingReinf_FloorTopInt"

        'Write the internal wall rating reinf data
        fs.WriteStartElement("clsRatingReinf_IntWall")
        ' The interior wall has a single rating element, unlike the three positions stored for the
        ' exterior wall.
        fs.WriteElementString("dblBar1", frm_01_MainAppForm.TheCulvert.IntWallRating.strBar1)
        fs.WriteElementString("dblBar2", frm_01_MainAppForm.TheCulvert.IntWallRating.strBar2)
        fs.WriteElementString("dblSpa", CStr(frm_01_MainAppForm.TheCulvert.IntWallRating.dblSpa))
        fs.WriteElementString("dblFlexEff", CStr(frm_01_MainAppForm.TheCulvert.IntWallRating.dblFlexEff))
        fs.WriteElementString("dblShearEff", CStr(frm_01_MainAppForm.TheCulvert.IntWallRating.dblShearEff))
        fs.WriteEndElement()  ', "clsRatingReinf_IntWall"

        'Write the slab bottom external rating reinf data
        fs.WriteStartElement("clsRatingReinf_SlabBtmExt")
        ' The slab locations follow in the order bottom exterior, bottom interior, top corner, top
        ' at left wall, top at right wall.
        fs.WriteElementString("dblBar1", frm_01_MainAppForm.TheCulvert.SlabRatingBtmExt.strBar1)
        fs.WriteElementString("dblBar2", frm_01_MainAppForm.TheCulvert.SlabRatingBtmExt.strBar2)
        fs.WriteElementString("dblSpa", CStr(frm_01_MainAppForm.TheCulvert.SlabRatingBtmExt.dblSpa))
        fs.WriteElementString("dblFlexEff", CStr(frm_01_MainAppForm.TheCulvert.SlabRatingBtmExt.dblFlexEff))
        fs.WriteElementString("dblShearEff", CStr(frm_01_MainAppForm.TheCulvert.SlabRatingBtmExt.dblShearEff))
        fs.WriteEndElement()  ', "clsRatingReinf_SlabBtmExt"

        'Write the slab bottom internal rating reinf data
        fs.WriteStartElement("clsRatingReinf_SlabBtmInt")
        fs.WriteElementString("dblBar1", frm_01_MainAppForm.TheCulvert.SlabRatingBtmInt.strBar1)
        fs.WriteElementString("dblBar2", frm_01_MainAppForm.TheCulvert.SlabRatingBtmInt.strBar2)
        fs.WriteElementString("dblSpa", CStr(frm_01_MainAppForm.TheCulvert.SlabRatingBtmInt.dblSpa))
        fs.WriteElementString("dblFlexEff", CStr(frm_01_MainAppForm.TheCulvert.SlabRatingBtmInt.dblFlexEff))
        fs.WriteElementString("dblShearEff", CStr(frm_01_MainAppForm.TheCulvert.SlabRatingBtmInt.dblShearEff))
        fs.WriteEndElement()  ', "clsRatingReinf_SlabBtmInt"

        'Write the slab top corner rating reinf data
        fs.WriteStartElement("clsRatingReinf_SlabTopCorner")
        ' Slab top corner uses the same five-field layout.
        fs.WriteElementString("dblBar1", frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner.strBar1)
        fs.WriteElementString("dblBar2", frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner.strBar2)
        fs.WriteElementString("dblSpa", CStr(frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner.dblSpa))
        fs.WriteElementString("dblFlexEff", CStr(frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner.dblFlexEff))
        fs.WriteElementString("dblShearEff", CStr(frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner.dblShearEff))
        fs.WriteEndElement()  ', "clsRatingReinf_SlabTopCorner"

        'Write the slab top left wall rating reinf data
        fs.WriteStartElement("clsRatingReinf_SlabTopLtWall")
        ' Left-wall and right-wall positions of the slab top are written as separate elements,
        ' like those of the floor bottom.
        fs.WriteElementString("dblBar1", frm_01_MainAppForm.TheCulvert.SlabRatingTopLtWall.strBar1)
        fs.WriteElementString("dblBar2", frm_01_MainAppForm.TheCulvert.SlabRatingTopLtWall.strBar2)
        fs.WriteElementString("dblSpa", CStr(frm_01_MainAppForm.TheCulvert.SlabRatingTopLtWall.dblSpa))
        fs.WriteElementString("dblFlexEff", CStr(frm_01_MainAppForm.TheCulvert.SlabRatingTopLtWall.dblFlexEff))
        fs.WriteElementString("dblShearEff", CStr(frm_01_MainAppForm.TheCulvert.SlabRatingTopLtWall.dblShearEff))
        fs.WriteEndElement()  ', "clsRatingReinf_SlabTopLtWall"

        'Write the slab top right wall rating reinf data
        fs.WriteStartElement("clsRatingReinf_SlabTopRtWall")
        fs.WriteElementString("dblBar1", frm_01_MainAppForm.TheCulvert.SlabRatingTopRtWall.strBar1)
        fs.WriteElementString("dblBar2", frm_01_MainAppForm.TheCulvert.SlabRatingTopRtWall.strBar2)
        fs.WriteElementString("dblSpa", CStr(frm_01_MainAppForm.TheCulvert.SlabRatingTopRtWall.dblSpa))
        fs.WriteElementString("dblFlexEff", CStr(frm_01_MainAppForm.TheCulvert.SlabRatingTopRtWall.dblFlexEff))
        fs.WriteElementString("dblShearEff", CStr(frm_01_MainAppForm.TheCulvert.SlabRatingTopRtWall.dblShearEff))
        ' Ends the last rating location. Everything after this belongs to the vehicle list.
        fs.WriteEndElement()  ', "clsRatingReinf_SlabTopRtWall"

        'Write the data for each vehicle in the culvert's vehicle list
        For Each ThisVehicle As cls_Vehicle In frm_01_MainAppForm.TheCulvert.VehicleList
            ' Opens one cls_Vehicle element per item, in the list's enumeration order. This is the
            ' only group that repeats the same element name as siblings. An empty list writes no
            ' vehicle elements, and the root then closes straight after the rating data.
            fs.WriteStartElement("cls_Vehicle")
            ' Vehicle names and types are written as-is, with XML escaping applied by the writer.
            fs.WriteElementString("strVehicleName", ThisVehicle.strVehicleName)
            ' iNoOfAxles is saved as a count only. It does not limit how many axle slots are
            ' written below.
            fs.WriteElementString("iNoOfAxles", CStr(ThisVehicle.iNoOfAxles))
            fs.WriteElementString("strVehicleType", ThisVehicle.strVehicleType)
            ' Vehicle flags use CStr, which always gives "True" or "False". This differs from the
            ' options group, where Boolean2String sets the text.
            fs.WriteElementString("bIsLiveLoadItem", CStr(ThisVehicle.bIsLiveLoadItem))
            fs.WriteElementString("bIsCodeVehicle", CStr(ThisVehicle.bIsCodeVehicle))
            fs.WriteElementString("bIsInternalVehicle", CStr(ThisVehicle.bIsInternalVehicle))
            ' Ten weight/spacing pairs are always written, with array index 0 saved as Axle01, up
            ' to index 9 saved as Axle10. Both arrays must have at least ten elements. Otherwise
            ' reading index 9 throws IndexOutOfRangeException and the save stops partway. For
            ' example, a three-axle vehicle still writes Axle04 through Axle10, holding whatever
            ' the arrays contain past index 2.
            fs.WriteElementString("dblAxle01_Weight", CStr(ThisVehicle.dblAxleWeightsIO(0)))
            fs.WriteElementString("dblAxle01_Spacing", CStr(ThisVehicle.dblAxleSpacingIO(0)))
            fs.WriteElementString("dblAxle02_Weight", CStr(ThisVehicle.dblAxleWeightsIO(1)))
            fs.WriteElementString("dblAxle02_Spacing", CStr(ThisVehicle.dblAxleSpacingIO(1)))
            fs.WriteElementString("dblAxle03_Weight", CStr(ThisVehicle.dblAxleWeightsIO(2)))
            fs.WriteElementString("dblAxle03_Spacing", CStr(ThisVehicle.dblAxleSpacingIO(2)))
            fs.WriteElementString("dblAxle04_Weight", CStr(ThisVehicle.dblAxleWeightsIO(3)))
            fs.WriteElementString("dblAxle04_Spacing", CStr(ThisVehicle.dblAxleSpacingIO(3)))
            fs.WriteElementString("dblAxle05_Weight", CStr(ThisVehicle.dblAxleWeightsIO(4)))
            fs.WriteElementString("dblAxle05_Spacing", CStr(ThisVehicle.dblAxleSpacingIO(4)))
            ' The remaining slots repeat the same weight-then-spacing pattern, one pair per array
            ' index.
            fs.WriteElementString("dblAxle06_Weight", CStr(ThisVehicle.dblAxleWeightsIO(5)))
            fs.WriteElementString("dblAxle06_Spacing", CStr(ThisVehicle.dblAxleSpacingIO(5)))
            fs.WriteElementString("dblAxle07_Weight", CStr(ThisVehicle.dblAxleWeightsIO(6)))
            fs.WriteElementString("dblAxle07_Spacing", CStr(ThisVehicle.dblAxleSpacingIO(6)))
            fs.WriteElementString("dblAxle08_Weight", CStr(ThisVehicle.dblAxleWeightsIO(7)))
            fs.WriteElementString("dblAxle08_Spacing", CStr(ThisVehicle.dblAxleSpacingIO(7)))
            fs.WriteElementString("dblAxle09_Weight", CStr(ThisVehicle.dblAxleWeightsIO(8)))
            fs.WriteElementString("dblAxle09_Spacing", CStr(ThisVehicle.dblAxleSpacingIO(8)))
            ' The last pair reads index 9, the highest index this method touches.
            fs.WriteElementString("dblAxle10_Weight", CStr(ThisVehicle.dblAxleWeightsIO(9)))
            fs.WriteElementString("dblAxle10_Spacing", CStr(ThisVehicle.dblAxleSpacingIO(9)))
            ' Closes each vehicle inside the loop. Without it, the next vehicle would nest inside
            ' the previous one instead of sitting beside it under the root.
            fs.WriteEndElement()  ', "cls_Vehicle"
        Next

        ' Closes the root element, after which the writer can be closed. Close flushes any
        ' buffered output and releases the file, so the file on disk may be incomplete until that
        ' point. Setting fs to Nothing then drops the last reference to the closed writer.
        fs.WriteEndElement()  ', "ProjectFile"

        'Close the xml file
        fs.Close() : fs = Nothing

    End Sub

End Module
