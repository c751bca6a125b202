''' <summary>
''' Seven file-attribute flags. Archive builds one with every flag True (Attrib) and one with every
''' flag False (AttribEx).
''' </summary>
Public Class ArchiveAttribute
    ''' <summary>
    ''' Dim at class level makes each field Private, so the properties below are the only way code
    ''' outside the class can read or change a flag.
    ''' </summary>
    Dim fsZeroAttr As Boolean
    Dim fsReadOnly As Boolean
    Dim fsHidden As Boolean
    Dim fsSysFile As Boolean
    Dim fsDirectory As Boolean
    Dim fsArchive As Boolean
    Dim fsCompressed As Boolean
    ''' <summary>
    ''' Sets all flags to the same value. Individual flags are changed afterwards through the
    ''' properties.
    ''' </summary>
    Public Sub New(ByVal value As Boolean)
        ' The seven assignments are independent, so their order has no effect, and every flag ends
        ' equal to value.
        fsZeroAttr = value
        fsReadOnly = value
        fsHidden = value
        fsSysFile = value
        fsDirectory = value
        fsArchive = value
        fsCompressed = value
    End Sub
    ''' <summary>
    ''' Each property reads and writes only its own field without checks, so setting one flag leaves
    ''' the other six unchanged.
    ''' </summary>
    Property fsZeroAttrProperty() As Boolean
        Get
            Return fsZeroAttr
        End Get
        Set(ByVal value As Boolean)
            fsZeroAttr = value
        End Set
    End Property
    Property fsReadOnlyProperty() As Boolean
        Get
            Return fsReadOnly
        End Get
        Set(ByVal value As Boolean)
            fsReadOnly = value
        End Set
    End Property
    Property fsHiddenProperty() As Boolean
        Get
            Return fsHidden
        End Get
        Set(ByVal value As Boolean)
            fsHidden = value
        End Set
    End Property
    Property fsSysFileProperty() As Boolean
        Get
            Return fsSysFile
        End Get
        Set(ByVal value As Boolean)
            fsSysFile = value
        End Set
    End Property
    ''' <summary>
    ''' For example, New(False) followed by fsDirectoryProperty = True gives one True flag and six
    ''' False ones.
    ''' </summary>
    Property fsDirectoryProperty() As Boolean
        Get
            Return fsDirectory
        End Get
        Set(ByVal value As Boolean)
            fsDirectory = value
        End Set
    End Property
    Property fsArchiveProperty() As Boolean
        Get
            Return fsArchive
        End Get
        Set(ByVal value As Boolean)
            fsArchive = value
        End Set
    End Property
    ''' <summary>
    ''' Any Boolean is accepted here, and Get returns whatever was last stored, either by the
    ''' constructor or by this setter.
    ''' </summary>
    Property fsCompressedProperty() As Boolean
        Get
            Return fsCompressed
        End Get
        Set(ByVal value As Boolean)
            fsCompressed = value
        End Set
    End Property

End Class
