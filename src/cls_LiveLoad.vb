''' <summary>
''' Holds live-load parameters with preset defaults; dblPercentIM, dblMaxFillDepthIM and
''' dblAxleSpacingIncrement start at zero, unlike their preset counterparts.
''' </summary>
Public Class cls_LiveLoad
    Public iMaxPercentIM As Integer = 33
    Public dblPercentIM As Double
    Public dblMaxFillDepthIMIO As Double = 8.0
    Public dblMaxFillDepthIM As Double
    Public dblMaxStepDist As Double = 12.0
    Public dblTirePatchWidth As Double = 20.0
    Public dblTirePatchLength As Double = 10.0
    Public dblAxleSpacingIncrementIO As Double = 4.0
    Public dblAxleSpacingIncrement As Double
End Class
