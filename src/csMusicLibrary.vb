Imports System.IO
Imports System.Text

''' <summary>
''' Plays one song at a time through Windows' MCI, sending command strings to winmm.dll. Volumes
''' run from 0 to 1000 and speed 1000 is normal.
''' </summary>
Public Class csMusicLibrary
    Private Declare Ansi Function mciSendString Lib "winmm.dll" Alias "mciSendStringA" (ByVal lpstrCommand As String, ByVal lpstrReturnString As StringBuilder, ByVal uReturnLength As Integer, ByVal hwndCallback As IntPtr) As Integer

    Private Const DeviceAlias As String = "MediaFile"

    Public filename As String

    ''' <summary>
    ''' Sends one command to the device and returns its answer, or "" when MCI reports an error.
    ''' </summary>
    Private Function Send(ByVal Command As String) As String
        Dim Answer As New StringBuilder(128)
        If mciSendString(Command, Answer, Answer.Capacity, IntPtr.Zero) <> 0 Then Return ""
        Return Answer.ToString()
    End Function

    Private Function Status(ByVal Item As String) As Integer
        Dim Answer As Integer = 0
        Integer.TryParse(Send("status " & DeviceAlias & " " & Item), Answer)
        Return Answer
    End Function

    ''' <summary>
    ''' Opens filename and plays it from the start, closing whatever was open.
    ''' </summary>
    Public Sub playMusic()
        Send("close " & DeviceAlias)
        Send("open """ & filename & """ type mpegvideo alias " & DeviceAlias)
        Send("set " & DeviceAlias & " time format milliseconds")
        Send("play " & DeviceAlias)
    End Sub

    Public Sub stopPlay()
        Send("stop " & DeviceAlias)
        Send("close " & DeviceAlias)
    End Sub

    Public Sub pausePlay()
        Send("pause " & DeviceAlias)
    End Sub

    Public Sub resumePlay()
        Send("resume " & DeviceAlias)
    End Sub

    Public Sub closeAudioDevices()
        Send("close all")
    End Sub

    ''' <summary>
    ''' "playing", "paused " or "stopped": padded to seven characters, and "stopped" when nothing
    ''' is open.
    ''' </summary>
    Public ReadOnly Property currentStatus() As String
        Get
            Dim Mode As String = Send("status " & DeviceAlias & " mode")
            If Mode = "" Then Mode = "stopped"
            Return Mode.PadRight(7)
        End Get
    End Property

    Public ReadOnly Property positionInSec() As Double
        Get
            Return Status("position") / 1000
        End Get
    End Property

    Public ReadOnly Property durationInSec() As Integer
        Get
            Return Status("length") \ 1000
        End Get
    End Property

    Public ReadOnly Property timeRemainingInMS() As Integer
        Get
            Return Status("length") - Status("position")
        End Get
    End Property

    Public ReadOnly Property formatPosition() As String
        Get
            Return FormatTime(Int(positionInSec))
        End Get
    End Property

    Public ReadOnly Property formatDuration() As String
        Get
            Return FormatTime(durationInSec)
        End Get
    End Property

    Public ReadOnly Property formatTimeRemaining() As String
        Get
            Return FormatTime(timeRemainingInMS \ 1000)
        End Get
    End Property

    ''' <summary>
    ''' m:ss, or h:mm:ss from an hour on.
    ''' </summary>
    Private Function FormatTime(ByVal Seconds As Integer) As String
        Dim Span As TimeSpan = TimeSpan.FromSeconds(Seconds)
        If Span.TotalHours >= 1 Then Return Int(Span.TotalHours) & ":" & Span.ToString("mm\:ss")
        Return Span.Minutes & ":" & Span.ToString("ss")
    End Function

    ''' <summary>
    ''' Moves to the given second and goes on playing from there.
    ''' </summary>
    Public Sub changePosition(ByVal Seconds As Integer)
        Send("seek " & DeviceAlias & " to " & Seconds * 1000)
        Send("play " & DeviceAlias)
    End Sub

    Public Property leftVolume() As Integer
        Get
            Return Status("left volume")
        End Get
        Set(ByVal value As Integer)
            Send("setaudio " & DeviceAlias & " left volume to " & value)
        End Set
    End Property

    Public Property rightVolume() As Integer
        Get
            Return Status("right volume")
        End Get
        Set(ByVal value As Integer)
            Send("setaudio " & DeviceAlias & " right volume to " & value)
        End Set
    End Property

    Public Property volumeLevel() As Integer
        Get
            Return Status("volume")
        End Get
        Set(ByVal value As Integer)
            Send("setaudio " & DeviceAlias & " volume to " & value)
        End Set
    End Property

    Public Property playSpeed() As Integer
        Get
            Return Status("speed")
        End Get
        Set(ByVal value As Integer)
            Send("set " & DeviceAlias & " speed " & value)
        End Set
    End Property

    Public Property muteSoundOutput() As Boolean
        Get
            Return Send("status " & DeviceAlias & " audio") = "off"
        End Get
        Set(ByVal value As Boolean)
            Send("setaudio " & DeviceAlias & " " & If(value, "off", "on"))
        End Set
    End Property

    Public WriteOnly Property BassVolume() As Integer
        Set(ByVal value As Integer)
            Send("setaudio " & DeviceAlias & " bass to " & value)
        End Set
    End Property

    ''' <summary>
    ''' The playlist file's non-empty lines, one item each.
    ''' </summary>
    Public Shared Function openPlaylist(ByVal Path As String) As Collection
        Dim Items As New Collection
        For Each Line As String In File.ReadAllLines(Path)
            If Line.Trim <> "" Then Items.Add(Line)
        Next
        Return Items
    End Function

    ''' <summary>
    ''' Writes one item a line.
    ''' </summary>
    Public Shared Sub savePlaylist(ByVal Path As String, ByVal Items As Collection)
        Using Writer As New StreamWriter(Path)
            For Each Item As Object In Items
                Writer.WriteLine(Item)
            Next
        End Using
    End Sub
End Class
