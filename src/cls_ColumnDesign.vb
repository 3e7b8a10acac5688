''' <summary>
''' Holds two Double steel areas, a Boolean flag and report text.
''' </summary>
Public Class cls_ColumnDesign

    Public dblReqdAsTens As Double
    Public dblReqdAsComp As Double
    Public bIsLargerSecReqd As Boolean
    Public strReport As String

End Class
