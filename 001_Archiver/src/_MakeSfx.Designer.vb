Partial Class _MakeSfx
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
    Friend WithEvents SFX As AxZTVXSuite.AxMakeSFXX
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(_MakeSfx))
        Me.SFX = New AxZTVXSuite.AxMakeSFXX
        CType(Me.SFX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SFX
        '
        Me.SFX.Enabled = True
        Me.SFX.Location = New System.Drawing.Point(176, 40)
        Me.SFX.Name = "SFX"
        Me.SFX.OcxState = CType(resources.GetObject("SFX.OcxState"), System.Windows.Forms.AxHost.State)
        Me.SFX.Size = New System.Drawing.Size(24, 24)
        Me.SFX.TabIndex = 0
        '
        '_MakeSfx
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(216, 86)
        Me.Controls.Add(Me.SFX)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "_MakeSfx"
        Me.Opacity = 0
        Me.ShowInTaskbar = False
        Me.Text = "_MakeSfx"
        CType(Me.SFX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
