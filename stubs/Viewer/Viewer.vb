''' <summary>
''' Stand-in viewer, not part of the program. The program opens its reports with notepad.exe and
''' its manuals (PDF) with the desktop's handler; neither exists here, so stubs/notepad.exe and
''' stubs/xdg-open start this instead. It shows the file's name and its text in a plain window;
''' for a PDF, the text strings of its pages.
''' </summary>
Module Viewer

    <STAThread()>
    Sub Main(ByVal args() As String)
        Dim FileName As String
        Dim FileText As String

        FileName = String.Join(" ", args).Replace("\", "/")
        If Not File.Exists(FileName) Then FileName = FindFile(FileName)

        If Not File.Exists(FileName) Then
            FileText = "File not found."
        ElseIf FileName.ToLower.EndsWith(".pdf") Then
            ' The manuals are plain uncompressed PDFs: one "(text) Tj" per line.
            FileText = ""
            For Each m As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(File.ReadAllText(FileName), "\(((?:\\.|[^\\)])*)\) Tj")
                FileText &= Text.RegularExpressions.Regex.Replace(m.Groups(1).Value, "\\(.)", "$1") & vbCrLf
            Next m
        Else
            FileText = File.ReadAllText(FileName)
        End If

        Dim frm As New Form
        Dim lbl As New Label
        Dim txt As New TextBox

        lbl.Dock = DockStyle.Top
        lbl.Text = FileName
        txt.Dock = DockStyle.Fill
        txt.Multiline = True
        txt.ReadOnly = True
        txt.WordWrap = False
        txt.ScrollBars = ScrollBars.Both
        txt.Font = New Font(FontFamily.GenericMonospace, 9)
        txt.Text = FileText
        frm.Controls.Add(txt)
        frm.Controls.Add(lbl)
        frm.Text = Path.GetFileName(FileName) & " - Viewer"
        frm.Size = New Size(800, 600)
        ' Leaves the text unselected when the window first takes the focus.
        AddHandler frm.Shown, Sub() txt.Select(0, 0)
        Application.Run(frm)
    End Sub

    ''' <summary>
    ''' The report path is handed over unquoted, and Mono splits it at the spaces and drops its
    ''' backslashes and quote marks (the one before the report name, and the feet-inch marks in
    ''' it). This finds the file in the longest leading folder whose name, read without those
    ''' marks, matches the rest.
    ''' </summary>
    Private Function FindFile(ByVal Given As String) As String
        For i As Integer = Given.Length - 1 To 1 Step -1
            If Directory.Exists(Given.Substring(0, i)) Then
                For Each f As String In Directory.GetFiles(Given.Substring(0, i))
                    If Plain(Path.GetFileName(f)) = Plain(Given.Substring(i).TrimStart("/"c)) Then Return f
                Next f
            End If
        Next i
        Return Given
    End Function

    Private Function Plain(ByVal s As String) As String
        Return Text.RegularExpressions.Regex.Replace(Text.RegularExpressions.Regex.Replace(s, "['""\\]", ""), "\s+", " ")
    End Function

End Module
