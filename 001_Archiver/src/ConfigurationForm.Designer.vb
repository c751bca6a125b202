Partial Class ConfigurationForm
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
    Friend WithEvents tabConfig As System.Windows.Forms.TabControl
    Friend WithEvents pagView As System.Windows.Forms.TabPage
    Friend WithEvents pagFormats As System.Windows.Forms.TabPage
    Friend WithEvents pagProfiles As System.Windows.Forms.TabPage
    Friend WithEvents lblColumns As System.Windows.Forms.Label
    Friend WithEvents clbColumns As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkGrid As System.Windows.Forms.CheckBox
    Friend WithEvents chkFullRow As System.Windows.Forms.CheckBox
    Friend WithEvents chkFolders As System.Windows.Forms.CheckBox
    Friend WithEvents chkToolBar As System.Windows.Forms.CheckBox
    Friend WithEvents chkStatusBar As System.Windows.Forms.CheckBox
    Friend WithEvents lblToolBarPos As System.Windows.Forms.Label
    Friend WithEvents cmbToolBarPos As System.Windows.Forms.ComboBox
    Friend WithEvents lblView As System.Windows.Forms.Label
    Friend WithEvents cmbView As System.Windows.Forms.ComboBox
    Friend WithEvents lblFont As System.Windows.Forms.Label
    Friend WithEvents btnFont As System.Windows.Forms.Button
    Friend WithEvents lblFormats As System.Windows.Forms.Label
    Friend WithEvents clbFormats As System.Windows.Forms.CheckedListBox
    Friend WithEvents lstProfiles As System.Windows.Forms.ListBox
    Friend WithEvents btnDeleteProfile As System.Windows.Forms.Button
    Friend WithEvents lblProfileName As System.Windows.Forms.Label
    Friend WithEvents txtProfileName As System.Windows.Forms.TextBox
    Friend WithEvents lblProfileType As System.Windows.Forms.Label
    Friend WithEvents cmbProfileType As System.Windows.Forms.ComboBox
    Friend WithEvents lblProfileCompress As System.Windows.Forms.Label
    Friend WithEvents cmbProfileCompress As System.Windows.Forms.ComboBox
    Friend WithEvents chkShFile As System.Windows.Forms.CheckBox
    Friend WithEvents chkSubFolders As System.Windows.Forms.CheckBox
    Friend WithEvents chkEmptyDir As System.Windows.Forms.CheckBox
    Friend WithEvents lblSplit As System.Windows.Forms.Label
    Friend WithEvents cmbSplit As System.Windows.Forms.ComboBox
    Friend WithEvents lblSize As System.Windows.Forms.Label
    Friend WithEvents txtSize As System.Windows.Forms.TextBox
    Friend WithEvents btnSaveProfile As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.tabConfig = New System.Windows.Forms.TabControl
        Me.pagView = New System.Windows.Forms.TabPage
        Me.pagFormats = New System.Windows.Forms.TabPage
        Me.pagProfiles = New System.Windows.Forms.TabPage
        Me.lblColumns = New System.Windows.Forms.Label
        Me.clbColumns = New System.Windows.Forms.CheckedListBox
        Me.chkGrid = New System.Windows.Forms.CheckBox
        Me.chkFullRow = New System.Windows.Forms.CheckBox
        Me.chkFolders = New System.Windows.Forms.CheckBox
        Me.chkToolBar = New System.Windows.Forms.CheckBox
        Me.chkStatusBar = New System.Windows.Forms.CheckBox
        Me.lblToolBarPos = New System.Windows.Forms.Label
        Me.cmbToolBarPos = New System.Windows.Forms.ComboBox
        Me.lblView = New System.Windows.Forms.Label
        Me.cmbView = New System.Windows.Forms.ComboBox
        Me.lblFont = New System.Windows.Forms.Label
        Me.btnFont = New System.Windows.Forms.Button
        Me.lblFormats = New System.Windows.Forms.Label
        Me.clbFormats = New System.Windows.Forms.CheckedListBox
        Me.lstProfiles = New System.Windows.Forms.ListBox
        Me.btnDeleteProfile = New System.Windows.Forms.Button
        Me.lblProfileName = New System.Windows.Forms.Label
        Me.txtProfileName = New System.Windows.Forms.TextBox
        Me.lblProfileType = New System.Windows.Forms.Label
        Me.cmbProfileType = New System.Windows.Forms.ComboBox
        Me.lblProfileCompress = New System.Windows.Forms.Label
        Me.cmbProfileCompress = New System.Windows.Forms.ComboBox
        Me.chkShFile = New System.Windows.Forms.CheckBox
        Me.chkSubFolders = New System.Windows.Forms.CheckBox
        Me.chkEmptyDir = New System.Windows.Forms.CheckBox
        Me.lblSplit = New System.Windows.Forms.Label
        Me.cmbSplit = New System.Windows.Forms.ComboBox
        Me.lblSize = New System.Windows.Forms.Label
        Me.txtSize = New System.Windows.Forms.TextBox
        Me.btnSaveProfile = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.tabConfig.SuspendLayout()
        Me.pagView.SuspendLayout()
        Me.pagFormats.SuspendLayout()
        Me.pagProfiles.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabConfig
        '
        Me.tabConfig.Controls.Add(Me.pagView)
        Me.tabConfig.Controls.Add(Me.pagFormats)
        Me.tabConfig.Controls.Add(Me.pagProfiles)
        Me.tabConfig.Location = New System.Drawing.Point(8, 8)
        Me.tabConfig.Name = "tabConfig"
        Me.tabConfig.Size = New System.Drawing.Size(432, 304)
        Me.tabConfig.TabIndex = 0
        '
        'pagView
        '
        Me.pagView.Controls.Add(Me.lblColumns)
        Me.pagView.Controls.Add(Me.clbColumns)
        Me.pagView.Controls.Add(Me.chkGrid)
        Me.pagView.Controls.Add(Me.chkFullRow)
        Me.pagView.Controls.Add(Me.chkFolders)
        Me.pagView.Controls.Add(Me.chkToolBar)
        Me.pagView.Controls.Add(Me.chkStatusBar)
        Me.pagView.Controls.Add(Me.lblToolBarPos)
        Me.pagView.Controls.Add(Me.cmbToolBarPos)
        Me.pagView.Controls.Add(Me.lblView)
        Me.pagView.Controls.Add(Me.cmbView)
        Me.pagView.Controls.Add(Me.lblFont)
        Me.pagView.Controls.Add(Me.btnFont)
        Me.pagView.Location = New System.Drawing.Point(4, 22)
        Me.pagView.Name = "pagView"
        Me.pagView.Size = New System.Drawing.Size(424, 278)
        Me.pagView.TabIndex = 0
        Me.pagView.Text = "View"
        '
        'pagFormats
        '
        Me.pagFormats.Controls.Add(Me.lblFormats)
        Me.pagFormats.Controls.Add(Me.clbFormats)
        Me.pagFormats.Location = New System.Drawing.Point(4, 22)
        Me.pagFormats.Name = "pagFormats"
        Me.pagFormats.Size = New System.Drawing.Size(424, 278)
        Me.pagFormats.TabIndex = 1
        Me.pagFormats.Text = "File Types"
        '
        'pagProfiles
        '
        Me.pagProfiles.Controls.Add(Me.lstProfiles)
        Me.pagProfiles.Controls.Add(Me.btnDeleteProfile)
        Me.pagProfiles.Controls.Add(Me.lblProfileName)
        Me.pagProfiles.Controls.Add(Me.txtProfileName)
        Me.pagProfiles.Controls.Add(Me.lblProfileType)
        Me.pagProfiles.Controls.Add(Me.cmbProfileType)
        Me.pagProfiles.Controls.Add(Me.lblProfileCompress)
        Me.pagProfiles.Controls.Add(Me.cmbProfileCompress)
        Me.pagProfiles.Controls.Add(Me.chkShFile)
        Me.pagProfiles.Controls.Add(Me.chkSubFolders)
        Me.pagProfiles.Controls.Add(Me.chkEmptyDir)
        Me.pagProfiles.Controls.Add(Me.lblSplit)
        Me.pagProfiles.Controls.Add(Me.cmbSplit)
        Me.pagProfiles.Controls.Add(Me.lblSize)
        Me.pagProfiles.Controls.Add(Me.txtSize)
        Me.pagProfiles.Controls.Add(Me.btnSaveProfile)
        Me.pagProfiles.Location = New System.Drawing.Point(4, 22)
        Me.pagProfiles.Name = "pagProfiles"
        Me.pagProfiles.Size = New System.Drawing.Size(424, 278)
        Me.pagProfiles.TabIndex = 2
        Me.pagProfiles.Text = "Profiles"
        '
        'lblColumns
        '
        Me.lblColumns.Location = New System.Drawing.Point(8, 8)
        Me.lblColumns.Name = "lblColumns"
        Me.lblColumns.Size = New System.Drawing.Size(160, 16)
        Me.lblColumns.TabIndex = 0
        Me.lblColumns.Text = "Columns:"
        '
        'clbColumns
        '
Me.clbColumns.CheckOnClick = True
Me.clbColumns.Items.AddRange(New Object() {"Type", "Modified", "Size", "Ratio", "Packed", "Attributes", "CRC", "Path"})
        Me.clbColumns.Location = New System.Drawing.Point(8, 26)
        Me.clbColumns.Name = "clbColumns"
        Me.clbColumns.Size = New System.Drawing.Size(160, 148)
        Me.clbColumns.TabIndex = 1
        '
        'chkGrid
        '
        Me.chkGrid.Location = New System.Drawing.Point(8, 184)
        Me.chkGrid.Name = "chkGrid"
        Me.chkGrid.Size = New System.Drawing.Size(180, 20)
        Me.chkGrid.TabIndex = 2
        Me.chkGrid.Text = "Show grid lines"
        '
        'chkFullRow
        '
        Me.chkFullRow.Location = New System.Drawing.Point(8, 208)
        Me.chkFullRow.Name = "chkFullRow"
        Me.chkFullRow.Size = New System.Drawing.Size(180, 20)
        Me.chkFullRow.TabIndex = 3
        Me.chkFullRow.Text = "Full row select"
        '
        'chkFolders
        '
        Me.chkFolders.Location = New System.Drawing.Point(8, 232)
        Me.chkFolders.Name = "chkFolders"
        Me.chkFolders.Size = New System.Drawing.Size(200, 20)
        Me.chkFolders.TabIndex = 4
        Me.chkFolders.Text = "Show folders in archives"
        '
        'chkToolBar
        '
        Me.chkToolBar.Location = New System.Drawing.Point(200, 8)
        Me.chkToolBar.Name = "chkToolBar"
        Me.chkToolBar.Size = New System.Drawing.Size(200, 20)
        Me.chkToolBar.TabIndex = 5
        Me.chkToolBar.Text = "Show tool bar"
        '
        'chkStatusBar
        '
        Me.chkStatusBar.Location = New System.Drawing.Point(200, 32)
        Me.chkStatusBar.Name = "chkStatusBar"
        Me.chkStatusBar.Size = New System.Drawing.Size(200, 20)
        Me.chkStatusBar.TabIndex = 6
        Me.chkStatusBar.Text = "Show status bar"
        '
        'lblToolBarPos
        '
        Me.lblToolBarPos.Location = New System.Drawing.Point(200, 64)
        Me.lblToolBarPos.Name = "lblToolBarPos"
        Me.lblToolBarPos.Size = New System.Drawing.Size(200, 16)
        Me.lblToolBarPos.TabIndex = 7
        Me.lblToolBarPos.Text = "Tool bar position:"
        '
        'cmbToolBarPos
        '
Me.cmbToolBarPos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.cmbToolBarPos.Items.AddRange(New Object() {"Top", "Bottom", "Left", "Right"})
        Me.cmbToolBarPos.Location = New System.Drawing.Point(200, 82)
        Me.cmbToolBarPos.Name = "cmbToolBarPos"
        Me.cmbToolBarPos.Size = New System.Drawing.Size(200, 21)
        Me.cmbToolBarPos.TabIndex = 8
        '
        'lblView
        '
        Me.lblView.Location = New System.Drawing.Point(200, 112)
        Me.lblView.Name = "lblView"
        Me.lblView.Size = New System.Drawing.Size(200, 16)
        Me.lblView.TabIndex = 9
        Me.lblView.Text = "Files shown as:"
        '
        'cmbView
        '
Me.cmbView.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.cmbView.Items.AddRange(New Object() {"Large icons", "Small icons", "List", "Details"})
        Me.cmbView.Location = New System.Drawing.Point(200, 130)
        Me.cmbView.Name = "cmbView"
        Me.cmbView.Size = New System.Drawing.Size(200, 21)
        Me.cmbView.TabIndex = 10
        '
        'lblFont
        '
        Me.lblFont.Location = New System.Drawing.Point(200, 164)
        Me.lblFont.Name = "lblFont"
        Me.lblFont.Size = New System.Drawing.Size(200, 32)
        Me.lblFont.TabIndex = 11
        Me.lblFont.Text = "Font:"
        '
        'btnFont
        '
        Me.btnFont.Location = New System.Drawing.Point(200, 200)
        Me.btnFont.Name = "btnFont"
        Me.btnFont.Size = New System.Drawing.Size(96, 23)
        Me.btnFont.TabIndex = 12
        Me.btnFont.Text = "&Font..."
        '
        'lblFormats
        '
        Me.lblFormats.Location = New System.Drawing.Point(8, 8)
        Me.lblFormats.Name = "lblFormats"
        Me.lblFormats.Size = New System.Drawing.Size(400, 16)
        Me.lblFormats.TabIndex = 0
        Me.lblFormats.Text = "Open these archives with LS Archiver:"
        '
        'clbFormats
        '
Me.clbFormats.CheckOnClick = True
Me.clbFormats.Items.AddRange(New Object() {"zip", "rar", "cab", "ace", "arj", "arc", "tar", "lha", "lzh", "jar", "bh", "zoo", "lse", "gz"})
        Me.clbFormats.Location = New System.Drawing.Point(8, 26)
        Me.clbFormats.Name = "clbFormats"
        Me.clbFormats.Size = New System.Drawing.Size(200, 244)
        Me.clbFormats.TabIndex = 1
        '
        'lstProfiles
        '
        Me.lstProfiles.Location = New System.Drawing.Point(8, 8)
        Me.lstProfiles.Name = "lstProfiles"
        Me.lstProfiles.Size = New System.Drawing.Size(136, 228)
        Me.lstProfiles.TabIndex = 0
        '
        'btnDeleteProfile
        '
        Me.btnDeleteProfile.Location = New System.Drawing.Point(8, 244)
        Me.btnDeleteProfile.Name = "btnDeleteProfile"
        Me.btnDeleteProfile.Size = New System.Drawing.Size(136, 23)
        Me.btnDeleteProfile.TabIndex = 1
        Me.btnDeleteProfile.Text = "&Delete"
        '
        'lblProfileName
        '
        Me.lblProfileName.Location = New System.Drawing.Point(152, 12)
        Me.lblProfileName.Name = "lblProfileName"
        Me.lblProfileName.Size = New System.Drawing.Size(88, 16)
        Me.lblProfileName.TabIndex = 2
        Me.lblProfileName.Text = "Name:"
        '
        'txtProfileName
        '
        Me.txtProfileName.Location = New System.Drawing.Point(240, 8)
        Me.txtProfileName.Name = "txtProfileName"
        Me.txtProfileName.Size = New System.Drawing.Size(176, 21)
        Me.txtProfileName.TabIndex = 3
        '
        'lblProfileType
        '
        Me.lblProfileType.Location = New System.Drawing.Point(152, 40)
        Me.lblProfileType.Name = "lblProfileType"
        Me.lblProfileType.Size = New System.Drawing.Size(88, 16)
        Me.lblProfileType.TabIndex = 4
        Me.lblProfileType.Text = "Archive type:"
        '
        'cmbProfileType
        '
Me.cmbProfileType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.cmbProfileType.Items.AddRange(New Object() {"Zip", "Bh", "Lha", "Cab", "Tar", "Gz", "Jar"})
        Me.cmbProfileType.Location = New System.Drawing.Point(240, 36)
        Me.cmbProfileType.Name = "cmbProfileType"
        Me.cmbProfileType.Size = New System.Drawing.Size(176, 21)
        Me.cmbProfileType.TabIndex = 5
        '
        'lblProfileCompress
        '
        Me.lblProfileCompress.Location = New System.Drawing.Point(152, 68)
        Me.lblProfileCompress.Name = "lblProfileCompress"
        Me.lblProfileCompress.Size = New System.Drawing.Size(88, 16)
        Me.lblProfileCompress.TabIndex = 6
        Me.lblProfileCompress.Text = "Compression:"
        '
        'cmbProfileCompress
        '
Me.cmbProfileCompress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProfileCompress.Location = New System.Drawing.Point(240, 64)
        Me.cmbProfileCompress.Name = "cmbProfileCompress"
        Me.cmbProfileCompress.Size = New System.Drawing.Size(176, 21)
        Me.cmbProfileCompress.TabIndex = 7
        '
        'chkShFile
        '
        Me.chkShFile.Location = New System.Drawing.Point(152, 96)
        Me.chkShFile.Name = "chkShFile"
        Me.chkShFile.Size = New System.Drawing.Size(264, 20)
        Me.chkShFile.TabIndex = 8
        Me.chkShFile.Text = "Include system and hidden files"
        '
        'chkSubFolders
        '
        Me.chkSubFolders.Location = New System.Drawing.Point(152, 120)
        Me.chkSubFolders.Name = "chkSubFolders"
        Me.chkSubFolders.Size = New System.Drawing.Size(264, 20)
        Me.chkSubFolders.TabIndex = 9
        Me.chkSubFolders.Text = "Include subfolders"
        '
        'chkEmptyDir
        '
        Me.chkEmptyDir.Location = New System.Drawing.Point(152, 144)
        Me.chkEmptyDir.Name = "chkEmptyDir"
        Me.chkEmptyDir.Size = New System.Drawing.Size(264, 20)
        Me.chkEmptyDir.TabIndex = 10
        Me.chkEmptyDir.Text = "Store empty folders"
        '
        'lblSplit
        '
        Me.lblSplit.Location = New System.Drawing.Point(152, 176)
        Me.lblSplit.Name = "lblSplit"
        Me.lblSplit.Size = New System.Drawing.Size(88, 16)
        Me.lblSplit.TabIndex = 11
        Me.lblSplit.Text = "Split:"
        '
        'cmbSplit
        '
Me.cmbSplit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.cmbSplit.Items.AddRange(New Object() {"1 MB", "1.2 MB", "1.4 MB", "2.8 MB", "100 MB", "200 MB", "650 MB", "700 MB", "Custom", "No spanning"})
        Me.cmbSplit.Location = New System.Drawing.Point(240, 172)
        Me.cmbSplit.Name = "cmbSplit"
        Me.cmbSplit.Size = New System.Drawing.Size(176, 21)
        Me.cmbSplit.TabIndex = 12
        '
        'lblSize
        '
        Me.lblSize.Location = New System.Drawing.Point(152, 204)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(88, 16)
        Me.lblSize.TabIndex = 13
        Me.lblSize.Text = "Size (KB):"
        '
        'txtSize
        '
        Me.txtSize.Location = New System.Drawing.Point(240, 200)
        Me.txtSize.Name = "txtSize"
        Me.txtSize.Size = New System.Drawing.Size(176, 21)
        Me.txtSize.TabIndex = 14
        '
        'btnSaveProfile
        '
        Me.btnSaveProfile.Location = New System.Drawing.Point(320, 244)
        Me.btnSaveProfile.Name = "btnSaveProfile"
        Me.btnSaveProfile.Size = New System.Drawing.Size(96, 23)
        Me.btnSaveProfile.TabIndex = 15
        Me.btnSaveProfile.Text = "&Save profile"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(264, 320)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(80, 23)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "&Ok"
        '
        'btnCancel
        '
Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(352, 320)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Cancel"
        '
        'ConfigurationForm
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(448, 351)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.tabConfig)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ConfigurationForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configuration"
        Me.tabConfig.ResumeLayout(False)
        Me.pagView.ResumeLayout(False)
        Me.pagFormats.ResumeLayout(False)
        Me.pagProfiles.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
