' A dialog that saves a directory path and its description through Favorites.Add when OK is
' pressed. For a new entry the path box starts at the process's current directory. For an edit,
' the Load handler records the field values at load time, so that Cancel can add that old pair
' back through Favorites.Add.
Partial Public Class AddToFavorites

    Dim Favorit As Favorites
    Private isEdit As Boolean
    Private oldDir, oldDesc As String

    Public Sub New(ByVal edit As Boolean)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.isEdit = edit
        ' Edit mode leaves the path box as it is; new mode fills it with the current directory.
        If Not edit Then Setpath()

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Favorit = New Favorites
        Favorit.Add(txtAdd.Text, txtDescription.Text)
        DialogResult = DialogResult.OK
        ' The form is disposed right after DialogResult is set, so callers must read the result
        ' and not the controls.
        Dispose()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If isEdit Then
            Favorit = New Favorites
            ' Uses the values captured in AddToFavorites_Load, not the current text boxes.
            Favorit.Add(oldDir, oldDesc)
        End If
        Dispose()
    End Sub

    Private Sub Setpath()
        txtAdd.Text = System.Environment.CurrentDirectory
    End Sub

    Private Sub AddToFavorites_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        oldDir = txtAdd.Text
        oldDesc = txtDescription.Text
    End Sub
End Class
