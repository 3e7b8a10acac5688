''' <summary>
''' Carries dblInvRF and dblOpRF, a location string for each, and report text.
''' </summary>
Public Class cls_Rating

    Public strReport As String
    Public dblInvRF As Double
    Public dblOpRF As Double

    Public strInvLocation As String
    Public strOpLocation As String

End Class
