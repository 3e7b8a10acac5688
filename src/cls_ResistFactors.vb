Public Class cls_ResistFactors

    ''' <summary>
    ''' Each instance starts with these factors; changing one instance leaves the others at the
    ''' defaults.
    ''' </summary>
    Public dblPhiTens As Double = 0.9
    Public dblPhiComp As Double = 0.75
    Public dblLFR_PhiComp As Double = 0.7 'for use in LFR or USD
    Public dblPhiShear As Double = 0.85

End Class
