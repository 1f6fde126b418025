Imports Microsoft.Win32

Public Class WidgetTests
    Public Sub New()
        Prepare()
    End Sub

    ''' <summary>Runs a test on a widget shown as My.Application shows it, and closes it after.</summary>
    Private Shared Sub WithWidget(ByVal test As Action(Of AeroGlassMp3PlayerWidget.Form1))
        ' The widget reads what it shows from the values under RegKey, which the player or the
        ' test writes.
        Dim widget As New AeroGlassMp3PlayerWidget.Form1()
        widget.Show()
        ' The pause lets the widget's timer read those values before the test looks at the
        ' controls.
        Pump(1500)
        Try
            test(widget)
        Finally
            widget.Close()
        End Try
    End Sub

    <Fact>
    Public Sub TheWidgetShowsWhatThePlayerLastWrote()
        WithPlayer(Sub(p)
                       WithWidget(Sub(w)
                                      Assert.Equal("First Song", w.Label1.Text)
                                      Assert.Equal("The Artist", w.Label2.Text)
                                      Assert.NotNull(w.PictureBox1.Image)
                                      Assert.NotNull(w.PictureBox2.Image)
                                      ' The cover file the player saved is the red picture of the tag.
                                      Dim cover As Color = CType(w.Panel2.BackgroundImage, Bitmap).GetPixel(8, 8)
                                      ' Checking broad ranges of red and green allows for scaling
                                      ' and compression of the saved cover, and the colour is
                                      ' shown if the check fails.
                                      Assert.True(cover.R > 200 AndAlso cover.G < 60, cover.ToString())
                                      Assert.Equal(FormBorderStyle.None, w.FormBorderStyle)
                                      Assert.Equal(Color.Black.ToArgb(), w.BackColor.ToArgb())
                                  End Sub)
                   End Sub, Song("one.mp3"))
    End Sub

    <Fact>
    Public Sub ALongTitleIsCutToTheWidthInTitleCase()
        ' The title is 59 characters long, so a label shorter than 59 shows that it was cut.
        Registry.SetValue(RegKey, "Title", "THE QUICK BROWN FOX JUMPS OVER the lazy dog again and again")
        Registry.SetValue(RegKey, "Artist", "x")
        WithWidget(Sub(w)
                       Assert.StartsWith("The Quick Brown Fox", w.Label1.Text)
                       Assert.True(w.Label1.Text.Length < 59)
                       Assert.True(w.PictureBox1.Image.Width <= w.Label1.Width)
                       ' An artist of one character clears the artist line.
                       Assert.Null(w.PictureBox2.Image)
                       ' An empty title after it leaves the title line empty.
                       Registry.SetValue(RegKey, "Title", "")
                       ' Calling the tick handler directly applies the new registry value at once,
                       ' without waiting for the timer.
                       CallMember(w, "Timer1_Tick", w, EventArgs.Empty)
                       Assert.Equal("", w.Label1.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub TheButtonsAndTheMenuWriteTheCommandsAndTheIconFollowsTheFlags()
        WithWidget(Sub(w)
                       w.nextTool.PerformClick()
                       Assert.Equal("next", Registry.GetValue(RegKey, "Function", ""))
                       w.prevTool.PerformClick()
                       Assert.Equal("prev", Registry.GetValue(RegKey, "Function", ""))
                       Dim playImage As Image = w.playTool.Image
                       ' Flag 1 is set and flags 2 and 3 are cleared, and after the timer has run
                       ' the play button shows a different image.
                       Registry.SetValue(RegKey, "1", "True")
                       Registry.SetValue(RegKey, "2", "False")
                       Registry.SetValue(RegKey, "3", "False")
                       Pump(200)
                       Assert.NotSame(playImage, w.playTool.Image)
                       w.playTool.PerformClick()
                       Assert.Equal("play", Registry.GetValue(RegKey, "Function", ""))
                       w.ExitAeroMusicPlayerToolStripMenuItem.PerformClick()
                       Assert.Equal("exit", Registry.GetValue(RegKey, "Function", ""))
                       ' Exiting writes "exit" and also resets flag 1 to "False".
                       Assert.Equal("False", Registry.GetValue(RegKey, "1", ""))
                   End Sub)
    End Sub

    <Fact>
    Public Sub AMovedWidgetKeepsItsPosition()
        WithWidget(Sub(w)
                       Assert.Equal(New Point(100, 100), w.Location)
                       w.Location = New Point(40, 60)
                       Pump(100)
                       ' Moving the widget updates its setting at once, before the widget closes.
                       Assert.Equal(New Point(40, 60), AeroGlassMp3PlayerWidget.My.MySettings.Default.MainFormLocation)
                   End Sub)
        ' My.Application saves the settings on exit.
        AeroGlassMp3PlayerWidget.My.MySettings.Default.Save()
        ' A new settings object reads from the saved store, which shows that the position was
        ' written out and not only held in memory.
        Assert.Equal(New Point(40, 60), New AeroGlassMp3PlayerWidget.My.MySettings().MainFormLocation)
    End Sub
End Class
