Partial Class _Merge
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
    Friend WithEvents ZipM As AxZTVXSuite.AxZipSplitGlueX
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(_Merge))
        Me.ZipM = New AxZTVXSuite.AxZipSplitGlueX
        CType(Me.ZipM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ZipM
        '
        Me.ZipM.Enabled = True
        Me.ZipM.Location = New System.Drawing.Point(16, 8)
        Me.ZipM.Name = "ZipM"
        Me.ZipM.OcxState = CType(resources.GetObject("ZipM.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ZipM.Size = New System.Drawing.Size(24, 24)
        Me.ZipM.TabIndex = 0
        '
        '_Merge
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(146, 40)
        Me.Controls.Add(Me.ZipM)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MinimizeBox = False
        Me.Name = "_Merge"
        Me.Opacity = 0
        Me.ShowInTaskbar = False
        Me.Text = "_Merge"
        CType(Me.ZipM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
