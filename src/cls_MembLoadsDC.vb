''' <summary>
''' Stores DC loads per member: four distributed transverse, three axial, two point values.
''' </summary>
Public Class cls_MembLoadsDC
    Public dblDistribTransLoadsDC(9, 0, 3) As Double
    Public dblDistribAxialLoadsDC(9, 0, 2) As Double
    Public dblPointTransLoadsDC(9, 0, 1) As Double
End Class
