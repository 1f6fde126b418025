Imports Microsoft.Win32

Public Class LinkTests
    Public Sub New()
        Prepare()
    End Sub

    ''' <summary>Sends text to the player's window as another copy does: message 1024, one character each, then 0.</summary>
    Private Shared Sub Send(ByVal p As Mp3Player.Player, ByVal text As String)
        ' AscW turns each character into its UTF-16 code, which travels in LParam. The appended 0
        ' ends the string, so an empty text sends only that 0.
        For Each code As Integer In text.Select(Function(character) AscW(character)).Concat({0})
            CallMember(p, "WndProc", Message.Create(p.Handle, 1024, IntPtr.Zero, New IntPtr(code)))
        Next
    End Sub

    <Fact>
    Public Sub ASecondCopysCommandsAndFilesReachTheRunningPlayer()
        WithPlayer(Sub(p)
                       ' An empty send is a bare terminator. The commands after it must still act
                       ' normally.
                       Send(p, "")
                       ' A lone "n" moves playback from row 0 to row 1, and a lone "s" stops it.
                       Send(p, "n")
                       Assert.Equal(1, p.lastindex)
                       Send(p, "s")
                       Assert.False(p.playing)
                       ' Paths joined by "|" are taken as files. They replace the three rows in
                       ' the order sent, and the first of them starts playing.
                       Send(p, Song("two.mp3") & "|" & Song("one.mp3"))
                       Assert.Equal(2, p.ListView1.Items.Count)
                       Assert.Equal(Song("two.mp3"), p.ListView1.Items(0).SubItems(4).Text)
                       Assert.True(p.playing)
                       Assert.Equal("Second Song", p.lblTitle.Text)
                   End Sub, Song("long.mp3"), Song("one.mp3"), Song("two.mp3"))
    End Sub

    <Fact>
    Public Sub ThePlayerRunsTheWidgetsCommandOnceAndPublishesItsState()
        WithPlayer(Sub(p)
                       Pump(300)
                       ' After 300 ms of pumping, the player has published its state under RegKey:
                       ' value "1" reads "True", value "2" reads "False", and Title holds the
                       ' playing song's title.
                       Assert.Equal("True", Registry.GetValue(RegKey, "1", ""))
                       Assert.Equal("False", Registry.GetValue(RegKey, "2", ""))
                       Assert.Equal("Long Song", Registry.GetValue(RegKey, "Title", ""))
                       ' Writing Function makes the player run that command and then clear it. The
                       ' later 300 ms pump with the index still at 1 shows that the command ran
                       ' only once.
                       Registry.SetValue(RegKey, "Function", "next")
                       Assert.True(WaitFor(Function() p.lastindex = 1))
                       Assert.Equal("", Registry.GetValue(RegKey, "Function", Nothing))
                       Pump(300)
                       Assert.Equal(1, p.lastindex)
                       Registry.SetValue(RegKey, "Function", "play")
                       ' After "play", value "2" turns "True".
                       Assert.True(WaitFor(Function() "True".Equals(Registry.GetValue(RegKey, "2", ""))))
                       Registry.SetValue(RegKey, "Function", "prev")
                       ' "prev" moves back from row 1 to row 0.
                       Assert.True(WaitFor(Function() p.lastindex = 0))
                       p.picStop_Click(Nothing, Nothing)
                       ' Stopping from the form turns "1" to "False" and "3" to "True".
                       Assert.True(WaitFor(Function() "False".Equals(Registry.GetValue(RegKey, "1", ""))))
                       Assert.Equal("True", Registry.GetValue(RegKey, "3", ""))
                       ' "exit" disposes the form, and Title then falls back to the player's own
                       ' name.
                       Registry.SetValue(RegKey, "Function", "exit")
                       Assert.True(WaitFor(Function() p.IsDisposed))
                       Assert.Equal("Aero Glass Mp3 Player", Registry.GetValue(RegKey, "Title", ""))
                   End Sub, Song("long.mp3"), Song("long.mp3"))
    End Sub
End Class
