Option Strict Off
Option Explicit On

Imports System

Partial Public Class ResultsGridViewDataSets
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RCB_Triple_DataSetDataTable
        Inherits Global.System.Data.TypedTableBase(Of RCB_Triple_DataSetRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.RCB_Triple_DataSetRowChangingEvent) Is Nothing) Then
                RaiseEvent RCB_Triple_DataSetRowChanging(Me, New RCB_Triple_DataSetRowChangeEvent(CType(e.Row,RCB_Triple_DataSetRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.RCB_Triple_DataSetRowDeletedEvent) Is Nothing) Then
                RaiseEvent RCB_Triple_DataSetRowDeleted(Me, New RCB_Triple_DataSetRowChangeEvent(CType(e.Row,RCB_Triple_DataSetRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.RCB_Triple_DataSetRowDeletingEvent) Is Nothing) Then
                RaiseEvent RCB_Triple_DataSetRowDeleting(Me, New RCB_Triple_DataSetRowChangeEvent(CType(e.Row,RCB_Triple_DataSetRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveRCB_Triple_DataSetRow(ByVal row As RCB_Triple_DataSetRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As ResultsGridViewDataSets = New ResultsGridViewDataSets()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "RCB_Triple_DataSetDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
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
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class RCB_Single_DataSetRow
        Inherits Global.System.Data.DataRow
        
        Private tableRCB_Single_DataSet As RCB_Single_DataSetDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRCB_Single_DataSet = CType(Me.Table,RCB_Single_DataSetDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Index() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Single_DataSet.IndexColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Index' in table 'RCB_Single_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Single_DataSet.IndexColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property FILL() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Single_DataSet.FILLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FILL' in table 'RCB_Single_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Single_DataSet.FILLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Single_DataSet.SColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S' in table 'RCB_Single_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Single_DataSet.SColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property H() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Single_DataSet.HColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'H' in table 'RCB_Single_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Single_DataSet.HColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property A() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Single_DataSet.AColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'A' in table 'RCB_Single_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Single_DataSet.AColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property B() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Single_DataSet.BColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'B' in table 'RCB_Single_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Single_DataSet.BColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property C() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Single_DataSet.CColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C' in table 'RCB_Single_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Single_DataSet.CColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Single_DataSet.DColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'D' in table 'RCB_Single_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Single_DataSet.DColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property a1_SIZE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Single_DataSet.a1_SIZEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'a1 SIZE' in table 'RCB_Single_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Single_DataSet.a1_SIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property a1_SP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Single_DataSet.a1_SPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'a1 SP' in table 'RCB_Single_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Single_DataSet.a1_SPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property a1_L() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Single_DataSet.a1_LColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'a1 L' in table 'RCB_Single_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Single_DataSet.a1_LColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property b1_SIZE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Single_DataSet.b1_SIZEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'b1 SIZE' in table 'RCB_Single_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Single_DataSet.b1_SIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property b1_SP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Single_DataSet.b1_SPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'b1 SP' in table 'RCB_Single_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Single_DataSet.b1_SPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property b1_NO() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Single_DataSet.b1_NOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'b1 NO' in table 'RCB_Single_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Single_DataSet.b1_NOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property e1_SIZE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Single_DataSet.e1_SIZEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'e1 SIZE' in table 'RCB_Single_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Single_DataSet.e1_SIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property e1_SP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Single_DataSet.e1_SPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'e1 SP' in table 'RCB_Single_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Single_DataSet.e1_SPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property e1_NO() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Single_DataSet.e1_NOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'e1 NO' in table 'RCB_Single_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Single_DataSet.e1_NOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property e2_SIZE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Single_DataSet.e2_SIZEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'e2 SIZE' in table 'RCB_Single_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Single_DataSet.e2_SIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property e2_SP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Single_DataSet.e2_SPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'e2 SP' in table 'RCB_Single_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Single_DataSet.e2_SPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property e2_NO() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Single_DataSet.e2_NOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'e2 NO' in table 'RCB_Single_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Single_DataSet.e2_NOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property f1_SIZE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Single_DataSet.f1_SIZEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'f1 SIZE' in table 'RCB_Single_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Single_DataSet.f1_SIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property f1_SP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Single_DataSet.f1_SPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'f1 SP' in table 'RCB_Single_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Single_DataSet.f1_SPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property f1_NO() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Single_DataSet.f1_NOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'f1 NO' in table 'RCB_Single_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Single_DataSet.f1_NOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property f2_SIZE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Single_DataSet.f2_SIZEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'f2 SIZE' in table 'RCB_Single_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Single_DataSet.f2_SIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property f2_SP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Single_DataSet.f2_SPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'f2 SP' in table 'RCB_Single_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Single_DataSet.f2_SPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property f2_NO() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Single_DataSet.f2_NOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'f2 NO' in table 'RCB_Single_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Single_DataSet.f2_NOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property k1_SIZE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Single_DataSet.k1_SIZEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'k1 SIZE' in table 'RCB_Single_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Single_DataSet.k1_SIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property k1_SP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Single_DataSet.k1_SPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'k1 SP' in table 'RCB_Single_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Single_DataSet.k1_SPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property k1_L() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Single_DataSet.k1_LColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'k1 L' in table 'RCB_Single_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Single_DataSet.k1_LColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
