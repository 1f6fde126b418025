''' <summary>
''' Drives the player's menu items, toggles and layout controls through their click and mouse
''' handlers, then checks both what changes on screen and what is stored in settings. Each test
''' hands WithPlayer a lambda that receives the player form, followed by the song paths its checks
''' depend on. Protected handlers such as OnMouseClick are invoked by name through CallMember, and
''' private fields are read through GetField. The first test also builds a fresh MySettings after
''' the lambda returns, so the stored values can be checked apart from the live Default object.
''' </summary>
Public Class LayoutTests
    Public Sub New()
        Prepare()
    End Sub

    <Fact>
    Public Sub EachSettingsItemChangesWhatItNamesAndIsSaved()
        WithPlayer(Sub(p)
                       ' settings is the shared Default instance, so the asserts on it see each
                       ' click's change with no reload.
                       Dim settings As Mp3Player.My.MySettings = Mp3Player.My.MySettings.Default
                       p.BlackToolStripMenuItem1.PerformClick()
                       Assert.Equal(Color.Black, settings.DisplayText)
                       ' The text colour is checked in two places: in the stored setting and in
                       ' the form's private displaytext field. The next click is checked only
                       ' through the field.
                       Assert.Equal(Color.Black, GetField(p, "displaytext"))
                       p.WhiteToolStripMenuItem1.PerformClick()
                       Assert.Equal(Color.White, GetField(p, "displaytext"))
                       ' The item without the trailing 1 sets the playlist colour. With two rows,
                       ' the rows then differ: the first is expected white and the second dark
                       ' gray.
                       p.BlackToolStripMenuItem.PerformClick()
                       Assert.Equal("black", settings.PlaylistColor)
                       Assert.Equal(Color.White, p.ListView1.Items(0).ForeColor)
                       Assert.Equal(Color.DarkGray, p.ListView1.Items(1).ForeColor)
                       p.WhiteToolStripMenuItem.PerformClick()
                       ' The white playlist scheme is checked through the list's background rather
                       ' than its rows. Its stored "white" is what the reload at the end expects.
                       Assert.Equal(Color.FromArgb(255, 245, 245, 245), p.ListView1.BackColor)
                       ' The same item toggles. The first click turns visualization off, stops
                       ' Vis1Timer and relabels the item.
                       p.DisableVisualizationTool.PerformClick()
                       Assert.False(settings.visual)
                       Assert.False(p.Vis1Timer.Enabled)
                       Assert.Equal("Enable Visualization", p.DisableVisualizationTool.Text)
                       ' Turned on again, it alternates the meter type.
                       p.DisableVisualizationTool.PerformClick()
                       Assert.True(settings.visual)
                       ' Turning visualization back on switches to vistype 2, which runs
                       ' Vis2Timer. The reload at the end expects 2 still stored.
                       Assert.Equal(2, settings.vistype)
                       Assert.True(p.Vis2Timer.Enabled)
                       ' Only the label is checked here; the stored false taskprogress is checked
                       ' after the lambda returns.
                       p.DisableTaskbarProgressTool.PerformClick()
                       Assert.Equal("Enable Taskbar Progress", p.DisableTaskbarProgressTool.Text)
                       ' Corner pause is a toggle with no label check: mute_timer runs while it is
                       ' on and stops on the second click.
                       p.DisableCornerPauseTool.PerformClick()
                       Assert.True(p.mute_timer.Enabled)
                       p.DisableCornerPauseTool.PerformClick()
                       Assert.False(p.mute_timer.Enabled)
                       ' Each left click on RadioButton1 flips TopMost, so two clicks leave the
                       ' window at its normal level.
                       CallMember(p.RadioButton1, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
                       Assert.True(p.TopMost)
                       CallMember(p.RadioButton1, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
                       Assert.False(p.TopMost)
                   End Sub, Song("long.mp3"), Song("two.mp3"))
        ' This instance is built after the lambda returns, so its values are the saved ones rather
        ' than those held in the Default object the clicks changed.
        Dim saved As New Mp3Player.My.MySettings()
        Assert.Equal("white", saved.PlaylistColor)
        Assert.Equal(2, saved.vistype)
        Assert.False(saved.taskprogress)
    End Sub

    <Fact>
    Public Sub ThePlaylistOpensAndClosesAndItsTabsAndTheAboutPanelSwitch()
        WithPlayer(Sub(p)
                       ' The button's X is kept so the last check can show that opening and then
                       ' closing the playlist leaves the button where it was.
                       Dim buttonPlace As Integer = p.ShowPlaylist.Bounds.X
                       p.ShowPlaylist.PerformClick()
                       ' The height grows over time rather than at once, so the test waits until
                       ' it reaches 475 instead of checking right after the click.
                       Assert.True(WaitFor(Function() p.Height >= 475))
                       Assert.True(p.playlistToolStrip.Checked)
                       ' The equalizer tab lies in sight, and a click on it there shows the equalizer.
                       Dim tab As Rectangle = p.eqToolStrip.Bounds
                       ' The tab must lie inside the strip's client area, or the synthetic mouse
                       ' events below would land outside its items.
                       Assert.True(p.ToolStrip1.ClientRectangle.Contains(tab))
                       Dim press As New MouseEventArgs(MouseButtons.Left, 1, tab.X + 5, tab.Y + 5, 0)
                       ' A move first puts the pointer over the item. The press and release that
                       ' follow, at the same point 5 pixels inside the tab, then act as a click on
                       ' it.
                       CallMember(p.ToolStrip1, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, tab.X + 5, tab.Y + 5, 0))
                       CallMember(p.ToolStrip1, "OnMouseDown", press)
                       CallMember(p.ToolStrip1, "OnMouseUp", press)
                       Assert.True(p.Panel_Eq.Visible)
                       ' Going back to the playlist tab hides the equalizer panel again.
                       p.playlistToolStrip.PerformClick()
                       Assert.False(p.Panel_Eq.Visible)
                       ' Label1's click opens the about panel, and aboutPicPlay's click closes it.
                       CallMember(p.Label1, "OnClick", EventArgs.Empty)
                       Assert.True(p.Panel_about.Visible)
                       CallMember(p.aboutPicPlay, "OnClick", EventArgs.Empty)
                       Assert.False(p.Panel_about.Visible)
                       ' Either link hands its address on and closes the panel; the player stays open.
                       For Each link As PictureBox In {p.PictureBox5, p.PictureBox6}
                           ' The panel is reopened before each link because each link click closes
                           ' it.
                           CallMember(p.Label1, "OnClick", EventArgs.Empty)
                           CallMember(link, "OnClick", EventArgs.Empty)
                           Assert.False(p.Panel_about.Visible)
                       Next
                       p.ShowPlaylist.PerformClick()
                       ' Closing shrinks the form over time as well, down to a height of at most
                       ' 249.
                       Assert.True(WaitFor(Function() p.Height <= 249))
                       ' When closed, the playlist tab is hidden, not merely unchecked.
                       Assert.False(p.playlistToolStrip.Visible)
                       Assert.Equal(buttonPlace, p.ShowPlaylist.Bounds.X)
                   End Sub)
    End Sub
End Class
