''' <summary>
''' Wraps a 10 by 11 by 3 by 2 Double array, 660 values.
''' </summary>
Public Class cls_rtrnCombinedLoadCases

    Public CombinedLoadCases(0 To 9, 0 To 10, 0 To 2, 0 To 1) As Double

End Class
