' Lets the user pick which entries of an archive to extract and a destination folder, then hands
' both to a _Decompress window that does the extraction. The constructor stores the archive path
' and a preselected entry list, and Load disables the "selected files" option when that list is
' empty. The Extract click turns the chosen radio option into a FileArray of name masks, sets
' ZipTv.ArchiveFile and calls ShowAndExtract. The folder tree handlers write the destination into
' cboPath, and RenameDialog's event creates a new subfolder under it. When the extractor window is
' disposed or deactivated, this form closes itself with an OK result.
Imports System.Text.RegularExpressions

Public Class ExtractForm
    Inherits System.Windows.Forms.Form

    Dim ArchiveName As String
    Dim filesToExtract As FileArray
    Private WithEvents extractor As _Decompress
    Dim folder As String
    ''' <summary>
    ''' The same dialog is reused for every new-folder request, and its RenameArchive event delivers
    ''' the chosen name.
    ''' </summary>
    Private WithEvents newFold As New RenameDialog

    Public Sub New(ByVal archive As String, ByVal selectedFiles As FileArray)
        MyBase.New()
        InitializeComponent()
        ArchiveName = archive
        filesToExtract = selectedFiles
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        Me.Dispose()
    End Sub

    Private Sub bExtract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bExtract.Click
        If cboPath.Text = "" Then
            MsgBox("Please choose extract folder.", MsgBoxStyle.Information, "Please choose folder")
        Else
            Dim files As New FileArray
            ' A fresh extractor is made on each click, and because it is declared WithEvents its
            ' Disposed and Deactivate events reach the handlers below.
            extractor = New _Decompress("LS Archiver - Extracting Archive", True)
            If rbAllFiles.Checked = True Then
                Dim fin As New FileInfo
                ' A single "*.*" mask stands for every entry in the archive.
                fin.SetName("*.*")
                files.add(fin)
            End If
            If rbSelectedFiles.Checked = True Then
                ' This replaces the empty array with the list passed to the constructor.
                files = filesToExtract
            End If
            If rbByFilter.Checked = True Then
                ' Spaces are removed before splitting on commas, so "*.txt, *.doc" becomes
                ' "*.txt,*.doc" and yields the two masks "*.txt" and "*.doc"; an empty box yields
                ' one empty mask.
                Dim fileMask As String = tbFilter.Text.Replace(" ", "")
                Dim exts() As String = Regex.Split(fileMask, ",")
                Dim filescount As Integer = exts.Length
                Dim fs As FileInfo
                Dim i As Integer
                For i = 0 To filescount - 1
                    fs = New FileInfo
                    fs.SetName(exts(i))
                    files.add(fs)
                Next
            End If
            ' The checkbox means overwrite without asking, so confirmation is its inverse.
            extractor.ConfirmOverwrite = Not cbOverwrite.Checked
            ZipTv.ArchiveFile = ArchiveName
            folder = cboPath.Text
            extractor.ShowAndExtract(ZipTv.ArcType, ArchiveName, files, cboPath.Text)
            If cbOpenFolder.Checked Then
                ' Backslashes become forward slashes and the path is quoted so that spaces in it
                ' survive as a single argument.
                Process.Start("xdg-open", """" & folder.Replace("\", "/") & """")
                cbOpenFolder.Checked = False
            End If
        End If
    End Sub

    Private Sub rbByFilter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbByFilter.CheckedChanged
        tbFilter.Enabled = True
        tbFilter.Focus()
    End Sub

    Private Sub rbAllFiles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAllFiles.CheckedChanged
        tbFilter.Enabled = False
    End Sub

    Private Sub rbSelectedFiles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSelectedFiles.CheckedChanged
        tbFilter.Enabled = False
    End Sub
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)


        ' Collapses doubled separators in the node path, for example a root "C:\" joined to a
        ' child giving "C:\\Data".
        cboPath.Text = e.Node.FullPath.Replace("\\", "\")
    End Sub

    Private Sub TreeView1_BeforeExpand(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.TreeViewCancelEventArgs)

        ' Nodes with image index 2 are never filled in dynamically.
        If e.Node.ImageIndex = 2 Then Return

        Try
            'remove the dummy node & add the contents of this folder dynamically.
            If e.Node.GetNodeCount(False) = 1 And e.Node.Nodes(0).Text = "" Then
                e.Node.Nodes(0).Remove()

                EnumerateDirs(e.Node)
            End If
        Catch ex As Exception
            MsgBox("Unable to expand node for " & e.Node.FullPath _
                                            & ":" & ex.ToString)
        End Try

        If e.Node.GetNodeCount(False) > 0 Then
            e.Node.ImageIndex = 1
            e.Node.SelectedImageIndex = 1
        End If
    End Sub

    Private Sub EnumerateDirs(ByVal oParent As TreeNode)
        Dim oChild As TreeNode
        ' The trailing separator makes the node path name the directory itself.
        Dim oDI As New IO.DirectoryInfo(oParent.FullPath & "\")
        Dim oSubDir As IO.DirectoryInfo
        Try
            For Each oSubDir In oDI.GetDirectories()
                oChild = New TreeNode()
                oChild.Text = oSubDir.Name
                oChild.ImageIndex = 0
                oChild.SelectedImageIndex = 0

                oParent.Nodes.Add(oChild)
                oChild.Nodes.Add("") 'add a dummy node so that this node is expandable.
            Next
        Catch ex As Exception
            MsgBox("Unable to enumerate subfolders of " & _
            oParent.FullPath & ":" & ex.ToString, MsgBoxStyle.Exclamation, "Extracting archive.")
        End Try
    End Sub

    Private Sub ExtractForm_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        End
    End Sub

    Private Sub ExtractForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With no preselected entries, the option that would extract that list cannot be chosen.
        If filesToExtract.getSize() = 0 Then
            rbSelectedFiles.Enabled = False
        End If

    End Sub

    Private Sub FolderTree_ExpTreeNodeSelected(ByVal SelPath As String, ByVal Item As ExpTreeLib.CShItem) Handles FolderTree.ExpTreeNodeSelected
        cboPath.Text = SelPath
    End Sub

    Private Sub extractor_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles extractor.Disposed
        ' Setting DialogResult before disposing lets a caller of ShowDialog see OK.
        DialogResult = DialogResult.OK
        Me.Dispose()
    End Sub

    Private Sub extractor_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles extractor.Deactivate
        DialogResult = DialogResult.OK
        Me.Dispose()
    End Sub

    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.Click
        If FolderTree Is Nothing Then
            Exit Sub
        End If
        newFold.Text = "New folder..."
        newFold.txtName.Text = "New Folder"
        newFold.ShowDialog()
    End Sub

    Private Sub newFold_RenameArchive(ByVal newName As String) Handles newFold.RenameArchive
        Try
            ' The new folder goes under the current path, then the tree is refreshed and expanded
            ' to it, and it becomes the destination; on any failure only the message is shown.
            Dim newFolderPath As String = cboPath.Text + "\" + newName
            System.IO.Directory.CreateDirectory(cboPath.Text + "\" + newName)
            FolderTree.RefreshTree(Nothing)
            FolderTree.ExpandANode(newFolderPath)
            cboPath.Text = newFolderPath
        Catch ex As Exception
            MsgBox("Could not create folder.", MsgBoxStyle.Critical, "Creating folder...")
            Exit Sub
        End Try
    End Sub

End Class
