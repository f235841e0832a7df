<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBrowser
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBrowser))
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.btnGo = New System.Windows.Forms.Button
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.lblAddress = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnAddSite = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.pnlOptions = New System.Windows.Forms.Panel()
        Me.grpOptions = New System.Windows.Forms.GroupBox
        Me.chkBlockPopUps = New System.Windows.Forms.CheckBox
        Me.chkBlockDomainChange = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.grpIcons = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LinkCaptureThumbnail = New System.Windows.Forms.LinkLabel()
        Me.picPreviewIcon = New System.Windows.Forms.PictureBox()
        Me.TrackBar = New System.Windows.Forms.TrackBar()
        Me.lblScrn = New System.Windows.Forms.Label()
        Me.lblStnd = New System.Windows.Forms.Label()
        Me.radioFav = New System.Windows.Forms.RadioButton()
        Me.radioStnd = New System.Windows.Forms.RadioButton()
        Me.lblFav = New System.Windows.Forms.Label()
        Me.radioScrn = New System.Windows.Forms.RadioButton()
        Me.grpTitle = New System.Windows.Forms.GroupBox()
        Me.tboxSiteName = New System.Windows.Forms.TextBox()
        Me.lblIcons = New System.Windows.Forms.Label()
        Me.pnlCaptureThumbnail = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnCancelThumbnail = New System.Windows.Forms.Button()
        Me.btnCaptureThumbnail = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pboxScreenGrab = New System.Windows.Forms.PictureBox()
        Me.pnlOptions.SuspendLayout()
        Me.grpOptions.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpIcons.SuspendLayout()
        CType(Me.picPreviewIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTitle.SuspendLayout()
        Me.pnlCaptureThumbnail.SuspendLayout()
        CType(Me.pboxScreenGrab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(66, 8)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(406, 20)
        Me.txtAddress.TabIndex = 6
        '
        'btnGo
        '
        Me.btnGo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGo.Location = New System.Drawing.Point(478, 8)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(34, 20)
        Me.btnGo.TabIndex = 7
        Me.btnGo.Text = "Go"
        Me.btnGo.UseVisualStyleBackColor = True
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(12, 42)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.ScrollBarsEnabled = False
        Me.WebBrowser1.Size = New System.Drawing.Size(501, 474)
        Me.WebBrowser1.TabIndex = 8
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.ForeColor = System.Drawing.Color.White
        Me.lblAddress.Location = New System.Drawing.Point(12, 12)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(48, 13)
        Me.lblAddress.TabIndex = 9
        Me.lblAddress.Text = "Address:"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(165, 522)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(86, 24)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        '
        'btnAddSite
        '
        Me.btnAddSite.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddSite.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnAddSite.Enabled = False
        Me.btnAddSite.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddSite.Location = New System.Drawing.Point(73, 522)
        Me.btnAddSite.Name = "btnAddSite"
        Me.btnAddSite.Size = New System.Drawing.Size(86, 24)
        Me.btnAddSite.TabIndex = 10
        Me.btnAddSite.Text = "Add Website"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(66, 2)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(397, 20)
        Me.ProgressBar1.TabIndex = 12
        Me.ProgressBar1.Visible = False
        '
        'pnlOptions
        '
        Me.pnlOptions.BackColor = System.Drawing.SystemColors.Control
        Me.pnlOptions.Controls.Add(Me.btnCancel)
        Me.pnlOptions.Controls.Add(Me.btnAddSite)
        Me.pnlOptions.Controls.Add(Me.grpOptions)
        Me.pnlOptions.Controls.Add(Me.grpIcons)
        Me.pnlOptions.Controls.Add(Me.grpTitle)
        Me.pnlOptions.Controls.Add(Me.lblIcons)
        Me.pnlOptions.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlOptions.Location = New System.Drawing.Point(521, 0)
        Me.pnlOptions.Name = "pnlOptions"
        Me.pnlOptions.Size = New System.Drawing.Size(263, 558)
        Me.pnlOptions.TabIndex = 21
        '
        'grpOptions
        '
        Me.grpOptions.Controls.Add(Me.chkBlockPopUps)
        Me.grpOptions.Controls.Add(Me.chkBlockDomainChange)
        Me.grpOptions.Controls.Add(Me.PictureBox1)
        Me.grpOptions.Controls.Add(Me.PictureBox2)
        Me.grpOptions.Enabled = False
        Me.grpOptions.Location = New System.Drawing.Point(13, 75)
        Me.grpOptions.Name = "grpOptions"
        Me.grpOptions.Size = New System.Drawing.Size(238, 101)
        Me.grpOptions.TabIndex = 38
        Me.grpOptions.TabStop = False
        Me.grpOptions.Text = "Select Options"
        '
        'chkBlockPopUps
        '
        Me.chkBlockPopUps.AutoSize = True
        Me.chkBlockPopUps.Location = New System.Drawing.Point(40, 20)
        Me.chkBlockPopUps.Name = "chkBlockPopUps"
        Me.chkBlockPopUps.Size = New System.Drawing.Size(187, 30)
        Me.chkBlockPopUps.TabIndex = 32
        Me.chkBlockPopUps.Text = "Block Pop-Ups on this Site" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(select if ads are affecting the site)"
        Me.chkBlockPopUps.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkBlockPopUps.UseVisualStyleBackColor = True
        '
        'chkBlockDomainChange
        '
        Me.chkBlockDomainChange.AutoSize = True
        Me.chkBlockDomainChange.Location = New System.Drawing.Point(40, 56)
        Me.chkBlockDomainChange.Name = "chkBlockDomainChange"
        Me.chkBlockDomainChange.Size = New System.Drawing.Size(151, 30)
        Me.chkBlockDomainChange.TabIndex = 33
        Me.chkBlockDomainChange.Text = "Block Links to Other Sites " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(stay within the site)"
        Me.chkBlockDomainChange.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(10, 54)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 23)
        Me.PictureBox1.TabIndex = 34
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(10, 18)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(24, 23)
        Me.PictureBox2.TabIndex = 35
        Me.PictureBox2.TabStop = False
        '
        'grpIcons
        '
        Me.grpIcons.Controls.Add(Me.Label11)
        Me.grpIcons.Controls.Add(Me.Label10)
        Me.grpIcons.Controls.Add(Me.LinkCaptureThumbnail)
        Me.grpIcons.Controls.Add(Me.picPreviewIcon)
        Me.grpIcons.Controls.Add(Me.TrackBar)
        Me.grpIcons.Controls.Add(Me.lblScrn)
        Me.grpIcons.Controls.Add(Me.lblStnd)
        Me.grpIcons.Controls.Add(Me.radioFav)
        Me.grpIcons.Controls.Add(Me.radioStnd)
        Me.grpIcons.Controls.Add(Me.lblFav)
        Me.grpIcons.Controls.Add(Me.radioScrn)
        Me.grpIcons.Enabled = False
        Me.grpIcons.Location = New System.Drawing.Point(13, 182)
        Me.grpIcons.Name = "grpIcons"
        Me.grpIcons.Size = New System.Drawing.Size(238, 319)
        Me.grpIcons.TabIndex = 36
        Me.grpIcons.TabStop = False
        Me.grpIcons.Text = "Select an Icon"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(163, 292)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(57, 13)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "LARGEST"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(20, 292)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 13)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "SMALLEST"
        '
        'LinkCaptureThumbnail
        '
        Me.LinkCaptureThumbnail.AutoSize = True
        Me.LinkCaptureThumbnail.Location = New System.Drawing.Point(90, 21)
        Me.LinkCaptureThumbnail.Name = "LinkCaptureThumbnail"
        Me.LinkCaptureThumbnail.Size = New System.Drawing.Size(120, 13)
        Me.LinkCaptureThumbnail.TabIndex = 32
        Me.LinkCaptureThumbnail.TabStop = True
        Me.LinkCaptureThumbnail.Text = "Make a New Thumbnail"
        '
        'picPreviewIcon
        '
        Me.picPreviewIcon.BackColor = System.Drawing.Color.LightGray
        Me.picPreviewIcon.Location = New System.Drawing.Point(39, 90)
        Me.picPreviewIcon.Name = "picPreviewIcon"
        Me.picPreviewIcon.Size = New System.Drawing.Size(164, 164)
        Me.picPreviewIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPreviewIcon.TabIndex = 20
        Me.picPreviewIcon.TabStop = False
        '
        'TrackBar
        '
        Me.TrackBar.BackColor = System.Drawing.SystemColors.Control
        Me.TrackBar.LargeChange = 1
        Me.TrackBar.Location = New System.Drawing.Point(39, 260)
        Me.TrackBar.Maximum = 4
        Me.TrackBar.Minimum = 1
        Me.TrackBar.Name = "TrackBar"
        Me.TrackBar.Size = New System.Drawing.Size(164, 45)
        Me.TrackBar.TabIndex = 19
        Me.TrackBar.TabStop = False
        Me.TrackBar.Value = 4
        '
        'lblScrn
        '
        Me.lblScrn.AutoSize = True
        Me.lblScrn.Location = New System.Drawing.Point(36, 22)
        Me.lblScrn.Name = "lblScrn"
        Me.lblScrn.Size = New System.Drawing.Size(56, 13)
        Me.lblScrn.TabIndex = 29
        Me.lblScrn.Text = "Thumbnail"
        '
        'lblStnd
        '
        Me.lblStnd.AutoSize = True
        Me.lblStnd.Location = New System.Drawing.Point(36, 64)
        Me.lblStnd.Name = "lblStnd"
        Me.lblStnd.Size = New System.Drawing.Size(41, 13)
        Me.lblStnd.TabIndex = 31
        Me.lblStnd.Text = "Default"
        '
        'radioFav
        '
        Me.radioFav.AutoSize = True
        Me.radioFav.Location = New System.Drawing.Point(19, 42)
        Me.radioFav.Name = "radioFav"
        Me.radioFav.Size = New System.Drawing.Size(14, 13)
        Me.radioFav.TabIndex = 26
        Me.radioFav.TabStop = True
        Me.radioFav.UseVisualStyleBackColor = True
        '
        'radioStnd
        '
        Me.radioStnd.AutoSize = True
        Me.radioStnd.Location = New System.Drawing.Point(19, 63)
        Me.radioStnd.Name = "radioStnd"
        Me.radioStnd.Size = New System.Drawing.Size(14, 13)
        Me.radioStnd.TabIndex = 25
        Me.radioStnd.UseVisualStyleBackColor = True
        '
        'lblFav
        '
        Me.lblFav.AutoSize = True
        Me.lblFav.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFav.Location = New System.Drawing.Point(36, 43)
        Me.lblFav.Name = "lblFav"
        Me.lblFav.Size = New System.Drawing.Size(146, 13)
        Me.lblFav.TabIndex = 30
        Me.lblFav.Text = "Website Icon (Favorites Icon)"
        '
        'radioScrn
        '
        Me.radioScrn.AutoSize = True
        Me.radioScrn.Checked = True
        Me.radioScrn.Location = New System.Drawing.Point(19, 21)
        Me.radioScrn.Name = "radioScrn"
        Me.radioScrn.Size = New System.Drawing.Size(14, 13)
        Me.radioScrn.TabIndex = 27
        Me.radioScrn.TabStop = True
        Me.radioScrn.UseVisualStyleBackColor = True
        '
        'grpTitle
        '
        Me.grpTitle.Controls.Add(Me.tboxSiteName)
        Me.grpTitle.Enabled = False
        Me.grpTitle.Location = New System.Drawing.Point(13, 15)
        Me.grpTitle.Name = "grpTitle"
        Me.grpTitle.Size = New System.Drawing.Size(238, 49)
        Me.grpTitle.TabIndex = 37
        Me.grpTitle.TabStop = False
        Me.grpTitle.Text = "Select a Title"
        '
        'tboxSiteName
        '
        Me.tboxSiteName.Location = New System.Drawing.Point(10, 19)
        Me.tboxSiteName.Name = "tboxSiteName"
        Me.tboxSiteName.Size = New System.Drawing.Size(217, 20)
        Me.tboxSiteName.TabIndex = 23
        '
        'lblIcons
        '
        Me.lblIcons.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblIcons.AutoSize = True
        Me.lblIcons.Location = New System.Drawing.Point(3, 501)
        Me.lblIcons.Name = "lblIcons"
        Me.lblIcons.Size = New System.Drawing.Size(0, 13)
        Me.lblIcons.TabIndex = 28
        '
        'pnlCaptureThumbnail
        '
        Me.pnlCaptureThumbnail.BackColor = System.Drawing.Color.Black
        Me.pnlCaptureThumbnail.Controls.Add(Me.Label2)
        Me.pnlCaptureThumbnail.Controls.Add(Me.btnCancelThumbnail)
        Me.pnlCaptureThumbnail.Controls.Add(Me.btnCaptureThumbnail)
        Me.pnlCaptureThumbnail.Controls.Add(Me.Label1)
        Me.pnlCaptureThumbnail.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlCaptureThumbnail.Location = New System.Drawing.Point(0, 0)
        Me.pnlCaptureThumbnail.Name = "pnlCaptureThumbnail"
        Me.pnlCaptureThumbnail.Size = New System.Drawing.Size(521, 558)
        Me.pnlCaptureThumbnail.TabIndex = 22
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.LemonChiffon
        Me.Label2.Location = New System.Drawing.Point(12, 523)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 20)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Step 2.  Click..."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCancelThumbnail
        '
        Me.btnCancelThumbnail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelThumbnail.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancelThumbnail.Location = New System.Drawing.Point(426, 522)
        Me.btnCancelThumbnail.Name = "btnCancelThumbnail"
        Me.btnCancelThumbnail.Size = New System.Drawing.Size(86, 24)
        Me.btnCancelThumbnail.TabIndex = 12
        Me.btnCancelThumbnail.Text = "Cancel"
        '
        'btnCaptureThumbnail
        '
        Me.btnCaptureThumbnail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCaptureThumbnail.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCaptureThumbnail.Location = New System.Drawing.Point(142, 522)
        Me.btnCaptureThumbnail.Name = "btnCaptureThumbnail"
        Me.btnCaptureThumbnail.Size = New System.Drawing.Size(111, 24)
        Me.btnCaptureThumbnail.TabIndex = 1
        Me.btnCaptureThumbnail.Text = "Make Thumbnail"
        Me.btnCaptureThumbnail.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LemonChiffon
        Me.Label1.Location = New System.Drawing.Point(8, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(496, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Step 1. Move or resize the box below to crop your thumbnail. "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pboxScreenGrab
        '
        Me.pboxScreenGrab.Location = New System.Drawing.Point(12, 42)
        Me.pboxScreenGrab.Name = "pboxScreenGrab"
        Me.pboxScreenGrab.Size = New System.Drawing.Size(277, 238)
        Me.pboxScreenGrab.TabIndex = 23
        Me.pboxScreenGrab.TabStop = False
        '
        'frmBrowser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.ClientSize = New System.Drawing.Size(784, 558)
        Me.Controls.Add(Me.pboxScreenGrab)
        Me.Controls.Add(Me.pnlCaptureThumbnail)
        Me.Controls.Add(Me.pnlOptions)
        Me.Controls.Add(Me.btnGo)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.txtAddress)
        Me.DoubleBuffered = True
        Me.MinimizeBox = False
        Me.Name = "frmBrowser"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Manually Add a Website"
        Me.pnlOptions.ResumeLayout(False)
        Me.pnlOptions.PerformLayout()
        Me.grpOptions.ResumeLayout(False)
        Me.grpOptions.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpIcons.ResumeLayout(False)
        Me.grpIcons.PerformLayout()
        CType(Me.picPreviewIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTitle.ResumeLayout(False)
        Me.grpTitle.PerformLayout()
        Me.pnlCaptureThumbnail.ResumeLayout(False)
        Me.pnlCaptureThumbnail.PerformLayout()
        CType(Me.pboxScreenGrab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents btnGo As System.Windows.Forms.Button
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnAddSite As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents pnlOptions As System.Windows.Forms.Panel
    Friend WithEvents radioStnd As System.Windows.Forms.RadioButton
    Friend WithEvents radioScrn As System.Windows.Forms.RadioButton
    Friend WithEvents radioFav As System.Windows.Forms.RadioButton
    Friend WithEvents lblScrn As System.Windows.Forms.Label
    Friend WithEvents lblIcons As System.Windows.Forms.Label
    Friend WithEvents lblStnd As System.Windows.Forms.Label
    Friend WithEvents lblFav As System.Windows.Forms.Label
    Friend WithEvents tboxSiteName As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents chkBlockDomainChange As System.Windows.Forms.CheckBox
    Friend WithEvents chkBlockPopUps As System.Windows.Forms.CheckBox
    Friend WithEvents grpOptions As System.Windows.Forms.GroupBox
    Friend WithEvents grpIcons As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents picPreviewIcon As System.Windows.Forms.PictureBox
    Friend WithEvents TrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents grpTitle As System.Windows.Forms.GroupBox
    Friend WithEvents pnlCaptureThumbnail As System.Windows.Forms.Panel
    Friend WithEvents btnCaptureThumbnail As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pboxScreenGrab As System.Windows.Forms.PictureBox
    Friend WithEvents LinkCaptureThumbnail As System.Windows.Forms.LinkLabel
    Friend WithEvents btnCancelThumbnail As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
