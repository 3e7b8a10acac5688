''' <summary>
''' Holds four cls_Design objects, each created along with this instance so none starts as Nothing,
''' plus three required thicknesses and report text.
''' </summary>
Public Class cls_ExtWallDesign

    Public Dsn1 As New cls_Design
    Public Dsn2 As New cls_Design
    Public Dsn3 As New cls_Design
    Public FinalDsn As New cls_Design

    Public dblReqdExtWallThick As Double
    Public dblReqdSlabThick As Double
    Public dblReqdFloorThick As Double

    Public strReport As String

End Class
