<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActivation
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmActivation))
        Me.pnlNav = New System.Windows.Forms.Panel()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.lblKeepFontInRAM = New System.Windows.Forms.Label()
        Me.btnQuit = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.LinkLabel_BuyNow = New System.Windows.Forms.LinkLabel()
        Me.pnl1_EnterSN = New System.Windows.Forms.Panel()
        Me.ProgressBar_Trial = New System.Windows.Forms.ProgressBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblTrialMsg = New System.Windows.Forms.Label()
        Me.picCheckmark1 = New System.Windows.Forms.PictureBox()
        Me.tboxSN5 = New System.Windows.Forms.TextBox()
        Me.tboxSN4 = New System.Windows.Forms.TextBox()
        Me.tboxSN3 = New System.Windows.Forms.TextBox()
        Me.tboxSN2 = New System.Windows.Forms.TextBox()
        Me.tboxSN_Placeholder = New System.Windows.Forms.TextBox()
        Me.lblSN = New System.Windows.Forms.Label()
        Me.radioBtnTrial = New System.Windows.Forms.RadioButton()
        Me.radiobtnSN = New System.Windows.Forms.RadioButton()
        Me.lbldescription = New System.Windows.Forms.Label()
        Me.lblChooseOption = New System.Windows.Forms.Label()
        Me.pnl2_ActivateOptions = New System.Windows.Forms.Panel()
        Me.pnlWait = New System.Windows.Forms.Panel()
        Me.lblWait = New System.Windows.Forms.Label()
        Me.radioActivateLater = New System.Windows.Forms.RadioButton()
        Me.lblClickBtn = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.radioActivateManually = New System.Windows.Forms.RadioButton()
        Me.radioActivateOnline = New System.Windows.Forms.RadioButton()
        Me.lblTimeframe = New System.Windows.Forms.Label()
        Me.lblInstructions = New System.Windows.Forms.Label()
        Me.pnl3_ActivateOffline = New System.Windows.Forms.Panel()
        Me.tboxReadOnlySN = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tboxActivationCode = New System.Windows.Forms.TextBox()
        Me.lblActivationCode = New System.Windows.Forms.Label()
        Me.tboxWebSite = New System.Windows.Forms.TextBox()
        Me.tboxInstallationID = New System.Windows.Forms.TextBox()
        Me.lblInstallationID = New System.Windows.Forms.Label()
        Me.lblInstructions2 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.picCheckmark2 = New System.Windows.Forms.PictureBox()
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.lblHeader_title = New System.Windows.Forms.Label()
        Me.pnl5_ActivationSuccessful = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.pnl4_ActivationFailed = New System.Windows.Forms.Panel()
        Me.lblFailureMsg = New System.Windows.Forms.Label()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.pnlNav.SuspendLayout()
        Me.pnl1_EnterSN.SuspendLayout()
        CType(Me.picCheckmark1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl2_ActivateOptions.SuspendLayout()
        Me.pnlWait.SuspendLayout()
        Me.pnl3_ActivateOffline.SuspendLayout()
        CType(Me.picCheckmark2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeader.SuspendLayout()
        Me.pnl5_ActivationSuccessful.SuspendLayout()
        Me.pnl4_ActivationFailed.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlNav
        '
        Me.pnlNav.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlNav.Controls.Add(Me.btnPrint)
        Me.pnlNav.Controls.Add(Me.lblKeepFontInRAM)
        Me.pnlNav.Controls.Add(Me.btnQuit)
        Me.pnlNav.Controls.Add(Me.btnNext)
        Me.pnlNav.Controls.Add(Me.btnBack)
        Me.pnlNav.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlNav.Location = New System.Drawing.Point(0, 324)
        Me.pnlNav.Name = "pnlNav"
        Me.pnlNav.Size = New System.Drawing.Size(522, 40)
        Me.pnlNav.TabIndex = 1
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(215, 10)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(101, 24)
        Me.btnPrint.TabIndex = 32
        Me.btnPrint.Text = "Print This Info"
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrint.UseVisualStyleBackColor = False
        Me.btnPrint.Visible = False
        '
        'lblKeepFontInRAM
        '
        Me.lblKeepFontInRAM.AutoSize = True
        Me.lblKeepFontInRAM.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKeepFontInRAM.Location = New System.Drawing.Point(190, 15)
        Me.lblKeepFontInRAM.Name = "lblKeepFontInRAM"
        Me.lblKeepFontInRAM.Size = New System.Drawing.Size(0, 20)
        Me.lblKeepFontInRAM.TabIndex = 31
        '
        'btnQuit
        '
        Me.btnQuit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnQuit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnQuit.Location = New System.Drawing.Point(12, 10)
        Me.btnQuit.Name = "btnQuit"
        Me.btnQuit.Size = New System.Drawing.Size(76, 24)
        Me.btnQuit.TabIndex = 30
        Me.btnQuit.Text = "Quit"
        Me.btnQuit.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNext.Location = New System.Drawing.Point(434, 10)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(76, 24)
        Me.btnNext.TabIndex = 19
        Me.btnNext.Text = "Next >"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnBack
        '
        Me.btnBack.Enabled = False
        Me.btnBack.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBack.Location = New System.Drawing.Point(337, 10)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(76, 24)
        Me.btnBack.TabIndex = 20
        Me.btnBack.Text = "< Back"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'LinkLabel_BuyNow
        '
        Me.LinkLabel_BuyNow.AutoSize = True
        Me.LinkLabel_BuyNow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel_BuyNow.Location = New System.Drawing.Point(317, 83)
        Me.LinkLabel_BuyNow.Name = "LinkLabel_BuyNow"
        Me.LinkLabel_BuyNow.Size = New System.Drawing.Size(111, 13)
        Me.LinkLabel_BuyNow.TabIndex = 18
        Me.LinkLabel_BuyNow.TabStop = True
        Me.LinkLabel_BuyNow.Text = "click here to buy now."
        '
        'pnl1_EnterSN
        '
        Me.pnl1_EnterSN.BackColor = System.Drawing.Color.Transparent
        Me.pnl1_EnterSN.Controls.Add(Me.LinkLabel_BuyNow)
        Me.pnl1_EnterSN.Controls.Add(Me.ProgressBar_Trial)
        Me.pnl1_EnterSN.Controls.Add(Me.Label3)
        Me.pnl1_EnterSN.Controls.Add(Me.lblTrialMsg)
        Me.pnl1_EnterSN.Controls.Add(Me.picCheckmark1)
        Me.pnl1_EnterSN.Controls.Add(Me.tboxSN5)
        Me.pnl1_EnterSN.Controls.Add(Me.tboxSN4)
        Me.pnl1_EnterSN.Controls.Add(Me.tboxSN3)
        Me.pnl1_EnterSN.Controls.Add(Me.tboxSN2)
        Me.pnl1_EnterSN.Controls.Add(Me.tboxSN_Placeholder)
        Me.pnl1_EnterSN.Controls.Add(Me.lblSN)
        Me.pnl1_EnterSN.Controls.Add(Me.radioBtnTrial)
        Me.pnl1_EnterSN.Controls.Add(Me.radiobtnSN)
        Me.pnl1_EnterSN.Controls.Add(Me.lbldescription)
        Me.pnl1_EnterSN.Controls.Add(Me.lblChooseOption)
        Me.pnl1_EnterSN.Location = New System.Drawing.Point(7, 46)
        Me.pnl1_EnterSN.Name = "pnl1_EnterSN"
        Me.pnl1_EnterSN.Size = New System.Drawing.Size(532, 263)
        Me.pnl1_EnterSN.TabIndex = 10
        Me.pnl1_EnterSN.Visible = False
        '
        'ProgressBar_Trial
        '
        Me.ProgressBar_Trial.BackColor = System.Drawing.Color.Red
        Me.ProgressBar_Trial.Location = New System.Drawing.Point(59, 215)
        Me.ProgressBar_Trial.Maximum = 15
        Me.ProgressBar_Trial.Name = "ProgressBar_Trial"
        Me.ProgressBar_Trial.Size = New System.Drawing.Size(388, 10)
        Me.ProgressBar_Trial.Step = 1
        Me.ProgressBar_Trial.TabIndex = 19
        Me.ProgressBar_Trial.Value = 15
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Yellow
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(143, 156)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(339, 18)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Tip: You can paste the entire serial number into the first box."
        '
        'lblTrialMsg
        '
        Me.lblTrialMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrialMsg.ForeColor = System.Drawing.Color.Firebrick
        Me.lblTrialMsg.Location = New System.Drawing.Point(68, 233)
        Me.lblTrialMsg.Name = "lblTrialMsg"
        Me.lblTrialMsg.Size = New System.Drawing.Size(402, 24)
        Me.lblTrialMsg.TabIndex = 16
        Me.lblTrialMsg.Visible = False
        '
        'picCheckmark1
        '
        Me.picCheckmark1.Image = CType(resources.GetObject("picCheckmark1.Image"), System.Drawing.Image)
        Me.picCheckmark1.Location = New System.Drawing.Point(9, 115)
        Me.picCheckmark1.Name = "picCheckmark1"
        Me.picCheckmark1.Size = New System.Drawing.Size(48, 50)
        Me.picCheckmark1.TabIndex = 14
        Me.picCheckmark1.TabStop = False
        Me.picCheckmark1.Visible = False
        '
        'tboxSN5
        '
        Me.tboxSN5.AcceptsReturn = True
        Me.tboxSN5.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.tboxSN5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tboxSN5.Location = New System.Drawing.Point(391, 128)
        Me.tboxSN5.MaxLength = 5
        Me.tboxSN5.Name = "tboxSN5"
        Me.tboxSN5.Size = New System.Drawing.Size(45, 20)
        Me.tboxSN5.TabIndex = 4
        '
        'tboxSN4
        '
        Me.tboxSN4.AcceptsReturn = True
        Me.tboxSN4.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.tboxSN4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tboxSN4.Location = New System.Drawing.Point(340, 129)
        Me.tboxSN4.MaxLength = 5
        Me.tboxSN4.Name = "tboxSN4"
        Me.tboxSN4.Size = New System.Drawing.Size(45, 20)
        Me.tboxSN4.TabIndex = 3
        '
        'tboxSN3
        '
        Me.tboxSN3.AcceptsReturn = True
        Me.tboxSN3.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.tboxSN3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tboxSN3.Location = New System.Drawing.Point(289, 129)
        Me.tboxSN3.MaxLength = 5
        Me.tboxSN3.Name = "tboxSN3"
        Me.tboxSN3.Size = New System.Drawing.Size(45, 20)
        Me.tboxSN3.TabIndex = 2
        '
        'tboxSN2
        '
        Me.tboxSN2.AcceptsReturn = True
        Me.tboxSN2.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.tboxSN2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tboxSN2.Location = New System.Drawing.Point(238, 129)
        Me.tboxSN2.MaxLength = 5
        Me.tboxSN2.Name = "tboxSN2"
        Me.tboxSN2.Size = New System.Drawing.Size(45, 20)
        Me.tboxSN2.TabIndex = 1
        '
        'tboxSN_Placeholder
        '
        Me.tboxSN_Placeholder.AcceptsReturn = True
        Me.tboxSN_Placeholder.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.tboxSN_Placeholder.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tboxSN_Placeholder.Location = New System.Drawing.Point(146, 129)
        Me.tboxSN_Placeholder.MaxLength = 5
        Me.tboxSN_Placeholder.Name = "tboxSN_Placeholder"
        Me.tboxSN_Placeholder.Size = New System.Drawing.Size(67, 26)
        Me.tboxSN_Placeholder.TabIndex = 0
        Me.tboxSN_Placeholder.TabStop = False
        Me.tboxSN_Placeholder.Visible = False
        '
        'lblSN
        '
        Me.lblSN.AutoSize = True
        Me.lblSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSN.Location = New System.Drawing.Point(56, 135)
        Me.lblSN.Name = "lblSN"
        Me.lblSN.Size = New System.Drawing.Size(90, 13)
        Me.lblSN.TabIndex = 8
        Me.lblSN.Text = "Serial Number:"
        '
        'radioBtnTrial
        '
        Me.radioBtnTrial.AutoSize = True
        Me.radioBtnTrial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioBtnTrial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.radioBtnTrial.Location = New System.Drawing.Point(38, 198)
        Me.radioBtnTrial.Name = "radioBtnTrial"
        Me.radioBtnTrial.Size = New System.Drawing.Size(261, 17)
        Me.radioBtnTrial.TabIndex = 0
        Me.radioBtnTrial.Text = "I want to try this product free for 15 days."
        Me.radioBtnTrial.UseVisualStyleBackColor = True
        '
        'radiobtnSN
        '
        Me.radiobtnSN.AutoSize = True
        Me.radiobtnSN.Checked = True
        Me.radiobtnSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radiobtnSN.Location = New System.Drawing.Point(38, 40)
        Me.radiobtnSN.Name = "radiobtnSN"
        Me.radiobtnSN.Size = New System.Drawing.Size(245, 17)
        Me.radiobtnSN.TabIndex = 0
        Me.radiobtnSN.TabStop = True
        Me.radiobtnSN.Text = "I have a serial number for this product."
        Me.radiobtnSN.UseVisualStyleBackColor = True
        '
        'lbldescription
        '
        Me.lbldescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldescription.Location = New System.Drawing.Point(56, 57)
        Me.lbldescription.Name = "lbldescription"
        Me.lbldescription.Size = New System.Drawing.Size(447, 45)
        Me.lbldescription.TabIndex = 5
        Me.lbldescription.Text = resources.GetString("lbldescription.Text")
        '
        'lblChooseOption
        '
        Me.lblChooseOption.AutoSize = True
        Me.lblChooseOption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChooseOption.Location = New System.Drawing.Point(9, 7)
        Me.lblChooseOption.Name = "lblChooseOption"
        Me.lblChooseOption.Size = New System.Drawing.Size(178, 16)
        Me.lblChooseOption.TabIndex = 4
        Me.lblChooseOption.Text = "Choose an option below:"
        '
        'pnl2_ActivateOptions
        '
        Me.pnl2_ActivateOptions.BackColor = System.Drawing.Color.Transparent
        Me.pnl2_ActivateOptions.Controls.Add(Me.pnlWait)
        Me.pnl2_ActivateOptions.Controls.Add(Me.radioActivateLater)
        Me.pnl2_ActivateOptions.Controls.Add(Me.lblClickBtn)
        Me.pnl2_ActivateOptions.Controls.Add(Me.Label4)
        Me.pnl2_ActivateOptions.Controls.Add(Me.Label1)
        Me.pnl2_ActivateOptions.Controls.Add(Me.radioActivateManually)
        Me.pnl2_ActivateOptions.Controls.Add(Me.radioActivateOnline)
        Me.pnl2_ActivateOptions.Controls.Add(Me.lblTimeframe)
        Me.pnl2_ActivateOptions.Controls.Add(Me.lblInstructions)
        Me.pnl2_ActivateOptions.Location = New System.Drawing.Point(26, 59)
        Me.pnl2_ActivateOptions.Name = "pnl2_ActivateOptions"
        Me.pnl2_ActivateOptions.Size = New System.Drawing.Size(532, 259)
        Me.pnl2_ActivateOptions.TabIndex = 11
        Me.pnl2_ActivateOptions.Visible = False
        '
        'pnlWait
        '
        Me.pnlWait.Controls.Add(Me.lblWait)
        Me.pnlWait.Location = New System.Drawing.Point(965, 64)
        Me.pnlWait.Name = "pnlWait"
        Me.pnlWait.Size = New System.Drawing.Size(407, 178)
        Me.pnlWait.TabIndex = 14
        Me.pnlWait.Visible = False
        '
        'lblWait
        '
        Me.lblWait.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblWait.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWait.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.lblWait.Location = New System.Drawing.Point(15, 36)
        Me.lblWait.Name = "lblWait"
        Me.lblWait.Size = New System.Drawing.Size(383, 73)
        Me.lblWait.TabIndex = 14
        Me.lblWait.Text = "Connecting to the Birchwood Labs Activation Portal.  Please Wait..."
        Me.lblWait.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'radioActivateLater
        '
        Me.radioActivateLater.AutoSize = True
        Me.radioActivateLater.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioActivateLater.Location = New System.Drawing.Point(67, 182)
        Me.radioActivateLater.Name = "radioActivateLater"
        Me.radioActivateLater.Size = New System.Drawing.Size(105, 17)
        Me.radioActivateLater.TabIndex = 15
        Me.radioActivateLater.Text = "Activate Later"
        Me.radioActivateLater.UseVisualStyleBackColor = True
        '
        'lblClickBtn
        '
        Me.lblClickBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClickBtn.Location = New System.Drawing.Point(85, 64)
        Me.lblClickBtn.Name = "lblClickBtn"
        Me.lblClickBtn.Size = New System.Drawing.Size(400, 19)
        Me.lblClickBtn.TabIndex = 8
        Me.lblClickBtn.Text = "Activate this software via the Internet -- It only takes a few seconds."
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(84, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(364, 33)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Note:  Birchwood Labs does not receive or use any personal data during th" & _
            "is activation."
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(81, 142)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(359, 34)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Use this option if this computer does not have an Internet connection, or if you p" & _
            "erfer to manually go to our secure site to obtain an activation code."
        '
        'radioActivateManually
        '
        Me.radioActivateManually.AutoSize = True
        Me.radioActivateManually.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioActivateManually.Location = New System.Drawing.Point(67, 124)
        Me.radioActivateManually.Name = "radioActivateManually"
        Me.radioActivateManually.Size = New System.Drawing.Size(126, 17)
        Me.radioActivateManually.TabIndex = 10
        Me.radioActivateManually.Text = "Activate Manually"
        Me.radioActivateManually.UseVisualStyleBackColor = True
        '
        'radioActivateOnline
        '
        Me.radioActivateOnline.AutoSize = True
        Me.radioActivateOnline.Checked = True
        Me.radioActivateOnline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioActivateOnline.Location = New System.Drawing.Point(67, 44)
        Me.radioActivateOnline.Name = "radioActivateOnline"
        Me.radioActivateOnline.Size = New System.Drawing.Size(207, 17)
        Me.radioActivateOnline.TabIndex = 9
        Me.radioActivateOnline.TabStop = True
        Me.radioActivateOnline.Text = "Activate Online (Recommended)"
        Me.radioActivateOnline.UseVisualStyleBackColor = True
        '
        'lblTimeframe
        '
        Me.lblTimeframe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeframe.Location = New System.Drawing.Point(81, 202)
        Me.lblTimeframe.Name = "lblTimeframe"
        Me.lblTimeframe.Size = New System.Drawing.Size(391, 40)
        Me.lblTimeframe.TabIndex = 6
        Me.lblTimeframe.Text = "You have 30 days to complete activating this product.  After 30 days you will be " & _
            "unable to use this product until you successfully complete activation."
        '
        'lblInstructions
        '
        Me.lblInstructions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstructions.Location = New System.Drawing.Point(13, 6)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(344, 43)
        Me.lblInstructions.TabIndex = 5
        Me.lblInstructions.Text = "Activation protects Birchwood Labs from unauthorized copying of this soft" & _
            "ware and ensures that you have a genuine copy."
        '
        'pnl3_ActivateOffline
        '
        Me.pnl3_ActivateOffline.BackColor = System.Drawing.Color.Transparent
        Me.pnl3_ActivateOffline.Controls.Add(Me.tboxReadOnlySN)
        Me.pnl3_ActivateOffline.Controls.Add(Me.Label6)
        Me.pnl3_ActivateOffline.Controls.Add(Me.Label5)
        Me.pnl3_ActivateOffline.Controls.Add(Me.tboxActivationCode)
        Me.pnl3_ActivateOffline.Controls.Add(Me.lblActivationCode)
        Me.pnl3_ActivateOffline.Controls.Add(Me.tboxWebSite)
        Me.pnl3_ActivateOffline.Controls.Add(Me.tboxInstallationID)
        Me.pnl3_ActivateOffline.Controls.Add(Me.lblInstallationID)
        Me.pnl3_ActivateOffline.Controls.Add(Me.lblInstructions2)
        Me.pnl3_ActivateOffline.Controls.Add(Me.Label2)
        Me.pnl3_ActivateOffline.Controls.Add(Me.LinkLabel2)
        Me.pnl3_ActivateOffline.Controls.Add(Me.LinkLabel1)
        Me.pnl3_ActivateOffline.Controls.Add(Me.picCheckmark2)
        Me.pnl3_ActivateOffline.Location = New System.Drawing.Point(1, 49)
        Me.pnl3_ActivateOffline.Name = "pnl3_ActivateOffline"
        Me.pnl3_ActivateOffline.Size = New System.Drawing.Size(535, 256)
        Me.pnl3_ActivateOffline.TabIndex = 12
        Me.pnl3_ActivateOffline.Visible = False
        '
        'tboxReadOnlySN
        '
        Me.tboxReadOnlySN.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tboxReadOnlySN.Location = New System.Drawing.Point(109, 103)
        Me.tboxReadOnlySN.Name = "tboxReadOnlySN"
        Me.tboxReadOnlySN.ReadOnly = True
        Me.tboxReadOnlySN.Size = New System.Drawing.Size(388, 26)
        Me.tboxReadOnlySN.TabIndex = 32
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(18, 110)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 17)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = "Serial Number:"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(18, 85)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(356, 19)
        Me.Label5.TabIndex = 30
        Me.Label5.Text = "On the web page you will need to enter the following..."
        '
        'tboxActivationCode
        '
        Me.tboxActivationCode.AccessibleDescription = "tboxActivationCode"
        Me.tboxActivationCode.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.tboxActivationCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tboxActivationCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tboxActivationCode.Location = New System.Drawing.Point(124, 220)
        Me.tboxActivationCode.Name = "tboxActivationCode"
        Me.tboxActivationCode.Size = New System.Drawing.Size(349, 26)
        Me.tboxActivationCode.TabIndex = 10
        '
        'lblActivationCode
        '
        Me.lblActivationCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActivationCode.Location = New System.Drawing.Point(18, 224)
        Me.lblActivationCode.Name = "lblActivationCode"
        Me.lblActivationCode.Size = New System.Drawing.Size(111, 17)
        Me.lblActivationCode.TabIndex = 12
        Me.lblActivationCode.Text = "Activation Code:"
        '
        'tboxWebSite
        '
        Me.tboxWebSite.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tboxWebSite.ForeColor = System.Drawing.Color.RoyalBlue
        Me.tboxWebSite.Location = New System.Drawing.Point(21, 39)
        Me.tboxWebSite.Name = "tboxWebSite"
        Me.tboxWebSite.ReadOnly = True
        Me.tboxWebSite.Size = New System.Drawing.Size(421, 26)
        Me.tboxWebSite.TabIndex = 11
        Me.tboxWebSite.Text = "http://www.birchwoodlabs.example/Activate.aspx"
        '
        'tboxInstallationID
        '
        Me.tboxInstallationID.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tboxInstallationID.Location = New System.Drawing.Point(109, 140)
        Me.tboxInstallationID.Name = "tboxInstallationID"
        Me.tboxInstallationID.ReadOnly = True
        Me.tboxInstallationID.Size = New System.Drawing.Size(119, 26)
        Me.tboxInstallationID.TabIndex = 8
        '
        'lblInstallationID
        '
        Me.lblInstallationID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstallationID.Location = New System.Drawing.Point(18, 150)
        Me.lblInstallationID.Name = "lblInstallationID"
        Me.lblInstallationID.Size = New System.Drawing.Size(100, 17)
        Me.lblInstallationID.TabIndex = 6
        Me.lblInstallationID.Text = "Installation ID:"
        '
        'lblInstructions2
        '
        Me.lblInstructions2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstructions2.Location = New System.Drawing.Point(18, 22)
        Me.lblInstructions2.Name = "lblInstructions2"
        Me.lblInstructions2.Size = New System.Drawing.Size(416, 14)
        Me.lblInstructions2.TabIndex = 5
        Me.lblInstructions2.Text = "Visit our website to obtain an activation code from the following page..."
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(18, 202)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(416, 22)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Then, enter the activation code that the web page produced, into the box below..." & _
            ""
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(408, 130)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(89, 13)
        Me.LinkLabel2.TabIndex = 28
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Copy to clipboard"
        Me.LinkLabel2.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(139, 166)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(89, 13)
        Me.LinkLabel1.TabIndex = 29
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Copy to clipboard"
        Me.LinkLabel1.Visible = False
        '
        'picCheckmark2
        '
        Me.picCheckmark2.Image = CType(resources.GetObject("picCheckmark2.Image"), System.Drawing.Image)
        Me.picCheckmark2.Location = New System.Drawing.Point(480, 202)
        Me.picCheckmark2.Name = "picCheckmark2"
        Me.picCheckmark2.Size = New System.Drawing.Size(50, 50)
        Me.picCheckmark2.TabIndex = 15
        Me.picCheckmark2.TabStop = False
        Me.picCheckmark2.Visible = False
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.Color.Transparent
        Me.pnlHeader.Controls.Add(Me.lblHeader_title)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(522, 40)
        Me.pnlHeader.TabIndex = 13
        '
        'lblHeader_title
        '
        Me.lblHeader_title.AutoSize = True
        Me.lblHeader_title.BackColor = System.Drawing.Color.Transparent
        Me.lblHeader_title.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader_title.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblHeader_title.Location = New System.Drawing.Point(5, 4)
        Me.lblHeader_title.Name = "lblHeader_title"
        Me.lblHeader_title.Size = New System.Drawing.Size(159, 22)
        Me.lblHeader_title.TabIndex = 0
        Me.lblHeader_title.Text = "Let's get started"
        '
        'pnl5_ActivationSuccessful
        '
        Me.pnl5_ActivationSuccessful.BackColor = System.Drawing.Color.Transparent
        Me.pnl5_ActivationSuccessful.Controls.Add(Me.Label9)
        Me.pnl5_ActivationSuccessful.Controls.Add(Me.Label7)
        Me.pnl5_ActivationSuccessful.Controls.Add(Me.Label8)
        Me.pnl5_ActivationSuccessful.Location = New System.Drawing.Point(-5, 53)
        Me.pnl5_ActivationSuccessful.Name = "pnl5_ActivationSuccessful"
        Me.pnl5_ActivationSuccessful.Size = New System.Drawing.Size(532, 259)
        Me.pnl5_ActivationSuccessful.TabIndex = 14
        Me.pnl5_ActivationSuccessful.Visible = False
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(57, 70)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(443, 30)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Activation Successful!"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(57, 147)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(423, 95)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "If you wish to move this software to another computer, please contact Support@birc" & _
            "hwoodlabs.example for assistance."
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(57, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(443, 37)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "This product is now associated with this specific computer."
        '
        'pnl4_ActivationFailed
        '
        Me.pnl4_ActivationFailed.BackColor = System.Drawing.Color.Transparent
        Me.pnl4_ActivationFailed.Controls.Add(Me.lblFailureMsg)
        Me.pnl4_ActivationFailed.Location = New System.Drawing.Point(3, 61)
        Me.pnl4_ActivationFailed.Name = "pnl4_ActivationFailed"
        Me.pnl4_ActivationFailed.Size = New System.Drawing.Size(532, 259)
        Me.pnl4_ActivationFailed.TabIndex = 15
        Me.pnl4_ActivationFailed.Visible = False
        '
        'lblFailureMsg
        '
        Me.lblFailureMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFailureMsg.Location = New System.Drawing.Point(42, 56)
        Me.lblFailureMsg.Name = "lblFailureMsg"
        Me.lblFailureMsg.Size = New System.Drawing.Size(430, 161)
        Me.lblFailureMsg.TabIndex = 5
        Me.lblFailureMsg.Text = "Activation Failed."
        '
        'PrintDocument1
        '
        '
        'frmActivation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(522, 364)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnl3_ActivateOffline)
        Me.Controls.Add(Me.pnl2_ActivateOptions)
        Me.Controls.Add(Me.pnl1_EnterSN)
        Me.Controls.Add(Me.pnl4_ActivationFailed)
        Me.Controls.Add(Me.pnl5_ActivationSuccessful)
        Me.Controls.Add(Me.pnlNav)
        Me.Controls.Add(Me.pnlHeader)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmActivation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Product Activation"
        Me.pnlNav.ResumeLayout(False)
        Me.pnlNav.PerformLayout()
        Me.pnl1_EnterSN.ResumeLayout(False)
        Me.pnl1_EnterSN.PerformLayout()
        CType(Me.picCheckmark1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl2_ActivateOptions.ResumeLayout(False)
        Me.pnl2_ActivateOptions.PerformLayout()
        Me.pnlWait.ResumeLayout(False)
        Me.pnl3_ActivateOffline.ResumeLayout(False)
        Me.pnl3_ActivateOffline.PerformLayout()
        CType(Me.picCheckmark2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlHeader.PerformLayout()
        Me.pnl5_ActivationSuccessful.ResumeLayout(False)
        Me.pnl4_ActivationFailed.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlNav As System.Windows.Forms.Panel
    Friend WithEvents btnQuit As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents pnl1_EnterSN As System.Windows.Forms.Panel
    Friend WithEvents radiobtnSN As System.Windows.Forms.RadioButton
    Friend WithEvents lbldescription As System.Windows.Forms.Label
    Friend WithEvents lblChooseOption As System.Windows.Forms.Label
    Friend WithEvents lblSN As System.Windows.Forms.Label
    Friend WithEvents radioBtnTrial As System.Windows.Forms.RadioButton
    Friend WithEvents tboxSN_Placeholder As System.Windows.Forms.TextBox
    Friend WithEvents pnl2_ActivateOptions As System.Windows.Forms.Panel
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents lblTimeframe As System.Windows.Forms.Label
    Friend WithEvents lblClickBtn As System.Windows.Forms.Label
    Friend WithEvents pnl3_ActivateOffline As System.Windows.Forms.Panel
    Friend WithEvents lblInstallationID As System.Windows.Forms.Label
    Friend WithEvents lblInstructions2 As System.Windows.Forms.Label
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents lblHeader_title As System.Windows.Forms.Label
    Friend WithEvents radioActivateManually As System.Windows.Forms.RadioButton
    Friend WithEvents radioActivateOnline As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblActivationCode As System.Windows.Forms.Label
    Friend WithEvents tboxWebSite As System.Windows.Forms.TextBox
    Friend WithEvents tboxActivationCode As System.Windows.Forms.TextBox
    Friend WithEvents tboxInstallationID As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tboxSN5 As System.Windows.Forms.TextBox
    Friend WithEvents tboxSN4 As System.Windows.Forms.TextBox
    Friend WithEvents tboxSN3 As System.Windows.Forms.TextBox
    Friend WithEvents tboxSN2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents picCheckmark1 As System.Windows.Forms.PictureBox
    Friend WithEvents picCheckmark2 As System.Windows.Forms.PictureBox
    Friend WithEvents pnl5_ActivationSuccessful As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents pnl4_ActivationFailed As System.Windows.Forms.Panel
    Friend WithEvents lblFailureMsg As System.Windows.Forms.Label
    Friend WithEvents lblTrialMsg As System.Windows.Forms.Label
    Friend WithEvents lblKeepFontInRAM As System.Windows.Forms.Label
    Friend WithEvents pnlWait As System.Windows.Forms.Panel
    Friend WithEvents lblWait As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents radioActivateLater As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tboxReadOnlySN As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel_BuyNow As System.Windows.Forms.LinkLabel
    Friend WithEvents ProgressBar_Trial As System.Windows.Forms.ProgressBar
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents btnPrint As System.Windows.Forms.Button
End Class
