Partial Public Class ResultsGridViewDataSets
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RCB_Double_DataSetRow
        Inherits Global.System.Data.DataRow
        
        Private tableRCB_Double_DataSet As RCB_Double_DataSetDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property k2_L() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.k2_LColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'k2 L' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.k2_LColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property k4_SIZE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.k4_SIZEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'k4 SIZE' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.k4_SIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property k4_SP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.k4_SPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'k4 SP' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.k4_SPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property k4_L() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.k4_LColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'k4 L' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.k4_LColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property k4_H() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.k4_HColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'k4 H' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.k4_HColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property k4_V() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.k4_VColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'k4 V' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.k4_VColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property k6_SIZE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.k6_SIZEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'k6 SIZE' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.k6_SIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property k6_SP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.k6_SPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'k6 SP' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.k6_SPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property k6_L() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.k6_LColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'k6 L' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.k6_LColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property k7_SIZE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.k7_SIZEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'k7 SIZE' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.k7_SIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property k7_SP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.k7_SPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'k7 SP' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.k7_SPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property k7_L() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.k7_LColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'k7 L' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.k7_LColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property k9_SIZE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.k9_SIZEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'k9 SIZE' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.k9_SIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property k9_SP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.k9_SPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'k9 SP' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.k9_SPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property k9_L() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.k9_LColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'k9 L' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.k9_LColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property m1_SIZE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.m1_SIZEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'm1 SIZE' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.m1_SIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property m1_SP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.m1_SPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'm1 SP' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.m1_SPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property m1_L() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.m1_LColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'm1 L' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.m1_LColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property m2_SIZE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.m2_SIZEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'm2 SIZE' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.m2_SIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property m2_SP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.m2_SPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'm2 SP' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.m2_SPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property m2_L() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.m2_LColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'm2 L' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.m2_LColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property m4_SIZE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.m4_SIZEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'm4 SIZE' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.m4_SIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property m4_SP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.m4_SPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'm4 SP' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.m4_SPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property m4_L() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.m4_LColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'm4 L' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.m4_LColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property m4_H() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.m4_HColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'm4 H' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.m4_HColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property m4_V() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.m4_VColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'm4 V' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.m4_VColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property m6_SIZE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.m6_SIZEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'm6 SIZE' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.m6_SIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property m6_SP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.m6_SPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'm6 SP' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.m6_SPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property m6_L() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.m6_LColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'm6 L' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.m6_LColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property m7_SIZE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.m7_SIZEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'm7 SIZE' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.m7_SIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property m7_SP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.m7_SPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'm7 SP' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.m7_SPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property m7_L() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.m7_LColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'm7 L' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.m7_LColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property m9_SIZE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.m9_SIZEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'm9 SIZE' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.m9_SIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property m9_SP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.m9_SPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'm9 SP' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.m9_SPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property m9_L() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.m9_LColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'm9 L' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.m9_LColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property CONC_SLAB() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.CONC_SLABColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CONC SLAB' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.CONC_SLABColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property CONC_FLOOR() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Double_DataSet.CONC_FLOORColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CONC FLOOR' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Double_DataSet.CONC_FLOORColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
