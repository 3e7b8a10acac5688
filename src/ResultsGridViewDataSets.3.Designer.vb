Option Strict Off
Option Explicit On

Partial Public Class ResultsGridViewDataSets
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RCB_Double_DataSetDataTable
        Inherits Global.System.Data.TypedTableBase(Of RCB_Double_DataSetRow)
        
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
        Public Function NewRCB_Double_DataSetRow() As RCB_Double_DataSetRow
            Return CType(Me.NewRow,RCB_Double_DataSetRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RCB_Double_DataSetRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RCB_Double_DataSetRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.RCB_Double_DataSetRowChangedEvent) Is Nothing) Then
                RaiseEvent RCB_Double_DataSetRowChanged(Me, New RCB_Double_DataSetRowChangeEvent(CType(e.Row,RCB_Double_DataSetRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.RCB_Double_DataSetRowChangingEvent) Is Nothing) Then
                RaiseEvent RCB_Double_DataSetRowChanging(Me, New RCB_Double_DataSetRowChangeEvent(CType(e.Row,RCB_Double_DataSetRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.RCB_Double_DataSetRowDeletedEvent) Is Nothing) Then
                RaiseEvent RCB_Double_DataSetRowDeleted(Me, New RCB_Double_DataSetRowChangeEvent(CType(e.Row,RCB_Double_DataSetRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.RCB_Double_DataSetRowDeletingEvent) Is Nothing) Then
                RaiseEvent RCB_Double_DataSetRowDeleting(Me, New RCB_Double_DataSetRowChangeEvent(CType(e.Row,RCB_Double_DataSetRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveRCB_Double_DataSetRow(ByVal row As RCB_Double_DataSetRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As ResultsGridViewDataSets = New ResultsGridViewDataSets
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "RCB_Double_DataSetDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class RCB_Triple_DataSetDataTable
        Inherits Global.System.Data.TypedTableBase(Of RCB_Triple_DataSetRow)
        
        Private columnIndex As Global.System.Data.DataColumn
        
        Private columnFILL As Global.System.Data.DataColumn
        
        Private _columnS As Global.System.Data.DataColumn
        
        Private columnH As Global.System.Data.DataColumn
        
        Private columnA As Global.System.Data.DataColumn
        
        Private columnB As Global.System.Data.DataColumn
        
        Private columnC As Global.System.Data.DataColumn
        
        Private columnD As Global.System.Data.DataColumn
        
        Private columnE As Global.System.Data.DataColumn
        
        Private columnR As Global.System.Data.DataColumn
        
        Private columnT As Global.System.Data.DataColumn
        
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
        
        Private columnk3_SIZE As Global.System.Data.DataColumn
        
        Private columnk3_SP As Global.System.Data.DataColumn
        
        Private columnk3_L As Global.System.Data.DataColumn
        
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
        
        Private columnm3_SIZE As Global.System.Data.DataColumn
        
        Private columnm3_SP As Global.System.Data.DataColumn
        
        Private columnm3_L As Global.System.Data.DataColumn
        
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
        Public Sub New()
            MyBase.New
            Me.TableName = "RCB_Triple_DataSet"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property IndexColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIndex
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property FILLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFILL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property HColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property AColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property BColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnB
            End Get
        End Property
        
        Public Event RCB_Triple_DataSetRowChanging As RCB_Triple_DataSetRowChangeEventHandler
        
        Public Event RCB_Triple_DataSetRowChanged As RCB_Triple_DataSetRowChangeEventHandler
        
    End Class
    
End Class
