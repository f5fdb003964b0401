''' <summary>
''' Works the list window and the shuffle settings dialog through their own controls, then checks
''' the shared module state they leave behind; in the Player collection these tests share its
''' scratch folder and run one at a time.
''' </summary>
<Collection("Player")>
Public Class DialogTests

    <Fact>
    Public Sub ListWindowShowsThePlaylistAndPlaysTheChosenTrack()
        Dim window = Player.Open(0)
        Dim list As BRIVEREN.ListWindow = Global.BRIVEREN.My.MyProject.Forms.ListWindow
        window.FloatCombo.PerformClick()
        Assert.True(list.Shown)
        ' Only the two .mp3 files are listed, not notes.doc.
        Assert.Equal(2, list.ListBox1.Items.Count)
        list.ListBox1.SelectedIndex = 1
        Player.Fire(list, "ListBox1_Click")
        Assert.Equal(1, NowSelectedIndex)
        Assert.Equal("b live.mp3", window.FloatCombo.Text)
        ' Hiding the window clears Shown through VisibleChanged.
        Assert.False(list.Shown)
    End Sub

    <Fact>
    Public Sub SettingsDialogKeepsKeywordsAndWeightsAndRebuildsTheBag()
        Dim window = Player.Open(3)
        Dim dialog As BRIVEREN.RandomUpvb = Global.BRIVEREN.My.MyProject.Forms.RandomUpvb
        ' The dialog is modal, so a timer fills it in and closes it while it is open.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   timer.Stop()
                                   ' With the keyword box still empty, this click adds nothing.
                                   dialog.AddButton.PerformClick()
                                   dialog.KeywordTextBox.Text = "live"
                                   dialog.WeightUpDown.Value = 3
                                   dialog.AddButton.PerformClick()
                                   dialog.INXTextBox.Text = "live"
                                   dialog.Close()
                               End Sub
        timer.Start()
        window.MenuItem8.PerformClick()
        Assert.Equal(New Object() {"live;3"}, RandomUpList.ToArray)
        Assert.Equal("live", INXString)
        ' Mode 3 with keyword live keeps only track 1, three times for weight 3.
        Assert.Equal(New Object() {"1", "1", "1"}, UnderPlaylist.ToArray)
    End Sub

End Class
