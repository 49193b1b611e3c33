''' <summary>
''' An About dialog whose link labels hand a web address, mail target or label text to the shell,
''' and whose OK button closes it with an OK result. The link handlers wrap the launch in a Try with
''' an empty Catch, so a launch that fails, for example because no handler is registered, does
''' nothing visible and the dialog stays open.
''' </summary>
Public Class About

    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().

    End Sub

    Private Sub Homepage(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try

            System.Diagnostics.Process.Start("http://www.author-homepage.example/")

        Catch ex As Exception

        End Try

    End Sub
    Private Sub mail(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked

        ' The mail target is built from LinkLabel2's displayed text, with the product name as the
        ' subject.
        AppPaths.MailTo("" & LinkLabel2.Text & "?Subject=" & Application.ProductName, "", "")

    End Sub

    Private Sub About_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' DialogResult is set before Close so that a caller that opened the form with ShowDialog reads
    ''' OK once it returns.
    ''' </summary>
    Private Sub Ok(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub


    Private Sub linkOpenSourceProject(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked

        Try

            System.Diagnostics.Process.Start("Open Source Project")

        Catch ex As Exception

        End Try

    End Sub

    Private Sub linkPSH(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked

        Try

            ' The label's displayed text is the launch target, so editing that text also changes
            ' what the click opens.
            System.Diagnostics.Process.Start(LinkLabel5.Text)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub OpenCPMA(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try

            System.Diagnostics.Process.Start("http://code.google.com/p/cpma/downloads/detail?name=streamRecorder_1.zip")

        Catch ex As Exception

        End Try
    End Sub


End Class
