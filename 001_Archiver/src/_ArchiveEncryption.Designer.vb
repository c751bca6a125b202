<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class _ArchiveEncryption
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
    Friend WithEvents Encrypt As AxZTVXSuite.AxZipX

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(_ArchiveEncryption))
        Me.Encrypt = New AxZTVXSuite.AxZipX()
        CType(Me.Encrypt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Encrypt
        '
        Me.Encrypt.Enabled = True
        Me.Encrypt.Location = New System.Drawing.Point(208, 32)
        Me.Encrypt.Name = "Encrypt"
        Me.Encrypt.OcxState = CType(resources.GetObject("Encrypt.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Encrypt.Size = New System.Drawing.Size(24, 24)
        Me.Encrypt.TabIndex = 0
        '
        '_ArchiveEncryption
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(296, 70)
        Me.Controls.Add(Me.Encrypt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "_ArchiveEncryption"
        Me.ShowInTaskbar = False
        Me.Text = "_ArchiveEncryption"
        CType(Me.Encrypt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
