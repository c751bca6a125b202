' Extracts a list of archives one after another through a single _Decompress instance and forwards
' its events to the caller. Callers add names and set ExtractToFileName, OpenFolder and
' OverwriteMode before calling MultiExtractExecute. That call resets the finished-archive counter.
' Each OnFinish raises the counter, and progress is reported both per archive and as a running
' total built from it. When the counter reaches the number of listed archives, the recorded
' folders are optionally opened and OnDeactivate is raised.
Imports ZTVXSuite
Imports System.Windows.Forms
Public Class MultiExtract
    Dim ArchiveNameArray As New ArrayList
    ''' <summary>
    ''' Holds distinct folder paths only. Names in ArchiveNameArray may repeat.
    ''' </summary>
    Dim ArchivePath As New ArrayList
    Dim Files As FileArray
    ''' <summary>
    ''' One decompressor serves every archive, so events from all extractions arrive at the same
    ''' handlers below.
    ''' </summary>
    Dim WithEvents Extract As New _Decompress("LS Archive - Extracting", False)
    Dim FileType As FileInfo
    Public Event OnProgress(ByVal ArhiveProgress As Integer, ByVal TotalProgress As Integer)
    Public Event OnDeactivate()
    Public Event OnFileExist(ByVal FileName As String, ByVal NewFilename As String, ByVal FSize As Long, ByVal FDate As DateTime, ByRef OverwriteMode As ztvOverwriteMode)
    Public Event OnGetPassWord(ByVal FileName As String, ByRef Password As String, ByRef TryAgain As Boolean)
    Public Event OnError(ByVal FileName As String, ByVal ExtendedMsg As String, ByVal VolumeID As String, ByVal ECode As Long)
    Sub New()
        Files = New FileArray
        ExtractToFileName = False
        OpenFolderValue = False
    End Sub
    ''' <summary>
    ''' The name is always appended. The path is added only if no equal entry exists, so adding
    ''' ("a.zip", "C:\x") and then ("b.zip", "C:\x") leaves two names and one path.
    ''' </summary>
    Public Sub AddArchiveName(ByVal ArName As String, ByVal ArcPath As String)
        ArchiveNameArray.Add(ArName.ToString)
        Dim OkPath As Boolean = False
        For i As Integer = 0 To ArchivePath.Count - 1
            If ArchivePath.Item(i) = ArcPath Then OkPath = True
        Next
        If OkPath = False Then
            ArchivePath.Add(ArcPath)
        End If
    End Sub
    ''' <summary>
    ''' Removes only the name; its folder stays in ArchivePath. ArrayList.RemoveAt throws for an
    ''' index outside 0 to Count - 1.
    ''' </summary>
    Public Sub DeleteArchiveNameAt(ByVal index As Integer)
        ArchiveNameArray.RemoveAt(index)
    End Sub
    Public Sub DeleteAllArchiveName()
        ArchiveNameArray.Clear()
    End Sub
    Dim ExtractToFileNameValue As Boolean
    Dim OpenFolderValue As Boolean
    Dim OverwriteModeValue As Boolean
    Dim DecompressedArchiveNR As Integer
    ''' <summary>
    ''' Every archive is extracted with the same Files list, which gets a "*.*" entry here on each
    ''' call.
    ''' </summary>
    Public Sub MultiExtractExecute(ByRef F As Form, ByRef ZipTV As AxZTVXSuite.AxZipTVX, ByVal DefaultExtractDir As String)
        DecompressedArchiveNR = 0
        FileType = New FileInfo
        FileType.SetName("*.*")
        Files.add(FileType)
        Dim archiveName As String
        For i As Integer = 0 To ArchiveNameArray.Count - 1
            ZipTV.ArchiveFile = ArchiveNameArray.Item(i)
            If Not ExtractToFileNameValue Then
                Extract.ExtractArchive(ZipTV.ArcType, ArchiveNameArray.Item(i), Files, DefaultExtractDir)
            Else
                archiveName = ArchiveNameArray.Item(i)
                ' The target folder is the archive path up to and including its last dot, so
                ' "C:\d\x.zip" gives "C:\d\x.".
                Extract.ExtractArchive(ZipTV.ArcType, ArchiveNameArray.Item(i), Files, archiveName.Substring(0, archiveName.LastIndexOf(".") + 1))
            End If
        Next

    End Sub
    Public Function Count() As Integer
        Return ArchiveNameArray.Count
    End Function
    Private Sub Extract_OnProgress(ByVal progressArchive As Integer, ByVal progressFile As Integer) Handles Extract.OnProgress
        ' Each finished archive counts as 100. For example, the second archive (one finished) at
        ' 40 percent gives a total of 140.
        Dim ProgressTotal As Integer = DecompressedArchiveNR * 100 + progressArchive
        RaiseEvent OnProgress(progressArchive, ProgressTotal)
    End Sub
    Property ExtractToFileName() As Boolean
        Get
            ExtractToFileName = ExtractToFileNameValue
        End Get
        Set(ByVal value As Boolean)
            ExtractToFileNameValue = value
        End Set
    End Property
    Property OpenFolder() As Boolean
        Get
            OpenFolder = OpenFolderValue
        End Get
        Set(ByVal value As Boolean)
            OpenFolderValue = value
        End Set
    End Property
    Property OverwriteMode() As Boolean
        Get
            OverwriteMode = OverwriteModeValue
        End Get
        Set(ByVal value As Boolean)
            OverwriteModeValue = value
        End Set
    End Property
    Private Sub Extract_OnFileExist(ByVal FileName As String, ByVal NewFilename As String, ByVal FSize As Long, ByVal FDate As Date, ByRef OverwriteMode As ztvOverwriteMode) Handles Extract.OnFileExist
        ' When OverwriteMode is True, the caller is not asked, and the decompressor keeps whatever
        ' OverwriteMode value it passed in.
        If Not OverwriteModeValue Then
            RaiseEvent OnFileExist(FileName, NewFilename, FSize, FDate, OverwriteMode)
        End If
    End Sub
    Private Sub Extract_OnGetPassWord(ByVal FileName As String, ByRef Password As String, ByRef TryAgain As Boolean) Handles Extract.OnGetPassWord
        ' Password and TryAgain are ByRef, so values the caller's handler assigns flow back to the
        ' decompressor.
        RaiseEvent OnGetPassWord(FileName, Password, TryAgain)
    End Sub
    Private Sub Extract_OnError(ByVal FileName As String, ByVal ExtendedMsg As String, ByVal VolumeID As String, ByVal ECode As Long) Handles Extract.OnError
        RaiseEvent OnError(FileName, ExtendedMsg, VolumeID, ECode)
    End Sub
    Private Sub Extract_OnFinish() Handles Extract.OnFinish
        DecompressedArchiveNR = DecompressedArchiveNR + 1
        ' The count is compared with the current length of the name list, so the final step runs
        ' once, after the last archive finishes.
        If DecompressedArchiveNR = ArchiveNameArray.Count Then
            If OpenFolderValue Then
                For i As Integer = 0 To ArchivePath.Count - 1
                    ' Opens each recorded folder with xdg-open, with backslashes turned into
                    ' forward slashes and the path wrapped in quotes.
                    System.Diagnostics.Process.Start("xdg-open", """" & ArchivePath.Item(i).Replace("\", "/") & """")
                Next
            End If
            RaiseEvent OnDeactivate()
        End If
    End Sub


End Class
