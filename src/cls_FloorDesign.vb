''' <summary>
''' Collects four cls_FlexReinf references, which are not created here and start as Nothing, a
''' thickness, a critical-point value, five str_ReinfData entries and report text.
''' </summary>
Public Class cls_FloorDesign

    Public Span1FlexReinf As cls_FlexReinf
    Public Span2FlexReinf As cls_FlexReinf
    Public ExtWallFlexReinf As cls_FlexReinf
    Public IntWallFlexReinf As cls_FlexReinf
    Public dblReqdFloorThick As Double

    Public dblCritPtExtWall As Double

    Public m1Bar As str_ReinfData
    Public m2Bar As str_ReinfData
    Public m3Bar As str_ReinfData
    Public m6Bar As str_ReinfData
    Public m7Bar As str_ReinfData

    Public strReport As String

End Class
