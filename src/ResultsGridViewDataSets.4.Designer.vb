Partial Public Class ResultsGridViewDataSets
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RCB_Triple_DataSetDataTable
        Inherits Global.System.Data.TypedTableBase(Of RCB_Triple_DataSetRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event RCB_Triple_DataSetRowDeleting As RCB_Triple_DataSetRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event RCB_Triple_DataSetRowDeleted As RCB_Triple_DataSetRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddRCB_Triple_DataSetRow(ByVal row As RCB_Triple_DataSetRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddRCB_Triple_DataSetRow( _
                    ByVal Index As String,  _
                    ByVal FILL As String,  _
                    ByVal S As String,  _
                    ByVal H As String,  _
                    ByVal A As String,  _
                    ByVal B As String,  _
                    ByVal C As String,  _
                    ByVal D As String,  _
                    ByVal E As String,  _
                    ByVal R As String,  _
                    ByVal T As String,  _
                    ByVal U As String,  _
                    ByVal W As String,  _
                    ByVal X As String,  _
                    ByVal Z As String,  _
                    ByVal a1_SIZE As String,  _
                    ByVal a1_SP As String,  _
                    ByVal a1_L As String,  _
                    ByVal a2_SIZE As String,  _
                    ByVal a2_SP As String,  _
                    ByVal a2_L As String,  _
                    ByVal b1_SIZE As String,  _
                    ByVal b1_SP As String,  _
                    ByVal b1_NO As String,  _
                    ByVal b2_SIZE As String,  _
                    ByVal b2_SP As String,  _
                    ByVal b2_NO As String,  _
                    ByVal e1_SIZE As String,  _
                    ByVal e1_SP As String,  _
                    ByVal e1_NO As String,  _
                    ByVal e2_SIZE As String,  _
                    ByVal e2_SP As String,  _
                    ByVal e2_NO As String,  _
                    ByVal f1_SIZE As String,  _
                    ByVal f1_SP As String,  _
                    ByVal f1_NO As String,  _
                    ByVal f2_SIZE As String,  _
                    ByVal f2_SP As String,  _
                    ByVal f2_NO As String,  _
                    ByVal k1_SIZE As String,  _
                    ByVal k1_SP As String,  _
                    ByVal k1_L As String,  _
                    ByVal k2_SIZE As String,  _
                    ByVal k2_SP As String,  _
                    ByVal k2_L As String,  _
                    ByVal k3_SIZE As String,  _
                    ByVal k3_SP As String,  _
                    ByVal k3_L As String,  _
                    ByVal k4_SIZE As String,  _
                    ByVal k4_SP As String,  _
                    ByVal k4_L As String,  _
                    ByVal k4_H As String,  _
                    ByVal k4_V As String,  _
                    ByVal k6_SIZE As String,  _
                    ByVal k6_SP As String,  _
                    ByVal k6_L As String,  _
                    ByVal k7_SIZE As String,  _
                    ByVal k7_SP As String,  _
                    ByVal k7_L As String,  _
                    ByVal k9_SIZE As String,  _
                    ByVal k9_SP As String,  _
                    ByVal k9_L As String,  _
                    ByVal m1_SIZE As String,  _
                    ByVal m1_SP As String,  _
                    ByVal m1_L As String,  _
                    ByVal m2_SIZE As String,  _
                    ByVal m2_SP As String,  _
                    ByVal m2_L As String,  _
                    ByVal m3_SIZE As String,  _
                    ByVal m3_SP As String,  _
                    ByVal m3_L As String,  _
                    ByVal m4_SIZE As String,  _
                    ByVal m4_SP As String,  _
                    ByVal m4_L As String,  _
                    ByVal m4_H As String,  _
                    ByVal m4_V As String,  _
                    ByVal m6_SIZE As String,  _
                    ByVal m6_SP As String,  _
                    ByVal m6_L As String,  _
                    ByVal m7_SIZE As String,  _
                    ByVal m7_SP As String,  _
                    ByVal m7_L As String,  _
                    ByVal m9_SIZE As String,  _
                    ByVal m9_SP As String,  _
                    ByVal m9_L As String,  _
                    ByVal CONC_SLAB As String,  _
                    ByVal CONC_FLOOR As String,  _
                    ByVal CONC_WALLS As String,  _
                    ByVal CONC_TOTAL As String,  _
                    ByVal REINF As String) As RCB_Triple_DataSetRow
            Dim rowRCB_Triple_DataSetRow As RCB_Triple_DataSetRow = CType(Me.NewRow,RCB_Triple_DataSetRow)
            Dim columnValuesArray() As Object = New Object() {Index, FILL, S, H, A, B, C, D, E, R, T, U, W, X, Z, a1_SIZE, a1_SP, a1_L, a2_SIZE, a2_SP, a2_L, b1_SIZE, b1_SP, b1_NO, b2_SIZE, b2_SP, b2_NO, e1_SIZE, e1_SP, e1_NO, e2_SIZE, e2_SP, e2_NO, f1_SIZE, f1_SP, f1_NO, f2_SIZE, f2_SP, f2_NO, k1_SIZE, k1_SP, k1_L, k2_SIZE, k2_SP, k2_L, k3_SIZE, k3_SP, k3_L, k4_SIZE, k4_SP, k4_L, k4_H, k4_V, k6_SIZE, k6_SP, k6_L, k7_SIZE, k7_SP, k7_L, k9_SIZE, k9_SP, k9_L, m1_SIZE, m1_SP, m1_L, m2_SIZE, m2_SP, m2_L, m3_SIZE, m3_SP, m3_L, m4_SIZE, m4_SP, m4_L, m4_H, m4_V, m6_SIZE, m6_SP, m6_L, m7_SIZE, m7_SP, m7_L, m9_SIZE, m9_SP, m9_L, CONC_SLAB, CONC_FLOOR, CONC_WALLS, CONC_TOTAL, REINF}
            rowRCB_Triple_DataSetRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRCB_Triple_DataSetRow)
            Return rowRCB_Triple_DataSetRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RCB_Triple_DataSetDataTable = CType(MyBase.Clone,RCB_Triple_DataSetDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RCB_Triple_DataSetDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnIndex = MyBase.Columns("Index")
            Me.columnFILL = MyBase.Columns("FILL")
            Me._columnS = MyBase.Columns("S")
            Me.columnH = MyBase.Columns("H")
            Me.columnA = MyBase.Columns("A")
            Me.columnB = MyBase.Columns("B")
            Me.columnC = MyBase.Columns("C")
            Me.columnD = MyBase.Columns("D")
            Me.columnE = MyBase.Columns("E")
            Me.columnR = MyBase.Columns("R")
            Me.columnT = MyBase.Columns("T")
            Me.columnU = MyBase.Columns("U")
            Me.columnW = MyBase.Columns("W")
            Me.columnX = MyBase.Columns("X")
            Me.columnZ = MyBase.Columns("Z")
            Me.columna1_SIZE = MyBase.Columns("a1 SIZE")
            Me.columna1_SP = MyBase.Columns("a1 SP")
            Me.columna1_L = MyBase.Columns("a1 L")
            Me.columna2_SIZE = MyBase.Columns("a2 SIZE")
            Me.columna2_SP = MyBase.Columns("a2 SP")
            Me.columna2_L = MyBase.Columns("a2 L")
            Me.columnb1_SIZE = MyBase.Columns("b1 SIZE")
            Me.columnb1_SP = MyBase.Columns("b1 SP")
            Me.columnb1_NO = MyBase.Columns("b1 NO")
            Me.columnb2_SIZE = MyBase.Columns("b2 SIZE")
            Me.columnb2_SP = MyBase.Columns("b2 SP")
            Me.columnb2_NO = MyBase.Columns("b2 NO")
            Me.columne1_SIZE = MyBase.Columns("e1 SIZE")
            Me.columne1_SP = MyBase.Columns("e1 SP")
            Me.columne1_NO = MyBase.Columns("e1 NO")
            Me.columne2_SIZE = MyBase.Columns("e2 SIZE")
            Me.columne2_SP = MyBase.Columns("e2 SP")
            Me.columne2_NO = MyBase.Columns("e2 NO")
            Me.columnf1_SIZE = MyBase.Columns("f1 SIZE")
            Me.columnf1_SP = MyBase.Columns("f1 SP")
            Me.columnf1_NO = MyBase.Columns("f1 NO")
            Me.columnf2_SIZE = MyBase.Columns("f2 SIZE")
            Me.columnf2_SP = MyBase.Columns("f2 SP")
            Me.columnf2_NO = MyBase.Columns("f2 NO")
            Me.columnk1_SIZE = MyBase.Columns("k1 SIZE")
            Me.columnk1_SP = MyBase.Columns("k1 SP")
            Me.columnk1_L = MyBase.Columns("k1 L")
            Me.columnk2_SIZE = MyBase.Columns("k2 SIZE")
            Me.columnk2_SP = MyBase.Columns("k2 SP")
            Me.columnk2_L = MyBase.Columns("k2 L")
            Me.columnk3_SIZE = MyBase.Columns("k3 SIZE")
            Me.columnk3_SP = MyBase.Columns("k3 SP")
            Me.columnk3_L = MyBase.Columns("k3 L")
            Me.columnk4_SIZE = MyBase.Columns("k4 SIZE")
            Me.columnk4_SP = MyBase.Columns("k4 SP")
            Me.columnk4_L = MyBase.Columns("k4 L")
            Me.columnk4_H = MyBase.Columns("k4 H")
            Me.columnk4_V = MyBase.Columns("k4 V")
            Me.columnk6_SIZE = MyBase.Columns("k6 SIZE")
            Me.columnk6_SP = MyBase.Columns("k6 SP")
            Me.columnk6_L = MyBase.Columns("k6 L")
            Me.columnk7_SIZE = MyBase.Columns("k7 SIZE")
            Me.columnk7_SP = MyBase.Columns("k7 SP")
            Me.columnk7_L = MyBase.Columns("k7 L")
            Me.columnk9_SIZE = MyBase.Columns("k9 SIZE")
            Me.columnk9_SP = MyBase.Columns("k9 SP")
            Me.columnk9_L = MyBase.Columns("k9 L")
            Me.columnm1_SIZE = MyBase.Columns("m1 SIZE")
            Me.columnm1_SP = MyBase.Columns("m1 SP")
            Me.columnm1_L = MyBase.Columns("m1 L")
            Me.columnm2_SIZE = MyBase.Columns("m2 SIZE")
            Me.columnm2_SP = MyBase.Columns("m2 SP")
            Me.columnm2_L = MyBase.Columns("m2 L")
            Me.columnm3_SIZE = MyBase.Columns("m3 SIZE")
            Me.columnm3_SP = MyBase.Columns("m3 SP")
            Me.columnm3_L = MyBase.Columns("m3 L")
            Me.columnm4_SIZE = MyBase.Columns("m4 SIZE")
            Me.columnm4_SP = MyBase.Columns("m4 SP")
            Me.columnm4_L = MyBase.Columns("m4 L")
            Me.columnm4_H = MyBase.Columns("m4 H")
            Me.columnm4_V = MyBase.Columns("m4 V")
            Me.columnm6_SIZE = MyBase.Columns("m6 SIZE")
            Me.columnm6_SP = MyBase.Columns("m6 SP")
            Me.columnm6_L = MyBase.Columns("m6 L")
            Me.columnm7_SIZE = MyBase.Columns("m7 SIZE")
            Me.columnm7_SP = MyBase.Columns("m7 SP")
            Me.columnm7_L = MyBase.Columns("m7 L")
            Me.columnm9_SIZE = MyBase.Columns("m9 SIZE")
            Me.columnm9_SP = MyBase.Columns("m9 SP")
            Me.columnm9_L = MyBase.Columns("m9 L")
            Me.columnCONC_SLAB = MyBase.Columns("CONC SLAB")
            Me.columnCONC_FLOOR = MyBase.Columns("CONC FLOOR")
            Me.columnCONC_WALLS = MyBase.Columns("CONC WALLS")
            Me.columnCONC_TOTAL = MyBase.Columns("CONC TOTAL")
            Me.columnREINF = MyBase.Columns("REINF")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnIndex = New Global.System.Data.DataColumn("Index", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndex)
            Me.columnFILL = New Global.System.Data.DataColumn("FILL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFILL)
            Me._columnS = New Global.System.Data.DataColumn("S", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnS.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnS")
            Me._columnS.ExtendedProperties.Add("Generator_UserColumnName", "S")
            MyBase.Columns.Add(Me._columnS)
            Me.columnH = New Global.System.Data.DataColumn("H", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnH)
            Me.columnA = New Global.System.Data.DataColumn("A", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA)
            Me.columnB = New Global.System.Data.DataColumn("B", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnB)
            Me.columnC = New Global.System.Data.DataColumn("C", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC)
            Me.columnD = New Global.System.Data.DataColumn("D", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD)
            Me.columnE = New Global.System.Data.DataColumn("E", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnE)
            Me.columnR = New Global.System.Data.DataColumn("R", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR)
            Me.columnT = New Global.System.Data.DataColumn("T", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnT)
            Me.columnU = New Global.System.Data.DataColumn("U", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnU)
            Me.columnW = New Global.System.Data.DataColumn("W", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnW)
            Me.columnX = New Global.System.Data.DataColumn("X", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnX)
            Me.columnZ = New Global.System.Data.DataColumn("Z", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZ)
            Me.columna1_SIZE = New Global.System.Data.DataColumn("a1 SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columna1_SIZE)
            Me.columna1_SP = New Global.System.Data.DataColumn("a1 SP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columna1_SP)
            Me.columna1_L = New Global.System.Data.DataColumn("a1 L", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columna1_L)
            Me.columna2_SIZE = New Global.System.Data.DataColumn("a2 SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columna2_SIZE)
            Me.columna2_SP = New Global.System.Data.DataColumn("a2 SP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columna2_SP)
            Me.columna2_L = New Global.System.Data.DataColumn("a2 L", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columna2_L)
            Me.columnb1_SIZE = New Global.System.Data.DataColumn("b1 SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnb1_SIZE)
            Me.columnb1_SP = New Global.System.Data.DataColumn("b1 SP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnb1_SP)
            Me.columnb1_NO = New Global.System.Data.DataColumn("b1 NO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnb1_NO)
            Me.columnb2_SIZE = New Global.System.Data.DataColumn("b2 SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnb2_SIZE)
            Me.columnb2_SP = New Global.System.Data.DataColumn("b2 SP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnb2_SP)
            Me.columnb2_NO = New Global.System.Data.DataColumn("b2 NO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnb2_NO)
            Me.columne1_SIZE = New Global.System.Data.DataColumn("e1 SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columne1_SIZE)
            Me.columne1_SP = New Global.System.Data.DataColumn("e1 SP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columne1_SP)
            Me.columne1_NO = New Global.System.Data.DataColumn("e1 NO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columne1_NO)
            Me.columne2_SIZE = New Global.System.Data.DataColumn("e2 SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columne2_SIZE)
            Me.columne2_SP = New Global.System.Data.DataColumn("e2 SP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columne2_SP)
            Me.columne2_NO = New Global.System.Data.DataColumn("e2 NO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columne2_NO)
            Me.columnf1_SIZE = New Global.System.Data.DataColumn("f1 SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnf1_SIZE)
            Me.columnf1_SP = New Global.System.Data.DataColumn("f1 SP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnf1_SP)
            Me.columnf1_NO = New Global.System.Data.DataColumn("f1 NO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnf1_NO)
            Me.columnf2_SIZE = New Global.System.Data.DataColumn("f2 SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnf2_SIZE)
            Me.columnf2_SP = New Global.System.Data.DataColumn("f2 SP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnf2_SP)
            Me.columnf2_NO = New Global.System.Data.DataColumn("f2 NO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnf2_NO)
            Me.columnk1_SIZE = New Global.System.Data.DataColumn("k1 SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk1_SIZE)
            Me.columnk1_SP = New Global.System.Data.DataColumn("k1 SP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk1_SP)
            Me.columnk1_L = New Global.System.Data.DataColumn("k1 L", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk1_L)
            Me.columnk2_SIZE = New Global.System.Data.DataColumn("k2 SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk2_SIZE)
            Me.columnk2_SP = New Global.System.Data.DataColumn("k2 SP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk2_SP)
            Me.columnk2_L = New Global.System.Data.DataColumn("k2 L", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk2_L)
            Me.columnk3_SIZE = New Global.System.Data.DataColumn("k3 SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk3_SIZE)
            Me.columnk3_SP = New Global.System.Data.DataColumn("k3 SP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk3_SP)
            Me.columnk3_L = New Global.System.Data.DataColumn("k3 L", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk3_L)
            Me.columnk4_SIZE = New Global.System.Data.DataColumn("k4 SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk4_SIZE)
            Me.columnk4_SP = New Global.System.Data.DataColumn("k4 SP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk4_SP)
            Me.columnk4_L = New Global.System.Data.DataColumn("k4 L", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk4_L)
            Me.columnk4_H = New Global.System.Data.DataColumn("k4 H", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk4_H)
            Me.columnk4_V = New Global.System.Data.DataColumn("k4 V", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk4_V)
            Me.columnk6_SIZE = New Global.System.Data.DataColumn("k6 SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk6_SIZE)
            Me.columnk6_SP = New Global.System.Data.DataColumn("k6 SP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk6_SP)
            Me.columnk6_L = New Global.System.Data.DataColumn("k6 L", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk6_L)
            Me.columnk7_SIZE = New Global.System.Data.DataColumn("k7 SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk7_SIZE)
            Me.columnk7_SP = New Global.System.Data.DataColumn("k7 SP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk7_SP)
            Me.columnk7_L = New Global.System.Data.DataColumn("k7 L", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk7_L)
            Me.columnk9_SIZE = New Global.System.Data.DataColumn("k9 SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk9_SIZE)
            Me.columnk9_SP = New Global.System.Data.DataColumn("k9 SP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk9_SP)
            Me.columnk9_L = New Global.System.Data.DataColumn("k9 L", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk9_L)
            Me.columnm1_SIZE = New Global.System.Data.DataColumn("m1 SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm1_SIZE)
            Me.columnm1_SP = New Global.System.Data.DataColumn("m1 SP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm1_SP)
            Me.columnm1_L = New Global.System.Data.DataColumn("m1 L", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm1_L)
            Me.columnm2_SIZE = New Global.System.Data.DataColumn("m2 SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm2_SIZE)
            Me.columnm2_SP = New Global.System.Data.DataColumn("m2 SP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm2_SP)
            Me.columnm2_L = New Global.System.Data.DataColumn("m2 L", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm2_L)
            Me.columnm3_SIZE = New Global.System.Data.DataColumn("m3 SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm3_SIZE)
            Me.columnm3_SP = New Global.System.Data.DataColumn("m3 SP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm3_SP)
            Me.columnm3_L = New Global.System.Data.DataColumn("m3 L", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm3_L)
            Me.columnm4_SIZE = New Global.System.Data.DataColumn("m4 SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm4_SIZE)
            Me.columnm4_SP = New Global.System.Data.DataColumn("m4 SP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm4_SP)
            Me.columnm4_L = New Global.System.Data.DataColumn("m4 L", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm4_L)
            Me.columnm4_H = New Global.System.Data.DataColumn("m4 H", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm4_H)
            Me.columnm4_V = New Global.System.Data.DataColumn("m4 V", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm4_V)
            Me.columnm6_SIZE = New Global.System.Data.DataColumn("m6 SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm6_SIZE)
            Me.columnm6_SP = New Global.System.Data.DataColumn("m6 SP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm6_SP)
            Me.columnm6_L = New Global.System.Data.DataColumn("m6 L", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm6_L)
            Me.columnm7_SIZE = New Global.System.Data.DataColumn("m7 SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm7_SIZE)
            Me.columnm7_SP = New Global.System.Data.DataColumn("m7 SP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm7_SP)
            Me.columnm7_L = New Global.System.Data.DataColumn("m7 L", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm7_L)
            Me.columnm9_SIZE = New Global.System.Data.DataColumn("m9 SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm9_SIZE)
            Me.columnm9_SP = New Global.System.Data.DataColumn("m9 SP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm9_SP)
            Me.columnm9_L = New Global.System.Data.DataColumn("m9 L", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm9_L)
            Me.columnCONC_SLAB = New Global.System.Data.DataColumn("CONC SLAB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCONC_SLAB)
            Me.columnCONC_FLOOR = New Global.System.Data.DataColumn("CONC FLOOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCONC_FLOOR)
            Me.columnCONC_WALLS = New Global.System.Data.DataColumn("CONC WALLS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCONC_WALLS)
            Me.columnCONC_TOTAL = New Global.System.Data.DataColumn("CONC TOTAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCONC_TOTAL)
            Me.columnREINF = New Global.System.Data.DataColumn("REINF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREINF)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewRCB_Triple_DataSetRow() As RCB_Triple_DataSetRow
            Return CType(Me.NewRow,RCB_Triple_DataSetRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RCB_Triple_DataSetRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RCB_Triple_DataSetRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.RCB_Triple_DataSetRowChangedEvent) Is Nothing) Then
                RaiseEvent RCB_Triple_DataSetRowChanged(Me, New RCB_Triple_DataSetRowChangeEvent(CType(e.Row,RCB_Triple_DataSetRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
