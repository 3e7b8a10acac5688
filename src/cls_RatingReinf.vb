Public Class cls_RatingReinf

    ''' <summary>
    ''' Sizes are held as strings, so callers must parse them before any arithmetic.
    ''' </summary>
    Public strBar1 As String = "4"
    Public strBar2 As String = "0"
    Public dblSpa As Double = 6 '(given 6, 12, or 18 (3 or 0 if no reinforcement))
    Public dblFlexEff As Double = 100
    Public dblShearEff As Double = 100

End Class
