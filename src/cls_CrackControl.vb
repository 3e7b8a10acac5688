''' <summary>
''' Carries a required spacing, a working stress value and report text.
''' </summary>
Public Class cls_CrackControl

    Public dblReqdSpacing As Double
    Public strReport As String
    Public dblWorkingStress_fs As Double

End Class
