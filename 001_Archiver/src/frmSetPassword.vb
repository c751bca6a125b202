Public Class frmSetPassword

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmSetPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private firstEntry As String
    Private Encrypt As Integer

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Dispose()
    End Sub

    Private Sub btnSetPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetPassword.Click
        If txtPassword.Text.Equals("") Then DialogResult = DialogResult.Cancel : Dispose()
        ' The title tracks the step: the first entry is kept in firstEntry, then the title changes to
        ' ask again.
        If Me.Text = "Enter Password" Then
            firstEntry = txtPassword.Text
            txtPassword.Text = ""
            Me.Text = "Re-Enter Password"
        ElseIf txtPassword.Text = firstEntry Then
            ActiveArchive.PasswordProperty = firstEntry
            ' EncryptProperty must be set before Set is pressed; it is 0 otherwise.
            ActiveArchive.EncryptionTypeProperty = EncryptProperty
            DialogResult = DialogResult.OK
            Me.Dispose()
        Else
            ' A mismatch closes the dialog without changing the archive.
            DialogResult = DialogResult.Cancel
            Dispose()
        End If
    End Sub

    Public Property EncryptProperty() As Integer
        Get
            Return Encrypt
        End Get
        Set(ByVal Value As Integer)
            Encrypt = Value
        End Set
    End Property

End Class
