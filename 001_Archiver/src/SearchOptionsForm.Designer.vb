Partial Class SearchOptionsForm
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents bBrowse As System.Windows.Forms.Button
    Friend WithEvents cbDrive As System.Windows.Forms.ComboBox
    Friend WithEvents rbSpecificFolder As System.Windows.Forms.RadioButton
    Friend WithEvents rbScanDrive As System.Windows.Forms.RadioButton
    Friend WithEvents cbHidden As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents bOk As System.Windows.Forms.Button
    Friend WithEvents rbAll As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(SearchOptionsForm))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.bBrowse = New System.Windows.Forms.Button
        Me.cbDrive = New System.Windows.Forms.ComboBox
        Me.rbSpecificFolder = New System.Windows.Forms.RadioButton
        Me.rbScanDrive = New System.Windows.Forms.RadioButton
        Me.rbAll = New System.Windows.Forms.RadioButton
        Me.cbHidden = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.bOk = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.bBrowse)
        Me.GroupBox1.Controls.Add(Me.cbDrive)
        Me.GroupBox1.Controls.Add(Me.rbSpecificFolder)
        Me.GroupBox1.Controls.Add(Me.rbScanDrive)
        Me.GroupBox1.Controls.Add(Me.rbAll)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 69)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(304, 112)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Folders to scan"
        '
        'bBrowse
        '
        Me.bBrowse.Enabled = False
        Me.bBrowse.Location = New System.Drawing.Point(168, 80)
        Me.bBrowse.Name = "bBrowse"
        Me.bBrowse.TabIndex = 4
        Me.bBrowse.Text = "Browse..."
        '
        'cbDrive
        '
        Me.cbDrive.Enabled = False
        Me.cbDrive.Location = New System.Drawing.Point(160, 48)
        Me.cbDrive.Name = "cbDrive"
        Me.cbDrive.Size = New System.Drawing.Size(121, 21)
        Me.cbDrive.TabIndex = 3
        '
        'rbSpecificFolder
        '
        Me.rbSpecificFolder.Location = New System.Drawing.Point(16, 80)
        Me.rbSpecificFolder.Name = "rbSpecificFolder"
        Me.rbSpecificFolder.Size = New System.Drawing.Size(168, 24)
        Me.rbSpecificFolder.TabIndex = 2
        Me.rbSpecificFolder.Text = "Scan specific folder:"
        '
        'rbScanDrive
        '
        Me.rbScanDrive.Location = New System.Drawing.Point(16, 48)
        Me.rbScanDrive.Name = "rbScanDrive"
        Me.rbScanDrive.Size = New System.Drawing.Size(144, 24)
        Me.rbScanDrive.TabIndex = 1
        Me.rbScanDrive.Text = "Scan only drive:"
        '
        'rbAll
        '
        Me.rbAll.Checked = True
        Me.rbAll.Location = New System.Drawing.Point(16, 24)
        Me.rbAll.Name = "rbAll"
        Me.rbAll.Size = New System.Drawing.Size(160, 16)
        Me.rbAll.TabIndex = 0
        Me.rbAll.TabStop = True
        Me.rbAll.Text = "Scan this PC."
        '
        'cbHidden
        '
        Me.cbHidden.Location = New System.Drawing.Point(16, 24)
        Me.cbHidden.Name = "cbHidden"
        Me.cbHidden.Size = New System.Drawing.Size(264, 16)
        Me.cbHidden.TabIndex = 10
        Me.cbHidden.Text = "Search in hidden subfolders."
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cbHidden)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(304, 48)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Include"
        '
        'bOk
        '
        Me.bOk.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bOk.Location = New System.Drawing.Point(128, 192)
        Me.bOk.Name = "bOk"
        Me.bOk.TabIndex = 14
        Me.bOk.Text = "&Ok"
        '
        'SearchOptionsForm
        '
        Me.AcceptButton = Me.bOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.bOk
        Me.ClientSize = New System.Drawing.Size(338, 223)
        Me.Controls.Add(Me.bOk)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SearchOptionsForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SearchOptions"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
