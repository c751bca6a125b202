Partial Class EncodeFilesForm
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

	Private components As System.ComponentModel.IContainer

	Friend WithEvents btnCompress As System.Windows.Forms.Button
	Friend WithEvents txtSplit As System.Windows.Forms.TextBox
	Friend WithEvents cbSplit As System.Windows.Forms.CheckBox
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents txtArchiveFileName As System.Windows.Forms.TextBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents txtEncodeFileName As System.Windows.Forms.TextBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents cbWriteTable As System.Windows.Forms.CheckBox
	Friend WithEvents prbEncode As System.Windows.Forms.ProgressBar
	Friend WithEvents txtFileName As System.Windows.Forms.Label
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents btnBrowseArchiveFile As System.Windows.Forms.Button
	Friend WithEvents Button1 As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(EncodeFilesForm))
        Me.btnCompress = New System.Windows.Forms.Button
        Me.txtSplit = New System.Windows.Forms.TextBox
        Me.cbSplit = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtArchiveFileName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtEncodeFileName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbWriteTable = New System.Windows.Forms.CheckBox
        Me.prbEncode = New System.Windows.Forms.ProgressBar
        Me.txtFileName = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnBrowseArchiveFile = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCompress
        '
        Me.btnCompress.Location = New System.Drawing.Point(336, 16)
        Me.btnCompress.Name = "btnCompress"
        Me.btnCompress.TabIndex = 0
        Me.btnCompress.Text = "&Encode"
        '
        'txtSplit
        '
        Me.txtSplit.Enabled = False
        Me.txtSplit.Location = New System.Drawing.Point(216, 18)
        Me.txtSplit.Name = "txtSplit"
        Me.txtSplit.Size = New System.Drawing.Size(80, 21)
        Me.txtSplit.TabIndex = 1
        Me.txtSplit.Text = ""
        '
        'cbSplit
        '
        Me.cbSplit.Location = New System.Drawing.Point(24, 16)
        Me.cbSplit.Name = "cbSplit"
        Me.cbSplit.Size = New System.Drawing.Size(168, 24)
        Me.cbSplit.TabIndex = 2
        Me.cbSplit.Text = "Enter volume size in (kB)"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtSplit)
        Me.GroupBox1.Controls.Add(Me.cbSplit)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 176)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(408, 48)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'txtArchiveFileName
        '
        Me.txtArchiveFileName.Location = New System.Drawing.Point(8, 32)
        Me.txtArchiveFileName.Name = "txtArchiveFileName"
        Me.txtArchiveFileName.Size = New System.Drawing.Size(264, 21)
        Me.txtArchiveFileName.TabIndex = 4
        Me.txtArchiveFileName.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(264, 24)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Archive File Name"
        '
        'txtEncodeFileName
        '
        Me.txtEncodeFileName.Location = New System.Drawing.Point(8, 72)
        Me.txtEncodeFileName.Name = "txtEncodeFileName"
        Me.txtEncodeFileName.Size = New System.Drawing.Size(264, 21)
        Me.txtEncodeFileName.TabIndex = 6
        Me.txtEncodeFileName.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(264, 24)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Encoded file Name"
        '
        'cbWriteTable
        '
        Me.cbWriteTable.Location = New System.Drawing.Point(8, 96)
        Me.cbWriteTable.Name = "cbWriteTable"
        Me.cbWriteTable.Size = New System.Drawing.Size(224, 24)
        Me.cbWriteTable.TabIndex = 11
        Me.cbWriteTable.Text = "Write Decode Table to file"
        '
        'prbEncode
        '
        Me.prbEncode.Location = New System.Drawing.Point(8, 152)
        Me.prbEncode.Name = "prbEncode"
        Me.prbEncode.Size = New System.Drawing.Size(408, 24)
        Me.prbEncode.TabIndex = 12
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(8, 128)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(360, 16)
        Me.txtFileName.TabIndex = 13
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(336, 48)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Text = "&Cancel"
        '
        'btnBrowseArchiveFile
        '
        Me.btnBrowseArchiveFile.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnBrowseArchiveFile.Image = CType(resources.GetObject("btnBrowseArchiveFile.Image"), System.Drawing.Image)
        Me.btnBrowseArchiveFile.Location = New System.Drawing.Point(280, 24)
        Me.btnBrowseArchiveFile.Name = "btnBrowseArchiveFile"
        Me.btnBrowseArchiveFile.Size = New System.Drawing.Size(24, 32)
        Me.btnBrowseArchiveFile.TabIndex = 16
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(280, 64)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(24, 32)
        Me.Button1.TabIndex = 17
        '
        'EncodeFilesForm
        '
        Me.AcceptButton = Me.btnCompress
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(424, 231)
        Me.Controls.Add(Me.prbEncode)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnBrowseArchiveFile)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtEncodeFileName)
        Me.Controls.Add(Me.txtArchiveFileName)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.cbWriteTable)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCompress)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "EncodeFilesForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Encode Archive..."
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
