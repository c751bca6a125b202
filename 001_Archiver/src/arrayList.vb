Imports System.Convert
Imports System.Collections


'The definition of Class
Public Class FileArray
    ''' <summary>
    ''' Holds Archiver.FileInfo items in insertion order; positions are 0-based and must be below
    ''' getSize().
    ''' </summary>
    Dim FileList As New ArrayList()


    ' @add element to the end of the list
    Public Sub add(ByVal element As FileInfo)
        FileList.Add(element)
    End Sub


    Public Sub deleteAt(ByVal pos As Integer)
        FileList.RemoveAt(pos)
    End Sub


    ' @return an int containing the number of element in the list
    Public Function getSize() As Integer
        Return FileList.Count
    End Function


    ' @return the element at the position pos in the list
    Public Function getAt(ByVal pos As Integer) As FileInfo
        Return CType(FileList(pos), FileInfo)

    End Function

    Public Sub deleteAll()
        FileList.Clear()
    End Sub
End Class

' The implementation of element list
Public Class FileInfo
    ''' <summary>
    ''' This is Archiver.FileInfo, not System.IO.FileInfo. The "null" defaults are literal text, not
    ''' Nothing.
    ''' </summary>
    Private name As String = "null"             ' The name of element
    Private path As String = "null"             ' The element path 
    Private unpackedSize As String = "0"        ' his unpacked size
    Private packedSize As String = "0"          ' His zipped size
    Private ratio As String = "0"               ' The compression ratio
    ''' <summary>
    ''' Integer size is kept apart from the text sizes; SetAsDir leaves it unchanged.
    ''' </summary>
    Private size As Integer = 0
    Private modified As String = "null"         ' The creation date

    Private fileType As String = "File"
    Private crc As Integer = 0
    Private attribute As Integer = 0
    Private encrypted As Boolean

    ''' <summary>
    ''' Directories keep their name and path but show single spaces for date and sizes.
    ''' </summary>
    Public Sub SetAsDir()
        modified = " "          ' The creation date
        fileType = "Directory"
        packedSize = " "          ' His zipped size
        unpackedSize = " "        ' his unpacked size
    End Sub
    Public Sub SetName(ByVal value As String)
        name = value
    End Sub
    Public Sub SetPath(ByVal value As String)
        path = value
    End Sub
    Public Sub SetUnpackedSize(ByVal value As String)
        unpackedSize = value
    End Sub
    Public Sub SetPackedSize(ByVal value As String)
        packedSize = value
    End Sub
    Public Sub SetRatio(ByVal value As String)
        ratio = value
    End Sub
    Public Sub SetModified(ByVal value As String)
        ' Drops the last three characters, so a 19-character value keeps 16; a value shorter than
        ' 3 characters throws ArgumentOutOfRangeException.
        modified = value.Substring(0, value.Length - 3)
    End Sub
    Public Sub SetAttribute(ByVal value As Integer)
        attribute = value
    End Sub
    Public Sub SetCrc(ByVal value As Integer)
        crc = value
    End Sub
    Public Sub SetSize(ByVal value As Integer)
        size = value
    End Sub
    Public Sub SetFileType(ByVal value As String)
        fileType = value
    End Sub
    Public Sub SetEncrypted(ByVal value As Boolean)
        encrypted = value
    End Sub

    Public Function GetName() As String
        Return name
    End Function
    Public Function GetPath() As String
        Return path
    End Function
    Public Function GetUnpackedSize() As String
        Return unpackedSize
    End Function
    Public Function GetPackedSize() As String
        Return packedSize
    End Function
    Public Function GetRatio() As String
        ' Pads one-digit ratios to two: "7" becomes "07" and the default "0" becomes "00". Ratio
        ' must parse as a 16-bit integer, or ToInt16 throws.
        If ToInt16(ratio) < 10 Then Return "0" & ratio Else Return ratio
    End Function
    Public Function GetModified() As String
        Return modified
    End Function
    Public Function GetAttribute() As Integer
        Return attribute
    End Function
    Public Function GetFileType() As String
        Return fileType
    End Function
    Public Function GetCrc() As Integer
        Return crc
    End Function
    Public Function GetSize() As Integer
        Return size
    End Function
    Public Function GetEncrypted() As Boolean
        Return encrypted
    End Function

    Public Sub New()
    End Sub

End Class
