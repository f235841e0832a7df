<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKid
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
        Me.lblFName = New System.Windows.Forms.Label
        Me.lblLName = New System.Windows.Forms.Label
        Me.pBoxKid = New System.Windows.Forms.PictureBox
        Me.btnChange = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.lblPicture = New System.Windows.Forms.Label
        Me.lblApps = New System.Windows.Forms.Label
        Me.tboxFName = New System.Windows.Forms.TextBox
        Me.tboxLName = New System.Windows.Forms.TextBox
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageListAppsSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.LViewApps = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.LViewSites = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ImageListSitesSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.lblSites = New System.Windows.Forms.Label
        Me.radioPrintAppsAndWeb = New System.Windows.Forms.RadioButton
        Me.radioNoPrinting = New System.Windows.Forms.RadioButton
        Me.radioPrintAppsOnly = New System.Windows.Forms.RadioButton
        Me.grpPrinting = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.radioFromFile = New System.Windows.Forms.RadioButton
        Me.radioResources = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkShowIntro = New System.Windows.Forms.CheckBox
        Me.chkVideos = New System.Windows.Forms.CheckBox
        Me.chkMusic = New System.Windows.Forms.CheckBox
        Me.chkPhotos = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblPassword = New System.Windows.Forms.Label
        Me.tboxPassword = New System.Windows.Forms.TextBox
        Me.chkLockDriveDoors = New System.Windows.Forms.CheckBox
        CType(Me.pBoxKid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPrinting.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblFName
        '
        Me.lblFName.AutoSize = True
        Me.lblFName.Location = New System.Drawing.Point(12, 9)
        Me.lblFName.Name = "lblFName"
        Me.lblFName.Size = New System.Drawing.Size(57, 13)
        Me.lblFName.TabIndex = 2
        Me.lblFName.Text = "First Name"
        '
        'lblLName
        '
        Me.lblLName.AutoSize = True
        Me.lblLName.Location = New System.Drawing.Point(141, 9)
        Me.lblLName.Name = "lblLName"
        Me.lblLName.Size = New System.Drawing.Size(104, 13)
        Me.lblLName.TabIndex = 3
        Me.lblLName.Text = "Last Name (optional)"
        '
        'pBoxKid
        '
        Me.pBoxKid.BackColor = System.Drawing.Color.DarkGray
        Me.pBoxKid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pBoxKid.Location = New System.Drawing.Point(158, 34)
        Me.pBoxKid.Name = "pBoxKid"
        Me.pBoxKid.Size = New System.Drawing.Size(108, 108)
        Me.pBoxKid.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pBoxKid.TabIndex = 0
        Me.pBoxKid.TabStop = False
        '
        'btnChange
        '
        Me.btnChange.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange.Location = New System.Drawing.Point(22, 178)
        Me.btnChange.Name = "btnChange"
        Me.btnChange.Size = New System.Drawing.Size(111, 24)
        Me.btnChange.TabIndex = 2
        Me.btnChange.Text = "Load From File..."
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Enabled = False
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSave.Location = New System.Drawing.Point(535, 355)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(72, 24)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(614, 355)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 24)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Picture Files|*.gif;*.jpg;*.jpeg;*.png;*.bmp;*.ico;*.wmf;*.emf|All files|*.*"
        '
        'lblPicture
        '
        Me.lblPicture.AutoSize = True
        Me.lblPicture.Location = New System.Drawing.Point(155, 18)
        Me.lblPicture.Name = "lblPicture"
        Me.lblPicture.Size = New System.Drawing.Size(45, 13)
        Me.lblPicture.TabIndex = 7
        Me.lblPicture.Text = "Preview"
        '
        'lblApps
        '
        Me.lblApps.AutoSize = True
        Me.lblApps.Location = New System.Drawing.Point(323, 9)
        Me.lblApps.Name = "lblApps"
        Me.lblApps.Size = New System.Drawing.Size(91, 13)
        Me.lblApps.TabIndex = 9
        Me.lblApps.Text = "Programs to Allow"
        '
        'tboxFName
        '
        Me.tboxFName.Location = New System.Drawing.Point(15, 25)
        Me.tboxFName.Name = "tboxFName"
        Me.tboxFName.Size = New System.Drawing.Size(108, 20)
        Me.tboxFName.TabIndex = 10
        '
        'tboxLName
        '
        Me.tboxLName.Location = New System.Drawing.Point(144, 25)
        Me.tboxLName.Name = "tboxLName"
        Me.tboxLName.Size = New System.Drawing.Size(134, 20)
        Me.tboxLName.TabIndex = 11
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.AlwaysBlink
        Me.ErrorProvider1.ContainerControl = Me
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.[Error]
        Me.ToolTip1.ToolTipTitle = "Invalid Name"
        '
        'ToolTip2
        '
        Me.ToolTip2.IsBalloon = True
        Me.ToolTip2.ToolTipIcon = System.Windows.Forms.ToolTipIcon.[Error]
        Me.ToolTip2.ToolTipTitle = "Invalid Name"
        '
        'ImageListAppsSmall
        '
        Me.ImageListAppsSmall.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageListAppsSmall.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageListAppsSmall.TransparentColor = System.Drawing.Color.Transparent
        '
        'LViewApps
        '
        Me.LViewApps.Alignment = System.Windows.Forms.ListViewAlignment.Left
        Me.LViewApps.CheckBoxes = True
        Me.LViewApps.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.LViewApps.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LViewApps.LabelWrap = False
        Me.LViewApps.Location = New System.Drawing.Point(326, 25)
        Me.LViewApps.Name = "LViewApps"
        Me.LViewApps.Size = New System.Drawing.Size(161, 221)
        Me.LViewApps.SmallImageList = Me.ImageListAppsSmall
        Me.LViewApps.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.LViewApps.TabIndex = 12
        Me.LViewApps.UseCompatibleStateImageBehavior = False
        Me.LViewApps.View = System.Windows.Forms.View.Details
        Me.LViewApps.Visible = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 140
        '
        'LViewSites
        '
        Me.LViewSites.Alignment = System.Windows.Forms.ListViewAlignment.Left
        Me.LViewSites.CheckBoxes = True
        Me.LViewSites.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.LViewSites.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LViewSites.LabelWrap = False
        Me.LViewSites.Location = New System.Drawing.Point(510, 25)
        Me.LViewSites.Name = "LViewSites"
        Me.LViewSites.Size = New System.Drawing.Size(161, 221)
        Me.LViewSites.SmallImageList = Me.ImageListSitesSmall
        Me.LViewSites.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.LViewSites.TabIndex = 13
        Me.LViewSites.UseCompatibleStateImageBehavior = False
        Me.LViewSites.View = System.Windows.Forms.View.Details
        Me.LViewSites.Visible = False
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Name"
        Me.ColumnHeader2.Width = 140
        '
        'ImageListSitesSmall
        '
        Me.ImageListSitesSmall.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageListSitesSmall.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageListSitesSmall.TransparentColor = System.Drawing.Color.Transparent
        '
        'lblSites
        '
        Me.lblSites.AutoSize = True
        Me.lblSites.Location = New System.Drawing.Point(507, 9)
        Me.lblSites.Name = "lblSites"
        Me.lblSites.Size = New System.Drawing.Size(91, 13)
        Me.lblSites.TabIndex = 14
        Me.lblSites.Text = "Websites to Allow"
        '
        'radioPrintAppsAndWeb
        '
        Me.radioPrintAppsAndWeb.AutoSize = True
        Me.radioPrintAppsAndWeb.Location = New System.Drawing.Point(11, 19)
        Me.radioPrintAppsAndWeb.Name = "radioPrintAppsAndWeb"
        Me.radioPrintAppsAndWeb.Size = New System.Drawing.Size(149, 17)
        Me.radioPrintAppsAndWeb.TabIndex = 20
        Me.radioPrintAppsAndWeb.TabStop = True
        Me.radioPrintAppsAndWeb.Text = "Programs and Web Pages"
        Me.radioPrintAppsAndWeb.UseVisualStyleBackColor = True
        '
        'radioNoPrinting
        '
        Me.radioNoPrinting.AutoSize = True
        Me.radioNoPrinting.Location = New System.Drawing.Point(11, 65)
        Me.radioNoPrinting.Name = "radioNoPrinting"
        Me.radioNoPrinting.Size = New System.Drawing.Size(59, 17)
        Me.radioNoPrinting.TabIndex = 21
        Me.radioNoPrinting.TabStop = True
        Me.radioNoPrinting.Text = "Neither"
        Me.radioNoPrinting.UseVisualStyleBackColor = True
        '
        'radioPrintAppsOnly
        '
        Me.radioPrintAppsOnly.AutoSize = True
        Me.radioPrintAppsOnly.Location = New System.Drawing.Point(11, 42)
        Me.radioPrintAppsOnly.Name = "radioPrintAppsOnly"
        Me.radioPrintAppsOnly.Size = New System.Drawing.Size(93, 17)
        Me.radioPrintAppsOnly.TabIndex = 22
        Me.radioPrintAppsOnly.TabStop = True
        Me.radioPrintAppsOnly.Text = "Programs Only"
        Me.radioPrintAppsOnly.UseVisualStyleBackColor = True
        '
        'grpPrinting
        '
        Me.grpPrinting.Controls.Add(Me.radioPrintAppsOnly)
        Me.grpPrinting.Controls.Add(Me.radioPrintAppsAndWeb)
        Me.grpPrinting.Controls.Add(Me.radioNoPrinting)
        Me.grpPrinting.Location = New System.Drawing.Point(326, 254)
        Me.grpPrinting.Name = "grpPrinting"
        Me.grpPrinting.Size = New System.Drawing.Size(175, 96)
        Me.grpPrinting.TabIndex = 23
        Me.grpPrinting.TabStop = False
        Me.grpPrinting.Text = "Allow Printing From"
        Me.grpPrinting.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ListBox1)
        Me.GroupBox1.Controls.Add(Me.btnChange)
        Me.GroupBox1.Controls.Add(Me.radioFromFile)
        Me.GroupBox1.Controls.Add(Me.radioResources)
        Me.GroupBox1.Controls.Add(Me.pBoxKid)
        Me.GroupBox1.Controls.Add(Me.lblPicture)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 51)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(290, 207)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Picture Source"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Items.AddRange(New Object() {"(none)", "Dancing Duck", "Teasing Monkey", "Jumping Cow", "Flying Firefly", "Soccer Gecko", "Fish bowl", "Jumping Rabits", "Dancing Lamb", "Dancing Gecko"})
        Me.ListBox1.Location = New System.Drawing.Point(27, 32)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(106, 134)
        Me.ListBox1.TabIndex = 8
        '
        'radioFromFile
        '
        Me.radioFromFile.AutoSize = True
        Me.radioFromFile.Location = New System.Drawing.Point(6, 182)
        Me.radioFromFile.Name = "radioFromFile"
        Me.radioFromFile.Size = New System.Drawing.Size(14, 13)
        Me.radioFromFile.TabIndex = 4
        Me.radioFromFile.TabStop = True
        Me.radioFromFile.UseVisualStyleBackColor = True
        '
        'radioResources
        '
        Me.radioResources.AutoSize = True
        Me.radioResources.Location = New System.Drawing.Point(6, 32)
        Me.radioResources.Name = "radioResources"
        Me.radioResources.Size = New System.Drawing.Size(14, 13)
        Me.radioResources.TabIndex = 3
        Me.radioResources.TabStop = True
        Me.radioResources.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkShowIntro)
        Me.GroupBox2.Controls.Add(Me.chkVideos)
        Me.GroupBox2.Controls.Add(Me.chkMusic)
        Me.GroupBox2.Controls.Add(Me.chkPhotos)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 264)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(290, 86)
        Me.GroupBox2.TabIndex = 28
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Multimedia (requires Interactive mode)"
        '
        'chkShowIntro
        '
        Me.chkShowIntro.AutoSize = True
        Me.chkShowIntro.Location = New System.Drawing.Point(10, 52)
        Me.chkShowIntro.Name = "chkShowIntro"
        Me.chkShowIntro.Size = New System.Drawing.Size(146, 17)
        Me.chkShowIntro.TabIndex = 30
        Me.chkShowIntro.Text = "Show ""Whats New"" Intro"
        Me.chkShowIntro.UseVisualStyleBackColor = True
        '
        'chkVideos
        '
        Me.chkVideos.AutoSize = True
        Me.chkVideos.Location = New System.Drawing.Point(196, 26)
        Me.chkVideos.Name = "chkVideos"
        Me.chkVideos.Size = New System.Drawing.Size(88, 17)
        Me.chkVideos.TabIndex = 30
        Me.chkVideos.Text = "Show Videos"
        Me.chkVideos.UseVisualStyleBackColor = True
        '
        'chkMusic
        '
        Me.chkMusic.AutoSize = True
        Me.chkMusic.Location = New System.Drawing.Point(106, 26)
        Me.chkMusic.Name = "chkMusic"
        Me.chkMusic.Size = New System.Drawing.Size(84, 17)
        Me.chkMusic.TabIndex = 29
        Me.chkMusic.Text = "Show Music"
        Me.chkMusic.UseVisualStyleBackColor = True
        '
        'chkPhotos
        '
        Me.chkPhotos.AutoSize = True
        Me.chkPhotos.Location = New System.Drawing.Point(10, 26)
        Me.chkPhotos.Name = "chkPhotos"
        Me.chkPhotos.Size = New System.Drawing.Size(89, 17)
        Me.chkPhotos.TabIndex = 28
        Me.chkPhotos.Text = "Show Photos"
        Me.chkPhotos.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblPassword)
        Me.GroupBox3.Controls.Add(Me.tboxPassword)
        Me.GroupBox3.Controls.Add(Me.chkLockDriveDoors)
        Me.GroupBox3.Location = New System.Drawing.Point(507, 254)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(179, 95)
        Me.GroupBox3.TabIndex = 29
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Additional Security"
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(6, 46)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(99, 13)
        Me.lblPassword.TabIndex = 21
        Me.lblPassword.Text = "Password (optional)"
        '
        'tboxPassword
        '
        Me.tboxPassword.Location = New System.Drawing.Point(9, 62)
        Me.tboxPassword.Name = "tboxPassword"
        Me.tboxPassword.Size = New System.Drawing.Size(161, 20)
        Me.tboxPassword.TabIndex = 20
        '
        'chkLockDriveDoors
        '
        Me.chkLockDriveDoors.AutoSize = True
        Me.chkLockDriveDoors.Location = New System.Drawing.Point(9, 20)
        Me.chkLockDriveDoors.Name = "chkLockDriveDoors"
        Me.chkLockDriveDoors.Size = New System.Drawing.Size(155, 17)
        Me.chkLockDriveDoors.TabIndex = 19
        Me.chkLockDriveDoors.Text = "Lock CD/DVD Drive Doors"
        Me.chkLockDriveDoors.UseVisualStyleBackColor = True
        Me.chkLockDriveDoors.Visible = False
        '
        'frmKid
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(694, 390)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpPrinting)
        Me.Controls.Add(Me.lblSites)
        Me.Controls.Add(Me.LViewSites)
        Me.Controls.Add(Me.LViewApps)
        Me.Controls.Add(Me.tboxLName)
        Me.Controls.Add(Me.tboxFName)
        Me.Controls.Add(Me.lblApps)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblLName)
        Me.Controls.Add(Me.lblFName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKid"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add a Kid..."
        CType(Me.pBoxKid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPrinting.ResumeLayout(False)
        Me.grpPrinting.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFName As System.Windows.Forms.Label
    Friend WithEvents lblLName As System.Windows.Forms.Label
    Friend WithEvents pBoxKid As System.Windows.Forms.PictureBox
    Friend WithEvents btnChange As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblPicture As System.Windows.Forms.Label
    Friend WithEvents lblApps As System.Windows.Forms.Label
    Friend WithEvents tboxFName As System.Windows.Forms.TextBox
    Friend WithEvents tboxLName As System.Windows.Forms.TextBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents ImageListAppsSmall As System.Windows.Forms.ImageList
    Friend WithEvents LViewApps As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents LViewSites As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblSites As System.Windows.Forms.Label
    Friend WithEvents ImageListSitesSmall As System.Windows.Forms.ImageList
    Friend WithEvents radioNoPrinting As System.Windows.Forms.RadioButton
    Friend WithEvents radioPrintAppsAndWeb As System.Windows.Forms.RadioButton
    Friend WithEvents radioPrintAppsOnly As System.Windows.Forms.RadioButton
    Friend WithEvents grpPrinting As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radioFromFile As System.Windows.Forms.RadioButton
    Friend WithEvents radioResources As System.Windows.Forms.RadioButton
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkVideos As System.Windows.Forms.CheckBox
    Friend WithEvents chkMusic As System.Windows.Forms.CheckBox
    Friend WithEvents chkPhotos As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents tboxPassword As System.Windows.Forms.TextBox
    Friend WithEvents chkLockDriveDoors As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowIntro As System.Windows.Forms.CheckBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
