Option Strict On
Option Explicit On
Imports MATH = System.Math
Imports CULT = System.Globalization.CultureInfo

Module ConcreteDesign
#Region " Structural formulas "

    ''' <summary>
    ''' Gets the shrinkage and temperature reinforcement of a concrete cross section.
    ''' </summary>
    ''' <param name="dbl_b">b = width of the concrete cross section.</param>
    ''' <param name="dbl_h">h = total height of the concrete cross section.</param>
    ''' <param name="MyMaterials">The material properties; the reinforcement yield strength is used.</param>
    ''' <returns>The required reinforcement, limited to the range 0.11 to 0.6.</returns>
    Public Function GetShrinkAndTempReinf(ByVal dbl_b As Double,
                                          ByVal dbl_h As Double,
                                          ByVal MyMaterials As cls_Materials) As Double

        ' Result always falls between 0.11 and 0.6; e.g. b=12, h=12, yield 60 gives 0.065, raised
        ' to 0.11. A zero yield strength gives Infinity, capped at 0.6; b+h=0 gives NaN.
        Return MATH.Max(0.11, MATH.Min(1.3 * dbl_b * dbl_h / (2 * (dbl_b + dbl_h) * MyMaterials.dblReinfYieldStr), 0.6))

    End Function


#End Region

End Module
