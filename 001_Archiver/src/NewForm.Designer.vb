<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewForm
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
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnSetPassword As System.Windows.Forms.Button
    Friend WithEvents rbNoPath As System.Windows.Forms.RadioButton
    Friend WithEvents rbFullPath As System.Windows.Forms.RadioButton
    Friend WithEvents rbRelativePath As System.Windows.Forms.RadioButton
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents cbCompress As System.Windows.Forms.ComboBox
    Friend WithEvents cbEmptyFolder As System.Windows.Forms.CheckBox
    Friend WithEvents cbSystemFiles As System.Windows.Forms.CheckBox
    Friend WithEvents cbSubfolders As System.Windows.Forms.CheckBox
    Friend WithEvents tabAdd As System.Windows.Forms.TabControl
    Friend WithEvents pagSelection As System.Windows.Forms.TabPage
    Friend WithEvents grbFilePaths As System.Windows.Forms.GroupBox
    Friend WithEvents pagOptions As System.Windows.Forms.TabPage
    Friend WithEvents grbMultipleDisk As System.Windows.Forms.GroupBox
    Friend WithEvents grbAdditionalOptions As System.Windows.Forms.GroupBox
    Friend WithEvents lblCompression As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtSize As System.Windows.Forms.TextBox
    Friend WithEvents cbProfile As System.Windows.Forms.ComboBox
    Friend WithEvents lblSize As System.Windows.Forms.Label
    Friend WithEvents lblVolume As System.Windows.Forms.Label
    Friend WithEvents lblProfile As System.Windows.Forms.Label
    Friend WithEvents cboSplit As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents cbEncryptType As System.Windows.Forms.ComboBox
    Friend WithEvents ExpTree1 As ExpTreeLib.ExpTree
    Friend WithEvents lv1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeaderName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderType As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderModifyDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents sbr1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(NewForm))
        Me.tabAdd = New System.Windows.Forms.TabControl
        Me.pagSelection = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.lv1 = New System.Windows.Forms.ListView
        Me.ColumnHeaderName = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderSize = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderType = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderModifyDate = New System.Windows.Forms.ColumnHeader
        Me.ExpTree1 = New ExpTreeLib.ExpTree
        Me.grbFilePaths = New System.Windows.Forms.GroupBox
        Me.rbNoPath = New System.Windows.Forms.RadioButton
        Me.rbFullPath = New System.Windows.Forms.RadioButton
        Me.rbRelativePath = New System.Windows.Forms.RadioButton
        Me.pagOptions = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cbEncryptType = New System.Windows.Forms.ComboBox
        Me.lblType = New System.Windows.Forms.Label
        Me.btnSetPassword = New System.Windows.Forms.Button
        Me.grbMultipleDisk = New System.Windows.Forms.GroupBox
        Me.lblSize = New System.Windows.Forms.Label
        Me.txtSize = New System.Windows.Forms.TextBox
        Me.lblVolume = New System.Windows.Forms.Label
        Me.cboSplit = New System.Windows.Forms.ComboBox
        Me.grbAdditionalOptions = New System.Windows.Forms.GroupBox
        Me.cbSystemFiles = New System.Windows.Forms.CheckBox
        Me.cbSubfolders = New System.Windows.Forms.CheckBox
        Me.cbEmptyFolder = New System.Windows.Forms.CheckBox
        Me.cbProfile = New System.Windows.Forms.ComboBox
        Me.lblProfile = New System.Windows.Forms.Label
        Me.cbCompress = New System.Windows.Forms.ComboBox
        Me.lblCompression = New System.Windows.Forms.Label
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.sbr1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel
        Me.tabAdd.SuspendLayout()
        Me.pagSelection.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.grbFilePaths.SuspendLayout()
        Me.pagOptions.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grbMultipleDisk.SuspendLayout()
        Me.grbAdditionalOptions.SuspendLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabAdd
        '
        Me.tabAdd.Controls.Add(Me.pagSelection)
        Me.tabAdd.Controls.Add(Me.pagOptions)
        Me.tabAdd.HotTrack = True
        Me.tabAdd.ItemSize = New System.Drawing.Size(5, 18)
        Me.tabAdd.Location = New System.Drawing.Point(8, 8)
        Me.tabAdd.Name = "tabAdd"
        Me.tabAdd.SelectedIndex = 0
        Me.tabAdd.Size = New System.Drawing.Size(544, 352)
        Me.tabAdd.TabIndex = 2
        '
        'pagSelection
        '
        Me.pagSelection.BackColor = System.Drawing.SystemColors.ControlLight
        Me.pagSelection.Controls.Add(Me.GroupBox2)
        Me.pagSelection.Controls.Add(Me.lv1)
        Me.pagSelection.Controls.Add(Me.ExpTree1)
        Me.pagSelection.Controls.Add(Me.grbFilePaths)
        Me.pagSelection.Location = New System.Drawing.Point(4, 22)
        Me.pagSelection.Name = "pagSelection"
        Me.pagSelection.Size = New System.Drawing.Size(536, 326)
        Me.pagSelection.TabIndex = 0
        Me.pagSelection.Text = "Selection"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton4)
        Me.GroupBox2.Controls.Add(Me.RadioButton3)
        Me.GroupBox2.Controls.Add(Me.RadioButton2)
        Me.GroupBox2.Controls.Add(Me.RadioButton1)
        Me.GroupBox2.Location = New System.Drawing.Point(240, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(288, 32)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "View"
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(217, 14)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(64, 16)
        Me.RadioButton4.TabIndex = 18
        Me.RadioButton4.Text = "Details"
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(90, 13)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(81, 16)
        Me.RadioButton3.TabIndex = 17
        Me.RadioButton3.Text = "Small Icons"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(170, 14)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(40, 16)
        Me.RadioButton2.TabIndex = 16
        Me.RadioButton2.Text = "List"
        '
        'RadioButton1
        '
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(6, 12)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(86, 16)
        Me.RadioButton1.TabIndex = 15
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Large Icons"
        '
        'lv1
        '
        Me.lv1.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lv1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeaderName, Me.ColumnHeaderSize, Me.ColumnHeaderType, Me.ColumnHeaderModifyDate})
        Me.lv1.Location = New System.Drawing.Point(240, 40)
        Me.lv1.Name = "lv1"
        Me.lv1.Size = New System.Drawing.Size(288, 224)
        Me.lv1.TabIndex = 10
        '
        'ColumnHeaderName
        '
        Me.ColumnHeaderName.Text = "Name"
        Me.ColumnHeaderName.Width = 180
        '
        'ColumnHeaderSize
        '
        Me.ColumnHeaderSize.Text = "Size"
        Me.ColumnHeaderSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeaderSize.Width = 80
        '
        'ColumnHeaderType
        '
        Me.ColumnHeaderType.Text = "Type"
        Me.ColumnHeaderType.Width = 100
        '
        'ColumnHeaderModifyDate
        '
        Me.ColumnHeaderModifyDate.Text = "Modified"
        Me.ColumnHeaderModifyDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeaderModifyDate.Width = 80
        '
        'ExpTree1
        '
        Me.ExpTree1.Location = New System.Drawing.Point(8, 7)
        Me.ExpTree1.Name = "ExpTree1"
        Me.ExpTree1.Size = New System.Drawing.Size(224, 256)
        Me.ExpTree1.StartUpDirectory = ExpTreeLib.ExpTree.StartDir.Desktop
        Me.ExpTree1.TabIndex = 8
        '
        'grbFilePaths
        '
        Me.grbFilePaths.Controls.Add(Me.rbNoPath)
        Me.grbFilePaths.Controls.Add(Me.rbFullPath)
        Me.grbFilePaths.Controls.Add(Me.rbRelativePath)
        Me.grbFilePaths.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grbFilePaths.Location = New System.Drawing.Point(8, 274)
        Me.grbFilePaths.Name = "grbFilePaths"
        Me.grbFilePaths.Size = New System.Drawing.Size(520, 40)
        Me.grbFilePaths.TabIndex = 7
        Me.grbFilePaths.TabStop = False
        Me.grbFilePaths.Text = "File Paths"
        '
        'rbNoPath
        '
        Me.rbNoPath.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbNoPath.Location = New System.Drawing.Point(355, 17)
        Me.rbNoPath.Name = "rbNoPath"
        Me.rbNoPath.Size = New System.Drawing.Size(121, 16)
        Me.rbNoPath.TabIndex = 2
        Me.rbNoPath.Text = "Do not store paths"
        '
        'rbFullPath
        '
        Me.rbFullPath.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbFullPath.Location = New System.Drawing.Point(198, 17)
        Me.rbFullPath.Name = "rbFullPath"
        Me.rbFullPath.Size = New System.Drawing.Size(104, 16)
        Me.rbFullPath.TabIndex = 1
        Me.rbFullPath.Text = "Store full paths"
        '
        'rbRelativePath
        '
        Me.rbRelativePath.Checked = True
        Me.rbRelativePath.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbRelativePath.Location = New System.Drawing.Point(8, 17)
        Me.rbRelativePath.Name = "rbRelativePath"
        Me.rbRelativePath.Size = New System.Drawing.Size(136, 16)
        Me.rbRelativePath.TabIndex = 0
        Me.rbRelativePath.TabStop = True
        Me.rbRelativePath.Text = "Store relative paths"
        '
        'pagOptions
        '
        Me.pagOptions.BackColor = System.Drawing.SystemColors.ControlLight
        Me.pagOptions.Controls.Add(Me.GroupBox1)
        Me.pagOptions.Controls.Add(Me.grbMultipleDisk)
        Me.pagOptions.Controls.Add(Me.grbAdditionalOptions)
        Me.pagOptions.Controls.Add(Me.cbProfile)
        Me.pagOptions.Controls.Add(Me.lblProfile)
        Me.pagOptions.Controls.Add(Me.cbCompress)
        Me.pagOptions.Controls.Add(Me.lblCompression)
        Me.pagOptions.Location = New System.Drawing.Point(4, 22)
        Me.pagOptions.Name = "pagOptions"
        Me.pagOptions.Size = New System.Drawing.Size(536, 326)
        Me.pagOptions.TabIndex = 1
        Me.pagOptions.Text = "Options"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbEncryptType)
        Me.GroupBox1.Controls.Add(Me.lblType)
        Me.GroupBox1.Controls.Add(Me.btnSetPassword)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(263, 168)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(256, 120)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ZIP Encryption"
        '
        'cbEncryptType
        '
        Me.cbEncryptType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEncryptType.Enabled = False
        Me.cbEncryptType.Items.AddRange(New Object() {"Disabled", "emAES2_128", "emAES2_192", "emAES2_256", "emZIP_v2"})
        Me.cbEncryptType.Location = New System.Drawing.Point(41, 42)
        Me.cbEncryptType.Name = "cbEncryptType"
        Me.cbEncryptType.Size = New System.Drawing.Size(136, 21)
        Me.cbEncryptType.TabIndex = 10
        '
        'lblType
        '
        Me.lblType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblType.Location = New System.Drawing.Point(8, 46)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(32, 16)
        Me.lblType.TabIndex = 9
        Me.lblType.Text = "Type:"
        '
        'btnSetPassword
        '
        Me.btnSetPassword.Enabled = False
        Me.btnSetPassword.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSetPassword.Location = New System.Drawing.Point(40, 84)
        Me.btnSetPassword.Name = "btnSetPassword"
        Me.btnSetPassword.Size = New System.Drawing.Size(136, 23)
        Me.btnSetPassword.TabIndex = 8
        Me.btnSetPassword.Text = "SetPassword"
        '
        'grbMultipleDisk
        '
        Me.grbMultipleDisk.Controls.Add(Me.lblSize)
        Me.grbMultipleDisk.Controls.Add(Me.txtSize)
        Me.grbMultipleDisk.Controls.Add(Me.lblVolume)
        Me.grbMultipleDisk.Controls.Add(Me.cboSplit)
        Me.grbMultipleDisk.Location = New System.Drawing.Point(262, 70)
        Me.grbMultipleDisk.Name = "grbMultipleDisk"
        Me.grbMultipleDisk.Size = New System.Drawing.Size(256, 88)
        Me.grbMultipleDisk.TabIndex = 7
        Me.grbMultipleDisk.TabStop = False
        Me.grbMultipleDisk.Text = "Multiple Disk Spanning"
        '
        'lblSize
        '
        Me.lblSize.Location = New System.Drawing.Point(204, 55)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(40, 16)
        Me.lblSize.TabIndex = 3
        Me.lblSize.Text = "KBytes"
        '
        'txtSize
        '
        Me.txtSize.Enabled = False
        Me.txtSize.Location = New System.Drawing.Point(123, 56)
        Me.txtSize.MaxLength = 6
        Me.txtSize.Name = "txtSize"
        Me.txtSize.Size = New System.Drawing.Size(64, 20)
        Me.txtSize.TabIndex = 2
        Me.txtSize.Text = "1400"
        '
        'lblVolume
        '
        Me.lblVolume.Location = New System.Drawing.Point(8, 56)
        Me.lblVolume.Name = "lblVolume"
        Me.lblVolume.Size = New System.Drawing.Size(100, 16)
        Me.lblVolume.TabIndex = 1
        Me.lblVolume.Text = "Max. volume size:"
        '
        'cboSplit
        '
        Me.cboSplit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSplit.Enabled = False
        Me.cboSplit.Items.AddRange(New Object() {"1 MB", "1.2 MB", "1.4 MB", "2.8 MB", "100 MB", "200 MB", "650 MB", "700 MB", "Custom", "No spanning"})
        Me.cboSplit.Location = New System.Drawing.Point(8, 23)
        Me.cboSplit.Name = "cboSplit"
        Me.cboSplit.Size = New System.Drawing.Size(240, 21)
        Me.cboSplit.TabIndex = 0
        '
        'grbAdditionalOptions
        '
        Me.grbAdditionalOptions.Controls.Add(Me.cbSystemFiles)
        Me.grbAdditionalOptions.Controls.Add(Me.cbSubfolders)
        Me.grbAdditionalOptions.Controls.Add(Me.cbEmptyFolder)
        Me.grbAdditionalOptions.Location = New System.Drawing.Point(8, 70)
        Me.grbAdditionalOptions.Name = "grbAdditionalOptions"
        Me.grbAdditionalOptions.Size = New System.Drawing.Size(232, 88)
        Me.grbAdditionalOptions.TabIndex = 6
        Me.grbAdditionalOptions.TabStop = False
        Me.grbAdditionalOptions.Text = "Additional Options"
        '
        'cbSystemFiles
        '
        Me.cbSystemFiles.Checked = True
        Me.cbSystemFiles.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSystemFiles.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbSystemFiles.Location = New System.Drawing.Point(8, 16)
        Me.cbSystemFiles.Name = "cbSystemFiles"
        Me.cbSystemFiles.Size = New System.Drawing.Size(200, 16)
        Me.cbSystemFiles.TabIndex = 0
        Me.cbSystemFiles.Text = "Include system and hidden file"
        '
        'cbSubfolders
        '
        Me.cbSubfolders.Checked = True
        Me.cbSubfolders.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSubfolders.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbSubfolders.Location = New System.Drawing.Point(8, 40)
        Me.cbSubfolders.Name = "cbSubfolders"
        Me.cbSubfolders.Size = New System.Drawing.Size(136, 16)
        Me.cbSubfolders.TabIndex = 7
        Me.cbSubfolders.Text = "Include subfolders"
        '
        'cbEmptyFolder
        '
        Me.cbEmptyFolder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbEmptyFolder.Location = New System.Drawing.Point(8, 64)
        Me.cbEmptyFolder.Name = "cbEmptyFolder"
        Me.cbEmptyFolder.Size = New System.Drawing.Size(160, 16)
        Me.cbEmptyFolder.TabIndex = 8
        Me.cbEmptyFolder.Text = "Include empty directories"
        '
        'cbProfile
        '
        Me.cbProfile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProfile.Location = New System.Drawing.Point(263, 33)
        Me.cbProfile.Name = "cbProfile"
        Me.cbProfile.Size = New System.Drawing.Size(249, 21)
        Me.cbProfile.TabIndex = 5
        '
        'lblProfile
        '
        Me.lblProfile.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblProfile.Location = New System.Drawing.Point(479, 5)
        Me.lblProfile.Name = "lblProfile"
        Me.lblProfile.Size = New System.Drawing.Size(40, 23)
        Me.lblProfile.TabIndex = 4
        Me.lblProfile.Text = "Profile:"
        Me.lblProfile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbCompress
        '
        Me.cbCompress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCompress.Location = New System.Drawing.Point(87, 32)
        Me.cbCompress.Name = "cbCompress"
        Me.cbCompress.Size = New System.Drawing.Size(153, 21)
        Me.cbCompress.TabIndex = 3
        '
        'lblCompression
        '
        Me.lblCompression.Location = New System.Drawing.Point(11, 34)
        Me.lblCompression.Name = "lblCompression"
        Me.lblCompression.Size = New System.Drawing.Size(80, 23)
        Me.lblCompression.TabIndex = 2
        Me.lblCompression.Text = "Compression:"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(376, 368)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 24)
        Me.btnAdd.TabIndex = 4
        Me.btnAdd.Text = "Add"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(477, 368)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'sbr1
        '
        Me.sbr1.Location = New System.Drawing.Point(0, 398)
        Me.sbr1.Name = "sbr1"
        Me.sbr1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel2})
        Me.sbr1.ShowPanels = True
        Me.sbr1.Size = New System.Drawing.Size(560, 17)
        Me.sbr1.TabIndex = 6
        Me.sbr1.Text = "Ready"
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.Width = 350
        '
        'StatusBarPanel2
        '
        Me.StatusBarPanel2.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel2.Width = 194
        '
        'NewForm
        '
        Me.AcceptButton = Me.btnAdd
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(560, 415)
        Me.Controls.Add(Me.sbr1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.tabAdd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NewForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add"
        Me.tabAdd.ResumeLayout(False)
        Me.pagSelection.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.grbFilePaths.ResumeLayout(False)
        Me.pagOptions.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.grbMultipleDisk.ResumeLayout(False)
        Me.grbAdditionalOptions.ResumeLayout(False)
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
