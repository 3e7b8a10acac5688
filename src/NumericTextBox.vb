''' <summary>
''' Numeric text box that limits typing to digits and one decimal point, and when focus leaves
''' checks that the text is numeric and, if CheckRange is set, within MinValue to MaxValue. KeyPress
''' filters keys. OnValidating holds focus on non-numeric text, then calls ValidateData, which on
''' failure shows a message, turns the box pink and sets DataErrExists, and on success restores
''' OriginalBackColor. A range failure disables the AutoDesign button on frm_21_Results, and a
''' passing check re-enables it only when HasDataErr finds no flagged box in any open form.
''' </summary>
Public Class NumericTextBox
    Inherits System.Windows.Forms.TextBox
    ''' <summary>
    ''' MinValue and MaxValue both start at 0, so with CheckRange on, any nonzero entry fails until
    ''' they are set.
    ''' </summary>
    Private m_MaxValue As Single
    Private m_MinValue As Single
    Private m_DefaultValue As Single
    ''' <summary>
    ''' ValidateData restores this on every valid entry, so it should hold the box's normal color
    ''' before the first validation.
    ''' </summary>
    Private m_OrigBackColor As System.Drawing.Color
    Private m_VarName As String
    Private m_CheckRange As Boolean = True
    Private Const MinErrMsg As String = " value is less than minimum value.  Re-enter a valid value."
    Private Const MaxErrMsg As String = " value is greater than maximum value.  Re-enter a valid value."
    ''' <summary>
    ''' HasDataErr reads this flag on every open form to decide whether the AutoDesign button may be
    ''' enabled again.
    ''' </summary>
    Private m_DataErrExists As Boolean

    Public Property MaxValue() As Single
        Get
            Return m_MaxValue
        End Get
        Set(ByVal Value As Single)
            m_MaxValue = Value
        End Set
    End Property

    Public Property MinValue() As Single
        Get
            Return m_MinValue
        End Get
        Set(ByVal Value As Single)
            m_MinValue = Value
        End Set
    End Property

    Public Property VarName() As String
        Get
            Return m_VarName
        End Get
        Set(ByVal Value As String)
            m_VarName = Value
        End Set
    End Property

    Public Property CheckRange() As Boolean
        Get
            Return m_CheckRange
        End Get
        Set(ByVal Value As Boolean)
            m_CheckRange = Value
        End Set
    End Property

    Public Property DataErrExists() As Boolean
        Get
            Return m_DataErrExists
        End Get
        Set(ByVal value As Boolean)
            m_DataErrExists = value
        End Set
    End Property

    Public Property OriginalBackColor()
        Get
            Return m_OrigBackColor
        End Get
        Set(ByVal Value)
            m_OrigBackColor = Value
        End Set
    End Property

    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnValidating(e)
        ' Mono's Form.Close validates every box of the form, hidden ones too; Windows checks none
        ' of those, so a hidden box is left alone.
        If Not Visible Then Exit Sub
        ' A read-only box never holds focus, while non-numeric text cancels the move so the user
        ' stays in the box.
        If IsNumeric(Text) OrElse Me.ReadOnly Then
            e.Cancel = False
        Else
            e.Cancel = True
        End If

        ' ValidateData runs even when Cancel is set, so the user also sees the reason and the pink
        ' background.
        ValidateData()

    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
        ' The forms' LostFocus handlers write Text to the model. Under Mono focus leaves the box
        ' while ValidateData's message is shown, so a non-numeric text is left to that message.
        If IsNumeric(Text) Then MyBase.OnLostFocus(e)
    End Sub

    Private Sub ValidateData()
        Dim Value As Single

        If Me.ReadOnly Then Exit Sub

        If Not IsNumeric(Text) Then
            MsgBox("Value for " & VarName & " is not a numeric value.  Please re-enter a numeric value.", , "Data Entry Error")
            BackColor = System.Drawing.Color.LightPink
            m_DataErrExists = True
        Else
            BackColor = m_OrigBackColor
            m_DataErrExists = False

            ' The value is stored as Single, so the range test compares in single precision; with
            ' MinValue 1 and MaxValue 10, an entry of 12 fails the upper bound.
            Value = CDbl(Text)
            If CheckRange Then
                If Value < m_MinValue Or Value > m_MaxValue Then
                    BackColor = System.Drawing.Color.LightPink

                    m_DataErrExists = True
                    ' Each failed bound refocuses the box and selects its text so the next
                    ' keystrokes replace it.
                    If Value < m_MinValue Then
                        MsgBox(VarName & MinErrMsg, , "Data Entry Error")
                        Focus()
                        SelectAll()
                        My.Forms.frm_21_Results.btn_AutoDesign.Enabled = False
                    End If
                    If Value > m_MaxValue Then
                        MsgBox(VarName & MaxErrMsg, , "Data Entry Error")
                        Focus()
                        SelectAll()
                        My.Forms.frm_21_Results.btn_AutoDesign.Enabled = False
                    End If
                Else
                    BackColor = m_OrigBackColor
                    m_DataErrExists = False
                    ' The button comes back only when no box of an open window is still in error.
                    My.Forms.frm_21_Results.btn_AutoDesign.Enabled = Not (From f As Form In Application.OpenForms Where HasDataErr(f)).Any()
                End If
            End If
        End If


    End Sub
    ''' <summary>
    ''' True when a NumericTextBox among the control's children, at any depth, is in error.
    ''' </summary>
    Private Shared Function HasDataErr(ByVal Parent As Control) As Boolean
        For Each Ctrl As Control In Parent.Controls
            ' AndAlso binds tighter than OrElse, so a flagged box returns True at once; otherwise
            ' the search recurses into this control's own children.
            If TypeOf Ctrl Is NumericTextBox AndAlso DirectCast(Ctrl, NumericTextBox).DataErrExists OrElse HasDataErr(Ctrl) Then Return True
        Next
        Return False
    End Function

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ResumeLayout(False)
    End Sub

    Private Sub NumericTextBox_KeyPress(ByVal sender As Object, _
                        ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                        Handles MyBase.KeyPress

        ' InStr returns the dot's position, which is nonzero when a dot exists, so typing a second
        ' dot into 3.5 is discarded.
        If (Convert.ToString(e.KeyChar) = "." And InStr(Text, ".")) Then e.Handled = True

        ' Asc returns an integer, so the IsNumeric test always passes; any other key except
        ' backspace is kept only if its code is 48 to 57, the digits 0 to 9, so a minus sign
        ' cannot be typed.
        If Convert.ToString(e.KeyChar) <> "." And e.KeyChar <> vbBack _
                AndAlso IsNumeric(Asc(e.KeyChar)) Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If

    End Sub

End Class
