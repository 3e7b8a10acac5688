''' <summary>
''' A single-cell design row is added to the typed results DataSet, and the test checks that it
''' lands only in the named table.
''' </summary>
Public Class ResultsDataSetTests
    <Fact>
    Public Sub DesignRowIsWrittenIntoTheNamedTable()
        Dim ds As New ResultsGridViewDataSets
        Dim ops As New cls_SingleDataGridViewOperations With {.Index = "1", .DIM_FILL = "2'-0"""}
        ' The name is passed as "RCB_Single_Dataset", and the row is still found in
        ' RCB_Single_DataSet.
        ops.Add_RCB_Single_DataRow(ds, "RCB_Single_Dataset")
        Assert.Equal(1, ds.RCB_Single_DataSet.Count)
        Assert.Equal("2'-0""", ds.RCB_Single_DataSet(0).FILL)
        Assert.Equal(0, ds.Tables("RCB_Double_DataSet").Rows.Count)
        Assert.Equal(90, ds.RCB_Triple_DataSet.Columns.Count)
    End Sub
End Class
