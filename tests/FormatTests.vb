''' <summary>
''' Checks the player's shared formatting of bitrates and play times, including edge values.
''' </summary>
Public Class FormatTests
    <Theory>
    <InlineData(0L, "0 bps")>
    <InlineData(1023L, "1,023 bps")>
    <InlineData(1024L, "1 Kbps")>
    <InlineData(128000L, "128 Kbps")>
    <InlineData(1048575L, "1,049 Kbps")>
    <InlineData(1048576L, "1 Mbps")>
    <InlineData(1000000000L, "1 Gbps")>
    <InlineData(-1L, "")>
    Public Sub FormatBitrateNamesTheBand(ByVal bps As Long, ByVal expected As String)
        ' The culture's group separator is turned into a comma, so the expected text holds under
        ' any culture.
        Assert.Equal(expected, Mp3Player.Player.FormatBitrate(bps).Replace(Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator, ","))
    End Sub

    ''' <summary>
    ''' 3725400 ms is 1 h 2 min 5.4 s; when hours are present they take two digits, and the minutes
    ''' then take one.
    ''' </summary>
    <Theory>
    <InlineData(0L, True, "0:00.0")>
    <InlineData(5400L, False, "0:05")>
    <InlineData(65000L, True, "1:05.0")>
    <InlineData(3725400L, True, "01:2:05.4")>
    <InlineData(36000000L, False, "10:0:00")>
    <InlineData(Long.MaxValue, False, "")>
    Public Sub FormatTimeShowsHoursOnlyWhenThereAreSome(ByVal milliseconds As Long, ByVal tenths As Boolean, ByVal expected As String)
        Assert.Equal(expected, Mp3Player.Player.FormatTime(milliseconds, tenths))
    End Sub
End Class
