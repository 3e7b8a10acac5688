' Gives the ReportWriter module one StdFun instance that its members share.
Imports System.Math
Imports System.Data.DataTableExtensions
Imports System.Data.SqlClient

Partial Module ReportWriter

    ''' <summary>
    ''' Dim makes this field private to the module; it is created once, on first use of the module.
    ''' </summary>
    Dim MyStdFun As IxtaVan.StdFun = New StdFun

End Module
