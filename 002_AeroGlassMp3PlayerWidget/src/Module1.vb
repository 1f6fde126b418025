' Reads a window's title text from its handle through the ANSI user32 calls, with
' GetForegroundWindow2 able to supply the active window's handle. Both title functions size a
' string buffer from the reported length, fill it, then trim it to the count copied. They differ
' only in what they return when the length is zero.
Imports System
Imports System.Runtime.InteropServices

Module Module1
    Public Declare _
      Function GetForegroundWindow2 Lib "user32" Alias _
               "GetForegroundWindow" () As Integer

    Public Declare _
      Function GetWindowTextLength2 Lib "user32.dll" Alias _
               "GetWindowTextLengthA" _
               (ByVal hwnd As Integer) As Integer

    Public Declare _
      Function GetWindowText2 Lib "user32" Alias _
               "GetWindowTextA" (ByVal hwnd As Integer, _
               ByVal lpString As String, _
               ByVal cch As Integer) As Integer

    Public Function GetWindowTitle(ByVal window_hwnd As Integer) As String
        Dim window_title As String
        Dim title_size As Integer

        ' The extra character leaves room for the terminator that GetWindowTextA writes, so a zero
        ' length gives 1 and fails the test below.
        title_size = GetWindowTextLength2(window_hwnd) + 1

        If title_size > 1 Then
            window_title = Space$(title_size)

            title_size = GetWindowText2(window_hwnd, _
                                        window_title, title_size)
            ' For a five-character title, the buffer is 6 and the call returns 5, so the substring
            ' keeps exactly "Title".
            Return (window_title.Substring(0, title_size))
        Else
            ' A window with no title text yields its handle in angle brackets, such as "<1234>".
            Return ("<" & window_hwnd & ">")
        End If
    End Function


    Public Function GetWindowTitle2(ByVal window_hwnd As Integer) As String
        Dim window_title As String
        Dim title_size As Integer

        title_size = GetWindowTextLength2(window_hwnd) + 1

        If title_size > 1 Then
            window_title = Space$(title_size)

            title_size = GetWindowText2(window_hwnd, _
                                        window_title, title_size)
            Return (window_title.Substring(0, title_size))
        Else
            ' This variant returns the string "1" instead of the handle.
            Return CStr(1)
        End If
    End Function
End Module
