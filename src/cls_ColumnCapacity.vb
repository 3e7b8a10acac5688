Public Class cls_ColumnCapacity

    ''' <summary>
    ''' Nothing until ReDim; keep iUpperBound in step with its current upper bound.
    ''' </summary>
    Public dblInterDiaPoints(,) As Double ';P;M;n;m
    'iUpperBound is necessary to hold the current Upper bound of the array so
    'that appropriate limit will be used for the For Loops

    Public iUpperBound As Integer

End Class
