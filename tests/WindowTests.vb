''' <summary>
''' Drives the main window through clicks, raised protected events and one private handler reached
''' by reflection. It covers the options panel, drawing, auto-play, hiding to the tray, and moving
''' the window by dragging its background. Each test starts from fresh state and closes its form at
''' the end.
''' </summary>
Public Class WindowTests
    Public Sub New()
        Fresh()
    End Sub

    <Fact>
    Public Sub OptionsAreShownAndKept()
        Dim Form As frmMain = Start()
        Click(Form.ButtonSetup)
        Assert.True(Form.PanelOptions.Visible)
        Form.CBAutoPlay.Checked = True
        Form.CBOnTop.Checked = True
        ' Ticking a box takes effect at once: the setting is stored and TopMost changes while the
        ' panel is still open.
        Assert.True(Settings.AutoPlay)
        Assert.True(Form.TopMost)
        Click(Form.LblOptionsClose)
        Assert.False(Form.PanelOptions.Visible)
        Form.Close()
    End Sub

    <Fact>
    Public Sub WindowAndOptionsAreDrawnWithNoTransparencyKeyShowing()
        Dim Form As frmMain = Start()
        Click(Form.ButtonSetup)
        ' The pause lets the window and panel finish drawing before the screen is captured.
        Pump(500)
        Using Shot As New Bitmap(Form.Width, Form.Height)
            Using Screen As Graphics = Graphics.FromImage(Shot)
                Screen.CopyFromScreen(Form.Location, Point.Empty, Form.Size)
            End Using
            Dim Red As Integer = Form.TransparencyKey.ToArgb()
            ' Every pixel is scanned through one flat index, with i Mod width as x and i \ width
            ' as y. For a 400-wide shot, index 805 is pixel (5, 2). Any pixel matching the
            ' transparency key counts as the key showing through.
            Dim Shown As Integer = Enumerable.Range(0, Shot.Width * Shot.Height).Count(Function(i) Shot.GetPixel(i Mod Shot.Width, i \ Shot.Width).ToArgb() = Red)
            Assert.Equal(0, Shown)
        End Using
        Form.Close()
    End Sub

    <Fact>
    Public Sub AutoPlayStartsTheListAtStart()
        Dim First As String = Mp3("a.mp3", 3)
        Mp3("b.mp3", 3)
        Settings.AutoPlay = True
        Dim Form As frmMain = WithSongs("a", "b")
        ' With AutoPlay on, the first listed song should already be loaded and playing when the
        ' form comes back, without any click.
        Assert.Equal(First, MusicPlayer(Form).filename)
        Assert.Equal("playing", MusicPlayer(Form).currentStatus)
        Form.Close()
    End Sub

    <Fact>
    Public Sub TrayButtonHidesAndTrayIconBringsBack()
        Dim Form As frmMain = Start()
        Click(Form.ButtonTray)
        Assert.False(Form.Visible)
        Assert.True(Form.NotifyTray.Visible)
        ' The tray handler is private, so it is looked up by name and invoked with a single
        ' left-button press.
        Form.GetType().GetMethod("NotifyTray_MouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form, {Form.NotifyTray, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
        Assert.True(Form.Visible)
        Form.Close()
    End Sub

    <Fact>
    Public Sub DraggingTheBackgroundMovesTheWindow()
        Dim Form As frmMain = Start()
        Cursor.Position = New Point(300, 200)
        Raise(Form, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 20, 10, 0))
        Cursor.Position = New Point(350, 240)
        Raise(Form, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 70, 50, 0))
        Raise(Form, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 70, 50, 0))
        Pump(100)
        ' The grab point (20, 10) stays under the cursor, so the new location is the final cursor
        ' minus that offset: (350 − 20, 240 − 10) = (330, 230).
        Assert.Equal(New Point(330, 230), Form.Location)
        Form.Close()
    End Sub
End Class
