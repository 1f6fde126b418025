' Stand-in for libZPlay, a Windows sound library (a native DLL and its .NET wrapper) that the player
' plays through. Only the members the player calls are here. Tags, cover picture, length and bitrate
' come from TagLibSharp, and the VU level from the samples that NLayer decodes at the current
' position. The sound device is the part not rebuilt: nothing is heard. The position runs on a clock
' from StartPlayback, holds while paused, jumps on Seek and stops at the stream's end, after which
' GetStatus reports neither playing nor paused. Volume and equalizer values are kept and read back.
Imports System.Drawing
Imports System.IO

Namespace libZPlay

    Public Enum TStreamFormat
        sfAutodetect
    End Enum

    Public Enum TTimeFormat
        tfSecond
    End Enum

    Public Enum TSeekMethod
        smFromBeginning
    End Enum

    Public Structure TStreamHMSTime
        Public hour As Integer
        Public minute As Integer
        Public second As Integer
    End Structure

    Public Structure TStreamTime
        Public sec As Integer
        Public hms As TStreamHMSTime
    End Structure

    Public Structure TStreamStatus
        Public fPlay As Boolean
        Public fPause As Boolean
    End Structure

    Public Structure TStreamInfo
        Public Length As TStreamTime
        ''' <summary>Kilobits per second.</summary>
        Public Bitrate As Integer
    End Structure

    Public Structure TID3Picture
        Public PicturePresent As Boolean
        Public Bitmap As Bitmap
    End Structure

    Public Class TID3InfoEx
        Public Title As String
        Public Artist As String
        Public Picture As TID3Picture
    End Class

    Public Class ZPlay
        Private path As String
        Private tags As TagLib.File
        Private decoder As NLayer.MpegFile
        Private block As Single()
        Private blockLength As Integer
        Private playing As Boolean
        Private paused As Boolean
        ''' <summary>Seconds played up to the last start, pause or seek.</summary>
        Private startPosition As Double
        Private ReadOnly clock As New Stopwatch()
        Private leftVolume As Integer = 100
        Private rightVolume As Integer = 100
        Private equalizerOn As Boolean
        Private equalizerPoints As Integer()
        Private preampGain As Integer
        Private ReadOnly bandGains(9) As Integer

        Public Function OpenFile(ByVal fileName As String, ByVal format As TStreamFormat) As Boolean
            Close()
            Try
                tags = TagLib.File.Create(fileName)
                path = fileName
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Sub Close()
            StopPlayback()
            If decoder IsNot Nothing Then decoder.Dispose()
            decoder = Nothing
            If tags IsNot Nothing Then tags.Dispose()
            tags = Nothing
            path = Nothing
        End Sub

        Public Sub StartPlayback()
            If tags Is Nothing Then Exit Sub
            startPosition = 0
            playing = True
            paused = False
            clock.Restart()
        End Sub

        Public Sub PausePlayback()
            If Not playing OrElse paused Then Exit Sub
            startPosition = Position()
            clock.Reset()
            paused = True
        End Sub

        Public Sub ResumePlayback()
            If Not playing OrElse Not paused Then Exit Sub
            paused = False
            clock.Restart()
        End Sub

        Public Sub StopPlayback()
            playing = False
            paused = False
            startPosition = 0
            clock.Reset()
        End Sub

        Public Sub Seek(ByVal format As TTimeFormat, ByRef time As TStreamTime, ByVal method As TSeekMethod)
            If tags Is Nothing Then Exit Sub
            startPosition = Math.Max(0, Math.Min(time.sec, LengthSeconds()))
            If playing AndAlso Not paused Then clock.Restart()
        End Sub

        Public Sub GetStatus(ByRef status As TStreamStatus)
            Position()
            status.fPlay = playing AndAlso Not paused
            status.fPause = playing AndAlso paused
        End Sub

        Public Sub GetPosition(ByRef time As TStreamTime)
            time = ToStreamTime(Position())
        End Sub

        Public Sub GetStreamInfo(ByRef info As TStreamInfo)
            If tags Is Nothing Then
                info = New TStreamInfo()
                Exit Sub
            End If
            info.Length = ToStreamTime(LengthSeconds())
            info.Bitrate = tags.Properties.AudioBitrate
        End Sub

        Public Function LoadID3Ex(ByVal info As TID3InfoEx, ByVal decodePicture As Boolean) As Boolean
            If tags Is Nothing Then Return False
            info.Title = If(tags.Tag.Title, "")
            info.Artist = If(tags.Tag.FirstPerformer, "")
            info.Picture = New TID3Picture()
            If decodePicture AndAlso tags.Tag.Pictures.Length > 0 Then
                info.Picture.Bitmap = New Bitmap(New MemoryStream(tags.Tag.Pictures(0).Data.Data))
                info.Picture.PicturePresent = True
            End If
            Return True
        End Function

        Public Sub SetPlayerVolume(ByVal left As Integer, ByVal right As Integer)
            leftVolume = left
            rightVolume = right
        End Sub

        Public Sub GetPlayerVolume(ByRef left As Integer, ByRef right As Integer)
            left = leftVolume
            right = rightVolume
        End Sub

        Public Sub EnableEqualizer(ByVal enable As Boolean)
            equalizerOn = enable
        End Sub

        Public Sub SetEqualizerPoints(ByVal frequencies As Integer(), ByVal count As Integer)
            equalizerPoints = frequencies
        End Sub

        Public Sub SetEqualizerPreampGain(ByVal gain As Integer)
            preampGain = gain
        End Sub

        Public Sub SetEqualizerBandGain(ByVal band As Integer, ByVal gain As Integer)
            bandGains(band) = gain
        End Sub

        ''' <summary>
        ''' The peak of each channel, 0 to 100, in the samples decoded at the current position; 0
        ''' while nothing plays.
        ''' </summary>
        Public Sub GetVUData(ByRef left As Integer, ByRef right As Integer)
            left = 0
            right = 0
            Dim seconds As Double = Position()
            If Not playing OrElse paused Then Exit Sub
            ' The decoder reads on from where it stands to the clock's position, and starts again
            ' from the beginning when the clock went back (Seek). The last block read is measured.
            If decoder Is Nothing OrElse decoder.Time.TotalSeconds > seconds + 1 Then
                If decoder IsNot Nothing Then decoder.Dispose()
                decoder = New NLayer.MpegFile(path)
                block = New Single(1152 * decoder.Channels - 1) {}
                blockLength = 0
            End If
            Do While decoder.Time.TotalSeconds <= seconds
                blockLength = decoder.ReadSamples(block, 0, block.Length)
                If blockLength = 0 Then Exit Do
            Loop
            For i As Integer = 0 To blockLength - 1
                Dim level As Integer = CInt(Math.Min(1, Math.Abs(block(i))) * 100)
                If i Mod decoder.Channels = 0 Then left = Math.Max(left, level)
                If i Mod decoder.Channels = decoder.Channels - 1 Then right = Math.Max(right, level)
            Next
        End Sub

        Private Function LengthSeconds() As Double
            Return tags.Properties.Duration.TotalSeconds
        End Function

        ''' <summary>The clock's position in seconds; at the stream's end playback stops there.</summary>
        Private Function Position() As Double
            If Not playing Then Return startPosition
            Dim seconds As Double = startPosition + clock.Elapsed.TotalSeconds
            If seconds >= LengthSeconds() Then
                StopPlayback()
                startPosition = LengthSeconds()
                Return startPosition
            End If
            Return seconds
        End Function

        Private Shared Function ToStreamTime(ByVal seconds As Double) As TStreamTime
            Dim time As New TStreamTime()
            time.sec = CInt(Math.Floor(seconds))
            time.hms.hour = time.sec \ 3600
            time.hms.minute = (time.sec \ 60) Mod 60
            time.hms.second = time.sec Mod 60
            Return time
        End Function
    End Class
End Namespace
