Partial Public Class FavouriteFoldersForm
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FavouriteFoldersForm))
        Me.Button1 = New System.Windows.Forms.Button
        Me.bEdit = New System.Windows.Forms.Button
        Me.ResultList = New System.Windows.Forms.ListView
        Me.ColumnName = New System.Windows.Forms.ColumnHeader
        Me.ColumnPath = New System.Windows.Forms.ColumnHeader
        Me.ListIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(392, 112)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(104, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "&Ok"
        '
        'bEdit
        '
        Me.bEdit.Location = New System.Drawing.Point(392, 152)
        Me.bEdit.Name = "bEdit"
        Me.bEdit.Size = New System.Drawing.Size(104, 23)
        Me.bEdit.TabIndex = 4
        Me.bEdit.Text = "&Edit favourites"
        '
        'ResultList
        '
        Me.ResultList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnName, Me.ColumnPath})
        Me.ResultList.Location = New System.Drawing.Point(0, 0)
        Me.ResultList.Name = "ResultList"
        Me.ResultList.Size = New System.Drawing.Size(384, 312)
        Me.ResultList.SmallImageList = Me.ListIcons
        Me.ResultList.TabIndex = 8
        Me.ResultList.View = System.Windows.Forms.View.Details
        '
        'ColumnName
        '
        Me.ColumnName.Text = "Archive"
        Me.ColumnName.Width = 140
        '
        'ColumnPath
        '
        Me.ColumnPath.Text = "Path"
        Me.ColumnPath.Width = 201
        '
        'ListIcons
        '
        Me.ListIcons.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ListIcons.ImageSize = New System.Drawing.Size(16, 16)
        Me.ListIcons.TransparentColor = System.Drawing.Color.Transparent
        '
        'FavouriteFoldersForm
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(506, 311)
        Me.Controls.Add(Me.ResultList)
        Me.Controls.Add(Me.bEdit)
        Me.Controls.Add(Me.Button1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FavouriteFoldersForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Favourite Archives"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ResultList As System.Windows.Forms.ListView
    Friend WithEvents ColumnName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnPath As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListIcons As System.Windows.Forms.ImageList
    Friend WithEvents bEdit As System.Windows.Forms.Button
End Class
