''' <summary>
''' Split settings for an archive. A new SplitInfo starts from the SetSplit defaults.
''' </summary>
Public Class SplitInfo
    Dim PartType As Integer
    Dim PartSize As Integer
    Public Sub New()
        SetSplit()
    End Sub
    ''' <summary>
    ''' Also called to return an existing instance to the defaults: PartType ptNoSplit, PartSize 0.
    ''' </summary>
    Public Sub SetSplit()
        PartType = ZTVXSuite.ztvPartType.ptNoSplit
        PartSize = 0
    End Sub
    Property PartTypeProperty() As Integer
        Get
            Return PartType
        End Get
        Set(ByVal value As Integer)
            PartType = value
        End Set
    End Property
    Property PartSizeProperty() As Integer
        Get
            Return PartSize
        End Get
        Set(ByVal value As Integer)
            PartSize = value
        End Set
    End Property
End Class
