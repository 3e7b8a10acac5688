' Reads a saved culvert project from an XML file into the shared culvert object held by the main
' form. The root element holds one child group per data class, named as in cls_Geometry or
' cls_Vehicle, and each group holds one element per value. An outer loop walks the groups, and
' nested Select Case blocks route each value to its property, first by group name and then by
' element name. Values the file does not mention keep whatever the object already held, because
' only the vehicle list is emptied before reading. Each cls_Vehicle group becomes a new vehicle
' appended to that list, and any exception stops the read where it occurred and is reported in a
' message box.
Option Explicit On
Imports IxtaVan.General_Calculations
Imports System.IO.IsolatedStorage
Imports System.IO
Imports System.Xml
Imports System.Runtime.Serialization.Formatters.Binary

Partial Module FileIO

#Region "File Read"

  ''' <summary>
  ''' Fills frm_01_MainAppForm.TheCulvert from the file at FileName. Nothing is returned and no
  ''' exception reaches the caller, because every failure is caught at the bottom, so a caller
  ''' cannot tell a full load from a partial one. Group and element names must match the Case
  ''' strings exactly. An element or group whose name matches no Case is skipped without any
  ''' message. Renaming a property therefore requires keeping its Case string equal to the name the
  ''' file writer uses, or that value stops loading.
  ''' </summary>
  Sub ReadInputParameters(ByVal FileName As String)

    ' The document lives only for this call. Only the values copied into TheCulvert and its
    ' vehicle list remain once the sub returns.
    Dim objXMLDoc As XmlDocument
    objXMLDoc = New XmlDocument
    Try
      ' Load throws for a missing or unreadable file or for malformed XML. That happens before any
      ' assignment below, so in those cases the scalar values in TheCulvert are also left exactly
      ' as they were.
      objXMLDoc.Load(FileName)    ' load the file
      ' The vehicle list is cleared only once the file has loaded, so entries from the previous
      ' project do not remain, and a file that cannot be read leaves them in place.
      frm_01_MainAppForm.TheCulvert.VehicleList.Clear()
      ' The root element's own name is never checked. Any root whose children carry the expected
      ' group names is read the same way.
      Dim root As XmlElement = objXMLDoc.DocumentElement
      ' Walking the root yields its direct child nodes in document order. Non-element nodes, such
      ' as comments, carry names like #comment that match no Case, so they pass through both loops
      ' without effect.
      Dim node As XmlNode

      For Each node In root                           'Loop 1:  cls_ classes from the CulvertCalc instance
        ' Declared inside the outer loop and assigned only in the cls_Vehicle branch further down.
        ' Each vehicle group therefore gets its own new instance, and the entries added to the
        ' list are separate objects.
        Dim vehicle01 As cls_Vehicle
        ' This loop runs for every group, cls_Vehicle included. The Select below has no
        ' cls_Vehicle case, so for a vehicle group this pass assigns nothing, and the vehicle's
        ' values are read by the second loop after it.
        For Each child As XmlNode In node.ChildNodes  'Loop 2:  cls_ variables within each class or vehicle
          ' The group name picks which object on TheCulvert receives the values, and child.Name
          ' then picks the property. If an element name appears twice in one group, it is assigned
          ' twice, so the later one wins.
          Select Case node.Name
            ' Cover values are assigned straight from the element text. Visual Basic's implicit
            ' conversion turns it into the property's numeric type using the current culture's
            ' number format. For example, "2.5" becomes 2.5 where the decimal separator is a
            ' point. Text that cannot be converted throws, the catch ends the read, and the groups
            ' after this one are not loaded.
            Case "cls_ConcreteCover"                  ' Class 01
              Select Case child.Name
                ' InnerXml returns the element's raw content markup. For a plain number that is
                ' the same as its text. An entity such as &amp; would arrive still escaped and
                ' then fail to convert.
                Case "dblEdgeClTypical" : frm_01_MainAppForm.TheCulvert.ConcreteCover.dblEdgeClTypical = child.InnerXml
                Case "dblEdgeClTopOfSlab" : frm_01_MainAppForm.TheCulvert.ConcreteCover.dblEdgeClTopOfSlab = child.InnerXml
                Case "dblEdgeClTopOfFloor" : frm_01_MainAppForm.TheCulvert.ConcreteCover.dblEdgeClTopOfFloor = child.InnerXml
                Case "dblEdgeClBottomOfFloor" : frm_01_MainAppForm.TheCulvert.ConcreteCover.dblEdgeClBottomOfFloor = child.InnerXml
                Case "dblEndClVertBarTop" : frm_01_MainAppForm.TheCulvert.ConcreteCover.dblEndClVertBarTop = child.InnerXml
                Case "dblEndClVertBarBottom" : frm_01_MainAppForm.TheCulvert.ConcreteCover.dblEndClVertBarBottom = child.InnerXml
                Case "dblEndClTransvBar" : frm_01_MainAppForm.TheCulvert.ConcreteCover.dblEndClTransvBar = child.InnerXml
              End Select

            ' Every option flag is passed through String2Boolean instead of implicit conversion.
            ' The spellings that helper accepts are therefore the ones the file must carry for
            ' these elements.
            Case "cls_CulvOptions"                    ' Class 02
              Select Case child.Name
                Case "bIsInstallConditionEmbank" : frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsInstallConditionEmbank = String2Boolean(child.InnerXml)
                Case "bIsBacfillCompacted" : frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsBacfillCompacted = String2Boolean(child.InnerXml)
                Case "bIsLLSoilPressDistribTriangular" : frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsLLSoilPressDistribTriangular = String2Boolean(child.InnerXml)
                Case "bIsOverlappingAxleLoadsMerged" : frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsOverlappingAxleLoadsMerged = String2Boolean(child.InnerXml)
                Case "bIsLLDistribParallelToSpan" : frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsLLDistribParallelToSpan = String2Boolean(child.InnerXml)
                Case "bIsDisappearingAxleEffectUsed" : frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsDisappearingAxleEffectUsed = String2Boolean(child.InnerXml)
                Case "bIsIMApplied" : frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsIMApplied = String2Boolean(child.InnerXml)
                Case "bIsLaneLoadApplied" : frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsLaneLoadApplied = String2Boolean(child.InnerXml)
                Case "bIsWaterLoadApplied" : frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsWaterLoadApplied = String2Boolean(child.InnerXml)
                Case "bIsConstSurchargeDepthUsed" : frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsConstSurchargeDepthUsed = String2Boolean(child.InnerXml)
                Case "bIsDesignForMultipleFillHeights" : frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsDesignForMultipleFillHeights = String2Boolean(child.InnerXml)
                Case "bIsLLNeglectedForDeepFills" : frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsLLNeglectedForDeepFills = String2Boolean(child.InnerXml)
                Case "bIsIntWallThickSameAsExt" : frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsIntWallThickSameAsExt = String2Boolean(child.InnerXml)
                Case "bIsVariableAxleSpacingUsed" : frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsVariableAxleSpacingUsed = String2Boolean(child.InnerXml)
                'CulvertOptions - Shear
                Case "bIsShearCapPerMCFT" : frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsShearCapPerMCFT = String2Boolean(child.InnerXml)
                Case "bIsShearCapPerSimple" : frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsShearCapPerSimple = String2Boolean(child.InnerXml)
                Case "bIsShearCritSectLocatBasedOnFillDepth" : frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsShearCritSectLocatBasedOnFillDepth = String2Boolean(child.InnerXml)
                Case "bIsDefaultWallThicknessUsed" : frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsDefaultWallThicknessUsed = String2Boolean(child.InnerXml)
                'CulvertOptions - General
                Case "bIsProgramInDesignMode" : frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsProgramInDesignMode = String2Boolean(child.InnerXml)
                Case "bIsFlexCritSectionInHaunch" : frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsFlexCritSectionInHaunch = String2Boolean(child.InnerXml)
                Case "bIsAxialLoadInWallsNeglected" : frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsAxialLoadInWallsNeglected = String2Boolean(child.InnerXml)
                Case "bIsRatingMethodLRFR" : frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsRatingMethodLRFR = String2Boolean(child.InnerXml)
                Case "bIsOfficeLoadingUsed" : frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsOfficeLoadingUsed = String2Boolean(child.InnerXml)
                Case "bIsReinfStressLimited" : frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsReinfStressLimited = String2Boolean(child.InnerXml)
                Case "bIsLLDistPerLRFD5thEd" : frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsLLDistPerLRFD5thEd = String2Boolean(child.InnerXml)
                Case "bIsShearCapacityExcluded" : frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsShearCapacityExcluded = String2Boolean(child.InnerXml)
                'Design Parameters - English Units
                Case "bIsInputInEnglishUnits" : frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsInputInEnglishUnits = String2Boolean(child.InnerXml)
                'Wall Hinged
                Case "bIsWallHinged" : frm_01_MainAppForm.TheCulvert.CulvertOptions.bIsWallHinged = String2Boolean(child.InnerXml)
              End Select

            ' Some geometry elements load into properties whose names add an IO suffix, for
            ' example dblCellSpan into dblCellSpanIO and dblFillDepth into dblFillDepthIO. Others,
            ' such as dblMinSlabThick, load into properties with the same name. For the IO ones,
            ' the file name and the property name differ, so a search on either name alone misses
            ' the other.
            Case "cls_Geometry"                       ' Class 03
              Select Case child.Name
                ' The cell count goes into an integer property through the same implicit
                ' conversion as the other numeric values.
                Case "iNoOfCells" : frm_01_MainAppForm.TheCulvert.Geometry.iNoOfCells = child.InnerXml
                Case "dblCellSpan" : frm_01_MainAppForm.TheCulvert.Geometry.dblCellSpanIO = child.InnerXml
                Case "dblCellHeight" : frm_01_MainAppForm.TheCulvert.Geometry.dblCellHeightIO = child.InnerXml
                Case "dblBarrelLength" : frm_01_MainAppForm.TheCulvert.Geometry.dblBarrelLengthIO = child.InnerXml
                Case "dblMinSlabThick" : frm_01_MainAppForm.TheCulvert.Geometry.dblMinSlabThick = child.InnerXml
                Case "dblMinFloorThick" : frm_01_MainAppForm.TheCulvert.Geometry.dblMinFloorThick = child.InnerXml
                Case "dblMinExtWallThick" : frm_01_MainAppForm.TheCulvert.Geometry.dblMinExtWallThick = child.InnerXml
                Case "dblMinIntWallThick" : frm_01_MainAppForm.TheCulvert.Geometry.dblMinIntWallThick = child.InnerXml
                Case "dblIntegralWearThick" : frm_01_MainAppForm.TheCulvert.Geometry.dblIntegralWearThick = child.InnerXml
                Case "dblMudMatThick" : frm_01_MainAppForm.TheCulvert.Geometry.dblMudMatThick = child.InnerXml
                Case "dblHaunch" : frm_01_MainAppForm.TheCulvert.Geometry.dblHaunch = child.InnerXml
                Case "dblTroughHeight" : frm_01_MainAppForm.TheCulvert.Geometry.dblTroughHeight = child.InnerXml
                Case "dblTroughLength" : frm_01_MainAppForm.TheCulvert.Geometry.dblTroughLength = child.InnerXml
                Case "dblTroughTaperLength" : frm_01_MainAppForm.TheCulvert.Geometry.dblTroughTaperLength = child.InnerXml
                Case "dblFloorExtension" : frm_01_MainAppForm.TheCulvert.Geometry.dblFloorExtension = child.InnerXml
                Case "dblPvmtThick" : frm_01_MainAppForm.TheCulvert.Geometry.dblPvmtThick = child.InnerXml
                Case "dblFillDepth" : frm_01_MainAppForm.TheCulvert.Geometry.dblFillDepthIO = child.InnerXml
                ' The minimum, maximum and increment for multiple fill heights are read
                ' independently. Nothing here checks that minimum does not exceed maximum, or that
                ' the increment is positive.
                Case "dblMinFillHeight" : frm_01_MainAppForm.TheCulvert.Geometry.dblMinFillHeightIO = child.InnerXml
                Case "dblMaxFillHeight" : frm_01_MainAppForm.TheCulvert.Geometry.dblMaxFillHeightIO = child.InnerXml
                Case "dblIncFillHeight" : frm_01_MainAppForm.TheCulvert.Geometry.dblIncFillHeightIO = child.InnerXml
                Case "dblWaterHead" : frm_01_MainAppForm.TheCulvert.Geometry.dblWaterHeadIO = child.InnerXml
                Case "dblMaxMembThick" : frm_01_MainAppForm.TheCulvert.Geometry.dblMaxMembThick = child.InnerXml
              End Select

            ' Live-load settings. Only dblMaxFillDepthIM and dblAxleSpacingIncrement are routed to
            ' IO-suffixed properties. The rest use the element name unchanged.
            Case "cls_LiveLoad"                       ' Class 04
              Select Case child.Name
                ' iMaxPercentIM is an integer property and dblPercentIM a double one. Both are
                ' converted implicitly from the element text.
                Case "iMaxPercentIM" : frm_01_MainAppForm.TheCulvert.LiveLoad.iMaxPercentIM = child.InnerXml
                Case "dblPercentIM" : frm_01_MainAppForm.TheCulvert.LiveLoad.dblPercentIM = child.InnerXml
                Case "dblMaxFillDepthIM" : frm_01_MainAppForm.TheCulvert.LiveLoad.dblMaxFillDepthIMIO = child.InnerXml
                Case "dblMaxStepDist" : frm_01_MainAppForm.TheCulvert.LiveLoad.dblMaxStepDist = child.InnerXml
                Case "dblTirePatchLength" : frm_01_MainAppForm.TheCulvert.LiveLoad.dblTirePatchLength = child.InnerXml
                Case "dblTirePatchWidth" : frm_01_MainAppForm.TheCulvert.LiveLoad.dblTirePatchWidth = child.InnerXml
                Case "dblAxleSpacingIncrement" : frm_01_MainAppForm.TheCulvert.LiveLoad.dblAxleSpacingIncrementIO = child.InnerXml
              End Select

            ' The load-factor group is the largest. Each element name equals its property name
            ' one-to-one, and the factors are read independently. The file can list them in any
            ' order, and a factor it omits keeps its current value.
            Case "cls_LoadFactors"                    ' Class 05
              Select Case child.Name
                'Strength 1 Factors
                Case "dblStrength1_DC_MaxGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DC_MaxGamma = child.InnerXml
                ' Each load type and limit state stores its maximum and minimum gamma and eta as
                ' separate elements. A file carrying only the maximum leaves the minimum
                ' unchanged.
                Case "dblStrength1_DC_MinGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DC_MinGamma = child.InnerXml
                Case "dblStrength1_DC_MaxEta" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DC_MaxEta = child.InnerXml
                Case "dblStrength1_DC_MinEta" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DC_MinEta = child.InnerXml
                'Strength 2 Factors
                Case "dblStrength2_DC_MaxGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DC_MaxGamma = child.InnerXml
                Case "dblStrength2_DC_MinGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DC_MinGamma = child.InnerXml
                Case "dblStrength2_DC_MaxEta" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DC_MaxEta = child.InnerXml
                Case "dblStrength2_DC_MinEta" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DC_MinEta = child.InnerXml
                'Service 1 Factors
                Case "dblService1_DC_Gamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblService1_DC_Gamma = child.InnerXml

                'Strength 1 Factors
                Case "dblStrength1_DW_MaxGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DW_MaxGamma = child.InnerXml
                Case "dblStrength1_DW_MinGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DW_MinGamma = child.InnerXml
                Case "dblStrength1_DW_MaxEta" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DW_MaxEta = child.InnerXml
                Case "dblStrength1_DW_MinEta" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_DW_MinEta = child.InnerXml
                'Strength 2 Factors
                Case "dblStrength2_DW_MaxGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DW_MaxGamma = child.InnerXml
                Case "dblStrength2_DW_MinGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DW_MinGamma = child.InnerXml
                Case "dblStrength2_DW_MaxEta" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DW_MaxEta = child.InnerXml
                Case "dblStrength2_DW_MinEta" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_DW_MinEta = child.InnerXml
                'Service 1 Factors
                Case "dblService1_DW_Gamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblService1_DW_Gamma = child.InnerXml

                'Strength 1 Factors - Earth Pressure - Horizontal
                Case "dblStrength1_EH_MaxGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EH_MaxGamma = child.InnerXml
                ' The horizontal earth-pressure factors follow the same max/min gamma and eta
                ' pattern as the dead-load groups above them.
                Case "dblStrength1_EH_MinGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EH_MinGamma = child.InnerXml
                Case "dblStrength1_EH_MaxEta" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EH_MaxEta = child.InnerXml
                Case "dblStrength1_EH_MinEta" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EH_MinEta = child.InnerXml
                'Strength 2 Factors - Earth Pressure - Horizontal
                Case "dblStrength2_EH_MaxGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EH_MaxGamma = child.InnerXml
                Case "dblStrength2_EH_MinGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EH_MinGamma = child.InnerXml
                Case "dblStrength2_EH_MaxEta" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EH_MaxEta = child.InnerXml
                Case "dblStrength2_EH_MinEta" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EH_MinEta = child.InnerXml
                'Service 1 Factors - Earth Pressure - Horizontal
                Case "dblService1_EH_Gamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblService1_EH_Gamma = child.InnerXml

                'Strength 1 Factors
                Case "dblStrength1_EV_MaxGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EV_MaxGamma = child.InnerXml
                Case "dblStrength1_EV_MinGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EV_MinGamma = child.InnerXml
                Case "dblStrength1_EV_MaxEta" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EV_MaxEta = child.InnerXml
                Case "dblStrength1_EV_MinEta" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_EV_MinEta = child.InnerXml
                'Strength 2 Factors
                Case "dblStrength2_EV_MaxGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EV_MaxGamma = child.InnerXml
                Case "dblStrength2_EV_MinGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EV_MinGamma = child.InnerXml
                Case "dblStrength2_EV_MaxEta" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EV_MaxEta = child.InnerXml
                Case "dblStrength2_EV_MinEta" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_EV_MinEta = child.InnerXml
                'Service 1 Factors
                Case "dblService1_EV_Gamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblService1_EV_Gamma = child.InnerXml

                'Strength 1 Factors
                Case "dblStrength1_LLIM_Gamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_LLIM_Gamma = child.InnerXml
                ' Live load with impact has a single gamma and eta per limit state rather than a
                ' max/min pair.
                Case "dblStrength1_LLIM_Eta" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_LLIM_Eta = child.InnerXml
                'Strength 2 Factors
                Case "dblStrength2_LLIM_Gamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_LLIM_Gamma = child.InnerXml
                Case "dblStrength2_LLIM_Eta" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_LLIM_Eta = child.InnerXml
                'Service 1 Factors
                Case "dblService1_LLIM_Gamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblService1_LLIM_Gamma = child.InnerXml

                'Strength 1 Factors
                Case "dblStrength1_LS_Gamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_LS_Gamma = child.InnerXml
                Case "dblStrength1_LS_Eta" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_LS_Eta = child.InnerXml
                'Strength 2 Factors
                Case "dblStrength2_LS_Gamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_LS_Gamma = child.InnerXml
                Case "dblStrength2_LS_Eta" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_LS_Eta = child.InnerXml
                'Service 1 Factors
                Case "dblService1_LS_Gamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblService1_LS_Gamma = child.InnerXml

                'Strength 1 Factors
                Case "dblStrength1_WA_Gamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_WA_Gamma = child.InnerXml
                Case "dblStrength1_WA_Eta" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength1_WA_Eta = child.InnerXml
                'Strength 2 Factors
                Case "dblStrength2_WA_Gamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_WA_Gamma = child.InnerXml
                Case "dblStrength2_WA_Eta" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblStrength2_WA_Eta = child.InnerXml
                'Service 1 Factors
                Case "dblService1_WA_Gamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblService1_WA_Gamma = child.InnerXml

                'Fatigue Exposure Factors - Reinforcing Steel
                Case "dblExposureFactorSlab" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblExposureFactorSlab = child.InnerXml
                ' There is one exposure factor per member group, slab, walls and floor, each read
                ' as its own element.
                Case "dblExposureFactorWalls" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblExposureFactorWalls = child.InnerXml
                Case "dblExposureFactorFloor" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblExposureFactorFloor = child.InnerXml

                '********************************************************************
                '          LRFR LOAD FACTORS
                '********************************************************************
                'Strength 1 Factors - Dead Load - Components & Attachments - DC
                Case "dblLRFR_Strength1_DC_MaxGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_DC_MaxGamma = child.InnerXml
                ' These factors are distinguished from the ones above only by the LRFR_ prefix.
                ' The prefix is part of the Case string, so the two sets never overwrite each
                ' other.
                Case "dblLRFR_Strength1_DC_MinGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_DC_MinGamma = child.InnerXml
                'Strength 2 Factors - Dead Load - Components & Attachments - DC
                Case "dblLRFR_Strength2_DC_MaxGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_DC_MaxGamma = child.InnerXml
                Case "dblLRFR_Strength2_DC_MinGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_DC_MinGamma = child.InnerXml

                'Strength 1 Factors - Dead Load - Wearing Surfaces & Utilities - DW
                Case "dblLRFR_Strength1_DW_MaxGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_DW_MaxGamma = child.InnerXml
                Case "dblLRFR_Strength1_DW_MinGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_DW_MinGamma = child.InnerXml
                'Strength 2 Factors - Dead Load - Wearing Surfaces & Utilities - DW
                Case "dblLRFR_Strength2_DW_MaxGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_DW_MaxGamma = child.InnerXml
                Case "dblLRFR_Strength2_DW_MinGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_DW_MinGamma = child.InnerXml

                'Strength 1 Factors - Earth Pressure - EH
                Case "dblLRFR_Strength1_EH_MaxGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_EH_MaxGamma = child.InnerXml
                Case "dblLRFR_Strength1_EH_MinGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_EH_MinGamma = child.InnerXml
                'Strength 2 Factors - Earth Pressure - EH
                Case "dblLRFR_Strength2_EH_MaxGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_EH_MaxGamma = child.InnerXml
                Case "dblLRFR_Strength2_EH_MinGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_EH_MinGamma = child.InnerXml

                'Strength 1 Factors - Earth Pressure - EV
                Case "dblLRFR_Strength1_EV_MaxGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_EV_MaxGamma = child.InnerXml
                Case "dblLRFR_Strength1_EV_MinGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_EV_MinGamma = child.InnerXml
                'Strength 2 Factors - Earth Pressure - EV
                Case "dblLRFR_Strength2_EV_MaxGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_EV_MaxGamma = child.InnerXml
                Case "dblLRFR_Strength2_EV_MinGamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_EV_MinGamma = child.InnerXml

                'Strength 1 Factors - Live Load - LLIM - Gamma - Varies according to vehicle type
                Case "dblLRFR_Strength1_LLIM_Gamma_Dsn_Inv" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_LLIM_Gamma_Dsn_Inv = child.InnerXml
                ' The live-load gamma is kept per vehicle category, each in its own element and
                ' property, and nothing here selects among them.
                Case "dblLRFR_Strength1_LLIM_Gamma_Dsn_Opr" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_LLIM_Gamma_Dsn_Opr = child.InnerXml
                Case "dblLRFR_Strength1_LLIM_Gamma_Legal" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength1_LLIM_Gamma_Legal = child.InnerXml
                'Strength 2 Factors - Live Load - LLIM - Gamma - Varies according to vehicle type
                Case "dblLRFR_Strength2_LLIM_Gamma_Permit" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_Strength2_LLIM_Gamma_Permit = child.InnerXml

                'Condition Factor
                Case "dblLRFR_ConditionFactor" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_ConditionFactor = child.InnerXml

                'System Factor
                Case "dblLRFR_SystemFactor" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblLRFR_SystemFactor = child.InnerXml

                '********************************************************************
                '          LFR LOAD FACTORS
                '********************************************************************

                'LFR Gamma
                Case "dblLFR_Gamma" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblLFR_Gamma = child.InnerXml

                'LFR Beta
                Case "dblLFR_Beta_DC" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblLFR_Beta_DC = child.InnerXml
                ' The LFR beta values for live load are split into separate inventory and
                ' operating elements. Horizontal earth pressure has separate max and min beta
                ' values.
                Case "dblLFR_Beta_LLIM_Inv" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblLFR_Beta_LLIM_Inv = child.InnerXml
                Case "dblLFR_Beta_LLIM_Opr" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblLFR_Beta_LLIM_Opr = child.InnerXml
                Case "dblLFR_Beta_EV" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblLFR_Beta_EV = child.InnerXml
                Case "dblLFR_Beta_MaxEH" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblLFR_Beta_MaxEH = child.InnerXml
                Case "dblLFR_Beta_MinEH" : frm_01_MainAppForm.TheCulvert.LoadFactors.dblLFR_Beta_MinEH = child.InnerXml
              End Select

            ' Material values. The concrete, soil, pavement and water weights and the user
            ' surcharge depth load into IO-suffixed properties, and the others load into
            ' properties with the same name as the element.
            Case "cls_Materials"                      ' Class 06
              Select Case child.Name
                Case "dblConcWt" : frm_01_MainAppForm.TheCulvert.Materials.dblConcWtIO = child.InnerXml
                Case "dblConcCompStr" : frm_01_MainAppForm.TheCulvert.Materials.dblConcCompStr = child.InnerXml
                Case "dblSoilWt" : frm_01_MainAppForm.TheCulvert.Materials.dblSoilWtIO = child.InnerXml
                Case "dblSoilIntFricAng" : frm_01_MainAppForm.TheCulvert.Materials.dblSoilIntFricAng = child.InnerXml
                Case "dblPvmtWt" : frm_01_MainAppForm.TheCulvert.Materials.dblPvmtWtIO = child.InnerXml
                Case "dblWaterWt" : frm_01_MainAppForm.TheCulvert.Materials.dblWaterWtIO = child.InnerXml
                Case "dblSoilStructFactorTrench" : frm_01_MainAppForm.TheCulvert.Materials.dblSoilStructFactorTrench = child.InnerXml
                Case "dblFillInterFactor" : frm_01_MainAppForm.TheCulvert.Materials.dblFillInterFactor = child.InnerXml
                Case "dblReinfYieldStr" : frm_01_MainAppForm.TheCulvert.Materials.dblReinfYieldStr = child.InnerXml
                ' The reinforcement grade and the yield strength are read as two unrelated
                ' elements. This code does not reconcile them.
                Case "iReinfGrade" : frm_01_MainAppForm.TheCulvert.Materials.iReinfGrade = child.InnerXml
                Case "dblUserSurchargeDepth" : frm_01_MainAppForm.TheCulvert.Materials.dblUserSurchargeDepthIO = child.InnerXml
                Case "dblMaxAggSize" : frm_01_MainAppForm.TheCulvert.Materials.dblMaxAggSize = child.InnerXml
                Case "dblReinfStressLimit" : frm_01_MainAppForm.TheCulvert.Materials.dblReinfStressLimit = child.InnerXml
              End Select

            ' Project information is plain text, so these assignments do no numeric conversion and
            ' any element content loads without throwing.
            Case "cls_ProjectInfo"                    ' Class 07
              Select Case child.Name
                ' InnerText decodes entity escapes such as &amp;, so these text fields get back the
                ' characters that were saved.
                Case "strProjectNum" : frm_01_MainAppForm.TheCulvert.ProjectInfo.strProjectNum = child.InnerText
                ' InnerText concatenates all text beneath the element. A value saved with nested
                ' markup would come back flattened into one string.
                Case "strCounty" : frm_01_MainAppForm.TheCulvert.ProjectInfo.strCounty = child.InnerText
                Case "strDesignNum" : frm_01_MainAppForm.TheCulvert.ProjectInfo.strDesignNum = child.InnerText
                Case "strRouteNum" : frm_01_MainAppForm.TheCulvert.ProjectInfo.strRouteNum = child.InnerText
                Case "strFeatureCrossed" : frm_01_MainAppForm.TheCulvert.ProjectInfo.strFeatureCrossed = child.InnerText
                Case "strDesignedBy" : frm_01_MainAppForm.TheCulvert.ProjectInfo.strDesignedBy = child.InnerText
                Case "strComments" : frm_01_MainAppForm.TheCulvert.ProjectInfo.strComments = child.InnerText
              End Select

            ' Groups 08 through 21 share one five-element layout. dblBar1 and dblBar2 go to
            ' strBar1 and strBar2 as text through InnerText, even though the element names carry a
            ' dbl prefix. dblSpa, dblFlexEff and dblShearEff convert to numbers through InnerXml.
            ' Each group targets a different object on TheCulvert, so adding a location means
            ' changing both the group name and the target.
            Case "clsRatingReinf_ExtWallBtmCorner"                 ' Class 08
              Select Case child.Name
                ' The element prefix and the property type disagree here: a dbl-named element
                ' lands in a string property. Renaming either side changes which Case matches.
                Case "dblBar1" : frm_01_MainAppForm.TheCulvert.ExtWallRatingBtmCorner.strBar1 = child.InnerText
                Case "dblBar2" : frm_01_MainAppForm.TheCulvert.ExtWallRatingBtmCorner.strBar2 = child.InnerText
                ' The spacing and the two efficiency values are converted numerically. An
                ' unconvertible value here ends the read just as in the numeric groups above.
                Case "dblSpa" : frm_01_MainAppForm.TheCulvert.ExtWallRatingBtmCorner.dblSpa = child.InnerXml
                Case "dblFlexEff" : frm_01_MainAppForm.TheCulvert.ExtWallRatingBtmCorner.dblFlexEff = child.InnerXml
                Case "dblShearEff" : frm_01_MainAppForm.TheCulvert.ExtWallRatingBtmCorner.dblShearEff = child.InnerXml
              End Select

            ' The group name puts the location after the member, ExtWallMidHeight, while the
            ' target property puts it after Rating, ExtWallRatingMidHeight.
            Case "clsRatingReinf_ExtWallMidHeight"                 ' Class 09
              Select Case child.Name
                Case "dblBar1" : frm_01_MainAppForm.TheCulvert.ExtWallRatingMidHeight.strBar1 = child.InnerText
                Case "dblBar2" : frm_01_MainAppForm.TheCulvert.ExtWallRatingMidHeight.strBar2 = child.InnerText
                Case "dblSpa" : frm_01_MainAppForm.TheCulvert.ExtWallRatingMidHeight.dblSpa = child.InnerXml
                Case "dblFlexEff" : frm_01_MainAppForm.TheCulvert.ExtWallRatingMidHeight.dblFlexEff = child.InnerXml
                Case "dblShearEff" : frm_01_MainAppForm.TheCulvert.ExtWallRatingMidHeight.dblShearEff = child.InnerXml
              End Select

            ' The same five elements as the other rating groups, written to
            ' ExtWallRatingTopCorner.
            Case "clsRatingReinf_ExtWallTopCorner"                 ' Class 10
              Select Case child.Name
                Case "dblBar1" : frm_01_MainAppForm.TheCulvert.ExtWallRatingTopCorner.strBar1 = child.InnerText
                Case "dblBar2" : frm_01_MainAppForm.TheCulvert.ExtWallRatingTopCorner.strBar2 = child.InnerText
                Case "dblSpa" : frm_01_MainAppForm.TheCulvert.ExtWallRatingTopCorner.dblSpa = child.InnerXml
                Case "dblFlexEff" : frm_01_MainAppForm.TheCulvert.ExtWallRatingTopCorner.dblFlexEff = child.InnerXml
                Case "dblShearEff" : frm_01_MainAppForm.TheCulvert.ExtWallRatingTopCorner.dblShearEff = child.InnerXml
              End Select

            ' The floor rating groups, this one and the next four, each fill a separate
            ' Floor-prefixed rating object on TheCulvert.
            Case "clsRatingReinf_FloorBtmCorner"                 ' Class 11
              Select Case child.Name
                Case "dblBar1" : frm_01_MainAppForm.TheCulvert.FloorRatingBtmCorner.strBar1 = child.InnerText
                Case "dblBar2" : frm_01_MainAppForm.TheCulvert.FloorRatingBtmCorner.strBar2 = child.InnerText
                Case "dblSpa" : frm_01_MainAppForm.TheCulvert.FloorRatingBtmCorner.dblSpa = child.InnerXml
                Case "dblFlexEff" : frm_01_MainAppForm.TheCulvert.FloorRatingBtmCorner.dblFlexEff = child.InnerXml
                Case "dblShearEff" : frm_01_MainAppForm.TheCulvert.FloorRatingBtmCorner.dblShearEff = child.InnerXml
              End Select

            ' The left-wall and right-wall floor groups differ only by Lt and Rt, in both the
            ' group name and the target property.
            Case "clsRatingReinf_FloorBtmLtWall"                 ' Class 12
              Select Case child.Name
                Case "dblBar1" : frm_01_MainAppForm.TheCulvert.FloorRatingBtmLtWall.strBar1 = child.InnerText
                Case "dblBar2" : frm_01_MainAppForm.TheCulvert.FloorRatingBtmLtWall.strBar2 = child.InnerText
                Case "dblSpa" : frm_01_MainAppForm.TheCulvert.FloorRatingBtmLtWall.dblSpa = child.InnerXml
                Case "dblFlexEff" : frm_01_MainAppForm.TheCulvert.FloorRatingBtmLtWall.dblFlexEff = child.InnerXml
                Case "dblShearEff" : frm_01_MainAppForm.TheCulvert.FloorRatingBtmLtWall.dblShearEff = child.InnerXml
              End Select

            Case "clsRatingReinf_FloorBtmRtWall"                 ' Class 13
              Select Case child.Name
                Case "dblBar1" : frm_01_MainAppForm.TheCulvert.FloorRatingBtmRtWall.strBar1 = child.InnerText
                Case "dblBar2" : frm_01_MainAppForm.TheCulvert.FloorRatingBtmRtWall.strBar2 = child.InnerText
                Case "dblSpa" : frm_01_MainAppForm.TheCulvert.FloorRatingBtmRtWall.dblSpa = child.InnerXml
                Case "dblFlexEff" : frm_01_MainAppForm.TheCulvert.FloorRatingBtmRtWall.dblFlexEff = child.InnerXml
                Case "dblShearEff" : frm_01_MainAppForm.TheCulvert.FloorRatingBtmRtWall.dblShearEff = child.InnerXml
              End Select

            ' The exterior and interior top floor groups differ only by Ext and Int.
            Case "clsRatingReinf_FloorTopExt"                 ' Class 14
              Select Case child.Name
                Case "dblBar1" : frm_01_MainAppForm.TheCulvert.FloorRatingTopExt.strBar1 = child.InnerText
                Case "dblBar2" : frm_01_MainAppForm.TheCulvert.FloorRatingTopExt.strBar2 = child.InnerText
                Case "dblSpa" : frm_01_MainAppForm.TheCulvert.FloorRatingTopExt.dblSpa = child.InnerXml
                Case "dblFlexEff" : frm_01_MainAppForm.TheCulvert.FloorRatingTopExt.dblFlexEff = child.InnerXml
                Case "dblShearEff" : frm_01_MainAppForm.TheCulvert.FloorRatingTopExt.dblShearEff = child.InnerXml
              End Select

            Case "clsRatingReinf_FloorTopInt"                 ' Class 15
              Select Case child.Name
                Case "dblBar1" : frm_01_MainAppForm.TheCulvert.FloorRatingTopInt.strBar1 = child.InnerText
                Case "dblBar2" : frm_01_MainAppForm.TheCulvert.FloorRatingTopInt.strBar2 = child.InnerText
                Case "dblSpa" : frm_01_MainAppForm.TheCulvert.FloorRatingTopInt.dblSpa = child.InnerXml
                Case "dblFlexEff" : frm_01_MainAppForm.TheCulvert.FloorRatingTopInt.dblFlexEff = child.InnerXml
                Case "dblShearEff" : frm_01_MainAppForm.TheCulvert.FloorRatingTopInt.dblShearEff = child.InnerXml
              End Select

            ' The interior wall has one rating group. Its group name, clsRatingReinf_IntWall, maps
            ' to IntWallRating, with the words in the opposite order.
            Case "clsRatingReinf_IntWall"                 ' Class 16
              Select Case child.Name
                Case "dblBar1" : frm_01_MainAppForm.TheCulvert.IntWallRating.strBar1 = child.InnerText
                Case "dblBar2" : frm_01_MainAppForm.TheCulvert.IntWallRating.strBar2 = child.InnerText
                Case "dblSpa" : frm_01_MainAppForm.TheCulvert.IntWallRating.dblSpa = child.InnerXml
                Case "dblFlexEff" : frm_01_MainAppForm.TheCulvert.IntWallRating.dblFlexEff = child.InnerXml
                Case "dblShearEff" : frm_01_MainAppForm.TheCulvert.IntWallRating.dblShearEff = child.InnerXml
              End Select

            ' The slab rating groups, from here to the end of this Select, fill Slab-prefixed
            ' rating objects.
            Case "clsRatingReinf_SlabBtmExt"                 ' Class 17
              Select Case child.Name
                Case "dblBar1" : frm_01_MainAppForm.TheCulvert.SlabRatingBtmExt.strBar1 = child.InnerText
                Case "dblBar2" : frm_01_MainAppForm.TheCulvert.SlabRatingBtmExt.strBar2 = child.InnerText
                Case "dblSpa" : frm_01_MainAppForm.TheCulvert.SlabRatingBtmExt.dblSpa = child.InnerXml
                Case "dblFlexEff" : frm_01_MainAppForm.TheCulvert.SlabRatingBtmExt.dblFlexEff = child.InnerXml
                Case "dblShearEff" : frm_01_MainAppForm.TheCulvert.SlabRatingBtmExt.dblShearEff = child.InnerXml
              End Select

            Case "clsRatingReinf_SlabBtmInt"                 ' Class 18
              Select Case child.Name
                Case "dblBar1" : frm_01_MainAppForm.TheCulvert.SlabRatingBtmInt.strBar1 = child.InnerText
                Case "dblBar2" : frm_01_MainAppForm.TheCulvert.SlabRatingBtmInt.strBar2 = child.InnerText
                Case "dblSpa" : frm_01_MainAppForm.TheCulvert.SlabRatingBtmInt.dblSpa = child.InnerXml
                Case "dblFlexEff" : frm_01_MainAppForm.TheCulvert.SlabRatingBtmInt.dblFlexEff = child.InnerXml
                Case "dblShearEff" : frm_01_MainAppForm.TheCulvert.SlabRatingBtmInt.dblShearEff = child.InnerXml
              End Select

            ' The slab top corner group has no left or right variant, unlike the two slab wall
            ' groups that follow.
            Case "clsRatingReinf_SlabTopCorner"                 ' Class 19
              Select Case child.Name
                Case "dblBar1" : frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner.strBar1 = child.InnerText
                Case "dblBar2" : frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner.strBar2 = child.InnerText
                Case "dblSpa" : frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner.dblSpa = child.InnerXml
                Case "dblFlexEff" : frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner.dblFlexEff = child.InnerXml
                Case "dblShearEff" : frm_01_MainAppForm.TheCulvert.SlabRatingTopCorner.dblShearEff = child.InnerXml
              End Select

            Case "clsRatingReinf_SlabTopLtWall"                 ' Class 20
              Select Case child.Name
                Case "dblBar1" : frm_01_MainAppForm.TheCulvert.SlabRatingTopLtWall.strBar1 = child.InnerText
                Case "dblBar2" : frm_01_MainAppForm.TheCulvert.SlabRatingTopLtWall.strBar2 = child.InnerText
                Case "dblSpa" : frm_01_MainAppForm.TheCulvert.SlabRatingTopLtWall.dblSpa = child.InnerXml
                Case "dblFlexEff" : frm_01_MainAppForm.TheCulvert.SlabRatingTopLtWall.dblFlexEff = child.InnerXml
                Case "dblShearEff" : frm_01_MainAppForm.TheCulvert.SlabRatingTopLtWall.dblShearEff = child.InnerXml
              End Select

            ' This is the last rating group. A group name not handled by any Case in this Select
            ' is ignored silently.
            Case "clsRatingReinf_SlabTopRtWall"                 ' Class 21
              Select Case child.Name
                Case "dblBar1" : frm_01_MainAppForm.TheCulvert.SlabRatingTopRtWall.strBar1 = child.InnerText
                Case "dblBar2" : frm_01_MainAppForm.TheCulvert.SlabRatingTopRtWall.strBar2 = child.InnerText
                Case "dblSpa" : frm_01_MainAppForm.TheCulvert.SlabRatingTopRtWall.dblSpa = child.InnerXml
                Case "dblFlexEff" : frm_01_MainAppForm.TheCulvert.SlabRatingTopRtWall.dblFlexEff = child.InnerXml
                Case "dblShearEff" : frm_01_MainAppForm.TheCulvert.SlabRatingTopRtWall.dblShearEff = child.InnerXml
              End Select
          End Select
        Next

        'Load individual vehicles if they exist
        If node.Name = "cls_Vehicle" Then
          ' A fresh vehicle is created before its elements are read. Any field the file omits,
          ' including axles beyond those it lists, keeps whatever value a new cls_Vehicle starts
          ' with.
          vehicle01 = New cls_Vehicle
          'Loop 2:  cls_ variables within each vehicle
          If node.HasChildNodes Then
            ' Iterating the node enumerates its child nodes, the same set the earlier loop walked
            ' through ChildNodes.
            For Each child As XmlNode In node  'Loop 2:  cls_ variables within each class or vehicle
              Select Case child.Name
                Case "strVehicleName" : vehicle01.strVehicleName = child.InnerText
                ' The axle count is read as its own element. Nothing here checks it against how
                ' many dblAxleNN elements actually appear.
                Case "iNoOfAxles" : vehicle01.iNoOfAxles = child.InnerXml
                Case "strVehicleType" : vehicle01.strVehicleType = child.InnerText
                ' The three vehicle flags go through String2Boolean, just like the option flags,
                ' rather than implicit conversion.
                Case "bIsLiveLoadItem" : vehicle01.bIsLiveLoadItem = String2Boolean(child.InnerXml)
                Case "bIsCodeVehicle" : vehicle01.bIsCodeVehicle = String2Boolean(child.InnerXml)
                Case "bIsInternalVehicle" : vehicle01.bIsInternalVehicle = String2Boolean(child.InnerXml)
                'Axle 1
                Case "dblAxle01_Weight" : vehicle01.dblAxleWeightsIO(0) = String2Single(child.InnerXml, 0, False)
                ' Axle element numbers are one-based and the slots are zero-based, so dblAxleNN
                ' maps to index NN − 1. For example, dblAxle03_Weight writes dblAxleWeightsIO(2),
                ' and dblAxle10 writes index 9. Values pass through String2Single with arguments 0
                ' and False instead of implicit conversion. A file listing all ten axles needs ten
                ' slots in each array. An index beyond the bound throws, the catch ends the read,
                ' and this vehicle is not added.
                Case "dblAxle01_Spacing" : vehicle01.dblAxleSpacingIO(0) = String2Single(child.InnerXml, 0, False)
                'Axle 2
                Case "dblAxle02_Weight" : vehicle01.dblAxleWeightsIO(1) = String2Single(child.InnerXml, 0, False)
                Case "dblAxle02_Spacing" : vehicle01.dblAxleSpacingIO(1) = String2Single(child.InnerXml, 0, False)
                'Axle 3
                Case "dblAxle03_Weight" : vehicle01.dblAxleWeightsIO(2) = String2Single(child.InnerXml, 0, False)
                Case "dblAxle03_Spacing" : vehicle01.dblAxleSpacingIO(2) = String2Single(child.InnerXml, 0, False)
                'Axle 4
                Case "dblAxle04_Weight" : vehicle01.dblAxleWeightsIO(3) = String2Single(child.InnerXml, 0, False)
                Case "dblAxle04_Spacing" : vehicle01.dblAxleSpacingIO(3) = String2Single(child.InnerXml, 0, False)
                'Axle 5
                Case "dblAxle05_Weight" : vehicle01.dblAxleWeightsIO(4) = String2Single(child.InnerXml, 0, False)
                Case "dblAxle05_Spacing" : vehicle01.dblAxleSpacingIO(4) = String2Single(child.InnerXml, 0, False)
                'Axle 6
                Case "dblAxle06_Weight" : vehicle01.dblAxleWeightsIO(5) = String2Single(child.InnerXml, 0, False)
                Case "dblAxle06_Spacing" : vehicle01.dblAxleSpacingIO(5) = String2Single(child.InnerXml, 0, False)
                'Axle 7
                Case "dblAxle07_Weight" : vehicle01.dblAxleWeightsIO(6) = String2Single(child.InnerXml, 0, False)
                Case "dblAxle07_Spacing" : vehicle01.dblAxleSpacingIO(6) = String2Single(child.InnerXml, 0, False)
                'Axle 8
                Case "dblAxle08_Weight" : vehicle01.dblAxleWeightsIO(7) = String2Single(child.InnerXml, 0, False)
                Case "dblAxle08_Spacing" : vehicle01.dblAxleSpacingIO(7) = String2Single(child.InnerXml, 0, False)
                'Axle 9
                Case "dblAxle09_Weight" : vehicle01.dblAxleWeightsIO(8) = String2Single(child.InnerXml, 0, False)
                Case "dblAxle09_Spacing" : vehicle01.dblAxleSpacingIO(8) = String2Single(child.InnerXml, 0, False)
                'Axle 10
                Case "dblAxle10_Weight" : vehicle01.dblAxleWeightsIO(9) = String2Single(child.InnerXml, 0, False)
                Case "dblAxle10_Spacing" : vehicle01.dblAxleSpacingIO(9) = String2Single(child.InnerXml, 0, False)
              End Select
            Next
          End If
          ' The vehicle is added only after all its children are read. A conversion failure inside
          ' a vehicle therefore throws before this line, and that vehicle is not added. Each
          ' cls_Vehicle node is appended in file order. A vehicle without a strVehicleName element
          ' is added under whatever strVehicleName a new cls_Vehicle starts with.
          frm_01_MainAppForm.TheCulvert.VehicleList.Add(vehicle01, vehicle01.strVehicleName)
        End If

      Next

    Catch Ex As Exception
      ' Style 48 + 0 combines the exclamation icon with an OK-only button. The sub then returns
      ' normally. Values assigned before the failure stay in TheCulvert, vehicles added before it
      ' stay in the list, and every element after the failing one is left unread.
      MsgBox("Program error.  " & Ex.Message, 48 + 0, "CulvertCalc Program Error")
    End Try

  End Sub

#End Region

End Module
