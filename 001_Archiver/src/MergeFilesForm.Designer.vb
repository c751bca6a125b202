<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MergeFilesForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lbStoreTo As System.Windows.Forms.Label
    Friend WithEvents lbSorceFiles As System.Windows.Forms.Label
    Friend WithEvents txtArchive As System.Windows.Forms.TextBox
    Friend WithEvents txtStoreTo As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MergeFilesForm))
        Me.txtArchive = New System.Windows.Forms.TextBox
        Me.txtStoreTo = New System.Windows.Forms.TextBox
        Me.lbStoreTo = New System.Windows.Forms.Label
        Me.lbSorceFiles = New System.Windows.Forms.Label
        Me.btnArchiveFile = New System.Windows.Forms.Button
        Me.btnStroreTo = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'txtArchive
        '
        Me.txtArchive.Location = New System.Drawing.Point(16, 48)
        Me.txtArchive.Name = "txtArchive"
        Me.txtArchive.Size = New System.Drawing.Size(288, 21)
        Me.txtArchive.TabIndex = 0
        '
        'txtStoreTo
        '
        Me.txtStoreTo.BackColor = System.Drawing.Color.White
        Me.txtStoreTo.Location = New System.Drawing.Point(16, 88)
        Me.txtStoreTo.Name = "txtStoreTo"
        Me.txtStoreTo.ReadOnly = True
        Me.txtStoreTo.Size = New System.Drawing.Size(288, 21)
        Me.txtStoreTo.TabIndex = 1
        '
        'lbStoreTo
        '
        Me.lbStoreTo.Location = New System.Drawing.Point(24, 72)
        Me.lbStoreTo.Name = "lbStoreTo"
        Me.lbStoreTo.Size = New System.Drawing.Size(160, 16)
        Me.lbStoreTo.TabIndex = 2
        Me.lbStoreTo.Text = "Select destination archive :"
        '
        'lbSorceFiles
        '
        Me.lbSorceFiles.Location = New System.Drawing.Point(24, 32)
        Me.lbSorceFiles.Name = "lbSorceFiles"
        Me.lbSorceFiles.Size = New System.Drawing.Size(176, 16)
        Me.lbSorceFiles.TabIndex = 3
        Me.lbSorceFiles.Text = "Select source archive:"
        '
        'btnArchiveFile
        '
        Me.btnArchiveFile.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnArchiveFile.Image = CType(resources.GetObject("btnArchiveFile.Image"), System.Drawing.Image)
        Me.btnArchiveFile.Location = New System.Drawing.Point(312, 40)
        Me.btnArchiveFile.Name = "btnArchiveFile"
        Me.btnArchiveFile.Size = New System.Drawing.Size(24, 32)
        Me.btnArchiveFile.TabIndex = 4
        '
        'btnStroreTo
        '
        Me.btnStroreTo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnStroreTo.Image = CType(resources.GetObject("btnStroreTo.Image"), System.Drawing.Image)
        Me.btnStroreTo.Location = New System.Drawing.Point(312, 80)
        Me.btnStroreTo.Name = "btnStroreTo"
        Me.btnStroreTo.Size = New System.Drawing.Size(24, 32)
        Me.btnStroreTo.TabIndex = 5
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(144, 136)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 6
        Me.btnOk.Text = "&Ok"
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(232, 136)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "&Cancel"
        '
        'MergeFilesForm
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(362, 167)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnStroreTo)
        Me.Controls.Add(Me.btnArchiveFile)
        Me.Controls.Add(Me.lbSorceFiles)
        Me.Controls.Add(Me.lbStoreTo)
        Me.Controls.Add(Me.txtStoreTo)
        Me.Controls.Add(Me.txtArchive)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MergeFilesForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnArchiveFile As System.Windows.Forms.Button
    Friend WithEvents btnStroreTo As System.Windows.Forms.Button
End Class
