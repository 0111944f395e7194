''' <summary>
''' Checks how dropped songs get their playlist titles and how playing a song fills in its audio
''' details. Fresh runs in the constructor because xUnit builds a new instance for each test.
''' </summary>
Public Class TagTests
    Public Sub New()
        Fresh()
    End Sub

    <Fact>
    Public Sub DroppedSongsAreNamedFromTheirTags()
        ' Four drops: full tags, old-style tags only, no tags, and an image. The expected titles
        ' read artist, dash, title. The untagged file falls back to its name, with underscores as
        ' spaces and no extension, and the image is left out, so the count is three.
        Dim Dropped As String() = {Mp3("tagged.mp3", Title:="Song", Artist:="Band"), Mp3("old.mp3", V1Title:="Old", V1Artist:="Singer"),
                                   Mp3("no_tag_here.mp3"), Mp3("cover.jpg")}
        Dim Form As frmMain = Start()
        Raise(Form.dgPlayList, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, Dropped), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
        Assert.Equal({"Band - Song", "Singer - Old", "no tag here"}, Form.dgPlayList.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Title").Value))
        Assert.Equal("3", Form.LabelPlaylist.Text)
        Form.Close()
    End Sub

    <Fact>
    Public Sub PlayingShowsBitrateFrequencyAndChannels()
        ' The two files differ only in being mono, so switching rows should flip which channel
        ' icon shows.
        Mp3("stereo.mp3", 3) : Mp3("mono.mp3", 3, Mono:=True)
        Dim Form As frmMain = WithSongs("stereo", "mono")
        DoubleClick(Form.dgPlayList, 0)
        Assert.Equal("128", Form.lblBitrate.Text)
        Assert.Equal("44", Form.LabelFreq.Text)
        Assert.True(Form.PicStereo.Visible)
        Assert.False(Form.PicMono.Visible)
        DoubleClick(Form.dgPlayList, 1)
        Assert.True(Form.PicMono.Visible)
        Assert.False(Form.PicStereo.Visible)
        Form.Close()
    End Sub
End Class
