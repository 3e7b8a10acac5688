''' <summary>
''' Collects four cls_FlexReinf references, which are not created here and start as Nothing, a
''' thickness, a critical-point value, five str_ReinfData entries and report text.
''' </summary>
Public Class cls_SlabDesign

    Public Span1FlexReinf As cls_FlexReinf
    Public Span2FlexReinf As cls_FlexReinf
    Public ExtWallFlexReinf As cls_FlexReinf
    Public IntWallFlexReinf As cls_FlexReinf
    Public dblReqdSlabThick As Double

    Public dblCritPtExtWall As Double

    Public k1Bar As str_ReinfData
    Public k2Bar As str_ReinfData
    Public k3Bar As str_ReinfData
    Public k6Bar As str_ReinfData
    Public k7Bar As str_ReinfData

    Public strReport As String

End Class
