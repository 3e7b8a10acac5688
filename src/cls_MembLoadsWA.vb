''' <summary>
''' Stores WA loads per member: four distributed transverse, three axial, two point values.
''' </summary>
Public Class cls_MembLoadsWA
    Public dblDistribTransLoadsWA(9, 0, 3) As Double
    Public dblDistribAxialLoadsWA(9, 0, 2) As Double
    Public dblPointTransLoadsWA(9, 0, 1) As Double
End Class
