''' <summary>
''' Hidden host for the Arc2Arc control: converts one archive into another whose type is taken from
''' the new file's extension. The settings are kept in an ArchiveConverterInfo.
''' </summary>
Public Class _ArchiveConverter

    Private Info As New ArchiveConverterInfo

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Sub Convert(ByVal ArchiveName As String, ByVal NewArchiveName As String)
        Info.OldArchiveNameProperty = ArchiveName
        Info.NewArchiveNameProperty = NewArchiveName
        ' The types the convert dialog saves as; ".lha" and ".gz" give LZH and tarred gzip.
        Select Case NewArchiveName.Substring(NewArchiveName.LastIndexOf(".") + 1).ToLower()
            Case "bh"
                Info.NewArchiveTypeProperty = ZTVXSuite.ztvOutArcType.tyBh
            Case "cab"
                Info.NewArchiveTypeProperty = ZTVXSuite.ztvOutArcType.tyCab
            Case "lha", "lzh"
                Info.NewArchiveTypeProperty = ZTVXSuite.ztvOutArcType.tyLzh
            Case "tar"
                Info.NewArchiveTypeProperty = ZTVXSuite.ztvOutArcType.tyTar
            Case "gz"
                Info.NewArchiveTypeProperty = ZTVXSuite.ztvOutArcType.tyTarGzip
            Case "jar"
                Info.NewArchiveTypeProperty = ZTVXSuite.ztvOutArcType.tyJar
            Case Else
                Info.NewArchiveTypeProperty = ZTVXSuite.ztvOutArcType.tyZip
        End Select

        Me.Conv.Visible = False

        Conv.ArchiveFile = Info.OldArchiveNameProperty
        Conv.OutArchiveFile = Info.NewArchiveNameProperty
        Conv.OutArcType = CType(Info.NewArchiveTypeProperty, ZTVXSuite.ztvOutArcType)
        Conv.DateAttribute = CType(Info.DateAttributeProperty, ZTVXSuite.ztvDateAttribute)
        Conv.ConfirmOverwrites = True

        Conv.Activate()

        MsgBox("Files converted: " & Str(Conv.Count()), MsgBoxStyle.Information, "LS Archiver")
    End Sub

    ''' <summary>
    ''' Overite 1, the default, replaces the file: the save dialog has already asked.
    ''' </summary>
    Private Sub Conv_OnFileExists(ByVal sender As Object, ByVal e As AxZTVXSuite.IArc2ArcXEvents_OnFileExistsEvent) Handles Conv.OnFileExists
        If Info.OveriteProperty = 1 Then
            e.overwriteMode = ZTVXSuite.ztvOverwriteMode.omOverwrite
        Else
            e.overwriteMode = ZTVXSuite.ztvOverwriteMode.omSkip
        End If
    End Sub

    Private Sub Conv_OnError(ByVal sender As Object, ByVal e As AxZTVXSuite.IArc2ArcXEvents_OnErrorEvent) Handles Conv.OnError
        MsgBox(e.fileName + vbCrLf + vbCrLf + ("Error#: ") + Str(e.eCode) + vbCrLf + ("Error: ") + Conv.GetZtvStr(e.eCode) + vbCrLf + vbCrLf + "Extended: " + e.extendedMsg, MsgBoxStyle.Critical, "LS Archiver")
    End Sub

End Class
