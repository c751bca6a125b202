Public Class PasswordField

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

    Public Event InputFailled()
    Public Event PasswordOk(ByVal pass As String)

    ''' <summary>
    ''' Each button raises its event before Dispose, so handlers run while the form still exists.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        RaiseEvent InputFailled()
        Me.Dispose()
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Empty input keeps the dialog open and raises no event.
        If txtPassword.Text <> "" Then
            RaiseEvent PasswordOk(txtPassword.Text)
            DialogResult = DialogResult.OK
            Me.Dispose()
        Else
            MsgBox("Input password please.", MsgBoxStyle.Exclamation, "LS Archiver")
        End If
    End Sub
End Class
