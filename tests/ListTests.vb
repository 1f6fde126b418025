Imports System.IO

Public Class ListTests
    Public Sub New()
        Prepare()
    End Sub

    ''' <summary>
    ''' Builds drag data that holds the given paths under the FileDrop format at point (0, 0), with
    ''' Copy as both the allowed and the current effect.
    ''' </summary>
    Private Shared Function Drop(ByVal ParamArray files As String()) As DragEventArgs
        Return New DragEventArgs(New DataObject(DataFormats.FileDrop, files), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
    End Function

    ''' <summary>
    ''' Renders the list as "number firstword" per row, joined by "|". For example, a row numbered 1
    ''' titled "Second Song" gives "1 Second", which keeps the order checks short.
    ''' </summary>
    Private Shared Function Titles(ByVal p As Mp3Player.Player) As String
        Return String.Join("|", p.ListView1.Items.Cast(Of ListViewItem).Select(Function(row) row.SubItems(1).Text & " " & row.SubItems(2).Text.Split(" "c)(0)))
    End Function

    <Fact>
    Public Sub FilesDroppedOnTheWindowReplaceTheListAndTheFirstPlays()
        WithPlayer(Sub(p)
                       ' A drop on the form itself, not on the list, replaces the single long.mp3
                       ' row with the dropped files in the order given.
                       CallMember(p, "OnDragDrop", Drop(Song("two.mp3"), Song("one.mp3")))
                       Assert.Equal("1 Second|2 First", Titles(p))
                       Assert.True(p.playing)
                       Assert.Equal("Second Song", p.lblTitle.Text)
                       ' A drop with no music leaves the list alone.
                       CallMember(p, "OnDragDrop", Drop(Path.Combine(Data, "..", "Tests.dll")))
                       Assert.Equal(2, p.ListView1.Items.Count)
                   End Sub, Song("long.mp3"))
    End Sub

    <Fact>
    Public Sub FilesDroppedOnTheListAreAppendedAndRowsDraggedInsideAreReordered()
        WithPlayer(Sub(p)
                       ' A drop on the list appends after the existing row and leaves the first
                       ' song playing.
                       CallMember(p.ListView1, "OnDragDrop", Drop(Song("one.mp3"), Song("two.mp3")))
                       Assert.Equal("1 Long|2 First|3 Second", Titles(p))
                       Assert.Equal("Long Song", p.lblTitle.Text)
                       ' The third row, pressed and dragged onto the first, goes before it; the playing row follows.
                       Dim rows As Control = CType(GetField(p.ListView1, "item_control"), Control)
                       CallMember(rows, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, p.ListView1.Items(2).Bounds.Y + 2 - rows.Top, 0))
                       ' DragEventArgs carries screen coordinates, so the point 5 by 2 pixels into
                       ' the first row is converted with PointToScreen.
                       Dim target As Point = p.ListView1.PointToScreen(p.ListView1.Items(0).Bounds.Location + New Size(5, 2))
                       ' The data here is the list's own selected rows with the Move effect, so
                       ' the handler reorders them instead of adding files.
                       CallMember(p.ListView1, "OnDragDrop", New DragEventArgs(New DataObject(p.ListView1.SelectedItems), 0, target.X, target.Y, DragDropEffects.Move, DragDropEffects.Move))
                       Assert.Equal("1 Second|2 Long|3 First", Titles(p))
                       ' long.mp3 was playing at index 0 and now sits at 1, so lastindex follows
                       ' it.
                       Assert.Equal(1, p.lastindex)
                       ' The drag took the release, so the next press, on the list's empty part, still has that row.
                       CallMember(rows, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, rows.Height - 5, 0))
                   End Sub, Song("long.mp3"))
    End Sub

    <Fact>
    Public Sub OpenFileAddsTheChosenFilesAndOpenFolderReplacesTheListWithItsMusic()
        WithPlayer(Sub(p)
                       ' The dialog starts in Data. The Answer made here is expected to give it
                       ' both quoted names and press Open.
                       p.OpenFileDialog.InitialDirectory = Data
                       Dim answer As New Answer("Open", """one.mp3"" ""two.mp3""")
                       CallMember(p, "PicOpenFile_Click", p, EventArgs.Empty)
                       ' Opening files appends them, so long.mp3 stays in row 1.
                       Assert.Equal("1 Long|2 First|3 Second", Titles(p))
                       p.FolderDialog.SelectedPath = Data
                       answer = New Answer("OK")
                       CallMember(p, "PicOpenDir_Click", p, EventArgs.Empty)
                       Assert.Equal(3, p.ListView1.Items.Count)
                       ' The names are compared sorted, so the order in which the folder lists its
                       ' files does not matter.
                       Assert.Equal({"long.mp3", "one.mp3", "two.mp3"}, p.ListView1.Items.Cast(Of ListViewItem).Select(Function(row) Path.GetFileName(row.SubItems(4).Text)).OrderBy(Function(name) name).ToArray())
                   End Sub, Song("long.mp3"))
    End Sub

    <Fact>
    Public Sub RemovingARowKeepsThePlayingRowMarked()
        WithPlayer(Sub(p)
                       ' Two Next clicks make row 2, two.mp3, the playing row.
                       p.picNext_Click(Nothing, Nothing)
                       p.picNext_Click(Nothing, Nothing)
                       ' A row before the playing one: the marker moves up with it.
                       p.ListView1.Items(0).Selected = True
                       p.RemoveFromListToolStripMenuItem.PerformClick()
                       ' Removing row 0 moves the playing row from index 2 to index 1.
                       Assert.Equal(1, p.lastindex)
                       Assert.Equal("1 First|2 Second", Titles(p))
                       ' The playing row itself: the marker goes to the row before it.
                       p.ListView1.Items(1).Selected = True
                       ' Backspace removes the selected row just as the menu item does.
                       CallMember(p.ListView1, "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Back)))
                       Assert.Equal(0, p.lastindex)
                       Assert.Equal("1 First", Titles(p))
                       ' The next file added lands after the remaining row.
                       p.addFile(Song("two.mp3"))
                       Assert.Equal("1 First|2 Second", Titles(p))
                       ' With no row selected, Backspace and the menu remove nothing.
                       p.ListView1.SelectedItems.Clear()
                       CallMember(p.ListView1, "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Back)))
                       p.RemoveFromListToolStripMenuItem.PerformClick()
                       Assert.Equal("1 First|2 Second", Titles(p))
                   End Sub, Song("long.mp3"), Song("one.mp3"), Song("two.mp3"))
    End Sub

    <Fact>
    Public Sub DeleteFromComputerDeletesTheFileOnlyAfterYes()
        ' The test deletes a copy, so one.mp3 itself stays in place for the other tests.
        Dim copy As String = Path.Combine(PlayerFolder(), "copy.mp3")
        File.Copy(Song("one.mp3"), copy)
        WithPlayer(Sub(p)
                       p.ListView1.Items(1).Selected = True
                       Dim answer As New Answer("No")
                       ' With "No", the confirmation keeps both the file on disk and its row.
                       p.RemoveFromComputerToolStripMenuItem.PerformClick()
                       Assert.True(File.Exists(copy))
                       Assert.Equal(2, p.ListView1.Items.Count)
                       answer = New Answer("Yes")
                       ' With "Yes", the file and its row both go, and long.mp3 keeps playing.
                       p.RemoveFromComputerToolStripMenuItem.PerformClick()
                       Assert.False(File.Exists(copy))
                       Assert.Equal("1 Long", Titles(p))
                       Assert.True(p.playing)
                   End Sub, Song("long.mp3"), copy)
    End Sub

    <Fact>
    Public Sub SortingByArtistThenAgainReversesAndMarksTheHeader()
        WithPlayer(Sub(p)
                       ' Sorting by artist orders the rows ascending by column 3 and marks that
                       ' header with "> ".
                       p.ArtistToolStripMenuItem.PerformClick()
                       Assert.Equal("1 Another|2 Other|3 The", String.Join("|", p.ListView1.Items.Cast(Of ListViewItem).Select(Function(row) row.SubItems(1).Text & " " & row.SubItems(3).Text.Split(" "c)(0))))
                       Assert.StartsWith("> ", p.ListView1.Columns(3).Text)
                       ' long.mp3 sorts first and is still playing, so the marker stays at 0 and
                       ' that row keeps the DodgerBlue colour.
                       Assert.Equal(0, p.lastindex)
                       Assert.Equal(Color.DodgerBlue, p.ListView1.Items(0).ForeColor)
                       ' A second click reverses the order and the mark turns to "< ". The playing
                       ' row moves to the end, at index 2.
                       p.ArtistToolStripMenuItem.PerformClick()
                       Assert.StartsWith("< ", p.ListView1.Columns(3).Text)
                       Assert.Equal("The Artist - First Song (00:01)", p.ListView1.Items(0).SubItems(3).Text)
                       Assert.Equal(2, p.lastindex)
                       ' Sorting by title drops the artist mark and marks column 2. The playing
                       ' row, "Long", lands at index 1.
                       p.TitleToolStripMenuItem.PerformClick()
                       Assert.Equal("1 First|2 Long|3 Second", Titles(p))
                       Assert.Equal(1, p.lastindex)
                       Assert.False(p.ListView1.Columns(3).Text.StartsWith("<"))
                       Assert.StartsWith("> ", p.ListView1.Columns(2).Text)
                   End Sub, Song("long.mp3"), Song("one.mp3"), Song("two.mp3"))
    End Sub

    <Fact>
    Public Sub ShuffleKeepsEveryRowOnceAndPlaysTheFirst()
        WithPlayer(Sub(p)
                       ' Shuffle stores its flag, reorders the rows, numbers them from 1 again,
                       ' and plays the new first row. The filepath check confirms that this row is
                       ' the one playing.
                       p.PicShuff_Click(Nothing, Nothing)
                       Assert.True(Mp3Player.My.MySettings.Default.shuffle)
                       Dim paths As String() = p.ListView1.Items.Cast(Of ListViewItem).Select(Function(row) row.SubItems(4).Text).ToArray()
                       ' Each path appears exactly once: sorted, the shuffled paths equal the
                       ' three given.
                       Assert.Equal({Song("long.mp3"), Song("one.mp3"), Song("two.mp3")}, paths.OrderBy(Function(name) name).ToArray())
                       Assert.Equal("1|2|3", String.Join("|", p.ListView1.Items.Cast(Of ListViewItem).Select(Function(row) row.SubItems(1).Text)))
                       Assert.Equal(0, p.lastindex)
                       Assert.Equal(Color.DodgerBlue, p.ListView1.Items(0).ForeColor)
                       Assert.Equal(p.ListView1.Items(0).SubItems(4).Text, CStr(GetField(p, "filepath")))
                       ' Shuffle off sorts by title again.
                       p.PicShuff_Click(Nothing, Nothing)
                       ' The songs were given as one, two, long; sorting by title makes them
                       ' First, Long, Second.
                       Assert.Equal("1 First|2 Long|3 Second", Titles(p))
                   End Sub, Song("one.mp3"), Song("two.mp3"), Song("long.mp3"))
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheList()
        WithPlayer(Sub(p)
                       ' PicClear's click handler is called directly.
                       CallMember(p.PicClear, "OnClick", EventArgs.Empty)
                       Assert.Equal(0, p.ListView1.Items.Count)
                       ' Sorting leaves an empty list alone.
                       p.ArtistToolStripMenuItem.PerformClick()
                       p.TitleToolStripMenuItem.PerformClick()
                       ' After the list is cleared, numbering restarts at 1.
                       p.addFile(Song("two.mp3"))
                       Assert.Equal("1 Second", Titles(p))
                   End Sub, Song("one.mp3"), Song("two.mp3"))
    End Sub
End Class
