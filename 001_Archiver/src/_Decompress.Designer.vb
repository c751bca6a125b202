Imports System.ComponentModel

Partial Class _Decompress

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
    Private components As IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents UnAce As AxZTVXSuite.AxUnAceX
    Friend WithEvents UnArc As AxZTVXSuite.AxUnArcX
    Friend WithEvents UnArj As AxZTVXSuite.AxUnArjX
    Friend WithEvents UnBh As AxZTVXSuite.AxUnBhX
    Friend WithEvents UnCab As AxZTVXSuite.AxUnCabX
    Friend WithEvents UnGZip As AxZTVXSuite.AxUnGZipX
    Friend WithEvents UnJar As AxZTVXSuite.AxUnJarX
    Friend WithEvents UnLha As AxZTVXSuite.AxUnLhaX
    Friend WithEvents UnRar As AxZTVXSuite.AxUnRarX
    Friend WithEvents UnTar As AxZTVXSuite.AxUnTarX
    Friend WithEvents UnZip As AxZTVXSuite.AxUnZipX
    Friend WithEvents UnZoo As AxZTVXSuite.AxUnZooX
    Friend WithEvents ZipTv As AxZTVXSuite.AxZipTVX

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(_Decompress))
        Me.UnAce = New AxZTVXSuite.AxUnAceX
        Me.UnArc = New AxZTVXSuite.AxUnArcX
        Me.UnArj = New AxZTVXSuite.AxUnArjX
        Me.UnBh = New AxZTVXSuite.AxUnBhX
        Me.UnCab = New AxZTVXSuite.AxUnCabX
        Me.UnGZip = New AxZTVXSuite.AxUnGZipX
        Me.UnJar = New AxZTVXSuite.AxUnJarX
        Me.UnLha = New AxZTVXSuite.AxUnLhaX
        Me.UnRar = New AxZTVXSuite.AxUnRarX
        Me.UnTar = New AxZTVXSuite.AxUnTarX
        Me.UnZip = New AxZTVXSuite.AxUnZipX
        Me.UnZoo = New AxZTVXSuite.AxUnZooX
        Me.ZipTv = New AxZTVXSuite.AxZipTVX
        CType(Me.UnAce, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnArc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnArj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnBh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnCab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnGZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnJar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnLha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnRar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnTar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnZoo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZipTv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UnAce
        '
        Me.UnAce.Enabled = True
        Me.UnAce.Location = New System.Drawing.Point(8, 8)
        Me.UnAce.Name = "UnAce"
        Me.UnAce.OcxState = CType(resources.GetObject("UnAce.OcxState"), System.Windows.Forms.AxHost.State)
        Me.UnAce.Size = New System.Drawing.Size(24, 24)
        Me.UnAce.TabIndex = 0
        '
        'UnArc
        '
        Me.UnArc.Enabled = True
        Me.UnArc.Location = New System.Drawing.Point(40, 8)
        Me.UnArc.Name = "UnArc"
        Me.UnArc.OcxState = CType(resources.GetObject("UnArc.OcxState"), System.Windows.Forms.AxHost.State)
        Me.UnArc.Size = New System.Drawing.Size(24, 24)
        Me.UnArc.TabIndex = 1
        '
        'UnArj
        '
        Me.UnArj.Enabled = True
        Me.UnArj.Location = New System.Drawing.Point(72, 8)
        Me.UnArj.Name = "UnArj"
        Me.UnArj.OcxState = CType(resources.GetObject("UnArj.OcxState"), System.Windows.Forms.AxHost.State)
        Me.UnArj.Size = New System.Drawing.Size(24, 24)
        Me.UnArj.TabIndex = 2
        '
        'UnBh
        '
        Me.UnBh.Enabled = True
        Me.UnBh.Location = New System.Drawing.Point(104, 8)
        Me.UnBh.Name = "UnBh"
        Me.UnBh.OcxState = CType(resources.GetObject("UnBh.OcxState"), System.Windows.Forms.AxHost.State)
        Me.UnBh.Size = New System.Drawing.Size(24, 24)
        Me.UnBh.TabIndex = 3
        '
        'UnCab
        '
        Me.UnCab.Enabled = True
        Me.UnCab.Location = New System.Drawing.Point(136, 8)
        Me.UnCab.Name = "UnCab"
        Me.UnCab.OcxState = CType(resources.GetObject("UnCab.OcxState"), System.Windows.Forms.AxHost.State)
        Me.UnCab.Size = New System.Drawing.Size(24, 24)
        Me.UnCab.TabIndex = 4
        '
        'UnGZip
        '
        Me.UnGZip.Enabled = True
        Me.UnGZip.Location = New System.Drawing.Point(168, 8)
        Me.UnGZip.Name = "UnGZip"
        Me.UnGZip.OcxState = CType(resources.GetObject("UnGZip.OcxState"), System.Windows.Forms.AxHost.State)
        Me.UnGZip.Size = New System.Drawing.Size(24, 24)
        Me.UnGZip.TabIndex = 5
        '
        'UnJar
        '
        Me.UnJar.Enabled = True
        Me.UnJar.Location = New System.Drawing.Point(200, 8)
        Me.UnJar.Name = "UnJar"
        Me.UnJar.OcxState = CType(resources.GetObject("UnJar.OcxState"), System.Windows.Forms.AxHost.State)
        Me.UnJar.Size = New System.Drawing.Size(24, 24)
        Me.UnJar.TabIndex = 6
        '
        'UnLha
        '
        Me.UnLha.Enabled = True
        Me.UnLha.Location = New System.Drawing.Point(232, 8)
        Me.UnLha.Name = "UnLha"
        Me.UnLha.OcxState = CType(resources.GetObject("UnLha.OcxState"), System.Windows.Forms.AxHost.State)
        Me.UnLha.Size = New System.Drawing.Size(24, 24)
        Me.UnLha.TabIndex = 7
        '
        'UnRar
        '
        Me.UnRar.Enabled = True
        Me.UnRar.Location = New System.Drawing.Point(264, 8)
        Me.UnRar.Name = "UnRar"
        Me.UnRar.OcxState = CType(resources.GetObject("UnRar.OcxState"), System.Windows.Forms.AxHost.State)
        Me.UnRar.Size = New System.Drawing.Size(24, 24)
        Me.UnRar.TabIndex = 8
        '
        'UnTar
        '
        Me.UnTar.Enabled = True
        Me.UnTar.Location = New System.Drawing.Point(296, 8)
        Me.UnTar.Name = "UnTar"
        Me.UnTar.OcxState = CType(resources.GetObject("UnTar.OcxState"), System.Windows.Forms.AxHost.State)
        Me.UnTar.Size = New System.Drawing.Size(24, 24)
        Me.UnTar.TabIndex = 10
        '
        'UnZip
        '
        Me.UnZip.Enabled = True
        Me.UnZip.Location = New System.Drawing.Point(328, 8)
        Me.UnZip.Name = "UnZip"
        Me.UnZip.OcxState = CType(resources.GetObject("UnZip.OcxState"), System.Windows.Forms.AxHost.State)
        Me.UnZip.Size = New System.Drawing.Size(24, 24)
        Me.UnZip.TabIndex = 11
        '
        'UnZoo
        '
        Me.UnZoo.Enabled = True
        Me.UnZoo.Location = New System.Drawing.Point(360, 8)
        Me.UnZoo.Name = "UnZoo"
        Me.UnZoo.OcxState = CType(resources.GetObject("UnZoo.OcxState"), System.Windows.Forms.AxHost.State)
        Me.UnZoo.Size = New System.Drawing.Size(24, 24)
        Me.UnZoo.TabIndex = 12
        '
        'ZipTv
        '
        Me.ZipTv.Enabled = True
        Me.ZipTv.Location = New System.Drawing.Point(392, 8)
        Me.ZipTv.Name = "ZipTv"
        Me.ZipTv.OcxState = CType(resources.GetObject("ZipTv.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ZipTv.Size = New System.Drawing.Size(24, 24)
        Me.ZipTv.TabIndex = 13
        '
        '_Decompress
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(456, 46)
        Me.Controls.Add(Me.ZipTv)
        Me.Controls.Add(Me.UnZoo)
        Me.Controls.Add(Me.UnZip)
        Me.Controls.Add(Me.UnTar)
        Me.Controls.Add(Me.UnRar)
        Me.Controls.Add(Me.UnLha)
        Me.Controls.Add(Me.UnJar)
        Me.Controls.Add(Me.UnGZip)
        Me.Controls.Add(Me.UnCab)
        Me.Controls.Add(Me.UnBh)
        Me.Controls.Add(Me.UnArj)
        Me.Controls.Add(Me.UnArc)
        Me.Controls.Add(Me.UnAce)
        Me.Name = "_Decompress"
        Me.Text = "_Decompress"
        CType(Me.UnAce, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnArc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnArj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnBh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnCab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnGZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnJar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnLha, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnRar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnTar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnZoo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZipTv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
