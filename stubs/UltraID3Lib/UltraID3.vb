' Stand-in for the HundredMilesSoftware UltraID3Lib tag reader, which no registry serves. It has
' only the members that the player calls and hands the reading on to TagLibSharp.
Namespace HundredMilesSoftware.UltraID3Lib

    Public Class UltraID3
        Private _frame As MPEGFrameInfo
        Private _v23 As ID3v23Tag
        Private _v1 As ID3v1Tag

        ''' <summary>
        ''' Reads the tags and the first MPEG audio frame; throws for a file it cannot read.
        ''' </summary>
        Public Sub Read(ByVal path As String)
            Using f As TagLib.File = TagLib.File.Create(path)
                Dim v2 As TagLib.Tag = f.GetTag(TagLib.TagTypes.Id3v2, False)
                Dim v1 As TagLib.Tag = f.GetTag(TagLib.TagTypes.Id3v1, False)
                _v23 = New ID3v23Tag(v2)
                _v1 = New ID3v1Tag(v1)
                _frame = Nothing
                For Each codec As TagLib.ICodec In f.Properties.Codecs
                    If TypeOf codec Is TagLib.Mpeg.AudioHeader Then
                        _frame = New MPEGFrameInfo(DirectCast(codec, TagLib.Mpeg.AudioHeader))
                        Exit For
                    End If
                Next
            End Using
        End Sub

        Public ReadOnly Property FirstMPEGFrameInfo() As MPEGFrameInfo
            Get
                Return _frame
            End Get
        End Property

        Public ReadOnly Property ID3v23Tag() As ID3v23Tag
            Get
                Return _v23
            End Get
        End Property

        Public ReadOnly Property ID3v1Tag() As ID3v1Tag
            Get
                Return _v1
            End Get
        End Property
    End Class

    Public Class MPEGFrameInfo
        ''' <summary>kbit/s</summary>
        Public ReadOnly Bitrate As Integer
        ''' <summary>Hz</summary>
        Public ReadOnly Frequency As Integer
        ''' <summary>"Stereo", "JointStereo", "DualChannel" or "Mono".</summary>
        Public ReadOnly Mode As String

        Friend Sub New(ByVal header As TagLib.Mpeg.AudioHeader)
            Bitrate = header.AudioBitrate
            Frequency = header.AudioSampleRate
            If header.ChannelMode = TagLib.Mpeg.ChannelMode.SingleChannel Then
                Mode = "Mono"
            Else
                Mode = header.ChannelMode.ToString()
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Blank Title and Artist when the file has no such tag.
    ''' </summary>
    Public Class ID3v23Tag
        Public ReadOnly Title As String = ""
        Public ReadOnly Artist As String = ""

        Friend Sub New(ByVal tag As TagLib.Tag)
            If tag Is Nothing Then Exit Sub
            Title = If(tag.Title, "")
            Artist = If(tag.FirstPerformer, "")
        End Sub
    End Class

    ''' <summary>
    ''' The same fields, read from the ID3v1 tag.
    ''' </summary>
    Public Class ID3v1Tag
        Inherits ID3v23Tag

        Friend Sub New(ByVal tag As TagLib.Tag)
            MyBase.New(tag)
        End Sub
    End Class

End Namespace
