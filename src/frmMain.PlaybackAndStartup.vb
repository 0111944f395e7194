' Runs the main player window: playback, playlists, saved settings and startup. A timer polls
' csMusicPlayer to refresh the position labels, the slider, the blinking pause picture and the
' tray icon, and when the player reports "stopped" it picks the next song from the repeat and
' random pictures. PlaySong decides which grid to play from, checks the file, reads its MPEG frame
' data through m_UltraID3 and starts playback. Each grid has "Title" and "Path" columns created on
' load, and the main and favorite grids are stored as "Title|Path" lines in main.tal and
' favorite.tal beside the executable. Startup restores My.Settings values, and FormClosing writes
' them back and saves both lists.
Imports System.ComponentModel
Imports System.Threading

Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub TimerPlayback_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerPlayback.Tick
        Dim SongTitle As String
        SongTitle = LabelSong.Text
        ' Scrolls the title as a marquee by moving its first character to the end, e.g. "Song    "
        ' becomes "ong    S". This happens only while the title is lime and LabelSong, less 5
        ' pixels, is narrower than lblsong.
        If LabelSong.ForeColor = Color.Lime And LabelSong.Width - 5 < lblsong.Width Then
            LabelSong.Text = SongTitle.Substring(1, SongTitle.Length - 1) & SongTitle.Substring(0, 1)
        End If

        ' The status string is matched by its prefix. While paused, flipping visibility on each
        ' tick makes the pause picture blink at the timer's interval.
        If csMusicPlayer.currentStatus.Substring(0, 6) = "paused" Then
            If PicPause.Visible Then
                PicPause.Visible = False
            Else : PicPause.Visible = True
            End If
        Else
            ' The slider follows the playback position only while the user is not dragging it, so
            ' a drag in progress is not overwritten.
            If SliderTime._dragModeEnabled = False Then SliderTime.Value = csMusicPlayer.positionInSec
            ' TimeChange picks the display mode: elapsed time when True, time remaining when
            ' False.
            If TimeChange Then
                lblPos.Text = csMusicPlayer.formatPosition & " / " & lblDur.Text
                lblBigPos.Text = csMusicPlayer.formatPosition
            Else
                lblPos.Text = csMusicPlayer.formatTimeRemaining & " / " & lblDur.Text
                lblBigPos.Text = csMusicPlayer.formatTimeRemaining
            End If

            ' At the end of a track, playback and the timer are stopped before anything else. With
            ' repeat on, only MovePlayIndex("Repeat") runs. Otherwise the display is cleared and
            ' PlaySong runs before MovePlayIndex is called with "RandomNext" or "Next".
            If csMusicPlayer.currentStatus.Substring(0, 7) = "stopped" Then
                csMusicPlayer.stopPlay()
                TimerPlayback.Enabled = False
                IconChange(0)
                If PicRepeat.Visible Then
                    MovePlayIndex("Repeat")
                Else
                    ClearSongInfo()
                    PlaySong()
                    If PicRandom.Visible Then
                        MovePlayIndex("RandomNext")
                    Else
                        MovePlayIndex("Next")
                    End If
                End If
            End If

            ' Switches the icon on whole-second parity, so it flips once a second. For example,
            ' 12.4 s truncates to 12, which is even and gives the main icon, and 13.x gives the
            ' note icon.
            If Int(csMusicPlayer.positionInSec) Mod 2 = 0 Then
                IconChange(0)
            Else
                IconChange(1)
            End If
        End If

    End Sub

    ''' <summary>
    ''' 0 selects the main icon and any other value selects the note icon. The choice is applied to
    ''' both the tray and the window.
    ''' </summary>
    Private Sub IconChange(ByVal IconNumber As Integer)
        If IconNumber = 0 Then
            NotifyTray.Icon = My.Resources.MainIcon
            Me.Icon = My.Resources.MainIcon
        Else
            NotifyTray.Icon = My.Resources.MainIconNote
            Me.Icon = My.Resources.MainIconNote
        End If
    End Sub

    Private Sub LoadStartupList(ByVal Path As String, ByVal PlayList As DataGridView)
        ' A missing file returns before the grid is cleared, so the existing rows stay.
        If Not File.Exists(Path) Then
            Exit Sub
        End If
        Dim Lines As Collection = New Collection
        Dim Fields As Array
        Dim Title As String

        ' The grid is cleared before the file is read, so an empty list file leaves it empty.
        PlayList.Rows.Clear()

        Lines = csMusicPlayer.openPlaylist(Path)
        If Lines.Count = 0 Then
            Lines = Nothing
            Exit Sub
        End If
        Try
            For index As Integer = 0 To Lines.Count - 1
                ' Each entry is "Title|Path", and Collection is one-based, hence index + 1. A line
                ' without a path field is passed over.
                Fields = Split(Lines(index + 1).ToString, "|")
                ' UBound > 0 means the line split into at least two fields, so the path is
                ' present.
                If UBound(Fields) > 0 AndAlso Fields(1) <> "" Then
                    ' The display title comes from ReadMp3Name, with the stored title passed as
                    ' its second argument.
                    Title = ReadMp3Name(Fields(1), Fields(0), False)
                    PlayList.Rows.Add(New String() {Title, Fields(1)})
                    ' The tooltip shows the title and the full path on two lines.
                    PlayList.Rows(PlayList.Rows.Count - 1).Cells(0).ToolTipText = Title & vbCrLf & Fields(1)
                    LabelPlaylist.Text = PlayList.Rows.Count.ToString
                End If
            Next
            Lines = Nothing

            Fields = Nothing
        Catch ex As Exception
            Lines = Nothing
            Fields = Nothing
        End Try
    End Sub

    Private Sub SaveCurrentLists(Optional ByVal Path As String = "")
        Dim Lines As Collection = New Collection

        ' Writes each row as "Title|Path", the format LoadStartupList splits on "|".
        For index As Integer = 0 To dgPlayList.RowCount - 1
            Lines.Add(dgPlayList.Rows(index).Cells("Title").Value & "|" & dgPlayList.Rows(index).Cells("Path").Value)
        Next
        csMusicPlayer.savePlaylist(Application.StartupPath & "\main.tal", Lines)

        ' A fresh collection keeps the main playlist's lines out of favorite.tal.
        Lines = New Collection

        For index As Integer = 0 To dgFavoriteList.RowCount - 1
            Lines.Add(dgFavoriteList.Rows(index).Cells("Title").Value & "|" & dgFavoriteList.Rows(index).Cells("Path").Value)
        Next
        csMusicPlayer.savePlaylist(Application.StartupPath & "\favorite.tal", Lines)

    End Sub

    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Releases the player's audio devices when the window closes.
        csMusicPlayer.closeAudioDevices()
    End Sub


    Private Sub btnAddDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ClearSongInfo()

        ' Resets the display to the stopped state: stop picture only, zeroed frequency, bitrate
        ' and position, and dimmed blue indicators in place of the white used during play.
        PicStop.Visible = True
        PicPlay.Visible = False
        PicPause.Visible = False
        PicStereo.Visible = False
        PicMono.Visible = False
        LabelFreq.Text = 0
        lblBitrate.Text = 0
        lblBigPos.Text = "0:00"
        LabelSong.ForeColor = Color.Lime
        lblBitrate.ForeColor = Color.FromArgb(71, 99, 153)
        lblBigPos.ForeColor = Color.FromArgb(71, 99, 153)
        LabelFreq.ForeColor = Color.FromArgb(71, 99, 153)
        LabelSong.Text = "No Songs Currently Playing "

        lblPos.Text = "0:00 / 0:00"
        IconChange(0)
    End Sub

    Private Sub LoadSongInfo(ByVal mp3FilePath As String, ByVal mp3SongName As String)
        ' Four trailing spaces put a gap between the end and the start of the scrolling title.
        ' lblsong keeps an unrotated copy, which is used for the tray text and restored on repeat.
        LabelSong.Text = mp3SongName & "    "
        lblsong.Text = LabelSong.Text
        Try
            ' If reading the tag or frame fails, the catch leaves the indicators as they were,
            ' including the stop picture.
            m_UltraID3.Read(mp3FilePath)
            Dim mp3Frame As HundredMilesSoftware.UltraID3Lib.MPEGFrameInfo = m_UltraID3.FirstMPEGFrameInfo
            lblBitrate.Text = mp3Frame.Bitrate.ToString
            ' Converts hertz to kilohertz and rounds, e.g. 44100 / 1000 = 44.1 shows 44.
            LabelFreq.Text = CInt(mp3Frame.Frequency / 1000)
            ' Stereo and joint stereo show the stereo picture and Mono shows the mono picture. Any
            ' other mode leaves both pictures unchanged.
            If mp3Frame.Mode.ToString = "Stereo" Or mp3Frame.Mode.ToString = "JointStereo" Then
                PicStereo.Visible = True
                PicMono.Visible = False
            End If
            If mp3Frame.Mode.ToString = "Mono" Then
                PicMono.Visible = True
                PicStereo.Visible = False
            End If

            PicPlay.Visible = True
            PicStop.Visible = False
            PicPause.Visible = False
            LabelSong.ForeColor = Color.Lime
            lblBitrate.ForeColor = Color.White
            lblBigPos.ForeColor = Color.White
            LabelFreq.ForeColor = Color.White
            mp3Frame = Nothing
        Catch ex As Exception

        End Try

    End Sub

    Private Sub PlaySong(Optional ByVal mp3Path As String = "", Optional ByVal PlayOption As String = "", Optional ByVal PlaylistFrom As DataGridView = Nothing)
        ' "Repeat" skips choosing a song, restores the unrotated title and replays the file
        ' already set on csMusicPlayer.filename.
        If PlayOption <> "Repeat" Then
            Dim WhatPlaylist As DataGridView = Nothing


            ' Without an explicit grid, the favorites grid is used when PlayFavoritesMenuItem is
            ' checked, and the main playlist is used otherwise.
            If PlaylistFrom Is Nothing Then
                If PlayFavoritesMenuItem.Checked Then
                    WhatPlaylist = dgFavoriteList
                Else
                    WhatPlaylist = dgPlayList
                End If

            Else
                WhatPlaylist = PlaylistFrom
            End If

            ' With an explicit path, the previous row is un-highlighted, but CurrentSongIndex is
            ' left unchanged and no row is marked lime.
            If mp3Path <> "" Then
                If ValidateMp3File(mp3Path) = False Then Exit Sub
                LoadSongInfo(mp3Path, ReadMp3Name(mp3Path, "", False))
                ' The old highlight is reset only when the grid has more than one row and
                ' CurrentSongIndex is still inside it.
                If WhatPlaylist.Rows.Count > 1 And WhatPlaylist.Rows.Count > CurrentSongIndex Then
                    WhatPlaylist.Rows(CurrentSongIndex).Cells("Title").Style.ForeColor = Color.White
                End If
            Else
                ' Without a path, the song comes from the first selected row, and nothing plays if
                ' the grid is empty, has no selection or the row has an empty path.
                If WhatPlaylist.Rows.Count = 0 Then Exit Sub
                If WhatPlaylist.SelectedRows.Count = 0 Then Exit Sub
                If WhatPlaylist.SelectedRows(0).Cells("Path").Value = "" Then Exit Sub

                mp3Path = WhatPlaylist.SelectedRows(0).Cells("Path").Value

                If ValidateMp3File(mp3Path) = False Then Exit Sub

                If WhatPlaylist.SelectedRows.Count <= 0 Then
                    LabelSong.ForeColor = Color.Orange
                    LabelSong.Text = "Select a song in the playlist you want to play"
                    Exit Sub
                End If

                If WhatPlaylist.Rows.Count > 1 And WhatPlaylist.Rows.Count > CurrentSongIndex Then
                    WhatPlaylist.Rows(CurrentSongIndex).Cells("Title").Style.ForeColor = Color.White
                End If

                ' Marks the new row lime, moves the current cell to its title cell and records its
                ' index as CurrentSongIndex, which the next call uses to reset the highlight.
                WhatPlaylist.SelectedRows(0).Cells("Title").Style.ForeColor = Color.Lime
                WhatPlaylist.CurrentCell = WhatPlaylist(0, WhatPlaylist.SelectedRows(0).Index)

                CurrentSongIndex = WhatPlaylist.SelectedRows(0).Index

                Dim row As DataGridViewRow
                row = WhatPlaylist.SelectedRows(0)

                ' The song is added to the previous-songs grid only when SafeAddPrevious returns
                ' True for its path.
                If SafeAddPrevious(row.Cells("Path").Value) Then
                    dgPreviousList.Rows.Add(row.Cells(0).Value, row.Cells("Path").Value)
                End If

                LoadSongInfo(mp3Path, WhatPlaylist.SelectedRows(0).Cells("Title").Value)
                csMusicPlayer.filename = mp3Path


            End If
            csMusicPlayer.filename = mp3Path

        Else
            LabelSong.Text = lblsong.Text
        End If

        ' playMusic plays whatever csMusicPlayer.filename holds, which is the previous file on the
        ' repeat path.
        csMusicPlayer.playMusic()

        ' Long titles are cut to 53 characters plus ".. " and the remaining time. With "3:25"
        ' left, that is 53 + 3 + 6 = 62 characters.
        If lblsong.Text.Length > 53 Then
            NotifyTray.Text = lblsong.Text.Substring(0, 53) & ".. " & "(" & csMusicPlayer.formatTimeRemaining & ")"
        Else
            NotifyTray.Text = lblsong.Text & "(" & csMusicPlayer.formatTimeRemaining & ")"
        End If
        Me.Text = NotifyTray.Text
        ' Volume (both channels) and speed are reapplied from the sliders on every start.
        csMusicPlayer.leftVolume = SliderVolume.Value
        csMusicPlayer.rightVolume = SliderVolume.Value
        csMusicPlayer.playSpeed = SliderSpeed.Value

        TimerPlayback.Enabled = True
        ' The position slider's range is set from the new duration in seconds.
        SliderTime.Maximum = csMusicPlayer.durationInSec
        lblDur.Text = csMusicPlayer.formatDuration
        ' A duration longer than 5 characters, e.g. "1:02:03" compared with "59:59", gets the
        ' smaller 14-point font.
        If csMusicPlayer.formatDuration.Length > 5 Then
            lblBigPos.Font = New Font("Verdana", 14)

        Else
            lblBigPos.Font = New Font("Verdana", 16)

        End If
        ' A remaining time of 0 right after starting is reported as a song that cannot be played.
        If csMusicPlayer.timeRemainingInMS = 0 Then
            LabelSong.ForeColor = Color.Orange
            LabelSong.Text = "Cannot play song"

        End If
    End Sub

    Private Function ValidateMp3File(ByVal mp3path As String) As Boolean
        Dim info As FileInfo
        ' Two checks run in order: the file must exist and then it must be non-empty. Each failure
        ' puts a red message in the title label and returns False.
        If File.Exists(mp3path) = False Then
            LabelSong.ForeColor = Color.Red
            LabelSong.Text = "Song does not exist anymore."
            Return False
        End If

        info = New FileInfo(mp3path)
        If info.Length = 0 Then
            LabelSong.ForeColor = Color.Red
            LabelSong.Text = "Problem with music file."
            Return False
        End If
        Return True
    End Function


    Private Sub MusicSearch()

        ' Searches MusicPath for .mp3 and .wma files, passing this form as RefForm. It runs as the
        ' entry point of Mp3ThreadSearch.
        Dim fs As New FileSearch()
        fs.RefForm = Me
        fs.Search(MusicPath, "*.mp3;*.wma", Nothing)
    End Sub


    Private Sub frmMain_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        Dim docs As Array = e.Data.GetData(DataFormats.FileDrop)
        ' Only the first dropped file is added, and the playlist count is refreshed afterwards.
        If Not docs Is Nothing Then
            AddToList(docs.GetValue(0).ToString, "")
            LabelPlaylist.Text = dgPlayList.Rows.Count.ToString
        End If
    End Sub

    Private Sub frmMain_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter

        ' A drag is accepted as a copy only when it carries files.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None

        End If
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' On Error Resume Next lets each later step run even if an earlier one throws, so a
        ' failure in the settings or the thread abort does not stop the lists from being saved.
        On Error Resume Next
        My.Settings.Volume = SliderVolume.Value
        My.Settings.Speed = SliderSpeed.Value
        My.Settings.Random = PicRandom.Visible
        My.Settings.Repeat = PicRepeat.Visible
        Me.Visible = False
        ' Aborts the folder search thread if it is still running before playback stops.
        If Mp3ThreadSearch.IsAlive Then Mp3ThreadSearch.Abort()
        csMusicPlayer.stopPlay()
        TimerPlayback.Enabled = False
        ClearSongInfo()
        SaveCurrentLists()
    End Sub

    Private Sub AddNewMusic(ByVal Mp3Path As String)
        AddToList(Mp3Path, "")
        LabelPlaylist.Text = dgPlayList.Rows.Count.ToString
        ' DoEvents keeps the window responsive while files are added one after another.
        Application.DoEvents()
    End Sub

    Private Sub SearchPlaylist(ByVal SearchString As String)

        dgSearchList.Rows.Clear()

        For index As Integer = 0 To dgPlayList.Rows.Count - 1
            ' Case-insensitive substring match on titles in the main playlist. An empty search
            ' string makes InStr return 1, so every row is copied.
            If InStr(1, LCase(dgPlayList.Rows(index).Cells("Title").Value), LCase(SearchString)) > 0 Then
                dgSearchList.Rows.Add(New String() {dgPlayList.Rows(index).Cells("Title").Value, dgPlayList.Rows(index).Cells("Path").Value})
            End If

        Next
        ' The playlist count label now shows the number of matches, not the main list's size.
        LabelPlaylist.Text = dgSearchList.Rows.Count.ToString
    End Sub

    Private Sub AddFavButton(ByVal Path As String, ByVal ButtonNumber As Integer)
        ' A non-empty path to a missing file exits without changing the button or its saved
        ' setting. An empty path hides the button and clears the setting.
        If Path <> "" Then
            If Not File.Exists(Path) Then
                Exit Sub
            End If
        End If

        ' The six cases are the same except for the button and setting they use, and a number
        ' outside 1–6 does nothing. Storage1 holds the path and Storage2 holds the name from
        ' ReadMp3Name.
        Select Case ButtonNumber
            Case 1
                If Path.Trim <> "" Then
                    FavHasButton1.Visible = True
                    FavHasButton1.BringToFront()
                Else
                    FavHasButton1.Visible = False
                    FavHasButton1.SendToBack()
                End If

                FavHasButton1.Storage1 = Path
                FavHasButton1.Storage2 = ReadMp3Name(Path, "", True)
                My.Settings.Favorites1 = FavHasButton1.Storage1
            Case 2
                If Path.Trim <> "" Then
                    FavHasButton2.Visible = True
                    FavHasButton2.BringToFront()
                Else
                    FavHasButton2.Visible = False
                    FavHasButton2.SendToBack()
                End If
                FavHasButton2.Storage1 = Path
                FavHasButton2.Storage2 = ReadMp3Name(Path, "", True)
                My.Settings.Favorites2 = FavHasButton2.Storage1
            Case 3
                If Path.Trim <> "" Then
                    FavHasButton3.Visible = True
                    FavHasButton3.BringToFront()
                Else
                    FavHasButton3.Visible = False
                    FavHasButton3.SendToBack()
                End If
                FavHasButton3.Storage1 = Path
                FavHasButton3.Storage2 = ReadMp3Name(Path, "", True)
                My.Settings.Favorites3 = FavHasButton3.Storage1
            Case 4
                If Path.Trim <> "" Then
                    FavHasButton4.Visible = True
                    FavHasButton4.BringToFront()
                Else
                    FavHasButton4.Visible = False
                    FavHasButton4.SendToBack()
                End If
                FavHasButton4.Storage1 = Path
                FavHasButton4.Storage2 = ReadMp3Name(Path, "", True)
                My.Settings.Favorites4 = FavHasButton4.Storage1
            Case 5
                If Path.Trim <> "" Then
                    FavHasButton5.Visible = True
                    FavHasButton5.BringToFront()
                Else
                    FavHasButton5.Visible = False
                    FavHasButton5.SendToBack()
                End If
                FavHasButton5.Storage1 = Path
                FavHasButton5.Storage2 = ReadMp3Name(Path, "", True)
                My.Settings.Favorites5 = FavHasButton5.Storage1
            Case 6
                If Path.Trim <> "" Then
                    FavHasButton6.Visible = True
                    FavHasButton6.BringToFront()
                Else
                    FavHasButton6.Visible = False
                    FavHasButton6.SendToBack()
                End If
                FavHasButton6.Storage1 = Path
                FavHasButton6.Storage2 = ReadMp3Name(Path, "", True)
                My.Settings.Favorites6 = FavHasButton6.Storage1


        End Select
    End Sub

    Private Function GetProductVersion(ByVal assembly As System.Reflection.Assembly) _
       As String

        ' Returns the assembly's AssemblyInformationalVersion string, or an empty string when the
        ' attribute is absent.
        Dim attributes() As Object = assembly.GetCustomAttributes( _
            GetType(System.Reflection.AssemblyInformationalVersionAttribute), _
            False)

        If attributes.Length > 0 Then
            Dim attrib As System.Reflection.AssemblyInformationalVersionAttribute = _
                attributes(0)
            Return attrib.InformationalVersion
        Else
            Return String.Empty
        End If

    End Function

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The other methods look up cells by the column names "Title" and "Path". Path is hidden,
        ' and Title fills the grid's width.
        dgPlayList.Columns.Add("Title", "Title")
        dgPlayList.Columns.Add("Path", "Path")
        dgPlayList.Columns(0).Width = dgPlayList.Width
        dgPlayList.Columns(1).Visible = False
        dgPlayList.Rows.Clear()

        dgPreviousList.Columns.Add("Title", "Title")
        dgPreviousList.Columns.Add("Path", "Path")
        dgPreviousList.Columns(0).Width = dgPlayList.Width
        dgPreviousList.Columns(1).Visible = False
        dgPreviousList.Rows.Clear()


        dgSearchList.Columns.Add("Title", "Title")
        dgSearchList.Columns.Add("Path", "Path")
        dgSearchList.Columns(0).Width = dgSearchList.Width
        dgSearchList.Columns(1).Visible = False
        dgSearchList.Rows.Clear()

        dgFavoriteList.Columns.Add("Title", "Title")
        dgFavoriteList.Columns.Add("Path", "Path")
        dgFavoriteList.Columns(0).Width = dgSearchList.Width
        dgFavoriteList.Columns(1).Visible = False
        dgFavoriteList.Rows.Clear()

        dgSearchList.Visible = False
        dgPreviousList.Visible = False
        dgFavoriteList.Visible = False

        Me.AllowDrop = True

        ' The search thread is only created here, and nothing in this file starts it. FormClosing
        ' checks IsAlive before aborting it.
        Mp3ThreadSearch = New Thread(AddressOf MusicSearch)

        ' Command-line handling runs before the settings are restored.
        ParameterOption()

        StartupOptions()
        Application.DoEvents()
        ' The form is made fully opaque only after startup work is done.
        Me.Opacity = 100
    End Sub

    Private Sub StartupOptions()
        ClearSongInfo()

        ' A saved value of 0 counts as unset, so the volume defaults to 500 and the speed to 1000.
        If My.Settings.Volume = 0 Then
            SliderVolume.Value = 500
        Else : SliderVolume.Value = My.Settings.Volume
        End If

        If My.Settings.Speed = 0 Then
            SliderSpeed.Value = 1000
        Else : SliderSpeed.Value = My.Settings.Speed
        End If
        SliderTime.Value = 0
        LabelSong.Text = "TALARa MP3 Player"
        NotifyTray.Icon = My.Resources.MainIcon

        TogglePlaylists(True)

        AddFavButton(My.Settings.Favorites1, 1)
        AddFavButton(My.Settings.Favorites2, 2)
        AddFavButton(My.Settings.Favorites3, 3)
        AddFavButton(My.Settings.Favorites4, 4)
        AddFavButton(My.Settings.Favorites5, 5)
        AddFavButton(My.Settings.Favorites6, 6)
        PicRandom.Visible = My.Settings.Random
        PicRepeat.Visible = My.Settings.Repeat

        CBAutoPlay.Checked = My.Settings.AutoPlay
        CBFolderLoad.Checked = My.Settings.AutoFolderLoad
        CBFolderWatch.Checked = My.Settings.FolderWatch
        CBOnTop.Checked = My.Settings.PlayerOnTop
        Me.TopMost = CBOnTop.Checked

        If My.Settings.AutoFolder = "" Then
            LblFolder.Text = "None"
        Else
            LblFolder.Text = My.Settings.AutoFolder
        End If

        If My.Settings.FolderWatchPath = "" Then
            lblFolderWatch.Text = "None"
        Else
            lblFolderWatch.Text = My.Settings.FolderWatchPath
        End If
        ' The folder watch starts only when its checkbox is checked and a real path is stored.
        If CBFolderWatch.Checked And (lblFolderWatch.Text <> "" And lblFolderWatch.Text <> "None") Then StartFileWatch(My.Settings.FolderWatchPath)

        Application.DoEvents()

        ' With auto folder loading on, TimerStartup is enabled and the saved lists are not loaded.
        ' Otherwise favorites load first, then the main list, followed by an optional random pick
        ' and autoplay through ButtonForward_MouseUp.
        If CBFolderLoad.Checked And (LblFolder.Text <> "" And LblFolder.Text <> "None") Then
            TimerStartup.Enabled = True
        Else
            LoadStartupList(Application.StartupPath & "\favorite.tal", dgFavoriteList)
            LoadStartupList(Application.StartupPath & "\main.tal", dgPlayList)
            If PicRandom.Visible Then MovePlayIndex("RandomNext")
            If CBAutoPlay.Checked Then ButtonForward_MouseUp(Nothing, Nothing)

        End If
        ' StartupLoad is set only after all startup steps have run.
        StartupLoad = True
    End Sub

    Private Sub ParameterOption()
        ' Command() is empty when no arguments were given. When there are arguments, args(0) is
        ' the executable and args(1) is the first argument, and "+N" starts the app hidden with
        ' only the tray icon shown.
        If Command() = "" Then Exit Sub

        Dim args() As String = System.Environment.GetCommandLineArgs

        If args(1) = "+N" Then
            Me.Visible = False
            Me.Hide()
            NotifyTray.Visible = True
        Else
            Me.Visible = True
        End If
    End Sub

    Private Sub StartFileWatch(ByVal Path As String)

        Try
            ' The lowercase "none" disposes the current watcher, and a directory that does not
            ' exist leaves it unchanged.
            If Path = "none" Then
                FileListener.Dispose()
                Exit Sub
            End If
            If Not Directory.Exists(Path) Then
                Exit Sub
            End If

            ' Watches the folder and its subfolders, and raises NewWatchFile for each created
            ' file. Any exception during setup is ignored.
            FileListener = New System.IO.FileSystemWatcher
            FileListener.Path = Path
            FileListener.IncludeSubdirectories = True
            AddHandler FileListener.Created, AddressOf NewWatchFile
            FileListener.EnableRaisingEvents = True
        Catch ex As Exception

        End Try
    End Sub


End Class
