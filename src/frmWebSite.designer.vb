<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWebSite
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

    Friend WithEvents lblSiteName As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents tboxSiteName As System.Windows.Forms.TextBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents ImageListAppsSmall As System.Windows.Forms.ImageList
    Friend WithEvents ImageListSitesSmall As System.Windows.Forms.ImageList
    Friend WithEvents chkBlockPopUps As System.Windows.Forms.CheckBox
    Friend WithEvents chkBlockDomainChange As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWebSite))
        Me.lblSiteName = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.tboxSiteName = New System.Windows.Forms.TextBox
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageListAppsSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListSitesSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.chkBlockPopUps = New System.Windows.Forms.CheckBox
        Me.chkBlockDomainChange = New System.Windows.Forms.CheckBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblSiteName
        '
        Me.lblSiteName.AutoSize = True
        Me.lblSiteName.Location = New System.Drawing.Point(20, 13)
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Size = New System.Drawing.Size(80, 13)
        Me.lblSiteName.TabIndex = 2
        Me.lblSiteName.Text = "Website  Name"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Enabled = False
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSave.Location = New System.Drawing.Point(365, 122)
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
        Me.btnCancel.Location = New System.Drawing.Point(444, 122)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 24)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Picture Files|*.gif;*.jpg;*.jpeg;*.png;*.bmp;*.ico;*.wmf;*.emf|All files|*.*"
        '
        'tboxSiteName
        '
        Me.tboxSiteName.Location = New System.Drawing.Point(23, 29)
        Me.tboxSiteName.Name = "tboxSiteName"
        Me.tboxSiteName.Size = New System.Drawing.Size(454, 20)
        Me.tboxSiteName.TabIndex = 10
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
        'ImageListSitesSmall
        '
        Me.ImageListSitesSmall.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageListSitesSmall.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageListSitesSmall.TransparentColor = System.Drawing.Color.Transparent
        '
        'chkBlockPopUps
        '
        Me.chkBlockPopUps.AutoSize = True
        Me.chkBlockPopUps.Location = New System.Drawing.Point(53, 65)
        Me.chkBlockPopUps.Name = "chkBlockPopUps"
        Me.chkBlockPopUps.Size = New System.Drawing.Size(327, 17)
        Me.chkBlockPopUps.TabIndex = 17
        Me.chkBlockPopUps.Text = "Block Pop-Ups on this Site (check if ads are interfering with site)"
        Me.chkBlockPopUps.UseVisualStyleBackColor = True
        '
        'chkBlockDomainChange
        '
        Me.chkBlockDomainChange.AutoSize = True
        Me.chkBlockDomainChange.Location = New System.Drawing.Point(53, 101)
        Me.chkBlockDomainChange.Name = "chkBlockDomainChange"
        Me.chkBlockDomainChange.Size = New System.Drawing.Size(243, 17)
        Me.chkBlockDomainChange.TabIndex = 18
        Me.chkBlockDomainChange.Text = "Block Links to Other Sites (stay within the site)"
        Me.chkBlockDomainChange.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(23, 95)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 23)
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(23, 59)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(24, 23)
        Me.PictureBox2.TabIndex = 20
        Me.PictureBox2.TabStop = False
        '
        'frmWebSite
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(524, 157)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.chkBlockDomainChange)
        Me.Controls.Add(Me.chkBlockPopUps)
        Me.Controls.Add(Me.tboxSiteName)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblSiteName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWebSite"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Website Options..."
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
