''' <summary>
''' Wraps a single Double, dblPercentIM, which starts at zero.
''' </summary>
Public Class cls_rtrnGetPercentIM

    Public dblPercentIM As Double

End Class
