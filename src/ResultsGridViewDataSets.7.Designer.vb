Option Strict Off
Option Explicit On

Partial Public Class ResultsGridViewDataSets
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RCB_Triple_DataSetRow
        Inherits Global.System.Data.DataRow
        
        Private tableRCB_Triple_DataSet As RCB_Triple_DataSetDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property FILL() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.FILLColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FILL' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.FILLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.SColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.SColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property H() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.HColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'H' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.HColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property A() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.AColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'A' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.AColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property B() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.BColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'B' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.BColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property C() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.CColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.CColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.DColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'D' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.DColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property E() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.EColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'E' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.EColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property R() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.RColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.RColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property T() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.TColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'T' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.TColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property U() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.UColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'U' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.UColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property W() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.WColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'W' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.WColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property X() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.XColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'X' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.XColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Z() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.ZColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Z' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.ZColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property a1_SIZE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.a1_SIZEColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'a1 SIZE' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.a1_SIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property a1_SP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.a1_SPColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'a1 SP' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.a1_SPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property a1_L() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.a1_LColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'a1 L' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.a1_LColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property a2_SIZE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.a2_SIZEColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'a2 SIZE' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.a2_SIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property a2_SP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.a2_SPColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'a2 SP' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.a2_SPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property a2_L() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.a2_LColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'a2 L' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.a2_LColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property b1_SIZE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.b1_SIZEColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'b1 SIZE' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.b1_SIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property b1_SP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.b1_SPColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'b1 SP' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.b1_SPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property b1_NO() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.b1_NOColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'b1 NO' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.b1_NOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property b2_SIZE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.b2_SIZEColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'b2 SIZE' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.b2_SIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property b2_SP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.b2_SPColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'b2 SP' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.b2_SPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property b2_NO() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.b2_NOColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'b2 NO' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.b2_NOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property e1_SIZE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.e1_SIZEColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'e1 SIZE' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.e1_SIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property e1_SP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.e1_SPColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'e1 SP' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.e1_SPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property e1_NO() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.e1_NOColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'e1 NO' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.e1_NOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property e2_SIZE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.e2_SIZEColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'e2 SIZE' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.e2_SIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property e2_SP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.e2_SPColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'e2 SP' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.e2_SPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property e2_NO() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.e2_NOColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'e2 NO' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.e2_NOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property f1_SIZE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.f1_SIZEColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'f1 SIZE' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.f1_SIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property f1_SP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.f1_SPColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'f1 SP' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.f1_SPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property f1_NO() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.f1_NOColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'f1 NO' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.f1_NOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property f2_SIZE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.f2_SIZEColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'f2 SIZE' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.f2_SIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property f2_SP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRCB_Triple_DataSet.f2_SPColumn),String)
                Catch ex As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'f2 SP' in table 'RCB_Triple_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set
                Me(Me.tableRCB_Triple_DataSet.f2_SPColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
