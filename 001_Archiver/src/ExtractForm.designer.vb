<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExtractForm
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

    Friend WithEvents cboPath As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ZipTv As AxZTVXSuite.AxZipTVX
    Friend WithEvents bExtract As System.Windows.Forms.Button
    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents rbSelectedFiles As System.Windows.Forms.RadioButton
    Friend WithEvents rbAllFiles As System.Windows.Forms.RadioButton
    Friend WithEvents rbByFilter As System.Windows.Forms.RadioButton
    Friend WithEvents tbFilter As System.Windows.Forms.TextBox
    Friend WithEvents cbOverwrite As System.Windows.Forms.CheckBox
    Friend WithEvents lbExtractTo As System.Windows.Forms.Label
    Friend WithEvents lbDrives As System.Windows.Forms.Label
    Friend WithEvents FolderTree As ExpTreeLib.ExpTree
    Friend WithEvents cbOpenFolder As System.Windows.Forms.CheckBox
    Friend WithEvents btnNew As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ExtractForm))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lbExtractTo = New System.Windows.Forms.Label()
        Me.cboPath = New System.Windows.Forms.ComboBox()
        Me.bExtract = New System.Windows.Forms.Button()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tbFilter = New System.Windows.Forms.TextBox()
        Me.rbSelectedFiles = New System.Windows.Forms.RadioButton()
        Me.rbAllFiles = New System.Windows.Forms.RadioButton()
        Me.rbByFilter = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cbOverwrite = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.cbOpenFolder = New System.Windows.Forms.CheckBox()
        Me.lbDrives = New System.Windows.Forms.Label()
        Me.ZipTv = New AxZTVXSuite.AxZipTVX()
        Me.FolderTree = New ExpTreeLib.ExpTree()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.ZipTv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'lbExtractTo
        '
        Me.lbExtractTo.Location = New System.Drawing.Point(16, 8)
        Me.lbExtractTo.Name = "lbExtractTo"
        Me.lbExtractTo.Size = New System.Drawing.Size(64, 16)
        Me.lbExtractTo.TabIndex = 0
        Me.lbExtractTo.Text = "Extract to:"
        '
        'cboPath
        '
        Me.cboPath.Items.AddRange(New Object() {"C:\Extract\"})
        Me.cboPath.Location = New System.Drawing.Point(8, 24)
        Me.cboPath.Name = "cboPath"
        Me.cboPath.Size = New System.Drawing.Size(464, 21)
        Me.cboPath.TabIndex = 1
        '
        'bExtract
        '
        Me.bExtract.Location = New System.Drawing.Point(8, 296)
        Me.bExtract.Name = "bExtract"
        Me.bExtract.Size = New System.Drawing.Size(72, 24)
        Me.bExtract.TabIndex = 3
        Me.bExtract.Text = "Extract"
        '
        'bCancel
        '
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Location = New System.Drawing.Point(88, 296)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(72, 24)
        Me.bCancel.TabIndex = 4
        Me.bCancel.Text = "Cancel"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tbFilter)
        Me.GroupBox1.Controls.Add(Me.rbSelectedFiles)
        Me.GroupBox1.Controls.Add(Me.rbAllFiles)
        Me.GroupBox1.Controls.Add(Me.rbByFilter)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 56)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(208, 88)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Files"
        '
        'tbFilter
        '
        Me.tbFilter.Location = New System.Drawing.Point(72, 65)
        Me.tbFilter.Name = "tbFilter"
        Me.tbFilter.Size = New System.Drawing.Size(120, 21)
        Me.tbFilter.TabIndex = 10
        Me.tbFilter.Text = ""
        '
        'rbSelectedFiles
        '
        Me.rbSelectedFiles.Location = New System.Drawing.Point(8, 15)
        Me.rbSelectedFiles.Name = "rbSelectedFiles"
        Me.rbSelectedFiles.TabIndex = 0
        Me.rbSelectedFiles.Text = "Selected files"
        '
        'rbAllFiles
        '
        Me.rbAllFiles.Checked = True
        Me.rbAllFiles.Location = New System.Drawing.Point(8, 38)
        Me.rbAllFiles.Name = "rbAllFiles"
        Me.rbAllFiles.TabIndex = 8
        Me.rbAllFiles.TabStop = True
        Me.rbAllFiles.Text = "All files"
        '
        'rbByFilter
        '
        Me.rbByFilter.Location = New System.Drawing.Point(8, 62)
        Me.rbByFilter.Name = "rbByFilter"
        Me.rbByFilter.TabIndex = 9
        Me.rbByFilter.Text = "By filter:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cbOverwrite)
        Me.GroupBox2.Controls.Add(Me.CheckBox2)
        Me.GroupBox2.Controls.Add(Me.cbOpenFolder)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 152)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(208, 88)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Options"
        '
        'cbOverwrite
        '
        Me.cbOverwrite.Checked = True
        Me.cbOverwrite.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbOverwrite.Location = New System.Drawing.Point(8, 14)
        Me.cbOverwrite.Name = "cbOverwrite"
        Me.cbOverwrite.Size = New System.Drawing.Size(168, 24)
        Me.cbOverwrite.TabIndex = 0
        Me.cbOverwrite.Text = "Overwrite existing files"
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(8, 38)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(176, 24)
        Me.CheckBox2.TabIndex = 9
        Me.CheckBox2.Text = "Do not extract pathnames"
        '
        'cbOpenFolder
        '
        Me.cbOpenFolder.Location = New System.Drawing.Point(8, 62)
        Me.cbOpenFolder.Name = "cbOpenFolder"
        Me.cbOpenFolder.Size = New System.Drawing.Size(184, 24)
        Me.cbOpenFolder.TabIndex = 9
        Me.cbOpenFolder.Text = "Open folder after extraction"
        '
        'lbDrives
        '
        Me.lbDrives.Location = New System.Drawing.Point(224, 54)
        Me.lbDrives.Name = "lbDrives"
        Me.lbDrives.Size = New System.Drawing.Size(100, 16)
        Me.lbDrives.TabIndex = 10
        Me.lbDrives.Text = "Folders/drives:"
        '
        'ZipTv
        '
        Me.ZipTv.Enabled = True
        Me.ZipTv.Location = New System.Drawing.Point(192, 288)
        Me.ZipTv.Name = "ZipTv"
        Me.ZipTv.OcxState = CType(resources.GetObject("ZipTv.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ZipTv.Size = New System.Drawing.Size(24, 24)
        Me.ZipTv.TabIndex = 11
        Me.ZipTv.Visible = False
        '
        'FolderTree
        '
        Me.FolderTree.Location = New System.Drawing.Point(240, 72)
        Me.FolderTree.Name = "FolderTree"
        Me.FolderTree.Size = New System.Drawing.Size(232, 248)
        Me.FolderTree.StartUpDirectory = ExpTreeLib.ExpTree.StartDir.Desktop
        Me.FolderTree.TabIndex = 12
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(8, 256)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(152, 24)
        Me.btnNew.TabIndex = 13
        Me.btnNew.Text = "Create New Folder"
        '
        'ExtractForm
        '
        Me.AcceptButton = Me.bExtract
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(490, 328)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.FolderTree)
        Me.Controls.Add(Me.ZipTv)
        Me.Controls.Add(Me.lbDrives)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.bExtract)
        Me.Controls.Add(Me.cboPath)
        Me.Controls.Add(Me.lbExtractTo)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ExtractForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Extract"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.ZipTv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
