Partial Class FindFilesInArchiveForm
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
    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageName As System.Windows.Forms.TabPage
    Friend WithEvents TabPageSize As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bOk As System.Windows.Forms.Button
    Friend WithEvents rbAllDates As System.Windows.Forms.RadioButton
    Friend WithEvents lBetween As System.Windows.Forms.Label
    Friend WithEvents lAnd As System.Windows.Forms.Label
    Friend WithEvents rbAllSizes As System.Windows.Forms.RadioButton
    Friend WithEvents rbFindFilesInRange As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbTypeOfCompare As System.Windows.Forms.ComboBox
    Friend WithEvents txtFilesToSearch As System.Windows.Forms.TextBox
    Friend WithEvents rbBysSetDate As System.Windows.Forms.RadioButton
    Private WithEvents txtSize As System.Windows.Forms.TextBox
    Friend WithEvents TabPageDate As System.Windows.Forms.TabPage
    Friend WithEvents dateBetween As System.Windows.Forms.DateTimePicker
    Friend WithEvents dateTo As System.Windows.Forms.DateTimePicker
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.bCancel = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPageName = New System.Windows.Forms.TabPage
        Me.txtFilesToSearch = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPageDate = New System.Windows.Forms.TabPage
        Me.dateTo = New System.Windows.Forms.DateTimePicker
        Me.dateBetween = New System.Windows.Forms.DateTimePicker
        Me.lAnd = New System.Windows.Forms.Label
        Me.lBetween = New System.Windows.Forms.Label
        Me.rbBysSetDate = New System.Windows.Forms.RadioButton
        Me.rbAllDates = New System.Windows.Forms.RadioButton
        Me.TabPageSize = New System.Windows.Forms.TabPage
        Me.cbTypeOfCompare = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSize = New System.Windows.Forms.TextBox
        Me.rbFindFilesInRange = New System.Windows.Forms.RadioButton
        Me.rbAllSizes = New System.Windows.Forms.RadioButton
        Me.bOk = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPageName.SuspendLayout()
        Me.TabPageDate.SuspendLayout()
        Me.TabPageSize.SuspendLayout()
        Me.SuspendLayout()
        '
        'bCancel
        '
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Location = New System.Drawing.Point(264, 176)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.TabIndex = 0
        Me.bCancel.Text = "&Cancel"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPageName)
        Me.TabControl1.Controls.Add(Me.TabPageDate)
        Me.TabControl1.Controls.Add(Me.TabPageSize)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(336, 160)
        Me.TabControl1.TabIndex = 1
        '
        'TabPageName
        '
        Me.TabPageName.Controls.Add(Me.txtFilesToSearch)
        Me.TabPageName.Controls.Add(Me.Label1)
        Me.TabPageName.Location = New System.Drawing.Point(4, 22)
        Me.TabPageName.Name = "TabPageName"
        Me.TabPageName.Size = New System.Drawing.Size(328, 134)
        Me.TabPageName.TabIndex = 0
        Me.TabPageName.Text = "Name"
        '
        'txtFilesToSearch
        '
        Me.txtFilesToSearch.Location = New System.Drawing.Point(112, 48)
        Me.txtFilesToSearch.Name = "txtFilesToSearch"
        Me.txtFilesToSearch.Size = New System.Drawing.Size(168, 21)
        Me.txtFilesToSearch.TabIndex = 1
        Me.txtFilesToSearch.Text = "*.*"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(24, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "File Name:"
        '
        'TabPageDate
        '
        Me.TabPageDate.Controls.Add(Me.dateTo)
        Me.TabPageDate.Controls.Add(Me.dateBetween)
        Me.TabPageDate.Controls.Add(Me.lAnd)
        Me.TabPageDate.Controls.Add(Me.lBetween)
        Me.TabPageDate.Controls.Add(Me.rbBysSetDate)
        Me.TabPageDate.Controls.Add(Me.rbAllDates)
        Me.TabPageDate.Location = New System.Drawing.Point(4, 22)
        Me.TabPageDate.Name = "TabPageDate"
        Me.TabPageDate.Size = New System.Drawing.Size(328, 134)
        Me.TabPageDate.TabIndex = 1
        Me.TabPageDate.Text = "Date"
        '
        'dateTo
        '
        Me.dateTo.Enabled = False
        Me.dateTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dateTo.Location = New System.Drawing.Point(176, 88)
        Me.dateTo.Name = "dateTo"
        Me.dateTo.Size = New System.Drawing.Size(96, 21)
        Me.dateTo.TabIndex = 5
        '
        'dateBetween
        '
        Me.dateBetween.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.dateBetween.Enabled = False
        Me.dateBetween.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dateBetween.Location = New System.Drawing.Point(40, 88)
        Me.dateBetween.Name = "dateBetween"
        Me.dateBetween.Size = New System.Drawing.Size(96, 21)
        Me.dateBetween.TabIndex = 4
        Me.dateBetween.Value = New Date(2004, 4, 21, 0, 0, 0, 0)
        '
        'lAnd
        '
        Me.lAnd.Location = New System.Drawing.Point(176, 72)
        Me.lAnd.Name = "lAnd"
        Me.lAnd.TabIndex = 3
        Me.lAnd.Text = "and:"
        '
        'lBetween
        '
        Me.lBetween.Location = New System.Drawing.Point(40, 72)
        Me.lBetween.Name = "lBetween"
        Me.lBetween.TabIndex = 2
        Me.lBetween.Text = "Between:"
        '
        'rbBysSetDate
        '
        Me.rbBysSetDate.Location = New System.Drawing.Point(24, 40)
        Me.rbBysSetDate.Name = "rbBysSetDate"
        Me.rbBysSetDate.Size = New System.Drawing.Size(208, 24)
        Me.rbBysSetDate.TabIndex = 1
        Me.rbBysSetDate.Text = "&Files created or modified on"
        '
        'rbAllDates
        '
        Me.rbAllDates.Checked = True
        Me.rbAllDates.Location = New System.Drawing.Point(24, 16)
        Me.rbAllDates.Name = "rbAllDates"
        Me.rbAllDates.TabIndex = 0
        Me.rbAllDates.TabStop = True
        Me.rbAllDates.Text = "&All Dates"
        '
        'TabPageSize
        '
        Me.TabPageSize.Controls.Add(Me.cbTypeOfCompare)
        Me.TabPageSize.Controls.Add(Me.Label2)
        Me.TabPageSize.Controls.Add(Me.txtSize)
        Me.TabPageSize.Controls.Add(Me.rbFindFilesInRange)
        Me.TabPageSize.Controls.Add(Me.rbAllSizes)
        Me.TabPageSize.Location = New System.Drawing.Point(4, 22)
        Me.TabPageSize.Name = "TabPageSize"
        Me.TabPageSize.Size = New System.Drawing.Size(328, 134)
        Me.TabPageSize.TabIndex = 2
        Me.TabPageSize.Text = "Size"
        '
        'cbTypeOfCompare
        '
        Me.cbTypeOfCompare.Enabled = False
        Me.cbTypeOfCompare.Items.AddRange(New Object() {"Bigger", "Smaller"})
        Me.cbTypeOfCompare.Location = New System.Drawing.Point(56, 88)
        Me.cbTypeOfCompare.Name = "cbTypeOfCompare"
        Me.cbTypeOfCompare.Size = New System.Drawing.Size(104, 21)
        Me.cbTypeOfCompare.TabIndex = 4
        Me.cbTypeOfCompare.Text = "Equal "
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(168, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "kb"
        '
        'txtSize
        '
        Me.txtSize.AccessibleDescription = ""
        Me.txtSize.AccessibleName = ""
        Me.txtSize.Enabled = False
        Me.txtSize.Location = New System.Drawing.Point(56, 64)
        Me.txtSize.Name = "txtSize"
        Me.txtSize.Size = New System.Drawing.Size(104, 21)
        Me.txtSize.TabIndex = 2
        Me.txtSize.Text = ""
        '
        'rbFindFilesInRange
        '
        Me.rbFindFilesInRange.Location = New System.Drawing.Point(32, 40)
        Me.rbFindFilesInRange.Name = "rbFindFilesInRange"
        Me.rbFindFilesInRange.Size = New System.Drawing.Size(152, 16)
        Me.rbFindFilesInRange.TabIndex = 1
        Me.rbFindFilesInRange.Text = "&Find files in the range"
        '
        'rbAllSizes
        '
        Me.rbAllSizes.Checked = True
        Me.rbAllSizes.Location = New System.Drawing.Point(32, 16)
        Me.rbAllSizes.Name = "rbAllSizes"
        Me.rbAllSizes.TabIndex = 0
        Me.rbAllSizes.TabStop = True
        Me.rbAllSizes.Text = "&All sizes"
        '
        'bOk
        '
        Me.bOk.Location = New System.Drawing.Point(176, 176)
        Me.bOk.Name = "bOk"
        Me.bOk.TabIndex = 2
        Me.bOk.Text = "&Ok"
        '
        'FindFilesInArchiveForm
        '
        Me.AcceptButton = Me.bOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(354, 207)
        Me.Controls.Add(Me.bOk)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.bCancel)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FindFilesInArchiveForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageName.ResumeLayout(False)
        Me.TabPageDate.ResumeLayout(False)
        Me.TabPageSize.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
