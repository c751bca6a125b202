' Deletes entries from the active archive in one of three ways and reports the total: everything
' through the "*.*" pattern, the files passed in as the current selection, or a comma-separated
' list of names typed by the user. The constructor keeps the selection. The OK handler adds up the
' counts that each ActiveArchive.Delete call returns, raises FilesDeleted so listeners can
' refresh, and disposes the form.
Option Strict Off
Option Explicit On 
Partial Public Class DeleteOptionsForm
    Inherits System.Windows.Forms.Form

    Public Sub New(ByVal files As FileArray)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        selectedFiles = files
        ' With an empty selection there would be nothing to delete, so that choice is disabled.
        If files.getSize = 0 Then rbDeleteSelected.Enabled = False

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub

    Private Sub rbFiles_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbByFilter.CheckedChanged
        ' This handler is wired only to rbByFilter, which raises CheckedChanged both when it
        ' becomes checked and when it is cleared. Flipping the state therefore keeps the text box
        ' in step with that button.
        txtFilesToDelete.Enabled = Not txtFilesToDelete.Enabled
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim deletedFiles As Integer = 0
        Dim i, j As Integer
        If rbDeleteAll.Checked Then
            deletedFiles = ActiveArchive.Delete(Me, "*.*")
        End If
        If rbDeleteSelected.Checked Then
            For i = 0 To selectedFiles.getSize - 1
                Dim temp As String = selectedFiles.getAt(i).GetName()
                deletedFiles += ActiveArchive.Delete(Me, selectedFiles.getAt(i).GetName())
            Next
        End If
        If rbByFilter.Checked Then
            ' Spaces are stripped before splitting on commas, so "a.txt, b.txt" becomes "a.txt"
            ' and "b.txt". Each piece goes to Delete as its own pattern.
            Dim temp As String = txtFilesToDelete.Text.Replace(" ", "")
            Dim files() As String = System.Text.RegularExpressions.Regex.Split(temp, ",")
            Dim arraySize As Integer = files.Length()
            For j = 0 To arraySize - 1
                deletedFiles += ActiveArchive.Delete(Me, files(j))
            Next
        End If
        MsgBox("Files deleted: " & Str(deletedFiles), MsgBoxStyle.Information, "Deleting files...")
        RaiseEvent FilesDeleted()
        DialogResult = DialogResult.OK
        Me.Dispose()
    End Sub

    Private selectedFiles As FileArray
    Public Event FilesDeleted()
End Class
