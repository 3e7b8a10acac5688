''' <summary>
''' Wraps a 10 by 11 by 3 Double array, 330 values.
''' </summary>
Public Class cls_rtrnGetSectionForces

    Public dblSectionForces(0 To 9, 0 To 10, 0 To 2) As Double

End Class
