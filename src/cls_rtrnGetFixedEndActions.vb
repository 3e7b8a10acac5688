''' <summary>
''' Wraps a 10 by 6 Double array, 60 values starting at zero.
''' </summary>
Public Class cls_rtrnGetFixedEndActions

    Public dblMLoads(0 To 9, 0 To 5) As Double

End Class
