''' <summary>
''' Buffers one table row as public strings and writes it out through Add_RCB_Single_DataRow. That
''' method takes a new row from the named table in the DataSet and copies each field into a column
''' of fixed name. It adds the row only after every copy, so a failure partway adds nothing. Column
''' names mostly drop the DIM_ prefix and use a lowercase letter and a space: DIM_FILL goes to
''' "FILL" and A1_SIZE goes to "a1 SIZE". STEEL_LBSFT goes to "REINF". The table must exist and hold
''' every column. An unknown column name makes DataRow.Item throw, and a missing table leaves
''' Tables(TableName) as Nothing.
''' </summary>
Public Class cls_SingleDataGridViewOperations

    Public Index As String
    Public DIM_FILL As String
    Public DIM_S As String
    Public DIM_H As String
    Public DIM_A As String
    Public DIM_B As String
    Public DIM_C As String
    Public DIM_D As String
    Public A1_SIZE As String
    Public A1_SP As String
    Public A1_L As String
    Public B1_SIZE As String
    Public B1_SP As String
    Public B1_NO As String
    Public E1_SIZE As String
    Public E1_SP As String
    Public E1_NO As String
    Public E2_SIZE As String
    Public E2_SP As String
    Public E2_NO As String
    Public F1_SIZE As String
    Public F1_SP As String
    Public F1_NO As String
    Public F2_SIZE As String
    Public F2_SP As String
    Public F2_NO As String
    Public K1_SIZE As String
    Public K1_SP As String
    Public K1_L As String
    Public M1_SIZE As String
    Public M1_SP As String
    Public M1_L As String
    Public K2_SIZE As String
    Public K2_SP As String
    Public K2_L As String
    Public K2_H As String
    Public K2_V As String
    Public K9_SIZE As String
    Public K9_SP As String
    Public K9_L As String
    Public M2_SIZE As String
    Public M2_SP As String
    Public M2_L As String
    Public M2_H As String
    Public M2_V As String
    Public M9_SIZE As String
    Public M9_SP As String
    Public M9_L As String
    Public CONC_SLAB As String
    Public CONC_FLOOR As String
    Public CONC_WALLS As String
    Public CONC_TOTAL As String
    Public STEEL_LBSFT As String

    Public Sub Add_RCB_Single_DataRow(ByVal FormDataSet As DataSet, ByVal TableName As String)
        Dim dr As DataRow
        dr = FormDataSet.Tables(TableName).NewRow()
        dr.Item("Index") = Index
        dr.Item("FILL") = DIM_FILL
        dr.Item("S") = DIM_S
        dr.Item("H") = DIM_H
        dr.Item("A") = DIM_A
        dr.Item("B") = DIM_B
        dr.Item("C") = DIM_C
        dr.Item("D") = DIM_D
        dr.Item("a1 SIZE") = A1_SIZE
        dr.Item("a1 SP") = A1_SP
        dr.Item("a1 L") = A1_L
        dr.Item("b1 SIZE") = B1_SIZE
        dr.Item("b1 SP") = B1_SP
        dr.Item("b1 NO") = B1_NO
        dr.Item("e1 SIZE") = E1_SIZE
        dr.Item("e1 SP") = E1_SP
        dr.Item("e1 NO") = E1_NO
        dr.Item("e2 SIZE") = E2_SIZE
        dr.Item("e2 SP") = E2_SP
        dr.Item("e2 NO") = E2_NO
        dr.Item("f1 SIZE") = F1_SIZE
        dr.Item("f1 SP") = F1_SP
        dr.Item("f1 NO") = F1_NO
        dr.Item("f2 SIZE") = F2_SIZE
        dr.Item("f2 SP") = F2_SP
        dr.Item("f2 NO") = F2_NO
        dr.Item("k1 SIZE") = K1_SIZE
        dr.Item("k1 SP") = K1_SP
        dr.Item("k1 L") = K1_L
        dr.Item("m1 SIZE") = M1_SIZE
        dr.Item("m1 SP") = M1_SP
        dr.Item("m1 L") = M1_L
        dr.Item("k2 SIZE") = K2_SIZE
        dr.Item("k2 SP") = K2_SP
        dr.Item("k2 L") = K2_L
        dr.Item("k2 H") = K2_H
        dr.Item("k2 V") = K2_V
        dr.Item("k9 SIZE") = K9_SIZE
        dr.Item("k9 SP") = K9_SP
        dr.Item("k9 L") = K9_L
        dr.Item("m2 SIZE") = M2_SIZE
        dr.Item("m2 SP") = M2_SP
        dr.Item("m2 L") = M2_L
        dr.Item("m2 H") = M2_H
        dr.Item("m2 V") = M2_V
        dr.Item("m9 SIZE") = M9_SIZE
        dr.Item("m9 SP") = M9_SP
        dr.Item("m9 L") = M9_L
        dr.Item("CONC SLAB") = CONC_SLAB
        dr.Item("CONC FLOOR") = CONC_FLOOR
        dr.Item("CONC WALLS") = CONC_WALLS
        dr.Item("CONC TOTAL") = CONC_TOTAL
        dr.Item("REINF") = STEEL_LBSFT
        FormDataSet.Tables(TableName).Rows.Add(dr)
    End Sub

End Class
