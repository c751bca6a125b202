''' <summary>
''' Turns an existing archive into a self-extracting file through the form's hidden SFX control.
''' CreateSFX sets the source and target paths and runs the control, reporting success in a message
''' box. The control's events show errors and ask the user whether to overwrite an existing file.
''' </summary>
Public Class _MakeSfx

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Sub CreateSFX(ByVal InputFile As String, ByVal OutputFile As String)
        Me.SFX.Visible = False

        Me.SFX.ArchiveFile = InputFile
        Me.SFX.TargetFile = OutputFile
        Me.SFX.TranslateOemChar = False


        If (Me.SFX.CreateSfx()) Then
            MsgBox("Archive was created", MsgBoxStyle.Information, Nothing)
        End If

    End Sub

    Private Sub SFX_OnError(ByVal sender As Object, ByVal e As AxZTVXSuite.IMakeSFXXEvents_OnErrorEvent) Handles SFX.OnError
        MsgBox("Filename: " & e.fileName & vbCrLf & "Error: " & Str(e.eCode) & vbCrLf & e.extendedMsg & vbCrLf & Me.SFX.GetZtvStr(e.eCode), MsgBoxStyle.Critical, "Compressing error")
    End Sub

    Private Sub SFX_OnFileExists(ByVal sender As Object, ByVal e As AxZTVXSuite.IMakeSFXXEvents_OnFileExistsEvent) Handles SFX.OnFileExists
        Dim dialog As String
        dialog = e.fileName + " already exists, overwrite?" + vbCrLf + vbCrLf + "OnFileExists Event..."

        ' No selects never-overwrite; Yes selects always-overwrite for the file being reported.
        If MsgBox(dialog, MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
            e.overwriteMode = ZTVXSuite.ztvOverwriteMode.ztvOmNeverOverwrite
        Else
            e.overwriteMode = ZTVXSuite.ztvOverwriteMode.ztvOmAlwaysOverwrite
        End If

    End Sub

End Class
