' Part of the main player window: it starts playback of a playlist row, draws the title and time
' text as outlined bitmaps, shuffles and renumbers the list, formats numbers and times, checks for
' a newer version, and saves and loads M3U playlists in AplicationFolder. Each playlist row keeps
' a shuffle key in column 0, its position number in column 1, a display name in column 2 and the
' file path in column 4, and the methods here read and write those columns by index. PlayFile sets
' the labels, the state flags and lastindex, and then calls ShowDetails. It also starts draw_Time,
' whose ticks call drawTime to redraw the position. The playlist menus list the .m3u files in
' AplicationFolder but skip names that begin with "!", so the quick list stays out of them.
Imports System.IO
Imports System.Net
Imports System.IO.Directory
Imports System.IO.Path
Imports ID3TagLibrary
Imports System.Runtime.InteropServices
Partial Public Class Player
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Plays the row at index: the path is read from column 4, the stream is opened with format
    ''' autodetection and started, and then the progress bar, labels, cover, row colours and window
    ''' icon are updated to match. lastindex must name an existing row, because that row's colour is
    ''' reset before the new row is marked.
    ''' </summary>
    Private Sub PlayFile(ByVal index As Integer)
        filepath = ListView1.Items(index).SubItems(4).Text
        ReadTrack(filepath)
        player.OpenFile(filepath, Mp3Player.libZPlay.TStreamFormat.sfAutodetect)
        player.StartPlayback()
        Dim cover As Bitmap
        Dim Streaminfo As New Mp3Player.libZPlay.TStreamInfo
        player.GetStreamInfo(Streaminfo)
        ' The bar is measured in whole seconds, so a track of 3:25 gives a maximum of 205.
        ProgressBar1.Maximum = Streaminfo.Length.sec


        ' From here on, each tick of draw_Time calls drawTime to redraw the position and total
        ' time.
        draw_Time.Enabled = True

        ProgressBar1.Style = ProgressBarStyle.Continuous

        ' An artist name of zero or one character counts as missing, and the window title then
        ' shows only the track title.
        If artist_name.Length > 1 Then
            Me.Text = title_name & " - " & artist_name & " - Glass Player"
        Else
            Me.Text = title_name & " - Glass Player"
        End If
        lblTitle.Text = title_name
        lblArtist.Text = artist_name

        Dim id3Info As New Mp3Player.libZPlay.TID3InfoEx
        player.LoadID3Ex(id3Info, True)
        ' cover is the image later shrunk into the window icon. With no embedded picture, the box
        ' shows music1 while the icon is made from music2.
        If id3Info.Picture.PicturePresent = True Then
            PictureBox1.Image = id3Info.Picture.Bitmap
            cover = PictureBox1.Image
        Else
            PictureBox1.Image = Nothing
        End If
        If PictureBox1.Image Is Nothing Then
            PictureBox1.Image = My.Resources.music1
            cover = My.Resources.music2
        End If
        pause = False
        picPlay.Image = My.Resources.pause_off
        taskplay.Icon = My.Resources.task_pause

        playing = True
        stoped = False
        ' The old row's colour is restored before the new row is coloured, so when lastindex
        ' equals index the row still ends up in playingColor.
        ListView1.Items(lastindex).ForeColor = Me.ListView1.ForeColor
        ListView1.Items(index).ForeColor = playingColor
        ' lastindex follows the new row in both branches, but shuffleIndex records it only while
        ' shuffle is on and is otherwise reset to 0.
        If shuffle = True Then
            shuffleIndex = index
            lastindex = index
        Else
            shuffleIndex = 0
            lastindex = index
        End If
        Call ShowDetails()
        Me.picStop.Enabled = True
        taskstop.Enabled = True
        ' The whole cover is scaled into a 32x32 bitmap with bicubic interpolation and turned into
        ' an icon handle, and the window icon is then built from that handle.
        Dim cover32 As New Bitmap(32, 32)
        Dim g As Graphics
        g = Graphics.FromImage(cover32)
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.DrawImage(cover, New Rectangle(0, 0, 32, 32), New Rectangle(0, 0, cover.Width, cover.Height), GraphicsUnit.Pixel)
        Dim icohandle As IntPtr = cover32.GetHicon()
        Me.ShowIcon = False
        Me.Icon = Drawing.Icon.FromHandle(icohandle)
        Me.ShowIcon = True
        ' The window now uses the new handle, so the one made for the last track is released.
        DestroyIcon(coverIcon)
        ' The handle is kept so that the next track's call can release it.
        coverIcon = icohandle
        playiconchage = False
        cover32.Dispose()
        GC.Collect()
        ' The shown cover is written to cover.jpg in AplicationFolder, and that file's path is
        ' stored in the "Cover" value under the current user's registry key.
        PictureBox1.Image.Save(System.IO.Path.GetFullPath(AplicationFolder & "cover.jpg"))
        Dim regKey As String = "HKEY_CURRENT_USER\software\Torsanix\Aero Glass Player"
        My.Computer.Registry.SetValue(regKey, "Cover", AplicationFolder & "cover.jpg")

    End Sub
    ''' <summary>
    ''' Gives every row a distinct random key from 0 to n-1 in column 0, sorts the rows by that
    ''' column, renumbers column 1 from 1, and then finds the playing track again by its path so
    ''' that lastindex and its colour follow it. Nothing happens on an empty list.
    ''' </summary>
    Private Sub shuffleSong()
        Dim pick As Integer
        Dim rnd As New Random()
        Dim k As Integer
        Dim playingPath As String
        If ListView1.Items.Count > 0 Then
            shuffleNumbers.Clear()
            For m As Integer = 0 To ListView1.Items.Count - 1
                shuffleNumbers.Add(m)
            Next

            For i As Integer = 0 To ListView1.Items.Count - 1
                ' Keys are drawn without replacement from the pool. With three rows the pool
                ' starts as 0,1,2; picks at positions 1, 0 and 0 give keys 1, 0 and 2, and the
                ' pool is empty after the last row.
                pick = rnd.Next(0, shuffleNumbers.Count)
                ListView1.Items(i).SubItems(0).Text = shuffleNumbers(pick)
                shuffleNumbers.RemoveAt(pick)
            Next

            ' The playing path is read before sorting, because the sort moves rows and lastindex
            ' would then point at another track.
            ListView1.Items(lastindex).ForeColor = Me.ListView1.ForeColor
            playingPath = ListView1.Items(lastindex).SubItems(4).Text
            ListView1.ListViewItemSorter = New ListViewComparer(0, SortOrder.Ascending)
            ListView1.Sort()
            For k = 0 To ListView1.Items.Count - 1
                ListView1.Items(k).SubItems(1).Text = k + 1
            Next
            titleon = False
            Call ResetColumn()
            ' FindItemWithText with includeSubItems True searches every column for text that
            ' begins with the path, and the first row that matches becomes lastindex.
            If playingPath <> Nothing Then
                lastindex = ListView1.FindItemWithText(playingPath, True, 0).Index
                ListView1.Items(lastindex).ForeColor = playingColor
            End If
            T_SortingColumn = Nothing
        Else
        End If
    End Sub
    ''' <summary>
    ''' Draws the title and artist as outlined text into a new 292x72 bitmap for PicTitle, sets the
    ''' matching tooltip, and clips the taskbar thumbnail to the cover picture. It reads lblTitle
    ''' and lblArtist, so those must be set before it is called, as PlayFile does.
    ''' </summary>
    Private Sub ShowDetails()
        Dim g As Graphics
        Dim ShadowPen As New Pen(Color.White, 1)
        Dim gPath As Drawing2D.GraphicsPath
        Dim titletext As String
        Dim artisttext As String

        ' White text gets a black outline with alpha &HB4. Any other text colour gets a
        ' transparent pen, so no outline shows.
        If displaytext = Color.White Then
            ShadowPen.Color = Color.FromArgb(&HB4, 0, 0, 0)
        Else
            ShadowPen.Color = Color.Transparent
        End If

        ' A title over 23 characters is cut to 21 and given "...", so a 30-character title is
        ' shown as 24 characters. An artist over 23 characters keeps 24 characters before the
        ' "...".
        If lblTitle.Text.Length > 23 Then
            titletext = lblTitle.Text.Substring(0, 21) & "..."
        Else
            titletext = lblTitle.Text
        End If

        If lblArtist.Text.Length > 23 Then
            artisttext = lblArtist.Text.Substring(0, 24) & "..."
        Else
            artisttext = lblArtist.Text
        End If

        ' The picture, pen, brush and font of the last drawing are released as each is replaced.
        If PicTitle.Image IsNot Nothing Then PicTitle.Image.Dispose()
        PicTitle.Image = New Bitmap(292, 72)
        g = Graphics.FromImage(PicTitle.Image)
        gPath = New Drawing2D.GraphicsPath()
        Dim family As New FontFamily("Segoe UI")
        Dim brush As New SolidBrush(displaytext)
        ' Style 1 is FontStyle.Bold and the sizes are in em units: 22 for the title and 20 for the
        ' artist, with the artist line starting 34 pixels lower.
        gPath.AddString(titletext, family, 1, 22, New Point(0, 0), StringFormat.GenericDefault)
        gPath.AddString(artisttext, family, 1, 20, New Point(0, 34), StringFormat.GenericDefault)
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        g.Clear(Color.FromArgb(&H1, 0, 0, 0)) '/same color
        g.FillPath(brush, gPath)
        g.DrawPath(ShadowPen, gPath)

        gPath.Dispose()
        g.Dispose()
        family.Dispose()
        brush.Dispose()
        ShadowPen.Dispose()
        ' The tooltip uses the same length-over-1 test as the window title. If the title is too
        ' short, it shows "No song Info." even when an artist is known.
        If lblTitle.Text.Length > 1 Then
            If lblArtist.Text.Length > 1 Then
                ToolTip1.SetToolTip(Me.PicTitle, "TITLE: " & lblTitle.Text & vbCrLf & "ARTIST: " & lblArtist.Text)
            Else
                ToolTip1.SetToolTip(Me.PicTitle, "TITLE: " & lblTitle.Text)
            End If
        Else
            ToolTip1.SetToolTip(Me.PicTitle, "No song Info.")
        End If
        ' The taskbar preview is limited to the rectangle of PictureBox1 in the form's client
        ' coordinates.
        windowsTaskbar.TabbedThumbnail.SetThumbnailClip(Me.Handle, New Rectangle(PictureBox1.Location, PictureBox1.Size))

        GC.Collect()
    End Sub

    ''' <summary>
    ''' On each call, reads the stream's length and bitrate and the current position from the
    ''' player, writes "position - total" into lblTime, and draws that text as an outlined bitmap
    ''' the size of PicTime.
    ''' </summary>
    Private Sub drawTime()
        Dim g As Graphics
        Dim ShadowPen As New Pen(Color.White, 1)
        If displaytext = Color.White Then
            ShadowPen.Color = Color.FromArgb(&HB4, 0, 0, 0)
        Else
            ShadowPen.Color = Color.Transparent
        End If

        Dim Streamtime As New Mp3Player.libZPlay.TStreamTime
        Dim TotalTimeHMS As New Mp3Player.libZPlay.TStreamHMSTime
        Dim Streaminfo As New Mp3Player.libZPlay.TStreamInfo
        player.GetStreamInfo(Streaminfo)
        TotalTimeHMS = Streaminfo.Length.hms
        Dim totalBitrate As String
        totalBitrate = CStr(Streaminfo.Bitrate) & " Kbps"
        player.GetPosition(Streamtime)
        ' Hours are shown only when they are nonzero. A position of 0:01:05 in a 3:25 track at 320
        ' gives "01:05 - 03:25 (320 Kbps)".
        If Streamtime.hms.hour > 0 Then
            lblTime.Text = Format(Streamtime.hms.hour, "00") & ":" & Format(Streamtime.hms.minute, "00") & ":" & Format(Streamtime.hms.second, "00")
        Else
            lblTime.Text = Format(Streamtime.hms.minute, "00") & ":" & Format(Streamtime.hms.second, "00")
        End If

        ' When the total runs to an hour or more, the bitrate follows without parentheses, as in
        ' "05:10 - 01:02:03 320 Kbps".
        If TotalTimeHMS.hour > 0 Then
            lblTime.Text = lblTime.Text & " - " & Format(TotalTimeHMS.hour, "00") & ":" & Format(TotalTimeHMS.minute, "00") & ":" & Format(TotalTimeHMS.second, "00") & " " & totalBitrate
        Else
            lblTime.Text = lblTime.Text & " - " & Format(TotalTimeHMS.minute, "00") & ":" & Format(TotalTimeHMS.second, "00") & " (" & totalBitrate & ")"
        End If

        ' draw_Time draws every second, so the last picture, pen, brush and font are released as
        ' each is replaced.
        If PicTime.Image IsNot Nothing Then PicTime.Image.Dispose()
        PicTime.Image = New Bitmap(PicTime.Width, PicTime.Height)
        g = Graphics.FromImage(PicTime.Image)
        Dim gPath As New System.Drawing.Drawing2D.GraphicsPath
        Dim family As New FontFamily("Segoe UI")
        Dim brush As New SolidBrush(displaytext)
        gPath.AddString(lblTime.Text, family, 1, 20, New Point(0, 0), StringFormat.GenericDefault)
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        g.Clear(Color.FromArgb(&H1, 0, 0, 0)) '/same color
        g.FillPath(brush, gPath)
        g.DrawPath(ShadowPen, gPath)
        ' From this line on, any error during the disposals is ignored and the next statement
        ' runs.
        On Error Resume Next
        gPath.Dispose()
        g.Dispose()
        family.Dispose()
        brush.Dispose()
        ShadowPen.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Returns the full path of the running assembly's file, including its file name, not just its
    ''' folder.
    ''' </summary>
    Private Function GetAppPath() As String
        Return System.Reflection.Assembly.GetExecutingAssembly.Location
    End Function
    ''' <summary>
    ''' Chooses the unit from the range of bps and divides by a power of 1000, with N0 giving a
    ''' rounded whole number with group separators. For example, 2,400,000 falls in the second range
    ''' and gives "2 Mbps". A negative value matches no branch and returns an empty string.
    ''' </summary>
    Public Shared Function FormatBitrate(ByVal bps As Long) As String  ' for bit per second
        If bps >= 1000000000 Then
            Return String.Format("{0:N0}", bps / 1000000000) & " Gbps"
        ElseIf (bps >= 1048576) And (bps <= 1073741823) Then
            Return String.Format("{0:N0}", bps / 1000000) & " Mbps"
        ElseIf (bps >= 1024) And (bps <= 1048575) Then
            Return String.Format("{0:N0}", bps / 1000) & " Kbps"
        ElseIf (bps >= 0) And (bps <= 1023) Then
            Return String.Format("{0:N0}", bps) & " bps"
        End If

        Return ""
    End Function
    ''' <summary>
    ''' Uses the same ranges as FormatBitrate on a Double, but with two decimals above 1023. For
    ''' example, 44100 gives "44.10 KHz" and 800 gives "800 Hz". A negative value returns an empty
    ''' string.
    ''' </summary>
    Private Shared Function FormatHertz(ByVal hertz As Double) As String
        If hertz >= 1000000000 Then
            Return String.Format("{0:N2}", hertz / 1000000000) + " GHz"
        ElseIf (hertz >= 1048576) And (hertz <= 1073741823) Then
            Return String.Format("{0:N2}", hertz / 1000000) + " MHz"
        ElseIf (hertz >= 1024) And (hertz <= 1048575) Then
            Return String.Format("{0:N2}", hertz / 1000) + " KHz"
        ElseIf (hertz >= 0) And (hertz <= 1023) Then
            Return String.Format("{0:N0}", hertz) + " Hz"
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Rounds the time to tenths of a second and builds the text as hours, minutes, seconds and an
    ''' optional tenth. The hours part is omitted when it is zero, and minutes are never padded, so
    ''' 65,000 ms gives "1:05.0", or "1:05" without tenths.
    ''' </summary>
    Public Shared Function FormatTime(ByVal milliseconds As Long, ByVal showTenths As Boolean) As String
        Dim timeString As String, timeHours As String, timeMinutes As String, timeSeconds As String, timeTenths As String
        Dim secs As Double, msecs As Integer, fmtHours As Integer, fmtMinutes As Integer, fmtSeconds As Integer, fmtTenths As Integer

        Try
            ' msecs actually counts tenths of a second. 3,723,400 ms gives secs 3723.4 and msecs
            ' 37234.
            secs = Math.Round(milliseconds / 1000, 1)

            msecs = CInt(10 * secs)

            ' Int floors each quotient. With 37234, hours are 1, minutes are 62 mod 60 = 2,
            ' seconds are 3723 mod 60 = 3 and tenths are 4, which with showTenths gives
            ' "01:2:03.4". Hours wrap after 99.
            fmtHours = CInt(Int(msecs / 36000) Mod 100)
            fmtMinutes = CInt(Int(msecs / 600) Mod 60)
            fmtSeconds = CInt(Int(msecs / 10) Mod 60)
            fmtTenths = msecs Mod 10

            timeHours = ""
            timeMinutes = ""
            timeSeconds = ""
            timeTenths = ""

            ' A two-digit hour count is used as it stands, and a one-digit count is padded with a
            ' leading zero.
            If fmtHours = 0 Then
                timeHours = ""
            ElseIf (fmtHours.ToString().Length = 1) Then
                timeHours = "0" + fmtHours.ToString() + ":"
            ElseIf (fmtHours.ToString().Length = 2) Then
                timeHours = fmtHours.ToString() + ":"
            End If

            If fmtMinutes = 0 Then
                timeMinutes = "0:"
            ElseIf (fmtMinutes.ToString().Length = 1) Then
                timeMinutes = fmtMinutes.ToString() + ":"
            ElseIf (fmtMinutes.ToString().Length = 2) Then
                timeMinutes = fmtMinutes.ToString() + ":"
            End If

            If fmtSeconds = 0 Then
                timeSeconds = "00"
            ElseIf (fmtSeconds.ToString().Length = 1) Then
                timeSeconds = "0" + fmtSeconds.ToString()
            ElseIf (fmtSeconds.ToString().Length = 2) Then
                timeSeconds = fmtSeconds.ToString()
            End If

            If fmtTenths = 0 Then
                timeTenths = ".0"
            Else
                timeTenths = "." + fmtTenths.ToString()
            End If

            If showTenths Then
                timeString = timeHours + timeMinutes + timeSeconds + timeTenths
            Else
                timeString = timeHours + timeMinutes + timeSeconds
            End If
        Catch ex As OverflowException
            timeString = ""
        End Try
        Return timeString
    End Function

    ''' <summary>
    ''' Looks for a newer version, at most once, guarded by My.Settings. It goes ahead only if the
    ''' update host answers a ping, updateDATE is more than one day old by DateDiff's day count, and
    ''' updateCheck is False. Any exception is swallowed, so a failure before the settings lines
    ''' leaves them unchanged.
    ''' </summary>
    Private Sub UpdateMe()
        Try
            If My.Computer.Network.Ping(My.Settings.updateHost) Then
                ' Once updateCheck has been set True below, this method does nothing further.
                If DateDiff(DateInterval.Day, My.Settings.updateDATE, System.DateTime.Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) > 1 Then
                    If My.Settings.updateCheck = False Then
                        Dim client As New WebClient()
                        client.DownloadFile(My.Settings.updateAddress, AplicationFolder & "update.txt")
                        Dim fs As New FileStream(AplicationFolder & "update.txt", FileMode.Open, FileAccess.Read)
                        Dim sr As New StreamReader(fs)
                        sr.BaseStream.Seek(0, SeekOrigin.Begin)
                        Dim content As String = Nothing
                        Dim separator As Integer
                        Dim version As String
                        Dim link As String
                        ' The lines are joined with no separator, so the file is read as one
                        ' string.
                        While (sr.Peek() > -1)
                            content &= sr.ReadLine()
                        End While
                        sr.Close() ' also closes fs, so update.txt is not left locked
                        ' The text before the first "|" is the version and the rest is the link.
                        ' Text with no "|" makes Substring throw, which the outer Catch absorbs.
                        separator = content.IndexOf("|", 0)
                        version = content.Substring(0, separator)
                        link = content.Substring(separator + 1, (content.Length - separator - 1))
                        If version = My.Application.Info.Version.ToString() Then
                        Else
                            If MsgBox("A New Version (" & version & ") is Available. Do you want to Download it.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                If link.StartsWith("http://", StringComparison.OrdinalIgnoreCase) Or link.StartsWith("https://", StringComparison.OrdinalIgnoreCase) Then
                                    Process.Start(link)
                                End If
                            End If

                        End If
                        ' These settings are recorded whether the version matched or not, and
                        ' whatever the user answered.
                        My.Settings.updateDATE = System.DateTime.Now
                        My.Settings.updateCheck = True
                    End If
                End If
            Else
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each tick redraws the time text and sets ShowInTaskbar back to True.
    ''' </summary>
    Private Sub draw_Time_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles draw_Time.Tick
        Call drawTime()
        Me.ShowInTaskbar = True
    End Sub

    ''' <summary>
    ''' Moves a title or artist picture wider than 299 pixels back and forth: the title moves 1
    ''' pixel per tick and the artist 2. A narrower picture is held at the left edge.
    ''' </summary>
    Private Sub CheckFile_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckFile.Tick

        ' The direction reverses when the right edge passes 299 or the left edge passes 0. A width
        ' of 400 keeps Left between about -101 and 0.
        If Me.PicTitle.Width > 299 Then
            If PicTitle.Left < (299 - Me.PicTitle.Width) Then
                titlescroll = -1
            ElseIf Me.PicTitle.Left > 0 Then
                titlescroll = 1
            End If
            PicTitle.Left = PicTitle.Left - titlescroll
        Else
            PicTitle.Left = 0
        End If

        If Me.PicArtist.Width > 299 Then
            If PicArtist.Left < (299 - Me.PicArtist.Width) Then
                artistscroll = -2
            ElseIf Me.PicArtist.Left > 0 Then
                artistscroll = 2
            End If
            PicArtist.Left = PicArtist.Left - artistscroll
        Else
            PicArtist.Left = 0
        End If
        ' The shuffle button is enabled only while the list has at least one row.
        If Me.ListView1.Items.Count > 0 Then
            Me.PicShuff.Enabled = True
        Else
            Me.PicShuff.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' A height under 475 counts as the playlist being hidden. The click then shows the playlist
    ''' and equaliser items with a left margin of 10; otherwise it hides them and a left margin of
    ''' 163 moves the button right. The about panel is hidden either way.
    ''' </summary>
    Private Sub ShowPlaylist_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowPlaylist.Click
        ' The equaliser panel is hidden and the playlist item is checked, so the playlist is the
        ' view that opens.
        If Me.Height < 475 Then
            Panel_Eq.Visible = False
            showlist = True
            playlistToolStrip.Visible = True
            eqToolStrip.Visible = True
            Label1.Visible = True
            Dim stripMargin As New Padding
            stripMargin.Left = 10
            stripMargin.Top = 1
            stripMargin.Bottom = 2
            stripMargin.Right = 0


            ShowPlaylist.Margin = stripMargin
            playlistToolStrip.Checked = True
            eqToolStrip.Checked = False
        Else
            showlist = False
            playlistToolStrip.Visible = False
            eqToolStrip.Visible = False
            Label1.Visible = False
            Dim stripMargin As New Padding
            stripMargin.Left = 163
            stripMargin.Top = 1
            stripMargin.Bottom = 2
            stripMargin.Right = 0


            ShowPlaylist.Margin = stripMargin
            showto_pannel = False
        End If
        ToolStrip1.PerformLayout() ' Mono lays the strip out before the new margin counts
        listTimer.Start()
        Panel_about.Visible = False
    End Sub

    ''' <summary>
    ''' Counts ticks while the cursor sits at screen point (0,0). Counting up from 0, cornerTicks
    ''' reaches 9 on the ninth tick and playback is paused on the tenth, but only if a track is
    ''' playing and not already paused.
    ''' </summary>
    Private Sub mute_timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles mute_timer.Tick
        If Control.MousePosition.X = 0 And Control.MousePosition.Y = 0 Then
            ' The cases step the count up by one. Once it is 9, later ticks at the corner re-enter
            ' Case 9 and do nothing more, because pause is then True.
            Select Case cornerTicks
                Case 9
                    If playing = False Then Exit Select
                    If pause = False Then
                        PicPlay_Click(Nothing, Nothing)
                        cornerPaused = True
                    End If
                Case 8
                    cornerTicks = 9
                Case 7
                    cornerTicks = 8
                Case 6
                    cornerTicks = 7
                Case 5
                    cornerTicks = 6
                Case 4
                    cornerTicks = 5
                Case 3
                    cornerTicks = 4
                Case 2
                    cornerTicks = 3
                Case 1
                    cornerTicks = 2
                Case 0
                    cornerTicks = 1
            End Select
        Else
            ' Playback resumes only if cornerPaused shows that this timer caused the pause, so a
            ' pause made by the user is left alone. If the cursor leaves before the count reaches
            ' 9, the partial count is kept and not reset to 0.
            If cornerTicks = 9 Then
                If playing = False Then
                Else
                    If pause = True And cornerPaused = True Then
                        PicPlay_Click(Nothing, Nothing)
                        cornerPaused = False
                    End If
                End If
                cornerTicks = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' The quick list's name begins with "!", so the save, load and remove menus, which skip such
    ''' names, never list it.
    ''' </summary>
    Private Sub QuickListTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuickListTool.Click
        SaveList(AplicationFolder & "!Quicklist!.m3u")
    End Sub

    ''' <summary>
    ''' The quick list is loaded only when the file already exists; otherwise the user is asked to
    ''' save one first.
    ''' </summary>
    Private Sub QuickListLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadQuickListTool.Click
        If File.Exists(AplicationFolder & "!Quicklist!.m3u") Then
            OpenList(AplicationFolder & "!Quicklist!.m3u")
        Else
            MsgBox("Please Save a QuickList First.", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' InputBox returns an empty string on Cancel, and then nothing is saved. Any other text
    ''' becomes the file name as it stands, and File.CreateText overwrites a list with the same
    ''' name.
    ''' </summary>
    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStrip.Click
        Dim str As String = InputBox("Name", "New List").ToString()
        If str.Length <= 0 Then
        Else
            SaveList(AplicationFolder & str & ".m3u")
        End If
    End Sub

    Private Sub ReplaceExistingTool_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ReplaceExistingTool.DropDownItemClicked
        SaveList(AplicationFolder & e.ClickedItem.Text & ".m3u")
    End Sub

    ''' <summary>
    ''' The menu is rebuilt each time it opens, so it matches the folder's current contents. Names
    ''' are listed without their extension, and the click handler adds ".m3u" back.
    ''' </summary>
    Private Sub ReplaceExistingTool_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReplaceExistingTool.DropDownOpening
        ReplaceExistingTool.DropDownItems.Clear()
        Dim listDir As New DirectoryInfo(AplicationFolder)
        Dim lists As FileInfo() = listDir.GetFiles()
        For Each list As FileInfo In lists
            If list.Name.StartsWith("!") Then
            ElseIf list.FullName.EndsWith(".m3u") Or list.FullName.EndsWith(".M3U") Then
                Dim file As String = System.IO.Path.GetFileNameWithoutExtension(list.FullName)
                ReplaceExistingTool.DropDownItems.Add(file)
            End If
        Next
    End Sub

    Private Sub LoadExistingTool_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles LoadExistingTool.DropDownItemClicked
        OpenList(AplicationFolder & e.ClickedItem.Text & ".m3u")
    End Sub

    Private Sub LoadExistingTool_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles LoadExistingTool.DropDownOpening
        LoadExistingTool.DropDownItems.Clear()
        Dim listDir As New DirectoryInfo(AplicationFolder)
        Dim lists As FileInfo() = listDir.GetFiles()
        For Each list As FileInfo In lists
            If list.Name.StartsWith("!") Then
            ElseIf list.FullName.EndsWith(".m3u") Or list.FullName.EndsWith(".M3U") Then
                LoadExistingTool.DropDownItems.Add(System.IO.Path.GetFileNameWithoutExtension(list.FullName))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Walks back from the end of the assembly path to the last backslash and returns the folder
    ''' with its trailing backslash, so "C:\Apps\p.exe" gives "C:\Apps\".
    ''' </summary>
    Private Function getRootDir()
        Dim s As String
        Dim p As Integer

        s = System.Reflection.Assembly.GetExecutingAssembly.Location
        p = s.Length - 1

        Do While (s.Substring(p, 1) <> "\")
            p -= 1
        Loop

        s = s.Substring(0, p + 1)
        Return s

    End Function

    ''' <summary>
    ''' Writes an extended M3U file in the current row order. A "#EXTM3U" header comes first, then
    ''' for each row an "#EXTINF" line with an empty duration and the column 2 name, followed by the
    ''' column 4 path.
    ''' </summary>
    Private Sub SaveList(ByVal Listpath As String)
        Dim listW As System.IO.StreamWriter
        listW = System.IO.File.CreateText(Listpath)
        listW.WriteLine("#EXTM3U")
        For i As Integer = 0 To ListView1.Items.Count - 1
            ' OpenList skips these tag lines, so only the path lines are read back.
            listW.WriteLine("#EXTINF:," & ListView1.Items(i).SubItems(2).Text)
            listW.WriteLine(ListView1.Items(i).SubItems(4).Text)
        Next
        listW.Close()
    End Sub

    ''' <summary>
    ''' Replaces the playlist with the file's contents. The list is cleared first, and every line
    ''' that does not begin with either tag, blank lines included, is passed to addFile as a path.
    ''' </summary>
    Private Sub OpenList(ByVal Listpath As String)
        ListClear()
        Dim listR As System.IO.StreamReader
        Dim f As String
        listR = New System.IO.StreamReader(Listpath)
        Do While listR.Peek() <> -1
            f = listR.ReadLine()
            ' The tests are case-sensitive, so a tag written in lower case would be treated as a
            ' path.
            If f.StartsWith("#EXTM3U") Or f.StartsWith("#EXTINF:") Then
            Else
                addFile(f)
            End If
        Loop
        listR.Close()
        Call ResetColumn()
    End Sub

    Private Sub ExportPlaylistTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportPlaylistTool.Click
        SaveFileDialog.FileName = "Playlist"
        SaveFileDialog.Filter = "M3U Playlist (*.m3u)|*.m3u"
        Dim result As DialogResult = SaveFileDialog.ShowDialog()
        If result = DialogResult.OK Then
            SaveList(SaveFileDialog.FileName)
        End If
    End Sub
    Private Sub ImportPlaylistTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportPlaylistTool.Click
        OpenFileDialog.FileName = ""
        OpenFileDialog.Filter = "M3U Playlist (*.m3u)|*.m3u"
        Dim result As DialogResult = OpenFileDialog.ShowDialog()
        If result = DialogResult.OK Then
            OpenList(OpenFileDialog.FileName)
        End If

    End Sub

    ''' <summary>
    ''' The clicked name gets ".m3u" added back. File.Delete does nothing if the file no longer
    ''' exists.
    ''' </summary>
    Private Sub RemoveListTool_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles RemoveListTool.DropDownItemClicked
        File.Delete(AplicationFolder & e.ClickedItem.Text & ".m3u")
    End Sub

    Private Sub RemoveListTool_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles RemoveListTool.DropDownOpening
        RemoveListTool.DropDownItems.Clear()
        Dim listDir As New DirectoryInfo(AplicationFolder)
        Dim lists As FileInfo() = listDir.GetFiles()
        For Each list As FileInfo In lists
            If list.Name.StartsWith("!") Then
            ElseIf list.FullName.EndsWith(".m3u") Or list.FullName.EndsWith(".M3U") Then
                RemoveListTool.DropDownItems.Add(System.IO.Path.GetFileNameWithoutExtension(list.FullName))
            End If
        Next
    End Sub
    ''' <summary>
    ''' The save menu opens only when there is something to save, at the cursor position.
    ''' </summary>
    Private Sub PicSavelist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicSavelist.Click
        If ListView1.Items.Count > 0 Then
            PlaylistStrip.Show(MousePosition.X, MousePosition.Y)
        Else
            MsgBox("Please load Some Music First.", MsgBoxStyle.Information)
        End If

    End Sub

    Private Sub PicOpenList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicOpenList.Click
        LoadListStrip.Show(MousePosition.X, MousePosition.Y)

    End Sub

    ''' <summary>
    ''' Adds the chosen files to the end of the list without clearing it. ResetColumn runs even when
    ''' the dialog is cancelled.
    ''' </summary>
    Private Sub PicOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicOpenFile.Click
        OpenFileDialog.FileName = ""
        OpenFileDialog.Filter = "Music file (*.mp3;*.aac)|*.mp3;*.aac"
        OpenFileDialog.Multiselect = True
        Dim result As DialogResult
        result = OpenFileDialog.ShowDialog()
        If result = DialogResult.OK Then
            For Each fileName As String In OpenFileDialog.FileNames
                addFile(fileName)
            Next
        End If
        Call ResetColumn()
        ' Multiselect is switched off again because ImportPlaylistTool uses the same dialog to
        ' pick a single file.
        OpenFileDialog.Multiselect = False
    End Sub

    ''' <summary>
    ''' Cancel leaves the list as it was, while any other result replaces it with the folder's
    ''' files. ResetColumn runs in both cases.
    ''' </summary>
    Private Sub PicOpenDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicOpenDir.Click
        Dim result As DialogResult
        result = FolderDialog.ShowDialog
        If result = DialogResult.Cancel Then
        Else
            ListClear()
            Dim dirInfo As New System.IO.DirectoryInfo(FolderDialog.SelectedPath)
            ' Only .mp3 files are taken, from the folder and all its subfolders, although the file
            ' dialog also accepts .aac.
            For Each dirFile As System.IO.FileInfo In dirInfo.GetFiles("*.mp3", SearchOption.AllDirectories)
                addFile(dirFile.FullName)
            Next
        End If
        Call ResetColumn()
    End Sub

End Class
