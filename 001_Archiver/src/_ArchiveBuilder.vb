' Drives archive creation and single-file deletion through one of seven compression controls,
' picked by ActiveArchive's type string ("zip", "bh", "lha", "cab", "gz", "tar" or "jar").
' CreateArchive shows the progress form, then Archivate picks the control and CompressorArchivate
' copies ActiveArchive's settings onto it, fills its file list and calls Compress. While it runs,
' the control's events come back into the handlers below, which drive the progress form and count
' files. OnBegin raises TotalFiles and OnRead raises FilesCompressed, and the summary reports the
' difference as skipped. Prompt events pause the progress form's timer while a message box asks
' the user, then write the answer back onto the event object through late binding.
Imports ZTVXSuite
Imports ZTVXSuite.ztvFileAttr
Imports System.ComponentModel.Container
Public Class _ArchiveBuilder
    Inherits System.Windows.Forms.Form

#Region " Component Initiazlization "

    ''' <summary>
    ''' TypeOfOperation is only handed to the ProgressForm constructor. ProgrForm is created here
    ''' and nowhere else, so CreateArchive and every event handler rely on this instance.
    ''' </summary>
    Public Sub New(ByVal TypeOfOperation As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        ProgrForm = New ProgressForm(TypeOfOperation)
    End Sub

#End Region

    ''' <summary>Delete files from the archive</summary>
    Function Deleting(ByVal FileName As String) As Integer
        ' Declared as Object so any of the seven controls can be assigned and its members resolved
        ' by late binding at run time. If the type string matches no Case, Compressor stays a
        ' plain Object, and the late-bound member calls in CompressorDelete then raise a run-time
        ' error.
        Dim Compressor As Object
        Dim Type As String

        Compressor = New Object

        Type = ActiveArchive.ArchiveTypeProperty

        Select Case Type

            Case "zip"
                Compressor = ZipSplitter
            Case "bh"
                Compressor = Bh
            Case "lha"
                Compressor = Lha
            Case "cab"
                Compressor = Cab
            Case "gz"
                Compressor = GZip
            Case "tar"
                Compressor = Tar
            Case "jar"
                Compressor = Jar
        End Select

        ' Returns whatever the chosen control's Compress returns for the delete run.
        Return TotalDelete(Compressor, ActiveArchive.ArchiveNameProperty, FileName)
    End Function

    ''' <summary>
    ''' A delete goes through the same Compress call as an add, and the Switch value decides which
    ''' one happens. The archive path and the one file name are set first, so they must be in place
    ''' before Compress is reached.
    ''' </summary>
    Private Function CompressorDelete(ByVal Compressor As Object, ByVal ArchiveName As String, ByVal FileName As String) As Integer
        With Compressor

            .ArchiveFile = ArchiveName
            .Switch = ztvSwitch.swDelete
            ' Both lists live on a control that Archivate reuses. Clearing them stops names left
            ' from an earlier add or delete from being acted on as well.
            .ExcludeSpec.Clear()
            .FileSpec.Clear()
            .FileSpec.Add(FileName)
            .DeleteOptions = ztvDeleteOptions.doFinal
            Return .Compress
        End With
    End Function

    ''' <summary>
    ''' Forwards to CompressorDelete. The first assignment of 0 is overwritten at once, so the
    ''' result is always the Compress return value.
    ''' </summary>
    Private Function TotalDelete(ByVal Compressor As Object, ByVal ArchiveName As String, ByVal FileName As String) As Integer
        TotalDelete = 0
        TotalDelete = CompressorDelete(Compressor, ArchiveName, FileName)
    End Function

    ''' <summary>
    ''' Every option is read from ActiveArchive at call time, so ActiveArchive must be fully set up
    ''' before Archivate runs. The summary and the counter reset at the end depend on the events
    ''' fired during Compress.
    ''' </summary>
    Private Sub CompressorArchivate(ByVal Compressor As Object, ByVal FilesToArchivate As FileArray)
        Dim FileIndex As Integer

        With Compressor

            .ArchiveFile = ActiveArchive.ArchiveNameProperty
            .DateAttribute = ActiveArchive.DateAttributeProperty
            .StoredDirNames = ActiveArchive.StoredDirNamesProperty
            .CompressMethod = ActiveArchive.CompressMethodProperty
            ' Folders are searched into their subfolders when "Include subfolders" was chosen.
            .RecurseDirs = ActiveArchive.SubFoldersProperty
            .Switch = ztvSwitch.swAdd
            .StoreEmptySubDirs = ActiveArchive.StoreEmptySubDirProperty
            .CompressionMethod = ActiveArchive.CompressionMethodProperty
            .IncludeHiddenDirs = ActiveArchive.HiddenFoldersProperty

            'if archive is tar or cab, oem charactes (don't translate characters from 128-255 ) need to be translated, else an error may occur when compressing
            If ActiveArchive.ArchiveTypeProperty = "cab" Or ActiveArchive.ArchiveTypeProperty = "tar" Then
                .TRanslateOemChar = False
            Else
                .TRanslateOemChar = True
            End If

            ' Only zip, jar and gz receive a DeflateType. Only zip also receives password and
            ' split settings. Split writes straight to ZipSplitter, the control that zip uses.
            Select Case ActiveArchive.ArchiveTypeProperty
                Case "zip"
                    Deflate(Compressor)
                    Password(Compressor)
                    Split()
                Case "jar"
                    Deflate(Compressor)
                Case "gz"
                    Deflate(Compressor)
            End Select

            ' Cleared before filling, so the file list holds exactly the names in FilesToArchivate
            ' and nothing from a previous run.
            .ExcludeSpec.Clear()
            .FileSpec.Clear()

            ' FileArray is indexed from 0 to getSize - 1. An empty array leaves FileSpec empty,
            ' and Compress is still called below.
            For FileIndex = 0 To FilesToArchivate.getSize - 1
                .FileSpec.Add(FilesToArchivate.getAt(FileIndex).GetName)
            Next

            .SetAttributeState(fsZeroAttr, ActiveArchive.AttribProperty.fsZeroAttrProperty)
            .SetAttributeState(fsArchive, ActiveArchive.AttribProperty.fsArchiveProperty)
            .SetAttributeState(fsDirectory, ActiveArchive.AttribProperty.fsDirectoryProperty)
            .SetAttributeState(fsHidden, ActiveArchive.AttribProperty.fsHiddenProperty)
            .SetAttributeState(fsReadOnly, ActiveArchive.AttribProperty.fsReadOnlyProperty)
            .SetAttributeState(fsSysFile, ActiveArchive.AttribProperty.fsSysFileProperty)

            .SetAttributeExState(fsZeroAttr, ActiveArchive.AttribExProperty.fsZeroAttrProperty)
            .SetAttributeExState(fsArchive, ActiveArchive.AttribExProperty.fsArchiveProperty)
            .SetAttributeExState(fsDirectory, ActiveArchive.AttribExProperty.fsDirectoryProperty)
            .SetAttributeExState(fsHidden, ActiveArchive.AttribExProperty.fsHiddenProperty)
            .SetAttributeExState(fsReadOnly, ActiveArchive.AttribExProperty.fsReadOnlyProperty)
            .SetAttributeExState(fsSysFile, ActiveArchive.AttribExProperty.fsSysFileProperty)

            ' The summary below reads counters that only the OnBegin and OnRead handlers change,
            ' so it reflects the events raised during this call.
            .Compress()

            ' Example: 5 OnBegin events and 3 OnRead events show "Files Compressed:  3" and "Files
            ' Skipped:  2". Str puts a leading space before non-negative numbers, which is why
            ' there are two spaces.
            MsgBox("Files Compressed: " & Str(FilesCompressed) & _
                    ControlChars.Lf & _
                    "Files Skipped: " & Str(TotalFiles - FilesCompressed), _
                    MsgBoxStyle.Information, _
                    "Compressing files...")

            ' The counts are reset after the summary so the next Compress starts from zero.
            FilesCompressed = 0
            TotalFiles = 0

            ' Called after every add, whatever the archive type, not only for zip.
            ActiveArchive.SplitProperty.SetSplit()
        End With
    End Sub

    ''' <summary>
    ''' Val reads only the leading numeric part of the text. "1440" gives 1440, "1,440" gives 1
    ''' because Val stops at the comma, and non-numeric text gives 0. The number is read in the stKB
    ''' custom size unit.
    ''' </summary>
    Private Sub Split()
        ZipSplitter.PartType = ActiveArchive.SplitProperty.PartTypeProperty
        ZipSplitter.PartSize = Val(ActiveArchive.SplitProperty.PartSizeProperty)
        ZipSplitter.CustomSizeType = ztvCustomSizeType.stKB
    End Sub

    Private Sub Deflate(ByVal Compressor As Object)
        With Compressor
            ' Copied as is. ActiveArchive supplies a value the control accepts.
            .DeflateType = ActiveArchive.DeflateTypeProperty
        End With
    End Sub

    Private Sub Password(ByVal Compressor As Object)
        ' An encryption type of 0 skips both settings, so the control keeps whatever Password and
        ' EncryptionMethodUsed it already had.
        If ActiveArchive.EncryptionTypeProperty = 0 Then Exit Sub
        With Compressor
            .Password = ActiveArchive.PasswordProperty
            .EncryptionMethodUsed = ActiveArchive.EncryptionTypeProperty
        End With
    End Sub

    Private Sub TotalArchivate(ByVal Compressor As Object, ByVal FilesToArchivate As FileArray)
        CompressorArchivate(Compressor, FilesToArchivate)
    End Sub

    ''' <summary>
    ''' Passes the matching control for the type string. An unmatched type does nothing: no
    ''' compression, no summary and no counter reset.
    ''' </summary>
    Public Sub Archivate(ByVal FilesToArchivate As FileArray)
        Dim Type As String

        Type = ActiveArchive.ArchiveTypeProperty

        Select Case Type

            Case "zip"
                TotalArchivate(ZipSplitter, FilesToArchivate)
            Case "bh"
                TotalArchivate(Bh, FilesToArchivate)
            Case "lha"
                TotalArchivate(Lha, FilesToArchivate)
            Case "cab"
                TotalArchivate(Cab, FilesToArchivate)
            Case "gz"
                TotalArchivate(GZip, FilesToArchivate)
            Case "tar"
                TotalArchivate(Tar, FilesToArchivate)
            Case "jar"
                TotalArchivate(Jar, FilesToArchivate)
        End Select
    End Sub
#Region " ZTVXSuite Events "

    ''' <summary>
    ''' Shows the progress form, runs the add, then disposes the form. Because ProgrForm is only
    ''' created in the constructor, the form must still be undisposed when this is called.
    ''' </summary>
    Public Sub CreateArchive(ByVal FilesToArchivate As FileArray)
        ProgrForm.Activate()
        ProgrForm.Show()

        ' The archive path goes into txtFileName, while DoBegin writes each file name into
        ' txtArchiveName.
        ProgrForm.txtFileName.Text = ActiveArchive.ArchiveNameProperty

        Archivate(FilesToArchivate)

        'Unload Current Progressform
        ProgrForm.Dispose()
    End Sub
    ''' <summary>
    ''' Counts OnRead events from all seven controls. The summary in CompressorArchivate reads it
    ''' and then sets it back to 0.
    ''' </summary>
    Dim FilesCompressed As Integer
    ''' <summary>
    ''' Counts OnBegin events, one for each file a control starts on, whether or not the file is
    ''' then read.
    ''' </summary>
    Dim TotalFiles As Integer
    Dim ProgrForm As ProgressForm

#Region "OnProgress"
    ''' <summary>
    ''' The extra parentheses around each argument make it an expression, so it is passed by value.
    ''' All seven progress handlers forward the same two values to DoProgress.
    ''' </summary>
    Private Sub Bh_OnProgress(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IBlakHoleXEvents_OnProgressEvent) Handles Bh.OnProgress
        DoProgress((e.progressByArchive), (e.progressByFile))
    End Sub

    Private Sub Cab_OnProgress(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IMakeCabXEvents_OnProgressEvent) Handles Cab.OnProgress
        DoProgress((e.progressByArchive), (e.progressByFile))
    End Sub

    Private Sub GZip_OnProgress(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IGZipXEvents_OnProgressEvent) Handles GZip.OnProgress
        DoProgress((e.progressByArchive), (e.progressByFile))
    End Sub

    Private Sub Jar_OnProgress(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IJarXEvents_OnProgressEvent) Handles Jar.OnProgress
        DoProgress((e.progressByArchive), (e.progressByFile))
    End Sub

    Private Sub Lha_OnProgress(ByVal sender As System.Object, ByVal e As AxZTVXSuite.ILhaXEvents_OnProgressEvent) Handles Lha.OnProgress
        DoProgress((e.progressByArchive), (e.progressByFile))
    End Sub

    Private Sub Tar_OnProgress(ByVal sender As System.Object, ByVal e As AxZTVXSuite.ITarXEvents_OnProgressEvent) Handles Tar.OnProgress
        DoProgress((e.progressByArchive), (e.progressByFile))
    End Sub

    Private Sub ZipSplitter_OnProgress(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IZipSplitterXEvents_OnProgressEvent) Handles ZipSplitter.OnProgress
        DoProgress((e.progressByArchive), (e.progressByFile))
    End Sub

#End Region

#Region "OnActivate"
    ''' <summary>
    ''' Each control's activation restarts the progress form's timer and sets both bars to 0.
    ''' </summary>
    Private Sub Bh_OnActivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bh.OnActivate
        DoActivate()
    End Sub

    Private Sub Cab_OnActivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cab.OnActivate
        DoActivate()
    End Sub

    Private Sub GZip_OnActivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GZip.OnActivate
        DoActivate()
    End Sub

    Private Sub Jar_OnActivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Jar.OnActivate
        DoActivate()
    End Sub

    Private Sub Lha_OnActivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lha.OnActivate
        DoActivate()
    End Sub

    Private Sub Tar_OnActivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tar.OnActivate
        DoActivate()
    End Sub

    Private Sub ZipSplitter_OnActivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZipSplitter.OnActivate
        DoActivate()
    End Sub

#End Region

#Region "OnDeactivate"
    ''' <summary>
    ''' Each control's deactivation stops the timer, fills both bars and disposes the progress form.
    ''' CreateArchive disposes the form again after Archivate returns.
    ''' </summary>
    Private Sub Bh_OnDeactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bh.OnDeactivate
        DoDeactivate()
    End Sub

    Private Sub Cab_OnDeactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cab.OnDeactivate
        DoDeactivate()
    End Sub

    Private Sub GZip_OnDeactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GZip.OnDeactivate
        DoDeactivate()
    End Sub

    Private Sub Jar_OnDeactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Jar.OnDeactivate
        DoDeactivate()
    End Sub

    Private Sub Lha_OnDeactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lha.OnDeactivate
        DoDeactivate()
    End Sub

    Private Sub Tar_OnDeactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tar.OnDeactivate
        DoDeactivate()
    End Sub

    Private Sub ZipSplitter_OnDeactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZipSplitter.OnDeactivate
        DoDeactivate()
    End Sub

#End Region

#Region "OnBegin"
    ''' <summary>
    ''' TotalFiles is raised before DoBegin shows the name. The same pattern repeats for all seven
    ''' controls.
    ''' </summary>
    Private Sub Bh_OnBegin(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IBlakHoleXEvents_OnBeginEvent) Handles Bh.OnBegin
        TotalFiles += 1
        DoBegin(e.fileName)
    End Sub

    Private Sub Cab_OnBegin(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IMakeCabXEvents_OnBeginEvent) Handles Cab.OnBegin
        TotalFiles += 1
        DoBegin(e.fileName)
    End Sub

    Private Sub GZip_OnBegin(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IGZipXEvents_OnBeginEvent) Handles GZip.OnBegin
        TotalFiles += 1
        DoBegin(e.fileName)
    End Sub

    Private Sub Jar_OnBegin(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IJarXEvents_OnBeginEvent) Handles Jar.OnBegin
        TotalFiles += 1
        DoBegin(e.fileName)
    End Sub

    Private Sub Lha_OnBegin(ByVal sender As System.Object, ByVal e As AxZTVXSuite.ILhaXEvents_OnBeginEvent) Handles Lha.OnBegin
        TotalFiles += 1
        DoBegin(e.fileName)
    End Sub

    Private Sub Tar_OnBegin(ByVal sender As System.Object, ByVal e As AxZTVXSuite.ITarXEvents_OnBeginEvent) Handles Tar.OnBegin
        TotalFiles += 1
        DoBegin(e.fileName)
    End Sub

    Private Sub ZipSplitter_OnBegin(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IZipSplitterXEvents_OnBeginEvent) Handles ZipSplitter.OnBegin
        TotalFiles += 1
        DoBegin(e.fileName)
    End Sub


#End Region

#Region "OnDiskWriteProtectErr"
    ''' <summary>
    ''' Of the seven controls, only Jar and ZipSplitter have the disk-related events wired here:
    ''' write protect, disk in drive, span file exists and insert disk.
    ''' </summary>
    Private Sub Jar_OnDiskWriteProtectErr(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IJarXEvents_OnDiskWriteProtectErrEvent) Handles Jar.OnDiskWriteProtectErr
        DoDiskWriteProtectErr(e)
    End Sub

    Private Sub ZipSplitter_OnDiskWriteProtectErr(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IZipSplitterXEvents_OnDiskWriteProtectErrEvent) Handles ZipSplitter.OnDiskWriteProtectErr
        DoDiskWriteProtectErr(e)
    End Sub


#End Region

#Region "OnDiskInDrvErr"
    Private Sub Jar_OnDiskInDrvErr(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IJarXEvents_OnDiskInDrvErrEvent) Handles Jar.OnDiskInDrvErr
        DoDiskInDrvErr(e)
    End Sub

    Private Sub ZipSplitter_OnDiskInDrvErr(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IZipSplitterXEvents_OnDiskInDrvErrEvent) Handles ZipSplitter.OnDiskInDrvErr
        DoDiskInDrvErr(e)
    End Sub
#End Region

#Region "OnDiskSpanFileExists"
    Private Sub Jar_OnDiskSpanFileExists(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IJarXEvents_OnDiskSpanFileExistsEvent) Handles Jar.OnDiskSpanFileExists
        DoDiskSpanFileExists(e)
    End Sub

    Private Sub ZipSplitter_OnDiskSpanFileExists(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IZipSplitterXEvents_OnDiskSpanFileExistsEvent) Handles ZipSplitter.OnDiskSpanFileExists
        DoDiskSpanFileExists(e)
    End Sub
#End Region

#Region "OnInsertDisk"
    Private Sub Jar_OnInsertDisk(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IJarXEvents_OnInsertDiskEvent) Handles Jar.OnInsertDisk
        DoInsertDisk(e)
    End Sub

    Private Sub ZipSplitter_OnInsertDisk(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IZipSplitterXEvents_OnInsertDiskEvent) Handles ZipSplitter.OnInsertDisk
        DoInsertDisk(e)
    End Sub

#End Region

#Region "OnNonWriteableArchive"
    ''' <summary>
    ''' Wired for all seven controls. The user's answer decides whether a read-only, system or
    ''' hidden archive file is written.
    ''' </summary>
    Private Sub Bh_OnNonWriteableArchive(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IBlakHoleXEvents_OnNonWriteableArchiveEvent) Handles Bh.OnNonWriteableArchive
        DoNonWriteableArchive(e)
    End Sub

    Private Sub Cab_OnNonWriteableArchive(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IMakeCabXEvents_OnNonWriteableArchiveEvent) Handles Cab.OnNonWriteableArchive
        DoNonWriteableArchive(e)
    End Sub

    Private Sub GZip_OnNonWriteableArchive(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IGZipXEvents_OnNonWriteableArchiveEvent) Handles GZip.OnNonWriteableArchive
        DoNonWriteableArchive(e)
    End Sub

    Private Sub Jar_OnNonWriteableArchive(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IJarXEvents_OnNonWriteableArchiveEvent) Handles Jar.OnNonWriteableArchive
        DoNonWriteableArchive(e)
    End Sub

    Private Sub Lha_OnNonWriteableArchive(ByVal sender As System.Object, ByVal e As AxZTVXSuite.ILhaXEvents_OnNonWriteableArchiveEvent) Handles Lha.OnNonWriteableArchive
        DoNonWriteableArchive(e)
    End Sub

    Private Sub Tar_OnNonWriteableArchive(ByVal sender As System.Object, ByVal e As AxZTVXSuite.ITarXEvents_OnNonWriteableArchiveEvent) Handles Tar.OnNonWriteableArchive
        DoNonWriteableArchive(e)
    End Sub

    Private Sub ZipSplitter_OnNonWriteableArchive(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IZipSplitterXEvents_OnNonWriteableArchiveEvent) Handles ZipSplitter.OnNonWriteableArchive
        DoNonWriteableArchive(e)
    End Sub

#End Region

#Region "OnReplaceFile"
    ''' <summary>
    ''' Wired for six controls; GZip has no replace-file handler.
    ''' </summary>
    Private Sub Bh_OnReplaceFile(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IBlakHoleXEvents_OnReplaceFileEvent) Handles Bh.OnReplaceFile
        DoReplaceFile(e)
    End Sub

    Private Sub Cab_OnReplaceFile(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IMakeCabXEvents_OnReplaceFileEvent) Handles Cab.OnReplaceFile
        DoReplaceFile(e)
    End Sub

    Private Sub Jar_OnReplaceFile(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IJarXEvents_OnReplaceFileEvent) Handles Jar.OnReplaceFile
        DoReplaceFile(e)
    End Sub

    Private Sub Lha_OnReplaceFile(ByVal sender As System.Object, ByVal e As AxZTVXSuite.ILhaXEvents_OnReplaceFileEvent) Handles Lha.OnReplaceFile
        DoReplaceFile(e)
    End Sub

    Private Sub Tar_OnReplaceFile(ByVal sender As System.Object, ByVal e As AxZTVXSuite.ITarXEvents_OnReplaceFileEvent) Handles Tar.OnReplaceFile
        DoReplaceFile(e)
    End Sub

    Private Sub ZipSplitter_OnReplaceFile(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IZipSplitterXEvents_OnReplaceFileEvent) Handles ZipSplitter.OnReplaceFile
        DoReplaceFile(e)
    End Sub

#End Region

#Region "OnError"
    ''' <summary>
    ''' All seven controls send their errors to DoError.
    ''' </summary>
    Private Sub Bh_OnError(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IBlakHoleXEvents_OnErrorEvent) Handles Bh.OnError
        DoError(e)
    End Sub

    Private Sub Cab_OnError(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IMakeCabXEvents_OnErrorEvent) Handles Cab.OnError
        DoError(e)
    End Sub

    Private Sub GZip_OnError(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IGZipXEvents_OnErrorEvent) Handles GZip.OnError
        DoError(e)
    End Sub

    Private Sub Jar_OnError(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IJarXEvents_OnErrorEvent) Handles Jar.OnError
        DoError(e)
    End Sub

    Private Sub Lha_OnError(ByVal sender As System.Object, ByVal e As AxZTVXSuite.ILhaXEvents_OnErrorEvent) Handles Lha.OnError
        DoError(e)
    End Sub

    Private Sub Tar_OnError(ByVal sender As System.Object, ByVal e As AxZTVXSuite.ITarXEvents_OnErrorEvent) Handles Tar.OnError
        DoError(e)
    End Sub

    Private Sub ZipSplitter_OnError(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IZipSplitterXEvents_OnErrorEvent) Handles ZipSplitter.OnError
        DoError(e)
    End Sub

#End Region

#Region "OnRead"
    ''' <summary>
    ''' Each OnRead raises FilesCompressed by one. TotalFiles minus this count is what the summary
    ''' reports as skipped.
    ''' </summary>
    Private Sub ZipSplitter_OnRead(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IZipSplitterXEvents_OnReadEvent) Handles ZipSplitter.OnRead
        FilesCompressed += 1
    End Sub


    Private Sub Bh_OnRead(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IBlakHoleXEvents_OnReadEvent) Handles Bh.OnRead
        FilesCompressed += 1
    End Sub

    Private Sub Cab_OnRead(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IMakeCabXEvents_OnReadEvent) Handles Cab.OnRead
        FilesCompressed += 1
    End Sub

    Private Sub GZip_OnRead(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IGZipXEvents_OnReadEvent) Handles GZip.OnRead
        FilesCompressed += 1
    End Sub


    Private Sub Jar_OnRead(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IJarXEvents_OnReadEvent) Handles Jar.OnRead
        FilesCompressed += 1
    End Sub

    Private Sub Lha_OnRead(ByVal sender As System.Object, ByVal e As AxZTVXSuite.ILhaXEvents_OnReadEvent) Handles Lha.OnRead
        FilesCompressed += 1
    End Sub

    Private Sub Tar_OnRead(ByVal sender As System.Object, ByVal e As AxZTVXSuite.ITarXEvents_OnReadEvent) Handles Tar.OnRead
        FilesCompressed += 1
    End Sub

#End Region

    ''' <summary>
    ''' These are the archive-wide and per-file progress values from the control. They are forwarded
    ''' unchanged.
    ''' </summary>
    Private Sub DoProgress(ByVal progressArchive As Object, ByVal progressFile As Object)
        ' Both values stay typed as Object and are handed straight to the form's setters.
        ProgrForm.setEntireProgressValue(progressArchive)
        ProgrForm.SetFileProgressValue(progressFile)
    End Sub

    Private Sub DoDeactivate()
        ' Stops the timer, forces both bars to 100 and disposes the form. After this, any later
        ' use of ProgrForm meets a disposed form.
        ProgrForm.time.Enabled = False
        ProgrForm.setEntireProgressValue(100)
        ProgrForm.SetFileProgressValue(100)
        ProgrForm.Dispose()

    End Sub

    Private Sub DoActivate()
        ' Restarts the timer and zeros both bars at the start of each control's run.
        ProgrForm.time.Enabled = True
        ProgrForm.setEntireProgressValue(0)
        ProgrForm.SetFileProgressValue(0)
    End Sub

    Private Sub DoBegin(ByVal File As String)
        ' Shows the file the control has just begun on.
        ProgrForm.txtArchiveName.Text = File
    End Sub

    Private Sub DoDiskInDrvErr(ByVal e As Object)
        ' The timer is stopped while the modal box waits and is started again afterwards. All the
        ' prompt handlers below share this pattern.
        ProgrForm.time.Enabled = False
        If MsgBox("Compressing Error" & vbLf & vbLf & _
                  "Insert disk, press OK when ready...", MsgBoxStyle.Critical + MsgBoxStyle.OkCancel, "Please insert disk") = MsgBoxResult.Ok Then
            ' Late-bound write onto the event object. abort is cleared only on OK; on Cancel it
            ' keeps the value the control supplied.
            e.abort = False
        End If
        ProgrForm.time.Enabled = True
    End Sub

    Private Sub DoDiskSpanFileExists(ByVal e As Object)
        ProgrForm.time.Enabled = False

        If MsgBox("Confirm overwrite" + vbLf + vbLf + _
        "Overwrite file " + e.fileName, MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Confirm overwrite") = MsgBoxResult.Ok Then
            ' Only OK sets overwrite mode. Cancel leaves overwriteMode as the control passed it
            ' in.
            e.overwriteMode = ztvOverwriteMode.omOverwrite
        End If

        ProgrForm.time.Enabled = True
    End Sub

    Private Sub DoDiskWriteProtectErr(ByVal e As Object)
        ProgrForm.time.Enabled = False
        If MsgBox("Disk write protect error... correct before pressing OK.", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Right protected disk") = MsgBoxResult.Ok Then
            ' Same rule as DoDiskInDrvErr: only OK clears abort.
            e.abort = False
        End If
        ProgrForm.time.Enabled = True
    End Sub

    Private Sub DoInsertDisk(ByVal e As Object)
        ProgrForm.time.Enabled = False

        ' volumeName is joined with +. On Cancel the empty Case leaves e.cancel unchanged.
        Select Case MsgBox("Please insert disk# : " + e.volumeName, MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Insert disk")
            Case MsgBoxResult.Ok
                e.cancel = False
            Case MsgBoxResult.Cancel

        End Select
        ProgrForm.time.Enabled = True
    End Sub

    Private Sub DoNonWriteableArchive(ByVal e As Object)
        ProgrForm.time.Enabled = False

        If MsgBox(e.archiveFile + " is Readonly, SysFile, or Hidden file..." + ControlChars.NewLine + _
         "Write to this file?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, _
         "Creating archive...") = MsgBoxResult.Yes Then
            ' Only Yes allows writing. No leaves writeToFile as the control supplied it.
            e.writeToFile = True
        End If
        ProgrForm.time.Enabled = True
    End Sub

    Private Sub DoReplaceFile(ByVal e As Object)

        ProgrForm.time.Enabled = False
        Dim s As String
        ' CDate must be able to convert oldDate and newDate, or it raises an error before the box
        ' is shown. FormatDateTime with no format argument uses the general date format.
        s = "Replace:" & ControlChars.NewLine & e.fileName & _
        ControlChars.NewLine & "Size: " & e.fileSize & ControlChars.NewLine & _
        "Date: " & FormatDateTime(CDate(e.oldDate)) & ControlChars.NewLine & ControlChars.NewLine & _
        "With:" & ControlChars.NewLine & e.newFileName & _
        ControlChars.NewLine & "Size: " & e.newFileSize & ControlChars.NewLine & _
        "Date: " & FormatDateTime(CDate(e.newDate)) & ControlChars.NewLine
        If MsgBox(s, MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "File overwrite confirmation") = MsgBoxResult.Ok Then
            ' replace is set only on OK. Cancel leaves it as it came.
            e.replace = True
        End If
        ProgrForm.time.Enabled = True
    End Sub


    Private Sub DoError(ByVal e As Object)
        ' eCode and ECode name the same member, because late-bound member lookup in Visual Basic
        ' ignores case. E_NOTHINGTODO gets its own message and returns early. Every other code
        ' shows the file name and the code, with Str's leading space.
        If e.eCode = ztvErrorCodes.E_NOTHINGTODO Then
            MsgBox("The archive already contains such files")
            Exit Sub
        End If
        MsgBox(e.FileName + vbNewLine + _
               "Error: " + Str(e.ECode) + vbNewLine, MsgBoxStyle.Critical)
    End Sub

#End Region


End Class
