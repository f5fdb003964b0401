''' <summary>
''' Moves the runner's DPNX設定 folder aside for the tests and puts it back after them, and
''' makes a scratch folder with two .mp3 files, another file and a lyric file.
''' </summary>
Public Class Player
    Implements IDisposable

    Public Shared ReadOnly Settings As String = System.IO.Path.Combine(System.Environment.GetFolderPath(Environment.SpecialFolder.Personal), "DPNX設定")
    Public Shared ReadOnly Folder As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "briveren-tests")
    Private Shared ReadOnly Kept As String = Settings + ".kept-by-tests"

    Public Sub New()
        If System.IO.Directory.Exists(Settings) Then System.IO.Directory.Move(Settings, Kept)
        System.IO.Directory.CreateDirectory(Folder)
        ' MPEG frames of 417 bytes, each about 0.026 s: 200 frames are 5.2 s, 300 are 7.8 s.
        Dim frame(416) As Byte
        frame(0) = &HFF : frame(1) = &HFB : frame(2) = &H90
        Dim Frames = Function(count As Integer) Enumerable.Repeat(frame, count).SelectMany(Function(b) b).ToArray()
        System.IO.File.WriteAllBytes(System.IO.Path.Combine(Folder, "a song.mp3"), Frames(200))
        System.IO.File.WriteAllBytes(System.IO.Path.Combine(Folder, "b live.mp3"), Frames(300))
        System.IO.File.WriteAllText(System.IO.Path.Combine(Folder, "notes.doc"), "not a track")
        System.IO.File.WriteAllLines(System.IO.Path.Combine(Folder, "a song.txt"), New String() {"0;first", "2;second<BR>line & more"})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        System.IO.Directory.Delete(Folder, True)
        If System.IO.Directory.Exists(Settings) Then System.IO.Directory.Delete(Settings, True)
        If System.IO.Directory.Exists(Kept) Then System.IO.Directory.Move(Kept, Settings)
    End Sub

    ''' <summary>
    ''' The main window as the program runs it, its folder rescanned so track 0 plays, in a mode.
    ''' </summary>
    Public Shared Function Open(ByVal mode As Integer) As BRIVEREN.MainWindow
        Dim window As BRIVEREN.MainWindow = Global.BRIVEREN.My.MyProject.Forms.MainWindow
        If Not window.Visible Then window.Show()
        RandomUpList.Clear()
        INXString = ""
        NowFolder = Folder
        window.MenuItem2.PerformClick()
        window.PlayOption.SelectedIndex = mode
        Return window
    End Function

    ''' <summary>
    ''' Calls a form's private event handler as its event would.
    ''' </summary>
    Public Shared Sub Fire(ByVal form As Object, ByVal handler As String, Optional ByVal e As EventArgs = Nothing)
        form.GetType().GetMethod(handler, System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance).Invoke(form, New Object() {form, If(e, EventArgs.Empty)})
    End Sub
End Class

<CollectionDefinition("Player")>
Public Class PlayerCollection
    Implements ICollectionFixture(Of Player)
End Class
