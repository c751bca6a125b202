Public Class FindArchivesForm
    Inherits System.Windows.Forms.Form

    Private isScanning As Boolean = False 'stan skanowania
    Private WithEvents Searcher As _ArchiveSearcher 'obiekt przeszukujący
    Private SearchThread As Threading.Thread ' watek procedury szukającej
    Private WithEvents optionsForm As SearchOptionsForm 'formatka opcji przeszukiwania
    Private count As Integer ' licznik sluży do inkrementacji str. listview

    Public Event loadArchive(ByVal file As String)

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        AddHandler bOk.Click, AddressOf bOk_Click
    End Sub

    'samo czyszcenie listview
    Private Sub CleanResultList()
        'czuszczona musi zajść osobno dla ListView i Columns.
        'cleanign nie czisci kolumn a tylko tresć
        lwResults.Clear()
        'Z tego powodu musze dodac je ponownie
        lwResults.Columns.AddRange(New ColumnHeader() {ColumnName, ColumnPath})
    End Sub

    'dekoruje listview obiektem file(info)
    Private Sub DisplayResult(ByVal file As FileInfo)
        ' Add the icon before the item, because the item's image index is count, so icons and
        ' items must stay in step. The key is the name from one character before its last dot,
        ' e.g. "backup.zip" gives "p.zip".
        lstIcons.Images.Add(clsIcon.GetDefaultIcon(file.GetName.Substring(file.GetName.LastIndexOf(".") - 1), _
                                                    clsIcon.IconSize.SmallIcon, "")) ' reprezentujaca item ikone
        Dim item As ListViewItem = New ListViewItem(New String() {file.GetName, file.GetPath}, count) 'tworzy nowy obiekt
        lwResults.Items.Add(item) 'dodaje go do listview
        count += 1 'inkrementuje licznik
    End Sub

    Private Sub PrepareToSearch()
        'fragment kodu powraca do kodu przygotowania listview oraz kontrolek formatki do wyszukiwania
        cbExtensions.Enabled = False 'kontrole sa wylczone
        bOk.Text = "&Stop" 'bOkc zmienia se na STOP
        bOptions.Enabled = False
        CleanResultList()
        ' Icons are cleared together with the items and count is reset to 0, so new image indices
        ' start again at 0.
        lstIcons.Images.Clear()  'czysczenie list w listview
        count = 0  'zeruje licznik
        SearchStatus.Panels.Item(0).Text = "Found 0"  'status i licznik na zero
    End Sub

    Private Sub RestoreForm()
        'fragment kodu pwowrca do poczatkowego stananu formatki po przeszukianiu
        isScanning = False
        cbExtensions.Enabled = True
        bOk.Text = "&Ok"
        bOptions.Enabled = True
    End Sub

    'przerwanie wyszukiwania
    Private Sub StopSearch()
        SearchStatus.Panels.Item(1).Text = "Search aborted."
        bOk.Text = "&Ok"
        bOptions.Enabled = True
        Searcher.StopSearch()
        ' Any exception from Interrupt is ignored, so the stop still completes.
        Try
            SearchThread.Interrupt()
        Catch ex As Exception

        End Try
        isScanning = False
    End Sub

    'OK starts a search for the chosen mask on its own thread, or stops the one running
    Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If isScanning Then
            StopSearch()
        Else
            isScanning = True
            PrepareToSearch()
            SearchThread = New Threading.Thread(AddressOf Searcher.Search)
            SearchThread.IsBackground = True
            SearchThread.Start(cbExtensions.Text)
        End If
    End Sub

    Private Sub bOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOptions.Click
        'tworzenie formatki Opcji
        optionsForm = New SearchOptionsForm(Searcher)
        optionsForm.ShowDialog()
        optionsForm.Dispose()
    End Sub

    Private Sub Searcher_ItemFound(ByVal file As FileInfo) Handles Searcher.ItemFound
        DisplayResult(file)
        SearchStatus.Panels.Item(0).Text = "Found " + Convert.ToString(lwResults.Items.Count)
    End Sub

    Private Sub Searcher_SearchFinished() Handles Searcher.SearchFinished
        SearchStatus.Panels.Item(1).Text = "Search finished"
        RestoreForm()
        Try
            SearchThread.Abort()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Searcher_FolderChanged(ByVal dir As String) Handles Searcher.FolderChanged
        ' FolderChanged events that arrive after a stop are ignored, so the "Search aborted."
        ' status is kept.
        If isScanning Then
            SearchStatus.Panels.Item(1).Text = dir
        End If
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        ' During a scan, Cancel only stops the search. Otherwise it disposes the searcher and the
        ' form.
        If isScanning Then
            StopSearch()
        Else
            Searcher.Dispose()
            Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Assigning a WithEvents field moves ItemFound, FolderChanged and SearchFinished to the
    ''' searcher returned by the options dialog.
    ''' </summary>
    Private Sub optionsForm_ParametersSet(ByVal result As _ArchiveSearcher) Handles optionsForm.ParametersSet
        'inicjacja obiektu w zaleznosci od opcji
        Searcher = result
    End Sub

    Private Sub FindArchivesForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Searcher = New _ArchiveSearcher
    End Sub

    Private Sub lwResults_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lwResults.DoubleClick
        ' The path and name sub-items are joined with no separator added. FocusedItem is read
        ' before StopSearch and Dispose run.
        RaiseEvent loadArchive(lwResults.FocusedItem.SubItems(1).Text + lwResults.FocusedItem.SubItems(0).Text)
        StopSearch()
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub lwResults_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lwResults.ColumnClick
        If Me.lwResults.Sorting = SortOrder.Ascending Then
            ' Only an ascending list flips to descending; the first click, when Sorting is still
            ' None, sorts ascending.
            Me.lwResults.ListViewItemSorter = New ListItemSorter(e.Column, System.Windows.Forms.SortOrder.Descending, 0)
            ' Set the sort order to descending.
            Me.lwResults.Sorting = SortOrder.Descending
        Else
            ' Create a new instance of the ListItemSorter class,
            ' passing the column index and sort order.
            Me.lwResults.ListViewItemSorter = New ListItemSorter(e.Column, System.Windows.Forms.SortOrder.Ascending, 0)
            ' Set the sort order to ascending by default.
            Me.lwResults.Sorting = SortOrder.Ascending
        End If
        ' Call the sort method to manually sort.
        Me.lwResults.Sort()
    End Sub

End Class
