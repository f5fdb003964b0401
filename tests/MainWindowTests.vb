<Collection("Player")>
Public Class MainWindowTests

    Private Shared Function Bag() As String
        Return String.Join(" ", UnderPlaylist.ToArray)
    End Function

    <Fact>
    Public Sub RescanListsTheFolderTracksAndPlaysTheFirst()
        Dim window = Player.Open(0)
        ' Two tracks, because notes.doc is not an .mp3 and is skipped.
        Assert.Equal(2, PlayList.Count)
        Assert.Equal("b live.mp3", System.IO.Path.GetFileName(PlayList(1)))
        Assert.Equal(0, NowSelectedIndex)
        Assert.Equal("a song.mp3", window.FloatCombo.Text)
        Assert.Equal(WMPLib.WMPPlayState.wmppsPlaying, MP3PlayUnit.playState)
    End Sub

    <Fact>
    Public Sub KeysPlayPauseAndStop()
        Dim window = Player.Open(0)
        Dim key = Sub(k As Keys) Player.Fire(window, "MainWindow_KeyDown", New KeyEventArgs(k))
        key(Keys.D4)
        Assert.Equal(WMPLib.WMPPlayState.wmppsPaused, MP3PlayUnit.playState)
        ' Key 4 toggles: the top-row key paused and the keypad key resumes.
        key(Keys.NumPad4)
        Assert.Equal(WMPLib.WMPPlayState.wmppsPlaying, MP3PlayUnit.playState)
        MP3PlayUnit.controls.currentPosition = 3
        key(Keys.D5)
        Assert.Equal(WMPLib.WMPPlayState.wmppsStopped, MP3PlayUnit.playState)
        Assert.Equal(0, MP3PlayUnit.controls.currentPosition)
    End Sub

    <Fact>
    Public Sub NextRestartsInRepeatOneAndWrapsInRepeatAll()
        Dim window = Player.Open(0)
        MP3PlayUnit.controls.currentPosition = 3
        ' At 3 s this tick shows the lyric at 2 s, so the later tick proves that the restart
        ' resets it.
        Player.Fire(window, "LyricTimer_Tick")
        window.MenuItem16.PerformClick()
        Assert.Equal(0, NowSelectedIndex)
        Assert.True(MP3PlayUnit.controls.currentPosition < 1)
        Player.Fire(window, "LyricTimer_Tick")
        Assert.Equal("first", window.Info.Text)
        window.PlayOption.SelectedIndex = 1
        Player.Fire(window, "MainWindow_KeyDown", New KeyEventArgs(Keys.D6))
        Assert.Equal(1, NowSelectedIndex)
        ' Track 1 has no lyric file, so its name stays shown.
        Assert.Equal("b live.mp3", window.Info.Text)
        window.MenuItem16.PerformClick()
        Assert.Equal(0, NowSelectedIndex)
    End Sub

    <Fact>
    Public Sub ShuffleDrawsEachTrackOnceARound()
        Dim window = Player.Open(2)
        Assert.Equal("0 1", Bag())
        window.MenuItem16.PerformClick()
        Dim first = NowSelectedIndex
        ' Each draw removes its index from the bag, leaving only the other one.
        Assert.Equal((1 - first).ToString, Bag())
        window.MenuItem16.PerformClick()
        Assert.Equal(1 - first, NowSelectedIndex)
        ' Drawing the last index refills the bag.
        Assert.Equal("0 1", Bag())
    End Sub

    <Fact>
    Public Sub ShuffleBagFollowsKeywordsAndWeights()
        Dim window = Player.Open(0)
        RandomUpList.Add("live;3")
        window.PlayOption.SelectedIndex = 2
        ' Weight 3 for live puts track 1 in three times, and track 0 stays in once.
        Assert.Equal("0 1 1 1", Bag())
        RandomUpList(0) = "SONG;2"
        INXString = "song,live,"
        window.PlayOption.SelectedIndex = 3
        ' Keywords of SHUFFLE 1 IN XX and weights match case-sensitively there.
        Assert.Equal("0 1", Bag())
        ' A rescan that finds another track rebuilds the filtered bag with the new indices.
        Dim added = System.IO.Path.Combine(Player.Folder, "0 live.mp3")
        ' A name starting with 0 sorts first, which shifts a song to index 1 and b live to index
        ' 2.
        System.IO.File.Copy(System.IO.Path.Combine(Player.Folder, "b live.mp3"), added)
        Try
            window.MenuItem2.PerformClick()
            ' Index 1 matches song, and indices 0 and 2 match live.
            Assert.Equal("1 0 2", Bag())
        Finally
            System.IO.File.Delete(added)
        End Try
        INXString = "nothing"
        window.UnderPLCreate()
        ' When no track matches the keywords, the mode falls back to 0.
        Assert.Equal(0, window.PlayOption.SelectedIndex)
    End Sub

    <Fact>
    Public Sub TimerMovesTheBarAndGoesOnAtTheEnd()
        Dim window = Player.Open(1)
        MP3PlayUnit.controls.pause()
        Dim duration = MP3PlayUnit.currentMedia.duration
        ' 200 frames of about 0.026 s each make about 5.2 s.
        Assert.InRange(duration, 5.1, 5.3)
        MP3PlayUnit.controls.currentPosition = duration / 2
        Player.Fire(window, "Timer1_Tick")
        ' Half the position gives half the bar's width, within a pixel.
        Assert.InRange(window.OverTracker.Width, window.UnderTracker.Width \ 2 - 1, window.UnderTracker.Width \ 2)
        Assert.Equal("0:02", window.TimeLabel.Text)
        MP3PlayUnit.controls.currentPosition = duration
        Player.Fire(window, "Timer1_Tick")
        Assert.Equal(1, NowSelectedIndex)
        Assert.Equal(0, window.OverTracker.Width)
    End Sub

    <Fact>
    Public Sub ClickOnTheBarSeeksAndLyricsFollow()
        Dim window = Player.Open(0)
        MP3PlayUnit.controls.pause()
        Dim half = New MouseEventArgs(MouseButtons.Left, 1, window.UnderTracker.Width \ 2 - 3, 5, 0)
        Player.Fire(window, "UnderTracker_MouseDown", half)
        ' An x just short of half the bar, on a 5.2 s track, lands near 2.6 s.
        Assert.InRange(MP3PlayUnit.controls.currentPosition, 2.5, 2.7)
        Player.Fire(window, "LyricTimer_Tick")
        ' The 2 s lyric shows with <BR> as a line break and & doubled, so the label shows it
        ' literally.
        Assert.Equal("second" + vbNewLine + "line && more", window.Info.Text)
        Player.Fire(window, "UnderTracker_MouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 5, 0))
        Player.Fire(window, "LyricTimer_Tick")
        Assert.Equal("first", window.Info.Text)
    End Sub

    <Fact>
    Public Sub SettingsAreSavedOnClosingAndReadBackOnLoading()
        Dim window = Player.Open(0)
        RandomUpList.Add("live;2")
        INXString = "live"
        PlayListSelect(1)
        window.PlayOption.SelectedIndex = 3
        window.MenuItem4.PerformClick()
        ' Clearing the globals means only the saved settings can restore them.
        PlayList.Clear()
        RandomUpList.Clear()
        NowFolder = ""
        INXString = ""
        NowSelectedIndex = 0
        ' My.Forms gives a new MainWindow once the old one is closed, and its loading must read
        ' the settings back.
        window = Global.BRIVEREN.My.MyProject.Forms.MainWindow
        window.Show()
        Assert.Equal(Player.Folder, NowFolder)
        Assert.Equal(2, PlayList.Count)
        Assert.Equal(1, NowSelectedIndex)
        Assert.Equal(3, window.PlayOption.SelectedIndex)
        Assert.Equal("live", INXString)
        Assert.Equal("live;2", RandomUpList(0))
        ' Mode 3 with keyword live and weight 2 puts track 1 in twice.
        Assert.Equal("1 1", Bag())
    End Sub

End Class
