''' <summary>
''' Form that, once loaded, fills itself with a slideshow control, starts its download and closes
''' itself when the control raises Completed.
''' </summary>
Public Class thumbsgenerator
    ''' <summary>
    ''' Declared WithEvents so the Handles clause below is wired to whichever instance Load assigns.
    ''' </summary>
    Private WithEvents thumbsgeneratorPanCtl As SlideshowControl

    Private Sub thumbsgenerator_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub

    Private Sub thumbsgenerator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.thumbsgeneratorPanCtl = New SlideshowControl
        Me.Controls.Add(thumbsgeneratorPanCtl)
        Me.thumbsgeneratorPanCtl.Dock = Windows.Forms.DockStyle.Fill
        Me.thumbsgeneratorPanCtl.Visible = True
        If Me.thumbsgeneratorPanCtl IsNot Nothing Then Me.thumbsgeneratorPanCtl.StartDownload(AppConstants.DefaultState, False)
    End Sub

    Private Sub thumbsgeneratorPanCtl_Completed() Handles thumbsgeneratorPanCtl.Completed
        Me.Close()
    End Sub
End Class
