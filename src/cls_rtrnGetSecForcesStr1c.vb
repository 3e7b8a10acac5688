''' <summary>
''' Allocates a 10 by 11 by 3 by 2 array of 660 Doubles.
''' </summary>
Public Class cls_rtrnGetSecForcesStr1c

    Public dblSecForcesStr1c(0 To 9, 0 To 10, 0 To 2, 0 To 1) As Double

End Class
