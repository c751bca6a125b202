Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public WithEvents MainMenu As System.Windows.Forms.MainMenu
    Public WithEvents MenuFile As System.Windows.Forms.MenuItem
    Private WithEvents MenuEdit As System.Windows.Forms.MenuItem
    Public WithEvents MenuView As System.Windows.Forms.MenuItem
    Public WithEvents MenuActions As System.Windows.Forms.MenuItem
    Public WithEvents MenuTools As System.Windows.Forms.MenuItem
    Public WithEvents MenuOptions As System.Windows.Forms.MenuItem
    Public WithEvents MenuHelp As System.Windows.Forms.MenuItem
    Public WithEvents MenuFileNew As System.Windows.Forms.MenuItem
    Public WithEvents MenuFileOpen As System.Windows.Forms.MenuItem
    Public WithEvents MenuFileFavourite As System.Windows.Forms.MenuItem
    Public WithEvents MenuFileMove As System.Windows.Forms.MenuItem
    Public WithEvents MenuFileClose As System.Windows.Forms.MenuItem
    Public WithEvents MenuFileRename As System.Windows.Forms.MenuItem
    Public WithEvents MenuFileDelete As System.Windows.Forms.MenuItem
    Public WithEvents MenuFileExit As System.Windows.Forms.MenuItem
    Public WithEvents MenuEditSelect As System.Windows.Forms.MenuItem
    Public WithEvents MenuEditDeselect As System.Windows.Forms.MenuItem
    Public WithEvents MenuEditInvert As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Public WithEvents MenuHelpContents As System.Windows.Forms.MenuItem
    Public WithEvents MenuHelpArchiver As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Public WithEvents MenuFileFind As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Public WithEvents MenuFileCopy As System.Windows.Forms.MenuItem
    Public WithEvents ToolBarIcons As System.Windows.Forms.ImageList
    Public WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Public WithEvents MenuActionsExtract As System.Windows.Forms.MenuItem
    Public WithEvents MenuActionsAdd As System.Windows.Forms.MenuItem
    Public WithEvents MenuActionsDelete As System.Windows.Forms.MenuItem
    Public WithEvents MenuFileProperties As System.Windows.Forms.MenuItem
    Public WithEvents MenuToolMergeMultiVolume As System.Windows.Forms.MenuItem
    Public WithEvents FileInfoPanel As System.Windows.Forms.Panel
    Public WithEvents MenuViewToolBar As System.Windows.Forms.MenuItem
    Public WithEvents MenuViewStatusBar As System.Windows.Forms.MenuItem
    Public WithEvents StatusBar As System.Windows.Forms.StatusBar
    Public WithEvents StatusBarInfo As System.Windows.Forms.StatusBarPanel
    Public WithEvents StatusBarMainInfo As System.Windows.Forms.StatusBarPanel
    Public WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Public WithEvents MenuViewDetails As System.Windows.Forms.MenuItem
    Public WithEvents MenuViewList As System.Windows.Forms.MenuItem
    Public WithEvents MenuViewSmallIcons As System.Windows.Forms.MenuItem
    Public WithEvents MenuViewLargeIcons As System.Windows.Forms.MenuItem
    Public WithEvents imglFilesSmallIcons As System.Windows.Forms.ImageList
    Public WithEvents imglFilesLargeIcons As System.Windows.Forms.ImageList
    Public WithEvents MainToolbar As System.Windows.Forms.ToolBar
    Public WithEvents MainToolbarNew As System.Windows.Forms.ToolBarButton
    Public WithEvents MainToolbarOpen As System.Windows.Forms.ToolBarButton
    Public WithEvents MainToolbarFavourites As System.Windows.Forms.ToolBarButton
    Public WithEvents MainToolbarSeparator1 As System.Windows.Forms.ToolBarButton
    Public WithEvents MainToolbarAdd As System.Windows.Forms.ToolBarButton
    Public WithEvents MainToolbarExtract As System.Windows.Forms.ToolBarButton
    Public WithEvents MainToolbarDelete As System.Windows.Forms.ToolBarButton
    Public WithEvents MainToolbarSeparator2 As System.Windows.Forms.ToolBarButton
    Public WithEvents MainToolbarEncrypt As System.Windows.Forms.ToolBarButton
    Public WithEvents MainToolbarSeparator3 As System.Windows.Forms.ToolBarButton
    Public WithEvents MainToolbarRegister As System.Windows.Forms.ToolBarButton
    Public WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Public WithEvents MenuFileCreateShortcut As System.Windows.Forms.MenuItem
    Public WithEvents MenuToolsConvertArchive As System.Windows.Forms.MenuItem
    Friend WithEvents MenuToolsMultiExtract As System.Windows.Forms.MenuItem
    Friend WithEvents MenuToolsEncode As System.Windows.Forms.MenuItem
    Private WithEvents MenuEditShowFiles As System.Windows.Forms.MenuItem
    Public WithEvents MenuOptionsConfig As System.Windows.Forms.MenuItem
    Public WithEvents ColumnName As System.Windows.Forms.ColumnHeader
    Public WithEvents ColumnType As System.Windows.Forms.ColumnHeader
    Public WithEvents ColumnModified As System.Windows.Forms.ColumnHeader
    Public WithEvents ColumnSize As System.Windows.Forms.ColumnHeader
    Public WithEvents ColumnRatio As System.Windows.Forms.ColumnHeader
    Public WithEvents ColumnPacked As System.Windows.Forms.ColumnHeader
    Public WithEvents ColumnAttributes As System.Windows.Forms.ColumnHeader
    Public WithEvents ColumnCRC As System.Windows.Forms.ColumnHeader
    Public WithEvents ColumnPath As System.Windows.Forms.ColumnHeader
    Private WithEvents lActiveFilePath As System.Windows.Forms.Label
    Public WithEvents ArchiveFilesList As System.Windows.Forms.ListView
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents tempImages As System.Windows.Forms.ImageList
    Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFileMail As System.Windows.Forms.MenuItem
    Friend WithEvents FilesLauncher As AxZTVXSuite.AxZipRunX
    Friend WithEvents SkinEngine1 As Sunisoft.IrisSkin.SkinEngine
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MainMenu = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuFile = New System.Windows.Forms.MenuItem()
        Me.MenuFileNew = New System.Windows.Forms.MenuItem()
        Me.MenuFileOpen = New System.Windows.Forms.MenuItem()
        Me.MenuFileClose = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuFileFavourite = New System.Windows.Forms.MenuItem()
        Me.MenuFileMove = New System.Windows.Forms.MenuItem()
        Me.MenuFileCopy = New System.Windows.Forms.MenuItem()
        Me.MenuFileRename = New System.Windows.Forms.MenuItem()
        Me.MenuFileDelete = New System.Windows.Forms.MenuItem()
        Me.MenuFileMail = New System.Windows.Forms.MenuItem()
        Me.MenuFileFind = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuFileCreateShortcut = New System.Windows.Forms.MenuItem()
        Me.MenuItem18 = New System.Windows.Forms.MenuItem()
        Me.MenuFileProperties = New System.Windows.Forms.MenuItem()
        Me.MenuFileExit = New System.Windows.Forms.MenuItem()
        Me.MenuEdit = New System.Windows.Forms.MenuItem()
        Me.MenuEditSelect = New System.Windows.Forms.MenuItem()
        Me.MenuEditDeselect = New System.Windows.Forms.MenuItem()
        Me.MenuEditInvert = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuEditShowFiles = New System.Windows.Forms.MenuItem()
        Me.MenuView = New System.Windows.Forms.MenuItem()
        Me.MenuViewToolBar = New System.Windows.Forms.MenuItem()
        Me.MenuViewStatusBar = New System.Windows.Forms.MenuItem()
        Me.MenuItem16 = New System.Windows.Forms.MenuItem()
        Me.MenuViewList = New System.Windows.Forms.MenuItem()
        Me.MenuViewDetails = New System.Windows.Forms.MenuItem()
        Me.MenuViewLargeIcons = New System.Windows.Forms.MenuItem()
        Me.MenuViewSmallIcons = New System.Windows.Forms.MenuItem()
        Me.MenuActions = New System.Windows.Forms.MenuItem()
        Me.MenuActionsAdd = New System.Windows.Forms.MenuItem()
        Me.MenuActionsExtract = New System.Windows.Forms.MenuItem()
        Me.MenuActionsDelete = New System.Windows.Forms.MenuItem()
        Me.MenuTools = New System.Windows.Forms.MenuItem()
        Me.MenuToolsConvertArchive = New System.Windows.Forms.MenuItem()
        Me.MenuToolMergeMultiVolume = New System.Windows.Forms.MenuItem()
        Me.MenuToolsMultiExtract = New System.Windows.Forms.MenuItem()
        Me.MenuToolsEncode = New System.Windows.Forms.MenuItem()
        Me.MenuItem22 = New System.Windows.Forms.MenuItem()
        Me.MenuItem15 = New System.Windows.Forms.MenuItem()
        Me.MenuOptions = New System.Windows.Forms.MenuItem()
        Me.MenuOptionsConfig = New System.Windows.Forms.MenuItem()
        Me.MenuHelp = New System.Windows.Forms.MenuItem()
        Me.MenuHelpContents = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuHelpArchiver = New System.Windows.Forms.MenuItem()
        Me.imglFilesSmallIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolBarIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FileInfoPanel = New System.Windows.Forms.Panel()
        Me.lActiveFilePath = New System.Windows.Forms.Label()
        Me.imglFilesLargeIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusBar = New System.Windows.Forms.StatusBar()
        Me.StatusBarInfo = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarMainInfo = New System.Windows.Forms.StatusBarPanel()
        Me.MainToolbar = New System.Windows.Forms.ToolBar()
        Me.MainToolbarNew = New System.Windows.Forms.ToolBarButton()
        Me.MainToolbarOpen = New System.Windows.Forms.ToolBarButton()
        Me.MainToolbarFavourites = New System.Windows.Forms.ToolBarButton()
        Me.MainToolbarSeparator1 = New System.Windows.Forms.ToolBarButton()
        Me.MainToolbarAdd = New System.Windows.Forms.ToolBarButton()
        Me.MainToolbarExtract = New System.Windows.Forms.ToolBarButton()
        Me.MainToolbarDelete = New System.Windows.Forms.ToolBarButton()
        Me.MainToolbarSeparator2 = New System.Windows.Forms.ToolBarButton()
        Me.MainToolbarEncrypt = New System.Windows.Forms.ToolBarButton()
        Me.MainToolbarSeparator3 = New System.Windows.Forms.ToolBarButton()
        Me.MainToolbarRegister = New System.Windows.Forms.ToolBarButton()
        Me.ArchiveFilesList = New System.Windows.Forms.ListView()
        Me.ColumnName = New System.Windows.Forms.ColumnHeader()
        Me.ColumnType = New System.Windows.Forms.ColumnHeader()
        Me.ColumnModified = New System.Windows.Forms.ColumnHeader()
        Me.ColumnSize = New System.Windows.Forms.ColumnHeader()
        Me.ColumnRatio = New System.Windows.Forms.ColumnHeader()
        Me.ColumnPacked = New System.Windows.Forms.ColumnHeader()
        Me.ColumnAttributes = New System.Windows.Forms.ColumnHeader()
        Me.ColumnCRC = New System.Windows.Forms.ColumnHeader()
        Me.ColumnPath = New System.Windows.Forms.ColumnHeader()
        Me.tempImages = New System.Windows.Forms.ImageList(Me.components)
        Me.FilesLauncher = New AxZTVXSuite.AxZipRunX()
        Me.SkinEngine1 = New Sunisoft.IrisSkin.SkinEngine(CType(Me, System.ComponentModel.Component))
        Me.FileInfoPanel.SuspendLayout()
        CType(Me.StatusBarInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarMainInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FilesLauncher, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuFile, Me.MenuEdit, Me.MenuView, Me.MenuActions, Me.MenuTools, Me.MenuOptions, Me.MenuHelp})
        '
        'MenuFile
        '
        Me.MenuFile.Index = 0
        Me.MenuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuFileNew, Me.MenuFileOpen, Me.MenuFileClose, Me.MenuItem2, Me.MenuFileFavourite, Me.MenuFileMove, Me.MenuFileCopy, Me.MenuFileRename, Me.MenuFileDelete, Me.MenuFileMail, Me.MenuFileFind, Me.MenuItem1, Me.MenuFileCreateShortcut, Me.MenuItem18, Me.MenuFileProperties, Me.MenuFileExit})
        Me.MenuFile.Text = "&File"
        '
        'MenuFileNew
        '
        Me.MenuFileNew.Index = 0
        Me.MenuFileNew.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.MenuFileNew.Text = "New Archive..."
        '
        'MenuFileOpen
        '
        Me.MenuFileOpen.Index = 1
        Me.MenuFileOpen.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.MenuFileOpen.Text = "Open Archive..."
        '
        'MenuFileClose
        '
        Me.MenuFileClose.Enabled = False
        Me.MenuFileClose.Index = 2
        Me.MenuFileClose.Shortcut = System.Windows.Forms.Shortcut.CtrlL
        Me.MenuFileClose.Text = "Close Archive"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 3
        Me.MenuItem2.Text = "-"
        '
        'MenuFileFavourite
        '
        Me.MenuFileFavourite.Index = 4
        Me.MenuFileFavourite.Shortcut = System.Windows.Forms.Shortcut.CtrlT
        Me.MenuFileFavourite.Text = "Favourite Folders"
        '
        'MenuFileMove
        '
        Me.MenuFileMove.Enabled = False
        Me.MenuFileMove.Index = 5
        Me.MenuFileMove.Shortcut = System.Windows.Forms.Shortcut.F7
        Me.MenuFileMove.Text = "Move Archive..."
        '
        'MenuFileCopy
        '
        Me.MenuFileCopy.Enabled = False
        Me.MenuFileCopy.Index = 6
        Me.MenuFileCopy.Shortcut = System.Windows.Forms.Shortcut.F8
        Me.MenuFileCopy.Text = "Copy Archive..."
        '
        'MenuFileRename
        '
        Me.MenuFileRename.Enabled = False
        Me.MenuFileRename.Index = 7
        Me.MenuFileRename.Shortcut = System.Windows.Forms.Shortcut.F2
        Me.MenuFileRename.Text = "Rename Archive..."
        '
        'MenuFileDelete
        '
        Me.MenuFileDelete.Enabled = False
        Me.MenuFileDelete.Index = 8
        Me.MenuFileDelete.Shortcut = System.Windows.Forms.Shortcut.F5
        Me.MenuFileDelete.Text = "Delete Archive..."
        '
        'MenuFileMail
        '
        Me.MenuFileMail.Enabled = False
        Me.MenuFileMail.Index = 9
        Me.MenuFileMail.Text = "Mail Archive..."
        '
        'MenuFileFind
        '
        Me.MenuFileFind.Index = 10
        Me.MenuFileFind.Shortcut = System.Windows.Forms.Shortcut.F3
        Me.MenuFileFind.Text = "F&ind Archives..."
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 11
        Me.MenuItem1.Text = "-"
        '
        'MenuFileCreateShortcut
        '
        Me.MenuFileCreateShortcut.Enabled = False
        Me.MenuFileCreateShortcut.Index = 12
        Me.MenuFileCreateShortcut.Text = "&Create Shortcut..."
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 13
        Me.MenuItem18.Text = "-"
        '
        'MenuFileProperties
        '
        Me.MenuFileProperties.Enabled = False
        Me.MenuFileProperties.Index = 14
        Me.MenuFileProperties.Shortcut = System.Windows.Forms.Shortcut.CtrlF1
        Me.MenuFileProperties.Text = "&Properties..."
        '
        'MenuFileExit
        '
        Me.MenuFileExit.Index = 15
        Me.MenuFileExit.Shortcut = System.Windows.Forms.Shortcut.AltF4
        Me.MenuFileExit.Text = "Exit"
        '
        'MenuEdit
        '
        Me.MenuEdit.Index = 1
        Me.MenuEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuEditSelect, Me.MenuEditDeselect, Me.MenuEditInvert, Me.MenuItem3, Me.MenuEditShowFiles})
        Me.MenuEdit.Text = "&Edit"
        '
        'MenuEditSelect
        '
        Me.MenuEditSelect.Enabled = False
        Me.MenuEditSelect.Index = 0
        Me.MenuEditSelect.Shortcut = System.Windows.Forms.Shortcut.CtrlA
        Me.MenuEditSelect.Text = "Select &All"
        '
        'MenuEditDeselect
        '
        Me.MenuEditDeselect.Enabled = False
        Me.MenuEditDeselect.Index = 1
        Me.MenuEditDeselect.Shortcut = System.Windows.Forms.Shortcut.CtrlD
        Me.MenuEditDeselect.Text = "&Deselect All"
        '
        'MenuEditInvert
        '
        Me.MenuEditInvert.Enabled = False
        Me.MenuEditInvert.Index = 2
        Me.MenuEditInvert.Shortcut = System.Windows.Forms.Shortcut.CtrlI
        Me.MenuEditInvert.Text = "&Invert selection"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 3
        Me.MenuItem3.Text = "-"
        '
        'MenuEditShowFiles
        '
        Me.MenuEditShowFiles.Enabled = False
        Me.MenuEditShowFiles.Index = 4
        Me.MenuEditShowFiles.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.MenuEditShowFiles.Text = "&Show Files..."
        '
        'MenuView
        '
        Me.MenuView.Index = 2
        Me.MenuView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuViewToolBar, Me.MenuViewStatusBar, Me.MenuItem16, Me.MenuViewList, Me.MenuViewDetails, Me.MenuViewLargeIcons, Me.MenuViewSmallIcons})
        Me.MenuView.Text = "&View"
        '
        'MenuViewToolBar
        '
        Me.MenuViewToolBar.Checked = True
        Me.MenuViewToolBar.Index = 0
        Me.MenuViewToolBar.Text = "&ToolBar"
        '
        'MenuViewStatusBar
        '
        Me.MenuViewStatusBar.Checked = True
        Me.MenuViewStatusBar.Index = 1
        Me.MenuViewStatusBar.Text = "&Status Bar"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 2
        Me.MenuItem16.Text = "-"
        '
        'MenuViewList
        '
        Me.MenuViewList.Index = 3
        Me.MenuViewList.RadioCheck = True
        Me.MenuViewList.Text = "&List"
        '
        'MenuViewDetails
        '
        Me.MenuViewDetails.Checked = True
        Me.MenuViewDetails.Index = 4
        Me.MenuViewDetails.RadioCheck = True
        Me.MenuViewDetails.Text = "&Details"
        '
        'MenuViewLargeIcons
        '
        Me.MenuViewLargeIcons.Index = 5
        Me.MenuViewLargeIcons.RadioCheck = True
        Me.MenuViewLargeIcons.Text = "L&arge Icons"
        '
        'MenuViewSmallIcons
        '
        Me.MenuViewSmallIcons.Index = 6
        Me.MenuViewSmallIcons.RadioCheck = True
        Me.MenuViewSmallIcons.Text = "&SmallIcons"
        '
        'MenuActions
        '
        Me.MenuActions.Index = 3
        Me.MenuActions.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuActionsAdd, Me.MenuActionsExtract, Me.MenuActionsDelete})
        Me.MenuActions.Text = "&Actions"
        '
        'MenuActionsAdd
        '
        Me.MenuActionsAdd.Enabled = False
        Me.MenuActionsAdd.Index = 0
        Me.MenuActionsAdd.Shortcut = System.Windows.Forms.Shortcut.Ins
        Me.MenuActionsAdd.Text = "&Add..."
        '
        'MenuActionsExtract
        '
        Me.MenuActionsExtract.Enabled = False
        Me.MenuActionsExtract.Index = 1
        Me.MenuActionsExtract.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        Me.MenuActionsExtract.Text = "&Extract..."
        '
        'MenuActionsDelete
        '
        Me.MenuActionsDelete.Enabled = False
        Me.MenuActionsDelete.Index = 2
        Me.MenuActionsDelete.Shortcut = System.Windows.Forms.Shortcut.Del
        Me.MenuActionsDelete.Text = "&Delete..."
        '
        'MenuTools
        '
        Me.MenuTools.Index = 4
        Me.MenuTools.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuToolsConvertArchive, Me.MenuToolMergeMultiVolume, Me.MenuToolsMultiExtract, Me.MenuToolsEncode, Me.MenuItem22, Me.MenuItem15})
        Me.MenuTools.Text = "&Tools"
        '
        'MenuToolsConvertArchive
        '
        Me.MenuToolsConvertArchive.Index = 0
        Me.MenuToolsConvertArchive.Shortcut = System.Windows.Forms.Shortcut.CtrlK
        Me.MenuToolsConvertArchive.Text = "&Convert archive to..."
        '
        'MenuToolMergeMultiVolume
        '
        Me.MenuToolMergeMultiVolume.Index = 1
        Me.MenuToolMergeMultiVolume.Shortcut = System.Windows.Forms.Shortcut.CtrlW
        Me.MenuToolMergeMultiVolume.Text = "&Merge Multi-Volume Archive..."
        '
        'MenuToolsMultiExtract
        '
        Me.MenuToolsMultiExtract.Index = 2
        Me.MenuToolsMultiExtract.Shortcut = System.Windows.Forms.Shortcut.CtrlM
        Me.MenuToolsMultiExtract.Text = "M&ulti Extract..."
        '
        'MenuToolsEncode
        '
        Me.MenuToolsEncode.Index = 3
        Me.MenuToolsEncode.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        Me.MenuToolsEncode.Text = "&Encode archive..."
        '
        'MenuItem22
        '
        Me.MenuItem22.Index = 4
        Me.MenuItem22.Text = "-"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 5
        Me.MenuItem15.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        Me.MenuItem15.Text = "Make &EXE..."
        '
        'MenuOptions
        '
        Me.MenuOptions.Index = 5
        Me.MenuOptions.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuOptionsConfig})
        Me.MenuOptions.Text = "&Options"
        '
        'MenuOptionsConfig
        '
        Me.MenuOptionsConfig.Index = 0
        Me.MenuOptionsConfig.Text = "Configuration..."
        '
        'MenuHelp
        '
        Me.MenuHelp.Index = 6
        Me.MenuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuHelpContents, Me.MenuItem7, Me.MenuHelpArchiver})
        Me.MenuHelp.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.MenuHelp.Text = "&Help"
        '
        'MenuHelpContents
        '
        Me.MenuHelpContents.Index = 0
        Me.MenuHelpContents.Text = "&Help... "
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Text = "-"
        '
        'MenuHelpArchiver
        '
        Me.MenuHelpArchiver.Index = 2
        Me.MenuHelpArchiver.Text = "&About Archiver"
        '
        'imglFilesSmallIcons
        '
        Me.imglFilesSmallIcons.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imglFilesSmallIcons.ImageSize = New System.Drawing.Size(16, 16)
        Me.imglFilesSmallIcons.TransparentColor = System.Drawing.Color.Black
        '
        'ToolBarIcons
        '
        Me.ToolBarIcons.ImageStream = CType(resources.GetObject("ToolBarIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ToolBarIcons.TransparentColor = System.Drawing.Color.White
        Me.ToolBarIcons.Images.SetKeyName(0, "")
        Me.ToolBarIcons.Images.SetKeyName(1, "")
        Me.ToolBarIcons.Images.SetKeyName(2, "")
        Me.ToolBarIcons.Images.SetKeyName(3, "")
        Me.ToolBarIcons.Images.SetKeyName(4, "")
        Me.ToolBarIcons.Images.SetKeyName(5, "")
        Me.ToolBarIcons.Images.SetKeyName(6, "")
        Me.ToolBarIcons.Images.SetKeyName(7, "")
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = """txt files (*.txt)|*.txt|All files (*.*)|*.*"""
        Me.OpenFileDialog1.FilterIndex = 2
        '
        'FileInfoPanel
        '
        Me.FileInfoPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FileInfoPanel.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.FileInfoPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FileInfoPanel.Controls.Add(Me.lActiveFilePath)
        Me.FileInfoPanel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileInfoPanel.Location = New System.Drawing.Point(0, 74)
        Me.FileInfoPanel.Name = "FileInfoPanel"
        Me.FileInfoPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.FileInfoPanel.Size = New System.Drawing.Size(517, 20)
        Me.FileInfoPanel.TabIndex = 12
        '
        'lActiveFilePath
        '
        Me.lActiveFilePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lActiveFilePath.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.lActiveFilePath.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lActiveFilePath.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lActiveFilePath.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lActiveFilePath.Location = New System.Drawing.Point(2, 2)
        Me.lActiveFilePath.Name = "lActiveFilePath"
        Me.lActiveFilePath.Size = New System.Drawing.Size(512, 19)
        Me.lActiveFilePath.TabIndex = 0
        Me.lActiveFilePath.Text = "File's Path"
        '
        'imglFilesLargeIcons
        '
        Me.imglFilesLargeIcons.ImageStream = CType(resources.GetObject("imglFilesLargeIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglFilesLargeIcons.TransparentColor = System.Drawing.Color.Black
        Me.imglFilesLargeIcons.Images.SetKeyName(0, "")
        '
        'StatusBar
        '
        Me.StatusBar.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar.Location = New System.Drawing.Point(0, 345)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarInfo, Me.StatusBarMainInfo})
        Me.StatusBar.ShowPanels = True
        Me.StatusBar.Size = New System.Drawing.Size(518, 22)
        Me.StatusBar.TabIndex = 2
        '
        'StatusBarInfo
        '
        Me.StatusBarInfo.Name = "StatusBarInfo"
        '
        'StatusBarMainInfo
        '
        Me.StatusBarMainInfo.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarMainInfo.Name = "StatusBarMainInfo"
        Me.StatusBarMainInfo.Text = "Select New to create new or Open to open an archive."
        Me.StatusBarMainInfo.Width = 401
        '
        'MainToolbar
        '
        Me.MainToolbar.AllowDrop = True
        Me.MainToolbar.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.MainToolbar.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.MainToolbar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.MainToolbarNew, Me.MainToolbarOpen, Me.MainToolbarFavourites, Me.MainToolbarSeparator1, Me.MainToolbarAdd, Me.MainToolbarExtract, Me.MainToolbarDelete, Me.MainToolbarSeparator2, Me.MainToolbarEncrypt, Me.MainToolbarSeparator3, Me.MainToolbarRegister})
        Me.MainToolbar.ButtonSize = New System.Drawing.Size(60, 60)
        Me.MainToolbar.DropDownArrows = True
        Me.MainToolbar.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainToolbar.ImageList = Me.ToolBarIcons
        Me.MainToolbar.Location = New System.Drawing.Point(0, 0)
        Me.MainToolbar.Name = "MainToolbar"
        Me.MainToolbar.ShowToolTips = True
        Me.MainToolbar.Size = New System.Drawing.Size(518, 72)
        Me.MainToolbar.TabIndex = 13
        Me.MainToolbar.Wrappable = False
        '
        'MainToolbarNew
        '
        Me.MainToolbarNew.ImageIndex = 0
        Me.MainToolbarNew.Name = "MainToolbarNew"
        Me.MainToolbarNew.ToolTipText = "Click to create a new archive."
        '
        'MainToolbarOpen
        '
        Me.MainToolbarOpen.ImageIndex = 1
        Me.MainToolbarOpen.Name = "MainToolbarOpen"
        Me.MainToolbarOpen.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.MainToolbarOpen.ToolTipText = "Click to open a file."
        '
        'MainToolbarFavourites
        '
        Me.MainToolbarFavourites.ImageIndex = 2
        Me.MainToolbarFavourites.Name = "MainToolbarFavourites"
        '
        'MainToolbarSeparator1
        '
        Me.MainToolbarSeparator1.Name = "MainToolbarSeparator1"
        Me.MainToolbarSeparator1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'MainToolbarAdd
        '
        Me.MainToolbarAdd.Enabled = False
        Me.MainToolbarAdd.ImageIndex = 3
        Me.MainToolbarAdd.Name = "MainToolbarAdd"
        Me.MainToolbarAdd.ToolTipText = "Click to add files to menu."
        '
        'MainToolbarExtract
        '
        Me.MainToolbarExtract.Enabled = False
        Me.MainToolbarExtract.ImageIndex = 4
        Me.MainToolbarExtract.Name = "MainToolbarExtract"
        Me.MainToolbarExtract.ToolTipText = "Click to extract files to a directory."
        '
        'MainToolbarDelete
        '
        Me.MainToolbarDelete.Enabled = False
        Me.MainToolbarDelete.ImageIndex = 5
        Me.MainToolbarDelete.Name = "MainToolbarDelete"
        Me.MainToolbarDelete.ToolTipText = "Click to delete files from archive."
        '
        'MainToolbarSeparator2
        '
        Me.MainToolbarSeparator2.Name = "MainToolbarSeparator2"
        Me.MainToolbarSeparator2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'MainToolbarEncrypt
        '
        Me.MainToolbarEncrypt.ImageIndex = 6
        Me.MainToolbarEncrypt.Name = "MainToolbarEncrypt"
        '
        'MainToolbarSeparator3
        '
        Me.MainToolbarSeparator3.Name = "MainToolbarSeparator3"
        Me.MainToolbarSeparator3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'MainToolbarRegister
        '
        Me.MainToolbarRegister.ImageIndex = 7
        Me.MainToolbarRegister.Name = "MainToolbarRegister"
        Me.MainToolbarRegister.ToolTipText = "Click to register your version."
        Me.MainToolbarRegister.Visible = False
        '
        'ArchiveFilesList
        '
        Me.ArchiveFilesList.AllowColumnReorder = True
        Me.ArchiveFilesList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnName, Me.ColumnType, Me.ColumnModified, Me.ColumnSize, Me.ColumnRatio, Me.ColumnPacked, Me.ColumnAttributes, Me.ColumnCRC, Me.ColumnPath})
        Me.ArchiveFilesList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ArchiveFilesList.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ArchiveFilesList.FullRowSelect = True
        Me.ArchiveFilesList.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ArchiveFilesList.LargeImageList = Me.imglFilesLargeIcons
        Me.ArchiveFilesList.Location = New System.Drawing.Point(0, 72)
        Me.ArchiveFilesList.Name = "ArchiveFilesList"
        Me.ArchiveFilesList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ArchiveFilesList.Size = New System.Drawing.Size(518, 273)
        Me.ArchiveFilesList.SmallImageList = Me.imglFilesSmallIcons
        Me.ArchiveFilesList.TabIndex = 1
        Me.ArchiveFilesList.UseCompatibleStateImageBehavior = False
        Me.ArchiveFilesList.View = System.Windows.Forms.View.Details
        '
        'ColumnName
        '
        Me.ColumnName.Text = "Name"
        Me.ColumnName.Width = 135
        '
        'ColumnType
        '
        Me.ColumnType.Text = "Type"
        Me.ColumnType.Width = 75
        '
        'ColumnModified
        '
        Me.ColumnModified.Text = "Modified"
        Me.ColumnModified.Width = 115
        '
        'ColumnSize
        '
        Me.ColumnSize.Text = "Size"
        Me.ColumnSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnSize.Width = 70
        '
        'ColumnRatio
        '
        Me.ColumnRatio.Text = "Ratio"
        Me.ColumnRatio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnRatio.Width = 45
        '
        'ColumnPacked
        '
        Me.ColumnPacked.Text = "Packed"
        Me.ColumnPacked.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnPacked.Width = 70
        '
        'ColumnAttributes
        '
        Me.ColumnAttributes.Text = "Attributes"
        '
        'ColumnCRC
        '
        Me.ColumnCRC.Text = "CRC"
        '
        'ColumnPath
        '
        Me.ColumnPath.Text = "Path"
        Me.ColumnPath.Width = 80
        '
        'tempImages
        '
        Me.tempImages.ImageStream = CType(resources.GetObject("tempImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.tempImages.TransparentColor = System.Drawing.Color.Transparent
        Me.tempImages.Images.SetKeyName(0, "")
        Me.tempImages.Images.SetKeyName(1, "")
        '
        'FilesLauncher
        '
        Me.FilesLauncher.Enabled = True
        Me.FilesLauncher.Location = New System.Drawing.Point(574, 30)
        Me.FilesLauncher.Name = "FilesLauncher"
        Me.FilesLauncher.OcxState = CType(resources.GetObject("FilesLauncher.OcxState"), System.Windows.Forms.AxHost.State)
        Me.FilesLauncher.Size = New System.Drawing.Size(24, 24)
        Me.FilesLauncher.TabIndex = 14
        Me.FilesLauncher.Visible = False
        '
        'SkinEngine1
        '
        Me.SkinEngine1.FormCaptionPosX = 40
        Me.SkinEngine1.FormCaptionPosY = 8
        Me.SkinEngine1.SerialNumber = "YOUR_SKIN_ENGINE_SERIAL_NUMBER"
        Me.SkinEngine1.SkinFile = "C:\Documents and Settings\User\My Documents\Sunisoft skins\Signs_Red.ssk"
        Me.SkinEngine1.SkinStreamMain = CType(resources.GetObject("SkinEngine1.SkinStreamMain"), System.IO.Stream)
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.ClientSize = New System.Drawing.Size(518, 367)
        Me.Controls.Add(Me.FilesLauncher)
        Me.Controls.Add(Me.ArchiveFilesList)
        Me.Controls.Add(Me.MainToolbar)
        Me.Controls.Add(Me.FileInfoPanel)
        Me.Controls.Add(Me.StatusBar)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu
        Me.MinimumSize = New System.Drawing.Size(382, 230)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LS Archiver"
        Me.FileInfoPanel.ResumeLayout(False)
        CType(Me.StatusBarInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarMainInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FilesLauncher, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
