' Configures and runs the Encrypt control to encrypt one file spec into an archive, and passes the
' control's events on to this class's own listeners. Encryption sets the archive, the file spec,
' the password and the method, then calls Compress with the add switch and shows the returned
' count in a message box. Each handler re-raises one Encrypt event. OnProgress passes only the
' archive-level progress integer. The others pass the control's event-args object as a plain
' Object, or nothing for OnActivate and OnDeactivate.
Partial Public Class _ArchiveEncryption

    Public Event OnProgress(ByVal e As Integer)
    Public Event OnDiskWriteProtectErr(ByVal e As Object)
    Public Event OnActivate()
    Public Event OnDeactivate()
    Public Event OnDiskInDrvErr(ByVal e As Object)
    Public Event OnDiskSpanFileExists(ByVal e As Object)
    Public Event OnInsertDisk(ByVal e As Object)
    Public Event OnNonWriteableArchive(ByVal e As Object)
    Public Event OnReplaceFile(ByVal e As Object)
    Public Event OnError(ByVal e As Object)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Sub Encryption(ByVal ArchiveName As String, ByVal EncryptName As String, ByVal Enc As Integer, ByVal Password As String)
        Encrypt.ArchiveFile = ArchiveName
        ' Clearing first keeps file specs left from an earlier call out of this run, so only
        ' EncryptName is processed.
        Encrypt.FileSpec.Clear()
        Encrypt.FileSpec.Add(EncryptName)
        Encrypt.Password = Password
        ' An empty password always selects emNone, whatever Enc holds.
        If Password = "" Then
            Encrypt.EncryptionMethodUsed = ZTVXSuite.ztvEncryptionMethod.emNone
        Else
            ' CType does not check that Enc names a defined ztvEncryptionMethod member, so an
            ' out-of-range integer passes straight to the control.
            Encrypt.EncryptionMethodUsed = CType(Enc, ZTVXSuite.ztvEncryptionMethod)
        End If
        Encrypt.RecurseDirs = False
        Encrypt.Switch = ZTVXSuite.ztvSwitch.swAdd
        ' Str puts a leading space before a non-negative number, so a return of 3 shows as "Files
        ' Encrypted:  3".
        MsgBox("Files Encrypted: " & Str(Encrypt.Compress()))
    End Sub

    Private Sub Encrypt_OnProgress(ByVal sender As Object, ByVal e As AxZTVXSuite.IZipXEvents_OnProgressEvent) Handles Encrypt.OnProgress
        ' Listeners get only progressByArchive, not the per-file progress.
        RaiseEvent OnProgress(e.progressByArchive)
    End Sub

    Private Sub Encrypt_OnDeactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Encrypt.OnDeactivate
        RaiseEvent OnDeactivate()
    End Sub

    Private Sub Encrypt_OnActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Encrypt.OnActivate
        RaiseEvent OnActivate()
    End Sub

    Private Sub Encrypt_OnDiskInDrvErr(ByVal sender As Object, ByVal e As AxZTVXSuite.IZipXEvents_OnDiskInDrvErrEvent) Handles Encrypt.OnDiskInDrvErr
        ' Listeners receive the AxZTVXSuite event-args object typed as Object and must cast it
        ' back to read its fields.
        RaiseEvent OnDiskInDrvErr(e)
    End Sub

    Private Sub Encrypt_OnDiskSpanFileExists(ByVal sender As Object, ByVal e As AxZTVXSuite.IZipXEvents_OnDiskSpanFileExistsEvent) Handles Encrypt.OnDiskSpanFileExists
        RaiseEvent OnDiskSpanFileExists(e)
    End Sub

    Private Sub Encrypt_OnDiskWriteProtectErr(ByVal sender As Object, ByVal e As AxZTVXSuite.IZipXEvents_OnDiskWriteProtectErrEvent) Handles Encrypt.OnDiskWriteProtectErr
        RaiseEvent OnDiskWriteProtectErr(e)
    End Sub

    Private Sub Encrypt_OnInsertDisk(ByVal sender As Object, ByVal e As AxZTVXSuite.IZipXEvents_OnInsertDiskEvent) Handles Encrypt.OnInsertDisk
        RaiseEvent OnInsertDisk(e)
    End Sub

    Private Sub Encrypt_OnNonWriteableArchive(ByVal sender As Object, ByVal e As AxZTVXSuite.IZipXEvents_OnNonWriteableArchiveEvent) Handles Encrypt.OnNonWriteableArchive
        RaiseEvent OnNonWriteableArchive(e)
    End Sub

    Private Sub Encrypt_OnError(ByVal sender As Object, ByVal e As AxZTVXSuite.IZipXEvents_OnErrorEvent) Handles Encrypt.OnError
        RaiseEvent OnError(e)
    End Sub

    Private Sub Encrypt_OnReplaceFile(ByVal sender As Object, ByVal e As AxZTVXSuite.IZipXEvents_OnReplaceFileEvent) Handles Encrypt.OnReplaceFile
        RaiseEvent OnReplaceFile(e)
    End Sub

End Class
