' Fills the form's labels and comment box from ActiveArchive once, in the constructor after
' InitializeComponent, so the controls exist before SetProperties writes to them.
Option Explicit On

Imports System.Windows.Forms
Imports System.Drawing
Imports AxZTVXSuiteLib
Imports ZTVXSuiteLib

Public Class ArchivePropertiesForm

    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        SetProperties()

    End Sub

#Region "Private procedures"

    Public Sub SetProperties()

        ' Splits the path at its last backslash: for C:\a\b.zip the location is C:\a and the name
        ' is b.zip, and a path with no backslash makes Substring throw.
        lbFileLocation.Text = "File location: " & ActiveArchive.ArchiveNameProperty.Substring(0, ActiveArchive.ArchiveNameProperty.LastIndexOf("\"))
        lbFileName.Text = "File name: " & ActiveArchive.ArchiveNameProperty.Substring(ActiveArchive.ArchiveNameProperty.LastIndexOf("\") + 1)
        lbUnpackedSize.Text = "Unpacked file size: " & Convert.ToString(ActiveArchive.UnpackedSizeProperty) & " bytes"
        lbPackedFileSize.Text = "Packed file size: " & Convert.ToString(ActiveArchive.PackedSizeProperty) & " bytes"
        lbFilesInArchive.Text = "Files in archive: " & Convert.ToString(ActiveArchive.FilesNumberProperty)
        lbRatio.Text = Convert.ToString(ActiveArchive.RatioProperty) & " %"
        ' The bar's height drops 1.5 pixels per ratio percent from 150, so a ratio of 40 gives 90.
        lbBack.Height = CInt(150 - (ActiveArchive.RatioProperty * 1.5))
        txtComments.Text = ActiveArchive.CommentProperty
        lbPassword.Text = "Password protected: " & ActiveArchive.EncryptedProperty.ToString()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        DialogResult = DialogResult.OK
        Me.Dispose()
    End Sub

#End Region

    Private Sub lbComents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
