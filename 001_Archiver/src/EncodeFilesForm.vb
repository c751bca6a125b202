' Collects a source archive, a destination file, a table option and an optional split size, and
' passes them in an EncodeInfo to an _EncodeArchive created per click. That object's events drive
' the form: OnActivate resets the progress bar and failure flag, OnBegin shows the current file,
' OnProgress moves the bar, OnError records and reports a failure, and OnDeactivate fills the bar
' and reports success only when no error was raised.
#Region "Imports"

Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.IO
Imports System.Drawing.Imaging

#End Region

Public Class EncodeFilesForm

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

    Private WithEvents EncodeArchive1 As _EncodeArchive
    ''' <summary>
    ''' Shared by the OnActivate, OnError and OnDeactivate handlers; it is reset on each activation,
    ''' so an earlier failure does not suppress a later success message.
    ''' </summary>
    Private EncodeFailed As Boolean

#Region "Form Events"

	Private Sub btnCompress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompress.Click
		' A split size that is not a number keeps the form open, with the cursor in the box.
		If Not Me.txtSplit.Text = "" And Not IsNumeric(Me.txtSplit.Text) Then
			Me.txtSplit.Focus()
			Return
		End If
		' Because the field is declared WithEvents, assigning a new instance connects the Handles
		' methods below to it.
		Me.EncodeArchive1 = New _EncodeArchive
		Dim eInfo As New EncodeInfo
		eInfo.ArchiveFileProperty = Me.txtArchiveFileName.Text
		eInfo.EncodeFileProperty = Me.txtEncodeFileName.Text
		' Only the last three characters are compared, case-sensitively; anything other than
		' "uue", including "xxe", selects cmXXEncode.
		Dim ext As String = Strings.Right(Me.txtEncodeFileName.Text, 3)
		If ext = "uue" Then
			eInfo.CompressMethodProperty = ZTVXSuite.ztvCompressMethod.cmUUEncode
        Else
            eInfo.CompressMethodProperty = ZTVXSuite.ztvCompressMethod.cmXXEncode
        End If
		eInfo.WriteTableToFileProperty = Me.cbWriteTable.Checked
		If Not Me.txtSplit.Text = "" Then
			' Int drops the fraction before CInt, so "12.7" passes IsNumeric and becomes 12. With
			' an empty box the volume size is left unset.
			eInfo.KBytesPerVolumeProperty = CInt(Int(Me.txtSplit.Text))
        End If

		Me.EncodeArchive1.Encode(Me, eInfo)
		' The form is closed and disposed as soon as Encode returns.
		DialogResult = DialogResult.OK
		Dispose()
	End Sub

	Private Sub EncodeArchive1_OnError(ByVal e) Handles EncodeArchive1.OnError
		EncodeFailed = True
		' The argument is untyped, so fileName, eCode and extendedMsg are resolved at run time.
		MsgBox("Error in file " + e.fileName + vbLf + "Code  " & e.eCode & vbLf + "Message  " + e.extendedMsg, MsgBoxStyle.Critical)
    End Sub

    Private Sub EncodeArchive1_OnActivate() Handles EncodeArchive1.OnActivate
        Me.prbEncode.Value = 0
        EncodeFailed = False
    End Sub

    Private Sub EncodeArchive1_OnBegin(ByVal FileName As String) Handles EncodeArchive1.OnBegin
        Me.txtFileName.Text = FileName
    End Sub

    Private Sub EncodeArchive1_OnDeactivate() Handles EncodeArchive1.OnDeactivate
        Me.prbEncode.Value = 100
        ' No success message after an error.
        If Not EncodeFailed Then MsgBox("File was succesefull encoded")
    End Sub

    Private Sub EncodeArchive1_OnProgress(ByVal value As Integer) Handles EncodeArchive1.OnProgress
        Me.prbEncode.Value = value
    End Sub

    Private Sub cbSplit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSplit.CheckedChanged
        ' This toggles instead of reading cbSplit.Checked, so the box matches the checkbox only if
        ' their starting states agree.
        Me.txtSplit.Enabled = Not Me.txtSplit.Enabled
    End Sub

	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		Me.Dispose()
	End Sub

	Private Sub btnBrowseArchiveFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseArchiveFile.Click
		Dim op As New OpenFileDialog
		op.Filter = "ZIP file|*.zip|LHA file|*.lha|CAB file|*.cab|BH (BlackHole) file|*.bh|TAR |*.tar|GZip|*.gz|JAR|*.jar"
		op.Title = "Select archive to encode"
		op.RestoreDirectory = True
		Dim res As DialogResult = op.ShowDialog
		If res = DialogResult.OK Then
			Me.txtArchiveFileName.Text = op.FileName
		End If
		op.Dispose()
	End Sub

	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		' A destination can be chosen only after a source archive is set.
		If Me.txtArchiveFileName.Text = "" Then
			MsgBox("Please select a source archive first.", MsgBoxStyle.Information, "LS Archiver")
			Exit Sub
		End If
		Dim s As New SaveFileDialog
		s.Filter = "UEE file|*.uue|XXE file|*.xxe"
		s.Title = "Select destination file"
		s.RestoreDirectory = True
		Dim res As DialogResult = s.ShowDialog
		If res = DialogResult.OK Then
			Me.txtEncodeFileName.Text = s.FileName
		End If
		s.Dispose()
	End Sub
#End Region

End Class
