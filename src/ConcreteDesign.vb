Partial Module ConcreteDesign

    ' NOTE:
    '   -BarSize is the identifier used in drop down boxes and arrays containing data. 
    '   -BarSize matches to the integer in the bar size label; for example #3 bar = BarSize 3
    '   -Measurements are in accordance with ACI318-11 Appendix "C" Table C.4.c. "Properties of Bars Used in the Imperial Units System"

    ' end note

    Public Function BarDiameter(ByVal BarSize As Integer) As Double

        ' Sizes not listed here, including 12, 13 and 15 to 17, match no case and fall through to
        ' the function's default return of 0, so callers must treat 0 as an unknown size.
        Select Case BarSize
            ' For #3 to #8, the diameter is BarSize/8 inches, so #5 is 0.625.
            Case 3
                Return 0.375
            Case 4
                Return 0.5
            Case 5
                Return 0.625
            Case 6
                Return 0.75
            Case 7
                Return 0.875
            Case 8
                Return 1
            Case 9
                Return 1.128
            Case 10
                Return 1.27
            Case 11
                Return 1.41
            Case 14
                Return 1.693
            Case 18
                Return 2.257
        End Select

    End Function

    Public Function BarArea(ByVal BarSize As Integer) As Double

        ' Area follows pi times diameter squared over 4, rounded. For example, #4 gives 0.196,
        ' listed as 0.2. Unknown sizes return 0.
        Select Case BarSize
            Case 3
                Return 0.11
            Case 4
                Return 0.2
            Case 5
                Return 0.31
            Case 6
                Return 0.44
            Case 7
                Return 0.6
            Case 8
                Return 0.79
            Case 9
                Return 1
            Case 10
                Return 1.27
            Case 11
                Return 1.56
            Case 14
                Return 2.25
            Case 18
                Return 4
        End Select

    End Function

    Public Function BarWeight(ByVal BarSize As Integer) As Double

        ' Weight is per foot of bar. Unknown sizes return 0.
        Select Case BarSize
            Case 3
                Return 0.376
            Case 4
                Return 0.668
            Case 5
                Return 1.043
            Case 6
                Return 1.502
            Case 7
                Return 2.044
            Case 8
                Return 2.67
            Case 9
                Return 3.4
            Case 10
                Return 4.303
            Case 11
                Return 5.313
            Case 14
                Return 7.65
            Case 18
                Return 13.6
        End Select

    End Function

End Module
