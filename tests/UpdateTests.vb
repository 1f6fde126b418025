Imports System.Net

Public Class UpdateTests
    Public Sub New()
        Prepare()
    End Sub

    ''' <summary>Starts the player against a server on this machine and counts the requests it makes.</summary>
    Private Shared Function Requests(ByVal answer As String) As Integer
        ' A random port between 20000 and 39999 makes a clash with a port already in use less
        ' likely.
        Dim port As Integer = New Random().Next(20000, 40000)
        Dim count As Integer = 0
        Using server As New HttpListener()
            server.Prefixes.Add("http://127.0.0.1:" & port & "/")
            server.Start()
            ' Only one BeginGetContext is made, so at most one request is counted for each player
            ' start.
            server.BeginGetContext(Sub(result)
                                       Dim context As HttpListenerContext = server.EndGetContext(result)
                                       count += 1
                                       Dim body As Byte() = Text.Encoding.ASCII.GetBytes(answer)
                                       context.Response.OutputStream.Write(body, 0, body.Length)
                                       context.Response.Close()
                                   End Sub, Nothing)
            ' The player is pointed at the local listener instead of the real update address.
            Mp3Player.My.MySettings.Default.updateAddress = "http://127.0.0.1:" & port & "/update.txt"
            ' Pumping for two seconds gives the running player time to make its request before the
            ' listener is disposed.
            WithPlayer(Sub(p) Pump(2000))
        End Using
        Return count
    End Function

    <Fact>
    Public Sub TheDailyCheckDownloadsTheVersionAndRecordsTheCheck()
        Dim version As String = Mp3Player.My.MyProject.Application.Info.Version.ToString()
        ' The reply is the running version and a link, separated by a bar.
        Assert.Equal(1, Requests(version & "|http://127.0.0.1/download"))
        Assert.True(Mp3Player.My.MySettings.Default.updateCheck)
        Assert.Equal(Date.Today, Mp3Player.My.MySettings.Default.updateDATE.Date)
        ' Once checked, no more downloads.
        Assert.Equal(0, Requests(version & "|http://127.0.0.1/download"))
    End Sub
End Class
