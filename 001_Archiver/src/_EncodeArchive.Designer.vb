Partial Class _EncodeArchive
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
    Friend WithEvents Encoder As AxZTVXSuite.AxUUEncodeX
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(_EncodeArchive))
        Me.Encoder = New AxZTVXSuite.AxUUEncodeX
        CType(Me.Encoder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Encoder
        '
        Me.Encoder.Enabled = True
        Me.Encoder.Location = New System.Drawing.Point(16, 8)
        Me.Encoder.Name = "Encoder"
        Me.Encoder.OcxState = CType(resources.GetObject("Encoder.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Encoder.Size = New System.Drawing.Size(24, 24)
        Me.Encoder.TabIndex = 0
        '
        '_EncodeArchive
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(146, 40)
        Me.Controls.Add(Me.Encoder)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MinimizeBox = False
        Me.Name = "_EncodeArchive"
        Me.Opacity = 0
        Me.ShowInTaskbar = False
        Me.Text = "_EncodeArchive"
        CType(Me.Encoder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
