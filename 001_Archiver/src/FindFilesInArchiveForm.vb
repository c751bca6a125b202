''' <summary>
''' Collects archive search criteria by name, date or size and raises an event carrying them for the
''' owning code to act on. A "*.*" name or an "all" radio button raises SelectAll instead. A valid
''' choice sets the dialog result to OK and disposes the form. A size that cannot be used leaves the
''' dialog open.
''' </summary>
Public Class FindFilesInArchiveForm

    Public Sub New(ByVal newName As String)
        MyBase.New()

        Me.Text = newName

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#Region " Events "

    Public Event ShowByName(ByVal name As String)
    Public Event ShowBySize(ByVal size As Integer, _
        ByVal type As Integer)
    Public Event ShowByDate(ByVal between As Date, ByVal toDate As Date)
    Public Event SelectAll()


#End Region

#Region " Private Functions - Event Hanlers "

    Private Sub bCancel_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles bCancel.Click

        Dispose()
    End Sub

    Private Sub bOk_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles bOk.Click
        ' Focus is called on each tab page in turn, and the first page whose Focus call returns
        ' True picks the branch.
        If TabPageName.Focus Then
            If txtFilesToSearch.Text = "*.*" Then RaiseEvent SelectAll() Else RaiseEvent ShowByName(txtFilesToSearch.Text)

        ElseIf TabPageDate.Focus Then
            If rbAllDates.Checked = True Then RaiseEvent SelectAll() Else RaiseEvent ShowByDate(dateBetween.Value, dateTo.Value)

        ElseIf TabPageSize.Focus Then
            Dim kb As Integer
            If rbAllSizes.Checked = True Then
                RaiseEvent SelectAll()
            ElseIf Integer.TryParse(txtSize.Text, kb) AndAlso kb <= Integer.MaxValue \ 1000 AndAlso kb >= Integer.MinValue \ 1000 Then
                RaiseEvent ShowBySize(kb * 1000, cbTypeOfCompare.SelectedIndex)
            Else
                ' The dialog stays open so the size can be corrected.
                txtSize.Focus()
                Return
            End If

        End If

        DialogResult = DialogResult.OK
        Me.Dispose()
    End Sub

    Private Sub rbFindFilesInRange_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFindFilesInRange.CheckedChanged
        ' Each change flips the enabled state, so the controls' starting state must match the
        ' radio button.
        txtSize.Enabled = Not txtSize.Enabled
        cbTypeOfCompare.Enabled = Not cbTypeOfCompare.Enabled
    End Sub

    Private Sub rbBysSetDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBysSetDate.CheckedChanged
        dateBetween.Enabled = Not dateBetween.Enabled
        dateTo.Enabled = Not dateTo.Enabled
    End Sub

#End Region

End Class
