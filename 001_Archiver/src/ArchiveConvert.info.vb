''' <summary>
''' Wraps a plain settings class that describes converting one archive into another: the source and
''' target names and types, a date attribute and an overwrite value. Nothing here checks or combines
''' values; callers set the properties and read them back. Names start as empty strings, and the two
''' types and the date attribute start at 0.
''' </summary>
Module ArchiveConvert
    Public Class ArchiveConverterInfo
        Private NewArchiveName As String = ""
        Private OldArchiveName As String = ""
        Private NewArchiveType As Integer
        Private OldArchiveType As Integer
        ''' <summary>
        ''' Starts at 1, unlike the other integer fields, which start at 0.
        ''' </summary>
        Private Overite As Integer = 1
        Private DateAttribute As Integer
        Property NewArchiveNameProperty() As String
            Get
                Return NewArchiveName
            End Get
            Set(ByVal value As String)
                NewArchiveName = value
            End Set
        End Property

        Property OldArchiveNameProperty() As String
            Get
                Return OldArchiveName
            End Get
            Set(ByVal value As String)
                OldArchiveName = value
            End Set
        End Property

        Property NewArchiveTypeProperty() As Integer
            Get
                Return NewArchiveType
            End Get
            Set(ByVal value As Integer)
                NewArchiveType = value
            End Set
        End Property
        Property OldArchiveTypeProperty() As Integer
            Get
                Return OldArchiveType
            End Get
            Set(ByVal value As Integer)
                OldArchiveType = value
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
        Property OveriteProperty() As Integer
            Get
                Return Overite
            End Get
            Set(ByVal value As Integer)
                Overite = value
            End Set
        End Property


    End Class
End Module
