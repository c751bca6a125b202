''' <summary>
''' The Tools menu's convert, merge, make EXE and encode jobs through MergeFilesForm and
''' EncodeFilesForm, and opening a file of the list with a double-click in frmMain.
''' </summary>
Public Class ToolsTests

    Private Shared Function Native(ByVal path As String) As String
        Return path.Replace("\", "/")
    End Function

    Private Shared Function Run(ByVal program As String, ByVal args As String, ByVal dir As String) As Integer
        Dim p As New Diagnostics.ProcessStartInfo(program, args) With {.WorkingDirectory = Native(dir), .UseShellExecute = False}
        Dim process As Diagnostics.Process = Diagnostics.Process.Start(p)
        process.WaitForExit()
        Return process.ExitCode
    End Function

    ' MergeFilesForm's OK button, as Tools > Convert / Merge / Make EXE run it.
    Private Shared Sub RunTool(ByVal operation As Integer, ByVal source As String, ByVal target As String)
        Dim form As New MergeFilesForm("tool", operation)
        form.Show()
        form.txtArchive.Text = source
        form.txtStoreTo.Text = target
        form.btnOk.PerformClick()
    End Sub

    <Fact>
    Public Sub ConvertedArchiveHoldsTheSameFiles()
        Dim dir As String = OpenTests.MakeTree()
        Dim archive As String = OpenTests.MakeZip(dir)
        Using boxes As New CreateTests.Dialogs
            RunTool(2, archive, dir & "\b.tar")
            RunTool(2, archive, dir & "\b.lha")
            RunTool(2, archive, "")
            RunTool(2, archive, dir & "\b.cab")
            Assert.Equal("Files converted:  3", boxes.Texts(0))
            Assert.Contains("Unsupported archive type", boxes.Texts(1))
            Assert.Contains("Error creating file", boxes.Texts(3))
            Assert.Equal("Files converted:  3", boxes.Texts(boxes.Texts.Count - 1))
        End Using
        Dim cab As New Diagnostics.ProcessStartInfo("gcab", "-t b.cab") With {.WorkingDirectory = Native(dir), .UseShellExecute = False, .RedirectStandardOutput = True}
        Assert.Equal("a.txt docs\b.txt docs\sub\c.txt", Diagnostics.Process.Start(cab).StandardOutput.ReadToEnd().Trim().Replace(vbLf, " "))
        Assert.Equal("a.txt docs/b.txt docs/sub/c.txt", CreateTests.TarNames(dir & "\b.tar"))
        Assert.False(IO.File.Exists(Native(dir & "\b.lha")))
    End Sub

    ' A tree with 3 kB of noise, zipped as File > New does, cut into 1 kB parts where asked.
    Private Shared Function NewZip(ByVal dir As String, ByVal name As String, ByVal split As Boolean) As String
        Dim noise(3000) As Byte
        Dim random As New Random(7)
        random.NextBytes(noise)
        If Not IO.File.Exists(Native(dir & "\src\noise.bin")) Then IO.File.WriteAllBytes(Native(dir & "\src\noise.bin"), noise)
        ModuleGUI.ActiveArchive.SetAllAttibutes()
        ModuleGUI.ActiveArchive.ArchiveNameProperty = dir & "\" & name
        ModuleGUI.ActiveArchive.ArchiveTypeProperty = "zip"
        If split Then
            ModuleGUI.ActiveArchive.SplitProperty.PartTypeProperty = ZTVXSuite.ztvPartType.ptOtherSize
            ModuleGUI.ActiveArchive.SplitProperty.PartSizeProperty = 1
        End If
        Dim files As New FileArray
        Dim file As New FileInfo
        file.SetName(dir & "\src\*.*")
        files.add(file)
        Using New CreateTests.Dialogs
            ModuleGUI.ActiveArchive.Archivate(files)
        End Using
        Return dir & "\" & name
    End Function

    <Fact>
    Public Sub MergedVolumesEqualTheArchiveBeforeSplitting()
        Dim dir As String = OpenTests.MakeTree()
        Dim whole As String = NewZip(dir, "whole.zip", False)
        Dim parts As String = NewZip(dir, "parts.zip", True)
        Dim count As Long
        Using zip As New ICSharpCode.SharpZipLib.Zip.ZipFile(Native(whole))
            count = zip.Count
        End Using
        Using boxes As New CreateTests.Dialogs
            RunTool(1, parts, dir & "\merged.zip")
            Assert.Equal("Total files added: " & Str(count), boxes.Texts(0))
            IO.File.Delete(Native(dir & "\parts.z02"))
            RunTool(1, parts, dir & "\again.zip")
            Assert.Contains("parts.z02", boxes.Texts(1))
            Assert.Equal(2, boxes.Texts.Count)
        End Using
        Assert.Equal(IO.File.ReadAllBytes(Native(whole)), IO.File.ReadAllBytes(Native(dir & "\merged.zip")))
        Assert.False(IO.File.Exists(Native(dir & "\again.zip")))
    End Sub

    <Fact>
    Public Sub MadeExeExtractsItsFilesWithSh()
        Dim dir As String = OpenTests.MakeTree()
        Dim archive As String = OpenTests.MakeZip(dir)
        Using boxes As New CreateTests.Dialogs
            RunTool(3, archive, dir & "\made.exe")
            RunTool(3, dir & "\src\a.txt", dir & "\bad.exe")
            RunTool(3, archive, "")
            Assert.Equal("Archive was created", boxes.Texts(0))
            Assert.Contains("Not a zip archive", boxes.Texts(1))
            Assert.Contains("Error creating file", boxes.Texts(2))
        End Using
        Assert.Equal(0, Run("sh", "made.exe out", dir))
        Assert.Equal("charlie", IO.File.ReadAllText(Native(dir & "\out\docs\sub\c.txt")))
        Assert.False(IO.File.Exists(Native(dir & "\bad.exe")))
    End Sub

    <Fact>
    Public Sub EncodedArchiveDecodesBackWithUudecode()
        Dim dir As String = OpenTests.MakeTree()
        Dim archive As String = NewZip(dir, "a.zip", False)
        Using boxes As New CreateTests.Dialogs
            For Each source As String In {archive, dir & "\missing.zip"}
                Dim form As New EncodeFilesForm
                form.Show()
                form.txtArchiveFileName.Text = source
                form.txtEncodeFileName.Text = dir & "\a.uue"
                form.cbSplit.Checked = True
                form.txtSplit.Text = "1"
                form.btnCompress.PerformClick()
            Next
            Assert.Equal("File was succesefull encoded", boxes.Texts(0))
            Assert.Equal("Error in file " & dir & "\missing.zip" & vbLf & "Code  25192" & vbLf & "Message  File not found", boxes.Texts(1))
            ' A split size that is no number keeps the form open; an empty destination is reported.
            Dim again As New EncodeFilesForm
            again.Show()
            again.txtArchiveFileName.Text = archive
            again.txtSplit.Text = "one"
            again.btnCompress.PerformClick()
            Assert.False(again.IsDisposed)
            again.txtSplit.Text = ""
            again.btnCompress.PerformClick()
            Assert.StartsWith("Error in file " & vbLf, boxes.Texts(2))
            Assert.Equal(3, boxes.Texts.Count)
        End Using
        Assert.Equal(0, Run("sh", "-c ""cat a.uue a.u0* | uudecode -o decoded.zip""", dir))
        Assert.Equal(IO.File.ReadAllBytes(Native(archive)), IO.File.ReadAllBytes(Native(dir & "\decoded.zip")))
    End Sub

    ' A double-click on the row named name in frmMain's list.
    Private Shared Sub DoubleClick(ByVal main As frmMain, ByVal name As String)
        main.ArchiveFilesList.FocusedItem = main.ArchiveFilesList.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = name)
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main.ArchiveFilesList, {EventArgs.Empty})
    End Sub

    ' An xdg-open first on the PATH that adds each name it is given to dir\opened; returns the PATH before.
    Friend Shared Function FakeXdgOpen(ByVal dir As String) As String
        IO.File.WriteAllText(Native(dir & "\xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & Native(dir) & "/opened""" & vbLf)
        Run("chmod", "+x xdg-open", dir)
        Dim path As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", Native(dir) & ":" & path)
        Return path
    End Function

    <Fact>
    Public Sub FileOfTheListIsExtractedAndHandedToTheDefaultProgram()
        Dim dir As String = OpenTests.MakeTree()
        Dim archive As String = OpenTests.MakeZip(dir, "pw")
        Dim path As String = FakeXdgOpen(dir)
        Try
            Using boxes As New CreateTests.Dialogs
                Dim main As New frmMain
                main.Show()
                ' Enter in the list while no archive is open.
                GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main.ArchiveFilesList, {New KeyEventArgs(Keys.Enter)})
                ModuleGUI.ActiveArchive.ArchiveNameProperty = archive
                main.GoToFinalizeOpen()
                DoubleClick(main, "docs")
                ' The Type and Path columns hidden, as the configuration hides them.
                For Each column As Integer In {1, 8}
                    Call New ApplicationConfig.ArchiveFilesColumnCmd(column, False).execute(main)
                Next
                boxes.Password = "wrong"
                DoubleClick(main, "b.txt")
                Assert.False(IO.File.Exists(Native(dir & "\opened")))
                boxes.Password = "pw"
                DoubleClick(main, "b.txt")
                main.Dispose()
            End Using
        Finally
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
        Dim opened As String = IO.File.ReadAllText(Native(dir & "\opened")).Trim()
        Assert.Equal("bravo", IO.File.ReadAllText(opened))
    End Sub

End Class
