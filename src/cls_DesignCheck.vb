''' <summary>
''' Groups an adequacy flag, a capacity, two report strings and a cls_ReinfTable reference.
''' </summary>
Public Class cls_DesignCheck

    Public bIsDesignAdequate As Boolean
    Public strReport As String
    Public strNonCompliantLog As String
    Public ReinfTable As cls_ReinfTable
    Public dblCapacity As Double

End Class
