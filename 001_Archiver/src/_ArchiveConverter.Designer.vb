Partial Class _ArchiveConverter
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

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
    Friend WithEvents Conv As AxZTVXSuite.AxArc2ArcX
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(_ArchiveConverter))
        Me.Conv = New AxZTVXSuite.AxArc2ArcX
        CType(Me.Conv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Conv
        '
        Me.Conv.Enabled = True
        Me.Conv.Location = New System.Drawing.Point(16, 8)
        Me.Conv.Name = "Conv"
        Me.Conv.OcxState = CType(resources.GetObject("Conv.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Conv.Size = New System.Drawing.Size(24, 24)
        Me.Conv.TabIndex = 0
        '
        '_ArchiveConverter
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(146, 40)
        Me.Controls.Add(Me.Conv)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MinimizeBox = False
        Me.Name = "_ArchiveConverter"
        Me.Opacity = 0
        Me.ShowInTaskbar = False
        Me.Text = "_ArchiveConverter"
        CType(Me.Conv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
