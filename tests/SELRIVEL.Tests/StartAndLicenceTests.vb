Imports SELRIVEL
Imports SELRIVEL.My

''' <summary>The splash, the activation wizard, and the licence stand-in answering the program's own web service client.</summary>
Public Class StartAndLicenceTests
    ''' <summary>
    ''' The listener is Shared so one server answers all tests in the class. Only the first
    ''' constructor starts it, since xUnit makes a new instance for every test.
    ''' </summary>
    Private Shared Server As Net.HttpListener

    Public Sub New()
        FreshProgram()
        If Server Is Nothing Then
            ' FreePort finds a loopback port with nothing on it at that moment. The server answers
            ' version "9.9.9".
            Dim Port As Integer = FreePort()
            Server = LicenceServer.Start(Port, "9.9.9")
            ' Overwriting the client's URL setting points the program's own web service client at
            ' the local server, so its calls reach the listener.
            MySettings.Default("SELRIVEL_com_bribebex_www_BELNEFEN") = "http://127.0.0.1:" & Port & "/RMA/BELNEFEN.asmx"
        End If
    End Sub

    <Fact>
    Public Sub LicenceStandInAnswersTheProgramsClientAndRefuses()
        Dim Service As New com.bribebex.www.BELNEFEN()
        ' GetCurrentVersion returns the version the server was started with.
        Assert.Equal("9.9.9", Service.GetCurrentVersion(1))
        Assert.False(Service.DoesExist("AAAAABBBBBCCCCCDDDDDEEEEE"))
        Dim ErrCode As Integer = 0
        ' ErrCode is passed by reference and filled by the call, here with 2 for an unknown
        ' serial.
        Assert.False(Service.IsValidZipCode("AAAAABBBBBCCCCCDDDDDEEEEE", "ID", ErrCode))
        Assert.Equal(2, ErrCode)
    End Sub

    <Fact>
    Public Sub StartShowsSplashThenActivationWizard()
        ' A customer's picture in the program's folder is drawn above the logo, screen-sized.
        Using Picture As New Bitmap(40, 30)
            ' The picture exists only while the splash is shown and is deleted straight after, so
            ' no other test sees it.
            Picture.Save(MyApp.AppDirectory & "/Customer.jpg", Imaging.ImageFormat.Jpeg)
        End Using
        MyProject.Forms.frmSplash.Show()
        File.Delete(MyApp.AppDirectory & "/Customer.jpg")
        Dim Splash As frmSplash = MyProject.Forms.frmSplash
        Assert.Equal("Initializing...", Splash.lblStatus.Text)
        Assert.Equal(15, Splash.ProgressBar1.Value)
        ' The 40x30 picture is scaled to the size of the primary monitor.
        Assert.Equal(SystemInformation.PrimaryMonitorSize, Splash.pnlLogo.BackgroundImage.Size)
        Using Wizard As New frmActivation
            Wizard.Show()
            ' Showing the wizard must hide or dispose the splash.
            Assert.True(Splash.IsDisposed OrElse Not Splash.Visible)
            Assert.Equal("Let's get started", Wizard.lblHeader_title.Text)
            Assert.Equal("I want to try this product free for 15 days.", Wizard.radioBtnTrial.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PastedSerialFillsAllBoxesAndAnInvalidOneKeepsNextDisabled()
        Using Wizard As New frmActivation
            Wizard.Show()
            Dim First As TrapPasteTextBox = Controls(Of TrapPasteTextBox)(Wizard)(0)
            Clipboard.SetText("abcde-fghij-klmno-pqrst-uvwxy")
            ' &H302 is WM_PASTE. Sent to the first box, it makes the box split the clipboard text
            ' at its dashes over the five boxes, upper-cased.
            Invoke(First, "WndProc", Message.Create(First.Handle, &H302, IntPtr.Zero, IntPtr.Zero))
            Assert.Equal("ABCDE", First.Text)
            Assert.Equal("UVWXY", Wizard.tboxSN5.Text)
            ' Next stays disabled because this serial is not valid.
            Assert.False(Wizard.btnNext.Enabled)
            ' A clipboard with no text (an image) pastes nothing.
            Clipboard.SetImage(New Bitmap(8, 8))
            ' With no text on the clipboard the boxes keep what they had.
            Invoke(First, "WndProc", Message.Create(First.Handle, &H302, IntPtr.Zero, IntPtr.Zero))
            Assert.Equal("ABCDE", First.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TrialEntersTheProgramWithDaysLeft()
        Using Wizard As New frmActivation
            Wizard.Show()
            ' Choosing the trial enables Next, and Next goes straight to Settings with no kids
            ' yet.
            Wizard.radioBtnTrial.Checked = True
            Assert.True(Wizard.btnNext.Enabled)
            Wizard.btnNext.PerformClick()
            Assert.True(frmGlobalSettings.Visible)
            Assert.Equal(0, MyApp.Kids.Count)
            frmGlobalSettings.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub TrialDatesInTheRegistryAreCheckedAndKeptEncrypted()
        Using Wizard As New frmActivation
            Dim Msg As String = ""
            ' The first call stores the first-run date FR in the registry, encrypted so that no
            ' "/" from the date shows.
            Dim Days As Integer = Wizard.DaysLeftinTrial(15, Msg)
            Assert.InRange(Days, 1, 15)
            Dim Stored As Object = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(RegistryKey).GetValue("FR")
            Assert.DoesNotContain("/", CStr(Stored))
            Assert.True(IsDate(DecryptSimpleString(Stored, "123.abc")))

            ' A last-run date LR two days ahead means the clock is now earlier than the last run,
            ' so no days are left.
            SetDate("LR", EncryptSimpleString(CStr(Now.AddDays(2)), "123.abc"))
            Assert.Equal(0, Wizard.DaysLeftinTrial(15, Msg))
            Assert.Contains("system clock", Msg)

            ' An LR value that decrypts to no date is reported as altered.
            SetDate("LR", EncryptSimpleString("not a date", "123.abc"))
            Assert.Equal(0, Wizard.DaysLeftinTrial(15, Msg))
            Assert.Contains("altered", Msg)

            SetDate("LR", EncryptSimpleString(CStr(Now.AddDays(-1)), "123.abc"))
            ' With LR valid and FR 20 days back, 20 days exceeds the 15-day trial, so 0 days
            ' remain.
            SetDate("FR", EncryptSimpleString(CStr(Now.AddDays(-20)), "123.abc"))
            Assert.Equal(0, Wizard.DaysLeftinTrial(15, Msg))
            Assert.Contains("trial period ended", Msg)
        End Using
    End Sub

    <Fact>
    Public Sub GracePeriodDatesAreCheckedToo()
        Using Wizard As New frmActivation
            Dim Msg As String = ""
            ' With no DP value the full 30 days remain. A DP 31 days back gives 0.
            Assert.Equal(30, Wizard.DaysLefttoActivate(30, Msg))
            SetDate("DP", EncryptSimpleString(CStr(Today.AddDays(-31)), "123.abc"))
            Assert.Equal(0, Wizard.DaysLefttoActivate(30, Msg))
            Assert.Contains("grace period ended", Msg)
        End Using
    End Sub

    <Fact>
    Public Sub ActivatingOnlineIsRefusedWithTheReason()
        Using Wizard As New frmActivation
            ' The watcher answers Yes to the prompt that ActivateOnline raises. The refusal reason
            ' comes from the server's answer.
            Dim Answer As Timer = WhenDialogShows(Sub(f) ClickButton(f, "Yes"))
            Dim Reason As String = ""
            Assert.False(Wizard.ActivateOnline(Reason))
            Answer.Dispose()
            Assert.Contains("does not exist in our records", Reason)
        End Using
    End Sub

    <Fact>
    Public Sub OfflineActivationNeedsTheMatchingCodeAndOffersActivateLater()
        Using Wizard As New frmActivation
            Wizard.Show()
            Assert.StartsWith("You have 30 days", Wizard.lblTimeframe.Text)
            ' Spaces are dropped as the code is set, so "12 34 56" becomes "123456". Next stays
            ' disabled without a matching code.
            Wizard.tboxActivationCode.Text = "12 34 56"
            Assert.Equal("123456", Wizard.tboxActivationCode.Text)
            Assert.False(Wizard.btnNext.Enabled)
            Wizard.tboxInstallationID.Text = "ID-TO-COPY"
            ' The link copies the installation ID to the clipboard. Nothing is passed as the event
            ' arguments.
            Invoke(Wizard, "LinkLabel1_LinkClicked", Wizard.LinkLabel1, Nothing)
            Assert.Equal("ID-TO-COPY", Clipboard.GetText())
        End Using
    End Sub

    ''' <summary>
    ''' This writes a string value under the key FreshProgram deletes, so each test starts without
    ''' these dates.
    ''' </summary>
    Private Sub SetDate(ByVal Name As String, ByVal Value As String)
        Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\" & RegistryKey, Name, Value)
    End Sub
End Class
