''' <summary>
''' Groups Boolean switches for culvert loading, analysis, shear and rating choices as public fields
''' with defaults, and holds no logic. Only the lane load, constant surcharge depth, multiple fill
''' heights, MCFT shear, office loading, 5th-edition distribution (and its temp copy), shear
''' exclusion and hinged-wall flags start False; every other flag starts True.
''' </summary>
Public Class cls_CulvOptions
    Public bIsInstallConditionEmbank As Boolean = True
    Public bIsBacfillCompacted As Boolean = True
    Public bIsLLSoilPressDistribTriangular As Boolean = True
    Public bIsOverlappingAxleLoadsMerged As Boolean = True
    Public bIsLLDistribParallelToSpan As Boolean = True
    Public bIsDisappearingAxleEffectUsed As Boolean = True
    Public bIsIMApplied As Boolean = True
    Public bIsLaneLoadApplied As Boolean = False
    Public bIsWaterLoadApplied As Boolean = True
    Public bIsConstSurchargeDepthUsed As Boolean = False
    Public bIsDesignForMultipleFillHeights As Boolean = False
    Public bIsLLNeglectedForDeepFills As Boolean = True
    Public bIsIntWallThickSameAsExt As Boolean = True
    Public bIsVariableAxleSpacingUsed As Boolean = True
    ''' <summary>
    ''' Starts False while bIsShearCapPerSimple below starts True, so by default only the simplified
    ''' shear flag is set.
    ''' </summary>
    Public bIsShearCapPerMCFT As Boolean = False 'Modified compression field theory, LRFD [5.8.3.4.2]
    Public bIsShearCapPerSimple As Boolean = True
    Public bIsShearCritSectLocatBasedOnFillDepth As Boolean = True
    Public bIsDefaultWallThicknessUsed As Boolean = True
    Public bIsProgramInDesignMode As Boolean = True
    Public bIsFlexCritSectionInHaunch As Boolean = True
    Public bIsAxialLoadInWallsNeglected As Boolean = True
    Public bIsRatingMethodLRFR As Boolean = True
    Public bIsOfficeLoadingUsed As Boolean = False
    Public bIsReinfStressLimited As Boolean = True
    Public bIsLLDistPerLRFD5thEd As Boolean = False
    ''' <summary>
    ''' Starts False like bIsLLDistPerLRFD5thEd above, so the two agree until either one is
    ''' assigned.
    ''' </summary>
    Public bTempIsLLDistPerLRFD5thEd As Boolean = False
    Public bIsShearCapacityExcluded As Boolean = False
    Public bIsInputInEnglishUnits As Boolean = True
    Public bIsWallHinged As Boolean = False
End Class
