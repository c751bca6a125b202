Partial Class ArchivePropertiesForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents lbFileName As System.Windows.Forms.Label
    Friend WithEvents lbFileLocation As System.Windows.Forms.Label
    Friend WithEvents lbFilesInArchive As System.Windows.Forms.Label
    Friend WithEvents lbUnpackedSize As System.Windows.Forms.Label
    Friend WithEvents lbPackedFileSize As System.Windows.Forms.Label
    Friend WithEvents lbCompression As System.Windows.Forms.Label
    Friend WithEvents lbRatio As System.Windows.Forms.Label
    Friend WithEvents lbFront As System.Windows.Forms.Label
    Friend WithEvents lbBack As System.Windows.Forms.Label
    Friend WithEvents lbComment As System.Windows.Forms.Label
    Friend WithEvents lbPassword As System.Windows.Forms.Label
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ArchivePropertiesForm))
        Me.btnOk = New System.Windows.Forms.Button
        Me.lbFileName = New System.Windows.Forms.Label
        Me.lbUnpackedSize = New System.Windows.Forms.Label
        Me.lbFileLocation = New System.Windows.Forms.Label
        Me.lbFilesInArchive = New System.Windows.Forms.Label
        Me.lbPackedFileSize = New System.Windows.Forms.Label
        Me.lbCompression = New System.Windows.Forms.Label
        Me.lbRatio = New System.Windows.Forms.Label
        Me.lbFront = New System.Windows.Forms.Label
        Me.lbBack = New System.Windows.Forms.Label
        Me.lbComment = New System.Windows.Forms.Label
        Me.lbPassword = New System.Windows.Forms.Label
        Me.txtComments = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(8, 288)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "&Ok"
        '
        'lbFileName
        '
        Me.lbFileName.Location = New System.Drawing.Point(128, 48)
        Me.lbFileName.Name = "lbFileName"
        Me.lbFileName.Size = New System.Drawing.Size(368, 16)
        Me.lbFileName.TabIndex = 2
        Me.lbFileName.Text = "File name: "
        '
        'lbUnpackedSize
        '
        Me.lbUnpackedSize.Location = New System.Drawing.Point(80, 72)
        Me.lbUnpackedSize.Name = "lbUnpackedSize"
        Me.lbUnpackedSize.Size = New System.Drawing.Size(344, 16)
        Me.lbUnpackedSize.TabIndex = 3
        Me.lbUnpackedSize.Text = "Unpacked file size:"
        '
        'lbFileLocation
        '
        Me.lbFileLocation.Location = New System.Drawing.Point(117, 24)
        Me.lbFileLocation.Name = "lbFileLocation"
        Me.lbFileLocation.Size = New System.Drawing.Size(376, 16)
        Me.lbFileLocation.TabIndex = 4
        Me.lbFileLocation.Text = "File location:"
        '
        'lbFilesInArchive
        '
        Me.lbFilesInArchive.Location = New System.Drawing.Point(97, 120)
        Me.lbFilesInArchive.Name = "lbFilesInArchive"
        Me.lbFilesInArchive.Size = New System.Drawing.Size(360, 16)
        Me.lbFilesInArchive.TabIndex = 5
        Me.lbFilesInArchive.Text = "Files in archive:"
        '
        'lbPackedFileSize
        '
        Me.lbPackedFileSize.Location = New System.Drawing.Point(95, 96)
        Me.lbPackedFileSize.Name = "lbPackedFileSize"
        Me.lbPackedFileSize.Size = New System.Drawing.Size(320, 16)
        Me.lbPackedFileSize.TabIndex = 6
        Me.lbPackedFileSize.Text = "Packed file size:"
        '
        'lbCompression
        '
        Me.lbCompression.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbCompression.Location = New System.Drawing.Point(8, 16)
        Me.lbCompression.Name = "lbCompression"
        Me.lbCompression.TabIndex = 7
        Me.lbCompression.Text = "Compression"
        '
        'lbRatio
        '
        Me.lbRatio.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbRatio.Location = New System.Drawing.Point(16, 208)
        Me.lbRatio.Name = "lbRatio"
        Me.lbRatio.Size = New System.Drawing.Size(72, 16)
        Me.lbRatio.TabIndex = 8
        Me.lbRatio.Text = "0 %"
        '
        'lbFront
        '
        Me.lbFront.BackColor = System.Drawing.SystemColors.Desktop
        Me.lbFront.Location = New System.Drawing.Point(32, 40)
        Me.lbFront.Name = "lbFront"
        Me.lbFront.Size = New System.Drawing.Size(16, 150)
        Me.lbFront.TabIndex = 10
        '
        'lbBack
        '
        Me.lbBack.BackColor = System.Drawing.SystemColors.Highlight
        Me.lbBack.Location = New System.Drawing.Point(32, 40)
        Me.lbBack.Name = "lbBack"
        Me.lbBack.Size = New System.Drawing.Size(16, 150)
        Me.lbBack.TabIndex = 11
        '
        'lbComment
        '
        Me.lbComment.Location = New System.Drawing.Point(69, 168)
        Me.lbComment.Name = "lbComment"
        Me.lbComment.Size = New System.Drawing.Size(130, 23)
        Me.lbComment.TabIndex = 12
        Me.lbComment.Text = "Archive's Comment:"
        '
        'lbPassword
        '
        Me.lbPassword.Location = New System.Drawing.Point(69, 144)
        Me.lbPassword.Name = "lbPassword"
        Me.lbPassword.Size = New System.Drawing.Size(370, 16)
        Me.lbPassword.TabIndex = 14
        Me.lbPassword.Text = "Password protected:"
        '
        'txtComments
        '
        Me.txtComments.BackColor = System.Drawing.Color.White
        Me.txtComments.Location = New System.Drawing.Point(192, 168)
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.ReadOnly = True
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtComments.Size = New System.Drawing.Size(312, 144)
        Me.txtComments.TabIndex = 17
        Me.txtComments.Text = ""
        Me.txtComments.WordWrap = False
        '
        'ArchivePropertiesForm
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(522, 327)
        Me.Controls.Add(Me.txtComments)
        Me.Controls.Add(Me.lbPassword)
        Me.Controls.Add(Me.lbComment)
        Me.Controls.Add(Me.lbBack)
        Me.Controls.Add(Me.lbFront)
        Me.Controls.Add(Me.lbRatio)
        Me.Controls.Add(Me.lbCompression)
        Me.Controls.Add(Me.lbPackedFileSize)
        Me.Controls.Add(Me.lbFilesInArchive)
        Me.Controls.Add(Me.lbFileLocation)
        Me.Controls.Add(Me.lbUnpackedSize)
        Me.Controls.Add(Me.lbFileName)
        Me.Controls.Add(Me.btnOk)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ArchivePropertiesForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Archive properties"
        Me.ResumeLayout(False)

    End Sub

End Class
