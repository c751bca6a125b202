<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FindArchivesForm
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
    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents bOk As System.Windows.Forms.Button
    Friend WithEvents lwResults As System.Windows.Forms.ListView
    Friend WithEvents bOptions As System.Windows.Forms.Button
    Friend WithEvents ColumnName As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbExtensions As System.Windows.Forms.ComboBox
    Friend WithEvents SearchStatus As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarFound As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarActtiveFolder As System.Windows.Forms.StatusBarPanel
    Friend WithEvents lstIcons As System.Windows.Forms.ImageList

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ColumnPath As System.Windows.Forms.ColumnHeader
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.bCancel = New System.Windows.Forms.Button
        Me.bOk = New System.Windows.Forms.Button
        Me.lwResults = New System.Windows.Forms.ListView
        Me.ColumnName = New System.Windows.Forms.ColumnHeader
        Me.ColumnPath = New System.Windows.Forms.ColumnHeader
        Me.lstIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.bOptions = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbExtensions = New System.Windows.Forms.ComboBox
        Me.SearchStatus = New System.Windows.Forms.StatusBar
        Me.StatusBarFound = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarActtiveFolder = New System.Windows.Forms.StatusBarPanel
        CType(Me.StatusBarFound, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarActtiveFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bCancel
        '
        Me.bCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.bCancel.Location = New System.Drawing.Point(416, 80)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(88, 25)
        Me.bCancel.TabIndex = 8
        Me.bCancel.Text = "&Cancel"
        '
        'bOk
        '
        Me.bOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bOk.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.bOk.Location = New System.Drawing.Point(416, 48)
        Me.bOk.Name = "bOk"
        Me.bOk.Size = New System.Drawing.Size(88, 25)
        Me.bOk.TabIndex = 0
        Me.bOk.Text = "&Ok"
        '
        'lwResults
        '
        Me.lwResults.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lwResults.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnName, Me.ColumnPath})
        Me.lwResults.FullRowSelect = True
        Me.lwResults.Location = New System.Drawing.Point(0, 40)
        Me.lwResults.MultiSelect = False
        Me.lwResults.Name = "lwResults"
        Me.lwResults.Size = New System.Drawing.Size(408, 288)
        Me.lwResults.SmallImageList = Me.lstIcons
        Me.lwResults.TabIndex = 17
        Me.lwResults.View = System.Windows.Forms.View.Details
        '
        'ColumnName
        '
        Me.ColumnName.Text = "Name"
        Me.ColumnName.Width = 172
        '
        'ColumnPath
        '
        Me.ColumnPath.Text = "Path"
        Me.ColumnPath.Width = 200
        '
        'lstIcons
        '
        Me.lstIcons.ImageSize = New System.Drawing.Size(16, 16)
        Me.lstIcons.TransparentColor = System.Drawing.Color.Transparent
        '
        'bOptions
        '
        Me.bOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bOptions.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.bOptions.Location = New System.Drawing.Point(416, 112)
        Me.bOptions.Name = "bOptions"
        Me.bOptions.Size = New System.Drawing.Size(88, 25)
        Me.bOptions.TabIndex = 18
        Me.bOptions.Text = "&Options"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(40, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 23)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Search for"
        '
        'cbExtensions
        '
        Me.cbExtensions.Items.AddRange(New Object() {"*.rar", "*.zip", "*.7z", "*.cab", "*.lha", "*.ace", "*.arj", "*.jar", "*.arc", "*.zoo", "*.bh", "*.gz", "*.lse"})
        Me.cbExtensions.Location = New System.Drawing.Point(128, 8)
        Me.cbExtensions.Name = "cbExtensions"
        Me.cbExtensions.Size = New System.Drawing.Size(248, 21)
        Me.cbExtensions.TabIndex = 19
        Me.cbExtensions.Text = "Select archive type"
        '
        'SearchStatus
        '
        Me.SearchStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SearchStatus.Dock = System.Windows.Forms.DockStyle.None
        Me.SearchStatus.Location = New System.Drawing.Point(0, 328)
        Me.SearchStatus.Name = "SearchStatus"
        Me.SearchStatus.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarFound, Me.StatusBarActtiveFolder})
        Me.SearchStatus.ShowPanels = True
        Me.SearchStatus.Size = New System.Drawing.Size(512, 22)
        Me.SearchStatus.TabIndex = 22
        '
        'StatusBarFound
        '
        Me.StatusBarFound.Text = "Found "
        '
        'StatusBarActtiveFolder
        '
        Me.StatusBarActtiveFolder.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarActtiveFolder.Text = "Press Ok to begin searching."
        Me.StatusBarActtiveFolder.Width = 396
        '
        'FindArchivesForm
        '
        Me.AcceptButton = Me.bOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(512, 349)
        Me.Controls.Add(Me.SearchStatus)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cbExtensions)
        Me.Controls.Add(Me.bOptions)
        Me.Controls.Add(Me.lwResults)
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.bOk)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FindArchivesForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FindArchives"
        CType(Me.StatusBarFound, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarActtiveFolder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
