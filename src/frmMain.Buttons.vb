' Event handlers for the player's main form. They run the playlist grids, the search box, the six
' favorite slots, the transport and mode pictures, the option checkboxes and folder choosers,
' playlist loading and saving, the tab menu, and sending songs to the Recycle Bin. Four grids
' share one area: dgPlayList, dgSearchList, dgFavoriteList and dgPreviousList. TogglePlaylists and
' the tab handlers show one grid and hide the others, and LabelPlaylist shows that grid's row
' count. Many handlers pick their grid by testing Visible. Random mode is never stored as a flag;
' handlers read it from PicRandom.Visible before they ask MovePlayIndex for "Next", "Back",
' "RandomNext" or "Repeat". TimerPlayback is turned off by Stop and back on by resuming from
' pause.
Imports SeVeN_Mp3_Player.csMusicLibrary
Imports HundredMilesSoftware.UltraID3Lib
Imports System.IO
Imports System.Text

Partial Public Class frmMain
    Inherits Form


    Private Sub MusicPlaylist_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles dgPlayList.RowsRemoved, dgFavoriteList.RowsRemoved

        ' Removals at or after the current song leave CurrentSongIndex alone; otherwise only the
        ' removed rows before it count, so it never falls below the first removed row.
        If e.RowIndex < CurrentSongIndex Then

            ' Worked example: with CurrentSongIndex 5, removing 3 rows at index 1 subtracts Min(3,
            ' 4) = 3, which gives 2. Removing 10 rows at index 2 subtracts Min(10, 3) = 3, which
            ' also gives 2, the first removed row.
            CurrentSongIndex -= Math.Min(e.RowCount, CurrentSongIndex - e.RowIndex)

        End If

        ' The sender is an Object, so Rows is reached by late binding. The label takes the count
        ' of whichever of the two grids raised the event, even when another grid is the one on
        ' screen.
        LabelPlaylist.Text = sender.Rows.Count

    End Sub

    'Eliminamos el error
    'Cuando presionas enter en el TextBoxSearch
    Private Sub TextBoxSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxSearch.KeyPress
        ' Keys.Escape has the value 27, the same as the ESC character code, so comparing it with
        ' Asc of the typed character works.
        If Asc(e.KeyChar) = Keys.Escape Then
            ' Clearing the text raises TextChanged, which sees empty text and brings back the main
            ' grid.
            TextBoxSearch.Clear()
            e.Handled = True
        End If

        ' Keys.Enter has the value 13, the carriage-return code. Marking the key handled keeps the
        ' character out of the box.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
        End If
    End Sub


    'Actives la busqueda de MP3
    Private Sub TextBoxSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxSearch.TextChanged
        ' Text made only of spaces counts as empty, so it ends the search instead of running one.
        If TextBoxSearch.Text.Trim = "" Then
            TogglePlaylists(True)
            Exit Sub
        End If


        ' The search grid is shown before it is filled. Every change to the text runs the search
        ' again, and it gets the untrimmed text.
        TogglePlaylists(False)
        SearchPlaylist(TextBoxSearch.Text)
    End Sub

#Region "Addfav" ' FavHasButton1

    ''' <summary>
    ''' A left click plays the path stored in Storage1. Any other mouse button calls AddFavButton
    ''' with an empty path for the same slot. The six FavHasButton handlers differ only in the
    ''' slot number.
    ''' </summary>
    Private Sub FavHasButton1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FavHasButton1.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The slot's stored path goes to PlaySong with an empty name and Nothing as the third
            ' argument.
            PlaySong(FavHasButton1.Storage1, "", Nothing)
        Else
            AddFavButton("", 1)
        End If
    End Sub

    Private Sub FavHasButton2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FavHasButton2.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            PlaySong(FavHasButton2.Storage1, "", Nothing)
        Else
            AddFavButton("", 2)
        End If
    End Sub

    Private Sub FavHasButton3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FavHasButton3.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            PlaySong(FavHasButton3.Storage1, "", Nothing)
        Else
            AddFavButton("", 3)
        End If
    End Sub

    Private Sub FavHasButton4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FavHasButton4.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            PlaySong(FavHasButton4.Storage1, "", Nothing)
        Else
            AddFavButton("", 4)
        End If
    End Sub

    Private Sub FavHasButton5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FavHasButton5.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            PlaySong(FavHasButton5.Storage1, "", Nothing)
        Else
            AddFavButton("", 5)
        End If
    End Sub

    Private Sub FavHasButton6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FavHasButton6.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            PlaySong(FavHasButton6.Storage1, "", Nothing)
        Else
            AddFavButton("", 6)
        End If

    End Sub

#End Region

#Region "Favlist"

    ''' <summary>
    ''' The path comes from the main grid when it is visible and otherwise from the search grid,
    ''' and the guard tests the selection of that grid. All six FavButton handlers differ only
    ''' in the slot number, 1 to 6.
    ''' </summary>
    Private Sub FavButton1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FavButton1.MouseUp
        ' The guard tests the same grid that the branch below reads, so SelectedRows(0) is never
        ' taken from an empty selection.
        If If(dgPlayList.Visible, dgPlayList, dgSearchList).SelectedRows.Count = 0 Then
            Exit Sub
        End If

        ' When the favorites or history grid is on screen, dgPlayList is hidden, so this branch
        ' reads the search grid's selection instead.
        If dgPlayList.Visible = True Then
            AddFavButton(dgPlayList.SelectedRows(0).Cells("Path").Value, 1)
        Else
            AddFavButton(dgSearchList.SelectedRows(0).Cells("Path").Value, 1)
        End If

    End Sub


    Private Sub FavButton2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FavButton2.MouseUp
        If If(dgPlayList.Visible, dgPlayList, dgSearchList).SelectedRows.Count = 0 Then
            Exit Sub
        End If

        If dgPlayList.Visible = True Then
            AddFavButton(dgPlayList.SelectedRows(0).Cells("Path").Value, 2)
        Else
            AddFavButton(dgSearchList.SelectedRows(0).Cells("Path").Value, 2)
        End If

    End Sub

    Private Sub FavButton3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FavButton3.MouseUp
        If If(dgPlayList.Visible, dgPlayList, dgSearchList).SelectedRows.Count = 0 Then
            Exit Sub
        End If

        If dgPlayList.Visible = True Then
            AddFavButton(dgPlayList.SelectedRows(0).Cells("Path").Value, 3)
        Else
            AddFavButton(dgSearchList.SelectedRows(0).Cells("Path").Value, 3)
        End If

    End Sub

    Private Sub FavButton4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FavButton4.MouseUp
        If If(dgPlayList.Visible, dgPlayList, dgSearchList).SelectedRows.Count = 0 Then
            Exit Sub
        End If

        If dgPlayList.Visible = True Then
            AddFavButton(dgPlayList.SelectedRows(0).Cells("Path").Value, 4)
        Else
            AddFavButton(dgSearchList.SelectedRows(0).Cells("Path").Value, 4)
        End If

    End Sub

    Private Sub FavButton5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FavButton5.MouseUp
        If If(dgPlayList.Visible, dgPlayList, dgSearchList).SelectedRows.Count = 0 Then
            Exit Sub
        End If

        If dgPlayList.Visible = True Then
            AddFavButton(dgPlayList.SelectedRows(0).Cells("Path").Value, 5)
        Else
            AddFavButton(dgSearchList.SelectedRows(0).Cells("Path").Value, 5)
        End If

    End Sub

    Private Sub FavButton6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FavButton6.MouseUp
        If If(dgPlayList.Visible, dgPlayList, dgSearchList).SelectedRows.Count = 0 Then
            Exit Sub
        End If

        If dgPlayList.Visible = True Then
            AddFavButton(dgPlayList.SelectedRows(0).Cells("Path").Value, 6)
        Else
            AddFavButton(dgSearchList.SelectedRows(0).Cells("Path").Value, 6)
        End If

    End Sub
#End Region

    ''' <summary>
    ''' True shows the main grid and False shows the search grid. The favorites and history grids
    ''' are hidden in both cases.
    ''' </summary>
    Private Sub TogglePlaylists(ByVal MainVisible As Boolean)
        If MainVisible Then

            dgPlayList.Visible = True
            dgSearchList.Visible = False
            dgFavoriteList.Visible = False
            dgPreviousList.Visible = False

            ' The Integer row count is converted to text when it is assigned.
            LabelPlaylist.Text = dgPlayList.Rows.Count

            lblListName.Text = "Main"
        Else

            dgSearchList.Visible = True
            dgPlayList.Visible = False
            dgFavoriteList.Visible = False
            dgPreviousList.Visible = False

            LabelPlaylist.Text = dgSearchList.Rows.Count

            lblListName.Text = "Search"
        End If
    End Sub

#Region "ButtonFunctionality"
    '###################################################################
    '
    'MP3 Player buttons
    '
    '###################################################################

    Private Sub ButtonBack_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonBack.MouseUp

        ' In random mode Back does not go backward; it moves to a random next song, the same as
        ' Forward. In both branches PlaySong is called with empty arguments before the index
        ' moves, so only the move command differs.
        If PicRandom.Visible = True Then
            PlaySong("", "", Nothing)
            MovePlayIndex("RandomNext")
        Else
            PlaySong("", "", Nothing)
            MovePlayIndex("Back")
        End If


    End Sub


    Private Sub ButtonForward_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonForward.MouseUp
        ' Same order as ButtonBack: PlaySong with empty arguments first, then the move chosen by
        ' random mode.
        If PicRandom.Visible = True Then
            PlaySong("", "", Nothing)
            MovePlayIndex("RandomNext")
        Else
            PlaySong("", "", Nothing)
            MovePlayIndex("Next")
        End If


    End Sub

    Private Sub ButtonPause_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonPause.MouseUp
        ' currentStatus must be at least six characters long, because Substring(0, 6) throws on
        ' anything shorter. Only its first six characters are compared.
        If csMusicPlayer.currentStatus.Substring(0, 6) <> "paused" Then
            ' Toggle buttons
            PicPause.Visible = True
            ' Pausing leaves TimerPlayback running; only Stop turns it off.
            PicPlay.Visible = False
            ' Set app flag
            Pause = True
            ' Pause music
            csMusicPlayer.pausePlay()
        Else
            ' Toggle buttons
            Pause = False
            PicPause.Visible = False
            PicPlay.Visible = True
            ' Resume music
            csMusicPlayer.resumePlay()
            ' Resuming turns TimerPlayback back on, since Stop turns it off.
            TimerPlayback.Enabled = True
        End If
    End Sub

    Private Sub ButtonStop_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonStop.MouseUp
        ' Toggle buttons
        csMusicPlayer.stopPlay()

        ' Stop shows PicStop and hides both PicPlay and PicPause, so none of the play or pause
        ' pictures stay lit.
        PicStop.Visible = True
        PicPlay.Visible = False
        PicPause.Visible = False
        ' ProgressBar song position
        lblBigPos.Text = "0:00"

        ' Lime is the color the grid mouse-leave handlers restore when they find the title red.
        LabelSong.ForeColor = Color.Lime
        ' Song position counter
        lblPos.Text = "0:00 / 0:00"
        ' Stop resets the icon to state 0 and turns off TimerPlayback, which Play and Pause later
        ' turn back on.
        IconChange(0)
        TimerPlayback.Enabled = False
    End Sub

    Private Sub ButtonPlay_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonPlay.MouseUp
        ' The same six-character test as ButtonPause, with the same rule on the length of
        ' currentStatus.
        If csMusicPlayer.currentStatus.Substring(0, 6) = "paused" Then
            ' Toggle buttons
            Pause = False
            PicPause.Visible = False
            PicPlay.Visible = True
            ' Resume music
            csMusicPlayer.resumePlay()
            TimerPlayback.Enabled = True
        Else

            ' When the player is not paused, including after Stop, Play goes through MovePlayIndex
            ' with "Repeat" rather than resuming. The Pause flag is left as it was.
            MovePlayIndex("Repeat")

        End If
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        csMusicPlayer.playMusic()

    End Sub

    'Close the Player Form
    Private Sub ButtonClose_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonClose.MouseUp
        Me.Close()
    End Sub

    'Minimize the Player Form
    Private Sub ButtonMinimize_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonMinimize.MouseUp
        Me.WindowState = FormWindowState.Minimized
    End Sub

    'Hide the Player Form
    Private Sub ButtonTray_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonTray.MouseUp
        ' Hiding the form and showing the tray icon is reversed by a left click on the icon in
        ' NotifyTray_MouseDown.
        Me.Visible = False
        NotifyTray.Visible = True
    End Sub

    ' Clicking on ProgressBar label
    Private Sub lblBigPos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBigPos.Click
        ' Passes on the same sender and event arguments, so a click on the large position label
        ' behaves like a click on lblPos.
        lblPos_Click(sender, e)
    End Sub

    ' Clicking on Song Title label
    Private Sub LabelSong_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelSong.MouseDown
        ' Hides the title label and gives an empty TxtSong the focus, so the next keystrokes go to
        ' TxtSong.
        LabelSong.Visible = False
        TxtSong.Text = ""
        TxtSong.Focus()
    End Sub

    ' Activating RANDOM MODE
    Private Sub PicRandom_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicRandom.MouseDown
        ' The other handlers treat PicRandom.Visible = True as random mode on. After this click
        ' they take their non-random branch.
        PicNoRandom.Visible = True
        PicRandom.Visible = False
    End Sub

    ' Activating REPEAT MODE
    Private Sub PicRepeat_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicRepeat.MouseDown
        ' No handler in this file reads the repeat pictures; this only swaps which one shows.
        PicNoRepeat.Visible = True
        PicRepeat.Visible = False
    End Sub

    ' Deactivating RANDOM MODE
    Private Sub PicNoRandom_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicNoRandom.MouseDown
        ' Makes PicRandom.Visible True again, which Back, Forward, LblNextSong and TimerStartup
        ' read as random mode.
        PicRandom.Visible = True
        PicNoRandom.Visible = False
    End Sub

    ' Deactivating REPEAT MODE
    Private Sub PicNoRepeat_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicNoRepeat.MouseDown
        PicNoRepeat.Visible = False
        PicRepeat.Visible = True
    End Sub

    ' MUTE Icon
    Private Sub PicMute_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicMute.MouseDown
        ' Unmuting is a MouseDown on PicMute, while muting is a MouseUp on PicSound.
        PicSound.Visible = True
        PicMute.Visible = False
        ' Activate SOUND
        csMusicPlayer.muteSoundOutput = False
    End Sub

    ' Sound icon
    Private Sub PicSound_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicSound.MouseUp
        PicMute.Visible = True
        PicSound.Visible = False
        csMusicPlayer.muteSoundOutput = True
    End Sub

#End Region

    Private Sub dgSearchList_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgSearchList.CellMouseLeave

        ' A red title is put back to lime, and its text is taken again from lblsong.
        If LabelSong.ForeColor = Color.Red Then
            LabelSong.ForeColor = Color.Lime
            LabelSong.Text = lblsong.Text
        End If
    End Sub

    Private Sub dgPlayList_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgPlayList.CellMouseLeave

        ' Same restore as the search grid's handler, here for the main grid.
        If LabelSong.ForeColor = Color.Red Then
            LabelSong.ForeColor = Color.Lime
            LabelSong.Text = lblsong.Text
        End If
    End Sub

#Region "FormFunctionality"
    '###################################################################
    '
    'Form buttons
    '
    '###################################################################

    ' Clicking on System Tray icon
    Private Sub NotifyTray_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyTray.MouseDown
        ' Only the left button brings the form back; other buttons leave it hidden in the tray.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.NotifyTray.Visible = False
            Me.Visible = True
        End If
    End Sub

    Private Sub CBFolderLoad_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBFolderLoad.CheckedChanged
        ' TimerStartup reads the checkbox itself, not this setting.
        My.Settings.AutoFolderLoad = CBFolderLoad.Checked
    End Sub


    Private Sub CBAutoPlay_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBAutoPlay.CheckedChanged
        My.Settings.AutoPlay = CBAutoPlay.Checked
    End Sub

    Private Sub CBOnTop_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBOnTop.CheckedChanged
        My.Settings.PlayerOnTop = CBOnTop.Checked
        ' The setting is stored and also applied to the form at once.
        Me.TopMost = CBOnTop.Checked
    End Sub

    Private Sub CBFolderWatch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBFolderWatch.CheckedChanged
        My.Settings.FolderWatch = CBFolderWatch.Checked

        If CBFolderWatch.Checked Then
            ' When watching is turned on, the watcher starts with the stored watch folder. When it
            ' is turned off, it gets the literal "none" instead of a folder.
            StartFileWatch(My.Settings.FolderWatchPath)
        Else
            StartFileWatch("none")
        End If
    End Sub

    Private Sub TimerStartup_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerStartup.Tick
        ' StartupLoad is cleared on the first tick, so the automatic folder load runs once however
        ' long the timer keeps ticking.
        If StartupLoad Then
            If CBFolderLoad.Checked Then

                ' The automatic folder is skipped while its label shows "None" or is empty.
                If LblFolder.Text <> "None" And LblFolder.Text <> "" Then
                    EngageMp3Search(LblFolder.Text)
                End If
            End If

            StartupLoad = False
        End If

        ' Without autoplay the timer stops after its first tick.
        If CBAutoPlay.Checked = False Then
            TimerStartup.Enabled = False
        Else
            ' With autoplay the timer keeps ticking until the list holds more than 100 rows. At 80
            ' rows it waits; at 101 it stops and starts playback. LabelPlaylist's text must parse
            ' as an integer here.
            If Convert.ToInt32(LabelPlaylist.Text) > 100 Then
                TimerStartup.Enabled = False

                If PicRandom.Visible = True Then
                    MovePlayIndex("RandomNext")
                Else
                    MovePlayIndex("Next")
                End If

                ' ButtonForward_MouseUp ignores its arguments, so Nothing is accepted. It calls
                ' PlaySong and moves the index again, so autoplay makes two moves: one above and
                ' one there.
                Call ButtonForward_MouseUp(Nothing, Nothing)

            End If
        End If


    End Sub

    Private Sub AddToList(ByVal Mp3Path As String, Optional ByVal Mp3Name As String = "")
        ' The name given by the caller, which may be empty, is passed to ReadMp3Name, and what
        ' comes back becomes the row title.
        Mp3Name = ReadMp3Name(Mp3Path, Mp3Name, False)
        ' The row is added as {title, path}, so the grid's first column holds the title and the
        ' second holds the path.
        dgPlayList.Rows.Add(New String() {Mp3Name, Mp3Path})
        ' The tooltip goes on the title cell of the last row, which is the row just added.
        dgPlayList.Rows(dgPlayList.Rows.Count - 1).Cells(0).ToolTipText = Mp3Name & vbNewLine & Mp3Path
    End Sub

    Private Sub ButtonSave_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonSave.MouseUp

        Dim ctlSaveFileDialog As New SaveFileDialog
        ' colListToSave is a Visual Basic Collection. It is built fresh on each click, so two
        ' saves never mix their entries.
        Dim colListToSave As New Collection
        Dim intCount As Integer = 0
        With ctlSaveFileDialog
            .Filter = "TAL Playlist (*.tal)|*.tal|M3U Playlist (*.m3u)|*.m3u"
        End With

        Select Case ctlSaveFileDialog.ShowDialog
            Case Windows.Forms.DialogResult.OK
                ' Both extension checks ignore case. A file name ending in neither suffix
                ' saves nothing. Only the main grid is saved, whichever list is on screen.
                If ctlSaveFileDialog.FileName.EndsWith(".m3u", StringComparison.OrdinalIgnoreCase) Then
                    For intCount = 0 To dgPlayList.RowCount - 1
                        colListToSave.Add(dgPlayList.Rows.Item(intCount).Cells.Item("Path").Value)
                    Next
                    ' An .m3u file gets only the Path column, one entry per row of the main grid.
                    savePlaylist(ctlSaveFileDialog.FileName, colListToSave)
                End If
                If ctlSaveFileDialog.FileName.EndsWith(".tal", StringComparison.OrdinalIgnoreCase) Then
                    For intCount = 0 To dgPlayList.RowCount - 1
                        ' Each .tal entry is "Title,Path". The loaders take the path from the
                        ' first comma that is followed by a drive, a share or the root.
                        colListToSave.Add(dgPlayList.Rows.Item(intCount).Cells.Item("Title").Value & "," & dgPlayList.Rows.Item(intCount).Cells.Item("Path").Value)
                    Next
                    savePlaylist(ctlSaveFileDialog.FileName, colListToSave)
                End If
                intCount = 0
            Case Else
                intCount = 0
        End Select
        ctlSaveFileDialog.Dispose()
        colListToSave = Nothing
    End Sub

    Private Sub ButtonAdd_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAdd.MouseEnter
        ' The Add panel is hidden again when the mouse enters the form or any grid, in the
        ' ShowHideControls handlers.
        PanelAdd.Visible = True
    End Sub
#Region "PanelOptions"
    Private Sub ButtonSetup_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonSetup.MouseUp
        ' Each click flips the options panel; LblOptionsClose only hides it.
        If PanelOptions.Visible = False Then
            PanelOptions.Visible = True
        Else
            PanelOptions.Visible = False
        End If
    End Sub

    Private Sub LblAutoFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblAutoFolder.Click
        Dim szFolder As String

        ' The dialog is shared, so after a cancel SelectedPath can still hold another
        ' chooser's folder.
        If FolderDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        If FolderDialog.SelectedPath = "" Then
            Exit Sub
        End If

        szFolder = FolderDialog.SelectedPath
        ' The chosen folder is stored in the settings and shown in LblFolder, which TimerStartup
        ' reads for the startup load.
        My.Settings.AutoFolder = szFolder

        LblFolder.Text = szFolder
    End Sub

    Private Sub LblWatchFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblWatchFolder.Click
        Dim szFolder As String

        If FolderDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        If FolderDialog.SelectedPath = "" Then
            Exit Sub
        End If

        szFolder = FolderDialog.SelectedPath
        ' The watch folder is always stored. The watcher restarts on it at once only when watching
        ' is already on; otherwise CBFolderWatch_CheckedChanged reads the stored path later.
        My.Settings.FolderWatchPath = szFolder

        lblFolderWatch.Text = szFolder

        If CBFolderWatch.Checked Then
            StartFileWatch(szFolder)
        End If

    End Sub
#End Region

#Region "ShowHideControls"
    ' Hide "Add" bar when mouse leaves Panel

    Private Sub PanelAdd_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PanelAdd.Visible = False
    End Sub

    Private Sub frmMain_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        PanelAdd.Visible = False
    End Sub

    Private Sub dgPlayList_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgPlayList.MouseEnter, dgFavoriteList.MouseEnter
        PanelAdd.Visible = False
    End Sub

    Private Sub dgSearchList_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgSearchList.MouseEnter
        PanelAdd.Visible = False
    End Sub
#End Region

#Region "Browse Options"
    Private Sub ButtonFolder_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonFolder.MouseUp
        Dim szFolder As String

        Try
            ' FolderDialog is shared with the other folder choosers, and this description stays on
            ' it when they open it.
            FolderDialog.Description = "Select the directory where you would like to search for music to add to the playlist."

            ' The dialog's result is not checked. A cancel is detected only by SelectedPath being
            ' empty.
            FolderDialog.ShowDialog()
            If FolderDialog.SelectedPath = "" Then
                Exit Sub
            End If

            szFolder = FolderDialog.SelectedPath
            ' Clearing SelectedPath after use is what lets a later cancel here leave it empty and
            ' exit at the check above.
            FolderDialog.SelectedPath = ""


            EngageMp3Search(szFolder)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    Private Sub ButtonSong_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonSong.MouseUp
        Dim colMusicPath As New Microsoft.VisualBasic.Collection
        Dim szFileName As String
        Dim ctlOpenFileDialog As New OpenFileDialog
        Dim ctlDialogResult As DialogResult = Nothing
        Dim intCount As Integer = 0
        Try

            With ctlOpenFileDialog
                .Filter = "Supported Music Files (*.mp3, *.wav, *.wma)|*.mp3;*.wav;*.wma;*.cda|Playlists (*.tal, *.m3u)|*.tal;*.m3u|All Files (*.*)|*.*"
                ctlDialogResult = .ShowDialog
                ' Only Cancel stops here, which includes closing the dialog with its close box.
                ' Any other result goes on to load the chosen file.
                If ctlDialogResult = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                End If
                If ctlOpenFileDialog.FileName.EndsWith(".m3u", StringComparison.OrdinalIgnoreCase) Then
                    ' Clearing the main grid raises RowsRemoved, which adjusts CurrentSongIndex
                    ' before the playlist is loaded.
                    dgPlayList.Rows.Clear()
                    LabelPlaylist.Text = "Searching.."
                    ' openPlaylist returns a Visual Basic Collection, which is 1-based; this is
                    ' why the loop reads item intCount + 1.
                    colMusicPath = openPlaylist(ctlOpenFileDialog.FileName)
                    If colMusicPath.Count = 0 Then
                        ctlOpenFileDialog.Dispose()
                        colMusicPath = Nothing
                        intCount = 0
                        Me.DialogResult = Windows.Forms.DialogResult.None
                        Exit Sub
                    End If
                    For intCount = 0 To colMusicPath.Count - 1
                        ' Each path is read once here to drop entries whose name comes back empty,
                        ' and AddToList then reads it again.
                        szFileName = ReadMp3Name(colMusicPath(intCount + 1).ToString, "", False)
                        If szFileName <> "" Then
                            AddToList(colMusicPath(intCount + 1).ToString)
                            LabelPlaylist.Text = dgPlayList.Rows.Count
                            ' DoEvents lets the label repaint and the form keep answering while a
                            ' long list loads. Other handlers can run in the middle of the load.
                            Application.DoEvents()
                        End If
                    Next
                Else
                    If ctlOpenFileDialog.FileName.EndsWith(".tal", StringComparison.OrdinalIgnoreCase) Then
                        dgPlayList.Rows.Clear()
                        LabelPlaylist.Text = "Searching.."
                        colMusicPath = openPlaylist(ctlOpenFileDialog.FileName)
                        If colMusicPath.Count = 0 Then
                            ctlOpenFileDialog.Dispose()
                            colMusicPath = Nothing
                            intCount = 0
                            Me.DialogResult = Windows.Forms.DialogResult.None
                            Exit Sub
                        End If
                        For intCount = 0 To colMusicPath.Count - 1
                            ' Titles and file names may hold commas, so the path starts at the
                            ' first comma that is followed by a drive, a share or the root.
                            Dim szMatch As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(colMusicPath(intCount + 1).ToString, "^(.*?),((?:[A-Za-z]:\\|\\\\|/).*)$")
                            Dim szSplit As Array = {szMatch.Groups(1).Value, szMatch.Groups(2).Value}
                            ' A line that does not match leaves both groups empty, so it is
                            ' skipped.
                            If szSplit(1) <> "" Then
                                ' The title saved in the .tal file goes to ReadMp3Name as the name
                                ' to use for the row.
                                AddToList(szSplit(1), szSplit(0))
                                LabelPlaylist.Text = dgPlayList.Rows.Count
                                Application.DoEvents()
                            End If
                        Next
                    Else
                        ' Every other choice is added as a single song.
                        AddToList(ctlOpenFileDialog.FileName)
                        LabelPlaylist.Text = dgPlayList.Rows.Count
                    End If
                End If
                ctlOpenFileDialog.Dispose()
                colMusicPath = Nothing
                intCount = 0
                Me.DialogResult = Windows.Forms.DialogResult.None
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
#End Region


#End Region

#Region "Searchlimit"


    Private Sub LblOptionsClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblOptionsClose.Click
        PanelOptions.Visible = False
    End Sub

    ' Label Forward visible
    Private Sub dgPlayList_RowEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgPlayList.RowEnter
        ' The leading space pads the text. RowEnter fires whenever a row becomes current, by mouse
        ' or keyboard, so the label follows the selection.
        LblNextSong.Text = " " & dgPlayList.Rows(e.RowIndex).Cells(0).Value
    End Sub

    Private Sub LblNextSong_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblNextSong.MouseUp
        ' Random mode ignores which button was pressed. Otherwise the left button moves forward
        ' and any other button moves back. Unlike the Back and Forward buttons, this path makes no
        ' PlaySong call before the move.
        If PicRandom.Visible Then
            MovePlayIndex("RandomNext")
        Else
            If e.Button = Windows.Forms.MouseButtons.Left Then
                MovePlayIndex("Next")
            Else
                MovePlayIndex("Back")
            End If
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        csMusicPlayer.BassVolume = 1

    End Sub

    ''' <summary>
    ''' Returns -1 after a message when the file does not exist. Otherwise it returns 0 whatever
    ''' SHFileOperation reports, and a thrown exception is only shown in a message.
    ''' </summary>
    Public Function Recycle(ByRef sPath As String) As Integer
        Dim struct As SHFILEOPSTRUCT


        If Not File.Exists(sPath) Then
            MsgBox("Could not find " & sPath & "." & vbNewLine & "Please verify the path.")
            Return -1
        End If


        'looks good--populate the struct
        struct.wFunc = FO_DELETE
        ' SHFileOperation expects pFrom as a list ended by two nulls. The added vbNullChar, plus
        ' the null added when the string is marshaled, ends the single-path list.
        struct.pFrom = sPath & vbNullChar
        struct.pTo = vbNullChar
        ' FO_DELETE with FOF_ALLOWUNDO sends the file to the Recycle Bin rather than deleting it.
        ' FOF_NOCONFIRMATION stops the shell's prompt, since DeleteSongMenuItem_Click asks first.
        struct.fFlags = FOF_ALLOWUNDO Or FOF_NOCONFIRMATION
        struct.lpszProgressTitle = "Sending song '" & sPath & "' to the Recycle Bin"

        'ok now make the call
        Try
            SHFileOperation(struct)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        Return 0




    End Function

    ''' <summary>
    ''' Returns False only when the last history row already has this path. This blocks a repeat of
    ''' the song just before it but not later repeats: after A, adding A gives False, while after A,
    ''' B adding A gives True.
    ''' </summary>
    Private Function SafeAddPrevious(ByVal Path As String) As Boolean
        If dgPreviousList.Rows.Count = 0 Then
            Return True
        End If

        If dgPreviousList.Rows(dgPreviousList.Rows.Count - 1).Cells("Path").Value = Path Then
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub DeleteSongMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteSongMenuItem.Click

        Dim row As Windows.Forms.DataGridViewRow
        Dim cell As Windows.Forms.DataGridViewCell
        Dim rows As Windows.Forms.DataGridViewSelectedRowCollection = Nothing
        Dim strb As StringBuilder

        ' The later checks win, but only one grid is on screen. The favorites grid is never
        ' chosen, so when it is shown rows stays Nothing and the handler exits.
        If dgPlayList.Visible Then
            rows = dgPlayList.SelectedRows
        End If

        If dgPreviousList.Visible Then
            rows = dgPreviousList.SelectedRows
        End If

        If dgSearchList.Visible Then
            rows = dgSearchList.SelectedRows
        End If

        If rows Is Nothing OrElse rows.Count = 0 Then
            Exit Sub
        End If

        strb = New StringBuilder

        strb.Append("You sure you want to send the selected Song(s) to the Recycling Bin?" & vbNewLine & vbNewLine)

        ' The confirmation lists the title of each selected row, one per line.
        For Each row In rows
            strb.Append("   " & row.Cells("Title").Value & vbNewLine)
        Next row

        If MessageBox.Show(strb.ToString(), "Delete Song(s)?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            For Each row In rows
                cell = row.Cells("Path")
                ' Recycle's result is ignored, so the row is removed even when the file was not
                ' found.
                Recycle(cell.Value)

                If dgPlayList.Visible Then
                    ' Removing a row from the main grid raises RowsRemoved, which keeps
                    ' CurrentSongIndex pointing at the same song.
                    dgPlayList.Rows.Remove(row)
                End If

                If dgPreviousList.Visible Then
                    dgPreviousList.Rows.Remove(row)
                End If

                If dgSearchList.Visible Then
                    dgSearchList.Rows.Remove(row)
                End If
            Next row
        End If

    End Sub

#Region "Tabs"

    Private Sub PreviousMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviousMenuItem.Click
        ' Shows the history grid only, and sets the count label from that grid's rows.
        lblListName.Text = "History"
        dgPlayList.Visible = False
        dgSearchList.Visible = False
        dgPreviousList.Visible = True
        dgFavoriteList.Visible = False

        LabelPlaylist.Text = dgPreviousList.Rows.Count
    End Sub

    Private Sub FavoritesMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FavoritesMenuItem.Click
        ' Shows the favorites grid only. The delete menu does nothing while this grid is on
        ' screen.
        lblListName.Text = "Favorite"

        dgPlayList.Visible = False
        dgSearchList.Visible = False
        dgPreviousList.Visible = False
        dgFavoriteList.Visible = True

        LabelPlaylist.Text = dgFavoriteList.Rows.Count
    End Sub

    Private Sub MainMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainMenuItem.Click
        ' Does the same as TogglePlaylists(True), but leaves the search text in place.
        lblListName.Text = "Main"

        dgPlayList.Visible = True
        dgSearchList.Visible = False
        dgPreviousList.Visible = False
        dgFavoriteList.Visible = False

        LabelPlaylist.Text = dgPlayList.Rows.Count
    End Sub

#End Region

#End Region


End Class
