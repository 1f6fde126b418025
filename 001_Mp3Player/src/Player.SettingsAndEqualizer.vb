' Handles the player window's seek bar, about panel, glass frame, settings menu, visualizer and
' ten-band equalizer. Many handlers change a My.Settings value or a control and then reapply the
' glass frame with DwmExtendFrameIntoClientArea. Margins of -1 glass the whole client area, while
' margins taken from ListView1's edges leave the playlist unglassed. Seeking is split across two
' mouse events: MouseMove stores the target in newpos and MouseUp seeks the libZPlay player there.
' The eleven equalizer sliders reach the player through their ValueChanged handlers and are stored
' as one comma-separated string, either in Last_eq or in .eq preset files in AplicationFolder. A
' registry timer lets an outside widget send commands and read the playing state.
Imports System.Runtime.InteropServices
Imports Microsoft.WindowsAPICodePack.Taskbar
Partial Public Class Player
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dragging with the left button moves the bar to the cursor and records the seek target; the
    ''' seek itself waits for MouseUp.
    ''' </summary>
    Private Sub ProgressBar1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ProgressBar1.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The target is a position in seconds: the cursor's share of the bar is scaled by its
            ' Maximum and stored in newpos.sec. VB "/" divides as floating point, and assigning to
            ' Int32 rounds. For example, with Width 200, Maximum 300 and X 50, the result is 75.
            Dim target As Int32 = (e.X / ProgressBar1.Width) * ProgressBar1.Maximum
            ' These clamps keep target within 0..Maximum when the drag leaves the bar, so an X of
            ' -20 gives 0 and an X past Width gives Maximum.
            If e.X > ProgressBar1.Width Then
                target = ProgressBar1.Maximum
            End If
            If e.X < 0 Then target = 0
            ' Inside the bar, Value is first set one step past the position and then set to the
            ' position, so the final write always moves the bar down onto its value.
            If e.X > 0 And e.X < ProgressBar1.Width Then
                Dim pastTarget As Int32 = (e.X / ProgressBar1.Width) * ProgressBar1.Maximum + 1
                ' pastTarget can reach Maximum + 1 near the right edge, which the bar would reject. So
                ' the full-bar case uses the step-back trick ending on Maximum instead.
                If pastTarget > ProgressBar1.Maximum - 1 Then
                    ProgressBar1.Value = ProgressBar1.Maximum
                    ProgressBar1.Value = ProgressBar1.Maximum - 1
                    ProgressBar1.Value = ProgressBar1.Maximum
                Else
                    ' With Width 200, Maximum 300 and X 50, pastTarget 76 is written first and
                    ' then 75.
                    ProgressBar1.Value = pastTarget
                    ProgressBar1.Value = (e.X / ProgressBar1.Width) * ProgressBar1.Maximum
                End If
            ElseIf e.X < 0 Or e.X = 0 Then
                ProgressBar1.Value = 0
            ElseIf e.X = ProgressBar1.Width Or e.X > ProgressBar1.Width Then
                ProgressBar1.Value = ProgressBar1.Maximum
                ProgressBar1.Value = ProgressBar1.Maximum - 1
                ProgressBar1.Value = ProgressBar1.Maximum
            End If


            ' newpos only changes while the left button is held. Its release seeks to whatever
            ' value was stored last.
            newpos.sec = target
        End If
    End Sub


    Private Sub ProgressBar1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ProgressBar1.MouseUp
        Dim status As New libZPlay.TStreamStatus
        ' newpos is set only by the left button, so only its release seeks there.
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

        ' The pause state is read before seeking; if playback was paused, it is paused again after
        ' the seek and the taskbar button is set to the paused state.
        player.GetStatus(status)
        player.Seek(libZPlay.TTimeFormat.tfSecond, newpos, libZPlay.TSeekMethod.smFromBeginning)

        If status.fPause = True Then
            player.PausePlayback()
            TaskbarManager.Instance.SetProgressState(TaskbarProgressBarState.Paused)
        End If
        ' Timer1 is switched on after every left-button release, whether or not playback is
        ' paused.
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Shows the about panel over a fully glassed window and sets showto_pannel, which makes
    ''' Vis1Timer copy each visualizer frame onto PictureBox6.
    ''' </summary>
    Private Sub Label1_Click(sender As Object, e As System.EventArgs) Handles Label1.Click
        Panel_about.Visible = True
        Dim Marg As New MARGINS
        ' Margins of -1 on every side tell DWM to extend the glass across the whole client area,
        ' and the black back color is what DWM draws as glass.
        Marg.Left = -1
        Marg.Right = -1
        Marg.Top = -1
        Marg.Bottom = -1
        DwmExtendFrameIntoClientArea(Handle, Marg)
        Me.BackColor = Color.Black
        showto_pannel = True

    End Sub

    ''' <summary>
    ''' Closes the about panel and restores the frame for the current view. The window gets full
    ''' glass when it is taller than 240 and the equalizer is chosen, and otherwise gets glass only
    ''' around ListView1.
    ''' </summary>
    Private Sub aboutPicPlay_Click(sender As Object, e As System.EventArgs) Handles aboutPicPlay.Click
        Panel_about.Visible = False
        If Me.Height > 240 Then
            If eqToolStrip.Checked = True Then
                Dim Marg As New MARGINS
                Marg.Left = -1
                Marg.Right = -1
                Marg.Top = -1
                Marg.Bottom = -1
                DwmExtendFrameIntoClientArea(Handle, Marg)
                Me.BackColor = Color.Black
            Else
                Dim Marg As New MARGINS
                ' Each margin is the gap between a client edge and ListView1's matching edge, so
                ' the playlist itself stays unglassed. For example, a client Right of 400 and a
                ' ListView1 Right of 390 give a right margin of 10.
                Marg.Left = Me.ClientRectangle.Left + ListView1.Left
                Marg.Right = Me.ClientRectangle.Right - ListView1.Right
                Marg.Top = Me.ClientRectangle.Top + ListView1.Top
                Marg.Bottom = Me.ClientRectangle.Bottom - ListView1.Bottom
                DwmExtendFrameIntoClientArea(Handle, Marg)
                Me.BackColor = Color.Black
            End If
        Else
            Dim Marg As New MARGINS
            Marg.Left = Me.ClientRectangle.Left + ListView1.Left
            Marg.Right = Me.ClientRectangle.Right - ListView1.Right
            Marg.Top = Me.ClientRectangle.Top + ListView1.Top
            Marg.Bottom = Me.ClientRectangle.Bottom - ListView1.Bottom
            DwmExtendFrameIntoClientArea(Handle, Marg)
            Me.BackColor = Color.Black
        End If
        
        ' Clearing showto_pannel stops Vis1Timer from copying frames onto PictureBox6.
        showto_pannel = False

    End Sub
    Private Sub website_Click(sender As Object, e As System.EventArgs) Handles PictureBox5.Click
        ' Any failure to start the process is ignored, and the about panel closes either way.
        Try
            Process.Start("xdg-open", "http://gallery.example/player-about") ' Mono opens no web address itself
        Catch ex As Exception
        End Try
        aboutPicPlay_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The four handlers below swap the play image: play_on only while the cursor hovers, and
    ''' play_off on press, release and leave.
    ''' </summary>
    Private Sub aboutPicPlay_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles aboutPicPlay.MouseDown
        aboutPicPlay.Image = My.Resources.play_off
    End Sub

    Private Sub aboutPicPlay_MouseEnter(sender As Object, e As System.EventArgs) Handles aboutPicPlay.MouseEnter
        aboutPicPlay.Image = My.Resources.play_on
    End Sub

    Private Sub aboutPicPlay_MouseLeave(sender As Object, e As System.EventArgs) Handles aboutPicPlay.MouseLeave
        aboutPicPlay.Image = My.Resources.play_off
    End Sub

    Private Sub aboutPicPlay_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles aboutPicPlay.MouseUp
        aboutPicPlay.Image = My.Resources.play_off
    End Sub

    Private Sub DRAVILIX_Click(sender As Object, e As System.EventArgs) Handles PictureBox6.Click
        website_Click(sender, e) ' the same address, and the panel closes

    End Sub

    Private Sub PicSettings_Click(sender As Object, e As System.EventArgs) Handles PicSettings.Click
        ' MousePosition is in screen coordinates, which is what ContextMenuStrip.Show(x, y) takes,
        ' so the menu opens at the cursor.
        SettingMenu.Show(MousePosition.X, MousePosition.Y)

    End Sub

    ''' <summary>
    ''' Each color item stores its choice, saves the settings at once and then calls LoadSetting.
    ''' The playlist color is kept as a string and the display text color as a Color.
    ''' </summary>
    Private Sub WhiteTool_Click(sender As Object, e As System.EventArgs) Handles WhiteToolStripMenuItem.Click
        My.Settings.PlaylistColor = "white"
        My.Settings.Save()
        LoadSetting()
    End Sub

    Private Sub BlackTool_Click(sender As Object, e As System.EventArgs) Handles BlackToolStripMenuItem.Click
        My.Settings.PlaylistColor = "black"
        My.Settings.Save()
        LoadSetting()

    End Sub

    Private Sub WhiteToolStripMenuItem1_Click(sender As Object, e As System.EventArgs) Handles WhiteToolStripMenuItem1.Click
        My.Settings.DisplayText = Color.White
        My.Settings.Save()
        LoadSetting()
    End Sub

    Private Sub BlackToolStripMenuItem1_Click(sender As Object, e As System.EventArgs) Handles BlackToolStripMenuItem1.Click
        My.Settings.DisplayText = Color.Black
        My.Settings.Save()
        LoadSetting()
    End Sub

    ''' <summary>
    ''' Disabling stops both visualizer timers and clears the frame. Enabling starts the other type
    ''' each time, so vistype 1 switches to Vis2Timer and vistype 2 switches to Vis1Timer, while any
    ''' other vistype starts no timer.
    ''' </summary>
    Private Sub DisableVisualizationTool_Click(sender As Object, e As System.EventArgs) Handles DisableVisualizationTool.Click
        If My.Settings.visual = True Then
            Vis1Timer.Enabled = False
            Vis2Timer.Enabled = False
            Panel3.BackgroundImage = Nothing
            DisableVisualizationTool.Text = "Enable Visualization"
            My.Settings.visual = False
        Else
            If My.Settings.vistype = 1 Then
                Vis1Timer.Enabled = False
                Vis2Timer.Enabled = True
                My.Settings.vistype = 2

            ElseIf My.Settings.vistype = 2 Then

                Vis1Timer.Enabled = True
                Vis2Timer.Enabled = False
                My.Settings.vistype = 1
            End If
            My.Settings.visual = True
            DisableVisualizationTool.Text = "Disable Visualization"
        End If

        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Toggles TopMost and copies it to RadioButton1.Checked, so the radio button can show the off
    ''' state, which a click alone would not clear.
    ''' </summary>
    Private Sub TOPMOST_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles RadioButton1.MouseClick
        If Me.TopMost Then

            Me.TopMost = False
        Else

            Me.TopMost = True
        End If
        RadioButton1.Checked = Me.TopMost

    End Sub

    ''' <summary>
    ''' Animates the window height by 10 pixels per tick and switches itself off at the end.
    ''' Expanding from 245 takes 23 ticks to reach 475, and one more tick glasses around ListView1.
    ''' Collapsing from 475 stops at 245, and the next tick hides the about panel and glasses the
    ''' whole frame.
    ''' </summary>
    Private Sub listTimer_Tick(sender As System.Object, e As System.EventArgs) Handles listTimer.Tick

        If showlist Then
            If Me.Height < 475 Then
                Me.Height = Me.Height + 10
            Else
                Dim Marg As New MARGINS
                Marg.Left = Me.ClientRectangle.Left + ListView1.Left
                Marg.Right = Me.ClientRectangle.Right - ListView1.Right
                Marg.Top = Me.ClientRectangle.Top + ListView1.Top
                Marg.Bottom = Me.ClientRectangle.Bottom - ListView1.Bottom
                DwmExtendFrameIntoClientArea(Handle, Marg)
                Me.BackColor = Color.Black
                listTimer.Enabled = False
            End If
        Else
            If Me.Height > 249 Then
                Me.Height = Me.Height - 10
            Else
                Panel_about.Visible = False

                Dim Marg As New MARGINS
                Marg.Left = -1
                Marg.Right = -1
                Marg.Top = -1
                Marg.Bottom = -1
                DwmExtendFrameIntoClientArea(Handle, Marg)
                Me.BackColor = Color.Black
                listTimer.Enabled = False
            End If
        End If
    End Sub

    Private Sub DisableTaskbarProgressTool_Click(sender As Object, e As System.EventArgs) Handles DisableTaskbarProgressTool.Click
        ' This handler changes only the setting and the item's text.
        If My.Settings.taskprogress = True Then

            DisableTaskbarProgressTool.Text = "Enable Taskbar Progress"
            My.Settings.taskprogress = False
        Else
            My.Settings.taskprogress = True
            DisableTaskbarProgressTool.Text = "Disable Taskbar Progress"
        End If
        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Shows the equalizer panel and glasses the whole window; playlistToolStrip_Click undoes both
    ''' and leaves glass only around ListView1. Setting both Checked flags keeps just one of the two
    ''' items checked.
    ''' </summary>
    Private Sub eqToolStrip_Click(sender As Object, e As System.EventArgs) Handles eqToolStrip.Click
        eqToolStrip.Checked = True
        playlistToolStrip.Checked = False
        Panel_Eq.Visible = True
        Dim Marg As New MARGINS
        Marg.Left = -1
        Marg.Right = -1
        Marg.Top = -1
        Marg.Bottom = -1
        DwmExtendFrameIntoClientArea(Handle, Marg)
        Me.BackColor = Color.Black
    End Sub

    Private Sub playlistToolStrip_Click(sender As Object, e As System.EventArgs) Handles playlistToolStrip.Click
        eqToolStrip.Checked = False
        playlistToolStrip.Checked = True
        Panel_Eq.Visible = False
        Dim Marg As New MARGINS
        Marg.Left = Me.ClientRectangle.Left + ListView1.Left
        Marg.Right = Me.ClientRectangle.Right - ListView1.Right
        Marg.Top = Me.ClientRectangle.Top + ListView1.Top
        Marg.Bottom = Me.ClientRectangle.Bottom - ListView1.Bottom
        DwmExtendFrameIntoClientArea(Handle, Marg)
        Me.BackColor = Color.Black
    End Sub

    Private Sub DisableCornerPauseTool_Click(sender As Object, e As System.EventArgs) Handles DisableCornerPauseTool.Click
        ' Turning corner pause off stops mute_timer, and turning it on starts mute_timer.
        If My.Settings.cornerpause = True Then
            DisableCornerPauseTool.Text = "Enable Corner Pause"
            My.Settings.cornerpause = False
            mute_timer.Stop()
        Else
            DisableCornerPauseTool.Text = "Disable Corner Pause"
            My.Settings.cornerpause = True
            mute_timer.Start()
        End If
    End Sub

    Private Sub Vis1Timer_Tick(sender As System.Object, e As System.EventArgs) Handles Vis1Timer.Tick

        ' Nothing is drawn while the window is minimized, but GC.Collect still runs on every tick.
        If Me.WindowState = FormWindowState.Minimized Then
        Else
            Dim leftVu, rightVu As Int32
            leftVu = 0
            rightVu = 0

            ' GetVUData fills both levels, but only the left level drives the picture.
            player.GetVUData(leftVu, rightVu)

            ' Levels up to 30 show nothing, and the rest is scaled so that 70 more selects frame
            ' 20. For example, a level of 65 becomes 35, and 35 / 70 * 20 gives frame 10.
            If leftVu > 30 Then
                leftVu = leftVu - 30
            Else
                leftVu = 0
            End If

            Dim frame As Int32 = Math.Round((leftVu / 70) * 20)

            ' Frames 1 to 20 select the matching resource image and frame 0 clears it. A raw level
            ' above 100 gives a frame over 20, which matches no case and leaves the previous
            ' image.
            Select Case frame
                Case 0
                    Panel3.BackgroundImage = Nothing
                Case 1
                    Panel3.BackgroundImage = My.Resources._1_
                Case 2
                    Panel3.BackgroundImage = My.Resources._2_
                Case 3
                    Panel3.BackgroundImage = My.Resources._3_
                Case 4
                    Panel3.BackgroundImage = My.Resources._4_
                Case 5
                    Panel3.BackgroundImage = My.Resources._5_
                Case 6
                    Panel3.BackgroundImage = My.Resources._6_
                Case 7
                    Panel3.BackgroundImage = My.Resources._7_
                Case 8
                    Panel3.BackgroundImage = My.Resources._8_
                Case 9
                    Panel3.BackgroundImage = My.Resources._9_
                Case 10
                    Panel3.BackgroundImage = My.Resources._10_
                Case 11
                    Panel3.BackgroundImage = My.Resources._11_
                Case 12
                    Panel3.BackgroundImage = My.Resources._12_
                Case 13
                    Panel3.BackgroundImage = My.Resources._13_
                Case 14
                    Panel3.BackgroundImage = My.Resources._14_
                Case 15
                    Panel3.BackgroundImage = My.Resources._15_
                Case 16
                    Panel3.BackgroundImage = My.Resources._16_
                Case 17
                    Panel3.BackgroundImage = My.Resources._17_
                Case 18
                    Panel3.BackgroundImage = My.Resources._18_
                Case 19
                    Panel3.BackgroundImage = My.Resources._19_
                Case 20
                    Panel3.BackgroundImage = My.Resources._20_
            End Select
            ' PicArtist is kept directly under PicTitle on every tick.
            PicArtist.Top = PicTitle.Bottom

            If showto_pannel Then
                PictureBox6.BackgroundImage = Panel3.BackgroundImage
            End If
     
        End If
        GC.Collect()
    End Sub

    Private Sub Vis2Timer_Tick(sender As System.Object, e As System.EventArgs) Handles Vis2Timer.Tick
    

    End Sub

    Private Sub PicTitle_DoubleClick(sender As System.Object, e As System.EventArgs) Handles PicTitle.DoubleClick

    End Sub

    ''' <summary>
    ''' Flips the EQ setting, mirrors it on RadioEQ, turns the player's equalizer on or off, and
    ''' saves everything with the current slider values.
    ''' </summary>
    Private Sub RadioEQ_Click(sender As System.Object, e As System.EventArgs) Handles RadioEQ.Click, PicEQ.Click
        If My.Settings.EQ Then
            My.Settings.EQ = False
 
        Else
            My.Settings.EQ = True
  
        End If
        Me.RadioEQ.Checked = My.Settings.EQ

        player.EnableEqualizer(My.Settings.EQ)
        save_eq()

    End Sub
  
    ''' <summary>
    ''' The gain is the slider's offset from its midpoint times 1000, so the midpoint gives 0. With
    ''' Maximum 24, a Value of 18 gives (18 - 12) * 1000 = 6000 and a Value of 6 gives -6000. The
    ''' Nothing check skips the call while no player exists.
    ''' </summary>
    Private Sub PreampGain_ValueChanged(sender As Object, e As System.EventArgs) Handles TrackBar11.ValueChanged
        If Not player Is Nothing Then
            player.SetEqualizerPreampGain((sender.Value - (sender.maximum / 2)) * 1000)
        End If

    End Sub
    ''' <summary>
    ''' TrackBar1 to TrackBar10 set bands 0 to 9 in order, using the same gain formula as the preamp
    ''' slider.
    ''' </summary>
    Private Sub TrackBar1_ValueChanged(sender As Object, e As System.EventArgs) Handles TrackBar1.ValueChanged
        If Not player Is Nothing Then
            player.SetEqualizerBandGain(0, (sender.Value - (sender.maximum / 2)) * 1000)
        End If


    End Sub


    Private Sub TrackBar2_ValueChanged(sender As Object, e As System.EventArgs) Handles TrackBar2.ValueChanged
        If Not player Is Nothing Then
            player.SetEqualizerBandGain(1, (sender.Value - (sender.maximum / 2)) * 1000)
        End If
    End Sub

    Private Sub TrackBar3_ValueChanged(sender As Object, e As System.EventArgs) Handles TrackBar3.ValueChanged
        If Not player Is Nothing Then
            player.SetEqualizerBandGain(2, (sender.Value - (sender.maximum / 2)) * 1000)
        End If
    End Sub

    Private Sub TrackBar4_ValueChanged(sender As Object, e As System.EventArgs) Handles TrackBar4.ValueChanged
        If Not player Is Nothing Then
            player.SetEqualizerBandGain(3, (sender.Value - (sender.maximum / 2)) * 1000)
        End If
    End Sub

    Private Sub TrackBar5_ValueChanged(sender As Object, e As System.EventArgs) Handles TrackBar5.ValueChanged
        If Not player Is Nothing Then
            player.SetEqualizerBandGain(4, (sender.Value - (sender.maximum / 2)) * 1000)
        End If
    End Sub

    Private Sub TrackBar6_ValueChanged(sender As Object, e As System.EventArgs) Handles TrackBar6.ValueChanged
        If Not player Is Nothing Then
            player.SetEqualizerBandGain(5, (sender.Value - (sender.maximum / 2)) * 1000)
        End If
    End Sub

    Private Sub TrackBar7_ValueChanged(sender As Object, e As System.EventArgs) Handles TrackBar7.ValueChanged
        If Not player Is Nothing Then
            player.SetEqualizerBandGain(6, (sender.Value - (sender.maximum / 2)) * 1000)
        End If
    End Sub

    Private Sub TrackBar8_ValueChanged(sender As Object, e As System.EventArgs) Handles TrackBar8.ValueChanged
        If Not player Is Nothing Then
            player.SetEqualizerBandGain(7, (sender.Value - (sender.maximum / 2)) * 1000)
        End If
    End Sub

    Private Sub TrackBar9_ValueChanged(sender As Object, e As System.EventArgs) Handles TrackBar9.ValueChanged
        If Not player Is Nothing Then
            player.SetEqualizerBandGain(8, (sender.Value - (sender.maximum / 2)) * 1000)
        End If
    End Sub

    Private Sub TrackBar10_ValueChanged(sender As Object, e As System.EventArgs) Handles TrackBar10.ValueChanged
        If Not player Is Nothing Then
            player.SetEqualizerBandGain(9, (sender.Value - (sender.maximum / 2)) * 1000)
        End If
    End Sub

    Private Sub PicEqReset_Click(sender As System.Object, e As System.EventArgs) Handles PicEqReset.Click
        ' Maximum / 2 is rounded on assignment, so an odd Maximum such as 25 gives 12 by banker's
        ' rounding. Only sliders whose value actually changes raise ValueChanged and pass the
        ' centered gain to the player.
        TrackBar1.Value = TrackBar1.Maximum / 2
        TrackBar2.Value = TrackBar2.Maximum / 2
        TrackBar3.Value = TrackBar3.Maximum / 2
        TrackBar4.Value = TrackBar4.Maximum / 2
        TrackBar5.Value = TrackBar5.Maximum / 2
        TrackBar6.Value = TrackBar6.Maximum / 2
        TrackBar7.Value = TrackBar7.Maximum / 2
        TrackBar8.Value = TrackBar8.Maximum / 2
        TrackBar9.Value = TrackBar9.Maximum / 2
        TrackBar10.Value = TrackBar10.Maximum / 2
        TrackBar11.Value = TrackBar11.Maximum / 2

        ' Saving afterwards stores the centered values as Last_eq.
        save_eq()
    End Sub
    Private Sub save_eq()
        ' The order is TrackBar1 through TrackBar10 followed by the preamp TrackBar11, and load_eq
        ' depends on this order. With every slider at 12, the result is eleven 12s joined by
        ' commas.
        Dim eqstring As String = TrackBar1.Value &
            "," & TrackBar2.Value & "," & TrackBar3.Value &
            "," & TrackBar4.Value & "," & TrackBar5.Value & "," & TrackBar6.Value & "," & TrackBar7.Value & "," & TrackBar8.Value & "," & TrackBar9.Value & "," & TrackBar10.Value & "," & TrackBar11.Value
        My.Settings.Last_eq = eqstring
        My.Settings.Save()

    End Sub

    Private Sub PictureBox10_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox10.Click
        Dim str As String = InputBox("Name", "Save Equalizer").ToString()
        ' InputBox returns an empty string when cancelled, so nothing is saved in that case. A
        ' preset is a file holding the eleven slider values as save_eq writes them.
        If str.Length > 0 Then
            save_eq()
            ' The name is appended directly to AplicationFolder, and an existing preset with the
            ' same name is overwritten.
            IO.File.WriteAllText(AplicationFolder & str & ".eq", My.Settings.Last_eq)
        End If
    End Sub

    Private Sub PictureBox11_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox11.Click
        ' The preset list is rebuilt each time the menu opens, so presets saved or deleted since
        ' the last opening are shown. Eq_menu loads the clicked preset, and Eq_menu2 deletes it.
        ListEqPresets(Eq_menu)
        Eq_menu.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub Eq_menu_ItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles Eq_menu.ItemClicked
        ' The item text is the file name without .eq, so adding the extension back gives the
        ' preset's path.
        load_eq(IO.File.ReadAllText(AplicationFolder & e.ClickedItem.Text & ".eq"))
    End Sub

    Private Sub PictureBox12_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox12.Click
        ListEqPresets(Eq_menu2)
        Eq_menu2.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub Eq_menu2_ItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles Eq_menu2.ItemClicked
        IO.File.Delete(AplicationFolder & e.ClickedItem.Text & ".eq")
    End Sub

    Private Sub ListEqPresets(ByVal menu As ContextMenuStrip)
        ' Clearing the menu first keeps items from being listed twice when it is rebuilt.
        menu.Items.Clear()
        For Each preset As IO.FileInfo In New IO.DirectoryInfo(AplicationFolder).GetFiles("*.eq")
            menu.Items.Add(IO.Path.GetFileNameWithoutExtension(preset.Name))
        Next
    End Sub

    Private Sub load_eq(Optional ByVal eqstring As String = Nothing)
        ' Reads the eleven values in save_eq's order, My.Settings.Last_eq unless a preset is given.
        ' Each assignment raises the slider's ValueChanged, which gives the gain to the player.
        If eqstring Is Nothing Then eqstring = My.Settings.Last_eq
        ' eqstring needs at least eleven comma-separated whole numbers, each within its slider's
        ' range; any extra values are ignored.
        Dim values() As String = eqstring.Split(","c)
        Dim sliders() As TrackBar = {TrackBar1, TrackBar2, TrackBar3, TrackBar4, TrackBar5, TrackBar6, TrackBar7, TrackBar8, TrackBar9, TrackBar10, TrackBar11}
        For i As Integer = 0 To sliders.Length - 1
            ' Each string is converted to Integer implicitly on assignment.
            sliders(i).Value = values(i)
        Next
    End Sub

    Private Sub PicClear_Click(sender As System.Object, e As System.EventArgs) Handles PicClear.Click
        ListClear()
        ResetColumn()
    End Sub

    Private Sub reg_timer_Tick(sender As System.Object, e As System.EventArgs) Handles reg_timer.Tick
        ' The widget writes its commands to "Function" and reads the flags "1" playing, "2" paused
        ' and "3" stopped. The command is cleared before it runs, so it runs once.
        Dim regKey As String = "HKEY_CURRENT_USER\software\Torsanix\Aero Glass Player"
        ' A command that matches no case is ignored.
        Dim command As String = My.Computer.Registry.GetValue(regKey, "Function", "")
        If command <> "" Then My.Computer.Registry.SetValue(regKey, "Function", "")
        Select Case command
            Case "next"
                ' The click handlers are called with Nothing for both sender and e.
                picNext_Click(Nothing, Nothing)
            Case "prev"
                picPrev_Click(Nothing, Nothing)
            Case "play"
                PicPlay_Click(Nothing, Nothing)
            Case "exit"
                Close()
                ' Exit Sub skips writing the flags once the window is closing.
                Exit Sub
        End Select
        ' The flags are written on every tick, with or without a command, so the widget sees the
        ' current state within one timer interval.
        My.Computer.Registry.SetValue(regKey, "1", CStr(playing))
        My.Computer.Registry.SetValue(regKey, "2", CStr(pause))
        My.Computer.Registry.SetValue(regKey, "3", CStr(stoped))
    End Sub
End Class
