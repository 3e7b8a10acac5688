' Converts Booleans to and from their "True"/"False" text, and text to Single, returning False or
' a caller-supplied default instead of failing.
Imports System.IO
Imports Microsoft.VisualBasic

Module FileIO

#Region "Read AutoCAD Drawing LISP File"

    Public Function Boolean2String(ByVal BooleanInput As Boolean) As String

        Select Case BooleanInput
            Case True : Return "True"
            Case False : Return "False"
            Case Else : Return "False"
        End Select

    End Function

    Public Function String2Boolean(ByVal StringInput As String) As Boolean

        ' UCase makes the match case-insensitive, so "true" and "True" both give True, and any
        ' other text gives False.
        Select Case UCase(StringInput)
            Case "TRUE" : Return True
            Case "FALSE" : Return False
            Case Else : Return False
        End Select

    End Function

    Public Function String2Single(ByVal InputString As String, Optional ByVal FaultValue As Single = 0.0, Optional ByVal Verbose As Boolean = False) As Single

        ' Returns the numeric value of a string.  Returns FaultValue if string isnt numeric.

        If IsNumeric(InputString) Then
            ' The IsNumeric check lets CType convert without throwing, so "2.5" becomes 2.5.
            Return CType(InputString, Single)
        Else
            ' The dialog appears only when Verbose is set, so callers are not interrupted by
            ' default.
            If Verbose Then MsgBox("Error converting string to single value.", MsgBoxStyle.OkOnly, "RCB Designer Program Error")
            Return FaultValue
        End If

    End Function

#End Region

End Module
