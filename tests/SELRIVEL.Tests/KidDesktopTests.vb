Imports SELRIVEL

''' <summary>The kids' side, entered as StartApp enters it.</summary>
Public Class KidDesktopTests
    ''' <summary>
    ''' xUnit builds a new instance for every test, so this constructor runs before each one. It
    ''' resets the shared MyApp state, the folders and the registry key so that no test sees
    ''' another's kids, files or flags.
    ''' </summary>
    Public Sub New()
        FreshProgram()
    End Sub

    ''' <summary>Starts the program with one kid, one program and one site.</summary>
    Private Sub StartWithKid(ByVal Kid As cKids)
        MakeProgram("Blocks")
        MakeProgram("Chess")
        Directory.CreateDirectory(MyApp.AppDirectory & "/SitesAllowed")
        ' The site file is a shell script and an internet shortcut at once. Run directly, it
        ' writes its arguments into Zoo.ran. Its [InternetShortcut] section still gives the site a
        ' URL.
        File.WriteAllText(MyApp.AppDirectory & "/SitesAllowed/Zoo.PB_URL", "#!/bin/sh" & vbLf & "echo ""$@"" > """ & MyApp.AppDirectory & "/SitesAllowed/Zoo.ran""" & vbLf & "[InternetShortcut]" & vbLf & "URL=http://zoo.example/" & vbLf)
        Process.Start("chmod", "+x """ & MyApp.AppDirectory & "/SitesAllowed/Zoo.PB_URL""").WaitForExit()
        ' The key is last name plus first name, so with an empty LName it is just the first name.
        ' The kid is saved before StartApp, so the program starts with this kid already on file.
        MyApp.Kids.Add(Kid, Kid.LName & Kid.FName)
        SaveSettingsToXML()
        StartApp()
    End Sub

    <Fact>
    Public Sub WelcomeScreenAsksTheKidsPasswordThenOpensTheBackyard()
        ' BlockedApps holds quoted titles, so "Chess" is hidden and only Blocks gets an icon
        ' (checked below).
        StartWithKid(New cKids With {.FName = "Dee", .LName = "", .Password = "Secret", .BlockedApps = """Chess"""})
        Assert.True(frmGlobalWelcome.Visible)
        Dim Kid As cKids = MyApp.Kids(1)
        ' The timer must be armed before the click, because the password prompt is modal and the
        ' click does not return until the prompt closes. The upper-case "SECRET" must pass for
        ' "Secret", so this test needs the check to ignore case.
        Dim Answer As Timer = WhenDialogShows(Sub(f)
                                                  Controls(Of TextBox)(f)(0).Text = "SECRET"
                                                  ClickButton(f, "OK")
                                              End Sub)
        ' Clicking 5 pixels inside the kid's Rect lands on that kid's picture on the welcome
        ' screen.
        Invoke(frmGlobalWelcome, "frmWelcome_MouseClick", frmGlobalWelcome, New MouseEventArgs(MouseButtons.Left, 1, Kid.Rect.X + 5, Kid.Rect.Y + 5, 0))
        ' Disposing stops the watcher so it cannot answer some later dialog.
        Answer.Dispose()
        Assert.True(frmGlobalBackyard.Visible)
        ' The index counts from 1, like the Collection it points into.
        Assert.Equal(1, MyApp.CurrentKidIndex)
        ' Only the allowed program and the site get icons.
        Assert.Equal(1, MyApp.CurrentGames.Count)
        Assert.True(MyApp.CurrentGames.Contains("Blocks"))
        Assert.Equal(1, MyApp.CurrentSites.Count)
        ' The backyard's Timer1 must be running. Its Tick is where PasswordDialogLeadsToSettings
        ' picks up Ctrl+Alt+P.
        Assert.True(frmGlobalBackyard.Timer1.Enabled)
        ' Leaving for the settings side undoes the kids' side, so the next test does not start
        ' with its forms still up.
        SwitchToSettings()
    End Sub

    <Fact>
    Public Sub BackyardLaunchesProgramsAndSitesAndDimsIconsUntilTheyExit()
        ' CanPrintWebPages makes a site launch pass /P, which is read back from Zoo.ran below.
        StartWithKid(New cKids With {.FName = "Eve", .LName = "", .CanPrintWebPages = True})
        EnterBackyard(1)
        Dim Game As cGames = MyApp.CurrentGames("Blocks")
        Dim Site As cWebsites = MyApp.CurrentSites("Zoo")
        ' Without Flash the icons sit on the ground at 75% of the screen height. With ScreenH set
        ' to 768, Rect.Y is 576.
        Assert.False(Game.SkyStyle)
        Assert.Equal(CInt(MyApp.ScreenH * 0.75), Game.Rect.Y)

        Invoke(frmGlobalBackyard, "frmBackyard_MouseClick", frmGlobalBackyard, New MouseEventArgs(MouseButtons.Left, 1, Game.Rect.X + 5, Game.Rect.Y + 5, 0))
        ' GameOpen turns True at launch and back to False only when the process exits. WaitFor
        ' pumps messages for up to 10 seconds so that exit can be noticed.
        Assert.True(GameOpen)
        WaitFor(Function() Not GameOpen)
        Assert.False(GameOpen)
        ' The .ran file proves the script really ran, not just that the flag was set.
        Assert.True(File.Exists(Game.FilePath & ".ran"))

        ' The kid may print, so the site gets /P.
        Invoke(frmGlobalBackyard, "frmBackyard_MouseClick", frmGlobalBackyard, New MouseEventArgs(MouseButtons.Left, 1, Site.Rect.X + 5, Site.Rect.Y + 5, 0))
        ' A site launch also sets GameOpen, so waiting for it to clear ensures Zoo.ran is written
        ' before it is read.
        WaitFor(Function() Not GameOpen)
        Assert.Equal("/P", File.ReadAllText(MyApp.AppDirectory & "/SitesAllowed/Zoo.ran").Trim)

        ' The street sign goes back to the welcome screen.
        Invoke(frmGlobalBackyard, "frmBackyard_MouseClick", frmGlobalBackyard, New MouseEventArgs(MouseButtons.Left, 1, 20, MyApp.ScreenH - 90, 0))
        Assert.True(frmGlobalWelcome.Visible)
        Assert.False(frmGlobalBackyard.Visible)
        SwitchToSettings()
    End Sub

    <Fact>
    Public Sub PasswordDialogLeadsToSettings()
        StartWithKid(New cKids With {.FName = "Fay", .LName = ""})
        EnterBackyard(1)
        ' This sets the flag the keyboard hook raises on Ctrl+Alt+P. Tick is then invoked directly
        ' instead of waiting for the timer to fire.
        Keyboard.CtrlAltPDetected = True
        ' ClickButton matches the start of the text with "&" mnemonics removed, so "Settings"
        ' finds the button even with an access key.
        Dim Answer As Timer = WhenDialogShows(Sub(f) ClickButton(f, "Settings"))
        Invoke(frmGlobalBackyard, "Timer1_Tick", frmGlobalBackyard.Timer1, EventArgs.Empty)
        Answer.Dispose()
        Assert.True(frmGlobalSettings.Visible)
        Assert.False(frmGlobalBackyard.Visible)
        ' Timer1 is stopped on leaving, so the Ctrl+Alt+P check does not keep running while
        ' settings are open.
        Assert.False(frmGlobalBackyard.Timer1.Enabled)
        frmGlobalSettings.Hide()
    End Sub

    <Fact>
    Public Sub InteractiveBackyardHandsTheKidsItemsToTheMovieAndFollowsItsCalls()
        ' UseFlash is set again after StartWithKid because StartApp runs in between. The Flash
        ' backyard must be the one chosen at EnterBackyard.
        MyApp.UseFlash = True
        StartWithKid(New cKids With {.FName = "Gus", .LName = "", .ShowPhotos = True})
        MyApp.UseFlash = True
        ' JPGCount at 0 means no photos are listed, so even with ShowPhotos True no Photos| call
        ' reaches the movie (checked below).
        MyApp.JPGCount = 0
        EnterBackyard(1)
        ' CallsToMovie records each call the form sends to the movie. The checks match substrings
        ' of that XML text.
        Dim Calls As List(Of String) = frmGlobalFLASHBackyard.FlashPlayer.CallsToMovie
        Assert.Contains(Calls, Function(c) c.Contains("<string>Kid|Gus</string>"))
        Assert.Contains(Calls, Function(c) c.Contains("App|Blocks|") And c.Contains("Blocks32.png"))
        Assert.Contains(Calls, Function(c) c.Contains("Site|Zoo|"))
        Assert.DoesNotContain(Calls, Function(c) c.Contains("Photos|"))

        Invoke(frmGlobalFLASHBackyard, "FlashPlayer_FlashCall", frmGlobalFLASHBackyard.FlashPlayer, New AxShockwaveFlashObjects._IShockwaveFlashEvents_FlashCallEvent("<invoke name=""Launch"" returntype=""xml""><arguments><string>Blocks</string></arguments></invoke>"))
        ' While Blocks runs, a second Launch is ignored.
        Invoke(frmGlobalFLASHBackyard, "FlashPlayer_FlashCall", frmGlobalFLASHBackyard.FlashPlayer, New AxShockwaveFlashObjects._IShockwaveFlashEvents_FlashCallEvent("<invoke name=""Launch"" returntype=""xml""><arguments><string>Zoo</string></arguments></invoke>"))
        WaitFor(Function() Not GameOpen)
        Assert.True(File.Exists(MyApp.CurrentGames("Blocks").FilePath & ".ran"))
        ' Zoo.ran is still absent after Blocks exits, so the second Launch was not run.
        Assert.False(File.Exists(MyApp.AppDirectory & "/SitesAllowed/Zoo.ran"))
        ' The last call to the movie must be GameClosed, which tells it the program has ended.
        Assert.Contains("GameClosed", Calls(Calls.Count - 1))

        ' An Exit invoke with no arguments takes the kid back to the welcome screen.
        Invoke(frmGlobalFLASHBackyard, "FlashPlayer_FlashCall", frmGlobalFLASHBackyard.FlashPlayer, New AxShockwaveFlashObjects._IShockwaveFlashEvents_FlashCallEvent("<invoke name=""Exit"" returntype=""xml""><arguments></arguments></invoke>"))
        Assert.True(frmGlobalWelcome.Visible)
        SwitchToSettings()
    End Sub

    <Fact>
    Public Sub KeyboardLockSwallowsSystemKeysAndPassesTheRest()
        ' HC_ACTION and LLKHF_ALTDOWN are the low-level keyboard hook code and Alt-held flag from
        ' the Windows API. A result of 1 swallows the key; 0 passes it on.
        Const HC_ACTION As Integer = 0, LLKHF_ALTDOWN As Integer = &H20
        Dim AltTab As New Keyboard.KBDLLHOOKSTRUCT With {.vkCode = Keyboard.VK_TAB, .flags = LLKHF_ALTDOWN}
        Dim WindowsKey As New Keyboard.KBDLLHOOKSTRUCT With {.vkCode = Keyboard.VK_LWIN}
        Dim Letter As New Keyboard.KBDLLHOOKSTRUCT With {.vkCode = Asc("A")}
        Assert.Equal(1, Keyboard.KeyboardCallback(HC_ACTION, 0, AltTab))
        Assert.Equal(1, Keyboard.KeyboardCallback(HC_ACTION, 0, WindowsKey))
        ' A letter, and any event that is not HC_ACTION, goes on to the next hook.
        Assert.Equal(0, Keyboard.KeyboardCallback(HC_ACTION, 0, Letter))
        ' A hook code other than HC_ACTION is passed on without the key being looked at, so even
        ' Alt+Tab returns 0 here.
        Assert.Equal(0, Keyboard.KeyboardCallback(-1, 0, AltTab))
    End Sub

    <Fact>
    Public Sub KidsSideHidesTheDesktopAndTheControlPanelGivesItBack()
        Const Advanced As String = "HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced"
        ' The parent's taskbar is unlocked (TaskbarSizeMove 1).
        Microsoft.Win32.Registry.SetValue(Advanced, "TaskbarSizeMove", 1)
        StartWithKid(New cKids With {.FName = "Ivy", .LName = ""})
        ' HideIcons 1 under Explorer\Advanced hides the desktop icons while the kids' side is up.
        Assert.Equal(1, Microsoft.Win32.Registry.GetValue(Advanced, "HideIcons", Nothing))
        ' A Ctrl+Alt+P left from the kids' side does not follow the parent into the control panel.
        Keyboard.CtrlAltPDetected = True
        SwitchToSettings()
        Assert.Equal(0, Microsoft.Win32.Registry.GetValue(Advanced, "HideIcons", Nothing))
        ' SwitchToSettings must clear the flag, or the next timer tick on the kids' side would
        ' open the password dialog at once.
        Assert.False(Keyboard.CtrlAltPDetected)
        Assert.Equal(1, Microsoft.Win32.Registry.GetValue(Advanced, "TaskbarSizeMove", Nothing))
        frmGlobalSettings.Hide()
    End Sub

    <Fact>
    Public Sub PowerButtonFollowsTheShutDownMode()
        StartWithKid(New cKids With {.FName = "Hal", .LName = ""})
        ' Hibernate (a no-op through the Windows stand-in) keeps the welcome screen.
        MyApp.ShutDownMode = 0
        ' ShowKids is called again after the mode changes so the welcome screen is redrawn with
        ' the button for that mode.
        frmGlobalWelcome.ShowKids()
        ' The power button is hit at ScreenW - 60, 50, which is x 964 on a 1024-wide screen.
        Invoke(frmGlobalWelcome, "frmWelcome_MouseClick", frmGlobalWelcome, New MouseEventArgs(MouseButtons.Left, 1, MyApp.ScreenW - 60, 50, 0))
        Assert.True(frmGlobalWelcome.Visible)
        ' With no exit allowed there is no button: the click stands for Ctrl+Alt+P under -s only.
        MyApp.ShutDownMode = 2
        frmGlobalWelcome.ShowKids()
        Keyboard.CtrlAltPDetected = False
        Invoke(frmGlobalWelcome, "frmWelcome_MouseClick", frmGlobalWelcome, New MouseEventArgs(MouseButtons.Left, 1, MyApp.ScreenW - 60, 50, 0))
        ' The same spot clicked under mode 2 must leave CtrlAltPDetected False.
        Assert.False(Keyboard.CtrlAltPDetected)
        SwitchToSettings()
        frmGlobalSettings.Hide()
    End Sub
End Class
