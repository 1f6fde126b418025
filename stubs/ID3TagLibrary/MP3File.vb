' Stand-in for ID3TagLibrary, the tag reader the player asks for a track's artist, title and album.
' It reads them through TagLibSharp; a tag the file lacks reads as "".
Namespace Global.ID3TagLibrary

    Public Class MP3File
        Public ReadOnly Property Artist As String
        Public ReadOnly Property Title As String
        Public ReadOnly Property Album As String

        Public Sub New(ByVal fileName As String)
            Using file As TagLib.File = TagLib.File.Create(fileName)
                Artist = If(file.Tag.FirstPerformer, "")
                Title = If(file.Tag.Title, "")
                Album = If(file.Tag.Album, "")
            End Using
        End Sub
    End Class
End Namespace
