<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class _ArchiveBuilder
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(_ArchiveBuilder))
        Me.Lha = New AxZTVXSuite.AxLhaX
        Me.GZip = New AxZTVXSuite.AxGZipX
        Me.Jar = New AxZTVXSuite.AxJarX
        Me.Bh = New AxZTVXSuite.AxBlakHoleX
        Me.Cab = New AxZTVXSuite.AxMakeCabX
        Me.Tar = New AxZTVXSuite.AxTarX
        Me.ZipSplitter = New AxZTVXSuite.AxZipSplitterX
        CType(Me.Lha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Jar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZipSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Lha
        '
        Me.Lha.Enabled = True
        Me.Lha.Location = New System.Drawing.Point(40, 8)
        Me.Lha.Name = "Lha"
        Me.Lha.OcxState = CType(resources.GetObject("Lha.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Lha.Size = New System.Drawing.Size(24, 24)
        Me.Lha.TabIndex = 0
        '
        'GZip
        '
        Me.GZip.Enabled = True
        Me.GZip.Location = New System.Drawing.Point(104, 8)
        Me.GZip.Name = "GZip"
        Me.GZip.OcxState = CType(resources.GetObject("GZip.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GZip.Size = New System.Drawing.Size(24, 24)
        Me.GZip.TabIndex = 1
        '
        'Jar
        '
        Me.Jar.Enabled = True
        Me.Jar.Location = New System.Drawing.Point(168, 8)
        Me.Jar.Name = "Jar"
        Me.Jar.OcxState = CType(resources.GetObject("Jar.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Jar.Size = New System.Drawing.Size(24, 24)
        Me.Jar.TabIndex = 2
        '
        'Bh
        '
        Me.Bh.Enabled = True
        Me.Bh.Location = New System.Drawing.Point(8, 8)
        Me.Bh.Name = "Bh"
        Me.Bh.OcxState = CType(resources.GetObject("Bh.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Bh.Size = New System.Drawing.Size(24, 24)
        Me.Bh.TabIndex = 3
        '
        'Cab
        '
        Me.Cab.Enabled = True
        Me.Cab.Location = New System.Drawing.Point(72, 8)
        Me.Cab.Name = "Cab"
        Me.Cab.OcxState = CType(resources.GetObject("Cab.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Cab.Size = New System.Drawing.Size(24, 24)
        Me.Cab.TabIndex = 5
        '
        'Tar
        '
        Me.Tar.Enabled = True
        Me.Tar.Location = New System.Drawing.Point(136, 8)
        Me.Tar.Name = "Tar"
        Me.Tar.OcxState = CType(resources.GetObject("Tar.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Tar.Size = New System.Drawing.Size(24, 24)
        Me.Tar.TabIndex = 6
        '
        'ZipSplitter
        '
        Me.ZipSplitter.Enabled = True
        Me.ZipSplitter.Location = New System.Drawing.Point(200, 8)
        Me.ZipSplitter.Name = "ZipSplitter"
        Me.ZipSplitter.OcxState = CType(resources.GetObject("ZipSplitter.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ZipSplitter.Size = New System.Drawing.Size(24, 24)
        Me.ZipSplitter.TabIndex = 7
        '
        '_ArchiveBuilder
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(264, 46)
        Me.Controls.Add(Me.ZipSplitter)
        Me.Controls.Add(Me.Tar)
        Me.Controls.Add(Me.Cab)
        Me.Controls.Add(Me.Bh)
        Me.Controls.Add(Me.Jar)
        Me.Controls.Add(Me.GZip)
        Me.Controls.Add(Me.Lha)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "_ArchiveBuilder"
        Me.Text = "_ArchiveBuilder"
        CType(Me.Lha, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Jar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZipSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Bh As AxZTVXSuite.AxBlakHoleX
    Friend WithEvents Lha As AxZTVXSuite.AxLhaX
    Friend WithEvents Cab As AxZTVXSuite.AxMakeCabX
    Friend WithEvents GZip As AxZTVXSuite.AxGZipX
    Friend WithEvents Tar As AxZTVXSuite.AxTarX
    Friend WithEvents Jar As AxZTVXSuite.AxJarX
    Friend WithEvents ZipSplitter As AxZTVXSuite.AxZipSplitterX
End Class
