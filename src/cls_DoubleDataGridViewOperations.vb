''' <summary>
''' Clase para agregar filas a DoubleDataGridView
''' </summary>
Public Class cls_DoubleDataGridViewOperations

    ''' <summary>
    ''' Index and every field below are public strings with no checks. Each is copied into one
    ''' column of the row that Add_RCB_Double_DataRow builds, so all of them must be set before that
    ''' call. A field never assigned is still Nothing when it is copied.
    ''' </summary>
    Public Index As String
    ''' <summary>
    ''' The DIM_ fields feed the dimension columns under the name without the prefix: DIM_FILL goes
    ''' to "FILL" and DIM_S to "S".
    ''' </summary>
    Public DIM_FILL As String
    Public DIM_S As String
    Public DIM_H As String
    Public DIM_A As String
    Public DIM_B As String
    Public DIM_C As String
    Public DIM_D As String
    Public DIM_E As String
    Public DIM_U As String
    Public DIM_W As String
    Public DIM_X As String
    Public DIM_Z As String

    ''' <summary>
    ''' Bar fields follow one pattern. A group prefix with a SIZE/SP/L or SIZE/SP/NO suffix is
    ''' written to the column whose prefix is in lower case and whose underscore becomes a space, so
    ''' A1_SIZE goes to "a1 SIZE".
    ''' </summary>
    Public A1_SIZE As String
    Public A1_SP As String
    Public A1_L As String
    Public A2_SIZE As String
    Public A2_SP As String
    Public A2_L As String

    Public B1_SIZE As String
    Public B1_SP As String
    Public B1_NO As String
    Public B2_SIZE As String
    Public B2_SP As String
    Public B2_NO As String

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
    Public K2_SIZE As String
    Public K2_SP As String
    Public K2_L As String

    ''' <summary>
    ''' K4 (and M4 below) carry two extra fields, H and V, written to "k4 H" and "k4 V". The table
    ''' must define those columns as well.
    ''' </summary>
    Public K4_SIZE As String
    Public K4_SP As String
    Public K4_L As String
    Public K4_H As String
    Public K4_V As String

    Public K6_SIZE As String
    Public K6_SP As String
    Public K6_L As String
    Public K7_SIZE As String
    Public K7_SP As String
    Public K7_L As String
    Public K9_SIZE As String
    Public K9_SP As String
    Public K9_L As String

    Public M1_SIZE As String
    Public M1_SP As String
    Public M1_L As String
    Public M2_SIZE As String
    Public M2_SP As String
    Public M2_L As String

    Public M4_SIZE As String
    Public M4_SP As String
    Public M4_L As String
    Public M4_H As String
    Public M4_V As String

    Public M6_SIZE As String
    Public M6_SP As String
    Public M6_L As String
    Public M7_SIZE As String
    Public M7_SP As String
    Public M7_L As String
    Public M9_SIZE As String
    Public M9_SP As String
    Public M9_L As String

    ''' <summary>
    ''' CONC_ fields go to the "CONC ..." columns. STEEL_LBSFT breaks the naming pattern and is
    ''' written to "REINF".
    ''' </summary>
    Public CONC_SLAB As String
    Public CONC_FLOOR As String
    Public CONC_WALLS As String
    Public CONC_TOTAL As String
    Public STEEL_LBSFT As String


    ''' <summary>
    ''' Builds one row from the current field values and appends it to the named table. NewRow gives
    ''' a detached row with the table's schema, so if any assignment fails the method throws and the
    ''' table is left without the row. A missing column or a string the column's type cannot take
    ''' both cause such a failure. The fields are not cleared afterwards, so calling again without
    ''' changing them adds a second identical row.
    ''' </summary>
    Public Sub Add_RCB_Double_DataRow(ByVal FormDataSet As DataSet, ByVal TableName As String)

        ' DataTableCollection returns Nothing for an unknown table name, so this line then fails.
        ' The table must already contain every column written below.
        Dim rowData As DataRow = FormDataSet.Tables(TableName).NewRow

        rowData("Index") = Index

        rowData("FILL") = DIM_FILL
        rowData("S") = DIM_S
        rowData("H") = DIM_H
        rowData("A") = DIM_A
        rowData("B") = DIM_B
        rowData("C") = DIM_C
        rowData("D") = DIM_D
        rowData("E") = DIM_E
        rowData("U") = DIM_U
        rowData("W") = DIM_W
        rowData("X") = DIM_X
        rowData("Z") = DIM_Z

        ' Column names are plain strings resolved only at run time. Renaming a column in the table
        ' without changing it here makes the assignment throw.
        rowData("a1 SIZE") = A1_SIZE
        rowData("a1 SP") = A1_SP
        rowData("a1 L") = A1_L
        rowData("a2 SIZE") = A2_SIZE
        rowData("a2 SP") = A2_SP
        rowData("a2 L") = A2_L

        rowData("b1 SIZE") = B1_SIZE
        rowData("b1 SP") = B1_SP
        rowData("b1 NO") = B1_NO
        rowData("b2 SIZE") = B2_SIZE
        rowData("b2 SP") = B2_SP
        rowData("b2 NO") = B2_NO

        rowData("e1 SIZE") = E1_SIZE
        rowData("e1 SP") = E1_SP
        rowData("e1 NO") = E1_NO
        rowData("e2 SIZE") = E2_SIZE
        rowData("e2 SP") = E2_SP
        rowData("e2 NO") = E2_NO

        rowData("f1 SIZE") = F1_SIZE
        rowData("f1 SP") = F1_SP
        rowData("f1 NO") = F1_NO
        rowData("f2 SIZE") = F2_SIZE
        rowData("f2 SP") = F2_SP
        rowData("f2 NO") = F2_NO

        rowData("k1 SIZE") = K1_SIZE
        rowData("k1 SP") = K1_SP
        rowData("k1 L") = K1_L
        rowData("k2 SIZE") = K2_SIZE
        rowData("k2 SP") = K2_SP
        rowData("k2 L") = K2_L

        rowData("k4 SIZE") = K4_SIZE
        rowData("k4 SP") = K4_SP
        rowData("k4 L") = K4_L
        rowData("k4 H") = K4_H
        rowData("k4 V") = K4_V

        rowData("k6 SIZE") = K6_SIZE
        rowData("k6 SP") = K6_SP
        rowData("k6 L") = K6_L
        rowData("k7 SIZE") = K7_SIZE
        rowData("k7 SP") = K7_SP
        rowData("k7 L") = K7_L
        rowData("k9 SIZE") = K9_SIZE
        rowData("k9 SP") = K9_SP
        rowData("k9 L") = K9_L

        rowData("m1 SIZE") = M1_SIZE
        rowData("m1 SP") = M1_SP
        rowData("m1 L") = M1_L
        rowData("m2 SIZE") = M2_SIZE
        rowData("m2 SP") = M2_SP
        rowData("m2 L") = M2_L

        rowData("m4 SIZE") = M4_SIZE
        rowData("m4 SP") = M4_SP
        rowData("m4 L") = M4_L
        rowData("m4 H") = M4_H
        rowData("m4 V") = M4_V

        rowData("m6 SIZE") = M6_SIZE
        rowData("m6 SP") = M6_SP
        rowData("m6 L") = M6_L
        rowData("m7 SIZE") = M7_SIZE
        rowData("m7 SP") = M7_SP
        rowData("m7 L") = M7_L
        rowData("m9 SIZE") = M9_SIZE
        rowData("m9 SP") = M9_SP
        rowData("m9 L") = M9_L


        rowData("CONC SLAB") = CONC_SLAB
        rowData("CONC FLOOR") = CONC_FLOOR
        rowData("CONC WALLS") = CONC_WALLS
        rowData("CONC TOTAL") = CONC_TOTAL
        ' The "REINF" column takes STEEL_LBSFT, not a field named after it; keep this pairing when
        ' editing either side.
        rowData("REINF") = STEEL_LBSFT

        ' Adding the row only after all assignments means the table never receives a half-filled
        ' row. Rows.Add can still throw if the table's constraints reject the values.
        FormDataSet.Tables(TableName).Rows.Add(rowData)


    End Sub


End Class
