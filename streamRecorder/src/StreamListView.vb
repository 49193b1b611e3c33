''' <summary>
''' The titles of the streams in AppConstants.DefaultState, as a plain list in main's preview panel.
''' </summary>
Public Class StreamListView
    Inherits System.Windows.Forms.UserControl

    Friend TitleList As New System.Windows.Forms.ListBox

    Public Sub New()
        Me.TitleList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Controls.Add(Me.TitleList)
    End Sub

    Public Sub LoadItems()
        Me.TitleList.Items.Clear()
        For i As Integer = 0 To AppConstants.DefaultState.list.Count - 1
            Me.TitleList.Items.Add(CType(AppConstants.DefaultState.list.Item(i), stream).title)
        Next
    End Sub

    Public Sub Clear()
        Me.TitleList.Items.Clear()
    End Sub
End Class
