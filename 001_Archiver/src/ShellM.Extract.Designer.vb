Partial Class _ShellMExtract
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
    Friend WithEvents ZipTv As AxZTVXSuite.AxZipTVX
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(_ShellMExtract))
        Me.ZipTv = New AxZTVXSuite.AxZipTVX()
        CType(Me.ZipTv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ZipTv
        '
        Me.ZipTv.Enabled = True
        Me.ZipTv.Location = New System.Drawing.Point(16, 8)
        Me.ZipTv.Name = "ZipTv"
        Me.ZipTv.OcxState = CType(resources.GetObject("ZipTv.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ZipTv.Size = New System.Drawing.Size(24, 24)
        Me.ZipTv.TabIndex = 0
        '
        '_ShellMExtract
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(192, 46)
        Me.Controls.Add(Me.ZipTv)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "_ShellMExtract"
        Me.Opacity = 0
        Me.ShowInTaskbar = False
        Me.Text = "_ShellMExtract"
        CType(Me.ZipTv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
