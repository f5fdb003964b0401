Public Class RandomUpvb

    ''' <summary>
    ''' The dialog shows the settings as they are each time it opens, and keeps them when it
    ''' closes. A shuffle mode's bag is rebuilt from the new keywords and weights.
    ''' </summary>
    Private Sub RandomUpvb_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible Then
            INXTextBox.Text = INXString
            UpListBox.Items.Clear()
            UpListBox.Items.AddRange(RandomUpList.ToArray)
        Else
            INXString = INXTextBox.Text
            RandomUpList.Clear()
            RandomUpList.AddRange(UpListBox.Items)
            If MainWindow.PlayOption.SelectedIndex >= 2 Then MainWindow.UnderPLCreate()
        End If
    End Sub

    ' Entries are "keyword;weight", the form UnderPLCreate reads. An empty keyword adds nothing.
    ' Mono's NumericUpDown can keep its old Value after a digit is typed, so the weight is read
    ' from what it shows.
    Private Sub AddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddButton.Click
        If KeywordTextBox.Text = "" Then Exit Sub
        UpListBox.Items.Add(KeywordTextBox.Text + ";" + CStr(Math.Max(1, Val(WeightUpDown.Text))))
        KeywordTextBox.Text = ""
    End Sub

    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        If UpListBox.SelectedIndex >= 0 Then UpListBox.Items.RemoveAt(UpListBox.SelectedIndex)
    End Sub

End Class
