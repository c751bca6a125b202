' Serves as the program's entry point and handles its Windows shell registration. Main reads the
' command line. A lone -shmnuinst or -uninstall switch edits the registry and exits. Every other
' call first builds the main form, runs its Trialware step and turns on skinning, then dispatches
' on the argument count. With no arguments it shows the main window, one argument opens that
' archive, a path plus a verb extracts, compresses or encrypts that item, and a folder, a
' pipe-separated name list and a verb compress or extract several items. The registry helpers
' write file-type and Applications entries whose open command passes a path back into Main as its
' single argument.
Imports Microsoft.Win32

Module Main
    Private Declare Sub SHChangeNotify Lib "shell32.dll" (ByVal wEventId As Integer, _
       ByVal uFlags As Integer, ByVal dwItem1 As Integer, ByVal dwItem2 As Integer)

    Private Const SHCNE_ASSOCCHANGED As Integer = &H8000000
    Private Const SHCNF_IDLIST As Integer = &H0

    ''' <summary>
    ''' Fourteen extensions, stored without the leading dot, which AssociateFileFormats adds when it
    ''' builds each key name.
    ''' </summary>
    Private Formats() As String = {"zip", "rar", "cab", "ace", "arj", "arc", _
                                   "tar", "lha", "lzh", "jar", "bh", "zoo", _
                                   "lse", "gz"}

    Sub Main()
        ' GetCommandLineArgs puts the executable path at index 0, so Length 1 means no user
        ' arguments and Length 2 means cmds(1) is the only one.
        Dim cmds() As String = Environment.GetCommandLineArgs

        If cmds.Length = 2 AndAlso cmds(1) = "-shmnuinst" Then
            InstallShellMenu()
            Exit Sub
        ElseIf cmds.Length = 2 AndAlso cmds(1) = "-uninstall" Then
            UninstallShellMenu()
            ' An empty dictionary holds no format set to True, so every extension takes the
            ' removal branch and loses its default value only where that value equals LSARCH.
            AssociateFileFormats(New Dictionary(Of String, Boolean))
            Exit Sub
        End If

        ' The form is built, trial-checked and skinned before the argument-count dispatch, so the
        ' cases that never show it still create it.
        Dim MainForm As New frmMain
        MainForm.Trialware()
        MainForm.SkinEngine1.Active = True
        MainForm.SkinEngine1.SkinAllForm = True

        Select Case cmds.Length
            Case 1
                MainForm.ShowDialog()
            Case 2
                ' A single argument is what the open command written by InstallShellMenu passes,
                ' so launching an associated archive from the shell lands in this branch.
                ActiveArchive.ArchiveNameProperty = cmds(1)
                MainForm.GoToFinalizeOpen()

                MainForm.ShowDialog()
            Case 3
                Select Case cmds(2)
                    Case "lset"
                        ' A one-entry list named *.* is built in each single-archive extraction
                        ' case and passed as the selection of items to extract.
                        Dim tlist As New FileArray
                        Dim ti As New FileInfo
                        ti.SetName("*.*")
                        tlist.add(ti)

                        Dim ExtractForm As New ExtractForm(cmds(1), tlist)

                        ExtractForm.ShowDialog()

                        ExtractForm.Dispose()
                    Case "lseh"
                        Dim Dcmp As New _Decompress("LS Archive - Extracting", True) 'Caption, EnableCancel
                        Dim afile As String = cmds(1)
                        ' Keeps the text up to and including the last backslash, so "C:\d\a.zip"
                        ' extracts into "C:\d\"; a path with no backslash gives an empty string.
                        Dim adir As String = afile.Substring(0, afile.LastIndexOf("\") + 1)
                        Dim tlist As New FileArray
                        Dim ti As New FileInfo
                        ti.SetName("*.*")
                        tlist.add(ti)

                        Dcmp.ShellExtract(0, afile, tlist, adir)
                    Case "lsef"
                        Dim Dcmp As New _Decompress("LS Archive - Extracting", True) 'Caption, EnableCancel
                        Dim afile As String = cmds(1)
                        ' Cuts at the last dot, so "C:\d\a.zip" extracts into "C:\d\a".
                        Dim adir As String = afile.Substring(0, afile.LastIndexOf("."))
                        Dim tlist As New FileArray
                        Dim ti As New FileInfo
                        ti.SetName("*.*")
                        tlist.add(ti)

                        Dcmp.ShellExtract(0, afile, tlist, adir)
                    Case "lsat"
                        Dim CompArch As New CompressShellForm

                        Dim apth As String = cmds(1)
                        Dim fname As String
                        ' A file is added by itself and names the archive after its own path, so
                        ' "C:\d\r.txt" gives "C:\d\r.zip". A folder is added with a \*.* wildcard
                        ' and gives "C:\d\f.zip".
                        If CompArch.IsFile(apth) Then
                            fname = FileWithoutExt(apth)
                            CompArch.AddFiles(apth)
                        Else
                            fname = apth
                            CompArch.AddFiles(apth + "\*.*")
                        End If
                        ' DefArchName receives the name before ".zip" is appended, while
                        ' SetArchiveName receives the full name.
                        CompArch.DefArchName = fname
                        fname += ".zip"
                        CompArch.SetArchiveName(fname)

                        CompArch.ShowDialog()

                        CompArch.Dispose()
                    Case "lsaf"
                        Dim CompArch As New CompressShellForm

                        Dim apth As String = cmds(1)
                        Dim fname As String
                        If CompArch.IsFile(apth) Then
                            fname = FileWithoutExt(apth)
                            CompArch.AddFiles(apth)
                        Else
                            fname = apth
                            CompArch.AddFiles(apth + "\*.*")
                        End If

                        fname += ".zip"
                        CompArch.SetArchiveName(fname)

                        ' Unlike the branch above, no dialog is shown and DefArchName is never
                        ' set; Compress runs at once with the derived name.
                        CompArch.Compress()

                        CompArch.Dispose()
                    Case "lsenc"

                        Dim EncArchFrm As New EncryptArchiveForm

                        Dim apth As String = cmds(1)
                        ' The encryption form is added to the same skin engine that was set to
                        ' SkinAllForm above, and the archive path is filled in before the dialog
                        ' opens.
                        MainForm.SkinEngine1.AddForm(EncArchFrm)
                        EncArchFrm.txtArchiveFile.Text = apth

                        EncArchFrm.ShowDialog()
                End Select
            Case 4
                Select Case cmds(3)
                    Case "lsmaf1"
                        ' With four arguments, cmds(1) is a folder, cmds(2) is a list of names in
                        ' it separated by "|", and cmds(3) is the verb.
                        Dim spath As String = cmds(1) + "\"
                        Dim flist As String = cmds(2)

                        Dim CompArch As New CompressShellForm

                        Dim fname As String = ""
                        Dim flarr As Array = flist.Split("|")
                        For i As Integer = 0 To flarr.Length - 1
                            Dim fpath As String = spath + flarr(i)
                            ' Only the first item names the archive. For cmds(1) "C:\w" and list
                            ' "a.txt|b", the path "C:\w\a.txt" has parent folder "w", so the
                            ' archive becomes "C:\w\w.zip". Each name is then added as a file, or
                            ' as a folder with \*.*.
                            If i = 0 Then fname = GetFileFolder(fpath)

                            If CompArch.IsFile(fpath) Then
                                CompArch.AddFiles(fpath)
                            Else
                                CompArch.AddFiles(fpath + "\*.*")
                            End If
                        Next
                        fname = spath + fname + ".zip"
                        CompArch.SetArchiveName(fname)

                        CompArch.Compress()

                        CompArch.Dispose()
                    Case "lsmat1"
                        Dim spath As String = cmds(1) + "\"
                        Dim flist As String = cmds(2)

                        Dim CompArch As New CompressShellForm

                        Dim fpath As String = cmds(1)
                        Dim fname As String = ""
                        Dim flarr() As String = flist.Split("|")
                        For i As Integer = 0 To flarr.Length - 1
                            fpath = spath + flarr(i)
                            If i = 0 Then fname = GetFileFolder(fpath)

                            If CompArch.IsFile(fpath) Then
                                CompArch.AddFiles(fpath)
                            Else
                                CompArch.AddFiles(fpath + "\*.*")
                            End If
                        Next
                        fname = spath + fname + ".zip"
                        CompArch.DefArchName = FileWithoutExt(fname)

                        CompArch.SetArchiveName(fname)

                        CompArch.ShowDialog()

                        CompArch.Dispose()
                    ' Same steps as lsmaf1: build the list, derive the name from the first item's
                    ' parent folder, and compress without a dialog.
                    Case "lsmaf2"
                        Dim spath As String = cmds(1) + "\"
                        Dim flist As String = cmds(2)

                        Dim CompArch As New CompressShellForm

                        Dim fname As String = ""
                        Dim flarr As Array = flist.Split("|")
                        For i As Integer = 0 To flarr.Length - 1
                            Dim fpath As String = spath + flarr(i)
                            If i = 0 Then fname = GetFileFolder(fpath)

                            If CompArch.IsFile(fpath) Then
                                CompArch.AddFiles(fpath)
                            Else
                                CompArch.AddFiles(fpath + "\*.*")
                            End If
                        Next
                        fname = spath + fname + ".zip"
                        CompArch.SetArchiveName(fname)

                        CompArch.Compress()

                        CompArch.Dispose()
                    ' Same steps as lsmat1, including setting DefArchName before the dialog opens.
                    Case "lsmat2"
                        Dim spath As String = cmds(1) + "\"
                        Dim flist As String = cmds(2)

                        Dim CompArch As New CompressShellForm

                        Dim fpath As String = cmds(1)
                        Dim fname As String = ""
                        Dim flarr As Array = flist.Split("|")
                        For i As Integer = 0 To flarr.Length - 1
                            fpath = spath + flarr(i)
                            If i = 0 Then fname = GetFileFolder(fpath)

                            If CompArch.IsFile(fpath) Then
                                CompArch.AddFiles(fpath)
                            Else
                                CompArch.AddFiles(fpath + "\*.*")
                            End If
                        Next
                        fname = spath + fname + ".zip"
                        CompArch.DefArchName = FileWithoutExt(fname)

                        CompArch.SetArchiveName(fname)

                        CompArch.ShowDialog()

                        CompArch.Dispose()
                    Case "lsmeh"
                        Dim spath As String = cmds(1) + "\"
                        Dim flist As String = cmds(2)
                        Dim flarr As Array = flist.Split("|")

                        Dim sarch As _ShellMExtract = New _ShellMExtract

                        For i As Integer = 0 To flarr.Length - 1
                            ' Each listed archive is queued with its full path before extraction
                            ' starts.
                            sarch.AddArchives(spath + flarr(i))
                        Next
                        ' The progress maximum is the number of archives, one step per archive.
                        sarch.SetMaxProgress(flarr.Length)

                        sarch.ExtractAll(spath)

                        sarch.Dispose()
                    Case "lsmet"
                        Dim spath As String = cmds(1) + "\"
                        Dim flist As String = cmds(2)

                        Dim dlg As FolderBrowserDialog = New FolderBrowserDialog
                        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            Dim flarr As Array = flist.Split("|")
                            Dim sarch As _ShellMExtract = New _ShellMExtract


                            ' The archives are queued while spath still holds the source folder.
                            ' Only afterwards is spath replaced by the chosen destination, so
                            ' reversing these steps would look for the archives in the wrong
                            ' folder.
                            For i As Integer = 0 To flarr.Length - 1
                                sarch.AddArchives(spath + flarr(i))
                            Next

                            spath = dlg.SelectedPath
                            dlg.Dispose()

                            sarch.SetMaxProgress(flarr.Length)

                            sarch.ExtractAll(spath)

                            sarch.Dispose()
                        Else
                            dlg.Dispose()
                        End If

                    Case "lsmef"
                        Dim spath As String = cmds(1) + "\"
                        Dim flist As String = cmds(2)
                        Dim flarr As Array = flist.Split("|")

                        Dim sarch As _ShellMExtract = New _ShellMExtract

                        For i As Integer = 0 To flarr.Length - 1
                            sarch.AddArchives(spath + flarr(i))
                        Next
                        sarch.SetMaxProgress(flarr.Length)

                        ' ExtratcToFileName is set before ExtractAll so it applies to every queued
                        ' archive; the destination passed is still the source folder.
                        sarch.ExtratcToFileName = True
                        sarch.ExtractAll(spath)

                        sarch.Dispose()

                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Cuts at the last dot of the name, so "C:\a\doc.txt" gives "C:\a\doc". A name with no dot is
    ''' returned whole, so "C:\a.b\doc" gives "C:\a.b\doc".
    ''' </summary>
    Public Function FileWithoutExt(ByVal FileName As String) As String
        Dim lastdef As Integer = FileName.LastIndexOf(".")
        If lastdef > FileName.LastIndexOf("\") Then
            FileWithoutExt = FileName.Substring(0, lastdef)
            Return FileWithoutExt
        Else
            FileWithoutExt = FileName
            Return FileWithoutExt
        End If
    End Function

    Public Function GetFileFolder(ByVal FileName As String) As String
        ' Directory.Name is the parent folder's own name, so "C:\w\a.txt" gives "w". For a file at
        ' a drive root such as "C:\x.txt" it is "C:\", which ends in a backslash and is cut to its
        ' first character, "C".
        Dim Fi As New System.IO.FileInfo(FileName)
        GetFileFolder = Fi.Directory.Name
        If GetFileFolder.Substring(GetFileFolder.Length - 1) = "\" Then
            GetFileFolder = GetFileFolder.Substring(0, 1)
        End If
        Return GetFileFolder

    End Function

    Public Sub AssociateFileFormats(ByVal assocs As Dictionary(Of String, Boolean))
        ' Any failing registry call is skipped and execution moves on to the next statement, so
        ' the loop carries on through the remaining formats.
        On Error Resume Next
        For i = 0 To Formats.Length - 1
            ' A format counts as enabled only when it is present in the dictionary and mapped to
            ' True; a missing key is treated the same as False.
            If assocs.ContainsKey(Formats(i)) AndAlso assocs(Formats(i)) Then
                Dim key As RegistryKey
                ' CreateSubKey opens the key if it already exists, so enabling a format twice only
                ' rewrites the same default value.
                key = Registry.ClassesRoot.CreateSubKey("." + Formats(i))
                key.SetValue("", "LSARCH")
                key.Close()
                ' RAR also claims .r00 and .r01, and the removal branch below handles the same two
                ' extra extensions.
                If Formats(i) = "rar" Then
                    key = Registry.ClassesRoot.CreateSubKey(".r00")
                    key.SetValue("", "LSARCH")
                    key.Close()
                    key = Registry.ClassesRoot.CreateSubKey(".r01")
                    key.SetValue("", "LSARCH")
                    key.Close()
                End If
            Else
                Dim key As RegistryKey
                key = Registry.ClassesRoot.OpenSubKey("." + Formats(i), True)
                ' The default value is deleted only when it still reads LSARCH, so an extension
                ' that has since been mapped to another program keeps that mapping.
                If key.GetValue("") = "LSARCH" Then
                    key.DeleteValue("")
                End If

                key.Close()
                If Formats(i) = "rar" Then
                    key = Registry.ClassesRoot.OpenSubKey(".r00", True)
                    If key.GetValue("") = "LSARCH" Then
                        key.DeleteValue("")
                    End If

                    key.Close()
                    key = Registry.ClassesRoot.OpenSubKey(".r01", True)
                    If key.GetValue("") = "LSARCH" Then
                        key.DeleteValue("")
                    End If
                    key.Close()
                End If
            End If
        Next
        ' SHCNE_ASSOCCHANGED tells the shell that file associations changed so it refreshes them;
        ' with this event both item arguments are passed as 0.
        SHChangeNotify(SHCNE_ASSOCCHANGED, SHCNF_IDLIST, 0, 0)
    End Sub

    ''' <summary>
    ''' Builds the Applications\Archiver.exe\shell\open\command chain one level at a time, reopening
    ''' each parent as writable from the root before creating the next child.
    ''' </summary>
    Public Sub InstallShellMenu()
        On Error Resume Next

        Dim fname As String
        Dim fpath As String = Application.ExecutablePath()
        fname = System.IO.Path.GetDirectoryName(fpath)

        Dim RegRoot As RegistryKey = Registry.ClassesRoot
        Dim key As RegistryKey
        key = RegRoot.CreateSubKey("Applications").CreateSubKey("Archiver.exe")
        key.SetValue("", "")
        key = RegRoot.OpenSubKey("Applications", True).OpenSubKey("Archiver.exe", True).CreateSubKey("shell")
        key.SetValue("", "")
        key = RegRoot.OpenSubKey("Applications", True).OpenSubKey("Archiver.exe", True).OpenSubKey("shell", True).CreateSubKey("open")
        key.SetValue("", "")
        key = RegRoot.OpenSubKey("Applications", True).OpenSubKey("Archiver.exe", True).OpenSubKey("shell", True).OpenSubKey("open", True).CreateSubKey("command")
        ' The command quotes both the executable path and %1, so an executable at
        ' "C:\P\Archiver.exe" gets "C:\P\Archiver.exe" "%1". A selected file path containing
        ' spaces then reaches Main as one argument.
        key.SetValue("", """" & fpath & """ ""%1""")
        key.Close()

        RegRoot.Close()

        ' The context-menu registration runs after the Applications key is written and closed.
        Shell_Menu.ShellMenu.RegisterMenu()
    End Sub

    Public Sub UninstallShellMenu()
        Shell_Menu.ShellMenu.UnregisterMenu()
        ' With throwOnMissingSubKey set to False, no exception is raised when the Applications
        ' entry is already absent.
        Registry.ClassesRoot.DeleteSubKeyTree("Applications\Archiver.exe", False)
    End Sub

End Module
