Public Class cls_FlexReinf

    Public dblArea As Double
    Public iSizeA As Integer
    Public iSizeB As Integer 'Initially set as zero before calling intCalcSpacing sub
    Public dblSpacing As Double
    ''' <summary>
    ''' Defaults to False, so an unset result reads as an inadequate thickness.
    ''' </summary>
    Public bIsSectionThicknessAdequate As Boolean
    Public dblSerMoment As Double
    Public dblSerAxialForce As Double
    Public strReport As String

End Class
