''' <summary>
''' Shows the progress of an archive operation: callers push per-file and overall percentages and
''' the current file name, while a timer handler counts elapsed time as hours, minutes and seconds.
''' The Process text given to the constructor is reused in the window title on every overall update.
''' One button closes the form by disposing it, and another minimizes it.
''' </summary>
Public Class ProgressForm

    Public Sub New(ByVal process As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.Process = process
        ' Process is joined directly to "files.", so the caller's text must supply any trailing
        ' space.
        Me.Text = Me.Process + "files."
    End Sub

    Private Process As String

    Public Sub SetFileProgressValue(ByVal value As Integer)
        ' Values outside 0 to 100 are dropped and the bar keeps its previous value.
        If value >= 0 And value <= 100 Then Me.FileProgress.Value = value
    End Sub

    Public Sub setEntireProgressValue(ByVal value As Integer)
        If value >= 0 And value <= 100 Then Me.EntireProgress.Value = value
        ' The title and label are rewritten even when the value was rejected above, so 150 shows
        ' as "150% " followed by Process.
        Me.Text = Convert.ToString(value) + "% " + Process

        Me.txtProgress.Text = Convert.ToString(value) + "%  completed"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub FileProgress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileProgress.Click

    End Sub

    Dim Seconds As Integer
    Dim Minutes As Integer
    Dim Hours As Integer

    Private Sub time_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles time.Tick
        ' Each tick adds one second and carries upward, so 00:59:59 becomes 01:00:00; after 24
        ' hours all three counters restart at zero.
        Seconds += 1
        If Seconds = 60 Then
            Minutes += 1
            Seconds = 0
        End If
        If Minutes = 60 Then
            Hours += 1
            Minutes = 0
        End If
        If Hours = 24 Then
            Seconds = 0
            Minutes = 0
            Hours = 0
        End If

        Dim sSeconds, sMinutes, sHours As String

        ' Counters below 10 get a leading zero, so 5 seconds shows as "05".
        If Seconds < 10 Then sSeconds = "0" + Seconds.ToString Else sSeconds = Seconds
        If Minutes < 10 Then sMinutes = "0" + Minutes.ToString Else sMinutes = Minutes
        If Hours < 10 Then sHours = "0" + Hours.ToString Else sHours = Hours

        timeLabel.Text = sHours + ":" + sMinutes + ":" + sSeconds
    End Sub

    Sub setInfo(ByVal ArchiveName As String)
        txtArchiveName.Text = ArchiveName
    End Sub

    Sub setCurrentFile(ByVal FileName As String)
        Me.txtFileName.Text = "Current file:  " + FileName
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
    End Sub

    Private Sub NotifyIcon1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDown
    End Sub

End Class
