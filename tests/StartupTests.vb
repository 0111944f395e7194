''' <summary>
''' Writes two saved list files and several settings before the form starts, then checks that each
''' one shows up in the loaded form's controls. The favorites file holds only the second song, so
''' its single row carries that song's path. The playlist count label reads the two entries of the
''' main list.
''' </summary>
Public Class StartupTests
    <Fact>
    Public Sub StartRestoresSettingsAndSavedLists()
        Fresh()
        Dim First As String = Mp3("first.mp3")
        Dim Second As String = Mp3("second.mp3")
        ' Each saved line pairs a title with a file path, split by a vertical bar, and the titles
        ' become the playlist's Title cells in file order.
        File.WriteAllLines(Path.Combine(Folder, "main.tal"), {"One|" & First, "Two|" & Second})
        File.WriteAllLines(Path.Combine(Folder, "favorite.tal"), {"Two|" & Second})
        Settings.Volume = 700
        Settings.Speed = 1200
        Settings.Repeat = True
        ' Setting Favorites3 to a path should show only the third favorite marker, while marker
        ' one, left unset here, stays hidden.
        Settings.Favorites3 = Second
        Settings.PlayerOnTop = True
        Settings.AutoFolder = Songs

        Dim Form As frmMain = Start()

        Assert.Equal(700, Form.SliderVolume.Value)
        Assert.Equal(1200, Form.SliderSpeed.Value)
        Assert.True(Form.PicRepeat.Visible)
        Assert.False(Form.PicRandom.Visible)
        Assert.True(Form.FavHasButton3.Visible)
        Assert.False(Form.FavHasButton1.Visible)
        Assert.True(Form.CBOnTop.Checked)
        Assert.Equal(Songs, Form.LblFolder.Text)
        Assert.Equal({"One", "Two"}, Form.dgPlayList.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Title").Value))
        Assert.Equal(Second, Form.dgFavoriteList.Rows(0).Cells("Path").Value)
        Assert.Equal("2", Form.LabelPlaylist.Text)
        Form.Close()
    End Sub
End Class
