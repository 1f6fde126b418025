Imports System.IO
Imports Microsoft.Win32
Imports System.Threading
Imports Microsoft.WindowsAPICodePack.Taskbar
Imports Microsoft.WindowsAPICodePack.Shell
Imports ID3TagLibrary
Imports Microsoft.VisualBasic
Imports System.Environment
Imports Microsoft.WindowsAPICodePack.Dialogs

Partial Public Class Player
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Restores the default sorter and the plain header text, since a sort leaves a "&gt; " or
    ''' "&lt; " prefix on the sorted column, and no column counts as sorted. Lastitem and lastindex
    ''' go back to 0.
    ''' </summary>
    Sub ListClear() '---------------------------------------------------------Sub ListClear
        ListView1.Items.Clear()
        ListView1.ListViewItemSorter = defaultSorter
        ListView1.Columns.Item(3).Text = "Artist"
        ListView1.Columns.Item(2).Text = "Title"
        T_SortingColumn = Nothing
        Lastitem = 0
        lastindex = 0
    End Sub
    Private Sub RemoveFromListToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RemoveFromListToolStripMenuItem.Click
        '------------------------------------------------------------------Sub RemoveFromListToolStripMenuItem_Click
        If ListView1.SelectedIndices.Count = 0 Then Exit Sub ' the menu also opens on the list's empty part
        Dim removeindex As Integer = ListView1.SelectedIndices.Item(0) 'gets the files index
        Dim index As Integer

        ' lastindex is adjusted before the row is removed, so Items.Count - 1 below is still the
        ' old last index. When the playing row itself is removed from any index but 0, lastindex
        ' moves to the previous row. picNext then plays the row that slid into the removed slot.
        ' Example: playing 3, remove 3, lastindex becomes 2, and Next plays the old row 4, now at
        ' 3.
        If lastindex = removeindex Then ' if the Removed files index is the index of the file that is currently playing
            Select Case removeindex
                Case Is = 0 'if the index is the first index
                    lastindex = removeindex
                Case Is = ListView1.Items.Count - 1 'if the index is the last index
                    lastindex = removeindex - 1
                Case Else 'if the index is any other index
                    lastindex = removeindex - 1
            End Select

        Else
            ' Rows after the removed one shift up by one, so lastindex is decremented to keep
            ' pointing at the same track. Example: playing 5, remove 2, and the playing track is
            ' now at 4.
            If lastindex > removeindex Then 'if the removed files index is a smaller number then the index of the file that is playing
                lastindex = lastindex - 1
            End If
        End If

        ListView1.Items.Remove(ListView1.Items.Item(removeindex)) 'Removes The File from the List
        Lastitem = Lastitem - 1
        For index = 0 To ListView1.Items.Count - 1
            ListView1.Items.Item(index).SubItems.Item(1).Text = (index + 1)
        Next
        ResetColumn()
    End Sub
    ''' <summary>
    ''' Deletes the selected file from disk after a Yes/No confirmation, then applies the same
    ''' lastindex adjustment as RemoveFromListToolStripMenuItem_Click. Does nothing without a
    ''' selected row.
    ''' </summary>
    Private Sub RemoveFromComputerToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RemoveFromComputerToolStripMenuItem.Click
        '------------------------------------------------------------------Sub RemoveFromComputerToolStripMenuItem_Click
        If ListView1.SelectedIndices.Count = 0 Then Exit Sub
        Dim removeindex As Integer = ListView1.SelectedIndices.Item(0) 'gets the files index from the listview item
        Dim index As Integer
        ' Column 4 holds the file path; the sort handlers use the same column to find the playing
        ' row again.
        filepath = ListView1.Items.Item(removeindex).SubItems.Item(4).Text 'gets the path of the current selected file from the listview item
        ' MsgBox returns a MsgBoxResult; comparing it with DialogResult.Yes works because both
        ' enums give Yes the value 6.
        Dim responce As DialogResult = MsgBox("Are you Sure you want to delete " & Chr(34) & filepath & Chr(34) & " From Your Computer", MsgBoxStyle.YesNo, "Mp3 Player") 'gets a responce from a MSgBox
        If responce = DialogResult.Yes Then 'if responce is yes then 
            If removeindex = lastindex Then ' if the files index is the same as curent files index
                ' Stopping first also closes the player streams, so the file being deleted is no
                ' longer open in the player. Passing Nothing is fine because picStop_Click never
                ' reads its arguments.
                picStop_Click(Nothing, Nothing) ' stops playback
                ListView1.Items.Item(lastindex).ForeColor = ListView1.ForeColor 'sets the forecolor
            End If
            File.Delete(filepath) 'deletes the file
            ListView1.Items.Remove(ListView1.Items.Item(removeindex)) 'removes the item from the listview
        Else
            ' Leaving here skips the Lastitem and lastindex updates, which must run only after a
            ' real removal.
            Exit Sub ' nothing was removed
        End If
        Lastitem = Lastitem - 1
        ' Here the adjustment runs after removal, so Items.Count - 1 is already the new last
        ' index. Removing the old last row falls to Case Else, which gives the same removeindex -
        ' 1.
        If lastindex = removeindex Then
            Select Case removeindex
                Case Is = 0
                    lastindex = removeindex
                Case Is = ListView1.Items.Count - 1
                    lastindex = removeindex - 1
                Case Else
                    lastindex = removeindex - 1
            End Select

        Else
            If lastindex > removeindex Then
                lastindex = lastindex - 1
            End If
        End If
        For index = 0 To ListView1.Items.Count - 1
            ListView1.Items.Item(index).SubItems.Item(1).Text = (index + 1)
        Next
        ResetColumn()
    End Sub
    ''' <summary>
    ''' MousePosition is in screen coordinates, which is what ContextMenuStrip.Show(x, y) expects,
    ''' so the sort menu opens at the cursor.
    ''' </summary>
    Private Sub PicSort_Click(sender As System.Object, e As System.EventArgs) Handles PicSort.Click
        '------------------------------------------------------------------Sub PicSort_Click
        ContextMenuStrip1.Show(MousePosition.X, MousePosition.Y) ' shows the sort menu
    End Sub
    Private Sub ArtistToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ArtistToolStripMenuItem.Click
        '------------------------------------------------------------------Sub ArtistToolStripMenuItem_Click
        If ListView1.Items.Count = 0 Then Exit Sub ' an empty list has nothing to sort
        ListView1.Items.Item(lastindex).ForeColor = ListView1.ForeColor 'resets colors and crap
        Dim curfile As String = ListView1.Items.Item(lastindex).SubItems.Item(4).Text ' gets the path for the file playing
        Dim selCol As Integer = 3 'sets column to be sorted by to 3
        Dim clickedColumn As ColumnHeader = Me.ListView1.Columns(selCol) 'gets the artist column
        Dim sort_order As SortOrder
        If T_SortingColumn Is Nothing Then 'if art isnt valued yet
            sort_order = SortOrder.Ascending 'set sort order to ascending
        Else
            ' A header carries a prefix only while it is the sorted column: "> " after an
            ' ascending sort, "< " after a descending one. A repeat click on a column showing "> "
            ' sorts descending; every other case sorts ascending.
            If clickedColumn.Equals(T_SortingColumn) Then 'if art is valued
                If T_SortingColumn.Text.StartsWith("> ") Then 'if already sorted in descending order
                    sort_order = SortOrder.Descending 'set sort to descending order
                Else
                    sort_order = SortOrder.Ascending 'set sort to accending order
                End If
            Else
                sort_order = SortOrder.Ascending 'set sort to ascending order
            End If
            ' Strips the two-character prefix from the previously sorted header before the new one
            ' gets its own. This assumes that header text still begins with "> " or "< ".
            T_SortingColumn.Text = T_SortingColumn.Text.Substring(2)
        End If

        T_SortingColumn = clickedColumn

        If sort_order = SortOrder.Ascending Then
            T_SortingColumn.Text = "> " & T_SortingColumn.Text
        Else
            T_SortingColumn.Text = "< " & T_SortingColumn.Text
        End If

        ListView1.ListViewItemSorter = New ListViewComparer(selCol, sort_order) ' sorts the listview
        ListView1.Sort()
        ' Column 1 holds the 1-based position and is rewritten after every sort and removal so it
        ' always matches the row order.
        For index As Integer = 0 To ListView1.Items.Count - 1
            ListView1.Items.Item(index).SubItems.Item(1).Text = (index + 1) ' gives proper numbers
        Next
        titleon = False ' set title marquee off
        ResetColumn() ' resets the column header
        If curfile <> Nothing Then
            ' FindItemWithText does a prefix search over each row and all its subitems, starting
            ' at row 0. The first row with any cell beginning with this path becomes the playing
            ' row, so a file listed twice resolves to the earlier row after sorting.
            lastindex = ListView1.FindItemWithText(curfile, True, 0).Index 'gets current index for file
            ListView1.Items.Item(lastindex).ForeColor = playingColor ' Colors the forecolor to show which song is playing
        End If

    End Sub
    ''' <summary>
    ''' Same steps as the Artist sort but on column 2. PicShuff_Click also calls it, and there it
    ''' toggles like a menu click, so a list already sorted ascending by title comes back
    ''' descending.
    ''' </summary>
    Private Sub TitleToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TitleToolStripMenuItem.Click
        '------------------------------------------------------------------Sub TitleToolStripMenuItem_Click
        If ListView1.Items.Count = 0 Then Exit Sub
        ListView1.Items.Item(lastindex).ForeColor = ListView1.ForeColor 'resets colors and crap
        Dim curfile As String = ListView1.Items.Item(lastindex).SubItems.Item(4).Text ' gets the path for the file playing
        Dim selCol As Integer = 2 'sets column to be sorted by to 2
        Dim clickedColumn As ColumnHeader = Me.ListView1.Columns(selCol) 'gets the title column
        Dim sort_order As SortOrder
        If T_SortingColumn Is Nothing Then 'if art isnt valued yet
            sort_order = SortOrder.Ascending 'set sort order to ascending
        Else
            If clickedColumn.Equals(T_SortingColumn) Then 'if art is valued
                If T_SortingColumn.Text.StartsWith("> ") Then 'if already sorted in descending order
                    sort_order = SortOrder.Descending 'set sort to descending order
                Else
                    sort_order = SortOrder.Ascending 'set sort to accending order
                End If
            Else
                sort_order = SortOrder.Ascending 'set sort to ascending order
            End If
            T_SortingColumn.Text = T_SortingColumn.Text.Substring(2)
        End If

        T_SortingColumn = clickedColumn

        If sort_order = SortOrder.Ascending Then
            T_SortingColumn.Text = "> " & T_SortingColumn.Text
        Else
            T_SortingColumn.Text = "< " & T_SortingColumn.Text
        End If

        ListView1.ListViewItemSorter = New ListViewComparer(selCol, sort_order) ' sorts the listview
        ListView1.Sort()
        For index As Integer = 0 To ListView1.Items.Count - 1
            ListView1.Items.Item(index).SubItems.Item(1).Text = (index + 1) ' gives proper numbers
        Next
        titleon = True ' set title marquee on
        ResetColumn() ' resets the column header
        If curfile <> Nothing Then
            lastindex = ListView1.FindItemWithText(curfile, True, 0).Index 'gets current index for file
            ListView1.Items.Item(lastindex).ForeColor = playingColor ' Colors the forecolor to show which song is playing
        End If

    End Sub

    ''' <summary>
    ''' The image is set through late binding on sender, so each control in the Handles list must
    ''' have a BackgroundImage property or the call fails at run time.
    ''' </summary>
    Private Sub listbutton_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PicOpenFile.MouseDown, PicOpenDir.MouseDown, PicSavelist.MouseDown, PicSort.MouseDown, PicOpenList.MouseDown, PicClear.MouseDown, PicSettings.MouseDown
        '------------------------------------------------------------------Sub listbutton_MouseDown
        sender.backgroundimage = My.Resources.button_large_down 'Makes pic darker
    End Sub
    Private Sub listbutton_MouseEnter(sender As System.Object, e As System.EventArgs) Handles PicOpenFile.MouseEnter, PicOpenDir.MouseEnter, PicSavelist.MouseEnter, PicSort.MouseEnter, PicOpenList.MouseEnter, PicClear.MouseEnter, PicSettings.MouseEnter
        '------------------------------------------------------------------Sub listbutton_MouseEnter
        sender.backgroundimage = My.Resources.button_large_mouse 'Makes pic lighter
    End Sub
    Private Sub listbutton_MouseLeave(sender As System.Object, e As System.EventArgs) Handles PicOpenFile.MouseLeave, PicOpenDir.MouseLeave, PicSavelist.MouseLeave, PicSort.MouseLeave, PicOpenList.MouseLeave, PicClear.MouseLeave, PicSettings.MouseLeave
        '------------------------------------------------------------------Sub listbutton_MouseLeave
        sender.backgroundimage = My.Resources.button_large
    End Sub
    Private Sub listbutton_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PicOpenFile.MouseUp, PicOpenDir.MouseUp, PicSavelist.MouseUp, PicSort.MouseUp, PicOpenList.MouseUp, PicClear.MouseUp, PicSettings.MouseUp
        '------------------------------------------------------------------Sub listbutton_MouseUp
        sender.backgroundimage = My.Resources.button_large
    End Sub

    Sub PicPlay_Click(sender As System.Object, e As System.EventArgs) Handles picPlay.Click
        '------------------------------------------------------------------Sub
        If playing = False Then   'If Playing Is False Then
            On Error Resume Next
            ' With no selection this line raises an error that On Error Resume Next skips, leaving
            ' currentindex at 0, so Play with nothing selected starts the first row. On Error
            ' Resume Next stays active for the rest of the sub, including the pause branch.
            Dim currentindex As Integer = ListView1.SelectedIndices.Item(0) 'Gets the Index From The Listview To Get Which MP3 File To Play
            PlayFile(currentindex) 'Calls The PlayFile() Sub Sending The Value Of The MP3 Files Index to the Sub
        Else 'If Playing Is True Then 
            ' The button shows the action the next click will take: the play image while paused,
            ' the pause image while playing.
            If pause = False Then 'If Pause Is False Then
                player.PausePlayback() ' Pauses The Playback
                pause = True ' Sets The Pause Boolean To True
                picPlay.Image = My.Resources.play_off ' Sets The Play PictureBox To The Play Look
                taskplay.Icon = My.Resources.task_play ' Sets The Play Icon In The TaskBar To The Play Icon
                If My.Settings.taskprogress Then
                    TaskbarManager.Instance.SetProgressState(TaskbarProgressBarState.Paused) 'Sets The Progress Bar To Yellow On The Taskbar
                End If

            Else 'If Pause Is True Then
                player.ResumePlayback() ' Restarts Plsypack
                pause = False ' Sets The Pause Boolean To False
                picPlay.Image = My.Resources.pause_off ' Sets The Play PictureBox To The Pause Look
                taskplay.Icon = My.Resources.task_pause ' Sets The Play Icon In The TaskBar To The Pause Icon
                If My.Settings.taskprogress Then
                    TaskbarManager.Instance.SetProgressState(TaskbarProgressBarState.Normal) 'Sets The Progress Bar to Green On The Taskbar
                End If

            End If
        End If

        If playing = False Then 'Sets The Stop PictureBox To the Inactive Look
            picStop.Image = My.Resources.stop_on
        Else
            picStop.Image = My.Resources.stop_off
        End If
    End Sub
    ''' <summary>
    ''' MouseDown previews the state the click is about to produce: while paused it shows pause,
    ''' while playing it shows play.
    ''' </summary>
    Private Sub picPlay_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picPlay.MouseDown
        '------------------------------------------------------------------Sub picPlay_MouseDown
        If playing = True Then 'If Playing Is True Then
            If pause = True Then 'If Pause Is True Then
                picPlay.Image = My.Resources.pause_off ' Sets the Play PictureBox to the pause look
            Else
                picPlay.Image = My.Resources.play_off ' Sets the Play PictureBox to the play look
            End If
        Else
            picPlay.Image = My.Resources.play_off ' Sets the Play PictureBox to the play look
        End If

    End Sub
    ''' <summary>
    ''' Hover and release use the on images, press and leave use the off images; in both, paused
    ''' shows play and playing shows pause.
    ''' </summary>
    Private Sub picPlay_MouseEnter(sender As System.Object, e As System.EventArgs) Handles picPlay.MouseEnter
        '------------------------------------------------------------------Sub picPlay_MouseEnter
        If playing = True Then 'If Playing Is True Then
            If pause = True Then 'If Pause Is True Then
                picPlay.Image = My.Resources.play_on ' Sets the Play PictureBox to the pause look
            Else
                picPlay.Image = My.Resources.pause_on ' Sets the Play PictureBox to the play look
            End If
        Else
            picPlay.Image = My.Resources.play_on ' Sets the Play PictureBox to the play look
        End If
    End Sub
    Private Sub picPlay_MouseLeave(sender As System.Object, e As System.EventArgs) Handles picPlay.MouseLeave
        '------------------------------------------------------------------Sub picPlay_MouseLeave
        If playing = True Then 'If Playing Is True Then
            If pause = True Then ' If Pause Is True Then
                picPlay.Image = My.Resources.play_off ' Sets the Play PictureBox to the pause look
            Else
                picPlay.Image = My.Resources.pause_off ' Sets the Play PictureBox to the play look
            End If
        Else
            picPlay.Image = My.Resources.play_off ' Sets the Play PictureBox to the play look
        End If
    End Sub
    Private Sub picPlay_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picPlay.MouseUp
        '------------------------------------------------------------------Sub picPlay_MouseUp
        If playing = True Then 'If Playing Is True Then
            If pause = True Then 'If Pause Is True Then
                picPlay.Image = My.Resources.play_on ' Sets the Play PictureBox to the pause look
            Else
                picPlay.Image = My.Resources.pause_on ' Sets the Play PictureBox to the play look
            End If
        Else
            picPlay.Image = My.Resources.play_on ' Sets the Play PictureBox to the play look
        End If
    End Sub

    ''' <summary>
    ''' Also called directly with Nothing arguments; it never reads sender or e. It clears every
    ''' playback flag, so the next PicPlay_Click starts a new file instead of resuming.
    ''' </summary>
    Sub picStop_Click(sender As System.Object, e As System.EventArgs) Handles picStop.Click
        '------------------------------------------------------------------Sub picStop_Click
        player.StopPlayback() ' Stops Playback
        player.Close() ' Closes Streams
        tagReader.Close() ' closes the decoy stream
        draw_Time.Enabled = False ' Stops Draw Timer From Drawing Time
        lblTime.Text = "00:00" ' Sets Time Display To 00:00
        ProgressBar1.Value = 0 ' Sets Progressbar To 0
        pause = False ' Sets Pause Boolean To False
        playing = False ' Sets Playing Boolean To False
        stoped = True ' Sets Stoped Boolean To True
        picPlay.Image = My.Resources.play_off ' Sets Play PictureBox To The Play Look
        drawTime()
        picStop.Enabled = False ' Disables The Stop PictureBox From Being Clicked
        taskstop.Enabled = False ' Disabled The Stop Icon In The Taskbar From Being Clicked
        ' A stopped player shows an indeterminate taskbar bar and a marquee ProgressBar1 only when
        ' the taskbar progress setting is on. Otherwise the taskbar bar is hidden and ProgressBar1
        ' returns to continuous.
        If My.Settings.taskprogress = True Then ' If Progress Bar On Taskbar Is Enabled
            TaskbarManager.Instance.SetProgressState(TaskbarProgressBarState.Indeterminate) ' Sets Progress Bar To Indeterminate On Taskbar
            ProgressBar1.Style = ProgressBarStyle.Marquee 'Makes Progress Bar Moving Back And Forth
        Else
            TaskbarManager.Instance.SetProgressState(TaskbarProgressBarState.NoProgress) 'Sets Progrerss Bar To Off
            ProgressBar1.Style = ProgressBarStyle.Continuous 'Makes Progress Bar Stop Moving Back And Forth
        End If
    End Sub
    Private Sub picStop_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picStop.MouseDown
        '------------------------------------------------------------------Sub picStop_MouseDown
        picStop.Image = My.Resources.stop_off ' Sets Stop PictureBox To Active Look
    End Sub
    Private Sub picStop_MouseEnter(sender As System.Object, e As System.EventArgs) Handles picStop.MouseEnter
        '------------------------------------------------------------------Sub picStop_MouseEnter
        picStop.Image = My.Resources.stop_on ' Sets Stop PictureBox To InActive Look
    End Sub
    Private Sub picStop_MouseLeave(sender As System.Object, e As System.EventArgs) Handles picStop.MouseLeave
        '------------------------------------------------------------------Sub picStop_MouseLeave
        If playing = False Then ' Checks If Playing Is False
            picStop.Image = My.Resources.stop_on 'Sets Stop PictureBox To InActive Look
        Else
            picStop.Image = My.Resources.stop_off 'Sets Stop PictureBox To Active Look
        End If
    End Sub
    Private Sub picStop_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picStop.MouseUp
        '------------------------------------------------------------------Sub picStop_MouseUp
        If playing = False Then 'Check If Playing Is False
            picStop.Image = My.Resources.stop_on 'Sets Stop PictureBox To InActive Look
        Else
            picStop.Image = My.Resources.stop_off 'Sets Stop PictureBox To Active Look
        End If
    End Sub

    Sub picNext_Click(sender As System.Object, e As System.EventArgs) Handles picNext.Click
        '------------------------------------------------------------------Sub picNext_Click
        On Error Resume Next
        Dim filecount As Integer = ListView1.Items.Count ' Gets Items Count Of The Listview
        ' Past the last row, Next wraps to row 0 only when repeat is on; otherwise it does
        ' nothing.
        If lastindex < filecount - 1 Then ' Checks If Last Index Is Less Then The Filecount - 1
            PlayFile(lastindex + 1) ' Calls PlayFile() With The Next File
        Else
            If repeat Then
                PlayFile(0) ' Calls PlayFile() With The First File
            End If
        End If

    End Sub
    Private Sub picNext_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picNext.MouseDown
        '------------------------------------------------------------------Sub picNext_MouseDown
        picNext.Image = My.Resources.next_off ' Makes Next PictureBox Look Pressed
    End Sub
    Private Sub picNext_MouseEnter(sender As System.Object, e As System.EventArgs) Handles picNext.MouseEnter
        '------------------------------------------------------------------Sub picNext_MouseEnter
        picNext.Image = My.Resources.next_on 'Makes Next PictureBox Look Hovered
    End Sub
    Private Sub picNext_MouseLeave(sender As System.Object, e As System.EventArgs) Handles picNext.MouseLeave
        '------------------------------------------------------------------Sub picNext_MouseLeave
        picNext.Image = My.Resources.next_off ' Makes Next PictureBox Look Normal
    End Sub
    Private Sub picNext_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picNext.MouseUp
        '------------------------------------------------------------------Sub picNext_MouseUp
        picNext.Image = My.Resources.next_on 'Makes Next PictureBox Look Hovered
    End Sub

    Sub picPrev_Click(sender As System.Object, e As System.EventArgs) Handles picPrev.Click
        '------------------------------------------------------------------Sub picPrev_Click
        On Error Resume Next
        Dim filecount As Integer = ListView1.Items.Count ' Gets The ListView Items Count
        ' At row 0, Prev wraps to the last row only when repeat is on.
        If lastindex > 0 Then 'Checks Pervious File Exists
            PlayFile(lastindex - 1) 'Calls PlayFile() With The Pervious Files Index
        Else
            If repeat Then
                PlayFile(ListView1.Items.Count - 1) 'Calls PlayFile() With The Last Files Index
            End If
        End If
    End Sub
    Private Sub picPrev_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picPrev.MouseDown
        '------------------------------------------------------------------Sub picPrev_MouseDown
        picPrev.Image = My.Resources.prev_off 'Make Prev Pic Pressed
    End Sub
    Private Sub picPrev_MouseEnter(sender As System.Object, e As System.EventArgs) Handles picPrev.MouseEnter
        '------------------------------------------------------------------Sub picPrev_MouseEnter
        picPrev.Image = My.Resources.prev_on ' Make Prev Pic Hovered
    End Sub
    Private Sub picPrev_MouseLeave(sender As System.Object, e As System.EventArgs) Handles picPrev.MouseLeave
        '------------------------------------------------------------------Sub picPrev_MouseLeave
        picPrev.Image = My.Resources.prev_off ' Make Prev Pic Normal
    End Sub
    Private Sub picPrev_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picPrev.MouseUp
        '------------------------------------------------------------------Sub picPrev_MouseUp
        picPrev.Image = My.Resources.prev_on ' Make Prev Pic Hovered
    End Sub

    Sub PicRep_Click(sender As System.Object, e As System.EventArgs) Handles PicRep.Click
        '------------------------------------------------------------------Sub PicRep_Click
        If repeat = True Then ' Checks Repeat Is True
            repeat = False ' Sets Repeat To False
            My.Settings.Repeat = False ' Savers Repeat Option
            PicRep.Image = My.Resources.rep_off1 'Makes Repeat PictureBox To Pressed Look
        Else ' If Repeat Is Not True Then
            repeat = True ' Sets Repeat To True
            My.Settings.Repeat = True ' Saves Repeat Option
            PicRep.Image = My.Resources.rep_on1 'Makes Repeat PictureBox To Hovered Look
        End If
        ' Saved on every toggle so the repeat choice survives a restart.
        My.Settings.Save()
    End Sub
    Private Sub PicRep_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PicRep.MouseDown
        '------------------------------------------------------------------Sub PicRep_MouseDown
        PicRep.Image = My.Resources.rep_off1 'Makes Repeat PictureBox To Pressed Look
    End Sub
    Private Sub PicRep_MouseEnter(sender As System.Object, e As System.EventArgs) Handles PicRep.MouseEnter
        '------------------------------------------------------------------Sub PicRep_MouseEnter
        PicRep.Image = My.Resources.rep_on1 'Makes Repeat PictureBox To Hovered
    End Sub
    Private Sub PicRep_MouseLeave(sender As System.Object, e As System.EventArgs) Handles PicRep.MouseLeave
        '------------------------------------------------------------------Sub PicRep_MouseLeave
        If repeat = True Then ' Checks If Repeat Is True
            PicRep.Image = My.Resources.rep_on1 'Makes Repeat PictureBox To Hovered
        Else 'If Repeat Is Not True
            PicRep.Image = My.Resources.rep_off1 'Makes Repeat PictureBox To Normal Look
        End If
    End Sub
    Private Sub PicRep_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PicRep.MouseUp
        '------------------------------------------------------------------Sub PicRep_MouseUp
        If repeat = True Then ' Checks If Repeat Is True
            PicRep.Image = My.Resources.rep_on1 'Makes Repeat PictureBox To Hovered
        Else 'If Repeat Is Not True
            PicRep.Image = My.Resources.rep_off1 'Makes Repeat PictureBox To Normal Look
        End If
    End Sub

    Sub PicShuff_Click(sender As System.Object, e As System.EventArgs) Handles PicShuff.Click
        '------------------------------------------------------------------Sub PicShuff_Click
        If shuffle = True Then ' Check if Shuffle Is True
            shuffle = False ' Sets Shuffle To False
            My.Settings.shuffle = False ' Saves The Shuffle Option
            PicShuff.Image = My.Resources.shuff_off1 'Makes Shuffle PictureBox To Pressed Look
            ' Turning shuffle off re-sorts by title through the menu handler, which flips
            ' direction when Title is already the ascending sort column.
            TitleToolStripMenuItem_Click(sender, e) ' Calls The TitleToolStripMenuItem_Click() Sub
            PlayFile(0)  'Calls PlayFile() With The First Files Index
        Else 'If Shuffle Is Not True
            shuffle = True ' Sets Shuffle To True
            My.Settings.shuffle = True ' Saves The Shuffle Option
            PicShuff.Image = My.Resources.shuff_on1 'Makes Shuffle PictureBox To Hovered Look
            ' shuffleSong runs before PlayFile(0) so playback starts at the first row of the
            ' shuffled order; both branches restart at row 0 of the new order.
            shuffleSong() 'Calls shuffleSong() Sub
            PlayFile(0) 'Calls PlayFile() With The First Files Index
        End If
        My.Settings.Save()
    End Sub
    Private Sub PicShuff_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PicShuff.MouseDown
        '------------------------------------------------------------------Sub PicShuff_MouseDown
        PicShuff.Image = My.Resources.shuff_off1 'Makes Shuffle PictureBox To Pressed Look
    End Sub
    Private Sub PicShuff_MouseEnter(sender As System.Object, e As System.EventArgs) Handles PicShuff.MouseEnter
        '------------------------------------------------------------------Sub PicShuff_MouseEnter
        PicShuff.Image = My.Resources.shuff_on1 'Makes Shuffle PictureBox To Hovered Look
    End Sub
    Private Sub PicShuff_MouseLeave(sender As System.Object, e As System.EventArgs) Handles PicShuff.MouseLeave
        '------------------------------------------------------------------Sub PicShuff_MouseLeave
        If shuffle = True Then ' Checks If Shuffle Pic Is True
            PicShuff.Image = My.Resources.shuff_on1 'Makes Shuffle PictureBox To Hovered Look
        Else 'If Shuffle Is Not True Then
            PicShuff.Image = My.Resources.shuff_off1 'Makes Shuffle PictureBox Too Normal Look
        End If
    End Sub
    Private Sub PicShuff_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PicShuff.MouseUp
        '------------------------------------------------------------------Sub PicShuff_MouseUp
        If shuffle = True Then ' Checks If Shuffle Pic Is True
            PicShuff.Image = My.Resources.shuff_on1 'Makes Shuffle PictureBox To Hovered Look
        Else 'If Shuffle Is Not True Then
            PicShuff.Image = My.Resources.shuff_off1 'Makes Shuffle PictureBox Too Normal Look
        End If
    End Sub

    Sub picSound_Click(sender As System.Object, e As System.EventArgs) Handles picSound.Click
        '------------------------------------------------------------------Sub picSound_Click
        picSound.Enabled = False 'Disables Sound PictureBox
        If mute = False Then 'If Mute Is False Then
            mute = True 'Sets Mute To True
            picSound.Image = My.Resources.sound_off 'Makes Sound PictureBox To Muted Look
            ' The current volume is read into soundlevel before it is zeroed, so unmuting restores
            ' that level.
            player.GetPlayerVolume(soundlevel, soundlevel) 'Gets PLayer Volume
            player.SetPlayerVolume(0, 0) 'Sets Player Volume To 0
            PicVol.Left = 0 'Sets The Volume Knob To The Beginning Of The Rail
            voldisplay.Width = PicVol.Left - voldisplay.Left 'Sets The Volume Display
        Else 'If Mute Is Not Flase
            mute = False 'Sets Mute To False
            picSound.Image = My.Resources.sound_on 'Makes Sound PictureBox To Unmuted Look
            player.SetPlayerVolume(soundlevel, soundlevel) 'Sets Player Volume To Curent Volume
            ' Maps volume 0-100 onto the knob's 0-84 pixel travel. VB's / is floating-point and
            ' the result is rounded to an Integer. Example: soundlevel 50 gives 50 / 100 * 84 =
            ' 42.
            Dim location As Integer = soundlevel / 100 * 84 'Calculates Position Of PicVol.Left
            PicVol.Left = location ' Sets PicVol.Left To The Player Volume
            voldisplay.Width = PicVol.Left - voldisplay.Left + 2 'Sets The Volume Display
        End If
        picSound.Enabled = True 'Enables Sound PictureBox
    End Sub
    Private Sub picSound_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picSound.MouseDown
        '------------------------------------------------------------------Sub picSound_MouseDown
        picSound.Image = My.Resources.sound_off 'Makes Sound PictureBox To Pressed Look
    End Sub
    Private Sub picSound_MouseEnter(sender As System.Object, e As System.EventArgs) Handles picSound.MouseEnter
        '------------------------------------------------------------------Sub picSound_MouseEnter
        picSound.Image = My.Resources.sound_on 'Makes Sound PictureBox To Hovered Look
    End Sub
    Private Sub picSound_MouseLeave(sender As System.Object, e As System.EventArgs) Handles picSound.MouseLeave
        '------------------------------------------------------------------Sub picSound_MouseLeave
        If mute = True Then ' Checks If Mute Is True
            picSound.Image = My.Resources.sound_off 'Makes Sound PictureBox To Pressed Look
        Else ' If Mute Is Not True
            picSound.Image = My.Resources.sound_on 'Makes Sound PictureBox To Normal Look
        End If
    End Sub
    Private Sub picSound_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picSound.MouseUp
        '------------------------------------------------------------------Sub picSound_MouseUp
        If mute = True Then ' Checks If Mute Is True
            picSound.Image = My.Resources.sound_off 'Makes Sound PictureBox To Pressed Look
        Else ' If Mute Is Not True
            picSound.Image = My.Resources.sound_on 'Makes Sound PictureBox To Normal Look
        End If
    End Sub

    ''' <summary>
    ''' Converts the knob position back to a volume, with 84 pixels of travel mapping to 0-100.
    ''' Example: Left = 42 gives 42 / 84 * 100 = 50, and Left = 21 gives 25.
    ''' </summary>
    Private Sub change_vol()
        '------------------------------------------------------------------Sub change_vol
        Dim vol_max As Integer = 84 'Sets vol_max Variable To 84
        Dim newvol As Integer
        newvol = (PicVol.Left / vol_max) * 100 'Gets New Volume
        player.SetPlayerVolume(newvol, newvol) 'Sets Player VOlume To newvol
        ' lblTime shows the volume number while the knob moves.
        lblTime.Text = newvol 'Sets lblTime Display To The New Volume
        ' Any knob move unmutes; soundlevel keeps the level stored at the last mute.
        mute = False 'Sets Mute Display To False
        picSound.Image = My.Resources.sound_on 'Makes Sound PictureBox To Playing Look
    End Sub
    ''' <summary>
    ''' Only moves the knob when not muted. MouseDown and MouseMove on voldisplay have no such check
    ''' and unmute through change_vol.
    ''' </summary>
    Private Sub voldisplay_Click(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles voldisplay.MouseClick
        '------------------------------------------------------------------Sub voldisplay_Click
        If mute = False Then ' Checks If Mute Is False Then
            Dim pos As Integer
            ' Subtracting half the knob width centres the knob on the cursor.
            pos = e.X - PicVol.Width / 2 ' gets the new posistion for the sound slider
            If pos < 0 Then ' Checks If New Posistin Is Less Then 0 Then
                pos = 0 'Sets New Posistion To 0
            End If
            PicVol.Left = pos ' Sets The PicVol.Left To pos
            voldisplay.Width = PicVol.Left - voldisplay.Left ' Sets The Volume Display
            change_vol() 'Calls change_vol() Sub
        End If
    End Sub
    Private Sub voldisplay_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles voldisplay.MouseMove
        '------------------------------------------------------------------Sub voldisplay_MouseMove
        If e.Button.Equals(Windows.Forms.MouseButtons.Left) = True Then ' Checks If The Left Mouse Button Is Down
            ' The rail runs from 0 to 84, the same limits change_vol assumes; clamping keeps the
            ' volume within 0-100.
            Dim pos As Integer = e.X - PicVol.Width / 2 + 4 ' Gets The New Posistion for PicVol.Left
            If pos > 84 Then ' Checks If The New Posistion Is Greater Then 84
                pos = 84 'Sets New Posistion To 84
            Else
                If pos < 0 Then ' Checks If New Posistion Is Less Than 0
                    pos = 0 ' Sets New Posistion To 0
                End If
            End If
            PicVol.Left = pos ' Sets PicVol.Left To Pos
            voldisplay.Width = PicVol.Left - voldisplay.Left ' Sets The Volume Display
            change_vol() 'Calls change_vol() Sub
        End If
    End Sub
    Private Sub voldisplay_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles voldisplay.MouseDown
        '------------------------------------------------------------------Sub voldisplay_MouseDown
        grabX = e.X 'Sets grabX
        PicVol.Image = My.Resources.vol_nob_off ' Makes PicVol PictureBox To Pressed Look
        Dim pos As Integer = e.X - PicVol.Width / 2 'Gets New Position For PicVol.Left
        If pos < 0 Then ' Checks If New Posistion Is Less Than 0
            pos = 0 'Sets New Posistion To 0
        End If
        PicVol.Left = pos 'Sets PicVol.Left To pos
        voldisplay.Width = PicVol.Left - voldisplay.Left 'Sets The Volume Display
        change_vol() 'Calls change_vol() Sub
    End Sub

    Private Sub Panel2_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel2.MouseDown
        '------------------------------------------------------------------Sub Panel2_MouseDown
        grabX = e.X 'Sets grabX
        PicVol.Image = My.Resources.vol_nob_off ' Makes PicVol PictureBox To Pressed Look
        Dim pos As Integer = e.X - PicVol.Width / 2 'Gets New Posistion For PicVol.Left
        If pos > 84 Then ' Check If pos Is Greater Than 84
            pos = 84 ' Sets pos To 84
        ElseIf pos < 0 Then ' Checks If pos Is Less Than 0
            pos = 0 ' Sets pos To 0
        End If
        PicVol.Left = pos 'Sets PicVol PictureBox To pos
        voldisplay.Width = PicVol.Left - voldisplay.Left 'Sets The Volume Display
        change_vol() 'Calls change_vol() Sub
    End Sub
    Private Sub PicVol_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PicVol.MouseMove
        '------------------------------------------------------------------Sub PicVol_MouseMove
        If e.Button.Equals(Windows.Forms.MouseButtons.Left) = True Then ' Checks If The Left Mouse Button Is Down
            ' Dragging the knob moves it by the cursor's travel since the press. grabX is the grab
            ' point inside the knob, and e.X is relative to the knob, which moves with it.
            ' Example: grabbed at grabX = 5 with the cursor now at e.X = 9, the knob moves 4 pixels
            ' right.
            Dim pos As Integer = PicVol.Left + e.X - grabX ' Gets The New Posistion For PicVol.Left
            If pos > 84 Then ' Checks If The New Posistion Is Greater Then 84
                pos = 84 'Sets New Posistion To 84
            Else
                If pos < 0 Then ' Checks If New Posistion Is Less Than 0
                    pos = 0 ' Sets New Posistion To 0
                End If
            End If
            PicVol.Left = pos ' Sets PicVol.Left To Pos
            voldisplay.Width = PicVol.Left - voldisplay.Left ' Sets The Volume Display
            change_vol() 'Calls change_vol() Sub
        End If
    End Sub
    Private Sub Panel2_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel2.MouseMove
        '------------------------------------------------------------------Sub Panel2_MouseMove
        If e.Button.Equals(Windows.Forms.MouseButtons.Left) = True Then ' Checks If The Left Mouse Button Is Down
            Dim pos As Integer = e.X - PicVol.Width / 2 ' Gets The New Posistion For PicVol.Left
            If pos > 84 Then ' Checks If The New Posistion Is Greater Then 84
                pos = 84 'Sets New Posistion To 84
            Else
                If pos < 0 Then ' Checks If New Posistion Is Less Than 0
                    pos = 0 ' Sets New Posistion To 0
                End If
            End If
            PicVol.Left = pos ' Sets PicVol.Left To Pos
            voldisplay.Width = PicVol.Left - voldisplay.Left ' Sets The Volume Display
            change_vol() 'Calls change_vol() Sub
        End If
    End Sub
    Private Sub PicVol_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PicVol.MouseDown
        '------------------------------------------------------------------Sub PicVol_MouseDown
        PicVol.Image = My.Resources.vol_nob_off ' Makes PicVol PictureBox To Pressed Look
        ' grabX records where inside the knob it was grabbed; PicVol_MouseMove measures the drag from
        ' it.
        grabX = e.X 'Sets grabX
    End Sub
    Private Sub PicVol_MouseEnter(sender As System.Object, e As System.EventArgs) Handles PicVol.MouseEnter
        '------------------------------------------------------------------Sub PicVol_MouseEnter
        PicVol.Image = My.Resources.vol_nob_on ' Makes PicVol PictureBox To Hovered Look
    End Sub
    Private Sub PicVol_MouseLeave(sender As System.Object, e As System.EventArgs) Handles PicVol.MouseLeave
        '------------------------------------------------------------------Sub PicVol_MouseLeave
        PicVol.Image = My.Resources.vol_nob_off ' Makes PicVol PictureBox To Normal Look
    End Sub

    Private Sub PicVol_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PicVol.MouseUp
        '------------------------------------------------------------------Sub PicVol_MouseUp
        PicVol.Image = My.Resources.vol_nob_on ' Makes PicVol PictureBox To Hovered Look
        ' The volume is saved only when the mouse is released, not on every move. Passing the
        ' My.Settings property ByRef makes VB write the value read back into the setting after the
        ' call.
        player.GetPlayerVolume(My.Settings.Volume, My.Settings.Volume) ' Gets The Player Volume
        My.Settings.Save() ' Saves The Volume
    End Sub
    Private Sub voldisplay_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles voldisplay.MouseUp
        '------------------------------------------------------------------Sub voldisplay_MouseUp
        PicVol.Image = My.Resources.vol_nob_off ' Makes PicVol PictureBox To normal Look
        player.GetPlayerVolume(My.Settings.Volume, My.Settings.Volume) ' Gets The Player Volume
        My.Settings.Save() ' Saves The Volume
    End Sub
    Private Sub Panel2_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel2.MouseUp
        '------------------------------------------------------------------Sub Panel2_MouseUp
        PicVol.Image = My.Resources.vol_nob_off ' Makes PicVol PictureBox To normal Look
        player.GetPlayerVolume(My.Settings.Volume, My.Settings.Volume) ' Gets The Player Volume
        My.Settings.Save() ' Saves The Volume
    End Sub

    Private Sub ProgressBar1_MouseClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles ProgressBar1.MouseClick
        '------------------------------------------------------------------Sub ProgressBar1_MouseClick
        Dim clickPosition As New libZPlay.TStreamTime With {.sec = 0} 'Sets New locaiton For Song
        Dim inf As New libZPlay.TStreamInfo 'Sets Stream Info
        player.GetStreamInfo(inf) 'Gets The Stream Info
        ' The seek target scales the click position by the track length. Example: a 200 pixel bar,
        ' a 240 second track and a click at x = 50 give 50 * 240 / 200 = 60 seconds.
        clickPosition.sec = (e.X * inf.Length.sec) / ProgressBar1.Width 'Gets The New Location Of Song
        ' smFromBeginning makes clickPosition an absolute position, so repeated clicks never add up.
        player.Seek(libZPlay.TTimeFormat.tfSecond, clickPosition, libZPlay.TSeekMethod.smFromBeginning) ' Sets The New Player Locacation
    End Sub
    Private Sub ProgressBar1_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles ProgressBar1.MouseDown
        '------------------------------------------------------------------Sub ProgressBar1_MouseDown
        If e.Button.Equals(Windows.Forms.MouseButtons.Left) Then ' Checks If Left Mouse Button Is Pressed
            Timer1.Enabled = False
            Select Case e.X
                Case Is > 0 And e.X < ProgressBar1.Width 'If Locaiton Is More Than 0 And Less Than ProgressBar Size
                    ' Setting the value one step past the target (at most Maximum) and then back makes
                    ' the themed progress bar draw the new value at once instead of animating toward it.
                    ProgressBar1.Value = Math.Min((e.X / ProgressBar1.Width) * (ProgressBar1.Maximum) + 1, ProgressBar1.Maximum)
                    ProgressBar1.Value = (e.X / ProgressBar1.Width) * (ProgressBar1.Maximum)
                Case Is < 0 Or e.X = 0 'If Locaiton Is Less Than 0
                    ProgressBar1.Value = (e.X / ProgressBar1.Width) * (ProgressBar1.Maximum)
                Case Is = ProgressBar1.Width ' If Locaiton Equals ProgessBar Size
                    ProgressBar1.Value = (e.X / ProgressBar1.Width) * (ProgressBar1.Maximum)
                    ProgressBar1.Value = (e.X / ProgressBar1.Width) * (ProgressBar1.Maximum) - 1
                    ProgressBar1.Value = (e.X / ProgressBar1.Width) * (ProgressBar1.Maximum)
            End Select
            Dim inf As New libZPlay.TStreamInfo ' Sets Stream Info
            player.GetStreamInfo(inf) ' Gets The CUrrent Stream Info
            ' newpos is the form-level field, not ProgressBar1_MouseClick's clickPosition, so
            ' pressing the bar only records the target second; the Seek itself happens in the
            ' click handler.
            newpos.sec = (e.X * inf.Length.sec) / ProgressBar1.Width ' Gets The New Posistion Of Mouse
        End If
    End Sub

    ''' <summary>
    ''' The bar grows 2 pixels and moves up 1, so it widens by one pixel on each side around the
    ''' same centre. MouseLeave undoes exactly this, so the two must stay paired.
    ''' </summary>
    Private Sub ProgressBar1_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ProgressBar1.MouseEnter
        '------------------------------------------------------------------Sub ProgressBar1_MouseEnter
        ProgressBar1.Height = ProgressBar1.Height + 2 ' makes he height of the progress bar larger
        ProgressBar1.Top = ProgressBar1.Top - 1 'moves the progess bar up
    End Sub
    Private Sub ProgressBar1_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ProgressBar1.MouseLeave
        '------------------------------------------------------------------Sub ProgressBar1_MouseLeave
        ProgressBar1.Height = ProgressBar1.Height - 2 ' makes the height of the progress bar smaller
        ProgressBar1.Top = ProgressBar1.Top + 1 'moves the progress bar down and back to the normal location
    End Sub

End Class
