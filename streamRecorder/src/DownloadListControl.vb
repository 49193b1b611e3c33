Imports DevExpress.XtraTreeList.Nodes

''' <summary>
''' The recordings list: row i shows AppConstants.Recorders(i) (file name, status, progress,
''' remaining time). The units change on worker threads, so a timer reads them here, on the UI
''' thread, once a second. A double click on a row shows its log.
''' Table columns, icon lists and progress bar editors are built in InitializeComponent.
''' </summary>
Public Class DownloadListControl
    ''' <summary>
    ''' Stops every running recording and cancels the waiting ones.
    ''' </summary>
    Public Sub StopRecordings()
        For i As Integer = 0 To AppConstants.Recorders.Count - 1
            CType(AppConstants.Recorders(i), recordUnit).stopRecording()
        Next
    End Sub

    ''' <summary>
    ''' Focuses the newest row that records the stream selected in the main list.
    ''' </summary>
    Public Sub searchCurStream()
        getBands()
        If My.Forms.main.GetStreamTree().Selection.Count = 0 Then Exit Sub
        Dim uid As String = CStr(My.Forms.main.GetStreamTree().Selection(0)(2))
        For i As Integer = AppConstants.Recorders.Count - 1 To 0 Step -1
            If CType(AppConstants.Recorders(i), recordUnit).channel.uid = uid Then
                viewDownload.FocusedNode = viewDownload.Nodes(i)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads every recording into its row, adding the rows of new ones.
    ''' </summary>
    Public Sub getBands()
        For i As Integer = 0 To AppConstants.Recorders.Count - 1
            Dim unit As recordUnit = CType(AppConstants.Recorders(i), recordUnit)
            If i = viewDownload.Nodes.Count Then viewDownload.AppendNode(New Object() {}, Nothing)
            Dim node As TreeListNode = viewDownload.Nodes(i)
            node(filename) = IO.Path.GetFileName(unit.fileName)
            node(Status) = unit.status
            node(Progress) = unit.progress
            node(Remaining) = ApplicationHelpers.FormatDuration(unit.remaining)
        Next
    End Sub

    Private Sub refreshTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles refreshTimer.Tick
        getBands()
    End Sub

    Private Sub viewDownload_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles viewDownload.DoubleClick
        For i As Integer = 0 To viewDownload.Nodes.Count - 1
            If viewDownload.Nodes(i) Is viewDownload.FocusedNode Then
                Dim logWindow As New FFmpegLog
                logWindow.TextBox1.Text = CType(AppConstants.Recorders(i), recordUnit).log
                logWindow.Show()
            End If
        Next
    End Sub
End Class
