''' <summary>
''' Turns on folder watching after the form has started and moves a new song into the watched
''' folder. It then polls until the playlist picks the song up, because the watcher reports on its
''' own schedule rather than during the move.
''' </summary>
Public Class WatchTests
    Public Sub New()
        Fresh()
    End Sub

    <Fact>
    Public Sub NewSongInTheWatchedFolderIsAdded()
        Dim Watched As String = Path.Combine(Songs, "watched")
        Directory.CreateDirectory(Watched)
        Settings.FolderWatchPath = Watched
        Dim Form As frmMain = Start()
        Form.CBFolderWatch.Checked = True
        Dim Song As String = Mp3("new.mp3")
        File.Move(Song, Path.Combine(Watched, "new.mp3"))
        Assert.True(WaitFor(Function() Form.dgPlayList.Rows.Count = 1))
        Assert.Equal("new", Form.dgPlayList.Rows(0).Cells("Title").Value)
        Form.Close()
    End Sub
End Class
