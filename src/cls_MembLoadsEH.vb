''' <summary>
''' Stores EH loads per member: four distributed transverse, three axial, two point values.
''' </summary>
Public Class cls_MembLoadsEH
    Public dblDistribTransLoadsEH(9, 0, 3) As Double
    Public dblDistribAxialLoadsEH(9, 0, 2) As Double
    Public dblPointTransLoadsEH(9, 0, 1) As Double
End Class
