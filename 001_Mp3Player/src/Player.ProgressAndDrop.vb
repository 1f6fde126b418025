' Each timer tick polls the libZPlay stream status and copies the playback position into
' ProgressBar1 and the Windows taskbar progress indicator. When the stream is neither playing nor
' paused, the tick moves on to the next ListView1 item unless stoped is set. Dropping files onto
' the form replaces the playlist with the dropped .mp3 and .aac files and starts playback at the
' first item. The tick and the drop handler share the lastindex, stoped, repeat and playing fields
' with the other playback methods.
Imports System.Runtime.InteropServices
Imports System.IO.Ports
Imports Microsoft.WindowsAPICodePack.Taskbar
Imports Microsoft.WindowsAPICodePack.Shell


Partial Public Class Player
    Inherits System.Windows.Forms.Form

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick


        ' For the first two ticks ShowDetails runs if the list has items; after that, loaded stays
        ' at 2 and this block is skipped.
        If loaded < 2 Then
            If ListView1.Items.Count > 0 Then
                ShowDetails()
            End If
            loaded += 1
        End If

        Dim Status As libZPlay.TStreamStatus
        player.GetStatus(Status)
        ' Neither playing nor paused means the stream has ended or never started, so this branch
        ' handles moving to the next item.
        If Status.fPause = False And Status.fPlay = False Then
            ' playiconchage makes sure the play image is assigned once, not on every idle tick.
            If playiconchage Then

            Else
                picPlay.Image = My.Resources.play_off
                playiconchage = True
            End If

            Dim position As New libZPlay.TStreamTime()
            player.GetPosition(position)

            ' Value is set only while it is below Maximum, because a value above Maximum throws.
            If ProgressBar1.Maximum > position.sec Then
                ProgressBar1.Value = position.sec
            End If


            If My.Settings.taskprogress Then
                TaskbarManager.Instance.SetProgressState(TaskbarProgressBarState.Indeterminate)
                ProgressBar1.Style = ProgressBarStyle.Marquee
            Else
                TaskbarManager.Instance.SetProgressState(TaskbarProgressBarState.NoProgress)
                ProgressBar1.Style = ProgressBarStyle.Continuous
            End If


            ' stoped is False when playback ended on its own. Example: with 5 items and lastindex
            ' 4, the test 4 < 4 fails, so repeat decides between wrapping to item 0 and marking
            ' playback stopped.
            If stoped = False Then
                If lastindex < ListView1.Items.Count - 1 Then
                    PlayFile(lastindex + 1)
                Else
                    If repeat Then
                        PlayFile(0)
                    ElseIf repeat = False Then
                        stoped = True
                        playing = False
                        taskplay.Icon = My.Resources.task_play
                    End If
                End If

            End If

        Else
            If My.Settings.taskprogress Then
                TaskbarManager.Instance.SetProgressState(TaskbarProgressBarState.Normal)
            Else
                TaskbarManager.Instance.SetProgressState(TaskbarProgressBarState.NoProgress)
            End If

            Dim position As New libZPlay.TStreamTime()
            player.GetPosition(position)
            If ProgressBar1.Maximum > position.sec Then
                ProgressBar1.Value = position.sec
                If My.Settings.taskprogress Then
                    TaskbarManager.Instance.SetProgressState(TaskbarProgressBarState.Normal)
                    ' The taskbar value follows the bar, so Value 30 with Maximum 120 fills a
                    ' quarter of the taskbar button.
                    TaskbarManager.Instance.SetProgressValue(ProgressBar1.Value, ProgressBar1.Maximum)
                Else
                    TaskbarManager.Instance.SetProgressState(TaskbarProgressBarState.NoProgress)
                End If
            End If
        End If

        ' While paused, PausePlayback is called again on every tick, and the taskbar shows the
        ' Paused state only when taskprogress is on.
        If Status.fPause Then
            player.PausePlayback()
            If My.Settings.taskprogress Then
                TaskbarManager.Instance.SetProgressState(TaskbarProgressBarState.Paused)
            Else
                TaskbarManager.Instance.SetProgressState(TaskbarProgressBarState.NoProgress)
            End If
        End If

        GC.Collect()
    End Sub
    Private Sub Player_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop


        Dim myFiles() As String
        myFiles = e.Data.GetData(DataFormats.FileDrop)
        Dim isaudio = False
        ' The first pass only checks that at least one entry is audio, so a drop with no .mp3 or
        ' .aac file leaves the current playlist untouched.
        For Each droppedFile In myFiles
            If droppedFile <> Nothing Then
                ' The extension is matched in any letter case, so ".Mp3" is accepted too.
                If droppedFile.EndsWith(".mp3", StringComparison.OrdinalIgnoreCase) Or droppedFile.EndsWith(".aac", StringComparison.OrdinalIgnoreCase) Then
                    isaudio = True
                End If
            End If
        Next
        If isaudio Then
            ' Lastitem is reset together with the list so that the new files are added from the
            ' start.
            ListClear()
            Lastitem = 0
            For Each droppedFile In myFiles
                If droppedFile <> Nothing Then

                    If droppedFile.EndsWith(".mp3", StringComparison.OrdinalIgnoreCase) Or droppedFile.EndsWith(".aac", StringComparison.OrdinalIgnoreCase) Then
                        addFile(droppedFile)
                    End If

                End If
            Next
            ResetColumn()
            ' Any current playback is stopped first, then lastindex 0 makes PicPlay_Click start at
            ' the first dropped file.
            If playing Then
                picStop_Click(Nothing, Nothing)
            End If
            lastindex = 0
            PicPlay_Click(Nothing, Nothing)
        End If

    End Sub

    Private Sub Player_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        ' Only file drops get the Copy effect, and other data gets None.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

End Class
