Option Strict Off
Option Explicit On

Partial Public Class ResultsGridViewDataSets
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RCB_Double_DataSetDataTable
        Inherits Global.System.Data.TypedTableBase(Of RCB_Double_DataSetRow)
        
        Private columnIndex As Global.System.Data.DataColumn
        
        Private columnFILL As Global.System.Data.DataColumn
        
        Private _columnS As Global.System.Data.DataColumn
        
        Private columnH As Global.System.Data.DataColumn
        
        Private columnA As Global.System.Data.DataColumn
        
        Private columnB As Global.System.Data.DataColumn
        
        Private columnC As Global.System.Data.DataColumn
        
        Private columnD As Global.System.Data.DataColumn
        
        Private columnE As Global.System.Data.DataColumn
        
        Private columnU As Global.System.Data.DataColumn
        
        Private columnW As Global.System.Data.DataColumn
        
        Private columnX As Global.System.Data.DataColumn
        
        Private columnZ As Global.System.Data.DataColumn
        
        Private columna1_SIZE As Global.System.Data.DataColumn
        
        Private columna1_SP As Global.System.Data.DataColumn
        
        Private columna1_L As Global.System.Data.DataColumn
        
        Private columna2_SIZE As Global.System.Data.DataColumn
        
        Private columna2_SP As Global.System.Data.DataColumn
        
        Private columna2_L As Global.System.Data.DataColumn
        
        Private columnb1_SIZE As Global.System.Data.DataColumn
        
        Private columnb1_SP As Global.System.Data.DataColumn
        
        Private columnb1_NO As Global.System.Data.DataColumn
        
        Private columnb2_SIZE As Global.System.Data.DataColumn
        
        Private columnb2_SP As Global.System.Data.DataColumn
        
        Private columnb2_NO As Global.System.Data.DataColumn
        
        Private columne1_SIZE As Global.System.Data.DataColumn
        
        Private columne1_SP As Global.System.Data.DataColumn
        
        Private columne1_NO As Global.System.Data.DataColumn
        
        Private columne2_SIZE As Global.System.Data.DataColumn
        
        Private columne2_SP As Global.System.Data.DataColumn
        
        Private columne2_NO As Global.System.Data.DataColumn
        
        Private columnf1_SIZE As Global.System.Data.DataColumn
        
        Private columnf1_SP As Global.System.Data.DataColumn
        
        Private columnf1_NO As Global.System.Data.DataColumn
        
        Private columnf2_SIZE As Global.System.Data.DataColumn
        
        Private columnf2_SP As Global.System.Data.DataColumn
        
        Private columnf2_NO As Global.System.Data.DataColumn
        
        Private columnk1_SIZE As Global.System.Data.DataColumn
        
        Private columnk1_SP As Global.System.Data.DataColumn
        
        Private columnk1_L As Global.System.Data.DataColumn
        
        Private columnk2_SIZE As Global.System.Data.DataColumn
        
        Private columnk2_SP As Global.System.Data.DataColumn
        
        Private columnk2_L As Global.System.Data.DataColumn
        
        Private columnk4_SIZE As Global.System.Data.DataColumn
        
        Private columnk4_SP As Global.System.Data.DataColumn
        
        Private columnk4_L As Global.System.Data.DataColumn
        
        Private columnk4_H As Global.System.Data.DataColumn
        
        Private columnk4_V As Global.System.Data.DataColumn
        
        Private columnk6_SIZE As Global.System.Data.DataColumn
        
        Private columnk6_SP As Global.System.Data.DataColumn
        
        Private columnk6_L As Global.System.Data.DataColumn
        
        Private columnk7_SIZE As Global.System.Data.DataColumn
        
        Private columnk7_SP As Global.System.Data.DataColumn
        
        Private columnk7_L As Global.System.Data.DataColumn
        
        Private columnk9_SIZE As Global.System.Data.DataColumn
        
        Private columnk9_SP As Global.System.Data.DataColumn
        
        Private columnk9_L As Global.System.Data.DataColumn
        
        Private columnm1_SIZE As Global.System.Data.DataColumn
        
        Private columnm1_SP As Global.System.Data.DataColumn
        
        Private columnm1_L As Global.System.Data.DataColumn
        
        Private columnm2_SIZE As Global.System.Data.DataColumn
        
        Private columnm2_SP As Global.System.Data.DataColumn
        
        Private columnm2_L As Global.System.Data.DataColumn
        
        Private columnm4_SIZE As Global.System.Data.DataColumn
        
        Private columnm4_SP As Global.System.Data.DataColumn
        
        Private columnm4_L As Global.System.Data.DataColumn
        
        Private columnm4_H As Global.System.Data.DataColumn
        
        Private columnm4_V As Global.System.Data.DataColumn
        
        Private columnm6_SIZE As Global.System.Data.DataColumn
        
        Private columnm6_SP As Global.System.Data.DataColumn
        
        Private columnm6_L As Global.System.Data.DataColumn
        
        Private columnm7_SIZE As Global.System.Data.DataColumn
        
        Private columnm7_SP As Global.System.Data.DataColumn
        
        Private columnm7_L As Global.System.Data.DataColumn
        
        Private columnm9_SIZE As Global.System.Data.DataColumn
        
        Private columnm9_SP As Global.System.Data.DataColumn
        
        Private columnm9_L As Global.System.Data.DataColumn
        
        Private columnCONC_SLAB As Global.System.Data.DataColumn
        
        Private columnCONC_FLOOR As Global.System.Data.DataColumn
        
        Private columnCONC_WALLS As Global.System.Data.DataColumn
        
        Private columnCONC_TOTAL As Global.System.Data.DataColumn
        
        Private columnREINF As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property m1_LColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnm1_L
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
        Public ReadOnly Property m4_SIZEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnm4_SIZE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property m4_SPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnm4_SP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property m4_LColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnm4_L
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property m4_HColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnm4_H
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property m4_VColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnm4_V
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property m6_SIZEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnm6_SIZE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property m6_SPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnm6_SP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property m6_LColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnm6_L
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property m7_SIZEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnm7_SIZE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property m7_SPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnm7_SP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property m7_LColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnm7_L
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As RCB_Double_DataSetRow
            Get
                Return CType(Me.Rows(index),RCB_Double_DataSetRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event RCB_Double_DataSetRowChanging As RCB_Double_DataSetRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event RCB_Double_DataSetRowChanged As RCB_Double_DataSetRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event RCB_Double_DataSetRowDeleting As RCB_Double_DataSetRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event RCB_Double_DataSetRowDeleted As RCB_Double_DataSetRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddRCB_Double_DataSetRow(ByVal row As RCB_Double_DataSetRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddRCB_Double_DataSetRow( _
                    ByVal Index As String,  _
                    ByVal FILL As String,  _
                    ByVal S As String,  _
                    ByVal H As String,  _
                    ByVal A As String,  _
                    ByVal B As String,  _
                    ByVal C As String,  _
                    ByVal D As String,  _
                    ByVal E As String,  _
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
                    ByVal REINF As String) As RCB_Double_DataSetRow
            Dim rowRCB_Double_DataSetRow As RCB_Double_DataSetRow = CType(Me.NewRow,RCB_Double_DataSetRow)
            Dim columnValuesArray() As Object = New Object() {Index, FILL, S, H, A, B, C, D, E, U, W, X, Z, a1_SIZE, a1_SP, a1_L, a2_SIZE, a2_SP, a2_L, b1_SIZE, b1_SP, b1_NO, b2_SIZE, b2_SP, b2_NO, e1_SIZE, e1_SP, e1_NO, e2_SIZE, e2_SP, e2_NO, f1_SIZE, f1_SP, f1_NO, f2_SIZE, f2_SP, f2_NO, k1_SIZE, k1_SP, k1_L, k2_SIZE, k2_SP, k2_L, k4_SIZE, k4_SP, k4_L, k4_H, k4_V, k6_SIZE, k6_SP, k6_L, k7_SIZE, k7_SP, k7_L, k9_SIZE, k9_SP, k9_L, m1_SIZE, m1_SP, m1_L, m2_SIZE, m2_SP, m2_L, m4_SIZE, m4_SP, m4_L, m4_H, m4_V, m6_SIZE, m6_SP, m6_L, m7_SIZE, m7_SP, m7_L, m9_SIZE, m9_SP, m9_L, CONC_SLAB, CONC_FLOOR, CONC_WALLS, CONC_TOTAL, REINF}
            rowRCB_Double_DataSetRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRCB_Double_DataSetRow)
            Return rowRCB_Double_DataSetRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RCB_Double_DataSetDataTable = CType(MyBase.Clone,RCB_Double_DataSetDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RCB_Double_DataSetDataTable()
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
        
    End Class
    
    
End Class
