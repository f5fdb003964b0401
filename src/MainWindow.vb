' Option Compare Text makes the Like tests in this class case-insensitive, so "*.mp3" also matches
' ".MP3" and the keyword patterns in UnderPLCreate ignore case, while the String.IndexOf calls are
' not affected by this setting.
Option Compare Text
Public Class MainWindow

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the session to the DPNX設定 folder under the user's Documents folder, and swallows any
    ''' failure so that closing always goes ahead.
    ''' </summary>
    Private Sub MainWindow_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        MP3PlayUnit.close()
        Try
            If System.IO.Directory.Exists(System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\DPNX設定") = False Then
                System.IO.Directory.CreateDirectory(System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\DPNX設定")
            End If
            Dim mylist As New ArrayList
            ' quatarel.ini holds four lines in a fixed order (track index, play option, folder,
            ' filter string), and MainWindow_Load reads them back by those same positions.
            mylist.Add(NowSelectedIndex.ToString)
            mylist.Add(PlayOption.SelectedIndex.ToString)
            mylist.Add(NowFolder)
            mylist.Add(INXString)
            SavefromArray(System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\DPNX設定\quatarel.ini", mylist)
            SavefromArray(System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\DPNX設定\default.dsl", PlayList)
            ' random.up is written only when weight rules exist, so an empty list leaves any
            ' earlier file on disk untouched.
            If RandomUpList.Count > 0 Then
                SavefromArray(System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\DPNX設定\random.up", RandomUpList)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub MainWindow_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus
        ' Clicking back into the main window dismisses the floating list window.
        If ListWindow.Shown Then ListWindow.Hide()
    End Sub

    Private Sub MainWindow_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' The top-row digit keys and the numpad keys 4, 5 and 6 both call the button handlers, so
        ' the keyboard gets the same guards as the buttons: play or pause, stop and next.
        Select Case e.KeyCode
            Case Keys.D4
                PlayBtn_Click(Me, EventArgs.Empty)
            Case Keys.NumPad4
                PlayBtn_Click(Me, EventArgs.Empty)
            Case Keys.D5
                StopBtn_Click(Me, EventArgs.Empty)
            Case Keys.NumPad5
                StopBtn_Click(Me, EventArgs.Empty)
            Case Keys.D6
                NEXTBtn_Click(Me, EventArgs.Empty)
            Case Keys.NumPad6
                NEXTBtn_Click(Me, EventArgs.Empty)
        End Select
    End Sub

    Private Sub MainWindow_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Under Mono the zero-width OverTracker breaks the stacking of the controls' windows, which
        ' leaves PictureBox1 over the list button. Moving FloatCombo away and back restacks them.
        FloatCombo.SendToBack()
        FloatCombo.BringToFront()
        ' Setting this to 0 runs PlayOption_SelectedIndexChanged while the playlist is still
        ' empty. The player's own loop and shuffle are switched off because NEXTBtn_Click and
        ' Timer1 handle repeat and track order, and Randomize seeds the Rnd that UnderPLClick
        ' uses.
        PlayOption.SelectedIndex = 0
        MP3PlayUnit.settings.setMode("loop", False)
        MP3PlayUnit.settings.setMode("shuffle", False)
        MP3PlayUnit.settings.volume = 100
        Randomize()
        Try
            ' Load order matters. The shuffle weights and the playlist must be in place before
            ' quatarel.ini selects a track and sets PlayOption, because a shuffle mode rebuilds
            ' the bag at once.
            If System.IO.File.Exists(System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\DPNX設定\random.up") Then
                LoadtoArray(System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\DPNX設定\random.up", RandomUpList)
            End If
            If System.IO.File.Exists(System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\DPNX設定\default.dsl") Then
                LoadtoArray(System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\DPNX設定\default.dsl", PlayList)
                If PlayList.Count > 0 Then
                    ' StripFolders runs only when the first saved entry contains a backslash.
                    If PlayList.Item(0).ToString Like "*\*" Then
                        StripFolders(PlayList)
                    End If
                End If
            End If
            If System.IO.File.Exists(System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\DPNX設定\quatarel.ini") Then
                LoadtoArray(System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\DPNX設定\quatarel.ini", LoadList)
                ' A three-line file has no filter string, so INXString keeps its current value.
                ' Files with any other line count are ignored, and a non-numeric index makes CInt
                ' throw into the Catch, which skips the rest of loading.
                If LoadList.Count = 3 Then
                    NowFolder = CStr(LoadList.Item(2))
                    PlayListSelect(CInt(LoadList.Item(0)))
                    ' PlayOption is set last because its change handler can force mode 0 (one
                    ' track or fewer) or build the shuffle bag from the list that has just loaded.
                    PlayOption.SelectedIndex = CInt(LoadList.Item(1))
                ElseIf LoadList.Count = 4 Then
                    NowFolder = CStr(LoadList.Item(2))
                    INXString = CStr(LoadList.Item(3))
                    PlayListSelect(CInt(LoadList.Item(0)))
                    PlayOption.SelectedIndex = CInt(LoadList.Item(1))
                End If
            End If
        Catch err As Exception
        End Try
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        ' The dialog picks a folder, not a track. Every .mp3 in that folder, sorted by full path,
        ' becomes the playlist, and playback starts from its first entry whatever file was chosen.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            NowFolder = System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
            Dim MyArr() As String = System.IO.Directory.GetFiles(NowFolder)
            System.Array.Sort(MyArr)
            PlayList.Clear()
            Dim i As Integer
            For i = 0 To MyArr.Length - 1
                If MyArr(i) Like "*.mp3" Then
                    PlayList.Add(MyArr(i))
                End If
            Next i
            If PlayList.Count > 0 Then
                If PlayList.Item(0).ToString Like "*\*" Then
                    StripFolders(PlayList)
                End If
            End If
            PlayListSelect(0)
            If ListWindow.Shown Then ListWindow.ListShow()
            ' Playlist indices changed, so a shuffle bag, filtered or not, is rebuilt for the new list.
            If PlayOption.SelectedIndex >= 2 Then UnderPLCreate()
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim maxtime As Integer
        Try
            ' If the duration cannot be read, maxtime stays 0, so the check below passes and
            ' NEXTBtn_Click is called, which returns early unless a file is open.
            maxtime = Int(MP3PlayUnit.currentMedia.duration)
        Catch err As Exception
        End Try
        ' Timer1 ticks once a second, and the track counts as finished once the whole-second
        ' position reaches the whole-second duration.
        If Int(MP3PlayUnit.controls.currentPosition) >= maxtime Then
            NEXTBtn_Click(Me, EventArgs.Empty)
        Else
            ' The progress bar width is position divided by duration, times the full bar width: 60
            ' s of 180 s on a 300-pixel bar gives 100 pixels.
            OverTracker.Width = Int(MP3PlayUnit.controls.currentPosition * UnderTracker.Width / MP3PlayUnit.currentMedia.duration)
            TimeLabel.Text = MP3PlayUnit.controls.currentPositionString
        End If
    End Sub
    ''' <summary>
    ''' Builds the shuffle bag as playlist indices stored as strings. Mode 2 takes every track and
    ''' tests keywords with Like, so ?, # and [ act as wildcards. Higher modes keep only tracks
    ''' whose name contains INXString, or any of its comma-separated terms, using IndexOf, which is
    ''' literal and case-sensitive.
    ''' </summary>
    Sub UnderPLCreate()
        UnderPlaylist.Clear()
        If PlayOption.SelectedIndex = 2 Then
            Dim pli As Integer
            For pli = 0 To PlayList.Count - 1
                UnderPlaylist.Add(pli.ToString)
                ' Each "keyword;weight" rule that matches a track adds weight − 1 extra copies,
                ' and matches from several rules add up: rules of weight 3 and 2 give 1 + 2 + 1 =
                ' 4 copies. A weight of 1 or less adds nothing.
                If RandomUpList.Count > 0 Then
                    Dim uli As Integer
                    For uli = 0 To RandomUpList.Count - 1
                        Dim keyword As String = GetLeftSC(RandomUpList.Item(uli).ToString)
                        Dim pattern As String = "*" + keyword + "*"
                        Dim weight As String = GetRightSC(RandomUpList.Item(uli).ToString)
                        If PlayList.Item(pli).ToString Like pattern Then
                            Dim copyNo As Integer
                            For copyNo = 2 To CInt(weight)
                                UnderPlaylist.Add(pli.ToString)
                            Next copyNo
                        End If
                    Next uli
                End If
            Next pli
        Else
            If INXString.IndexOf(",") < 0 Then
                Dim pli As Integer
                For pli = 0 To PlayList.Count - 1
                    If PlayList.Item(pli).ToString.IndexOf(INXString) >= 0 Then
                        UnderPlaylist.Add(pli.ToString)
                        If RandomUpList.Count > 0 Then
                            Dim uli As Integer
                            For uli = 0 To RandomUpList.Count - 1
                                Dim weight As String = GetRightSC(RandomUpList.Item(uli).ToString)
                                If PlayList.Item(pli).ToString.IndexOf(GetLeftSC(RandomUpList.Item(uli).ToString)) >= 0 Then
                                    Dim copyNo As Integer
                                    For copyNo = 2 To CInt(weight)
                                        UnderPlaylist.Add(pli.ToString)
                                    Next copyNo
                                End If
                            Next uli

                        End If
                    End If

                Next pli
            Else
                ' Empty terms are skipped, so "live,,demo" filters on "live" and "demo". A track
                ' that matches two terms enters the bag once for each term.
                Dim MyArr() As String = INXString.Split(",")
                Dim indexi As Integer
                For indexi = 0 To MyArr.Length - 1
                    If Not MyArr(indexi) = "" Then
                        Dim pli As Integer
                        For pli = 0 To PlayList.Count - 1
                            If PlayList.Item(pli).ToString.IndexOf(MyArr(indexi)) >= 0 Then
                                UnderPlaylist.Add(pli.ToString)
                                If RandomUpList.Count > 0 Then
                                    Dim uli As Integer
                                    For uli = 0 To RandomUpList.Count - 1
                                        Dim weight As String = GetRightSC(RandomUpList.Item(uli).ToString)
                                        If PlayList.Item(pli).ToString.IndexOf(GetLeftSC(RandomUpList.Item(uli).ToString)) >= 0 Then
                                            Dim copyNo As Integer
                                            For copyNo = 2 To CInt(weight)
                                                UnderPlaylist.Add(pli.ToString)
                                            Next copyNo
                                        End If
                                    Next uli

                                End If
                            End If
                        Next pli
                    End If
                Next indexi
            End If
            ' Only a filtered mode that matches nothing falls back to mode 0, which re-enters
            ' PlayOption_SelectedIndexChanged. Mode 2 with an empty playlist leaves the bag empty.
            If UnderPlaylist.Count = 0 Then
                PlayOption.SelectedIndex = 0
            End If
        End If
    End Sub
    Private Sub UnderPLClick()
        If UnderPlaylist.Count = 0 Then UnderPLCreate()
        ' Rnd returns values in [0, 1), so Ran falls in 0..Count−1: with 5 entries and Rnd 0.93,
        ' Int(4.65) gives 4.
        Dim Ran As Integer = Int(UnderPlaylist.Count * Rnd())
        If UnderPlaylist.Item(Ran).ToString = "" Then Exit Sub
        PlayListSelect(CInt(UnderPlaylist.Item(Ran)))
        ' Removing the drawn entry takes one copy out of the bag, so a weighted track stays more
        ' likely until its copies are used up. Refilling when the bag is empty means the next draw
        ' always has entries to choose from.
        UnderPlaylist.RemoveAt(Ran)
        If UnderPlaylist.Count = 0 Then UnderPLCreate()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' Reloads the last folder without asking, in the same way as MenuItem7_Click. The shuffle
        ' bag is still rebuilt below even when no folder is set.
        If NowFolder <> "" Then
            Dim MyArr() As String = System.IO.Directory.GetFiles(NowFolder)
            System.Array.Sort(MyArr)
            PlayList.Clear()
            Dim i As Integer
            For i = 0 To MyArr.Length - 1
                If MyArr(i) Like "*.mp3" Then
                    PlayList.Add(MyArr(i))
                End If
            Next i
            If PlayList.Count > 0 Then
                If PlayList.Item(0).ToString Like "*\*" Then
                    StripFolders(PlayList)
                End If
            End If
            PlayListSelect(0)
            If ListWindow.Shown Then ListWindow.ListShow()
        End If
        If PlayOption.SelectedIndex >= 2 Then UnderPLCreate()
    End Sub
    ''' <summary>
    ''' Shows the text after the first semicolon of a "time;text" lyric entry. &lt;BR&gt; becomes a
    ''' line break, and &amp; is doubled so the label shows a literal ampersand instead of treating
    ''' it as a mnemonic prefix. An index out of range throws into the Catch and changes nothing.
    ''' </summary>
    Private Sub LyricSelect(ByVal Index As Integer)
        Try
            Dim StrLyric As String
            Dim tstr As String = LyricArrayList.Item(Index).ToString
            ' Skipping the index already shown avoids setting the same text again on every tick.
            If LastSelectLyricIndex <> Index Then
                If LyricArrayList.Item(Index).ToString Like "*;*" Then
                    Dim SCL As Integer = tstr.IndexOf(";")
                    StrLyric = tstr.Substring(SCL + 1)
                    StrLyric = StrLyric.Replace("<BR>", vbNewLine)
                    StrLyric = StrLyric.Replace("&", "&&")
                    Info.Text = StrLyric
                    LastSelectLyricIndex = Index
                End If
            End If
        Catch err As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Scans forward from the line after the last one shown, keeps the last entry whose time plus
    ''' LyricDelay has been reached, and stops at the first later entry, so times must be in
    ''' ascending order. For example, with lines at 10, 15 and 20 s, a delay of 0.5 and position 16,
    ''' the 15 s line is shown. A time that is not a number makes CDbl throw, and the whole tick is
    ''' skipped.
    ''' </summary>
    Private Sub LyricTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LyricTimer.Tick
        Try
            Dim SelectIndex As Integer = -1
            Dim i As Integer
            For i = LastSelectLyricIndex + 1 To LyricArrayList.Count - 1
                If LyricArrayList.Item(i).ToString Like "*;*" Then
                    Dim SCL As Integer = LyricArrayList.Item(i).ToString.IndexOf(";")
                    Dim Ltime As Double = CDbl(LyricArrayList.Item(i).ToString.Substring(0, SCL)) + LyricDelay
                    If MP3PlayUnit.controls.currentPosition >= Ltime Then
                        SelectIndex = i
                    Else
                        Exit For
                    End If
                End If
            Next
            If SelectIndex <> -1 Then
                LyricSelect(SelectIndex)
            End If
        Catch err As Exception
        End Try
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        RandomUpvb.ShowDialog()
    End Sub

    ''' <summary>
    ''' Returns the text before the first semicolon. With no semicolon, IndexOf gives −1 and
    ''' Substring throws ArgumentOutOfRangeException, which UnderPLCreate does not catch.
    ''' </summary>
    Private Function GetLeftSC(ByVal Str As String) As String
        Dim SCL As Integer = Str.IndexOf(";")
        GetLeftSC = Str.Substring(0, SCL)
    End Function

    ''' <summary>
    ''' Returns the text after the first semicolon, or the whole string when there is none, because
    ''' −1 + 1 is 0.
    ''' </summary>
    Private Function GetRightSC(ByVal Str As String) As String
        Dim SCL As Integer = Str.IndexOf(";")
        GetRightSC = Str.Substring(SCL + 1)
    End Function

    Private Sub OverTracker_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OverTracker.MouseDown
        If FileOpened = False Then Exit Sub
        Try
            ' Maps the click x-coordinate to a time: on a 300-pixel bar with a 180 s track, x = 97
            ' gives (97 + 3) × 180 / 300 = 60 s. Resetting LastSelectLyricIndex lets the lyric
            ' scan start over from the first line, which a backward seek needs.
            MP3PlayUnit.controls.currentPosition = (e.X + 3) * MP3PlayUnit.currentMedia.duration / UnderTracker.Width
            LastSelectLyricIndex = -1
        Catch err As Exception
        End Try
    End Sub

    Private Sub UnderTracker_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UnderTracker.MouseDown
        If FileOpened = False Then Exit Sub
        Try
            ' Same mapping as OverTracker_MouseDown, so clicks on either bar seek by the same
            ' formula.
            MP3PlayUnit.controls.currentPosition = (e.X + 3) * MP3PlayUnit.currentMedia.duration / UnderTracker.Width
            LastSelectLyricIndex = -1
        Catch err As Exception
        End Try
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        Help.ShowDialog()
    End Sub

    Private Sub PlayBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlayBtn.Click
        ' Toggles between pause and play. Nothing happens until a playlist exists and a file has
        ' been opened.
        If PlayList.Count = 0 Or NowPlayingFN = "" Or FileOpened = False Then Exit Sub
        If MP3PlayUnit.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            MP3PlayUnit.controls.pause()
        Else
            MP3PlayUnit.controls.play()
        End If
    End Sub

    Private Sub StopBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopBtn.Click
        If PlayList.Count = 0 Or NowPlayingFN = "" Or FileOpened = False Then Exit Sub
        MP3PlayUnit.controls.stop()
        LastSelectLyricIndex = -1
    End Sub

    Private Sub NEXTBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NEXTBtn.Click
        If PlayList.Count = 0 Or NowPlayingFN = "" Or FileOpened = False Then Exit Sub
        ' Mode 0 repeats the current track, mode 1 steps through the list and wraps from the last
        ' track to the first, and higher modes draw from the shuffle bag. A single-track list
        ' simply restarts in every mode.
        If PlayOption.SelectedIndex = 0 Then
            MP3PlayUnit.controls.currentPosition = 0
            MP3PlayUnit.controls.play()
        ElseIf PlayOption.SelectedIndex = 1 Then
            If PlayList.Count = 1 Then
                MP3PlayUnit.controls.currentPosition = 0
                MP3PlayUnit.controls.play()
            ElseIf NowSelectedIndex = PlayList.Count - 1 Then
                PlayListSelect(0)
            Else
                PlayListSelect(NowSelectedIndex + 1)
            End If
        Else
            If PlayList.Count = 1 Then
                MP3PlayUnit.controls.currentPosition = 0
                MP3PlayUnit.controls.play()
            Else
                UnderPLClick()
            End If
        End If
        FileOpened = False
        ' Empties the progress bar, and restarts the lyric scan, for the new or restarted track.
        OverTracker.Width = 0
        LastSelectLyricIndex = -1
        FileOpened = True
    End Sub

    Private Sub PlayOption_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PlayOption.SelectedIndexChanged
        ' Shuffle and sequential modes need at least two tracks. Setting SelectedIndex here
        ' re-enters this handler once, and only when the value actually changes.
        If PlayList.Count <= 1 Then PlayOption.SelectedIndex = 0
        If PlayOption.SelectedIndex >= 2 Then
            UnderPLCreate()
        End If
        ' Lime marks the normal modes (0 and 1) and yellow marks the shuffle modes (2 and above).
        ' This runs after UnderPLCreate, so a fallback to mode 0 also shows lime.
        If PlayOption.SelectedIndex < 2 Then
            PlayOption.BackColor = System.Drawing.Color.Lime
        Else
            PlayOption.BackColor = System.Drawing.Color.Yellow
        End If
    End Sub
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        ' Each menu item calls its matching button handler, so menu and button share the same
        ' guards.
        PlayBtn_Click(Me, EventArgs.Empty)
    End Sub
    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        StopBtn_Click(Me, EventArgs.Empty)
    End Sub

    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        NEXTBtn_Click(Me, EventArgs.Empty)
    End Sub

    Private Sub FloatCombo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FloatCombo.Click
        ' The list window is 94% of the picture width with a 3% inset, so a 400-pixel picture
        ' gives a 376-pixel window offset 12 pixels from its left edge. Its height is 60% of the
        ' form height.
        ListWindow.Width = PictureBox1.Width * 0.94
        ListWindow.Height = Me.Height * 0.6
        ListWindow.Left = PictureBox1.Left + CInt(PictureBox1.Width * 0.03) + Me.Left
        ' Adding Me.Left and Me.Top turns the client position into a screen position.
        ListWindow.Top = FloatCombo.Top + Me.Top
        ListWindow.Show()
    End Sub

    Private Sub PictureBox1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Resize
        ' Repeats the layout from FloatCombo_Click, but only while the list window is showing, so
        ' it follows the picture when the form is resized.
        If ListWindow.Shown Then
            ListWindow.Width = PictureBox1.Width * 0.94
            ListWindow.Height = Me.Height * 0.6
            ListWindow.Left = PictureBox1.Left + CInt(PictureBox1.Width * 0.03) + Me.Left
            ListWindow.Top = FloatCombo.Top + Me.Top
        End If
    End Sub

End Class
