''' <summary>
''' The names the forms use for path storage and compression; the values are those the archive
''' controls take (ztvStoredDirNames, ztvCompressMethod, ztvDeflateType).
''' </summary>
Partial Module ModuleGUI

    Public Enum StoredName
        No_Path = 0
        Full_Path = 1
        Relative_Path = 4
    End Enum

    ''' <summary>
    ''' The compression choices offered for each archive type, by the names SetCompressMethodProperty
    ''' reads. A profile's "Compression" value is an index into the list of its type.
    ''' </summary>
    Public Function CompressMethods(ByVal type As String) As String()
        Select Case type
            Case "Bh"
                Return New String() {"Fuse", "None"}
            Case "Lha"
                Return New String() {"Frozen5", "Frozen6", "None"}
            Case "Cab"
                Return New String() {"None", "MsZip", "Lzx", "Quantum"}
            Case "Tar"
                Return New String() {"Tarred", "GzipTar"}
            Case Else
                ' Zip, Gz and Jar deflate.
                Return New String() {"None", "SuperFast", "Fast", "Normal", "Extra"}
        End Select
    End Function

End Module

Public Enum MWCompressMethod
    mwNone = 0
    mwDeflate = 1
    mwFuse = 2
    mwFrozen5 = 3
    mwFrozen6 = 4
    mwMsZip = 5
    mwLzx = 6
    mwQuantum = 7
    mwTarred = 11
    mwGzipTarred = 12
End Enum

Public Enum MWDeflateType
    mwSuperFast = 0
    mwFast = 1
    mwNormal = 2
    mwExtra = 3
End Enum
