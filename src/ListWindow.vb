Public Class ListWindow

    ' Form has an event named Shown, so the flag shadows it. True while the window is shown.
    Public Shadows Shown As Boolean

    Private Sub ListWindow_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        Shown = Me.Visible
        If Shown Then ListShow()
    End Sub

    Sub ListShow()
        ListBox1.Items.Clear()
        ListBox1.Items.AddRange(PlayList.ToArray)
        If NowSelectedIndex < ListBox1.Items.Count Then ListBox1.SelectedIndex = NowSelectedIndex
    End Sub

    Private Sub ListBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Click
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        PlayListSelect(ListBox1.SelectedIndex)
        Me.Hide()
    End Sub

End Class
