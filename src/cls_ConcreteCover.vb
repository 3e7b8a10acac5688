''' <summary>
''' Keeps clear-cover settings as auto-properties with preset defaults: edge covers for slab and
''' floor faces, and end covers for vertical and transverse bars.
''' </summary>
Public Class cls_ConcreteCover
    Property dblEdgeClTypical() As Double = 2.0
    Property dblEdgeClTopOfSlab() As Double = 2.0
    Property dblEdgeClTopOfFloor() As Double = 2.25
    Property dblEdgeClBottomOfFloor() As Double = 3.5
    Property dblEndClVertBarTop() As Double = 2.0
    Property dblEndClVertBarBottom() As Double = 3.0
    Property dblEndClTransvBar() As Double = 2.0
End Class
