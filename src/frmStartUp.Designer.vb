<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStartUp
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStartUp))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.BilbiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BibliaToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FerestreToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.PeOrizontalaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.PeVerticalaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.InCascadaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SuportToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SuportToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.DespreToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FerestreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BibliaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BibliaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SuportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DespreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BilbiaToolStripMenuItem, Me.FerestreToolStripMenuItem1, Me.SuportToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.MdiWindowListItem = Me.FerestreToolStripMenuItem1
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MenuStrip1.Size = New System.Drawing.Size(751, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'BilbiaToolStripMenuItem
        '
        Me.BilbiaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BibliaToolStripMenuItem2, Me.ToolStripSeparator2, Me.ExitToolStripMenuItem1})
        Me.BilbiaToolStripMenuItem.Name = "BilbiaToolStripMenuItem"
        Me.BilbiaToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.BilbiaToolStripMenuItem.Text = "&Bilbia"
        '
        'BibliaToolStripMenuItem2
        '
        Me.BibliaToolStripMenuItem2.Image = CType(resources.GetObject("BibliaToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.BibliaToolStripMenuItem2.ImageTransparentColor = System.Drawing.Color.White
        Me.BibliaToolStripMenuItem2.Name = "BibliaToolStripMenuItem2"
        Me.BibliaToolStripMenuItem2.Size = New System.Drawing.Size(98, 22)
        Me.BibliaToolStripMenuItem2.Text = "Biblia"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(95, 6)
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Image = CType(resources.GetObject("ExitToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(98, 22)
        Me.ExitToolStripMenuItem1.Text = "Exit"
        '
        'FerestreToolStripMenuItem1
        '
        Me.FerestreToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PeOrizontalaToolStripMenuItem1, Me.PeVerticalaToolStripMenuItem1, Me.InCascadaToolStripMenuItem1})
        Me.FerestreToolStripMenuItem1.Name = "FerestreToolStripMenuItem1"
        Me.FerestreToolStripMenuItem1.Size = New System.Drawing.Size(60, 20)
        Me.FerestreToolStripMenuItem1.Text = "&Ferestre"
        '
        'PeOrizontalaToolStripMenuItem1
        '
        Me.PeOrizontalaToolStripMenuItem1.Name = "PeOrizontalaToolStripMenuItem1"
        Me.PeOrizontalaToolStripMenuItem1.Size = New System.Drawing.Size(136, 22)
        Me.PeOrizontalaToolStripMenuItem1.Text = "Pe orizontala"
        '
        'PeVerticalaToolStripMenuItem1
        '
        Me.PeVerticalaToolStripMenuItem1.Name = "PeVerticalaToolStripMenuItem1"
        Me.PeVerticalaToolStripMenuItem1.Size = New System.Drawing.Size(136, 22)
        Me.PeVerticalaToolStripMenuItem1.Text = "Pe verticala"
        '
        'InCascadaToolStripMenuItem1
        '
        Me.InCascadaToolStripMenuItem1.Name = "InCascadaToolStripMenuItem1"
        Me.InCascadaToolStripMenuItem1.Size = New System.Drawing.Size(136, 22)
        Me.InCascadaToolStripMenuItem1.Text = "In cascada"
        '
        'SuportToolStripMenuItem1
        '
        Me.SuportToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SuportToolStripMenuItem2, Me.DespreToolStripMenuItem1})
        Me.SuportToolStripMenuItem1.Name = "SuportToolStripMenuItem1"
        Me.SuportToolStripMenuItem1.Size = New System.Drawing.Size(51, 20)
        Me.SuportToolStripMenuItem1.Text = "&Suport"
        '
        'SuportToolStripMenuItem2
        '
        Me.SuportToolStripMenuItem2.Image = CType(resources.GetObject("SuportToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.SuportToolStripMenuItem2.Name = "SuportToolStripMenuItem2"
        Me.SuportToolStripMenuItem2.Size = New System.Drawing.Size(108, 22)
        Me.SuportToolStripMenuItem2.Text = "Suport"
        '
        'DespreToolStripMenuItem1
        '
        Me.DespreToolStripMenuItem1.Image = CType(resources.GetObject("DespreToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.DespreToolStripMenuItem1.Name = "DespreToolStripMenuItem1"
        Me.DespreToolStripMenuItem1.Size = New System.Drawing.Size(108, 22)
        Me.DespreToolStripMenuItem1.Text = "Despre"
        '
        'FerestreToolStripMenuItem
        '
        Me.FerestreToolStripMenuItem.Checked = True
        Me.FerestreToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FerestreToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FerestreToolStripMenuItem.Name = "FerestreToolStripMenuItem"
        Me.FerestreToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.FerestreToolStripMenuItem.Text = "&Ferestre"
        '
        'BibliaToolStripMenuItem
        '
        Me.BibliaToolStripMenuItem.Name = "BibliaToolStripMenuItem"
        Me.BibliaToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.BibliaToolStripMenuItem.Text = "Biblia"
        '
        'BibliaToolStripMenuItem1
        '
        Me.BibliaToolStripMenuItem1.Image = CType(resources.GetObject("BibliaToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.BibliaToolStripMenuItem1.Name = "BibliaToolStripMenuItem1"
        Me.BibliaToolStripMenuItem1.Size = New System.Drawing.Size(156, 26)
        Me.BibliaToolStripMenuItem1.Text = "Biblia"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(156, 26)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SuportToolStripMenuItem, Me.DespreToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(51, 20)
        Me.HelpToolStripMenuItem.Text = "Suport"
        '
        'SuportToolStripMenuItem
        '
        Me.SuportToolStripMenuItem.Name = "SuportToolStripMenuItem"
        Me.SuportToolStripMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.SuportToolStripMenuItem.Text = "Suport"
        '
        'DespreToolStripMenuItem
        '
        Me.DespreToolStripMenuItem.Name = "DespreToolStripMenuItem"
        Me.DespreToolStripMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.DespreToolStripMenuItem.Text = "Despre"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripProgressBar1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 484)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(751, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(39, 17)
        Me.ToolStripStatusLabel1.Text = "BIBLIA"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(300, 16)
        Me.ToolStripProgressBar1.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(751, 27)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.White
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton1.Text = "Biblia"
        Me.ToolStripButton1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "BibliaXP.ico")
        Me.ImageList1.Images.SetKeyName(1, "kdmconfig.png")
        Me.ImageList1.Images.SetKeyName(2, "advancedsettings.png")
        Me.ImageList1.Images.SetKeyName(3, "apply.png")
        Me.ImageList1.Images.SetKeyName(4, "ark2.png")
        Me.ImageList1.Images.SetKeyName(5, "Atmosphere.png")
        Me.ImageList1.Images.SetKeyName(6, "Back.png")
        Me.ImageList1.Images.SetKeyName(7, "bookmark.png")
        Me.ImageList1.Images.SetKeyName(8, "build.png")
        Me.ImageList1.Images.SetKeyName(9, "business.png")
        Me.ImageList1.Images.SetKeyName(10, "button_cancel.png")
        Me.ImageList1.Images.SetKeyName(11, "button_ok.png")
        Me.ImageList1.Images.SetKeyName(12, "clean.png")
        Me.ImageList1.Images.SetKeyName(13, "Community Help.png")
        Me.ImageList1.Images.SetKeyName(14, "Computer.png")
        Me.ImageList1.Images.SetKeyName(15, "Creative player 256_green.png")
        Me.ImageList1.Images.SetKeyName(16, "Critical.png")
        Me.ImageList1.Images.SetKeyName(17, "Doawnload.png")
        Me.ImageList1.Images.SetKeyName(18, "doc_excel_original.png")
        Me.ImageList1.Images.SetKeyName(19, "doc_powerpoint_original.png")
        Me.ImageList1.Images.SetKeyName(20, "doc_word_original.png")
        Me.ImageList1.Images.SetKeyName(21, "edit_add.png")
        Me.ImageList1.Images.SetKeyName(22, "edit_remove.png")
        Me.ImageList1.Images.SetKeyName(23, "editdelete.png")
        Me.ImageList1.Images.SetKeyName(24, "Error.png")
        Me.ImageList1.Images.SetKeyName(25, "excel8.png")
        Me.ImageList1.Images.SetKeyName(26, "excel333.png")
        Me.ImageList1.Images.SetKeyName(27, "Exe.png")
        Me.ImageList1.Images.SetKeyName(28, "exec.png")
        Me.ImageList1.Images.SetKeyName(29, "exit.png")
        Me.ImageList1.Images.SetKeyName(30, "filefind.png")
        Me.ImageList1.Images.SetKeyName(31, "Files.png")
        Me.ImageList1.Images.SetKeyName(32, "Files-Help.png")
        Me.ImageList1.Images.SetKeyName(33, "Files-music.png")
        Me.ImageList1.Images.SetKeyName(34, "Files-WMP.png")
        Me.ImageList1.Images.SetKeyName(35, "filetypes.png")
        Me.ImageList1.Images.SetKeyName(36, "find.png")
        Me.ImageList1.Images.SetKeyName(37, "gohome.png")
        Me.ImageList1.Images.SetKeyName(38, "Help.png")
        Me.ImageList1.Images.SetKeyName(39, "Home 2.png")
        Me.ImageList1.Images.SetKeyName(40, "home.png")
        Me.ImageList1.Images.SetKeyName(41, "info.png")
        Me.ImageList1.Images.SetKeyName(42, "Information.png")
        Me.ImageList1.Images.SetKeyName(43, "kate.png")
        Me.ImageList1.Images.SetKeyName(44, "katomic.png")
        Me.ImageList1.Images.SetKeyName(45, "kcmsound.png")
        Me.ImageList1.Images.SetKeyName(46, "kcmsystem.png")
        Me.ImageList1.Images.SetKeyName(47, "Ym.png")
        Me.ImageList1.Images.SetKeyName(48, "access8.png")
        Me.ImageList1.Images.SetKeyName(49, "Access2808.png")
        Me.ImageList1.Images.SetKeyName(50, "acroread.png")
        Me.ImageList1.Images.SetKeyName(51, "knetconfig.png")
        Me.ImageList1.Images.SetKeyName(52, "LaST (Cobalt) Books.png")
        Me.ImageList1.Images.SetKeyName(53, "LaST (Cobalt) Delete.png")
        Me.ImageList1.Images.SetKeyName(54, "LaST (Cobalt) Excel.png")
        Me.ImageList1.Images.SetKeyName(55, "LaST (Cobalt) Find.png")
        Me.ImageList1.Images.SetKeyName(56, "LaST (Cobalt) Floppy.png")
        Me.ImageList1.Images.SetKeyName(57, "LaST (Cobalt) Help.png")
        Me.ImageList1.Images.SetKeyName(58, "LaST (Cobalt) Info Folder.png")
        Me.ImageList1.Images.SetKeyName(59, "LaST (Cobalt) My Computer.png")
        Me.ImageList1.Images.SetKeyName(60, "LaST (Cobalt) Word.png")
        Me.ImageList1.Images.SetKeyName(61, "LHFlagUpdate_128.png")
        Me.ImageList1.Images.SetKeyName(62, "mail22.png")
        Me.ImageList1.Images.SetKeyName(63, "MSN Messenger - chat.png")
        Me.ImageList1.Images.SetKeyName(64, "MSN Messenger - folder - big.png")
        Me.ImageList1.Images.SetKeyName(65, "MSN Messenger - main.png")
        Me.ImageList1.Images.SetKeyName(66, "music 4.png")
        Me.ImageList1.Images.SetKeyName(67, "music.png")
        Me.ImageList1.Images.SetKeyName(68, "My Music44.png")
        Me.ImageList1.Images.SetKeyName(69, "My Videos44.png")
        Me.ImageList1.Images.SetKeyName(70, "nero.png")
        Me.ImageList1.Images.SetKeyName(71, "open folder.png")
        Me.ImageList1.Images.SetKeyName(72, "openoffice.png")
        Me.ImageList1.Images.SetKeyName(73, "Paint3333333.png")
        Me.ImageList1.Images.SetKeyName(74, "photoshop.png")
        Me.ImageList1.Images.SetKeyName(75, "photoshopcs2.png")
        Me.ImageList1.Images.SetKeyName(76, "player_end.png")
        Me.ImageList1.Images.SetKeyName(77, "player_play.png")
        Me.ImageList1.Images.SetKeyName(78, "player_rew.png")
        Me.ImageList1.Images.SetKeyName(79, "player_start.png")
        Me.ImageList1.Images.SetKeyName(80, "player-end.png")
        Me.ImageList1.Images.SetKeyName(81, "plus_symbol.png")
        Me.ImageList1.Images.SetKeyName(82, "pysol.png")
        Me.ImageList1.Images.SetKeyName(83, "Question.png")
        Me.ImageList1.Images.SetKeyName(84, "QuestionCloud.png")
        Me.ImageList1.Images.SetKeyName(85, "reload.png")
        Me.ImageList1.Images.SetKeyName(86, "restart.png")
        Me.ImageList1.Images.SetKeyName(87, "search22.png")
        Me.ImageList1.Images.SetKeyName(88, "Search44.png")
        Me.ImageList1.Images.SetKeyName(89, "Security.png")
        Me.ImageList1.Images.SetKeyName(90, "shutdown.png")
        Me.ImageList1.Images.SetKeyName(91, "utilities.png")
        Me.ImageList1.Images.SetKeyName(92, "utils22.png")
        Me.ImageList1.Images.SetKeyName(93, "utils_222.png")
        Me.ImageList1.Images.SetKeyName(94, "word8.png")
        Me.ImageList1.Images.SetKeyName(95, "word333.png")
        Me.ImageList1.Images.SetKeyName(96, "Word Document.png")
        '
        'frmStartUp
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(751, 506)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmStartUp"
        Me.Text = "X.Y. BIBLIA (2008)"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents BibliaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BibliaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FerestreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SuportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DespreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents BilbiaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BibliaToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FerestreToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuportToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuportToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DespreToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PeOrizontalaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PeVerticalaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InCascadaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar

End Class
