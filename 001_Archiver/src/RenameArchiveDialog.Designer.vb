Partial Class RenameArchiveDialog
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
    Friend WithEvents lFrom As System.Windows.Forms.Label
    Friend WithEvents lTo As System.Windows.Forms.Label
    Friend WithEvents lCurrentFileName As System.Windows.Forms.Label
    Friend WithEvents bOk As System.Windows.Forms.Button
    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents txtNewName As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(RenameArchiveDialog))
        Me.lFrom = New System.Windows.Forms.Label
        Me.lTo = New System.Windows.Forms.Label
        Me.txtNewName = New System.Windows.Forms.TextBox
        Me.lCurrentFileName = New System.Windows.Forms.Label
        Me.bOk = New System.Windows.Forms.Button
        Me.bCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lFrom
        '
        Me.lFrom.Location = New System.Drawing.Point(8, 16)
        Me.lFrom.Name = "lFrom"
        Me.lFrom.Size = New System.Drawing.Size(40, 23)
        Me.lFrom.TabIndex = 0
        Me.lFrom.Text = "From:"
        '
        'lTo
        '
        Me.lTo.Location = New System.Drawing.Point(8, 40)
        Me.lTo.Name = "lTo"
        Me.lTo.Size = New System.Drawing.Size(40, 16)
        Me.lTo.TabIndex = 1
        Me.lTo.Text = "To:"
        '
        'txtNewName
        '
        Me.txtNewName.Location = New System.Drawing.Point(56, 40)
        Me.txtNewName.Name = "txtNewName"
        Me.txtNewName.Size = New System.Drawing.Size(88, 21)
        Me.txtNewName.TabIndex = 2
        Me.txtNewName.Text = "newName"
        '
        'lCurrentFileName
        '
        Me.lCurrentFileName.Location = New System.Drawing.Point(56, 16)
        Me.lCurrentFileName.Name = "lCurrentFileName"
        Me.lCurrentFileName.Size = New System.Drawing.Size(100, 16)
        Me.lCurrentFileName.TabIndex = 3
        Me.lCurrentFileName.Text = "CURRENTFILE"
        '
        'bOk
        '
        Me.bOk.Location = New System.Drawing.Point(184, 8)
        Me.bOk.Name = "bOk"
        Me.bOk.Size = New System.Drawing.Size(80, 26)
        Me.bOk.TabIndex = 4
        Me.bOk.Text = "Ok"
        '
        'bCancel
        '
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Location = New System.Drawing.Point(184, 40)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(80, 26)
        Me.bCancel.TabIndex = 5
        Me.bCancel.Text = "&Cancel"
        '
        'RenameArchiveDialog
        '
        Me.AcceptButton = Me.bOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(274, 80)
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.bOk)
        Me.Controls.Add(Me.lCurrentFileName)
        Me.Controls.Add(Me.txtNewName)
        Me.Controls.Add(Me.lTo)
        Me.Controls.Add(Me.lFrom)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(280, 96)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(280, 96)
        Me.Name = "RenameArchiveDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Rename"
        Me.ResumeLayout(False)

    End Sub

End Class
