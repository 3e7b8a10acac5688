''' <summary>
''' Wraps a 10 by 6 Double array, 60 values starting at zero.
''' </summary>
Public Class cls_rtrnGetMemberEndForces

    Public dblMForces(0 To 9, 0 To 5) As Double

End Class
