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

        ' The report path reaches us unquoted, so Mono splits it at the spaces and drops its
        ' backslash (the separator before the report name): join the pieces and, if no file has
        ' that name, find the folder the name was glued to.
        FileName = String.Join(" ", args).Replace("\", "/")
        If Not File.Exists(FileName) Then
            For i As Integer = FileName.Length - 1 To 1 Step -1
                If FileName(i - 1) <> "/" AndAlso Directory.Exists(FileName.Substring(0, i)) AndAlso File.Exists(FileName.Substring(0, i) & "/" & FileName.Substring(i)) Then
                    FileName = FileName.Substring(0, i) & "/" & FileName.Substring(i)
                    Exit For
                End If
            Next i
        End If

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

End Module
