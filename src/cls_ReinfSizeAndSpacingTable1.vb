''' <summary>
''' Builds a fixed lookup of single-bar reinforcement choices at construction, holding each choice's
''' bar size, spacing and area in three public arrays that share one index and are written only by
''' the constructor.
''' </summary>
Public Class cls_ReinfSizeAndSpacingTable1

    ''' <summary>
    ''' Parallel arrays sorted by ascending area; index i of all three describes one bar choice.
    ''' </summary>
    Public dblArea(0 To 20) As Double
    Public iSize(0 To 20) As Integer
    Public dblSpacing(0 To 20) As Double

    ''' <summary>
    ''' Sizes 4 to 9 appear at spacings 12, 9 and 6, and sizes 10 and 11 only at 6; twenty rows fill
    ''' indices 0 to 19, so index 20 keeps zero in all three arrays.
    ''' </summary>
    Public Sub New()
        ' Running row index: the first row is written at 0 and each later row increments it first,
        ' so a new row must go in its area-ordered place and stay within the bound of 20.
        Dim a As Integer = 0
        ' Area is bar area times 12 over spacing, e.g. size 4 at 9: 0.20 x 12 / 9 = 0.2667.
        dblArea(a) = 0.2 : iSize(a) = 4 : dblSpacing(a) = 12
        a += 1 : dblArea(a) = 0.26666666666666666 : iSize(a) = 4 : dblSpacing(a) = 9
        a += 1 : dblArea(a) = 0.31 : iSize(a) = 5 : dblSpacing(a) = 12
        a += 1 : dblArea(a) = 0.4 : iSize(a) = 4 : dblSpacing(a) = 6
        a += 1 : dblArea(a) = 0.41333333333333333 : iSize(a) = 5 : dblSpacing(a) = 9
        a += 1 : dblArea(a) = 0.44 : iSize(a) = 6 : dblSpacing(a) = 12
        a += 1 : dblArea(a) = 0.5866666666666667 : iSize(a) = 6 : dblSpacing(a) = 9
        a += 1 : dblArea(a) = 0.6 : iSize(a) = 7 : dblSpacing(a) = 12
        a += 1 : dblArea(a) = 0.62 : iSize(a) = 5 : dblSpacing(a) = 6
        a += 1 : dblArea(a) = 0.79 : iSize(a) = 8 : dblSpacing(a) = 12
        ' Stored as 0.7999999999999999 for 0.60 x 12 / 9, so it compares just below 0.8 but still
        ' sorts after 0.79.
        a += 1 : dblArea(a) = 0.7999999999999999 : iSize(a) = 7 : dblSpacing(a) = 9
        a += 1 : dblArea(a) = 0.88 : iSize(a) = 6 : dblSpacing(a) = 6
        a += 1 : dblArea(a) = 1 : iSize(a) = 9 : dblSpacing(a) = 12
        a += 1 : dblArea(a) = 1.0533333333333332 : iSize(a) = 8 : dblSpacing(a) = 9
        a += 1 : dblArea(a) = 1.2 : iSize(a) = 7 : dblSpacing(a) = 6
        a += 1 : dblArea(a) = 1.3333333333333333 : iSize(a) = 9 : dblSpacing(a) = 9
        a += 1 : dblArea(a) = 1.58 : iSize(a) = 8 : dblSpacing(a) = 6
        a += 1 : dblArea(a) = 2 : iSize(a) = 9 : dblSpacing(a) = 6
        ' Size 10 at 6: 1.27 x 12 / 6 = 2.54; size 11 at 6 gives 3.12.
        a += 1 : dblArea(a) = 2.54 : iSize(a) = 10 : dblSpacing(a) = 6
        a += 1 : dblArea(a) = 3.12 : iSize(a) = 11 : dblSpacing(a) = 6
    End Sub

End Class
