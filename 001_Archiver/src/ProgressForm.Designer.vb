Partial Class ProgressForm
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

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents gbFileProgress As System.Windows.Forms.GroupBox
    Friend WithEvents FileProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents EntireProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtProgress As System.Windows.Forms.Label
    Friend WithEvents time As System.Windows.Forms.Timer
    Friend WithEvents timeLabel As System.Windows.Forms.Label
    Friend WithEvents txtArchiveName As System.Windows.Forms.Label
    Friend WithEvents txtFileName As System.Windows.Forms.Label
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProgressForm))
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.gbFileProgress = New System.Windows.Forms.GroupBox
        Me.txtArchiveName = New System.Windows.Forms.Label
        Me.FileProgress = New System.Windows.Forms.ProgressBar
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.timeLabel = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtProgress = New System.Windows.Forms.Label
        Me.txtFileName = New System.Windows.Forms.Label
        Me.EntireProgress = New System.Windows.Forms.ProgressBar
        Me.Button3 = New System.Windows.Forms.Button
        Me.time = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.gbFileProgress.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(139, 172)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(124, 26)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Cancel"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(6, 172)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(124, 26)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Minimize"
        '
        'gbFileProgress
        '
        Me.gbFileProgress.Controls.Add(Me.txtArchiveName)
        Me.gbFileProgress.Controls.Add(Me.FileProgress)
        Me.gbFileProgress.Location = New System.Drawing.Point(5, 4)
        Me.gbFileProgress.Name = "gbFileProgress"
        Me.gbFileProgress.Size = New System.Drawing.Size(392, 68)
        Me.gbFileProgress.TabIndex = 3
        Me.gbFileProgress.TabStop = False
        Me.gbFileProgress.Text = "Current File"
        '
        'txtArchiveName
        '
        Me.txtArchiveName.Location = New System.Drawing.Point(16, 16)
        Me.txtArchiveName.Name = "txtArchiveName"
        Me.txtArchiveName.Size = New System.Drawing.Size(368, 12)
        Me.txtArchiveName.TabIndex = 3
        '
        'FileProgress
        '
        Me.FileProgress.Location = New System.Drawing.Point(8, 34)
        Me.FileProgress.Name = "FileProgress"
        Me.FileProgress.Size = New System.Drawing.Size(376, 22)
        Me.FileProgress.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.timeLabel)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtProgress)
        Me.GroupBox1.Controls.Add(Me.txtFileName)
        Me.GroupBox1.Controls.Add(Me.EntireProgress)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 78)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(392, 84)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Total"
        '
        'timeLabel
        '
        Me.timeLabel.Location = New System.Drawing.Point(321, 66)
        Me.timeLabel.Name = "timeLabel"
        Me.timeLabel.Size = New System.Drawing.Size(65, 12)
        Me.timeLabel.TabIndex = 7
        Me.timeLabel.Text = "00:00:00"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(230, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 12)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Elapsed Time:"
        '
        'txtProgress
        '
        Me.txtProgress.Location = New System.Drawing.Point(10, 66)
        Me.txtProgress.Name = "txtProgress"
        Me.txtProgress.Size = New System.Drawing.Size(94, 12)
        Me.txtProgress.TabIndex = 5
        Me.txtProgress.Text = "0%  completed"
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(9, 17)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(367, 15)
        Me.txtFileName.TabIndex = 4
        Me.txtFileName.Text = "Current File:"
        '
        'EntireProgress
        '
        Me.EntireProgress.Location = New System.Drawing.Point(8, 38)
        Me.EntireProgress.Name = "EntireProgress"
        Me.EntireProgress.Size = New System.Drawing.Size(376, 22)
        Me.EntireProgress.TabIndex = 3
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(272, 172)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(124, 26)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "Tray"
        '
        'time
        '
        Me.time.Interval = 1000
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("LS_main.ico"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'ProgressForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(402, 201)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gbFileProgress)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ProgressForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "cyroVanArchiver 2005 - Extracting Archive"
        Me.TopMost = True
        Me.gbFileProgress.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
