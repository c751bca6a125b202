''' <summary>
''' Plain settings holder; every property stores its value unchecked. Defaults are 0
''' KBytesPerVolume, CompressMethod cmUUEncode and WriteTableToFile False, and both file names
''' start as Nothing.
''' </summary>
Public Class EncodeInfo
    Private ArchiveFile As String
    Private EncodeFile As String
    Private KBytesPerVolume As Integer = 0
    ''' <summary>
    ''' Typed Integer, so the ztvCompressMethod default is held as its underlying number, and
    ''' callers reading it back get a plain Integer rather than the enum.
    ''' </summary>
    Private CompressMethod As Integer = ZTVXSuite.ztvCompressMethod.cmUUEncode
    Private WriteTableToFile As Boolean = False

    Public Property ArchiveFileProperty() As String
        Get
            Return Me.ArchiveFile
        End Get
        Set(ByVal Value As String)
            Me.ArchiveFile = Value
        End Set
    End Property

    Public Property EncodeFileProperty() As String
        Get
            Return Me.EncodeFile
        End Get
        Set(ByVal Value As String)
            Me.EncodeFile = Value
        End Set
    End Property

    ''' <summary>
    ''' A negative or zero size is stored as given, since nothing here clamps the Integer.
    ''' </summary>
    Public Property KBytesPerVolumeProperty() As Integer
        Get
            Return Me.KBytesPerVolume
        End Get
        Set(ByVal Value As Integer)
            Me.KBytesPerVolume = Value
        End Set
    End Property

    ''' <summary>
    ''' The Integer setter accepts any number, including one that matches no ztvCompressMethod
    ''' member, and the getter returns it unchanged.
    ''' </summary>
    Public Property CompressMethodProperty() As Integer
        Get
            Return Me.CompressMethod
        End Get
        Set(ByVal Value As Integer)
            Me.CompressMethod = Value
        End Set
    End Property

    Public Property WriteTableToFileProperty() As Boolean
        Get
            Return Me.WriteTableToFile
        End Get
        Set(ByVal Value As Boolean)
            Me.WriteTableToFile = Value
        End Set
    End Property

End Class
