Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Tar
Imports ICSharpCode.SharpZipLib.GZip

''' <summary>
''' Creating and changing archives as File > New, Actions > Add and Delete, Encrypt and the shell
''' compress verbs do: ActiveArchive hands the files to _ArchiveBuilder's compressor controls.
''' </summary>
Public Class CreateTests

    ''' <summary>
    ''' Answers the dialogs the jobs show, the newest first: keeps message box texts, gives a
    ''' password, picks Folder in a folder browser, lets Fill answer a form, cancels the rest.
    ''' </summary>
    Friend Class Dialogs
        Implements IDisposable

        Public ReadOnly Texts As New List(Of String)
        Public Password As String = ""
        Public Folder As String
        Public Fill As Func(Of Form, Boolean) = Function(f) False
        Private WithEvents timer As New Timer With {.Interval = 100, .Enabled = True}

        Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
            For Each box As Form In Application.OpenForms.Cast(Of Form).Reverse().ToArray()
                If box.Modal AndAlso box.Text = "Browse For Folder" AndAlso Folder IsNot Nothing Then
                    Dim tree As TreeView = box.Controls.OfType(Of TreeView).Single()
                    Dim browser As Object = tree.GetType().GetField("parentDialog", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(tree)
                    browser.SelectedPath = Folder.Replace("\", "/")
                    box.Controls.OfType(Of Button).Single(Function(b) b.Text = "OK").PerformClick()
                    Exit For
                ElseIf box.Modal AndAlso Fill(box) Then
                    Exit For
                ElseIf box.GetType().Name = "MessageBoxForm" Then
                    Texts.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)))
                ElseIf TypeOf box Is PasswordField Then
                    CType(box, PasswordField).txtPassword.Text = Password
                    CType(box, PasswordField).btnOk.PerformClick()
                    Exit For
                ElseIf Not box.Modal Then
                    Continue For
                End If
                box.Close()
                Exit For
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            timer.Dispose()
        End Sub
    End Class

    Private Shared Function Files(ByVal ParamArray names() As String) As FileArray
        Dim list As New FileArray
        For Each name As String In names
            Dim file As New FileInfo
            file.SetName(name)
            list.add(file)
        Next
        Return list
    End Function

    ' ActiveArchive as frmMain.GoToNew leaves it for a new archive of this type, subfolders not
    ' included; returns its path.
    Private Shared Function NewArchive(ByVal dir As String, ByVal type As String) As String
        ModuleGUI.ActiveArchive.SetAllAttibutes()
        ModuleGUI.ActiveArchive.ArchiveNameProperty = dir & "\new." & type
        ModuleGUI.ActiveArchive.ArchiveTypeProperty = type
        ModuleGUI.ActiveArchive.SubFoldersProperty = False
        Return (dir & "\new." & type).Replace("\", "/")
    End Function

    Private Shared Function ZipNames(ByVal path As String) As String
        Dim names As New List(Of String)
        Using zip As New ZipFile(path.Replace("\", "/"))
            For Each entry As ZipEntry In zip
                names.Add(entry.Name)
            Next
        End Using
        Return String.Join(" ", names)
    End Function

    Friend Shared Function TarNames(ByVal path As String) As String
        Dim names As New List(Of String)
        Using tar As New TarInputStream(IO.File.OpenRead(path.Replace("\", "/")), Text.Encoding.UTF8)
            Dim entry As TarEntry = tar.GetNextEntry()
            While entry IsNot Nothing
                names.Add(entry.Name)
                entry = tar.GetNextEntry()
            End While
        End Using
        Return String.Join(" ", names)
    End Function

    Private Shared Function Summary(ByVal compressed As Integer, ByVal skipped As Integer) As String
        Return "Files Compressed: " & Str(compressed) & vbLf & "Files Skipped: " & Str(skipped)
    End Function

    <Fact>
    Public Sub NewZipWithPasswordHoldsTheChosenFiles()
        Dim dir As String = OpenTests.MakeTree()
        Dim path As String = NewArchive(dir, "zip")
        ModuleGUI.ActiveArchive.PasswordProperty = "pw"
        ModuleGUI.ActiveArchive.EncryptionTypeProperty = ZTVXSuite.ztvEncryptionMethod.emAES2_256
        Using boxes As New Dialogs
            ModuleGUI.ActiveArchive.Archivate(Files(dir & "\src\*.*", dir & "\src\docs\b.txt"))
            Assert.Equal({Summary(2, 0)}, boxes.Texts.ToArray())
        End Using
        Assert.Equal("a.txt b.txt", ZipNames(path))
        Using zip As New ZipFile(path)
            zip.Password = "pw"
            Assert.Equal(256, zip.GetEntry("b.txt").AESKeySize)
            Assert.Equal("bravo", New IO.StreamReader(zip.GetInputStream(zip.GetEntry("b.txt"))).ReadToEnd())
        End Using
    End Sub

    <Fact>
    Public Sub ZipWithCustomPartSizeIsSplit()
        Dim dir As String = OpenTests.MakeTree()
        Dim noise(3000) As Byte
        Dim random As New Random(7)
        random.NextBytes(noise)
        IO.File.WriteAllBytes(dir.Replace("\", "/") & "/src/noise.bin", noise)
        Dim path As String = NewArchive(dir, "zip")
        ' File > New with Custom spanning and no size typed: the dialog stays open.
        Dim form As New NewForm(True)
        form.Show()
        form.cboSplit.SelectedIndex = 8
        form.btnAdd.PerformClick()
        Assert.True(form.Visible)
        form.Dispose()
        ModuleGUI.ActiveArchive.SplitProperty.PartTypeProperty = ZTVXSuite.ztvPartType.ptOtherSize
        ModuleGUI.ActiveArchive.SplitProperty.PartSizeProperty = 1
        Using New Dialogs
            ModuleGUI.ActiveArchive.Archivate(Files(dir & "\src\*.*"))
        End Using
        Assert.Equal(1024, New IO.FileInfo(path.Replace(".zip", ".z01")).Length)
        Assert.Equal(1024, New IO.FileInfo(path.Replace(".zip", ".z02")).Length)
        Assert.True(New IO.FileInfo(path).Length < 1024)
    End Sub

    <Fact>
    Public Sub TarGzJarAndCabAreWritten()
        Dim dir As String = OpenTests.MakeTree()
        Using boxes As New Dialogs
            For Each type As String In {"tar", "gz", "jar", "cab"}
                NewArchive(dir, type)
                ModuleGUI.ActiveArchive.Archivate(Files(dir & "\src\a.txt", dir & "\src\docs\*.*"))
                Assert.Equal(Summary(2, 0), boxes.Texts(boxes.Texts.Count - 1))
            Next
        End Using
        Assert.Equal("a.txt b.txt", TarNames(dir & "\new.tar"))
        Using gz As New IO.StreamReader(New GZipInputStream(IO.File.OpenRead(dir.Replace("\", "/") & "/new.gz")))
            Assert.Equal("alphabravo", gz.ReadToEnd())
        End Using
        Assert.Equal("a.txt b.txt", ZipNames(dir & "\new.jar"))
        Dim cab As New Diagnostics.ProcessStartInfo("gcab", "-t " & dir.Replace("\", "/") & "/new.cab")
        cab.UseShellExecute = False
        cab.RedirectStandardOutput = True
        Assert.Equal("a.txt b.txt", Diagnostics.Process.Start(cab).StandardOutput.ReadToEnd().Trim().Replace(vbLf, " "))
        Assert.Equal(1, ModuleGUI.ActiveArchive.Delete(Nothing, "a.txt"))
        Assert.Equal("b.txt", Diagnostics.Process.Start(cab).StandardOutput.ReadToEnd().Trim())
    End Sub

    <Fact>
    Public Sub AddThenDeleteSelectedAndMaskedEntries()
        Dim dir As String = OpenTests.MakeTree()
        Dim path As String = NewArchive(dir, "zip")
        Using New Dialogs
            ModuleGUI.ActiveArchive.Archivate(Files(dir & "\src\a.txt"))
            ModuleGUI.ActiveArchive.Add(Files(dir & "\src\docs\*.*", dir & "\src\docs\sub\c.txt"))
        End Using
        Assert.Equal("a.txt b.txt c.txt", ZipNames(path))
        Assert.Equal(1, ModuleGUI.ActiveArchive.Delete(Nothing, "b.txt"))
        Assert.Equal(1, ModuleGUI.ActiveArchive.Delete(Nothing, "c*.*"))
        Assert.Equal(0, ModuleGUI.ActiveArchive.Delete(Nothing, "none.txt"))
        Assert.Equal("a.txt", ZipNames(path))

        ' A folder row, in a zip that stores its folders: the folder goes with what it holds.
        Using zip As New ZipOutputStream(IO.File.Create(path))
            For Each name As String In {"a.txt", "docs/", "docs/b.txt", "docs/sub/", "docs/sub/c.txt"}
                zip.PutNextEntry(New ZipEntry(name))
            Next
        End Using
        Assert.Equal(4, ModuleGUI.ActiveArchive.Delete(Nothing, "docs\*.*"))
        Assert.Equal("a.txt", ZipNames(path))
    End Sub

    <Fact>
    Public Sub EncryptedArchiveOpensOnlyWithThePassword()
        Dim dir As String = OpenTests.MakeTree()
        Dim source As String = OpenTests.MakeZip(dir)
        Dim encryption As New _ArchiveEncryption
        Using boxes As New Dialogs
            encryption.Encryption(dir & "\a.lse", source, ZTVXSuite.ztvEncryptionMethod.emAES2_256, "pw")
            Assert.Equal({"Files Encrypted:  1"}, boxes.Texts.ToArray())
        End Using
        Using lse As New ZipFile(dir.Replace("\", "/") & "/a.lse")
            Assert.True(lse.GetEntry("a.zip").IsCrypted)
            Assert.ThrowsAny(Of Exception)(Sub() lse.GetInputStream(lse.GetEntry("a.zip")).ReadByte())
            lse.Password = "pw"
            Dim copy As New IO.MemoryStream
            lse.GetInputStream(lse.GetEntry("a.zip")).CopyTo(copy)
            Assert.Equal(IO.File.ReadAllBytes(source.Replace("\", "/")), copy.ToArray())
        End Using
        encryption.Dispose()
    End Sub

    <Fact>
    Public Sub ShellVerbZipsTheItemsWithTheirFolderAndSubfolders()
        Dim dir As String = OpenTests.MakeTree()
        Dim shell As New CompressShellForm
        shell.AddFiles(dir & "\src\docs")
        shell.AddFiles(dir & "\src\a.txt")
        ' The verbs name the archive after the item: one with no extension keeps its whole name.
        shell.SetArchiveName(FileWithoutExt(dir & "\src.d\README") & ".zip")
        Assert.Equal(dir & "\src.d\README.zip", shell.txtPathName.Text)
        shell.SetArchiveName(dir & "\src.zip")
        ' Custom spanning with no size typed: the dialog stays, with the size box to type in.
        shell.cmbSpann.SelectedIndex = 8
        shell.Compress()
        Assert.True(shell.txtVSize.Enabled And Not shell.IsDisposed)
        shell.cmbSpann.SelectedIndex = 9
        Using New Dialogs
            shell.Compress()
        End Using
        Assert.Equal("docs/b.txt docs/sub/c.txt a.txt", ZipNames(dir & "\src.zip"))
        shell.Dispose()
    End Sub

    <Fact>
    Public Sub UnsupportedFormatAndExistingEntryAreReported()
        Dim dir As String = OpenTests.MakeTree()
        Using boxes As New Dialogs
            NewArchive(dir, "lha")
            ModuleGUI.ActiveArchive.Archivate(Files(dir & "\src\a.txt"))
            Assert.Equal({dir & "\new.lha" & vbCrLf & "Error:  25327" & vbCrLf, Summary(0, 0)}, boxes.Texts.ToArray())
            Assert.False(IO.File.Exists(dir.Replace("\", "/") & "/new.lha"))
            boxes.Texts.Clear()
            NewArchive(dir, "zip")
            ModuleGUI.ActiveArchive.Archivate(Files(dir & "\src\a.txt"))
            ModuleGUI.ActiveArchive.Add(Files(dir & "\src\a.txt"))
            Assert.StartsWith("Replace:", boxes.Texts(1))
            Assert.Equal({"The archive already contains such files", Summary(0, 1)}, boxes.Texts.GetRange(2, 2).ToArray())
        End Using
    End Sub

End Class
