''' <summary>
''' Stores EV loads per member (four transverse, three axial, two point values) plus
''' dblSoilStructFactor.
''' </summary>
Public Class cls_MembLoadsEV
    Public dblDistribTransLoadsEV(9, 0, 3) As Double
    Public dblDistribAxialLoadsEV(9, 0, 2) As Double
    Public dblPointTransLoadsEV(9, 0, 1) As Double
    Public dblSoilStructFactor As Double
End Class
