''' <summary>
''' Builds a fixed lookup of paired-bar reinforcement choices at construction, where each row
''' couples two bar sizes and a spacing with the area they give, held in four public arrays that
''' share one index and are written only by the constructor.
''' </summary>
Public Class cls_ReinfSizeAndSpacingTable2

    ''' <summary>
    ''' Four parallel arrays sorted by ascending area; one index gives size A, size B and spacing
    ''' together.
    ''' </summary>
    Public dblArea(0 To 37) As Double
    Public iSizeA(0 To 37) As Integer
    Public iSizeB(0 To 37) As Integer
    Public dblSpacing(0 To 37) As Double

    Public Sub New()
        ' Running row index: row 0 is written first and each later row increments it before
        ' writing; 37 rows fill indices 0 to 36, so index 37 keeps zero in all four arrays, and a
        ' new row must go in its area-ordered place.
        Dim a As Integer = 0
        ' Area is the mean of the two bar areas times 12 over spacing; equal sizes reduce to the
        ' single-bar table.
        dblArea(a) = 0.26666666666666666 : iSizeA(a) = 4 : iSizeB(a) = 4 : dblSpacing(a) = 9
        ' Size 5 and 4 at 9: (0.31 + 0.20) / 2 x 12 / 9 = 0.34.
        a += 1 : dblArea(a) = 0.34 : iSizeA(a) = 5 : iSizeB(a) = 4 : dblSpacing(a) = 9
        ' An equal pair reduces to one bar: 4 and 4 at 6 gives 0.20 x 12 / 6 = 0.4, matching the
        ' single-bar table.
        a += 1 : dblArea(a) = 0.4 : iSizeA(a) = 4 : iSizeB(a) = 4 : dblSpacing(a) = 6
        a += 1 : dblArea(a) = 0.41333333333333333 : iSizeA(a) = 5 : iSizeB(a) = 5 : dblSpacing(a) = 9
        ' iSizeA is never smaller than iSizeB and differs by at most one size throughout.
        a += 1 : dblArea(a) = 0.5 : iSizeA(a) = 6 : iSizeB(a) = 5 : dblSpacing(a) = 9
        ' Order comes from area alone, not from size or spacing: 5 and 4 at 6 gives (0.31 + 0.20)
        ' / 2 x 12 / 6 = 0.51, just above 6 and 5 at 9 with 0.5.
        a += 1 : dblArea(a) = 0.51 : iSizeA(a) = 5 : iSizeB(a) = 4 : dblSpacing(a) = 6
        ' Spacing is only ever 9, 6 or 4.5; 4.5 rows give the largest area per size pair.
        a += 1 : dblArea(a) = 0.5333333333333333 : iSizeA(a) = 4 : iSizeB(a) = 4 : dblSpacing(a) = 4.5
        a += 1 : dblArea(a) = 0.5866666666666667 : iSizeA(a) = 6 : iSizeB(a) = 6 : dblSpacing(a) = 9
        a += 1 : dblArea(a) = 0.62 : iSizeA(a) = 5 : iSizeB(a) = 5 : dblSpacing(a) = 6
        a += 1 : dblArea(a) = 0.68 : iSizeA(a) = 5 : iSizeB(a) = 4 : dblSpacing(a) = 4.5
        a += 1 : dblArea(a) = 0.6933333333333334 : iSizeA(a) = 7 : iSizeB(a) = 6 : dblSpacing(a) = 9
        a += 1 : dblArea(a) = 0.75 : iSizeA(a) = 6 : iSizeB(a) = 5 : dblSpacing(a) = 6
        ' Stored as 0.7999999999999999, so it compares just below 0.8.
        a += 1 : dblArea(a) = 0.7999999999999999 : iSizeA(a) = 7 : iSizeB(a) = 7 : dblSpacing(a) = 9
        a += 1 : dblArea(a) = 0.8266666666666667 : iSizeA(a) = 5 : iSizeB(a) = 5 : dblSpacing(a) = 4.5
        a += 1 : dblArea(a) = 0.88 : iSizeA(a) = 6 : iSizeB(a) = 6 : dblSpacing(a) = 6
        ' Size 8 and 7 at 9: (0.79 + 0.60) / 2 x 12 / 9 = 0.9267.
        a += 1 : dblArea(a) = 0.9266666666666667 : iSizeA(a) = 8 : iSizeB(a) = 7 : dblSpacing(a) = 9
        a += 1 : dblArea(a) = 1 : iSizeA(a) = 6 : iSizeB(a) = 5 : dblSpacing(a) = 4.5
        a += 1 : dblArea(a) = 1.04 : iSizeA(a) = 7 : iSizeB(a) = 6 : dblSpacing(a) = 6
        a += 1 : dblArea(a) = 1.0533333333333332 : iSizeA(a) = 8 : iSizeB(a) = 8 : dblSpacing(a) = 9
        a += 1 : dblArea(a) = 1.1733333333333333 : iSizeA(a) = 6 : iSizeB(a) = 6 : dblSpacing(a) = 4.5
        a += 1 : dblArea(a) = 1.1933333333333334 : iSizeA(a) = 9 : iSizeB(a) = 8 : dblSpacing(a) = 9
        a += 1 : dblArea(a) = 1.2 : iSizeA(a) = 7 : iSizeB(a) = 7 : dblSpacing(a) = 6
        a += 1 : dblArea(a) = 1.3333333333333333 : iSizeA(a) = 9 : iSizeB(a) = 9 : dblSpacing(a) = 9
        a += 1 : dblArea(a) = 1.3866666666666667 : iSizeA(a) = 7 : iSizeB(a) = 6 : dblSpacing(a) = 4.5
        ' Size 8 and 7 at 6 gives (0.79 + 0.60) / 2 x 2 = 1.39, stored as 1.3900000000000001 and
        ' only about 0.0033 above the 7 and 6 row at 4.5.
        a += 1 : dblArea(a) = 1.3900000000000001 : iSizeA(a) = 8 : iSizeB(a) = 7 : dblSpacing(a) = 6
        a += 1 : dblArea(a) = 1.58 : iSizeA(a) = 8 : iSizeB(a) = 8 : dblSpacing(a) = 6
        a += 1 : dblArea(a) = 1.5999999999999999 : iSizeA(a) = 7 : iSizeB(a) = 7 : dblSpacing(a) = 4.5
        a += 1 : dblArea(a) = 1.79 : iSizeA(a) = 9 : iSizeB(a) = 8 : dblSpacing(a) = 6
        a += 1 : dblArea(a) = 1.8533333333333335 : iSizeA(a) = 8 : iSizeB(a) = 7 : dblSpacing(a) = 4.5
        a += 1 : dblArea(a) = 2 : iSizeA(a) = 9 : iSizeB(a) = 9 : dblSpacing(a) = 6
        a += 1 : dblArea(a) = 2.1066666666666665 : iSizeA(a) = 8 : iSizeB(a) = 8 : dblSpacing(a) = 4.5
        a += 1 : dblArea(a) = 2.3866666666666667 : iSizeA(a) = 9 : iSizeB(a) = 8 : dblSpacing(a) = 4.5
        ' Rows at spacings 9 and 6 stop at the 9 and 9 pair; only the four 4.5 rows that follow
        ' use sizes 10 and 11.
        a += 1 : dblArea(a) = 2.6666666666666665 : iSizeA(a) = 9 : iSizeB(a) = 9 : dblSpacing(a) = 4.5
        ' Size 10 and 9 at 4.5: (1.27 + 1.00) / 2 x 12 / 4.5 = 3.0267.
        a += 1 : dblArea(a) = 3.026666666666667 : iSizeA(a) = 10 : iSizeB(a) = 9 : dblSpacing(a) = 4.5
        a += 1 : dblArea(a) = 3.3866666666666667 : iSizeA(a) = 10 : iSizeB(a) = 10 : dblSpacing(a) = 4.5
        a += 1 : dblArea(a) = 3.7733333333333334 : iSizeA(a) = 11 : iSizeB(a) = 10 : dblSpacing(a) = 4.5
        ' Largest entry: 11 and 11 at 4.5 gives 1.56 x 12 / 4.5 = 4.16, and no row gives a larger
        ' area.
        a += 1 : dblArea(a) = 4.16 : iSizeA(a) = 11 : iSizeB(a) = 11 : dblSpacing(a) = 4.5
    End Sub

End Class
