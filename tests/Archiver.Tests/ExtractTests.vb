''' <summary>
''' Extracting as ExtractForm and the shell verbs do: _Decompress picks the extractor from ZipTv.ArcType.
''' </summary>
Public Class ExtractTests

    Private Function All() As FileArray
        Dim files As New FileArray
        Dim every As New FileInfo
        every.SetName("*.*")
        files.add(every)
        Return files
    End Function

    Private Function Extract(ByVal d As _Decompress, ByVal archive As String, ByVal target As String) As Integer
        d.ZipTv.ArchiveFile = archive
        Return d.ExtractArchive(d.ZipTv.ArcType, archive, All(), target)
    End Function

    Private asked As New List(Of String)
    Private answer As String

    Private Sub AnswerNo(ByVal name As String, ByVal newName As String, ByVal size As Long, ByVal fileDate As Date, ByRef mode As ZTVXSuite.ztvOverwriteMode)
        asked.Add(name)
        mode = ZTVXSuite.ztvOverwriteMode.zotOverLarge
    End Sub

    Private Sub GivePassword(ByVal name As String, ByRef password As String, ByRef tryAgain As Boolean)
        password = answer
        tryAgain = True
    End Sub

    <Fact>
    Public Sub ZipIsExtractedWithItsFolders()
        Dim dir As String = OpenTests.MakeTree()
        Dim d As New _Decompress("Extracting", False)
        Dim finished As Integer = 0
        AddHandler d.OnFinish, Sub() finished += 1
        Extract(d, OpenTests.MakeZip(dir), dir & "\out\")
        Assert.Equal(1, finished)
        Assert.Equal("alpha", IO.File.ReadAllText(dir & "\out\a.txt"))
        Assert.Equal("charlie", IO.File.ReadAllText(dir & "\out\docs\sub\c.txt"))
        d.Dispose()
    End Sub

    <Fact>
    Public Sub ExistingFileIsKeptWhenTheAnswerIsNo()
        Dim dir As String = OpenTests.MakeTree()
        Dim archive As String = OpenTests.MakeZip(dir)
        IO.Directory.CreateDirectory(dir & "\out")
        IO.File.WriteAllText(dir & "\out\a.txt", "mine")
        Dim d As New _Decompress("Extracting", False)
        AddHandler d.OnFileExist, AddressOf AnswerNo
        Extract(d, archive, dir & "\out\")
        Assert.Equal({"a.txt"}, asked.ToArray())
        Assert.Equal("mine", IO.File.ReadAllText(dir & "\out\a.txt"))
        Assert.Equal("bravo", IO.File.ReadAllText(dir & "\out\docs\b.txt"))
        d.Dispose()
    End Sub

    <Fact>
    Public Sub WrongPasswordAndNoArchiveAreReportedAndRightPasswordExtracts()
        Dim dir As String = OpenTests.MakeTree()
        Dim archive As String = OpenTests.MakeZip(dir, "secret")
        Dim d As New _Decompress("Extracting", False)
        answer = "wrong"
        AddHandler d.OnGetPassWord, AddressOf GivePassword
        Dim codes As New List(Of Long)
        AddHandler d.OnError, Sub(name As String, msg As String, volume As String, code As Long) codes.Add(code)
        Extract(d, archive, dir & "\bad\")
        Assert.Equal({CLng(ZTVXSuite.ztvErrorCodes.M_INVALIDPW), CLng(ZTVXSuite.ztvErrorCodes.M_INVALIDPW), CLng(ZTVXSuite.ztvErrorCodes.M_INVALIDPW)}, codes.ToArray())
        Assert.False(IO.File.Exists(dir & "\bad\a.txt"))
        answer = "secret"
        Extract(d, archive, dir & "\good\")
        Assert.Equal("bravo", IO.File.ReadAllText(dir & "\good\docs\b.txt"))
        ' A text file named .zip: code 0, the one the no-archive message is shown for.
        IO.File.WriteAllText(dir & "\notes.zip", "plain text")
        codes.Clear()
        Extract(d, dir & "\notes.zip", dir & "\notes\")
        Assert.Equal({0L}, codes.ToArray())
        d.Dispose()
    End Sub

    <Fact>
    Public Sub MultiExtractTakesTheFolderChosenWithItsBrowseButton()
        Dim dir As String = OpenTests.MakeTree()
        Dim form As New MultiExtractForm
        form.Show()
        Using New CreateTests.Dialogs With {.Folder = dir & "\src"}
            form.Button6.PerformClick()
        End Using
        Assert.Equal((dir & "\src").Replace("\", "/"), form.txtExtractDir.Text)
        form.Dispose()
    End Sub

    <Fact>
    Public Sub MultiExtractPutsEachArchiveInItsOwnFolder()
        Dim dir As String = OpenTests.MakeTree()
        Dim zip As String = OpenTests.MakeZip(dir)
        Dim cab As String = OpenTests.MakeCab(dir)
        IO.File.Move(cab.Replace("\", "/"), (dir & "\b.cab").Replace("\", "/"))
        Dim shell As New _ShellMExtract
        shell.AddArchives(zip)
        shell.AddArchives(dir & "\b.cab")
        shell.SetMaxProgress(2)
        shell.ExtratcToFileName = True
        shell.ExtractAll(dir & "\")
        shell.Dispose()
        Assert.Equal("charlie", IO.File.ReadAllText(dir & "\a\docs\sub\c.txt"))
        Assert.Equal("bravo", IO.File.ReadAllText(dir & "\b\docs\b.txt"))
    End Sub

    <Fact>
    Public Sub OpenFolderBoxesHandTheExtractFolderAndThePickedArchivesFolderToXdgOpen()
        Dim dir As String = OpenTests.MakeTree()
        Dim archive As String = OpenTests.MakeZip(dir)
        Dim path As String = ToolsTests.FakeXdgOpen(dir)
        Try
            Using New CreateTests.Dialogs
                Dim extract As New ExtractForm(archive, New FileArray)
                extract.Show()
                extract.cboPath.Text = dir & "\out"
                extract.cbOpenFolder.Checked = True
                extract.bExtract.PerformClick()
                extract.Dispose()
                Dim multi As New MultiExtractForm
                multi.Show()
                multi.AddArchives({archive.Replace("\", "/")})
                Assert.Equal(dir & "\", multi.FilesToExtract.Items(0).SubItems(2).Text)
                multi.OpenFolderCheck.Checked = True
                multi.txtExtractDir.Text = dir & "\multi"
                multi.ExtractBtn.PerformClick()
            End Using
        Finally
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
        Assert.Equal("bravo", IO.File.ReadAllText(dir & "\multi\docs\b.txt"))
        Dim opened() As String = {}
        For wait As Integer = 1 To 50
            If IO.File.Exists(dir & "\opened") Then opened = IO.File.ReadAllLines(dir & "\opened")
            If opened.Length = 2 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Array.Sort(opened, StringComparer.Ordinal)
        Assert.Equal({(dir & "\").Replace("\", "/"), (dir & "\out").Replace("\", "/")}, opened)
    End Sub

End Class
