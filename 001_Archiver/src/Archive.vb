''' <summary>
''' Holds the settings and statistics for one archive operation and hands the actual work to an
''' _ArchiveBuilder. The constructor and SetAllAttibutes load the default values. Callers then
''' adjust fields through the paired properties, most of which store the value unchanged. Setting
''' ArchiveNameProperty also derives the short name and clears the encrypted flag, so
''' EncryptedProperty must be set after the name. Archivate, Add and Delete each replace
''' ArchiveBuild with a new builder labelled for that operation and pass the file list or file name
''' straight to it.
''' </summary>
Public Class Archive
    Dim ArchiveName As String
    Dim ArchiveType As String
    Dim StoredFiles As String
    Dim ArchiveShortName As String
    Dim Password As String
    Dim EncryptionType As Integer
    ''' <summary>
    ''' Holds a ZTVXSuite compression-method value (default cmTempFile), kept apart from
    ''' CompressMethod below, which holds an MWCompressMethod value (default mwDeflate).
    ''' </summary>
    Dim CompressionMethod As Integer
    Dim CompressMethod As Integer
    Dim DeflateType As Integer
    Dim DateAttribute As Integer
    Dim StoredDirNames As Integer
    Dim SubFolders As Boolean
    Dim HiddenFolders As Boolean
    Dim StoreEmptySubDir As Boolean
    ''' <summary>
    ''' Set to False here, again in SetAllAttibutes, and again every time ArchiveNameProperty is
    ''' assigned.
    ''' </summary>
    Dim Encrypted As Boolean = False
    Dim Comment As String
    Dim Attrib As ArchiveAttribute
    Dim AttribEx As ArchiveAttribute
    Dim Split As SplitInfo
    Private WithEvents ArchiveBuild As _ArchiveBuilder
    ''' <summary>
    ''' Loads the defaults through SetAllAttibutes, so a new instance and a reset instance start
    ''' from the same state.
    ''' </summary>
    Sub New()
        SetAllAttibutes()
    End Sub
    ''' <summary>
    ''' Public so an existing instance can be reset as well. Split, Attrib and AttribEx receive new
    ''' objects, so references taken earlier from their properties no longer affect this archive.
    ''' The new SplitInfo starts at ptNoSplit with a size of 0.
    ''' </summary>
    Public Sub SetAllAttibutes()
        StoredDirNames = StoredName.Relative_Path
        SubFolders = True
        HiddenFolders = True
        StoreEmptySubDir = False
        EncryptionType = ZTVXSuite.ztvEncryptionMethod.emNone
        CompressionMethod = ZTVXSuite.ztvCompressionMethod.cmTempFile
        CompressMethod = MWCompressMethod.mwDeflate
        DateAttribute = ZTVXSuite.ztvDateAttribute.daFileDate
        Password = ""
        DeflateType = MWDeflateType.mwFast
        Attrib = New ArchiveAttribute(True)
        AttribEx = New ArchiveAttribute(False)
        Split = New SplitInfo
        ArchiveName = ""
        ArchiveType = ""
        StoredFiles = ""
        ArchiveShortName = ""
        Encrypted = False
    End Sub
    Property CommentProperty() As String
        Get
            Return Comment
        End Get
        Set(ByVal value As String)
            ' Drops the last line feed and the character before it. For example, "a" & vbCrLf
            ' gives "a". This happens only when the line feed ends the value and is not at
            ' position 0; any other value is kept whole.
            Dim LastLf As Integer = value.LastIndexOf(vbLf)
            If LastLf > 0 AndAlso LastLf = value.Length - 1 Then
                Comment = value.Substring(0, LastLf - 1)
            Else
                Comment = value
            End If
        End Set
    End Property
    Property EncryptedProperty() As Boolean
        Get
            Return Encrypted
        End Get
        Set(ByVal value As Boolean)
            Encrypted = value
        End Set
    End Property
    Dim Ratio As Integer
    Property RatioProperty() As Integer
        Get
            Return Ratio
        End Get
        Set(ByVal value As Integer)
            Ratio = value
        End Set
    End Property
    Dim UnpackedSize As Integer
    Property UnpackedSizeProperty() As Integer
        Get
            Return UnpackedSize
        End Get
        Set(ByVal value As Integer)
            UnpackedSize = value
        End Set
    End Property
    Dim PackedSize As Integer
    Property PackedSizeProperty() As Integer
        Get
            Return PackedSize
        End Get
        Set(ByVal value As Integer)
            PackedSize = value
        End Set
    End Property
    Dim FilesNumber As Integer
    Property FilesNumberProperty() As Integer
        Get
            Return FilesNumber
        End Get
        Set(ByVal value As Integer)
            FilesNumber = value
        End Set
    End Property
    Property ArchiveNameProperty() As String
        Get
            Return ArchiveName
        End Get
        Set(ByVal value As String)
            ' Takes the text after the last backslash, so "C:\d\x.zip" gives "x.zip". A name
            ' without a backslash is kept whole. A name from Mono's file dialogs ("/d/x.zip") is taken Windows-style.
            value = value.Replace("/", "\")
            ArchiveShortName = value.Substring(value.LastIndexOf("\") + 1)
            ArchiveName = value
            ' A newly set name always starts out not encrypted, so EncryptedProperty must be set
            ' after ArchiveNameProperty or the flag is lost.
            Encrypted = False
        End Set
    End Property

    Property ArchiveTypeProperty() As String
        Get
            Return ArchiveType
        End Get
        Set(ByVal value As String)
            ArchiveType = value
        End Set
    End Property
    Property StoredFilesProperty() As String
        Get
            Return StoredFiles
        End Get
        Set(ByVal value As String)
            StoredFiles = value
        End Set
    End Property
    Property PasswordProperty() As String
        Get
            Return Password
        End Get
        Set(ByVal value As String)
            Password = value
        End Set
    End Property
    ''' <summary>
    ''' Has no setter of its own: it changes only when ArchiveNameProperty is set, and
    ''' SetAllAttibutes resets it.
    ''' </summary>
    ReadOnly Property ArchiveShortNameProperty() As String
        Get
            Return ArchiveShortName
        End Get
    End Property

    Property EncryptionTypeProperty() As Integer
        Get
            Return EncryptionType
        End Get
        Set(ByVal value As Integer)
            EncryptionType = value
        End Set
    End Property
    Property CompressionMethodProperty() As Integer
        Get
            Return CompressionMethod
        End Get
        Set(ByVal value As Integer)
            CompressionMethod = value
        End Set
    End Property
    Property CompressMethodProperty() As Integer
        Get
            Return CompressMethod
        End Get
        Set(ByVal value As Integer)
            CompressMethod = value
        End Set
    End Property
    Property DeflateTypeProperty() As Integer
        Get
            Return DeflateType
        End Get
        Set(ByVal value As Integer)
            DeflateType = value
        End Set
    End Property
    Property DateAttributeProperty() As Integer
        Get
            Return DateAttribute
        End Get
        Set(ByVal value As Integer)
            DateAttribute = value
        End Set
    End Property
    Property StoredDirNamesProperty() As Integer
        Get
            Return StoredDirNames
        End Get
        Set(ByVal value As Integer)
            StoredDirNames = value
        End Set
    End Property
    ''' <summary>
    ''' SplitInfo is a class, so the getter returns this archive's own instance, and changing that
    ''' instance's properties changes this archive's split settings.
    ''' </summary>
    Property SplitProperty() As SplitInfo
        Get
            Return Split
        End Get
        Set(ByVal value As SplitInfo)
            Split = value
        End Set
    End Property
    Property SubFoldersProperty() As Boolean
        Get
            Return SubFolders
        End Get
        Set(ByVal value As Boolean)
            SubFolders = value
        End Set
    End Property
    Property HiddenFoldersProperty() As Boolean
        Get
            Return HiddenFolders
        End Get
        Set(ByVal value As Boolean)
            HiddenFolders = value
        End Set
    End Property
    Property StoreEmptySubDirProperty() As Boolean
        Get
            Return StoreEmptySubDir
        End Get
        Set(ByVal value As Boolean)
            StoreEmptySubDir = value
        End Set
    End Property
    Property AttribProperty() As ArchiveAttribute
        Get
            Return Attrib
        End Get
        Set(ByVal value As ArchiveAttribute)
            Attrib = value
        End Set
    End Property
    Property AttribExProperty() As ArchiveAttribute
        Get
            Return AttribEx
        End Get
        Set(ByVal value As ArchiveAttribute)
            AttribEx = value
        End Set
    End Property
    Event OnError(ByVal Error1 As Integer, ByVal Message As String)
    ''' <summary>
    ''' Each call discards the previous builder and creates a new one; the string passed to the
    ''' constructor labels the operation.
    ''' </summary>
    Public Sub Archivate(ByVal FilesToArchivate As FileArray)
        ArchiveBuild = New _ArchiveBuilder("Creating new archive ")
        ArchiveBuild.CreateArchive(FilesToArchivate)
    End Sub
    ''' <summary>
    ''' Makes the same CreateArchive call as Archivate; only the label text given to _ArchiveBuilder
    ''' differs.
    ''' </summary>
    Public Sub Add(ByVal FilesToArchivate As FileArray)
        ArchiveBuild = New _ArchiveBuilder("Add to archive ")
        ArchiveBuild.CreateArchive(FilesToArchivate)
    End Sub
    ''' <summary>
    ''' Returns the value that the builder's Deleting call reports for FileName.
    ''' </summary>
    Public Function [Delete](ByVal MainForm As System.Windows.Forms.Form, ByVal FileName As String) As Integer
        ArchiveBuild = New _ArchiveBuilder("Deleting  ")
        Return ArchiveBuild.Deleting(FileName)
    End Function

End Class
