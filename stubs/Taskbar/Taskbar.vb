' Stand-in for the taskbar classes of the Windows API Code Pack (Microsoft.WindowsAPICodePack.Taskbar).
' The Windows shell that shows thumbnail buttons, taskbar progress and thumbnail clips is not here, so
' each call the player makes is written as one line to standard output: a run shows what the taskbar
' would show. Only the members the player calls are here.
Imports System.Drawing

Public Enum TaskbarProgressBarState
    NoProgress
    Indeterminate
    Normal
    [Error]
    Paused
End Enum

Public Class TaskbarManager
    Public Shared ReadOnly Property Instance As New TaskbarManager()
    Public ReadOnly Property ThumbnailToolBars As New ThumbnailToolBarManager()
    Public ReadOnly Property TabbedThumbnail As New TabbedThumbnailManager()

    Public Sub SetProgressState(ByVal state As TaskbarProgressBarState)
        Console.WriteLine("taskbar: progress " & state.ToString())
    End Sub

    Public Sub SetProgressValue(ByVal currentValue As Integer, ByVal maximumValue As Integer)
        Console.WriteLine("taskbar: progress value " & currentValue & "/" & maximumValue)
    End Sub
End Class

Public Class ThumbnailToolBarManager
    Public Sub AddButtons(ByVal windowHandle As IntPtr, ByVal ParamArray buttons As ThumbnailToolBarButton())
        Console.WriteLine("taskbar: buttons " & String.Join(", ", Array.ConvertAll(buttons, Function(b) b.Tooltip)))
    End Sub
End Class

Public Class TabbedThumbnailManager
    Public Sub SetThumbnailClip(ByVal windowHandle As IntPtr, ByVal clippingRectangle As Rectangle)
        Console.WriteLine("taskbar: thumbnail clip " & clippingRectangle.ToString())
    End Sub
End Class

Public Class ThumbnailToolBarButton
    Public Property Icon As Icon
    Public ReadOnly Property Tooltip As String
    Public Property Enabled As Boolean = True
    ''' <summary>Raised by the shell when the button is clicked; no shell clicks it here.</summary>
    Public Event Click As EventHandler

    Public Sub New(ByVal icon As Icon, ByVal tooltip As String)
        Me.Icon = icon
        Me.Tooltip = tooltip
    End Sub
End Class
