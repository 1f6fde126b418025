''' <summary>
''' Checks that the equalizer sliders set the sound library's gains, are saved in the settings, come
''' back in the next player, reset, and can be kept as named presets. Each test runs whole players
''' through WithPlayer and reads the library's private fields to see what the sliders set.
''' </summary>
Public Class EqualizerTests
    Public Sub New()
        ' Runs before each test, so every test starts from default settings and an empty player
        ' folder with no presets.
        Prepare()
    End Sub

    ''' <summary>
    ''' Returns the ten band gains followed by the preamp gain, which is the order of TrackBar1 to
    ''' TrackBar11.
    ''' </summary>
    Private Shared Function Gains(ByVal p As Mp3Player.Player) As Integer()
        Return CType(GetField(Sound(p), "bandGains"), Integer()).Concat({CInt(GetField(Sound(p), "preampGain"))}).ToArray()
    End Function

    <Fact>
    Public Sub SlidersSetTheGainsAndComeBackAtTheNextStart()
        WithPlayer(Sub(p)
                       p.TrackBar1.Value = 20
                       p.TrackBar10.Value = 0
                       p.TrackBar11.Value = 24
                       ' Each gain is 1000 times the slider's distance from 16: 20 gives 4000, 0
                       ' gives -16000, and 24 gives a preamp of 8000.
                       Assert.Equal({4000, 0, 0, 0, 0, 0, 0, 0, 0, -16000, 8000}, Gains(p))
                       p.RadioEQ.PerformClick()
                       Assert.True(Mp3Player.My.MySettings.Default.EQ)
                       Assert.Equal("20,16,16,16,16,16,16,16,16,0,24", Mp3Player.My.MySettings.Default.Last_eq)
                   End Sub)
        ' A second player, started after the first has closed, reads the saved values back, so its
        ' sliders, gains and equalizer switch match what the first one left.
        WithPlayer(Sub(p)
                       Assert.Equal(20, p.TrackBar1.Value)
                       Assert.Equal(0, p.TrackBar10.Value)
                       Assert.Equal(24, p.TrackBar11.Value)
                       Assert.Equal({4000, 0, 0, 0, 0, 0, 0, 0, 0, -16000, 8000}, Gains(p))
                       Assert.True(p.RadioEQ.Checked)
                       Assert.True(CBool(GetField(Sound(p), "equalizerOn")))
                       CallMember(p.PicEqReset, "OnClick", EventArgs.Empty)
                       ' Reset sets every gain to 0 and saves every slider at the middle value,
                       ' 16.
                       Assert.Equal(New Integer(10) {}, Gains(p))
                       Assert.Equal(String.Join(",", Enumerable.Repeat("16", 11)), Mp3Player.My.MySettings.Default.Last_eq)
                   End Sub)
    End Sub

    <Fact>
    Public Sub APresetSavedUnderANameLoadsBackAndCanBeRemoved()
        WithPlayer(Sub(p)
                       p.TrackBar3.Value = 30
                       p.TrackBar11.Value = 2
                       ' The Answer's timer has to start before the click, because the name prompt
                       ' blocks the call until it is answered; the timer types "Loud" and presses
                       ' OK.
                       Dim answer As New Answer("OK", "Loud")
                       CallMember(p.PictureBox10, "OnClick", EventArgs.Empty)
                       ' An empty name saves nothing.
                       answer = New Answer("OK", "")
                       CallMember(p.PictureBox10, "OnClick", EventArgs.Empty)
                       p.TrackBar3.Value = 16
                       p.TrackBar11.Value = 16
                       CallMember(p.PictureBox11, "OnClick", EventArgs.Empty)
                       Assert.Equal({"Loud"}, p.Eq_menu.Items.Cast(Of ToolStripItem).Select(Function(item) item.Text).ToArray())
                       CallMember(p.Eq_menu, "OnItemClicked", New ToolStripItemClickedEventArgs(p.Eq_menu.Items(0)))
                       Assert.Equal(30, p.TrackBar3.Value)
                       Assert.Equal(2, p.TrackBar11.Value)
                       Assert.Equal({0, 0, 14000, 0, 0, 0, 0, 0, 0, 0, -14000}, Gains(p))
                       CallMember(p.PictureBox12, "OnClick", EventArgs.Empty)
                       CallMember(p.Eq_menu2, "OnItemClicked", New ToolStripItemClickedEventArgs(p.Eq_menu2.Items(0)))
                       CallMember(p.PictureBox11, "OnClick", EventArgs.Empty)
                       Assert.Equal(0, p.Eq_menu.Items.Count)
                   End Sub)
    End Sub
End Class
