''' <summary>
''' Scans an archive through the Browser control and turns each entry it reports into a FileInfo
''' raised through GotAFile; a bad header raises CorruptArchive, and the totals event fills
''' ActiveArchive before raising ArchiveScanned. GetDirectories starts a scan for the current path.
''' Browser_OnRead then drops entries outside that path, and when ShowFolders is on it collapses
''' deeper entries into one folder entry each, using folders to avoid duplicates. SetViewPath
''' changes path between scans. The remaining members copy, move, rename or delete archive files and
''' create shortcuts to them, mostly reporting the outcome in message boxes.
''' </summary>
Public Class _ArchiveBrowser

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' The folder being viewed inside the archive: empty for the root, otherwise ending in a
    ''' backslash, such as "docs\". It prefixes both the scan file spec and the name matching in
    ''' Browser_OnRead.
    ''' </summary>
    Private path As String = ""

    ''' <summary>
    ''' Holds the folder entries already raised in the current scan. GetDirectories clears it before
    ''' each scan.
    ''' </summary>
    Dim folders As New FoldersMap


    ''' <summary>
    ''' Maps to Win32 CopyFile; CopyArchive passes False for bFailIfExists, so an existing
    ''' destination is overwritten.
    ''' </summary>
    Public Declare Auto Function CopyF Lib _
         "KERNEL32.DLL" Alias "CopyFile" (ByVal lpExistingFileName As String, ByVal lpNewFileName As String, ByVal bFailIfExists As Boolean) As Boolean

    Public Declare Auto Function MoveF Lib _
         "KERNEL32.DLL" Alias "MoveFile" (ByVal lpExistingFileName As String, ByVal lpNewFileName As String) As Boolean


#Region "Archive Scanning events"
Public Event CorruptArchive()
Public Event ArchiveScanned()
Public Event GotAFile(ByVal file As FileInfo)
    Private Sub Browser_OnCorruptZipHeader(ByVal sender As Object, ByVal e As AxZTVXSuite.IZipTVXEvents_OnCorruptZipHeaderEvent) Handles Browser.OnCorruptZipHeader
        RaiseEvent CorruptArchive()
    End Sub

    ''' <summary>
    ''' Splits the current entry name at its last backslash, so "docs\a.txt" gives name "a.txt" and
    ''' path "docs\", and a name with no backslash gets an empty path. The archive's encrypted flag
    ''' is OR-ed in, so it stays True once any entry is encrypted.
    ''' </summary>
    Private Sub SendReadFile()

        Dim slashIndex As Integer
        Dim aFile As New FileInfo
        slashIndex = Browser.FileName.LastIndexOf("\")
        If slashIndex = -1 Then aFile.SetName(Browser.FileName) Else aFile.SetName(Browser.FileName.Remove(0, slashIndex + 1))
        If slashIndex <> -1 Then aFile.SetPath(Browser.FileName.Substring(0, slashIndex + 1)) Else aFile.SetPath("")
        aFile.SetUnpackedSize(Browser.UnpackedSize)
        aFile.SetPackedSize(Browser.PackedSize)
        aFile.SetRatio(Browser.Ratio)
        aFile.SetModified(Browser.Date)
        aFile.SetAttribute(Browser.ExternalAttr)
        aFile.SetFileType(Browser.GetFileType(Browser.FileName))
        aFile.SetEncrypted(Browser.Encrypted)
        RaiseEvent GotAFile(aFile)
        ActiveArchive.EncryptedProperty = (ActiveArchive.EncryptedProperty Or Browser.Encrypted)

    End Sub


    ''' <summary>
    ''' fileName is relative to the viewed path. With no backslash the entry sits directly in this
    ''' folder; otherwise only its first segment is kept, so "sub\x\y.txt" yields a single "sub"
    ''' folder entry.
    ''' </summary>
    Private Sub SendReadFolder(ByVal fileName As String)

        Dim slashIndex As Integer
        slashIndex = fileName.IndexOf("\")
        If slashIndex = -1 Then
            SendReadFile()
        Else
            Dim aFile As New FileInfo
            aFile.SetName(fileName.Substring(0, slashIndex))
            aFile.SetAsDir()
            aFile.SetPath(path)
            If folders.Has(aFile) = False Then
                folders.Add(aFile)
                RaiseEvent GotAFile(aFile)
            End If
        End If

    End Sub


    Private Sub Browser_OnRead(ByVal sender As Object, ByVal e As AxZTVXSuite.IZipTVXEvents_OnReadEvent) Handles Browser.OnRead

        If ShowFolders = False Then
            SendReadFile()
        Else
            Dim name As String
            name = Browser.FileName
            If path.Length = 0 Then
                SendReadFolder(name)
            Else
                ' With path "docs\", the entry "docs\sub\a.txt" becomes "sub\a.txt". The length
                ' test skips the entry that equals path itself.
                If name.Length > path.Length AndAlso name.Substring(0, path.Length) = path Then
                    name = name.Substring(path.Length)
                    SendReadFolder(name)
                End If
            End If
        End If
    End Sub

    Private Sub Browser_OnTotals(ByVal sender As Object, ByVal e As AxZTVXSuite.IZipTVXEvents_OnTotalsEvent) Handles Browser.OnTotals

        ActiveArchive.RatioProperty = e.ratio
        ActiveArchive.UnpackedSizeProperty = e.unpackSize
        ActiveArchive.PackedSizeProperty = e.packSize
        ActiveArchive.FilesNumberProperty = e.numFiles
        ' A missing comment leaves any earlier CommentProperty unchanged.
        If Browser.ArchiveComment <> Nothing Then
            ActiveArchive.CommentProperty = Browser.ArchiveComment
        End If
        ' Raised last so that handlers read the totals already stored.
        RaiseEvent ArchiveScanned()

    End Sub

    ''' <summary>
    ''' "...\" goes up one level: "a\b\" is trimmed to "a\b", then cut after its last backslash to
    ''' "a\", while "a\" becomes "". Any other value is appended, so it has to end in a backslash to
    ''' keep the form of path.
    ''' </summary>
    Public Sub SetViewPath(ByVal value As String)

        Select Case value
            Case ""
                path = value
            Case "...\"
                path = path.Substring(0, path.Length - 1)
                If path.LastIndexOf("\") = -1 Then
                    path = ""
                Else
                    path = path.Substring(0, path.LastIndexOf("\") + 1)
                End If
            Case Else
                path = path & value
        End Select

    End Sub


    Public Sub GetDirectories()

        folders.Clear()
        Browser.ArchiveFile = ActiveArchive.ArchiveNameProperty
        Browser.FileSpec.Add(path & "*.*")
        ' Recursion sends nested entries to OnRead so they can be collapsed into folder entries.
        Browser.RecurseDirs = True
        Browser.ShowEmptyDirs = ShowFolders

        ' The "..." parent entry is raised before activation, so it arrives ahead of the archive's
        ' entries, and only below the root.
        If path <> "" Then
            Dim aFile As New FileInfo
            aFile.SetName("...")
            aFile.SetAsDir()
            aFile.SetFileType("")
            aFile.SetPath(path)
            RaiseEvent GotAFile(aFile)
        End If
        Browser.Activate()

    End Sub

#End Region

    Public Sub RenameArchive(ByVal OldName As String, ByVal NewName As String)

        ' VB's Rename function, which renames or moves the file on disk.
        Rename(OldName, NewName)

    End Sub

    Public Sub CopyArchive(ByVal archive As String, ByVal destinationArchive As String)
        Dim copied As Boolean
        copied = CopyF(archive, destinationArchive, False)
        If copied = True Then
            MsgBox("The file was copied successfully.", MsgBoxStyle.Information, "Copying file...")

        Else
            MsgBox("The file could not be copied.", MsgBoxStyle.Information, "Copying file...")

        End If
    End Sub


    ''' <summary>
    ''' The link is named by replacing the extension of shortCutPath, so "C:\x\arch.zip" becomes
    ''' "C:\x\arch.lnk". WindowStyle 3 opens the target maximized.
    ''' </summary>
    Public Sub CreateShortCut(ByVal shortCutPath As String, ByVal archiveForShortCut As String)

        Dim myPath As String = New String("")
        Dim oShellLink As Object = New Object
        Dim wss As Object = New Object
        wss = CreateObject("WScript.Shell", "")
        myPath = wss.SpecialFolders("Desktop")
        oShellLink = wss.CreateShortcut(shortCutPath.Substring(0, shortCutPath.LastIndexOf(".")) & ".lnk")
        oShellLink.Description = ""
        oShellLink.TargetPath = archiveForShortCut
        oShellLink.WindowStyle = 3
        oShellLink.Save()

    End Sub


    Public Function IsArchiveValid() As Boolean

        Browser.ArchiveFile = ActiveArchive.ArchiveNameProperty()
        IsArchiveValid = Browser.IsArcValid(Browser.ArcType)

    End Function

    Public Function IsArchiveSuported() As Boolean

        Browser.ArchiveFile = ActiveArchive.ArchiveNameProperty

    End Function

    ''' <summary>
    ''' The archive type is the text after the last dot, so "backup.tar.gz" gives "gz". A name with
    ''' no dot gives Remove(0, 0), which keeps the whole name.
    ''' </summary>
    Public Sub SetArchiveParameters()

        Dim dotIndex As Integer
        Browser.ArchiveFile = ActiveArchive.ArchiveNameProperty
        Browser.GetFileInfo(ActiveArchive.ArchiveNameProperty)
        dotIndex = ActiveArchive.ArchiveNameProperty.LastIndexOf(".")
        ActiveArchive.ArchiveTypeProperty = ActiveArchive.ArchiveNameProperty.Remove(0, (dotIndex + 1))

    End Sub

#Region "Others"

    ''' <summary>
    ''' Shows the outcome of the Win32 MoveFile call and returns it.
    ''' </summary>
    Public Function MoveArchive(ByVal archive As String, ByVal destinationarchive As String) As Boolean

        Dim moved As Boolean
        moved = MoveF(archive, destinationarchive)
        If moved = True Then
            MsgBox("The file was moved successfully.", MsgBoxStyle.Information, "Moving file..")
            Return True

        Else
            MsgBox("The file could not be moved.", MsgBoxStyle.Information, "Moving file..")
            Return False

        End If
    End Function

    Public Function DeleteArchive(ByVal archive As String) As Boolean

        Dim deleted As Boolean
        deleted = DeleteF(archive)
        If deleted = True Then
            MsgBox("The file was deleted successfully.", MsgBoxStyle.Information, "Deleting file...")
            Return True

        Else
            MsgBox("The file could not be deleted.", MsgBoxStyle.Information, "Deleting file...")
            Return False

        End If

    End Function

#End Region

End Class
