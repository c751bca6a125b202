' Encrypts an existing archive into a destination file chosen by the user, using a selected
' encryption option and a password, through an _ArchiveEncryption component. The user must pick
' the source archive before the destination. Pressing OK passes all four values to Encryption and
' then closes the form. While the component runs, it raises events. The handlers below answer
' these events with message boxes, setting fields on the event object to tell the component how to
' proceed, and they move the progress bar.
Imports AxInterop.ZTVXSuite

Public Class EncryptArchiveForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' WithEvents is required for the Handles clauses in the Events region to bind to this
    ''' instance.
    ''' </summary>
    Dim WithEvents Encr As New _ArchiveEncryption

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub

    Private Sub EncryptArchiveForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Preselects the first option so SelectedIndex is never -1 when btnOk passes it on.
        Me.cbEncrypt.SelectedIndex = 0
    End Sub

    Private Sub btnArchive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArchive.Click
        Dim OpenFile As New OpenFileDialog
        OpenFile.Filter = "ZIP file|*.zip|LHA file|*.lha|CAB file|*.cab|BH (BlackHole) file|*.bh|TAR |*.tar|GZip|*.gz|JAR|*.jar"
        OpenFile.Title = "Select archive to encode"
        OpenFile.RestoreDirectory = True
        Dim result As DialogResult = OpenFile.ShowDialog()
        If result = DialogResult.OK Then
            Me.txtArchiveFile.Text = OpenFile.FileName
        End If
        OpenFile.Dispose()
    End Sub

    Private Sub btnDestination_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDestination.Click
        ' A destination can only be chosen once a source archive path is present.
        If Me.txtArchiveFile.Text = "" Then
            MsgBox("Please select a source archive first.", MsgBoxStyle.Information, "LS Archiver")
            Exit Sub
        End If

        Dim save As DialogResult
        Dim Savefile As New SaveFileDialog
        Savefile.Filter = "LS Archive Encrypt file|*.lse"
        Savefile.Title = "Select destination file"
        Savefile.RestoreDirectory = True
        save = Savefile.ShowDialog

        If save = DialogResult.OK Then
            Me.txtDestination.Text = Savefile.FileName
        End If

        Savefile.Dispose()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The destination is passed first and the source second. SelectedIndex is shifted to
        ' 1-based, so the first list entry (index 0) sends 1.
        Encr.Encryption(Me.txtDestination.Text, Me.txtArchiveFile.Text, Me.cbEncrypt.SelectedIndex + 1, Me.txtPass.Text)
        ' Setting DialogResult before disposing lets a caller using ShowDialog see OK.
        DialogResult = DialogResult.OK
        Me.Dispose()
    End Sub

#Region " Events "

    Private Sub Encr_OnActivate() Handles Encr.OnActivate
        ' Activate resets the bar to 0 and deactivate fills it to 100, framing the OnProgress
        ' updates.
        Progress.Value = 0
    End Sub

    Private Sub Encr_OnDeactivate() Handles Encr.OnDeactivate
        Progress.Value = 100
    End Sub

    Private Sub Encr_OnDiskInDrvErr(ByVal e As Object) Handles Encr.OnDiskInDrvErr
        ' OK clears abort so the operation retries; Cancel leaves abort at whatever the component
        ' set.
        If MsgBox("OnDiskDrvErr Event" + Chr(10) + Chr(10) + "Insert disk, press OK when ready...", MsgBoxStyle.Critical + MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then e.abort = False
    End Sub

    Private Sub Encr_OnDiskSpanFileExists(ByVal e As Object) Handles Encr.OnDiskSpanFileExists
        ' The overwrite mode is changed only on OK; otherwise the component's own value stays.
        If MsgBox("OnDiskSpanFileExists Event" + Chr(10) + Chr(10) + "Overwrite file " + e.fileName, MsgBoxStyle.Information + MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then e.overwriteMode = ZTVXSuite.ztvOverwriteMode.omOverwrite
    End Sub

    Private Sub Encr_OnDiskWriteProtectErr(ByVal e As Object) Handles Encr.OnDiskWriteProtectErr
        If MsgBox("OnDiskWriteProtectErr Event" + Chr(10) + Chr(10) + "Disk write protect error... correct before pressing OK.", MsgBoxStyle.Information + MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then e.abort = False
    End Sub

    Private Sub Encr_OnInsertDisk(ByVal e As Object) Handles Encr.OnInsertDisk
        Select Case MsgBox("Insert disk# : " + e.volumeName, MsgBoxStyle.Information + MsgBoxStyle.OkCancel)
            Case MsgBoxResult.Ok : e.cancel = False
            ' Cancel does nothing, leaving e.cancel as the component supplied it.
            Case MsgBoxResult.Cancel
        End Select
    End Sub

    Private Sub Encr_OnNonWriteableArchive(ByVal e As Object) Handles Encr.OnNonWriteableArchive
        If MsgBox(e.archiveFile + " is Readonly, SysFile, or Hidden file..." + Chr(13) + Chr(10) + "Write to this file?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then e.writeToFile = True
    End Sub

    Private Sub Encr_OnReplaceFile(ByVal e As Object) Handles Encr.OnReplaceFile
        ' The old and new file are listed one after the other, each with its name, size and date
        ' on separate CRLF lines.
        Dim prompt As String = "Replace:" + Chr(13) + Chr(10) + e.fileName + Chr(13) + Chr(10) + "Size: " + e.fileSize + Chr(13) + Chr(10) + "Date: " + FormatDateTime(e.oldDate) + Chr(13) + Chr(10) + Chr(13) + Chr(10) + "With:" + Chr(13) + Chr(10) + e.newFileName + Chr(13) + Chr(10) + "Size: " + e.newFileSize + Chr(13) + Chr(10) + "Date: " + FormatDateTime(e.newDate) + Chr(13) + Chr(10)
        If MsgBox(prompt, MsgBoxStyle.OkCancel + MsgBoxStyle.Critical, "File overwrite confirmation") = MsgBoxResult.Ok Then e.replace = True
    End Sub

    Private Sub Encr_OnError(ByVal e As Object) Handles Encr.OnError
        ' Str puts a leading space before non-negative codes, for example 5 gives " 5".
        MsgBox(e.FileName + Chr(13) + Chr(10) + "Error: " + Str(e.ECode) + Chr(13) + Chr(10))
    End Sub

    Private Sub Encr_OnProgress(ByVal e As Integer) Handles Encr.OnProgress
        ' The event value is assigned directly, so it must lie within the bar's Minimum and
        ' Maximum.
        Progress.Value = e
    End Sub

#End Region

End Class
