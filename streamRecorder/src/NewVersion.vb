Imports System.IO

Public Class NewVersion
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Private WithEvents mDownloader As Downloader

    Private Sub NewVersion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click

        If Not mDownloader Is Nothing Then
            mDownloader.acs()
        End If

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click

        Try

            'Suppression de la version précédente si présente
            If AppPaths.ds(AppPaths.dn & "streamRecorderVF.msi") Then
                File.Delete(AppPaths.dn & "streamRecorderVF.msi")
            End If

            OkButton.Enabled = False

            'Téléchargement de la nouvelle version
            mDownloader = New Downloader()
            mDownloader.cf("streamRecorderVF.msi", AppPaths.dn & "streamRecorderVF.msi")

        Catch ex As Exception
            MessageBox.Show("Erreur: " & ex.Message)
        End Try
    End Sub

    Private Sub mDownloader_AETotalSize(ByVal totalSize As Long) Handles mDownloader.AETotalSize
        DownloadBar.Value = Convert.ToInt32(totalSize)
        StatusLabel.Text = Downloader.ce(totalSize) & " sur " & Downloader.ce(DownloadBar.Maximum)
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub mDownloader_AEEND() Handles mDownloader.AEEND

        DownloadBar.Value = DownloadBar.Maximum
        Dim intFileSize As Long
        intFileSize = AppPaths.LaunchFile(AppPaths.dn & "streamRecorderVF.msi", "", "")

        AppConstants.dc = False
        Me.DialogResult = Windows.Forms.DialogResult.OK

        Dim btabProcess As Process()
        btabProcess = Process.GetProcesses
        For CPTProcess As Integer = 0 To UBound(btabProcess)
            If btabProcess(CPTProcess).ProcessName.ToUpper(New System.Globalization.CultureInfo("fr-FR", False)) = "STREAMRECORDER" Then
                btabProcess(CPTProcess).Kill()
            End If
        Next

        Me.Close()

    End Sub

    Private Sub mDownloader_AETRANSFERERROR(ByVal ex As System.Exception) Handles mDownloader.AETRANSFERERROR
        Me.Close()
    End Sub

    Private Sub mDownloader_AETransferBegin(ByVal totalSize As Long) Handles mDownloader.AETransferBegin

        DownloadBar.Value = 0
        DownloadBar.Maximum = Convert.ToInt32(totalSize)

    End Sub

    Private Sub ButtonLayout_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonLayout.Paint

    End Sub

End Class
