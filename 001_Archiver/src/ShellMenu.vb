Imports Microsoft.Win32

Namespace Shell_Menu

    ''' <summary>
    ''' The Explorer context-menu verbs, each a command line "exe" "%1" verb that Main handles:
    ''' files and folders get the compress verbs, archives of the LSARCH type (the type the file
    ''' associations set) get open and the extract and encrypt verbs. A static verb passes one item,
    ''' so the multi-selection command lines (folder, names, verb) are not registered here.
    ''' </summary>
    Public Class ShellMenu

        Private Shared ItemRoots() As String = {"*", "Directory"}
        Private Shared ItemVerbs(,) As String = {{"lsat", "LS Archiver: Add to archive..."}, _
                                                 {"lsaf", "LS Archiver: Add to zip archive"}}
        Private Shared ArchiveVerbs(,) As String = {{"open", "&Open with LS Archiver"}, _
                                                    {"lset", "LS Archiver: Extract files..."}, _
                                                    {"lseh", "LS Archiver: Extract here"}, _
                                                    {"lsef", "LS Archiver: Extract to folder"}, _
                                                    {"lsenc", "LS Archiver: Encrypt archive..."}}

        Public Shared Sub RegisterMenu()
            For Each root As String In ItemRoots
                AddVerbs(root, ItemVerbs)
            Next
            AddVerbs("LSARCH", ArchiveVerbs)
        End Sub

        Public Shared Sub UnregisterMenu()
            For Each root As String In ItemRoots
                For i As Integer = 0 To ItemVerbs.GetUpperBound(0)
                    Registry.ClassesRoot.DeleteSubKeyTree(root & "\shell\" & ItemVerbs(i, 0), False)
                Next
            Next
            Registry.ClassesRoot.DeleteSubKeyTree("LSARCH", False)
        End Sub

        ''' <summary>
        ''' open passes the path alone, which Main takes as an archive to show.
        ''' </summary>
        Private Shared Sub AddVerbs(ByVal root As String, ByVal verbs(,) As String)
            Dim command As String = """" & Application.ExecutablePath & """ ""%1"""
            For i As Integer = 0 To verbs.GetUpperBound(0)
                Dim key As RegistryKey = Registry.ClassesRoot.CreateSubKey(root & "\shell\" & verbs(i, 0))
                key.SetValue("", verbs(i, 1))
                If verbs(i, 0) = "open" Then
                    key.CreateSubKey("command").SetValue("", command)
                Else
                    key.CreateSubKey("command").SetValue("", command & " " & verbs(i, 0))
                End If
                key.Close()
            Next
        End Sub

    End Class

End Namespace
