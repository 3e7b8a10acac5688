' Provides small stateless helpers: dense matrix transpose, multiply and Gauss-Jordan inverse on
' zero-based Double arrays, linear interpolation, the smaller quadratic root, feet-inch and rebar
' size text conversions, and a lookup that turns a named location on a slab, floor or wall member
' into a fraction of that member's length. The methods share no fields, so they can be called in
' any order. The matrix routines take and return late-bound Object arrays and read sizes with
' UBound, so they expect zero-based arrays. FindCritPt is the only method that reads the caller's
' geometry, option and analysis objects, and it looks up member lengths in dblMembLength by member
' index.
Imports System.Math

Public Class StdFun

    ''' <summary>
    ''' Computes the transpose of a matrix
    ''' </summary>
    ''' <param name="objOriginalMatrix">original matrix</param>
    ''' <returns>transposed matrix</returns>
    ''' <remarks>modified 3/05/2008</remarks>
    Public Function mTranspose(ByVal objOriginalMatrix) As Object

        Dim Counter1 As Integer
        Dim Counter2 As Integer
        Dim aryTransposeOfMatrix(,) As Double

        ' The result is sized with the two upper bounds swapped, so a 2x3 input (upper bounds 1
        ' and 2) gives a 3x2 Double array (ReDim to 2, 1). The loop writes every cell of it and
        ' only reads the input.
        ReDim aryTransposeOfMatrix(UBound(objOriginalMatrix, 2), UBound(objOriginalMatrix, 1))

        For Counter1 = 0 To UBound(objOriginalMatrix, 1)
            For Counter2 = 0 To UBound(objOriginalMatrix, 2)
                aryTransposeOfMatrix(Counter2, Counter1) = objOriginalMatrix(Counter1, Counter2)
            Next Counter2
        Next Counter1

        Return aryTransposeOfMatrix

    End Function

    ''' <summary>
    ''' Multiples a 1D and a 2D Array
    ''' </summary>
    ''' <param name="objMatrixA">2D Array</param>
    ''' <param name="objMatrixB">1D Array</param>
    ''' <returns>1D Array</returns>
    ''' <remarks>modified 3/05/2008</remarks>
    Public Function mMultiply1D(ByVal objMatrixA, ByVal objMatrixB) As Object

        Dim Counter1 As Integer
        Dim Counter2 As Integer
        Dim aryResult() As Double

        'Initialize aryResult
        ReDim aryResult(UBound(objMatrixA, 1))

        ' Computes the matrix-vector product: each result entry r is the dot product of row r of A
        ' with the 1D array, summed onto the zeros ReDim supplies. The 1D array must have an entry
        ' for every column index of A. Example: A = [[1,2],[3,4]] and [5,6] give [1*5+2*6,
        ' 3*5+4*6] = [17, 39].
        For Counter1 = 0 To UBound(objMatrixA, 1)
            For Counter2 = 0 To UBound(objMatrixA, 2)
                aryResult(Counter1) = aryResult(Counter1) + objMatrixA(Counter1, Counter2) * _
                                                            objMatrixB(Counter2)
            Next Counter2
        Next Counter1

        Return aryResult

    End Function

    ''' <summary>
    ''' Multiples two 2D Arrays
    ''' </summary>
    ''' <param name="objMatrixA"></param>
    ''' <param name="objMatrixB"></param>
    ''' <returns>2D Array</returns>
    ''' <remarks>modified 3/05/2008</remarks>
    Public Function mMultiply2D(ByVal objMatrixA, ByVal objMatrixB) As Object

        Dim Counter1 As Integer
        Dim Counter2 As Integer
        Dim Counter3 As Integer
        Dim aryResult(,) As Double

        ' The result has A's row count and B's column count, and ReDim fills it with zeros so the
        ' innermost loop can accumulate into it.
        ReDim aryResult(UBound(objMatrixA, 1), UBound(objMatrixB, 2))

        For Counter1 = 0 To UBound(objMatrixA, 1)
            For Counter2 = 0 To UBound(objMatrixB, 2)
                ' The inner index runs over A's columns, so B must have at least that many rows;
                ' each cell is row i of A dotted with column j of B, e.g. [[1,2]] times [[3],[4]]
                ' gives [[11]].
                For Counter3 = 0 To UBound(objMatrixA, 2)
                    aryResult(Counter1, Counter2) = aryResult(Counter1, Counter2) + _
                                                    objMatrixA(Counter1, Counter3) * _
                                                    objMatrixB(Counter3, Counter2)
                Next Counter3
            Next Counter2
        Next Counter1

        Return aryResult

    End Function

    ''' <summary>
    ''' Calculates the inverse of a matrix [A]
    ''' </summary>
    ''' <param name="objOriginalMatrix">Orignal Matrix [A]</param>
    ''' <returns>Inverse of [A]</returns>
    ''' <remarks>modified 4/02/2008</remarks>
    Public Function mInverse(ByVal objOriginalMatrix) As Object

        Dim iSize As Integer
        Dim dblOrgMatrix(,) As Double
        Dim dblInterMatrix(,) As Double
        Dim dblInvMatrix(,) As Double
        Dim iCount As Integer
        Dim iCount2 As Integer
        Dim iCount3 As Integer
        Dim iMaxEntry As Integer
        Dim dblTempVar As Double
        Dim dblTempVar2 As Double
        Dim dblTempVar3 As Double

        ' iSize is the highest index, one less than the row count, so a 3x3 matrix gives 2; only
        ' the first dimension is read, so the matrix is taken as square.
        iSize = UBound(objOriginalMatrix, 1)

        ' The argument must hold a two-dimensional Double array. ReDim Preserve then allocates a
        ' new array of width 2*(iSize+1), copying the values into the left half and leaving the
        ' right half zero, so later row operations do not touch the caller's array.
        dblOrgMatrix = objOriginalMatrix
        ReDim dblInvMatrix(iSize, iSize)
        ReDim Preserve dblOrgMatrix(iSize, (iSize * 2) + 1)

        'Set values of sub-matrix[I] to 1
        For iCount = 0 To iSize
            ' Column iCount+iSize+1 is the diagonal of the right half; with the zeros left by
            ' ReDim this builds the augmented matrix [A | I].
            dblOrgMatrix(iCount, iCount + iSize + 1) = 1
        Next iCount

        'begin: followed Gauss-Jordan elimination procedure

        For iCount = 0 To iSize
            ' If entry equals zero then switch
            ' this row with another row
            If dblOrgMatrix(iCount, iCount) = 0 Then
                'Determine which subsequent row below to switch with
                For iCount2 = iCount To iSize
                    ' The search takes the first row at or below the current one with a nonzero
                    ' entry in this column, not the largest such entry.
                    If dblOrgMatrix(iCount2, iCount) <> 0 Then
                        iMaxEntry = iCount2
                        Exit For
                    End If
                Next iCount2
                'Switch rows
                For iCount2 = iCount To (iSize * 2) + 1
                    ' The swap starts at column iCount because every earlier column of both rows
                    ' is already zero from the previous elimination steps.
                    dblTempVar = dblOrgMatrix(iCount, iCount2)
                    dblOrgMatrix(iCount, iCount2) = _
                                        dblOrgMatrix(iMaxEntry, iCount2)
                    dblOrgMatrix(iMaxEntry, iCount2) = dblTempVar
                Next
            End If
            'Divide current row entries by diagonal entry
            dblTempVar2 = dblOrgMatrix(iCount, iCount)
            ' The pivot is saved before this loop because the first step overwrites
            ' dblOrgMatrix(iCount, iCount) with 1; columns left of iCount are already zero in this
            ' row and are skipped.
            For iCount2 = iCount To (2 * iSize) + 1
                dblOrgMatrix(iCount, iCount2) = dblOrgMatrix(iCount, _
                                                    iCount2) / dblTempVar2
            Next iCount2
            'Eliminate all other entries in this column
            For iCount2 = 0 To iSize
                ' Skips the pivot row: when the counter reaches it, the counter is bumped to the
                ' next row, or the loop ends if the pivot row is the last one. The bump changes
                ' the For counter inside the loop, and Next then advances from the bumped value.
                If iCount2 = iCount And iCount2 = iSize Then
                    Exit For
                ElseIf iCount2 = iCount And iCount2 < iSize Then
                    iCount2 = iCount2 + 1
                End If
                ' After normalization the pivot entry is 1, so dblTempVar3 equals this row's entry
                ' in the pivot column, and subtracting that multiple of the pivot row zeroes it.
                If dblOrgMatrix(iCount2, iCount) <> 0 Then
                    'Subtract current column from row
                    dblTempVar3 = dblOrgMatrix(iCount2, iCount) / _
                                    dblOrgMatrix(iCount, iCount)
                    For iCount3 = iCount To (2 * iSize) + 1
                        dblOrgMatrix(iCount2, iCount3) = _
                                            dblOrgMatrix(iCount2, iCount3) - _
                                            (dblOrgMatrix(iCount, iCount3) _
                                            * dblTempVar3)
                    Next iCount3
                End If
            Next iCount2
        Next iCount

        'Transfer right side of sub-matrix into inverse

        For iCount = 0 To iSize
            ' Once the left half has become the identity, the right half holds the inverse.
            ' Example: [[0,1],[1,0]] augments to rows [0,1,1,0] and [1,0,0,1]; the zero pivot
            ' swaps them, nothing else needs eliminating, and the right half [[0,1],[1,0]] is
            ' returned, the matrix being its own inverse.
            For iCount2 = 0 To iSize
                dblInvMatrix(iCount, iCount2) = _
                    dblOrgMatrix(iCount, iSize + iCount2 + 1)
            Next
        Next

        Return dblInvMatrix

    End Function

    ''' <summary>
    ''' Inteperolates one variables
    ''' </summary>
    ''' <param name="x">Inteperolation based on this</param>
    ''' <param name="x1">Limit</param>
    ''' <param name="x2">Limit</param>
    ''' <param name="y1">Limit</param>
    ''' <param name="y2">Limit</param>
    ''' <returns>Interpolated Value</returns>
    ''' <remarks>modified 4/29/2008</remarks>
    Public Function Interpolate(ByVal x As Double, _
                                ByVal x1 As Double, _
                                ByVal x2 As Double, _
                                ByVal y1 As Double, _
                                ByVal y2 As Double) As Double

        ' When x1 equals x2 the slope is undefined, so y1 is returned instead of dividing by zero.
        If x1 = x2 Then
            Interpolate = y1
        Else
            ' Straight-line formula with no clamping, so an x outside x1..x2 extrapolates; e.g. x
            ' = 5 between (0, 100) and (10, 200) gives 100 + 100*5/10 = 150, and x = 20 gives 300.
            Interpolate = y1 + (y2 - y1) * (x - x1) / (x2 - x1)
        End If

    End Function

    ''' <summary>
    ''' Solves a quadratic equation and returns the minimum root
    ''' </summary>
    ''' <param name="a">Multiplier of x Squared</param>
    ''' <param name="b">Multiplier of x</param>
    ''' <param name="c">Constant</param>
    ''' <returns>Minmum root to Quadatic Equation</returns>
    ''' <remarks>modified 4/29/2008</remarks>
    Public Function QuadradicSolverMinRoot(ByVal a As Double, _
                               ByVal b As Double, _
                               ByVal c As Double) As Double
        'Solve Quadratic for dblLocCritSect and set equal to smallest root

        If a < 0 Then
            ' With a negative, the denominator 2a is negative, so the + branch gives the smaller
            ' root; e.g. a = -1, b = 3, c = -2: discriminant 9 - 8 = 1 and (-3 + 1)/-2 = 1, while
            ' the other root is 2.
            QuadradicSolverMinRoot = (-b + Sqrt((b ^ 2) - (4 * a * c))) / (2 * a)
        Else
            ' With a positive, the - branch gives the smaller root; e.g. a = 1, b = -3, c = 2
            ' gives (3 - 1)/2 = 1. A negative discriminant makes Sqrt return NaN, and a of zero
            ' divides by zero.
            QuadradicSolverMinRoot = (-b - Sqrt((b ^ 2) - (4 * a * c))) / (2 * a)
        End If

    End Function

    ''' <summary>
    ''' Converts inches to feet and inches
    ''' </summary>
    ''' <param name="iLength">Length in Inches</param>
    ''' <returns>Length in FT - IN</returns>
    ''' <remarks>Modified 6/18/2008</remarks>
    Public Function ConvertInchsToFeetInches(ByVal iLength As Integer) As String

        Dim iInches As Integer

        ' Math.DivRem returns the whole feet and writes the leftover inches into iInches, so 30
        ' gives "2'-6" and 24 gives "2'-0".
        ConvertInchsToFeetInches = DivRem(iLength, 12, iInches) & "'-" & _
                                 iInches

    End Function

    ''' <summary>
    ''' Converts a Feet Inches Combo to Inches
    ''' </summary>
    ''' <param name="strLength"></param>
    ''' <returns>Integer</returns>
    ''' <remarks>Modified 6/10/2008</remarks>
    Public Function ConvertFeetInchesToInches(ByVal strLength As String) As Integer
        'if strLength contains a '-' then the length is in FT-IN format
        If strLength.Contains("-") Then
            'drop off the last two characters
            ConvertFeetInchesToInches = (CDbl(strLength.Remove(strLength.IndexOf("-") - 1)) * 12) + _
                        CDbl(strLength.Substring(strLength.IndexOf("-") + 1))
        Else 'strLength is in inches
            ' Plain-inch text goes through CInt, which rounds any fraction. In the dash branch
            ' above, Remove cuts from the character just before the dash onward and Substring
            ' takes what follows the dash, so "2'-6" gives 2*12 + 6 = 30; that Double sum is
            ' converted to the Integer result on return.
            ConvertFeetInchesToInches = CInt(strLength)
        End If
    End Function


    ''' <summary>
    ''' Converts a Bar in English to Metric (Trough)
    ''' </summary>
    ''' <param name="EnglishBar">English bar size (if slab then the trough is not metric)</param>
    ''' <returns>String</returns>
    ''' <remarks>Modified 8/22/08</remarks>
    Public Function ConvertBarToMetric(ByVal EnglishBar As String) As String

        ' Starts empty, so any text not listed below, such as "#4" or "12", returns an empty
        ' string.
        ConvertBarToMetric = ""

        ' Sizes 3 and 4, 7 and 8, and 9 and 10 share a metric designation, so the mapping is
        ' many-to-one and ConvertBarToEnglish cannot give back 3, 7 or 9.
        Select Case EnglishBar
            Case "0"
                ConvertBarToMetric = "None"
            Case "3"
                ConvertBarToMetric = "10M"
            Case "4"
                ConvertBarToMetric = "10M"
            Case "5"
                ConvertBarToMetric = "15M"
            Case "6"
                ConvertBarToMetric = "20M"
            Case "7"
                ConvertBarToMetric = "25M"
            Case "8"
                ConvertBarToMetric = "25M"
            Case "9"
                ConvertBarToMetric = "30M"
            Case "10"
                ConvertBarToMetric = "30M"
            Case "11"
                ConvertBarToMetric = "35M"
        End Select


    End Function

    ''' <summary>
    ''' Converts a rebar size from metric to english
    ''' </summary>
    ''' <param name="MetricBar">Rebar as metric size</param>
    ''' <returns>english rebar size as #</returns>
    ''' <remarks>for trough</remarks>
    Public Function ConvertBarToEnglish(ByVal MetricBar As String) As String

        ' Any designation not listed below returns an empty string.
        ConvertBarToEnglish = ""

        ' Where two English sizes share a designation, this returns the larger one, e.g. "10M"
        ' gives "4", so a round trip through ConvertBarToMetric turns "3" into "4".
        Select Case MetricBar
            Case "10M"
                ConvertBarToEnglish = "4"
            Case "15M"
                ConvertBarToEnglish = "5"
            Case "20M"
                ConvertBarToEnglish = "6"
            Case "25M"
                ConvertBarToEnglish = "8"
            Case "30M"
                ConvertBarToEnglish = "10"
            Case "35M"
                ConvertBarToEnglish = "11"
            Case "None"
                ConvertBarToEnglish = "0"
        End Select
    End Function


    ''' <summary>
    ''' Returns where a critical section lies on one member, as a fraction of that member's length.
    ''' It is declared with no return type, so callers get an Object holding a Double.
    ''' </summary>
    Public Function FindCritPt(ByVal MyGeometry As cls_Geometry, _
                               ByVal MyCulvOptions As cls_CulvOptions, _
                               ByVal MyStructAnalysis As cls_StructAnalysis, _
                               ByVal MyEffThick As Double, _
                               ByVal My_dv As Double, _
                               ByVal MyLocation As String)

        ' A MyLocation that matches no case below leaves 0.0, the start of the member.
        FindCritPt = 0.0

        ' Corner, Rt Int Wall and Top cases add offsets from the member start; Lt Int Wall and Btm
        ' cases subtract offsets from the member length, measuring back from the far end. Slab
        ' cases read dblMembLength index 0 or 1, wall cases iNoOfCells or iNoOfCells + 1, and
        ' floor cases iNoOfCells*2 + 1 or iNoOfCells*2 + 2.
        Select Case MyLocation
            Case "Slab - Corner - Flexure"
                With MyGeometry
                    If MyCulvOptions.bIsFlexCritSectionInHaunch Then
                        ' The test reduces to dblHaunch > 0.5 * MyEffThick. When it holds, the
                        ' section sits half of MyEffThick back from the haunch end; e.g. wall 12,
                        ' haunch 8, MyEffThick 12 and member 120 give 8 > 6 and (6 + 8 - 6)/120 =
                        ' 0.0667, while the branch below would give 6/120 = 0.05.
                        If MyEffThick + .dblHaunch > 1.5 * MyEffThick Then
                            FindCritPt = (0.5 * .dblExtWallThick + .dblHaunch - 0.5 * MyEffThick) / _
                                            MyStructAnalysis.dblMembLength(0)
                        Else 'Use face of wall
                            FindCritPt = (0.5 * .dblExtWallThick) / MyStructAnalysis.dblMembLength(0)
                        End If
                    Else 'Use face of Wall
                        ' With the in-haunch option off, the section is at the haunch end: (6 +
                        ' 8)/120 = 0.1167 for the same numbers.
                        FindCritPt = (0.5 * .dblExtWallThick + .dblHaunch) / _
                                        MyStructAnalysis.dblMembLength(0)
                    End If
                End With
            Case "Slab - Lt Int Wall - Flexure"
                With MyGeometry
                    If MyCulvOptions.bIsFlexCritSectionInHaunch Then
                        If MyEffThick + .dblHaunch > 1.5 * MyEffThick Then
                            ' Mirror of the corner case, measured back from the far end of member
                            ' 0; with length 120, interior wall 12, haunch 8 and MyEffThick 12 it
                            ' gives (120 - 6 - 8 + 6)/120 = 0.9333.
                            FindCritPt = (MyStructAnalysis.dblMembLength(0) - _
                                            0.5 * .dblIntWallThick - .dblHaunch + _
                                            0.5 * MyEffThick) / MyStructAnalysis.dblMembLength(0)
                        Else 'Use face of Wall
                            FindCritPt = (MyStructAnalysis.dblMembLength(0) - _
                                            0.5 * .dblIntWallThick) / _
                                            MyStructAnalysis.dblMembLength(0)
                        End If
                    Else 'Use face of Wall
                        FindCritPt = (MyStructAnalysis.dblMembLength(0) - _
                                        0.5 * .dblIntWallThick - .dblHaunch) / _
                                        MyStructAnalysis.dblMembLength(0)
                    End If
                End With
            Case "Slab - Rt Int Wall - Flexure"
                With MyGeometry
                    If MyCulvOptions.bIsFlexCritSectionInHaunch Then
                        If MyEffThick + .dblHaunch > 1.5 * MyEffThick Then
                            ' Same rule as the corner case, measured from the start of member 1
                            ' with the interior wall thickness.
                            FindCritPt = (0.5 * .dblIntWallThick + .dblHaunch - 0.5 * MyEffThick) / _
                                            MyStructAnalysis.dblMembLength(1)
                        Else 'Use face of Wall
                            FindCritPt = 0.5 * .dblIntWallThick / MyStructAnalysis.dblMembLength(1)
                        End If
                    Else 'Use face of Wall
                        FindCritPt = (0.5 * .dblIntWallThick + .dblHaunch) / _
                                        MyStructAnalysis.dblMembLength(1)
                    End If
                End With
            Case "Slab - Corner - Shear"
                With MyGeometry
                    ' The shear section stays at the haunch end only when the fill depth is below
                    ' 24 and the option flag is set; otherwise it moves a further My_dv along,
                    ' e.g. wall 12, haunch 8, My_dv 10 and member 120 give 24/120 = 0.2.
                    If .dblFillDepth < 24 And _
                        MyCulvOptions.bIsShearCritSectLocatBasedOnFillDepth Then
                        FindCritPt = (0.5 * .dblExtWallThick + .dblHaunch) / _
                                        MyStructAnalysis.dblMembLength(0)
                    Else
                        FindCritPt = (0.5 * .dblExtWallThick + .dblHaunch + My_dv) / _
                                        MyStructAnalysis.dblMembLength(0)
                    End If
                End With
            Case "Slab - Lt Int Wall - Shear"
                With MyGeometry
                    If .dblFillDepth < 24 And _
                       MyCulvOptions.bIsShearCritSectLocatBasedOnFillDepth Then
                        FindCritPt = (MyStructAnalysis.dblMembLength(0) - _
                                              0.5 * .dblIntWallThick - _
                                              .dblHaunch) / _
                                              MyStructAnalysis.dblMembLength(0)
                    Else
                        ' Far-end counterpart: all offsets, My_dv included, are subtracted from
                        ' the length of member 0.
                        FindCritPt = (MyStructAnalysis.dblMembLength(0) - _
                                            0.5 * .dblIntWallThick - _
                                            .dblHaunch - My_dv) / _
                                            MyStructAnalysis.dblMembLength(0)
                    End If
                End With
            Case "Slab - Rt Int Wall - Shear"
                With MyGeometry
                    If .dblFillDepth < 24 And _
                        MyCulvOptions.bIsShearCritSectLocatBasedOnFillDepth Then
                        ' Same fill-depth rule, measured from the start of member 1.
                        FindCritPt = (0.5 * .dblIntWallThick + _
                                             .dblHaunch) / _
                                             MyStructAnalysis.dblMembLength(1)
                    Else
                        FindCritPt = (0.5 * .dblIntWallThick + _
                                            .dblHaunch + My_dv) / _
                                            MyStructAnalysis.dblMembLength(1)
                    End If
                End With
            Case "Floor - Corner - Flexure"
                With MyGeometry
                    If MyCulvOptions.bIsFlexCritSectionInHaunch Then
                        'Check to see if at least 1/2 full haunch
                        If MyEffThick + .dblTroughHeight > 1.5 * MyEffThick Then
                            ' Floor cases use dblTroughHeight where slab cases use dblHaunch, so
                            ' the test reduces to a trough height above half of MyEffThick.
                            FindCritPt = (0.5 * .dblExtWallThick + _
                                                .dblTroughHeight - 0.5 * MyEffThick) / _
                                               MyStructAnalysis.dblMembLength((.iNoOfCells * 2) + 1)
                        Else
                            FindCritPt = (0.5 * .dblExtWallThick) / _
                                                MyStructAnalysis.dblMembLength((.iNoOfCells * 2) + 1)
                        End If
                    Else
                        FindCritPt = (0.5 * .dblExtWallThick + _
                                            .dblTroughHeight) / _
                                           MyStructAnalysis.dblMembLength((.iNoOfCells * 2) + 1)
                    End If
                End With
            Case "Floor - Lt Int Wall - Flexure"
                With MyGeometry
                    If MyCulvOptions.bIsFlexCritSectionInHaunch Then
                        'Check to see if at least 1/2 full haunch
                        If MyEffThick + .dblTroughHeight > 1.5 * MyEffThick Then
                            ' Far end of the floor member at index iNoOfCells*2 + 1.
                            FindCritPt = (MyStructAnalysis.dblMembLength(.iNoOfCells * 2 + 1) - _
                                               0.5 * .dblIntWallThick - .dblTroughHeight + _
                                               0.5 * MyEffThick) / MyStructAnalysis.dblMembLength((.iNoOfCells * 2) + 1)
                        Else
                            FindCritPt = (MyStructAnalysis.dblMembLength(.iNoOfCells * 2 + 1) - _
                                                 0.5 * .dblIntWallThick) / MyStructAnalysis.dblMembLength((.iNoOfCells * 2) + 1)
                        End If
                    Else
                        FindCritPt = (MyStructAnalysis.dblMembLength(.iNoOfCells * 2 + 1) - _
                                         0.5 * .dblIntWallThick - .dblTroughHeight) / _
                                         MyStructAnalysis.dblMembLength((.iNoOfCells * 2) + 1)
                    End If
                End With
            Case "Floor - Rt Int Wall - Flexure"
                With MyGeometry
                    If MyCulvOptions.bIsFlexCritSectionInHaunch Then
                        'Check to see if at least 1/2 full haunch
                        If MyEffThick + .dblTroughHeight > 1.5 * MyEffThick Then
                            ' Start of the next floor member, index iNoOfCells*2 + 2.
                            FindCritPt = (0.5 * .dblIntWallThick + .dblTroughHeight - _
                                                0.5 * MyEffThick) / MyStructAnalysis.dblMembLength(.iNoOfCells * 2 + 2)
                        Else 'use Face of wall
                            FindCritPt = (0.5 * .dblIntWallThick) / MyStructAnalysis.dblMembLength(.iNoOfCells * 2 + 2)
                        End If
                    Else
                        FindCritPt = (0.5 * .dblIntWallThick + .dblTroughHeight) / _
                                              MyStructAnalysis.dblMembLength(.iNoOfCells * 2 + 2)
                    End If
                End With
            Case "Floor - Corner - Shear"
                With MyGeometry
                    ' Floor shear has no option branches: the offset uses the smaller of trough
                    ' height and trough length plus taper, then My_dv; e.g. height 6, length 4,
                    ' taper 3, wall 12, My_dv 10 and member 120 give (6 + 6 + 10)/120 = 0.1833.
                    FindCritPt = (0.5 * .dblExtWallThick + _
                                        Min(.dblTroughHeight, _
                                        .dblTroughLength + .dblTroughTaperLength) + _
                                        My_dv) / MyStructAnalysis.dblMembLength((.iNoOfCells * 2) + 1)
                End With
            Case "Floor - Lt Int Wall - Shear"
                With MyGeometry
                    ' The same offsets, measured back from the far end of that member.
                    FindCritPt = (MyStructAnalysis.dblMembLength((.iNoOfCells * 2) + 1) - _
                                       0.5 * .dblIntWallThick - _
                                       Min(.dblTroughHeight, _
                                       .dblTroughLength + .dblTroughTaperLength) - _
                                       My_dv) / MyStructAnalysis.dblMembLength((.iNoOfCells * 2) + 1)
                End With
            Case "Floor - Rt Int Wall - Shear"
                With MyGeometry
                    FindCritPt = (0.5 * .dblIntWallThick + _
                                           Min(.dblTroughHeight, _
                                           .dblTroughLength + .dblTroughTaperLength) + _
                                             My_dv) / MyStructAnalysis.dblMembLength(.iNoOfCells * 2 + 2)
                End With
            Case "Ext Wall - Top - Flexure"
                With MyGeometry
                    If MyCulvOptions.bIsFlexCritSectionInHaunch Then
                        'Check to see if at least 1/2 full haunch
                        If .dblExtWallThick + .dblHaunch > 1.5 * .dblExtWallThick Then
                            ' In wall cases the roles swap: the half offset uses MyEffThick, and
                            ' the haunch test compares the haunch with half the wall thickness;
                            ' the member is index iNoOfCells.
                            FindCritPt = (0.5 * MyEffThick + _
                                              .dblHaunch - 0.5 * .dblExtWallThick) / MyStructAnalysis.dblMembLength(.iNoOfCells)
                        Else 'Use Face of Wall
                            FindCritPt = 0.5 * MyEffThick / MyStructAnalysis.dblMembLength(.iNoOfCells)
                        End If
                    Else 'Use face of Wall
                        FindCritPt = (0.5 * MyEffThick + .dblHaunch) / MyStructAnalysis.dblMembLength(.iNoOfCells)
                    End If
                End With
            Case "Ext Wall - Btm - Flexure"
                With MyGeometry
                    If MyCulvOptions.bIsFlexCritSectionInHaunch Then
                        'Check to see if at least 1/2 full haunch
                        If .dblExtWallThick + .dblTroughHeight > 1.5 * .dblExtWallThick Then
                            ' Bottom of the wall, measured back from its far end, with the trough
                            ' height in place of the haunch.
                            FindCritPt = (MyStructAnalysis.dblMembLength(.iNoOfCells) - 0.5 * MyEffThick - .dblTroughHeight + _
                                             0.5 * .dblExtWallThick) / MyStructAnalysis.dblMembLength(.iNoOfCells)
                        Else 'Use face of Wall
                            FindCritPt = (MyStructAnalysis.dblMembLength(.iNoOfCells) - 0.5 * MyEffThick) / MyStructAnalysis.dblMembLength(.iNoOfCells)
                        End If
                    Else 'Use face of wall
                        FindCritPt = (MyStructAnalysis.dblMembLength(.iNoOfCells) - _
                                              0.5 * MyEffThick - .dblTroughHeight) / MyStructAnalysis.dblMembLength(.iNoOfCells)
                    End If
                End With
            Case "Ext Wall - Top - Shear"
                With MyGeometry
                    ' Wall shear ignores the option flags and fill depth: the top adds the haunch
                    ' and My_dv, and the bottom case below subtracts the smaller trough dimension
                    ' and My_dv.
                    FindCritPt = (0.5 * MyEffThick + .dblHaunch + _
                                   My_dv) / MyStructAnalysis.dblMembLength(.iNoOfCells)
                End With
            Case "Ext Wall - Btm - Shear"
                With MyGeometry
                    FindCritPt = (MyStructAnalysis.dblMembLength(.iNoOfCells) _
                                  - 0.5 * MyEffThick - _
                                  Min(.dblTroughHeight, _
                                  .dblTroughLength + .dblTroughTaperLength) - My_dv) / MyStructAnalysis.dblMembLength(.iNoOfCells)
                End With
            Case "Int Wall - Top - Flexure"
                With MyGeometry
                    If MyCulvOptions.bIsFlexCritSectionInHaunch Then
                        'Check to see if at least 1/2 full haunch
                        If .dblIntWallThick + .dblHaunch > 1.5 * .dblIntWallThick Then
                            ' Interior wall cases repeat the exterior wall rules on member
                            ' iNoOfCells + 1, using the interior wall thickness.
                            FindCritPt = (0.5 * MyEffThick + .dblHaunch - _
                                               0.5 * .dblIntWallThick) / MyStructAnalysis.dblMembLength(.iNoOfCells + 1)
                        Else 'use face of wall
                            FindCritPt = 0.5 * MyEffThick / MyStructAnalysis.dblMembLength(.iNoOfCells + 1)
                        End If
                    Else 'use face of wall
                        FindCritPt = (0.5 * MyEffThick + .dblHaunch) / MyStructAnalysis.dblMembLength(.iNoOfCells + 1)
                    End If
                End With
            Case "Int Wall - Btm - Flexure"
                With MyGeometry
                    If MyCulvOptions.bIsFlexCritSectionInHaunch Then
                        'Check to see if at least 1/2 full haunch
                        If .dblIntWallThick + .dblTroughHeight > 1.5 * .dblIntWallThick Then
                            FindCritPt = (MyStructAnalysis.dblMembLength(.iNoOfCells + 1) - _
                                                 0.5 * MyEffThick - .dblTroughHeight + _
                                                0.5 * .dblIntWallThick) / MyStructAnalysis.dblMembLength(.iNoOfCells + 1)
                        Else 'use face of wall
                            FindCritPt = (MyStructAnalysis.dblMembLength(.iNoOfCells + 1) - _
                                                0.5 * MyEffThick) / MyStructAnalysis.dblMembLength(.iNoOfCells + 1)
                        End If
                    Else 'use face of wall
                        FindCritPt = (MyStructAnalysis.dblMembLength(.iNoOfCells + 1) - _
                                      0.5 * MyEffThick - .dblTroughHeight) / MyStructAnalysis.dblMembLength(.iNoOfCells + 1)
                    End If
                End With
        End Select
    End Function

End Class
