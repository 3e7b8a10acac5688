Option Strict Off
Option Explicit On

Partial Public Class ResultsGridViewDataSets
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RCB_Single_DataSetDataTable
        Inherits Global.System.Data.TypedTableBase(Of RCB_Single_DataSetRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property k2_LColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnk2_L
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property k2_HColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnk2_H
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property k2_VColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnk2_V
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property m2_SIZEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnm2_SIZE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property m2_SPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnm2_SP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property m2_LColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnm2_L
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property m2_HColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnm2_H
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property m2_VColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnm2_V
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property CONC_SLABColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCONC_SLAB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property CONC_FLOORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCONC_FLOOR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property CONC_WALLSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCONC_WALLS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property CONC_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCONC_TOTAL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property REINFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREINF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property k9_SIZEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnk9_SIZE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property k9_SPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnk9_SP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property k9_LColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnk9_L
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property m9_SIZEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnm9_SIZE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property m9_SPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnm9_SP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property m9_LColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnm9_L
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As RCB_Single_DataSetRow
            Get
                Return CType(Me.Rows(index),RCB_Single_DataSetRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event RCB_Single_DataSetRowChanging As RCB_Single_DataSetRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event RCB_Single_DataSetRowChanged As RCB_Single_DataSetRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event RCB_Single_DataSetRowDeleting As RCB_Single_DataSetRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event RCB_Single_DataSetRowDeleted As RCB_Single_DataSetRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddRCB_Single_DataSetRow(ByVal row As RCB_Single_DataSetRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddRCB_Single_DataSetRow(ByVal Index As String, ByVal FILL As String, ByVal S As String, ByVal H As String, ByVal A As String, ByVal B As String, ByVal C As String, ByVal D As String, ByVal a1_SIZE As String, ByVal a1_SP As String, ByVal a1_L As String, ByVal b1_SIZE As String, ByVal b1_SP As String, ByVal b1_NO As String, ByVal e1_SIZE As String, ByVal e1_SP As String, ByVal e1_NO As String, ByVal e2_SIZE As String, ByVal e2_SP As String, ByVal e2_NO As String, ByVal f1_SIZE As String, ByVal f1_SP As String, ByVal f1_NO As String, ByVal f2_SIZE As String, ByVal f2_SP As String, ByVal f2_NO As String, ByVal k1_SIZE As String, ByVal k1_SP As String, ByVal k1_L As String, ByVal m1_SIZE As String, ByVal m1_SP As String, ByVal m1_L As String, ByVal k2_SIZE As String, ByVal k2_SP As String, ByVal k2_L As String, ByVal k2_H As String, ByVal k2_V As String, ByVal m2_SIZE As String, ByVal m2_SP As String, ByVal m2_L As String, ByVal m2_H As String, ByVal m2_V As String, ByVal CONC_SLAB As String, ByVal CONC_FLOOR As String, ByVal CONC_WALLS As String, ByVal CONC_TOTAL As String, ByVal REINF As String, ByVal k9_SIZE As String, ByVal k9_SP As String, ByVal k9_L As String, ByVal m9_SIZE As String, ByVal m9_SP As String, ByVal m9_L As String) As RCB_Single_DataSetRow
            Dim rowRCB_Single_DataSetRow As RCB_Single_DataSetRow = CType(Me.NewRow,RCB_Single_DataSetRow)
            Dim columnValuesArray() As Object = New Object() {Index, FILL, S, H, A, B, C, D, a1_SIZE, a1_SP, a1_L, b1_SIZE, b1_SP, b1_NO, e1_SIZE, e1_SP, e1_NO, e2_SIZE, e2_SP, e2_NO, f1_SIZE, f1_SP, f1_NO, f2_SIZE, f2_SP, f2_NO, k1_SIZE, k1_SP, k1_L, m1_SIZE, m1_SP, m1_L, k2_SIZE, k2_SP, k2_L, k2_H, k2_V, m2_SIZE, m2_SP, m2_L, m2_H, m2_V, CONC_SLAB, CONC_FLOOR, CONC_WALLS, CONC_TOTAL, REINF, k9_SIZE, k9_SP, k9_L, m9_SIZE, m9_SP, m9_L}
            rowRCB_Single_DataSetRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRCB_Single_DataSetRow)
            Return rowRCB_Single_DataSetRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RCB_Single_DataSetDataTable = CType(MyBase.Clone,RCB_Single_DataSetDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RCB_Single_DataSetDataTable()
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
            Me.columna1_SIZE = MyBase.Columns("a1 SIZE")
            Me.columna1_SP = MyBase.Columns("a1 SP")
            Me.columna1_L = MyBase.Columns("a1 L")
            Me.columnb1_SIZE = MyBase.Columns("b1 SIZE")
            Me.columnb1_SP = MyBase.Columns("b1 SP")
            Me.columnb1_NO = MyBase.Columns("b1 NO")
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
            Me.columnm1_SIZE = MyBase.Columns("m1 SIZE")
            Me.columnm1_SP = MyBase.Columns("m1 SP")
            Me.columnm1_L = MyBase.Columns("m1 L")
            Me.columnk2_SIZE = MyBase.Columns("k2 SIZE")
            Me.columnk2_SP = MyBase.Columns("k2 SP")
            Me.columnk2_L = MyBase.Columns("k2 L")
            Me.columnk2_H = MyBase.Columns("k2 H")
            Me.columnk2_V = MyBase.Columns("k2 V")
            Me.columnm2_SIZE = MyBase.Columns("m2 SIZE")
            Me.columnm2_SP = MyBase.Columns("m2 SP")
            Me.columnm2_L = MyBase.Columns("m2 L")
            Me.columnm2_H = MyBase.Columns("m2 H")
            Me.columnm2_V = MyBase.Columns("m2 V")
            Me.columnCONC_SLAB = MyBase.Columns("CONC SLAB")
            Me.columnCONC_FLOOR = MyBase.Columns("CONC FLOOR")
            Me.columnCONC_WALLS = MyBase.Columns("CONC WALLS")
            Me.columnCONC_TOTAL = MyBase.Columns("CONC TOTAL")
            Me.columnREINF = MyBase.Columns("REINF")
            Me.columnk9_SIZE = MyBase.Columns("k9 SIZE")
            Me.columnk9_SP = MyBase.Columns("k9 SP")
            Me.columnk9_L = MyBase.Columns("k9 L")
            Me.columnm9_SIZE = MyBase.Columns("m9 SIZE")
            Me.columnm9_SP = MyBase.Columns("m9 SP")
            Me.columnm9_L = MyBase.Columns("m9 L")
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
            Me.columna1_SIZE = New Global.System.Data.DataColumn("a1 SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columna1_SIZE)
            Me.columna1_SP = New Global.System.Data.DataColumn("a1 SP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columna1_SP)
            Me.columna1_L = New Global.System.Data.DataColumn("a1 L", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columna1_L)
            Me.columnb1_SIZE = New Global.System.Data.DataColumn("b1 SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnb1_SIZE)
            Me.columnb1_SP = New Global.System.Data.DataColumn("b1 SP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnb1_SP)
            Me.columnb1_NO = New Global.System.Data.DataColumn("b1 NO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnb1_NO)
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
            Me.columnm1_SIZE = New Global.System.Data.DataColumn("m1 SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm1_SIZE)
            Me.columnm1_SP = New Global.System.Data.DataColumn("m1 SP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm1_SP)
            Me.columnm1_L = New Global.System.Data.DataColumn("m1 L", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm1_L)
            Me.columnk2_SIZE = New Global.System.Data.DataColumn("k2 SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk2_SIZE)
            Me.columnk2_SP = New Global.System.Data.DataColumn("k2 SP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk2_SP)
            Me.columnk2_L = New Global.System.Data.DataColumn("k2 L", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk2_L)
            Me.columnk2_H = New Global.System.Data.DataColumn("k2 H", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk2_H)
            Me.columnk2_V = New Global.System.Data.DataColumn("k2 V", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk2_V)
            Me.columnm2_SIZE = New Global.System.Data.DataColumn("m2 SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm2_SIZE)
            Me.columnm2_SP = New Global.System.Data.DataColumn("m2 SP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm2_SP)
            Me.columnm2_L = New Global.System.Data.DataColumn("m2 L", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm2_L)
            Me.columnm2_H = New Global.System.Data.DataColumn("m2 H", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm2_H)
            Me.columnm2_V = New Global.System.Data.DataColumn("m2 V", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm2_V)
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
            Me.columnk9_SIZE = New Global.System.Data.DataColumn("k9 SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk9_SIZE)
            Me.columnk9_SP = New Global.System.Data.DataColumn("k9 SP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk9_SP)
            Me.columnk9_L = New Global.System.Data.DataColumn("k9 L", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnk9_L)
            Me.columnm9_SIZE = New Global.System.Data.DataColumn("m9 SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm9_SIZE)
            Me.columnm9_SP = New Global.System.Data.DataColumn("m9 SP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm9_SP)
            Me.columnm9_L = New Global.System.Data.DataColumn("m9 L", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm9_L)
            Me.columnk9_L.Caption = "k9 SIZE"
            Me.columnm9_SIZE.Caption = "k9 SP"
            Me.columnm9_SP.Caption = "k9 L"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewRCB_Single_DataSetRow() As RCB_Single_DataSetRow
            Return CType(Me.NewRow,RCB_Single_DataSetRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RCB_Single_DataSetRow(builder)
        End Function
        
    End Class
    
End Class
