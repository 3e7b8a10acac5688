''' <summary>
''' Carries one shear capacity value together with its report text.
''' </summary>
Public Class cls_ShearCapacity

    Public dblShearCap As Double
    Public strReport As String

End Class
