' Runs a desktop widget that shows and controls a separate player process through values under one
' registry key. Timer1 polls the Title, Artist and Cover values and redraws them only when the
' title changes. It draws the text as outlined white bitmaps and shows the cover as the panel
' background. Timer2 polls the state values "1", "2" and "3" to swap the play/pause image and
' decides whether the form stays on top. The buttons and the menu write commands into the Function
' value.
Imports System.IO
Imports System.Windows
Imports System.Diagnostics.Process
Imports System.Text
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports System.Globalization
Imports AeroGlassMp3PlayerWidget.Form1
Public Class Form1
    ''' <summary>
    ''' Key path used for every registry read and write in the class, so the widget and the player
    ''' must agree on it.
    ''' </summary>
    Dim reg As String = "HKEY_CURRENT_USER\software\Torsanix\Aero Glass Player"
    ''' <summary>
    ''' These three hold the registry values "2", "1" and "3" as read at the end of the previous
    ''' Timer2 tick, so the first tick sees the defaults (stopped).
    ''' </summary>
    Dim pause As Boolean = False
    Dim playing As Boolean = False
    Dim stoped As Boolean = True
    ''' <summary>
    ''' Records which image playTool currently shows, so Timer2 assigns a new image only when the
    ''' state actually flips.
    ''' </summary>
    Dim currentpic As String = "play"
    ''' <summary>
    ''' Raw last-read values, compared before any case change, so redrawing happens only when the
    ''' registry text itself changes.
    ''' </summary>
    Dim artist As String = ""
    Dim title As String = ""
    Public Structure MARGINS
        Public Left As Integer
        Public Right As Integer
        Public Top As Integer
        Public Bottom As Integer
    End Structure
    Private Declare Function FindWindow Lib "user32" _
    Alias "FindWindowA" (ByVal lpClassName As String, _
    ByVal lpWindowName As String) As Int32
    <System.Runtime.InteropServices.DllImport("user32.dll")> _
Public Shared Function GetForegroundWindow() As Int32
    End Function
    <DllImport("user32", CharSet:=CharSet.Auto, _
    SetLastError:=True)> _
Friend Shared Function WindowFromPoint(ByVal x As Integer, _
    ByVal y As Integer) As Integer

    End Function
    ' Extends the window frame into the client area
    <DllImport("dwmapi.dll")> _
    Public Shared Function DwmExtendFrameIntoClientArea(ByVal hWnd As IntPtr, ByRef pMarinset As MARGINS) As Integer
    End Function
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Margins of -1 on every side extend the glass frame over the whole client area.
        Dim mar As New MARGINS
        mar.Left = -1
        mar.Right = -1
        mar.Top = -1
        mar.Bottom = -1
        DwmExtendFrameIntoClientArea(Handle, mar)

        ' With the frame extended, black client pixels are rendered as glass by the desktop
        ' compositor.
        Me.BackColor = Color.Black


        ' Default cover shown until Timer1 loads one from the Cover value.
        Panel2.BackgroundImage = ImageList1.Images(0)

    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' If the key is absent, GetValue returns Nothing, which VB compares equal to the initial
        ' empty title, so the tick exits without drawing.
        Dim readtitle As String = My.Computer.Registry.GetValue(reg, "Title", "")
        If title = readtitle Then Exit Sub
        title = readtitle
        ' Lowercasing first matters because ToTitleCase leaves all-caps words alone; "HELLO WORLD"
        ' becomes "hello world" and then "Hello World".
        readtitle = readtitle.ToLower
        readtitle = CultureInfo.CurrentCulture.TextInfo.ToTitleCase(readtitle)

        ' detect and reduce long text
        Label1.Text = readtitle
        Dim width As Integer = 0
        Dim gg As Graphics = Label1.CreateGraphics
        Dim textSize As SizeF = gg.MeasureString(Label1.Text, Label1.Font)
        Dim scaled As Boolean = False
        ' Label1 is hidden and used only for measuring. One character is dropped at a time until
        ' the text with the ellipsis it then gets fits its 254-pixel width.
        While label1.width < textSize.Width
            ' Measuring with "..." appended means the loop stops at the longest prefix whose text
            ' plus ellipsis fits.
            label1.Text = Label1.Text.Substring(0, Label1.Text.Length - 1)
            textSize = gg.MeasureString(Label1.Text & "...", Label1.Font)
            scaled = True
        End While
        gg.Dispose()
        ' When truncated, this width already includes the ellipsis, so the bitmap below is sized
        ' for exactly what gets drawn.
        width = CInt(textSize.Width)
        If scaled = True Then readtitle = Label1.Text + "..."
        Dim blackPen As Pen = New Pen(Color.Black, 1)
        ' Alpha 180 gives a translucent dark outline around the white glyphs.
        blackPen.Color = Color.FromArgb(180, 0, 0, 0)
        ' The bitmap is as wide as the text, so CenterImage centres it in the 254-pixel
        ' PictureBox; an empty title, which measures 0, gets one pixel. The last title's bitmap is
        ' released.
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = New Bitmap(Math.Max(width, 1), PictureBox1.Height)
        Dim g As Graphics = Graphics.FromImage(PictureBox1.Image)
        Dim textPath As GraphicsPath = New GraphicsPath
        Dim family As New FontFamily("Segoe UI")
        ' Style 0 is regular, and 18 is the em size in bitmap pixels; GenericTypographic adds no
        ' padding, so the path starts at the bitmap's left edge.
        textPath.AddString(readtitle, family, 0, 18.0, New Point(0, 0), StringFormat.GenericTypographic)
        g.SmoothingMode = SmoothingMode.AntiAlias
        ' The near-transparent fill gives the bitmap an almost invisible background around the
        ' text.
        g.Clear(Color.FromArgb(1, 0, 0, 0))
        g.DrawPath(blackPen, textPath)
        ' Filling after stroking covers the inner half of the outline, leaving a dark edge around
        ' white letters.
        g.FillPath(Brushes.White, textPath)
        textPath.Dispose()
        g.Dispose()
        family.Dispose()
        blackPen.Dispose()
        ' Called only after the title check, so an artist change with an unchanged title is not
        ' shown until the title changes.
        draw_artist()
        ' Any failure here, such as an empty path, a missing file or unreadable image data, is
        ' swallowed and the previous cover stays.
        Try

            Dim coverPath As String = My.Computer.Registry.GetValue(reg, "Cover", "")
            ' Reading all bytes first means the cover file is not held open while the image is in
            ' use.
            Dim coverStream As New MemoryStream(File.ReadAllBytes(coverPath))
            Dim vImage As Image
            vImage = Image.FromStream(coverStream)

            ' Passing the image through ImageList1 scales it to the list's image size; the indexer
            ' returns a separate bitmap, so clearing the list afterwards leaves the panel
            ' background intact.
            ImageList1.Images.Add(vImage)
            Panel2.BackgroundImage = ImageList1.Images(ImageList1.Images.Count - 1)
            coverStream.Close()
            vImage.Dispose()
            ImageList1.Images.Clear()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same truncate-and-render steps as the title, at 16 instead of 18, drawn into PictureBox2.
    ''' </summary>
    Private Sub draw_artist()
        Dim readartist As String = My.Computer.Registry.GetValue(reg, "Artist", "")
        If artist = readartist Then Exit Sub
        artist = readartist
        If PictureBox2.Image IsNot Nothing Then PictureBox2.Image.Dispose() ' replaced below
        ' Names of zero or one character clear the artist image instead of drawing it.
        If readartist.Length > 1 Then
            readartist = readartist.ToLower
            readartist = CultureInfo.CurrentCulture.TextInfo.ToTitleCase(readartist)

            Label2.Text = readartist
            Dim width As Integer = 0
            Dim gg As Graphics = Label2.CreateGraphics
            Dim textSize As SizeF = gg.MeasureString(Label2.Text, Label2.Font)
            Dim scaled As Boolean = False
            While Label2.width < textSize.Width
                Label2.Text = Label2.Text.Substring(0, Label2.Text.Length - 1)
                textSize = gg.MeasureString(Label2.Text & "...", Label2.Font)
                scaled = True
            End While
            gg.Dispose()
            width = CInt(textSize.Width)
            If scaled = True Then readartist = Label2.Text + "..."
            Dim blackPen As Pen = New Pen(Color.Black, 1)
            blackPen.Color = Color.FromArgb(180, 0, 0, 0)
            PictureBox2.Image = New Bitmap(width, PictureBox2.Height)
            Dim g As Graphics = Graphics.FromImage(PictureBox2.Image)
            Dim textPath As GraphicsPath = New GraphicsPath
            Dim family As New FontFamily("Segoe UI")
            textPath.AddString(readartist, family, 0, 16.0, New Point(0, 0), StringFormat.GenericTypographic)
            g.SmoothingMode = SmoothingMode.AntiAlias
            g.Clear(Color.FromArgb(1, 0, 0, 0))
            g.DrawPath(blackPen, textPath)
            g.FillPath(Brushes.White, textPath)
            textPath.Dispose()
            g.Dispose()
            family.Dispose()
            blackPen.Dispose()
        Else
            PictureBox2.Image = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The command is only written to the Function value; nothing here waits for it to be carried
    ''' out.
    ''' </summary>
    Private Sub nextTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nextTool.Click
        '1 =  playing
        '2 = pause
        '3 = stoped
        My.Computer.Registry.SetValue(reg, "Function", "next")

    End Sub

    Private Sub playTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles playTool.Click
        ' Errors skip to the next statement, so a process whose MainModule cannot be read just
        ' leaves start unchanged.
        On Error Resume Next
        '1 =  playing
        '2 = pause
        '3 = stoped
        Dim start As Boolean = True
        ' Returns an empty array when no such process runs, so the loop simply does nothing.
        Dim processBuffer() As System.Diagnostics.Process = System.Diagnostics.Process.GetProcessesByName("Aero Glass Mp3 Player")

        If Not processBuffer Is Nothing Then
            For Each p As Diagnostics.Process In processBuffer
                If p.ProcessName = "Aero Glass Mp3 Player" Then
                    ' Only a player running from the widget's own folder counts, so a copy
                    ' elsewhere still triggers a launch.
                    If p.MainModule.FileName.Contains(Application.StartupPath) Then start = False
                End If
            Next
        End If
        If start = True Then
            Process.Start(Path.GetFullPath(Application.StartupPath + "\Aero Glass Mp3 Player.exe"))
        End If
        ' Written after any launch, so a freshly started player can find the play command waiting.
        My.Computer.Registry.SetValue(reg, "Function", "play")


        ' The image reflects the state before the player reacts; Timer2 corrects it on a later
        ' tick.
        If My.Computer.Registry.GetValue(reg, "1", "") = "True" Then
            If My.Computer.Registry.GetValue(reg, "2", "") = "False" Then
                playTool.Image = My.Resources.widget_play
            Else
                playTool.Image = My.Resources.widget_pause
            End If
        Else
            playTool.Image = My.Resources.widget_play
        End If
    End Sub

    Private Sub prevTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles prevTool.Click
        '1 =  playing
        '2 = pause
        '3 = stoped
        My.Computer.Registry.SetValue(reg, "Function", "prev")
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        If stoped = playing = pause = "false" Or stoped = True Then
            If currentpic = "pause" Then playTool.Image = My.Resources.widget_play
            currentpic = "play"
        Else

            ' "1" True with "2" False shows the pause image; "1" True with "2" anything else shows
            ' play; "1" not True shows pause.
            If My.Computer.Registry.GetValue(reg, "1", "") = "True" Then
                If My.Computer.Registry.GetValue(reg, "2", "") = "False" Then
                    If currentpic = "play" Then playTool.Image = My.Resources.widget_pause
                    currentpic = "pause"
                Else
                    If currentpic = "pause" Then playTool.Image = My.Resources.widget_play
                    currentpic = "play"
                End If
            Else
                If currentpic = "play" Then playTool.Image = My.Resources.widget_pause
                currentpic = "pause"

            End If

        End If
        ' Re-evaluates the top-most state on every tick.
        BringToTop2()
        ' The "True"/"False" strings convert implicitly to Boolean; they are read after the image
        ' logic, so the check at the top of the next tick uses these values.
        playing = My.Computer.Registry.GetValue(reg, "1", Nothing)
        pause = My.Computer.Registry.GetValue(reg, "2", Nothing)
        stoped = My.Computer.Registry.GetValue(reg, "3", Nothing)


    End Sub

    Private Sub Panel2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' Releasing capture and sending &HA1 with hit-test 2 (caption) makes Windows drag the
            ' borderless form as if its title bar were grabbed.
            Panel2.Capture = False
            Dim m As Message = Message.Create(Me.Handle, &HA1, _
                                              New IntPtr(2), IntPtr.Zero)
            Me.DefWndProc(m)


        End If
    End Sub

    <DllImport("user32.dll", CharSet:=CharSet.Auto, _
       SetLastError:=True)> _
Friend Shared Function GetWindowText(ByVal hwnd As Integer, _
    ByVal lpString As StringBuilder, ByVal cch As Integer) As Integer

    End Function
    <DllImport("user32.dll", CharSet:=CharSet.Auto, _
     SetLastError:=True)> _
Friend Shared Function GetWindowTextLength(ByVal hwnd As Integer) As Integer

    End Function
    <DllImport("user32.dll", CharSet:=CharSet.Auto, _
     SetLastError:=True)> _
    Friend Shared Function GetParent(ByVal hwnd As Integer) As Integer

    End Function


    ' Gets the window title given the handle to the window
    Private Function WindowText(ByVal hWnd As Integer) As String
        Dim res As Integer
        Dim sb As StringBuilder
        Dim length As Integer

        ' Is the window handle valid
        If hWnd = 0 Then
            Return ""
        End If

        ' Get the length of the window title
        length = GetWindowTextLength(hWnd)

        ' Is this windows title empty
        If length = 0 Then
            Return ""
        End If

        ' Initialize the string buffer
        sb = New StringBuilder(length + 1)

        ' Get the window title
        res = GetWindowText(hWnd, sb, sb.Capacity)

        ' Was it successful
        If res = 0 Then
            Return ""
        End If

        ' Return the title
        Return sb.ToString()
    End Function

    ' Private class level variable (holds last active window handle)
    Private m_LastHwnd As Integer


    ' Brings the window this form represents to the top if it is not active
    Private Function BringToTop2() As Boolean
        ' Get the handle to the current foreground window
        ' Is our window the active window?
        Dim foregroundWindow As Long
        Dim topRightText As String = ""
        Dim topLeftText As String = ""
        ' Titles of the windows under the top-right and top-left screen corners feed the checks
        ' below.
        Dim topRightWindow As Integer = WindowFromPoint(Screen.PrimaryScreen.Bounds.Width - 1, 0)
        topRightText = WindowText(topRightWindow)
        Dim topLeftWindow As Integer = WindowFromPoint(0, 0)
        topLeftText = WindowText(topLeftWindow)
        foregroundWindow = GetForegroundWindow()
        Dim foregroundTitle As String = GetWindowTitle2(foregroundWindow)
        If m_LastHwnd = foregroundWindow Then
        ElseIf foregroundTitle = "1" Then
            ' A "FolderView" window at either top corner keeps the form on top.
            If topRightText = "FolderView" Then
                TopMost = True
                Return True
            ElseIf topLeftText = "FolderView" Then
                TopMost = True
                Return True
            ElseIf TopMost = True Then
            ElseIf TopMost = False Then
            Else
                TopMost = False
                Return False
            End If

        ElseIf foregroundWindow = Me.Handle.ToString Or foregroundTitle = "DPClient" Then

        ElseIf TopMost = True Then
            ' When some other window is in front, the form drops out of top-most and goes behind
            ' other windows; paths with no Return yield False.
            TopMost = False
            Me.SendToBack()
            Return False


        End If

    End Function
    Private Sub Form1_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
        ' Each move saves My.Settings immediately.
        My.Settings.Save()
    End Sub

    Private Sub Form1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        ' Taking focus on hover lets the form receive input without a click first.
        Focus()
    End Sub

    ''' <summary>
    ''' End stops the process at once without telling the player, which keeps running.
    ''' </summary>
    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        End
    End Sub

    Private Sub ExitAeroMusicPlayerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitAeroMusicPlayerToolStripMenuItem.Click
        ' Sends exit to the player and marks "1" False, so Timer2 treats playback as stopped.
        My.Computer.Registry.SetValue(reg, "Function", "exit")
        My.Computer.Registry.SetValue(reg, "1", "False")

    End Sub
End Class
