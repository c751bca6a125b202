''' <summary>
''' Hidden host for the UUEncode control: encodes one archive into a UUE or XXE file as EncodeInfo
''' says, passing the control's events on.
''' </summary>
Public Class _EncodeArchive

    Public Event OnError(ByVal e As Object)
    Public Event OnActivate()
    Public Event OnBegin(ByVal FileName As String)
    Public Shadows Event OnDeactivate()
    Public Event OnProgress(ByVal value As Integer)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The asking form becomes the owner of this hidden host.
    ''' </summary>
    Public Sub Encode(ByVal owner As Form, ByVal info As EncodeInfo)
        Me.Owner = owner
        Me.Encoder.Visible = False

        Encoder.ArchiveFile = info.ArchiveFileProperty
        Encoder.OutFileName = info.EncodeFileProperty
        Encoder.CompressMethod = CType(info.CompressMethodProperty, ZTVXSuite.ztvCompressMethod)
        Encoder.KBytesPerVolume = info.KBytesPerVolumeProperty
        Encoder.WriteTableToFile = info.WriteTableToFileProperty

        Encoder.Compress()
    End Sub

    Private Sub Encoder_OnError(ByVal sender As Object, ByVal e As AxZTVXSuite.IUUEncodeXEvents_OnErrorEvent) Handles Encoder.OnError
        RaiseEvent OnError(e)
    End Sub

    Private Sub Encoder_OnActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Encoder.OnActivate
        RaiseEvent OnActivate()
    End Sub

    Private Sub Encoder_OnBegin(ByVal sender As Object, ByVal e As AxZTVXSuite.IUUEncodeXEvents_OnBeginEvent) Handles Encoder.OnBegin
        RaiseEvent OnBegin(e.fileName)
    End Sub

    Private Sub Encoder_OnDeactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Encoder.OnDeactivate
        RaiseEvent OnDeactivate()
    End Sub

    Private Sub Encoder_OnProgress(ByVal sender As Object, ByVal e As AxZTVXSuite.IUUEncodeXEvents_OnProgressEvent) Handles Encoder.OnProgress
        RaiseEvent OnProgress(e.progressByArchive)
    End Sub

End Class
