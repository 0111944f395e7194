''' <summary>
''' Tests the playlist's delete command through its menu item, arming Answer before each click so
''' the confirmation question is answered when it opens. Each test starts from Fresh, and the
''' constructor also empties the trash folder under HOME so that a moved song can be found there by
''' its own name afterwards.
''' </summary>
Public Class DeleteTests
    ''' <summary>
    ''' This is the freedesktop trash location; a deleted song is expected to land here under its
    ''' original file name.
    ''' </summary>
    Private ReadOnly Trash As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".local/share/Trash/files")

    Public Sub New()
        Fresh()
        If Directory.Exists(Trash) Then Directory.Delete(Trash, True)
    End Sub

    <Fact>
    Public Sub DeleteSendsTheSongToTheTrashOnlyWhenAnsweredYes()
        Dim Song As String = Mp3("a.mp3")
        Mp3("b.mp3")
        Dim Form As frmMain = WithSongs("a", "b")
        Form.dgPlayList.ClearSelection()
        Form.dgPlayList.Rows(0).Selected = True
        ' Answer's timer must already be running when the modal question opens, so it is set up
        ' before the click; a No must leave both rows and the file.
        Answer("No")
        Form.DeleteSongMenuItem.PerformClick()
        Assert.Equal(2, Form.dgPlayList.Rows.Count)
        Assert.True(File.Exists(Song))
        Answer("Yes")
        Form.DeleteSongMenuItem.PerformClick()
        Assert.Equal(1, Form.dgPlayList.Rows.Count)
        Assert.False(File.Exists(Song))
        Assert.True(File.Exists(Path.Combine(Trash, "a.mp3")))
        Form.Close()
    End Sub

    <Fact>
    Public Sub DeletingAnEarlierSongKeepsTrackOfThePlayingOne()
        Mp3("a.mp3") : Mp3("b.mp3") : Mp3("c.mp3") : Mp3("d.mp3", 3)
        Dim Form As frmMain = WithSongs("a", "b", "c", "d")
        ' Song d is three seconds long, so it is still playing when row 0 is deleted; d then moves
        ' from index 3 to index 2, and playing row 0 must set the title colour of row 2 back to
        ' white.
        DoubleClick(Form.dgPlayList, 3)
        Form.dgPlayList.ClearSelection()
        Form.dgPlayList.Rows(0).Selected = True
        Answer("Yes")
        Form.DeleteSongMenuItem.PerformClick()
        DoubleClick(Form.dgPlayList, 0)
        Assert.Equal(Color.White, Form.dgPlayList.Rows(2).Cells("Title").Style.ForeColor)
        Form.Close()
    End Sub
End Class
