''' <summary>
''' Tests playback through the form's controls and reads the player's state through MusicPlayer,
''' which fetches the form's private csMusicPlayer field by reflection. Songs are silent MP3 files
''' of a chosen length made by Mp3, so timed behaviour such as the position count and moving on to
''' the next song can be waited for with WaitFor and Pump.
''' </summary>
Public Class PlaybackTests
    Public Sub New()
        Fresh()
    End Sub

    <Fact>
    Public Sub DoubleClickPlaysSongAndCountsTime()
        Mp3("a.mp3", 2) : Mp3("b.mp3", 2)
        Dim Form As frmMain = WithSongs("a", "b")
        DoubleClick(Form.dgPlayList, 0)
        Assert.Equal("playing", MusicPlayer(Form).currentStatus)
        ' The song label shows the title followed by four spaces, and the two-second file's
        ' duration reads 0:02.
        Assert.Equal("a    ", Form.LabelSong.Text)
        Assert.Equal("0:02", Form.lblDur.Text)
        Assert.True(Form.PicPlay.Visible)
        ' WaitFor gives the playback timer time to move the position label to one second.
        Assert.True(WaitFor(Function() Form.lblPos.Text = "0:01 / 0:02"))
        ' After row 0 starts, the selection has moved on to row 1.
        Assert.True(Form.dgPlayList.Rows(1).Selected)
        Form.Close()
    End Sub

    <Fact>
    Public Sub SongThatCannotBePlayedIsReported()
        ' Text stored under an .mp3 name cannot be played, and the label must report this rather
        ' than the test failing with an exception.
        File.WriteAllText(Path.Combine(Songs, "text.mp3"), "not a song")
        Dim Form As frmMain = WithSongs("text")
        DoubleClick(Form.dgPlayList, 0)
        Assert.Equal("Cannot play song", Form.LabelSong.Text)
        Form.Close()
    End Sub

    <Fact>
    Public Sub PauseHoldsThePositionAndResumeGoesOn()
        Mp3("a.mp3", 3)
        Dim Form As frmMain = WithSongs("a")
        DoubleClick(Form.dgPlayList, 0)
        Click(Form.ButtonPause)
        ' Status strings are padded to seven characters, so "paused " carries a trailing space to
        ' match "playing" and "stopped".
        Assert.Equal("paused ", MusicPlayer(Form).currentStatus)
        ' The position is read twice, 500 ms apart, while paused and must not change.
        Dim Held As Double = MusicPlayer(Form).positionInSec
        Pump(500)
        Assert.Equal(Held, MusicPlayer(Form).positionInSec)
        Click(Form.ButtonPlay)
        Assert.Equal("playing", MusicPlayer(Form).currentStatus)
        Assert.True(Form.PicPlay.Visible)
        Form.Close()
    End Sub

    <Fact>
    Public Sub StopEndsPlayback()
        Mp3("a.mp3", 3)
        Dim Form As frmMain = WithSongs("a")
        DoubleClick(Form.dgPlayList, 0)
        Pump(300)
        Click(Form.ButtonStop)
        Assert.Equal("stopped", MusicPlayer(Form).currentStatus)
        ' Stop resets the position label to 0:00 / 0:00 and switches the playback timer off.
        Assert.Equal("0:00 / 0:00", Form.lblPos.Text)
        Assert.True(Form.PicStop.Visible)
        Assert.False(Form.TimerPlayback.Enabled)
        Form.Close()
    End Sub

    <Fact>
    Public Sub NextSongStartsAtTheEnd()
        ' One-second songs let WaitFor see the switch to b when a ends, with no click needed.
        Dim First As String = Mp3("a.mp3", 1)
        Dim Second As String = Mp3("b.mp3", 1)
        Dim Form As frmMain = WithSongs("a", "b")
        DoubleClick(Form.dgPlayList, 0)
        Assert.Equal(First, MusicPlayer(Form).filename)
        Assert.True(WaitFor(Function() MusicPlayer(Form).filename = Second))
        Assert.Equal("playing", MusicPlayer(Form).currentStatus)
        Assert.Equal("b    ", Form.lblsong.Text)
        Form.Close()
    End Sub

    <Fact>
    Public Sub RepeatPlaysTheSameSongAgain()
        Dim First As String = Mp3("a.mp3", 1)
        Mp3("b.mp3", 1)
        Dim Form As frmMain = WithSongs("a", "b")
        ' Clicking the no-repeat picture turns repeat on; 700 ms into a one-second song, a
        ' position that drops back below half a second while the file is still a shows the same
        ' song has restarted.
        Click(Form.PicNoRepeat)
        Assert.True(Form.PicRepeat.Visible)
        DoubleClick(Form.dgPlayList, 0)
        Pump(700)
        Assert.True(WaitFor(Function() MusicPlayer(Form).positionInSec < 0.5))
        Assert.Equal(First, MusicPlayer(Form).filename)
        Assert.Equal("playing", MusicPlayer(Form).currentStatus)
        Form.Close()
    End Sub

    <Fact>
    Public Sub RandomPicksAnotherSongNext()
        Mp3("a.mp3") : Mp3("b.mp3") : Mp3("c.mp3")
        Dim Form As frmMain = WithSongs("a", "b", "c")
        ' With random on, playing row 1 must select a different row as the next song, and the
        ' next-song label shows that row's first cell after a leading space.
        Click(Form.PicNoRandom)
        Assert.True(Form.PicRandom.Visible)
        DoubleClick(Form.dgPlayList, 1)
        Assert.NotEqual(1, Form.dgPlayList.SelectedRows(0).Index)
        Assert.Equal(" " & Form.dgPlayList.SelectedRows(0).Cells(0).Value, Form.LblNextSong.Text)
        Form.Close()
    End Sub

    <Fact>
    Public Sub ForwardPlaysTheNextSongAndBackGoesBack()
        Dim First As String = Mp3("a.mp3", 3)
        Dim Second As String = Mp3("b.mp3", 3)
        Dim Form As frmMain = WithSongs("a", "b")
        DoubleClick(Form.dgPlayList, 0)
        Click(Form.ButtonForward)
        Assert.Equal(Second, MusicPlayer(Form).filename)
        ' Forward plays b, and the selection wraps from the last row to row 0 as the following
        ' song.
        Assert.Equal(0, Form.dgPlayList.SelectedRows(0).Index)
        Click(Form.ButtonBack)
        Assert.Equal(First, MusicPlayer(Form).filename)
        Form.Close()
    End Sub

    <Fact>
    Public Sub PlayButtonRestartsTheStoppedSong()
        Dim First As String = Mp3("a.mp3", 3)
        Dim Form As frmMain = WithSongs("a")
        DoubleClick(Form.dgPlayList, 0)
        Click(Form.ButtonStop)
        Click(Form.ButtonPlay)
        Assert.Equal("playing", MusicPlayer(Form).currentStatus)
        Assert.Equal(First, MusicPlayer(Form).filename)
        Assert.True(Form.TimerPlayback.Enabled)
        Form.Close()
    End Sub

    <Fact>
    Public Sub EnterInTheSongBoxPlaysTheFirstMatch()
        Mp3("alpha.mp3") : Dim Wanted As String = Mp3("beta.mp3")
        Dim Form As frmMain = WithSongs("alpha", "beta")
        ' Clicking the song label swaps it for the TxtSong box; Enter, character 13, plays the
        ' first song whose title matches the text, ignoring case.
        Click(Form.LabelSong)
        Assert.False(Form.LabelSong.Visible)
        Form.TxtSong.Text = "BETA"
        Type(Form.TxtSong, ChrW(13))
        Pump(50)
        Assert.Equal(Wanted, MusicPlayer(Form).filename)
        Form.Close()
    End Sub

    <Fact>
    Public Sub TimeSliderDragSeeks()
        Mp3("a.mp3", 10)
        Dim Form As frmMain = WithSongs("a")
        DoubleClick(Form.dgPlayList, 0)
        Dim Thumb As PictureBox = Form.SliderTime.PicSlider
        ' The ten-second track's thumb is dragged 70 pixels right; the value must land between 4
        ' and 6, the player's position must be at that value or up to half a second past it, and
        ' playback must go on.
        Drag(Thumb, New Point(3, 3), New Size(70, 0))
        Assert.InRange(Form.SliderTime.Value, 4, 6)
        Assert.InRange(MusicPlayer(Form).positionInSec, Form.SliderTime.Value, Form.SliderTime.Value + 0.5)
        Assert.Equal("playing", MusicPlayer(Form).currentStatus)
        Form.Close()
    End Sub

    <Fact>
    Public Sub VolumeSliderDragAndRightClickReset()
        Mp3("a.mp3", 3)
        Dim Form As frmMain = WithSongs("a")
        DoubleClick(Form.dgPlayList, 0)
        Dim Player As SeVeN_Mp3_Player.csMusicLibrary = MusicPlayer(Form)
        ' Both channels start at 500; dragging the thumb 20 pixels up must raise the value above
        ' 700 and set the left and right volumes to it, and a right click resets it to 500.
        Assert.Equal(500, Player.leftVolume)
        Drag(Form.SliderVolume.PicSlider, New Point(3, 3), New Size(0, -20))
        Assert.True(Form.SliderVolume.Value > 700)
        Assert.Equal(Form.SliderVolume.Value, Player.leftVolume)
        Assert.Equal(Form.SliderVolume.Value, Player.rightVolume)
        Click(Form.SliderVolume, MouseButtons.Right)
        Assert.Equal(500, Form.SliderVolume.Value)
        Assert.Equal(500, Player.volumeLevel)
        Form.Close()
    End Sub

    <Fact>
    Public Sub SpeedSliderDragAndRightClickReset()
        Mp3("a.mp3", 3)
        Dim Form As frmMain = WithSongs("a")
        DoubleClick(Form.dgPlayList, 0)
        Dim Player As SeVeN_Mp3_Player.csMusicLibrary = MusicPlayer(Form)
        ' Pressing the speed thumb shows the speed in the song label; a 20-pixel drag down lowers
        ' the value below 1000, and a right click restores 1000.
        Raise(Form.SliderSpeed.PicSlider, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 3, 3, 0))
        Assert.StartsWith("Speed ", Form.LabelSong.Text)
        Drag(Form.SliderSpeed.PicSlider, New Point(3, 3), New Size(0, 20))
        Assert.True(Form.SliderSpeed.Value < 1000)
        Assert.Equal(Form.SliderSpeed.Value, Player.playSpeed)
        Click(Form.SliderSpeed, MouseButtons.Right)
        Assert.Equal(1000, Form.SliderSpeed.Value)
        Assert.Equal(1000, Player.playSpeed)
        Form.Close()
    End Sub

    <Fact>
    Public Sub MuteAndSoundAgain()
        Mp3("a.mp3", 3)
        Dim Form As frmMain = WithSongs("a")
        DoubleClick(Form.dgPlayList, 0)
        Click(Form.PicSound)
        Assert.True(MusicPlayer(Form).muteSoundOutput)
        Assert.True(Form.PicMute.Visible)
        Click(Form.PicMute)
        Assert.False(MusicPlayer(Form).muteSoundOutput)
        Assert.True(Form.PicSound.Visible)
        Form.Close()
    End Sub

    <Fact>
    Public Sub ClickOnTheTimeShowsTimeRemaining()
        Mp3("a.mp3", 3.5)
        Dim Form As frmMain = WithSongs("a")
        DoubleClick(Form.dgPlayList, 0)
        Click(Form.lblPos)
        ' The first click switches to remaining time, 0:03 for the 3.5-second song; the second
        ' click returns to elapsed time, 0:00.
        Assert.Equal("0:03 / 0:03", Form.lblPos.Text)
        Click(Form.lblPos)
        Assert.Equal("0:00 / 0:03", Form.lblPos.Text)
        Form.Close()
    End Sub

    <Fact>
    Public Sub MissingAndEmptyFilesAreNotPlayed()
        Mp3("gone.mp3")
        File.WriteAllText(Path.Combine(Songs, "empty.mp3"), "")
        Dim Form As frmMain = WithSongs("gone", "empty")
        ' gone.mp3 is deleted after the list loads, so its row remains but the file is missing;
        ' empty.mp3 has zero bytes and gets a different message, and the player stays stopped.
        File.Delete(Path.Combine(Songs, "gone.mp3"))
        DoubleClick(Form.dgPlayList, 0)
        Assert.Equal("Song does not exist anymore.", Form.LabelSong.Text)
        DoubleClick(Form.dgPlayList, 1)
        Assert.Equal("Problem with music file.", Form.LabelSong.Text)
        Assert.Equal("stopped", MusicPlayer(Form).currentStatus)
        Form.Close()
    End Sub

    <Fact>
    Public Sub SongOfAnHourShowsHoursInASmallerFont()
        ' A WAVE header stored under an .mp3 name: at 8000 bytes per second, a data size of 8000 *
        ' 3700 claims 3700 seconds even though only 100 bytes follow, so the length shown comes
        ' from the header.
        Dim Wave As New List(Of Byte)(Text.Encoding.ASCII.GetBytes("RIFF" & New String(ChrW(0), 4) & "WAVEfmt "))
        Wave.AddRange(BitConverter.GetBytes(16)) : Wave.AddRange({1, 0, 1, 0}) : Wave.AddRange(BitConverter.GetBytes(8000))
        Wave.AddRange(BitConverter.GetBytes(8000)) : Wave.AddRange({1, 0, 8, 0}) : Wave.AddRange(Text.Encoding.ASCII.GetBytes("data"))
        Wave.AddRange(BitConverter.GetBytes(8000 * 3700)) : Wave.AddRange(New Byte(99) {})
        File.WriteAllBytes(Path.Combine(Songs, "long.mp3"), Wave.ToArray())
        Dim Form As frmMain = WithSongs("long")
        DoubleClick(Form.dgPlayList, 0)
        ' 3700 s is 1 h 1 min 40 s, hence 1:01:40; the large position label drops to 14 points for
        ' times of an hour or more.
        Assert.Equal("1:01:40", Form.lblDur.Text)
        Assert.Equal(14, Form.lblBigPos.Font.Size)
        Form.Close()
    End Sub

    <Fact>
    Public Sub PlayButtonPlaysTheSelectedSongWhenNothingWasPlayed()
        Mp3("a.mp3", 3) : Dim Chosen As String = Mp3("b.mp3", 3)
        Dim Form As frmMain = WithSongs("a", "b")
        ' Pause with nothing playing must not stop Play from starting the selected row b.
        Click(Form.ButtonPause)
        Form.dgPlayList.ClearSelection()
        Form.dgPlayList.Rows(1).Selected = True
        Click(Form.ButtonPlay)
        Assert.Equal(Chosen, MusicPlayer(Form).filename)
        Assert.Equal("playing", MusicPlayer(Form).currentStatus)
        Form.Close()
    End Sub
End Class
