''' <summary>
''' Tests saving and reopening .m3u and .tal lists, the lists kept between runs, the favourite
''' buttons, search, history, drag and drop, and clearing. Each dialog is answered by calling Answer
''' before the click that opens it. A fresh Start reads the main.tal written by WithSongs.
''' </summary>
Public Class ListTests
    Public Sub New()
        Fresh()
    End Sub

    <Fact>
    Public Sub SavedM3uOpensAgainWithTheSameSongs()
        Dim Saved As String() = {Mp3("a.mp3"), Mp3("b.mp3")}
        Dim Form As frmMain = WithSongs("a", "b")
        Dim List As String = Path.Combine(Songs, "list.m3u")
        ' Answer types the path into the save dialog's name box and presses Save; the saved .m3u
        ' must hold exactly the two song paths, one per line.
        Answer("Save", List)
        Click(Form.ButtonSave)
        Assert.Equal(Saved, File.ReadAllLines(List))
        ' Two blank lines are appended so that reopening proves empty lines are skipped rather
        ' than turned into rows; the count label must still read 2.
        File.AppendAllText(List, Environment.NewLine & Environment.NewLine)
        Form.dgPlayList.Rows.Clear()
        Answer("Open", List)
        Click(Form.ButtonSong)
        Assert.Equal(Saved, Paths(Form.dgPlayList))
        Assert.Equal("2", Form.LabelPlaylist.Text)
        Form.Close()
    End Sub

    <Fact>
    Public Sub SavedTalOpensAgainWithTheSameSongs()
        ' A title holding a comma and a space must come back whole in the Title column, so the
        ' saved format must not split it at the comma.
        Dim Saved As String() = {Mp3("a, b.mp3"), Mp3("c.mp3")}
        Dim Form As frmMain = WithSongs("a, b", "c")
        Dim List As String = Path.Combine(Songs, "list.tal")
        Answer("Save", List)
        Click(Form.ButtonSave)
        Form.dgPlayList.Rows.Clear()
        Answer("Open", List)
        Form.SongsMenuItem.PerformClick()
        Assert.Equal(Saved, Paths(Form.dgPlayList))
        Assert.Equal({"a, b", "c"}, Form.dgPlayList.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Title").Value))
        Form.Close()
    End Sub

    <Fact>
    Public Sub ListOpenedWhileALaterSongPlaysStillPlaysTheClickedRow()
        Mp3("a.mp3") : Mp3("b.mp3") : Mp3("c.mp3")
        Dim Wanted As String = Mp3("e.mp3")
        Dim List As String = Path.Combine(Songs, "list.tal")
        ' These lines put a comma between title and path, while WithSongs writes a bar, so this
        ' form must be read as well.
        File.WriteAllLines(List, {"d," & Mp3("d.mp3"), "e," & Wanted})
        Dim Form As frmMain = WithSongs("a", "b", "c")
        DoubleClick(Form.dgPlayList, 2)
        Answer("Open", List)
        Click(Form.ButtonSong)
        ' Opening replaces a, b and c with d and e, so row 1 is e; c was playing at row 2
        ' beforehand, and the double-click must still play the clicked row.
        DoubleClick(Form.dgPlayList, 1)
        Assert.Equal(Wanted, MusicPlayer(Form).filename)
        Form.Close()
    End Sub

    <Fact>
    Public Sub ListsAreSavedOnCloseAndLoadedAtStart()
        Dim Saved As String() = {Mp3("a.mp3"), Mp3("b.mp3")}
        Dim Form As frmMain = WithSongs("a", "b")
        Form.dgPlayList.ClearSelection()
        Form.dgPlayList.Rows(1).Selected = True
        ' Row 1 becomes a favourite; closing must write both lists, so the next Start shows the
        ' same main list with b as the only favourite.
        Form.AddToFavoriteMenuItem.PerformClick()
        Form.Close()
        Form = Start()
        Assert.Equal(Saved, Paths(Form.dgPlayList))
        Assert.Equal({Saved(1)}, Paths(Form.dgFavoriteList))
        Form.Close()
    End Sub

    <Fact>
    Public Sub FavouriteButtonKeepsPlaysAndForgetsASong()
        Mp3("a.mp3") : Dim Kept As String = Mp3("b.mp3", Title:="Kept", Artist:="Band")
        Dim Form As frmMain = WithSongs("a", "b")
        Form.dgPlayList.ClearSelection()
        Form.dgPlayList.Rows(1).Selected = True
        ' FavButton2 stores the selected song's path in the Favorites2 setting and shows
        ' FavHasButton2 labelled "Artist - Title", taken from the ID3v2 tag that Mp3 writes.
        Click(Form.FavButton2)
        Assert.True(Form.FavHasButton2.Visible)
        Assert.Equal(Kept, Settings.Favorites2)
        Assert.Equal("Band - Kept", Form.FavHasButton2.Storage2)
        Click(Form.FavHasButton2)
        Assert.Equal(Kept, MusicPlayer(Form).filename)
        ' A right click on a filled slot forgets the song, which hides the button and blanks the
        ' setting.
        Click(Form.FavHasButton2, MouseButtons.Right)
        Assert.False(Form.FavHasButton2.Visible)
        Assert.Equal("", Settings.Favorites2)
        ' With a search that matches nothing there is no row to keep, so pressing FavButton1
        ' leaves FavHasButton1 hidden.
        Form.TextBoxSearch.Text = "nothing like it"
        Click(Form.FavButton1)
        Assert.False(Form.FavHasButton1.Visible)
        Form.Close()
    End Sub

    <Fact>
    Public Sub SearchBoxListsMatchingSongsAndEscapeReturns()
        Mp3("alpha.mp3") : Mp3("beta.mp3") : Mp3("alphabet.mp3")
        Dim Form As frmMain = WithSongs("alpha", "beta", "alphabet")
        ' Matching ignores case: ALPHA finds alpha and alphabet but not beta, and the count label
        ' follows the search list.
        Form.TextBoxSearch.Text = "ALPHA"
        Assert.True(Form.dgSearchList.Visible)
        Assert.Equal("Search", Form.lblListName.Text)
        Assert.Equal("2", Form.LabelPlaylist.Text)
        ' Character 27 is Escape; it hides the search results and brings back the main list with
        ' its three rows.
        Type(Form.TextBoxSearch, ChrW(27))
        Assert.True(Form.dgPlayList.Visible)
        Assert.Equal("3", Form.LabelPlaylist.Text)
        Form.Close()
    End Sub

    <Fact>
    Public Sub ListsMenuShowsHistoryAndFavourites()
        Dim Played As String = Mp3("a.mp3", 3)
        Mp3("b.mp3", 3)
        Dim Form As frmMain = WithSongs("a", "b")
        ' Three-second songs keep a playing while the lists are switched; the history must hold
        ' exactly the one song played.
        DoubleClick(Form.dgPlayList, 0)
        Form.PreviousMenuItem.PerformClick()
        Assert.True(Form.dgPreviousList.Visible)
        Assert.Equal({Played}, Paths(Form.dgPreviousList))
        Form.FavoritesMenuItem.PerformClick()
        Assert.True(Form.dgFavoriteList.Visible)
        Assert.Equal("Favorite", Form.lblListName.Text)
        Form.MainMenuItem.PerformClick()
        Assert.True(Form.dgPlayList.Visible)
        Form.Close()
    End Sub

    <Fact>
    Public Sub PlayFavoritesPlaysFromTheFavouriteList()
        Dim Favourite As String = Mp3("b.mp3", 3)
        Dim Form As frmMain = WithSongs()
        ' The favourite row is added straight to the grid; with play-favourites checked, Forward
        ' takes b from that list even though the main list is empty.
        Form.dgFavoriteList.Rows.Add("b", Favourite)
        Form.PlayFavoritesMenuItem.PerformClick()
        Assert.True(Form.PlayFavoritesMenuItem.Checked)
        Click(Form.ButtonForward)
        Assert.Equal(Favourite, MusicPlayer(Form).filename)
        Form.Close()
    End Sub

    <Fact>
    Public Sub RowsDraggedOutLeaveThePlaylistTakingDrops()
        Mp3("a.mp3") : Dim Dropped As String = Mp3("b.mp3")
        Dim Form As frmMain = WithSongs("a")
        ' A right-button press followed by a move of 35 pixels starts dragging the row out of the
        ' grid.
        Raise(Form.dgPlayList, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        ' An Escape key press is posted to Mono's message queue (reached through its internal
        ' XplatUI), so the drag that the next move starts is called off at once, as by a user.
        Dim Forms As Reflection.Assembly = GetType(Control).Assembly
        Dim Message As Type = Forms.GetType("System.Windows.Forms.Msg")
        Forms.GetType("System.Windows.Forms.XplatUI").GetMethod("PostMessage", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic, Nothing, {GetType(IntPtr), Message, GetType(IntPtr), GetType(IntPtr)}, Nothing).
            Invoke(Nothing, {Form.dgPlayList.Handle, [Enum].ToObject(Message, &H100), New IntPtr(Keys.Escape), IntPtr.Zero})
        Raise(Form.dgPlayList, "OnMouseMove", New MouseEventArgs(MouseButtons.Right, 0, 40, 5, 0))
        ' After the drag is cancelled the grid must still take a file drop, which adds b as a
        ' second row.
        Raise(Form.dgPlayList, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {Dropped}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
        Assert.Equal(2, Form.dgPlayList.Rows.Count)
        Form.Close()
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheListOnlyWhenAnsweredYes()
        Mp3("a.mp3")
        Dim Form As frmMain = WithSongs("a")
        ' Clearing asks first: No keeps the single row and Yes empties the list.
        Answer("No")
        Form.ClearListMenuItem.PerformClick()
        Assert.Equal(1, Form.dgPlayList.Rows.Count)
        Answer("Yes")
        Form.ClearListMenuItem.PerformClick()
        Assert.Equal(0, Form.dgPlayList.Rows.Count)
        Form.Close()
    End Sub
End Class
