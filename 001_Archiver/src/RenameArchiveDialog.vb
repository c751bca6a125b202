''' <summary>
''' Asks for a new archive name: it shows the current file name from ActiveArchive, and on OK raises
''' RenameArchive with the typed text and then closes; Cancel only disposes the form.
''' </summary>
Public Class RenameArchiveDialog

    Public Event RenameArchive(ByVal newName As String)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.lCurrentFileName.Text = ActiveArchive.ArchiveNameProperty.Substring(ActiveArchive.ArchiveNameProperty.LastIndexOf("\") + 1)
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        Me.Dispose()
    End Sub

    Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click
        Dim newName As String
        ' Builds a full path from the folder up to the last backslash, the typed name and the
        ' extension from the last dot, so C:\a\old.zip with new gives C:\a\new.zip.
        newName = ActiveArchive.ArchiveNameProperty.Substring(0, ActiveArchive.ArchiveNameProperty.LastIndexOf("\") + 1) & txtNewName.Text & ActiveArchive.ArchiveNameProperty.Substring(ActiveArchive.ArchiveNameProperty.LastIndexOf("."))
        Console.WriteLine(newName)
        RaiseEvent RenameArchive(txtNewName.Text)
        DialogResult = DialogResult.OK
        Me.Dispose()
    End Sub

End Class
