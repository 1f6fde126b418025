Imports System.Windows.forms.Control
Imports System.Drawing.Text
Imports System.Drawing.Imaging
Imports System.IO
Imports Microsoft.WindowsAPICodePack.Shell
Imports Microsoft.WindowsAPICodePack.Shell.PropertySystem
Imports System.Threading
Imports ID3TagLibrary

Partial Public Class Player

    Inherits System.Windows.Forms.Form

End Class
