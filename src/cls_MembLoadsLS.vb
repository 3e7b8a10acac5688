''' <summary>
''' Stores LS loads per member (four transverse, three axial, two point values) plus dblEqHeight.
''' </summary>
Public Class cls_MembLoadsLS
    Public dblDistribTransLoadsLS(9, 0, 3) As Double
    Public dblDistribAxialLoadsLS(9, 0, 2) As Double
    Public dblPointTransLoadsLS(9, 0, 1) As Double
    Public dblEqHeight As Double
End Class
