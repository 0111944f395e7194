' Manages the player's playlist grids and the on-screen controls around playback. Files reach the
' grids from three sources: the folder watcher, a background folder search, and Explorer drag and
' drop. The first two are marshalled onto the UI thread before AddToList runs. Double-clicking a
' row or pressing Enter in the search box plays the chosen row, then MovePlayIndex moves the
' selection on, so the selected row is the song that comes next rather than the one playing.
' Slider, time-label and form-drag handlers share form fields such as TimeChange, CanDrag,
' IsDragging and mouse_offset, and each pairs a mouse-down with a mouse-up.
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Media
Imports System.Threading
Imports SeVeN_Mp3_Player.csMusicLibrary
Imports HundredMilesSoftware.UltraID3Lib

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " File WATCH "

    ''' <summary>
    ''' Watcher handler; because FileWatchAdd checks InvokeRequired, it works whether the watcher
    ''' raises this event on the UI thread or on a worker thread.
    ''' </summary>
    Private Sub NewWatchFile(ByVal source As Object, ByVal e As FileSystemEventArgs)
        Try

            Dim sPath As String = e.FullPath
            Dim sExt As String = Path.GetExtension(sPath)
            If sExt = "" Then
                Exit Sub
            End If
            ' String.Contains is ordinal and case-sensitive, so only the exact upper-case
            ' "RECYCLER" is filtered; extensions must match an entry in MusicExtensions.
            If sPath.Contains("RECYCLER") = True Or MusicExtensions.Contains(sExt) = False Then
                Exit Sub
            End If
            Dim inf As New FileInfo(sPath)
            ' FileInfo.Length throws if the file has vanished since the event, and that lands in
            ' the Catch below; zero-length files, such as one just created and not yet written,
            ' are skipped.
            If inf.Length > 0 Then
                ' Only Created events add rows; changes, deletions and renames are ignored.
                Select Case e.ChangeType
                    Case IO.WatcherChangeTypes.Created
                        FileWatchAdd(sPath, Path.GetFileNameWithoutExtension(sPath))

                End Select


            End If

        Catch ex As Exception
            ' Any failure, including a missing file, is shown to the user as a critical message
            ' box rather than propagated to the watcher.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Delegate Sub FileWatchAddCallback(ByVal mp3Path As String, ByVal mp3filename As String)
    Private Sub FileWatchAdd(ByVal mp3Path As String, ByVal mp3filename As String)
        ' With On Error Resume Next, a failure in Invoke or AddToList is skipped silently, and the
        ' label line still runs.
        On Error Resume Next
        ' Invoke is synchronous: the worker waits while this same method re-runs on the UI thread,
        ' where InvokeRequired is False and the Else branch does the work.
        If InvokeRequired Then
            Invoke(New FileWatchAddCallback(AddressOf FileWatchAdd), New Object() {mp3Path, mp3filename})
        Else
            AddToList(mp3Path, mp3filename)
            ' The label shows the total rows in dgPlayList, not the number of files the watcher
            ' added.
            LabelPlaylist.Text = dgPlayList.Rows.Count

        End If
    End Sub
#End Region

    Private Delegate Sub AddFoundSongCallback(ByVal mp3Path As String, ByVal mp3filename As String)
    ''' <summary>
    ''' Unlike FileWatchAdd, this path counts the song in mp3Count and has no error suppression, so
    ''' an exception reaches the caller through Invoke.
    ''' </summary>
    Private Sub AddFoundSong(ByVal mp3Path As String, ByVal mp3filename As String)
        If dgPlayList.InvokeRequired Then
            Me.Invoke(New AddFoundSongCallback(AddressOf AddFoundSong), New Object() {mp3Path, mp3filename})
        Else
            AddToList(mp3Path, mp3filename)
            ' mp3Count is only incremented here on the UI thread, and EngageMp3Search resets it to
            ' 0 for each new search.
            mp3Count += 1
            LabelPlaylist.Text = dgPlayList.Rows.Count
        End If
    End Sub


    Public Sub AddSong(ByVal SongFile As System.IO.FileInfo)
        ' FileInfo.Name still carries the extension, e.g. "Song.mp3", and is passed on as the
        ' display name.
        AddFoundSong(SongFile.FullName, SongFile.Name)

    End Sub
    ''' <summary>
    ''' Disabling TimerPlayback stops the periodic position updates before the song info is cleared.
    ''' </summary>
    Private Sub PanelStop_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        csMusicPlayer.stopPlay()
        TimerPlayback.Enabled = False
        ClearSongInfo()
    End Sub

    'Search Music Folder

    ''' <summary>
    ''' Search Music Folder
    ''' </summary>
    ''' <param name="FolderName">The Music Folder</param>
    ''' <remarks></remarks>
    Private Sub EngageMp3Search(ByVal FolderName As String)
        ' Both fields are set before the new thread starts. Mp3ThreadSearch must already hold a
        ' Thread object, because IsAlive on Nothing throws.
        MusicPath = FolderName
        mp3Count = 0
        ' At most one search thread runs at a time here: a running one is aborted before the field
        ' is replaced.
        If Mp3ThreadSearch.IsAlive Then Mp3ThreadSearch.Abort()
        Mp3ThreadSearch = New Thread(New ThreadStart(AddressOf MusicSearch))
        Mp3ThreadSearch.Start()
    End Sub

    ''' <summary>
    ''' Shared by all four grids. PlaySong receives the clicked grid, but MovePlayIndex always moves
    ''' the selection in dgPlayList or dgFavoriteList, whichever the favorites menu picks.
    ''' </summary>
    Private Sub MusicPlaylist_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgPlayList.CellDoubleClick, dgSearchList.CellDoubleClick, dgPreviousList.CellDoubleClick, dgFavoriteList.CellDoubleClick
        ' PicRandom being visible serves as the shuffle switch, choosing a random next row instead
        ' of the following one.
        If PicRandom.Visible Then
            PlaySong("", "", sender)
            MovePlayIndex("RandomNext")

        Else
            PlaySong("", "", sender)
            MovePlayIndex("Next")
        End If


        'ADD TO LIST PREVIOUS SONG
        If Not CType(sender, DataGridView).Name = "dgPreviousList" Then
            ' The clicked row, since the selection may already have moved on to the next song.
            If SafeAddPrevious(sender.Rows(e.RowIndex).Cells("Path").Value) = True Then
                ' Title and Path are added as a new row in that column order. Replays started from
                ' the previous list are not added to it again.
                dgPreviousList.Rows.Add(New Object() {sender.Rows(e.RowIndex).Cells("Title").Value, sender.Rows(e.RowIndex).Cells("Path").Value})
            End If
        End If
    End Sub

#Region " Read Metadata Music File "

    ''' <summary>
    ''' Read metadata Music file
    ''' </summary>
    ''' <param name="trackPath">full path to trackname</param>
    ''' <param name="TrackFileName">optional track file name, speeds up process because the tags then don't need to be read</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ReadMp3Name(ByVal trackPath As String, Optional ByVal TrackFileName As String = "", Optional ByVal All As Boolean = False) As String
        ' If a file name is passed, tags are never read; the name is only cleaned. Otherwise, the
        ' ID3v2.3 tag is read first and the ID3v1 tag fills in each empty field separately.
        Try
            If TrackFileName = "" Then
                Dim _title As String = ""
                Dim _artist As String = ""
                Try
                    ' Read loads into the shared m_UltraID3 field, so the tag properties below
                    ' describe whichever file was read last.
                    m_UltraID3.Read(trackPath) 'load track
                    Dim tag As ID3v23Tag = m_UltraID3.ID3v23Tag
                    _title = tag.Title
                    _artist = tag.Artist
                    tag = Nothing
                    Dim tag2 As ID3v1Tag = m_UltraID3.ID3v1Tag
                    ' Per-field fallback: for example, v2.3 Title "Song" with an empty Artist plus
                    ' v1 Artist "Band" yields "Band - Song".
                    If _title = "" Then
                        _title = tag2.Title
                    End If
                    If _artist = "" Then
                        _artist = tag2.Artist
                    End If
                    tag2 = Nothing
                Catch ex As Exception
                    'ignore
                End Try
                'if title and artist missing, use filename, otherwise "artist - title"
                If _artist = "" And _title = "" Then
                    If TrackFileName = "" Then
                        ' Example: "C:\Music\My_Song.mp3" gives "My Song".
                        Return Path.GetFileNameWithoutExtension(trackPath).Replace("_", " ")
                    Else

                        TrackFileName = TrackFileName.Replace("_", " ")
                        TrackFileName = TrackFileName.Replace(".mp3", "")
                        TrackFileName = TrackFileName.Replace(".MP3", "")
                        TrackFileName = TrackFileName.Replace(".wma", "")
                        TrackFileName = TrackFileName.Replace(".WMA", "")
                        TrackFileName = TrackFileName.Replace(".mid", "")
                        Return TrackFileName
                    End If

                Else
                    _artist = _artist.Replace("_", " ")
                    _title = _title.Replace("_", " ")
                End If
                ' When only one tag field was found, the other side stays empty, e.g. "Band - " or
                ' " - Song".
                Return _artist & " - " & _title
            Else
                ' These are plain substring replacements anywhere in the name, and only for the
                ' listed spellings, so "a_b.Mp3" becomes "a b.Mp3" and ".MID" is kept.
                TrackFileName = TrackFileName.Replace("_", " ")
                TrackFileName = TrackFileName.Replace(".mp3", "")
                TrackFileName = TrackFileName.Replace(".MP3", "")
                TrackFileName = TrackFileName.Replace(".wma", "")
                TrackFileName = TrackFileName.Replace(".WMA", "")
                TrackFileName = TrackFileName.Replace(".mid", "")
                Return TrackFileName
            End If

        Catch ex As Exception
            ' On an unexpected error the name as passed is returned, which is "" when no name was
            ' given.
            Return TrackFileName
        End Try
    End Function

#End Region

#Region "Search Song"

    Private Sub TxtSong_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtSong.KeyPress
        ' Asc of the typed character is compared with Keys values: Escape (27) and Enter (13)
        ' match their character codes.
        If Asc(e.KeyChar) = Keys.Escape Then
            ButtonPlay.Focus()
            e.Handled = True
        ElseIf Asc(e.KeyChar) = Keys.Enter Then
            SearchMusicList(TxtSong.Text)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Case-insensitive substring search over the Path column, not the title. The first matching
    ''' row in grid order is selected and played, and the search stops; with no match nothing
    ''' happens. An empty search string matches row 0, because InStr returns the start position for
    ''' an empty search string.
    ''' </summary>
    Private Sub SearchMusicList(ByVal SearchString As String)
        For iRow As Integer = 0 To dgPlayList.Rows.Count - 1
            If InStr(1, LCase(dgPlayList.Rows(iRow).Cells("Path").Value), LCase(SearchString)) > 0 Then
                dgPlayList.Rows(iRow).Selected = True
                dgPlayList.CurrentCell = dgPlayList(0, iRow)
                LabelSong.Visible = True
                ' The same play-then-advance sequence as a double-click, so after playing the
                ' match the selection points at the song that follows.
                PlaySong("", "", Nothing)
                If PicRandom.Visible = True Then

                    MovePlayIndex("RandomNext")

                Else
                    MovePlayIndex("Next")

                End If
                Exit Sub
            End If
        Next
    End Sub

    Private Sub TxtSong_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSong.LostFocus
        ' While LabelSong has focus nothing changes; otherwise the label goes back to the current
        ' song text in lime.
        If LabelSong.Focused Then
        Else
            LabelSong.ForeColor = Color.Lime
            LabelSong.Text = lblsong.Text
            LabelSong.Visible = True
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Aborts without the IsAlive check that EngageMp3Search makes.
        Mp3ThreadSearch.Abort()
    End Sub
#End Region

#Region " Move Index "

    ''' <summary>
    ''' optionway is one of "Repeat", "Front", "Next", "RandomNext", "Back" or "Random". Any other
    ''' string only clears the grid's selection, because no Case below matches it.
    ''' </summary>
    Private Sub MovePlayIndex(ByVal optionway As String)
        Try
            If optionway = "Repeat" Then
                ' With a file loaded, Repeat restarts it, reapplies the slider volume and speed,
                ' and returns without touching the selection. With no file, PlaySong runs and
                ' control falls to the grid code, where no Case matches "Repeat", so the selection
                ' ends cleared.
                If csMusicPlayer.filename Is Nothing Then
                    PlaySong("", "", Nothing)
                Else
                    LabelSong.Text = lblsong.Text
                    csMusicPlayer.playMusic()
                    csMusicPlayer.leftVolume = SliderVolume.Value
                    csMusicPlayer.rightVolume = SliderVolume.Value
                    csMusicPlayer.playSpeed = SliderSpeed.Value

                    lblBigPos.ForeColor = Color.White
                    PicStop.Visible = False
                    PicPlay.Visible = True
                    TimerPlayback.Enabled = True
                    Exit Sub
                End If
            End If


            Dim selGrid As DataGridView = Nothing
            ' The favorites menu item picks which grid the selection moves in; the search and
            ' previous grids are never used here.
            If PlayFavoritesMenuItem.Checked Then _
                selGrid = dgFavoriteList _
            Else _
                selGrid = dgPlayList

            If selGrid.Rows.Count = 0 Then Exit Sub

            ' A grid with no selection is treated as if row 0 were selected, so currPosition is
            ' always a valid index.
            If selGrid.SelectedRows.Count = 0 Then
                selGrid.Rows(0).Selected = True
            End If
            If selGrid.SelectedRows(0).Index = 0 Then
                selGrid.Rows(0).Selected = True
            End If
            Dim currPosition As Integer = selGrid.SelectedRows(0).Index
            selGrid.ClearSelection()
            Select Case optionway
                Case "Front"
                    ' Wraps around: with 5 rows and position 4 the selection goes to row 0,
                    ' otherwise it goes to position + 1.
                    If (selGrid.Rows.Count - 1) = currPosition Then
                        selGrid.Rows(0).Selected = True
                    Else
                        selGrid.Rows(currPosition + 1).Selected = True
                    End If

                Case "Next"

                    If (selGrid.Rows.Count - 1) = currPosition Then
                        selGrid.Rows(0).Selected = True
                    Else
                        selGrid.Rows(currPosition + 1).Selected = True

                    End If
                    ' Column 0 of the newly selected row is shown as the next song.
                    LblNextSong.Text = " " & selGrid.SelectedRows(0).Cells(0).Value

                Case "RandomNext"
                    ' Draws until the index differs from CurrentSongIndex rather than
                    ' currPosition. For example, with 3 rows and CurrentSongIndex 1, draws repeat
                    ' until 0 or 2 comes up. A one-row grid stops after a single draw, since no
                    ' other row exists.
                    Dim NextIndex As Integer = CurrentSongIndex
                    Do While NextIndex = CurrentSongIndex
                        ' RandomNumber(0, n) returns 0 to n - 1, so every row can be drawn.
                        NextIndex = RandomNumber(0, selGrid.Rows.Count)
                        If selGrid.Rows.Count = 1 Then
                            Exit Do
                        End If

                    Loop
                    selGrid.Rows(NextIndex).Selected = True
                    LblNextSong.Text = " " & selGrid.Rows(NextIndex).Cells(0).Value

                Case "Back"

                    ' At row 0, Back wraps to the last row.
                    If currPosition = 0 Then

                        selGrid.Rows(selGrid.Rows.Count - 1).Selected = True
                    Else
                        selGrid.Rows(currPosition - 1).Selected = True

                    End If
                    ' This label takes column 0 of row currPosition, the row selected before the
                    ' move, not the newly selected one.
                    LblNextSong.Text = " " & selGrid.Rows(currPosition).Cells(0).Value
                Case "Random"
                    ' Reselects the current row, then draws until some other row is selected; a
                    ' single-row grid exits after one draw.
                    selGrid.Rows(currPosition).Selected = True

                    Do While currPosition = selGrid.SelectedRows(0).Index
                        selGrid.Rows(RandomNumber(0, selGrid.Rows.Count)).Selected = True
                        If selGrid.Rows.Count = 1 Then
                            Exit Do
                        End If
                    Loop

            End Select
        Catch ex As Exception
            ' Errors such as a bad index are shown in a message box instead of propagating to the
            ' caller.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Return RandOm Integer Between Two integer Values
    ''' </summary>
    ''' <param name="min">first value in Range [inclusive]</param>
    ''' <param name="max">last range in Range[not inclusive]</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function RandomNumber(ByVal min As Integer, ByVal max As Integer) As Integer
        ' A new Random is created for each call. Next(min, max) includes min and excludes max,
        ' returns min when the two are equal, and throws if max is less than min.
        Dim generator As New Random()
        Return generator.Next(min, max)

    End Function
#End Region

#Region "Volume And Speed"

    Private Sub SliderVolume_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SliderVolume.MouseUp
        ' Releasing the volume slider restores the lime song title that SliderMouseDown replaced.
        LabelSong.ForeColor = Color.Lime
        LabelSong.Text = lblsong.Text
    End Sub

    Private Sub SliderVolume_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SliderVolume.ValueChanged
        ' The slider's ToString() result is assigned to the player's volume, so volume changes
        ' take effect on every value change and not only on release.
        csMusicPlayer.leftVolume = sender.ToString()
        csMusicPlayer.rightVolume = sender.ToString()
    End Sub

    Private Sub SliderSpeed_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SliderSpeed.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            LabelSong.ForeColor = Color.Yellow
            ' A right-click sets both the slider and the player speed to 1000 at once, bypassing
            ' the release handler.
            SliderSpeed.Value = 1000
            csMusicPlayer.playSpeed = 1000
        End If
    End Sub

    Private Sub SliderVolume_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SliderVolume.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            LabelSong.ForeColor = Color.Yellow
            ' A right-click sets the slider to 500 and writes volumeLevel directly, rather than
            ' the left and right volumes set in ValueChanged.
            SliderVolume.Value = 500
            csMusicPlayer.volumeLevel = 500
        End If
    End Sub

    Private Sub SliderSpeed_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SliderSpeed.MouseUp
        LabelSong.ForeColor = Color.Lime
        LabelSong.Text = lblsong.Text
    End Sub

    Private Sub SliderSpeed_SliderMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SliderSpeed.SliderMouseDown
        LabelSong.ForeColor = Color.Yellow
        ' While the thumb is held, the label shows the speed percentage in yellow; the speed
        ' itself is only applied on release.
        LabelSong.Text = "Speed " & SliderSpeed.PercentValue & "%"
    End Sub

    Private Sub SliderSpeed_SliderMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SliderSpeed.SliderMouseUp
        LabelSong.ForeColor = Color.Lime
        LabelSong.Text = lblsong.Text
        ' Speed reaches the player only here, when the thumb is released.
        csMusicPlayer.playSpeed = SliderSpeed.Value
    End Sub

    Private Sub SliderVolume_SliderMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SliderVolume.SliderMouseDown

        LabelSong.ForeColor = Color.Yellow
        ' The percentage is shown as a preview; the volume itself is already applied by
        ' ValueChanged.
        LabelSong.Text = "Volume " & SliderVolume.PercentValue & "%"

    End Sub

    Private Sub SliderVolume_SliderMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SliderVolume.SliderMouseUp
        LabelSong.ForeColor = Color.Lime
        LabelSong.Text = lblsong.Text
    End Sub

#End Region

#Region "Time Change"

    Private Sub lblPos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPos.Click
        ' Each click switches between elapsed and remaining time. TimeChange starts True, so
        ' elapsed time is shown first.
        If TimeChange = True Then
            TimeChange = False
        Else
            TimeChange = True
        End If
        If TimeChange Then
            ' Both labels are refreshed at once, so the switch shows without waiting for the
            ' playback timer.
            lblPos.Text = csMusicPlayer.formatPosition & " / " & lblDur.Text
            lblBigPos.Text = csMusicPlayer.formatPosition
        Else
            lblPos.Text = csMusicPlayer.formatTimeRemaining & " / " & lblDur.Text
            lblBigPos.Text = csMusicPlayer.formatTimeRemaining
        End If
    End Sub

#End Region

#Region "Drag Form"

    Private Sub frmMain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' The window is borderless, so the grab point in client coordinates is also its offset
        ' from the window's corner.
        mouse_offset = New Point(-e.X, -e.Y)
        ' IsDragging is set for any button, but MouseMove only moves the form while the left
        ' button is held.
        IsDragging = True
    End Sub

    Private Sub frmMain_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        Dim mp As Point
        If e.Button = System.Windows.Forms.MouseButtons.Left And IsDragging = True Then
            ' FindForm on the form returns the form itself, and MousePosition is in screen
            ' coordinates. Example: grabbed at (30,10) with the cursor at screen (500,300), the
            ' form moves to (470,290).
            mp = sender.findform.MousePosition
            mp.Offset(mouse_offset.X, mouse_offset.Y)
            sender.findform.Location = mp

        End If
    End Sub

    Private Sub PanelMinimize_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub

    Private Sub frmMain_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        IsDragging = False
    End Sub

    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Forces a full repaint after every size change.
        Me.Refresh()
    End Sub

#End Region

#Region "Volume/Speed Slider Change Msg"

    Private Sub SliderVolume_ValuePercentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SliderVolume.ValuePercentChanged
        ' The slider's ToString() text is used as the percentage shown in the label.
        LabelSong.Text = "Volume " & sender.ToString() & "%"
    End Sub

    Private Sub SliderSpeed_ValuePercentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SliderSpeed.ValuePercentChanged
        LabelSong.Text = "Speed " & sender.ToString() & "%"
    End Sub

#End Region

#Region " Slider Time Positions "

    Private Sub SliderTime_SliderMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SliderTime.SliderMouseDown

    End Sub

    Private Sub SliderTime_SliderMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SliderTime.SliderMouseUp
        ' Seeks to the slider value when the thumb is released, then redraws lblPos in the current
        ' elapsed or remaining mode. lblBigPos is left for the playback timer to refresh.
        csMusicPlayer.changePosition(SliderTime.Value)
        If TimeChange = True Then
            lblPos.Text = csMusicPlayer.formatPosition & " / " & lblDur.Text
        Else
            lblPos.Text = csMusicPlayer.formatTimeRemaining & " / " & lblDur.Text
        End If
    End Sub

#End Region

#Region "Search Words Song"

    Private Sub LabelLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelLink.Click
        Dim Url As String = LabelSong.Text.Trim
        ' Dashes become spaces, the text is escaped for the query, and every space becomes "+".
        ' "Band - Song" gives "Band+++Song".
        Url = Url.Replace("-", " ")
        Url = Uri.EscapeDataString(Url).Replace("%20", "+")
        ' btnI=1 asks Google for its first result directly. The text " lyrics" is appended after
        ' escaping, and Process.Start opens the URL with the shell's default browser.
        Url = "http://www.google.com/search?q=" + Url + " lyrics&btnI=1"
        System.Diagnostics.Process.Start(Url)
    End Sub

#End Region

#Region " MUSIC DRAG AND DROP"

    Private Sub MusicPlaylist_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dgPlayList.DragDrop, dgSearchList.DragDrop, dgPreviousList.DragDrop, dgFavoriteList.DragDrop, Me.DragDrop

        ' A false AllowDrop marks a drag that began in one of the player's own grids (see
        ' dgPlayList_MouseMove). Such a drop on any grid is ignored, and AllowDrop is restored.
        If dgPlayList.AllowDrop = False Then
            dgPlayList.AllowDrop = True
            Exit Sub
        End If
        ' Explorer file drops arrive as a string array of full paths; sFiles is Nothing when no
        ' file list is present.
        Dim sFiles As Array = DirectCast(e.Data.GetData(DataFormats.FileDrop), Array)

        If Not sFiles Is Nothing Then

            For Each Fullfile In sFiles
                ' Each path is checked for a non-empty extension listed in MusicExtensions; other
                ' files are skipped without notice.
                If Not Path.GetExtension(Fullfile.ToString) = "" And MusicExtensions.Contains(Path.GetExtension(Fullfile.ToString)) Then
                    Dim TrackName As String = ReadMp3Name(Fullfile.ToString)
                    ' The row goes into whichever grid received the drop, with the tag-derived
                    ' title in column 0 and the path in column 1.
                    sender.Rows.Add(New String() {TrackName, Fullfile.ToString})
                    sender.Rows(sender.Rows.Count - 1).Cells(0).ToolTipText = TrackName & vbCrLf & Fullfile.ToString
                    LabelPlaylist.Text = sender.Rows.Count
                    ' Lets the grid and counter repaint between files of a large drop, but also
                    ' lets other UI events run inside this loop.
                    Application.DoEvents()
                End If

            Next

        End If
    End Sub

    Private Sub MusicPlaylist_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dgPlayList.DragEnter, dgSearchList.DragEnter, dgPreviousList.DragEnter, dgFavoriteList.DragEnter
        ' Only file lists are accepted, and always as a copy.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub dgPlayList_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgPlayList.MouseMove, dgSearchList.MouseMove, dgPreviousList.MouseMove, dgFavoriteList.MouseMove
        ' CanDrag is one-shot: a right mouse-down arms it, and the first move clears it, so each
        ' right-button press starts at most one drag.
        If CanDrag = True Then
            CanDrag = False
            If sender.SelectedRows.Count > 0 Then
                dgPlayList.AllowDrop = False

                ' The paths come from column 1 of the selected rows, in SelectedRows order.
                Dim FileList(sender.SelectedRows.Count - 1) As String

                For count As Integer = 0 To sender.SelectedRows.Count - 1
                    FileList(count) = sender.SelectedRows(count).Cells(1).Value
                Next

                Dim dObj As New DataObject(DataFormats.FileDrop, FileList)

                ' DoDragDrop does not return until the drop finishes or is cancelled; a drop
                ' inside the player has restored AllowDrop by then, a drop elsewhere has not.
                sender.DoDragDrop(dObj, DragDropEffects.Copy)
                ' Runs when DoDragDrop returns, so AllowDrop is true again whether the drop landed
                ' inside the player or elsewhere.
                dgPlayList.AllowDrop = True

            End If
        End If

    End Sub

    Private Sub dgPlayList_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgPlayList.MouseUp, dgSearchList.MouseUp, dgPreviousList.MouseUp, dgFavoriteList.MouseUp
        ' Releasing the right button without moving disarms the drag and opens the playlist menu
        ' at the cursor; if the mouse moved first, the drag has already run.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            CanDrag = False
            PLMenu.Show(System.Windows.Forms.Cursor.Position)
        End If
    End Sub

    Private Sub MusicPlaylist_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgPlayList.MouseDown, dgSearchList.MouseDown, dgPreviousList.MouseDown, dgFavoriteList.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            CanDrag = True
        End If
    End Sub

#End Region

End Class
