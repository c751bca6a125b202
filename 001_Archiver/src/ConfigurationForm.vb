Imports Microsoft.Win32

''' <summary>
''' The options dialog. View: the list's columns, grid lines, full-row select, font and style, the
''' tool bar, the status bar and the folder view; on OK they go to frmMain as commands through
''' PerformChanges and into load.ini. File Types: the associations Main.AssociateFileFormats
''' writes. Profiles: the compression profiles NewForm offers, saved at once in the registry.
''' </summary>
Friend Class ConfigurationForm

    Friend Event PerformChanges(ByVal changes As ApplicationConfig.CommandList)

    ''' <summary>
    ''' The load.ini keys of frmMain's columns 1 to 8, in the order of clbColumns.
    ''' </summary>
    Private ColumnKeys() As String = {"Type", "Modified", "ColSize", "Ratio", "Packed", "Attributes", "CRC", "Path"}
    Private Views() As View = {View.LargeIcon, View.SmallIcon, View.List, View.Details}
    Private Const ProfilesKey As String = "Software\LS_Archiver\Profiles"
    ''' <summary>
    ''' Holds the settings as read until OK compares and saves them.
    ''' </summary>
    Private ini As IniFile
    Private listFont As Font

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Sub LoadFromFile()
        ini = New IniFile(iniFilePath, True)
        For i As Integer = 0 To ColumnKeys.Length - 1
            clbColumns.SetItemChecked(i, ini.GetKeyValue(ColumnKeys(i), "View") <> "False")
        Next
        chkGrid.Checked = CBool(ini.GetKeyValue("GridLines", "View"))
        chkFullRow.Checked = CBool(ini.GetKeyValue("FRowSelect", "View"))
        chkFolders.Checked = (ini.GetKeyValue("ViewStyle", "View") = "2")
        chkToolBar.Checked = (ini.GetKeyValue("ToolBar", "View") <> "False")
        chkStatusBar.Checked = (ini.GetKeyValue("StatusBar", "View") <> "False")
        cmbToolBarPos.SelectedIndex = CInt(ini.GetKeyValue("TAlignment", "ToolBar")) - 1
        cmbView.SelectedIndex = CInt(ini.GetKeyValue("BrowsingView", "View")) - 1
        listFont = New Font(ini.GetKeyValue("Font", "View"), CSng(ini.GetKeyValue("Size", "View")), CInt(ini.GetKeyValue("Style", "View")), GraphicsUnit.Point)
        lblFont.Text = "Font: " & listFont.Name & ", " & listFont.SizeInPoints

        For i As Integer = 0 To clbFormats.Items.Count - 1
            clbFormats.SetItemChecked(i, IsAssociated(clbFormats.Items(i)))
        Next
        ' A new profile starts with NewForm's defaults.
        chkShFile.Checked = True
        chkSubFolders.Checked = True
        cmbSplit.SelectedIndex = 9
        ListProfiles()
    End Sub

    Private Function IsAssociated(ByVal ext As String) As Boolean
        Dim key As RegistryKey = Registry.ClassesRoot.OpenSubKey("." & ext)
        Return Not key Is Nothing AndAlso key.GetValue("") = "LSARCH"
    End Function

    ''' <summary>
    ''' Columns, the status bar and the folder view are sent only when they changed, since their
    ''' commands toggle; the others are set again whatever they were.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim changes As New ApplicationConfig.CommandList
        For i As Integer = 0 To ColumnKeys.Length - 1
            If clbColumns.GetItemChecked(i) <> (ini.GetKeyValue(ColumnKeys(i), "View") <> "False") Then
                changes.addCmd(New ApplicationConfig.ArchiveFilesColumnCmd(i + 1, clbColumns.GetItemChecked(i)))
            End If
        Next
        changes.addCmd(New ApplicationConfig.ShowGridCmd(chkGrid.Checked))
        changes.addCmd(New ApplicationConfig.FullRowCmd(chkFullRow.Checked))
        changes.addCmd(New ApplicationConfig.ListStyleCmd(listFont))
        If cmbView.SelectedIndex >= 0 Then changes.addCmd(New ApplicationConfig.ListViewCmd(Views(cmbView.SelectedIndex)))
        If chkStatusBar.Checked <> (ini.GetKeyValue("StatusBar", "View") <> "False") Then
            changes.addCmd(New ApplicationConfig.StatusBarCmd(chkStatusBar.Checked))
        End If
        If chkToolBar.Checked Then
            changes.addCmd(New ApplicationConfig.ToolBarPosCmd(cmbToolBarPos.SelectedIndex + 1))
        Else
            changes.addCmd(New ApplicationConfig.ToolBarCmd(False))
        End If
        If chkFolders.Checked <> (ini.GetKeyValue("ViewStyle", "View") = "2") Then
            changes.addCmd(New ApplicationConfig.ViewStyleCmd(chkFolders.Checked))
        End If
        RaiseEvent PerformChanges(changes)

        ' Saved after the commands, since showing the tool bar stores the top position.
        For i As Integer = 0 To ColumnKeys.Length - 1
            ini.ChangeValue(ColumnKeys(i), "View", clbColumns.GetItemChecked(i).ToString)
        Next
        ini.ChangeValue("GridLines", "View", chkGrid.Checked.ToString)
        ini.ChangeValue("FRowSelect", "View", chkFullRow.Checked.ToString)
        ini.ChangeValue("ViewStyle", "View", IIf(chkFolders.Checked, "2", "1"))
        ini.ChangeValue("ToolBar", "View", chkToolBar.Checked.ToString)
        ini.ChangeValue("StatusBar", "View", chkStatusBar.Checked.ToString)
        ini.ChangeValue("BrowsingView", "View", CStr(cmbView.SelectedIndex + 1))
        ini.ChangeValue("TAlignment", "ToolBar", CStr(cmbToolBarPos.SelectedIndex + 1))
        ini.ChangeValue("Font", "View", listFont.Name)
        ini.ChangeValue("Size", "View", CStr(listFont.SizeInPoints))
        ini.ChangeValue("Style", "View", CStr(CInt(listFont.Style)))
        ini.Save(iniFilePath)

        Dim assocs As New Dictionary(Of String, Boolean)
        Dim changed As Boolean = False
        For i As Integer = 0 To clbFormats.Items.Count - 1
            assocs.Add(clbFormats.Items(i), clbFormats.GetItemChecked(i))
            changed = changed Or (clbFormats.GetItemChecked(i) <> IsAssociated(clbFormats.Items(i)))
        Next
        If changed Then Main.AssociateFileFormats(assocs)
        DialogResult = DialogResult.OK
    End Sub

    Private Sub btnFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFont.Click
        FontDialog1.Font = listFont
        If FontDialog1.ShowDialog() = DialogResult.OK Then
            listFont = FontDialog1.Font
            lblFont.Text = "Font: " & listFont.Name & ", " & listFont.SizeInPoints
        End If
    End Sub

#Region "Profiles"
    ''' <summary>
    ''' Each profile is a subkey named after it, with the values NewForm.NewConfig reads; the
    ''' "Profiles" value holds their number.
    ''' </summary>
    Private Sub ListProfiles()
        ModuleGUI.controlProfiles()
        lstProfiles.Items.Clear()
        Dim profiles As RegistryKey = Registry.CurrentUser.OpenSubKey(ProfilesKey)
        For Each name As String In profiles.GetSubKeyNames()
            lstProfiles.Items.Add(profiles.OpenSubKey(name).GetValue("Name"))
        Next
    End Sub

    Private Sub lstProfiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstProfiles.SelectedIndexChanged
        If lstProfiles.SelectedIndex < 0 Then Exit Sub
        Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey(ProfilesKey & "\" & lstProfiles.Text)
        txtProfileName.Text = key.GetValue("Name")
        cmbProfileType.Text = key.GetValue("Type")
        cmbProfileCompress.SelectedIndex = CInt(key.GetValue("Compression"))
        chkShFile.Checked = CBool(key.GetValue("ShFile"))
        chkSubFolders.Checked = CBool(key.GetValue("SubFolders"))
        chkEmptyDir.Checked = CBool(key.GetValue("EmptyDir"))
        cmbSplit.SelectedIndex = CInt(key.GetValue("Split"))
        txtSize.Text = key.GetValue("Size")
        key.Close()
    End Sub

    Private Sub cmbProfileType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProfileType.SelectedIndexChanged
        cmbProfileCompress.Items.Clear()
        cmbProfileCompress.Items.AddRange(ModuleGUI.CompressMethods(cmbProfileType.Text))
        cmbProfileCompress.SelectedIndex = 0
    End Sub

    Private Sub btnSaveProfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveProfile.Click
        If txtProfileName.Text = "" Or cmbProfileType.SelectedIndex < 0 Then
            MsgBox("Please enter a name and an archive type for the profile.", MsgBoxStyle.Information, "LS Archiver")
            Exit Sub
        End If
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey(ProfilesKey & "\" & txtProfileName.Text)
        key.SetValue("Name", txtProfileName.Text)
        key.SetValue("Type", cmbProfileType.Text)
        key.SetValue("Compression", cmbProfileCompress.SelectedIndex)
        key.SetValue("ShFile", chkShFile.Checked.ToString)
        key.SetValue("SubFolders", chkSubFolders.Checked.ToString)
        key.SetValue("EmptyDir", chkEmptyDir.Checked.ToString)
        key.SetValue("Split", cmbSplit.SelectedIndex)
        key.SetValue("Size", txtSize.Text)
        key.Close()
        CountProfiles()
    End Sub

    Private Sub btnDeleteProfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteProfile.Click
        If lstProfiles.SelectedIndex < 0 Then Exit Sub
        Registry.CurrentUser.DeleteSubKeyTree(ProfilesKey & "\" & lstProfiles.Text, False)
        CountProfiles()
    End Sub

    Private Sub CountProfiles()
        Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey(ProfilesKey, True)
        key.SetValue("Profiles", CStr(key.SubKeyCount))
        key.Close()
        ListProfiles()
    End Sub
#End Region

End Class
