''' <summary>
''' Pairs a report name with its report text.
''' </summary>
Public Class cls_Report

    Public strReportName As String
    Public strReport As String

End Class
