Imports Microsoft.Win32
Imports System.Io
Imports System.Data.OleDb
Imports System.IO.DirectoryInfo
Imports System.Security

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Declarations"
    'CLASSES

    'INT

    'CONTROLS

#End Region

#Region "File Menu"

    Private Sub ClearListMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearListMenuItem.Click
        Dim Answer As DialogResult = Nothing

        Answer = MessageBox.Show("You sure you want to clear the playlist?", " Clear Playlist?", MessageBoxButtons.YesNo)
        If Answer = Windows.Forms.DialogResult.Yes Then
            dgPlayList.Rows.Clear()
            dgSearchList.Rows.Clear()
            ' The index is reset together with the cleared grids, so it no longer points at an old
            ' row.
            CurrentSongIndex = 1
            LblNextSong.Text = " " + LabelSong.Text
            TextBoxSearch.Clear()
            TogglePlaylists(True)
        End If
        Answer = Nothing
    End Sub

    Private Sub SongsMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SongsMenuItem.Click
        'alright I know this is a complex way, but hey, it works, never try forever right?
        Dim Answer As DialogResult = Nothing
        Dim FilterDialog As OpenFileDialog
        Dim SongName As String
        Dim inputFromCollection As New Collection
        Dim splitArray As Array
        Dim AddCount As Integer = 0

        FilterDialog = New OpenFileDialog()

        Try

            With FilterDialog
                ' The first filter also matches *.cda. Single .mp3, .wav and .wma picks go to the
                ' last branch.
                .Filter = "Supported Music Files (*.mp3, *.wav, *.wma)|*.mp3;*.wav;*.wma;*.cda|Playlists (*.tal, *.m3u)|*.tal;*.m3u|All Files (*.*)|*.*"
                Answer = .ShowDialog
            End With

            If Answer = Windows.Forms.DialogResult.Cancel Then Exit Sub

            ' The match ignores case, so a name ending in ".M3U" or ".TAL" is read as a playlist.
            If FilterDialog.FileName.EndsWith(".m3u", StringComparison.OrdinalIgnoreCase) Then
                dgPlayList.Rows.Clear()
                LabelPlaylist.Text = "Searching.."

                inputFromCollection = csMusicPlayer.openPlaylist(FilterDialog.FileName)


                ' The grid was already cleared above, so an empty playlist file leaves the
                ' playlist empty.
                If inputFromCollection.Count = 0 Then
                    FilterDialog.Dispose()
                    inputFromCollection = Nothing
                    AddCount = 0
                    Me.DialogResult = Windows.Forms.DialogResult.None
                    Exit Sub
                End If

                For AddCount = 0 To inputFromCollection.Count - 1

                    ' The Collection is 1-based, so the zero-based loop counter is shifted by one
                    ' when reading items.
                    SongName = ReadMp3Name(inputFromCollection.Item(AddCount + 1).ToString, "", False)
                    If SongName <> "" Then
                        AddToList(inputFromCollection.Item(AddCount + 1).ToString, "")
                        LabelPlaylist.Text = dgPlayList.Rows.Count
                        ' This repaints the running count and processes pending input between
                        ' entries while a long playlist loads.
                        Application.DoEvents()
                    End If
                Next

            ElseIf FilterDialog.FileName.EndsWith(".tal", StringComparison.OrdinalIgnoreCase) Then
                dgPlayList.Rows.Clear()
                LabelPlaylist.Text = "Searching.."

                inputFromCollection = csMusicPlayer.openPlaylist(FilterDialog.FileName)

                If inputFromCollection.Count = 0 Then
                    FilterDialog.Dispose()
                    inputFromCollection = Nothing
                    AddCount = 0
                    Me.DialogResult = Windows.Forms.DialogResult.None
                    Exit Sub
                End If

                For AddCount = 0 To inputFromCollection.Count - 1

                    ' Each .tal entry is "Title,Path": field 1 is passed as the path and field 0 as
                    ' the second argument to AddToList. Titles and file names may hold commas, so
                    ' the path starts at the first comma that is followed by a drive, a share or
                    ' the root.
                    Dim splitMatch As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(inputFromCollection.Item(AddCount + 1).ToString(), "^(.*?),((?:[A-Za-z]:\\|\\\\|/).*)$")
                    splitArray = New String() {splitMatch.Groups(1).Value, splitMatch.Groups(2).Value}

                    If splitArray(1) <> "" Then
                        AddToList(splitArray(1), splitArray(0))
                        LabelPlaylist.Text = dgPlayList.Rows.Count
                        Application.DoEvents()
                    End If
                Next

            Else
                AddToList(FilterDialog.FileName, "")
                LabelPlaylist.Text = dgPlayList.Rows.Count
            End If

            FilterDialog.Dispose()
            inputFromCollection = Nothing
            AddCount = 0
            Me.DialogResult = Windows.Forms.DialogResult.None

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub

    Private Sub FolderMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FolderMenuItem.Click
        'allows the user to search a different current file directory and display for playback as well as adding to playlist
        'To pick whatever directory they choose for the search of mp3 files.

        Dim PickedPath As String

        Try

            FolderDialog.Description = "Select the directory where you would like to " + _
                                        "search for music to add to the playlist."
            FolderDialog.ShowDialog()


            ' Cancelling the dialog leaves SelectedPath unchanged, so this check relies on the
            ' reset below.
            If FolderDialog.SelectedPath = "" Then Exit Sub

            PickedPath = FolderDialog.SelectedPath

            ' The path is reset after reading so that a later cancelled dialog leaves it empty and
            ' the check above exits.
            FolderDialog.SelectedPath = ""

            EngageMp3Search(PickedPath)

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    Private Sub SetupMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Opens or closes the option settings
        If PanelOptions.Visible = False Then
            PanelOptions.Visible = True
        Else
            PanelOptions.Visible = False
        End If
    End Sub

#End Region

#Region "Player Menus"

    Private Sub AddToFavoriteMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddToFavoriteMenuItem.Click
        'Adds selected songs from CurrentPlaylist to Favorite Playlist

        Dim SelectedSongs As DataGridViewSelectedRowCollection = Nothing ' to hold our current selection 
        Dim SongRow As DataGridViewRow

        'determines the currently active playlist
        If dgPlayList.Visible = True Then SelectedSongs = dgPlayList.SelectedRows
        If dgPreviousList.Visible = True Then SelectedSongs = dgPreviousList.SelectedRows
        If dgSearchList.Visible = True Then SelectedSongs = dgSearchList.SelectedRows

        ' This exits when no grid is visible or nothing is selected.
        If SelectedSongs Is Nothing OrElse SelectedSongs.Count = 0 Then Exit Sub

        For Each SongRow In SelectedSongs

            ' Column 0 is read as the title and Path is looked up by name, so every source grid
            ' needs a column named "Path".
            If dgPlayList.Visible = True Then dgFavoriteList.Rows.Add(SongRow.Cells(0).Value, SongRow.Cells("Path").Value)
            If dgPreviousList.Visible = True Then dgFavoriteList.Rows.Add(SongRow.Cells(0).Value, SongRow.Cells("Path").Value)
            If dgSearchList.Visible = True Then dgFavoriteList.Rows.Add(SongRow.Cells(0).Value, SongRow.Cells("Path").Value)
        Next
    End Sub

#End Region

#Region "PlayList Events"

    Private Sub MusicPlaylist_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgSearchList.KeyPress, dgPreviousList.KeyPress, dgFavoriteList.KeyPress
        ' Escape returns to the main playlist view.
        If Asc(e.KeyChar) = Keys.Escape Then
            TogglePlaylists(True)
            e.Handled = True
        End If

        ' Enter is marked handled here so it goes no further as a key press.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
        End If
    End Sub

    Private Sub PlayFavoritesMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlayFavoritesMenuItem.Click
        'changes the current playlist to the Favorites List.
        If PlayFavoritesMenuItem.Checked = True Then
            ' CurrentSongIndex points into whichever list was playing, so only that list's current
            ' row is reset to white, when that list has such a row.
            If dgPlayList.Rows.Count > CurrentSongIndex Then dgPlayList.Rows(CurrentSongIndex).Cells("Title").Style.ForeColor = Color.White
        Else
            If dgFavoriteList.Rows.Count > CurrentSongIndex Then dgFavoriteList.Rows(CurrentSongIndex).Cells("Title").Style.ForeColor = Color.White

        End If
        ' Playback moves to the next song in the list now in use.
        MovePlayIndex("Next")
    End Sub

#End Region

    ''' <summary>
    ''' This is laid out like the Win32 shell file-operation structure, so the field order and types
    ''' must be kept.
    ''' </summary>
    Private Structure SHFILEOPSTRUCT
        Public hwnd As Integer
        Public wFunc As Integer
        Public pFrom As String
        Public pTo As String
        Public fFlags As Short
        Public fAnyOperationsAborted As Boolean
        Public hNameMappings As Integer
        Public lpszProgressTitle As String
    End Structure

End Class
