Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the forms as My.Application starts them and lets their timers run. Every test begins
''' from the default settings, an empty registry key and an empty player folder.
''' </summary>
Public Module Harness
    Public ReadOnly Data As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data")
    Public Const RegKey As String = "HKEY_CURRENT_USER\software\Torsanix\Aero Glass Player"

    Public Sub Prepare()
        Registry.CurrentUser.DeleteSubKeyTree("software\Torsanix", False)
        ' Mono's dialogs reopen the folder they last showed, which may be a test output folder that is gone.
        File.Delete(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".mono", "mwf_config"))
        For Each oldFile As String In Directory.GetFiles(PlayerFolder())
            File.Delete(oldFile)
        Next
        Dim settings As Mp3Player.My.MySettings = Mp3Player.My.MySettings.Default
        ' Mono's Reset writes empty values unless the settings were read first.
        If settings.Volume >= 0 Then settings.Reset()
        ' No test may reach the network: the update check asks this machine.
        settings.updateHost = "127.0.0.1"
        settings.updateAddress = "http://127.0.0.1:9/update.txt"
        settings.Save()
        If AeroGlassMp3PlayerWidget.My.MySettings.Default.MainFormLocation.X >= 0 Then AeroGlassMp3PlayerWidget.My.MySettings.Default.Reset()
    End Sub

    ''' <summary>Where the player keeps its playlists, presets and cover.</summary>
    Public Function PlayerFolder() As String
        Dim folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "AeroGlass Mp3 Player")
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    Public Function Song(ByVal name As String) As String
        Return Path.Combine(Data, name)
    End Function

    ''' <summary>Makes and shows the player with these files as its command line.</summary>
    Public Function StartPlayer(ParamArray files As String()) As Mp3Player.Player
        Dim form As New Mp3Player.Player()
        SetField(form, "CommandLineArgs", New ObjectModel.ReadOnlyCollection(Of String)(files))
        form.Show()
        Pump(300)
        Return form
    End Function

    ''' <summary>Runs a test on a player started with these files, and closes it after.</summary>
    Public Sub WithPlayer(ByVal test As Action(Of Mp3Player.Player), ParamArray files As String())
        Dim form As Mp3Player.Player = StartPlayer(files)
        Try
            test(form)
        Finally
            form.Close()
            Pump(50)
        End Try
    End Sub

    ''' <summary>The sound library object the player plays through.</summary>
    Public Function Sound(ByVal form As Mp3Player.Player) As Mp3Player.libZPlay.ZPlay
        Return CType(GetField(form, "player"), Mp3Player.libZPlay.ZPlay)
    End Function

    Public Function Position(ByVal form As Mp3Player.Player) As Integer
        Dim time As New Mp3Player.libZPlay.TStreamTime()
        Sound(form).GetPosition(time)
        Return time.sec
    End Function

    ''' <summary>What the taskbar stand-in printed while the action ran.</summary>
    Public Function TaskbarLines(ByVal action As Action) As String
        Dim saved As TextWriter = Console.Out
        Dim printed As New StringWriter()
        Console.SetOut(printed)
        Try
            action()
        Finally
            Console.SetOut(saved)
        End Try
        Return printed.ToString()
    End Function

    ''' <summary>
    ''' Lets the forms handle their messages and timers for a while, as Application.DoEvents does but
    ''' one message at a time. DoEvents returns only once no message is left, which under Mono the
    ''' meter's 10 ms timer, drawing on each tick, can put off until the track ends.
    ''' </summary>
    Public Sub Pump(ByVal milliseconds As Integer)
        Dim clock As Stopwatch = Stopwatch.StartNew()
        Dim queue As Object = CallPlatform("StartLoop", {Threading.Thread.CurrentThread})
        ' Mono fires timers only inside DoEvents or Application.Run.
        InDoEvents.SetValue(Nothing, True)
        Try
            Do
                Dim peek As Object() = {queue, Activator.CreateInstance(MessageType), IntPtr.Zero, 0, 0, 1UI}
                If CBool(CallPlatform("PeekMessage", peek)) Then
                    Dim message As Object() = {peek(1)}
                    CallPlatform("TranslateMessage", message)
                    CallPlatform("DispatchMessage", message)
                Else
                    Threading.Thread.Sleep(5)
                End If
            Loop While clock.ElapsedMilliseconds < milliseconds
        Finally
            InDoEvents.SetValue(Nothing, False)
        End Try
    End Sub

    ''' <summary>Lets the forms run until the condition holds, for some seconds at the most.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean)) As Boolean
        Dim clock As Stopwatch = Stopwatch.StartNew()
        Do Until condition() OrElse clock.ElapsedMilliseconds > 8000
            Pump(20)
        Loop
        Return condition()
    End Function

    Private ReadOnly Platform As Type = GetType(Application).Assembly.GetType("System.Windows.Forms.XplatUI")
    Private ReadOnly MessageType As Type = GetType(Application).Assembly.GetType("System.Windows.Forms.MSG")
    Private ReadOnly InDoEvents As FieldInfo = GetType(Application).Assembly.GetType("System.Windows.Forms.XplatUIX11").GetField("in_doevents", BindingFlags.Static Or BindingFlags.NonPublic)

    ''' <summary>Calls the message loop functions of Mono's Windows Forms, which Application.Run uses.</summary>
    Private Function CallPlatform(ByVal name As String, ByVal args As Object()) As Object
        Return Platform.GetMethod(name, BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, args)
    End Function

    Public Function GetField(ByVal target As Object, ByVal name As String) As Object
        Return FindField(target.GetType(), name).GetValue(target)
    End Function

    Public Sub SetField(ByVal target As Object, ByVal name As String, ByVal value As Object)
        FindField(target.GetType(), name).SetValue(target, value)
    End Sub

    ''' <summary>Calls a handler or protected method of a control, as its event would.</summary>
    Public Function CallMember(ByVal target As Object, ByVal name As String, ParamArray args As Object()) As Object
        Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, args)
    End Function

    Private Function FindField(ByVal type As Type, ByVal name As String) As FieldInfo
        Dim field As FieldInfo = Nothing
        Do While field Is Nothing
            field = type.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
            type = type.BaseType
        Loop
        Return field
    End Function
End Module

''' <summary>
''' Answers the next dialog the form opens (InputBox, MsgBox, a file dialog) from a timer of the same
''' thread, as a person would: types the text, if any, and clicks the button. A dialog still open
''' some seconds later (one without that button, or a message the answer brought up) is
''' cancelled, so that a failing test does not hang.
''' </summary>
Public Class Answer
    Private WithEvents clock As New Timer() With {.Interval = 50}
    Private ReadOnly text As String
    Private ReadOnly button As String
    Private ticks As Integer
    Private asked As Form

    Public Sub New(ByVal button As String, Optional ByVal text As String = Nothing)
        Me.button = button
        Me.text = text
        clock.Start()
    End Sub

    Private Sub clock_Tick(sender As Object, e As EventArgs) Handles clock.Tick
        If asked IsNot Nothing AndAlso Not asked.Visible Then clock.Stop()
        Dim dialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(form) form.Modal AndAlso form.Visible)
        If dialog Is Nothing OrElse Not clock.Enabled Then Exit Sub
        ticks += 1
        If ticks > 100 Then
            ticks = 0
            asked = dialog
            dialog.DialogResult = DialogResult.Cancel
        ElseIf ticks = 4 AndAlso asked Is Nothing Then
            ' The dialog has settled. The click runs after this tick, so that a dialog it opens is watched too.
            For Each control As Control In AllControls(dialog)
                If (TypeOf control Is TextBox OrElse TypeOf control Is ComboBox) AndAlso text IsNot Nothing Then control.Text = text
            Next
            For Each control As Control In AllControls(dialog)
                If TypeOf control Is Button AndAlso control.Text.Replace("&", "") = button Then
                    asked = dialog
                    ticks = 0
                    dialog.BeginInvoke(New MethodInvoker(AddressOf CType(control, Button).PerformClick))
                    Exit Sub
                End If
            Next
        End If
    End Sub

    Private Shared Iterator Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        For Each child As Control In parent.Controls
            Yield child
            For Each grandchild As Control In AllControls(child)
                Yield grandchild
            Next
        Next
    End Function
End Class
