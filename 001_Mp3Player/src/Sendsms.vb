''' <summary>
''' Sends text to the window of a running copy of the player, as its BuildString reads it: one
''' message 1024 per character with the character's code as LParam, then a 0 that ends the text.
''' </summary>
Public Class Sendsms
    Inherits System.Windows.Forms.Form

    Public Sub sendtxt(ByVal windowHandle As Integer, ByVal text As String)
        For Each character As Char In If(text, "")
            Player.SendMessage(windowHandle, 1024, 0, AscW(character))
        Next
        Player.SendMessage(windowHandle, 1024, 0, 0)
    End Sub
End Class
