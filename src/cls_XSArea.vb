''' <summary>
''' Holds cross-section areas of the slab, walls and floor as plain public fields.
''' </summary>
Public Class cls_XSArea
    Public dblAreaSlab As Double
    Public dblAreaWalls As Double
    Public dblAreaFloor As Double
End Class
