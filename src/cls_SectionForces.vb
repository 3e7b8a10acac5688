Imports System.Math


''' <summary>
''' Each load type array is 10 by 11 by 3. The live load and combination arrays add a last index
''' with two entries.
''' </summary>
Public Class cls_SectionForces
    Public dblSecForcesDC(9, 10, 2) As Double
    Public dblSecForcesDW(9, 10, 2) As Double
    Public dblSecForcesEV(9, 10, 2) As Double
    Public dblSecForcesEH(9, 10, 2) As Double
    Public dblSecForcesWA(9, 10, 2) As Double
    Public dblSecForcesLS(9, 10, 2) As Double
    Public dblSecForcesLLTruck(9, 10, 2, 1) As Double
    Public dblSecForcesLLLane(9, 10, 2, 1) As Double
    Public dblSecForcesLLIMCode(9, 10, 2, 1) As Double
    Public dblSecForcesLLIMOwner(9, 10, 2, 1) As Double
    '----------------------------------------------------------------------------------------------1)	For Structural Construction (No Fill): 1.25DC + 1.5 DW + 1.25 LS
    Public dblSecForcesStr1a(9, 10, 2, 1) As Double
    '----------------------------------------------------------------------------------------------2)	Maximum load factors (Str-I): 1.35DC + 1.5DW + 1.5EV + 1.5EH +1.75LL + 1.0WA + 1.25LS
    Public dblSecForcesStr1b(9, 10, 2, 1) As Double
    '----------------------------------------------------------------------------------------------3) Minimum Load factor Strength I: 0.90DC + 0.65DW + 0.90EV + 0.65EH+ 0.50LL + 1.0 WA + 1.25LS
    Public dblSecForcesStr1c(9, 10, 2, 1) As Double
    ''' <summary>
    ''' Shares the shape of Str1a to Str1c, so an element maps index for index between them.
    ''' </summary>
    Public dblSecForcesStr1(9, 10, 2, 1) As Double
    ''' <summary>
    ''' No combination is written for Str2a; it shares the Str2 array shape.
    ''' </summary>
    Public dblSecForcesStr2a(9, 10, 2, 1) As Double
    '--------------------------------------------------------------------------------------------------- 3a) 	For STR-II or III: 1.35DC + 1.5DW + 1.5EV + 1.5WA + 1.25LS
    Public dblSecForcesStr2b(9, 10, 2, 1) As Double
    '----------------------------------------------------------------------------------------------Str-II Min 0.9DC+0.65DW+0.9EV+1.0WA+1.25LS
    Public dblSecForcesStr2c(9, 10, 2, 1) As Double
    Public dblSecForcesStr2(9, 10, 2, 1) As Double
    Public dblSecForcesStr(9, 10, 2, 1) As Double
    ''' <summary>
    ''' Ser1a to Ser1 use the same four-index layout as the strength arrays.
    ''' </summary>
    Public dblSecForcesSer1a(9, 10, 2, 1) As Double
    Public dblSecForcesSer1b(9, 10, 2, 1) As Double
    Public dblSecForcesSer1c(9, 10, 2, 1) As Double
    Public dblSecForcesSer1(9, 10, 2, 1) As Double
End Class
