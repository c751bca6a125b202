Imports Microsoft.Win32

''' <summary>
''' The File menu's commands on the archive file, favourites, the archive search, shortcut and mail,
''' the configuration and the shell menu switches, through the classes frmMain and Main use.
''' </summary>
Public Class FileCommandsTests

    Private Shared Function Exists(ByVal file As String) As Boolean
        Return IO.File.Exists(file.Replace("\", "/"))
    End Function

    <Fact>
    Public Sub ArchiveFileIsCopiedMovedRenamedAndDeleted()
        Dim dir As String = OpenTests.MakeTree()
        Dim archive As String = OpenTests.MakeZip(dir)
        IO.Directory.CreateDirectory((dir & "\to").Replace("\", "/"))
        Dim browser As New _ArchiveBrowser
        Using New CreateTests.Dialogs
            browser.CopyArchive(archive, dir & "\to\copy.zip")
            Assert.True(Exists(dir & "\to\copy.zip"))
            Assert.False(browser.MoveArchive(archive, dir & "\missing\a.zip"))
            Assert.True(Exists(archive))
            Assert.True(browser.MoveArchive(archive, dir & "\to\a.zip"))
            browser.RenameArchive(dir & "\to\a.zip", dir & "\to\b.zip")
            Assert.True(Exists(dir & "\to\b.zip") And Not Exists(archive))
            Assert.True(browser.DeleteArchive(dir & "\to\b.zip"))
            Assert.False(Exists(dir & "\to\b.zip"))
        End Using
        browser.Dispose()
    End Sub

    <Fact>
    Public Sub ArchivePickedInTheOpenDialogKeepsItsFolderForPropertiesAndRename()
        Dim dir As String = OpenTests.MakeTree()
        Dim archive As String = OpenTests.MakeZip(dir)
        Using boxes As New CreateTests.Dialogs
            Dim main As New frmMain
            main.Show()
            ModuleGUI.ActiveArchive.ArchiveNameProperty = archive.Replace("\", "/")
            main.GoToFinalizeOpen()
            Assert.Equal("File location: " & dir, New ArchivePropertiesForm().lbFileLocation.Text)
            boxes.Fill = Function(f)
                             If TypeOf f IsNot RenameArchiveDialog Then Return False
                             CType(f, RenameArchiveDialog).txtNewName.Text = "renamed"
                             CType(f, RenameArchiveDialog).bOk.PerformClick()
                             Return True
                         End Function
            main.MenuFileRename.PerformClick()
            Assert.True(Exists(dir & "\renamed.zip") And Not Exists(archive))
            main.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub FavouriteFolderIsAddedListedAndDeleted()
        Dim dir As String = OpenTests.MakeTree()
        OpenTests.MakeZip(dir)
        Registry.CurrentUser.CreateSubKey("Software\LS_Archiver\Favorites").Close()
        For Each folder As String In {dir & "\gone", dir}
            Dim add As New AddToFavorites(False)
            add.Show()
            add.txtAdd.Text = folder
            add.txtDescription.Text = "tests"
            add.btnOK.PerformClick()
        Next

        Dim favourites As New FavouriteFoldersForm
        ' The folder that is gone must not stop the form from loading.
        Dim failure As Exception = Nothing
        Dim record As New Threading.ThreadExceptionEventHandler(Sub(o, ev) failure = ev.Exception)
        AddHandler Application.ThreadException, record
        favourites.Show()
        RemoveHandler Application.ThreadException, record
        Assert.Null(failure)
        Assert.Contains(favourites.ResultList.Items.Cast(Of ListViewItem), Function(i) i.SubItems(1).Text & i.Text = dir & "\a.zip")
        favourites.Dispose()

        Dim edit As New EditFavorites
        edit.Show()
        edit.ShowFavorites()
        Dim row As ListViewItem = edit.lvEdit.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = dir)
        Assert.Equal("tests", row.SubItems(1).Text)
        row.Selected = True
        edit.lvEdit.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = dir & "\gone").Selected = True
        edit.btnDelete.PerformClick()
        edit.ShowFavorites()
        Assert.DoesNotContain(edit.lvEdit.Items.Cast(Of ListViewItem), Function(i) i.Text.StartsWith(dir))
        edit.Dispose()
    End Sub

    ' Find Archives as it is used: Options (this folder, hidden folders or not), then OK.
    Private Shared Function Find(ByVal dir As String, ByVal hidden As Boolean) As String()
        Dim form As New FindArchivesForm
        form.Show()
        Dim answered As Boolean = False
        ' The browse button's dialog is answered by a later tick, so the clicks run after this one.
        Dim answer As Func(Of Form, Boolean) = Function(f)
                                                   Dim options As SearchOptionsForm = TryCast(f, SearchOptionsForm)
                                                   If options Is Nothing Or answered Then Return answered
                                                   answered = True
                                                   options.rbSpecificFolder.Checked = True
                                                   options.cbHidden.Checked = hidden
                                                   options.BeginInvoke(New MethodInvoker(Sub()
                                                                                             options.bBrowse.PerformClick()
                                                                                             options.bOk.PerformClick()
                                                                                         End Sub))
                                                   Return True
                                               End Function
        Using New CreateTests.Dialogs With {.Folder = dir, .Fill = answer}
            form.bOptions.PerformClick()
        End Using
        form.cbExtensions.Text = "*.zip"
        form.bOk.PerformClick()
        Dim until As Date = Now.AddSeconds(30)
        While form.SearchStatus.Panels(1).Text <> "Search finished" And Now < until
            Application.DoEvents()
        End While
        Dim found() As String = form.lwResults.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text & i.Text).ToArray()
        form.Dispose()
        Return found
    End Function

    <Fact>
    Public Sub FindArchivesListsTheArchivesOfAFolderAndHiddenOnesOnlyWhenAsked()
        Dim dir As String = OpenTests.MakeTree()
        OpenTests.MakeZip(dir)
        IO.Directory.CreateDirectory((dir & "\.hidden").Replace("\", "/"))
        IO.File.Copy((dir & "\a.zip").Replace("\", "/"), (dir & "\.hidden\h.zip").Replace("\", "/"))
        Assert.Equal({dir.Replace("\", "/") & "\a.zip"}, Find(dir, False))
        Assert.Equal(2, Find(dir, True).Length)
        ' Scanning a drive with none picked, or a folder with none browsed: the options stay open.
        Dim options As New SearchOptionsForm(New _ArchiveSearcher)
        options.Show()
        options.rbScanDrive.Checked = True
        options.bOk.PerformClick()
        options.rbSpecificFolder.Checked = True
        options.bOk.PerformClick()
        Assert.False(options.IsDisposed)
        options.Dispose()
    End Sub

    <Fact>
    Public Sub ShortcutAndMailCarryTheArchive()
        Dim dir As String = OpenTests.MakeTree()
        Dim archive As String = OpenTests.MakeZip(dir)
        Dim browser As New _ArchiveBrowser
        browser.CreateShortCut(dir & "\src\a.zip", archive)
        Assert.Contains(archive.Replace("\", "/"), IO.File.ReadAllText(dir.Replace("\", "/") & "/src/a.lnk"))
        browser.Dispose()

        Dim outbox As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Outbox")
        Dim before As Integer = If(IO.Directory.Exists(outbox), IO.Directory.GetFiles(outbox).Length, 0)
        Dim m As New Mapi
        Assert.True(m.Logon(IntPtr.Zero))
        m.Reset()
        m.Attach(archive)
        Assert.Equal(0, m.Send("LS Archiver", "", True))
        m.Logoff()
        Dim mails() As String = IO.Directory.GetFiles(outbox)
        Assert.Equal(before + 1, mails.Length)
        Assert.Contains(mails, Function(f) IO.File.ReadAllText(f).Contains("filename=""a.zip"""))
    End Sub

    <Fact>
    Public Sub ConfigurationIsAppliedAndHoldsAfterARestart()
        ModuleGUI.iniFilePath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "load.ini")
        ModuleGUI.loadDefaultIniFile()
        Dim main As New frmMain
        main.configForm = New ConfigurationForm
        main.configForm.LoadFromFile()
        main.configForm.Show()
        main.configForm.chkGrid.Checked = False
        main.configForm.clbColumns.SetItemChecked(6, False)
        main.configForm.cmbToolBarPos.SelectedIndex = 2
        main.configForm.btnOk.PerformClick()
        Assert.False(main.ArchiveFilesList.GridLines)
        Assert.Equal(DockStyle.Left, main.MainToolbar.Dock)
        main.Dispose()

        main = New frmMain
        Assert.False(main.ArchiveFilesList.GridLines)
        Assert.Equal(DockStyle.Left, main.MainToolbar.Dock)
        Assert.Equal(8, main.ArchiveFilesList.Columns.Count)
        main.Dispose()
        ModuleGUI.loadDefaultIniFile()
    End Sub

    <Fact>
    Public Sub ShellMenuAndAssociationsAreWrittenAndRemoved()
        Main.InstallShellMenu()
        Main.AssociateFileFormats(New Dictionary(Of String, Boolean) From {{"zip", True}})
        Assert.NotNull(Registry.ClassesRoot.OpenSubKey("Applications\Archiver.exe\shell\open\command"))
        Assert.Contains(" lseh", Registry.ClassesRoot.OpenSubKey("LSARCH\shell\lseh\command").GetValue(""))
        Assert.Equal("LSARCH", Registry.ClassesRoot.OpenSubKey(".zip").GetValue(""))

        Main.UninstallShellMenu()
        Main.AssociateFileFormats(New Dictionary(Of String, Boolean))
        Assert.Null(Registry.ClassesRoot.OpenSubKey("Applications\Archiver.exe"))
        Assert.Null(Registry.ClassesRoot.OpenSubKey("LSARCH"))
        Assert.Null(Registry.ClassesRoot.OpenSubKey(".zip").GetValue(""))
    End Sub

End Class
