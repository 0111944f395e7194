''' <summary>
''' Tests loading a whole folder of music from the folder button, the menu item and the start-up
''' settings. Each test builds a tree holding one text file and three music files across nested
''' subfolders, so the expected rows show both that subfolders are searched and that other files are
''' left out.
''' </summary>
Public Class FolderTests
    Public Sub New()
        Fresh()
    End Sub

    Private Function MusicFolder() As String()
        File.WriteAllText(Path.Combine(Songs, "notes.txt"), "not music")
        ' The .txt file must be skipped, and the .wma file two levels down must be kept, which
        ' gives three rows.
        Dim Music As String() = {Mp3("one.mp3"), Mp3("sub/two.mp3"), Mp3("sub/deeper/three.wma")}
        Return Music
    End Function

    <Fact>
    Public Sub AddFolderAddsItsMusicFilesWithSubfolders()
        Dim Music As String() = MusicFolder()
        Dim Form As frmMain = Start()
        Form.FolderDialog.SelectedPath = Songs
        Answer("OK")
        Click(Form.ButtonFolder)
        Assert.True(WaitFor(Function() Form.dgPlayList.Rows.Count = 3))
        Assert.Equal(Music.OrderBy(Function(p) p), Paths(Form.dgPlayList).OrderBy(Function(p) p))
        Assert.Equal("3", Form.LabelPlaylist.Text)
        Pump(300)
        Form.FolderDialog.SelectedPath = Path.Combine(Songs, "sub")
        Answer("OK")
        Form.FolderMenuItem.PerformClick()
        ' Loading sub a second time appends its two files to the three already listed, and
        ' duplicates are kept, so five rows are expected.
        Assert.True(WaitFor(Function() Form.dgPlayList.Rows.Count = 5))
        Form.Close()
    End Sub

    <Fact>
    Public Sub FolderIsLoadedAtStartWhenAskedTo()
        Dim Music As String() = MusicFolder()
        Settings.AutoFolderLoad = True
        Settings.AutoFolder = Songs
        Dim Form As frmMain = Start()
        Assert.True(WaitFor(Function() Form.dgPlayList.Rows.Count = 3))
        Assert.Equal(Music.OrderBy(Function(p) p), Paths(Form.dgPlayList).OrderBy(Function(p) p))
        Form.Close()
    End Sub
End Class
