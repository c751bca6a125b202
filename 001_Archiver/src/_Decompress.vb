''' <summary>
''' Wraps a set of archive-extraction controls behind one entry point: ExtractArchive picks the
''' control for an archive type, loads it with the archive path, target folder and file names, and
''' starts extraction. Each control's begin, progress, file-exists, password, error, deactivate and
''' Disposed callbacks go through one shared Do* helper, so every format is handled the same way.
''' The showProgress flag, fixed in the constructor, picks the route: true keeps the work inside
''' this class with a progress window and message boxes, and false re-raises each callback as an
''' event for the owner to answer. ProgrForm is built only in the constructor and disposed on finish
''' or error, so one instance serves one extraction. ShellExtract asks ZipTv for the archive type,
''' while ShowAndExtract takes the type from the caller.
''' </summary>
Public Class _Decompress
    Inherits Form

    ''' <summary>
    ''' Title is handed to the progress window. showProg selects the mode for the life of the
    ''' instance: with true, progress, prompts and errors are shown in this class's own window and
    ''' dialogs; with false, each one is raised as an event instead.
    ''' </summary>
    Public Sub New(ByVal Title As String, ByVal showProg As Boolean)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        ProgrForm = New ProgressForm(Title)
        ' Confirmation starts off, so DoFileExist leaves the control's overwrite choice untouched
        ' unless the owner sets ConfirmOverwrite to True before extracting.
        Me.Overwrite = False
        Me.showProgress = showProg
    End Sub

    ''' <summary>
    ''' Never changed after construction; DoProgress, DoDeactivate, DoBegin, DoFileExist,
    ''' DoGetPassWord and DoError all branch on it.
    ''' </summary>
    Private showProgress As Boolean
    Private Overwrite As Boolean
    ''' <summary>
    ''' Written by Pass_PasswordOk while the password dialog is open, and read by DoGetPassWord
    ''' after the dialog closes. It is not cleared between prompts, so it keeps the last accepted
    ''' password.
    ''' </summary>
    Private PasswordValue As String
    ''' <summary>
    ''' WithEvents is declared here, although no handler in this class binds to ProgrForm's events.
    ''' It is stopped and disposed in DoDeactivate, in DoError and in Pass_InputFailled, and it is
    ''' never recreated.
    ''' </summary>
    Private WithEvents ProgrForm As ProgressForm
    ''' <summary>
    ''' A new dialog is assigned for each password prompt. Because the field is WithEvents, the
    ''' Handles clauses below bind to whichever instance is current.
    ''' </summary>
    Private WithEvents Pass As PasswordField

    ''' <summary>
    ''' Read only by DoFileExist, and only in progress-window mode; in event mode the owner decides
    ''' overwrites through OnFileExist.
    ''' </summary>
    Public Property ConfirmOverwrite() As Boolean
        Get
            Return Me.Overwrite
        End Get
        Set(ByVal Value As Boolean)
            Me.Overwrite = Value
        End Set
    End Property


    ''' <summary>
    ''' Starts the window's timer, labels it with the archive name and shows it without blocking,
    ''' then runs the extraction with the type the caller passed. The window is shown in both modes,
    ''' but progress values reach it only when showProgress is True.
    ''' </summary>
    Public Shadows Sub ShowAndExtract(ByVal ArchiveType As Integer, ByVal ArName As String, ByRef Files As FileArray, ByVal ExToDir As String)
        ProgrForm.time.Enabled = True
        ProgrForm.setInfo(ArName)
        ProgrForm.Show()
        ExtractArchive(ArchiveType, ArName, Files, ExToDir)
    End Sub

    ''' <summary>
    ''' Same steps as ShowAndExtract, except that the ArchiveType argument is ignored and ZipTv
    ''' supplies the type.
    ''' </summary>
    Public Shadows Sub ShellExtract(ByVal ArchiveType As Integer, ByVal ArName As String, ByRef Files As FileArray, ByVal ExToDir As String)
        ProgrForm.time.Enabled = True
        ProgrForm.setInfo(ArName)
        ProgrForm.Show()
        ' ArcType is read on the next line, so the archive path has to be assigned first for the
        ' type to describe this file.
        Me.ZipTv.ArchiveFile = ArName
        ExtractArchive(Me.ZipTv.ArcType, ArName, Files, ExToDir)
    End Sub

#Region " General Functions "
    ''' <summary>
    ''' Takes the overall and per-file progress values from whichever control is running. It either
    ''' moves the two bars of the progress window or passes both values on unchanged through
    ''' OnProgress.
    ''' </summary>
    Private Sub DoProgress(ByVal progressArchive As Integer, ByVal progressFile As Integer)
        If showProgress Then
            ProgrForm.setEntireProgressValue(progressArchive)
            ProgrForm.SetFileProgressValue(progressFile)
        Else
            RaiseEvent OnProgress(progressArchive, progressFile)
        End If
    End Sub

    ''' <summary>
    ''' Raised only when showProgress is False.
    ''' </summary>
    Event OnProgress(ByVal progressArchive As Integer, ByVal progressFile As Integer)

    ''' <summary>
    ''' Ends a run. In window mode it stops the timer, disposes the progress window and then this
    ''' form, and only after that raises OnFinish, so OnFinish handlers must not touch this form's
    ''' controls. Both OnDeactivate and Disposed of every control lead here, so a handler may see
    ''' OnFinish once for each of those events.
    ''' </summary>
    Private Sub DoDeactivate()
        If showProgress Then
            ProgrForm.time.Enabled = False
            ProgrForm.Dispose()
            Dispose()
            RaiseEvent OnFinish()
        Else : RaiseEvent OnFinish()
        End If
    End Sub

    ''' <summary>
    ''' The completion signal in both modes; ExtractArchive's return value says nothing about the
    ''' outcome.
    ''' </summary>
    Event OnFinish()

    Event OnDisposed()

    ''' <summary>
    ''' Window mode shows only the file name; Count and Extract reach the owner only through
    ''' OnBegin.
    ''' </summary>
    Private Sub DoBegin(ByVal FileName As String, ByVal Count As Long, ByVal Extract As Boolean)
        If showProgress Then ProgrForm.setCurrentFile(FileName) Else RaiseEvent OnBegin(FileName, Count, Extract)
    End Sub

    Event OnBegin(ByVal FileName As String, ByVal Count As Long, ByVal Extract As Boolean)

    ''' <summary>
    ''' In window mode with confirmation on, Yes sets the control's mode to unconditional overwrite
    ''' and No sets it to never overwrite. With confirmation off the mode comes back exactly as the
    ''' control supplied it. In event mode the owner sets it through the ByRef argument.
    ''' </summary>
    Private Sub DoFileExist(ByVal FileName As String, ByVal NewFilename As String, ByVal FSize As Long, ByVal FDate As Date, ByRef OverwriteMode As ZTVXSuite.ztvOverwriteMode)
        If showProgress Then
            If Me.ConfirmOverwrite Then
                ' ChrW(13) & ChrW(10) is a CR/LF pair, which puts the question on its own line
                ' below the file name.
                Dim strMsg As String = "Filename: " & FileName & ChrW(13) & ChrW(10) & "File already exists, overwrite?"

                ' A YesNo box returns only Yes or No, so these two cases cover every answer.
                Select Case MsgBox(strMsg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, " File overwrite confirmation ")
                    Case MsgBoxResult.Yes
                        OverwriteMode = ZTVXSuite.ztvOverwriteMode.zotUnConditional
                    Case MsgBoxResult.No
                        OverwriteMode = ZTVXSuite.ztvOverwriteMode.ztvOmNeverOverwrite
                End Select
            End If
        Else
            ' OverwriteMode is ByRef all the way through, so a value an event handler assigns
            ' flows back to the calling handler and from there into the control's event arguments.
            RaiseEvent OnFileExist(FileName, NewFilename, FSize, FDate, OverwriteMode)
        End If
    End Sub

    Event OnFileExist(ByVal FileName As String, ByVal NewFilename As String, ByVal FSize As Long, ByVal FDate As Date, ByRef OverwriteMode As ZTVXSuite.ztvOverwriteMode)

    ''' <summary>
    ''' ShowDialog blocks until the dialog closes, and Pass_PasswordOk fills PasswordValue during
    ''' that time. Password then takes PasswordValue whether or not PasswordOk fired, so a cancelled
    ''' prompt returns the previous password, or Nothing on the first prompt.
    ''' </summary>
    Private Sub DoGetPassWord(ByVal FileName As String, ByRef Password As String, ByRef TryAgain As Boolean)
        If showProgress Then
            Pass = New PasswordField
            Pass.ShowDialog()
            Password = PasswordValue
            ' Set to True after every prompt in window mode, so the control retries with whatever
            ' password came back.
            TryAgain = True
            Pass.Dispose()
        Else
            RaiseEvent OnGetPassWord(FileName, Password, TryAgain)
        End If
    End Sub

    Event OnGetPassWord(ByVal FileName As String, ByRef Password As String, ByRef TryAgain As Boolean)

    ''' <summary>
    ''' Code 0 and unlisted codes close the progress window. M_INVALIDPW only shows its message and
    ''' leaves the window open. No branch disposes this form or raises OnFinish.
    ''' </summary>
    Private Sub DoError(ByVal FileName As String, ByVal ExtendedMsg As String, ByVal VolumeID As String, ByVal ECode As Long)
        If showProgress Then
            ' ECode 0 is reported as "not an archive" rather than as a numbered error.
            If ECode = 0 Then
                MsgBox(FileName & ChrW(13) & ChrW(10) & "Can not decompress the specified archive !" & ChrW(13) & ChrW(10) & "Make sure that the specified file is an archive", MsgBoxStyle.Critical, "There is an error while decompressing...")
                ProgrForm.time.Enabled = False
                ProgrForm.Dispose()
            ElseIf ECode = ZTVXSuite.ztvErrorCodes.M_INVALIDPW Then
                MsgBox("The password is incorrect !" & ChrW(13) & ChrW(10) & "Please input a valid password.", MsgBoxStyle.Critical, "No valid password !")
            Else
                ' Str puts a leading space before non-negative numbers, so an ECode of 5 shows as
                ' "Error:  5" with two spaces.
                MsgBox(FileName & ChrW(13) & ChrW(10) & "Error: " & Str(ECode), MsgBoxStyle.Critical, "There is an error while decompressing...")
                ProgrForm.time.Enabled = False
                ProgrForm.Dispose()
            End If
        Else
            ' All four fields are forwarded as received; in this mode no window is closed here.
            RaiseEvent OnError(FileName, ExtendedMsg, VolumeID, ECode)
        End If
    End Sub

    Event OnError(ByVal FileName As String, ByVal ExtendedMsg As String, ByVal VolumeID As String, ByVal ECode As Long)

    ''' <summary>
    ''' Runs while the modal dialog in DoGetPassWord is still open, so the value is already in place
    ''' when ShowDialog returns.
    ''' </summary>
    Private Sub Pass_PasswordOk(ByVal passText As String) Handles Pass.PasswordOk
        PasswordValue = passText
    End Sub

    ''' <summary>
    ''' Closes only the progress window. This form is not disposed and OnFinish is not raised here.
    ''' </summary>
    Private Sub Pass_InputFailled() Handles Pass.InputFailled
        ProgrForm.time.Enabled = False
        ProgrForm.Dispose()
    End Sub

    ''' <summary>
    ''' extractor is Object, so the members below are bound late, at run time. Every control passed
    ''' in must expose Visible, ConfirmOverwrites, ArchiveFile, ExtractDir and FileSpec, or the call
    ''' fails at run time rather than at compile time.
    ''' </summary>
    Private Sub InitUnType(ByRef extractor As Object, ByVal ArName As String, ByRef Files As FileArray, ByVal ExToDir As String)
        ' ConfirmOverwrites is set to True on every control regardless of this class's
        ' ConfirmOverwrite property, which only decides whether DoFileExist shows its dialog.
        With extractor
            .Visible = False
            .ConfirmOverwrites = True
            .ArchiveFile = ArName
            .ExtractDir = ExToDir
            ' Adds names in FileArray order. With getSize 3 the indices are 0, 1 and 2; with
            ' getSize 0 the upper bound is -1, so nothing is added.
            For i As Integer = 0 To Files.getSize - 1
                .FileSpec.Add(Files.getAt(i).GetName)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Maps an archive type to one control; several types share a control, for example the four LHA
    ''' types all use UnLha. A type with no case runs nothing and raises nothing. Extraction runs
    ''' through the control's Extract call, and its outcome is reported only through the handlers
    ''' below.
    ''' </summary>
    Public Function ExtractArchive(ByVal ArchiveType As Integer, ByVal ArName As String, ByRef Files As FileArray, ByVal ExToDir As String) As Integer
        Select Case ArchiveType
            Case ZTVXSuite.ztvArchiveType.zarACE
                ' InitUnType only appends names, so FileSpec is cleared first; otherwise a second
                ' extraction on the same control would also ask for the names from the first call.
                UnAce.FileSpec.Clear()
                InitUnType(UnAce, ArName, Files, ExToDir)
                UnAce.Extract()
            Case ZTVXSuite.ztvArchiveType.zarACEEXE
                UnAce.FileSpec.Clear()
                InitUnType(UnAce, ArName, Files, ExToDir)
                UnAce.Extract()
            Case ZTVXSuite.ztvArchiveType.zarARC
                UnArc.FileSpec.Clear()
                InitUnType(UnArc, ArName, Files, ExToDir)
                UnArc.Extract()
            Case ZTVXSuite.ztvArchiveType.zarARJ
                UnArc.FileSpec.Clear()
                InitUnType(UnArc, ArName, Files, ExToDir)
                UnArc.Extract()
            Case ZTVXSuite.ztvArchiveType.zarARJA
                UnArj.FileSpec.Clear()
                InitUnType(UnArj, ArName, Files, ExToDir)
                UnArj.Extract()
            Case ZTVXSuite.ztvArchiveType.zarARJB
                UnArj.FileSpec.Clear()
                InitUnType(UnArj, ArName, Files, ExToDir)
                UnArj.Extract()
            Case ZTVXSuite.ztvArchiveType.zarBH
                UnBh.FileSpec.Clear()
                InitUnType(UnBh, ArName, Files, ExToDir)
                UnBh.Extract()
            Case ZTVXSuite.ztvArchiveType.zarBLACKHOLE
                UnBh.FileSpec.Clear()
                InitUnType(UnBh, ArName, Files, ExToDir)
                UnBh.Extract()
            Case ZTVXSuite.ztvArchiveType.zarCABINET
                UnCab.FileSpec.Clear()
                InitUnType(UnCab, ArName, Files, ExToDir)
                UnCab.Extract()
            Case ZTVXSuite.ztvArchiveType.zarCAB
                UnCab.FileSpec.Clear()
                InitUnType(UnCab, ArName, Files, ExToDir)
                UnCab.Extract()
            Case ZTVXSuite.ztvArchiveType.zarGZIP
                UnGZip.FileSpec.Clear()
                InitUnType(UnGZip, ArName, Files, ExToDir)
                UnGZip.Extract()
                'ZIP JAR Extractor  
            Case ZTVXSuite.ztvArchiveType.zarJAR
                UnJar.FileSpec.Clear()
                InitUnType(UnJar, ArName, Files, ExToDir)
                UnJar.Extract()
                'UNIX uncompress extractor 
            Case ZTVXSuite.ztvArchiveType.zarUNIXCOMPRESS
                UnJar.FileSpec.Clear()
                InitUnType(UnJar, ArName, Files, ExToDir)
                UnJar.Extract()
            Case ZTVXSuite.ztvArchiveType.zarLHA
                UnLha.FileSpec.Clear()
                InitUnType(UnLha, ArName, Files, ExToDir)
                UnLha.Extract()
            Case ZTVXSuite.ztvArchiveType.zarLHA1
                UnLha.FileSpec.Clear()
                InitUnType(UnLha, ArName, Files, ExToDir)
                UnLha.Extract()
            Case ZTVXSuite.ztvArchiveType.zarLHA2
                UnLha.FileSpec.Clear()
                InitUnType(UnLha, ArName, Files, ExToDir)
                UnLha.Extract()
            Case ZTVXSuite.ztvArchiveType.zarLHA3
                UnLha.FileSpec.Clear()
                InitUnType(UnLha, ArName, Files, ExToDir)
                UnLha.Extract()
            Case ZTVXSuite.ztvArchiveType.zarPAK
                UnRar.FileSpec.Clear()
                InitUnType(UnRar, ArName, Files, ExToDir)
                UnRar.Extract()
            Case ZTVXSuite.ztvArchiveType.zarRAR
                UnRar.FileSpec.Clear()
                InitUnType(UnRar, ArName, Files, ExToDir)
                UnRar.Extract()
            Case ZTVXSuite.ztvArchiveType.zarTAR
                UnTar.FileSpec.Clear()
                InitUnType(UnTar, ArName, Files, ExToDir)
                UnTar.Extract()
            Case ZTVXSuite.ztvArchiveType.zarZIP
                UnZip.FileSpec.Clear()
                InitUnType(UnZip, ArName, Files, ExToDir)
                UnZip.Extract()
            Case ZTVXSuite.ztvArchiveType.zarZIPEXE
                UnZip.FileSpec.Clear()
                InitUnType(UnZip, ArName, Files, ExToDir)
                UnZip.Extract()
            Case ZTVXSuite.ztvArchiveType.zarZIPX
                UnZip.FileSpec.Clear()
                InitUnType(UnZip, ArName, Files, ExToDir)
                UnZip.Extract()
            Case ZTVXSuite.ztvArchiveType.zarZLIB
                UnZip.FileSpec.Clear()
                InitUnType(UnZip, ArName, Files, ExToDir)
                UnZip.Extract()
            Case ZTVXSuite.ztvArchiveType.zarZOO
                UnZoo.FileSpec.Clear()
                InitUnType(UnZoo, ArName, Files, ExToDir)
                UnZoo.Extract()
            ' No control runs for this type. DoError receives the enum's value as the VolumeID
            ' text and as the error code, so which branch of DoError shows a message depends on
            ' that numeric value.
            Case ZTVXSuite.ztvArchiveType.zarNOARCHIVE
                DoError(ArName, "", CStr(ZTVXSuite.ztvArchiveType.zarNOARCHIVE), ZTVXSuite.ztvArchiveType.zarNOARCHIVE)
        End Select
        ' Returns 1 on every path, including unmatched types and zarNOARCHIVE.
        Return 1
    End Function

#End Region

#Region "  UNRAR.dll "

    ''' <summary>
    ''' Each control's handlers only unpack their own event-argument type and call the shared
    ''' helper, so a change to the behavior belongs in the Do* methods, not here.
    ''' </summary>
    Private Sub UnRar_OnProgress(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnRarXEvents_OnProgressEvent) Handles UnRar.OnProgress
        DoProgress(e.progressByArchive, e.progressByFile)
    End Sub

    Private Sub UnRar_OnDeactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnRar.OnDeactivate
        DoDeactivate()
    End Sub

    Private Sub UnRar_OnGetPassword(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnRarXEvents_OnGetPasswordEvent) Handles UnRar.OnGetPassword
        ' e.password and e.tryAgain are passed ByRef, so the values DoGetPassWord assigns are
        ' written back into the event arguments the control reads.
        DoGetPassWord(e.fileName, e.password, e.tryAgain)
    End Sub

    Private Sub UnRar_OnError(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnRarXEvents_OnErrorEvent) Handles UnRar.OnError
        DoError(e.fileName, e.extendedMsg, e.volumeID, e.eCode)
    End Sub

#End Region

#Region " UNACE.dll "

    Private Sub UnAce_OnProgress(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnAceXEvents_OnProgressEvent) Handles UnAce.OnProgress
        DoProgress(e.progressByArchive, e.progressByFile)
    End Sub

    Private Sub UnAce_OnDeactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnAce.OnDeactivate
        DoDeactivate()
    End Sub

    Private Sub UnAce_OnGetPassword(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnAceXEvents_OnGetPasswordEvent) Handles UnAce.OnGetPassword
        DoGetPassWord(e.fileName, e.password, e.tryAgain)
    End Sub

    Private Sub UnAce_OnError(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnAceXEvents_OnErrorEvent) Handles UnAce.OnError
        DoError(e.fileName, e.extendedMsg, e.volumeID, e.eCode)
    End Sub

#End Region

#Region " UNARC.dll "

    ''' <summary>
    ''' No OnGetPassword handler is bound for UnArc in this class, so its password requests do not
    ''' reach DoGetPassWord.
    ''' </summary>
    Private Sub UnArc_OnProgress(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnArcXEvents_OnProgressEvent) Handles UnArc.OnProgress
        DoProgress(e.progressByArchive, e.progressByFile)
    End Sub

    Private Sub UnArc_OnDeactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnArc.OnDeactivate
        DoDeactivate()
    End Sub

    Private Sub UnArc_OnError(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnArcXEvents_OnErrorEvent) Handles UnArc.OnError
        DoError(e.fileName, e.extendedMsg, e.volumeID, e.eCode)
    End Sub

#End Region

#Region " UNARJ.dll "

    Private Sub UnArj_OnProgress(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnArjXEvents_OnProgressEvent) Handles UnArj.OnProgress
        DoProgress(e.progressByArchive, e.progressByFile)
    End Sub

    Private Sub UnArj_OnDeactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnArj.OnDeactivate
        DoDeactivate()
    End Sub

    Private Sub UnArj_OnGetPassword(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnArjXEvents_OnGetPasswordEvent) Handles UnArj.OnGetPassword
        DoGetPassWord(e.fileName, e.password, e.tryAgain)
    End Sub

    Private Sub UnArj_OnError(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnArjXEvents_OnErrorEvent) Handles UnArj.OnError
        DoError(e.fileName, e.extendedMsg, e.volumeID, e.eCode)
    End Sub

#End Region

#Region " UNBH.dll "

    Private Sub UnBh_OnProgress(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnBhXEvents_OnProgressEvent) Handles UnBh.OnProgress
        DoProgress(e.progressByArchive, e.progressByFile)
    End Sub

    Private Sub UnBh_OnDeactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnBh.OnDeactivate
        DoDeactivate()
    End Sub

    Private Sub UnBh_OnGetPassword(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnBhXEvents_OnGetPasswordEvent) Handles UnBh.OnGetPassword
        DoGetPassWord(e.fileName, e.password, e.tryAgain)
    End Sub

    Private Sub UnBh_OnError(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnBhXEvents_OnErrorEvent) Handles UnBh.OnError
        DoError(e.fileName, e.extendedMsg, e.volumeID, e.eCode)
    End Sub

#End Region

#Region " UNCAB.dll "

    ''' <summary>
    ''' As with UnArc, UnCab has no OnGetPassword handler here; UnGZip, UnLha, UnTar and UnZoo
    ''' follow the same pattern.
    ''' </summary>
    Private Sub UnCab_OnProgress(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnCabXEvents_OnProgressEvent) Handles UnCab.OnProgress
        DoProgress(e.progressByArchive, e.progressByFile)
    End Sub

    Private Sub UnCab_OnDeactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnCab.OnDeactivate
        DoDeactivate()
    End Sub

    Private Sub UnCab_OnError(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnCabXEvents_OnErrorEvent) Handles UnCab.OnError
        DoError(e.fileName, e.extendedMsg, e.volumeID, e.eCode)
    End Sub

#End Region

#Region " UNGZIP.dll "

    Private Sub UnGZip_OnProgress(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnGZipXEvents_OnProgressEvent) Handles UnGZip.OnProgress
        DoProgress(e.progressByArchive, e.progressByFile)
    End Sub

    Private Sub UnGZip_OnDeactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnGZip.OnDeactivate
        DoDeactivate()
    End Sub

    Private Sub UnGZip_OnError(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnGZipXEvents_OnErrorEvent) Handles UnGZip.OnError
        DoError(e.fileName, e.extendedMsg, e.volumeID, e.eCode)
    End Sub

#End Region

#Region " UNJAR.dll "

    Private Sub UnJar_OnProgress(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnJarXEvents_OnProgressEvent) Handles UnJar.OnProgress
        DoProgress(e.progressByArchive, e.progressByFile)
    End Sub

    Private Sub UnJar_OnDeactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnJar.OnDeactivate
        DoDeactivate()
    End Sub

    Private Sub UnJar_OnGetPassword(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnJarXEvents_OnGetPasswordEvent) Handles UnJar.OnGetPassword
        DoGetPassWord(e.fileName, e.password, e.tryAgain)
    End Sub

    Private Sub UnJar_OnError(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnJarXEvents_OnErrorEvent) Handles UnJar.OnError
        DoError(e.fileName, e.extendedMsg, e.volumeID, e.eCode)
    End Sub

#End Region

#Region " UNLHA.dll "

    Private Sub UnLha_OnProgress(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnLhaXEvents_OnProgressEvent) Handles UnLha.OnProgress
        DoProgress(e.progressByArchive, e.progressByFile)
    End Sub

    Private Sub UnLha_OnDeactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnLha.OnDeactivate
        DoDeactivate()
    End Sub

    Private Sub UnLha_OnError(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnLhaXEvents_OnErrorEvent) Handles UnLha.OnError
        DoError(e.fileName, e.extendedMsg, e.volumeID, e.eCode)
    End Sub

#End Region

#Region " UNTAR.dll "

    Private Sub UnTar_OnProgress(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnTarXEvents_OnProgressEvent) Handles UnTar.OnProgress
        DoProgress(e.progressByArchive, e.progressByFile)
    End Sub

    Private Sub UnTar_OnDeactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnTar.OnDeactivate
        DoDeactivate()
    End Sub

    Private Sub UnTar_OnError(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnTarXEvents_OnErrorEvent) Handles UnTar.OnError
        DoError(e.fileName, e.extendedMsg, e.volumeID, e.eCode)
    End Sub

#End Region

#Region " UNZIP.dll "

    Private Sub UnZip_OnProgress(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnZipXEvents_OnProgressEvent) Handles UnZip.OnProgress
        DoProgress(e.progressByArchive, e.progressByFile)
    End Sub

    Private Sub UnZip_OnDeactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnZip.OnDeactivate
        DoDeactivate()
    End Sub

    Private Sub UnZip_OnGetPassword(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnZipXEvents_OnGetPasswordEvent) Handles UnZip.OnGetPassword
        DoGetPassWord(e.fileName, e.password, e.tryAgain)
    End Sub

    Private Sub UnZip_OnError(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnZipXEvents_OnErrorEvent) Handles UnZip.OnError
        DoError(e.fileName, e.extendedMsg, e.volumeID, e.eCode)
    End Sub

#End Region

#Region " UNZOO.dll "

    Private Sub UnZoo_OnProgress(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnZooXEvents_OnProgressEvent) Handles UnZoo.OnProgress
        DoProgress(e.progressByArchive, e.progressByFile)
    End Sub

    Private Sub UnZoo_OnDeactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnZoo.OnDeactivate
        DoDeactivate()
    End Sub

    Private Sub UnZoo_OnError(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnZooXEvents_OnErrorEvent) Handles UnZoo.OnError
        DoError(e.fileName, e.extendedMsg, e.volumeID, e.eCode)
    End Sub

#End Region

    ''' <summary>
    ''' Passing e.overwriteMode ByRef returns the chosen mode to the control before it decides
    ''' whether to write the file.
    ''' </summary>
    Private Sub UnRar_OnFileExists(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnRarXEvents_OnFileExistsEvent) Handles UnRar.OnFileExists
        DoFileExist(e.fileName, e.newFileName, e.fSize, e.fDate, e.overwriteMode)
    End Sub

    Private Sub UnAce_OnFileExists(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnAceXEvents_OnFileExistsEvent) Handles UnAce.OnFileExists
        DoFileExist(e.fileName, e.newFileName, e.fSize, e.fDate, e.overwriteMode)
    End Sub

    Private Sub UnArc_OnFileExists(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnArcXEvents_OnFileExistsEvent) Handles UnArc.OnFileExists
        DoFileExist(e.fileName, e.newFileName, e.fSize, e.fDate, e.overwriteMode)
    End Sub

    Private Sub UnBh_OnFileExists(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnBhXEvents_OnFileExistsEvent) Handles UnBh.OnFileExists
        DoFileExist(e.fileName, e.newFileName, e.fSize, e.fDate, e.overwriteMode)
    End Sub

    Private Sub UnCab_OnFileExists(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnCabXEvents_OnFileExistsEvent) Handles UnCab.OnFileExists
        DoFileExist(e.fileName, e.newFileName, e.fSize, e.fDate, e.overwriteMode)
    End Sub

    Private Sub UnGZip_OnFileExists(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnGZipXEvents_OnFileExistsEvent) Handles UnGZip.OnFileExists
        DoFileExist(e.fileName, e.newFileName, e.fSize, e.fDate, e.overwriteMode)
    End Sub

    Private Sub UnJar_OnFileExists(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnJarXEvents_OnFileExistsEvent) Handles UnJar.OnFileExists
        DoFileExist(e.fileName, e.newFileName, e.fSize, e.fDate, e.overwriteMode)
    End Sub

    Private Sub UnLha_OnFileExists(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnLhaXEvents_OnFileExistsEvent) Handles UnLha.OnFileExists
        DoFileExist(e.fileName, e.newFileName, e.fSize, e.fDate, e.overwriteMode)
    End Sub

    Private Sub UnTar_OnFileExists(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnTarXEvents_OnFileExistsEvent) Handles UnTar.OnFileExists
        DoFileExist(e.fileName, e.newFileName, e.fSize, e.fDate, e.overwriteMode)
    End Sub

    Private Sub UnZip_OnFileExists(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnZipXEvents_OnFileExistsEvent) Handles UnZip.OnFileExists
        DoFileExist(e.fileName, e.newFileName, e.fSize, e.fDate, e.overwriteMode)
    End Sub

    Private Sub UnZoo_OnFileExists(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnZooXEvents_OnFileExistsEvent) Handles UnZoo.OnFileExists
        DoFileExist(e.fileName, e.newFileName, e.fSize, e.fDate, e.overwriteMode)
    End Sub

    ''' <summary>
    ''' OnBegin arrives from the control as each file starts, and the progress window's current-file
    ''' label follows it in window mode.
    ''' </summary>
    Private Sub UnRar_OnBegin(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnRarXEvents_OnBeginEvent) Handles UnRar.OnBegin
        DoBegin(e.fileName, e.count, e.extract)
    End Sub

    Private Sub UnAce_OnBegin(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnAceXEvents_OnBeginEvent) Handles UnAce.OnBegin
        DoBegin(e.fileName, e.count, e.extract)
    End Sub

    Private Sub UnArc_OnBegin(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnArcXEvents_OnBeginEvent) Handles UnArc.OnBegin
        DoBegin(e.fileName, e.count, e.extract)
    End Sub

    Private Sub UnBh_OnBegin(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnBhXEvents_OnBeginEvent) Handles UnBh.OnBegin
        DoBegin(e.fileName, e.count, e.extract)
    End Sub

    Private Sub UnCab_OnBegin(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnCabXEvents_OnBeginEvent) Handles UnCab.OnBegin
        DoBegin(e.fileName, e.count, e.extract)
    End Sub

    Private Sub UnGZip_OnBegin(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnGZipXEvents_OnBeginEvent) Handles UnGZip.OnBegin
        DoBegin(e.fileName, e.count, e.extract)
    End Sub

    Private Sub UnJar_OnBegin(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnJarXEvents_OnBeginEvent) Handles UnJar.OnBegin
        DoBegin(e.fileName, e.count, e.extract)
    End Sub

    Private Sub UnLha_OnBegin(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnLhaXEvents_OnBeginEvent) Handles UnLha.OnBegin
        DoBegin(e.fileName, e.count, e.extract)
    End Sub

    Private Sub UnTar_OnBegin(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnTarXEvents_OnBeginEvent) Handles UnTar.OnBegin
        DoBegin(e.fileName, e.count, e.extract)
    End Sub

    Private Sub UnZip_OnBegin(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnZipXEvents_OnBeginEvent) Handles UnZip.OnBegin
        DoBegin(e.fileName, e.count, e.extract)
    End Sub

    Private Sub UnZoo_OnBegin(ByVal sender As Object, ByVal e As AxZTVXSuite.IUnZooXEvents_OnBeginEvent) Handles UnZoo.OnBegin
        DoBegin(e.fileName, e.count, e.extract)
    End Sub

#Region " ActiveX Communication Release "

    ''' <summary>
    ''' Disposing a control ends the run the same way its OnDeactivate does, by stopping the window
    ''' and raising OnFinish.
    ''' </summary>
    Private Sub UnAce_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnAce.Disposed
        DoDeactivate()
    End Sub

    Private Sub UnArc_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnArc.Disposed
        DoDeactivate()
    End Sub

    Private Sub UnArj_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnArj.Disposed
        DoDeactivate()
    End Sub

    Private Sub UnBh_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnBh.Disposed
        DoDeactivate()
    End Sub

    Private Sub UnCab_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnCab.Disposed
        DoDeactivate()
    End Sub

    Private Sub UnGZip_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnGZip.Disposed
        DoDeactivate()
    End Sub

    Private Sub UnJar_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnJar.Disposed
        DoDeactivate()
    End Sub

    Private Sub UnLha_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnLha.Disposed
        DoDeactivate()
    End Sub

    Private Sub UnRar_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnRar.Disposed
        DoDeactivate()
    End Sub

    Private Sub UnTar_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnTar.Disposed
        DoDeactivate()
    End Sub

    Private Sub UnZip_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnZip.Disposed
        DoDeactivate()
    End Sub

    Private Sub UnZoo_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnZoo.Disposed
        ' Same path as the other Disposed handlers, so disposing UnZoo has the same effect as
        ' disposing any other control.
        DoDeactivate()
    End Sub

#End Region

End Class
