Imports System.IO

Public Class PlayerStartTests
    Public Sub New()
        Prepare()
    End Sub

    <Fact>
    Public Sub StartOpensTheGlassWindowCentredWithTheSavedSettingsAndTheQuickList()
        ' The quick list holds two song entries after the header and the #EXTINF line, which is
        ' why two list items are expected further down.
        File.WriteAllLines(Path.Combine(PlayerFolder(), "!Quicklist!.m3u"), {"#EXTM3U", "#EXTINF:,First Song", Song("one.mp3"), Song("two.mp3")})
        Mp3Player.My.MySettings.Default.Volume = 50
        Mp3Player.My.MySettings.Default.Repeat = True
        Mp3Player.My.MySettings.Default.PlaylistColor = "black"
        ' The expected size, offsets and colours are the values the player shows for the volume,
        ' repeat and colour settings set just above.
        WithPlayer(Sub(p)
                       Assert.Equal(240, p.Height)
                       Assert.Equal(Color.Black.ToArgb(), p.BackColor.ToArgb())
                       Assert.Equal("Glass Player", p.Text)
                       ' The window's starting location has already been written back to the
                       ' settings, so the next start can reuse it.
                       Assert.Equal(p.Location, Mp3Player.My.MySettings.Default.MainFormLocation)
                       Assert.True(p.Left >= 0 AndAlso p.Top >= 0)
                       Assert.Equal(42, p.PicVol.Left)
                       Assert.True(p.repeat)
                       Assert.Equal(Color.FromArgb(255, 80, 80, 80), p.ListView1.BackColor)
                       ' Only the two song paths become items; the #EXTM3U and #EXTINF lines add
                       ' none.
                       Assert.Equal(2, p.ListView1.Items.Count)
                       Assert.False(p.playing)
                   End Sub)
        ' The next start restores the position saved by the first.
        Mp3Player.My.MySettings.Default.MainFormLocation = New Point(20, 30)
        WithPlayer(Sub(p) Assert.Equal(New Point(20, 30), p.Location))
    End Sub

    <Fact>
    Public Sub FilesOnTheCommandLineFillTheListFromTheirTagsAndTheFirstPlays()
        ' Three paths are passed but only two items appear, so the text file is left out of the
        ' list.
        WithPlayer(Sub(p)
                       Assert.Equal(2, p.ListView1.Items.Count)
                       ' Column 2 shows the title first, column 3 shows the artist first, column 4
                       ' holds the full path, and the length is formatted as mm:ss.
                       Assert.Equal("Long Song - Another Artist (00:12)", p.ListView1.Items(0).SubItems(2).Text)
                       Assert.Equal("Other Band - Second Song (00:01)", p.ListView1.Items(1).SubItems(3).Text)
                       Assert.Equal(Song("two.mp3"), p.ListView1.Items(1).SubItems(4).Text)
                       Assert.True(p.playing)
                       Assert.Equal(0, p.lastindex)
                       Assert.Equal("Long Song - Another Artist - Glass Player", p.Text)
                       Assert.Equal("Long Song", p.lblTitle.Text)
                       Assert.Equal("Another Artist", p.lblArtist.Text)
                       Assert.NotNull(p.PicTitle.Image)
                       ' The cover comes from the tag: the test file carries a red picture.
                       Assert.Equal(Color.Red.ToArgb() And &HF0F0F0, CType(p.PictureBox1.Image, Bitmap).GetPixel(4, 4).ToArgb() And &HF0F0F0)
                   End Sub, Song("long.mp3"), Song("two.mp3"), Song("notes.txt"))
    End Sub

    <Fact>
    Public Sub AnUntaggedFileIsListedUnderItsFileName()
        Dim copy As String = Path.Combine(PlayerFolder(), "no tags.mp3")
        File.Copy(Song("two.mp3"), copy)
        ' All tags are stripped from a copy, so the audio is unchanged and its length of 00:01 can
        ' still be read.
        Using untagged As TagLib.File = TagLib.File.Create(copy)
            untagged.RemoveTags(TagLib.TagTypes.AllTags)
            untagged.Save()
        End Using
        WithPlayer(Sub(p)
                       ' With no tags, the file name without its extension stands in for the title
                       ' in both the list and the window caption.
                       Assert.Equal("no tags (00:01)", p.ListView1.Items(0).SubItems(2).Text)
                       Assert.Equal("no tags - Glass Player", p.Text)
                   End Sub, copy)
    End Sub
End Class
