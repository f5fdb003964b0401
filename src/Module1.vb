Module Module1
    Public MP3PlayUnit As New WMPLib.WindowsMediaPlayer
    Public PlayList As New ArrayList
    Public RandomUpList As New ArrayList
    Public UnderPlaylist As New ArrayList
    Public LoadList As New ArrayList
    Public LyricArrayList As New ArrayList
    Public NowSelectedIndex As Integer
    Public LastSelectLyricIndex As Integer = -1
    Public LyricDelay As Double
    Public NowFolder As String = ""
    Public INXString As String = ""
    Public NowPlayingFN As String = ""
    Public FileOpened As Boolean

    Public Sub SavefromArray(ByVal path As String, ByVal list As ArrayList)
        System.IO.File.WriteAllLines(path, CType(list.ToArray(GetType(String)), String()))
    End Sub

    Public Sub LoadtoArray(ByVal path As String, ByVal list As ArrayList)
        list.AddRange(System.IO.File.ReadAllLines(path))
    End Sub

    ''' <summary>
    ''' Keeps of each entry only the file name after its last "\".
    ''' </summary>
    Public Sub StripFolders(ByVal list As ArrayList)
        Dim i As Integer
        For i = 0 To list.Count - 1
            list.Item(i) = list.Item(i).ToString.Substring(list.Item(i).ToString.LastIndexOf("\") + 1)
        Next i
    End Sub

    ''' <summary>
    ''' Opens and plays the track at Index of PlayList, with its lyric file (the track's path with
    ''' ".txt" for its extension) if there is one. An Index outside PlayList changes nothing.
    ''' </summary>
    Public Sub PlayListSelect(ByVal Index As Integer)
        Try
            Dim FN As String = System.IO.Path.Combine(NowFolder, PlayList.Item(Index).ToString)
            MP3PlayUnit.URL = FN
            MP3PlayUnit.controls.play()
            NowSelectedIndex = Index
            NowPlayingFN = FN
            FileOpened = True
            LyricArrayList.Clear()
            Dim LyricFN As String = System.IO.Path.ChangeExtension(FN, ".txt")
            If System.IO.File.Exists(LyricFN) Then LoadtoArray(LyricFN, LyricArrayList)
            LastSelectLyricIndex = -1
            MainWindow.FloatCombo.Text = System.IO.Path.GetFileName(FN)
            MainWindow.Info.Text = System.IO.Path.GetFileName(FN)
            MainWindow.OverTracker.Width = 0
            MainWindow.Timer1.Enabled = True
            MainWindow.LyricTimer.Enabled = True
        Catch err As Exception
        End Try
    End Sub
End Module
