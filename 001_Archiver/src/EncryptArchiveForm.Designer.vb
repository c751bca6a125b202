Partial Class EncryptArchiveForm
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
    Friend WithEvents txtArchiveFile As System.Windows.Forms.TextBox
    Friend WithEvents txtDestination As System.Windows.Forms.TextBox
    Friend WithEvents btnArchive As System.Windows.Forms.Button
    Friend WithEvents btnDestination As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtPass As System.Windows.Forms.TextBox
    Friend WithEvents labArc As System.Windows.Forms.Label
    Friend WithEvents labDest As System.Windows.Forms.Label
    Friend WithEvents labPwd As System.Windows.Forms.Label
    Friend WithEvents cbEncrypt As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Progress As System.Windows.Forms.ProgressBar
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(EncryptArchiveForm))
        Me.txtArchiveFile = New System.Windows.Forms.TextBox
        Me.txtDestination = New System.Windows.Forms.TextBox
        Me.btnArchive = New System.Windows.Forms.Button
        Me.btnDestination = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.txtPass = New System.Windows.Forms.TextBox
        Me.labArc = New System.Windows.Forms.Label
        Me.labDest = New System.Windows.Forms.Label
        Me.labPwd = New System.Windows.Forms.Label
        Me.cbEncrypt = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Progress = New System.Windows.Forms.ProgressBar
        Me.SuspendLayout()
        '
        'txtArchiveFile
        '
        Me.txtArchiveFile.Location = New System.Drawing.Point(16, 32)
        Me.txtArchiveFile.Name = "txtArchiveFile"
        Me.txtArchiveFile.Size = New System.Drawing.Size(224, 20)
        Me.txtArchiveFile.TabIndex = 0
        Me.txtArchiveFile.Text = ""
        '
        'txtDestination
        '
        Me.txtDestination.Location = New System.Drawing.Point(16, 80)
        Me.txtDestination.Name = "txtDestination"
        Me.txtDestination.Size = New System.Drawing.Size(224, 20)
        Me.txtDestination.TabIndex = 1
        Me.txtDestination.Text = ""
        '
        'btnArchive
        '
        Me.btnArchive.Image = CType(resources.GetObject("btnArchive.Image"), System.Drawing.Image)
        Me.btnArchive.Location = New System.Drawing.Point(248, 24)
        Me.btnArchive.Name = "btnArchive"
        Me.btnArchive.Size = New System.Drawing.Size(24, 32)
        Me.btnArchive.TabIndex = 2
        '
        'btnDestination
        '
        Me.btnDestination.Image = CType(resources.GetObject("btnDestination.Image"), System.Drawing.Image)
        Me.btnDestination.Location = New System.Drawing.Point(248, 72)
        Me.btnDestination.Name = "btnDestination"
        Me.btnDestination.Size = New System.Drawing.Size(24, 32)
        Me.btnDestination.TabIndex = 3
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(304, 32)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 4
        Me.btnOk.Text = "&Ok"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(304, 64)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "&Cancel"
        '
        'txtPass
        '
        Me.txtPass.Location = New System.Drawing.Point(16, 136)
        Me.txtPass.Name = "txtPass"
        Me.txtPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass.Size = New System.Drawing.Size(136, 20)
        Me.txtPass.TabIndex = 7
        Me.txtPass.Text = ""
        '
        'labArc
        '
        Me.labArc.Location = New System.Drawing.Point(24, 16)
        Me.labArc.Name = "labArc"
        Me.labArc.Size = New System.Drawing.Size(144, 23)
        Me.labArc.TabIndex = 8
        Me.labArc.Text = "Select archive to encrypt"
        '
        'labDest
        '
        Me.labDest.Location = New System.Drawing.Point(24, 64)
        Me.labDest.Name = "labDest"
        Me.labDest.Size = New System.Drawing.Size(152, 23)
        Me.labDest.TabIndex = 9
        Me.labDest.Text = "Select destination file"
        '
        'labPwd
        '
        Me.labPwd.Location = New System.Drawing.Point(24, 120)
        Me.labPwd.Name = "labPwd"
        Me.labPwd.Size = New System.Drawing.Size(100, 16)
        Me.labPwd.TabIndex = 10
        Me.labPwd.Text = "Password:"
        '
        'cbEncrypt
        '
        Me.cbEncrypt.Items.AddRange(New Object() {"emAES2_128", "emAES2_192", "emAES2_256", "emZIP_v2"})
        Me.cbEncrypt.Location = New System.Drawing.Point(168, 136)
        Me.cbEncrypt.Name = "cbEncrypt"
        Me.cbEncrypt.Size = New System.Drawing.Size(128, 21)
        Me.cbEncrypt.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(168, 120)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Encrypt type"
        '
        'Progress
        '
        Me.Progress.Location = New System.Drawing.Point(16, 168)
        Me.Progress.Name = "Progress"
        Me.Progress.Size = New System.Drawing.Size(376, 23)
        Me.Progress.TabIndex = 13
        '
        'EncryptArchiveForm
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(408, 199)
        Me.Controls.Add(Me.Progress)
        Me.Controls.Add(Me.cbEncrypt)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.labPwd)
        Me.Controls.Add(Me.txtArchiveFile)
        Me.Controls.Add(Me.txtDestination)
        Me.Controls.Add(Me.labDest)
        Me.Controls.Add(Me.labArc)
        Me.Controls.Add(Me.txtPass)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnDestination)
        Me.Controls.Add(Me.btnArchive)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EncryptArchiveForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "EncryptArchiveForm"
        Me.ResumeLayout(False)

    End Sub

End Class
