''' <summary>
''' Lists the archive files found in folders saved as favourites under the current user's registry
''' key, and hands a chosen archive's full path to whoever handles LoadArchive. Loading the form and
''' returning from the edit dialog both rebuild the list through UpdateList. UpdateList clears the
''' icons and the counter before AddArchives appends each item with its own icon. Item image indexes
''' match icon positions only because both are cleared together and grow by one per file.
''' </summary>
Public Class FavouriteFoldersForm
    ''' <summary>
    ''' Next free slot in ListIcons, equal to the number of icons added since the last clear.
    ''' </summary>
    Private imageIndex As Integer = 0

    Public Event LoadArchive(ByVal [file] As String)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub FavouriteFoldersForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UpdateList()
    End Sub

    Public Sub AddArchives(ByRef ArchArray As String())
        Dim Name, Path As String
        Dim ArchItem As System.Windows.Forms.ListViewItem
        For Each Fil As String In ArchArray
            ' Forward slashes become backslashes so the split uses the last separator, e.g.
            ' "C:/a/b.zip" gives Name "b.zip" and Path "C:\a\", keeping the trailing backslash.
            ' With no separator, Name is the whole string and Path is empty.
            Fil = Fil.Replace("/", "\")
            Name = Fil.Substring(Fil.LastIndexOf("\") + 1)
            Path = Fil.Substring(0, Fil.LastIndexOf("\") + 1)
            ArchItem = New System.Windows.Forms.ListViewItem(New String() {Name, Path}, imageIndex)
            ListIcons.Images.Add(clsIcon.GetDefaultIcon(Name, clsIcon.IconSize.SmallIcon, ""))
            ResultList.Items.Add(ArchItem)
            imageIndex += 1
        Next
    End Sub

    Private Sub UpdateList()
        ListIcons.Images.Clear()
        imageIndex = 0
        ResultList.Items.Clear()
        ' Thirteen slots are allocated but only indexes 0 to 11 are filled, and the loop below
        ' reads only those.
        Dim Exts(12) As String
        Exts.SetValue("*.rar", 0)
        Exts.SetValue("*.zip", 1)
        Exts.SetValue("*.ace", 2)
        Exts.SetValue("*.bh", 3)
        Exts.SetValue("*.arj", 4)
        Exts.SetValue("*.tar", 5)
        Exts.SetValue("*.arc", 6)
        Exts.SetValue("*.cab", 7)
        Exts.SetValue("*.gz", 8)
        Exts.SetValue("*.jar", 9)
        Exts.SetValue("*.lha", 10)
        Exts.SetValue("*.zoo", 11)
        Dim userKey As Microsoft.Win32.RegistryKey
        userKey = Microsoft.Win32.Registry.CurrentUser
        Dim favoritesKey As Microsoft.Win32.RegistryKey
        ' OpenSubKey returns Nothing for an absent key, so this chain relies on all three levels
        ' existing.
        favoritesKey = userKey.OpenSubKey("Software", True).OpenSubKey("LS_Archiver", True).OpenSubKey("Favorites", True)
        Dim valueNames() As String = favoritesKey.GetValueNames()
        Dim ct As Integer
        Dim archivesFound() As String
        Dim folder As String
        If valueNames.Length > 0 Then
            For ct = 0 To valueNames.Length - 1
                ' Values whose names start with "D" are skipped; every other value is read as a
                ' folder path.
                If Not valueNames(ct)(0) = "D" Then
                    folder = favoritesKey.GetValue(valueNames(ct))
                    ' A favourite whose folder is gone (deleted, renamed, on a missing drive) lists
                    ' nothing.
                    If Not System.IO.Directory.Exists(folder) Then Continue For
                    For dt As Integer = 0 To 11
                        ' Only the folder itself is searched, not its subfolders.
                        archivesFound = System.IO.Directory.GetFiles(folder, Exts.GetValue(dt))
                        AddArchives(archivesFound)
                    Next
                End If
            Next
        End If
    End Sub

    Private Sub bCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Dispose()
    End Sub

    Private Sub bEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bEdit.Click
        Dim EditForm As New EditFavorites
        EditForm.ShowFavorites()
        EditForm.ShowDialog()
        UpdateList()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        DialogResult = DialogResult.OK
        Me.Dispose()
    End Sub

    Private Sub ResultList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResultList.DoubleClick
        ' Column 1 holds the folder with its trailing backslash, so joining it with the name
        ' rebuilds the full path.
        RaiseEvent LoadArchive(ResultList.FocusedItem.SubItems(1).Text + ResultList.FocusedItem.Text)
        DialogResult = DialogResult.OK
        Me.Dispose()
    End Sub

    Private Sub ResultList_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ResultList.ColumnClick
        ' When no sort has been applied yet, Sorting is not Ascending, so the first click sorts
        ' ascending.
        If ResultList.Sorting = System.Windows.Forms.SortOrder.Ascending Then
            ResultList.ListViewItemSorter = New ListItemSorter(e.Column, System.Windows.Forms.SortOrder.Descending, 0)
            ResultList.Sorting = System.Windows.Forms.SortOrder.Descending
        Else
            ResultList.ListViewItemSorter = New ListItemSorter(e.Column, System.Windows.Forms.SortOrder.Ascending, 0)
            ResultList.Sorting = System.Windows.Forms.SortOrder.Ascending
        End If
        ResultList.Sort()
    End Sub
End Class
