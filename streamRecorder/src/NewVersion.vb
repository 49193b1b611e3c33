Imports System.IO

Public Class NewVersion
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below get its progress, end and error events; it
    ''' stays Nothing until OK is clicked.
    ''' </summary>
    Private WithEvents mDownloader As Downloader

    Private Sub NewVersion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click

        ' Before OK is clicked no downloader exists, so there is nothing to cancel.
        If Not mDownloader Is Nothing Then
            mDownloader.Cancel()
        End If

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click

        Try

            'Suppression de la version précédente si présente
            If File.Exists(AppPaths.downloadFolder & "streamRecorderVF.msi") Then
                ' Removes any earlier installer at the same path before the new download writes
                ' there.
                File.Delete(AppPaths.downloadFolder & "streamRecorderVF.msi")
            End If

            ' Disabling OK stops a second download into the same file while this one runs.
            OkButton.Enabled = False

            'Téléchargement de la nouvelle version
            mDownloader = New Downloader()
            mDownloader.DownloadFile("streamRecorderVF.msi", AppPaths.downloadFolder & "streamRecorderVF.msi")

        Catch ex As Exception
            MessageBox.Show("Erreur: " & ex.Message)
        End Try
    End Sub

    Private Sub mDownloader_BytesReceived(ByVal bytesReceived As Long) Handles mDownloader.BytesReceived
        ' Convert.ToInt32 throws OverflowException for counts above Int32.MaxValue, and Value must
        ' not exceed the Maximum set in TransferBegin.
        DownloadBar.Value = Convert.ToInt32(bytesReceived)
        StatusLabel.Text = Downloader.FormatSize(bytesReceived) & " sur " & Downloader.FormatSize(DownloadBar.Maximum)
        ' DoEvents lets the form repaint the bar and label between progress events.
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub mDownloader_TransferEnd() Handles mDownloader.TransferEnd

        DownloadBar.Value = DownloadBar.Maximum
        ' The downloaded installer is started before any matching process is killed below.
        AppPaths.LaunchFile(AppPaths.downloadFolder & "streamRecorderVF.msi", "", "")

        AppConstants.dc = False
        Me.DialogResult = Windows.Forms.DialogResult.OK

        Dim btabProcess As Process()
        btabProcess = Process.GetProcesses
        ' Upper-casing with the fr-FR culture makes the match ignore case, so every process named
        ' streamRecorder in any casing is killed; if this program runs under that name it ends
        ' here, before Me.Close.
        For CPTProcess As Integer = 0 To UBound(btabProcess)
            If btabProcess(CPTProcess).ProcessName.ToUpper(New System.Globalization.CultureInfo("fr-FR", False)) = "STREAMRECORDER" Then
                btabProcess(CPTProcess).Kill()
            End If
        Next

        Me.Close()

    End Sub

    Private Sub mDownloader_TransferError(ByVal ex As System.Exception) Handles mDownloader.TransferError
        Me.Close()
    End Sub

    Private Sub mDownloader_TransferBegin(ByVal totalSize As Long) Handles mDownloader.TransferBegin

        DownloadBar.Value = 0
        ' Sets the scale that BytesReceived values are drawn against.
        DownloadBar.Maximum = Convert.ToInt32(totalSize)

    End Sub

    Private Sub ButtonLayout_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonLayout.Paint

    End Sub

End Class
