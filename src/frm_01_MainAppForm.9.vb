Option Explicit On
Option Strict Off

Imports Microsoft.VisualBasic
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class frm_01_MainAppForm
    Inherits System.Windows.Forms.Form

#Region " Private Routines"

    ''' <summary>
    ''' Decides whether the culvert held in NewCulvert differs from the one in TheCulvert. It
    ''' returns True at the first difference it meets, and False only when every compared field
    ''' matches. It walks 21 groups in a fixed order: concrete cover, options, geometry, live load,
    ''' load factors, materials, project info, then fourteen cls_RatingReinf locations. Each group
    ''' is a With block over a TheCulvert group whose fields are tested, one If/ElseIf branch per
    ''' field, against the same field of NewCulvert's matching group. An Exit Function after each
    ''' group stops the walk as soon as the result is True, so later groups are read only while
    ''' everything before them matched.
    ''' </summary>
    Private Function CheckForChangesToNewFile() As Boolean
        'Checks for changes between the old and new names for Culvert object.
        'Returns true if changes were found so warning can be issued.

        CheckForChangesToNewFile = False


        ' Concrete cover group: seven cover distances, compared exactly with <>. A Double that
        ' differs by any amount, even 2.0 against 2.0000001, counts as a change, since no
        ' tolerance is applied anywhere in this function.
        Dim csTemp1 As cls_ConcreteCover
        csTemp1 = TheCulvert.ConcreteCover
        With csTemp1
            ' Both TheCulvert and NewCulvert, and each group read from them, must already be set
            ' before this is called. The function makes no check for a missing group before
            ' reading its fields.
            If .dblEdgeClTypical <> NewCulvert.ConcreteCover.dblEdgeClTypical Then
                CheckForChangesToNewFile = True
            ElseIf .dblEdgeClTopOfSlab <> NewCulvert.ConcreteCover.dblEdgeClTopOfSlab Then
                CheckForChangesToNewFile = True
            ElseIf .dblEdgeClTopOfFloor <> NewCulvert.ConcreteCover.dblEdgeClTopOfFloor Then
                CheckForChangesToNewFile = True
            ElseIf .dblEdgeClBottomOfFloor <> NewCulvert.ConcreteCover.dblEdgeClBottomOfFloor Then
                CheckForChangesToNewFile = True
            ' The three end-cover fields come last in the chain. They are reached only when all
            ' four edge covers matched, but a difference in any one of them still sets True.
            ElseIf .dblEndClVertBarTop <> NewCulvert.ConcreteCover.dblEndClVertBarTop Then
                CheckForChangesToNewFile = True
            ElseIf .dblEndClVertBarBottom <> NewCulvert.ConcreteCover.dblEndClVertBarBottom Then
                CheckForChangesToNewFile = True
            ElseIf .dblEndClTransvBar <> NewCulvert.ConcreteCover.dblEndClTransvBar Then
                CheckForChangesToNewFile = True
            End If
        End With
        ' Each group ends with this same early exit. Because the flag never returns to False,
        ' dropping an exit would not change the answer; it would only make the function test later
        ' groups for nothing. With it, a changed edge cover stops the walk before any option or
        ' load-factor field is read.
        If CheckForChangesToNewFile Then Exit Function


        ' Options group: the Boolean flags, compared with <>. A flag on in one culvert and off in
        ' the other is a change even when every number in the later groups matches.
        Dim csTemp2 As cls_CulvOptions
        csTemp2 = TheCulvert.CulvertOptions
        With csTemp2
            ' The ElseIf order only decides which test fires first. Every branch sets the same
            ' True, so reordering the chain, or inserting a new flag anywhere in it, gives the
            ' same result. A field left out of the chain is never compared, so a change to that
            ' field alone returns False.
            If .bIsInstallConditionEmbank <> NewCulvert.CulvertOptions.bIsInstallConditionEmbank Then
                CheckForChangesToNewFile = True
            ElseIf .bIsBacfillCompacted <> NewCulvert.CulvertOptions.bIsBacfillCompacted Then
                CheckForChangesToNewFile = True
            ElseIf .bIsLLSoilPressDistribTriangular <> NewCulvert.CulvertOptions.bIsLLSoilPressDistribTriangular Then
                CheckForChangesToNewFile = True
            ElseIf .bIsOverlappingAxleLoadsMerged <> NewCulvert.CulvertOptions.bIsOverlappingAxleLoadsMerged Then
                CheckForChangesToNewFile = True
            ElseIf .bIsLLDistribParallelToSpan <> NewCulvert.CulvertOptions.bIsLLDistribParallelToSpan Then
                CheckForChangesToNewFile = True
            ElseIf .bIsDisappearingAxleEffectUsed <> NewCulvert.CulvertOptions.bIsDisappearingAxleEffectUsed Then
                CheckForChangesToNewFile = True
            ElseIf .bIsIMApplied <> NewCulvert.CulvertOptions.bIsIMApplied Then
                CheckForChangesToNewFile = True
            ElseIf .bIsLaneLoadApplied <> NewCulvert.CulvertOptions.bIsLaneLoadApplied Then
                CheckForChangesToNewFile = True
            ElseIf .bIsWaterLoadApplied <> NewCulvert.CulvertOptions.bIsWaterLoadApplied Then
                CheckForChangesToNewFile = True
            ElseIf .bIsConstSurchargeDepthUsed <> NewCulvert.CulvertOptions.bIsConstSurchargeDepthUsed Then
                CheckForChangesToNewFile = True
            ' Switching bIsDesignForMultipleFillHeights on or off is a change by itself, found
            ' here before any of the fill heights in the geometry group are looked at.
            ElseIf .bIsDesignForMultipleFillHeights <> NewCulvert.CulvertOptions.bIsDesignForMultipleFillHeights Then
                CheckForChangesToNewFile = True
            ElseIf .bIsLLNeglectedForDeepFills <> NewCulvert.CulvertOptions.bIsLLNeglectedForDeepFills Then
                CheckForChangesToNewFile = True
            ElseIf .bIsIntWallThickSameAsExt <> NewCulvert.CulvertOptions.bIsIntWallThickSameAsExt Then
                CheckForChangesToNewFile = True
            ElseIf .bIsVariableAxleSpacingUsed <> NewCulvert.CulvertOptions.bIsVariableAxleSpacingUsed Then
                CheckForChangesToNewFile = True
            ' The two shear-capacity flags are compared independently. Swapping which of them is
            ' set returns True at the first of the two tests.
            ElseIf .bIsShearCapPerMCFT <> NewCulvert.CulvertOptions.bIsShearCapPerMCFT Then
                CheckForChangesToNewFile = True
            ElseIf .bIsShearCapPerSimple <> NewCulvert.CulvertOptions.bIsShearCapPerSimple Then
                CheckForChangesToNewFile = True
            ElseIf .bIsShearCritSectLocatBasedOnFillDepth <> NewCulvert.CulvertOptions.bIsShearCritSectLocatBasedOnFillDepth Then
                CheckForChangesToNewFile = True
            ElseIf .bIsDefaultWallThicknessUsed <> NewCulvert.CulvertOptions.bIsDefaultWallThicknessUsed Then
                CheckForChangesToNewFile = True
            ' bIsProgramInDesignMode is compared like any other option. Toggling only this flag,
            ' with no input value touched, still makes the function return True.
            ElseIf .bIsProgramInDesignMode <> NewCulvert.CulvertOptions.bIsProgramInDesignMode Then
                CheckForChangesToNewFile = True
            ElseIf .bIsFlexCritSectionInHaunch <> NewCulvert.CulvertOptions.bIsFlexCritSectionInHaunch Then
                CheckForChangesToNewFile = True
            ElseIf .bIsAxialLoadInWallsNeglected <> NewCulvert.CulvertOptions.bIsAxialLoadInWallsNeglected Then
                CheckForChangesToNewFile = True
            ElseIf .bIsRatingMethodLRFR <> NewCulvert.CulvertOptions.bIsRatingMethodLRFR Then
                CheckForChangesToNewFile = True
            ElseIf .bIsOfficeLoadingUsed <> NewCulvert.CulvertOptions.bIsOfficeLoadingUsed Then
                CheckForChangesToNewFile = True
            ElseIf .bIsReinfStressLimited <> NewCulvert.CulvertOptions.bIsReinfStressLimited Then
                CheckForChangesToNewFile = True
            ElseIf .bIsLLDistPerLRFD5thEd <> NewCulvert.CulvertOptions.bIsLLDistPerLRFD5thEd Then
                CheckForChangesToNewFile = True
            ElseIf .bIsShearCapacityExcluded <> NewCulvert.CulvertOptions.bIsShearCapacityExcluded Then
                CheckForChangesToNewFile = True
            ' bIsInputInEnglishUnits is compared as a flag only. The numeric fields in the later
            ' groups are compared as stored, with no conversion applied between the two culverts.
            ElseIf .bIsInputInEnglishUnits <> NewCulvert.CulvertOptions.bIsInputInEnglishUnits Then
                CheckForChangesToNewFile = True
            ElseIf .bIsWallHinged <> NewCulvert.CulvertOptions.bIsWallHinged Then
                CheckForChangesToNewFile = True
            End If
        End With
        ' Leaves if an option differed, so reaching the geometry group means all seven cover
        ' values and every option flag matched.
        If CheckForChangesToNewFile Then Exit Function


        ' Geometry group: cell count, cell span, height and barrel length, minimum member
        ' thicknesses, trough and floor extension sizes, pavement thickness, fill heights, water
        ' head and maximum member thickness.
        Dim csTemp3 As cls_Geometry
        csTemp3 = TheCulvert.Geometry
        With csTemp3
            ' Worked case: TheCulvert has 3 cells and NewCulvert 2, and every cover value and
            ' option is equal. The first two groups fall through, this first test sets True, and
            ' the chain ends. The exit after this group then returns True without reading LiveLoad
            ' or any later group.
            If .iNoOfCells <> NewCulvert.Geometry.iNoOfCells Then
                CheckForChangesToNewFile = True
            ElseIf .dblCellSpanIO <> NewCulvert.Geometry.dblCellSpanIO Then
                CheckForChangesToNewFile = True
            ElseIf .dblCellHeightIO <> NewCulvert.Geometry.dblCellHeightIO Then
                CheckForChangesToNewFile = True
            ElseIf .dblBarrelLengthIO <> NewCulvert.Geometry.dblBarrelLengthIO Then
                CheckForChangesToNewFile = True
            ElseIf .dblMinSlabThick <> NewCulvert.Geometry.dblMinSlabThick Then
                CheckForChangesToNewFile = True
            ElseIf .dblMinFloorThick <> NewCulvert.Geometry.dblMinFloorThick Then
                CheckForChangesToNewFile = True
            ElseIf .dblMinExtWallThick <> NewCulvert.Geometry.dblMinExtWallThick Then
                CheckForChangesToNewFile = True
            ElseIf .dblMinIntWallThick <> NewCulvert.Geometry.dblMinIntWallThick Then
                CheckForChangesToNewFile = True
            ElseIf .dblIntegralWearThick <> NewCulvert.Geometry.dblIntegralWearThick Then
                CheckForChangesToNewFile = True
            ElseIf .dblMudMatThick <> NewCulvert.Geometry.dblMudMatThick Then
                CheckForChangesToNewFile = True
            ElseIf .dblHaunch <> NewCulvert.Geometry.dblHaunch Then
                CheckForChangesToNewFile = True
            ElseIf .dblTroughHeight <> NewCulvert.Geometry.dblTroughHeight Then
                CheckForChangesToNewFile = True
            ElseIf .dblTroughLength <> NewCulvert.Geometry.dblTroughLength Then
                CheckForChangesToNewFile = True
            ElseIf .dblTroughTaperLength <> NewCulvert.Geometry.dblTroughTaperLength Then
                CheckForChangesToNewFile = True
            ElseIf .dblFloorExtension <> NewCulvert.Geometry.dblFloorExtension Then
                CheckForChangesToNewFile = True
            ElseIf .dblPvmtThick <> NewCulvert.Geometry.dblPvmtThick Then
                CheckForChangesToNewFile = True
            ' The single fill depth and the min, max and increment fill heights are all compared,
            ' whatever bIsDesignForMultipleFillHeights holds. Changing only the max fill height
            ' therefore still reports a change even when multiple-fill design is off.
            ElseIf .dblFillDepthIO <> NewCulvert.Geometry.dblFillDepthIO Then
                CheckForChangesToNewFile = True
            ElseIf .dblMinFillHeightIO <> NewCulvert.Geometry.dblMinFillHeightIO Then
                CheckForChangesToNewFile = True
            ElseIf .dblMaxFillHeightIO <> NewCulvert.Geometry.dblMaxFillHeightIO Then
                CheckForChangesToNewFile = True
            ElseIf .dblIncFillHeightIO <> NewCulvert.Geometry.dblIncFillHeightIO Then
                CheckForChangesToNewFile = True
            ElseIf .dblWaterHeadIO <> NewCulvert.Geometry.dblWaterHeadIO Then
                CheckForChangesToNewFile = True
            ElseIf .dblMaxMembThick <> NewCulvert.Geometry.dblMaxMembThick Then
                CheckForChangesToNewFile = True
            End If
        End With
        ' Leaves if any geometry value differed.
        If CheckForChangesToNewFile Then Exit Function


        ' Live-load group: the impact percentages, the fill depth limit for impact, the step
        ' distance, the tire patch length and width, and the axle spacing increment.
        Dim csTemp4 As cls_LiveLoad
        csTemp4 = TheCulvert.LiveLoad
        With csTemp4
            ' iMaxPercentIM is an integer and dblPercentIM a Double. Both are tested, so a change
            ' to either one, for example 33 to 30 in the integer, is reported on its own.
            If .iMaxPercentIM <> NewCulvert.LiveLoad.iMaxPercentIM Then
                CheckForChangesToNewFile = True
            ElseIf .dblPercentIM <> NewCulvert.LiveLoad.dblPercentIM Then
                CheckForChangesToNewFile = True
            ElseIf .dblMaxFillDepthIMIO <> NewCulvert.LiveLoad.dblMaxFillDepthIMIO Then
                CheckForChangesToNewFile = True
            ElseIf .dblMaxStepDist <> NewCulvert.LiveLoad.dblMaxStepDist Then
                CheckForChangesToNewFile = True
            ElseIf .dblTirePatchLength <> NewCulvert.LiveLoad.dblTirePatchLength Then
                CheckForChangesToNewFile = True
            ElseIf .dblTirePatchWidth <> NewCulvert.LiveLoad.dblTirePatchWidth Then
                CheckForChangesToNewFile = True
            ElseIf .dblAxleSpacingIncrementIO <> NewCulvert.LiveLoad.dblAxleSpacingIncrementIO Then
                CheckForChangesToNewFile = True
            End If
        End With
        ' Leaves if any live-load value differed. The load-factor group below is the longest
        ' chain, and it is skipped entirely in that case.
        If CheckForChangesToNewFile Then Exit Function

        ' Load-factor group: gamma and eta values per load type for the two strength sets, the
        ' service gammas, exposure factors for slab, floor and walls, then the LRFR and LFR factor
        ' sets.
        Dim csTemp5 As cls_LoadFactors
        csTemp5 = TheCulvert.LoadFactors
        With csTemp5
            ' In each strength set, DC, DW, EH and EV carry max and min gamma and eta values,
            ' while LLIM, LS and WA carry one gamma and one eta each. That makes twenty-two
            ' branches per set, each its own ElseIf. Changing only a min eta, for example from 1.0
            ' to 0.95, is therefore enough to return True.
            If .dblStrength1_DC_MaxGamma <> NewCulvert.LoadFactors.dblStrength1_DC_MaxGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength1_DC_MinGamma <> NewCulvert.LoadFactors.dblStrength1_DC_MinGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength1_DC_MaxEta <> NewCulvert.LoadFactors.dblStrength1_DC_MaxEta Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength1_DC_MinEta <> NewCulvert.LoadFactors.dblStrength1_DC_MinEta Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength1_DW_MaxGamma <> NewCulvert.LoadFactors.dblStrength1_DW_MaxGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength1_DW_MinGamma <> NewCulvert.LoadFactors.dblStrength1_DW_MinGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength1_DW_MaxEta <> NewCulvert.LoadFactors.dblStrength1_DW_MaxEta Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength1_DW_MinEta <> NewCulvert.LoadFactors.dblStrength1_DW_MinEta Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength1_EH_MaxGamma <> NewCulvert.LoadFactors.dblStrength1_EH_MaxGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength1_EH_MinGamma <> NewCulvert.LoadFactors.dblStrength1_EH_MinGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength1_EH_MaxEta <> NewCulvert.LoadFactors.dblStrength1_EH_MaxEta Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength1_EH_MinEta <> NewCulvert.LoadFactors.dblStrength1_EH_MinEta Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength1_EV_MaxGamma <> NewCulvert.LoadFactors.dblStrength1_EV_MaxGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength1_EV_MinGamma <> NewCulvert.LoadFactors.dblStrength1_EV_MinGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength1_EV_MaxEta <> NewCulvert.LoadFactors.dblStrength1_EV_MaxEta Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength1_EV_MinEta <> NewCulvert.LoadFactors.dblStrength1_EV_MinEta Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength1_LLIM_Gamma <> NewCulvert.LoadFactors.dblStrength1_LLIM_Gamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength1_LLIM_Eta <> NewCulvert.LoadFactors.dblStrength1_LLIM_Eta Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength1_LS_Gamma <> NewCulvert.LoadFactors.dblStrength1_LS_Gamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength1_LS_Eta <> NewCulvert.LoadFactors.dblStrength1_LS_Eta Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength1_WA_Gamma <> NewCulvert.LoadFactors.dblStrength1_WA_Gamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength1_WA_Eta <> NewCulvert.LoadFactors.dblStrength1_WA_Eta Then
                CheckForChangesToNewFile = True
            ' The second strength set repeats the first set's twenty-two fields in the same order.
            ' A value changed in one set but equal in the other is still caught by its own branch.
            ElseIf .dblStrength2_DC_MaxGamma <> NewCulvert.LoadFactors.dblStrength2_DC_MaxGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength2_DC_MinGamma <> NewCulvert.LoadFactors.dblStrength2_DC_MinGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength2_DC_MaxEta <> NewCulvert.LoadFactors.dblStrength2_DC_MaxEta Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength2_DC_MinEta <> NewCulvert.LoadFactors.dblStrength2_DC_MinEta Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength2_DW_MaxGamma <> NewCulvert.LoadFactors.dblStrength2_DW_MaxGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength2_DW_MinGamma <> NewCulvert.LoadFactors.dblStrength2_DW_MinGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength2_DW_MaxEta <> NewCulvert.LoadFactors.dblStrength2_DW_MaxEta Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength2_DW_MinEta <> NewCulvert.LoadFactors.dblStrength2_DW_MinEta Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength2_EH_MaxGamma <> NewCulvert.LoadFactors.dblStrength2_EH_MaxGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength2_EH_MinGamma <> NewCulvert.LoadFactors.dblStrength2_EH_MinGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength2_EH_MaxEta <> NewCulvert.LoadFactors.dblStrength2_EH_MaxEta Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength2_EH_MinEta <> NewCulvert.LoadFactors.dblStrength2_EH_MinEta Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength2_EV_MaxGamma <> NewCulvert.LoadFactors.dblStrength2_EV_MaxGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength2_EV_MinGamma <> NewCulvert.LoadFactors.dblStrength2_EV_MinGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength2_EV_MaxEta <> NewCulvert.LoadFactors.dblStrength2_EV_MaxEta Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength2_EV_MinEta <> NewCulvert.LoadFactors.dblStrength2_EV_MinEta Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength2_LLIM_Gamma <> NewCulvert.LoadFactors.dblStrength2_LLIM_Gamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength2_LLIM_Eta <> NewCulvert.LoadFactors.dblStrength2_LLIM_Eta Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength2_LS_Gamma <> NewCulvert.LoadFactors.dblStrength2_LS_Gamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength2_LS_Eta <> NewCulvert.LoadFactors.dblStrength2_LS_Eta Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength2_WA_Gamma <> NewCulvert.LoadFactors.dblStrength2_WA_Gamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblStrength2_WA_Eta <> NewCulvert.LoadFactors.dblStrength2_WA_Eta Then
                CheckForChangesToNewFile = True
            ' The service set has one gamma per load type and no eta, seven tests in all.
            ElseIf .dblService1_DC_Gamma <> NewCulvert.LoadFactors.dblService1_DC_Gamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblService1_DW_Gamma <> NewCulvert.LoadFactors.dblService1_DW_Gamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblService1_EH_Gamma <> NewCulvert.LoadFactors.dblService1_EH_Gamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblService1_EV_Gamma <> NewCulvert.LoadFactors.dblService1_EV_Gamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblService1_LLIM_Gamma <> NewCulvert.LoadFactors.dblService1_LLIM_Gamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblService1_LS_Gamma <> NewCulvert.LoadFactors.dblService1_LS_Gamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblService1_WA_Gamma <> NewCulvert.LoadFactors.dblService1_WA_Gamma Then
                CheckForChangesToNewFile = True
            ' The three exposure factors are kept in this group rather than in materials. They are
            ' compared here between the service gammas and the LRFR factors.
            ElseIf .dblExposureFactorSlab <> NewCulvert.LoadFactors.dblExposureFactorSlab Then
                CheckForChangesToNewFile = True
            ElseIf .dblExposureFactorFloor <> NewCulvert.LoadFactors.dblExposureFactorFloor Then
                CheckForChangesToNewFile = True
            ElseIf .dblExposureFactorWalls <> NewCulvert.LoadFactors.dblExposureFactorWalls Then
                CheckForChangesToNewFile = True
            ' The LRFR and LFR factors are compared whatever bIsRatingMethodLRFR selects. Editing
            ' a factor of the method not in use still counts as a change.
            ElseIf .dblLRFR_Strength1_DC_MaxGamma <> NewCulvert.LoadFactors.dblLRFR_Strength1_DC_MaxGamma Then
                CheckForChangesToNewFile = True    'LRFR load factor changes
            ElseIf .dblLRFR_Strength1_DC_MinGamma <> NewCulvert.LoadFactors.dblLRFR_Strength1_DC_MinGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblLRFR_Strength1_DW_MaxGamma <> NewCulvert.LoadFactors.dblLRFR_Strength1_DW_MaxGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblLRFR_Strength1_DW_MinGamma <> NewCulvert.LoadFactors.dblLRFR_Strength1_DW_MinGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblLRFR_Strength1_EH_MaxGamma <> NewCulvert.LoadFactors.dblLRFR_Strength1_EH_MaxGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblLRFR_Strength1_EH_MinGamma <> NewCulvert.LoadFactors.dblLRFR_Strength1_EH_MinGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblLRFR_Strength1_EV_MaxGamma <> NewCulvert.LoadFactors.dblLRFR_Strength1_EV_MaxGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblLRFR_Strength1_EV_MinGamma <> NewCulvert.LoadFactors.dblLRFR_Strength1_EV_MinGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblLRFR_Strength1_LLIM_Gamma_Dsn_Inv <> NewCulvert.LoadFactors.dblLRFR_Strength1_LLIM_Gamma_Dsn_Inv Then
                CheckForChangesToNewFile = True
            ElseIf .dblLRFR_Strength1_LLIM_Gamma_Dsn_Opr <> NewCulvert.LoadFactors.dblLRFR_Strength1_LLIM_Gamma_Dsn_Opr Then
                CheckForChangesToNewFile = True
            ElseIf .dblLRFR_Strength1_LLIM_Gamma_Legal <> NewCulvert.LoadFactors.dblLRFR_Strength1_LLIM_Gamma_Legal Then
                CheckForChangesToNewFile = True
            ElseIf .dblLRFR_Strength2_DC_MaxGamma <> NewCulvert.LoadFactors.dblLRFR_Strength2_DC_MaxGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblLRFR_Strength2_DC_MinGamma <> NewCulvert.LoadFactors.dblLRFR_Strength2_DC_MinGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblLRFR_Strength2_DW_MaxGamma <> NewCulvert.LoadFactors.dblLRFR_Strength2_DW_MaxGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblLRFR_Strength2_DW_MinGamma <> NewCulvert.LoadFactors.dblLRFR_Strength2_DW_MinGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblLRFR_Strength2_EH_MaxGamma <> NewCulvert.LoadFactors.dblLRFR_Strength2_EH_MaxGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblLRFR_Strength2_EH_MinGamma <> NewCulvert.LoadFactors.dblLRFR_Strength2_EH_MinGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblLRFR_Strength2_EV_MaxGamma <> NewCulvert.LoadFactors.dblLRFR_Strength2_EV_MaxGamma Then
                CheckForChangesToNewFile = True
            ElseIf .dblLRFR_Strength2_EV_MinGamma <> NewCulvert.LoadFactors.dblLRFR_Strength2_EV_MinGamma Then
                CheckForChangesToNewFile = True
            ' Strength2 in the LRFR set has a single live-load gamma with the _Permit suffix,
            ' while Strength1 above has three (_Dsn_Inv, _Dsn_Opr and _Legal). All four are
            ' compared.
            ElseIf .dblLRFR_Strength2_LLIM_Gamma_Permit <> NewCulvert.LoadFactors.dblLRFR_Strength2_LLIM_Gamma_Permit Then
                CheckForChangesToNewFile = True
            ' The condition and system factors close the LRFR part and are compared like any other
            ' load factor.
            ElseIf .dblLRFR_ConditionFactor <> NewCulvert.LoadFactors.dblLRFR_ConditionFactor Then
                CheckForChangesToNewFile = True
            ElseIf .dblLRFR_SystemFactor <> NewCulvert.LoadFactors.dblLRFR_SystemFactor Then
                CheckForChangesToNewFile = True
            ' LFR uses one gamma and separate beta values per load type, with _Inv and _Opr
            ' entries for LLIM and MinEH and MaxEH entries for EH. Each is compared on its own.
            ElseIf .dblLFR_Gamma <> NewCulvert.LoadFactors.dblLFR_Gamma Then
                CheckForChangesToNewFile = True    'LFR load factor changes
            ElseIf .dblLFR_Beta_DC <> NewCulvert.LoadFactors.dblLFR_Beta_DC Then
                CheckForChangesToNewFile = True
            ElseIf .dblLFR_Beta_LLIM_Inv <> NewCulvert.LoadFactors.dblLFR_Beta_LLIM_Inv Then
                CheckForChangesToNewFile = True
            ElseIf .dblLFR_Beta_LLIM_Opr <> NewCulvert.LoadFactors.dblLFR_Beta_LLIM_Opr Then
                CheckForChangesToNewFile = True
            ElseIf .dblLFR_Beta_EV <> NewCulvert.LoadFactors.dblLFR_Beta_EV Then
                CheckForChangesToNewFile = True
            ElseIf .dblLFR_Beta_MinEH <> NewCulvert.LoadFactors.dblLFR_Beta_MinEH Then
                CheckForChangesToNewFile = True
            ElseIf .dblLFR_Beta_MaxEH <> NewCulvert.LoadFactors.dblLFR_Beta_MaxEH Then
                CheckForChangesToNewFile = True
            End If
        End With
        ' Leaves if any load factor differed.
        If CheckForChangesToNewFile Then Exit Function

        ' Materials group: unit weights, concrete strength, soil friction angle, the soil and fill
        ' factors, reinforcement yield strength and grade, the user surcharge depth, the maximum
        ' aggregate size and the reinforcement stress limit.
        Dim csTemp6 As cls_Materials
        csTemp6 = TheCulvert.Materials
        With csTemp6
            If .dblConcWtIO <> NewCulvert.Materials.dblConcWtIO Then
                CheckForChangesToNewFile = True
            ElseIf .dblConcCompStr <> NewCulvert.Materials.dblConcCompStr Then
                CheckForChangesToNewFile = True
            ElseIf .dblSoilWtIO <> NewCulvert.Materials.dblSoilWtIO Then
                CheckForChangesToNewFile = True
            ElseIf .dblSoilIntFricAng <> NewCulvert.Materials.dblSoilIntFricAng Then
                CheckForChangesToNewFile = True
            ElseIf .dblPvmtWtIO <> NewCulvert.Materials.dblPvmtWtIO Then
                CheckForChangesToNewFile = True
            ElseIf .dblWaterWtIO <> NewCulvert.Materials.dblWaterWtIO Then
                CheckForChangesToNewFile = True
            ElseIf .dblSoilStructFactorTrench <> NewCulvert.Materials.dblSoilStructFactorTrench Then
                CheckForChangesToNewFile = True
            ElseIf .dblFillInterFactor <> NewCulvert.Materials.dblFillInterFactor Then
                CheckForChangesToNewFile = True
            ElseIf .dblReinfYieldStr <> NewCulvert.Materials.dblReinfYieldStr Then
                CheckForChangesToNewFile = True
            ' iReinfGrade and dblReinfYieldStr are compared separately. Two culverts with the same
            ' grade but a different stored yield strength still count as changed, and the other
            ' way round.
            ElseIf .iReinfGrade <> NewCulvert.Materials.iReinfGrade Then
                CheckForChangesToNewFile = True
            ElseIf .dblUserSurchargeDepthIO <> NewCulvert.Materials.dblUserSurchargeDepthIO Then
                CheckForChangesToNewFile = True
            ElseIf .dblMaxAggSize <> NewCulvert.Materials.dblMaxAggSize Then
                CheckForChangesToNewFile = True
            ' dblReinfStressLimit is compared even when bIsReinfStressLimited is off in both
            ' culverts, so editing the limit alone returns True.
            ElseIf .dblReinfStressLimit <> NewCulvert.Materials.dblReinfStressLimit Then
                CheckForChangesToNewFile = True
            End If
        End With
        ' Leaves if any material value differed.
        If CheckForChangesToNewFile Then Exit Function

        ' Project-info group: text fields only, all compared as strings with <>.
        Dim csTemp7 As cls_ProjectInfo
        csTemp7 = TheCulvert.ProjectInfo
        With csTemp7
            ' A string that differs in any character, trailing spaces included, counts as a
            ' change. Editing only the project number or a comment, with no engineering input
            ' touched, still makes the function return True.
            If .strProjectNum <> NewCulvert.ProjectInfo.strProjectNum Then
                CheckForChangesToNewFile = True
            ElseIf .strCounty <> NewCulvert.ProjectInfo.strCounty Then
                CheckForChangesToNewFile = True
            ElseIf .strDesignNum <> NewCulvert.ProjectInfo.strDesignNum Then
                CheckForChangesToNewFile = True
            ElseIf .strRouteNum <> NewCulvert.ProjectInfo.strRouteNum Then
                CheckForChangesToNewFile = True
            ElseIf .strFeatureCrossed <> NewCulvert.ProjectInfo.strFeatureCrossed Then
                CheckForChangesToNewFile = True
            ElseIf .strDesignedBy <> NewCulvert.ProjectInfo.strDesignedBy Then
                CheckForChangesToNewFile = True
            ElseIf .strComments <> NewCulvert.ProjectInfo.strComments Then
                CheckForChangesToNewFile = True
            End If
        End With
        ' Leaves if any project text differed. From here on, fourteen cls_RatingReinf locations
        ' are compared, each with the same five-field chain.
        If CheckForChangesToNewFile Then Exit Function

        ' First rating location. Each location is compared on the same five fields: strBar1,
        ' strBar2, dblSpa, dblFlexEff and dblShearEff.
        Dim csTemp8 As cls_RatingReinf
        csTemp8 = TheCulvert.SlabRatingTopCorner
        With csTemp8
            ' The two bar fields are compared as text, so bar entries must match character for
            ' character to count as unchanged.
            If .strBar1 <> NewCulvert.SlabRatingTopCorner.strBar1 Then
                CheckForChangesToNewFile = True
            ElseIf .strBar2 <> NewCulvert.SlabRatingTopCorner.strBar2 Then
                CheckForChangesToNewFile = True
            ' dblSpa is compared exactly like the other Doubles, so a spacing of 12 against
            ' 12.0001 returns True.
            ElseIf .dblSpa <> NewCulvert.SlabRatingTopCorner.dblSpa Then
                CheckForChangesToNewFile = True
            ElseIf .dblFlexEff <> NewCulvert.SlabRatingTopCorner.dblFlexEff Then
                CheckForChangesToNewFile = True
            ElseIf .dblShearEff <> NewCulvert.SlabRatingTopCorner.dblShearEff Then
                CheckForChangesToNewFile = True
            End If
        End With
        ' Same early exit as before. From here, every group reads a different location through its
        ' own csTemp variable.
        If CheckForChangesToNewFile Then Exit Function
        ' The chain below is a copy of the one above with only the location name changed. A field
        ' added to cls_RatingReinf is therefore compared only at those locations whose chain lists
        ' it.
        Dim csTemp9 As cls_RatingReinf
        csTemp9 = TheCulvert.SlabRatingTopLtWall
        With csTemp9
            If .strBar1 <> NewCulvert.SlabRatingTopLtWall.strBar1 Then
                CheckForChangesToNewFile = True
            ElseIf .strBar2 <> NewCulvert.SlabRatingTopLtWall.strBar2 Then
                CheckForChangesToNewFile = True
            ElseIf .dblSpa <> NewCulvert.SlabRatingTopLtWall.dblSpa Then
                CheckForChangesToNewFile = True
            ElseIf .dblFlexEff <> NewCulvert.SlabRatingTopLtWall.dblFlexEff Then
                CheckForChangesToNewFile = True
            ElseIf .dblShearEff <> NewCulvert.SlabRatingTopLtWall.dblShearEff Then
                CheckForChangesToNewFile = True
            End If
        End With
        If CheckForChangesToNewFile Then Exit Function
        ' Reached only when both earlier slab locations matched in all five fields.
        Dim csTemp10 As cls_RatingReinf
        csTemp10 = TheCulvert.SlabRatingTopRtWall
        With csTemp10
            If .strBar1 <> NewCulvert.SlabRatingTopRtWall.strBar1 Then
                CheckForChangesToNewFile = True
            ElseIf .strBar2 <> NewCulvert.SlabRatingTopRtWall.strBar2 Then
                CheckForChangesToNewFile = True
            ElseIf .dblSpa <> NewCulvert.SlabRatingTopRtWall.dblSpa Then
                CheckForChangesToNewFile = True
            ElseIf .dblFlexEff <> NewCulvert.SlabRatingTopRtWall.dblFlexEff Then
                CheckForChangesToNewFile = True
            ElseIf .dblShearEff <> NewCulvert.SlabRatingTopRtWall.dblShearEff Then
                CheckForChangesToNewFile = True
            End If
        End With
        If CheckForChangesToNewFile Then Exit Function
        ' SlabRatingBtmExt and SlabRatingBtmInt come next. Each With block and its NewCulvert side
        ' must name the same property, or unrelated locations would be compared with each other.
        Dim csTemp11 As cls_RatingReinf
        csTemp11 = TheCulvert.SlabRatingBtmExt
        With csTemp11
            If .strBar1 <> NewCulvert.SlabRatingBtmExt.strBar1 Then
                CheckForChangesToNewFile = True
            ElseIf .strBar2 <> NewCulvert.SlabRatingBtmExt.strBar2 Then
                CheckForChangesToNewFile = True
            ElseIf .dblSpa <> NewCulvert.SlabRatingBtmExt.dblSpa Then
                CheckForChangesToNewFile = True
            ElseIf .dblFlexEff <> NewCulvert.SlabRatingBtmExt.dblFlexEff Then
                CheckForChangesToNewFile = True
            ElseIf .dblShearEff <> NewCulvert.SlabRatingBtmExt.dblShearEff Then
                CheckForChangesToNewFile = True
            End If
        End With
        If CheckForChangesToNewFile Then Exit Function
        Dim csTemp12 As cls_RatingReinf
        csTemp12 = TheCulvert.SlabRatingBtmInt
        With csTemp12
            If .strBar1 <> NewCulvert.SlabRatingBtmInt.strBar1 Then
                CheckForChangesToNewFile = True
            ElseIf .strBar2 <> NewCulvert.SlabRatingBtmInt.strBar2 Then
                CheckForChangesToNewFile = True
            ElseIf .dblSpa <> NewCulvert.SlabRatingBtmInt.dblSpa Then
                CheckForChangesToNewFile = True
            ElseIf .dblFlexEff <> NewCulvert.SlabRatingBtmInt.dblFlexEff Then
                CheckForChangesToNewFile = True
            ElseIf .dblShearEff <> NewCulvert.SlabRatingBtmInt.dblShearEff Then
                CheckForChangesToNewFile = True
            End If
        End With
        If CheckForChangesToNewFile Then Exit Function
        ' Floor locations begin here. Their names mirror the slab ones with top and bottom
        ' swapped, for example FloorRatingBtmCorner against SlabRatingTopCorner, so each pair must
        ' be matched by name rather than by position.
        Dim csTemp13 As cls_RatingReinf
        csTemp13 = TheCulvert.FloorRatingBtmCorner
        With csTemp13
            If .strBar1 <> NewCulvert.FloorRatingBtmCorner.strBar1 Then
                CheckForChangesToNewFile = True
            ElseIf .strBar2 <> NewCulvert.FloorRatingBtmCorner.strBar2 Then
                CheckForChangesToNewFile = True
            ElseIf .dblSpa <> NewCulvert.FloorRatingBtmCorner.dblSpa Then
                CheckForChangesToNewFile = True
            ElseIf .dblFlexEff <> NewCulvert.FloorRatingBtmCorner.dblFlexEff Then
                CheckForChangesToNewFile = True
            ElseIf .dblShearEff <> NewCulvert.FloorRatingBtmCorner.dblShearEff Then
                CheckForChangesToNewFile = True
            End If
        End With
        If CheckForChangesToNewFile Then Exit Function
        Dim csTemp14 As cls_RatingReinf
        csTemp14 = TheCulvert.FloorRatingBtmLtWall
        With csTemp14
            If .strBar1 <> NewCulvert.FloorRatingBtmLtWall.strBar1 Then
                CheckForChangesToNewFile = True
            ElseIf .strBar2 <> NewCulvert.FloorRatingBtmLtWall.strBar2 Then
                CheckForChangesToNewFile = True
            ElseIf .dblSpa <> NewCulvert.FloorRatingBtmLtWall.dblSpa Then
                CheckForChangesToNewFile = True
            ElseIf .dblFlexEff <> NewCulvert.FloorRatingBtmLtWall.dblFlexEff Then
                CheckForChangesToNewFile = True
            ElseIf .dblShearEff <> NewCulvert.FloorRatingBtmLtWall.dblShearEff Then
                CheckForChangesToNewFile = True
            End If
        End With
        If CheckForChangesToNewFile Then Exit Function
        Dim csTemp15 As cls_RatingReinf
        csTemp15 = TheCulvert.FloorRatingBtmRtWall
        With csTemp15
            If .strBar1 <> NewCulvert.FloorRatingBtmRtWall.strBar1 Then
                CheckForChangesToNewFile = True
            ElseIf .strBar2 <> NewCulvert.FloorRatingBtmRtWall.strBar2 Then
                CheckForChangesToNewFile = True
            ElseIf .dblSpa <> NewCulvert.FloorRatingBtmRtWall.dblSpa Then
                CheckForChangesToNewFile = True
            ElseIf .dblFlexEff <> NewCulvert.FloorRatingBtmRtWall.dblFlexEff Then
                CheckForChangesToNewFile = True
            ElseIf .dblShearEff <> NewCulvert.FloorRatingBtmRtWall.dblShearEff Then
                CheckForChangesToNewFile = True
            End If
        End With
        If CheckForChangesToNewFile Then Exit Function
        ' FloorRatingTopExt and FloorRatingTopInt close the floor locations. Each is reached only
        ' when every earlier location matched.
        Dim csTemp16 As cls_RatingReinf
        csTemp16 = TheCulvert.FloorRatingTopExt
        With csTemp16
            If .strBar1 <> NewCulvert.FloorRatingTopExt.strBar1 Then
                CheckForChangesToNewFile = True
            ElseIf .strBar2 <> NewCulvert.FloorRatingTopExt.strBar2 Then
                CheckForChangesToNewFile = True
            ElseIf .dblSpa <> NewCulvert.FloorRatingTopExt.dblSpa Then
                CheckForChangesToNewFile = True
            ElseIf .dblFlexEff <> NewCulvert.FloorRatingTopExt.dblFlexEff Then
                CheckForChangesToNewFile = True
            ElseIf .dblShearEff <> NewCulvert.FloorRatingTopExt.dblShearEff Then
                CheckForChangesToNewFile = True
            End If
        End With
        If CheckForChangesToNewFile Then Exit Function
        Dim csTemp17 As cls_RatingReinf
        csTemp17 = TheCulvert.FloorRatingTopInt
        With csTemp17
            If .strBar1 <> NewCulvert.FloorRatingTopInt.strBar1 Then
                CheckForChangesToNewFile = True
            ElseIf .strBar2 <> NewCulvert.FloorRatingTopInt.strBar2 Then
                CheckForChangesToNewFile = True
            ElseIf .dblSpa <> NewCulvert.FloorRatingTopInt.dblSpa Then
                CheckForChangesToNewFile = True
            ElseIf .dblFlexEff <> NewCulvert.FloorRatingTopInt.dblFlexEff Then
                CheckForChangesToNewFile = True
            ElseIf .dblShearEff <> NewCulvert.FloorRatingTopInt.dblShearEff Then
                CheckForChangesToNewFile = True
            End If
        End With
        If CheckForChangesToNewFile Then Exit Function
        ' Exterior wall locations: top corner, bottom corner and mid height, each with the same
        ' five tests.
        Dim csTemp18 As cls_RatingReinf
        csTemp18 = TheCulvert.ExtWallRatingTopCorner
        With csTemp18
            If .strBar1 <> NewCulvert.ExtWallRatingTopCorner.strBar1 Then
                CheckForChangesToNewFile = True
            ElseIf .strBar2 <> NewCulvert.ExtWallRatingTopCorner.strBar2 Then
                CheckForChangesToNewFile = True
            ElseIf .dblSpa <> NewCulvert.ExtWallRatingTopCorner.dblSpa Then
                CheckForChangesToNewFile = True
            ElseIf .dblFlexEff <> NewCulvert.ExtWallRatingTopCorner.dblFlexEff Then
                CheckForChangesToNewFile = True
            ElseIf .dblShearEff <> NewCulvert.ExtWallRatingTopCorner.dblShearEff Then
                CheckForChangesToNewFile = True
            End If
        End With
        If CheckForChangesToNewFile Then Exit Function
        Dim csTemp19 As cls_RatingReinf
        csTemp19 = TheCulvert.ExtWallRatingBtmCorner
        With csTemp19
            If .strBar1 <> NewCulvert.ExtWallRatingBtmCorner.strBar1 Then
                CheckForChangesToNewFile = True
            ElseIf .strBar2 <> NewCulvert.ExtWallRatingBtmCorner.strBar2 Then
                CheckForChangesToNewFile = True
            ElseIf .dblSpa <> NewCulvert.ExtWallRatingBtmCorner.dblSpa Then
                CheckForChangesToNewFile = True
            ElseIf .dblFlexEff <> NewCulvert.ExtWallRatingBtmCorner.dblFlexEff Then
                CheckForChangesToNewFile = True
            ElseIf .dblShearEff <> NewCulvert.ExtWallRatingBtmCorner.dblShearEff Then
                CheckForChangesToNewFile = True
            End If
        End With
        If CheckForChangesToNewFile Then Exit Function
        Dim csTemp20 As cls_RatingReinf
        csTemp20 = TheCulvert.ExtWallRatingMidHeight
        With csTemp20
            If .strBar1 <> NewCulvert.ExtWallRatingMidHeight.strBar1 Then
                CheckForChangesToNewFile = True
            ElseIf .strBar2 <> NewCulvert.ExtWallRatingMidHeight.strBar2 Then
                CheckForChangesToNewFile = True
            ElseIf .dblSpa <> NewCulvert.ExtWallRatingMidHeight.dblSpa Then
                CheckForChangesToNewFile = True
            ElseIf .dblFlexEff <> NewCulvert.ExtWallRatingMidHeight.dblFlexEff Then
                CheckForChangesToNewFile = True
            ElseIf .dblShearEff <> NewCulvert.ExtWallRatingMidHeight.dblShearEff Then
                CheckForChangesToNewFile = True
            End If
        End With
        If CheckForChangesToNewFile Then Exit Function
        ' IntWallRating is the last group and has one location only. No Exit Function follows it,
        ' because End Function comes next and returns whatever this chain left in the flag.
        Dim csTemp21 As cls_RatingReinf
        csTemp21 = TheCulvert.IntWallRating
        With csTemp21
            ' Worked case for the full walk: if the culverts differ only in
            ' IntWallRating.dblShearEff, all twenty groups above fall through with False. This
            ' chain then reaches its last ElseIf, sets True, and that True is returned.
            If .strBar1 <> NewCulvert.IntWallRating.strBar1 Then
                CheckForChangesToNewFile = True
            ElseIf .strBar2 <> NewCulvert.IntWallRating.strBar2 Then
                CheckForChangesToNewFile = True
            ElseIf .dblSpa <> NewCulvert.IntWallRating.dblSpa Then
                CheckForChangesToNewFile = True
            ElseIf .dblFlexEff <> NewCulvert.IntWallRating.dblFlexEff Then
                CheckForChangesToNewFile = True
            ElseIf .dblShearEff <> NewCulvert.IntWallRating.dblShearEff Then
                CheckForChangesToNewFile = True
            End If
        End With

    End Function 'CheckForChangesToNewFile
#End Region

End Class 'frm_01_MainAppForm
