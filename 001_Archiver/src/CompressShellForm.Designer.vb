Partial Class CompressShellForm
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
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbCompress As System.Windows.Forms.ComboBox
    Friend WithEvents chkIncludeSyst As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncludeSub As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncludeEmpty As System.Windows.Forms.CheckBox
    Friend WithEvents cmbProfile As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSpann As System.Windows.Forms.ComboBox
    Friend WithEvents cmbZEncrypt As System.Windows.Forms.ComboBox
    Friend WithEvents txtVSize As System.Windows.Forms.TextBox
    Friend WithEvents btnPass As System.Windows.Forms.Button
    Friend WithEvents dlgOpenArchive As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtPathName As System.Windows.Forms.TextBox
    Friend WithEvents rbJar As System.Windows.Forms.RadioButton
    Friend WithEvents rbTar As System.Windows.Forms.RadioButton
    Friend WithEvents rbBh As System.Windows.Forms.RadioButton
    Friend WithEvents rbLha As System.Windows.Forms.RadioButton
    Friend WithEvents rbCab As System.Windows.Forms.RadioButton
    Friend WithEvents rbZip As System.Windows.Forms.RadioButton
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.txtPathName = New System.Windows.Forms.TextBox
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rbJar = New System.Windows.Forms.RadioButton
        Me.rbTar = New System.Windows.Forms.RadioButton
        Me.rbBh = New System.Windows.Forms.RadioButton
        Me.rbLha = New System.Windows.Forms.RadioButton
        Me.rbCab = New System.Windows.Forms.RadioButton
        Me.rbZip = New System.Windows.Forms.RadioButton
        Me.cmbCompress = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkIncludeEmpty = New System.Windows.Forms.CheckBox
        Me.chkIncludeSub = New System.Windows.Forms.CheckBox
        Me.chkIncludeSyst = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbProfile = New System.Windows.Forms.ComboBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtVSize = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbSpann = New System.Windows.Forms.ComboBox
        Me.btnPass = New System.Windows.Forms.Button
        Me.cmbZEncrypt = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.dlgOpenArchive = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnBrowse)
        Me.GroupBox1.Controls.Add(Me.txtPathName)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(285, 48)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Add to archive:"
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(225, 16)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(56, 24)
        Me.btnBrowse.TabIndex = 1
        Me.btnBrowse.Text = "Browse"
        '
        'txtPathName
        '
        Me.txtPathName.Location = New System.Drawing.Point(8, 18)
        Me.txtPathName.Name = "txtPathName"
        Me.txtPathName.Size = New System.Drawing.Size(216, 20)
        Me.txtPathName.TabIndex = 0
        Me.txtPathName.Text = ""
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(300, 12)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(94, 26)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "Add"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(300, 44)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(94, 26)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbJar)
        Me.GroupBox2.Controls.Add(Me.rbTar)
        Me.GroupBox2.Controls.Add(Me.rbBh)
        Me.GroupBox2.Controls.Add(Me.rbLha)
        Me.GroupBox2.Controls.Add(Me.rbCab)
        Me.GroupBox2.Controls.Add(Me.rbZip)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 62)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(285, 40)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        '
        'rbJar
        '
        Me.rbJar.Location = New System.Drawing.Point(237, 17)
        Me.rbJar.Name = "rbJar"
        Me.rbJar.Size = New System.Drawing.Size(46, 14)
        Me.rbJar.TabIndex = 5
        Me.rbJar.Text = "JAR"
        '
        'rbTar
        '
        Me.rbTar.Location = New System.Drawing.Point(190, 17)
        Me.rbTar.Name = "rbTar"
        Me.rbTar.Size = New System.Drawing.Size(46, 14)
        Me.rbTar.TabIndex = 4
        Me.rbTar.Text = "TAR"
        '
        'rbBh
        '
        Me.rbBh.Location = New System.Drawing.Point(145, 17)
        Me.rbBh.Name = "rbBh"
        Me.rbBh.Size = New System.Drawing.Size(40, 14)
        Me.rbBh.TabIndex = 3
        Me.rbBh.Text = "BH"
        '
        'rbLha
        '
        Me.rbLha.Location = New System.Drawing.Point(98, 17)
        Me.rbLha.Name = "rbLha"
        Me.rbLha.Size = New System.Drawing.Size(46, 14)
        Me.rbLha.TabIndex = 2
        Me.rbLha.Text = "LHA"
        '
        'rbCab
        '
        Me.rbCab.Location = New System.Drawing.Point(52, 17)
        Me.rbCab.Name = "rbCab"
        Me.rbCab.Size = New System.Drawing.Size(46, 14)
        Me.rbCab.TabIndex = 1
        Me.rbCab.Text = "CAB"
        '
        'rbZip
        '
        Me.rbZip.Checked = True
        Me.rbZip.Location = New System.Drawing.Point(10, 17)
        Me.rbZip.Name = "rbZip"
        Me.rbZip.Size = New System.Drawing.Size(40, 14)
        Me.rbZip.TabIndex = 0
        Me.rbZip.TabStop = True
        Me.rbZip.Text = "ZIP"
        '
        'cmbCompress
        '
        Me.cmbCompress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCompress.Location = New System.Drawing.Point(7, 124)
        Me.cmbCompress.Name = "cmbCompress"
        Me.cmbCompress.Size = New System.Drawing.Size(285, 21)
        Me.cmbCompress.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(5, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 12)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Compression:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkIncludeEmpty)
        Me.GroupBox3.Controls.Add(Me.chkIncludeSub)
        Me.GroupBox3.Controls.Add(Me.chkIncludeSyst)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 152)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(285, 88)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Additional Options:"
        '
        'chkIncludeEmpty
        '
        Me.chkIncludeEmpty.Location = New System.Drawing.Point(16, 66)
        Me.chkIncludeEmpty.Name = "chkIncludeEmpty"
        Me.chkIncludeEmpty.Size = New System.Drawing.Size(168, 16)
        Me.chkIncludeEmpty.TabIndex = 2
        Me.chkIncludeEmpty.Text = "Include empty directories"
        '
        'chkIncludeSub
        '
        Me.chkIncludeSub.Checked = True
        Me.chkIncludeSub.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIncludeSub.Location = New System.Drawing.Point(16, 42)
        Me.chkIncludeSub.Name = "chkIncludeSub"
        Me.chkIncludeSub.Size = New System.Drawing.Size(160, 16)
        Me.chkIncludeSub.TabIndex = 1
        Me.chkIncludeSub.Text = "Include subfolders"
        '
        'chkIncludeSyst
        '
        Me.chkIncludeSyst.Checked = True
        Me.chkIncludeSyst.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIncludeSyst.Location = New System.Drawing.Point(16, 18)
        Me.chkIncludeSyst.Name = "chkIncludeSyst"
        Me.chkIncludeSyst.Size = New System.Drawing.Size(208, 16)
        Me.chkIncludeSyst.TabIndex = 0
        Me.chkIncludeSyst.Text = "Include system and hidden files"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 254)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Profile:"
        '
        'cmbProfile
        '
        Me.cmbProfile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProfile.Enabled = False
        Me.cmbProfile.Location = New System.Drawing.Point(52, 251)
        Me.cmbProfile.Name = "cmbProfile"
        Me.cmbProfile.Size = New System.Drawing.Size(240, 21)
        Me.cmbProfile.TabIndex = 9
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.txtVSize)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.cmbSpann)
        Me.GroupBox4.Location = New System.Drawing.Point(7, 280)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(285, 88)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Multiple Disk Spanning"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(224, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "KBytes"
        '
        'txtVSize
        '
        Me.txtVSize.Location = New System.Drawing.Point(114, 54)
        Me.txtVSize.Name = "txtVSize"
        Me.txtVSize.Size = New System.Drawing.Size(102, 20)
        Me.txtVSize.TabIndex = 2
        Me.txtVSize.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 16)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Max. volume size:"
        '
        'cmbSpann
        '
        Me.cmbSpann.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSpann.Items.AddRange(New Object() {"1 MB", "1.2 MB", "1.4 MB", "2.8 MB", "100 MB", "200 MB", "650 MB", "700 MB", "Custom", "No spanning"})
        Me.cmbSpann.Location = New System.Drawing.Point(11, 20)
        Me.cmbSpann.Name = "cmbSpann"
        Me.cmbSpann.Size = New System.Drawing.Size(264, 21)
        Me.cmbSpann.TabIndex = 0
        '
        'btnPass
        '
        Me.btnPass.Enabled = False
        Me.btnPass.Location = New System.Drawing.Point(300, 342)
        Me.btnPass.Name = "btnPass"
        Me.btnPass.Size = New System.Drawing.Size(94, 26)
        Me.btnPass.TabIndex = 11
        Me.btnPass.Text = "Password..."
        '
        'cmbZEncrypt
        '
        Me.cmbZEncrypt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbZEncrypt.Items.AddRange(New Object() {"Disabled", "emAES2_128", "emAES2_192", "emAES2_256", "emZIP_v2"})
        Me.cmbZEncrypt.Location = New System.Drawing.Point(299, 314)
        Me.cmbZEncrypt.Name = "cmbZEncrypt"
        Me.cmbZEncrypt.Size = New System.Drawing.Size(96, 21)
        Me.cmbZEncrypt.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(297, 298)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Zip Encryption"
        '
        'dlgOpenArchive
        '
        Me.dlgOpenArchive.Title = "Find Archive..."
        '
        'CompressShellForm
        '
        Me.AcceptButton = Me.btnAdd
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(400, 375)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmbZEncrypt)
        Me.Controls.Add(Me.btnPass)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.cmbProfile)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbCompress)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "CompressShellForm"
        Me.Text = "LS Archiver -  Add to the archive..."
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
