Imports System.IO

Public Class PlaylistTests
    Public Sub New()
        Prepare()
    End Sub

    ''' <summary>Opens the list menu and the item's drop-down, as a person does with the mouse.</summary>
    Private Shared Function Opened(ByVal menu As ToolStripMenuItem) As ToolStripItem()
        ' The owning context menu is shown before the drop-down, and the items are copied while it
        ' is open, so they match what a user would see in the menu.
        CType(menu.Owner, ContextMenuStrip).Show(100, 100)
        menu.ShowDropDown()
        Dim items As ToolStripItem() = menu.DropDownItems.Cast(Of ToolStripItem).ToArray()
        menu.HideDropDown()
        menu.Owner.Hide()
        Return items
    End Function

    Private Shared Function Names(ByVal menu As ToolStripMenuItem) As String()
        ' The names are sorted so that comparisons do not depend on the order of the menu items.
        Return Opened(menu).Select(Function(item) item.Text).OrderBy(Function(name) name).ToArray()
    End Function

    Private Shared Sub Choose(ByVal menu As ToolStripMenuItem, ByVal name As String)
        ' First throws if no item has the given text, which makes the test fail when a list name
        ' is missing.
        CallMember(menu, "OnDropDownItemClicked", New ToolStripItemClickedEventArgs(Opened(menu).First(Function(item) item.Text = name)))
    End Sub

    <Fact>
    Public Sub TheQuickListIsSavedAsM3uAndLoadsBack()
        WithPlayer(Sub(p)
                       ' The answer is created before the click that may raise a prompt.
                       Dim answer As New Answer("OK")
                       p.LoadQuickListTool.PerformClick()
                       ' Loading leaves the count at two rather than adding more, so the loaded
                       ' list replaces the current one.
                       Assert.Equal(2, p.ListView1.Items.Count)
                       p.QuickListTool.PerformClick()
                       ' Each saved entry is an #EXTINF line of the form "Title - Artist (mm:ss)"
                       ' followed by the path.
                       Assert.Equal({"#EXTM3U", "#EXTINF:,First Song - The Artist (00:01)", Song("one.mp3"), "#EXTINF:,Second Song - Other Band (00:01)", Song("two.mp3")},
                                    File.ReadAllLines(Path.Combine(PlayerFolder(), "!Quicklist!.m3u")))
                       CallMember(p.PicClear, "OnClick", EventArgs.Empty)
                       p.LoadQuickListTool.PerformClick()
                       Assert.Equal(2, p.ListView1.Items.Count)
                       Assert.Equal(Song("two.mp3"), p.ListView1.Items(1).SubItems(4).Text)
                   End Sub, Song("one.mp3"), Song("two.mp3"))
    End Sub

    <Fact>
    Public Sub NamedListsAreMadeListedReplacedLoadedAndRemoved()
        WithPlayer(Sub(p)
                       p.QuickListTool.PerformClick()
                       Dim answer As New Answer("OK", "Road")
                       p.NewToolStrip.PerformClick()
                       ' A second list with an empty name adds nothing, so only Road is offered in
                       ' the menus.
                       answer = New Answer("OK", "")
                       p.NewToolStrip.PerformClick()
                       Assert.Equal({"Road"}, Names(p.ReplaceExistingTool))
                       Assert.Equal({"Road"}, Names(p.LoadExistingTool))
                       p.addFile(Song("long.mp3"))
                       ' Replacing Road with the current three songs overwrites the two it was
                       ' saved with, and the later load shows three items.
                       Choose(p.ReplaceExistingTool, "Road")
                       CallMember(p.PicClear, "OnClick", EventArgs.Empty)
                       Choose(p.LoadExistingTool, "Road")
                       Assert.Equal(3, p.ListView1.Items.Count)
                       Assert.Equal("Long Song - Another Artist (00:12)", p.ListView1.Items(2).SubItems(2).Text)
                       Choose(p.RemoveListTool, "Road")
                       Assert.Empty(Names(p.RemoveListTool))
                       ' Removing the last named list does not delete the quick list file.
                       Assert.True(File.Exists(Path.Combine(PlayerFolder(), "!Quicklist!.m3u")))
                   End Sub, Song("one.mp3"), Song("two.mp3"))
    End Sub

    <Fact>
    Public Sub AListExportedThroughTheDialogImportsBack()
        Dim exported As String = Path.Combine(PlayerFolder(), "exported.m3u")
        WithPlayer(Sub(p)
                       ' The exporting Save answer and the importing Open answer both point at the
                       ' same file, so the round trip can be checked.
                       Dim answer As New Answer("Save", exported)
                       p.ExportPlaylistTool.PerformClick()
                       Assert.True(File.Exists(exported))
                       CallMember(p.PicClear, "OnClick", EventArgs.Empty)
                       answer = New Answer("Open", exported)
                       p.ImportPlaylistTool.PerformClick()
                       Assert.Equal(1, p.ListView1.Items.Count)
                       Assert.Equal(Song("one.mp3"), p.ListView1.Items(0).SubItems(4).Text)
                   End Sub, Song("one.mp3"))
    End Sub
End Class
