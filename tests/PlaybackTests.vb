''' <summary>
''' Plays short real songs through the player form and checks pausing, stopping, track ends,
''' navigation, seeking, volume, the meter, taskbar progress and corner pause. Each test receives
''' the form through WithPlayer with its songs listed after the lambda. Tests call click handlers
''' directly, or protected handlers by name through CallMember. Pump and WaitFor let time pass so
''' the player's timers can act, and flags such as Repeat and cornerpause are read from
''' MySettings.Default after the clicks that set them.
''' </summary>
Public Class PlaybackTests
    Public Sub New()
        Prepare()
    End Sub

    <Fact>
    Public Sub PlayPausesAndResumesAndTheClockHoldsWhilePaused()
        WithPlayer(Sub(p)
                       ' 1.2 s of playback makes the held position at least 1.
                       Pump(1200)
                       p.PicPlay_Click(Nothing, Nothing)
                       Assert.True(p.pause)
                       Dim held As Integer = Position(p)
                       Assert.True(held >= 1)
                       Pump(1200)
                       ' While paused, another 1.2 s leaves the position unchanged.
                       Assert.Equal(held, Position(p))
                       p.PicPlay_Click(Nothing, Nothing)
                       Assert.False(p.pause)
                       Pump(1200)
                       Assert.True(Position(p) > held)
                       ' Enter on a selected row plays that row.
                       p.ListView1.Items(0).Selected = True
                       ' ChrW(13) is Enter, which restarts the selected row from position 0.
                       CallMember(p.ListView1, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
                       Assert.Equal(0, Position(p))
                   End Sub, Song("long.mp3"))
    End Sub

    <Fact>
    Public Sub StopEndsPlaybackAndPlayStartsAgainFromTheSelectedRow()
        WithPlayer(Sub(p)
                       p.picStop_Click(Nothing, Nothing)
                       Assert.False(p.playing)
                       Assert.True(p.stoped)
                       ' Stop resets the time label to zeros.
                       Assert.Equal("00:00 - 00:00 (0 Kbps)", p.lblTime.Text)
                       ' The pump shows that no timer restarts playback after a stop.
                       Pump(500)
                       Assert.False(p.playing)
                       p.ListView1.Items(1).Selected = True
                       ' After a stop, Play starts the selected row, here index 1.
                       p.PicPlay_Click(Nothing, Nothing)
                       Assert.True(p.playing)
                       Assert.Equal(1, p.lastindex)
                   End Sub, Song("one.mp3"), Song("two.mp3"))
    End Sub

    <Fact>
    Public Sub AtATracksEndTheNextPlaysAndAfterTheLastPlaybackStops()
        WithPlayer(Sub(p)
                       ' Nothing is clicked: one.mp3 ends by itself and two.mp3 follows.
                       Assert.True(WaitFor(Function() p.lastindex = 1))
                       Assert.Equal("Second Song", p.lblTitle.Text)
                       ' After the last row ends, playback stops instead of wrapping, and
                       ' lastindex stays on that row.
                       Assert.True(WaitFor(Function() Not p.playing))
                       Assert.True(p.stoped)
                       Assert.Equal(1, p.lastindex)
                   End Sub, Song("one.mp3"), Song("two.mp3"))
    End Sub

    <Fact>
    Public Sub NextAndPreviousWrapOnlyWithRepeat()
        WithPlayer(Sub(p)
                       ' Without Repeat, Prev at the first row stays at 0 and Next at the last row
                       ' stays at 1.
                       p.picPrev_Click(Nothing, Nothing)
                       Assert.Equal(0, p.lastindex)
                       p.picNext_Click(Nothing, Nothing)
                       p.picNext_Click(Nothing, Nothing)
                       Assert.Equal(1, p.lastindex)
                       p.PicRep_Click(Nothing, Nothing)
                       Assert.True(Mp3Player.My.MySettings.Default.Repeat)
                       ' With Repeat on, Next from the last row wraps to 0 and Prev from 0 wraps
                       ' to the last row.
                       p.picNext_Click(Nothing, Nothing)
                       Assert.Equal(0, p.lastindex)
                       p.picPrev_Click(Nothing, Nothing)
                       Assert.Equal(1, p.lastindex)
                   End Sub, Song("long.mp3"), Song("two.mp3"))
    End Sub

    <Fact>
    Public Sub ClickingTheProgressBarSeeks()
        WithPlayer(Sub(p)
                       Dim bar As ProgressBar = p.ProgressBar1
                       ' Half the bar's width lands at 5 to 6 s; a click on the last pixels gives
                       ' 11 to 12, which matches the taskbar's /12.
                       CallMember(bar, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, bar.Width \ 2, 2, 0))
                       Assert.InRange(Position(p), 5, 6)
                       ' Another button's release does not seek.
                       CallMember(bar, "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, bar.Width - 2, 2, 0))
                       Assert.InRange(Position(p), 5, 6)
                       ' Dragging stores the target and the release seeks there.
                       CallMember(bar, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, bar.Width \ 4, 2, 0))
                       CallMember(bar, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, bar.Width \ 4, 2, 0))
                       Assert.InRange(Position(p), 2, 3)
                       Pump(1100)
                       Assert.InRange(Position(p), 3, 5)
                       ' A press and click on the bar's last pixels seek near the end.
                       Dim atTheEnd As New MouseEventArgs(MouseButtons.Left, 1, bar.Width - 2, 2, 0)
                       ' The press comes before the click, as a real click would, and the pair
                       ' seeks to 11 to 12 s.
                       CallMember(bar, "OnMouseDown", atTheEnd)
                       CallMember(bar, "OnMouseClick", atTheEnd)
                       Assert.InRange(Position(p), 11, 12)
                   End Sub, Song("long.mp3"))
    End Sub

    <Fact>
    Public Sub TheSliderSetsTheVolumeAndMuteRestoresIt()
        WithPlayer(Sub(p)
                       Dim left, right As Integer
                       ' Pressing at 21 plus half the thumb's width puts the thumb's left edge at
                       ' 21, which gives volume 25 on both channels. The same 21 is expected back
                       ' after unmuting.
                       CallMember(p.voldisplay, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 21 + p.PicVol.Width \ 2, 2, 0))
                       Sound(p).GetPlayerVolume(left, right)
                       Assert.Equal(25, left)
                       Assert.Equal(25, right)
                       ' The release stores 25 as the saved Volume.
                       CallMember(p.voldisplay, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 21, 2, 0))
                       Assert.Equal(25, Mp3Player.My.MySettings.Default.Volume)
                       ' The first click mutes, setting the volume to 0 and moving the thumb to 0.
                       ' The second click restores both.
                       p.picSound_Click(Nothing, Nothing)
                       Sound(p).GetPlayerVolume(left, right)
                       Assert.Equal(0, left)
                       Assert.Equal(0, p.PicVol.Left)
                       p.picSound_Click(Nothing, Nothing)
                       Sound(p).GetPlayerVolume(left, right)
                       Assert.Equal(25, left)
                       Assert.Equal(21, p.PicVol.Left)
                   End Sub, Song("long.mp3"))
    End Sub

    <Fact>
    Public Sub TheMeterShowsAFrameWhileAToneSoundsAndNoneInSilence()
        WithPlayer(Sub(p)
                       ' While long.mp3 sounds, the meter sets a frame as Panel3's background.
                       ' After Next, two.mp3 is expected to clear it while play goes on.
                       Assert.True(WaitFor(Function() p.Panel3.BackgroundImage IsNot Nothing))
                       p.picNext_Click(Nothing, Nothing)
                       Assert.True(WaitFor(Function() p.Panel3.BackgroundImage Is Nothing))
                       Assert.True(p.playing)
                   End Sub, Song("long.mp3"), Song("two.mp3"))
    End Sub

    <Fact>
    Public Sub TheTaskbarShowsProgressPauseAndStopOnlyWhileItIsOn()
        WithPlayer(Sub(p)
                       ' Only the "taskbar:" lines printed during the given action are captured.
                       ' After 1 s, the state is Normal with a value of 0 to 2 out of 12.
                       Dim printed As String = TaskbarLines(Sub() Pump(1000))
                       Assert.Contains("taskbar: progress Normal", printed)
                       Assert.Matches("taskbar: progress value [0-2]/12", printed)
                       ' Pause and stop show Paused and Indeterminate.
                       Assert.Contains("taskbar: progress Paused", TaskbarLines(Sub() p.PicPlay_Click(Nothing, Nothing)))
                       Assert.Contains("taskbar: progress Indeterminate", TaskbarLines(Sub() p.picStop_Click(Nothing, Nothing)))
                       ' With the setting off, resuming shows NoProgress, and no Normal state
                       ' appears during the next second.
                       p.DisableTaskbarProgressTool.PerformClick()
                       Assert.False(Mp3Player.My.MySettings.Default.taskprogress)
                       p.PicPlay_Click(Nothing, Nothing)
                       printed = TaskbarLines(Sub() Pump(1000))
                       Assert.Contains("taskbar: progress NoProgress", printed)
                       Assert.DoesNotContain("Normal", printed)
                   End Sub, Song("long.mp3"))
    End Sub

    <Fact>
    Public Sub CornerPausePausesInTheTopLeftCornerAndResumesWhenTheCursorLeaves()
        WithPlayer(Sub(p)
                       ' The first click turns corner pause on, as the stored cornerpause
                       ' confirms.
                       p.DisableCornerPauseTool.PerformClick()
                       Assert.True(Mp3Player.My.MySettings.Default.cornerpause)
                       ' Moving the cursor to (0, 0) pauses playback, and moving it away resumes.
                       Cursor.Position = New Point(0, 0)
                       Assert.True(WaitFor(Function() p.pause))
                       Cursor.Position = New Point(300, 300)
                       Assert.True(WaitFor(Function() Not p.pause))
                       ' A pause made by the user is left alone.
                       p.PicPlay_Click(Nothing, Nothing)
                       Cursor.Position = New Point(0, 0)
                       Pump(1500)
                       Cursor.Position = New Point(300, 300)
                       Pump(300)
                       ' A pause made with the play button stays after the cursor leaves the
                       ' corner.
                       Assert.True(p.pause)
                   End Sub, Song("long.mp3"))
    End Sub
End Class
