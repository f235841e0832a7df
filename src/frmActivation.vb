Imports System.Math
Imports System.Security.Principal
Imports System.Net.NetworkInformation
Imports System.Runtime.InteropServices

Public Class frmActivation

    Dim CurPanel As Integer = 1
    Dim SN As String = ""
    Dim AC As String = ""
    Dim InstallationID As String = ""
    Dim EncryptedInstallationID As String = ""
    Dim tboxSN1 As New TrapPasteTextBox
    Dim BuyLink As String = "http://www.birchwoodlabs.example/purchase.aspx"

    Dim myfont As New Drawing.Text.PrivateFontCollection
    Dim fnthdl As System.Runtime.InteropServices.GCHandle  ' The handle to the pinned memory within our font file.
    Dim gdihdl As IntPtr            ' The handle to the font in GDI memory.
    Dim FontLen As Integer = My.Resources.ProFontWindows.Length ' The length of the font.
    Dim cnt As Integer
    Dim SlashedZeroFont As Drawing.Font

    Private Function MustElevateSelf() As Boolean
        'Check to make sure that we are running UAC for OSes that use it.  If not, then elevate
        Dim winPrin As WindowsPrincipal

        winPrin = New WindowsPrincipal(WindowsIdentity.GetCurrent())
        If CInt(Microsoft.VisualBasic.Left(My.Computer.Info.OSVersion, 1)) >= 6 Then 'if win7/Vista or above
            If Not (winPrin.IsInRole(WindowsBuiltInRole.Administrator)) Then  'The user is not Admin
                Dim pInfo As New System.Diagnostics.ProcessStartInfo()
                Dim cmds() As String = System.Environment.GetCommandLineArgs()

                Dim ExePath As String = cmds(0)
                pInfo.FileName = ExePath
                pInfo.Verb = "RUNAS" 'runas will trigger the elevation.
                System.Diagnostics.Process.Start(pInfo)
                Application.Exit()
                Return True
            End If
        End If
        Return False
    End Function

    Private Sub frmActivation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If MustElevateSelf() Then
            Application.Exit()
            Me.Close()
            Exit Sub
        End If
        GoHourGlass(True)
        SN = Me.GetSNfromFile()
        AC = Me.GetActivationCodefromFile()
        InstallationID = GetHardwareFingerPrint()

        If SN.Length = 37 Then
            Dim iData As IDataObject = Clipboard.GetDataObject()
            SN = UCase(SN)
            SN.Replace(" ", "")
            Dim o As String() = Split(SN, "-")
            tboxSN1.Text = Microsoft.VisualBasic.Left(Trim(o(0)), 5)
            If UBound(o) = 4 Then
                tboxSN2.Text = Trim(o(1).ToString())
                tboxSN3.Text = Trim(o(2).ToString())
                tboxSN4.Text = Trim(o(3).ToString())
                tboxSN5.Text = Trim(o(4).ToString())
            End If
        End If

        'Check the ActivationCode here for a match..  If The ac is good, then close Activation
        If ProductAlreadyActivated(AC) Then
            ExitToProduct()
            GoHourGlass(False)
            Exit Sub
        End If

        'Secret Slashed Zero font
        fnthdl = GCHandle.Alloc(My.Resources.ProFontWindows, GCHandleType.Pinned) 'the font file
        myfont.AddMemoryFont(fnthdl.AddrOfPinnedObject, FontLen)
        gdihdl = AddFontMemResourceEx(fnthdl.AddrOfPinnedObject, FontLen, IntPtr.Zero, cnt)
        SlashedZeroFont = New Drawing.Font(myfont.Families(0), 12, FontStyle.Bold, GraphicsUnit.Point)
        tboxSN1.CharacterCasing = CharacterCasing.Upper
        tboxSN1.Font = SlashedZeroFont
        tboxSN2.Font = SlashedZeroFont
        tboxSN3.Font = SlashedZeroFont
        tboxSN4.Font = SlashedZeroFont
        tboxSN5.Font = SlashedZeroFont
        tboxInstallationID.Font = SlashedZeroFont
        tboxReadOnlySN.Font = SlashedZeroFont
        tboxActivationCode.Font = SlashedZeroFont

        'For the Trial Option Only: Here, we check the registry for records of the first run date and the last use
        '    ... The system date can not be prior to the last use
        '   .... The system date can not be more days since the first run than the trial length
        'Here we set the days remaining for the trial and show in purchase dialog
        Dim DaysLeft As Integer = 0
        Dim msg As String = ""
        DaysLeft = DaysLeftinTrial(15, msg)
        ProgressBar_Trial.Value = Math.Max(0, DaysLeft)
        ProgressBar_Trial.Visible = (DaysLeft > 0) And (msg.Length = 0)

        If (DaysLeft > 0) And (msg.Length > 0) Then
            Me.radioBtnTrial.Text = "15 Day Free Trial"
            Me.radioBtnTrial.Checked = False
            Me.radioBtnTrial.Enabled = False
            lblTrialMsg.Text = msg
            lblTrialMsg.Visible = True
        Else
            Select Case DaysLeft
                Case 15
                    Me.radioBtnTrial.Text = "I want to try this product free for 15 days."
                Case 1 To 14
                    Me.radioBtnTrial.Text = "I want to continue using this product free for the remaining " & DaysLeft & " days."
                Case 0
                    Me.radioBtnTrial.Text = "-- Trial Concluded --"
                    Me.radioBtnTrial.Checked = False
                    Me.radioBtnTrial.Enabled = False
                    lblTrialMsg.Text = msg
                    lblTrialMsg.Visible = True
            End Select
        End If

        msg = ""
        DaysLeft = DaysLefttoActivate(30, msg)
        Select Case DaysLeft
            Case 30
                lblTimeframe.Text = "You have 30 days to complete activating this product.  After 30 days you will be unable to use this product until you successfully complete activation."
                lblTimeframe.ForeColor = Color.Black
            Case 2 To 29
                lblTimeframe.Text = "Please activate this software within the next " & DaysLeft & " days.  After " & DaysLeft & " days you will be unable to use this product until you successfully complete activation."
                lblTimeframe.ForeColor = Color.Firebrick
            Case 1
                lblTimeframe.Text = "Please activate this software by tomorrow.   After tomorrow you will be unable to use this product until you successfully complete activation."
                lblTimeframe.ForeColor = Color.Firebrick
            Case 0
                Me.radioBtnTrial.Text = "-- Your Activation Grace Period Has Ended. --"
                lblTimeframe.Text = msg
                lblTimeframe.ForeColor = Color.Firebrick
                Me.radioActivateLater.Checked = False
                Me.radioActivateLater.Enabled = False
        End Select

        'Reposition the SN textboxes to fit on this form better
        With tboxSN_Placeholder
            tboxSN1.Location = New Point(.Left, .Top)
            tboxSN2.Location = New Point(.Left + .Width + 8, .Top)
            tboxSN3.Location = New Point(.Left + (.Width * 2) + 16, .Top)
            tboxSN4.Location = New Point(.Left + (.Width * 3) + 24, .Top)
            tboxSN5.Location = New Point(.Left + (.Width * 4) + 32, .Top)

            tboxSN1.Size = .Size
            tboxSN2.Size = .Size
            tboxSN3.Size = .Size
            tboxSN4.Size = .Size
            tboxSN5.Size = .Size
            tboxSN1.MaxLength = 5
            tboxSN1.BackColor = .BackColor
            tboxSN1.TabIndex = 0
            pnl1_EnterSN.Controls.Add(tboxSN1)
        End With

        'Now we need to decide which Panel to show by default
        pnlHeader.Dock = DockStyle.Top
        pnlNav.Dock = DockStyle.Bottom
        Dim PanelsMaxHeight As Integer = 280
        pnl5_ActivationSuccessful.Visible = False
        pnl5_ActivationSuccessful.Location = New Point(0, pnlHeader.Height)
        pnl5_ActivationSuccessful.Height = PanelsMaxHeight
        pnl5_ActivationSuccessful.Width = Me.Width

        pnl4_ActivationFailed.Visible = False
        pnl4_ActivationFailed.Location = pnl5_ActivationSuccessful.Location
        pnl4_ActivationFailed.Size = pnl5_ActivationSuccessful.Size

        pnl3_ActivateOffline.Visible = False
        pnl3_ActivateOffline.Location = pnl5_ActivationSuccessful.Location
        pnl3_ActivateOffline.Size = pnl5_ActivationSuccessful.Size

        pnl2_ActivateOptions.Visible = False
        pnl2_ActivateOptions.Location = pnl5_ActivationSuccessful.Location
        pnl2_ActivateOptions.Size = pnl5_ActivationSuccessful.Size

        pnl1_EnterSN.Dock = DockStyle.Top
        pnl1_EnterSN.Location = pnl5_ActivationSuccessful.Location
        pnl1_EnterSN.Size = pnl5_ActivationSuccessful.Size
        pnl1_EnterSN.Visible = True

        CurPanel = 0
        If authSN() Then
            JumpToPanel(2)
        Else
            JumpToPanel(1)
        End If
        frmSplash.Close()
        GoHourGlass(False)
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        GoHourGlass(True)

        Select Case CurPanel
            Case 1
                'Either jump to the next panel (Activation Options), or exit to product to try out the software
                Me.SaveSNtoFile(tboxSN1.Text & " - " & tboxSN2.Text & " - " & tboxSN3.Text & " - " & tboxSN4.Text & " - " & tboxSN5.Text) 'save the SN 
                If radioBtnTrial.Checked Then
                    Me.ExitToProduct()
                    GoHourGlass(False)
                Else
                    JumpToPanel(2)
                End If

            Case 2
                'Either jump to the next panel (either offline, or online activation), or exit to product to try out the software
                tboxInstallationID.Text = InstallationID
                tboxReadOnlySN.Text = tboxSN1.Text & "-" & tboxSN2.Text & "-" & tboxSN3.Text & "-" & tboxSN4.Text & "-" & tboxSN5.Text
                EncryptedInstallationID = EncryptSimpleString(Microsoft.VisualBasic.Left(tboxSN1.Text.ToUpper, 2) & InstallationID, "23$k%qa")

                If radioActivateLater.Checked Then
                    ExitToProduct()
                    GoHourGlass(False)
                    Exit Sub
                End If

                If Me.radioActivateManually.Checked Then
                    JumpToPanel(3)
                Else
                    'Call the back end web service to make a connection and see if the product is valid
                    pnlWait.Visible = True
                    btnBack.Enabled = False
                    btnNext.Enabled = False
                    pnlWait.Refresh()
                    btnBack.Invalidate()
                    btnNext.Invalidate()
                    Application.DoEvents()

                    Dim ErrInfo As String = ""
                    If Me.ActivateOnline(ErrInfo) Then
                        'Do this only if the ActivateOnline is successfull
                        SaveActivationCodetoFile(EncryptedInstallationID)
                        JumpToPanel(5)
                    Else
                        lblFailureMsg.Text = ErrInfo
                        radioActivateOnline.Checked = False
                        radioActivateManually.Checked = True
                        JumpToPanel(4)
                    End If
                End If

            Case 3
                Dim ErrInfo As String = ""
                If Me.ActivateOffline(ErrInfo) Then

                    'Here we store the InstallationID as the active activation ID
                    SaveActivationCodetoFile(EncryptedInstallationID)
                    JumpToPanel(5)
                Else
                    lblFailureMsg.Text = ErrInfo
                    JumpToPanel(4)
                End If

            Case 4

            Case 5
                ExitToProduct()
                GoHourGlass(False)
                Exit Sub

        End Select
        GoHourGlass(False)
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        GoHourGlass(True)
        Select Case CurPanel
            Case 1
            Case 2
                JumpToPanel(1)
            Case 3
                JumpToPanel(2)
            Case 4 'go back to the activation options panel
                JumpToPanel(2)
            Case 5
        End Select
        GoHourGlass(False)
    End Sub

    Private Sub btnQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuit.Click
        Application.Exit()
    End Sub


    Private Sub tboxSN2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tboxSN2.TextChanged

        SN_Panel_NextBtnState()
    End Sub

    Private Sub tboxSN3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tboxSN3.TextChanged

        SN_Panel_NextBtnState()
    End Sub

    Private Sub tboxSN4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tboxSN4.TextChanged

        SN_Panel_NextBtnState()
    End Sub

    Private Sub tboxSN5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tboxSN5.TextChanged

        SN_Panel_NextBtnState()
    End Sub

    Private Sub radioBtnTrial_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioBtnTrial.CheckedChanged
        If radioBtnTrial.Checked Then
            btnNext.Enabled = True
            tboxSN1.Enabled = False
            tboxSN2.Enabled = False
            tboxSN3.Enabled = False
            tboxSN4.Enabled = False
            tboxSN5.Enabled = False
            tboxSN1.BackColor = Color.LightGray
            tboxSN2.BackColor = Color.LightGray
            tboxSN3.BackColor = Color.LightGray
            tboxSN4.BackColor = Color.LightGray
            tboxSN5.BackColor = Color.LightGray
        End If
    End Sub

    Private Sub radiobtnSN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radiobtnSN.CheckedChanged
        If radiobtnSN.Checked Then
            btnNext.Enabled = authSN()
            tboxSN1.Enabled = True
            tboxSN2.Enabled = True
            tboxSN3.Enabled = True
            tboxSN4.Enabled = True
            tboxSN5.Enabled = True
            tboxSN1.BackColor = Color.LightGoldenrodYellow
            tboxSN2.BackColor = Color.LightGoldenrodYellow
            tboxSN3.BackColor = Color.LightGoldenrodYellow
            tboxSN4.BackColor = Color.LightGoldenrodYellow
            tboxSN5.BackColor = Color.LightGoldenrodYellow
        End If
    End Sub

    Private Sub tboxActivationCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tboxActivationCode.TextChanged
        tboxActivationCode.Text = tboxActivationCode.Text.Replace(" ", "")
        OffLine_Panel_NextBtnState()
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        My.Computer.Clipboard.SetText(tboxReadOnlySN.Text)
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        My.Computer.Clipboard.SetText(tboxInstallationID.Text)
    End Sub

    Sub SN_Panel_NextBtnState()
        If radioBtnTrial.Checked Then
            btnNext.Enabled = True
        ElseIf radiobtnSN.Checked Then
            btnNext.Enabled = authSN()
            picCheckmark1.Visible = btnNext.Enabled
        End If
    End Sub

    Private Sub OffLine_Panel_NextBtnState()
        btnNext.Enabled = (tboxActivationCode.Text.ToLower = EncryptedInstallationID.ToLower)
        Me.picCheckmark2.Visible = btnNext.Enabled
    End Sub

    Private Sub JumpToPanel(ByVal NewPanel As Integer)
        GoHourGlass(True)
        Select Case NewPanel
            Case 1 'Enter your SN, or request a Trial
                pnl5_ActivationSuccessful.Visible = False
                pnl4_ActivationFailed.Visible = False
                pnl3_ActivateOffline.Visible = False
                pnl2_ActivateOptions.Visible = False
                pnl5_ActivationSuccessful.Dock = DockStyle.None
                pnl4_ActivationFailed.Dock = DockStyle.None
                pnl3_ActivateOffline.Dock = DockStyle.None
                pnl2_ActivateOptions.Dock = DockStyle.None
                pnl1_EnterSN.Dock = DockStyle.Top
                pnl1_EnterSN.Visible = True
            Case 2 'Online vs Offline activation choices
                pnlWait.Visible = False
                pnl5_ActivationSuccessful.Visible = False
                pnl4_ActivationFailed.Visible = False
                pnl3_ActivateOffline.Visible = False
                pnl1_EnterSN.Visible = False
                pnl5_ActivationSuccessful.Dock = DockStyle.None
                pnl4_ActivationFailed.Dock = DockStyle.None
                pnl3_ActivateOffline.Dock = DockStyle.None
                pnl1_EnterSN.Dock = DockStyle.None
                pnl2_ActivateOptions.Dock = DockStyle.Top
                pnl2_ActivateOptions.Visible = True
            Case 3
                pnl5_ActivationSuccessful.Visible = False
                pnl4_ActivationFailed.Visible = False
                pnl2_ActivateOptions.Visible = False
                pnl1_EnterSN.Visible = False
                pnl5_ActivationSuccessful.Dock = DockStyle.None
                pnl4_ActivationFailed.Dock = DockStyle.None
                pnl2_ActivateOptions.Dock = DockStyle.None
                pnl1_EnterSN.Dock = DockStyle.None
                pnl3_ActivateOffline.Dock = DockStyle.Top
                pnl3_ActivateOffline.Visible = True
            Case 4
                pnl5_ActivationSuccessful.Visible = False
                pnl3_ActivateOffline.Visible = False
                pnl2_ActivateOptions.Visible = False
                pnl1_EnterSN.Visible = False
                pnl5_ActivationSuccessful.Dock = DockStyle.None
                pnl3_ActivateOffline.Dock = DockStyle.None
                pnl2_ActivateOptions.Dock = DockStyle.None
                pnl1_EnterSN.Dock = DockStyle.None
                pnl4_ActivationFailed.Dock = DockStyle.Top
                pnl4_ActivationFailed.Visible = True
            Case 5
                pnl4_ActivationFailed.Visible = False
                pnl3_ActivateOffline.Visible = False
                pnl2_ActivateOptions.Visible = False
                pnl1_EnterSN.Visible = False
                pnl4_ActivationFailed.Dock = DockStyle.None
                pnl3_ActivateOffline.Dock = DockStyle.None
                pnl2_ActivateOptions.Dock = DockStyle.None
                pnl1_EnterSN.Dock = DockStyle.None
                pnl5_ActivationSuccessful.Dock = DockStyle.Top
                pnl5_ActivationSuccessful.Visible = True
        End Select
        CurPanel = NewPanel
        Select Case CurPanel
            Case 1
                lblHeader_title.Text = "Let's get started"
                lblHeader_title.ForeColor = Color.MidnightBlue
                SN_Panel_NextBtnState()
                tboxSN1.Focus()
                btnPrint.Visible = False
            Case 2
                lblHeader_title.Text = "Activate your product"
                lblHeader_title.ForeColor = Color.MidnightBlue
                btnNext.Enabled = True
                btnBack.Enabled = True
                btnPrint.Visible = False
            Case 3
                lblHeader_title.Text = "Using a computer with Internet access..."
                lblHeader_title.ForeColor = Color.MidnightBlue
                OffLine_Panel_NextBtnState()
                btnPrint.Visible = True
            Case 4
                lblHeader_title.Text = "Activation was unsuccessful"
                lblHeader_title.ForeColor = Color.Firebrick
                btnNext.Text = "Next >"
                btnNext.Enabled = False
                btnNext.DialogResult = Windows.Forms.DialogResult.None
                btnPrint.Visible = False
            Case 5
                lblHeader_title.Text = "Congratulations!"
                lblHeader_title.ForeColor = Color.DarkGreen
                btnNext.Text = "Start"
                btnQuit.Text = "Exit"
                btnNext.Enabled = True
                btnNext.DialogResult = Windows.Forms.DialogResult.OK
                btnPrint.Visible = False
        End Select
        lblHeader_title.Update()
        btnBack.Enabled = (CurPanel > 1) And (CurPanel < 5)
        GoHourGlass(False)
    End Sub


    'Support Functions
    Private Function GetHardwareFingerPrint() As String

        Dim FPrint As New clsFingerPrint()
        FPrint.UseCpuID = False
        FPrint.UseBiosID = True
        FPrint.UseBaseID = True
        FPrint.UseDiskID = True
        FPrint.UseVideoID = False
        FPrint.UseMacID = False
        FPrint.ReturnLength = 8
        Return FPrint.Value()

    End Function

    'Returns the number of days left in the trial.  The date that the Program was first run is stored in the registry, along with the last time the app was run.
    '   Actions that can invalidate any further running on the trial:
    '   1. The current system date is prior to the last time the program was used.
    '   2. The current system date is a number of days since the first day that is more than the trial length
    '   .... Use Datediff(DateFirst, date_Now, Days)
    Public Function DaysLeftinTrial(ByVal TrialLength As Integer, ByRef msg As String) As Integer
        Dim rId As String = "LR"
        Dim ftId As String = "FR"
        Dim dtTrial As Date
        Dim dtFirstRun As Date

        Dim sFR = DecryptSimpleString(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\BribeBex Co.\Peanut Butter PC", ftId, 0), "123.abc")
        Dim sLR = DecryptSimpleString(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\BribeBex Co.\Peanut Butter PC", rId, 0), "123.abc")
        msg = ""

        'Get FR from registry.  if not found, then use the current dir creationtime
        If (Len(sFR) = 0) Then
            dtFirstRun = System.IO.Directory.GetCreationTime(Application.StartupPath)
        Else
            'Check to make sure it is a date
            If IsDate(sFR) = False Then
                System.Windows.Forms.Cursor.Show()
                msg = "Trial Withdrawn. Dates appear to have been altered (code:FR)."
                UndoRegistryChangesAtTrialExpiration()
                Return 0
            Else
                dtFirstRun = CDate(sFR)
            End If
        End If

        'Get LR from registry.....  if not found, then use the current time
        If (Len(sLR) = 0) Then
            dtTrial = Now()
        Else
            'Check to make sure it is a date
            If IsDate(sLR) = False Then
                System.Windows.Forms.Cursor.Show()
                msg = "Trial Withdrawn. Dates appear to have been altered (code:LR)."
                UndoRegistryChangesAtTrialExpiration()
                Return 0
            Else
                dtTrial = CDate(sLR)
            End If
        End If

        'Check the dates to make sure they make logical sense
        If (Now() < dtTrial) Or (Now() < dtFirstRun) Then
            System.Windows.Forms.Cursor.Show()
            msg = "The system clock is set to a date prior to your first running Birchwood Desktop (" & dtFirstRun & ")."
            UndoRegistryChangesAtTrialExpiration()
            Return 0
        End If
        If (dtFirstRun > dtTrial) Then
            System.Windows.Forms.Cursor.Show()
            msg = "Trial Unavailable. It appears this software has already been trialed on this computer before (code:LRB4FR)."
            UndoRegistryChangesAtTrialExpiration()
            Return 0
        End If

        'Check to see if this trial is expired
        If (DateDiff(DateInterval.Day, dtFirstRun, Now()) >= TrialLength) Then
            Dim dtEndDate As Date = dtFirstRun.AddDays(CDbl(TrialLength))

            System.Windows.Forms.Cursor.Show()
            msg = "Your trial period ended on " & dtEndDate.ToShortDateString & "."
            UndoRegistryChangesAtTrialExpiration()
            Return 0
        End If

        'Store the dates in the registry
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\BribeBex Co.\Peanut Butter PC", ftId, EncryptSimpleString(CStr(dtFirstRun), "123.abc"))
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\BribeBex Co.\Peanut Butter PC", rId, EncryptSimpleString(CStr(dtTrial), "123.abc"))

        'return the number of days remaining
        DaysLeftinTrial = CInt(TrialLength - DateDiff(DateInterval.Day, dtFirstRun, Now()))
        System.Windows.Forms.Cursor.Show()
        If DaysLeftinTrial = 1 Then
            msg = "This trial ends tomorrow."
        Else
            msg = ""
        End If
        Return DaysLeftinTrial
    End Function

    'Returns the number of days left to complete activation.
    Public Function DaysLefttoActivate(ByVal GracePeriod As Integer, ByRef msg As String) As Integer
        Dim rId As String = "LR"
        Dim pId As String = "DP"
        Dim dtPurchaseDate As Date
        Dim dtLR As Date

        Dim sPD = DecryptSimpleString(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\BribeBex Co.\Peanut Butter PC", pId, 0), "123.abc")
        Dim sLR = DecryptSimpleString(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\BribeBex Co.\Peanut Butter PC", rId, 0), "123.abc")
        msg = ""

        'Get DP from registry.  if not found, then use today
        If (Len(sPD) = 0) Then
            dtPurchaseDate = Today()
        Else
            'Check to make sure it is a date
            If IsDate(sPD) = False Then
                System.Windows.Forms.Cursor.Show()
                msg = "An attempt has been made to alter the activation grace period."
                UndoRegistryChangesAtTrialExpiration()
                Return 0
            Else
                dtPurchaseDate = CDate(sPD)
            End If
        End If

        'Get LR from registry.....  if not found, then use the current time
        If (Len(sLR) = 0) Then
            dtLR = Now()
        Else
            'Check to make sure it is a date
            If IsDate(sLR) = False Then
                System.Windows.Forms.Cursor.Show()
                msg = "An attempt has been made to alter the activation grace period."
                UndoRegistryChangesAtTrialExpiration()
                Return 0
            Else
                dtLR = CDate(sLR)
            End If
        End If


        'Check the dates to make sure they make logical sense
        If (Now() < dtLR) Or (Now() < dtPurchaseDate) Then
            System.Windows.Forms.Cursor.Show()
            msg = "The system clock is set to a date prior to your purchase date (" & dtPurchaseDate & ")."
            UndoRegistryChangesAtTrialExpiration()
            Return 0
        End If

        'Here we actually check to see if the grace period has passed since the purchase date
        If (DateDiff(DateInterval.Day, dtPurchaseDate, Now()) >= GracePeriod) Then
            Dim dtExpirationDate As Date = dtPurchaseDate.AddDays(CDbl(GracePeriod))

            System.Windows.Forms.Cursor.Show()
            msg = "Your activation grace period ended on " & dtExpirationDate.ToShortDateString & "."
            UndoRegistryChangesAtTrialExpiration()
            Return 0
        End If

        'Store the dates in the registry
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\BribeBex Co.\Peanut Butter PC", pId, EncryptSimpleString(CStr(dtPurchaseDate), "123.abc"))
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\BribeBex Co.\Peanut Butter PC", rId, EncryptSimpleString(CStr(dtLR), "123.abc"))

        'return the number of days remaining
        DaysLefttoActivate = CInt(GracePeriod - DateDiff(DateInterval.Day, dtPurchaseDate, Now()))
        System.Windows.Forms.Cursor.Show()
        If DaysLefttoActivate = 1 Then
            msg = "Your activation grace period ends tomorrow."
        Else
            msg = ""
        End If
        Return DaysLefttoActivate

    End Function

    Public Function ProductAlreadyActivated(ByVal ActivationCode As String) As Boolean
        'Creates an activation code from the SN and this computer's InstallationID
        'If it matches the stored ActivationCode, then return true
        If authSN() Then
            If ActivationCode = EncryptSimpleString(Microsoft.VisualBasic.Left(tboxSN1.Text.ToUpper, 2) & InstallationID, "23$k%qa") Then
                Return True
            End If
        End If
        Return False
    End Function

    Public Function ActivateOnline(Optional ByRef ErrInfo As String = "") As Boolean
        Dim McContinue As Boolean
        'check to see if there is net accesss from the clients PC.  If not, then ask the user
        McContinue = IsConnectionAvailable(False)
        If Not McContinue Then
            McContinue = (MsgBox("We were unable verify your Internet connectivity. If you connected to the Internet, click [Yes].  Otherwise, click [No].", MsgBoxStyle.YesNo, "Do You Have Internet Connectivity?") = MsgBoxResult.Yes)
        End If

        If McContinue Then
            'Get the single string representing the serial number entered by the user
            Dim SerialNumber As String = tboxSN1.Text & tboxSN2.Text & tboxSN3.Text & tboxSN4.Text & tboxSN5.Text

            Try
                Dim ReturnCode As Integer = 0
                Dim objBELNEFEN As New com.bribebex.www.BELNEFEN()

                'Are you on the blacklist?
                If objBELNEFEN.IsBlackListed(SerialNumber.ToUpper) Then
                    ErrInfo = "Unable to Proceed." & vbNewLine & vbNewLine & "This Serial Number has been used in a manner conflicting with our licensing agreement and has since been blacklisted." & vbNewLine & vbNewLine & "We appologize for this inconvienence.  Please contact Support@birchwoodlabs.example for assistance."
                    Return False
                End If

                'Does this serial number really exist?
                If objBELNEFEN.DoesExist(SerialNumber.ToUpper) = False Then
                    ErrInfo = "Unable to Proceed." & vbNewLine & vbNewLine & "This Serial Number provided does not exist in our records." & vbNewLine & vbNewLine & "We appologize for this inconvienence.  Please contact Support@birchwoodlabs.example for assistance."
                    Return False
                End If

                If objBELNEFEN.IsValidZipCode(SerialNumber.ToUpper, InstallationID, ReturnCode) Then
                    Return True
                Else
                    Select Case ReturnCode
                        Case 1
                            ErrInfo = "We appologize for this inconvienence.  " & vbNewLine & "Your computer configuration does not match what was most recently registered with us.  If you have upgraded your computer's hardware or want to transfer your software from an old computer, please contact Support@birchwoodlabs.example for assistance."
                        Case 2
                            ErrInfo = "Unable to process: Error looking up Serial Number." & vbNewLine & "Please contact Support@birchwoodlabs.example for assistance."
                        Case 3
                            ErrInfo = "Unable to process: Error registering InstallationID." & vbNewLine & "Please contact Support@birchwoodlabs.example for assistance."
                    End Select
                End If

            Catch ex As Exception
                ErrInfo = "Sorry.  We were unable to connection to the Birchwood Labs Product Activation Portal." & vbNewLine & vbNewLine & "Please try again later, or try the manually activation."
                Return False
            End Try

        Else
            ErrInfo = "We were unable to connection to the Birchwood Labs Product Activation Portal.  Please click the [Back] button and check the connection, or try a manual activation."
            Return False
        End If
    End Function

    Public Function ActivateOffline(Optional ByRef ErrInfo As String = "") As Boolean
        Return True
    End Function

    Private Function authSN() As Boolean
        Dim authCode As String = "1PeanutButterPC"
        Dim mySum As Long
        Dim xStr As Long
        Dim i As Integer
        Dim strMID As String
        Dim strTMP As String
        Dim SNArr(0 To 4) As String
        Dim SN As String
        authSN = False

        SN = Trim(tboxSN1.Text) & Trim(tboxSN2.Text) & Trim(tboxSN3.Text) & Trim(tboxSN4.Text) & Trim(tboxSN5.Text)

        If Len(SN) <> 25 Then Exit Function

        'First, we check to make sure the Sum of the ASCII values with signs
        On Error GoTo Errs
        'Using the authCode, get the current Sum value to calc a validating product
        authCode = "1PeanutButterPC"
        SNArr(0) = tboxSN1.Text.ToUpper
        SNArr(1) = tboxSN2.Text.ToUpper
        SNArr(2) = tboxSN3.Text.ToUpper
        SNArr(3) = tboxSN4.Text.ToUpper
        SNArr(4) = ""

        For i = 1 To Len(authCode) - 0
            mySum = mySum + Val(Asc(Mid(authCode, i, 1)))
        Next

        SN = Join(SNArr, " - ")

        'Now... lets get the test sum using the SNs
        For i = 1 To Len(SN) - 0
            If i < Len(authCode) Then
                'we have not ran out of authCode.. Add or Subtract
                If getPlusMinus(Mid(authCode, i, 1)) = False Then
                    xStr = xStr + Val(Asc(Mid(SN, i, 1)))
                Else
                    xStr = xStr - Val(Asc(Mid(SN, i, 1)))
                End If

            Else
                'otherwise, use + any odd digit, and subtract any even digit
                If (Int(i / 2) = (i / 2)) Then xStr = xStr - Val(Asc(Mid(SN, i, 1))) Else xStr = xStr + Val(Asc(Mid(SN, i, 1)))
            End If
        Next

        'Special case.  If XSTR is negative... flip the sign
        If xStr < 0 Then xStr = -xStr

        'if we don't match the Sum from the SN based on our Authcode, then move on
        SNArr(0) = tboxSN1.Text.ToUpper
        SNArr(1) = tboxSN2.Text.ToUpper
        SNArr(2) = tboxSN3.Text.ToUpper
        SNArr(3) = tboxSN4.Text.ToUpper
        SNArr(4) = tboxSN5.Text.ToUpper
        If xStr <> (Val(SNArr(4)) / mySum) Then
            authSN = False
        Else
            authSN = True
        End If


        ' compare the last key (SNArr(4)) with the start of the product of mySum and xStr
        strTMP = CStr(mySum * xStr) & "MBSLK"
        strMID = Mid(strTMP, 1, 5)
        If strMID = SNArr(4) Then
            Return True
        Else
            Return False
        End If
Errs:
        Return authSN
    End Function

    Private Function getPlusMinus(ByVal chrr As String) As Boolean
        'tests whether the character falls in the first part of the alphabet
        'Using the AuthCode no SN specific data is used

        chrr = UCase(chrr)

        If (Asc(chrr) - 65) < 12 Then
            getPlusMinus = True
        Else
            getPlusMinus = False
        End If
    End Function

    Private Function GetSNfromFile(Optional ByRef ErrInfo As String = "") As String
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\SN.txt") Then
            Return My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\SN.txt")
        End If
        Return ""
    End Function

    Private Function SaveSNtoFile(ByVal SerialNumber As String, Optional ByVal ErrInfo As String = "") As Boolean
        'if we succeed, return true. else return false
        Dim FilePath As String = Application.StartupPath & "\SN.txt"
        SaveSNtoFile = False
        Try

            Dim fs As New System.IO.StreamWriter(FilePath)
            fs.Write(SerialNumber.ToUpper)
            fs.Close()

            SaveSNtoFile = True
        Catch ex As Exception
            ErrInfo = ex.Message
        End Try
    End Function

    Private Function GetActivationCodefromFile(Optional ByRef ErrInfo As String = "") As String
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\ActivationCode.txt") Then
            Return My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\ActivationCode.txt")
        End If
        Return ""
    End Function

    Private Function SaveActivationCodetoFile(ByVal ActivationCode As String, Optional ByVal ErrInfo As String = "") As Boolean
        'if we succeed, return true. else return false
        Dim FilePath As String = Application.StartupPath & "\ActivationCode.txt"
        SaveActivationCodetoFile = False
        Try

            Dim fs As New System.IO.StreamWriter(FilePath)
            fs.Write(ActivationCode)
            fs.Close()

            SaveActivationCodetoFile = True
        Catch ex As Exception
            ErrInfo = ex.Message
        End Try
    End Function

    Private Sub ExitToProduct()
        'Run the product and close Activation
        StartApp()
        Me.Close()
    End Sub

    Private Sub LinkLabel_BuyNow_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_BuyNow.LinkClicked
        System.Diagnostics.Process.Start(BuyLink)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintDocument1.Print()
    End Sub


    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        e.Graphics.DrawString("Web Page:", tboxWebSite.Font, Brushes.Blue, 100, 50)
        e.Graphics.DrawString(tboxWebSite.Text, tboxWebSite.Font, Brushes.Blue, 100, 75)
        e.Graphics.DrawString("Serial Number:", tboxWebSite.Font, Brushes.Blue, 100, 125)
        e.Graphics.DrawString(tboxReadOnlySN.Text, tboxReadOnlySN.Font, Brushes.Blue, 100, 150)
        e.Graphics.DrawString("Installation ID:", tboxWebSite.Font, Brushes.Blue, 100, 200)
        e.Graphics.DrawString(tboxInstallationID.Text, tboxInstallationID.Font, Brushes.Blue, 100, 225)
    End Sub
End Class
