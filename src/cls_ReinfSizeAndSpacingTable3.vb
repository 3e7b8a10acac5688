''' <summary>
''' Keeps a lookup table as four parallel arrays, so dblArea, iSizeA, iSizeB and dblSpacing at the
''' same index describe one row. The constructor fills 28 rows, indexes 0 through 27, by advancing
''' the counter a before each row after the first. A row inserted mid-list therefore shifts every
''' later index by one. Rows run in non-decreasing dblArea order, with a tie of 0.5333 at indexes 7
''' and 8. An upward scan for the first area not below 0.45 stops at index 5: area 0.5, sizes 6 and
''' 5, spacing 9. A first-match scan for 0.53 returns index 7, never 8.
''' </summary>
Public Class cls_ReinfSizeAndSpacingTable3

    Public dblArea(0 To 28) As Double
    Public iSizeA(0 To 28) As Integer
    Public iSizeB(0 To 28) As Integer
    Public dblSpacing(0 To 28) As Double

    Public Sub New()
        Dim a As Integer = 0
        dblArea(a) = 0.26666666666666666 : iSizeA(a) = 4 : iSizeB(a) = 4 : dblSpacing(a) = 9 '(a1: 4@9)
        a += 1 : dblArea(a) = 0.34 : iSizeA(a) = 5 : iSizeB(a) = 4 : dblSpacing(a) = 9 '(a1:5@9)
        a += 1 : dblArea(a) = 0.4 : iSizeA(a) = 4 : iSizeB(a) = 4 : dblSpacing(a) = 6 '(a1:4@6)
        a += 1 : dblArea(a) = 0.41333333333333333 : iSizeA(a) = 5 : iSizeB(a) = 5 : dblSpacing(a) = 9 '(a1,a2:5@9)
        a += 1 : dblArea(a) = 0.4266666666666667 : iSizeA(a) = 6 : iSizeB(a) = 4 : dblSpacing(a) = 9 '(a1:6@9)
        a += 1 : dblArea(a) = 0.5 : iSizeA(a) = 6 : iSizeB(a) = 5 : dblSpacing(a) = 9 '(a1,a2:6@9)
        a += 1 : dblArea(a) = 0.51 : iSizeA(a) = 5 : iSizeB(a) = 4 : dblSpacing(a) = 6 '(a1:5@6)
        a += 1 : dblArea(a) = 0.5333333333333333 : iSizeA(a) = 4 : iSizeB(a) = 4 : dblSpacing(a) = 4.5 '(a1,a2:4@ 4.5)
        a += 1 : dblArea(a) = 0.5333333333333333 : iSizeA(a) = 7 : iSizeB(a) = 4 : dblSpacing(a) = 9 '(a1:7@9)
        a += 1 : dblArea(a) = 0.6066666666666666 : iSizeA(a) = 7 : iSizeB(a) = 5 : dblSpacing(a) = 9 '(a2:7@9)
        a += 1 : dblArea(a) = 0.62 : iSizeA(a) = 5 : iSizeB(a) = 5 : dblSpacing(a) = 6 '(a1,a2:5@6)
        a += 1 : dblArea(a) = 0.64 : iSizeA(a) = 6 : iSizeB(a) = 4 : dblSpacing(a) = 6 '(a1:6@6)
        a += 1 : dblArea(a) = 0.68 : iSizeA(a) = 5 : iSizeB(a) = 4 : dblSpacing(a) = 4.5 '(a1,a2:5@4.5)
        a += 1 : dblArea(a) = 0.7333333333333334 : iSizeA(a) = 8 : iSizeB(a) = 5 : dblSpacing(a) = 9 '(a2:8@9)
        a += 1 : dblArea(a) = 0.75 : iSizeA(a) = 6 : iSizeB(a) = 5 : dblSpacing(a) = 6 '(a2:6@6)
        a += 1 : dblArea(a) = 0.8 : iSizeA(a) = 7 : iSizeB(a) = 4 : dblSpacing(a) = 6 '(a1:7@6)
        a += 1 : dblArea(a) = 0.8266666666666667 : iSizeA(a) = 5 : iSizeB(a) = 5 : dblSpacing(a) = 4.5 '(a1,a2:5@4.5)
        a += 1 : dblArea(a) = 0.8533333333333334 : iSizeA(a) = 6 : iSizeB(a) = 4 : dblSpacing(a) = 4.5 '(a1:6@4.5)
        a += 1 : dblArea(a) = 0.9099999999999999 : iSizeA(a) = 7 : iSizeB(a) = 5 : dblSpacing(a) = 6 '(a1,a2,7@6)
        a += 1 : dblArea(a) = 1 : iSizeA(a) = 6 : iSizeB(a) = 5 : dblSpacing(a) = 4.5 '(a1,a2:6@4.5)
        a += 1 : dblArea(a) = 1.0666666666666667 : iSizeA(a) = 7 : iSizeB(a) = 4 : dblSpacing(a) = 4.5 '(a1:7@4.5)
        a += 1 : dblArea(a) = 1.1 : iSizeA(a) = 8 : iSizeB(a) = 5 : dblSpacing(a) = 6 '(a2:8@6)
        a += 1 : dblArea(a) = 1.2133333333333332 : iSizeA(a) = 7 : iSizeB(a) = 5 : dblSpacing(a) = 4.5 '(a2:7@4.5)
        a += 1 : dblArea(a) = 1.4666666666666668 : iSizeA(a) = 8 : iSizeB(a) = 5 : dblSpacing(a) = 4.5 '(a2:8@4.5)
        a += 1 : dblArea(a) = 1.64 : iSizeA(a) = 8 : iSizeB(a) = 6 : dblSpacing(a) = 4.5
        a += 1 : dblArea(a) = 1.92 : iSizeA(a) = 9 : iSizeB(a) = 6 : dblSpacing(a) = 4.5 '(a2:9@4.5)
        a += 1 : dblArea(a) = 2.4933333333333336 : iSizeA(a) = 10 : iSizeB(a) = 7 : dblSpacing(a) = 4.5 '(a2:10@4.5)
        a += 1 : dblArea(a) = 3.1333333333333333 : iSizeA(a) = 11 : iSizeB(a) = 8 : dblSpacing(a) = 4.5 '(a2:11@4.5)
    End Sub

End Class
