Imports System.IO
Imports System.Net.NetworkInformation
Imports System.Runtime.InteropServices
Imports System.Threading
Imports Microsoft.Win32

''' <summary>
''' Shared helpers, the settings file, the registry changes, the Windows calls, and the program flow
''' that joins the activation wizard, the control panel, the welcome screen and the backyards.
''' </summary>
Public Module modGeneral

#Region "Program flow"
    ''' <summary>
    ''' These four forms are created once in StartApp and then shown and hidden by the switching
    ''' routines, never recreated.
    ''' </summary>
    Public frmGlobalWelcome As frmWelcome
    Public frmGlobalSettings As frmSettings
    Public frmGlobalBackyard As frmBackyard
    Public frmGlobalFLASHBackyard As frmFLASHBackyard

    ''' <summary>True while a program or site started from the backyard is running.</summary>
    Public GameOpen As Boolean

    ''' <summary>True once PrepareToExit has run.</summary>
    Private Exiting As Boolean

    ''' <summary>
    ''' StartApp replaces this thread with a new one, marks it as a background thread so it cannot
    ''' keep the process alive, and starts it.
    ''' </summary>
    Public threadCheckConnection As New Thread(AddressOf CheckConnection)

    ''' <summary>
    ''' Runs after the trial or activation: fills MyApp, creates the global forms and shows the first
    ''' screen (the control panel until a kid is added).
    ''' </summary>
    Public Sub StartApp()
        ' The wait cursor stays until the last line of StartApp.
        GoHourGlass(True)
        ' AppDirectory must be set first, because the settings file, the cursor file and the
        ' Interactive folder all sit under it.
        MyApp.AppDirectory = Application.StartupPath
        Directory.CreateDirectory(MyApp.AppDirectory & "\Interactive")
        MyApp.OS = My.Computer.Info.OSVersion
        If File.Exists(MyApp.AppDirectory & "\SN.txt") Then MyApp.SN = File.ReadAllText(MyApp.AppDirectory & "\SN.txt")
        ' The primary screen's size drives the welcome screen's layout and bitmap size.
        MyApp.ScreenW = Screen.PrimaryScreen.Bounds.Width
        MyApp.ScreenH = Screen.PrimaryScreen.Bounds.Height
        LoadSettingsFromXML()
        MyApp.JPGCount = XMLFileNodeCount(MusicType.Pictures)
        MyApp.MP3Count = XMLFileNodeCount(MusicType.Music)
        MyApp.FLVCount = XMLFileNodeCount(MusicType.Videos)
        MyApp.AniCursor = MyCursors.clsCursors.Create(MyApp.AppDirectory & "\Cursors\hand.ani")

        ' IsConnected is set only when this thread finishes, so code that runs right after
        ' StartApp may still read the earlier value.
        threadCheckConnection = New Thread(AddressOf CheckConnection)
        threadCheckConnection.IsBackground = True
        threadCheckConnection.Start()

        ' All four forms exist before the first switch, because both SwitchToSettings and
        ' SettingsToWelcome touch the backyards, the welcome screen and the control panel.
        frmGlobalWelcome = New frmWelcome
        frmGlobalSettings = New frmSettings
        frmGlobalBackyard = New frmBackyard
        frmGlobalFLASHBackyard = New frmFLASHBackyard
        ' An activated start goes on before the activation wizard has closed the splash.
        If Application.OpenForms("frmSplash") IsNot Nothing Then frmSplash.Close()

        ' Both first screens load the master lists of programs and sites.
        If MyApp.Kids.Count = 0 Then
            ' With no kids there is nothing to show on the welcome screen, so the program opens in
            ' the control panel.
            SwitchToSettings()
        Else
            SettingsToWelcome(True)
        End If
        GoHourGlass(False)
    End Sub

    ''' <summary>Leaves kid mode for the control panel (after the password dialog).</summary>
    Public Sub SwitchToSettings()
        ' Timer1 is stopped so its Ctrl+Alt+P watch does not run while the control panel is up.
        ' SwitchToWelcomeScreen and EnterBackyard turn it back on.
        frmGlobalBackyard.Timer1.Enabled = False
        ' The parent's keys work in the control panel, and a Ctrl+Alt+P from the kids' side is dropped.
        UnhookKeyboard()
        Keyboard.CtrlAltPDetected = False
        ' All three kid screens are hidden whichever one was showing.
        frmGlobalBackyard.Hide()
        frmGlobalFLASHBackyard.Hide()
        frmGlobalWelcome.Hide()
        ' This pairs with the Cursor.Hide that EnterBackyard calls on touch screens.
        Cursor.Show()
        HideWindowsInterface(False)
        With frmGlobalSettings
            ' The panel's controls and lists are reloaded from MyApp on every switch, so changes
            ' made on the kids' side are shown.
            .LoadControlPanelValuesFrom_MyApp()
            .LoadKids()
            .LoadAppListView(True)
            .LoadSiteListView(True)
            .Show()
            .Activate()
        End With
    End Sub

    ''' <summary>
    ''' Enter the Backyard: the control panel gives way to the welcome screen, and the keyboard is
    ''' locked while the kids' side is shown.
    ''' </summary>
    Public Sub SettingsToWelcome(ByVal HideWindows As Boolean)
        frmGlobalSettings.Hide()
        If HideWindows Then HideWindowsInterface(True)
        ' The keyboard is hooked before the welcome screen appears. UnhookKeyboard in
        ' SwitchToSettings and PrepareToExit undoes it.
        HookKeyboard()
        ' The master lists are rebuilt on every entry, so EnterBackyard filters the shortcuts
        ' currently in AppsAllowed and SitesAllowed.
        LoadMasterListofApps()
        LoadMasterListofSites()
        SwitchToWelcomeScreen()
    End Sub

    ''' <summary>
    ''' Shows the kids' welcome screen. The backyard's Timer1 keeps watching for Ctrl+Alt+P in every
    ''' kid screen.
    ''' </summary>
    Public Sub SwitchToWelcomeScreen()
        frmGlobalBackyard.Hide()
        frmGlobalFLASHBackyard.Hide()
        Cursor.Show()
        ' ShowKids paints the background bitmap before Show, so the form appears with the current
        ' page already drawn.
        frmGlobalWelcome.ShowKids()
        frmGlobalWelcome.Show()
        ' The kid screens fill the screen: shown again after a Hide, they are maximised anew.
        frmGlobalWelcome.WindowState = FormWindowState.Maximized
        frmGlobalWelcome.Activate()
        frmGlobalBackyard.Timer1.Enabled = True
    End Sub

    ''' <summary>The kid at KidIndex (1-based) enters the classic or interactive backyard.</summary>
    Public Sub EnterBackyard(ByVal KidIndex As Integer)
        ' KidIndex is the 1-based Collection position that frmWelcome computes while walking
        ' MyApp.Kids.
        Dim Kid As cKids = MyApp.Kids(KidIndex)
        MyApp.CurrentKidIndex = KidIndex
        ' Each kid's games and sites are rebuilt from the master lists minus that kid's blocked
        ' titles.
        MyApp.CurrentGames = AllowedItems(MyApp.MasterListofApps, Kid.BlockedApps)
        MyApp.CurrentSites = AllowedItems(MyApp.MasterListofSites, Kid.BlockedSites)
        If MyApp.LogEvents Then My.Application.Log.WriteEntry("Enter Backyard: " & Kid.FName)
        If MyApp.UseFlash Then
            ' The welcome screen is hidden only after the backyard is shown and maximised.
            frmGlobalFLASHBackyard.Show()
            frmGlobalFLASHBackyard.WindowState = FormWindowState.Maximized
            frmGlobalWelcome.Hide()
            frmGlobalFLASHBackyard.PushKidToMovie()
        Else
            With frmGlobalBackyard
                ' Icons are positioned and the background painted before Show, so the backyard
                ' appears complete.
                .PositionBackyardIcons()
                .PaintBackgroundImage(False, False)
                .Show()
                .WindowState = FormWindowState.Maximized
                frmGlobalWelcome.Hide()
                .FlyPlane()
                If MyApp.IsTouchScreen Then Cursor.Hide()
            End With
        End If
        ' The classic backyard's Timer1 is enabled even when the interactive backyard is the one
        ' showing.
        frmGlobalBackyard.Timer1.Enabled = True
    End Sub

    ''' <summary>The items of a master list whose quoted titles are not in Blocked, keyed by title.</summary>
    Public Function AllowedItems(ByVal MasterList As Collection, ByVal Blocked As String) As Collection
        ' Items are read late-bound through Title. Titles are unique here because the master list
        ' is itself keyed by Title, so Add with that key cannot meet a duplicate.
        Dim Allowed As New Collection
        For Each Item As Object In MasterList
            ' The match is on the quoted title. With Blocked = """Paint 3D""", the item Paint is
            ' kept, because "Paint" followed by a quote does not occur. InStr returns 0 for a
            ' Nothing or empty Blocked, so every item is allowed.
            If InStr(Blocked, """" & Item.Title & """") = 0 Then Allowed.Add(Item, Item.Title)
        Next
        Return Allowed
    End Function

    ''' <summary>
    ''' Starts a program or site for the kid and keeps it in MyApp.RunningGame. While it runs the
    ''' classic backyard's icons are dimmed; they come back when it exits.
    ''' </summary>
    Public Sub LaunchGameOrSite(ByVal FilePath As String, ByVal WorkingDir As String, ByVal Arguments As String, ByVal Title As String)
        ' Appending "" turns a Nothing Arguments into an empty string.
        Dim Info As New ProcessStartInfo(FilePath, Arguments & "")
        If Len(WorkingDir) > 0 Then Info.WorkingDirectory = WorkingDir
        If MyApp.LogEvents Then My.Application.Log.WriteEntry("Launch " & Title & ": " & FilePath & " " & Arguments)
        Try
            ' A failed start hides picLaunching, reports the error and leaves GameOpen unchanged.
            MyApp.RunningGame = Process.Start(Info)
        Catch ex As Exception
            frmGlobalBackyard.picLaunching.Visible = False
            MsgBox(Title & " could not be started." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try
        ' Process.Start can return Nothing when no new process is started. Then no exit is tracked
        ' and GameOpen stays as it was.
        If MyApp.RunningGame Is Nothing Then Exit Sub
        GameOpen = True
        ' Exited is raised on the thread of the form given here, so GameExited can touch the
        ' forms. The CType gives both branches of If the common type Form.
        MyApp.RunningGame.SynchronizingObject = If(MyApp.UseFlash, CType(frmGlobalFLASHBackyard, Form), frmGlobalBackyard)
        ' Without EnableRaisingEvents the Exited event is never raised.
        MyApp.RunningGame.EnableRaisingEvents = True
        AddHandler MyApp.RunningGame.Exited, AddressOf GameExited
        If Not MyApp.UseFlash Then frmGlobalBackyard.PaintBackgroundImage(True, True)
    End Sub

    Private Sub GameExited(ByVal sender As Object, ByVal e As EventArgs)
        ' Each game's handler stays attached, so the sender check stops an older game's exit from
        ' resetting the state that belongs to the game now running.
        If Not sender Is MyApp.RunningGame Then Exit Sub
        GameOpen = False
        frmGlobalBackyard.picLaunching.Visible = False
        If MyApp.UseFlash Then
            frmGlobalFLASHBackyard.FlashPush("GameClosed")
        Else
            frmGlobalBackyard.PaintBackgroundImage(False, True)
        End If
    End Sub

    ''' <summary>Saves the settings, unhooks the keyboard and gives Windows its interface back.</summary>
    Public Sub PrepareToExit()
        ' Exiting is set first. When Application.Exit closes the control panel,
        ' ExitAppFromSettings then returns at once and PrepareToExit does not run twice.
        Exiting = True
        ' Settings are saved before the keyboard and Windows interface are given back.
        SaveSettingsToXML()
        UnhookKeyboard()
        HideWindowsInterface(False)
        RecoverHiddenWindows()
    End Sub

    ''' <summary>
    ''' The control panel's Closing. After Quit has prepared, Application.Exit is closing every form
    ''' and the program ends when it returns; ending here would deadlock under Mono.
    ''' </summary>
    Public Sub ExitAppFromSettings()
        If Exiting Then Exit Sub
        PrepareToExit()
        End
    End Sub

    Public Sub ExitAppFromBackyard()
        ' End stops the process straight away, without running the remaining forms' Closing
        ' handlers.
        PrepareToExit()
        End
    End Sub

    ''' <summary>The kid's power button, by MyApp.ShutDownMode (2 shows no button).</summary>
    Public Sub PowerButton()
        ' Mode 2 matches no case, so the call does nothing; PaintPage draws no button for it
        ' either.
        Select Case MyApp.ShutDownMode
            Case 0 'hibernate; the kid comes back to the welcome screen
                ' The privilege is enabled first. SetSuspendState is passed True for Hibernate, so
                ' the computer hibernates rather than sleeps.
                EnableShutdownPrivilege()
                SetSuspendState(True, False, False)
            Case 1 'exit to Windows
                ExitAppFromBackyard()
            Case 3 'shut down
                ' Settings are saved and Windows restored before the shutdown request, and End
                ' then ends this program.
                PrepareToExit()
                EnableShutdownPrivilege()
                ExitWindowsEx(EWX_SHUTDOWN, 0)
                End
        End Select
    End Sub

    ''' <summary>Windows shuts down or hibernates only for a process with this privilege enabled.</summary>
    Private Sub EnableShutdownPrivilege()
        Dim Token As IntPtr
        ' Only the count and attributes are set here. LookupPrivilegeValue fills Luid.
        Dim Privileges As New TOKEN_PRIVILEGES With {.PrivilegeCount = 1, .Attributes = SE_PRIVILEGE_ENABLED}
        ' AndAlso runs the lookup only once the token is open. If either call fails, nothing is
        ' adjusted and the method returns quietly.
        If OpenProcessToken(Process.GetCurrentProcess.Handle, TOKEN_ADJUST_PRIVILEGES Or TOKEN_QUERY, Token) AndAlso LookupPrivilegeValue(Nothing, "SeShutdownPrivilege", Privileges.Luid) Then
            ' A BufferLength of 0 and null pointers mean the previous privilege state is not
            ' returned.
            AdjustTokenPrivileges(Token, False, Privileges, 0, IntPtr.Zero, IntPtr.Zero)
        End If
    End Sub
#End Region

#Region "Helpers"
    Public Sub GoHourGlass(ByVal TurnOn As Boolean)
        If TurnOn Then
            ' Cursor.Current changes the cursor only until the application next sets it; StartApp
            ' resets it itself at its end.
            Cursor.Current = Cursors.WaitCursor
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>A new Width x Height bitmap of the image, scaled up or down.</summary>
    Public Function ShrinkImage(ByVal img As Image, ByVal Width As Integer, ByVal Height As Integer, ByVal HighQuality As Boolean) As Bitmap
        ' The image is stretched to exactly Width x Height and its aspect ratio is not kept: a
        ' 400x300 photo drawn at 100x108 is squeezed horizontally.
        Dim bm As New Bitmap(Width, Height)
        Using g As Graphics = Graphics.FromImage(bm)
            If HighQuality Then
                g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                g.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
            End If
            g.DrawImage(img, New Rectangle(0, 0, Width, Height))
        End Using
        Return bm
    End Function

    ''' <summary>
    ''' Same result as ShrinkImage.
    ''' </summary>
    Public Function ShrinkBitmap(ByVal img As Image, ByVal Width As Integer, ByVal Height As Integer, ByVal HighQuality As Boolean) As Bitmap
        Return ShrinkImage(img, Width, Height, HighQuality)
    End Function

    Public Function DownloadFile(ByVal URL As String, ByVal FileName As String) As Boolean
        Try
            ' Any exception, from a bad URL to a write failure, gives False, with the message
            ' logged if LogEvents is on.
            Using web As New Net.WebClient
                web.DownloadFile(URL, FileName)
            End Using
            Return True
        Catch ex As Exception
            If MyApp.LogEvents Then My.Application.Log.WriteEntry("Download failed " & URL & ": " & ex.Message)
            Return False
        End Try
    End Function

    Public Function IsConnectionAvailable(ByVal ShowMessage As Boolean) As Boolean
        ' This reports whether any network connection is up, not whether the internet can be
        ' reached.
        Dim Available As Boolean = NetworkInterface.GetIsNetworkAvailable()
        If Not Available And ShowMessage Then
            MsgBox("No network connection was found.", MsgBoxStyle.Exclamation, "No Internet Connection")
        End If
        Return Available
    End Function

    Private Sub CheckConnection()
        ' This runs on threadCheckConnection and writes IsConnected from that thread.
        MyApp.IsConnected = IsConnectionAvailable(False)
    End Sub

    ''' <summary>
    ''' Reversible keyed encoding: each character is mixed with the key and its position and written
    ''' as two hex digits.
    ''' </summary>
    Public Function EncryptSimpleString(ByVal Text As String, ByVal Key As String) As String
        ' Example: "A" (65) with key "k" (107) at position 0 gives 65 Xor 107 = &H2A, so "2A".
        ' "AA" gives "2ACB", since position 1 uses byte 138. Only character codes 0 to 255 come
        ' back unchanged, because And &HFF keeps the low byte.
        Dim Result As New Text.StringBuilder
        For i As Integer = 0 To Text.Length - 1
            Result.Append(((AscW(Text(i)) Xor KeyByte(Key, i)) And &HFF).ToString("X2"))
        Next
        Return Result.ToString
    End Function

    ''' <summary>
    ''' The text that EncryptSimpleString made; "" for Nothing, a number, "" or anything that is not
    ''' its output.
    ''' </summary>
    Public Function DecryptSimpleString(ByVal Value As Object, ByVal Key As String) As String
        Dim Hex As String = TryCast(Value, String)
        ' TryCast yields Nothing for a number or any non-string. Two hex digits per character
        ' means an odd length cannot be EncryptSimpleString output.
        If Hex Is Nothing OrElse Hex.Length Mod 2 <> 0 Then Return ""
        Dim Result As New Text.StringBuilder
        For i As Integer = 0 To Hex.Length \ 2 - 1
            Dim Code As Integer
            ' A pair that is not hex gives "". Otherwise the same KeyByte undoes the Xor: &H2A Xor
            ' 107 = 65, giving "A".
            If Not Integer.TryParse(Hex.Substring(i * 2, 2), Globalization.NumberStyles.AllowHexSpecifier, Globalization.CultureInfo.InvariantCulture, Code) Then Return ""
            Result.Append(ChrW(Code Xor KeyByte(Key, i)))
        Next
        Return Result.ToString
    End Function

    Private Function KeyByte(ByVal Key As String, ByVal Position As Integer) As Integer
        ' The key's characters repeat cyclically and each position adds 31, keeping the low byte.
        ' For key "k", position 1 gives 107 + 31 = 138, and position 9 gives (107 + 279) And 255 =
        ' 130, so repeated characters encode differently.
        Return (AscW(Key(Position Mod Key.Length)) + Position * 31) And &HFF
    End Function
#End Region

#Region "Settings"
    ''' <summary>Fills MyApp and MyApp.Kids from Settings.xml; with no file, from the DataSet's defaults.</summary>
    Public Sub LoadSettingsFromXML()
        ' Without a file, ReadSettingsFile returns an empty DataSet. The detached NewMainRow then
        ' carries the schema's column defaults, and Nz's defaults cover any column that stays
        ' null.
        Dim ds As Settings = ReadSettingsFile()
        Dim Main As Settings.MainRow = If(ds.Main.Count > 0, ds.Main(0), ds.Main.NewMainRow())
        ' Columns stored as text (HideReminder, UseFlash, FlashIconSize, IsTouchScreen) are parsed
        ' back by CBool and CInt from what SaveSettingsToXML wrote with CStr.
        MyApp.StartUpMode = CInt(Nz(Main, "StartUpMode", 0))
        MyApp.ShutDownMode = CInt(Nz(Main, "ShutDownMode", 0))
        MyApp.Password = CStr(Nz(Main, "Password", ""))
        MyApp.DisableRun = CBool(Nz(Main, "DisableRun", False))
        MyApp.AutoLogon = CBool(Nz(Main, "AutoLogon", False))
        MyApp.WinPwd = CStr(Nz(Main, "WinPwd", ""))
        MyApp.PrimaryUser = CInt(Nz(Main, "PrimaryUser", 0))
        MyApp.HideReminder = CBool(Nz(Main, "HideReminder", False))
        MyApp.UseFlash = CBool(Nz(Main, "UseFlash", False))
        MyApp.FlashIconSize = CInt(Nz(Main, "FlashIconSize", 1))
        MyApp.IsTouchScreen = CBool(Nz(Main, "IsTouchScreen", False))

        MyApp.Kids = New Collection
        ' Select with an empty filter returns every row, sorted by DisplayOrder ascending. That
        ' order sets the welcome screen's pages and the 1-based kid indices.
        For Each Row As Settings.KidsRow In ds.Kids.Select("", "DisplayOrder")
            Dim Kid As New cKids
            Kid.FName = CStr(Nz(Row, "FName", ""))
            Kid.LName = CStr(Nz(Row, "LName", ""))
            Kid.ImagePath = CStr(Nz(Row, "ImagePath", ""))
            Kid.BlockedApps = CStr(Nz(Row, "BlockedApps", ""))
            Kid.BlockedSites = CStr(Nz(Row, "BlockedSites", ""))
            ' A row without DisplayOrder gets its position in the list plus 1.
            Kid.DisplayOrder = CInt(Nz(Row, "DisplayOrder", MyApp.Kids.Count + 1))
            Kid.Password = CStr(Nz(Row, "Password", ""))
            Kid.HidePrinters = CBool(Nz(Row, "HidePrinters", False))
            Kid.CanPrintWebPages = CBool(Nz(Row, "CanPrint", False))
            Kid.LockDriveDoors = CBool(Nz(Row, "LockDriveDoors", False))
            Kid.LastState = CInt(Nz(Row, "LastState", 0))
            Kid.ShowPhotos = CBool(Nz(Row, "ShowPhotos", True))
            Kid.ShowMusic = CBool(Nz(Row, "ShowMusic", True))
            Kid.ShowVideos = CBool(Nz(Row, "ShowVideos", True))
            Kid.ShowIntro = CBool(Nz(Row, "ShowIntro", True))
            Kid.VideoX = CInt(Nz(Row, "VideoX", -1))
            Kid.VideoY = CInt(Nz(Row, "VideoY", -1))
            Kid.VideoScale = CInt(Nz(Row, "VideoScale", 100))
            ' A path beginning "avatar" in any case is taken as a resource name. An unknown name
            ' gives Nothing, and the welcome screen then draws the silhouette.
            If Strings.Left(Kid.ImagePath, 6).ToLower = "avatar" Then
                Kid.Image = CType(My.Resources.ResourceManager.GetObject(Kid.ImagePath), Image)
            ElseIf File.Exists(Kid.ImagePath) Then
                Try
                    ' The file image is disposed once the 100x108 copy is made, so the picture
                    ' file is not kept locked.
                    Using Picture As Image = Image.FromFile(Kid.ImagePath)
                        Kid.Image = ShrinkImage(Picture, 100, 108, True)
                    End Using
                Catch ex As Exception
                    ' A picture that fails to load leaves Kid.Image Nothing.
                    If MyApp.LogEvents Then My.Application.Log.WriteEntry("Kid picture not loaded " & Kid.ImagePath & ": " & ex.Message)
                End Try
            End If
            ' The key is LName followed by FName. Two kids giving the same joined text (for
            ' example "An" + "ne" and "A" + "nne") make Add throw ArgumentException.
            MyApp.Kids.Add(Kid, Kid.LName & Kid.FName)
        Next
    End Sub

    ''' <summary>Writes MyApp and MyApp.Kids into Settings.xml, keeping the file's other Main values.</summary>
    Public Sub SaveSettingsToXML()
        ' The file is re-read so that Main columns MyApp does not hold keep their saved values.
        Dim ds As Settings = ReadSettingsFile()
        Dim Main As Settings.MainRow
        If ds.Main.Count > 0 Then
            Main = ds.Main(0)
        Else
            Main = ds.Main.NewMainRow()
            ' A new row must be added to the table, or WriteXml leaves it out.
            ds.Main.Rows.Add(Main)
        End If
        Main.StartUpMode = MyApp.StartUpMode
        Main.ShutDownMode = MyApp.ShutDownMode
        Main.Password = MyApp.Password
        Main.DisableRun = MyApp.DisableRun
        Main.AutoLogon = MyApp.AutoLogon
        Main.WinPwd = MyApp.WinPwd
        Main.PrimaryUser = MyApp.PrimaryUser
        Main.HideReminder = CStr(MyApp.HideReminder)
        Main.UseFlash = CStr(MyApp.UseFlash)
        Main.FlashIconSize = CStr(MyApp.FlashIconSize)
        Main.IsTouchScreen = CStr(MyApp.IsTouchScreen)

        ' The Kids table is rebuilt in Collection order, each kid keeping the DisplayOrder it
        ' holds.
        ds.Kids.Clear()
        For Each Kid As cKids In MyApp.Kids
            ds.Kids.AddKidsRow(Kid.FName, Kid.LName, Kid.ImagePath, Kid.BlockedApps, Kid.BlockedSites, Kid.DisplayOrder, Kid.Password, Kid.HidePrinters, Kid.CanPrintWebPages, Kid.LockDriveDoors, CShort(Kid.LastState), CStr(Kid.ShowPhotos), CStr(Kid.ShowMusic), CStr(Kid.ShowVideos), CStr(Kid.VideoX), CStr(Kid.VideoY), CStr(Kid.VideoScale), Kid.ShowIntro)
        Next
        ' WriteXml overwrites the existing file.
        ds.WriteXml(MyApp.AppDirectory & "\Settings.xml")
    End Sub

    Private Function ReadSettingsFile() As Settings
        Dim ds As New Settings
        If File.Exists(MyApp.AppDirectory & "\Settings.xml") Then ds.ReadXml(MyApp.AppDirectory & "\Settings.xml")
        Return ds
    End Function

    ''' <summary>
    ''' DBNull gives DefaultValue. A column name missing from the table's schema throws.
    ''' </summary>
    Private Function Nz(ByVal Row As DataRow, ByVal Column As String, ByVal DefaultValue As Object) As Object
        If Row.IsNull(Column) Then Return DefaultValue
        Return Row(Column)
    End Function

    ''' <summary>MyApp.MasterListofApps from the shortcuts in AppsAllowed, as the control panel lists them.</summary>
    Public Sub LoadMasterListofApps()
        MyApp.MasterListofApps = New Collection
        If Not Directory.Exists(MyApp.AppDirectory & "\AppsAllowed") Then Directory.CreateDirectory(MyApp.AppDirectory & "\AppsAllowed")
        ' Each .lnk file is parsed, and a shortcut that yields Nothing is skipped. Two shortcuts
        ' with the same Title make Add throw ArgumentException.
        For Each fi As FileInfo In New DirectoryInfo(MyApp.AppDirectory & "\AppsAllowed").GetFiles("*.lnk")
            Dim Game As cGames = ExtractInfoFromAppShortcut(fi, True)
            If Game IsNot Nothing Then MyApp.MasterListofApps.Add(Game, Game.Title)
        Next
    End Sub

    ''' <summary>MyApp.MasterListofSites from the .PB_URL files in SitesAllowed.</summary>
    Public Sub LoadMasterListofSites()
        MyApp.MasterListofSites = New Collection
        If Not Directory.Exists(MyApp.AppDirectory & "\SitesAllowed") Then Directory.CreateDirectory(MyApp.AppDirectory & "\SitesAllowed")
        For Each fi As FileInfo In New DirectoryInfo(MyApp.AppDirectory & "\SitesAllowed").GetFiles("*.PB_URL")
            Dim Site As cWebsites = ExtractInfoFromSiteShortcut(fi, ".PB_URL", True)
            If Site IsNot Nothing Then MyApp.MasterListofSites.Add(Site, Site.Title)
        Next
    End Sub
#End Region

#Region "Registry"
    ''' <summary>
    ''' A value under this Run key starts the program at the user's logon.
    ''' </summary>
    Private Const RunKey As String = "Software\Microsoft\Windows\CurrentVersion\Run"
    Private Const WinlogonKey As String = "Software\Microsoft\Windows NT\CurrentVersion\Winlogon"

    ''' <summary>
    ''' Start with Windows (StartUpMode 0), this program as the user's shell (DisableRun), and
    ''' automatic logon (AutoLogon, WinPwd); each is undone when off.
    ''' </summary>
    Public Sub SaveRegistryChanges()
        ' StartUpMode 0 is the start-with-Windows setting.
        ApplyRegistryChanges(MyApp.StartUpMode = 0, MyApp.DisableRun, MyApp.AutoLogon)
    End Sub

    Public Sub UndoRegistryChangesAtTrialExpiration()
        ' All three are switched off. The Run value and the Shell override are removed,
        ' AutoAdminLogon is set to "0", and the stored name and password are deleted.
        ApplyRegistryChanges(False, False, False)
    End Sub

    Private Sub ApplyRegistryChanges(ByVal StartWithWindows As Boolean, ByVal ReplaceShell As Boolean, ByVal AutoLogon As Boolean)
        ' The path is quoted so a folder name with spaces still starts correctly.
        SetRegistryValue(Registry.CurrentUser, RunKey, "SELRIVEL", If(StartWithWindows, """" & Application.ExecutablePath & """", Nothing))
        SetRegistryValue(Registry.CurrentUser, WinlogonKey, "Shell", If(ReplaceShell, Application.ExecutablePath, Nothing))
        ' Writes under HKEY_LOCAL_MACHINE need administrator rights. A failure here is logged, and
        ' the per-user values above stay changed.
        Try
            SetRegistryValue(Registry.LocalMachine, WinlogonKey, "AutoAdminLogon", If(AutoLogon, "1", "0"))
            SetRegistryValue(Registry.LocalMachine, WinlogonKey, "DefaultUserName", If(AutoLogon, Environment.UserName, Nothing))
            SetRegistryValue(Registry.LocalMachine, WinlogonKey, "DefaultPassword", If(AutoLogon, MyApp.WinPwd, Nothing))
        Catch ex As Exception
            If MyApp.LogEvents Then My.Application.Log.WriteEntry("Automatic logon not changed: " & ex.Message)
        End Try
    End Sub

    ''' <summary>Value Nothing deletes the value.</summary>
    Private Sub SetRegistryValue(ByVal Hive As RegistryKey, ByVal SubKey As String, ByVal Name As String, ByVal Value As String)
        ' CreateSubKey opens the key for writing, creating it if needed. DeleteValue with False
        ' does not throw when the value is absent.
        Using Key As RegistryKey = Hive.CreateSubKey(SubKey)
            If Value Is Nothing Then
                Key.DeleteValue(Name, False)
            Else
                Key.SetValue(Name, Value)
            End If
        End Using
    End Sub
#End Region

#Region "Windows"
    Public Const GWL_STYLE As Integer = -16
    Public Const WS_MINIMIZEBOX As Integer = &H20000
    Public Const SC_MINIMIZE As Integer = &HF020
    Public Const HWND_BOTTOM As Integer = 1
    Public Const SW_RESTORE As Integer = 9
    Public Const GW_HWNDNEXT As Integer = 2
    Private Const EWX_SHUTDOWN As Integer = 1
    Private Const TOKEN_ADJUST_PRIVILEGES As Integer = &H20
    Private Const TOKEN_QUERY As Integer = &H8
    Private Const SE_PRIVILEGE_ENABLED As Integer = 2

    ''' <summary>
    ''' Four 32-bit integers in Windows' RECT order.
    ''' </summary>
    Public Structure RECT
        Dim left As Integer
        Dim top As Integer
        Dim right As Integer
        Dim bottom As Integer
    End Structure

    ''' <summary>One privilege: its LUID sits 4 bytes in, as Windows lays it out.</summary>
    <StructLayout(LayoutKind.Sequential, Pack:=4)>
    Private Structure TOKEN_PRIVILEGES
        Dim PrivilegeCount As Integer
        Dim Luid As Long
        Dim Attributes As Integer
    End Structure

    ''' <summary>
    ''' Windows expects cbSize to hold this structure's marshalled size before each SHAppBarMessage
    ''' call.
    ''' </summary>
    Public Structure APPBARDATA
        Dim cbSize As Integer
        Dim hWnd As IntPtr
        Dim uCallbackMessage As Integer
        Dim uEdge As Integer
        Dim rc As RECT
        Dim lParam As IntPtr
    End Structure

    Public Declare Function GetWindow Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal wCmd As Integer) As IntPtr
    Public Declare Function ShowWindow Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal nCmdShow As Integer) As Integer
    Public Declare Function SetWindowPos Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal hWndInsertAfter As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal uFlags As Integer) As Integer
    Public Declare Function IsIconic Lib "user32.dll" (ByVal hWnd As IntPtr) As Boolean
    Public Declare Function GetWindowLong Lib "user32.dll" Alias "GetWindowLongA" (ByVal hWnd As IntPtr, ByVal nIndex As Integer) As Integer
    Public Declare Function SetWindowLong Lib "user32.dll" Alias "SetWindowLongA" (ByVal hWnd As IntPtr, ByVal nIndex As Integer, ByVal dwNewLong As Integer) As Integer
    Public Declare Function GetWindowTextLength Lib "user32.dll" Alias "GetWindowTextLengthA" (ByVal hWnd As IntPtr) As Integer
    Public Declare Function GetWindowText Lib "user32.dll" Alias "GetWindowTextA" (ByVal hWnd As IntPtr, ByVal lpString As String, ByVal cch As Integer) As Integer
    Public Declare Function GetWindowRect Lib "user32.dll" (ByVal hWnd As IntPtr, ByRef lpRect As RECT) As Integer
    Public Declare Function GetSystemMenu Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal bRevert As Boolean) As IntPtr
    Public Declare Function DrawMenuBar Lib "user32.dll" (ByVal hWnd As IntPtr) As Integer
    Public Declare Function DeleteMenu Lib "user32.dll" (ByVal hMenu As IntPtr, ByVal nPosition As Integer, ByVal wFlags As Integer) As Integer
    Public Declare Function SetParent Lib "user32.dll" (ByVal hWndChild As IntPtr, ByVal hWndNewParent As IntPtr) As IntPtr
    Public Declare Function GetDC Lib "user32.dll" (ByVal hWnd As Integer) As Integer
    Public Declare Function ReleaseDC Lib "user32.dll" (ByVal hWnd As Integer, ByVal hDC As Integer) As Integer
    Public Declare Function ExitWindowsEx Lib "user32.dll" (ByVal uFlags As Integer, ByVal dwReason As Integer) As Integer
    Public Declare Function BitBlt Lib "gdi32.dll" (ByVal hDestDC As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hSrcDC As Integer, ByVal xSrc As Integer, ByVal ySrc As Integer, ByVal dwRop As Integer) As Integer
    Public Declare Function AddFontMemResourceEx Lib "gdi32.dll" (ByVal pbFont As IntPtr, ByVal cbFont As Integer, ByVal pdv As IntPtr, ByRef pcFonts As Integer) As IntPtr
    Public Declare Function SHAppBarMessage Lib "shell32.dll" (ByVal dwMessage As Integer, ByRef pData As APPBARDATA) As Integer
    ''' <summary>
    ''' Both declarations bind to shell32's export ordinal 62; the Unicode one passes the file name
    ''' as UTF-16 and the Ansi one as ANSI.
    ''' </summary>
    Public Declare Unicode Function SHChangeIconDialogW Lib "shell32.dll" Alias "#62" (ByVal hOwner As IntPtr, ByVal szFilename As String, ByVal Reserved As Integer, ByRef lpIconIndex As Integer) As Integer
    Public Declare Ansi Function SHChangeIconDialogA Lib "shell32.dll" Alias "#62" (ByVal hOwner As IntPtr, ByVal szFilename As String, ByVal Reserved As Integer, ByRef lpIconIndex As Integer) As Integer
    ''' <summary>
    ''' PowerButton passes True for Hibernate; False would request sleep.
    ''' </summary>
    Public Declare Function SetSuspendState Lib "powrprof.dll" (ByVal Hibernate As Boolean, ByVal ForceCritical As Boolean, ByVal DisableWakeEvent As Boolean) As Boolean
    Private Declare Function OpenProcessToken Lib "advapi32.dll" (ByVal ProcessHandle As IntPtr, ByVal DesiredAccess As Integer, ByRef TokenHandle As IntPtr) As Boolean
    Private Declare Function AdjustTokenPrivileges Lib "advapi32.dll" (ByVal TokenHandle As IntPtr, ByVal DisableAllPrivileges As Boolean, ByRef NewState As TOKEN_PRIVILEGES, ByVal BufferLength As Integer, ByVal PreviousState As IntPtr, ByVal ReturnLength As IntPtr) As Boolean

    ''' <summary>
    ''' A Nothing system name looks the privilege up on the local computer, and the LUID lands in
    ''' the ByRef Long.
    ''' </summary>
    <DllImport("advapi32.dll", CharSet:=CharSet.Ansi, EntryPoint:="LookupPrivilegeValueA")>
    Private Function LookupPrivilegeValue(<MarshalAs(UnmanagedType.LPStr)> ByVal lpSystemName As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpName As String, ByRef lpLuid As Long) As Boolean
    End Function

    ' A Nothing class or window name must reach Windows as a null pointer.
    <DllImport("user32.dll", CharSet:=CharSet.Ansi, EntryPoint:="FindWindowA")>
    Public Function FindWindow(<MarshalAs(UnmanagedType.LPStr)> ByVal lpClassName As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpWindowName As String) As IntPtr
    End Function

    ''' <summary>
    ''' An IntPtr.Zero parent searches the top-level windows.
    ''' </summary>
    <DllImport("user32.dll", CharSet:=CharSet.Ansi, EntryPoint:="FindWindowExA")>
    Public Function FindWindowEx(ByVal hWndParent As IntPtr, ByVal hWndChildAfter As IntPtr, <MarshalAs(UnmanagedType.LPStr)> ByVal lpszClass As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpszWindow As String) As IntPtr
    End Function

    ''' <summary>
    ''' Two overloads share SystemParametersInfoA: one passes a RECT by reference, the other a
    ''' string.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="SystemParametersInfoA")>
    Public Function SystemParametersInfo(ByVal uAction As Integer, ByVal uParam As Integer, ByRef lpvParam As RECT, ByVal fuWinIni As Integer) As Integer
    End Function

    <DllImport("user32.dll", CharSet:=CharSet.Ansi, EntryPoint:="SystemParametersInfoA")>
    Public Function SystemParametersInfo(ByVal uAction As Integer, ByVal uParam As Integer, <MarshalAs(UnmanagedType.LPStr)> ByVal lpvParam As String, ByVal fuWinIni As Integer) As Integer
    End Function
#End Region

End Module
