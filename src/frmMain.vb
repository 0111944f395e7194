' Declares the fields of the player's main form: grids for the playlist, search results, previous
' songs and favorites, with the labels, volume and speed sliders, quick-play buttons and context
' menu that go with them. A Windows Forms timer and a file watcher sit beside a background search
' thread, whose results have to reach the grids on the UI thread. A Win32 shell import with its
' delete constants provides file removal through the Recycle Bin.
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices 'For Making Dangerous Calls
Imports System.Threading 'For Multithreading
Imports HundredMilesSoftware.UltraID3Lib
Imports System.ComponentModel  'Used to add items to schtuff

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " MP3 Player Class Declarations: "
#End Region
#Region " Playlist Datagrid Declarations: "

    'NOTE: SEE DECLARATIONS PAGE


    Private Mp3ThreadSearch As Thread 'Threaded Search for Music
    Friend WithEvents dgPlayList As System.Windows.Forms.DataGridView

    Friend WithEvents lblsong As System.Windows.Forms.Label
    Friend WithEvents SliderVolume As SeVeN_Mp3_Player.Slider_Control
    Friend WithEvents SliderSpeed As SeVeN_Mp3_Player.Slider_Control
    Private Pause As Boolean
#End Region
#Region " Slider Declarations: "
#End Region
#Region " Current Song Name and Link Declarations: "
    Friend WithEvents LabelSong As System.Windows.Forms.Label
    Friend WithEvents LabelLink As System.Windows.Forms.Label
    Friend WithEvents LabelFreq As System.Windows.Forms.Label
    Friend WithEvents LabelPlaylist As System.Windows.Forms.Label
#End Region
#Region " Search Declarations: "
    Friend WithEvents TextBoxSearch As System.Windows.Forms.TextBox
    Friend WithEvents dgSearchList As System.Windows.Forms.DataGridView
    Friend WithEvents LabelSrch As System.Windows.Forms.Label
#End Region
#Region " Quick Play Button Declarations: "
    Private FButton1 As String 'Favorite Button 1
    Private FButton2 As String 'Favorite Button 2
    Private FButton3 As String 'Favorite Button 3
    Private FButton4 As String 'Favorite Button 4
    Private FButton5 As String 'Favorite Button 5
    Private FButton6 As String 'Favorite Button 6
    Friend WithEvents FavHasButton6 As SeVeN_Mp3_Player.Button
    Friend WithEvents FavHasButton1 As SeVeN_Mp3_Player.Button
    Friend WithEvents FavHasButton4 As SeVeN_Mp3_Player.Button
    Friend WithEvents FavHasButton5 As SeVeN_Mp3_Player.Button
    Friend WithEvents FavHasButton3 As SeVeN_Mp3_Player.Button
#End Region

    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can touch the labels
    ''' directly without marshalling.
    ''' </summary>
    Friend WithEvents TimerPlayback As System.Windows.Forms.Timer
    Friend WithEvents lblPos As System.Windows.Forms.Label
    Friend WithEvents lblDur As System.Windows.Forms.Label
    ''' <summary>
    ''' Declared without WithEvents, so its handlers must be attached with AddHandler rather than a
    ''' Handles clause; its events arrive on pool threads unless SynchronizingObject is set.
    ''' </summary>
    Private FileListener As System.IO.FileSystemWatcher

    Friend WithEvents LblNextSong As System.Windows.Forms.Label
    Friend WithEvents LabelNext As System.Windows.Forms.Label
    Friend WithEvents lblBitrate As System.Windows.Forms.Label
    Friend WithEvents PLMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteSongMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreviousMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FavoritesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dgPreviousList As System.Windows.Forms.DataGridView
    Friend WithEvents ClearListMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddMusicMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SongsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents dgFavoriteList As System.Windows.Forms.DataGridView
    Friend WithEvents AddToFavoriteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PlayFavoritesMenuItem As System.Windows.Forms.ToolStripMenuItem

    Private mouse_offset As System.Drawing.Point

#Region " Recycle Bin Constants: "

    ''' <summary>
    ''' FO_DELETE selects the delete operation of SHFileOperation; OR'ing FOF_ALLOWUNDO (&amp;H40)
    ''' with FOF_NOCONFIRMATION (&amp;H10) gives &amp;H50, which sends files to the Recycle Bin
    ''' without a prompt.
    ''' </summary>
    Private Const FO_DELETE As Short = &H3S
    Private Const FOF_ALLOWUNDO As Short = &H40S
    Private Const FOF_NOCONFIRMATION As Short = &H10S
#End Region

    ''' <summary>
    ''' Ansi marshalling matches the SHFileOperationA alias, so path strings are passed as ANSI, and
    ''' the shell expects the source list to end with two null characters.
    ''' </summary>
    Private Declare Ansi Function SHFileOperation Lib "shell32.dll" Alias "SHFileOperationA" (ByRef lpFileOp As SHFILEOPSTRUCT) As Integer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region " Form & Component Decalrations: "
    Friend WithEvents TxtSong As System.Windows.Forms.TextBox
#End Region

End Class
