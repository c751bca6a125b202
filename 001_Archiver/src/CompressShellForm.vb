' Collects options for building an archive from a queue of files and hands them to ActiveArchive.
' The constructor fills one array of method names per format from CompressMethods. Picking a
' format (radio button or Browse) goes through SetArchiveName, which takes the archive type from
' the file extension, calls Browser.SetArchiveParameters, then ChangeParam refills the method list
' and resets the defaults. Files are queued with AddFiles. Compress copies the checkbox and combo
' state into ActiveArchive, archives the queue, empties it and closes the form.
Imports ExpTreeLib
Public Class CompressShellForm
    Private testTime As Date
    ''' <summary>
    ''' Per-format method name lists, filled once in the constructor; ChangeParam copies the list
    ''' matching the archive type into cmbCompress.
    ''' </summary>
    Dim Zip As String()
    Dim BH As String()
    Dim Lha As String()
    Dim Cab As String()
    Dim Gz As String()
    Dim Tar As String()
    Dim Jar As String()
    ''' <summary>
    ''' Queue built by AddFiles; Compress passes it to ActiveArchive.Archivate and then empties it.
    ''' </summary>
    Private FilesToArchive As New FileArray
    ''' <summary>
    ''' Base path without extension; each format radio button appends its own, e.g. "backup" becomes
    ''' "backup.zip".
    ''' </summary>
    Public DefArchName As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Zip = CompressMethods("Zip")
        ' These arrays are read by ChangeParam through SetArchiveName, so they must be filled
        ' before any format is chosen.
        BH = CompressMethods("Bh")
        Lha = CompressMethods("Lha")
        Cab = CompressMethods("Cab")
        Gz = CompressMethods("Gz")
        Tar = CompressMethods("Tar")
        Jar = CompressMethods("Jar")

    End Sub

    Private WithEvents Browser As New _ArchiveBrowser

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel disposes the form at once, so queued files are not archived.
        Dispose()
    End Sub


    Public Function IsFile(ByVal FullFileName As String) As Boolean
        Dim fInfo As New IO.FileInfo(FullFileName)
        ' The And keeps only the Directory bit, and VB treats the nonzero result as True.
        If (fInfo.Attributes And IO.FileAttributes.Directory) Then
            IsFile = False
        Else
            IsFile = True
        End If
    End Function

    ''' <summary>
    ''' Resets the shared options, then, by archive type, sets the profile text, appends that type's
    ''' methods and picks a default index; it relies on SetArchiveName having cleared cmbCompress
    ''' first.
    ''' </summary>
    Private Sub ChangeParam()
        txtVSize.Enabled = False
        chkIncludeSub.Checked = True
        chkIncludeSyst.Checked = True
        cmbProfile.Text = "ZIP Default"
        Dim cntr, cnt As Integer
        ' Matching is case-sensitive against lowercase literals, so a type such as "ZIP" hits no
        ' Case and only the shared settings run.
        Dim arch_type As String = ActiveArchive.ArchiveTypeProperty
        Select Case arch_type
            Case "zip"
                cmbSpann.Enabled = True
                cmbProfile.Text = "ZIP"
                cmbCompress.Text = Zip(0)
                cnt = Zip.Length
                For cntr = 0 To cnt - 1
                    cmbCompress.Items.Add(Zip(cntr))
                    Console.WriteLine(Convert.ToString(cntr) & Zip(cntr))
                Next
                cmbCompress.SelectedIndex = 3
            Case "bh"
                cmbProfile.Text = "BH"
                cmbCompress.Text = BH(0)
                cnt = BH.Length
                For cntr = 0 To cnt - 1
                    cmbCompress.Items.Add(BH(cntr))
                Next
                cmbCompress.SelectedIndex = 0
            Case "lha"
                cmbCompress.Text = Lha(2)
                cmbProfile.Text = "LHA"
                cnt = Lha.Length
                For cntr = 0 To cnt - 1
                    cmbCompress.Items.Add(Lha(cntr))
                Next
                cmbCompress.SelectedIndex = 0
            Case "cab"
                cmbCompress.Text = Cab(1)
                cmbProfile.Text = "CAB"
                cnt = Cab.Length
                For cntr = 0 To cnt - 1
                    cmbCompress.Items.Add(Cab(cntr))
                Next
                cmbCompress.SelectedIndex = 1
            Case "gz"
                cmbCompress.Text = Gz(0)
                cmbProfile.Text = "GZ"
                cnt = Gz.Length
                For cntr = 0 To cnt - 1
                    cmbCompress.Items.Add(Gz(cntr))
                Next
                cmbCompress.SelectedIndex = 3
            Case "tar"
                cmbCompress.Text = Tar(0)
                cmbProfile.Text = "TAR"
                cnt = Tar.Length
                For cntr = 0 To cnt - 1
                    cmbCompress.Items.Add(Tar(cntr))
                Next
                cmbCompress.SelectedIndex = 0
            Case "jar"
                btnPass.Enabled = True
                cmbProfile.Text = "JAR"
                cmbCompress.Text = Jar(0)
                cnt = Jar.Length
                For cntr = 0 To cnt - 1
                    cmbCompress.Items.Add(Jar(cntr))
                Next
                cmbCompress.SelectedIndex = 3
        End Select
        ' Runs for every type, matched or not; the spanning handler then sets txtVSize from this
        ' index.
        cmbSpann.SelectedIndex = 9
        ' If this changes the index, cmbZEncrypt_SelectedIndexChanged disables btnPass, which can
        ' undo the Enabled set for jar above.
        cmbZEncrypt.SelectedIndex = 0
    End Sub


    Private Sub cmbZEncrypt_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbZEncrypt.SelectedIndexChanged
        ' Choice 0 needs no password, so the password button is off.
        If cmbZEncrypt.SelectedIndex = 0 Then
            btnPass.Enabled = False
        Else
            btnPass.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Only "Custom" (index 8) takes a typed size, so only it enables the box.
    ''' </summary>
    Private Sub cmbSpann_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSpann.SelectedIndexChanged
        txtVSize.Enabled = (cmbSpann.SelectedIndex = 8)
    End Sub

    Private Sub btnPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPass.Click
        Dim SetPass As New frmSetPassword
        ' The password dialog gets the encryption choice as its index.
        SetPass.EncryptProperty = cmbZEncrypt.SelectedIndex
        SetPass.ShowDialog()
    End Sub


    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' The extension picked here becomes the archive type in SetArchiveName.
        dlgOpenArchive.Filter = "ZIP file|*.zip|LHA file|*.lha|CAB file|*.cab|BH (BlackHole) file|*.bh|TAR |*.tar|GZip|*.gz|JAR|*.jar"
        Dim result As DialogResult = dlgOpenArchive.ShowDialog()
        If result = DialogResult.OK Then
            SetArchiveName(dlgOpenArchive.FileName)
        End If
        dlgOpenArchive.RestoreDirectory = (True)
    End Sub

    Public Sub AddFiles(ByVal FileName As String)
        ' Each name is wrapped and appended; duplicates are not checked here.
        Dim oFileInfo = New FileInfo
        oFileInfo.SetName(FileName)
        FilesToArchive.add(oFileInfo)
    End Sub

    Public Sub SetArchiveName(ByVal ArchiveName As String)
        ' Clearing first keeps ChangeParam from adding to the previous format's methods.
        cmbCompress.Items.Clear()
        ActiveArchive.ArchiveNameProperty = ArchiveName
        txtPathName.Text = ArchiveName
        Dim dotIndex As Integer = ActiveArchive.ArchiveNameProperty.LastIndexOf(".")
        ' Type is the text after the last dot: "C:\a\b.tar" gives dotIndex 6 and Remove(0, 7)
        ' leaves "tar"; with no dot, dotIndex is -1 and the whole name is kept.
        ActiveArchive.ArchiveTypeProperty = ActiveArchive.ArchiveNameProperty.Remove(0, dotIndex + 1)
        Browser.SetArchiveParameters()
        ChangeParam()
    End Sub

    Public Sub Compress()
        ' With no selection, the first listed method is used.
        If cmbCompress.SelectedIndex = -1 Then
            SetCompressMethodProperty(cmbCompress.Items(0).ToString)
        Else
            SetCompressMethodProperty(cmbCompress.Items(cmbCompress.SelectedIndex).ToString)
        End If
        ActiveArchive.StoredDirNamesProperty = ZTVXSuite.ztvStoredDirNames.sdExplorer_Auto
        ActiveArchive.StoreEmptySubDirProperty = chkIncludeEmpty.Checked
        ' System and hidden files are included when the box is checked; the Ex set gets the
        ' inverse, so only one of the two sets marks them.
        ActiveArchive.AttribProperty.fsSysFileProperty = chkIncludeSyst.Checked
        ActiveArchive.AttribProperty.fsHiddenProperty = chkIncludeSyst.Checked
        ActiveArchive.AttribExProperty.fsSysFileProperty = (Not chkIncludeSyst.Checked)
        ActiveArchive.AttribExProperty.fsHiddenProperty = (Not chkIncludeSyst.Checked)
        ActiveArchive.SubFoldersProperty = chkIncludeSub.Checked
        ' With Custom spanning and no number in the size box, the dialog stays open.
        If cmbSpann.SelectedIndex = 8 And Not IsNumeric(txtVSize.Text) Then
            txtVSize.Focus()
            Return
        End If
        ' Settings above are already written even when validation returns early; the form hides
        ' only once input passes.
        Hide()
        If cmbSpann.SelectedIndex = 8 Then
            ' Int floors the numeric text, e.g. "1.9" gives 1.
            ActiveArchive.SplitProperty.PartSizeProperty = Int(txtVSize.Text)
        End If
        ' The combo index itself is stored as the part type, so reordering the combo's items
        ' changes what is sent.
        ActiveArchive.SplitProperty.PartTypeProperty = cmbSpann.SelectedIndex
        ActiveArchive.Archivate(FilesToArchive)
        ' Emptied after archiving so a reused form does not archive the same files again.
        FilesToArchive.deleteAll()
        Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Compress()
    End Sub

    Private Sub rbZip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbZip.Click
        ' Settings after SetArchiveName override those made by ChangeParam and the encryption
        ' handler inside it.
        SetArchiveName(DefArchName & ".zip")
        cmbSpann.Enabled = True
    End Sub

    Private Sub rbBh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBh.Click
        SetArchiveName(DefArchName & ".bh")
        ' Re-enabled here because the encryption reset in ChangeParam may have disabled it.
        btnPass.Enabled = True
        cmbSpann.Enabled = False
    End Sub

    Private Sub rbCab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCab.Click
        SetArchiveName(DefArchName & ".cab")
        btnPass.Enabled = False
        cmbSpann.Enabled = False
    End Sub

    Private Sub rbJar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbJar.Click
        SetArchiveName(DefArchName & ".jar")
        ' btnPass keeps whatever state ChangeParam and the encryption handler left.
        cmbSpann.Enabled = False
    End Sub

    Private Sub rbLha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbLha.Click
        SetArchiveName(DefArchName & ".lha")
        btnPass.Enabled = False
        cmbSpann.Enabled = False
    End Sub

    Private Sub rbTar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTar.Click
        SetArchiveName(DefArchName & ".tar")
        btnPass.Enabled = False
        cmbSpann.Enabled = False
    End Sub
End Class
