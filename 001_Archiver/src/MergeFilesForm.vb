''' <summary>
''' A dialog that collects a source archive path and a destination path, then runs one of three
''' actions chosen when the form is built. Operation 1 calls _Merge.Merging, 2 calls
''' _ArchiveConverter.Convert and 3 calls _MakeSfx.CreateSFX, each with (txtArchive.Text,
''' txtStoreTo.Text). The Operation field is set once in the constructor and read by every handler,
''' both to pick file dialog filters and titles and to pick the action. The user browses for the
''' source before the destination, because the destination browser refuses to open while txtArchive
''' is empty.
''' </summary>
Public Class MergeFilesForm
    ''' <summary>
    ''' Holds 1, 2 or 3 for the form's whole life, and each Select Case below branches on it.
    ''' </summary>
    Dim Operation As Integer

    Public Sub New(ByVal caption As String, _
                   ByVal typeOfOperation As Integer)
        InitializeComponent()
        Text = caption

        ' Only 1, 2 and 3 pass; 0 or 4, for example, throws, so no form exists with any other
        ' Operation value.
        If typeOfOperation > 0 And typeOfOperation < 4 Then
            Operation = typeOfOperation
        Else
            Throw New Exception("Invalid parameter for typeOfOperation. 1 or 2 or 3 Required.")
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the form by disposing it without setting DialogResult to OK, unlike btnOk.
        Dispose()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The chosen action runs synchronously on the UI thread; if it throws, the steps after End
        ' Select are skipped and the form stays open.
        Select Case Operation
            Case 1
                Dim merg As New _Merge
                merg.Merging(txtArchive.Text, txtStoreTo.Text)
            Case 2
                Dim conv As New _ArchiveConverter
                conv.Convert(txtArchive.Text, txtStoreTo.Text)
            Case 3
                Dim sfx As New _MakeSfx
                sfx.CreateSFX(txtArchive.Text, txtStoreTo.Text)
        End Select
        DialogResult = DialogResult.OK
        Dispose()
    End Sub

    Private Sub btnArchiveFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArchiveFile.Click
        Dim ofd As New OpenFileDialog
        Dim newFORM As New NewForm(True)
        
        ' Only operations 1 and 2 set a filter and title here; for 3 the dialog opens with its
        ' default settings.
        Select Case Operation
            Case 1
                ofd.Filter = "ZIP file|*.zip|" & _
                             "LHA file|*.lha|" & _
                             "CAB file|*.cab|" & _
                             "BH (BlackHole) file|*.bh|" & _
                             "TAR |*.tar|" & _
                             "GZip|*.gz|" & _
                             "JAR|*.jar"
                ofd.Title = "Select Multi-Volume archive"

            Case 2
                ofd.Filter = "Zip files|*.zip|" & _
                             "Rar files|*.rar|" & _
                             "Zoo files|*.zoo|" & _
                             "Arj files|*.arj|" & _
                             "Arc files|*.arc|" & _
                             "Cab files|*.cab|" & _
                             "Jar files|*.jar|" & _
                             "Lha,Lzh files|*.lha;*.lzh|" & _
                             "Tar files|*.tar|" & _
                             "GZip files|*.gz|" & _
                             "Black Hole files|*.bh"
                ofd.Title = "Select archive to convert"

        End Select

        ' Makes the dialog restore the process's current directory after it closes.
        ofd.RestoreDirectory = True
        Dim dlgres As DialogResult = ofd.ShowDialog()
        If dlgres = DialogResult.OK Then
            ' The text box changes only on OK, so cancelling keeps any earlier choice.
            txtArchive.Text = ofd.FileName
        End If

        ofd.Dispose()

    End Sub

    Private Sub btnStroreTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStroreTo.Click

        ' Blocks choosing a destination until a source is set.
        If txtArchive.Text = "" Then
            MsgBox("Please select a source archive first.", MsgBoxStyle.Information, "LS Archiver")
            Exit Sub
        End If

        Dim sfd As New SaveFileDialog
        ' Takes the text from the last dot on; for example "C:\data\a.zip" gives "*.zip", and text
        ' with no dot gives "*".
        Dim styp As String = "*" & If(txtArchive.Text.Contains("."), txtArchive.Text.Substring(txtArchive.Text.LastIndexOf(".")), "")
        Select Case Operation
            Case 1
                sfd.Filter = "ZIP file|*.zip|" & _
                             "LHA file|*.lha|" & _
                             "CAB file|*.cab|" & _
                             "BH (BlackHole) file|*.bh|" & _
                             "TAR |*.tar|" & _
                             "GZip|*.gz|" & _
                             "JAR|*.jar"

                sfd.Title = "Select destination archive"
            Case 2
                sfd.Filter = "ZIP file|*.zip|" & _
                             "LHA file|*.lha|" & _
                             "CAB file|*.cab|" & _
                             "BH (BlackHole) file|*.bh|" & _
                             "TAR |*.tar|" & _
                             "GZip|*.gz|" & _
                             "JAR|*.jar"

                sfd.Title = "Select where to store the archive"

            Case 3
                ' Operation 3 offers only .exe output.
                sfd.Filter = "EXE file|*.exe"

                sfd.Title = "Select output archive"
        End Select
        Dim newFORM As New NewForm(True)
        sfd.RestoreDirectory = True
        Dim dlgres As DialogResult = sfd.ShowDialog()
        If dlgres = DialogResult.OK Then
            ' As with the source, the chosen path is stored only when the user confirms with OK.
            txtStoreTo.Text = sfd.FileName
        End If
        sfd.Dispose()
    End Sub
End Class
