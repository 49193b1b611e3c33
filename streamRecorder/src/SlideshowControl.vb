' Downloads cover images for the items of a stream list on a background thread, writes several
' resized PNG variants per item into the cover directory, and shows each large variant in an image
' slider with a progress bar. StartDownload must be called first; it stores the list and the skip
' flag, then starts the worker. The worker marshals each finished image and the final Completed
' event to the UI thread through Invoke. The stop button aborts the worker and raises Completed
' itself.
Imports System.IO
Imports System.Threading
Imports DevExpress.Utils.Drawing
Imports System.Net

Public Class SlideshowControl
    Private job As Thread
    Dim list As streamList
    Private Delegate Sub ImageAddedHandler(ByVal img As Bitmap, ByVal count As Integer)
    Private Delegate Sub RefreshHandler()
    Public Delegate Sub CompletedHandler()
    ''' <summary>
    ''' When True, the worker skips any item whose "l.png" cover file already exists.
    ''' </summary>
    Dim chkExist As Boolean = False
    Public Event Completed As CompletedHandler

    Public Sub New()
        InitializeComponent()
    End Sub
    Public Sub StartDownload(ByVal list As streamList, ByVal chkExist As Boolean)
        Me.chkExist = chkExist
        Me.list = list
        ' AddImage sets Value to the zero-based item index, so five items give a range of 0 to 4.
        Me.ProgressBar1.Maximum = list.list.Count - 1
        Me.job = New Thread(AddressOf ThreadProcSafe)
        job.Name = "adthread"
        Me.job.Start()
    End Sub
    Public Sub AddImage(ByVal img As Bitmap, ByVal count As Integer)
        ' The worker thread lands here, and Invoke re-enters this method on the UI thread with the
        ' same arguments, so the Else branch only runs on the UI thread.
        If Me.ImageSlider1.InvokeRequired Then
            Dim d As New ImageAddedHandler(AddressOf AddImage)
            Dim a As Object() = {img, count}
            Me.ImageSlider1.Invoke(d, a)
        Else
            Try
                Me.ProgressBar1.Value = count

                Me.ImageSlider1.Images.Add(img)
                Me.ImageSlider1.Images.Slider.SlideNext()
                Application.DoEvents()
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        End If
    End Sub
    Public Sub RaiseCompleted()
        ' Marshalled like AddImage, so Completed handlers run on the UI thread.
        If Me.InvokeRequired = True Then
            Me.Invoke(New RefreshHandler(AddressOf RaiseCompleted))
        Else
            Try
                RaiseEvent Completed()
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        End If
    End Sub
    Private Sub ThreadProcSafe()
        For i As Integer = 0 To Me.list.list.Count - 1
            ' Any failure for one item is swallowed by the empty Catch, and the loop moves on to
            ' the next item.
            Try
                If chkExist = True Then
                    If System.IO.File.Exists(AppConstants.cover_directory & CType(Me.list.list.Item(i), stream).uid & "l.png") Then
                        GoTo nextItem
                    End If

                End If

                ' Items without an image URL are skipped without moving the progress bar.
                If CType(Me.list.list.Item(i), stream).imgURL.Length = 0 Then
                    GoTo nextItem
                End If

                Dim bmp As Bitmap

                Dim wc As New WebClient()
                bmp = New Bitmap(New MemoryStream(wc.DownloadData(CType(Me.list.list.Item(i), stream).imgURL)))
                wc.Dispose()
                Dim efx As New ImageEditor
                Dim b As Bitmap
                ' The medium cover is resized to 170 by 110, enlarged, given a title block and
                ' saved with the "m.png" suffix after the uid.
                b = efx.resizeCover(bmp, 170, 110, 2)
                b = efx.enlargeCover(b, 2)
                b = efx.addBlockToCover(b, CType(Me.list.list.Item(i), stream).title, String.Empty, String.Empty)
                b.Save(AppConstants.cover_directory & CType(Me.list.list.Item(i), stream).uid & "m.png")
                b.Dispose()

                b = efx.resizeCover(bmp, 16, 16, 0)
                b.Save(AppConstants.cover_directory & CType(Me.list.list.Item(i), stream).uid & "s.png")
                b.Dispose()

                b = efx.resizeCover(bmp, 240, 172, 2)
                ' The source bitmap is released once the last variant has been cut from it.
                bmp.Dispose()
                ' The "a.png" variant is saved before enlarging and titling turn b into the
                ' "l.png" cover.
                b.Save(AppConstants.cover_directory & CType(Me.list.list.Item(i), stream).uid & "a.png")
                b = efx.enlargeCover(b, 3)
                b = efx.addBlockToCover(b, CType(Me.list.list.Item(i), stream).title, String.Empty, String.Empty)
                b.Save(AppConstants.cover_directory & CType(Me.list.list.Item(i), stream).uid & "l.png")
                ' The large bitmap is handed to the slider instead of being disposed.
                Me.AddImage(b, i)
            Catch es As Exception
            End Try
nextItem:
        Next
        RaiseCompleted()

    End Sub
    Private Sub SimpleButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Stop only stops a download that is still running; a finished one has raised Completed.
        If Me.job Is Nothing OrElse Not Me.job.IsAlive Then Exit Sub
        Me.job.Abort()
        ' ThreadAbortException is rethrown at the end of the worker's Catch, so the worker never
        ' reaches its own RaiseCompleted.
        RaiseCompleted()


    End Sub
End Class
