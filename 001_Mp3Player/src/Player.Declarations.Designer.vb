Partial Class Player
    Inherits System.Windows.Forms.Form

    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ArtistToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TitleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RemoveFromListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveFromComputerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ShowPlaylist As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel_about As System.Windows.Forms.Panel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents aboutPicPlay As System.Windows.Forms.PictureBox
    Friend WithEvents PicSettings As System.Windows.Forms.PictureBox
    Friend WithEvents SettingMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents OSDColorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WhiteToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlackToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlayListColorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WhiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlackToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents listTimer As System.Windows.Forms.Timer
    Friend WithEvents PlaylistStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents QuickListTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReplaceExistingTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadListStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents LoadQuickListTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadExistingTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportPlaylistTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportPlaylistTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents RemoveListTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Vis1Timer As System.Windows.Forms.Timer
    Friend WithEvents DisableVisualizationTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PicTime As System.Windows.Forms.PictureBox
    Friend WithEvents PicTitle As System.Windows.Forms.PictureBox
    Friend WithEvents PicArtist As System.Windows.Forms.PictureBox
    Friend WithEvents PicOpenFile As System.Windows.Forms.PictureBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents DisableTaskbarProgressTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox

End Class
