Imports System.IO

''' <summary>
''' Looks for the files matching one mask ("*.zip") in a folder, on one drive or on every drive,
''' subfolders included. Search runs on a thread of its own (FindArchivesForm starts it); the
''' events are raised on the thread that made the searcher, as their handlers set the form's
''' controls. Once stopped, nothing more is raised.
''' </summary>
Public Class _ArchiveSearcher
    Implements IDisposable

    Public Event ItemFound(ByVal file As FileInfo)
    Public Event FolderChanged(ByVal dir As String)
    Public Event SearchFinished()

    Private hiddenFolders As Boolean = False
    Private allDrives As Boolean = True
    Private startDirectory As String = ""
    Private stopped As Boolean = False
    Private context As Threading.SynchronizationContext = Threading.SynchronizationContext.Current

    Public Sub IncludeHiddenFolders(ByVal include As Boolean)
        hiddenFolders = include
    End Sub

    Public Sub ScanAllDrives(ByVal all As Boolean)
        allDrives = all
    End Sub

    Public Sub SetStartDirectory(ByVal dir As String)
        startDirectory = dir
    End Sub

    Public Sub StopSearch()
        stopped = True
    End Sub

    ''' <summary>
    ''' mask is the file pattern, passed as Object so the method can start a thread.
    ''' </summary>
    Public Sub Search(ByVal mask As Object)
        Dim roots() As String
        stopped = False
        If allDrives Then roots = Environment.GetLogicalDrives() Else roots = New String() {startDirectory}
        Try
            For Each root As String In roots
                If Not root.EndsWith("\") AndAlso Not root.EndsWith("/") Then root &= "\"
                ScanFolder(root, CStr(mask))
            Next
            Report(Nothing)
        Catch ex As Threading.ThreadInterruptedException
            ' FindArchivesForm interrupts the thread when it stops the search.
        End Try
    End Sub

    ''' <summary>
    ''' A found FileInfo raises ItemFound, a folder name FolderChanged, Nothing SearchFinished.
    ''' </summary>
    Private Sub Report(ByVal args As Object)
        If context Is Nothing Then
            Raise(args)
        Else
            context.Send(AddressOf Raise, args)
        End If
    End Sub

    Private Sub Raise(ByVal args As Object)
        If stopped Then Return
        If args Is Nothing Then
            RaiseEvent SearchFinished()
        ElseIf TypeOf args Is FileInfo Then
            RaiseEvent ItemFound(args)
        Else
            RaiseEvent FolderChanged(args)
        End If
    End Sub

    ''' <summary>
    ''' dir ends with a separator; found items keep it as their path, so path and name join into
    ''' the full file name. Folders that can't be read are passed over.
    ''' </summary>
    Private Sub ScanFolder(ByVal dir As String, ByVal mask As String)
        If stopped Then Return
        Report(dir)
        Try
            For Each found As String In Directory.GetFiles(dir, mask)
                If stopped Then Return
                Dim item As New FileInfo
                item.SetName(Path.GetFileName(found))
                item.SetPath(dir)
                Report(item)
            Next
            For Each subDir As String In Directory.GetDirectories(dir)
                Dim attr As FileAttributes = File.GetAttributes(subDir)
                ' Links are not followed, so no folder is scanned twice.
                If (attr And FileAttributes.ReparsePoint) = 0 AndAlso (hiddenFolders OrElse (attr And FileAttributes.Hidden) = 0) Then
                    ScanFolder(dir & Path.GetFileName(subDir) & "\", mask)
                End If
            Next
        Catch ex As UnauthorizedAccessException
        Catch ex As IOException
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        StopSearch()
    End Sub

End Class
