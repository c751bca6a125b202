''' <summary>
''' Start-up behind the trial check: the main window is built and takes its view from load.ini,
''' the settings file the program writes.
''' </summary>
Public Class StartupTest

    <Fact>
    Public Sub MainWindowShowsTheSettingsOfItsIniFile()
        ' The program keeps load.ini beside itself; here that is the test's folder, not the test host's.
        ModuleGUI.iniFilePath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "load.ini")
        ModuleGUI.loadDefaultIniFile()
        Dim ini As New IniFile(ModuleGUI.iniFilePath, True)
        Assert.Equal("4", ini.GetKeyValue("BrowsingView", "View"))
        Assert.Equal("1", ini.GetKeyValue("TAlignment", "ToolBar"))
        Dim largeIcons As New ApplicationConfig.ListViewCmd(View.LargeIcon)
        largeIcons.saveChanges()

        Dim main As New frmMain
        Assert.Equal(View.LargeIcon, main.ArchiveFilesList.View)
        Assert.True(main.MenuViewLargeIcons.Checked)
        Assert.True(main.ArchiveFilesList.GridLines)
        Assert.Equal(9, main.ArchiveFilesList.Columns.Count)
        main.Dispose()
    End Sub

End Class
