' Gives string-typed read and write access to each cell of one row of the RCB_Double_DataSet
' table, as a DataRow subclass nested inside the typed DataSet. Every property passes the matching
' DataColumn object, taken from the row's tableRCB_Double_DataSet reference, to the DataRow
' indexer, so values go from caller to property to indexer to the table's storage and back the
' same way. Getters convert the stored Object with CType and turn the InvalidCastException raised
' by a DBNull cell into a StrongTypingException that names the column. Setters store the string as
' given. The row's values and that table reference are the only state the accessors share, and no
' accessor calls another, so they can be used in any order.
Partial Public Class ResultsGridViewDataSets
    Inherits System.Data.DataSet

    Partial Public Class RCB_Double_DataSetRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Marked DebuggerNonUserCode, so with Just My Code enabled the debugger steps over this
        ''' accessor and stops in the caller instead; every property below follows this same shape
        ''' of one getter and one setter over a single column.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property B() As String
            Get
                ' The Try covers only the conversion: an empty cell holds DBNull.Value, and VB's
                ' CType from Object to String throws InvalidCastException for it, which the Catch
                ' turns into a clearer error.
                Try
                    Return CType(Me(Me.tableRCB_Double_DataSet.BColumn), String)
                Catch e As InvalidCastException
                    ' Passing the caught exception as the inner exception keeps the low-level cast
                    ' failure in the chain, so a handler sees both the column-specific message and
                    ' its cause.
                    Throw New System.Data.StrongTypingException("The value for column 'B' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                ' Assigning through the indexer checks the value against the column and raises the
                ' table's ColumnChanging and ColumnChanged events; on a row that is already in the
                ' table and Unchanged, RowState becomes Modified.
                Me(Me.tableRCB_Double_DataSet.BColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Like B, this getter never returns Nothing for a missing value; it throws, so callers
        ''' that may meet blank cells should test DataRow.IsNull on CColumn before reading.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property C() As String
            Get
                Try
                    Return CType(Me(Me.tableRCB_Double_DataSet.CColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'C' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                ' Storing an empty string is not the same as leaving the cell unset: a later read
                ' of C returns "" instead of throwing.
                Me(Me.tableRCB_Double_DataSet.CColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property D() As String
            Get
                Try
                    ' Reads the row's default version; on a row whose RowState is Deleted the
                    ' indexer throws DeletedRowInaccessibleException, which is not an
                    ' InvalidCastException and so passes through the Catch unchanged.
                    Return CType(Me(Me.tableRCB_Double_DataSet.DColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'D' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                ' Writing to a deleted row likewise fails inside the indexer before any value is
                ' stored.
                Me(Me.tableRCB_Double_DataSet.DColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property E() As String
            Get
                ' The catch variable is named ex rather than e because VB names are
                ' case-insensitive and, inside this Get, the name E also stands for the property's
                ' own return value, so a local e would collide with it.
                Try
                    Return CType(Me(Me.tableRCB_Double_DataSet.EColumn), String)
                Catch ex As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'E' in table 'RCB_Double_DataSet' is DBNull.", ex)
                End Try
            End Get
            Set(value As String)
                Me(Me.tableRCB_Double_DataSet.EColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property U() As String
            Get
                Try
                    ' Example: if U was never assigned and its column has no default value, the
                    ' cell still holds DBNull, so reading U throws StrongTypingException with the
                    ' message below instead of returning an empty string.
                    Return CType(Me(Me.tableRCB_Double_DataSet.UColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'U' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                ' No trimming or conversion happens here; the string is passed to the indexer
                ' exactly as the caller gave it.
                Me(Me.tableRCB_Double_DataSet.UColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property W() As String
            Get
                Try
                    Return CType(Me(Me.tableRCB_Double_DataSet.WColumn), String)
                Catch e As InvalidCastException
                    ' The message wording is the same for every empty cell apart from the quoted
                    ' column name, which is the only part that tells which property failed.
                    Throw New System.Data.StrongTypingException("The value for column 'W' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                ' DataRow and DataTable are not safe for concurrent writes, so setters called from
                ' several threads need locking outside this class.
                Me(Me.tableRCB_Double_DataSet.WColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property X() As String
            Get
                Try
                    ' The indexer accepts the DataColumn only if it belongs to this row's table; a
                    ' column object from another table makes it throw ArgumentException, which the
                    ' Catch does not wrap.
                    Return CType(Me(Me.tableRCB_Double_DataSet.XColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'X' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                ' If the column has a MaxLength or takes part in a unique constraint, a value that
                ' breaks it makes this assignment throw rather than store.
                Me(Me.tableRCB_Double_DataSet.XColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property Z() As String
            Get
                Try
                    ' A StrongTypingException from here means the cell is DBNull, not that the row
                    ' or column is missing; other indexer failures surface as their own exception
                    ' types.
                    Return CType(Me(Me.tableRCB_Double_DataSet.ZColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Z' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                ' ColumnChanging handlers on the table receive the proposed string and may replace
                ' it or throw to refuse it, so the stored value is not always the one passed in.
                Me(Me.tableRCB_Double_DataSet.ZColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property a1_SIZE() As String
            Get
                Try
                    Return CType(Me(Me.tableRCB_Double_DataSet.a1_SIZEColumn), String)
                Catch e As InvalidCastException
                    ' The message spells the column as 'a1 SIZE' with a space while the property
                    ' uses an underscore, so searching logs for the text a1_SIZE will not find
                    ' this error.
                    Throw New System.Data.StrongTypingException("The value for column 'a1 SIZE' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                ' RowState is kept per row, not per column, so after this setter the whole row
                ' reads as Modified; comparing the Original and Current versions of this column
                ' shows whether this cell itself changed.
                Me(Me.tableRCB_Double_DataSet.a1_SIZEColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' a1_SP and a1_L repeat the a1_SIZE accessor with their own column objects, so a write to
        ''' one of the three leaves the other two cells as they were.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property a1_SP() As String
            Get
                Try
                    Return CType(Me(Me.tableRCB_Double_DataSet.a1_SPColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'a1 SP' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                Me(Me.tableRCB_Double_DataSet.a1_SPColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property a1_L() As String
            Get
                Try
                    ' The default version is Current outside an edit and Proposed between
                    ' BeginEdit and EndEdit, so a value just set through a1_L is visible at once
                    ' even before EndEdit.
                    Return CType(Me(Me.tableRCB_Double_DataSet.a1_LColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'a1 L' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                Me(Me.tableRCB_Double_DataSet.a1_LColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property a2_SIZE() As String
            Get
                Try
                    ' Worked case: a2_SIZE set to "16" reads back "16"; set to "" it reads back
                    ' ""; left unset with no column default, it throws StrongTypingException
                    ' naming 'a2 SIZE'.
                    Return CType(Me(Me.tableRCB_Double_DataSet.a2_SIZEColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'a2 SIZE' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                Me(Me.tableRCB_Double_DataSet.a2_SIZEColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property a2_SP() As String
            Get
                Try
                    Return CType(Me(Me.tableRCB_Double_DataSet.a2_SPColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'a2 SP' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                ' After this setter runs on an Unchanged row, RejectChanges on the row restores
                ' the previous a2_SP value, while AcceptChanges makes the new string the original.
                Me(Me.tableRCB_Double_DataSet.a2_SPColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property a2_L() As String
            Get
                Try
                    ' Nothing is cached in the row object; each read goes back to the table
                    ' storage, so a value written through the indexer elsewhere is seen on the
                    ' next read.
                    Return CType(Me(Me.tableRCB_Double_DataSet.a2_LColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'a2 L' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                Me(Me.tableRCB_Double_DataSet.a2_LColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' The b1 and b2 groups use a NO column where the a groups use L; the accessor code is
        ''' otherwise the same, so a change to the conversion or message wording has to be repeated
        ''' in each property.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property b1_SIZE() As String
            Get
                Try
                    Return CType(Me(Me.tableRCB_Double_DataSet.b1_SIZEColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'b1 SIZE' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                Me(Me.tableRCB_Double_DataSet.b1_SIZEColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property b1_SP() As String
            Get
                Try
                    Return CType(Me(Me.tableRCB_Double_DataSet.b1_SPColumn), String)
                Catch e As InvalidCastException
                    ' Only InvalidCastException is caught, so any other failure from the indexer,
                    ' such as a deleted row or a foreign column, reaches the caller unwrapped.
                    Throw New System.Data.StrongTypingException("The value for column 'b1 SP' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                Me(Me.tableRCB_Double_DataSet.b1_SPColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property b1_NO() As String
            Get
                Try
                    ' A value that looks numeric is still returned as text; the getter does no
                    ' parsing, so callers that need a number must convert it and handle bad input
                    ' themselves.
                    Return CType(Me(Me.tableRCB_Double_DataSet.b1_NOColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'b1 NO' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                Me(Me.tableRCB_Double_DataSet.b1_NOColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property b2_SIZE() As String
            Get
                Try
                    ' When any cell of the b2 group may be blank, checking IsNull on
                    ' b2_SIZEColumn, b2_SPColumn and b2_NOColumn first avoids a separate exception
                    ' for each read.
                    Return CType(Me(Me.tableRCB_Double_DataSet.b2_SIZEColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'b2 SIZE' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                Me(Me.tableRCB_Double_DataSet.b2_SIZEColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property b2_SP() As String
            Get
                Try
                    Return CType(Me(Me.tableRCB_Double_DataSet.b2_SPColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'b2 SP' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                ' Writes are not batched; each setter call is its own change with its own column
                ' events, so setting the three b2 cells raises three ColumnChanging and
                ' ColumnChanged pairs.
                Me(Me.tableRCB_Double_DataSet.b2_SPColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property b2_NO() As String
            Get
                Try
                    Return CType(Me(Me.tableRCB_Double_DataSet.b2_NOColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'b2 NO' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                Me(Me.tableRCB_Double_DataSet.b2_NOColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property e1_SIZE() As String
            Get
                Try
                    ' Only the default version is read; the Original value kept since the last
                    ' AcceptChanges is not consulted, so an edited row shows its new e1_SIZE here.
                    Return CType(Me(Me.tableRCB_Double_DataSet.e1_SIZEColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'e1 SIZE' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                Me(Me.tableRCB_Double_DataSet.e1_SIZEColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property e1_SP() As String
            Get
                Try
                    Return CType(Me(Me.tableRCB_Double_DataSet.e1_SPColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'e1 SP' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                ' Events raised by this write run on the calling thread before the setter returns,
                ' so a slow ColumnChanged handler delays every assignment through this property.
                Me(Me.tableRCB_Double_DataSet.e1_SPColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property e1_NO() As String
            Get
                Try
                    Return CType(Me(Me.tableRCB_Double_DataSet.e1_NOColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'e1 NO' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                Me(Me.tableRCB_Double_DataSet.e1_NOColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property e2_SIZE() As String
            Get
                Try
                    ' e2_SIZE, e2_SP and e2_NO mirror the e1 accessors; copying code between
                    ' groups means changing both the column object and the name quoted in the
                    ' message.
                    Return CType(Me(Me.tableRCB_Double_DataSet.e2_SIZEColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'e2 SIZE' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                Me(Me.tableRCB_Double_DataSet.e2_SIZEColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property e2_SP() As String
            Get
                Try
                    Return CType(Me(Me.tableRCB_Double_DataSet.e2_SPColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'e2 SP' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                Me(Me.tableRCB_Double_DataSet.e2_SPColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property e2_NO() As String
            Get
                Try
                    Return CType(Me(Me.tableRCB_Double_DataSet.e2_NOColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'e2 NO' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                Me(Me.tableRCB_Double_DataSet.e2_NOColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property f1_SIZE() As String
            Get
                Try
                    ' A value written through f1_SIZE shows up in any DataView over this table,
                    ' because the write goes into the table's storage rather than into a copy held
                    ' by the row object.
                    Return CType(Me(Me.tableRCB_Double_DataSet.f1_SIZEColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'f1 SIZE' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                Me(Me.tableRCB_Double_DataSet.f1_SIZEColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property f1_SP() As String
            Get
                Try
                    Return CType(Me(Me.tableRCB_Double_DataSet.f1_SPColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'f1 SP' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                Me(Me.tableRCB_Double_DataSet.f1_SPColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property f1_NO() As String
            Get
                Try
                    ' StrongTypingException carries the failing column only in its message text,
                    ' so code that needs the column must check IsNull itself rather than inspect
                    ' the exception.
                    Return CType(Me(Me.tableRCB_Double_DataSet.f1_NOColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'f1 NO' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                Me(Me.tableRCB_Double_DataSet.f1_NOColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property f2_SIZE() As String
            Get
                Try
                    Return CType(Me(Me.tableRCB_Double_DataSet.f2_SIZEColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'f2 SIZE' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                Me(Me.tableRCB_Double_DataSet.f2_SIZEColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property f2_SP() As String
            Get
                Try
                    Return CType(Me(Me.tableRCB_Double_DataSet.f2_SPColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'f2 SP' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                Me(Me.tableRCB_Double_DataSet.f2_SPColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property f2_NO() As String
            Get
                Try
                    Return CType(Me(Me.tableRCB_Double_DataSet.f2_NOColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'f2 NO' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                Me(Me.tableRCB_Double_DataSet.f2_NOColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property k1_SIZE() As String
            Get
                Try
                    ' The k1 accessors use the same SIZE, SP and L set as a1 and a2, differing
                    ' only in the column object and the name quoted in the message.
                    Return CType(Me(Me.tableRCB_Double_DataSet.k1_SIZEColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'k1 SIZE' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                Me(Me.tableRCB_Double_DataSet.k1_SIZEColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property k1_SP() As String
            Get
                Try
                    Return CType(Me(Me.tableRCB_Double_DataSet.k1_SPColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'k1 SP' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                Me(Me.tableRCB_Double_DataSet.k1_SPColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property k1_L() As String
            Get
                Try
                    Return CType(Me(Me.tableRCB_Double_DataSet.k1_LColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'k1 L' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                Me(Me.tableRCB_Double_DataSet.k1_LColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property k2_SIZE() As String
            Get
                Try
                    Return CType(Me(Me.tableRCB_Double_DataSet.k2_SIZEColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'k2 SIZE' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                Me(Me.tableRCB_Double_DataSet.k2_SIZEColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property k2_SP() As String
            Get
                Try
                    ' As with every getter here, an empty k2_SP cell ends the read with an
                    ' exception, so code that walks all columns of a row must guard each read or
                    ' it stops at the first blank cell.
                    Return CType(Me(Me.tableRCB_Double_DataSet.k2_SPColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'k2 SP' in table 'RCB_Double_DataSet' is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                ' Added columns need their own property built on the same indexer, conversion and
                ' message pattern to behave like the accessors above.
                Me(Me.tableRCB_Double_DataSet.k2_SPColumn) = value
            End Set
        End Property

    End Class

End Class
