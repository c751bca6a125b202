''' <summary>
''' The licence status window that Trialware shows modally while the copy is not registered: the
''' program and the status the licence library reported. OK closes it.
''' </summary>
Public Class frmStatus

    Public Sub New(ByVal master As NETLock.Master)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        lblSoftware.Text = master.SoftwareName & " " & master.SoftwareVersion
        lblStatus.Text = "Registration status: " & master.strRegStatus
    End Sub

End Class
