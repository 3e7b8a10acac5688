''' <summary>
''' Groups named str_ReinfData entries, which are a, b, e and f pairs plus k and m sets numbered 1
''' to 7 and 9. It also holds four concrete Doubles and two weight values.
''' </summary>
Public Class cls_ReinfTable

    Public a1, a2 As str_ReinfData
    Public b1, b2 As str_ReinfData
    Public e1, e2 As str_ReinfData
    Public f1, f2 As str_ReinfData
    Public k1, k2, k3, k4, k5, k6, k7, k9 As str_ReinfData
    Public m1, m2, m3, m4, m5, m6, m7, m9 As str_ReinfData

    Public dblSlabConc, dblWallsConc, dblFloorConc, dblTotalConc As Double
    Public iTotalReinfWt As Integer
    Public dblReinfWtPerFt As Double

End Class
