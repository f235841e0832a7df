Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Dim Label20 As System.Windows.Forms.Label
        Dim Label34 As System.Windows.Forms.Label
        Me.LargeImageListKids = New System.Windows.Forms.ImageList(Me.components)
        Me.LargeImageListApps = New System.Windows.Forms.ImageList(Me.components)
        Me.btnWizard = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnReturn2KidDesktop = New System.Windows.Forms.Button
        Me.ilsIcons32 = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlKids = New System.Windows.Forms.Panel
        Me.ListViewKids = New System.Windows.Forms.ListView
        Me.btnEditKid = New System.Windows.Forms.Button
        Me.btnRemoveKid = New System.Windows.Forms.Button
        Me.btnAddKid = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.picboxKids = New System.Windows.Forms.PictureBox
        Me.pnlApps = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.LinkShareware = New System.Windows.Forms.LinkLabel
        Me.LinkRetailSoftware = New System.Windows.Forms.LinkLabel
        Me.Label27 = New System.Windows.Forms.Label
        Me.btnRenameApp = New System.Windows.Forms.Button
        Me.btnChangeIcon = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnBrowseApps = New System.Windows.Forms.Button
        Me.btnRemoveApp = New System.Windows.Forms.Button
        Me.ListViewApps = New System.Windows.Forms.ListView
        Me.btnAdd = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.picboxApps = New System.Windows.Forms.PictureBox
        Me.pnlStartUpShutDown = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.tbPassword = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.radioPasswordOff = New System.Windows.Forms.RadioButton
        Me.radioPasswordOn = New System.Windows.Forms.RadioButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.chkTouchScreen = New System.Windows.Forms.CheckBox
        Me.radioClassicMode = New System.Windows.Forms.RadioButton
        Me.radioFlashMode = New System.Windows.Forms.RadioButton
        Me.grpFlash = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.picPreviewFlashIcon = New System.Windows.Forms.PictureBox
        Me.TrackBar = New System.Windows.Forms.TrackBar
        Me.Label9 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.radioAdvanced = New System.Windows.Forms.RadioButton
        Me.radioPrimarilyAdult = New System.Windows.Forms.RadioButton
        Me.grpShutDown = New System.Windows.Forms.GroupBox
        Me.RadioHibernate = New System.Windows.Forms.RadioButton
        Me.radioNoExit = New System.Windows.Forms.RadioButton
        Me.radioExit2Win = New System.Windows.Forms.RadioButton
        Me.radioShutDown = New System.Windows.Forms.RadioButton
        Me.radioPrimarilyKid = New System.Windows.Forms.RadioButton
        Me.grpStartUp = New System.Windows.Forms.GroupBox
        Me.radioManual = New System.Windows.Forms.RadioButton
        Me.tboxWinPassword = New System.Windows.Forms.TextBox
        Me.checkAutoLogin = New System.Windows.Forms.CheckBox
        Me.radioBoot = New System.Windows.Forms.RadioButton
        Me.checkDisableRun = New System.Windows.Forms.CheckBox
        Me.ToolTip_BackyardBtn = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip_Wizardbtn = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTipWindowsBtn = New System.Windows.Forms.ToolTip(Me.components)
        Me.LargeImageListSites = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlWebsites = New System.Windows.Forms.Panel
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.LinkWebSiteDirectory = New System.Windows.Forms.LinkLabel
        Me.Label32 = New System.Windows.Forms.Label
        Me.btnSiteOptions = New System.Windows.Forms.Button
        Me.btnRemoveSite = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnBrowseSites = New System.Windows.Forms.Button
        Me.ListViewSites = New System.Windows.Forms.ListView
        Me.btnAddFromFavorites = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.picboxSites = New System.Windows.Forms.PictureBox
        Me.ToolTip_About = New System.Windows.Forms.ToolTip(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ilsIcons48 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPageKids = New System.Windows.Forms.TabPage
        Me.TabPageGames = New System.Windows.Forms.TabPage
        Me.TabPageSites = New System.Windows.Forms.TabPage
        Me.TabPagePhotos = New System.Windows.Forms.TabPage
        Me.pnlPhotos = New System.Windows.Forms.Panel
        Me.btnPhotosRefreshFolders = New System.Windows.Forms.Button
        Me.btnPhotoEnableAll = New System.Windows.Forms.Button
        Me.btnPhotosDisableAll = New System.Windows.Forms.Button
        Me.pnlPhotoPicker = New System.Windows.Forms.Panel
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.treePhotoFolders = New System.Windows.Forms.TreeView
        Me.LinkLabelEnableFlash1 = New System.Windows.Forms.LinkLabel
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.TabPageMusic = New System.Windows.Forms.TabPage
        Me.pnlMusic = New System.Windows.Forms.Panel
        Me.btnMusicRefeshFolders = New System.Windows.Forms.Button
        Me.btnMusicEnableAll = New System.Windows.Forms.Button
        Me.btnMusicDisableAll = New System.Windows.Forms.Button
        Me.pnlMusicPicker = New System.Windows.Forms.Panel
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel
        Me.treeMusicFolders = New System.Windows.Forms.TreeView
        Me.LinkLabelEnableFlash2 = New System.Windows.Forms.LinkLabel
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.TabPageVideo = New System.Windows.Forms.TabPage
        Me.pnlVideos = New System.Windows.Forms.Panel
        Me.btnVideoRefeshFolders = New System.Windows.Forms.Button
        Me.btnVideoDisableAll = New System.Windows.Forms.Button
        Me.pnlVideoPicker = New System.Windows.Forms.Panel
        Me.treeVideoFolders = New System.Windows.Forms.TreeView
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.ProgressBarFlvDownload = New System.Windows.Forms.ProgressBar
        Me.Label31 = New System.Windows.Forms.Label
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.picStep3 = New System.Windows.Forms.PictureBox
        Me.picStep2 = New System.Windows.Forms.PictureBox
        Me.picStep1 = New System.Windows.Forms.PictureBox
        Me.btnCancelDownload = New System.Windows.Forms.Button
        Me.lblDownloadStatus = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.Label21 = New System.Windows.Forms.Label
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.btnDownloadFLV = New System.Windows.Forms.Button
        Me.txtFLVurl = New SELRIVEL.cWaterMarkTextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.btnVideoEnableAll = New System.Windows.Forms.Button
        Me.LinkLabelEnableFlash3 = New System.Windows.Forms.LinkLabel
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.TabPageOptions = New System.Windows.Forms.TabPage
        Me.TabPageAbout = New System.Windows.Forms.TabPage
        Me.pnlAbout = New System.Windows.Forms.Panel
        Me.lblCredits1 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.lblCopyright = New System.Windows.Forms.Label
        Me.btnCheckForUpdates = New System.Windows.Forms.Button
        Me.lblSerialNumber = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.lblCallout = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ToolTip_totlol = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip_Movavi = New System.Windows.Forms.ToolTip(Me.components)
        Me.picLoading = New System.Windows.Forms.PictureBox
        Me.Photos_BackgroundWorker = New System.ComponentModel.BackgroundWorker
        Me.Music_BackgroundWorker = New System.ComponentModel.BackgroundWorker
        Me.Videos_BackgroundWorker = New System.ComponentModel.BackgroundWorker
        Me.ToolTip_Music = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip_Photos = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip_Sites = New System.Windows.Forms.ToolTip(Me.components)
        Label20 = New System.Windows.Forms.Label
        Label34 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.pnlKids.SuspendLayout()
        CType(Me.picboxKids, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlApps.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.picboxApps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStartUpShutDown.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.grpFlash.SuspendLayout()
        CType(Me.picPreviewFlashIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.grpShutDown.SuspendLayout()
        Me.grpStartUp.SuspendLayout()
        Me.pnlWebsites.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.picboxSites, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPageKids.SuspendLayout()
        Me.TabPageGames.SuspendLayout()
        Me.TabPageSites.SuspendLayout()
        Me.TabPagePhotos.SuspendLayout()
        Me.pnlPhotos.SuspendLayout()
        Me.pnlPhotoPicker.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.TabPageMusic.SuspendLayout()
        Me.pnlMusic.SuspendLayout()
        Me.pnlMusicPicker.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.TabPageVideo.SuspendLayout()
        Me.pnlVideos.SuspendLayout()
        Me.pnlVideoPicker.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStep3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStep2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStep1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageOptions.SuspendLayout()
        Me.TabPageAbout.SuspendLayout()
        Me.pnlAbout.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.picLoading, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label20
        '
        Label20.Location = New System.Drawing.Point(17, 75)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(234, 144)
        Label20.TabIndex = 31
        Label20.Text = resources.GetString("Label20.Text")
        '
        'Label34
        '
        Label34.BackColor = System.Drawing.Color.Transparent
        Label34.Location = New System.Drawing.Point(17, 234)
        Label34.Name = "Label34"
        Label34.Size = New System.Drawing.Size(234, 53)
        Label34.TabIndex = 30
        Label34.Text = "Note: The first time you rip music, you are prompted to choose the format... choo" & _
            "se MP3.  If you are not prompted, change the format in Tools|Options."
        '
        'LargeImageListKids
        '
        Me.LargeImageListKids.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.LargeImageListKids.ImageSize = New System.Drawing.Size(75, 81)
        Me.LargeImageListKids.TransparentColor = System.Drawing.Color.Transparent
        '
        'LargeImageListApps
        '
        Me.LargeImageListApps.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.LargeImageListApps.ImageSize = New System.Drawing.Size(32, 32)
        Me.LargeImageListApps.TransparentColor = System.Drawing.Color.Empty
        '
        'btnWizard
        '
        Me.btnWizard.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnWizard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWizard.Location = New System.Drawing.Point(12, 8)
        Me.btnWizard.Name = "btnWizard"
        Me.btnWizard.Size = New System.Drawing.Size(120, 26)
        Me.btnWizard.TabIndex = 0
        Me.btnWizard.Text = "Setup Wizard..."
        Me.ToolTip_Wizardbtn.SetToolTip(Me.btnWizard, "Click here to walk through " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the setup of Peanut Butter" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Parental Control.")
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.Controls.Add(Me.btnExit)
        Me.Panel1.Controls.Add(Me.btnReturn2KidDesktop)
        Me.Panel1.Controls.Add(Me.btnWizard)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 495)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(790, 39)
        Me.Panel1.TabIndex = 1
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.SystemColors.Control
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.Location = New System.Drawing.Point(560, 8)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(68, 26)
        Me.btnExit.TabIndex = 1
        Me.btnExit.Text = "Quit"
        Me.btnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTipWindowsBtn.SetToolTip(Me.btnExit, "Click here to close " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Peanut Butter PC.")
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'btnReturn2KidDesktop
        '
        Me.btnReturn2KidDesktop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReturn2KidDesktop.AutoSize = True
        Me.btnReturn2KidDesktop.BackColor = System.Drawing.SystemColors.Control
        Me.btnReturn2KidDesktop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReturn2KidDesktop.Image = CType(resources.GetObject("btnReturn2KidDesktop.Image"), System.Drawing.Image)
        Me.btnReturn2KidDesktop.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnReturn2KidDesktop.Location = New System.Drawing.Point(650, 8)
        Me.btnReturn2KidDesktop.Name = "btnReturn2KidDesktop"
        Me.btnReturn2KidDesktop.Size = New System.Drawing.Size(133, 26)
        Me.btnReturn2KidDesktop.TabIndex = 0
        Me.btnReturn2KidDesktop.Text = "Enter the Backyard"
        Me.btnReturn2KidDesktop.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip_BackyardBtn.SetToolTip(Me.btnReturn2KidDesktop, "Click here to switch to the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "kid-friendly interface.")
        Me.btnReturn2KidDesktop.UseVisualStyleBackColor = False
        '
        'ilsIcons32
        '
        Me.ilsIcons32.ImageStream = CType(resources.GetObject("ilsIcons32.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilsIcons32.TransparentColor = System.Drawing.Color.Transparent
        Me.ilsIcons32.Images.SetKeyName(0, "Games32.png")
        Me.ilsIcons32.Images.SetKeyName(1, "Sites.png")
        Me.ilsIcons32.Images.SetKeyName(2, "Photos32.png")
        Me.ilsIcons32.Images.SetKeyName(3, "Music32.png")
        Me.ilsIcons32.Images.SetKeyName(4, "Video32.png")
        Me.ilsIcons32.Images.SetKeyName(5, "")
        Me.ilsIcons32.Images.SetKeyName(6, "")
        Me.ilsIcons32.Images.SetKeyName(7, "")
        '
        'pnlKids
        '
        Me.pnlKids.BackColor = System.Drawing.Color.White
        Me.pnlKids.Controls.Add(Me.ListViewKids)
        Me.pnlKids.Controls.Add(Me.btnEditKid)
        Me.pnlKids.Controls.Add(Me.btnRemoveKid)
        Me.pnlKids.Controls.Add(Me.btnAddKid)
        Me.pnlKids.Controls.Add(Me.Label2)
        Me.pnlKids.Controls.Add(Me.Label1)
        Me.pnlKids.Controls.Add(Me.picboxKids)
        Me.pnlKids.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlKids.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlKids.Location = New System.Drawing.Point(3, 3)
        Me.pnlKids.Name = "pnlKids"
        Me.pnlKids.Size = New System.Drawing.Size(776, 427)
        Me.pnlKids.TabIndex = 7
        '
        'ListViewKids
        '
        Me.ListViewKids.AutoArrange = False
        Me.ListViewKids.BackColor = System.Drawing.Color.White
        Me.ListViewKids.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListViewKids.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListViewKids.HideSelection = False
        Me.ListViewKids.LargeImageList = Me.LargeImageListKids
        Me.ListViewKids.Location = New System.Drawing.Point(92, 68)
        Me.ListViewKids.MultiSelect = False
        Me.ListViewKids.Name = "ListViewKids"
        Me.ListViewKids.Size = New System.Drawing.Size(637, 285)
        Me.ListViewKids.TabIndex = 25
        Me.ListViewKids.TileSize = New System.Drawing.Size(101, 108)
        Me.ListViewKids.UseCompatibleStateImageBehavior = False
        '
        'btnEditKid
        '
        Me.btnEditKid.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditKid.Enabled = False
        Me.btnEditKid.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEditKid.Location = New System.Drawing.Point(132, 392)
        Me.btnEditKid.Name = "btnEditKid"
        Me.btnEditKid.Size = New System.Drawing.Size(93, 24)
        Me.btnEditKid.TabIndex = 18
        Me.btnEditKid.Text = "Kid Options..."
        '
        'btnRemoveKid
        '
        Me.btnRemoveKid.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemoveKid.Enabled = False
        Me.btnRemoveKid.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRemoveKid.Location = New System.Drawing.Point(233, 392)
        Me.btnRemoveKid.Name = "btnRemoveKid"
        Me.btnRemoveKid.Size = New System.Drawing.Size(78, 24)
        Me.btnRemoveKid.TabIndex = 17
        Me.btnRemoveKid.Text = "Remove Kid"
        '
        'btnAddKid
        '
        Me.btnAddKid.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddKid.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddKid.Location = New System.Drawing.Point(45, 392)
        Me.btnAddKid.Name = "btnAddKid"
        Me.btnAddKid.Size = New System.Drawing.Size(80, 24)
        Me.btnAddKid.TabIndex = 16
        Me.btnAddKid.Text = "Add Kid..."
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(115, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(636, 28)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Use the buttons below to add or remove children.  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The ""Kid Options..."" b" & _
            "utton enables you to specify what programs and websites each child should can acc" & _
            "ess with your permission."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial Black", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(10, -10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 52)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Kids"
        '
        'picboxKids
        '
        Me.picboxKids.Cursor = System.Windows.Forms.Cursors.Default
        Me.picboxKids.Image = My.Resources.Resources.FrameTan
        Me.picboxKids.Location = New System.Drawing.Point(19, 44)
        Me.picboxKids.Name = "picboxKids"
        Me.picboxKids.Size = New System.Drawing.Size(744, 342)
        Me.picboxKids.TabIndex = 23
        Me.picboxKids.TabStop = False
        '
        'pnlApps
        '
        Me.pnlApps.BackColor = System.Drawing.Color.White
        Me.pnlApps.Controls.Add(Me.Panel6)
        Me.pnlApps.Controls.Add(Me.btnRenameApp)
        Me.pnlApps.Controls.Add(Me.btnChangeIcon)
        Me.pnlApps.Controls.Add(Me.Label5)
        Me.pnlApps.Controls.Add(Me.btnBrowseApps)
        Me.pnlApps.Controls.Add(Me.btnRemoveApp)
        Me.pnlApps.Controls.Add(Me.ListViewApps)
        Me.pnlApps.Controls.Add(Me.btnAdd)
        Me.pnlApps.Controls.Add(Me.Label6)
        Me.pnlApps.Controls.Add(Me.picboxApps)
        Me.pnlApps.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.pnlApps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlApps.Location = New System.Drawing.Point(3, 3)
        Me.pnlApps.Name = "pnlApps"
        Me.pnlApps.Size = New System.Drawing.Size(776, 427)
        Me.pnlApps.TabIndex = 10
        '
        'Panel6
        '
        Me.Panel6.BackgroundImage = CType(resources.GetObject("Panel6.BackgroundImage"), System.Drawing.Image)
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel6.Controls.Add(Me.LinkShareware)
        Me.Panel6.Controls.Add(Me.LinkRetailSoftware)
        Me.Panel6.Controls.Add(Me.Label27)
        Me.Panel6.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Panel6.Location = New System.Drawing.Point(522, 62)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(225, 285)
        Me.Panel6.TabIndex = 22
        '
        'LinkShareware
        '
        Me.LinkShareware.AutoSize = True
        Me.LinkShareware.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkShareware.Location = New System.Drawing.Point(54, 143)
        Me.LinkShareware.Name = "LinkShareware"
        Me.LinkShareware.Size = New System.Drawing.Size(128, 16)
        Me.LinkShareware.TabIndex = 34
        Me.LinkShareware.TabStop = True
        Me.LinkShareware.Text = "Shareware Software"
        '
        'LinkRetailSoftware
        '
        Me.LinkRetailSoftware.AutoSize = True
        Me.LinkRetailSoftware.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkRetailSoftware.Location = New System.Drawing.Point(54, 121)
        Me.LinkRetailSoftware.Name = "LinkRetailSoftware"
        Me.LinkRetailSoftware.Size = New System.Drawing.Size(98, 16)
        Me.LinkRetailSoftware.TabIndex = 33
        Me.LinkRetailSoftware.TabStop = True
        Me.LinkRetailSoftware.Text = "Retail Software"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(9, 78)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(194, 26)
        Me.Label27.TabIndex = 32
        Me.Label27.Text = "Find Childrens Software Categorized by " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Age and Grade Level...  "
        '
        'btnRenameApp
        '
        Me.btnRenameApp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRenameApp.Enabled = False
        Me.btnRenameApp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRenameApp.Location = New System.Drawing.Point(397, 392)
        Me.btnRenameApp.Name = "btnRenameApp"
        Me.btnRenameApp.Size = New System.Drawing.Size(106, 24)
        Me.btnRenameApp.TabIndex = 17
        Me.btnRenameApp.Text = "Rename Program..."
        '
        'btnChangeIcon
        '
        Me.btnChangeIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChangeIcon.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChangeIcon.Location = New System.Drawing.Point(260, 392)
        Me.btnChangeIcon.Name = "btnChangeIcon"
        Me.btnChangeIcon.Size = New System.Drawing.Size(131, 24)
        Me.btnChangeIcon.TabIndex = 15
        Me.btnChangeIcon.Text = "Change Program Icon..."
        Me.btnChangeIcon.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(217, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(544, 19)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Pick from the Start Menu or manually browse the computer for programs you would l" & _
            "ike the kids to access."
        '
        'btnBrowseApps
        '
        Me.btnBrowseApps.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowseApps.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrowseApps.Location = New System.Drawing.Point(179, 392)
        Me.btnBrowseApps.Name = "btnBrowseApps"
        Me.btnBrowseApps.Size = New System.Drawing.Size(74, 24)
        Me.btnBrowseApps.TabIndex = 13
        Me.btnBrowseApps.Text = "Browse..."
        '
        'btnRemoveApp
        '
        Me.btnRemoveApp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemoveApp.Enabled = False
        Me.btnRemoveApp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRemoveApp.Location = New System.Drawing.Point(510, 392)
        Me.btnRemoveApp.Name = "btnRemoveApp"
        Me.btnRemoveApp.Size = New System.Drawing.Size(105, 24)
        Me.btnRemoveApp.TabIndex = 12
        Me.btnRemoveApp.Text = "Remove Program"
        '
        'ListViewApps
        '
        Me.ListViewApps.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListViewApps.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListViewApps.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListViewApps.HideSelection = False
        Me.ListViewApps.LargeImageList = Me.LargeImageListApps
        Me.ListViewApps.Location = New System.Drawing.Point(48, 68)
        Me.ListViewApps.MultiSelect = False
        Me.ListViewApps.Name = "ListViewApps"
        Me.ListViewApps.Size = New System.Drawing.Size(414, 285)
        Me.ListViewApps.TabIndex = 11
        Me.ListViewApps.UseCompatibleStateImageBehavior = False
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(45, 392)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(128, 24)
        Me.btnAdd.TabIndex = 10
        Me.btnAdd.Text = "Add From Start Menu..."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial Black", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(10, -10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(217, 52)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Programs"
        '
        'picboxApps
        '
        Me.picboxApps.Image = My.Resources.Resources.FrameTanThin
        Me.picboxApps.Location = New System.Drawing.Point(19, 44)
        Me.picboxApps.Name = "picboxApps"
        Me.picboxApps.Size = New System.Drawing.Size(471, 342)
        Me.picboxApps.TabIndex = 21
        Me.picboxApps.TabStop = False
        '
        'pnlStartUpShutDown
        '
        Me.pnlStartUpShutDown.BackColor = System.Drawing.Color.White
        Me.pnlStartUpShutDown.BackgroundImage = CType(resources.GetObject("pnlStartUpShutDown.BackgroundImage"), System.Drawing.Image)
        Me.pnlStartUpShutDown.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlStartUpShutDown.Controls.Add(Me.Label8)
        Me.pnlStartUpShutDown.Controls.Add(Me.Panel3)
        Me.pnlStartUpShutDown.Controls.Add(Me.Panel2)
        Me.pnlStartUpShutDown.Controls.Add(Me.Panel5)
        Me.pnlStartUpShutDown.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlStartUpShutDown.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlStartUpShutDown.Location = New System.Drawing.Point(3, 3)
        Me.pnlStartUpShutDown.Name = "pnlStartUpShutDown"
        Me.pnlStartUpShutDown.Size = New System.Drawing.Size(776, 427)
        Me.pnlStartUpShutDown.TabIndex = 12
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial Black", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(5, -10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(180, 52)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Options"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.BackgroundImage = My.Resources.Resources.Password48
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel3.Controls.Add(Me.tbPassword)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.radioPasswordOff)
        Me.Panel3.Controls.Add(Me.radioPasswordOn)
        Me.Panel3.Location = New System.Drawing.Point(286, 45)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(459, 81)
        Me.Panel3.TabIndex = 22
        '
        'tbPassword
        '
        Me.tbPassword.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPassword.Location = New System.Drawing.Point(173, 57)
        Me.tbPassword.Name = "tbPassword"
        Me.tbPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbPassword.Size = New System.Drawing.Size(235, 20)
        Me.tbPassword.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(58, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(392, 26)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Although the key combination to access the desktop would be difficult to stumble " & _
            "across, you may opt to add another layer of protection by using a password."
        '
        'radioPasswordOff
        '
        Me.radioPasswordOff.BackColor = System.Drawing.Color.Transparent
        Me.radioPasswordOff.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioPasswordOff.Location = New System.Drawing.Point(58, 33)
        Me.radioPasswordOff.Name = "radioPasswordOff"
        Me.radioPasswordOff.Size = New System.Drawing.Size(136, 24)
        Me.radioPasswordOff.TabIndex = 10
        Me.radioPasswordOff.Text = "Do not use a Password"
        Me.radioPasswordOff.UseVisualStyleBackColor = False
        '
        'radioPasswordOn
        '
        Me.radioPasswordOn.BackColor = System.Drawing.Color.Transparent
        Me.radioPasswordOn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioPasswordOn.Location = New System.Drawing.Point(58, 54)
        Me.radioPasswordOn.Name = "radioPasswordOn"
        Me.radioPasswordOn.Size = New System.Drawing.Size(128, 24)
        Me.radioPasswordOn.TabIndex = 9
        Me.radioPasswordOn.Text = "Require a Password"
        Me.radioPasswordOn.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BackgroundImage = My.Resources.Resources._Interface
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel2.Controls.Add(Me.chkTouchScreen)
        Me.Panel2.Controls.Add(Me.radioClassicMode)
        Me.Panel2.Controls.Add(Me.radioFlashMode)
        Me.Panel2.Controls.Add(Me.grpFlash)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Location = New System.Drawing.Point(27, 46)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(240, 369)
        Me.Panel2.TabIndex = 21
        '
        'chkTouchScreen
        '
        Me.chkTouchScreen.AutoSize = True
        Me.chkTouchScreen.Location = New System.Drawing.Point(9, 349)
        Me.chkTouchScreen.Name = "chkTouchScreen"
        Me.chkTouchScreen.Size = New System.Drawing.Size(217, 17)
        Me.chkTouchScreen.TabIndex = 22
        Me.chkTouchScreen.Text = "Hide Pointer (for use with touch screens)"
        Me.chkTouchScreen.UseVisualStyleBackColor = True
        '
        'radioClassicMode
        '
        Me.radioClassicMode.AutoSize = True
        Me.radioClassicMode.Location = New System.Drawing.Point(9, 57)
        Me.radioClassicMode.Name = "radioClassicMode"
        Me.radioClassicMode.Size = New System.Drawing.Size(138, 17)
        Me.radioClassicMode.TabIndex = 1
        Me.radioClassicMode.TabStop = True
        Me.radioClassicMode.Text = "Classic -- Static desktop"
        Me.radioClassicMode.UseVisualStyleBackColor = True
        '
        'radioFlashMode
        '
        Me.radioFlashMode.AutoSize = True
        Me.radioFlashMode.Location = New System.Drawing.Point(9, 80)
        Me.radioFlashMode.Name = "radioFlashMode"
        Me.radioFlashMode.Size = New System.Drawing.Size(222, 17)
        Me.radioFlashMode.TabIndex = 0
        Me.radioFlashMode.TabStop = True
        Me.radioFlashMode.Text = "Interactive -- Animation, music, video, etc."
        Me.radioFlashMode.UseVisualStyleBackColor = True
        '
        'grpFlash
        '
        Me.grpFlash.Controls.Add(Me.Label11)
        Me.grpFlash.Controls.Add(Me.Label10)
        Me.grpFlash.Controls.Add(Me.picPreviewFlashIcon)
        Me.grpFlash.Controls.Add(Me.TrackBar)
        Me.grpFlash.Location = New System.Drawing.Point(22, 103)
        Me.grpFlash.Name = "grpFlash"
        Me.grpFlash.Size = New System.Drawing.Size(203, 237)
        Me.grpFlash.TabIndex = 20
        Me.grpFlash.TabStop = False
        Me.grpFlash.Text = "Animated Icon Size"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(144, 221)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(57, 13)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "LARGEST"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(1, 221)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 13)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "SMALLEST"
        '
        'picPreviewFlashIcon
        '
        Me.picPreviewFlashIcon.Location = New System.Drawing.Point(20, 23)
        Me.picPreviewFlashIcon.Name = "picPreviewFlashIcon"
        Me.picPreviewFlashIcon.Size = New System.Drawing.Size(164, 164)
        Me.picPreviewFlashIcon.TabIndex = 20
        Me.picPreviewFlashIcon.TabStop = False
        '
        'TrackBar
        '
        Me.TrackBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TrackBar.LargeChange = 1
        Me.TrackBar.Location = New System.Drawing.Point(20, 189)
        Me.TrackBar.Maximum = 4
        Me.TrackBar.Minimum = 1
        Me.TrackBar.Name = "TrackBar"
        Me.TrackBar.Size = New System.Drawing.Size(164, 45)
        Me.TrackBar.TabIndex = 19
        Me.TrackBar.TabStop = False
        Me.TrackBar.Value = 1
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(50, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(187, 33)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Select the interface best suited for your children or computer's capability.  "
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.BackgroundImage = My.Resources.Resources.power
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel5.Controls.Add(Me.Label12)
        Me.Panel5.Controls.Add(Me.radioAdvanced)
        Me.Panel5.Controls.Add(Me.radioPrimarilyAdult)
        Me.Panel5.Controls.Add(Me.grpShutDown)
        Me.Panel5.Controls.Add(Me.radioPrimarilyKid)
        Me.Panel5.Controls.Add(Me.grpStartUp)
        Me.Panel5.Location = New System.Drawing.Point(286, 137)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(459, 281)
        Me.Panel5.TabIndex = 16
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(54, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(392, 26)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "The degree of childproofing required depends on the primary use of this computer." & _
            " Please specify the primary user of this computer..."
        '
        'radioAdvanced
        '
        Me.radioAdvanced.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioAdvanced.Location = New System.Drawing.Point(57, 74)
        Me.radioAdvanced.Name = "radioAdvanced"
        Me.radioAdvanced.Size = New System.Drawing.Size(144, 16)
        Me.radioAdvanced.TabIndex = 2
        Me.radioAdvanced.Text = "Advanced Configuration"
        '
        'radioPrimarilyAdult
        '
        Me.radioPrimarilyAdult.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioPrimarilyAdult.Location = New System.Drawing.Point(57, 52)
        Me.radioPrimarilyAdult.Name = "radioPrimarilyAdult"
        Me.radioPrimarilyAdult.Size = New System.Drawing.Size(360, 24)
        Me.radioPrimarilyAdult.TabIndex = 1
        Me.radioPrimarilyAdult.Text = "Parent  --  Manual start of program with parent required to exit"
        '
        'grpShutDown
        '
        Me.grpShutDown.Controls.Add(Me.RadioHibernate)
        Me.grpShutDown.Controls.Add(Me.radioNoExit)
        Me.grpShutDown.Controls.Add(Me.radioExit2Win)
        Me.grpShutDown.Controls.Add(Me.radioShutDown)
        Me.grpShutDown.Location = New System.Drawing.Point(93, 188)
        Me.grpShutDown.Name = "grpShutDown"
        Me.grpShutDown.Size = New System.Drawing.Size(360, 87)
        Me.grpShutDown.TabIndex = 18
        Me.grpShutDown.TabStop = False
        Me.grpShutDown.Text = "Shutdown Options"
        '
        'RadioHibernate
        '
        Me.RadioHibernate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RadioHibernate.Location = New System.Drawing.Point(13, 15)
        Me.RadioHibernate.Name = "RadioHibernate"
        Me.RadioHibernate.Size = New System.Drawing.Size(160, 16)
        Me.RadioHibernate.TabIndex = 3
        Me.RadioHibernate.Text = "Hibernate computer on exit"
        '
        'radioNoExit
        '
        Me.radioNoExit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioNoExit.Location = New System.Drawing.Point(13, 33)
        Me.radioNoExit.Name = "radioNoExit"
        Me.radioNoExit.Size = New System.Drawing.Size(160, 16)
        Me.radioNoExit.TabIndex = 2
        Me.radioNoExit.Text = "Prevent exiting"
        '
        'radioExit2Win
        '
        Me.radioExit2Win.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioExit2Win.Location = New System.Drawing.Point(13, 51)
        Me.radioExit2Win.Name = "radioExit2Win"
        Me.radioExit2Win.Size = New System.Drawing.Size(168, 16)
        Me.radioExit2Win.TabIndex = 1
        Me.radioExit2Win.Text = "Exit to Windows"
        '
        'radioShutDown
        '
        Me.radioShutDown.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioShutDown.Location = New System.Drawing.Point(13, 69)
        Me.radioShutDown.Name = "radioShutDown"
        Me.radioShutDown.Size = New System.Drawing.Size(160, 16)
        Me.radioShutDown.TabIndex = 0
        Me.radioShutDown.Text = "Shutdown computer on exit"
        '
        'radioPrimarilyKid
        '
        Me.radioPrimarilyKid.Checked = True
        Me.radioPrimarilyKid.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioPrimarilyKid.Location = New System.Drawing.Point(57, 38)
        Me.radioPrimarilyKid.Name = "radioPrimarilyKid"
        Me.radioPrimarilyKid.Size = New System.Drawing.Size(360, 16)
        Me.radioPrimarilyKid.TabIndex = 0
        Me.radioPrimarilyKid.TabStop = True
        Me.radioPrimarilyKid.Text = "Child  --  Starts program on boot and allows child to hibernate computer"
        '
        'grpStartUp
        '
        Me.grpStartUp.Controls.Add(Me.radioManual)
        Me.grpStartUp.Controls.Add(Me.tboxWinPassword)
        Me.grpStartUp.Controls.Add(Me.checkAutoLogin)
        Me.grpStartUp.Controls.Add(Me.radioBoot)
        Me.grpStartUp.Controls.Add(Me.checkDisableRun)
        Me.grpStartUp.Location = New System.Drawing.Point(93, 90)
        Me.grpStartUp.Name = "grpStartUp"
        Me.grpStartUp.Size = New System.Drawing.Size(360, 95)
        Me.grpStartUp.TabIndex = 17
        Me.grpStartUp.TabStop = False
        Me.grpStartUp.Text = "Startup Options"
        '
        'radioManual
        '
        Me.radioManual.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioManual.Location = New System.Drawing.Point(13, 16)
        Me.radioManual.Name = "radioManual"
        Me.radioManual.Size = New System.Drawing.Size(184, 16)
        Me.radioManual.TabIndex = 2
        Me.radioManual.Text = "Start manually from Windows"
        '
        'tboxWinPassword
        '
        Me.tboxWinPassword.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tboxWinPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tboxWinPassword.Location = New System.Drawing.Point(213, 69)
        Me.tboxWinPassword.Name = "tboxWinPassword"
        Me.tboxWinPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tboxWinPassword.Size = New System.Drawing.Size(140, 20)
        Me.tboxWinPassword.TabIndex = 4
        '
        'checkAutoLogin
        '
        Me.checkAutoLogin.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.checkAutoLogin.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.checkAutoLogin.Location = New System.Drawing.Point(36, 74)
        Me.checkAutoLogin.Name = "checkAutoLogin"
        Me.checkAutoLogin.Size = New System.Drawing.Size(288, 16)
        Me.checkAutoLogin.TabIndex = 3
        Me.checkAutoLogin.Text = "AutoLogin -- Windows Password:"
        Me.checkAutoLogin.UseVisualStyleBackColor = False
        '
        'radioBoot
        '
        Me.radioBoot.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioBoot.Location = New System.Drawing.Point(13, 29)
        Me.radioBoot.Name = "radioBoot"
        Me.radioBoot.Size = New System.Drawing.Size(192, 24)
        Me.radioBoot.TabIndex = 1
        Me.radioBoot.Text = "Start when computer is turned on"
        '
        'checkDisableRun
        '
        Me.checkDisableRun.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.checkDisableRun.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.checkDisableRun.Location = New System.Drawing.Point(36, 52)
        Me.checkDisableRun.Name = "checkDisableRun"
        Me.checkDisableRun.Size = New System.Drawing.Size(208, 16)
        Me.checkDisableRun.TabIndex = 0
        Me.checkDisableRun.Text = "Disable all other startup programs"
        Me.checkDisableRun.UseVisualStyleBackColor = False
        '
        'ToolTip_BackyardBtn
        '
        Me.ToolTip_BackyardBtn.IsBalloon = True
        Me.ToolTip_BackyardBtn.ShowAlways = True
        Me.ToolTip_BackyardBtn.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip_BackyardBtn.ToolTipTitle = "Kid Interface"
        '
        'ToolTip_Wizardbtn
        '
        Me.ToolTip_Wizardbtn.IsBalloon = True
        Me.ToolTip_Wizardbtn.ShowAlways = True
        Me.ToolTip_Wizardbtn.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip_Wizardbtn.ToolTipTitle = "Step-by-Step Setup"
        '
        'ToolTipWindowsBtn
        '
        Me.ToolTipWindowsBtn.IsBalloon = True
        Me.ToolTipWindowsBtn.ShowAlways = True
        Me.ToolTipWindowsBtn.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTipWindowsBtn.ToolTipTitle = "Quit This Program"
        '
        'LargeImageListSites
        '
        Me.LargeImageListSites.ImageStream = CType(resources.GetObject("LargeImageListSites.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.LargeImageListSites.TransparentColor = System.Drawing.Color.Empty
        Me.LargeImageListSites.Images.SetKeyName(0, "tn.jpg")
        '
        'pnlWebsites
        '
        Me.pnlWebsites.BackColor = System.Drawing.Color.White
        Me.pnlWebsites.Controls.Add(Me.Panel8)
        Me.pnlWebsites.Controls.Add(Me.btnSiteOptions)
        Me.pnlWebsites.Controls.Add(Me.btnRemoveSite)
        Me.pnlWebsites.Controls.Add(Me.Label3)
        Me.pnlWebsites.Controls.Add(Me.btnBrowseSites)
        Me.pnlWebsites.Controls.Add(Me.ListViewSites)
        Me.pnlWebsites.Controls.Add(Me.btnAddFromFavorites)
        Me.pnlWebsites.Controls.Add(Me.Label7)
        Me.pnlWebsites.Controls.Add(Me.picboxSites)
        Me.pnlWebsites.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlWebsites.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlWebsites.Location = New System.Drawing.Point(3, 3)
        Me.pnlWebsites.Name = "pnlWebsites"
        Me.pnlWebsites.Size = New System.Drawing.Size(776, 427)
        Me.pnlWebsites.TabIndex = 17
        '
        'Panel8
        '
        Me.Panel8.BackgroundImage = CType(resources.GetObject("Panel8.BackgroundImage"), System.Drawing.Image)
        Me.Panel8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel8.Controls.Add(Me.LinkWebSiteDirectory)
        Me.Panel8.Controls.Add(Me.Label32)
        Me.Panel8.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Panel8.Location = New System.Drawing.Point(522, 62)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(225, 285)
        Me.Panel8.TabIndex = 23
        '
        'LinkWebSiteDirectory
        '
        Me.LinkWebSiteDirectory.AutoSize = True
        Me.LinkWebSiteDirectory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkWebSiteDirectory.Location = New System.Drawing.Point(9, 196)
        Me.LinkWebSiteDirectory.Name = "LinkWebSiteDirectory"
        Me.LinkWebSiteDirectory.Size = New System.Drawing.Size(168, 16)
        Me.LinkWebSiteDirectory.TabIndex = 34
        Me.LinkWebSiteDirectory.TabStop = True
        Me.LinkWebSiteDirectory.Text = "Find web sites for your kids"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(9, 78)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(194, 104)
        Me.Label32.TabIndex = 32
        Me.Label32.Text = resources.GetString("Label32.Text")
        '
        'btnSiteOptions
        '
        Me.btnSiteOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSiteOptions.Enabled = False
        Me.btnSiteOptions.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSiteOptions.Location = New System.Drawing.Point(267, 392)
        Me.btnSiteOptions.Name = "btnSiteOptions"
        Me.btnSiteOptions.Size = New System.Drawing.Size(80, 24)
        Me.btnSiteOptions.TabIndex = 16
        Me.btnSiteOptions.Text = "Site Options..."
        '
        'btnRemoveSite
        '
        Me.btnRemoveSite.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemoveSite.Enabled = False
        Me.btnRemoveSite.Location = New System.Drawing.Point(353, 392)
        Me.btnRemoveSite.Name = "btnRemoveSite"
        Me.btnRemoveSite.Size = New System.Drawing.Size(82, 24)
        Me.btnRemoveSite.TabIndex = 15
        Me.btnRemoveSite.Text = "Remove Site"
        Me.btnRemoveSite.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(225, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(522, 19)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Pick from Favorites or manually browse for websites you would like the kids to ac" & _
            "cess."
        '
        'btnBrowseSites
        '
        Me.btnBrowseSites.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowseSites.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrowseSites.Location = New System.Drawing.Point(169, 392)
        Me.btnBrowseSites.Name = "btnBrowseSites"
        Me.btnBrowseSites.Size = New System.Drawing.Size(93, 24)
        Me.btnBrowseSites.TabIndex = 13
        Me.btnBrowseSites.Text = "Add Manually..."
        '
        'ListViewSites
        '
        Me.ListViewSites.BackColor = System.Drawing.Color.White
        Me.ListViewSites.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListViewSites.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListViewSites.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListViewSites.HideSelection = False
        Me.ListViewSites.LargeImageList = Me.LargeImageListSites
        Me.ListViewSites.Location = New System.Drawing.Point(48, 68)
        Me.ListViewSites.MultiSelect = False
        Me.ListViewSites.Name = "ListViewSites"
        Me.ListViewSites.Size = New System.Drawing.Size(414, 285)
        Me.ListViewSites.TabIndex = 11
        Me.ListViewSites.UseCompatibleStateImageBehavior = False
        '
        'btnAddFromFavorites
        '
        Me.btnAddFromFavorites.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddFromFavorites.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddFromFavorites.Location = New System.Drawing.Point(45, 392)
        Me.btnAddFromFavorites.Name = "btnAddFromFavorites"
        Me.btnAddFromFavorites.Size = New System.Drawing.Size(118, 24)
        Me.btnAddFromFavorites.TabIndex = 10
        Me.btnAddFromFavorites.Text = "Add From Favorites..."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial Black", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(10, -10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(225, 52)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Web Sites"
        '
        'picboxSites
        '
        Me.picboxSites.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.picboxSites.Image = My.Resources.Resources.FrameTanThin
        Me.picboxSites.Location = New System.Drawing.Point(19, 44)
        Me.picboxSites.Name = "picboxSites"
        Me.picboxSites.Size = New System.Drawing.Size(471, 342)
        Me.picboxSites.TabIndex = 22
        Me.picboxSites.TabStop = False
        '
        'ToolTip_About
        '
        Me.ToolTip_About.IsBalloon = True
        Me.ToolTip_About.ShowAlways = True
        Me.ToolTip_About.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip_About.ToolTipTitle = "Installation Info"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Peanut Butter PC"
        '
        'ilsIcons48
        '
        Me.ilsIcons48.ImageStream = CType(resources.GetObject("ilsIcons48.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilsIcons48.TransparentColor = System.Drawing.Color.Transparent
        Me.ilsIcons48.Images.SetKeyName(0, "Games48.png")
        Me.ilsIcons48.Images.SetKeyName(1, "Sites48.png")
        Me.ilsIcons48.Images.SetKeyName(2, "Photos48.png")
        Me.ilsIcons48.Images.SetKeyName(3, "Music48.png")
        Me.ilsIcons48.Images.SetKeyName(4, "Video48.png")
        Me.ilsIcons48.Images.SetKeyName(5, "Kids.png")
        Me.ilsIcons48.Images.SetKeyName(6, "Password48.png")
        Me.ilsIcons48.Images.SetKeyName(7, "Settings48.png")
        Me.ilsIcons48.Images.SetKeyName(8, "about48.png")
        '
        'TabControl
        '
        Me.TabControl.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl.Controls.Add(Me.TabPageKids)
        Me.TabControl.Controls.Add(Me.TabPageGames)
        Me.TabControl.Controls.Add(Me.TabPageSites)
        Me.TabControl.Controls.Add(Me.TabPagePhotos)
        Me.TabControl.Controls.Add(Me.TabPageMusic)
        Me.TabControl.Controls.Add(Me.TabPageVideo)
        Me.TabControl.Controls.Add(Me.TabPageOptions)
        Me.TabControl.Controls.Add(Me.TabPageAbout)
        Me.TabControl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.ImageList = Me.ilsIcons48
        Me.TabControl.Location = New System.Drawing.Point(0, 0)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.ShowToolTips = True
        Me.TabControl.Size = New System.Drawing.Size(790, 495)
        Me.TabControl.TabIndex = 18
        Me.ToolTip_Sites.SetToolTip(Me.TabControl, "Download libraries of sites for specific ages or grade levels")
        '
        'TabPageKids
        '
        Me.TabPageKids.BackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.TabPageKids.Controls.Add(Me.pnlKids)
        Me.TabPageKids.ImageIndex = 5
        Me.TabPageKids.Location = New System.Drawing.Point(4, 58)
        Me.TabPageKids.Name = "TabPageKids"
        Me.TabPageKids.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageKids.Size = New System.Drawing.Size(782, 433)
        Me.TabPageKids.TabIndex = 3
        Me.TabPageKids.Text = "Kids"
        Me.TabPageKids.ToolTipText = "Kid"
        Me.TabPageKids.UseVisualStyleBackColor = True
        '
        'TabPageGames
        '
        Me.TabPageGames.BackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.TabPageGames.Controls.Add(Me.pnlApps)
        Me.TabPageGames.ImageIndex = 0
        Me.TabPageGames.Location = New System.Drawing.Point(4, 58)
        Me.TabPageGames.Name = "TabPageGames"
        Me.TabPageGames.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageGames.Size = New System.Drawing.Size(782, 433)
        Me.TabPageGames.TabIndex = 2
        Me.TabPageGames.Text = "Programs"
        Me.TabPageGames.UseVisualStyleBackColor = True
        '
        'TabPageSites
        '
        Me.TabPageSites.BackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.TabPageSites.Controls.Add(Me.pnlWebsites)
        Me.TabPageSites.ImageIndex = 1
        Me.TabPageSites.Location = New System.Drawing.Point(4, 58)
        Me.TabPageSites.Name = "TabPageSites"
        Me.TabPageSites.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageSites.Size = New System.Drawing.Size(782, 433)
        Me.TabPageSites.TabIndex = 0
        Me.TabPageSites.Text = "Sites"
        Me.TabPageSites.UseVisualStyleBackColor = True
        '
        'TabPagePhotos
        '
        Me.TabPagePhotos.BackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.TabPagePhotos.Controls.Add(Me.pnlPhotos)
        Me.TabPagePhotos.ImageIndex = 2
        Me.TabPagePhotos.Location = New System.Drawing.Point(4, 58)
        Me.TabPagePhotos.Name = "TabPagePhotos"
        Me.TabPagePhotos.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPagePhotos.Size = New System.Drawing.Size(782, 433)
        Me.TabPagePhotos.TabIndex = 6
        Me.TabPagePhotos.Text = "Photos"
        Me.TabPagePhotos.UseVisualStyleBackColor = True
        '
        'pnlPhotos
        '
        Me.pnlPhotos.BackColor = System.Drawing.Color.White
        Me.pnlPhotos.Controls.Add(Me.btnPhotosRefreshFolders)
        Me.pnlPhotos.Controls.Add(Me.btnPhotoEnableAll)
        Me.pnlPhotos.Controls.Add(Me.btnPhotosDisableAll)
        Me.pnlPhotos.Controls.Add(Me.pnlPhotoPicker)
        Me.pnlPhotos.Controls.Add(Me.LinkLabelEnableFlash1)
        Me.pnlPhotos.Controls.Add(Me.Label14)
        Me.pnlPhotos.Controls.Add(Me.Label22)
        Me.pnlPhotos.Controls.Add(Me.Label13)
        Me.pnlPhotos.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlPhotos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPhotos.Location = New System.Drawing.Point(3, 3)
        Me.pnlPhotos.Name = "pnlPhotos"
        Me.pnlPhotos.Size = New System.Drawing.Size(776, 427)
        Me.pnlPhotos.TabIndex = 24
        '
        'btnPhotosRefreshFolders
        '
        Me.btnPhotosRefreshFolders.Location = New System.Drawing.Point(221, 392)
        Me.btnPhotosRefreshFolders.Name = "btnPhotosRefreshFolders"
        Me.btnPhotosRefreshFolders.Size = New System.Drawing.Size(101, 23)
        Me.btnPhotosRefreshFolders.TabIndex = 26
        Me.btnPhotosRefreshFolders.Text = "Refresh Folders"
        Me.btnPhotosRefreshFolders.UseVisualStyleBackColor = True
        '
        'btnPhotoEnableAll
        '
        Me.btnPhotoEnableAll.Location = New System.Drawing.Point(45, 392)
        Me.btnPhotoEnableAll.Name = "btnPhotoEnableAll"
        Me.btnPhotoEnableAll.Size = New System.Drawing.Size(75, 23)
        Me.btnPhotoEnableAll.TabIndex = 16
        Me.btnPhotoEnableAll.Text = "Select All"
        Me.btnPhotoEnableAll.UseVisualStyleBackColor = True
        '
        'btnPhotosDisableAll
        '
        Me.btnPhotosDisableAll.Location = New System.Drawing.Point(132, 392)
        Me.btnPhotosDisableAll.Name = "btnPhotosDisableAll"
        Me.btnPhotosDisableAll.Size = New System.Drawing.Size(75, 23)
        Me.btnPhotosDisableAll.TabIndex = 17
        Me.btnPhotosDisableAll.Text = "Unselect All"
        Me.btnPhotosDisableAll.UseVisualStyleBackColor = True
        '
        'pnlPhotoPicker
        '
        Me.pnlPhotoPicker.BackColor = System.Drawing.Color.White
        Me.pnlPhotoPicker.BackgroundImage = My.Resources.Resources.FrameBlue
        Me.pnlPhotoPicker.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlPhotoPicker.Controls.Add(Me.Panel10)
        Me.pnlPhotoPicker.Controls.Add(Me.treePhotoFolders)
        Me.pnlPhotoPicker.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlPhotoPicker.Location = New System.Drawing.Point(19, 45)
        Me.pnlPhotoPicker.Name = "pnlPhotoPicker"
        Me.pnlPhotoPicker.Size = New System.Drawing.Size(740, 341)
        Me.pnlPhotoPicker.TabIndex = 23
        '
        'Panel10
        '
        Me.Panel10.BackgroundImage = CType(resources.GetObject("Panel10.BackgroundImage"), System.Drawing.Image)
        Me.Panel10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel10.Controls.Add(Me.LinkLabel4)
        Me.Panel10.Controls.Add(Me.Label33)
        Me.Panel10.Controls.Add(Me.Label19)
        Me.Panel10.Location = New System.Drawing.Point(452, 18)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(268, 303)
        Me.Panel10.TabIndex = 17
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel4.Location = New System.Drawing.Point(83, 190)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(118, 16)
        Me.LinkLabel4.TabIndex = 28
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "find pictures online"
        Me.ToolTip_Photos.SetToolTip(Me.LinkLabel4, "Locate kid-appropriate pictures online")
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(17, 234)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(232, 53)
        Me.Label33.TabIndex = 15
        Me.Label33.Text = "Note: Camera software often uploads new pictures into new folders.  Peanut Butter" & _
            " PC will not automatically use pictures in these new folders... even if the pare" & _
            "nt folder is selected."
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(17, 75)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(232, 138)
        Me.Label19.TabIndex = 14
        Me.Label19.Text = resources.GetString("Label19.Text")
        '
        'treePhotoFolders
        '
        Me.treePhotoFolders.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.treePhotoFolders.CheckBoxes = True
        Me.treePhotoFolders.Cursor = System.Windows.Forms.Cursors.Default
        Me.treePhotoFolders.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.treePhotoFolders.Location = New System.Drawing.Point(32, 27)
        Me.treePhotoFolders.Name = "treePhotoFolders"
        Me.treePhotoFolders.Size = New System.Drawing.Size(366, 278)
        Me.treePhotoFolders.TabIndex = 15
        '
        'LinkLabelEnableFlash1
        '
        Me.LinkLabelEnableFlash1.AutoSize = True
        Me.LinkLabelEnableFlash1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabelEnableFlash1.Location = New System.Drawing.Point(271, 229)
        Me.LinkLabelEnableFlash1.Name = "LinkLabelEnableFlash1"
        Me.LinkLabelEnableFlash1.Size = New System.Drawing.Size(228, 16)
        Me.LinkLabelEnableFlash1.TabIndex = 25
        Me.LinkLabelEnableFlash1.TabStop = True
        Me.LinkLabelEnableFlash1.Text = "Click here to enable Interactive Mode"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Arial Black", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(10, -10)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(280, 52)
        Me.Label14.TabIndex = 22
        Me.Label14.Text = "Photographs"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(217, 209)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(343, 20)
        Me.Label22.TabIndex = 24
        Me.Label22.Text = "This feature is only available in Interactive Mode"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(287, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(452, 31)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "JPG files found in the folders selected below will be made available to the kids." & _
            "  Uncheck any folders you do not want to share."
        '
        'TabPageMusic
        '
        Me.TabPageMusic.BackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.TabPageMusic.Controls.Add(Me.pnlMusic)
        Me.TabPageMusic.ImageIndex = 3
        Me.TabPageMusic.Location = New System.Drawing.Point(4, 58)
        Me.TabPageMusic.Name = "TabPageMusic"
        Me.TabPageMusic.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageMusic.Size = New System.Drawing.Size(782, 433)
        Me.TabPageMusic.TabIndex = 7
        Me.TabPageMusic.Text = "Music"
        Me.TabPageMusic.UseVisualStyleBackColor = True
        '
        'pnlMusic
        '
        Me.pnlMusic.BackColor = System.Drawing.Color.White
        Me.pnlMusic.Controls.Add(Me.btnMusicRefeshFolders)
        Me.pnlMusic.Controls.Add(Me.btnMusicEnableAll)
        Me.pnlMusic.Controls.Add(Me.btnMusicDisableAll)
        Me.pnlMusic.Controls.Add(Me.pnlMusicPicker)
        Me.pnlMusic.Controls.Add(Me.LinkLabelEnableFlash2)
        Me.pnlMusic.Controls.Add(Me.Label23)
        Me.pnlMusic.Controls.Add(Me.Label16)
        Me.pnlMusic.Controls.Add(Me.Label15)
        Me.pnlMusic.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlMusic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMusic.Location = New System.Drawing.Point(3, 3)
        Me.pnlMusic.Name = "pnlMusic"
        Me.pnlMusic.Size = New System.Drawing.Size(776, 427)
        Me.pnlMusic.TabIndex = 26
        '
        'btnMusicRefeshFolders
        '
        Me.btnMusicRefeshFolders.Location = New System.Drawing.Point(221, 392)
        Me.btnMusicRefeshFolders.Name = "btnMusicRefeshFolders"
        Me.btnMusicRefeshFolders.Size = New System.Drawing.Size(101, 23)
        Me.btnMusicRefeshFolders.TabIndex = 28
        Me.btnMusicRefeshFolders.Text = "Refresh Folders"
        Me.btnMusicRefeshFolders.UseVisualStyleBackColor = True
        '
        'btnMusicEnableAll
        '
        Me.btnMusicEnableAll.Location = New System.Drawing.Point(45, 392)
        Me.btnMusicEnableAll.Name = "btnMusicEnableAll"
        Me.btnMusicEnableAll.Size = New System.Drawing.Size(75, 23)
        Me.btnMusicEnableAll.TabIndex = 16
        Me.btnMusicEnableAll.Text = "Select All"
        Me.btnMusicEnableAll.UseVisualStyleBackColor = True
        '
        'btnMusicDisableAll
        '
        Me.btnMusicDisableAll.Location = New System.Drawing.Point(132, 392)
        Me.btnMusicDisableAll.Name = "btnMusicDisableAll"
        Me.btnMusicDisableAll.Size = New System.Drawing.Size(75, 23)
        Me.btnMusicDisableAll.TabIndex = 17
        Me.btnMusicDisableAll.Text = "Unselect All"
        Me.btnMusicDisableAll.UseVisualStyleBackColor = True
        '
        'pnlMusicPicker
        '
        Me.pnlMusicPicker.BackColor = System.Drawing.Color.White
        Me.pnlMusicPicker.BackgroundImage = My.Resources.Resources.FrameBlue
        Me.pnlMusicPicker.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlMusicPicker.Controls.Add(Me.Panel9)
        Me.pnlMusicPicker.Controls.Add(Me.treeMusicFolders)
        Me.pnlMusicPicker.Location = New System.Drawing.Point(19, 45)
        Me.pnlMusicPicker.Name = "pnlMusicPicker"
        Me.pnlMusicPicker.Size = New System.Drawing.Size(740, 338)
        Me.pnlMusicPicker.TabIndex = 25
        '
        'Panel9
        '
        Me.Panel9.BackgroundImage = CType(resources.GetObject("Panel9.BackgroundImage"), System.Drawing.Image)
        Me.Panel9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel9.Controls.Add(Label34)
        Me.Panel9.Controls.Add(Me.LinkLabel5)
        Me.Panel9.Controls.Add(Label20)
        Me.Panel9.Location = New System.Drawing.Point(452, 18)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(268, 303)
        Me.Panel9.TabIndex = 16
        '
        'LinkLabel5
        '
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel5.Location = New System.Drawing.Point(85, 203)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(106, 16)
        Me.LinkLabel5.TabIndex = 29
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "find music online"
        Me.ToolTip_Music.SetToolTip(Me.LinkLabel5, "Find free sources of childrens music online")
        '
        'treeMusicFolders
        '
        Me.treeMusicFolders.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.treeMusicFolders.CheckBoxes = True
        Me.treeMusicFolders.Cursor = System.Windows.Forms.Cursors.Default
        Me.treeMusicFolders.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.treeMusicFolders.Location = New System.Drawing.Point(32, 27)
        Me.treeMusicFolders.Name = "treeMusicFolders"
        Me.treeMusicFolders.Size = New System.Drawing.Size(366, 278)
        Me.treeMusicFolders.TabIndex = 15
        '
        'LinkLabelEnableFlash2
        '
        Me.LinkLabelEnableFlash2.AutoSize = True
        Me.LinkLabelEnableFlash2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabelEnableFlash2.Location = New System.Drawing.Point(271, 229)
        Me.LinkLabelEnableFlash2.Name = "LinkLabelEnableFlash2"
        Me.LinkLabelEnableFlash2.Size = New System.Drawing.Size(228, 16)
        Me.LinkLabelEnableFlash2.TabIndex = 27
        Me.LinkLabelEnableFlash2.TabStop = True
        Me.LinkLabelEnableFlash2.Text = "Click here to enable Interactive Mode"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(217, 209)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(343, 20)
        Me.Label23.TabIndex = 26
        Me.Label23.Text = "This feature is only available in Interactive Mode"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial Black", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(10, -10)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(143, 52)
        Me.Label16.TabIndex = 24
        Me.Label16.Text = "Music"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(157, 19)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(612, 19)
        Me.Label15.TabIndex = 23
        Me.Label15.Text = "MP3 files found in the folders selected below will be made available to the kids." & _
            "  Uncheck any folders you do not want to share."
        '
        'TabPageVideo
        '
        Me.TabPageVideo.BackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.TabPageVideo.Controls.Add(Me.pnlVideos)
        Me.TabPageVideo.ImageIndex = 4
        Me.TabPageVideo.Location = New System.Drawing.Point(4, 58)
        Me.TabPageVideo.Name = "TabPageVideo"
        Me.TabPageVideo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageVideo.Size = New System.Drawing.Size(782, 433)
        Me.TabPageVideo.TabIndex = 8
        Me.TabPageVideo.Text = "Videos"
        Me.TabPageVideo.UseVisualStyleBackColor = True
        '
        'pnlVideos
        '
        Me.pnlVideos.BackColor = System.Drawing.Color.White
        Me.pnlVideos.Controls.Add(Me.btnVideoRefeshFolders)
        Me.pnlVideos.Controls.Add(Me.btnVideoDisableAll)
        Me.pnlVideos.Controls.Add(Me.pnlVideoPicker)
        Me.pnlVideos.Controls.Add(Me.btnVideoEnableAll)
        Me.pnlVideos.Controls.Add(Me.LinkLabelEnableFlash3)
        Me.pnlVideos.Controls.Add(Me.Label24)
        Me.pnlVideos.Controls.Add(Me.Label18)
        Me.pnlVideos.Controls.Add(Me.Label17)
        Me.pnlVideos.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlVideos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlVideos.Location = New System.Drawing.Point(3, 3)
        Me.pnlVideos.Name = "pnlVideos"
        Me.pnlVideos.Size = New System.Drawing.Size(776, 427)
        Me.pnlVideos.TabIndex = 26
        '
        'btnVideoRefeshFolders
        '
        Me.btnVideoRefeshFolders.Location = New System.Drawing.Point(221, 392)
        Me.btnVideoRefeshFolders.Name = "btnVideoRefeshFolders"
        Me.btnVideoRefeshFolders.Size = New System.Drawing.Size(101, 23)
        Me.btnVideoRefeshFolders.TabIndex = 28
        Me.btnVideoRefeshFolders.Text = "Refresh Folders"
        Me.btnVideoRefeshFolders.UseVisualStyleBackColor = True
        '
        'btnVideoDisableAll
        '
        Me.btnVideoDisableAll.Location = New System.Drawing.Point(132, 392)
        Me.btnVideoDisableAll.Name = "btnVideoDisableAll"
        Me.btnVideoDisableAll.Size = New System.Drawing.Size(75, 23)
        Me.btnVideoDisableAll.TabIndex = 17
        Me.btnVideoDisableAll.Text = "Unselect All"
        Me.btnVideoDisableAll.UseVisualStyleBackColor = True
        '
        'pnlVideoPicker
        '
        Me.pnlVideoPicker.BackColor = System.Drawing.Color.White
        Me.pnlVideoPicker.BackgroundImage = My.Resources.Resources.FrameBlue
        Me.pnlVideoPicker.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlVideoPicker.Controls.Add(Me.treeVideoFolders)
        Me.pnlVideoPicker.Controls.Add(Me.Panel4)
        Me.pnlVideoPicker.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlVideoPicker.Location = New System.Drawing.Point(19, 45)
        Me.pnlVideoPicker.Name = "pnlVideoPicker"
        Me.pnlVideoPicker.Size = New System.Drawing.Size(752, 338)
        Me.pnlVideoPicker.TabIndex = 25
        '
        'treeVideoFolders
        '
        Me.treeVideoFolders.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.treeVideoFolders.CheckBoxes = True
        Me.treeVideoFolders.Cursor = System.Windows.Forms.Cursors.Default
        Me.treeVideoFolders.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.treeVideoFolders.Location = New System.Drawing.Point(32, 27)
        Me.treeVideoFolders.Name = "treeVideoFolders"
        Me.treeVideoFolders.Size = New System.Drawing.Size(366, 278)
        Me.treeVideoFolders.TabIndex = 15
        '
        'Panel4
        '
        Me.Panel4.BackgroundImage = CType(resources.GetObject("Panel4.BackgroundImage"), System.Drawing.Image)
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel4.Controls.Add(Me.ProgressBarFlvDownload)
        Me.Panel4.Controls.Add(Me.Label31)
        Me.Panel4.Controls.Add(Me.PictureBox6)
        Me.Panel4.Controls.Add(Me.Label30)
        Me.Panel4.Controls.Add(Me.Label29)
        Me.Panel4.Controls.Add(Me.Label28)
        Me.Panel4.Controls.Add(Me.PictureBox5)
        Me.Panel4.Controls.Add(Me.picStep3)
        Me.Panel4.Controls.Add(Me.picStep2)
        Me.Panel4.Controls.Add(Me.picStep1)
        Me.Panel4.Controls.Add(Me.btnCancelDownload)
        Me.Panel4.Controls.Add(Me.lblDownloadStatus)
        Me.Panel4.Controls.Add(Me.Label26)
        Me.Panel4.Controls.Add(Me.LinkLabel2)
        Me.Panel4.Controls.Add(Me.Label21)
        Me.Panel4.Controls.Add(Me.LinkLabel3)
        Me.Panel4.Controls.Add(Me.btnDownloadFLV)
        Me.Panel4.Controls.Add(Me.txtFLVurl)
        Me.Panel4.Controls.Add(Me.Label25)
        Me.Panel4.Controls.Add(Me.PictureBox4)
        Me.Panel4.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Panel4.Location = New System.Drawing.Point(443, 18)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(298, 304)
        Me.Panel4.TabIndex = 31
        '
        'ProgressBarFlvDownload
        '
        Me.ProgressBarFlvDownload.Location = New System.Drawing.Point(45, 187)
        Me.ProgressBarFlvDownload.Name = "ProgressBarFlvDownload"
        Me.ProgressBarFlvDownload.Size = New System.Drawing.Size(170, 19)
        Me.ProgressBarFlvDownload.TabIndex = 34
        Me.ProgressBarFlvDownload.Visible = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(42, 263)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(176, 13)
        Me.Label31.TabIndex = 46
        Me.Label31.Text = "Then download the FLV conversion"
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.InitialImage = Nothing
        Me.PictureBox6.Location = New System.Drawing.Point(22, 260)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox6.TabIndex = 45
        Me.PictureBox6.TabStop = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(42, 238)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(140, 13)
        Me.Label30.TabIndex = 44
        Me.Label30.Text = "To convert existing videos..."
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(5, 213)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(161, 13)
        Me.Label29.TabIndex = 43
        Me.Label29.Text = "Convert Your Home Movies"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(5, 72)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(136, 13)
        Me.Label28.TabIndex = 42
        Me.Label28.Text = "Download New Movies"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.InitialImage = Nothing
        Me.PictureBox5.Location = New System.Drawing.Point(22, 234)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(18, 20)
        Me.PictureBox5.TabIndex = 41
        Me.PictureBox5.TabStop = False
        '
        'picStep3
        '
        Me.picStep3.Image = CType(resources.GetObject("picStep3.Image"), System.Drawing.Image)
        Me.picStep3.InitialImage = Nothing
        Me.picStep3.Location = New System.Drawing.Point(22, 148)
        Me.picStep3.Name = "picStep3"
        Me.picStep3.Size = New System.Drawing.Size(18, 18)
        Me.picStep3.TabIndex = 39
        Me.picStep3.TabStop = False
        '
        'picStep2
        '
        Me.picStep2.Image = CType(resources.GetObject("picStep2.Image"), System.Drawing.Image)
        Me.picStep2.InitialImage = Nothing
        Me.picStep2.Location = New System.Drawing.Point(22, 122)
        Me.picStep2.Name = "picStep2"
        Me.picStep2.Size = New System.Drawing.Size(18, 18)
        Me.picStep2.TabIndex = 38
        Me.picStep2.TabStop = False
        '
        'picStep1
        '
        Me.picStep1.Image = CType(resources.GetObject("picStep1.Image"), System.Drawing.Image)
        Me.picStep1.InitialImage = Nothing
        Me.picStep1.Location = New System.Drawing.Point(22, 96)
        Me.picStep1.Name = "picStep1"
        Me.picStep1.Size = New System.Drawing.Size(18, 18)
        Me.picStep1.TabIndex = 37
        Me.picStep1.TabStop = False
        '
        'btnCancelDownload
        '
        Me.btnCancelDownload.Location = New System.Drawing.Point(221, 186)
        Me.btnCancelDownload.Name = "btnCancelDownload"
        Me.btnCancelDownload.Size = New System.Drawing.Size(52, 20)
        Me.btnCancelDownload.TabIndex = 36
        Me.btnCancelDownload.Text = "Cancel"
        Me.btnCancelDownload.UseVisualStyleBackColor = True
        Me.btnCancelDownload.Visible = False
        '
        'lblDownloadStatus
        '
        Me.lblDownloadStatus.AutoSize = True
        Me.lblDownloadStatus.Location = New System.Drawing.Point(48, 170)
        Me.lblDownloadStatus.Name = "lblDownloadStatus"
        Me.lblDownloadStatus.Size = New System.Drawing.Size(0, 13)
        Me.lblDownloadStatus.TabIndex = 35
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(28, 251)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(0, 13)
        Me.Label26.TabIndex = 33
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.Location = New System.Drawing.Point(178, 236)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(70, 16)
        Me.LinkLabel2.TabIndex = 32
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Click Here"
        Me.ToolTip_Movavi.SetToolTip(Me.LinkLabel2, "A free online service that lets you download videos or convert videos already on y" & _
                "our computer. ")
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(42, 98)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(136, 13)
        Me.Label21.TabIndex = 31
        Me.Label21.Text = "To find kid-friendly videos..."
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel3.Location = New System.Drawing.Point(178, 96)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(70, 16)
        Me.LinkLabel3.TabIndex = 27
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Click Here"
        Me.ToolTip_totlol.SetToolTip(Me.LinkLabel3, "Totlol is a community-moderated video website designed for kids under the age of 1" & _
                "3.")
        '
        'btnDownloadFLV
        '
        Me.btnDownloadFLV.Enabled = False
        Me.btnDownloadFLV.Location = New System.Drawing.Point(45, 147)
        Me.btnDownloadFLV.Name = "btnDownloadFLV"
        Me.btnDownloadFLV.Size = New System.Drawing.Size(78, 20)
        Me.btnDownloadFLV.TabIndex = 24
        Me.btnDownloadFLV.Text = "Get Movie..."
        Me.btnDownloadFLV.UseVisualStyleBackColor = True
        '
        'txtFLVurl
        '
        Me.txtFLVurl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFLVurl.Location = New System.Drawing.Point(45, 122)
        Me.txtFLVurl.Name = "txtFLVurl"
        Me.txtFLVurl.Size = New System.Drawing.Size(228, 20)
        Me.txtFLVurl.TabIndex = 25
        Me.txtFLVurl.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtFLVurl.WaterMarkText = "Paste URL of video page here"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(42, 85)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(0, 13)
        Me.Label25.TabIndex = 28
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.InitialImage = Nothing
        Me.PictureBox4.Location = New System.Drawing.Point(83, 187)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(120, 9)
        Me.PictureBox4.TabIndex = 40
        Me.PictureBox4.TabStop = False
        '
        'btnVideoEnableAll
        '
        Me.btnVideoEnableAll.Location = New System.Drawing.Point(45, 392)
        Me.btnVideoEnableAll.Name = "btnVideoEnableAll"
        Me.btnVideoEnableAll.Size = New System.Drawing.Size(75, 23)
        Me.btnVideoEnableAll.TabIndex = 16
        Me.btnVideoEnableAll.Text = "Select All"
        Me.btnVideoEnableAll.UseVisualStyleBackColor = True
        '
        'LinkLabelEnableFlash3
        '
        Me.LinkLabelEnableFlash3.AutoSize = True
        Me.LinkLabelEnableFlash3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabelEnableFlash3.Location = New System.Drawing.Point(271, 229)
        Me.LinkLabelEnableFlash3.Name = "LinkLabelEnableFlash3"
        Me.LinkLabelEnableFlash3.Size = New System.Drawing.Size(228, 16)
        Me.LinkLabelEnableFlash3.TabIndex = 27
        Me.LinkLabelEnableFlash3.TabStop = True
        Me.LinkLabelEnableFlash3.Text = "Click here to enable Interactive Mode"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(217, 209)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(343, 20)
        Me.Label24.TabIndex = 26
        Me.Label24.Text = "This feature is only available in Interactive Mode"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Arial Black", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(10, -10)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(162, 52)
        Me.Label18.TabIndex = 24
        Me.Label18.Text = "Videos"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(176, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(445, 28)
        Me.Label17.TabIndex = 23
        Me.Label17.Text = "FLV (FLASH) movies found in the folders selected below will be made available to " & _
            "the kids.  Uncheck any folders you do not want to share."
        '
        'TabPageOptions
        '
        Me.TabPageOptions.BackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.TabPageOptions.Controls.Add(Me.pnlStartUpShutDown)
        Me.TabPageOptions.ImageIndex = 7
        Me.TabPageOptions.Location = New System.Drawing.Point(4, 58)
        Me.TabPageOptions.Name = "TabPageOptions"
        Me.TabPageOptions.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageOptions.Size = New System.Drawing.Size(782, 433)
        Me.TabPageOptions.TabIndex = 4
        Me.TabPageOptions.ToolTipText = "Options"
        Me.TabPageOptions.UseVisualStyleBackColor = True
        '
        'TabPageAbout
        '
        Me.TabPageAbout.BackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.TabPageAbout.Controls.Add(Me.pnlAbout)
        Me.TabPageAbout.ImageIndex = 8
        Me.TabPageAbout.Location = New System.Drawing.Point(4, 58)
        Me.TabPageAbout.Name = "TabPageAbout"
        Me.TabPageAbout.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageAbout.Size = New System.Drawing.Size(782, 433)
        Me.TabPageAbout.TabIndex = 1
        Me.TabPageAbout.UseVisualStyleBackColor = True
        '
        'pnlAbout
        '
        Me.pnlAbout.BackColor = System.Drawing.Color.White
        Me.pnlAbout.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlAbout.Controls.Add(Me.lblCredits1)
        Me.pnlAbout.Controls.Add(Me.LinkLabel1)
        Me.pnlAbout.Controls.Add(Me.lblCopyright)
        Me.pnlAbout.Controls.Add(Me.btnCheckForUpdates)
        Me.pnlAbout.Controls.Add(Me.lblSerialNumber)
        Me.pnlAbout.Controls.Add(Me.lblVersion)
        Me.pnlAbout.Controls.Add(Me.Panel7)
        Me.pnlAbout.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlAbout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlAbout.Location = New System.Drawing.Point(3, 3)
        Me.pnlAbout.Name = "pnlAbout"
        Me.pnlAbout.Size = New System.Drawing.Size(776, 427)
        Me.pnlAbout.TabIndex = 16
        '
        'lblCredits1
        '
        Me.lblCredits1.AutoSize = True
        Me.lblCredits1.Location = New System.Drawing.Point(2, 343)
        Me.lblCredits1.Name = "lblCredits1"
        Me.lblCredits1.Size = New System.Drawing.Size(454, 26)
        Me.lblCredits1.TabIndex = 8
        Me.lblCredits1.Text = "Acknowledgements" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bouncing Balls (flash): Licensed from Jordan Ellery (GNU: mo" & _
            "dified code available upon request)"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
        Me.LinkLabel1.Location = New System.Drawing.Point(173, 394)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(161, 13)
        Me.LinkLabel1.TabIndex = 3
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Tag = "http://www.vendorsite.example"
        Me.LinkLabel1.Text = "www.VendorSite.example"
        '
        'lblCopyright
        '
        Me.lblCopyright.AutoSize = True
        Me.lblCopyright.Location = New System.Drawing.Point(2, 394)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(330, 26)
        Me.lblCopyright.TabIndex = 2
        Me.lblCopyright.Text = "Peanut Butter PC (Parental Control)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "© 2005-20xx Northwind Labs Inc." & _
            "  All Rights Reserved."
        '
        'btnCheckForUpdates
        '
        Me.btnCheckForUpdates.Location = New System.Drawing.Point(643, 394)
        Me.btnCheckForUpdates.Name = "btnCheckForUpdates"
        Me.btnCheckForUpdates.Size = New System.Drawing.Size(114, 23)
        Me.btnCheckForUpdates.TabIndex = 7
        Me.btnCheckForUpdates.Text = "Check For Updates"
        Me.btnCheckForUpdates.UseVisualStyleBackColor = True
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSerialNumber.Location = New System.Drawing.Point(5, 296)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Size = New System.Drawing.Size(766, 19)
        Me.lblSerialNumber.TabIndex = 6
        Me.lblSerialNumber.Text = "S/N: "
        Me.lblSerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(640, 369)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(57, 13)
        Me.lblVersion.TabIndex = 5
        Me.lblVersion.Text = "Version: "
        '
        'Panel7
        '
        Me.Panel7.BackgroundImage = CType(resources.GetObject("Panel7.BackgroundImage"), System.Drawing.Image)
        Me.Panel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel7.Controls.Add(Me.lblCallout)
        Me.Panel7.Location = New System.Drawing.Point(158, 22)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(473, 249)
        Me.Panel7.TabIndex = 9
        '
        'lblCallout
        '
        Me.lblCallout.AutoSize = True
        Me.lblCallout.BackColor = System.Drawing.Color.Transparent
        Me.lblCallout.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCallout.ForeColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.lblCallout.Location = New System.Drawing.Point(30, 60)
        Me.lblCallout.Name = "lblCallout"
        Me.lblCallout.Size = New System.Drawing.Size(420, 140)
        Me.lblCallout.TabIndex = 2
        Me.lblCallout.Text = resources.GetString("lblCallout.Text")
        '
        'picLoading
        '
        Me.picLoading.Image = CType(resources.GetObject("picLoading.Image"), System.Drawing.Image)
        Me.picLoading.Location = New System.Drawing.Point(175, 232)
        Me.picLoading.Name = "picLoading"
        Me.picLoading.Size = New System.Drawing.Size(130, 60)
        Me.picLoading.TabIndex = 2
        Me.picLoading.TabStop = False
        Me.picLoading.Visible = False
        '
        'Photos_BackgroundWorker
        '
        Me.Photos_BackgroundWorker.WorkerReportsProgress = True
        '
        'Music_BackgroundWorker
        '
        Me.Music_BackgroundWorker.WorkerReportsProgress = True
        '
        'Videos_BackgroundWorker
        '
        Me.Videos_BackgroundWorker.WorkerReportsProgress = True
        '
        'frmSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(790, 534)
        Me.Controls.Add(Me.picLoading)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Peanut Butter PC - Settings"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlKids.ResumeLayout(False)
        Me.pnlKids.PerformLayout()
        CType(Me.picboxKids, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlApps.ResumeLayout(False)
        Me.pnlApps.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.picboxApps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStartUpShutDown.ResumeLayout(False)
        Me.pnlStartUpShutDown.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.grpFlash.ResumeLayout(False)
        Me.grpFlash.PerformLayout()
        CType(Me.picPreviewFlashIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.grpShutDown.ResumeLayout(False)
        Me.grpStartUp.ResumeLayout(False)
        Me.grpStartUp.PerformLayout()
        Me.pnlWebsites.ResumeLayout(False)
        Me.pnlWebsites.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.picboxSites, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPageKids.ResumeLayout(False)
        Me.TabPageGames.ResumeLayout(False)
        Me.TabPageSites.ResumeLayout(False)
        Me.TabPagePhotos.ResumeLayout(False)
        Me.pnlPhotos.ResumeLayout(False)
        Me.pnlPhotos.PerformLayout()
        Me.pnlPhotoPicker.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.TabPageMusic.ResumeLayout(False)
        Me.pnlMusic.ResumeLayout(False)
        Me.pnlMusic.PerformLayout()
        Me.pnlMusicPicker.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.TabPageVideo.ResumeLayout(False)
        Me.pnlVideos.ResumeLayout(False)
        Me.pnlVideos.PerformLayout()
        Me.pnlVideoPicker.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStep3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStep2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStep1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageOptions.ResumeLayout(False)
        Me.TabPageAbout.ResumeLayout(False)
        Me.pnlAbout.ResumeLayout(False)
        Me.pnlAbout.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.picLoading, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
