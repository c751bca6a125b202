' The main window of an archive browser. It creates, opens, moves, copies, renames, deletes, mails
' and lists archive files, and shows their entries in the ArchiveFilesList ListView. Most menu and
' toolbar actions go through the GoTo helpers. Opening sets
' ModuleGUI.ActiveArchive.ArchiveNameProperty and then calls GoToFinalizeOpen, which relists
' through ListAllArchiveFiles; the _ArchiveBrowser then raises GotAFile once for each entry and
' ArchiveScanned when it is done. EnableArchColumns is shared state: it decides both which columns
' SetArchiveView creates and which subitems Browser_GotAFile adds, so the two stay aligned.
' Settings from the INI file are applied by ApplicationConfig command objects that are executed
' against this form.
Option Strict Off
Option Explicit On
Public Class frmMain

    ''' <summary>
    ''' InitializeComponent has to run before LoadSettings, because the settings commands act on
    ''' controls it creates. EnableArchColumns gets nine flags (indexes 0 to 8), and all of them
    ''' start True, because LoadSettings only ever switches columns off.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'Required by the Windows Form Designer
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        'Load archive enabled columns
        ReDim EnableArchColumns(8)
        'Name
        EnableArchColumns(0) = True
        'Type
        EnableArchColumns(1) = True
        'Modified
        EnableArchColumns(2) = True
        'Size
        EnableArchColumns(3) = True
        'Ratio
        EnableArchColumns(4) = True
        'Packed
        EnableArchColumns(5) = True
        'Attributes
        EnableArchColumns(6) = True
        'CRC
        EnableArchColumns(7) = True
        'Path
        EnableArchColumns(8) = True

        'load settings
        LoadSettings()

    End Sub

    ''' <summary>
    ''' Runs the registration check. It decodes the embedded code with Dec and gives the name,
    ''' version and code to the lock object. It then asks for the status and shows frmStatus modally
    ''' for any status other than exactly "Registered".
    ''' </summary>
    Public Sub Trialware()
        Dim softwareCode As String = "386.391.2CB.21B.210.226.23C.294.386.391.2CB.339.457.533.3B2.42B.4A4.507.457.2AA.294.34F.4C5.44C.507.4A4.507.4F1.2AA.51D.4DB.302.268.318.436.2EC.323.2CB.4A4.302.39C.53E.3C8.344.2F7.4D0.44C.53E.4D0.42B.42B.507.48E.318.3C8.4D0.247.4BA.3D3.323.34F.273.37B.365.365.32E.48E.273.2CB.2E1.3BD.478.32E.42B.2E1.53E.323.2E1.44C.499.4FC.231.37B.4E6.318.344.205.4A4.370.4AF.4A4.4F1.302.2CB.344.386.4D0.344.35A.44C.533.344.4AF.3A7.528.3C8.4E6.3A7.226.2F7.2E1.51D.53E.370.205.37B.436.370.4A4.44C.268.231.365.2F7.441.4C5.1D9.344.4F1.51D.441.268.457.205.4DB.528.3D3.499.30D.205.3C8.205.478.462.4A4.21B.4F1.226.457.441.436.391.2CB.51D.273.391.2CB.34F.4D0.46D.46D.339.4A4.2CB.2CB.323.2E1.483.302.226.2D6.3DE.462.3C8.483.23C.533.512.51D.32E.46D.53E.370.4AF.21B.391.4AF.34F.318.3B2.370.391.4FC.3DE.370.30D.273.4F1.4A4.268.29F.294.205.34F.4C5.44C.507.4A4.507.4F1.2AA.294.2F7.528.4D0.4C5.4BA.457.4BA.4FC.2AA.2CB.37B.2CB.2D6.294.205.2F7.528.4D0.4C5.4BA.457.4BA.4FC.2AA.294.205.386.391.2CB.339.457.533.3B2.42B.4A4.507.457.2AA"
        ' The literal is stored in encoded form, so it must go through Dec before it is handed to
        ' the lock object.
        softwareCode = Dec(softwareCode)
        masterLock = New NETLock.Master
        masterLock.SoftwareName = "LS Archiver"
        masterLock.SoftwareVersion = "2.1"
        masterLock.SoftwareCode = softwareCode
        ' GetRegistrationStatus fills strRegStatus, which the next line reads. Under the default
        ' binary comparison, the match is case-sensitive.
        masterLock.GetRegistrationStatus()
        If masterLock.strRegStatus <> "Registered" Then
            Dim statusForm As New frmStatus(masterLock)
            statusForm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Splits the text on dots and reads each piece as hexadecimal through the "&amp;h" prefix.
    ''' Each value is divided by 11 and the result is turned into one character with Chr. The
    ''' characters are appended in input order, and the input itself is left unchanged even though
    ''' it is passed ByRef.
    ''' </summary>
    Public Function Dec(ByRef strdata As String) As String
        Dim parts() As String
        parts = Split(strdata, ".")
        Dim result As String
        Dim i As Integer
        Dim decoded As String
        For i = LBound(parts) To UBound(parts)
            ' The inner CInt parses the hex text. The division gives a Double, and the outer CInt
            ' rounds it back to an Integer for Chr.
            decoded &= Chr(CInt(CInt("&h" & parts(i)) / 11))
        Next
        result = decoded
        Return result
    End Function

#Region "Variables"
    ''' <summary>
    ''' Holds one flag per column in a fixed order: 0 Name, 1 Type, 2 Modified, 3 Size, 4 Ratio, 5
    ''' Packed, 6 Attributes, 7 CRC, 8 Path. SetArchiveView, Browser_GotAFile and the
    ''' ArchiveFilesColumnCmd indexes in LoadSettings all rely on this order.
    ''' </summary>
    Friend EnableArchColumns() As Boolean
    ''' <summary>
    ''' Declared WithEvents so that its CorruptArchive, ArchiveScanned and GotAFile events reach the
    ''' handlers further down.
    ''' </summary>
    Private WithEvents Browser As New _ArchiveBrowser

    Private WithEvents browseDialog As System.Windows.Forms.FolderBrowserDialog
    Private WithEvents renameDialog As RenameArchiveDialog
    Private WithEvents selectDialog As FindFilesInArchiveForm
    Private WithEvents openDialog As System.Windows.Forms.OpenFileDialog
    Private WithEvents pwdForm As PasswordField
    Private WithEvents deleteform As DeleteOptionsForm
    Private WithEvents favouriteFoldersDialog As FavouriteFoldersForm
    Private WithEvents FindArchivesForm As FindArchivesForm
    Private WithEvents openSubmenu As New ContextMenu
    Private WithEvents subMenuItem As MenuItem
    Private ListThread As System.Threading.Thread
    ''' <summary>
    ''' A value of -1 means no column has been sorted yet, so the first click on any column starts
    ''' an ascending sort.
    ''' </summary>
    Private sortColumn As Integer = -1
    Private sortByAscending As Boolean = True
    ''' <summary>
    ''' The image index for the next row. Because every row adds exactly one icon to each image
    ''' list, it also equals the number of rows added since the last ListAllArchiveFiles.
    ''' </summary>
    Private fileIndex As Integer
    Private pwd As String
    ''' <summary>
    ''' Together with pwd, this flag lets pwdForm_PasswordOk pass a confirmed password to
    ''' FilesLauncher_OnGetPassword.
    ''' </summary>
    Private askPwd As Boolean = False
    Private iniFileName As String = ModuleGUI.iniFilePath
    Private ini As IniFile
    ''' <summary>
    ''' Each filter is a label|pattern pair. The first entry joins several patterns with semicolons
    ''' so they are offered together.
    ''' </summary>
    Private FileFilters As String = "All archives|*.rar;*.zip;*.cab;*.lha;*.jar;*.arj;*.bz;*.bh;*.gz;*.tar;*.lse|RAR files |*.rar|Zip files |*.zip|LHA files|*.lha|ARJ files|*.arj|JAR files|*.jar|CAB files|*.cab|Black Hole files|*.bh|TAR files|*.tar|G-Zip Files|*.gz|ARC files|*.arc|ZOO files|*.zoo|ACE files|*.ace|LS Archive Encrypted files|*.lse"
    Friend WithEvents configForm As ConfigurationForm
    ''' <summary>
    ''' Declared Friend so that code outside this class can ask for a relist.
    ''' configForm_PerformChanges acts on it and clears it, and LoadSettings also resets it when it
    ''' finishes.
    ''' </summary>
    Friend updateArchiveList As Boolean = False
    Public loadFile As Boolean = False
    Public WithEvents newForm As NewForm
    Private Status As frmStatus
    Private masterLock As NETLock.Master
#End Region
#Region "Menu Events"
    Private Sub MenuFileNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFileNew.Click
        GoToNew()
    End Sub

    Private Sub MenuFileFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFileFind.Click
        FindArchivesForm = New FindArchivesForm
        FindArchivesForm.ShowDialog()
    End Sub

    Private Sub MenuFileRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFileRename.Click
        renameDialog = New RenameArchiveDialog
        renameDialog.ShowDialog()
    End Sub

    Private Sub MenuFileMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFileMove.Click
        Dim moveFolderDialog As New System.Windows.Forms.FolderBrowserDialog
        moveFolderDialog.Description = "Please select a folder to move " & vbLf & "the current archive to."
        Dim result As System.Windows.Forms.DialogResult = moveFolderDialog.ShowDialog()
        If result = DialogResult.OK Then
            ' MoveArchive returns a success flag. The active path is switched to the new folder
            ' plus the short name only when the move succeeds; otherwise the old path stays
            ' listed.
            If Browser.MoveArchive(ModuleGUI.ActiveArchive.ArchiveNameProperty, moveFolderDialog.SelectedPath & "\" & ModuleGUI.ActiveArchive.ArchiveShortNameProperty) Then
                ModuleGUI.ActiveArchive.ArchiveNameProperty = moveFolderDialog.SelectedPath & "\" & ModuleGUI.ActiveArchive.ArchiveShortNameProperty
                SetActiveFilePath()
                ListAllArchiveFiles()
            End If
        End If
    End Sub

    Private Sub MenuFileCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFileCopy.Click
        Dim copyFolderDialog As New System.Windows.Forms.FolderBrowserDialog
        copyFolderDialog.Description = "Please select a folder to copy" & vbLf & "the current archive to."
        Dim result As System.Windows.Forms.DialogResult = copyFolderDialog.ShowDialog()
        If result = DialogResult.OK Then
            ' The copy result is not checked. The active archive stays the original file.
            Browser.CopyArchive(ModuleGUI.ActiveArchive.ArchiveNameProperty, copyFolderDialog.SelectedPath & "\" & ModuleGUI.ActiveArchive.ArchiveShortNameProperty)
        End If
    End Sub

    Private Sub MenuFileDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFileDelete.Click
        ' The view is closed only when DeleteArchive reports success.
        If Browser.DeleteArchive(ModuleGUI.ActiveArchive.ArchiveNameProperty) Then
            ModuleGUI.ActiveArchive.SetAllAttibutes()
            GoToCloseArchive()
        End If
    End Sub

    Private Sub MenuFileFavourite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFileFavourite.Click
        GoToFavorites()
    End Sub

    Private Sub MenuFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFileExit.Click
        ' Disposing the main form closes the window.
        Me.Dispose()
    End Sub

    Private Sub MenuFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFileOpen.Click
        GoToOpen()
    End Sub

    Private Sub MenuFileClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFileClose.Click
        GoToCloseArchive()
    End Sub

    Private Sub MenuFileProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFileProperties.Click
        Dim properties As ArchivePropertiesForm = New ArchivePropertiesForm
        properties.ShowDialog()
    End Sub

    Private Sub MenuFileCreateShortcut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFileCreateShortcut.Click
        Dim shortCutDialog As New System.Windows.Forms.FolderBrowserDialog
        shortCutDialog.Description = "Please select a folder where the shortcut will be created. "
        Dim result As System.Windows.Forms.DialogResult = shortCutDialog.ShowDialog()
        If result = DialogResult.OK Then
            Browser.CreateShortCut(shortCutDialog.SelectedPath & "\" & ModuleGUI.ActiveArchive.ArchiveShortNameProperty, ModuleGUI.ActiveArchive.ArchiveNameProperty)
        End If
    End Sub

    Private Sub MenuEditSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuEditSelect.Click
        SelectAllFiles()
    End Sub

    Private Sub MenuEditInvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuEditInvert.Click
        Dim itemsCount As Integer = ArchiveFilesList.Items.Count
        For i As Integer = 0 To itemsCount - 1
            ' Flips each row's selection one by one, so the selected and unselected rows swap.
            ArchiveFilesList.Items(i).Selected = Not ArchiveFilesList.Items(i).Selected
        Next

    End Sub

    Private Sub MenuEditDeselect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuEditDeselect.Click
        Dim itemsCount As Integer = ArchiveFilesList.Items.Count
        For i As Integer = 0 To itemsCount - 1
            ArchiveFilesList.Items(i).Selected = False
        Next
    End Sub

    Private Sub MenuEditFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim findDialog As FindFilesInArchiveForm = New FindFilesInArchiveForm("Find File")
        findDialog.ShowDialog()
    End Sub

    Private Sub MenuEditSelectFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuEditShowFiles.Click
        selectDialog = New FindFilesInArchiveForm("Select Files")
        selectDialog.ShowDialog()
    End Sub

    Private Sub MenuViewToolBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuViewToolBar.Click
        ' The menu's current Checked state is inverted and passed in. The command is applied to
        ' this form with execute, written out with saveChanges and then disposed, in that order.
        Dim cmd As New ApplicationConfig.ToolBarCmd(Not MenuViewToolBar.Checked)
        cmd.execute(Me)
        cmd.saveChanges()
        cmd.dispose()
    End Sub

    Private Sub MenuViewStatusBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuViewStatusBar.Click
        Dim cmd As New ApplicationConfig.StatusBarCmd(Not MenuViewStatusBar.Checked)
        cmd.execute(Me)
        cmd.saveChanges()
        cmd.dispose()
    End Sub

    Private Sub MenuViewDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuViewDetails.Click
        ' The same execute, saveChanges and Dispose sequence is used for each of the four view
        ' styles.
        Dim cmd As New ApplicationConfig.ListViewCmd(View.Details)
        cmd.execute(Me)
        cmd.saveChanges()
        cmd.Dispose()
    End Sub

    Private Sub MenuViewList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuViewList.Click
        Dim cmd As New ApplicationConfig.ListViewCmd(View.List)
        cmd.execute(Me)
        cmd.saveChanges()
        cmd.Dispose()
    End Sub

    Private Sub MenuViewSmallIcons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuViewSmallIcons.Click
        Dim cmd As New ApplicationConfig.ListViewCmd(View.SmallIcon)
        cmd.execute(Me)
        cmd.saveChanges()
        cmd.Dispose()
    End Sub

    Private Sub MenuViewLargeIcons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuViewLargeIcons.Click
        Dim cmd As New ApplicationConfig.ListViewCmd(View.LargeIcon)
        cmd.execute(Me)
        cmd.saveChanges()
        cmd.Dispose()
    End Sub

    Private Sub MenuActionsDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuActionsDelete.Click
        GoToDelete()
    End Sub

    Private Sub MenuActionsAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuActionsAdd.Click
        GoToAdd()
    End Sub

    Private Sub MenuActionsExtract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GoToExtract()
    End Sub

    Private Sub MenuToolsEncode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuToolsEncode.Click
        Dim encodeForm As New EncodeFilesForm
        encodeForm.ShowDialog()
    End Sub

    Private Sub MenuToolsConvertArchive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuToolsConvertArchive.Click
        ' The second argument differs per menu item: 1 goes with the merge title, 2 with the
        ' convert title and 3 with the SFX title.
        Dim convertForm As New MergeFilesForm("Convert archive...", 2)
        convertForm.ShowDialog()
    End Sub

    Private Sub MenuToolMergeMultiVolume_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuToolMergeMultiVolume.Click
        Dim mergeForm As New MergeFilesForm("Merge Multi-Volume Archive...", 1)
        mergeForm.ShowDialog()
    End Sub

    Private Sub MenuToolsMultiExtract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuToolsMultiExtract.Click
        Dim multiExtractForm As New MultiExtractForm
        multiExtractForm.ShowDialog()
    End Sub

    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        Dim mergeForm As New MergeFilesForm("Creating SFX...", 3)
        mergeForm.ShowDialog()
    End Sub

    Private Sub MenuOptionsConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuOptionsConfig.Click
        ' Assigned to the WithEvents field so that PerformChanges is handled while the dialog is
        ' open. LoadFromFile runs before ShowDialog so the dialog shows the stored values, and
        ' Update repaints the form afterwards.
        configForm = New ConfigurationForm
        configForm.LoadFromFile()
        configForm.ShowDialog()
        configForm.Dispose()
        Me.Update()
    End Sub
#End Region
#Region "Functions"
    ''' <summary>
    ''' Creates newForm before asking for a path, so its CreationConfirmed and CreationCanceled
    ''' events are wired up. On OK, any existing file at the chosen path is deleted first, so the
    ''' archive starts from nothing. The active name is then set, the archive parameters are applied
    ''' and newForm is shown; its events then lead to GoToFinalizeNew or GoToCloseArchive. If the
    ''' save dialog is cancelled, nothing else happens.
    ''' </summary>
    Private Sub GoToNew()
        Dim result As System.Windows.Forms.DialogResult
        Dim saveArchiveDialog As New System.Windows.Forms.SaveFileDialog
        newForm = New NewForm(True)
        saveArchiveDialog.Filter = "ZIP file|*.zip|LHA file|*.lha|CAB file|*.cab|BH (BlackHole) file|*.bh|TAR |*.tar|GZip|*.gz|JAR|*.jar"
        saveArchiveDialog.Title = "New Archive..."
        With saveArchiveDialog
            .RestoreDirectory = True
        End With
        result = saveArchiveDialog.ShowDialog()
        If result = DialogResult.OK Then
            ModuleGUI.DeleteF(saveArchiveDialog.FileName)
            ModuleGUI.ActiveArchive.ArchiveNameProperty = saveArchiveDialog.FileName
            Dim dotIndex As Integer = saveArchiveDialog.FileName.LastIndexOf(".")
            Browser.SetArchiveParameters()
            newForm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Resets the view path to the archive root before listing, then enables every action, file and
    ''' edit command. StoredFilesProperty is cleared after the listing.
    ''' </summary>
    Private Sub GoToFinalizeNew()
        Browser.SetViewPath("")
        SetActiveFilePath()
        ListAllArchiveFiles()
        EnableActionButtons(True, True, True)
        EnableFileButtons(True)
        EnableEditButtons(True)
        Browser.SetViewPath("")
        ModuleGUI.ActiveArchive.StoredFilesProperty = ""
    End Sub

    Private Sub GoToExtract()
        ' Passes the full archive path together with the entries returned by GetSelectedItems.
        Dim extractForm As New ExtractForm(ModuleGUI.ActiveArchive.ArchiveNameProperty, GetSelectedItems())
        extractForm.ShowDialog()
        extractForm.Dispose()
    End Sub

    ''' <summary>
    ''' The open itself happens in openDialog_FileOk, which fires while ShowDialog is still running.
    ''' This method only shows the dialog and disposes it afterwards.
    ''' </summary>
    Private Sub GoToOpen()
        openDialog = New System.Windows.Forms.OpenFileDialog
        openDialog.Filter = FileFilters
        openDialog.FilterIndex = 0
        openDialog.ShowDialog()
        openDialog.Dispose()
    End Sub

    ''' <summary>
    ''' The caller must have set ActiveArchive.ArchiveNameProperty beforehand. The view path is
    ''' reset to the root before listing, and ArchiveTypeProperty is read after SetArchiveParameters
    ''' has run. For example, "zip" enables add, extract and delete, while "rar" falls to Case Else
    ''' and enables only extract. The opened path is then added to the drop-down menu of toolbar
    ''' button 1.
    ''' </summary>
    Public Sub GoToFinalizeOpen()
        If Browser.IsArchiveValid Then

            Browser.SetViewPath("")
            StatusBar.Panels(0).Text = "Scanning..."
            EnableFileButtons(True)
            EnableEditButtons(True)
            SetActiveFilePath()
            ListAllArchiveFiles()
            Browser.SetArchiveParameters()
            Select Case ModuleGUI.ActiveArchive.ArchiveTypeProperty
                Case "zip", "lha", "bh", "gz", "jar", "tar"
                    EnableActionButtons(True, True, True)
                Case Else
                    EnableActionButtons(False, True, False)
            End Select

            MainToolbar.Buttons(1).DropDownMenu = GetOpenSubMenu()
        Else
            ' Shown when IsArchiveValid is false. In that case nothing is listed and no buttons
            ' change.
            MsgBox("The archive you are trying to open seems to corrupted", MsgBoxStyle.Exclamation, "Opening archive...")
        End If
    End Sub

    ''' <summary>
    ''' Disables the action, edit and file commands, empties the list and rebuilds the column
    ''' headers. ActiveArchive.ArchiveNameProperty is left as it was.
    ''' </summary>
    Private Sub GoToCloseArchive()
        EnableActionButtons(False, False, False)
        EnableEditButtons(False)
        EnableFileButtons(False)
        ClearFileList()
        SetArchiveView()
        SetActiveFilePath("Select a file.")
        StatusBar.Panels(0).Text = ""
        StatusBar.Panels(1).Text = "Select New to create new or Open to open an archive."
    End Sub

    ''' <summary>
    ''' The NewForm(False) here is local, so its events are not handled. The list is refreshed after
    ''' the dialog closes, whatever the outcome.
    ''' </summary>
    Private Sub GoToAdd()
        Dim addForm As NewForm = New NewForm(False)
        addForm.ShowDialog()
        ListAllArchiveFiles()
    End Sub

    Private Sub GoToDelete()
        ' Kept in the WithEvents field so that its FilesDeleted event triggers a relist.
        deleteform = New DeleteOptionsForm(GetSelectedItems())
        deleteform.ShowDialog()
    End Sub

    Private Sub GoToEncrypt()
        Dim encryptForm As New EncryptArchiveForm
        encryptForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Requires a focused row. A directory or the ".." row navigates: the view path is set to the
    ''' row name plus a backslash and the list is rebuilt, so a folder "docs" gives
    ''' SetViewPath("docs\"). Any other row is launched from inside the archive as the entry's path
    ''' plus its name. Or evaluates both sides, so the Tag is read for ".." rows as well; GotAFile
    ''' always sets it.
    ''' </summary>
    Private Sub GoToLaunchFile()
        If ItemFile(ArchiveFilesList.FocusedItem).GetFileType = "Directory" Or ArchiveFilesList.FocusedItem.SubItems(ColumnName.Index).Text = "..." Then
            Browser.SetViewPath(ArchiveFilesList.FocusedItem.SubItems(ColumnName.Index).Text & "\")
            ListAllArchiveFiles()
        Else
            FilesLauncher.ArchiveFile = ModuleGUI.ActiveArchive.ArchiveNameProperty
            FilesLauncher.Execute(ItemFile(ArchiveFilesList.FocusedItem).GetPath & ArchiveFilesList.FocusedItem.SubItems(0).Text)
        End If
    End Sub

    ''' <summary>
    ''' The archive entry a row was made from, so its type and path can be read whether or not their
    ''' columns are shown.
    ''' </summary>
    Private Function ItemFile(ByVal item As ListViewItem) As FileInfo
        Return CType(item.Tag, FileInfo)
    End Function

    Private Sub GoToFavorites()
        ' Makes sure the Favorites registry key exists before the dialog opens.
        controlFavorites()
        favouriteFoldersDialog = New FavouriteFoldersForm
        favouriteFoldersDialog.ShowDialog()
    End Sub


#End Region
#Region "Toolbar, Browsinglistview and statusbar events"
    Private Sub MainToolbar_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles MainToolbar.ButtonClick
        ' The cases use the button's position in the toolbar. Positions with no case do nothing.
        ' Positions 4, 5 and 6 must match those that EnableActionButtons enables.
        Select Case MainToolbar.Buttons.IndexOf(e.Button)
            Case 0
                GoToNew()
            Case 1
                GoToOpen()
            Case 2
                GoToFavorites()
            Case 4
                GoToAdd()
            Case 5
                GoToExtract()
            Case 6
                GoToDelete()
            Case 8
                GoToEncrypt()
        End Select
    End Sub

    Private Sub ArchiveFilesList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ArchiveFilesList.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Launches only when the list can take focus and has a focused row.
                If ArchiveFilesList.Focus() = True AndAlso Not ArchiveFilesList.FocusedItem Is Nothing Then
                    GoToLaunchFile()
                End If

        End Select
    End Sub

    ''' <summary>
    ''' sortType depends only on the clicked position and is passed to ListItemSorter: 1 for
    ''' positions 3 and 5, 2 for position 2, and 0 otherwise. e.Column counts the columns currently
    ''' shown, so these positions line up with Modified, Size and Packed when columns 0 to 5 are all
    ''' shown.
    ''' </summary>
    Private Sub ArchiveFilesList_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ArchiveFilesList.ColumnClick

        'Determine whether the column is the same as the last column clicked. 
        Dim sortType As Integer = 0

        Select Case e.Column
            Case 3, 5
                sortType = 1
            Case 2
                sortType = 2
        End Select

        ' Clicking the same column again toggles the order. For example, column 3 clicked three
        ' times sorts ascending, then descending, then ascending. A click on a new column always
        ' starts ascending and records that column.
        If e.Column = sortColumn Then
            If sortByAscending Then
                Me.ArchiveFilesList.ListViewItemSorter = New ModuleGUI.ListItemSorter(e.Column, SortOrder.Descending, sortType)
            Else
                Me.ArchiveFilesList.ListViewItemSorter = New ModuleGUI.ListItemSorter(e.Column, SortOrder.Ascending, sortType)
            End If
            sortByAscending = Not sortByAscending
        Else
            sortByAscending = True
            Me.ArchiveFilesList.ListViewItemSorter = New ModuleGUI.ListItemSorter(e.Column, SortOrder.Ascending, sortType)
            sortColumn = e.Column
        End If

        ' Sort reorders the rows with the sorter that was just assigned.
        Me.ArchiveFilesList.Sort()
    End Sub

    Private Sub ArchiveFilesList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ArchiveFilesList.DoubleClick
        GoToLaunchFile()
    End Sub
#End Region
#Region "Various functions"
    ''' <summary>
    ''' Builds the selected entries as in-archive paths: the stored path from the row's Tag plus the
    ''' row's name. The ".." row is skipped. A directory gets "\*.*" appended, so a folder "img"
    ''' under "docs\" becomes "docs\img\*.*". With nothing selected, the result is an empty
    ''' FileArray.
    ''' </summary>
    Private Function GetSelectedItems() As FileArray
        Dim archiveFileList As New FileArray
        Dim fileName As String
        Dim tempFile As FileInfo
        For i As Integer = 0 To ArchiveFilesList.Items.Count - 1
            If ArchiveFilesList.Items(i).Selected = True And ArchiveFilesList.Items(i).SubItems(ColumnName.Index).Text <> "..." Then
                tempFile = New FileInfo
                fileName = ItemFile(ArchiveFilesList.Items(i)).GetPath & ArchiveFilesList.Items(i).SubItems(0).Text
                If ItemFile(ArchiveFilesList.Items(i)).GetFileType = "Directory" Then fileName = fileName & "\*.*"
                tempFile.SetName(fileName)
                archiveFileList.add(tempFile)
            End If
        Next
        Return archiveFileList
    End Function

    Private Sub SelectAllFiles()
        Dim itemsCount As Integer = ArchiveFilesList.Items.Count
        For i As Integer = 0 To itemsCount - 1
            ArchiveFilesList.Items(i).Selected = True
        Next
    End Sub

    Public Sub SetStatusInfo(ByVal value As String)
        ' Panel 1 carries messages, while panel 0 shows scan status and totals.
        StatusBar.Panels(1).Text = value
    End Sub

    Public Sub SetActiveFilePath()
        lActiveFilePath.Text = ModuleGUI.ActiveArchive.ArchiveNameProperty
    End Sub

    Public Sub SetActiveFilePath(ByVal text As String)
        lActiveFilePath.Text = text
    End Sub

    ''' <summary>
    ''' ListView.Clear removes both the rows and the column headers, so the headers are re-added
    ''' here in flag order. A hidden column shifts every later column one position to the left.
    ''' </summary>
    Public Sub SetArchiveView()
        ArchiveFilesList.Clear()

        'From archives...
        If EnableArchColumns(0) = True Then ArchiveFilesList.Columns.Add(ColumnName)
        If EnableArchColumns(1) = True Then ArchiveFilesList.Columns.Add(ColumnType)
        If EnableArchColumns(2) = True Then ArchiveFilesList.Columns.Add(ColumnModified)
        If EnableArchColumns(3) = True Then ArchiveFilesList.Columns.Add(ColumnSize)
        If EnableArchColumns(4) = True Then ArchiveFilesList.Columns.Add(ColumnRatio)
        If EnableArchColumns(5) = True Then ArchiveFilesList.Columns.Add(ColumnPacked)
        If EnableArchColumns(6) = True Then ArchiveFilesList.Columns.Add(ColumnAttributes)
        If EnableArchColumns(7) = True Then ArchiveFilesList.Columns.Add(ColumnCRC)
        If EnableArchColumns(8) = True Then ArchiveFilesList.Columns.Add(ColumnPath)
    End Sub


    ''' <summary>
    ''' SelectedIndices lists positions in ascending order, and each removal moves the later rows up
    ''' by one. Subtracting the count already removed corrects for this: if rows 2 and 5 are
    ''' selected, 2 is removed first and then 5 - 1 = 4.
    ''' </summary>
    Public Sub RemoveSelectedItemsFromList()
        Dim itemToDelete As Integer = 0
        Dim itemsDeleted As Integer = 0
        For Each itemToDelete In ArchiveFilesList.SelectedIndices()
            ArchiveFilesList.Items.RemoveAt(itemToDelete - itemsDeleted)
            itemsDeleted += 1
        Next

    End Sub

    Public Sub ClearFileList()
        ArchiveFilesList.Clear()
        SetArchiveView()
    End Sub

    ''' <summary>
    ''' Lists the open archive again at the current view path. The rows and both icon lists are
    ''' emptied and fileIndex restarts at 0, so each row keeps the icon added with it.
    ''' </summary>
    Public Sub ListAllArchiveFiles()
        ClearFileList()
        imglFilesSmallIcons.Images.Clear()
        imglFilesLargeIcons.Images.Clear()
        fileIndex = 0
        ' The archive is asked for entries only when a name is set, so a closed archive lists
        ' nothing. GetDirectories fills the list through the GotAFile events.
        If ModuleGUI.ActiveArchive.ArchiveNameProperty <> "" Then Browser.GetDirectories()
    End Sub

    ''' <summary>
    ''' Disables the actions and empties the list, but does not change the file or edit commands,
    ''' the path label or the status bar.
    ''' </summary>
    Public Sub CloseArchive()
        EnableActionButtons(False, False, False)
        ClearFileList()
    End Sub

    ''' <summary>
    ''' Keeps at most five recent archives. When five are already there, the oldest (position 0) is
    ''' removed before the new one is appended. Paths are not checked for duplicates, and every
    ''' entry is wired to subMenuItem_Click.
    ''' </summary>
    Public Function GetOpenSubMenu() As ContextMenu
        subMenuItem = New MenuItem(ModuleGUI.ActiveArchive.ArchiveNameProperty, AddressOf subMenuItem_Click)
        If openSubmenu.MenuItems.Count = 5 Then
            openSubmenu.MenuItems.RemoveAt(0)
        End If
        openSubmenu.MenuItems.Add(subMenuItem)
        Return openSubmenu
    End Function

    ''' <summary>
    ''' Applies each stored setting by executing a command on this form. If anything throws, for
    ''' example a non-numeric font size, it loads the default INI file and calls itself once. The
    ''' Static defaultsTried flag stops a second retry if the defaults also fail, and it is reset
    ''' afterwards so a later call can try again.
    ''' </summary>
    Public Sub LoadSettings()
        Static defaultsTried As Boolean = False
        Try
            Dim ini As New IniFile(iniFileName, True)
            Dim cmd As ApplicationConfig.Command
            ' The ViewStyle command always runs, with "true" for a stored value of "2" and "False"
            ' for anything else.
            If ini.GetKeyValue("ViewStyle", "View") = "2" Then
                cmd = New ApplicationConfig.ViewStyleCmd("true")
            Else
                cmd = New ApplicationConfig.ViewStyleCmd("False")
            End If
            cmd.execute(Me)
            If ini.GetKeyValue("StatusBar", "View") = "False" Then
                cmd = New ApplicationConfig.StatusBarCmd(False)
                cmd.execute(Me)
            End If
            If ini.GetKeyValue("ToolBar", "View") = "False" Then
                cmd = New ApplicationConfig.ToolBarCmd(False)
                cmd.execute(Me)
            End If
            cmd = New ApplicationConfig.ShowGridCmd(ini.GetKeyValue("GridLines", "View"))
            cmd.execute(Me)
            cmd = New ApplicationConfig.FullRowCmd(ini.GetKeyValue("FRowSelect", "View"))
            cmd.execute(Me)
            Dim tmp As String
            tmp = ini.GetKeyValue("BrowsingView", "View")
            ' A BrowsingView value other than 1 to 4 leaves cmd holding the FullRowCmd, which the
            ' next execute then runs a second time.
            If tmp = "1" Then
                cmd = New ApplicationConfig.ListViewCmd(View.LargeIcon)
            ElseIf tmp = "2" Then
                cmd = New ApplicationConfig.ListViewCmd(View.SmallIcon)
            ElseIf tmp = "3" Then
                cmd = New ApplicationConfig.ListViewCmd(View.List)
            ElseIf tmp = "4" Then
                cmd = New ApplicationConfig.ListViewCmd(View.Details)
            End If
            cmd.execute(Me)
            ' The font name, size and style come from three separate keys. CSng and CInt throw on
            ' text that is not numeric, which sends control to the Catch block.
            cmd = New ApplicationConfig.ListStyleCmd(New Font(ini.GetKeyValue("Font", "View"), CSng(ini.GetKeyValue("Size", "View")), CInt(ini.GetKeyValue("Style", "View")), GraphicsUnit.Point))
            cmd.execute(Me)
            cmd = New ApplicationConfig.ToolBarPosCmd(Convert.ToInt32(ini.GetKeyValue("TAlignment", "ToolBar")))
            cmd.execute(Me)
            ' Only the exact text "False" hides a column; any other value leaves it on. Name, at
            ' index 0, has no key and is always shown.
            If ini.GetKeyValue("Type", "View") = "False" Then
                cmd = New ApplicationConfig.ArchiveFilesColumnCmd(1, False)
                cmd.execute(Me)
            End If
            If ini.GetKeyValue("Modified", "View") = "False" Then
                cmd = New ApplicationConfig.ArchiveFilesColumnCmd(2, False)
                cmd.execute(Me)
            End If
            If ini.GetKeyValue("ColSize", "View") = "False" Then
                cmd = New ApplicationConfig.ArchiveFilesColumnCmd(3, False)
                cmd.execute(Me)
            End If
            If ini.GetKeyValue("Ratio", "View") = "False" Then
                cmd = New ApplicationConfig.ArchiveFilesColumnCmd(4, False)
                cmd.execute(Me)
            End If
            If ini.GetKeyValue("Packed", "View") = "False" Then
                cmd = New ApplicationConfig.ArchiveFilesColumnCmd(5, False)
                cmd.execute(Me)
            End If
            If ini.GetKeyValue("Attributes", "View") = "False" Then
                cmd = New ApplicationConfig.ArchiveFilesColumnCmd(6, False)
                cmd.execute(Me)
            End If
            If ini.GetKeyValue("CRC", "View") = "False" Then
                cmd = New ApplicationConfig.ArchiveFilesColumnCmd(7, False)
                cmd.execute(Me)
            End If
            If ini.GetKeyValue("Path", "View") = "False" Then
                cmd = New ApplicationConfig.ArchiveFilesColumnCmd(8, False)
                cmd.execute(Me)
            End If
        Catch ex As Exception
            MsgBox("LS Archiver failed to load the sonfiguration." & vbLf & "Trying to load defaults", MsgBoxStyle.Information, "Failed to load configurations")
            If Not defaultsTried Then
                defaultsTried = True
                ModuleGUI.loadDefaultIniFile()
                LoadSettings()
                defaultsTried = False
            End If
        End Try
        ' Cleared here so that a relist request from the settings just applied does not carry over
        ' to a later configForm_PerformChanges.
        updateArchiveList = False
    End Sub
#End Region
#Region "Form Events"
    ''' <summary>
    ''' Fires before ShowDialog returns. It stores the chosen path and finishes the open while the
    ''' dialog call in GoToOpen is still running.
    ''' </summary>
    Private Sub openDialog_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles openDialog.FileOk
        ModuleGUI.ActiveArchive.ArchiveNameProperty = openDialog.FileName
        openDialog.Dispose()
        GoToFinalizeOpen()
    End Sub

    Private Sub newForm_CreationConfirmed() Handles newForm.CreationConfirmed
        GoToFinalizeNew()
    End Sub

    Private Sub newForm_CreationCanceled() Handles newForm.CreationCanceled
        GoToCloseArchive()
    End Sub

    ''' <summary>
    ''' Rebuilds the full path as the current folder plus the new name plus the archive type. For
    ''' "C:\a\b.zip" and the new name "c", the index is 5 and the result is "C:\a\c.zip". The active
    ''' name and the listing then follow the new path.
    ''' </summary>
    Private Sub renameDialog_RenameArchive(ByVal newName As String) Handles renameDialog.RenameArchive
        Dim newFileName As String
        Dim index As Integer = ModuleGUI.ActiveArchive.ArchiveNameProperty.LastIndexOf("\") + 1
        newFileName = ModuleGUI.ActiveArchive.ArchiveNameProperty.Substring(0, index) + newName + "." + ModuleGUI.ActiveArchive.ArchiveTypeProperty

        Browser.RenameArchive(ModuleGUI.ActiveArchive.ArchiveNameProperty, newFileName)
        ModuleGUI.ActiveArchive.ArchiveNameProperty = newFileName
        SetActiveFilePath()
        ListAllArchiveFiles()
    End Sub

    Private Sub Browser_CorruptArchive() Handles Browser.CorruptArchive
        MsgBox("The archive seems to be corrupted or invalid.", MsgBoxStyle.Information, "Ls Archiver")
        ' Closing the view here leaves the list and buttons in their closed state after a failed
        ' scan.
        GoToCloseArchive()
    End Sub

    Private Sub Browser_ArchiveScanned() Handles Browser.ArchiveScanned
        ' The total counts every row in the list, including a ".." row if there is one.
        StatusBar.Panels(0).Text = "Total: " & Convert.ToString(ArchiveFilesList.Items.Count) & " items."
        SetStatusInfo("Finished uploading.")
    End Sub

    ''' <summary>
    ''' Called once per entry during a scan. One icon is added to each image list before the row, so
    ''' fileIndex is both the new row's image index and the running count. Directories and ".." use
    ''' the stock folder images. Other entries take the icon for the text from their last dot, so
    ''' "report.tar.gz" gives ".gz". A name with no dot, or whose only dot is its first character,
    ''' gets a fixed placeholder extension instead.
    ''' </summary>
    Private Sub Browser_GotAFile(ByVal file As FileInfo) Handles Browser.GotAFile
        Dim iconIndex As Integer = file.GetName().LastIndexOf(".")
        Dim tmpList As ListViewItem
        If file.GetFileType = "Directory" Or file.GetName = "..." Then
            imglFilesSmallIcons.Images.Add(tempImages.Images(0))
            imglFilesLargeIcons.Images.Add(tempImages.Images(1))
        Else

            Dim fileext As String
            If iconIndex > 0 Then
                fileext = file.GetName().Substring(iconIndex)
            Else
                fileext = ".btgftr"
            End If
            imglFilesSmallIcons.Images.Add(ModuleGUI.clsIcon.GetDefaultIcon(fileext, ModuleGUI.clsIcon.IconSize.SmallIcon, ""))
            imglFilesLargeIcons.Images.Add(ModuleGUI.clsIcon.GetDefaultIcon(fileext, ModuleGUI.clsIcon.IconSize.LargeIcon, ""))
        End If
        tmpList = New ListViewItem(file.GetName(), fileIndex)
        ' The entry is kept in the row's Tag, so ItemFile can read its type and path even when
        ' those columns are hidden.
        tmpList.Tag = file

        ' Subitems are appended in the same flag order that SetArchiveView uses for the headers,
        ' so each value lands under its own column.
        If EnableArchColumns(1) = True Then tmpList.SubItems.Add(file.GetFileType)
        If EnableArchColumns(2) = True Then tmpList.SubItems.Add(file.GetModified)
        If EnableArchColumns(3) = True Then tmpList.SubItems.Add(file.GetUnpackedSize)
        If EnableArchColumns(4) = True Then tmpList.SubItems.Add(file.GetRatio & " %")
        If EnableArchColumns(5) = True Then tmpList.SubItems.Add(file.GetPackedSize)
        If EnableArchColumns(6) = True Then tmpList.SubItems.Add(file.GetAttribute)
        If EnableArchColumns(7) = True Then tmpList.SubItems.Add(file.GetCrc)
        If EnableArchColumns(8) = True Then tmpList.SubItems.Add(file.GetPath)
        ' Encrypted entries are shown with an underlined copy of the list's font.
        If file.GetEncrypted = True Then
            tmpList.Font() = New Font(ArchiveFilesList.Font.Name, ArchiveFilesList.Font.Size, FontStyle.Underline)
        End If
        ArchiveFilesList.Items.Add(tmpList)
        fileIndex += 1
    End Sub

    ''' <summary>
    ''' Shows PasswordField modally. If it raises PasswordOk, pwd and askPwd are set before
    ''' ShowDialog returns, and the password is handed to the launcher. The flag is then cleared so
    ''' a later prompt cannot reuse it. If the user does not confirm, e.password is left untouched.
    ''' </summary>
    Private Sub FilesLauncher_OnGetPassword(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IZipRunXEvents_OnGetPasswordEvent) Handles FilesLauncher.OnGetPassword
        pwdForm = New PasswordField
        pwdForm.ShowDialog()
        If askPwd = True Then
            e.password = pwd
            askPwd = False
        End If
    End Sub

    Private Sub pwdForm_PasswordOk(ByVal pass As String) Handles pwdForm.PasswordOk
        pwd = pass
        askPwd = True
    End Sub

    ''' <summary>
    ''' Runs the changed commands in list order. If any of them requested it, the list is rebuilt
    ''' once at the end instead of after each command.
    ''' </summary>
    Private Sub configForm_PerformChanges(ByVal changes As ApplicationConfig.CommandList) Handles configForm.PerformChanges
        Dim currentCmd As ApplicationConfig.Command
        For i As Integer = 0 To changes.getSize - 1
            currentCmd = changes.getCmd(i)
            currentCmd.execute(Me)
        Next
        If updateArchiveList Then
            ListAllArchiveFiles()
            updateArchiveList = False
        End If

    End Sub

    ''' <summary>
    ''' Removes all spaces and splits the pattern on commas. If the raw input starts with "*", rows
    ''' are matched by extension: the text from the row's last dot must equal the text from the
    ''' pattern's last dot, and rows without a dot are skipped. For example, "*.txt, *.doc" selects
    ''' "a.txt" and "b.doc". Otherwise each name must match a row's text exactly. Matching rows are
    ''' added to the current selection.
    ''' </summary>
    Private Sub selectDialog_ShowByName(ByVal name As String) Handles selectDialog.ShowByName
        Dim i, j As Integer
        Dim names() As String
        Dim nameToFind As String
        Dim trimmedName As String = name.Replace(" ", "")
        names = System.Text.RegularExpressions.Regex.Split(trimmedName, ",")
        For i = 0 To ArchiveFilesList.Items.Count - 1
            For j = 0 To names.Length - 1
                nameToFind = ArchiveFilesList.Items(i).SubItems(0).Text
                If nameToFind.LastIndexOf(".") = -1 And name(0) = "*" Then Continue For
                If name(0) = "*" Then
                    If nameToFind.Substring(nameToFind.LastIndexOf(".")) = names(j).Substring(names(j).LastIndexOf(".")) Then ArchiveFilesList.Items(i).Selected = True
                Else
                    If nameToFind = names(j) Then ArchiveFilesList.Items(i).Selected = True
                End If
            Next
        Next
    End Sub

    Private Sub selectDialog_SelectAll() Handles selectDialog.SelectAll
        SelectAllFiles()
    End Sub

    ''' <summary>
    ''' Reads subitem 3 as an integer and skips rows whose text is a single space. The type selects
    ''' the comparison: -1 means equal to, 0 greater than and 1 less than. For example, size 100
    ''' with type 0 selects a row showing 150.
    ''' </summary>
    Private Sub selectDialog_ShowBySize(ByVal size As Integer, ByVal type As Integer) Handles selectDialog.ShowBySize
        For i As Integer = 0 To ArchiveFilesList.Items.Count - 1
            If ArchiveFilesList.Items(i).SubItems(3).Text = " " Then Continue For
            Select Case type
                Case -1

                    If Convert.ToInt32(ArchiveFilesList.Items(i).SubItems(3).Text) = size Then
                        ArchiveFilesList.Items(i).Selected = True
                    End If
                Case 0
                    If Convert.ToInt32(ArchiveFilesList.Items(i).SubItems(3).Text) > size Then
                        ArchiveFilesList.Items(i).Selected = True
                    End If
                Case 1
                    If Convert.ToInt32(ArchiveFilesList.Items(i).SubItems(3).Text) < size Then
                        ArchiveFilesList.Items(i).Selected = True
                    End If
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Cuts the row text and both bounds at their last space before parsing, dropping the part
    ''' after it, and skips rows whose text is a single space. A row is selected only if it falls
    ''' strictly between the two bounds; a row equal to either bound is not selected.
    ''' </summary>
    Private Sub selectDialog_ShowByDate(ByVal between As Date, ByVal toDate As Date) Handles selectDialog.ShowByDate
        Dim temp As String
        Dim tempBetween As String
        Dim tempToDate As String
        For i As Integer = 0 To ArchiveFilesList.Items.Count - 1
            temp = ArchiveFilesList.Items(i).SubItems(2).Text
            If temp = " " Then Continue For
            temp = temp.Substring(0, temp.LastIndexOf(" "))
            tempBetween = between.ToString.Substring(0, between.ToString.LastIndexOf(" "))
            tempToDate = toDate.ToString.Substring(0, toDate.ToString.LastIndexOf(" "))
            If Date.Compare(Convert.ToDateTime(temp), Convert.ToDateTime(tempBetween)) > 0 And Date.Compare(Convert.ToDateTime(temp), Convert.ToDateTime(tempToDate)) < 0 Then
                ArchiveFilesList.Items(i).Selected = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reopens a recent archive from the drop-down. GoToFinalizeOpen appends a fresh entry for a
    ''' valid archive, and then the clicked item is disposed.
    ''' </summary>
    Private Sub subMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim tempItem As MenuItem = CType(sender, MenuItem)
        ModuleGUI.ActiveArchive.ArchiveNameProperty = tempItem.Text
        GoToFinalizeOpen()
        tempItem.Dispose()
    End Sub

    Private Sub deleteform_FilesDeleted() Handles deleteform.FilesDeleted
        ' The archive is relisted after a delete so the removed entries disappear.
        ListAllArchiveFiles()
    End Sub

    Private Sub favouriteFoldersDialog_LoadArchive(ByVal file As String) Handles favouriteFoldersDialog.LoadArchive
        ' Favourites and search results both open an archive the same way: they set the active
        ' name and call GoToFinalizeOpen.
        ModuleGUI.ActiveArchive.ArchiveNameProperty = file
        GoToFinalizeOpen()
    End Sub

    Private Sub FindArchivesForm_loadArchive(ByVal file As String) Handles FindArchivesForm.loadArchive
        ModuleGUI.ActiveArchive.ArchiveNameProperty = file
        GoToFinalizeOpen()
    End Sub
#End Region
#Region "Subfunctions"
    ''' <summary>
    ''' Toolbar buttons 4, 5 and 6 are paired with the Add, Extract and Delete menu items, so each
    ''' toolbar button and its menu item are always enabled together.
    ''' </summary>
    Public Sub EnableActionButtons(ByVal add As Boolean, ByVal extract As Boolean, ByVal delete As Boolean)
        MainToolbar.Buttons(4).Enabled = add
        MenuActionsAdd.Enabled = add
        MainToolbar.Buttons(5).Enabled = extract
        MenuActionsExtract.Enabled = extract
        MainToolbar.Buttons(6).Enabled = delete
        MenuActionsDelete.Enabled = delete
    End Sub

    Public Sub EnableFileButtons(ByVal enable As Boolean)
        MenuFileClose.Enabled = enable
        MenuFileCopy.Enabled = enable
        MenuFileDelete.Enabled = enable
        MenuFileMove.Enabled = enable
        MenuFileRename.Enabled = enable
        MenuFileProperties.Enabled = enable
        MenuFileCreateShortcut.Enabled = enable
        MenuFileRename.Enabled = enable
        MenuFileMail.Enabled = enable
    End Sub


    Public Sub EnableEditButtons(ByVal enable As Boolean)
        MenuEditDeselect.Enabled = enable
        MenuEditInvert.Enabled = enable
        MenuEditSelect.Enabled = enable
        MenuEditShowFiles.Enabled = enable
    End Sub

    ''' <summary>
    ''' Checks whether HKCU\Software has the application's subkey and, under it, a Favorites subkey,
    ''' and returns as soon as Favorites is found. Otherwise it opens both levels for writing and
    ''' calls CreateSubKey on each, which also opens a key that already exists.
    ''' </summary>
    Private Sub controlFavorites()
        Dim regHandle As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser
        Dim regKey As Microsoft.Win32.RegistryKey = regHandle.OpenSubKey("Software", False)
        Dim keys() As String = regKey.GetSubKeyNames
        regKey.Close()
        Dim i, j As Integer
        For i = 0 To keys.Length - 1
            If keys(i) = "LS_Archiver" Then
                regKey = regHandle.OpenSubKey("Software\LS_Archiver", False)
                Dim subkeys() As String = regKey.GetSubKeyNames
                regKey.Close()
                For j = 0 To subkeys.Length - 1
                    If subkeys(j) = "Favorites" Then
                        Exit Sub
                    End If
                Next
            End If
        Next
        regHandle.Close()
        regKey = regHandle.OpenSubKey("Software", True)
        regKey.CreateSubKey("LS_Archiver").Close()
        regKey.Close()
        regKey = regHandle.OpenSubKey("Software\LS_Archiver", True)
        regKey.CreateSubKey("Favorites").Close()
        regKey.Close()
        regHandle.Close()
    End Sub
#End Region

    ''' <summary>
    ''' Logs on to MAPI with this window's handle, attaches the path currently shown in
    ''' lActiveFilePath and sends the message, then logs off. Any result other than success is
    ''' reported, except a cancel by the user. Exceptions get the same error message.
    ''' </summary>
    Private Sub MenuFileMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFileMail.Click
        Try
            Dim m As New Mapi
            If Not m.Logon(Me.Handle) Then
                MessageBox.Show(Me, "Can't connect to your email-client program" & _
                    ", either no email-client program was found on your system", "Email Archive", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            m.Reset()
            m.Attach(lActiveFilePath.Text)
            Dim i As Integer
            i = m.Send("LS Archiver", "", True)
            m.Logoff()
            If Not i = Mapi.SUCCESS_SUCCESS Then
                If Not i = Mapi.MAPI_E_USER_ABORT Then
                    MessageBox.Show(Me, "Error encountered while trying to e-mail the archive", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch exc As System.Exception
            MessageBox.Show(Me, "Error encountered while trying to e-mail the archive", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub MenuHelpArchiver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuHelpArchiver.Click
        Dim about As New frmAbout
        about.ShowDialog(Me)
    End Sub

    Private Sub MenuHelpContents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuHelpContents.Click
        ' Opens help.chm from the startup folder through xdg-open. The path is quoted and its
        ' backslashes are turned into forward slashes first.
        System.Diagnostics.Process.Start("xdg-open", """" & (System.Windows.Forms.Application.StartupPath & "\help.chm").Replace("\", "/") & """")
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub


    ''' <summary>
    ''' This handler is wired to MenuActionsExtract.Click and runs the same extract as toolbar
    ''' button 5.
    ''' </summary>
    Private Sub MenuActionsExtract_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuActionsExtract.Click
        GoToExtract()
    End Sub
End Class
