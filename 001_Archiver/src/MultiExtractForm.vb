' Builds a list of archives and extracts them all in one batch through the MultiExtract component,
' showing progress and prompting when needed. Archives come from a file dialog or a folder scan
' and all pass through AddArchives, which reads each archive's packed size with the ZipTV control,
' adds a ListView row and registers the archive with MExtract in the same order. Starting
' extraction locks the options and hands the control and target folder to MExtract, whose events
' then drive progress, overwrite and password prompts, error messages and closing. Password
' answers travel from PasswordField's events through two form fields read after its modal dialog
' returns.
Imports Shell


Imports Archiver.ModuleGUI
Imports ZTVXSuite

Public Class MultiExtractForm
    ''' <summary>
    ''' PasswordValue and TryPassAgain are set by PassForm's event handlers and read by
    ''' MExtract_OnGetPassWord and MExtract_OnError; TryPassAgain holds a Boolean as text and is
    ''' read back with CBool.
    ''' </summary>
    Dim PasswordValue As String
    Dim TryPassAgain As String
    ''' <summary>
    ''' Declared WithEvents so the PasswordOk and InputFailled handlers attach to each new
    ''' PasswordField assigned here.
    ''' </summary>
    WithEvents PassForm As PasswordField

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Holds the archive list whose positions must match the FilesToExtract rows, because
    ''' RemoveBtn_Click deletes from both by row index.
    ''' </summary>
    Private WithEvents MExtract As New MultiExtract


    Private Sub MultiExtract_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Dispose()
    End Sub

    'Add Archive Name and path to MultiExtract component
    Public Sub AddArchives(ByRef ArchArray As String())
        Dim Name, Path, ArchSize As String
        Dim counter As Integer = 0
        ' The separators are normalised first so both Name and Path can be split at the last
        ' backslash, e.g. "C:/data/a.zip" gives Name "a.zip" and Path "C:\data\"; with no
        ' backslash, LastIndexOf is -1, so Name is the whole string and Path is empty.
        For Each R As String In ArchArray
            'Get Archive Name and path, Windows-style
            R = R.Replace("/", "\")
            Name = R.Substring(R.LastIndexOf("\") + 1)
            Path = R.Substring(0, R.LastIndexOf("\") + 1)
            ' The archive is opened with a "*.*" spec and activated so that TotalPackedSize
            ' reflects its contents before the size is shown.
            AxZipTVX1.ArchiveFile = R
            AxZipTVX1.FileSpec.Add("*.*")
            AxZipTVX1.Activate()
            ArchSize = AxZipTVX1.TotalPackedSize.ToString
            'Add Archive to ListView
            Dim itm As New ListViewItem(New String() {Name, ArchSize, Path}, counter)
            FileListIcons.Images.Add(clsIcon.GetDefaultIcon(Name, clsIcon.IconSize.SmallIcon, ""))
            FilesToExtract.Items.Add(itm)
            'Add Archive to Multiextract component
            MExtract.AddArchiveName(R, Path)
            counter += 1
        Next
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddFoldersBtn.Click
        Dim ArchivesFound() As String
        ' Declared with 13 slots (0 to 12), while only slots 0 to 11 are filled and scanned below.
        Dim FType(12) As String
        FType.SetValue("*.rar", 0)
        FType.SetValue("*.zip", 1)
        FType.SetValue("*.ace", 2)
        FType.SetValue("*.bh", 3)
        FType.SetValue("*.arj", 4)
        FType.SetValue("*.tar", 5)
        FType.SetValue("*.arc", 6)
        FType.SetValue("*.cab", 7)
        FType.SetValue("*.gz", 8)
        FType.SetValue("*.jar", 9)
        FType.SetValue("*.lha", 10)
        FType.SetValue("*.zoo", 11)
        Dim result As DialogResult = FolderBrowserDialog1.ShowDialog()
        If result = DialogResult.OK Then
            For Q As Integer = 0 To 11
                ' Each pattern is searched separately in the chosen folder, and each batch of
                ' matches goes through AddArchives.
                ArchivesFound = IO.Directory.GetFiles(FolderBrowserDialog1.SelectedPath, CStr(FType.GetValue(Q)))
                AddArchives(ArchivesFound)
            Next
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddFilesBtn.Click
        AddArchiveDialog.Filter = "All Files|*.rar;*.zip;*.bh;*.ace;*.arj;*.tar;*.arc;*.cab;*.gz;*.jar;*.lha;*.zoo"
        AddArchiveDialog.ShowDialog()
    End Sub

    Private Sub AddArchiveDialog_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles AddArchiveDialog.FileOk
        ' Runs only when the dialog is confirmed, passing every selected path to AddArchives.
        AddArchives(AddArchiveDialog.FileNames)
    End Sub

    Private Sub AxZipTVX1_OnTotals(ByVal sender As System.Object, ByVal e As AxZTVXSuite.IZipTVXEvents_OnTotalsEvent)

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' The chosen folder is placed in txtExtractDir, which ExtractBtn reads as the extraction
        ' target.
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then txtExtractDir.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtractBtn.Click
        Me.Height = 306
        Me.Width = 426
        FilesToExtract.Visible = False
        ProgressCurrentFile.Visible = True
        ProgressAll.Visible = True
        lbCurrentF.Visible = True
        lbCurrentA.Visible = True
        lbTotal.Visible = True
        AddFilesBtn.Enabled = False
        AddFoldersBtn.Enabled = False
        RemoveBtn.Enabled = False
        OverWriteCheck.Enabled = False
        PathNamesCheck.Enabled = False
        OpenFolderCheck.Enabled = False
        ExtractToCheck.Enabled = False
        ExtractFileNameCheck.Enabled = False
        'Extraction
        ProgressAll.Maximum = MExtract.Count * 100
        MExtract.MultiExtractExecute(Me, AxZipTVX1, txtExtractDir.Text)
    End Sub

    ''' <summary>
    ''' Raised when MExtract finishes the batch; the form reports success, returns OK and disposes
    ''' itself.
    ''' </summary>
    Private Sub MExtract_OnDeactivate() Handles MExtract.OnDeactivate
        MsgBox("All archives have been successfully extracted !", MsgBoxStyle.Information, "LS Archiver")
        DialogResult = DialogResult.OK
        Dispose()
    End Sub

    Private Sub MExtract_OnProgress(ByVal ArchiveProgress As Integer, ByVal TotalProgress As Integer) Handles MExtract.OnProgress
        ProgressCurrentFile.Value = ArchiveProgress
        ProgressAll.Value = TotalProgress
        ' Converts the overall value back to a percentage, e.g. 150 of a 300 maximum across 3
        ' archives gives 50%.
        Dim Ptotal As Integer = CInt(TotalProgress / MExtract.Count)
        lbTotal.Text = "Total: " & Ptotal.ToString & "% completed"
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both checking and unchecking, so any change to this box sets the
    ''' flag to False, and any change to ExtractFileNameCheck sets it to True.
    ''' </summary>
    Private Sub ExtractToCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtractToCheck.CheckedChanged
        MExtract.ExtractToFileName = False
    End Sub

    Private Sub ExtractFileNameCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtractFileNameCheck.CheckedChanged
        MExtract.ExtractToFileName = True
    End Sub

    Private Sub RemoveBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveBtn.Click
        Dim R As Integer
        ' Walks the selection from the highest position down, removing each entry from MExtract by
        ' its row index before removing the row itself, so the lower indices still to be processed
        ' remain valid in both lists.
        For R = FilesToExtract.SelectedItems.Count - 1 To 0 Step -1
            MExtract.DeleteArchiveNameAt(FilesToExtract.SelectedItems(R).Index)
            FilesToExtract.SelectedItems(R).Remove()
        Next
    End Sub

    Private Sub OpenFolderCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenFolderCheck.CheckedChanged
        If OpenFolderCheck.Checked = True Then
            MExtract.OpenFolder = True
        End If

        If OpenFolderCheck.Checked = False Then
            MExtract.OpenFolder = False

        End If
    End Sub

    Private Sub MExtract_OnFileExist(ByVal FileName As String, ByVal NewFilename As String, ByVal FSize As Long, ByVal FDate As Date, ByRef OverwriteMode As ZTVXSuite.ztvOverwriteMode) Handles MExtract.OnFileExist
        Dim TheMsg As String = "Filename: " & FileName & vbNewLine & "File already exists, overwrite?"
        ' The MsgBox result is compared with MsgBoxResult values; Yes returns ztvOverwriteAll and
        ' No returns ztvOverwriteNone to the component through the ByRef OverwriteMode.
        Dim MyValue As Long = MsgBox(TheMsg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, " File overwrite confirmation ")
        Select Case MyValue
            Case MsgBoxResult.Yes
                OverwriteMode = ZTVXSuite.ztvOverwriteMode.ztvOverwriteAll
            Case MsgBoxResult.No
                OverwriteMode = ZTVXSuite.ztvOverwriteMode.ztvOverwriteNone
        End Select

    End Sub

    Private Sub OverWriteCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OverWriteCheck.CheckedChanged
        If OverWriteCheck.Checked = True Then
            MExtract.OverwriteMode = True
        End If

        If OverWriteCheck.Checked = False Then
            MExtract.OverwriteMode = False

        End If

    End Sub

    Private Sub MExtract_OnGetPassWord(ByVal FileName As String, ByRef Password As String, ByRef TryAgain As Boolean) Handles MExtract.OnGetPassWord
        ' ShowDialog blocks until the password form closes, and its events set PasswordValue and
        ' TryPassAgain during that time; the fields are not reset beforehand, so if neither event
        ' fires, the previous answer is passed back.
        PassForm = New PasswordField
        PassForm.ShowDialog()
        Password = PasswordValue
        TryAgain = CBool(TryPassAgain)
        PassForm.Dispose()
    End Sub

    Private Sub PassForm_PasswordOk(ByVal pass As String) Handles PassForm.PasswordOk
        PasswordValue = pass
        ' Marks that a password was entered, which makes OnGetPassWord return TryAgain True and
        ' lets OnError report a wrong password.
        TryPassAgain = CStr(True)
    End Sub

    Private Sub MExtract_OnError(ByVal FileName As String, ByVal ExtendedMsg As String, ByVal VolumeID As String, ByVal ECode As Long) Handles MExtract.OnError
        Select Case ECode
            Case 0 '(When ECode=0 then: extracting the specified archive faild)
                MsgBox(FileName & vbNewLine & _
                                            "Can not decompress the specified archive !" & vbNewLine & "Make sure that the specified file is an archive", _
                                            MsgBoxStyle.Critical, _
                                            "There is an error while decompressing...")
            Case ztvErrorCodes.M_INVALIDPW
                ' The wrong-password message appears only when the user entered a password, not
                ' after the input was abandoned.
                If CBool(TryPassAgain) Then
                    MsgBox("The password is incorrect !" & vbNewLine & "Please input a valid password.", MsgBoxStyle.Critical, "No valid password !")
                End If
            Case Else
                ' Str prints the numeric code with a leading space for non-negative values.
                MsgBox(FileName & vbNewLine & _
                        "Error: " & Str(ECode), _
                        MsgBoxStyle.Critical, _
                        "There is an error while decompressing...")
        End Select
    End Sub

    Private Sub PassForm_InputFailled() Handles PassForm.InputFailled
        ' Makes OnGetPassWord return TryAgain False and keeps OnError silent for an invalid
        ' password.
        TryPassAgain = CStr(False)
    End Sub

End Class
