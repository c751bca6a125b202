Partial Public Class DeleteOptionsForm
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

    Friend WithEvents rbDeleteAll As System.Windows.Forms.RadioButton
    Friend WithEvents rbDeleteSelected As System.Windows.Forms.RadioButton
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtFilesToDelete As System.Windows.Forms.TextBox
    Friend WithEvents rbByFilter As System.Windows.Forms.RadioButton

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DeleteOptionsForm))
        Me.rbDeleteAll = New System.Windows.Forms.RadioButton
        Me.rbDeleteSelected = New System.Windows.Forms.RadioButton
        Me.rbByFilter = New System.Windows.Forms.RadioButton
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.txtFilesToDelete = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'rbDeleteAll
        '
        Me.rbDeleteAll.Location = New System.Drawing.Point(16, 40)
        Me.rbDeleteAll.Name = "rbDeleteAll"
        Me.rbDeleteAll.Size = New System.Drawing.Size(104, 24)
        Me.rbDeleteAll.TabIndex = 0
        Me.rbDeleteAll.Text = "Delete All"
        '
        'rbDeleteSelected
        '
        Me.rbDeleteSelected.Checked = True
        Me.rbDeleteSelected.Location = New System.Drawing.Point(16, 8)
        Me.rbDeleteSelected.Name = "rbDeleteSelected"
        Me.rbDeleteSelected.Size = New System.Drawing.Size(104, 24)
        Me.rbDeleteSelected.TabIndex = 1
        Me.rbDeleteSelected.TabStop = True
        Me.rbDeleteSelected.Text = "Delete Selected"
        '
        'rbByFilter
        '
        Me.rbByFilter.Location = New System.Drawing.Point(16, 72)
        Me.rbByFilter.Name = "rbByFilter"
        Me.rbByFilter.Size = New System.Drawing.Size(56, 16)
        Me.rbByFilter.TabIndex = 2
        Me.rbByFilter.Text = "Files"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(16, 112)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 3
        Me.btnOk.Text = "&Ok"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(104, 112)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Cancel"
        '
        'txtFilesToDelete
        '
        Me.txtFilesToDelete.Enabled = False
        Me.txtFilesToDelete.Location = New System.Drawing.Point(64, 72)
        Me.txtFilesToDelete.Name = "txtFilesToDelete"
        Me.txtFilesToDelete.Size = New System.Drawing.Size(100, 20)
        Me.txtFilesToDelete.TabIndex = 6
        '
        'DeleteOptionsForm
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(290, 143)
        Me.Controls.Add(Me.txtFilesToDelete)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.rbByFilter)
        Me.Controls.Add(Me.rbDeleteSelected)
        Me.Controls.Add(Me.rbDeleteAll)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DeleteOptionsForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Delete"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
