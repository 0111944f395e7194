Imports System.Reflection
Imports System.Text
Imports SeVeN_Mp3_Player

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the player as the program does and acts on it as a user does: clicks, drags, keys and
''' answers to its dialogs. Songs are short MP3 files made here.
''' </summary>
Module Player
    Public ReadOnly Folder As String = Application.StartupPath
    Public ReadOnly Songs As String = Path.Combine(Folder, "songs")

    Public ReadOnly Property Settings As Global.SeVeN_Mp3_Player.My.MySettings
        Get
            Return Global.SeVeN_Mp3_Player.My.MySettings.Default
        End Get
    End Property

    Public Function Start() As frmMain
        Dim Form As New frmMain()
        Form.Show()
        Pump()
        Return Form
    End Function

    ''' <summary>
    ''' A player whose main list holds the given songs, as if loaded from the saved list.
    ''' </summary>
    Public Function WithSongs(ParamArray Names() As String) As frmMain
        File.WriteAllLines(Path.Combine(Folder, "main.tal"), Names.Select(Function(n) n & "|" & Path.Combine(Songs, n & ".mp3")))
        Return Start()
    End Function

    ''' <summary>
    ''' Default settings, no saved lists and an empty song folder.
    ''' </summary>
    Public Sub Fresh()
        Settings.Reset()
        File.Delete(Path.Combine(Folder, "main.tal"))
        File.Delete(Path.Combine(Folder, "favorite.tal"))
        If Directory.Exists(Songs) Then Directory.Delete(Songs, True)
        Directory.CreateDirectory(Songs)
    End Sub

    Public Function Paths(ByVal Grid As DataGridView) As String()
        Return Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Path").Value)).ToArray()
    End Function

    Public Function MusicPlayer(ByVal Form As frmMain) As csMusicLibrary
        Return Form.GetType().GetField("csMusicPlayer", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form)
    End Function

    ''' <summary>
    ''' Lets the window's messages and timers run for a while.
    ''' </summary>
    Public Sub Pump(Optional ByVal Milliseconds As Integer = 200)
        Dim Until As Date = Date.Now.AddMilliseconds(Milliseconds)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Date.Now < Until
    End Sub

    ''' <summary>
    ''' Pumps until the condition holds or ten seconds have passed.
    ''' </summary>
    Public Function WaitFor(ByVal Condition As Func(Of Boolean)) As Boolean
        Dim Until As Date = Date.Now.AddSeconds(10)
        Do Until Condition() OrElse Date.Now > Until
            Pump(50)
        Loop
        Return Condition()
    End Function

    Public Sub Raise(ByVal Target As Control, ByVal Name As String, ByVal Args As EventArgs)
        GetType(Control).GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, New Object() {Args})
    End Sub

    Private Function Mouse(ByVal Button As MouseButtons, ByVal At As Point) As MouseEventArgs
        Return New MouseEventArgs(Button, 1, At.X, At.Y, 0)
    End Function

    ''' <summary>
    ''' Presses and releases a mouse button on a control; a player button is pressed on its picture.
    ''' </summary>
    Public Sub Click(ByVal Target As Control, Optional ByVal Button As MouseButtons = MouseButtons.Left)
        If TypeOf Target Is SeVeN_Mp3_Player.Button Then Target = CType(Target, SeVeN_Mp3_Player.Button).ButtonPicture
        Raise(Target, "OnMouseDown", Mouse(Button, New Point(2, 2)))
        Raise(Target, "OnMouseUp", Mouse(Button, New Point(2, 2)))
        Raise(Target, "OnClick", EventArgs.Empty)
        Pump(50)
    End Sub

    ''' <summary>
    ''' Grabs a control at From, moves the mouse by the offset with the left button held, and lets go.
    ''' </summary>
    Public Sub Drag(ByVal Target As Control, ByVal From As Point, ByVal Offset As Size)
        Raise(Target, "OnMouseDown", Mouse(MouseButtons.Left, From))
        Raise(Target, "OnMouseMove", Mouse(MouseButtons.Left, From + Offset))
        Raise(Target, "OnMouseUp", Mouse(MouseButtons.Left, From + Offset))
        Pump(50)
    End Sub

    Public Sub DoubleClick(ByVal Grid As DataGridView, ByVal Row As Integer)
        Grid.ClearSelection()
        Grid.Rows(Row).Selected = True
        GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Grid, New Object() {New DataGridViewCellEventArgs(0, Row)})
        Pump(50)
    End Sub

    Public Sub Type(ByVal Target As Control, ByVal Key As Char)
        Raise(Target, "OnKeyPress", New KeyPressEventArgs(Key))
    End Sub

    ''' <summary>
    ''' Answers the next dialog that opens: types FileName into a file dialog's name box, if given,
    ''' and presses the button with the given text.
    ''' </summary>
    Public Sub Answer(ByVal ButtonText As String, Optional ByVal FileName As String = Nothing)
        Dim Waiter As New Timer With {.Interval = 100}
        AddHandler Waiter.Tick,
            Sub()
                Dim Dialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) Not TypeOf f Is frmMain)
                If Dialog Is Nothing OrElse Not Dialog.Visible Then Exit Sub
                Waiter.Stop()
                Dim Controls As List(Of Control) = Dialog.Controls.Cast(Of Control)().ToList()
                If FileName IsNot Nothing Then
                    Controls.OfType(Of ComboBox).Where(Function(c) c.GetType() Is GetType(ComboBox)).OrderBy(Function(c) c.Top).First().Text = FileName
                End If
                Controls.OfType(Of System.Windows.Forms.Button).First(Function(b) b.Text = ButtonText).PerformClick()
            End Sub
        Waiter.Start()
    End Sub

    ''' <summary>
    ''' A silent MPEG-1 Layer III file of about the given length: 128 kbit/s, 44.1 kHz, stereo or
    ''' mono, with an ID3v2.3 and an ID3v1 tag when their fields are given.
    ''' </summary>
    Public Function Mp3(ByVal Name As String, Optional ByVal Seconds As Double = 2, Optional ByVal Title As String = "", Optional ByVal Artist As String = "", Optional ByVal V1Title As String = "", Optional ByVal V1Artist As String = "", Optional ByVal Mono As Boolean = False) As String
        Dim FilePath As String = Path.Combine(Songs, Name)
        Directory.CreateDirectory(Path.GetDirectoryName(FilePath))
        Using Out As New FileStream(FilePath, FileMode.Create)
            If Title <> "" Then
                Dim Frames As New List(Of Byte)
                For Each Field In {Tuple.Create("TIT2", Title), Tuple.Create("TPE1", Artist)}
                    Dim Text As Byte() = Encoding.ASCII.GetBytes(ChrW(0) & Field.Item2)
                    Frames.AddRange(Encoding.ASCII.GetBytes(Field.Item1))
                    Frames.AddRange(BitConverter.GetBytes(Text.Length).Reverse())
                    Frames.AddRange({0, 0})
                    Frames.AddRange(Text)
                Next
                Out.Write(Encoding.ASCII.GetBytes("ID3"), 0, 3)
                Out.Write({3, 0, 0, 0, 0, CByte(Frames.Count >> 7), CByte(Frames.Count And 127)}, 0, 7)
                Out.Write(Frames.ToArray(), 0, Frames.Count)
            End If
            Dim Frame(416) As Byte
            Frame(0) = &HFF : Frame(1) = &HFB : Frame(2) = &H90 : Frame(3) = If(Mono, &HC0, 0)
            For Each Index In Enumerable.Range(0, CInt(Seconds * 44100 / 1152))
                Out.Write(Frame, 0, Frame.Length)
            Next
            If V1Title <> "" Then
                Dim Tag As Byte() = Encoding.ASCII.GetBytes("TAG" & V1Title.PadRight(30, ChrW(0)) & V1Artist.PadRight(30, ChrW(0)) & New String(ChrW(0), 65))
                Out.Write(Tag, 0, Tag.Length)
            End If
        End Using
        Return FilePath
    End Function
End Module
