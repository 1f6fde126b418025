''' <summary>
''' Puts together a string that another copy of the player sends to this window: one message 1024
''' per character, LParam the character's code, then a 0 that ends the string. WndProc hands each
''' LParam to AddCharacter, and StringOK is raised with the whole string.
''' </summary>
Public Class BuildString
    Public Event StringOK(ByVal Result As String)

    Private received As New System.Text.StringBuilder()

    Public Sub AddCharacter(ByVal lParam As IntPtr)
        Dim code As Integer = lParam.ToInt32()
        If code = 0 Then
            Dim result As String = received.ToString()
            received.Clear()
            RaiseEvent StringOK(result)
        Else
            received.Append(ChrW(code))
        End If
    End Sub
End Class
