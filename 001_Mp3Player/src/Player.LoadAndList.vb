' Builds and maintains the player's playlist and runs startup, shutdown and the hand-off to an
' already running copy. Player_Load creates two ZPlay instances: player plays audio and tagReader
' only reads tags and lengths. If a window whose title ends in "Glass Player" already exists,
' Player_Load forwards the command line there and ends; otherwise it fills the list from the
' arguments or the quick list, sets up glass, equalizer bands, thumbnail buttons and window
' position, and calls LoadSetting last. Each row built by addFile holds five sub-items (index,
' display number, title-first text, artist-first text, path), and ResetColumn shows one of the two
' text columns. Drag-and-drop, Backspace and messages from other copies change the rows and keep
' lastindex (the playing row) and Lastitem (the next row index) in step.
Imports System.Drawing.Drawing2D
Imports Mp3Player.libZPlay
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Collections
Imports System.Windows.Forms
Imports System.Drawing.Imaging
Imports System.Data
Imports System.IO
Imports System.Media
Imports ID3TagLibrary
Imports System.Threading
Imports System.Diagnostics
Imports Microsoft.WindowsAPICodePack.Taskbar

Partial Public Class Player
    Inherits System.Windows.Forms.Form

#Region "Aero Glass"
    ''' <summary>
    ''' Player_Load passes margins of -1 on every side, which extends the glass frame over the whole
    ''' client area; the result is an HRESULT.
    ''' </summary>
    <DllImport("dwmapi.dll")> _
    Public Shared Function DwmExtendFrameIntoClientArea(ByVal hWnd As IntPtr, ByRef pMarinset As MARGINS) As Integer
    End Function

    ''' <summary>
    ''' Passing "explorer" gives ListView1 the Explorer visual style.
    ''' </summary>
    <DllImport("uxtheme", CharSet:=CharSet.Unicode)> _
    Public Shared Function SetWindowTheme(ByVal hWnd As IntPtr, ByVal textSubAppName As [String], ByVal textSubIdList As [String]) As Integer
    End Function
#End Region

#Region "Playlist Column Text Show"
    ''' <summary>
    ''' titleon selects column 2 (title first) or column 3 (artist first), and the other column gets
    ''' width 0 so it is hidden. With 13 or more rows the visible column is 343 wide, otherwise 361;
    ''' for example 12 rows give 361. Rows are added or removed by several handlers, so each of them
    ''' calls this again.
    ''' </summary>
    Sub ResetColumn()
        If titleon Then
            If ListView1.Items.Count > 12 Then
                ListView1.Columns.Item(3).Width = 0
                ListView1.Columns.Item(2).Width = 343
            Else
                ListView1.Columns.Item(3).Width = 0
                ListView1.Columns.Item(2).Width = 361
            End If
        Else
            If ListView1.Items.Count > 12 Then
                ListView1.Columns.Item(3).Width = 343
                ListView1.Columns.Item(2).Width = 0
            Else
                ListView1.Columns.Item(3).Width = 361
                ListView1.Columns.Item(2).Width = 0
            End If
        End If
    End Sub
#End Region

#Region "Load Setting"
    ''' <summary>
    ''' Runs as the last step of Player_Load, after any rows are added, so the colour loops below
    ''' reach every row already in the list.
    ''' </summary>
    Private Sub LoadSetting()

        player.SetPlayerVolume(My.Settings.Volume, My.Settings.Volume)
        ' Maps a volume of 0 to 100 onto a knob offset of 0 to 84 pixels; for example, volume 50
        ' puts the knob at 42.
        PicVol.Left = (My.Settings.Volume / 100) * 84
        ' The filled bar stretches from its own left edge to the knob.
        voldisplay.Width = PicVol.Left - voldisplay.Left
        repeat = My.Settings.Repeat
        If repeat = True Then
            PicRep.Image = My.Resources.rep_on1
        End If

        ' Recolours every row in the theme's text colour, then marks the row at lastindex in
        ' playingColor. Any value other than "white" or "black" leaves the colours unchanged.
        Select Case My.Settings.PlaylistColor
            Case "white"
                ListView1.BackColor = Color.FromArgb(255, 245, 245, 245)
                ListView1.ForeColor = Color.Black
                playingColor = Color.DodgerBlue
                For i As Integer = 0 To ListView1.Items.Count - 1
                    ListView1.Items(i).ForeColor = Color.Black
                    ' This runs on every pass, so the playing row is repainted over and over, but
                    ' it ends in playingColor after the loop.
                    If lastindex >= 0 Then ListView1.Items(lastindex).ForeColor = playingColor
                Next
            Case "black"
                ListView1.BackColor = Color.FromArgb(255, 80, 80, 80)
                ListView1.ForeColor = Color.DarkGray
                playingColor = Color.White
                For i As Integer = 0 To ListView1.Items.Count - 1
                    ListView1.Items(i).ForeColor = Color.DarkGray
                    If lastindex >= 0 Then ListView1.Items(lastindex).ForeColor = playingColor
                Next
        End Select

        displaytext = My.Settings.DisplayText

        'Visualization On START UP
        If My.Settings.visual Then
            Vis1Timer.Enabled = True
            Panel3.BackgroundImage = Nothing
            DisableVisualizationTool.Text = "Disable Visualization"
        Else
            Vis1Timer.Enabled = False
            DisableVisualizationTool.Text = "Enable Visualization"
        End If

        'Taskbar Progress
        If My.Settings.taskprogress Then
            DisableTaskbarProgressTool.Text = "Disable Taskbar Progress"
        Else
            DisableTaskbarProgressTool.Text = "Enable Taskbar Progress"
        End If

        'Corner Pause
        If My.Settings.cornerpause Then
            DisableCornerPauseTool.Text = "Disable Corner Pause"
            ' mute_timer runs only while corner pause is enabled.
            mute_timer.Start()
        Else
            DisableCornerPauseTool.Text = "Enable Corner Pause"
            mute_timer.Stop()
        End If

        ShowDetails()
        RadioEQ.Checked = My.Settings.EQ ' Always set equalizer radio value first so that Radioeq.value change event is not fire and as a result listview scrolling down doesn't happen on startup
        player.EnableEqualizer(My.Settings.EQ)
        load_eq()

    End Sub
#End Region

#Region "Closing"
    ''' <summary>
    ''' On Error Resume Next means that a failing step, such as saving the image, is skipped and the
    ''' remaining registry writes still run. The registry values are set back to an idle state: the
    ''' default cover, an empty artist, the default title, flags "1" to "7" set to "False" and "8"
    ''' left empty.
    ''' </summary>
    Private Sub Player_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        Dim regKey As String = "HKEY_CURRENT_USER\software\Torsanix\Aero Glass Player"
        save_eq()
        My.Settings.Save()
        PictureBox1.Image = My.Resources.music1
        ' Overwrites cover.jpg in AplicationFolder with the default picture, and the Cover value
        ' below points to this file.
        PictureBox1.Image.Save(System.IO.Path.GetFullPath(AplicationFolder + "cover.jpg"))
        My.Computer.Registry.SetValue(regKey, "Cover", AplicationFolder + "cover.jpg")
        My.Computer.Registry.SetValue(regKey, "Artist", "")
        My.Computer.Registry.SetValue(regKey, "Title", "Aero Glass Mp3 Player")
        My.Computer.Registry.SetValue(regKey, "1", "False")
        My.Computer.Registry.SetValue(regKey, "2", "False")
        My.Computer.Registry.SetValue(regKey, "3", "False")
        My.Computer.Registry.SetValue(regKey, "4", "False")
        My.Computer.Registry.SetValue(regKey, "5", "False")
        My.Computer.Registry.SetValue(regKey, "6", "False")
        My.Computer.Registry.SetValue(regKey, "7", "False")
        My.Computer.Registry.SetValue(regKey, "8", "")
    End Sub
#End Region

#Region "Load MP3 or List if Program Opened With MP3"
    Private Sub Player_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Two separate instances let addFile open files for tags without closing the stream that
        ' is playing.
        player = New ZPlay
        tagReader = New ZPlay

        Text = "AGMP"

        ' PrevInstanceWindow matches any window whose title ends with "Glass Player". This form is
        ' still titled "AGMP" at this point, so it never finds itself; the title must not change
        ' to "Glass Player" until after this check.
        If PrevInstanceWindow() > 0 Then
            ' Joins the arguments with "|"; for example, a.mp3 and b.mp3 become "a.mp3|b.mp3",
            ' which SB_StringOK in the running copy splits again.
            Dim CommandLineString As String
            For i As Integer = 0 To CommandLineArgs.Count - 1
                If i = 0 Then
                    CommandLineString = CommandLineArgs(i)
                Else
                    CommandLineString = CommandLineString & "|" & CommandLineArgs(i)
                End If
            Next
            ' Both strings go to the window found by PrevInstanceWindow, and this process then
            ' ends without showing its own form.
            Sendsms.Show()
            Sendsms.sendtxt(PrevInstanceWindow(), "")
            Sendsms.sendtxt(PrevInstanceWindow(), CommandLineString)
            End
        End If

        ' When the executable's folder is under Program Files, nothing here changes
        ' AplicationFolder. Otherwise the AppData subfolder is created, and AplicationFolder
        ' becomes the executable's own folder plus a trailing backslash.
        If ApplicationPath.Substring(0, intPos).Contains(Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)) Then
        Else
            If Not Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\AeroGlass Mp3 Player\") Then
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\AeroGlass Mp3 Player\")
            End If
            AplicationFolder = ApplicationPath.Substring(0, intPos) + "\"
        End If

        ' From here on, later copies will find this window through PrevInstanceWindow.
        Text = "Glass Player"
        Me.Height = 240
        SetWindowTheme(ListView1.Handle, "explorer", Nothing)

        ' cover.jpg and the quick list are both read from and written to this folder, so it must
        ' exist first.
        If Not Directory.Exists(AplicationFolder) Then Directory.CreateDirectory(AplicationFolder)


        For i As Integer = 0 To CommandLineArgs.Count - 1
            ' The match is case-sensitive and accepts only all-lower or all-upper extensions; for
            ' example, "Song.Mp3" is skipped.
            If CommandLineArgs(i).EndsWith(".mp3") Or CommandLineArgs(i).EndsWith(".aac") Or CommandLineArgs(i).EndsWith(".MP3") Or CommandLineArgs(i).EndsWith(".AAC") Then
                addFile(CommandLineArgs(i))
            End If
        Next
        Timer1.Enabled = True
        'Enabling Aeroglass Effect for titlebar
        'set the glass frame margins to -1 (whole window)
        Dim glassMargins As New MARGINS()
        ' -1 on each side is the DWM value that means the glass covers the entire window.
        glassMargins.Left = -1
        glassMargins.Right = -1
        glassMargins.Top = -1
        glassMargins.Bottom = -1

        'Extend the frame into the client area
        DwmExtendFrameIntoClientArea(Me.Handle, glassMargins)

        ' On a glass frame, black client pixels appear as glass.
        Me.BackColor = Color.Black

        ' Ten band edges in Hz, passed below together with the count 10.
        Dim bandCutOffFrequencies As Integer() = New Integer() {70, 150, 250, 600, 1000, 3000, 6000, 9000, _
            12000, 16000}

        player.SetEqualizerPoints(bandCutOffFrequencies, 10)

        ' Rows come only from the arguments at this point. If there are any, the first one starts
        ' playing; otherwise the saved quick list is reopened if it exists.
        If ListView1.Items.Count > 0 Then
            PlayFile(0)
        Else
            Dim quickList As String = AplicationFolder + "!Quicklist!.m3u"
            'Read From playlist .*.m3u
            If File.Exists(quickList) Then
                OpenList(quickList)
            End If
        End If
        ' The thumbnail toolbar buttons reuse the form's own click handlers, so they behave like
        ' the on-form buttons.
        AddHandler taskplay.Click, AddressOf PicPlay_Click
        AddHandler taskstop.Click, AddressOf picStop_Click
        AddHandler tasknext.Click, AddressOf picNext_Click
        AddHandler taskprev.Click, AddressOf picPrev_Click

        ' Nothing is playing yet, so Stop starts disabled.
        taskstop.Enabled = False

        'Creating thumbnailToolbarButtons
        TaskbarManager.Instance.ThumbnailToolBars.AddButtons(Me.Handle, taskprev, taskstop, taskplay, tasknext)
        Me.Show()

        ' TopMost is switched on here and back off after the update thread starts. This lifts the
        ' window above others at startup without keeping it pinned.
        TopMost = True
        ShowInTaskbar = True
        ' A saved location with negative X and Y means no position has been stored yet. The window
        ' is then centred on the primary working area and the result is saved; for example, a
        ' width of 1366 and a form width of 400 give Left = 483.
        If My.Settings.MainFormLocation.X < 0 And My.Settings.MainFormLocation.Y < 0 Then
            Left = (Screen.PrimaryScreen.WorkingArea.Width - Width) / 2
            Top = (Screen.PrimaryScreen.WorkingArea.Height - Height) / 2
            My.Settings.MainFormLocation = Location
            My.Settings.Save()
        Else
            Location = My.Settings.MainFormLocation
        End If

        ' The taskbar thumbnail shows only the area of PictureBox1.
        windowsTaskbar.TabbedThumbnail.SetThumbnailClip(Handle, New Rectangle(PictureBox1.Location, PictureBox1.Size))

        ' Player_Move saves the location only after this flag is set, so the moves made during
        ' startup do not overwrite the saved position.
        loadend = True
        ' UpdateMe runs on its own thread, so Player_Load goes on to LoadSetting without waiting
        ' for it.
        Dim updateThread As Thread = New Thread(New ThreadStart(AddressOf UpdateMe))
        updateThread.Start()

        TopMost = False
        LoadSetting()

    End Sub
#End Region

#Region "Statusbar Always Visable"
    ''' <summary>
    ''' Keeps MainFormLocation current on every move after startup, and it is saved with the other
    ''' settings on closing.
    ''' </summary>
    Private Sub Player_Move(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Move
        If loadend Then My.Settings.MainFormLocation = Location
    End Sub
#End Region

#Region "List Handling Drop Drop"
    Private Sub ListView1_ColumnWidthChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnWidthChangedEventArgs) Handles ListView1.ColumnWidthChanged
    End Sub

    ''' <summary>
    ''' Handles two kinds of drop: files from outside, which are appended, and the list's own rows,
    ''' which are reordered. For a row drag, the FileDrop data is Nothing, so the For Each loops
    ''' throw and their Catch blocks skip the file part.
    ''' </summary>
    Private Sub ListView1_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView1.DragDrop
        Dim data() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())

        Dim itemIsDragged As Boolean = False
        Try
            For Each item In data
                ' Only names ending in ".mp3", in any letter case, are accepted from a drop on the
                ' list. The window, the command line and messages also accept ".aac".
                If item.EndsWith(".mp3", StringComparison.OrdinalIgnoreCase) Then
                    itemIsDragged = True
                End If
            Next
        Catch ex As Exception
        End Try
        ' The first pass only checks whether any name qualifies; the second pass adds the names.
        If itemIsDragged Then
            Try
                For Each item In data
                    If item.EndsWith(".mp3", StringComparison.OrdinalIgnoreCase) Then
                        addFile(item)
                    End If
                Next
            Catch ex As Exception
            End Try
        End If
        Dim playingPath As String = Nothing
        ' The playing row's path in sub-item 4 is recorded before rows move, so the row can be
        ' found again afterwards.
        If ListView1.Items.Count > 0 Then playingPath = ListView1.Items(lastindex).SubItems(4).Text

        Dim targetItem As ListViewItem
        Dim destinationIndex As Integer
        ' Retrieve the item that the items are being dropped onto.
        Dim targetPoint As Point = ListView1.PointToClient(New Point(e.X, e.Y))
        ' GetItemAt returns Nothing when the drop lands below the last row. targetItem.Index then
        ' throws, and the Catch skips the whole reorder.
        targetItem = ListView1.GetItemAt(targetPoint.X, targetPoint.Y)

        Try
            Dim targetIndex As Integer = targetItem.Index
            ' SelectedItems changes as rows are inserted and removed, so the rows are copied
            ' first. The VB array bound gives Count + 1 slots.
            Dim selectedItems(ListView1.SelectedItems.Count) As ListViewItem
            For i As Integer = 0 To ListView1.SelectedItems.Count - 1
                selectedItems(i) = ListView1.SelectedItems(i)
            Next
            For i = 0 To ListView1.SelectedItems.Count - 1
                Dim selectedItem As ListViewItem = selectedItems(i)

                destinationIndex = targetIndex
                ' Dropping onto one of the moved rows ends the whole handler.
                If destinationIndex = selectedItem.Index Then
                    Exit Sub
                End If
                ' Moving down: row 1 onto target 4 inserts the copy at 5, and removing the
                ' original leaves it at 4. Moving up: the +i keeps several selected rows in their
                ' order below the target; for example, row 5 onto target 2 with i = 0 ends at 2.
                If selectedItem.Index < destinationIndex Then
                    destinationIndex += 1
                Else
                    destinationIndex = targetIndex + i
                End If
                Dim dragItemCopy = CType(selectedItem.Clone(), ListViewItem)
                ListView1.Items.Insert(destinationIndex, dragItemCopy)
                ListView1.Items.Remove(selectedItem)
                ' Mono's ListView holds on to the row pressed before the drag, as the drag took its release,
                ' so that row itself takes its copy's place.
                ListView1.Items(dragItemCopy.Index) = selectedItem

            Next
            ' Renumbers the display column so that row i shows i + 1; sub-item 0 keeps the number
            ' it was added with.
            For i As Integer = 0 To ListView1.Items.Count - 1
                ListView1.Items(i).SubItems(1).Text = i + 1
            Next
            ResetColumn()
        Catch ex As Exception
        End Try
        If Not playingPath = Nothing Then
            ' FindItemWithText with subitems included searches from row 0 for the saved path.
            lastindex = ListView1.FindItemWithText(playingPath, True, 0).Index
            ListView1.Items(lastindex).ForeColor = playingColor
        End If
    End Sub
    ''' <summary>
    ''' The playing highlight is removed while dragging and restored at the end of DragDrop. Move is
    ''' allowed only for the list's own selected-items collection, which ListView1_ItemDrag passes
    ''' to DoDragDrop.
    ''' </summary>
    Private Sub ListView1_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView1.DragEnter
        ListView1.ListViewItemSorter = defaultSorter
        If ListView1.Items.Count > 0 Then ListView1.Items(lastindex).ForeColor = ListView1.ForeColor
        For i As Integer = 0 To e.Data.GetFormats().Length - 1
            If e.Data.GetFormats()(i).Equals("System.Windows.Forms.ListView+SelectedListViewItemCollection") Then e.Effect = DragDropEffects.Move
        Next
    End Sub
    Private Sub ListView1_DragOver(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView1.DragOver
        ' File drags from outside get Copy. Row drags get Move from DragEnter instead.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy
    End Sub
#End Region

#Region "Add Delete File From Listview"
    Private Sub ListView1_ItemDrag(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles ListView1.ItemDrag
        ListView1.DoDragDrop(ListView1.SelectedItems, DragDropEffects.Move)
    End Sub
    Private Sub ListView1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListView1.KeyPress
        ' 13 is Enter, which plays the first selected row; Backspace removes only the first
        ' selected row.
        Select Case Asc(e.KeyChar)
            Case 13
                On Error Resume Next
                Dim selectedIndex As Integer = ListView1.SelectedIndices.Item(0)
                PlayFile(selectedIndex)
            Case Keys.Back
                If ListView1.SelectedIndices.Count = 0 Then Exit Sub
                Dim removeindex As Integer = ListView1.SelectedIndices.Item(0)
                ' Rows after the removed one shift up by one, so lastindex follows them; for
                ' example, playing 5 and removing 2 gives 4. Removing the playing row moves
                ' lastindex to the previous row, or keeps it at 0 for the first row.
                If lastindex = removeindex Then
                    Select Case removeindex
                        Case Is = 0
                            lastindex = removeindex
                        Case ListView1.Items.Count - 1
                            lastindex = removeindex - 1
                        Case Else
                            lastindex = removeindex - 1
                    End Select
                Else
                    If lastindex > removeindex Then lastindex -= 1
                End If
                ListView1.Items.Remove(ListView1.Items(removeindex))
                ' Lastitem drops by one, so addFile's next row index matches the shorter list
                ' again.
                Lastitem -= 1
                For i As Integer = 0 To ListView1.Items.Count - 1
                    ListView1.Items(i).SubItems(1).Text = i + 1
                Next
                ResetColumn()
        End Select
    End Sub

    ''' <summary>
    ''' A path that does not exist adds nothing.
    ''' </summary>
    Public Sub addFile(ByVal path As String)
        If File.Exists(path) Then
            ListView1.ListViewItemSorter = defaultSorter
            ' The new row is reached as Items(Lastitem), which assumes Lastitem equals the row
            ' count before the add. ListClear callers reset it to 0, and Backspace lowers it.
            ListView1.Items.Add(CStr(Lastitem))
            ListView1.Items(Lastitem).SubItems.Add(CStr(Lastitem + 1))
            ' The separate tagReader instance reads tags and length, so adding files does not
            ' disturb the track playing on player.
            tagReader.OpenFile(path, TStreamFormat.sfAutodetect)
            Dim id3Info As New TID3InfoEx()
            Dim title As String = ""
            Dim artist As String = ""
            If tagReader.LoadID3Ex(id3Info, True) Then
                title = id3Info.Title
                artist = id3Info.Artist
            End If
            If artist.Length > 0 Then artist = artist.Trim()
            If title.Length > 0 Then title = title.Trim()
            ' Without a title tag, the file name without its extension is used instead.
            If title = "" Then title = System.IO.Path.GetFileNameWithoutExtension(path)
            Dim streamInfo As New TStreamInfo()
            tagReader.GetStreamInfo(streamInfo)
            ' Builds mm:ss from only the minute and second fields; for example, 3 minutes 7
            ' seconds gives "03:07".
            Dim duration As String = Format(streamInfo.Length.hms.minute, "00") & ":" & Format(streamInfo.Length.hms.second, "00")
            ' Sub-item 2 reads "Title - Artist (mm:ss)" and sub-item 3 reads "Artist - Title
            ' (mm:ss)". With no artist, both read "Title (mm:ss)".
            If artist <> "" Then
                ListView1.Items(Lastitem).SubItems.Add(title & " - " & artist & " (" & duration & ")")
            Else
                ListView1.Items(Lastitem).SubItems.Add(title & " (" & duration & ")")
            End If
            If artist <> "" Then
                ListView1.Items(Lastitem).SubItems.Add(artist & " - " & title & " (" & duration & ")")
            Else
                ListView1.Items(Lastitem).SubItems.Add(title & " (" & duration & ")")
            End If
            ' Sub-item 4 holds the full path, which DragDrop, SelectedIndexChanged and later
            ' lookups read.
            ListView1.Items(Lastitem).SubItems.Add(path)
            Lastitem += 1
        Else
            Exit Sub
        End If
    End Sub

#End Region

#Region "Play by double click on items in listview"
    Private Sub ListView1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDoubleClick
        On Error Resume Next
        Dim selectedIndex As Integer = ListView1.SelectedIndices.Item(0)
        PlayFile(selectedIndex)
    End Sub
#End Region

#Region "Get list item for edit on top"
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        On Error Resume Next
        Dim selectedIndex As Integer = ListView1.SelectedIndices.Item(0)
        ' filepath always holds the path of the first selected row.
        filepath = ListView1.Items.Item(selectedIndex).SubItems(4).Text
    End Sub
#End Region

#Region "Single Instance"
    ''' <summary>
    ''' Counts other processes that have the same name and the same executable path, and returns 0
    ''' when there are none.
    ''' </summary>
    Private Function PrevInstance() As Object
        Dim instanceCount As Integer = 0
        Dim currentProcess As Process = Process.GetCurrentProcess()
        For Each otherProcess As Process In Process.GetProcessesByName(currentProcess.ProcessName)
            If Not otherProcess.Id = currentProcess.Id Then
                If otherProcess.MainModule.FileName = currentProcess.MainModule.FileName Then instanceCount += 1
            End If
        Next
        Return instanceCount
    End Function

    ''' <summary>
    ''' Returns the main window handle of the last listed process whose title ends in "Glass
    ''' Player", or 0 when there is none.
    ''' </summary>
    Private Function PrevInstanceWindow() As Object
        Dim windowHandle As Integer
        For Each runningProcess As Process In Process.GetProcesses()
            If runningProcess.MainWindowTitle.EndsWith("Glass Player") Then windowHandle = CInt(runningProcess.MainWindowHandle)
        Next
        Return windowHandle
    End Function

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Select Case m.Msg
            ' Message 1024 (WM_USER) carries data from another copy and goes to BS.AddCharacter. Every other
            ' message goes to the base handler.
            Case 1024
                BS.AddCharacter(m.LParam)
            Case Else
                MyBase.WndProc(m)
        End Select
    End Sub

    ''' <summary>
    ''' Single-letter codes (and "pp") press the matching player button, and an empty string is
    ''' ignored. Any other text is taken as a "|"-separated list of files.
    ''' </summary>
    Private Sub SB_StringOK(ByVal Result As String) Handles BS.StringOK
        Select Case Result
            Case "n"
                picNext_Click(Nothing, Nothing)
            Case "p"
                picPrev_Click(Nothing, Nothing)
            Case "s"
                picStop_Click(Nothing, Nothing)
            Case "m"
                picSound_Click(Nothing, Nothing)
            Case "pp"
                PicPlay_Click(Nothing, Nothing)
            Case ""
                Exit Sub
            Case Else
                Dim receivedFiles As Array = Result.TrimStart().Split("|"c)
                Dim fileAdded As Boolean = False
                ' The list is cleared only when the text contains a case-matched ".mp3" or ".aac"
                ' extension. Lastitem goes back to 0 so addFile starts again at row 0.
                If Result.Contains(".mp3") Or Result.Contains(".MP3") Or Result.Contains(".AAC") Or Result.Contains(".aac") Then
                    ListClear()
                    Lastitem = 0
                End If
                For Each receivedFile As String In receivedFiles
                    If Not receivedFile = Nothing Then
                        If receivedFile.EndsWith(".mp3") Or receivedFile.EndsWith(".aac") Or receivedFile.EndsWith(".MP3") Or receivedFile.EndsWith(".AAC") Then
                            addFile(receivedFile)
                            fileAdded = True
                        End If
                    End If
                Next
                ResetColumn()
                ' When at least one file is added, current playback stops and the first row
                ' starts.
                If fileAdded Then
                    If playing Then picStop_Click(Nothing, Nothing)
                    lastindex = 0
                    PicPlay_Click(Nothing, Nothing)
                End If
        End Select
    End Sub
#End Region

#Region "Read Tags"
    ''' <summary>
    ''' Reads artist, title and album through MP3File and trims them. The file name stands in for a
    ''' blank title, and the artist and title are then published to the same registry key that
    ''' closing resets.
    ''' </summary>
    Private Sub ReadTrack(ByVal trackFileName As String)
        artist_name = Nothing
        title_name = Nothing
        track_time = Nothing
        album_name = Nothing
        Dim trackFile As New MP3File(trackFileName)
        With trackFile
            artist_name = .Artist
            title_name = .Title
            album_name = .Album
        End With
        artist_name = artist_name.Trim()
        If artist_name.Length = 0 Then artist_name = ""
        title_name = title_name.Trim()
        If title_name = "" Then title_name = System.IO.Path.GetFileNameWithoutExtension(trackFileName)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\software\Torsanix\Aero Glass Player", "Artist", artist_name)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\software\Torsanix\Aero Glass Player", "Title", title_name)
    End Sub
#End Region

End Class
