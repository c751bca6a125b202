' Connects a MultiExtract to a progress window. Archives are added by name, SetMaxProgress sizes
' the overall bar, and ExtractAll shows the window and starts extraction. The two progress values
' from MultiExtract drive the window's file and total bars. The progress window is disposed
' together with this object.
Imports System.Windows.Forms
Public Class _ShellMExtract

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        MExtract = New Archiver.MultiExtract
        Progress = New Archiver.ProgressForm("LS Archiver - 2005  Extracting selected archives...")

    End Sub

    Private Sub MExtract_OnProgress(ByVal ArhiveProgress As Integer, ByVal TotalProgress As Integer) Handles MExtract.OnProgress
        Progress.FileProgress.Value = ArhiveProgress
        Progress.EntireProgress.Value = TotalProgress
    End Sub
    Private WithEvents MExtract As Archiver.MultiExtract
    Private WithEvents Progress As Archiver.ProgressForm
    Public Sub AddArchives(ByVal ArchiveName As String)
        ' Each archive is registered with an empty folder path, so the extractor's folder list
        ' holds only that one empty entry.
        MExtract.AddArchiveName(ArchiveName, "")
    End Sub
    Public Sub SetMaxProgress(ByVal MaxPr As Integer)
        ' Allows 100 units per archive to match MultiExtract's total of finished × 100 plus
        ' current, so 3 archives give 300.
        Progress.EntireProgress.Maximum() = 100 * MaxPr
    End Sub
    Public Sub ExtractAll(ByVal ExtractDir As String)
        Progress.Show()
        MExtract.MultiExtractExecute(Progress, ZipTv, ExtractDir)
    End Sub

    Property ExtratcToFileName() As Boolean
        Get
            ExtratcToFileName = MExtract.ExtractToFileName
        End Get
        Set(ByVal Value As Boolean)
            MExtract.ExtractToFileName = Value
        End Set
    End Property
    Private Sub _ShellMExtract_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Progress.Dispose()
    End Sub
End Class
