' Stores favorite directories in the current user's registry under Software\LS_Archiver\Favorites,
' as numbered directory values paired with "D"-prefixed description values. Add records the pair,
' and Write refuses a directory already present.
Imports Microsoft.Win32

Public Class Favorites
    'registry supporting functions
    Private DirectoryName As String
    Private Description As String

    Public Sub Add(ByVal Dir As String, ByVal descript As String)
        DirectoryName = Dir
        Description = descript
        Write()
    End Sub

    Private Sub Write()
        Dim subKey As RegistryKey
        Dim key As RegistryKey
        Dim Values() As String
        Dim max As Integer
        Dim FullDescription As String

        key = Registry.CurrentUser
        ' write
        max = 0
        subKey = key.OpenSubKey("Software\LS_Archiver\Favorites", True)
        Values = subKey.GetValueNames()
        If Values.Length > 0 Then
            For i As Integer = 0 To Values.Length - 1 Step 1
                ' Names starting with D hold descriptions and are skipped; the others are numbers
                ' whose values are directories.
                If (Values(i)(0) <> "D") Then
                    If (DirectoryName = subKey.GetValue(Values(i))) Then
                        MsgBox("Such directory already exists", MsgBoxStyle.Information, "Adding to favorite")
                        subKey.Close()
                        Exit Sub
                    Else
                        If (Int(Values(i)) > max) Then
                            max = CInt(Int(Values(i)))
                        End If
                    End If
                End If
            Next
        End If

        max += 1

        ' Str puts a leading space before a positive number, so after entries " 1" and " 2" the
        ' new pair is named " 3" and "D 3"; Int parses the space-prefixed names back when
        ' scanning.
        FullDescription = "D" & Str(max)

        subKey.SetValue(Str(max), DirectoryName)
        subKey.SetValue(FullDescription, Description)
        subKey.Close()


    End Sub

End Class
