Partial Class Player
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Player))
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.FolderDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblTime = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.index = New System.Windows.Forms.ColumnHeader()
        Me.No = New System.Windows.Forms.ColumnHeader()
        Me.titlefirst = New System.Windows.Forms.ColumnHeader()
        Me.artistfirst = New System.Windows.Forms.ColumnHeader()
        Me.path = New System.Windows.Forms.ColumnHeader()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RemoveFromListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveFromComputerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblArtist = New System.Windows.Forms.Label()
        Me.draw_Time = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picPlay = New System.Windows.Forms.PictureBox()
        Me.PicShuff = New System.Windows.Forms.PictureBox()
        Me.PicRep = New System.Windows.Forms.PictureBox()
        Me.picSound = New System.Windows.Forms.PictureBox()
        Me.picPrev = New System.Windows.Forms.PictureBox()
        Me.picNext = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PicVol = New System.Windows.Forms.PictureBox()
        Me.voldisplay = New System.Windows.Forms.PictureBox()
        Me.picStop = New System.Windows.Forms.PictureBox()
        Me.CheckFile = New System.Windows.Forms.Timer(Me.components)
        Me.PicSavelist = New System.Windows.Forms.PictureBox()
        Me.PicOpenList = New System.Windows.Forms.PictureBox()
        Me.PicOpenDir = New System.Windows.Forms.PictureBox()
        Me.PicClear = New System.Windows.Forms.PictureBox()
        Me.PicSort = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ArtistToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TitleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.PicTitle = New System.Windows.Forms.PictureBox()
        Me.PicArtist = New System.Windows.Forms.PictureBox()
        Me.PicTime = New System.Windows.Forms.PictureBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.playlistToolStrip = New System.Windows.Forms.ToolStripButton()
        Me.ShowPlaylist = New System.Windows.Forms.ToolStripButton()
        Me.eqToolStrip = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel_about = New System.Windows.Forms.Panel()
        Me.aboutPicPlay = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Panel_Eq = New System.Windows.Forms.Panel()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PicEqReset = New System.Windows.Forms.PictureBox()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PicEQ = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.RadioEQ = New System.Windows.Forms.RadioButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TrackBar11 = New System.Windows.Forms.TrackBar()
        Me.TrackBar10 = New System.Windows.Forms.TrackBar()
        Me.TrackBar9 = New System.Windows.Forms.TrackBar()
        Me.TrackBar8 = New System.Windows.Forms.TrackBar()
        Me.TrackBar7 = New System.Windows.Forms.TrackBar()
        Me.TrackBar6 = New System.Windows.Forms.TrackBar()
        Me.TrackBar5 = New System.Windows.Forms.TrackBar()
        Me.TrackBar4 = New System.Windows.Forms.TrackBar()
        Me.TrackBar3 = New System.Windows.Forms.TrackBar()
        Me.TrackBar2 = New System.Windows.Forms.TrackBar()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.PicSettings = New System.Windows.Forms.PictureBox()
        Me.SettingMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OSDColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WhiteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlackToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlayListColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WhiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisableVisualizationTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisableTaskbarProgressTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisableCornerPauseTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.listTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PlaylistStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.QuickListTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportPlaylistTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReplaceExistingTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadListStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.LoadQuickListTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadExistingTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportPlaylistTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveListTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.Vis1Timer = New System.Windows.Forms.Timer(Me.components)
        Me.PicOpenFile = New System.Windows.Forms.PictureBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Vis2Timer = New System.Windows.Forms.Timer(Me.components)
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.Eq_menu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Eq_menu2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.mute_timer = New System.Windows.Forms.Timer(Me.components)
        Me.reg_timer = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.picPlay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicShuff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicRep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSound, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPrev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNext, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PicVol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.voldisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSavelist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicOpenList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicOpenDir, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicClear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PicTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicArtist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel_about.SuspendLayout()
        CType(Me.aboutPicPlay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Eq.SuspendLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEqReset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEQ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SettingMenu.SuspendLayout()
        Me.PlaylistStrip.SuspendLayout()
        Me.LoadListStrip.SuspendLayout()
        CType(Me.PicOpenFile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.IntegralHeight = False
        Me.ListBox1.Location = New System.Drawing.Point(386, 326)
        Me.ListBox1.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(60, 93)
        Me.ListBox1.TabIndex = 3
        Me.ListBox1.Visible = False
        '
        'lblTitle
        '
        Me.lblTitle.AutoEllipsis = True
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Segoe UI", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(65, 306)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.lblTitle.Size = New System.Drawing.Size(28, 28)
        Me.lblTitle.TabIndex = 4
        Me.lblTitle.Text = " "
        Me.lblTitle.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(9, 115)
        Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(404, 11)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 12
        '
        'Timer1
        '
        Me.Timer1.Interval = 200
        '
        'lblTime
        '
        Me.lblTime.AutoEllipsis = True
        Me.lblTime.BackColor = System.Drawing.Color.Transparent
        Me.lblTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.ForeColor = System.Drawing.Color.White
        Me.lblTime.Location = New System.Drawing.Point(64, 395)
        Me.lblTime.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(293, 21)
        Me.lblTime.TabIndex = 4
        Me.lblTime.Text = "00:00"
        Me.lblTime.Visible = False
        '
        'ListView1
        '
        Me.ListView1.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.ListView1.AllowDrop = True
        Me.ListView1.BackColor = System.Drawing.Color.Black
        Me.ListView1.BackgroundImageTiled = True
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.index, Me.No, Me.titlefirst, Me.artistfirst, Me.path})
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip2
        Me.ListView1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ListView1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.ForeColor = System.Drawing.Color.Gray
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView1.Location = New System.Drawing.Point(11, 222)
        Me.ListView1.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.ShowGroups = False
        Me.ListView1.ShowItemToolTips = True
        Me.ListView1.Size = New System.Drawing.Size(402, 204)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'index
        '
        Me.index.Text = "index"
        Me.index.Width = 0
        '
        'No
        '
        Me.No.Text = "No."
        Me.No.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.No.Width = 41
        '
        'titlefirst
        '
        Me.titlefirst.Text = "title first"
        Me.titlefirst.Width = 361
        '
        'artistfirst
        '
        Me.artistfirst.Text = "artist first"
        Me.artistfirst.Width = 0
        '
        'path
        '
        Me.path.Text = "Path"
        Me.path.Width = 0
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoveFromListToolStripMenuItem, Me.RemoveFromComputerToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(206, 48)
        '
        'RemoveFromListToolStripMenuItem
        '
        Me.RemoveFromListToolStripMenuItem.Name = "RemoveFromListToolStripMenuItem"
        Me.RemoveFromListToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.RemoveFromListToolStripMenuItem.Text = "Remove From List"
        '
        'RemoveFromComputerToolStripMenuItem
        '
        Me.RemoveFromComputerToolStripMenuItem.Name = "RemoveFromComputerToolStripMenuItem"
        Me.RemoveFromComputerToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.RemoveFromComputerToolStripMenuItem.Text = "Remove From Computer"
        '
        'lblArtist
        '
        Me.lblArtist.AutoEllipsis = True
        Me.lblArtist.AutoSize = True
        Me.lblArtist.BackColor = System.Drawing.Color.Transparent
        Me.lblArtist.Font = New System.Drawing.Font("Segoe UI", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lblArtist.ForeColor = System.Drawing.Color.White
        Me.lblArtist.Location = New System.Drawing.Point(64, 351)
        Me.lblArtist.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblArtist.Name = "lblArtist"
        Me.lblArtist.Padding = New System.Windows.Forms.Padding(0, 0, 30, 0)
        Me.lblArtist.Size = New System.Drawing.Size(48, 28)
        Me.lblArtist.TabIndex = 4
        Me.lblArtist.Text = " "
        Me.lblArtist.Visible = False
        '
        'draw_Time
        '
        Me.draw_Time.Interval = 1000
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.music1
        Me.PictureBox1.Location = New System.Drawing.Point(8, 8)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 100)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel1.Controls.Add(Me.picPlay)
        Me.Panel1.Controls.Add(Me.PicShuff)
        Me.Panel1.Controls.Add(Me.PicRep)
        Me.Panel1.Controls.Add(Me.picSound)
        Me.Panel1.Controls.Add(Me.picPrev)
        Me.Panel1.Controls.Add(Me.picNext)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.picStop)
        Me.Panel1.Location = New System.Drawing.Point(-4, 128)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(432, 55)
        Me.Panel1.TabIndex = 17
        '
        'picPlay
        '
        Me.picPlay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picPlay.BackColor = System.Drawing.Color.Transparent
        Me.picPlay.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picPlay.Image = My.Resources.Resources.play_off
        Me.picPlay.Location = New System.Drawing.Point(189, 14)
        Me.picPlay.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picPlay.Name = "picPlay"
        Me.picPlay.Size = New System.Drawing.Size(27, 28)
        Me.picPlay.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPlay.TabIndex = 18
        Me.picPlay.TabStop = False
        '
        'PicShuff
        '
        Me.PicShuff.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PicShuff.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicShuff.Image = My.Resources.Resources.shuff_off1
        Me.PicShuff.Location = New System.Drawing.Point(30, 14)
        Me.PicShuff.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PicShuff.Name = "PicShuff"
        Me.PicShuff.Size = New System.Drawing.Size(30, 28)
        Me.PicShuff.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicShuff.TabIndex = 22
        Me.PicShuff.TabStop = False
        '
        'PicRep
        '
        Me.PicRep.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PicRep.Image = My.Resources.Resources.rep_off1
        Me.PicRep.Location = New System.Drawing.Point(71, 14)
        Me.PicRep.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PicRep.Name = "PicRep"
        Me.PicRep.Size = New System.Drawing.Size(27, 28)
        Me.PicRep.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicRep.TabIndex = 21
        Me.PicRep.TabStop = False
        '
        'picSound
        '
        Me.picSound.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSound.BackColor = System.Drawing.Color.Transparent
        Me.picSound.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picSound.Image = My.Resources.Resources.sound_on
        Me.picSound.Location = New System.Drawing.Point(270, 14)
        Me.picSound.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picSound.Name = "picSound"
        Me.picSound.Size = New System.Drawing.Size(27, 28)
        Me.picSound.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picSound.TabIndex = 18
        Me.picSound.TabStop = False
        '
        'picPrev
        '
        Me.picPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picPrev.Image = My.Resources.Resources.prev_off
        Me.picPrev.Location = New System.Drawing.Point(146, 14)
        Me.picPrev.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picPrev.Name = "picPrev"
        Me.picPrev.Size = New System.Drawing.Size(33, 28)
        Me.picPrev.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPrev.TabIndex = 18
        Me.picPrev.TabStop = False
        '
        'picNext
        '
        Me.picNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picNext.BackColor = System.Drawing.Color.Transparent
        Me.picNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picNext.Image = My.Resources.Resources.next_off
        Me.picNext.Location = New System.Drawing.Point(226, 14)
        Me.picNext.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picNext.Name = "picNext"
        Me.picNext.Size = New System.Drawing.Size(33, 28)
        Me.picNext.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picNext.TabIndex = 18
        Me.picNext.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BackgroundImage = My.Resources.Resources.vol_back
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel2.Controls.Add(Me.PicVol)
        Me.Panel2.Controls.Add(Me.voldisplay)
        Me.Panel2.Location = New System.Drawing.Point(304, 14)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(100, 28)
        Me.Panel2.TabIndex = 20
        '
        'PicVol
        '
        Me.PicVol.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicVol.Image = My.Resources.Resources.vol_nob_off
        Me.PicVol.Location = New System.Drawing.Point(84, 5)
        Me.PicVol.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.PicVol.Name = "PicVol"
        Me.PicVol.Size = New System.Drawing.Size(16, 16)
        Me.PicVol.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicVol.TabIndex = 15
        Me.PicVol.TabStop = False
        '
        'voldisplay
        '
        Me.voldisplay.Image = My.Resources.Resources.vol1
        Me.voldisplay.Location = New System.Drawing.Point(4, 8)
        Me.voldisplay.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.voldisplay.Name = "voldisplay"
        Me.voldisplay.Size = New System.Drawing.Size(92, 11)
        Me.voldisplay.TabIndex = 23
        Me.voldisplay.TabStop = False
        '
        'picStop
        '
        Me.picStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picStop.BackColor = System.Drawing.Color.Transparent
        Me.picStop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picStop.Enabled = False
        Me.picStop.Image = My.Resources.Resources.stop_off
        Me.picStop.Location = New System.Drawing.Point(109, 14)
        Me.picStop.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picStop.Name = "picStop"
        Me.picStop.Size = New System.Drawing.Size(27, 28)
        Me.picStop.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picStop.TabIndex = 19
        Me.picStop.TabStop = False
        '
        'CheckFile
        '
        Me.CheckFile.Enabled = True
        Me.CheckFile.Interval = 50
        '
        'PicSavelist
        '
        Me.PicSavelist.BackColor = System.Drawing.Color.Transparent
        Me.PicSavelist.BackgroundImage = CType(resources.GetObject("PicSavelist.BackgroundImage"), System.Drawing.Image)
        Me.PicSavelist.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicSavelist.Image = My.Resources.Resources.save_list
        Me.PicSavelist.Location = New System.Drawing.Point(10, 430)
        Me.PicSavelist.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.PicSavelist.Name = "PicSavelist"
        Me.PicSavelist.Size = New System.Drawing.Size(49, 15)
        Me.PicSavelist.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicSavelist.TabIndex = 23
        Me.PicSavelist.TabStop = False
        '
        'PicOpenList
        '
        Me.PicOpenList.BackColor = System.Drawing.Color.Transparent
        Me.PicOpenList.BackgroundImage = CType(resources.GetObject("PicOpenList.BackgroundImage"), System.Drawing.Image)
        Me.PicOpenList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicOpenList.Image = My.Resources.Resources.open_list
        Me.PicOpenList.Location = New System.Drawing.Point(69, 430)
        Me.PicOpenList.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.PicOpenList.Name = "PicOpenList"
        Me.PicOpenList.Size = New System.Drawing.Size(49, 15)
        Me.PicOpenList.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicOpenList.TabIndex = 23
        Me.PicOpenList.TabStop = False
        '
        'PicOpenDir
        '
        Me.PicOpenDir.BackColor = System.Drawing.Color.Transparent
        Me.PicOpenDir.BackgroundImage = CType(resources.GetObject("PicOpenDir.BackgroundImage"), System.Drawing.Image)
        Me.PicOpenDir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicOpenDir.Image = My.Resources.Resources.open_dir
        Me.PicOpenDir.Location = New System.Drawing.Point(186, 430)
        Me.PicOpenDir.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.PicOpenDir.Name = "PicOpenDir"
        Me.PicOpenDir.Size = New System.Drawing.Size(49, 15)
        Me.PicOpenDir.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicOpenDir.TabIndex = 23
        Me.PicOpenDir.TabStop = False
        '
        'PicClear
        '
        Me.PicClear.BackColor = System.Drawing.Color.Transparent
        Me.PicClear.BackgroundImage = CType(resources.GetObject("PicClear.BackgroundImage"), System.Drawing.Image)
        Me.PicClear.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicClear.Image = CType(resources.GetObject("PicClear.Image"), System.Drawing.Image)
        Me.PicClear.Location = New System.Drawing.Point(245, 430)
        Me.PicClear.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.PicClear.Name = "PicClear"
        Me.PicClear.Size = New System.Drawing.Size(49, 15)
        Me.PicClear.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicClear.TabIndex = 23
        Me.PicClear.TabStop = False
        '
        'PicSort
        '
        Me.PicSort.BackColor = System.Drawing.Color.Transparent
        Me.PicSort.BackgroundImage = CType(resources.GetObject("PicSort.BackgroundImage"), System.Drawing.Image)
        Me.PicSort.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicSort.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PicSort.Image = My.Resources.Resources.sort_by
        Me.PicSort.Location = New System.Drawing.Point(304, 430)
        Me.PicSort.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.PicSort.Name = "PicSort"
        Me.PicSort.Size = New System.Drawing.Size(49, 15)
        Me.PicSort.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicSort.TabIndex = 23
        Me.PicSort.TabStop = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArtistToolStripMenuItem, Me.TitleToolStripMenuItem})
        Me.ContextMenuStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(103, 48)
        '
        'ArtistToolStripMenuItem
        '
        Me.ArtistToolStripMenuItem.Name = "ArtistToolStripMenuItem"
        Me.ArtistToolStripMenuItem.Size = New System.Drawing.Size(102, 22)
        Me.ArtistToolStripMenuItem.Text = "Artist"
        '
        'TitleToolStripMenuItem
        '
        Me.TitleToolStripMenuItem.Name = "TitleToolStripMenuItem"
        Me.TitleToolStripMenuItem.Size = New System.Drawing.Size(102, 22)
        Me.TitleToolStripMenuItem.Text = "Title"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.BackgroundImage = My.Resources.Resources._14_
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Controls.Add(Me.PicTitle)
        Me.Panel3.Controls.Add(Me.PicArtist)
        Me.Panel3.Controls.Add(Me.PicTime)
        Me.Panel3.Location = New System.Drawing.Point(115, 9)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(298, 100)
        Me.Panel3.TabIndex = 24
        '
        'PicTitle
        '
        Me.PicTitle.BackColor = System.Drawing.Color.Transparent
        Me.PicTitle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicTitle.Location = New System.Drawing.Point(0, 0)
        Me.PicTitle.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.PicTitle.Name = "PicTitle"
        Me.PicTitle.Size = New System.Drawing.Size(298, 72)
        Me.PicTitle.TabIndex = 21
        Me.PicTitle.TabStop = False
        '
        'PicArtist
        '
        Me.PicArtist.BackColor = System.Drawing.Color.Transparent
        Me.PicArtist.Location = New System.Drawing.Point(0, 38)
        Me.PicArtist.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.PicArtist.Name = "PicArtist"
        Me.PicArtist.Size = New System.Drawing.Size(298, 34)
        Me.PicArtist.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicArtist.TabIndex = 21
        Me.PicArtist.TabStop = False
        Me.PicArtist.Visible = False
        '
        'PicTime
        '
        Me.PicTime.BackColor = System.Drawing.Color.Transparent
        Me.PicTime.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PicTime.Location = New System.Drawing.Point(0, 72)
        Me.PicTime.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.PicTime.Name = "PicTime"
        Me.PicTime.Size = New System.Drawing.Size(298, 28)
        Me.PicTime.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicTime.TabIndex = 21
        Me.PicTime.TabStop = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripMargin = New System.Windows.Forms.Padding(2, 2, 2, 0)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.playlistToolStrip, Me.ShowPlaylist, Me.eqToolStrip})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.ToolStrip1.Location = New System.Drawing.Point(-6, 182)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(440, 39)
        Me.ToolStrip1.TabIndex = 25
        '
        'playlistToolStrip
        '
        Me.playlistToolStrip.AutoSize = False
        Me.playlistToolStrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.playlistToolStrip.Image = CType(resources.GetObject("playlistToolStrip.Image"), System.Drawing.Image)
        Me.playlistToolStrip.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.playlistToolStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.playlistToolStrip.Margin = New System.Windows.Forms.Padding(73, 1, 0, 2)
        Me.playlistToolStrip.Name = "playlistToolStrip"
        Me.playlistToolStrip.Size = New System.Drawing.Size(80, 24)
        Me.playlistToolStrip.Text = "Show PlayList"
        Me.playlistToolStrip.Visible = False
        '
        'ShowPlaylist
        '
        Me.ShowPlaylist.AutoSize = False
        Me.ShowPlaylist.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ShowPlaylist.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.ShowPlaylist.ForeColor = System.Drawing.Color.White
        Me.ShowPlaylist.Image = My.Resources.Resources.expand
        Me.ShowPlaylist.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ShowPlaylist.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ShowPlaylist.Margin = New System.Windows.Forms.Padding(163, 1, 0, 2)
        Me.ShowPlaylist.Name = "ShowPlaylist"
        Me.ShowPlaylist.Size = New System.Drawing.Size(100, 24)
        Me.ShowPlaylist.Text = "Show / Hide"
        '
        'eqToolStrip
        '
        Me.eqToolStrip.AutoSize = False
        Me.eqToolStrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.eqToolStrip.Image = My.Resources.Resources.show_eq
        Me.eqToolStrip.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.eqToolStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.eqToolStrip.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.eqToolStrip.Name = "eqToolStrip"
        Me.eqToolStrip.Size = New System.Drawing.Size(80, 24)
        Me.eqToolStrip.Text = "Show Equalizer"
        Me.eqToolStrip.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Image = My.Resources.Resources.about_button
        Me.Label1.Location = New System.Drawing.Point(0, 186)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 15)
        Me.Label1.TabIndex = 26
        Me.Label1.Visible = False
        '
        'Panel_about
        '
        Me.Panel_about.BackColor = System.Drawing.Color.Transparent
        Me.Panel_about.Controls.Add(Me.aboutPicPlay)
        Me.Panel_about.Controls.Add(Me.PictureBox5)
        Me.Panel_about.Controls.Add(Me.PictureBox6)
        Me.Panel_about.Controls.Add(Me.PictureBox3)
        Me.Panel_about.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_about.Location = New System.Drawing.Point(0, 0)
        Me.Panel_about.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.Panel_about.Name = "Panel_about"
        Me.Panel_about.Size = New System.Drawing.Size(422, 452)
        Me.Panel_about.TabIndex = 27
        Me.Panel_about.Visible = False
        '
        'aboutPicPlay
        '
        Me.aboutPicPlay.BackColor = System.Drawing.Color.Transparent
        Me.aboutPicPlay.BackgroundImage = My.Resources.Resources.music2
        Me.aboutPicPlay.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.aboutPicPlay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.aboutPicPlay.Image = My.Resources.Resources.play_off
        Me.aboutPicPlay.Location = New System.Drawing.Point(12, 4)
        Me.aboutPicPlay.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.aboutPicPlay.Name = "aboutPicPlay"
        Me.aboutPicPlay.Size = New System.Drawing.Size(125, 125)
        Me.aboutPicPlay.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.aboutPicPlay.TabIndex = 0
        Me.aboutPicPlay.TabStop = False
        Me.ToolTip1.SetToolTip(Me.aboutPicPlay, "Go Back")
        '
        'PictureBox5
        '
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(139, 99)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(271, 30)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox5.TabIndex = 3
        Me.PictureBox5.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox6.Image = My.Resources.Resources.g5s1
        Me.PictureBox6.Location = New System.Drawing.Point(139, 4)
        Me.PictureBox6.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(270, 93)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox6.TabIndex = 2
        Me.PictureBox6.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox3.Image = My.Resources.Resources.about
        Me.PictureBox3.Location = New System.Drawing.Point(0, 129)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(422, 323)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 1
        Me.PictureBox3.TabStop = False
        '
        'Panel_Eq
        '
        Me.Panel_Eq.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Eq.Controls.Add(Me.PictureBox12)
        Me.Panel_Eq.Controls.Add(Me.PictureBox11)
        Me.Panel_Eq.Controls.Add(Me.PictureBox10)
        Me.Panel_Eq.Controls.Add(Me.PicEqReset)
        Me.Panel_Eq.Controls.Add(Me.PictureBox14)
        Me.Panel_Eq.Controls.Add(Me.PictureBox13)
        Me.Panel_Eq.Controls.Add(Me.PictureBox9)
        Me.Panel_Eq.Controls.Add(Me.PictureBox8)
        Me.Panel_Eq.Controls.Add(Me.PicEQ)
        Me.Panel_Eq.Controls.Add(Me.PictureBox7)
        Me.Panel_Eq.Controls.Add(Me.RadioEQ)
        Me.Panel_Eq.Controls.Add(Me.Label12)
        Me.Panel_Eq.Controls.Add(Me.Label11)
        Me.Panel_Eq.Controls.Add(Me.Label10)
        Me.Panel_Eq.Controls.Add(Me.Label9)
        Me.Panel_Eq.Controls.Add(Me.Label8)
        Me.Panel_Eq.Controls.Add(Me.Label7)
        Me.Panel_Eq.Controls.Add(Me.Label6)
        Me.Panel_Eq.Controls.Add(Me.Label5)
        Me.Panel_Eq.Controls.Add(Me.Label4)
        Me.Panel_Eq.Controls.Add(Me.Label3)
        Me.Panel_Eq.Controls.Add(Me.Label13)
        Me.Panel_Eq.Controls.Add(Me.Label2)
        Me.Panel_Eq.Controls.Add(Me.TrackBar11)
        Me.Panel_Eq.Controls.Add(Me.TrackBar10)
        Me.Panel_Eq.Controls.Add(Me.TrackBar9)
        Me.Panel_Eq.Controls.Add(Me.TrackBar8)
        Me.Panel_Eq.Controls.Add(Me.TrackBar7)
        Me.Panel_Eq.Controls.Add(Me.TrackBar6)
        Me.Panel_Eq.Controls.Add(Me.TrackBar5)
        Me.Panel_Eq.Controls.Add(Me.TrackBar4)
        Me.Panel_Eq.Controls.Add(Me.TrackBar3)
        Me.Panel_Eq.Controls.Add(Me.TrackBar2)
        Me.Panel_Eq.Controls.Add(Me.TrackBar1)
        Me.Panel_Eq.Location = New System.Drawing.Point(0, 207)
        Me.Panel_Eq.Name = "Panel_Eq"
        Me.Panel_Eq.Size = New System.Drawing.Size(436, 246)
        Me.Panel_Eq.TabIndex = 4
        Me.Panel_Eq.Visible = False
        '
        'PictureBox12
        '
        Me.PictureBox12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox12.Image = My.Resources.Resources.eq_rem
        Me.PictureBox12.Location = New System.Drawing.Point(308, 34)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(47, 16)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox12.TabIndex = 7
        Me.PictureBox12.TabStop = False
        '
        'PictureBox11
        '
        Me.PictureBox11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(246, 34)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(47, 16)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox11.TabIndex = 7
        Me.PictureBox11.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(187, 34)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(47, 16)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox10.TabIndex = 6
        Me.PictureBox10.TabStop = False
        '
        'PicEqReset
        '
        Me.PicEqReset.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicEqReset.Image = My.Resources.Resources.eqReset
        Me.PicEqReset.Location = New System.Drawing.Point(367, 34)
        Me.PicEqReset.Name = "PicEqReset"
        Me.PicEqReset.Size = New System.Drawing.Size(44, 16)
        Me.PicEqReset.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicEqReset.TabIndex = 5
        Me.PicEqReset.TabStop = False
        '
        'PictureBox14
        '
        Me.PictureBox14.Image = My.Resources.Resources.preamp
        Me.PictureBox14.Location = New System.Drawing.Point(15, 199)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(48, 19)
        Me.PictureBox14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox14.TabIndex = 4
        Me.PictureBox14.TabStop = False
        '
        'PictureBox13
        '
        Me.PictureBox13.Location = New System.Drawing.Point(22, 48)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(381, 16)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox13.TabIndex = 4
        Me.PictureBox13.TabStop = False
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = My.Resources.Resources.eqlabel
        Me.PictureBox9.Location = New System.Drawing.Point(87, 199)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(316, 16)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox9.TabIndex = 4
        Me.PictureBox9.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = My.Resources.Resources.minus12db
        Me.PictureBox8.Location = New System.Drawing.Point(60, 194)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(13, 4)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox8.TabIndex = 4
        Me.PictureBox8.TabStop = False
        '
        'PicEQ
        '
        Me.PicEQ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicEQ.Image = My.Resources.Resources.eq
        Me.PicEQ.Location = New System.Drawing.Point(46, 34)
        Me.PicEQ.Name = "PicEQ"
        Me.PicEQ.Size = New System.Drawing.Size(90, 16)
        Me.PicEQ.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicEQ.TabIndex = 4
        Me.PicEQ.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = My.Resources.Resources.plus12db
        Me.PictureBox7.Location = New System.Drawing.Point(57, 64)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(19, 18)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox7.TabIndex = 4
        Me.PictureBox7.TabStop = False
        '
        'RadioEQ
        '
        Me.RadioEQ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RadioEQ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioEQ.ForeColor = System.Drawing.Color.White
        Me.RadioEQ.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RadioEQ.Location = New System.Drawing.Point(30, 28)
        Me.RadioEQ.Name = "RadioEQ"
        Me.RadioEQ.Size = New System.Drawing.Size(26, 26)
        Me.RadioEQ.TabIndex = 3
        Me.RadioEQ.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(402, 58)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(15, 150)
        Me.Label12.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.Image = My.Resources.Resources.eqbar
        Me.Label11.Location = New System.Drawing.Point(370, 58)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(10, 150)
        Me.Label11.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.Image = My.Resources.Resources.eqbar
        Me.Label10.Location = New System.Drawing.Point(337, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(10, 150)
        Me.Label10.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.Image = My.Resources.Resources.eqbar
        Me.Label9.Location = New System.Drawing.Point(304, 58)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(10, 150)
        Me.Label9.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.Image = My.Resources.Resources.eqbar
        Me.Label8.Location = New System.Drawing.Point(271, 58)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(10, 150)
        Me.Label8.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.Image = My.Resources.Resources.eqbar
        Me.Label7.Location = New System.Drawing.Point(238, 58)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(10, 150)
        Me.Label7.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.Image = My.Resources.Resources.eqbar
        Me.Label6.Location = New System.Drawing.Point(205, 58)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(10, 150)
        Me.Label6.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.Image = My.Resources.Resources.eqbar
        Me.Label5.Location = New System.Drawing.Point(172, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(10, 150)
        Me.Label5.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Image = My.Resources.Resources.eqbar
        Me.Label4.Location = New System.Drawing.Point(139, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(10, 150)
        Me.Label4.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(50, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 150)
        Me.Label3.TabIndex = 2
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Image = My.Resources.Resources.eqbar
        Me.Label13.Location = New System.Drawing.Point(17, 58)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(10, 150)
        Me.Label13.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Image = My.Resources.Resources.eqbar
        Me.Label2.Location = New System.Drawing.Point(106, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(10, 150)
        Me.Label2.TabIndex = 2
        '
        'TrackBar11
        '
        Me.TrackBar11.BackColor = System.Drawing.Color.Black
        Me.TrackBar11.Location = New System.Drawing.Point(17, 58)
        Me.TrackBar11.Margin = New System.Windows.Forms.Padding(0)
        Me.TrackBar11.Maximum = 32
        Me.TrackBar11.Name = "TrackBar11"
        Me.TrackBar11.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar11.Size = New System.Drawing.Size(45, 150)
        Me.TrackBar11.TabIndex = 1
        Me.TrackBar11.TabStop = False
        Me.TrackBar11.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.TrackBar11.Value = 16
        '
        'TrackBar10
        '
        Me.TrackBar10.BackColor = System.Drawing.Color.Black
        Me.TrackBar10.LargeChange = 4
        Me.TrackBar10.Location = New System.Drawing.Point(370, 58)
        Me.TrackBar10.Margin = New System.Windows.Forms.Padding(0)
        Me.TrackBar10.Maximum = 32
        Me.TrackBar10.Name = "TrackBar10"
        Me.TrackBar10.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar10.Size = New System.Drawing.Size(45, 150)
        Me.TrackBar10.SmallChange = 2
        Me.TrackBar10.TabIndex = 1
        Me.TrackBar10.TabStop = False
        Me.TrackBar10.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.TrackBar10.Value = 16
        '
        'TrackBar9
        '
        Me.TrackBar9.BackColor = System.Drawing.Color.Black
        Me.TrackBar9.LargeChange = 4
        Me.TrackBar9.Location = New System.Drawing.Point(337, 58)
        Me.TrackBar9.Margin = New System.Windows.Forms.Padding(0)
        Me.TrackBar9.Maximum = 32
        Me.TrackBar9.Name = "TrackBar9"
        Me.TrackBar9.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar9.Size = New System.Drawing.Size(45, 150)
        Me.TrackBar9.SmallChange = 2
        Me.TrackBar9.TabIndex = 1
        Me.TrackBar9.TabStop = False
        Me.TrackBar9.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.TrackBar9.Value = 16
        '
        'TrackBar8
        '
        Me.TrackBar8.BackColor = System.Drawing.Color.Black
        Me.TrackBar8.LargeChange = 4
        Me.TrackBar8.Location = New System.Drawing.Point(304, 58)
        Me.TrackBar8.Margin = New System.Windows.Forms.Padding(0)
        Me.TrackBar8.Maximum = 32
        Me.TrackBar8.Name = "TrackBar8"
        Me.TrackBar8.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar8.Size = New System.Drawing.Size(45, 150)
        Me.TrackBar8.SmallChange = 2
        Me.TrackBar8.TabIndex = 1
        Me.TrackBar8.TabStop = False
        Me.TrackBar8.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.TrackBar8.Value = 16
        '
        'TrackBar7
        '
        Me.TrackBar7.BackColor = System.Drawing.Color.Black
        Me.TrackBar7.LargeChange = 4
        Me.TrackBar7.Location = New System.Drawing.Point(271, 58)
        Me.TrackBar7.Margin = New System.Windows.Forms.Padding(0)
        Me.TrackBar7.Maximum = 32
        Me.TrackBar7.Name = "TrackBar7"
        Me.TrackBar7.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar7.Size = New System.Drawing.Size(45, 150)
        Me.TrackBar7.SmallChange = 2
        Me.TrackBar7.TabIndex = 1
        Me.TrackBar7.TabStop = False
        Me.TrackBar7.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.TrackBar7.Value = 16
        '
        'TrackBar6
        '
        Me.TrackBar6.BackColor = System.Drawing.Color.Black
        Me.TrackBar6.LargeChange = 4
        Me.TrackBar6.Location = New System.Drawing.Point(238, 58)
        Me.TrackBar6.Margin = New System.Windows.Forms.Padding(0)
        Me.TrackBar6.Maximum = 32
        Me.TrackBar6.Name = "TrackBar6"
        Me.TrackBar6.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar6.Size = New System.Drawing.Size(45, 150)
        Me.TrackBar6.SmallChange = 2
        Me.TrackBar6.TabIndex = 1
        Me.TrackBar6.TabStop = False
        Me.TrackBar6.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.TrackBar6.Value = 16
        '
        'TrackBar5
        '
        Me.TrackBar5.BackColor = System.Drawing.Color.Black
        Me.TrackBar5.LargeChange = 4
        Me.TrackBar5.Location = New System.Drawing.Point(205, 58)
        Me.TrackBar5.Margin = New System.Windows.Forms.Padding(0)
        Me.TrackBar5.Maximum = 32
        Me.TrackBar5.Name = "TrackBar5"
        Me.TrackBar5.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar5.Size = New System.Drawing.Size(45, 150)
        Me.TrackBar5.SmallChange = 2
        Me.TrackBar5.TabIndex = 1
        Me.TrackBar5.TabStop = False
        Me.TrackBar5.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.TrackBar5.Value = 16
        '
        'TrackBar4
        '
        Me.TrackBar4.BackColor = System.Drawing.Color.Black
        Me.TrackBar4.LargeChange = 4
        Me.TrackBar4.Location = New System.Drawing.Point(172, 58)
        Me.TrackBar4.Margin = New System.Windows.Forms.Padding(0)
        Me.TrackBar4.Maximum = 32
        Me.TrackBar4.Name = "TrackBar4"
        Me.TrackBar4.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar4.Size = New System.Drawing.Size(45, 150)
        Me.TrackBar4.SmallChange = 2
        Me.TrackBar4.TabIndex = 1
        Me.TrackBar4.TabStop = False
        Me.TrackBar4.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.TrackBar4.Value = 16
        '
        'TrackBar3
        '
        Me.TrackBar3.BackColor = System.Drawing.Color.Black
        Me.TrackBar3.LargeChange = 4
        Me.TrackBar3.Location = New System.Drawing.Point(139, 58)
        Me.TrackBar3.Margin = New System.Windows.Forms.Padding(0)
        Me.TrackBar3.Maximum = 32
        Me.TrackBar3.Name = "TrackBar3"
        Me.TrackBar3.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar3.Size = New System.Drawing.Size(45, 150)
        Me.TrackBar3.SmallChange = 2
        Me.TrackBar3.TabIndex = 1
        Me.TrackBar3.TabStop = False
        Me.TrackBar3.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.TrackBar3.Value = 16
        '
        'TrackBar2
        '
        Me.TrackBar2.BackColor = System.Drawing.Color.Black
        Me.TrackBar2.LargeChange = 4
        Me.TrackBar2.Location = New System.Drawing.Point(106, 58)
        Me.TrackBar2.Margin = New System.Windows.Forms.Padding(0)
        Me.TrackBar2.Maximum = 32
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar2.Size = New System.Drawing.Size(45, 150)
        Me.TrackBar2.SmallChange = 2
        Me.TrackBar2.TabIndex = 1
        Me.TrackBar2.TabStop = False
        Me.TrackBar2.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.TrackBar2.Value = 16
        '
        'TrackBar1
        '
        Me.TrackBar1.BackColor = System.Drawing.Color.Black
        Me.TrackBar1.LargeChange = 4
        Me.TrackBar1.Location = New System.Drawing.Point(73, 58)
        Me.TrackBar1.Margin = New System.Windows.Forms.Padding(0)
        Me.TrackBar1.Maximum = 32
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar1.Size = New System.Drawing.Size(45, 150)
        Me.TrackBar1.SmallChange = 2
        Me.TrackBar1.TabIndex = 1
        Me.TrackBar1.TabStop = False
        Me.TrackBar1.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.TrackBar1.Value = 16
        '
        'PicSettings
        '
        Me.PicSettings.BackColor = System.Drawing.Color.Transparent
        Me.PicSettings.BackgroundImage = CType(resources.GetObject("PicSettings.BackgroundImage"), System.Drawing.Image)
        Me.PicSettings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicSettings.Image = My.Resources.Resources.setting_text
        Me.PicSettings.Location = New System.Drawing.Point(363, 430)
        Me.PicSettings.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.PicSettings.Name = "PicSettings"
        Me.PicSettings.Size = New System.Drawing.Size(49, 15)
        Me.PicSettings.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicSettings.TabIndex = 23
        Me.PicSettings.TabStop = False
        '
        'SettingMenu
        '
        Me.SettingMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OSDColorToolStripMenuItem, Me.PlayListColorToolStripMenuItem, Me.DisableVisualizationTool, Me.DisableTaskbarProgressTool, Me.DisableCornerPauseTool})
        Me.SettingMenu.Name = "ContextMenuStrip3"
        Me.SettingMenu.Size = New System.Drawing.Size(205, 114)
        '
        'OSDColorToolStripMenuItem
        '
        Me.OSDColorToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WhiteToolStripMenuItem1, Me.BlackToolStripMenuItem1})
        Me.OSDColorToolStripMenuItem.Name = "OSDColorToolStripMenuItem"
        Me.OSDColorToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.OSDColorToolStripMenuItem.Text = "OSD Color"
        '
        'WhiteToolStripMenuItem1
        '
        Me.WhiteToolStripMenuItem1.Name = "WhiteToolStripMenuItem1"
        Me.WhiteToolStripMenuItem1.Size = New System.Drawing.Size(105, 22)
        Me.WhiteToolStripMenuItem1.Text = "White"
        '
        'BlackToolStripMenuItem1
        '
        Me.BlackToolStripMenuItem1.Name = "BlackToolStripMenuItem1"
        Me.BlackToolStripMenuItem1.Size = New System.Drawing.Size(105, 22)
        Me.BlackToolStripMenuItem1.Text = "Black"
        '
        'PlayListColorToolStripMenuItem
        '
        Me.PlayListColorToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WhiteToolStripMenuItem, Me.BlackToolStripMenuItem})
        Me.PlayListColorToolStripMenuItem.Name = "PlayListColorToolStripMenuItem"
        Me.PlayListColorToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.PlayListColorToolStripMenuItem.Text = "PlayList Color"
        '
        'WhiteToolStripMenuItem
        '
        Me.WhiteToolStripMenuItem.Name = "WhiteToolStripMenuItem"
        Me.WhiteToolStripMenuItem.Size = New System.Drawing.Size(105, 22)
        Me.WhiteToolStripMenuItem.Text = "White"
        '
        'BlackToolStripMenuItem
        '
        Me.BlackToolStripMenuItem.Name = "BlackToolStripMenuItem"
        Me.BlackToolStripMenuItem.Size = New System.Drawing.Size(105, 22)
        Me.BlackToolStripMenuItem.Text = "Black"
        '
        'DisableVisualizationTool
        '
        Me.DisableVisualizationTool.Name = "DisableVisualizationTool"
        Me.DisableVisualizationTool.Size = New System.Drawing.Size(204, 22)
        Me.DisableVisualizationTool.Text = "Disable Visualization"
        '
        'DisableTaskbarProgressTool
        '
        Me.DisableTaskbarProgressTool.Name = "DisableTaskbarProgressTool"
        Me.DisableTaskbarProgressTool.Size = New System.Drawing.Size(204, 22)
        Me.DisableTaskbarProgressTool.Text = "Disable Taskbar Progress"
        '
        'DisableCornerPauseTool
        '
        Me.DisableCornerPauseTool.Name = "DisableCornerPauseTool"
        Me.DisableCornerPauseTool.Size = New System.Drawing.Size(204, 22)
        Me.DisableCornerPauseTool.Text = "Disable Corner Pause"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton1.Location = New System.Drawing.Point(399, 187)
        Me.RadioButton1.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton1.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.RadioButton1, "Always on Top")
        Me.RadioButton1.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 100
        Me.ToolTip1.AutoPopDelay = 4000
        Me.ToolTip1.InitialDelay = 1000
        Me.ToolTip1.ReshowDelay = 20
        '
        'listTimer
        '
        Me.listTimer.Interval = 10
        '
        'PlaylistStrip
        '
        Me.PlaylistStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuickListTool, Me.NewToolStrip, Me.ExportPlaylistTool, Me.ReplaceExistingTool})
        Me.PlaylistStrip.Name = "PlaylistStrip"
        Me.PlaylistStrip.Size = New System.Drawing.Size(159, 92)
        '
        'QuickListTool
        '
        Me.QuickListTool.Name = "QuickListTool"
        Me.QuickListTool.Size = New System.Drawing.Size(158, 22)
        Me.QuickListTool.Text = "QuickList"
        '
        'NewToolStrip
        '
        Me.NewToolStrip.Name = "NewToolStrip"
        Me.NewToolStrip.Size = New System.Drawing.Size(158, 22)
        Me.NewToolStrip.Text = "New PlayList"
        '
        'ExportPlaylistTool
        '
        Me.ExportPlaylistTool.Name = "ExportPlaylistTool"
        Me.ExportPlaylistTool.Size = New System.Drawing.Size(158, 22)
        Me.ExportPlaylistTool.Text = "Export Playlist"
        '
        'ReplaceExistingTool
        '
        Me.ReplaceExistingTool.Name = "ReplaceExistingTool"
        Me.ReplaceExistingTool.Size = New System.Drawing.Size(158, 22)
        Me.ReplaceExistingTool.Text = "Replace Existing"
        '
        'LoadListStrip
        '
        Me.LoadListStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoadQuickListTool, Me.LoadExistingTool, Me.ImportPlaylistTool, Me.RemoveListTool})
        Me.LoadListStrip.Name = "LoadListStrip"
        Me.LoadListStrip.Size = New System.Drawing.Size(151, 92)
        '
        'LoadQuickListTool
        '
        Me.LoadQuickListTool.Name = "LoadQuickListTool"
        Me.LoadQuickListTool.Size = New System.Drawing.Size(150, 22)
        Me.LoadQuickListTool.Text = "QuickList"
        '
        'LoadExistingTool
        '
        Me.LoadExistingTool.Name = "LoadExistingTool"
        Me.LoadExistingTool.Size = New System.Drawing.Size(150, 22)
        Me.LoadExistingTool.Text = "Load Existing"
        '
        'ImportPlaylistTool
        '
        Me.ImportPlaylistTool.Name = "ImportPlaylistTool"
        Me.ImportPlaylistTool.Size = New System.Drawing.Size(150, 22)
        Me.ImportPlaylistTool.Text = "Import Playlist"
        '
        'RemoveListTool
        '
        Me.RemoveListTool.Name = "RemoveListTool"
        Me.RemoveListTool.Size = New System.Drawing.Size(150, 22)
        Me.RemoveListTool.Text = "Remove List"
        '
        'Vis1Timer
        '
        Me.Vis1Timer.Interval = 10
        '
        'PicOpenFile
        '
        Me.PicOpenFile.BackColor = System.Drawing.Color.Transparent
        Me.PicOpenFile.BackgroundImage = CType(resources.GetObject("PicOpenFile.BackgroundImage"), System.Drawing.Image)
        Me.PicOpenFile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicOpenFile.Image = My.Resources.Resources.add_file
        Me.PicOpenFile.Location = New System.Drawing.Point(127, 430)
        Me.PicOpenFile.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.PicOpenFile.Name = "PicOpenFile"
        Me.PicOpenFile.Padding = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.PicOpenFile.Size = New System.Drawing.Size(49, 16)
        Me.PicOpenFile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicOpenFile.TabIndex = 23
        Me.PicOpenFile.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.BackgroundImage = My.Resources.Resources.art_bg
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel5.Controls.Add(Me.PictureBox1)
        Me.Panel5.Location = New System.Drawing.Point(0, 1)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(117, 117)
        Me.Panel5.TabIndex = 30
        '
        'Vis2Timer
        '
        Me.Vis2Timer.Enabled = True
        Me.Vis2Timer.Interval = 50
        '
        'Eq_menu
        '
        Me.Eq_menu.Name = "ContextMenuStrip2"
        Me.Eq_menu.ShowImageMargin = False
        Me.Eq_menu.Size = New System.Drawing.Size(36, 4)
        '
        'Eq_menu2
        '
        Me.Eq_menu2.Name = "ContextMenuStrip1"
        Me.Eq_menu2.ShowImageMargin = False
        Me.Eq_menu2.Size = New System.Drawing.Size(36, 4)
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = My.Resources.Resources.splitbar
        Me.PictureBox2.Location = New System.Drawing.Point(0, 210)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(425, 12)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 4
        Me.PictureBox2.TabStop = False
        '
        'reg_timer
        '
        Me.reg_timer.Enabled = True
        '
        'Player
        '
        Me.AllowDrop = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.DimGray
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(422, 452)
        Me.Controls.Add(Me.Panel_about)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Panel_Eq)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.lblArtist)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblTime)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.PicSort)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.PicClear)
        Me.Controls.Add(Me.PicSettings)
        Me.Controls.Add(Me.PicOpenDir)
        Me.Controls.Add(Me.PicOpenList)
        Me.Controls.Add(Me.PicSavelist)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.PicOpenFile)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.MaximizeBox = False
        Me.Name = "Player"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Glass Player"
        Me.ContextMenuStrip2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picPlay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicShuff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicRep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSound, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPrev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNext, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PicVol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.voldisplay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSavelist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicOpenList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicOpenDir, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicClear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PicTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicArtist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel_about.ResumeLayout(False)
        Me.Panel_about.PerformLayout()
        CType(Me.aboutPicPlay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Eq.ResumeLayout(False)
        Me.Panel_Eq.PerformLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEqReset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEQ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SettingMenu.ResumeLayout(False)
        Me.PlaylistStrip.ResumeLayout(False)
        Me.LoadListStrip.ResumeLayout(False)
        CType(Me.PicOpenFile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
