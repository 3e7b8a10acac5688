' Keeps the report folder preference, reading and writing it in Visual Basic's registry settings
' under the given application name, and warns with a message box whenever a loaded or assigned
' path is empty or not an existing directory.
Option Explicit On

Public Class Prog_Preferences
    Private m_ReportPath As String

    Public Property ReportPath() As String
        Get
            Return m_ReportPath
        End Get
        Set(ByVal value As String)
            m_ReportPath = value
            ' The value is kept even if invalid, because verification only warns.
            Verify_ReportPath()
        End Set
    End Property

    Public Sub Load_Preferences(ByVal ApplicationName As String)
        m_ReportPath = GetSetting(ApplicationName, "ProgPreferences", "ReportPath", "C:\Windows\Temp")
        ' GetSetting's default applies only to a missing key, so a stored empty string needs its
        ' own fallback.
        If m_ReportPath.Length <= 0 Then m_ReportPath = "C:\Windows\Temp"
        Verify_ReportPath()
    End Sub

    Private Sub Verify_ReportPath()
        Dim Dir_Info As System.IO.DirectoryInfo = Nothing
        If Not String.IsNullOrEmpty(m_ReportPath) Then Dir_Info = New System.IO.DirectoryInfo(m_ReportPath)
        ' 0 & 16 concatenates to "016", which converts to style 16, the critical icon.
        If Dir_Info Is Nothing OrElse Not Dir_Info.Exists Then MsgBox("The path for program preference 'Report Path' does not exist.  Please select a valid path in the Preferences in the Edit menu.", 0 & 16, "CulvertCalc Program Error")
    End Sub

    Public Sub Save_Preferences(ByVal ApplicationName As String)
        ' Saves the current path even if it failed verification.
        SaveSetting(ApplicationName, "ProgPreferences", "ReportPath", m_ReportPath)

    End Sub

End Class
