''' <summary>
''' Joins a split archive into one output file with the hidden ZipM glue control. Merging sets the
''' input, the glue archive type and the output, then runs GlueArchive. During the run, event
''' handlers record the file count, ask about overwriting and missing volumes, and report errors.
''' Handlers signal failure through GlueFailed, which Merging checks to decide whether to show the
''' added-file total.
''' </summary>
Public Class _Merge

    Private TotalFileCount As Integer

    ''' <summary>
    ''' Set while GlueArchive runs when the control reports an error or the join is cancelled.
    ''' </summary>
    Private GlueFailed As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        TotalFileCount = 0
    End Sub

    Public Sub Merging(ByVal FileToMerge As String, ByVal OutputFile As String)
        Dim result As Integer = 0

        Me.ZipM.Visible = False

        ZipM.ArchiveFile = FileToMerge
        ZipM.ArcType = ZTVXSuite.ztvArcType.ztvArcTypeSEA_GLUE
        ZipM.OutArchiveFile = OutputFile

        GlueFailed = False
        result = ZipM.GlueArchive

        If Not GlueFailed Then
            ' TotalFileCount is reset only in the constructor, so if OnGetFileCount does not fire,
            ' the total from an earlier run is shown.
            MsgBox("Total files added: " & Str(TotalFileCount), MsgBoxStyle.Information, "LS Archiver")
        End If
    End Sub

    Private Sub ZipM_OnGetFileCount(ByVal sender As Object, ByVal e As AxZTVXSuite.IZipSplitGlueXEvents_OnGetFileCountEvent) Handles ZipM.OnGetFileCount
        TotalFileCount = e.totalFileCnt
    End Sub

    Private Sub ZipM_OnFileExists(ByVal sender As Object, ByVal e As AxZTVXSuite.IZipSplitGlueXEvents_OnFileExistsEvent) Handles ZipM.OnFileExists
        ' Answering No forbids overwriting; Yes leaves the control's overwrite mode unchanged.
        If (MsgBox(e.fileName & vbCrLf & vbCrLf & "File already exists..." & vbCrLf & vbCrLf & "Overwrite this file?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No) Then
            e.overwriteMode = ZTVXSuite.ztvOverwriteMode.ztvOmNeverOverwrite
        End If
    End Sub

    Private Sub ZipM_OnError(ByVal sender As Object, ByVal e As AxZTVXSuite.IZipSplitGlueXEvents_OnErrorEvent) Handles ZipM.OnError
        GlueFailed = True
        MsgBox(e.fileName + vbCrLf + vbCrLf + ("Error#: ") + Str(e.eCode) + vbCrLf + ("Error: ") + ZipM.GetZtvStr(e.eCode) + vbCrLf + vbCrLf + "Extended: " + e.extendedMsg + vbCrLf + vbCrLf + ("OnError event..."))
    End Sub

    Private Sub ZipM_OnNextVolume(ByVal sender As Object, ByVal e As AxZTVXSuite.IZipSplitGlueXEvents_OnNextVolumeEvent) Handles ZipM.OnNextVolume
        ' Prompts only for a missing volume; an empty reply, which is also what InputBox returns
        ' on Cancel, cancels the join and marks it failed.
        If (e.fExists = False) Then
            Dim sCaption As String = e.volumeName
            Dim sMessage As String = "Volume ID: " + Str(e.volumeID)
            Dim sRetVal As String

            sRetVal = InputBox(sMessage, sCaption, e.volumeName)

            If (sRetVal = "") Then
                e.cancel = True
                GlueFailed = True
            Else
                e.volumeName = sRetVal
            End If
        End If
    End Sub
End Class
