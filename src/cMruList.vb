''' <summary>
''' The most recently used files: kept with SaveSetting/GetSetting under appName/key, newest
''' first, no repeats, at most maxFiles, and shown as items at the end of the File menu.
''' Clicking one raises OpenFile with its path.
''' </summary>
Public Class cMruList

    Public Event OpenFile(ByVal file_name As String)

    Private mAppName As String
    Private mKey As String
    Private mFileMenu As ToolStripMenuItem
    Private mMaxFiles As Integer
    Private mFiles As New List(Of String)
    Private mItems As New List(Of ToolStripMenuItem)

    Public Sub New(ByVal appName As String, ByVal key As String, ByVal fileMenu As ToolStripMenuItem, ByVal maxFiles As Integer)
        mAppName = appName
        mKey = key
        mFileMenu = fileMenu
        mMaxFiles = maxFiles
        For i As Integer = 1 To mMaxFiles
            Dim f As String = GetSetting(mAppName, mKey, "File" & i, "")
            If f <> "" AndAlso Not mFiles.Contains(f) Then mFiles.Add(f)
        Next
        ShowFiles()
    End Sub

    ''' <summary>
    ''' Puts the file at the top of the list, removing an earlier entry of it.
    ''' </summary>
    Public Sub Add(ByVal path As String)
        mFiles.Remove(path)
        mFiles.Insert(0, path)
        If mFiles.Count > mMaxFiles Then mFiles.RemoveRange(mMaxFiles, mFiles.Count - mMaxFiles)
        SaveFiles()
        ShowFiles()
    End Sub

    Private Sub SaveFiles()
        For i As Integer = 1 To mMaxFiles
            If i <= mFiles.Count Then
                SaveSetting(mAppName, mKey, "File" & i, mFiles(i - 1))
            Else
                SaveSetting(mAppName, mKey, "File" & i, "")
            End If
        Next
    End Sub

    Private Sub ShowFiles()
        For Each item As ToolStripMenuItem In mItems
            mFileMenu.DropDownItems.Remove(item)
            RemoveHandler item.Click, AddressOf MruItem_Click
            item.Dispose()
        Next
        mItems.Clear()
        For i As Integer = 0 To mFiles.Count - 1
            Dim item As New ToolStripMenuItem("&" & (i + 1) & " " & mFiles(i))
            item.Tag = mFiles(i)
            AddHandler item.Click, AddressOf MruItem_Click
            mFileMenu.DropDownItems.Add(item)
            mItems.Add(item)
        Next
    End Sub

    Private Sub MruItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseEvent OpenFile(CStr(CType(sender, ToolStripMenuItem).Tag))
    End Sub

End Class
