''' <summary>
''' Stores DW loads per member: four distributed transverse, three axial, two point values.
''' </summary>
Public Class cls_MembLoadsDW
    Public dblDistribTransLoadsDW(9, 0, 3) As Double
    Public dblDistribAxialLoadsDW(9, 0, 2) As Double
    Public dblPointTransLoadsDW(9, 0, 1) As Double
End Class
