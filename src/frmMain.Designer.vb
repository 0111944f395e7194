Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents FavHasButton2 As SeVeN_Mp3_Player.Button
    Friend WithEvents FavButton2 As SeVeN_Mp3_Player.Button
    Friend WithEvents FavButton3 As SeVeN_Mp3_Player.Button
    Friend WithEvents FavButton5 As SeVeN_Mp3_Player.Button
    Friend WithEvents FavButton4 As SeVeN_Mp3_Player.Button
    Friend WithEvents FavButton1 As SeVeN_Mp3_Player.Button
    Friend WithEvents FavButton6 As SeVeN_Mp3_Player.Button
    Friend WithEvents ButtonPlay As SeVeN_Mp3_Player.Button
    Friend WithEvents ButtonStop As SeVeN_Mp3_Player.Button
    Friend WithEvents ButtonPause As SeVeN_Mp3_Player.Button
    Friend WithEvents ButtonForward As SeVeN_Mp3_Player.Button
    Friend WithEvents ButtonBack As SeVeN_Mp3_Player.Button
    Friend WithEvents SliderTime As SeVeN_Mp3_Player.Slider_XControl
    Friend WithEvents lblListName As System.Windows.Forms.Label
    Friend WithEvents ButtonClose As SeVeN_Mp3_Player.Button
    Friend WithEvents ButtonTray As SeVeN_Mp3_Player.Button
    Friend WithEvents ButtonMinimize As SeVeN_Mp3_Player.Button
    Friend WithEvents PicStereo As System.Windows.Forms.PictureBox
    Friend WithEvents PicRandom As System.Windows.Forms.PictureBox
    Friend WithEvents PicRepeat As System.Windows.Forms.PictureBox
    Friend WithEvents PicMono As System.Windows.Forms.PictureBox
    Friend WithEvents lblBigPos As System.Windows.Forms.Label
    Friend WithEvents PicPause As System.Windows.Forms.PictureBox
    Friend WithEvents PicPlay As System.Windows.Forms.PictureBox
    Friend WithEvents PicStop As System.Windows.Forms.PictureBox
    Friend WithEvents PicNoRepeat As System.Windows.Forms.PictureBox
    Friend WithEvents PicNoRandom As System.Windows.Forms.PictureBox
    Friend WithEvents PicMute As System.Windows.Forms.PictureBox
    Friend WithEvents PicSound As System.Windows.Forms.PictureBox
    Friend WithEvents LabelVer As System.Windows.Forms.Label
    Friend WithEvents NotifyTray As System.Windows.Forms.NotifyIcon
    Friend WithEvents FolderDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents PanelOptions As System.Windows.Forms.Panel
    Friend WithEvents CBAutoPlay As System.Windows.Forms.CheckBox
    Friend WithEvents CBFolderLoad As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblFolder As System.Windows.Forms.Label
    Friend WithEvents TimerStartup As System.Windows.Forms.Timer
    Friend WithEvents lblFolderWatch As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CBFolderWatch As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonSetup As SeVeN_Mp3_Player.Button
    Friend WithEvents ButtonSave As SeVeN_Mp3_Player.Button
    Friend WithEvents ButtonAdd As SeVeN_Mp3_Player.Button
    Friend WithEvents LblAutoFolder As System.Windows.Forms.Label
    Friend WithEvents LblWatchFolder As System.Windows.Forms.Label
    Friend WithEvents PanelAdd As System.Windows.Forms.Panel
    Friend WithEvents ButtonSong As SeVeN_Mp3_Player.Button
    Friend WithEvents ButtonFolder As SeVeN_Mp3_Player.Button
    Friend WithEvents CBOnTop As System.Windows.Forms.CheckBox
    Friend WithEvents LblOptionsClose As System.Windows.Forms.Label

End Class
