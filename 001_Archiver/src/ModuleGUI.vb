' Holds application-wide state and helpers for the archiver's user interface. This covers the
' startup folder and settings file path, the shared Archive object whose OnError event is reported
' in a message box, registry setup for saved profiles, mapping compression names from the settings
' file onto the archive, and writing a default settings file. It also supplies clsIcon for shell
' icons and image-to-icon conversion, ListItemSorter for ordering list view rows as text, integers
' or dates, and FoldersMap, a list of entries searchable by name.
Imports System
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Collections
Imports System.Windows.Forms
Imports System.Environment
Imports System.IO
Imports System.IO.File

Module ModuleGUI


    ''' <summary>
    ''' Folder of the running executable; the settings file load.ini is expected beside it.
    ''' </summary>
    Public AppPath As String = Application.StartupPath
    Public iniFilePath As String = AppPath & "\load.ini"
    Public tempFile As String = "C:\"

    ''' <summary>
    ''' WithEvents lets ActiveArchive_OnError attach to the archive's OnError event through its
    ''' Handles clause. One archive object is shared by all code that uses the module.
    ''' </summary>
    Public WithEvents ActiveArchive As New Archive()
    Public Ico As New clsIcon()
    Public ShowFolders As Boolean = True
    Private nIndex As Integer = 0

    '-----------------------------------------------------------
    ' Function name:    controlProfiles
    ' Description       Creates the profiles registry entry if it does not exist yet
    '-----------------------------------------------------------
    Public Sub controlProfiles()
        ' Searches HKCU\Software for an LS_Archiver key that has a Profiles subkey carrying a
        ' value named Profiles. It returns as soon as that value is found; names are compared by
        ' plain string equality.
        Dim softwareKeys() As String
        Dim programKeys() As String
        Dim valueNames() As String
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim userKey As RegistryKey = Registry.CurrentUser
        Dim regKey As RegistryKey = userKey.OpenSubKey("Software", False)
        softwareKeys = regKey.GetSubKeyNames()
        For i = 0 To softwareKeys.Length - 1
            If softwareKeys(i) = "LS_Archiver" Then
                regKey = userKey.OpenSubKey("Software\LS_Archiver", False)
                programKeys = regKey.GetSubKeyNames()
                For j = 0 To programKeys.Length - 1
                    If programKeys(j) = "Profiles" Then
                        regKey = userKey.OpenSubKey("Software\LS_Archiver\Profiles", False)
                        valueNames = regKey.GetValueNames()
                        For k = 0 To valueNames.Length - 1
                            If valueNames(k) = "Profiles" Then
                                Return
                            End If
                        Next
                    End If
                Next
            End If
        Next
        ' Reached when any part is missing. CreateSubKey opens a key that already exists, so
        ' existing keys are kept, and the Profiles value is then written as the string "0".
        regKey = userKey.OpenSubKey("Software", True)
        regKey.CreateSubKey("LS_Archiver")
        regKey = userKey.OpenSubKey("Software\LS_Archiver", True)
        regKey.CreateSubKey("Profiles")
        regKey = userKey.OpenSubKey("Software\LS_Archiver\Profiles", True)
        regKey.SetValue("Profiles", "0")
        regKey.Close()
        userKey.Close()
    End Sub

    '-----------------------------------------------------------
    ' Function name:    ActiveArchive_OnError
    ' Description       Called when error occured, shows it to user
    '-----------------------------------------------------------
    Private Sub ActiveArchive_OnError(ByVal Error1 As Integer, ByVal Message As String) Handles ActiveArchive.OnError

        ' Shows the archive's error code and message text. The button the user picks is not read,
        ' so OK and Cancel both just close the box.
        Dim message1 As String = _
            "Error  " & Error1 & vbCrLf & _
            "Message  " & Message
        MsgBox(message1, MsgBoxStyle.Critical Or MsgBoxStyle.OkCancel)
    End Sub

    '-----------------------------------------------------------
    ' Function name:    SetCompressMethodProperty
    ' Description       Sets compressing properties by parsing description source string
    ' Argument          Value - source of string, contain compress method (line from
    '                   configuration file ".ini")
    '-----------------------------------------------------------
    Public Sub SetCompressMethodProperty(ByVal Value As String)
        ' The five Deflate levels set both the method and the Deflate type, while the other
        ' methods set only the method and leave DeflateTypeProperty as it was. A value not listed
        ' here changes nothing, so the archive keeps its current method.
        Select Case Value
            Case ("None")
                ActiveArchive.CompressMethodProperty = MWCompressMethod.mwNone
            Case ("SuperFast")
                ActiveArchive.CompressMethodProperty = MWCompressMethod.mwDeflate
                ActiveArchive.DeflateTypeProperty = MWDeflateType.mwSuperFast
            Case ("Fast")
                ActiveArchive.CompressMethodProperty = MWCompressMethod.mwDeflate
                ActiveArchive.DeflateTypeProperty = MWDeflateType.mwFast
            Case ("Normal")
                ActiveArchive.CompressMethodProperty = MWCompressMethod.mwDeflate
                ActiveArchive.DeflateTypeProperty = MWDeflateType.mwNormal
            Case ("Extra")
                ActiveArchive.CompressMethodProperty = MWCompressMethod.mwDeflate
                ActiveArchive.DeflateTypeProperty = MWDeflateType.mwExtra
            Case ("Fuse")
                ActiveArchive.CompressMethodProperty = MWCompressMethod.mwFuse
            Case ("Frozen5")
                ActiveArchive.CompressMethodProperty = MWCompressMethod.mwFrozen5
            Case ("Frozen6")
                ActiveArchive.CompressMethodProperty = MWCompressMethod.mwFrozen6
            Case ("MsZip")
                ActiveArchive.CompressMethodProperty = MWCompressMethod.mwMsZip
            Case ("Lzx")
                ActiveArchive.CompressMethodProperty = MWCompressMethod.mwLzx
            Case ("Quantum")
                ActiveArchive.CompressMethodProperty = MWCompressMethod.mwQuantum
            Case ("Tarred")
                ActiveArchive.CompressMethodProperty = MWCompressMethod.mwTarred
            Case ("GzipTar")
                ActiveArchive.CompressMethodProperty = MWCompressMethod.mwGzipTarred
        End Select

    End Sub

    Public Sub loadDefaultIniFile()
        ' Builds the default settings: a View section with display style, font, size, bar and
        ' column switches (mostly "True"), and a ToolBar section with visibility and alignment.
        Dim f As IniFile = New IniFile(iniFilePath, True)

        f.AddSection("View", False)
        f.AddKey("Style", "0", "View", False, Nothing)
        f.AddKey("Font", "Arial", "View", False, Nothing)
        f.AddKey("Size", "9", "View", False, Nothing)

        f.AddKey("ToolBar", "True", "View", False, Nothing)
        f.AddKey("StatusBar", "True", "View", False, Nothing)
        f.AddKey("FRowSelect", "True", "View", False, Nothing)
        f.AddKey("GridLines", "True", "View", False, Nothing)

        f.AddKey("ViewStyle", "2", "View", False, Nothing)
        f.AddKey("BrowsingView", "4", "View", False, Nothing)
        f.AddKey("Name", "True", "View", False, Nothing)
        f.AddKey("Type", "True", "View", False, Nothing)
        f.AddKey("Modified", "True", "View", False, Nothing)
        f.AddKey("ColSize", "True", "View", False, Nothing)
        f.AddKey("Ratio", "True", "View", False, Nothing)
        f.AddKey("Packed", "True", "View", False, Nothing)
        f.AddKey("Attributes", "True", "View", False, Nothing)
        f.AddKey("CRC", "True", "View", False, Nothing)
        f.AddKey("Path", "True", "View", False, Nothing)

        f.AddKey("ShowPanel", "True", "View", False, Nothing)

        f.AddSection("ToolBar", False)
        f.AddKey("ShowTool", "True", "ToolBar", False, Nothing)
        f.AddKey("TAlignment", "1", "ToolBar", False, Nothing)

        ' Written back to the same load.ini path beside the executable that the IniFile was
        ' created with.
        f.Save(iniFilePath)
    End Sub


#Region "Icons"
    ''' <summary>
    ''' Module-level copy of the shell's SHFILEINFO layout, with fixed 260- and 80-character buffers
    ''' matching the native arrays.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> Private Structure SHFILEINFO
        Public hIcon As IntPtr
        Public iIcon As Integer
        Public dwAttributes As Integer
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)> Public szDisplayName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)> Public szTypeName As String
    End Structure

    Private Declare Auto Function SHGetFileInfo Lib "shell32.dll" (ByRef pszPath As String, _
    ByVal dwFileAttributes As Integer, ByRef psfi As SHFILEINFO, _
    ByVal cbFileInfo As Integer, ByVal uFlags As Integer) As IntPtr

    ''' <summary>
    ''' Shell flag bits; SHGFI_ICON is used by clsIcon.GetDefaultIcon.
    ''' </summary>
    Private Const SHGFI_ICON As Integer = &H100
    Private Const SHGFI_SMALLICON As Integer = &H1
    Private Const SHGFI_LARGEICON As Integer = &H0
#End Region

    ''' <summary>
    ''' DeleteF is the Windows DeleteFile function under another name. Auto selects the Unicode
    ''' entry point on current Windows, and it returns False when the file could not be deleted.
    ''' </summary>
    Public Declare Auto Function DeleteF Lib "KERNEL32.DLL" Alias "DeleteFile" (ByVal lpFileName As String) As Boolean

    ''' <summary>
    ''' Class Used to Manage Icons
    ''' </summary>
    ''' <remarks></remarks>
    Public Class clsIcon

        ''' <summary>
        ''' clsIcon's own declaration takes the path ByVal and the flags as the typed SHGFI enum, so
        ''' the combined bits from GetDefaultIcon pass through unchanged.
        ''' </summary>
        Private Declare Auto Function SHGetFileInfo Lib "shell32" (ByVal pszPath As String, _
        ByVal dwFileAttributes As Integer, ByRef psfi As SHFILEINFO, _
        ByVal cbFileInfo As Integer, ByVal uFlagsn As SHGFI) As Integer

        Private Declare Function DestroyIcon Lib "user32" (ByVal hIcon As IntPtr) As Boolean

#Region "Icon Struct"
        ''' <summary>
        ''' Structure Used to Manage File Info
        ''' </summary>
        ''' <remarks></remarks>
        <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
        Private Structure SHFILEINFO
            Public hIcon As IntPtr   ' : icon
            Public iIcon As Integer 'index of icon
            Public dwAttributes As Integer 'SFGAO_ flags
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)> Public szDisplayName As String
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)> Public szTypeName As String

            ''' <summary>
            ''' Visual Basic structures cannot declare a parameterless constructor, so this one
            ''' takes a Boolean it ignores and only zeroes every field.
            ''' </summary>
            Public Sub New(ByVal B As Boolean)
                hIcon = IntPtr.Zero
                iIcon = 0
                dwAttributes = 0
                szDisplayName = Nothing
                szTypeName = Nothing
            End Sub
        End Structure
#End Region

        ''' <summary>
        ''' The values equal the SHGFI SmallIcon and LargeIcon bits, which lets GetDefaultIcon add
        ''' the size straight onto its flags.
        ''' </summary>
        Public Enum IconSize
            SmallIcon = 1
            LargeIcon = 0
        End Enum
        ''' <summary>
        ''' Asks the shell for the icon associated with Path and copies it into a managed Icon owned
        ''' by the caller. When SaveIconPath is given, the icon is also written to that file.
        ''' </summary>
        Public Shared Function GetDefaultIcon(ByVal Path As String, Optional ByVal IconSize As IconSize = IconSize.SmallIcon, Optional ByVal SaveIconPath As String = "") As Icon

            Dim NewIcon As Icon

            Dim FileInfo As New SHFILEINFO(True)

            'File Info Size in Bytes
            Dim FileInfo_Size As Integer = _
                Marshal.SizeOf(FileInfo)

            ' UseFileAttributes lets the shell pick the icon from the name and extension without
            ' opening the file, so Path need not exist. Adding IconSize gives &H100 Or &H10 + 1 =
            ' &H111 for a small icon and leaves &H110 for a large one.
            Dim Flags As SHGFI = SHGFI.Icon Or SHGFI.UseFileAttributes
            Flags += IconSize

            SHGetFileInfo(Path, SHGFI_ICON, FileInfo, FileInfo_Size, Flags)

            ' Icon.FromHandle does not take ownership, so the icon is copied and the shell's icon
            ' handle is destroyed.
            NewIcon = CType(Icon.FromHandle(FileInfo.hIcon).Clone(), Icon)
            DestroyIcon(FileInfo.hIcon)

            'Save Icon if SaveIconPath is not empty
            If SaveIconPath <> "" Then
                ' FileMode.Create replaces any existing file at SaveIconPath.
                Dim stream As New FileStream(SaveIconPath, FileMode.Create)
                NewIcon.Save(stream)
                stream.Close()
            End If

            Return NewIcon

        End Function
        <Flags()> _
        Private Enum SHGFI As Integer
            SmallIcon = &H1
            LargeIcon = &H0
            Icon = &H100
            DisplayName = &H200
            Typename = &H400
            SysIconIndex = &H4000
            UseFileAttributes = &H10
        End Enum
        ''' <summary>
        ''' Convert Image to Icon (Add Reference to System.Drawing)
        ''' </summary>
        ''' <param name="SourceImage">Image to Convert to Icon</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function ImageToIcon(ByVal SourceImage As Image) As Icon

            ' Draws the image into a new Bitmap, takes an icon handle from it and returns a
            ' managed copy. Both the handle and the bitmap are released before returning, so only
            ' the returned Icon remains.
            Dim NewIcon As Icon

            'Convert Image to Bitmap
            Dim tBitmap As New Bitmap(SourceImage)

            'Convert Bitmap to Icon (Add Reference to System.Drawing)
            Dim hIcon As IntPtr = tBitmap.GetHicon
            ' Same ownership pattern as GetDefaultIcon: clone the icon, then destroy the native
            ' handle.
            NewIcon = CType(Icon.FromHandle(hIcon).Clone(), Icon)
            DestroyIcon(hIcon)

            'Clean Up
            tBitmap.Dispose()

            Return NewIcon

        End Function

    End Class

#Region "Sorter"
    ''' <summary>
    ''' Compares ListViewItems on one column, with the column, direction and kind (0 text, 1
    ''' integer, 2 date) fixed at construction. It implements the non-generic IComparer that
    ''' ListView.ListViewItemSorter expects.
    ''' </summary>
    Public Class ListItemSorter
        Implements IComparer
        Dim col As Integer
        Dim order As SortOrder
        Dim sortType As Integer
        '0=String
        '1=Integer
        '2=Date
        'Default Constructor
        Public Sub New()
            ' The default compares column 0 as text, and order stays at SortOrder.None, so results
            ' are never reversed.
            col = 0
        End Sub

        Public Sub New(ByVal column As Integer, ByVal ord As SortOrder, ByVal type As Integer)
            col = column
            order = ord
            sortType = type
        End Sub

        'Implementation of IComparer
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            ' result starts at -1, which is what a sortType other than 0, 1 or 2 returns (negated
            ' when descending).
            Dim result As Integer = -1
            Select Case sortType
                Case 0 'String Compare
                    ' Returning here skips the descending flip, so a "..." row comes first in
                    ' either direction.
                    Dim xParent As Boolean = CType(x, ListViewItem).SubItems(col).Text = "..."
                    Dim yParent As Boolean = CType(y, ListViewItem).SubItems(col).Text = "..."
                    If xParent Or yParent Then
                        ' In Visual Basic CInt(True) is -1. So with x = "..." and y = "a.txt" the
                        ' result is -1 - 0 = -1 and x sorts first, while two "..." rows compare
                        ' equal.
                        Return CInt(xParent) - CInt(yParent)
                    Else
                        ' String.Compare here uses the current culture and is case-sensitive.
                        result = String.Compare(CType(x, ListViewItem).SubItems(col).Text, _
                                                       CType(y, ListViewItem).SubItems(col).Text)
                    End If
                Case 1 'Integer
                    ' A single-space cell sorts first, again before the flip.
                    Dim xBlankSize As Boolean = CType(x, ListViewItem).SubItems(col).Text = " "
                    Dim yBlankSize As Boolean = CType(y, ListViewItem).SubItems(col).Text = " "
                    ' A cell holding a single space counts as blank. Other cells are parsed as
                    ' Int32, so "10" sorts after "9", unlike in text order.
                    If xBlankSize Or yBlankSize Then
                        Return CInt(xBlankSize) - CInt(yBlankSize)
                    End If
                    If (Int32.Parse(CType(x, ListViewItem).SubItems(col).Text) _
                    > Int32.Parse(CType(y, ListViewItem).SubItems(col).Text)) Then
                        result = 1
                    ElseIf (Int32.Parse(CType(x, ListViewItem).SubItems(col).Text) _
                    < Int32.Parse(CType(y, ListViewItem).SubItems(col).Text)) Then
                        result = -1
                    Else
                        result = 0
                    End If
                Case 2 'Date
                    Dim xBlankDate As Boolean = CType(x, ListViewItem).SubItems(col).Text = " "
                    Dim yBlankDate As Boolean = CType(y, ListViewItem).SubItems(col).Text = " "
                    If xBlankDate Or yBlankDate Then
                        Return CInt(xBlankDate) - CInt(yBlankDate)
                    End If
                    ' Cells are parsed with Convert.ToDateTime under the current culture, so their
                    ' text must be in a format that culture reads.
                    If (DateTime.Compare(Convert.ToDateTime(CType(x, ListViewItem).SubItems(col).Text), _
                    Convert.ToDateTime(CType(y, ListViewItem).SubItems(col).Text)) > 0) Then
                        result = 1
                    ElseIf (DateTime.Compare(Convert.ToDateTime(CType(x, ListViewItem).SubItems(col).Text), _
                    Convert.ToDateTime(CType(y, ListViewItem).SubItems(col).Text)) = 0) Then
                        result = 0
                    Else
                        result = -1
                    End If

            End Select

            ' Descending negates the result of each non-blank comparison. For example, 5 against 9
            ' gives -1, then 1, so 9 comes first.
            If (order = SortOrder.Descending) Then
                result = -result
            End If
            Return result
        End Function
    End Class

#End Region


    Public Class FoldersMap

        ''' <summary>
        ''' Entries are kept in insertion order, and duplicates are kept unless the caller checks
        ''' Has before Add.
        ''' </summary>
        Private items As New ArrayList()
        Public Sub New()

        End Sub

        Public Function GetAt(ByVal index As Integer) As FileInfo
            ' The index is zero-based; ArrayList throws ArgumentOutOfRangeException outside 0 to
            ' GetSize - 1.
            Return CType(items.Item(index), FileInfo)
        End Function

        Public Function Add(ByVal item As FileInfo) As Boolean
            items.Add(item)
        End Function
        '=======================================
        'Service : GetSize
        'Purpose : Get number of items in the map
        'Returns : integer
        '=======================================
        Public Function GetSize() As Integer
            Return items.Count
        End Function
        '=======================================
        'Service : Has
        'Purpose : Check whether an item with the same name is in the map
        'Returns : Boolean
        '=======================================
        Public Function Has(ByVal item As FileInfo) As Boolean

            ' Linear scan comparing GetName of each stored entry with that of the given one; the
            ' first match ends the search.
            For i As Integer = 0 To items.Count - 1
                If GetAt(i).GetName() = item.GetName() Then
                    Return True
                End If
            Next

            Return False
        End Function
        '=======================================
        'Service : Clear
        'Purpose : Clear the whole map
        'Returns : Nothing
        '=======================================
        Public Sub Clear()
            items.Clear()
        End Sub


    End Class

End Module
