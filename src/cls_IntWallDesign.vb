''' <summary>
''' Holds one str_ReinfData entry, a required wall thickness and report text.
''' </summary>
Public Class cls_IntWallDesign

    Public aBar As str_ReinfData
    Public dblReqdIntWallThick As Double

    Public strReport As String

End Class
