''' <summary>
''' Collects search settings for an _ArchiveSearcher that the caller passes in: scan all drives,
''' scan one logical drive chosen from a combo box, or scan one folder picked with a folder browser,
''' plus whether to include hidden folders. Each radio button enables only the control its mode
''' needs. On OK the settings are written into that same searcher, which is handed back through
''' ParametersSet before the form disposes itself.
''' </summary>
Public Class SearchOptionsForm

    Private Searcher As _ArchiveSearcher
    ''' <summary>
    ''' Read once when the form is built; the combo box lists these in the same order, so a selected
    ''' index maps straight back into this array.
    ''' </summary>
    Private drives As String() = Environment.GetLogicalDrives()
    Public Event ParametersSet(ByVal result As _ArchiveSearcher)
    ''' <summary>
    ''' Stays Nothing until the folder browser returns OK, and bOk_Click relies on that to refuse
    ''' folder mode.
    ''' </summary>
    Dim path As String
    Public Sub New(ByVal value As _ArchiveSearcher)
        MyBase.New()
        Searcher = value
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        SetTheDrives()
        Searcher = value
        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub SetTheDrives()
        Dim first As Boolean = True
        Me.cbDrive.Text = "Select Drive"

        For Each drive As String In drives

            cbDrive.Items.Add(drive)

        Next
    End Sub
    Private Sub rbScanDrive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbScanDrive.CheckedChanged
        cbDrive.Enabled = True
        bBrowse.Enabled = False
    End Sub

    Private Sub rbSpecificFolder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSpecificFolder.CheckedChanged
        bBrowse.Enabled = True
        cbDrive.Enabled = False
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAll.CheckedChanged
        cbDrive.Enabled = False
        bBrowse.Enabled = False
    End Sub
    Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click
        ' Scanning a drive with none picked, or a folder with none browsed, keeps the dialog open.
        If rbScanDrive.Checked And cbDrive.SelectedIndex = -1 Then
            cbDrive.Focus()
            Return
        ElseIf rbSpecificFolder.Checked And path Is Nothing Then
            bBrowse.Focus()
            Return
        End If

        ' The hidden-folder choice is applied whatever the mode; the checks below then set the
        ' scope, and the all-drives mode sets no start directory.
        Searcher.IncludeHiddenFolders(cbHidden.Checked)
        If rbScanDrive.Checked Then
            Searcher.ScanAllDrives(False)
            Searcher.SetStartDirectory(drives(cbDrive.SelectedIndex))

        End If

        If rbAll.Checked Then
            Searcher.ScanAllDrives(True)
        End If

        If rbSpecificFolder.Checked Then
            Searcher.ScanAllDrives(False)
            Searcher.SetStartDirectory(path)
        End If

        RaiseEvent ParametersSet(Searcher)
        Me.Dispose()
    End Sub

    Private WithEvents fileBrowseForm As FolderBrowserDialog
    Private Sub bBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bBrowse.Click
        Me.fileBrowseForm = New System.Windows.Forms.FolderBrowserDialog()
        Me.fileBrowseForm.ShowNewFolderButton = False
        Dim Result As DialogResult = Me.fileBrowseForm.ShowDialog()

        ' Cancelling the browser leaves any earlier path in place.
        If Result = DialogResult.OK Then
            path = Me.fileBrowseForm.SelectedPath
        End If
    End Sub
End Class
