' Looks up a reinforcing bar's nominal diameter or cross-sectional area from its size string for
' the Load Rating tab, by exact match against fixed tables. The two functions share no state but
' list the same seventeen sizes, so a size added to one belongs in the other.
Partial Module LoadRating


    ''' <summary>
    ''' With no Case Else, an unlisted size such as "#5" or an empty string leaves the result at its
    ''' default of 0.
    ''' </summary>
    Function RatingBarDiameter(ByVal BarSize As String) As Double

        'Gets bar diameter from bar size for Load Rating tab

        Select Case BarSize

            ' Sizes 3 through 8 give the size in eighths, so "5" gives 5/8 = 0.625.
            Case "3"
                RatingBarDiameter = 0.375
            Case "4"
                RatingBarDiameter = 0.5
            Case "5"
                RatingBarDiameter = 0.625
            Case "6"
                RatingBarDiameter = 0.75
            Case "7"
                RatingBarDiameter = 0.875
            Case "8"
                RatingBarDiameter = 1.0
            Case "9"
                RatingBarDiameter = 1.128
            Case "10"
                RatingBarDiameter = 1.27
            ' "10M" repeats the value of "4", and "15M" through "35M" repeat "5", "6", "8", "10"
            ' and "11".
            Case "10M"
                RatingBarDiameter = 0.5
            Case "11"
                RatingBarDiameter = 1.41
            Case "14"
                RatingBarDiameter = 1.693
            Case "15M"
                RatingBarDiameter = 0.625
            Case "18"
                RatingBarDiameter = 2.257
            Case "20M"
                RatingBarDiameter = 0.75
            Case "25M"
                RatingBarDiameter = 1.0
            Case "30M"
                RatingBarDiameter = 1.27
            Case "35M"
                RatingBarDiameter = 1.41
        End Select

    End Function

    ''' <summary>
    ''' Area comes from its own table, not from RatingBarDiameter, and an unlisted size again
    ''' returns 0.
    ''' </summary>
    Function RatingBarArea(ByVal BarSize As String) As Double

        'Gets bar area from bar size for Load Rating tab

        Select Case BarSize

            Case "3"
                RatingBarArea = 0.11
            Case "4"
                RatingBarArea = 0.2
            Case "5"
                RatingBarArea = 0.31
            Case "6"
                RatingBarArea = 0.44
            Case "7"
                RatingBarArea = 0.6
            Case "8"
                RatingBarArea = 0.79
            Case "9"
                RatingBarArea = 1.0
            Case "10"
                RatingBarArea = 1.27
            ' M sizes pair with the same sizes here as in the diameter table.
            Case "10M"
                RatingBarArea = 0.2
            Case "11"
                RatingBarArea = 1.56
            Case "14"
                RatingBarArea = 2.25
            Case "15M"
                RatingBarArea = 0.31
            Case "18"
                RatingBarArea = 4.0
            Case "20M"
                RatingBarArea = 0.44
            Case "25M"
                RatingBarArea = 0.79
            Case "30M"
                RatingBarArea = 1.27
            Case "35M"
                RatingBarArea = 1.56
        End Select

    End Function

End Module
