' Declares the player window's controls, its native Windows imports and the playback, playlist and
' display state that the form's code shares. Field initializers run in declaration order when the
' form is constructed, before the constructor body. Some depend on earlier ones, such as the path
' fields, and some read external state, such as the command line. The constructor then builds the
' designer controls, and Dispose releases the designer's component container before handing off to
' the base form.
Imports System.Runtime.InteropServices
Imports Microsoft.WindowsAPICodePack.Taskbar
Imports Microsoft.WindowsAPICodePack.Shell
Imports System.IO
Imports System.Collections.ObjectModel
Imports Mp3Player.libZPlay
Imports Microsoft.Win32

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Player
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets procedures with Handles clauses attach to these controls automatically.
    ''' Every control field stays Nothing until InitializeComponent assigns it.
    ''' </summary>
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents No As System.Windows.Forms.ColumnHeader
    Friend WithEvents titlefirst As System.Windows.Forms.ColumnHeader
    Friend WithEvents path As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents index As System.Windows.Forms.ColumnHeader
    Friend WithEvents artistfirst As System.Windows.Forms.ColumnHeader
    Friend WithEvents FolderDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents picPlay As System.Windows.Forms.PictureBox
    Friend WithEvents picStop As System.Windows.Forms.PictureBox
    Friend WithEvents picNext As System.Windows.Forms.PictureBox
    Friend WithEvents picPrev As System.Windows.Forms.PictureBox
    Friend WithEvents picSound As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PicVol As System.Windows.Forms.PictureBox
    Friend WithEvents lblArtist As System.Windows.Forms.Label
    Friend WithEvents draw_Time As System.Windows.Forms.Timer
    Friend WithEvents CheckFile As System.Windows.Forms.Timer
    Friend WithEvents PicRep As System.Windows.Forms.PictureBox
    Friend WithEvents PicShuff As System.Windows.Forms.PictureBox
    Friend WithEvents voldisplay As System.Windows.Forms.PictureBox
    Friend WithEvents PicSavelist As System.Windows.Forms.PictureBox
    Friend WithEvents PicOpenList As System.Windows.Forms.PictureBox
    Friend WithEvents PicOpenDir As System.Windows.Forms.PictureBox
    Friend WithEvents PicClear As System.Windows.Forms.PictureBox
    Friend WithEvents PicSort As System.Windows.Forms.PictureBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Vis2Timer As System.Windows.Forms.Timer
    Friend WithEvents Panel_Eq As System.Windows.Forms.Panel
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar5 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar6 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar4 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar3 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar2 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar7 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar8 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar9 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar10 As System.Windows.Forms.TrackBar
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TrackBar11 As System.Windows.Forms.TrackBar
    Friend WithEvents RadioEQ As System.Windows.Forms.RadioButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PicEQ As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PicEqReset As System.Windows.Forms.PictureBox
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents Eq_menu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Eq_menu2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents eqToolStrip As System.Windows.Forms.ToolStripButton
    Friend WithEvents playlistToolStrip As System.Windows.Forms.ToolStripButton
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents mute_timer As System.Windows.Forms.Timer
    Friend WithEvents DisableCornerPauseTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents reg_timer As System.Windows.Forms.Timer

    ''' <summary>
    ''' ExactSpelling makes the runtime look up only the ANSI export SendMessageA. The Integer
    ''' result is whatever the target window returns for the message.
    ''' </summary>
    <DllImport("user32", EntryPoint:="SendMessageA", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True)> _
    Public Shared Function SendMessage(ByVal hwnd As _
    Integer, ByVal wMsg As Integer, ByVal wParam As _
    Integer, ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' A native icon handle such as coverIcon is not reclaimed by the garbage collector, so it has
    ''' to be released through this call once it is no longer shown.
    ''' </summary>
    <DllImport("user32")> _
    Private Shared Function DestroyIcon(ByVal hIcon As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Both values come back through ByRef: the colour as a packed ARGB UInt32, plus the
    ''' opaque-blend flag. If dwmapi.dll cannot be loaded, the call throws DllNotFoundException.
    ''' </summary>
    <DllImport("dwmapi.dll", EntryPoint:="DwmGetColorizationColor")> _
    Private Shared Sub DwmGetColorizationColor( _
                    ByRef ColorizationColor As UInt32, _
                    ByRef ColorizationOpaqueBlend As Boolean)
        'This is a private sub declared in an unmanaged DLL
        'The assignment will be made with ingoing and outgoing variables
        'By reference; no return value
    End Sub

    ''' <summary>
    ''' An EntryPoint that starts with "#" imports the function by its ordinal in dwmapi.dll rather
    ''' than by an exported name.
    ''' </summary>
    <DllImport("dwmapi.dll", EntryPoint:="#104")> _
    Public Shared Function DwmpSetColorization( _
                    ByVal ColorizationColor As UInt32, _
                    ByVal ColorizationOpaqueBlend As Boolean, _
                    ByVal Opacity As UInt32) As Integer
        'In this case, we will pass all variables by value
    End Function

#Region " Declare "

    ''' <summary>
    ''' My.Application.CommandLineArgs leaves out the executable's own path, so an empty collection
    ''' means the program was started with no arguments.
    ''' </summary>
    Dim CommandLineArgs As ReadOnlyCollection(Of String) = My.Application.CommandLineArgs

    Public Lastitem As Integer = 0

    ''' <summary>
    ''' A single Random is seeded once and reused. Creating new instances in quick succession can
    ''' repeat the same time-based seed and so repeat the same sequence.
    ''' </summary>
    Public randomGenerator As New Random

    ''' <summary>
    ''' Two separate ZPlay instances, so work done through tagReader does not disturb the stream
    ''' loaded in player.
    ''' </summary>
    Dim player As libZPlay.ZPlay
    Dim tagReader As libZPlay.ZPlay

    Dim newpos As New TStreamTime
    Dim coverIcon As IntPtr ' the window icon made from the playing track's cover
    Dim filepath As String
    Dim artist_name As String
    Dim title_name As String
    Dim track_time As String
    Dim album_name As String

    ''' <summary>
    ''' The initial state is not paused, not playing and stopped (stoped = True). Code that tests
    ''' these flags sees a stopped player until they change.
    ''' </summary>
    Public pause As Boolean = False
    Public lastindex As Integer

    Public playing As Boolean = False
    Public repeat As Boolean = False
    Public stoped As Boolean = True
    Public shuffle As Boolean = False
    Public mini As Boolean = False
    ''' <summary>
    ''' ArrayList is untyped, so its items come back as Object and need conversion before use as
    ''' integers.
    ''' </summary>
    Dim shuffleIndex As Integer
    Dim shuffleNumbers As New ArrayList()

    Public mute As Boolean = False
    Public soundlevel As Integer = 100
    Public stopinteger As Integer = 100
    ''' <summary>
    ''' cornerTicks starts at zero and cornerPaused at False, so no corner-triggered pause is in
    ''' effect at startup.
    ''' </summary>
    Dim cornerTicks As Integer = 0
    Dim cornerPaused As Boolean = False
    Dim playingColor As Color = Color.DodgerBlue
    Dim displaytext As Color = Color.White
    Dim loadend As Boolean = False
    Dim loaded As Integer = 0
    Dim titleon As Boolean = True
    Dim grabX As Integer = 0
    Public mousex, mousey As Integer


    Dim artistscroll As Integer = 1
    Dim titlescroll As Integer = 1
    Dim showlist As Boolean = True
    Dim showEq As Boolean = True

    ''' <summary>
    ''' This initializer has to stay above intPos, which reads ApplicationPath. If the order were
    ''' swapped, ApplicationPath would still be Nothing and LastIndexOfAny would throw
    ''' NullReferenceException while the form is being constructed.
    ''' </summary>
    Dim ApplicationPath As String = GetAppPath()
    ''' <summary>
    ''' Index of the last backslash (or slash, in Mono's paths), or -1 when there is none. For
    ''' "C:\Apps\Player.exe" it is 7, so the folder part is the first 8 characters.
    ''' </summary>
    Dim intPos As Integer = ApplicationPath.LastIndexOfAny("\/")
    ''' <summary>
    ''' Built from the roaming ApplicationData folder with a trailing backslash, so a file name can
    ''' be appended directly without adding a separator.
    ''' </summary>
    Dim AplicationFolder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\AeroGlass Mp3 Player\"

    Dim playiconchage As Boolean = False
    Dim aboutshow As Boolean = False
    Dim showto_pannel As Boolean = False

#End Region
    ''' <summary>
    ''' Nothing until a column is assigned, so any code comparing against it must allow for Nothing.
    ''' </summary>
    Dim T_SortingColumn As ColumnHeader 'Sort Colunm Title
    ''' <summary>
    ''' Each button is built from an embedded resource image and a tooltip text when the form is
    ''' constructed. Creating them does not show them; they appear only once added to the taskbar's
    ''' thumbnail toolbar for this window.
    ''' </summary>
    Private taskplay As New ThumbnailToolBarButton(My.Resources.task_play, "Play")
    Private tasknext As New ThumbnailToolBarButton(My.Resources.task_next, "Next")
    Private taskprev As New ThumbnailToolBarButton(My.Resources.task_prev, "Previous")
    Private taskstop As New ThumbnailToolBarButton(My.Resources.task_stop, "Stop")
    Private defaultSorter As ListViewComparer
    ''' <summary>
    ''' TaskbarManager.Instance is a process-wide singleton, so every reference to windowsTaskbar
    ''' reaches the same object.
    ''' </summary>
    Dim windowsTaskbar As TaskbarManager = TaskbarManager.Instance
    ''' <summary>
    ''' Because the field is WithEvents, Handles BS.&lt;event&gt; procedures attach to this
    ''' instance. Assigning a new BuildString to BS moves those handlers to the new object.
    ''' </summary>
    Private WithEvents BS As BuildString = New BuildString

    ''' <summary>
    ''' InitializeComponent must run before any code that touches the control fields, which are all
    ''' Nothing until it completes. The field initializers above have already run by this point.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures MyBase.Dispose always runs, even if disposing the components
        ' throws.
        Try
            ' components stays Nothing when the designer added no container-owned components,
            ' hence the check. The container is only disposed on an explicit Dispose, not during
            ' finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
