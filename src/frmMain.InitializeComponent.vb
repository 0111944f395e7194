Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TimerPlayback = New System.Windows.Forms.Timer(Me.components)
        Me.lblPos = New System.Windows.Forms.Label()
        Me.lblDur = New System.Windows.Forms.Label()
        Me.TxtSong = New System.Windows.Forms.TextBox()
        Me.dgPlayList = New System.Windows.Forms.DataGridView()
        Me.PLMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ListsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FavoritesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreviousMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddToFavoriteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlayFavoritesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AddMusicMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SongsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FolderMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearListMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteSongMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblsong = New System.Windows.Forms.Label()
        Me.LabelSong = New System.Windows.Forms.Label()
        Me.LabelLink = New System.Windows.Forms.Label()
        Me.LabelFreq = New System.Windows.Forms.Label()
        Me.LabelPlaylist = New System.Windows.Forms.Label()
        Me.TextBoxSearch = New System.Windows.Forms.TextBox()
        Me.dgSearchList = New System.Windows.Forms.DataGridView()
        Me.LabelSrch = New System.Windows.Forms.Label()
        Me.lblListName = New System.Windows.Forms.Label()
        Me.PicStereo = New System.Windows.Forms.PictureBox()
        Me.PicRandom = New System.Windows.Forms.PictureBox()
        Me.PicRepeat = New System.Windows.Forms.PictureBox()
        Me.PicMono = New System.Windows.Forms.PictureBox()
        Me.lblBigPos = New System.Windows.Forms.Label()
        Me.PicPause = New System.Windows.Forms.PictureBox()
        Me.PicPlay = New System.Windows.Forms.PictureBox()
        Me.PicStop = New System.Windows.Forms.PictureBox()
        Me.PicNoRepeat = New System.Windows.Forms.PictureBox()
        Me.PicNoRandom = New System.Windows.Forms.PictureBox()
        Me.PicMute = New System.Windows.Forms.PictureBox()
        Me.PicSound = New System.Windows.Forms.PictureBox()
        Me.LabelVer = New System.Windows.Forms.Label()
        Me.NotifyTray = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.FolderDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.PanelOptions = New System.Windows.Forms.Panel()
        Me.LblOptionsClose = New System.Windows.Forms.Label()
        Me.CBOnTop = New System.Windows.Forms.CheckBox()
        Me.LblWatchFolder = New System.Windows.Forms.Label()
        Me.LblAutoFolder = New System.Windows.Forms.Label()
        Me.lblFolderWatch = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CBFolderWatch = New System.Windows.Forms.CheckBox()
        Me.LblFolder = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CBFolderLoad = New System.Windows.Forms.CheckBox()
        Me.CBAutoPlay = New System.Windows.Forms.CheckBox()
        Me.TimerStartup = New System.Windows.Forms.Timer(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PanelAdd = New System.Windows.Forms.Panel()
        Me.ButtonSong = New Button()
        Me.ButtonFolder = New Button()
        Me.LblNextSong = New System.Windows.Forms.Label()
        Me.LabelNext = New System.Windows.Forms.Label()
        Me.lblBitrate = New System.Windows.Forms.Label()
        Me.dgPreviousList = New System.Windows.Forms.DataGridView()
        Me.dgFavoriteList = New System.Windows.Forms.DataGridView()
        Me.ButtonSetup = New Button()
        Me.ButtonSave = New Button()
        Me.ButtonAdd = New Button()
        Me.ButtonMinimize = New Button()
        Me.ButtonTray = New Button()
        Me.ButtonClose = New Button()
        Me.SliderTime = New Slider_XControl()
        Me.ButtonBack = New Button()
        Me.ButtonForward = New Button()
        Me.ButtonPause = New Button()
        Me.ButtonStop = New Button()
        Me.FavButton2 = New Button()
        Me.ButtonPlay = New Button()
        Me.FavButton3 = New Button()
        Me.FavButton5 = New Button()
        Me.FavButton4 = New Button()
        Me.FavButton1 = New Button()
        Me.FavButton6 = New Button()
        Me.FavHasButton2 = New Button()
        Me.FavHasButton3 = New Button()
        Me.FavHasButton5 = New Button()
        Me.FavHasButton4 = New Button()
        Me.FavHasButton1 = New Button()
        Me.FavHasButton6 = New Button()
        Me.SliderSpeed = New Slider_Control()
        Me.SliderVolume = New Slider_Control()
        CType(Me.dgPlayList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PLMenu.SuspendLayout()
        CType(Me.dgSearchList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicStereo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicRandom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicRepeat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMono, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPause, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPlay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicStop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicNoRepeat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicNoRandom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMute, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSound, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelOptions.SuspendLayout()
        Me.PanelAdd.SuspendLayout()
        CType(Me.dgPreviousList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgFavoriteList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TimerPlayback
        '
        Me.TimerPlayback.Interval = 500
        '
        'lblPos
        '
        Me.lblPos.AutoEllipsis = True
        Me.lblPos.BackColor = System.Drawing.Color.Transparent
        Me.lblPos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPos.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold)
        Me.lblPos.ForeColor = System.Drawing.Color.Lavender
        Me.lblPos.Location = New System.Drawing.Point(228, 116)
        Me.lblPos.Name = "lblPos"
        Me.lblPos.Size = New System.Drawing.Size(75, 12)
        Me.lblPos.TabIndex = 24
        Me.lblPos.Text = "0:00 / 0:00"
        Me.lblPos.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblDur
        '
        Me.lblDur.AutoSize = True
        Me.lblDur.BackColor = System.Drawing.Color.Transparent
        Me.lblDur.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDur.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.lblDur.Location = New System.Drawing.Point(271, 29)
        Me.lblDur.Name = "lblDur"
        Me.lblDur.Size = New System.Drawing.Size(19, 12)
        Me.lblDur.TabIndex = 23
        Me.lblDur.Text = "00"
        Me.lblDur.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblDur.Visible = False
        '
        'TxtSong
        '
        Me.TxtSong.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.TxtSong.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtSong.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSong.ForeColor = System.Drawing.Color.Lime
        Me.TxtSong.Location = New System.Drawing.Point(75, 52)
        Me.TxtSong.Name = "TxtSong"
        Me.TxtSong.Size = New System.Drawing.Size(225, 14)
        Me.TxtSong.TabIndex = 44
        Me.TxtSong.Text = "SeVeN Mp3 Player"
        '
        'dgPlayList
        '
        Me.dgPlayList.AllowDrop = True
        Me.dgPlayList.AllowUserToAddRows = False
        Me.dgPlayList.AllowUserToResizeColumns = False
        Me.dgPlayList.AllowUserToResizeRows = False
        Me.dgPlayList.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(22, Byte), Integer))
        Me.dgPlayList.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgPlayList.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgPlayList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgPlayList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgPlayList.ColumnHeadersVisible = False
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgPlayList.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgPlayList.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgPlayList.EnableHeadersVisualStyles = False
        Me.dgPlayList.Location = New System.Drawing.Point(25, 199)
        Me.dgPlayList.Name = "dgPlayList"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Desktop
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgPlayList.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgPlayList.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(22, Byte), Integer))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(234, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.AliceBlue
        Me.dgPlayList.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgPlayList.RowTemplate.Height = 17
        Me.dgPlayList.RowTemplate.ReadOnly = True
        Me.dgPlayList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgPlayList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgPlayList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgPlayList.Size = New System.Drawing.Size(287, 127)
        Me.dgPlayList.TabIndex = 47
        '
        'PLMenu
        '
        Me.PLMenu.BackColor = System.Drawing.Color.White
        Me.PLMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListsMenuItem, Me.AddToFavoriteMenuItem, Me.PlayFavoritesMenuItem, Me.ToolStripSeparator1, Me.AddMusicMenuItem, Me.ClearListMenuItem, Me.ToolStripSeparator2, Me.DeleteSongMenuItem})
        Me.PLMenu.Name = "ContextMenuStrip1"
        Me.PLMenu.ShowCheckMargin = True
        Me.PLMenu.ShowImageMargin = False
        Me.PLMenu.Size = New System.Drawing.Size(180, 148)
        '
        'ListsMenuItem
        '
        Me.ListsMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainMenuItem, Me.FavoritesMenuItem, Me.PreviousMenuItem})
        Me.ListsMenuItem.Name = "ListsMenuItem"
        Me.ListsMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.ListsMenuItem.Text = "Lists"
        '
        'MainMenuItem
        '
        Me.MainMenuItem.Name = "MainMenuItem"
        Me.MainMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.MainMenuItem.Text = "Main"
        '
        'FavoritesMenuItem
        '
        Me.FavoritesMenuItem.Name = "FavoritesMenuItem"
        Me.FavoritesMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.FavoritesMenuItem.Text = "Favorite"
        '
        'PreviousMenuItem
        '
        Me.PreviousMenuItem.Name = "PreviousMenuItem"
        Me.PreviousMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.PreviousMenuItem.Text = "History"
        '
        'AddToFavoriteMenuItem
        '
        Me.AddToFavoriteMenuItem.Name = "AddToFavoriteMenuItem"
        Me.AddToFavoriteMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.AddToFavoriteMenuItem.Text = "Add to Favorite List"
        '
        'PlayFavoritesMenuItem
        '
        Me.PlayFavoritesMenuItem.CheckOnClick = True
        Me.PlayFavoritesMenuItem.Name = "PlayFavoritesMenuItem"
        Me.PlayFavoritesMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.PlayFavoritesMenuItem.Text = "Play Favorites"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(176, 6)
        '
        'AddMusicMenuItem
        '
        Me.AddMusicMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SongsMenuItem, Me.FolderMenuItem})
        Me.AddMusicMenuItem.Name = "AddMusicMenuItem"
        Me.AddMusicMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.AddMusicMenuItem.Text = "Add"
        '
        'SongsMenuItem
        '
        Me.SongsMenuItem.Name = "SongsMenuItem"
        Me.SongsMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.SongsMenuItem.Text = "Song(s)"
        '
        'FolderMenuItem
        '
        Me.FolderMenuItem.Name = "FolderMenuItem"
        Me.FolderMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.FolderMenuItem.Text = "Folder"
        '
        'ClearListMenuItem
        '
        Me.ClearListMenuItem.Name = "ClearListMenuItem"
        Me.ClearListMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.ClearListMenuItem.Text = "Clear"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(176, 6)
        '
        'DeleteSongMenuItem
        '
        Me.DeleteSongMenuItem.Name = "DeleteSongMenuItem"
        Me.DeleteSongMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.DeleteSongMenuItem.Text = "Delete"
        '
        'lblsong
        '
        Me.lblsong.AutoSize = True
        Me.lblsong.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsong.Location = New System.Drawing.Point(21, 4)
        Me.lblsong.Name = "lblsong"
        Me.lblsong.Size = New System.Drawing.Size(112, 13)
        Me.lblsong.TabIndex = 48
        Me.lblsong.Text = "SeVeN Mp3 Player"
        Me.lblsong.Visible = False
        '
        'LabelSong
        '
        Me.LabelSong.BackColor = System.Drawing.Color.Transparent
        Me.LabelSong.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelSong.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSong.ForeColor = System.Drawing.Color.Lime
        Me.LabelSong.Location = New System.Drawing.Point(75, 52)
        Me.LabelSong.Name = "LabelSong"
        Me.LabelSong.Size = New System.Drawing.Size(226, 14)
        Me.LabelSong.TabIndex = 54
        Me.LabelSong.Text = "mp3"
        '
        'LabelLink
        '
        Me.LabelLink.AutoSize = True
        Me.LabelLink.BackColor = System.Drawing.Color.Transparent
        Me.LabelLink.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelLink.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLink.ForeColor = System.Drawing.Color.White
        Me.LabelLink.Location = New System.Drawing.Point(267, 69)
        Me.LabelLink.Name = "LabelLink"
        Me.LabelLink.Size = New System.Drawing.Size(36, 12)
        Me.LabelLink.TabIndex = 56
        Me.LabelLink.Text = "Lyrics"
        '
        'LabelFreq
        '
        Me.LabelFreq.BackColor = System.Drawing.Color.Transparent
        Me.LabelFreq.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFreq.ForeColor = System.Drawing.Color.White
        Me.LabelFreq.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelFreq.Location = New System.Drawing.Point(208, 69)
        Me.LabelFreq.Name = "LabelFreq"
        Me.LabelFreq.Size = New System.Drawing.Size(19, 12)
        Me.LabelFreq.TabIndex = 57
        Me.LabelFreq.Text = "44"
        Me.LabelFreq.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelPlaylist
        '
        Me.LabelPlaylist.BackColor = System.Drawing.Color.Transparent
        Me.LabelPlaylist.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPlaylist.ForeColor = System.Drawing.Color.Black
        Me.LabelPlaylist.Location = New System.Drawing.Point(248, 185)
        Me.LabelPlaylist.Name = "LabelPlaylist"
        Me.LabelPlaylist.Size = New System.Drawing.Size(31, 12)
        Me.LabelPlaylist.TabIndex = 59
        Me.LabelPlaylist.Text = "0"
        Me.LabelPlaylist.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxSearch
        '
        Me.TextBoxSearch.BackColor = System.Drawing.Color.White
        Me.TextBoxSearch.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSearch.ForeColor = System.Drawing.SystemColors.Desktop
        Me.TextBoxSearch.Location = New System.Drawing.Point(210, 326)
        Me.TextBoxSearch.Name = "TextBoxSearch"
        Me.TextBoxSearch.Size = New System.Drawing.Size(101, 14)
        Me.TextBoxSearch.TabIndex = 61
        '
        'dgSearchList
        '
        Me.dgSearchList.AllowDrop = True
        Me.dgSearchList.AllowUserToAddRows = False
        Me.dgSearchList.AllowUserToResizeColumns = False
        Me.dgSearchList.AllowUserToResizeRows = False
        Me.dgSearchList.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(22, Byte), Integer))
        Me.dgSearchList.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgSearchList.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgSearchList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dgSearchList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgSearchList.ColumnHeadersVisible = False
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.MediumAquamarine
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgSearchList.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgSearchList.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgSearchList.EnableHeadersVisualStyles = False
        Me.dgSearchList.Location = New System.Drawing.Point(25, 199)
        Me.dgSearchList.Name = "dgSearchList"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Desktop
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgSearchList.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgSearchList.RowHeadersVisible = False
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(22, Byte), Integer))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.SlateBlue
        Me.dgSearchList.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.dgSearchList.RowTemplate.Height = 17
        Me.dgSearchList.RowTemplate.ReadOnly = True
        Me.dgSearchList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgSearchList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgSearchList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgSearchList.Size = New System.Drawing.Size(287, 127)
        Me.dgSearchList.TabIndex = 63
        '
        'LabelSrch
        '
        Me.LabelSrch.AutoSize = True
        Me.LabelSrch.BackColor = System.Drawing.Color.Transparent
        Me.LabelSrch.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSrch.ForeColor = System.Drawing.Color.Black
        Me.LabelSrch.Location = New System.Drawing.Point(173, 327)
        Me.LabelSrch.Name = "LabelSrch"
        Me.LabelSrch.Size = New System.Drawing.Size(30, 12)
        Me.LabelSrch.TabIndex = 64
        Me.LabelSrch.Text = "FIND"
        Me.LabelSrch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblListName
        '
        Me.lblListName.AutoSize = True
        Me.lblListName.BackColor = System.Drawing.Color.Transparent
        Me.lblListName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblListName.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblListName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(53, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.lblListName.Location = New System.Drawing.Point(29, 185)
        Me.lblListName.Name = "lblListName"
        Me.lblListName.Size = New System.Drawing.Size(28, 12)
        Me.lblListName.TabIndex = 99
        Me.lblListName.Text = "Main"
        Me.lblListName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PicStereo
        '
        Me.PicStereo.BackColor = System.Drawing.Color.Transparent
        Me.PicStereo.BackgroundImage = CType(resources.GetObject("PicStereo.BackgroundImage"), System.Drawing.Image)
        Me.PicStereo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PicStereo.Location = New System.Drawing.Point(158, 83)
        Me.PicStereo.Name = "PicStereo"
        Me.PicStereo.Size = New System.Drawing.Size(44, 12)
        Me.PicStereo.TabIndex = 103
        Me.PicStereo.TabStop = False
        '
        'PicRandom
        '
        Me.PicRandom.BackColor = System.Drawing.Color.Transparent
        Me.PicRandom.BackgroundImage = CType(resources.GetObject("PicRandom.BackgroundImage"), System.Drawing.Image)
        Me.PicRandom.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PicRandom.Location = New System.Drawing.Point(285, 84)
        Me.PicRandom.Name = "PicRandom"
        Me.PicRandom.Size = New System.Drawing.Size(16, 12)
        Me.PicRandom.TabIndex = 105
        Me.PicRandom.TabStop = False
        Me.PicRandom.Visible = False
        '
        'PicRepeat
        '
        Me.PicRepeat.BackColor = System.Drawing.Color.Transparent
        Me.PicRepeat.BackgroundImage = CType(resources.GetObject("PicRepeat.BackgroundImage"), System.Drawing.Image)
        Me.PicRepeat.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PicRepeat.Location = New System.Drawing.Point(267, 85)
        Me.PicRepeat.Name = "PicRepeat"
        Me.PicRepeat.Size = New System.Drawing.Size(15, 12)
        Me.PicRepeat.TabIndex = 106
        Me.PicRepeat.TabStop = False
        Me.PicRepeat.Visible = False
        '
        'PicMono
        '
        Me.PicMono.BackColor = System.Drawing.Color.Transparent
        Me.PicMono.BackgroundImage = CType(resources.GetObject("PicMono.BackgroundImage"), System.Drawing.Image)
        Me.PicMono.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PicMono.Location = New System.Drawing.Point(208, 83)
        Me.PicMono.Name = "PicMono"
        Me.PicMono.Size = New System.Drawing.Size(33, 12)
        Me.PicMono.TabIndex = 107
        Me.PicMono.TabStop = False
        Me.PicMono.Visible = False
        '
        'lblBigPos
        '
        Me.lblBigPos.AutoEllipsis = True
        Me.lblBigPos.BackColor = System.Drawing.Color.Transparent
        Me.lblBigPos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBigPos.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBigPos.ForeColor = System.Drawing.Color.White
        Me.lblBigPos.Location = New System.Drawing.Point(82, 68)
        Me.lblBigPos.Name = "lblBigPos"
        Me.lblBigPos.Size = New System.Drawing.Size(75, 29)
        Me.lblBigPos.TabIndex = 109
        Me.lblBigPos.Text = "20:00"
        Me.lblBigPos.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'PicPause
        '
        Me.PicPause.BackColor = System.Drawing.Color.Transparent
        Me.PicPause.BackgroundImage = CType(resources.GetObject("PicPause.BackgroundImage"), System.Drawing.Image)
        Me.PicPause.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PicPause.Location = New System.Drawing.Point(77, 87)
        Me.PicPause.Name = "PicPause"
        Me.PicPause.Size = New System.Drawing.Size(10, 10)
        Me.PicPause.TabIndex = 110
        Me.PicPause.TabStop = False
        Me.PicPause.Visible = False
        '
        'PicPlay
        '
        Me.PicPlay.BackColor = System.Drawing.Color.Transparent
        Me.PicPlay.BackgroundImage = CType(resources.GetObject("PicPlay.BackgroundImage"), System.Drawing.Image)
        Me.PicPlay.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PicPlay.Location = New System.Drawing.Point(77, 77)
        Me.PicPlay.Name = "PicPlay"
        Me.PicPlay.Size = New System.Drawing.Size(10, 10)
        Me.PicPlay.TabIndex = 111
        Me.PicPlay.TabStop = False
        Me.PicPlay.Visible = False
        '
        'PicStop
        '
        Me.PicStop.BackColor = System.Drawing.Color.Transparent
        Me.PicStop.BackgroundImage = CType(resources.GetObject("PicStop.BackgroundImage"), System.Drawing.Image)
        Me.PicStop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PicStop.Location = New System.Drawing.Point(77, 87)
        Me.PicStop.Name = "PicStop"
        Me.PicStop.Size = New System.Drawing.Size(10, 10)
        Me.PicStop.TabIndex = 112
        Me.PicStop.TabStop = False
        '
        'PicNoRepeat
        '
        Me.PicNoRepeat.BackColor = System.Drawing.Color.Transparent
        Me.PicNoRepeat.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PicNoRepeat.Location = New System.Drawing.Point(267, 85)
        Me.PicNoRepeat.Name = "PicNoRepeat"
        Me.PicNoRepeat.Size = New System.Drawing.Size(15, 12)
        Me.PicNoRepeat.TabIndex = 114
        Me.PicNoRepeat.TabStop = False
        '
        'PicNoRandom
        '
        Me.PicNoRandom.BackColor = System.Drawing.Color.Transparent
        Me.PicNoRandom.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PicNoRandom.Location = New System.Drawing.Point(286, 84)
        Me.PicNoRandom.Name = "PicNoRandom"
        Me.PicNoRandom.Size = New System.Drawing.Size(16, 12)
        Me.PicNoRandom.TabIndex = 113
        Me.PicNoRandom.TabStop = False
        '
        'PicMute
        '
        Me.PicMute.BackColor = System.Drawing.Color.Transparent
        Me.PicMute.BackgroundImage = CType(resources.GetObject("PicMute.BackgroundImage"), System.Drawing.Image)
        Me.PicMute.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PicMute.Location = New System.Drawing.Point(248, 85)
        Me.PicMute.Name = "PicMute"
        Me.PicMute.Size = New System.Drawing.Size(10, 11)
        Me.PicMute.TabIndex = 115
        Me.PicMute.TabStop = False
        Me.PicMute.Visible = False
        '
        'PicSound
        '
        Me.PicSound.BackColor = System.Drawing.Color.Transparent
        Me.PicSound.BackgroundImage = CType(resources.GetObject("PicSound.BackgroundImage"), System.Drawing.Image)
        Me.PicSound.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PicSound.Location = New System.Drawing.Point(248, 85)
        Me.PicSound.Name = "PicSound"
        Me.PicSound.Size = New System.Drawing.Size(14, 10)
        Me.PicSound.TabIndex = 116
        Me.PicSound.TabStop = False
        '
        'LabelVer
        '
        Me.LabelVer.AutoSize = True
        Me.LabelVer.BackColor = System.Drawing.Color.Transparent
        Me.LabelVer.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(97, Byte), Integer))
        Me.LabelVer.Location = New System.Drawing.Point(126, 32)
        Me.LabelVer.Name = "LabelVer"
        Me.LabelVer.Size = New System.Drawing.Size(22, 10)
        Me.LabelVer.TabIndex = 117
        Me.LabelVer.Text = "v14"
        '
        'NotifyTray
        '
        Me.NotifyTray.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyTray.Icon = CType(resources.GetObject("NotifyTray.Icon"), System.Drawing.Icon)
        Me.NotifyTray.Text = "TALARa!"
        '
        'PanelOptions
        '
        Me.PanelOptions.AutoScroll = True
        Me.PanelOptions.AutoScrollMinSize = New System.Drawing.Size(0, 120)
        Me.PanelOptions.BackColor = System.Drawing.Color.Transparent
        Me.PanelOptions.Controls.Add(Me.LblOptionsClose)
        Me.PanelOptions.Controls.Add(Me.CBOnTop)
        Me.PanelOptions.Controls.Add(Me.LblWatchFolder)
        Me.PanelOptions.Controls.Add(Me.LblAutoFolder)
        Me.PanelOptions.Controls.Add(Me.lblFolderWatch)
        Me.PanelOptions.Controls.Add(Me.Label3)
        Me.PanelOptions.Controls.Add(Me.CBFolderWatch)
        Me.PanelOptions.Controls.Add(Me.LblFolder)
        Me.PanelOptions.Controls.Add(Me.Label1)
        Me.PanelOptions.Controls.Add(Me.CBFolderLoad)
        Me.PanelOptions.Controls.Add(Me.CBAutoPlay)
        Me.PanelOptions.Location = New System.Drawing.Point(18, 200)
        Me.PanelOptions.Name = "PanelOptions"
        Me.PanelOptions.Size = New System.Drawing.Size(294, 125)
        Me.PanelOptions.TabIndex = 118
        Me.PanelOptions.Visible = False
        '
        'LblOptionsClose
        '
        Me.LblOptionsClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblOptionsClose.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblOptionsClose.ForeColor = System.Drawing.Color.Blue
        Me.LblOptionsClose.Image = CType(resources.GetObject("LblOptionsClose.Image"), System.Drawing.Image)
        Me.LblOptionsClose.Location = New System.Drawing.Point(274, 4)
        Me.LblOptionsClose.Name = "LblOptionsClose"
        Me.LblOptionsClose.Size = New System.Drawing.Size(17, 16)
        Me.LblOptionsClose.TabIndex = 48
        Me.LblOptionsClose.Text = " "
        '
        'CBOnTop
        '
        Me.CBOnTop.AutoSize = True
        Me.CBOnTop.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBOnTop.Location = New System.Drawing.Point(25, 16)
        Me.CBOnTop.Name = "CBOnTop"
        Me.CBOnTop.Size = New System.Drawing.Size(205, 16)
        Me.CBOnTop.TabIndex = 47
        Me.CBOnTop.Text = "Keep SeVeN on top over all windows"
        Me.CBOnTop.UseVisualStyleBackColor = True
        '
        'LblWatchFolder
        '
        Me.LblWatchFolder.AutoSize = True
        Me.LblWatchFolder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblWatchFolder.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblWatchFolder.ForeColor = System.Drawing.Color.Blue
        Me.LblWatchFolder.Location = New System.Drawing.Point(206, 88)
        Me.LblWatchFolder.Name = "LblWatchFolder"
        Me.LblWatchFolder.Size = New System.Drawing.Size(60, 12)
        Me.LblWatchFolder.TabIndex = 46
        Me.LblWatchFolder.Text = ">> Choose"
        '
        'LblAutoFolder
        '
        Me.LblAutoFolder.AutoSize = True
        Me.LblAutoFolder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblAutoFolder.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAutoFolder.ForeColor = System.Drawing.Color.Blue
        Me.LblAutoFolder.Location = New System.Drawing.Point(206, 57)
        Me.LblAutoFolder.Name = "LblAutoFolder"
        Me.LblAutoFolder.Size = New System.Drawing.Size(60, 12)
        Me.LblAutoFolder.TabIndex = 45
        Me.LblAutoFolder.Text = ">> Choose"
        '
        'lblFolderWatch
        '
        Me.lblFolderWatch.ForeColor = System.Drawing.Color.White
        Me.lblFolderWatch.Location = New System.Drawing.Point(58, 101)
        Me.lblFolderWatch.Name = "lblFolderWatch"
        Me.lblFolderWatch.Size = New System.Drawing.Size(213, 12)
        Me.lblFolderWatch.TabIndex = 44
        Me.lblFolderWatch.Text = "None"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(25, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 12)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "Path :"
        '
        'CBFolderWatch
        '
        Me.CBFolderWatch.AutoSize = True
        Me.CBFolderWatch.Location = New System.Drawing.Point(25, 86)
        Me.CBFolderWatch.Name = "CBFolderWatch"
        Me.CBFolderWatch.Size = New System.Drawing.Size(179, 16)
        Me.CBFolderWatch.TabIndex = 41
        Me.CBFolderWatch.Text = "Watch this folder for new music"
        Me.CBFolderWatch.UseVisualStyleBackColor = True
        '
        'LblFolder
        '
        Me.LblFolder.ForeColor = System.Drawing.Color.White
        Me.LblFolder.Location = New System.Drawing.Point(58, 70)
        Me.LblFolder.Name = "LblFolder"
        Me.LblFolder.Size = New System.Drawing.Size(213, 12)
        Me.LblFolder.TabIndex = 40
        Me.LblFolder.Text = "None"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(25, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 12)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Path :"
        '
        'CBFolderLoad
        '
        Me.CBFolderLoad.AutoSize = True
        Me.CBFolderLoad.Location = New System.Drawing.Point(25, 56)
        Me.CBFolderLoad.Name = "CBFolderLoad"
        Me.CBFolderLoad.Size = New System.Drawing.Size(182, 16)
        Me.CBFolderLoad.TabIndex = 2
        Me.CBFolderLoad.Text = "Auto load from folder on startup"
        Me.CBFolderLoad.UseVisualStyleBackColor = True
        '
        'CBAutoPlay
        '
        Me.CBAutoPlay.AutoSize = True
        Me.CBAutoPlay.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBAutoPlay.Location = New System.Drawing.Point(25, 36)
        Me.CBAutoPlay.Name = "CBAutoPlay"
        Me.CBAutoPlay.Size = New System.Drawing.Size(127, 16)
        Me.CBAutoPlay.TabIndex = 0
        Me.CBAutoPlay.Text = "Auto Play on startup"
        Me.CBAutoPlay.UseVisualStyleBackColor = True
        '
        'TimerStartup
        '
        Me.TimerStartup.Interval = 500
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(277, 185)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 12)
        Me.Label2.TabIndex = 119
        Me.Label2.Text = "Songs"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelAdd
        '
        Me.PanelAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.PanelAdd.Controls.Add(Me.ButtonSong)
        Me.PanelAdd.Controls.Add(Me.ButtonFolder)
        Me.PanelAdd.Location = New System.Drawing.Point(26, 293)
        Me.PanelAdd.Name = "PanelAdd"
        Me.PanelAdd.Size = New System.Drawing.Size(46, 33)
        Me.PanelAdd.TabIndex = 131
        Me.PanelAdd.Visible = False
        '
        'ButtonSong
        '
        Me.ButtonSong.AutoSize = True
        Me.ButtonSong.BackColor = System.Drawing.Color.Transparent
        Me.ButtonSong.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonSong.Location = New System.Drawing.Point(0, 17)
        Me.ButtonSong.Name = "ButtonSong"
        Me.ButtonSong.Picture = CType(resources.GetObject("ButtonSong.Picture"), System.Drawing.Bitmap)
        Me.ButtonSong.PictureHit = CType(resources.GetObject("ButtonSong.PictureHit"), System.Drawing.Bitmap)
        Me.ButtonSong.PictureOver = CType(resources.GetObject("ButtonSong.PictureOver"), System.Drawing.Bitmap)
        Me.ButtonSong.Size = New System.Drawing.Size(48, 18)
        Me.ButtonSong.Storage = Nothing
        Me.ButtonSong.Storage1 = Nothing
        Me.ButtonSong.Storage2 = Nothing
        Me.ButtonSong.Storage3 = Nothing
        Me.ButtonSong.TabIndex = 134
        '
        'ButtonFolder
        '
        Me.ButtonFolder.AutoSize = True
        Me.ButtonFolder.BackColor = System.Drawing.Color.Transparent
        Me.ButtonFolder.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonFolder.Location = New System.Drawing.Point(0, 1)
        Me.ButtonFolder.Name = "ButtonFolder"
        Me.ButtonFolder.Picture = CType(resources.GetObject("ButtonFolder.Picture"), System.Drawing.Bitmap)
        Me.ButtonFolder.PictureHit = CType(resources.GetObject("ButtonFolder.PictureHit"), System.Drawing.Bitmap)
        Me.ButtonFolder.PictureOver = CType(resources.GetObject("ButtonFolder.PictureOver"), System.Drawing.Bitmap)
        Me.ButtonFolder.Size = New System.Drawing.Size(48, 18)
        Me.ButtonFolder.Storage = Nothing
        Me.ButtonFolder.Storage1 = Nothing
        Me.ButtonFolder.Storage2 = Nothing
        Me.ButtonFolder.Storage3 = Nothing
        Me.ButtonFolder.TabIndex = 133
        '
        'LblNextSong
        '
        Me.LblNextSong.BackColor = System.Drawing.Color.Transparent
        Me.LblNextSong.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblNextSong.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNextSong.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.LblNextSong.Location = New System.Drawing.Point(96, 100)
        Me.LblNextSong.Name = "LblNextSong"
        Me.LblNextSong.Size = New System.Drawing.Size(207, 13)
        Me.LblNextSong.TabIndex = 132
        Me.LblNextSong.Text = " None"
        '
        'LabelNext
        '
        Me.LabelNext.AutoSize = True
        Me.LabelNext.BackColor = System.Drawing.Color.Transparent
        Me.LabelNext.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelNext.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNext.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.LabelNext.Location = New System.Drawing.Point(71, 100)
        Me.LabelNext.Name = "LabelNext"
        Me.LabelNext.Size = New System.Drawing.Size(29, 12)
        Me.LabelNext.TabIndex = 133
        Me.LabelNext.Text = "Next"
        '
        'lblBitrate
        '
        Me.lblBitrate.BackColor = System.Drawing.Color.Transparent
        Me.lblBitrate.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBitrate.ForeColor = System.Drawing.Color.White
        Me.lblBitrate.Location = New System.Drawing.Point(154, 69)
        Me.lblBitrate.Name = "lblBitrate"
        Me.lblBitrate.Size = New System.Drawing.Size(31, 12)
        Me.lblBitrate.TabIndex = 20
        Me.lblBitrate.Text = "320"
        Me.lblBitrate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dgPreviousList
        '
        Me.dgPreviousList.AllowDrop = True
        Me.dgPreviousList.AllowUserToAddRows = False
        Me.dgPreviousList.AllowUserToResizeColumns = False
        Me.dgPreviousList.AllowUserToResizeRows = False
        Me.dgPreviousList.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(22, Byte), Integer))
        Me.dgPreviousList.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgPreviousList.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgPreviousList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgPreviousList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgPreviousList.ColumnHeadersVisible = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgPreviousList.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgPreviousList.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgPreviousList.EnableHeadersVisualStyles = False
        Me.dgPreviousList.Location = New System.Drawing.Point(25, 199)
        Me.dgPreviousList.Name = "dgPreviousList"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Desktop
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgPreviousList.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgPreviousList.RowHeadersVisible = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(22, Byte), Integer))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.MidnightBlue
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.AliceBlue
        Me.dgPreviousList.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgPreviousList.RowTemplate.Height = 17
        Me.dgPreviousList.RowTemplate.ReadOnly = True
        Me.dgPreviousList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgPreviousList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgPreviousList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgPreviousList.Size = New System.Drawing.Size(287, 127)
        Me.dgPreviousList.TabIndex = 135
        '
        'dgFavoriteList
        '
        Me.dgFavoriteList.AllowDrop = True
        Me.dgFavoriteList.AllowUserToAddRows = False
        Me.dgFavoriteList.AllowUserToResizeColumns = False
        Me.dgFavoriteList.AllowUserToResizeRows = False
        Me.dgFavoriteList.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(22, Byte), Integer))
        Me.dgFavoriteList.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgFavoriteList.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgFavoriteList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgFavoriteList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgFavoriteList.ColumnHeadersVisible = False
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.MediumAquamarine
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgFavoriteList.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgFavoriteList.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgFavoriteList.EnableHeadersVisualStyles = False
        Me.dgFavoriteList.Location = New System.Drawing.Point(25, 199)
        Me.dgFavoriteList.Name = "dgFavoriteList"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Desktop
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgFavoriteList.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgFavoriteList.RowHeadersVisible = False
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(22, Byte), Integer))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.SeaGreen
        Me.dgFavoriteList.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.dgFavoriteList.RowTemplate.Height = 17
        Me.dgFavoriteList.RowTemplate.ReadOnly = True
        Me.dgFavoriteList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgFavoriteList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgFavoriteList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgFavoriteList.Size = New System.Drawing.Size(287, 127)
        Me.dgFavoriteList.TabIndex = 136
        '
        'ButtonSetup
        '
        Me.ButtonSetup.AutoSize = True
        Me.ButtonSetup.BackColor = System.Drawing.Color.Transparent
        Me.ButtonSetup.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonSetup.Location = New System.Drawing.Point(118, 326)
        Me.ButtonSetup.Name = "ButtonSetup"
        Me.ButtonSetup.Picture = CType(resources.GetObject("ButtonSetup.Picture"), System.Drawing.Bitmap)
        Me.ButtonSetup.PictureHit = CType(resources.GetObject("ButtonSetup.PictureHit"), System.Drawing.Bitmap)
        Me.ButtonSetup.PictureOver = CType(resources.GetObject("ButtonSetup.PictureOver"), System.Drawing.Bitmap)
        Me.ButtonSetup.Size = New System.Drawing.Size(48, 18)
        Me.ButtonSetup.Storage = Nothing
        Me.ButtonSetup.Storage1 = Nothing
        Me.ButtonSetup.Storage2 = Nothing
        Me.ButtonSetup.Storage3 = Nothing
        Me.ButtonSetup.TabIndex = 127
        '
        'ButtonSave
        '
        Me.ButtonSave.AutoSize = True
        Me.ButtonSave.BackColor = System.Drawing.Color.Transparent
        Me.ButtonSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonSave.Location = New System.Drawing.Point(72, 326)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Picture = CType(resources.GetObject("ButtonSave.Picture"), System.Drawing.Bitmap)
        Me.ButtonSave.PictureHit = CType(resources.GetObject("ButtonSave.PictureHit"), System.Drawing.Bitmap)
        Me.ButtonSave.PictureOver = CType(resources.GetObject("ButtonSave.PictureOver"), System.Drawing.Bitmap)
        Me.ButtonSave.Size = New System.Drawing.Size(48, 18)
        Me.ButtonSave.Storage = Nothing
        Me.ButtonSave.Storage1 = Nothing
        Me.ButtonSave.Storage2 = Nothing
        Me.ButtonSave.Storage3 = Nothing
        Me.ButtonSave.TabIndex = 128
        '
        'ButtonAdd
        '
        Me.ButtonAdd.AutoSize = True
        Me.ButtonAdd.BackColor = System.Drawing.Color.Transparent
        Me.ButtonAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonAdd.Location = New System.Drawing.Point(26, 326)
        Me.ButtonAdd.Name = "ButtonAdd"
        Me.ButtonAdd.Picture = CType(resources.GetObject("ButtonAdd.Picture"), System.Drawing.Bitmap)
        Me.ButtonAdd.PictureHit = CType(resources.GetObject("ButtonAdd.PictureHit"), System.Drawing.Bitmap)
        Me.ButtonAdd.PictureOver = CType(resources.GetObject("ButtonAdd.PictureOver"), System.Drawing.Bitmap)
        Me.ButtonAdd.Size = New System.Drawing.Size(48, 18)
        Me.ButtonAdd.Storage = Nothing
        Me.ButtonAdd.Storage1 = Nothing
        Me.ButtonAdd.Storage2 = Nothing
        Me.ButtonAdd.Storage3 = Nothing
        Me.ButtonAdd.TabIndex = 129
        '
        'ButtonMinimize
        '
        Me.ButtonMinimize.AutoSize = True
        Me.ButtonMinimize.BackColor = System.Drawing.Color.Transparent
        Me.ButtonMinimize.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonMinimize.Location = New System.Drawing.Point(290, 5)
        Me.ButtonMinimize.Name = "ButtonMinimize"
        Me.ButtonMinimize.Picture = CType(resources.GetObject("ButtonMinimize.Picture"), System.Drawing.Bitmap)
        Me.ButtonMinimize.PictureHit = CType(resources.GetObject("ButtonMinimize.PictureHit"), System.Drawing.Bitmap)
        Me.ButtonMinimize.PictureOver = CType(resources.GetObject("ButtonMinimize.PictureOver"), System.Drawing.Bitmap)
        Me.ButtonMinimize.Size = New System.Drawing.Size(14, 12)
        Me.ButtonMinimize.Storage = Nothing
        Me.ButtonMinimize.Storage1 = Nothing
        Me.ButtonMinimize.Storage2 = Nothing
        Me.ButtonMinimize.Storage3 = Nothing
        Me.ButtonMinimize.TabIndex = 102
        '
        'ButtonTray
        '
        Me.ButtonTray.AutoSize = True
        Me.ButtonTray.BackColor = System.Drawing.Color.Transparent
        Me.ButtonTray.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonTray.Location = New System.Drawing.Point(273, 5)
        Me.ButtonTray.Name = "ButtonTray"
        Me.ButtonTray.Picture = CType(resources.GetObject("ButtonTray.Picture"), System.Drawing.Bitmap)
        Me.ButtonTray.PictureHit = CType(resources.GetObject("ButtonTray.PictureHit"), System.Drawing.Bitmap)
        Me.ButtonTray.PictureOver = CType(resources.GetObject("ButtonTray.PictureOver"), System.Drawing.Bitmap)
        Me.ButtonTray.Size = New System.Drawing.Size(14, 12)
        Me.ButtonTray.Storage = Nothing
        Me.ButtonTray.Storage1 = Nothing
        Me.ButtonTray.Storage2 = Nothing
        Me.ButtonTray.Storage3 = Nothing
        Me.ButtonTray.TabIndex = 101
        '
        'ButtonClose
        '
        Me.ButtonClose.AutoSize = True
        Me.ButtonClose.BackColor = System.Drawing.Color.Transparent
        Me.ButtonClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonClose.Location = New System.Drawing.Point(307, 5)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Picture = CType(resources.GetObject("ButtonClose.Picture"), System.Drawing.Bitmap)
        Me.ButtonClose.PictureHit = CType(resources.GetObject("ButtonClose.PictureHit"), System.Drawing.Bitmap)
        Me.ButtonClose.PictureOver = CType(resources.GetObject("ButtonClose.PictureOver"), System.Drawing.Bitmap)
        Me.ButtonClose.Size = New System.Drawing.Size(14, 12)
        Me.ButtonClose.Storage = Nothing
        Me.ButtonClose.Storage1 = Nothing
        Me.ButtonClose.Storage2 = Nothing
        Me.ButtonClose.Storage3 = Nothing
        Me.ButtonClose.TabIndex = 100
        '
        'SliderTime
        '
        Me.SliderTime.BackColor = System.Drawing.Color.Tomato
        Me.SliderTime.BackgroundImage = CType(resources.GetObject("SliderTime.BackgroundImage"), System.Drawing.Image)
        Me.SliderTime.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SliderTime.Location = New System.Drawing.Point(71, 117)
        Me.SliderTime.Maximum = 100
        Me.SliderTime.Minimum = 0
        Me.SliderTime.Name = "SliderTime"
        Me.SliderTime.Size = New System.Drawing.Size(156, 11)
        Me.SliderTime.SmallChange = 1
        Me.SliderTime.TabIndex = 93
        Me.SliderTime.Value = 0
        '
        'ButtonBack
        '
        Me.ButtonBack.AutoSize = True
        Me.ButtonBack.BackColor = System.Drawing.Color.Transparent
        Me.ButtonBack.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonBack.Location = New System.Drawing.Point(24, 163)
        Me.ButtonBack.Name = "ButtonBack"
        Me.ButtonBack.Picture = CType(resources.GetObject("ButtonBack.Picture"), System.Drawing.Bitmap)
        Me.ButtonBack.PictureHit = CType(resources.GetObject("ButtonBack.PictureHit"), System.Drawing.Bitmap)
        Me.ButtonBack.PictureOver = CType(resources.GetObject("ButtonBack.PictureOver"), System.Drawing.Bitmap)
        Me.ButtonBack.Size = New System.Drawing.Size(58, 22)
        Me.ButtonBack.Storage = Nothing
        Me.ButtonBack.Storage1 = Nothing
        Me.ButtonBack.Storage2 = Nothing
        Me.ButtonBack.Storage3 = Nothing
        Me.ButtonBack.TabIndex = 92
        '
        'ButtonForward
        '
        Me.ButtonForward.AutoSize = True
        Me.ButtonForward.BackColor = System.Drawing.Color.Transparent
        Me.ButtonForward.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonForward.Location = New System.Drawing.Point(258, 163)
        Me.ButtonForward.Name = "ButtonForward"
        Me.ButtonForward.Picture = CType(resources.GetObject("ButtonForward.Picture"), System.Drawing.Bitmap)
        Me.ButtonForward.PictureHit = CType(resources.GetObject("ButtonForward.PictureHit"), System.Drawing.Bitmap)
        Me.ButtonForward.PictureOver = CType(resources.GetObject("ButtonForward.PictureOver"), System.Drawing.Bitmap)
        Me.ButtonForward.Size = New System.Drawing.Size(58, 22)
        Me.ButtonForward.Storage = Nothing
        Me.ButtonForward.Storage1 = Nothing
        Me.ButtonForward.Storage2 = Nothing
        Me.ButtonForward.Storage3 = Nothing
        Me.ButtonForward.TabIndex = 91
        '
        'ButtonPause
        '
        Me.ButtonPause.AutoSize = True
        Me.ButtonPause.BackColor = System.Drawing.Color.Transparent
        Me.ButtonPause.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonPause.Location = New System.Drawing.Point(199, 163)
        Me.ButtonPause.Name = "ButtonPause"
        Me.ButtonPause.Picture = CType(resources.GetObject("ButtonPause.Picture"), System.Drawing.Bitmap)
        Me.ButtonPause.PictureHit = CType(resources.GetObject("ButtonPause.PictureHit"), System.Drawing.Bitmap)
        Me.ButtonPause.PictureOver = CType(resources.GetObject("ButtonPause.PictureOver"), System.Drawing.Bitmap)
        Me.ButtonPause.Size = New System.Drawing.Size(58, 22)
        Me.ButtonPause.Storage = Nothing
        Me.ButtonPause.Storage1 = Nothing
        Me.ButtonPause.Storage2 = Nothing
        Me.ButtonPause.Storage3 = Nothing
        Me.ButtonPause.TabIndex = 90
        '
        'ButtonStop
        '
        Me.ButtonStop.AutoSize = True
        Me.ButtonStop.BackColor = System.Drawing.Color.Transparent
        Me.ButtonStop.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonStop.Location = New System.Drawing.Point(141, 163)
        Me.ButtonStop.Name = "ButtonStop"
        Me.ButtonStop.Picture = CType(resources.GetObject("ButtonStop.Picture"), System.Drawing.Bitmap)
        Me.ButtonStop.PictureHit = CType(resources.GetObject("ButtonStop.PictureHit"), System.Drawing.Bitmap)
        Me.ButtonStop.PictureOver = CType(resources.GetObject("ButtonStop.PictureOver"), System.Drawing.Bitmap)
        Me.ButtonStop.Size = New System.Drawing.Size(58, 22)
        Me.ButtonStop.Storage = Nothing
        Me.ButtonStop.Storage1 = Nothing
        Me.ButtonStop.Storage2 = Nothing
        Me.ButtonStop.Storage3 = Nothing
        Me.ButtonStop.TabIndex = 89
        '
        'FavButton2
        '
        Me.FavButton2.AutoSize = True
        Me.FavButton2.BackColor = System.Drawing.Color.Transparent
        Me.FavButton2.Cursor = System.Windows.Forms.Cursors.Default
        Me.FavButton2.Location = New System.Drawing.Point(81, 143)
        Me.FavButton2.Name = "FavButton2"
        Me.FavButton2.Picture = CType(resources.GetObject("FavButton2.Picture"), System.Drawing.Bitmap)
        Me.FavButton2.PictureHit = CType(resources.GetObject("FavButton2.PictureHit"), System.Drawing.Bitmap)
        Me.FavButton2.PictureOver = CType(resources.GetObject("FavButton2.PictureOver"), System.Drawing.Bitmap)
        Me.FavButton2.Size = New System.Drawing.Size(39, 15)
        Me.FavButton2.Storage = Nothing
        Me.FavButton2.Storage1 = Nothing
        Me.FavButton2.Storage2 = Nothing
        Me.FavButton2.Storage3 = Nothing
        Me.FavButton2.TabIndex = 87
        '
        'ButtonPlay
        '
        Me.ButtonPlay.AutoSize = True
        Me.ButtonPlay.BackColor = System.Drawing.Color.Transparent
        Me.ButtonPlay.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonPlay.Location = New System.Drawing.Point(83, 163)
        Me.ButtonPlay.Name = "ButtonPlay"
        Me.ButtonPlay.Picture = CType(resources.GetObject("ButtonPlay.Picture"), System.Drawing.Bitmap)
        Me.ButtonPlay.PictureHit = CType(resources.GetObject("ButtonPlay.PictureHit"), System.Drawing.Bitmap)
        Me.ButtonPlay.PictureOver = CType(resources.GetObject("ButtonPlay.PictureOver"), System.Drawing.Bitmap)
        Me.ButtonPlay.Size = New System.Drawing.Size(58, 22)
        Me.ButtonPlay.Storage = Nothing
        Me.ButtonPlay.Storage1 = Nothing
        Me.ButtonPlay.Storage2 = Nothing
        Me.ButtonPlay.Storage3 = Nothing
        Me.ButtonPlay.TabIndex = 88
        '
        'FavButton3
        '
        Me.FavButton3.AutoSize = True
        Me.FavButton3.BackColor = System.Drawing.Color.Transparent
        Me.FavButton3.Cursor = System.Windows.Forms.Cursors.Default
        Me.FavButton3.Location = New System.Drawing.Point(127, 143)
        Me.FavButton3.Name = "FavButton3"
        Me.FavButton3.Picture = CType(resources.GetObject("FavButton3.Picture"), System.Drawing.Bitmap)
        Me.FavButton3.PictureHit = CType(resources.GetObject("FavButton3.PictureHit"), System.Drawing.Bitmap)
        Me.FavButton3.PictureOver = CType(resources.GetObject("FavButton3.PictureOver"), System.Drawing.Bitmap)
        Me.FavButton3.Size = New System.Drawing.Size(39, 15)
        Me.FavButton3.Storage = Nothing
        Me.FavButton3.Storage1 = Nothing
        Me.FavButton3.Storage2 = Nothing
        Me.FavButton3.Storage3 = Nothing
        Me.FavButton3.TabIndex = 86
        '
        'FavButton5
        '
        Me.FavButton5.AutoSize = True
        Me.FavButton5.BackColor = System.Drawing.Color.Transparent
        Me.FavButton5.Cursor = System.Windows.Forms.Cursors.Default
        Me.FavButton5.Location = New System.Drawing.Point(219, 143)
        Me.FavButton5.Name = "FavButton5"
        Me.FavButton5.Picture = CType(resources.GetObject("FavButton5.Picture"), System.Drawing.Bitmap)
        Me.FavButton5.PictureHit = CType(resources.GetObject("FavButton5.PictureHit"), System.Drawing.Bitmap)
        Me.FavButton5.PictureOver = CType(resources.GetObject("FavButton5.PictureOver"), System.Drawing.Bitmap)
        Me.FavButton5.Size = New System.Drawing.Size(39, 15)
        Me.FavButton5.Storage = Nothing
        Me.FavButton5.Storage1 = Nothing
        Me.FavButton5.Storage2 = Nothing
        Me.FavButton5.Storage3 = Nothing
        Me.FavButton5.TabIndex = 85
        '
        'FavButton4
        '
        Me.FavButton4.AutoSize = True
        Me.FavButton4.BackColor = System.Drawing.Color.Transparent
        Me.FavButton4.Cursor = System.Windows.Forms.Cursors.Default
        Me.FavButton4.Location = New System.Drawing.Point(173, 143)
        Me.FavButton4.Name = "FavButton4"
        Me.FavButton4.Picture = CType(resources.GetObject("FavButton4.Picture"), System.Drawing.Bitmap)
        Me.FavButton4.PictureHit = CType(resources.GetObject("FavButton4.PictureHit"), System.Drawing.Bitmap)
        Me.FavButton4.PictureOver = CType(resources.GetObject("FavButton4.PictureOver"), System.Drawing.Bitmap)
        Me.FavButton4.Size = New System.Drawing.Size(39, 15)
        Me.FavButton4.Storage = Nothing
        Me.FavButton4.Storage1 = Nothing
        Me.FavButton4.Storage2 = Nothing
        Me.FavButton4.Storage3 = Nothing
        Me.FavButton4.TabIndex = 84
        '
        'FavButton1
        '
        Me.FavButton1.AutoSize = True
        Me.FavButton1.BackColor = System.Drawing.Color.Transparent
        Me.FavButton1.Cursor = System.Windows.Forms.Cursors.Default
        Me.FavButton1.Location = New System.Drawing.Point(35, 143)
        Me.FavButton1.Name = "FavButton1"
        Me.FavButton1.Picture = CType(resources.GetObject("FavButton1.Picture"), System.Drawing.Bitmap)
        Me.FavButton1.PictureHit = CType(resources.GetObject("FavButton1.PictureHit"), System.Drawing.Bitmap)
        Me.FavButton1.PictureOver = CType(resources.GetObject("FavButton1.PictureOver"), System.Drawing.Bitmap)
        Me.FavButton1.Size = New System.Drawing.Size(39, 15)
        Me.FavButton1.Storage = Nothing
        Me.FavButton1.Storage1 = Nothing
        Me.FavButton1.Storage2 = Nothing
        Me.FavButton1.Storage3 = Nothing
        Me.FavButton1.TabIndex = 83
        '
        'FavButton6
        '
        Me.FavButton6.AutoSize = True
        Me.FavButton6.BackColor = System.Drawing.Color.Transparent
        Me.FavButton6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FavButton6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FavButton6.Location = New System.Drawing.Point(265, 143)
        Me.FavButton6.Name = "FavButton6"
        Me.FavButton6.Picture = CType(resources.GetObject("FavButton6.Picture"), System.Drawing.Bitmap)
        Me.FavButton6.PictureHit = CType(resources.GetObject("FavButton6.PictureHit"), System.Drawing.Bitmap)
        Me.FavButton6.PictureOver = CType(resources.GetObject("FavButton6.PictureOver"), System.Drawing.Bitmap)
        Me.FavButton6.Size = New System.Drawing.Size(39, 15)
        Me.FavButton6.Storage = Nothing
        Me.FavButton6.Storage1 = Nothing
        Me.FavButton6.Storage2 = Nothing
        Me.FavButton6.Storage3 = Nothing
        Me.FavButton6.TabIndex = 82
        '
        'FavHasButton2
        '
        Me.FavHasButton2.AutoSize = True
        Me.FavHasButton2.BackColor = System.Drawing.Color.Transparent
        Me.FavHasButton2.Cursor = System.Windows.Forms.Cursors.Default
        Me.FavHasButton2.Location = New System.Drawing.Point(81, 143)
        Me.FavHasButton2.Name = "FavHasButton2"
        Me.FavHasButton2.Picture = CType(resources.GetObject("FavHasButton2.Picture"), System.Drawing.Bitmap)
        Me.FavHasButton2.PictureHit = CType(resources.GetObject("FavHasButton2.PictureHit"), System.Drawing.Bitmap)
        Me.FavHasButton2.PictureOver = CType(resources.GetObject("FavHasButton2.PictureOver"), System.Drawing.Bitmap)
        Me.FavHasButton2.Size = New System.Drawing.Size(39, 15)
        Me.FavHasButton2.Storage = Nothing
        Me.FavHasButton2.Storage1 = Nothing
        Me.FavHasButton2.Storage2 = Nothing
        Me.FavHasButton2.Storage3 = Nothing
        Me.FavHasButton2.TabIndex = 80
        Me.FavHasButton2.Visible = False
        '
        'FavHasButton3
        '
        Me.FavHasButton3.AutoSize = True
        Me.FavHasButton3.BackColor = System.Drawing.Color.Transparent
        Me.FavHasButton3.Cursor = System.Windows.Forms.Cursors.Default
        Me.FavHasButton3.Location = New System.Drawing.Point(127, 143)
        Me.FavHasButton3.Name = "FavHasButton3"
        Me.FavHasButton3.Picture = CType(resources.GetObject("FavHasButton3.Picture"), System.Drawing.Bitmap)
        Me.FavHasButton3.PictureHit = CType(resources.GetObject("FavHasButton3.PictureHit"), System.Drawing.Bitmap)
        Me.FavHasButton3.PictureOver = CType(resources.GetObject("FavHasButton3.PictureOver"), System.Drawing.Bitmap)
        Me.FavHasButton3.Size = New System.Drawing.Size(39, 15)
        Me.FavHasButton3.Storage = Nothing
        Me.FavHasButton3.Storage1 = Nothing
        Me.FavHasButton3.Storage2 = Nothing
        Me.FavHasButton3.Storage3 = Nothing
        Me.FavHasButton3.TabIndex = 79
        Me.FavHasButton3.Visible = False
        '
        'FavHasButton5
        '
        Me.FavHasButton5.AutoSize = True
        Me.FavHasButton5.BackColor = System.Drawing.Color.Transparent
        Me.FavHasButton5.Cursor = System.Windows.Forms.Cursors.Default
        Me.FavHasButton5.Location = New System.Drawing.Point(219, 143)
        Me.FavHasButton5.Name = "FavHasButton5"
        Me.FavHasButton5.Picture = CType(resources.GetObject("FavHasButton5.Picture"), System.Drawing.Bitmap)
        Me.FavHasButton5.PictureHit = CType(resources.GetObject("FavHasButton5.PictureHit"), System.Drawing.Bitmap)
        Me.FavHasButton5.PictureOver = CType(resources.GetObject("FavHasButton5.PictureOver"), System.Drawing.Bitmap)
        Me.FavHasButton5.Size = New System.Drawing.Size(39, 15)
        Me.FavHasButton5.Storage = Nothing
        Me.FavHasButton5.Storage1 = Nothing
        Me.FavHasButton5.Storage2 = Nothing
        Me.FavHasButton5.Storage3 = Nothing
        Me.FavHasButton5.TabIndex = 78
        Me.FavHasButton5.Visible = False
        '
        'FavHasButton4
        '
        Me.FavHasButton4.AutoSize = True
        Me.FavHasButton4.BackColor = System.Drawing.Color.Transparent
        Me.FavHasButton4.Cursor = System.Windows.Forms.Cursors.Default
        Me.FavHasButton4.Location = New System.Drawing.Point(173, 143)
        Me.FavHasButton4.Name = "FavHasButton4"
        Me.FavHasButton4.Picture = CType(resources.GetObject("FavHasButton4.Picture"), System.Drawing.Bitmap)
        Me.FavHasButton4.PictureHit = CType(resources.GetObject("FavHasButton4.PictureHit"), System.Drawing.Bitmap)
        Me.FavHasButton4.PictureOver = CType(resources.GetObject("FavHasButton4.PictureOver"), System.Drawing.Bitmap)
        Me.FavHasButton4.Size = New System.Drawing.Size(39, 15)
        Me.FavHasButton4.Storage = Nothing
        Me.FavHasButton4.Storage1 = Nothing
        Me.FavHasButton4.Storage2 = Nothing
        Me.FavHasButton4.Storage3 = Nothing
        Me.FavHasButton4.TabIndex = 77
        Me.FavHasButton4.Visible = False
        '
        'FavHasButton1
        '
        Me.FavHasButton1.AutoSize = True
        Me.FavHasButton1.BackColor = System.Drawing.Color.Transparent
        Me.FavHasButton1.Cursor = System.Windows.Forms.Cursors.Default
        Me.FavHasButton1.Location = New System.Drawing.Point(35, 143)
        Me.FavHasButton1.Name = "FavHasButton1"
        Me.FavHasButton1.Picture = CType(resources.GetObject("FavHasButton1.Picture"), System.Drawing.Bitmap)
        Me.FavHasButton1.PictureHit = CType(resources.GetObject("FavHasButton1.PictureHit"), System.Drawing.Bitmap)
        Me.FavHasButton1.PictureOver = CType(resources.GetObject("FavHasButton1.PictureOver"), System.Drawing.Bitmap)
        Me.FavHasButton1.Size = New System.Drawing.Size(39, 15)
        Me.FavHasButton1.Storage = Nothing
        Me.FavHasButton1.Storage1 = Nothing
        Me.FavHasButton1.Storage2 = Nothing
        Me.FavHasButton1.Storage3 = Nothing
        Me.FavHasButton1.TabIndex = 74
        Me.FavHasButton1.Visible = False
        '
        'FavHasButton6
        '
        Me.FavHasButton6.AutoSize = True
        Me.FavHasButton6.BackColor = System.Drawing.Color.Transparent
        Me.FavHasButton6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FavHasButton6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FavHasButton6.Location = New System.Drawing.Point(265, 143)
        Me.FavHasButton6.Name = "FavHasButton6"
        Me.FavHasButton6.Picture = CType(resources.GetObject("FavHasButton6.Picture"), System.Drawing.Bitmap)
        Me.FavHasButton6.PictureHit = CType(resources.GetObject("FavHasButton6.PictureHit"), System.Drawing.Bitmap)
        Me.FavHasButton6.PictureOver = CType(resources.GetObject("FavHasButton6.PictureOver"), System.Drawing.Bitmap)
        Me.FavHasButton6.Size = New System.Drawing.Size(39, 15)
        Me.FavHasButton6.Storage = Nothing
        Me.FavHasButton6.Storage1 = Nothing
        Me.FavHasButton6.Storage2 = Nothing
        Me.FavHasButton6.Storage3 = Nothing
        Me.FavHasButton6.TabIndex = 72
        Me.FavHasButton6.Visible = False
        '
        'SliderSpeed
        '
        Me.SliderSpeed.BackColor = System.Drawing.Color.Transparent
        Me.SliderSpeed.BackgroundImage = CType(resources.GetObject("SliderSpeed.BackgroundImage"), System.Drawing.Image)
        Me.SliderSpeed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SliderSpeed.Location = New System.Drawing.Point(31, 53)
        Me.SliderSpeed.Maximum = 1500
        Me.SliderSpeed.Minimum = 500
        Me.SliderSpeed.Name = "SliderSpeed"
        Me.SliderSpeed.Size = New System.Drawing.Size(12, 82)
        Me.SliderSpeed.SmallChange = 1
        Me.SliderSpeed.TabIndex = 51
        Me.SliderSpeed.Value = 1000
        '
        'SliderVolume
        '
        Me.SliderVolume.BackColor = System.Drawing.Color.Transparent
        Me.SliderVolume.BackgroundImage = CType(resources.GetObject("SliderVolume.BackgroundImage"), System.Drawing.Image)
        Me.SliderVolume.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SliderVolume.Location = New System.Drawing.Point(48, 53)
        Me.SliderVolume.Maximum = 1000
        Me.SliderVolume.Minimum = 0
        Me.SliderVolume.Name = "SliderVolume"
        Me.SliderVolume.Size = New System.Drawing.Size(12, 82)
        Me.SliderVolume.SmallChange = 1
        Me.SliderVolume.TabIndex = 50
        Me.SliderVolume.Value = 500
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 11)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(339, 362)
        Me.Controls.Add(Me.LabelNext)
        Me.Controls.Add(Me.LblNextSong)
        Me.Controls.Add(Me.PanelAdd)
        Me.Controls.Add(Me.ButtonSetup)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.ButtonAdd)
        Me.Controls.Add(Me.PanelOptions)
        Me.Controls.Add(Me.LabelVer)
        Me.Controls.Add(Me.PicSound)
        Me.Controls.Add(Me.PicPlay)
        Me.Controls.Add(Me.PicStop)
        Me.Controls.Add(Me.PicPause)
        Me.Controls.Add(Me.PicMono)
        Me.Controls.Add(Me.PicStereo)
        Me.Controls.Add(Me.ButtonMinimize)
        Me.Controls.Add(Me.ButtonTray)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.TextBoxSearch)
        Me.Controls.Add(Me.SliderTime)
        Me.Controls.Add(Me.lblPos)
        Me.Controls.Add(Me.lblListName)
        Me.Controls.Add(Me.ButtonBack)
        Me.Controls.Add(Me.ButtonForward)
        Me.Controls.Add(Me.ButtonPause)
        Me.Controls.Add(Me.ButtonStop)
        Me.Controls.Add(Me.FavButton2)
        Me.Controls.Add(Me.ButtonPlay)
        Me.Controls.Add(Me.FavButton3)
        Me.Controls.Add(Me.FavButton5)
        Me.Controls.Add(Me.FavButton4)
        Me.Controls.Add(Me.FavButton1)
        Me.Controls.Add(Me.FavButton6)
        Me.Controls.Add(Me.FavHasButton2)
        Me.Controls.Add(Me.FavHasButton3)
        Me.Controls.Add(Me.FavHasButton5)
        Me.Controls.Add(Me.FavHasButton4)
        Me.Controls.Add(Me.FavHasButton1)
        Me.Controls.Add(Me.FavHasButton6)
        Me.Controls.Add(Me.LabelSrch)
        Me.Controls.Add(Me.LabelFreq)
        Me.Controls.Add(Me.LabelLink)
        Me.Controls.Add(Me.LabelSong)
        Me.Controls.Add(Me.SliderSpeed)
        Me.Controls.Add(Me.SliderVolume)
        Me.Controls.Add(Me.lblsong)
        Me.Controls.Add(Me.TxtSong)
        Me.Controls.Add(Me.lblBitrate)
        Me.Controls.Add(Me.lblDur)
        Me.Controls.Add(Me.dgSearchList)
        Me.Controls.Add(Me.lblBigPos)
        Me.Controls.Add(Me.PicRepeat)
        Me.Controls.Add(Me.PicRandom)
        Me.Controls.Add(Me.PicNoRepeat)
        Me.Controls.Add(Me.PicNoRandom)
        Me.Controls.Add(Me.PicMute)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dgPreviousList)
        Me.Controls.Add(Me.dgPlayList)
        Me.Controls.Add(Me.LabelPlaylist)
        Me.Controls.Add(Me.dgFavoriteList)
        Me.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TALARa"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        CType(Me.dgPlayList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PLMenu.ResumeLayout(False)
        CType(Me.dgSearchList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicStereo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicRandom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicRepeat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMono, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPause, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPlay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicStop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicNoRepeat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicNoRandom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMute, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSound, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelOptions.ResumeLayout(False)
        Me.PanelOptions.PerformLayout()
        Me.PanelAdd.ResumeLayout(False)
        Me.PanelAdd.PerformLayout()
        CType(Me.dgPreviousList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgFavoriteList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
