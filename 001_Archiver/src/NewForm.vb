' Runs a dialog that browses the file system in a tree and a list, collects the chosen folder or
' files with archive options, and then either creates the active archive with those options or
' adds the files to it. On load, the archive type picks a default routine that fills the
' compression list and the profile list, and profiles are read from
' HKCU\Software\LS_Archiver\Profiles. Selecting a tree node fills the list and starts a background
' thread for icons. The shared IconsLoaded event makes the next fill wait for that thread.
' storeFromFolder decides whether btnAdd sends the whole folder or only the selected list items.
Imports Microsoft.Win32
Partial Public Class NewForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by every instance and created signalled, so the first node selection does not wait;
    ''' it is reset while an icon thread runs and set when that thread ends.
    ''' </summary>
    Private Shared IconsLoaded As New System.Threading.ManualResetEvent(True)
    Private testTime As DateTime, LastSelectedCSI As ExpTreeLib.CShItem
    ''' <summary>
    ''' Compression method names for each archive type, filled once in the constructor; the matching
    ''' default routine copies one of them into cbCompress.
    ''' </summary>
    Dim Zip() As String, BH() As String, Lha() As String, Cab() As String, Gz() As String, Tar() As String, Jar() As String
    ''' <summary>
    ''' storeFromFolder is True after a tree click or node selection and False after a list
    ''' selection change; storeFolder holds the wildcard path of the last selected node.
    ''' </summary>
    Dim storeFolder As String, storeFromFolder As Boolean
    Dim [add] As Boolean, loadForm As Boolean
    ''' <summary>
    ''' Both events are raised just before the form disposes itself, so handlers must not touch the
    ''' form's controls afterwards.
    ''' </summary>
    Public Event CreationCanceled()
    Public Event CreationConfirmed()

    ''' <summary>
    ''' newArchive True offers the options and creates the archive with them; False adds the chosen
    ''' files to the open archive.
    ''' </summary>
    Public Sub New(ByVal newArchive As Boolean)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        [add] = newArchive
        Zip = ModuleGUI.CompressMethods("Zip")
        BH = ModuleGUI.CompressMethods("Bh")
        Lha = ModuleGUI.CompressMethods("Lha")
        Cab = ModuleGUI.CompressMethods("Cab")
        Gz = ModuleGUI.CompressMethods("Gz")
        Tar = ModuleGUI.CompressMethods("Tar")
        Jar = ModuleGUI.CompressMethods("Jar")
    End Sub


    ''' <summary>
    ''' Builds a FileArray from either the selected tree folder or the selected list items, then
    ''' hands it to the active archive.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim fai As New FileArray
        Dim fi As FileInfo, x As Integer
        If storeFromFolder Then
            fi = New FileInfo
            fi.SetName(storeFolder)
            fai.add(fi)
        Else
            For x = 0 To lv1.Items.Count - 1
                If lv1.Items.Item(x).Selected = True Then
                    fi = New FileInfo
                    ' Tests whether the entry is a directory using the status bar path (set in
                    ' AfterNodeSelect) plus the item's display name; for example "C:\Data" plus
                    ' "Docs" exists, so the item's own path gets "\*.*" and the folder's contents
                    ' are stored.
                    If IO.Directory.Exists(sbr1.Panels(0).Text + "\" + lv1.Items.Item(x).Text) Then
                        fi.SetName(CType(lv1.Items.Item(x).Tag, ExpTreeLib.CShItem).Path + "\*.*")
                    Else
                        fi.SetName(CType(lv1.Items.Item(x).Tag, ExpTreeLib.CShItem).Path)
                    End If

                    fai.add(fi)
                End If
            Next
        End If
        ' Only this branch reads the option controls; the other branch passes just the file list
        ' to Add.
        If [add] Then
            'adding files to archive
            If rbFullPath.Checked Then
                ModuleGUI.ActiveArchive.StoredDirNamesProperty = ModuleGUI.StoredName.Full_Path
            ElseIf rbRelativePath.Checked Then
                ModuleGUI.ActiveArchive.StoredDirNamesProperty = ModuleGUI.StoredName.Relative_Path
            Else
                ModuleGUI.ActiveArchive.StoredDirNamesProperty = ModuleGUI.StoredName.No_Path
            End If
            ' With nothing selected, the first compression method in the list is used.
            If cbCompress.SelectedIndex = -1 Then
                ModuleGUI.SetCompressMethodProperty(cbCompress.Items(0).ToString)
            Else
                ModuleGUI.SetCompressMethodProperty(cbCompress.Items(cbCompress.SelectedIndex).ToString)
            End If
            ModuleGUI.ActiveArchive.StoreEmptySubDirProperty = cbEmptyFolder.Checked
            ' One checkbox drives both system and hidden files, and the exclusion attributes are
            ' always set to the opposite of the inclusion attributes.
            ModuleGUI.ActiveArchive.AttribProperty.fsSysFileProperty = cbSystemFiles.Checked
            ModuleGUI.ActiveArchive.AttribProperty.fsHiddenProperty = cbSystemFiles.Checked
            ModuleGUI.ActiveArchive.AttribExProperty.fsSysFileProperty = Not cbSystemFiles.Checked
            ModuleGUI.ActiveArchive.AttribExProperty.fsHiddenProperty = Not cbSystemFiles.Checked
            ModuleGUI.ActiveArchive.SubFoldersProperty = cbSubfolders.Checked
            ' With Custom spanning and no number in the size box, the dialog stays open.
            If cboSplit.SelectedIndex = 8 And Not IsNumeric(txtSize.Text) Then
                txtSize.Focus()
                Return
            End If
            ' The dialog is hidden before Archivate runs, and only after the custom-size check has
            ' passed.
            Me.Hide()
            ' Int truncates toward minus infinity, so "2.9" becomes 2; other split indexes keep
            ' the part size already on the archive.
            If cboSplit.SelectedIndex = 8 Then ModuleGUI.ActiveArchive.SplitProperty.PartSizeProperty = Int(txtSize.Text)
            ModuleGUI.ActiveArchive.SplitProperty.PartTypeProperty = cboSplit.SelectedIndex
            ModuleGUI.ActiveArchive.Archivate(fai)
            RaiseEvent CreationConfirmed()
            DialogResult = DialogResult.OK
            Me.Dispose()
        Else
            ModuleGUI.ActiveArchive.Add(fai)
            RaiseEvent CreationConfirmed()
            DialogResult = DialogResult.OK
            Me.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Fills cbProfile with the type name followed by the Name of each stored profile whose Type
    ''' value equals that type, then resets the three checkboxes.
    ''' </summary>
    Private Sub ShowProfilesInNewForm(ByVal type As String)
        Dim reg As RegistryKey, reg2 As RegistryKey, subK() As String, i As Integer, varName() As String, x As Integer
        ModuleGUI.controlProfiles()
        reg = Registry.CurrentUser
        ' OpenSubKey returns Nothing when the key is absent, so the Profiles key must already
        ' exist for GetSubKeyNames to succeed.
        reg2 = reg.OpenSubKey("Software\LS_Archiver\Profiles")
        subK = reg2.GetSubKeyNames()
        ' The built-in entry comes first, so index 0 selects it; cbProfile_SelectedIndexChanged
        ' then applies OldConfig for names such as "Zip".
        cbProfile.Items.Add(type)
        For i = 0 To subK.Length - 1
            reg2 = reg.OpenSubKey("Software\LS_Archiver\Profiles\" & subK(i), True)
            varName = reg2.GetValueNames()
            For x = 0 To varName.Length - 1
                If varName(x) = "Type" Then
                    If reg2.GetValue(varName(x)) = type Then
                        cbProfile.Items.Add(reg2.GetValue("Name"))
                    End If
                End If
            Next
        Next
        ' Setting the index fires cbProfile_SelectedIndexChanged, and the checkbox values below
        ' then override what that handler set.
        cbProfile.SelectedIndex = 0
        cbSystemFiles.Checked = True
        cbSubfolders.Checked = True
        cbEmptyFolder.Checked = False
    End Sub
    Private Sub ZipDefault()
        Dim i As Integer
        cboSplit.Enabled = True
        cbCompress.Text = Zip(0)
        For i = 0 To Zip.Length - 1
            cbCompress.Items.Add((Zip(i)))
        Next i
        OldConfig(3)
        ShowProfilesInNewForm("Zip")
    End Sub
    Private Sub BhDefault()
        Dim i As Integer
        cbCompress.Text = BH(0)
        For i = 0 To BH.Length - 1
            cbCompress.Items.Add((BH(i)))
        Next i
        OldConfig(0)
        ShowProfilesInNewForm("Bh")
    End Sub
    Private Sub LhaDefault()
        Dim i As Integer
        ' OldConfig(0) below selects index 0, which replaces this initial text; Cab likewise ends
        ' on index 1 rather than the Cab(1) text.
        cbCompress.Text = Lha(2)
        For i = 0 To Lha.Length - 1
            cbCompress.Items.Add((Lha(i)))
        Next i
        OldConfig(0)
        ShowProfilesInNewForm("Lha")
    End Sub
    Private Sub CabDefault()
        Dim i As Integer
        cbCompress.Text = Cab(1)
        For i = 0 To Cab.Length - 1
            cbCompress.Items.Add((Cab(i)))
        Next i
        OldConfig(1)
        ShowProfilesInNewForm("Cab")
    End Sub
    Private Sub GzDefault()
        Dim i As Integer
        ModuleGUI.controlProfiles()
        cbCompress.Text = Gz(0)
        For i = 0 To Gz.Length - 1
            cbCompress.Items.Add((Gz(i)))
        Next i
        ' "GZip" and "JAR" match no built-in case in cbProfile_SelectedIndexChanged, so selecting
        ' them falls through to the registry search by name.
        cbProfile.Items.Add("GZip")
        cbProfile.SelectedIndex = 0
        OldConfig(3)
    End Sub
    Private Sub TarDefault()
        Dim i As Integer
        cbCompress.Text = Tar(0)
        For i = 0 To Tar.Length - 1
            cbCompress.Items.Add((Tar(i)))
        Next i
        OldConfig(0)
        ShowProfilesInNewForm("Tar")
    End Sub
    Private Sub JarDefault()
        Dim i As Integer
        ModuleGUI.controlProfiles()
        ' Enabled here for JAR; cbEncryptType_SelectedIndexChanged only changes this button for
        ' zip archives, so it stays enabled.
        btnSetPassword.Enabled = True
        cbCompress.Text = Jar(0)
        For i = 0 To Jar.Length - 1
            cbCompress.Items.Add((Jar(i)))
        Next i
        OldConfig(3)
        cbProfile.Items.Add("JAR")
        cbProfile.SelectedIndex = 0

    End Sub
    Private Sub NewForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The image lists are attached once for each value of the first flag before the list is
        ' filled.
        ExpTreeLib.SystemImageListManager.SetListViewImageList(lv1, True, False)
        ExpTreeLib.SystemImageListManager.SetListViewImageList(lv1, False, False)
        btnAdd.Select()
        ' The type string must be lower case; any other value runs no default routine and leaves
        ' both lists empty.
        Select Case ModuleGUI.ActiveArchive.ArchiveTypeProperty
            Case "zip"
                ZipDefault()
            Case "bh"
                BhDefault()
            Case "lha"
                LhaDefault()
            Case "cab"
                CabDefault()
            Case "gz"
                GzDefault()
            Case "tar"
                TarDefault()
            Case "jar"
                JarDefault()
        End Select
        ' Setting index 9 runs cboSplit_SelectedIndexChanged, which disables and clears txtSize.
        cboSplit.SelectedIndex = 9
        ' For zip, this runs cbEncryptType_SelectedIndexChanged, which disables the password
        ' button at index 0.
        cbEncryptType.SelectedIndex = 0
    End Sub
    Private Sub btnSetPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetPassword.Click
        Dim setPass As New frmSetPassword
        ' The dialog receives the encryption index only; no value is read back from it here.
        setPass.EncryptProperty = cbEncryptType.SelectedIndex
        setPass.ShowDialog()
    End Sub
    ''' <summary>
    ''' Refills the list with the node's folders and then its files, each sorted, and records the
    ''' folder as the source for btnAdd.
    ''' </summary>
    Private Sub AfterNodeSelect(ByVal pathName As String, ByVal CSI As ExpTreeLib.CShItem) Handles ExpTree1.ExpTreeNodeSelected
        'get list of files from the nodes

        storeFromFolder = True
        storeFolder = pathName + "\*.*"
        Dim folders As New ArrayList, files As New ArrayList, total As Integer, sorted As ArrayList
        LastSelectedCSI = CSI
        ' For the My Computer node, only directories are listed.
        If CSI.DisplayName.Equals(ExpTreeLib.CShItem.strMyComputer) Then
            folders = CSI.GetDirectories(False)
        Else
            folders = CSI.GetDirectories(False)
            files = CSI.GetFiles()
        End If
        total = folders.Count + files.Count
        If total > 0 Then
            folders.Sort()
            files.Sort()
            Me.Text = pathName
            sbr1.Panels(0).Text = pathName
            sbr1.Panels(1).Text = folders.Count & " Directories " & files.Count & " Files"
            sorted = New ArrayList(total)
            sorted.AddRange(folders)
            sorted.AddRange(files)
            ' Blocks until the previous icon thread has finished, so that thread is not still
            ' setting images on items that are about to be cleared.
            IconsLoaded.WaitOne()
            lv1.BeginUpdate()
            lv1.Items.Clear()
            Dim item As ExpTreeLib.CShItem
            Dim lvi As System.Windows.Forms.ListViewItem
            For Each item In sorted
                lvi = New System.Windows.Forms.ListViewItem(item.DisplayName)
                With lvi
                    If Not item.IsDisk And item.IsFileSystem And Not item.IsFolder Then
                        ' Sizes over 1024 bytes are shown in KB and rounded by the format: 1536
                        ' bytes gives 1.5, shown as "2 KB", while 1024 bytes gives "1024 Bytes".
                        If item.Length > 1024 Then
                            .SubItems.Add(Format(item.Length / 1024, "#,### KB"))
                        Else
                            .SubItems.Add(Format(item.Length, "##0 Bytes"))
                        End If
                    Else
                        .SubItems.Add("")
                    End If
                    .SubItems.Add(item.TypeName)
                    If item.IsDisk Then
                        .SubItems.Add("")
                    ElseIf item.LastWriteTime = testTime Then
                        .SubItems.Add("")
                    Else
                        .SubItems.Add(item.LastWriteTime)
                    End If
                    .Tag = item
                End With
                lv1.Items.Add(lvi)
            Next
            lv1.EndUpdate()
            LoadLV1Images()

        Else
            lv1.Items.Clear()
            sbr1.Text = pathName & " Has No Items"
        End If

    End Sub
    Private Sub LoadLV1Images()
        Dim thrd As System.Threading.Thread
        thrd = New System.Threading.Thread(AddressOf DoLoadLv)
        thrd.SetApartmentState(System.Threading.ApartmentState.STA)
        ' The event is reset before the thread starts, so a node selection that arrives during
        ' loading waits in AfterNodeSelect.
        IconsLoaded.Reset()
        ' The thread gets its own copy of the items, taken here on the form's thread.
        thrd.Start(lv1.Items.Cast(Of System.Windows.Forms.ListViewItem).ToArray())
    End Sub
    ''' <summary>
    ''' Runs on the STA worker thread; it looks up each icon index there and applies each one on the
    ''' form's thread.
    ''' </summary>
    Private Sub DoLoadLv(ByVal items As Object)
        For Each lvi As System.Windows.Forms.ListViewItem In items
            Dim index As Integer = ExpTreeLib.SystemImageListManager.GetIconIndex( _
                             lvi.Tag, False)
            ' The list belongs to the form's thread, so the icon is set there; BeginInvoke does not
            ' wait, so a selection waiting on IconsLoaded cannot block it.
            If Not lv1.IsDisposed Then lv1.BeginInvoke(New MethodInvoker(Sub() lvi.ImageIndex = index))
        Next
        ' Signals IconsLoaded only after every BeginInvoke has been queued, which releases any
        ' AfterNodeSelect waiting for it.
        IconsLoaded.Set()
    End Sub
    Private Sub FoldersTree1_PathSelected(ByVal Path As String)
        ' The wildcard is joined without a separator, so "C:\Data\" becomes "C:\Data\*.*".
        ModuleGUI.ActiveArchive.StoredFilesProperty = Path + "*.*"
    End Sub
    Private Sub cbCompress_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCompress.SelectedIndexChanged
        Console.WriteLine(Convert.ToString(cbCompress.SelectedIndex) + cbCompress.SelectedText)
    End Sub

    ''' <summary>
    ''' Closes the dialog without setting a DialogResult; the caller learns of the cancellation
    ''' through CreationCanceled.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        RaiseEvent CreationCanceled()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Only index 8, custom spanning, allows a typed size; any other choice empties the box so no
    ''' stale size remains.
    ''' </summary>
    Private Sub cboSplit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSplit.SelectedIndexChanged
        If cboSplit.SelectedIndex = 8 Then
            txtSize.Enabled = True
        Else
            txtSize.Enabled = False
            txtSize.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Acts only for zip archives: index 0 disables the password button and any other index enables
    ''' it.
    ''' </summary>
    Private Sub cbEncryptType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEncryptType.SelectedIndexChanged
        If ModuleGUI.ActiveArchive.ArchiveTypeProperty = "zip" Then
            cbEncryptType.Enabled = True
            If cbEncryptType.SelectedIndex <> 0 Then
                btnSetPassword.Enabled = True
            Else
                btnSetPassword.Enabled = False
            End If
        End If
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        lv1.View = View.LargeIcon
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        lv1.View = View.SmallIcon
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        lv1.View = View.List
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        lv1.View = View.Details
    End Sub

    Private Sub lv1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lv1.Click

    End Sub

    Private Sub ExpTree1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpTree1.Click
        storeFromFolder = True
    End Sub

    Private Sub lv1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lv1.SelectedIndexChanged
        storeFromFolder = False
    End Sub

    Private Sub lv1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lv1.DoubleClick
        ' Takes the first selected item, so it relies on a selection existing when the
        ' double-click arrives.
        Dim item As ExpTreeLib.CShItem = DirectCast(lv1.SelectedItems.Item(0).Tag, ExpTreeLib.CShItem)
        If item.IsFolder Then
            ExpTree1.ExpandANode(item)
        End If
    End Sub

    ''' <summary>
    ''' Applies the chosen profile: built-in type names use fixed defaults, and any other name is
    ''' looked up among the stored profiles.
    ''' </summary>
    Private Sub cbProfile_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbProfile.SelectedIndexChanged
        Dim reg As RegistryKey, reg2 As RegistryKey, subK() As String, i As Integer, varName() As String, x As Integer
        Dim Name As String
        reg = Registry.CurrentUser
        reg2 = reg.OpenSubKey("Software\LS_Archiver\Profiles", False)
        subK = reg2.GetSubKeyNames()
        Name = cbProfile.Text
        Select Case Name
            Case "Zip"
                cboSplit.SelectedIndex = 9
                OldConfig(3)
            Case "Bh"
                OldConfig(0)
            Case "Cab"
                OldConfig(1)
            Case "Tar"
                OldConfig(0)
            Case "Lha"
                OldConfig(0)
            ' Every subkey whose Name matches gets NewConfig applied in turn, so with duplicate
            ' names the last matching subkey wins.
            Case Else
                For i = 0 To subK.Length - 1
                    reg2 = reg.OpenSubKey("Software\LS_Archiver\Profiles\" & subK(i), True)
                    varName = reg2.GetValueNames()
                    For x = 0 To varName.Length - 1
                        If varName(x) = "Name" Then
                            If reg2.GetValue(varName(x)) = Name Then
                                NewConfig(reg2)
                            End If
                        End If
                    Next
                Next
                ' Only the subkey opened last is closed here.
                reg2.Close()
                reg.Close()
        End Select
    End Sub
    ''' <summary>
    ''' value is an index into cbCompress, so it must be lower than the number of methods loaded for
    ''' the type.
    ''' </summary>
    Private Sub OldConfig(ByVal value As Integer)
        cbCompress.SelectedIndex = value
        cbSystemFiles.Checked = True
        cbSubfolders.Checked = True
        cbEmptyFolder.Checked = False
    End Sub

    ''' <summary>
    ''' Registry values are converted with CInt and CBool, and Split is used as an index into
    ''' cboSplit's items, whose text is then selected.
    ''' </summary>
    Private Sub NewConfig(ByVal reg2 As RegistryKey)
        cbCompress.SelectedIndex = CInt(reg2.GetValue("Compression"))
        cbSystemFiles.Checked = CBool(reg2.GetValue("ShFile"))
        cbSubfolders.Checked = CBool(reg2.GetValue("SubFolders"))
        cbEmptyFolder.Checked = CBool(reg2.GetValue("EmptyDir"))
        cboSplit.Text = cboSplit.Items(Int(reg2.GetValue("Split")))
        txtSize.Text = CStr(reg2.GetValue("Size"))
    End Sub

    ''' <summary>
    ''' Clears the box and warns when any character is not a digit.
    ''' </summary>
    Private Sub txtSize_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSize.Leave
        Dim i As Integer
        For i = 0 To txtSize.Text.Length - 1
            ' The loop bound is fixed before the first pass, so after a clear this guard stops
            ' Chars(i) from running on the empty text; for "12a4", 'a' clears the box and index 3
            ' is then skipped.
            If txtSize.Text.Length <> 0 Then
                If Not Char.IsNumber(txtSize.Text.Chars(i)) Then
                    MsgBox("Wrong Spanning Volume Size!", , "Warning")
                    txtSize.Clear()
                End If
            End If
        Next
    End Sub
End Class
