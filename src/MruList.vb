''' <summary>
''' The recent-files list of the File menu. It holds up to MaxEntries full paths, most recent
''' first, without duplicates (paths compared ignoring case). The entries are shown above the
''' menu's last item (Exit) behind a separator of their own, captioned "&amp;1 path" and so on.
''' Clicking an entry raises OpenFile with its path. The list is kept between runs with
''' GetSetting/SaveSetting under ApplicationName, section "MRU", keys "File1" to "FileN": New
''' loads it and Add saves it.
''' </summary>
Public Class MruList

    Public Event OpenFile(ByVal file_name As String)

    Private m_ApplicationName As String
    Private m_FileMenu As ToolStripMenuItem
    Private m_MaxEntries As Integer
    Private m_FileNames As New List(Of String)
    ' The separator and entries this list has put into the menu, so they can be taken out again.
    Private m_Separator As New ToolStripSeparator
    Private m_MenuItems As New List(Of ToolStripMenuItem)

    Public Sub New(ByVal ApplicationName As String, ByVal FileMenu As ToolStripMenuItem, ByVal MaxEntries As Integer)
        m_ApplicationName = ApplicationName
        m_FileMenu = FileMenu
        m_MaxEntries = MaxEntries

        LoadMruList()
        ShowMruList()
    End Sub

    ''' <summary>
    ''' Puts the file at the top of the list, dropping an earlier entry of the same path and the
    ''' oldest entry beyond MaxEntries, then saves and shows the list.
    ''' </summary>
    Public Sub Add(ByVal file_name As String)
        For i As Integer = m_FileNames.Count - 1 To 0 Step -1
            If String.Compare(m_FileNames(i), file_name, True) = 0 Then
                m_FileNames.RemoveAt(i)
            End If
        Next i

        m_FileNames.Insert(0, file_name)

        Do While m_FileNames.Count > m_MaxEntries
            m_FileNames.RemoveAt(m_FileNames.Count - 1)
        Loop

        SaveMruList()
        ShowMruList()
    End Sub

    Private Sub LoadMruList()
        Dim FileName As String

        m_FileNames.Clear()
        For i As Integer = 1 To m_MaxEntries
            FileName = GetSetting(m_ApplicationName, "MRU", "File" & i, "")
            If FileName <> "" Then
                m_FileNames.Add(FileName)
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Writes every slot up to MaxEntries, the unused ones empty, so no stale entry is read back.
    ''' </summary>
    Private Sub SaveMruList()
        For i As Integer = 1 To m_MaxEntries
            If i <= m_FileNames.Count Then
                SaveSetting(m_ApplicationName, "MRU", "File" & i, m_FileNames(i - 1))
            Else
                SaveSetting(m_ApplicationName, "MRU", "File" & i, "")
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Replaces the entries in the menu. They go just above the last item (Exit); the separator
    ''' is shown only while there are entries.
    ''' </summary>
    Private Sub ShowMruList()
        Dim MenuItem As ToolStripMenuItem
        Dim InsertAt As Integer

        For Each MenuItem In m_MenuItems
            m_FileMenu.DropDownItems.Remove(MenuItem)
            RemoveHandler MenuItem.Click, AddressOf MruItem_Click
        Next MenuItem
        m_MenuItems.Clear()
        m_FileMenu.DropDownItems.Remove(m_Separator)

        If m_FileNames.Count = 0 Then Exit Sub

        InsertAt = Math.Max(m_FileMenu.DropDownItems.Count - 1, 0)
        For i As Integer = 0 To m_FileNames.Count - 1
            MenuItem = New ToolStripMenuItem("&" & (i + 1) & " " & m_FileNames(i))
            MenuItem.Tag = m_FileNames(i)
            AddHandler MenuItem.Click, AddressOf MruItem_Click
            m_FileMenu.DropDownItems.Insert(InsertAt + i, MenuItem)
            m_MenuItems.Add(MenuItem)
        Next i
        m_FileMenu.DropDownItems.Insert(InsertAt + m_FileNames.Count, m_Separator)
    End Sub

    Private Sub MruItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent OpenFile(CType(sender, ToolStripMenuItem).Tag)
    End Sub

End Class
