Imports SELRIVEL

''' <summary>The shared rules: settings file, shortcuts, site options, media lists, kids' icons.</summary>
Public Class SharedCodeTests
    ''' <summary>
    ''' This runs before every test, giving each one a program with no settings file, no kids and
    ''' empty master lists.
    ''' </summary>
    Public Sub New()
        FreshProgram()
    End Sub

    <Fact>
    Public Sub SettingsFileKeepsOptionsAndEveryKidColumn()
        ' Every option is given a value other than its default, so any field that save or load
        ' drops shows up as a mismatch after reloading.
        MyApp.Password = "pw" : MyApp.PrimaryUser = 2 : MyApp.StartUpMode = 1 : MyApp.ShutDownMode = 3
        MyApp.DisableRun = True : MyApp.AutoLogon = True : MyApp.WinPwd = "win" : MyApp.HideReminder = True
        MyApp.UseFlash = True : MyApp.FlashIconSize = 3 : MyApp.IsTouchScreen = True
        ' Zed is added first with DisplayOrder 2 and Amy second with 1. After reloading, Amy is at
        ' index 1, so loading orders kids by DisplayOrder, not by the order they were added.
        MyApp.Kids.Add(New cKids With {.FName = "Zed", .LName = "Z", .DisplayOrder = 2, .ImagePath = "Avatar02"}, "ZZed")
        MyApp.Kids.Add(New cKids With {.FName = "Amy", .LName = "A", .DisplayOrder = 1, .Password = "k", .BlockedApps = """X""", .BlockedSites = """Y""",
                                        .HidePrinters = True, .CanPrintWebPages = True, .LockDriveDoors = True, .LastState = 4, .ShowPhotos = False,
                                        .ShowMusic = False, .ShowVideos = False, .ShowIntro = False, .VideoX = 5, .VideoY = 6, .VideoScale = 70}, "AAmy")
        SaveSettingsToXML()
        ' These fields are cleared between save and load, so the values asserted below must come
        ' from the file.
        MyApp.Password = "" : MyApp.PrimaryUser = 0 : MyApp.UseFlash = False : MyApp.FlashIconSize = 1 : MyApp.WinPwd = ""
        LoadSettingsFromXML()
        Assert.Equal("pw", MyApp.Password)
        Assert.Equal({2, 1, 3}, {MyApp.PrimaryUser, MyApp.StartUpMode, MyApp.ShutDownMode})
        Assert.True(MyApp.DisableRun And MyApp.AutoLogon And MyApp.HideReminder And MyApp.UseFlash And MyApp.IsTouchScreen)
        Assert.Equal("win", MyApp.WinPwd)
        Assert.Equal(3, MyApp.FlashIconSize)
        ' Kids come back in DisplayOrder, keyed by last and first name.
        Dim Amy As cKids = MyApp.Kids(1)
        ' Assert.Same proves that index 1 and the key "AAmy" (LName & FName) reach one object.
        Assert.Same(Amy, MyApp.Kids("AAmy"))
        ' The quotes around blocked titles are kept as part of the stored text.
        Assert.Equal({"k", """X""", """Y"""}, {Amy.Password, Amy.BlockedApps, Amy.BlockedSites})
        Assert.True(Amy.HidePrinters And Amy.CanPrintWebPages And Amy.LockDriveDoors)
        Assert.False(Amy.ShowPhotos Or Amy.ShowMusic Or Amy.ShowVideos Or Amy.ShowIntro)
        Assert.Equal({4, 5, 6, 70}, {Amy.LastState, Amy.VideoX, Amy.VideoY, Amy.VideoScale})
        ' Zed's ImagePath "Avatar02" must give a loaded Image after reloading.
        Assert.NotNull(MyApp.Kids(2).Image)
    End Sub

    <Fact>
    Public Sub MissingSettingsFileGivesTheDefaults()
        ' FreshProgram deleted the file and set UseFlash False, so finding it True here shows that
        ' a missing file brings back defaults.
        LoadSettingsFromXML()
        Assert.True(MyApp.UseFlash)
        Assert.False(MyApp.IsTouchScreen)
        Assert.Equal(0, MyApp.Kids.Count)
    End Sub

    <Fact>
    Public Sub ProgramShortcutIsWrittenAndReadBack()
        ' MakeProgram returns the script's path in the temp folder and leaves Puzzle.lnk in
        ' AppsAllowed pointing at it.
        Dim Target As String = MakeProgram("Puzzle")
        Dim Shortcut As New FileInfo(MyApp.AppDirectory & "/AppsAllowed/Puzzle.lnk")
        Dim Game As cGames = ExtractInfoFromAppShortcut(Shortcut, True)
        Assert.Equal("Puzzle", Game.Title)
        Assert.Equal(Target, Game.FilePath)
        ' The working folder is the target's own folder.
        Assert.Equal(Path.GetDirectoryName(Target), Game.WorkingDir)
        Assert.Equal(New Size(32, 32), Game.Image.Size)
        ' Reading the shortcut leaves a 48-pixel PNG beside it, which the icon change must remove.
        Dim PNG As String = MyApp.AppDirectory & "/AppsAllowed/Puzzle48.png"
        Assert.True(File.Exists(PNG))
        ' A new icon drops the old PNGs so they are made again.
        ChangeShortcutIcon("Puzzle.sh", Target, "Puzzle.lnk", MyApp.AppDirectory & "/AppsAllowed/", "/tmp/icon.ico", 2)
        Assert.False(File.Exists(PNG))
        Assert.Equal("/tmp/icon.ico,2", CType(New IWshRuntimeLibrary.IWshShell_Class().CreateShortcut(Shortcut.FullName), IWshRuntimeLibrary.IWshShortcut_Class).IconLocation)
    End Sub

    <Fact>
    Public Sub SiteShortcutIsReadAndItsOptionsWritten()
        Directory.CreateDirectory(MyApp.AppDirectory & "/SitesAllowed")
        Dim Site As String = MyApp.AppDirectory & "/SitesAllowed/Farm.PB_URL"
        ' A site file is an INI file with the address under [DEFAULT] BASEURL and options under
        ' [Settings].
        File.WriteAllText(Site, "[DEFAULT]" & vbCrLf & "BASEURL=http://farm.example/" & vbCrLf & "[Settings]" & vbCrLf & "BlockPopUps=True" & vbCrLf)
        ' The title is the file name without the ".PB_URL" extension, so "Farm".
        Dim Found As cWebsites = ExtractInfoFromSiteShortcut(New FileInfo(Site), ".PB_URL", False)
        Assert.Equal("Farm", Found.Title)
        Assert.Equal(New Size(32, 32), Found.Image.Size)
        Dim Ini As New cIniFile(Site)
        Assert.True(Ini.GetBoolean("Settings", "BlockPopUps", False))
        ' Three writes go to an existing key, a new key in an existing section and a new section.
        ' The reads that follow show each is kept and BASEURL is untouched.
        Ini.WriteBoolean("Settings", "BlockPopUps", False)
        Ini.WriteBoolean("Settings", "MaintainDomain", True)
        Ini.WriteBoolean("Other", "X", True)
        ' Each default is the opposite of the stored value, so a pass means the value was read
        ' rather than defaulted.
        Assert.False(Ini.GetBoolean("Settings", "BlockPopUps", True))
        Assert.True(Ini.GetBoolean("Settings", "MaintainDomain", False))
        Assert.Equal("http://farm.example/", Ini.GetString("DEFAULT", "BASEURL"))
        Assert.Equal("http://farm.example", GetRootURL("http://farm.example/a/b?c"))
    End Sub

    <Fact>
    Public Sub MediaFolderChoicesAndItemListsRoundTrip()
        Dim Music As String = My.Computer.FileSystem.SpecialDirectories.MyMusic
        Directory.CreateDirectory(Music & "/Songs/Old")
        File.WriteAllText(Music & "/Songs/a.mp3", "")
        File.WriteAllText(Music & "/Songs/b.mp3", "")
        File.WriteAllText(Music & "/Songs/Old/c.mp3", "")
        Directory.CreateDirectory(MyApp.AppDirectory & "/Interactive")
        Using Tree As New TreeView
            LoadFoldersFromFS(Tree, MusicType.Music)
            Dim Songs As TreeNode = Tree.Nodes.Find(Music & "/Songs", True)(0)
            ' Ticking Songs ticks its children. Unticking Old, its only subfolder, leaves one
            ' selected folder holding a.mp3 and b.mp3, while c.mp3 is left out.
            TickNodes(True, Songs)
            Songs.Nodes(0).Checked = False
            SaveFoldersToXML(Tree, MyApp.AppDirectory & "/Interactive/MusicFolders.xml")
        End Using
        Dim Selected As ArrayList = GetSelectedFolders(MyApp.AppDirectory & "/Interactive/MusicFolders.xml", MusicType.Music)
        Assert.Equal(1, Selected.Count)
        ' SaveItemsToXML returns how many items it wrote to Music.xml, here the two songs.
        Assert.Equal(2, SaveItemsToXML(MyApp.AppDirectory & "/Interactive/MusicFolders.xml", MyApp.AppDirectory & "/Interactive/Music.xml", MusicType.Music))
        Assert.Equal(2, XMLFileNodeCount(MusicType.Music))
        ' No video list was written, so the count for Videos is 0.
        Assert.Equal(0, XMLFileNodeCount(MusicType.Videos))

        ' A progressive JPEG (SOI, a JFIF segment, then SOF2 for 640x480) is listed with its size.
        Dim Pictures As String = My.Computer.FileSystem.SpecialDirectories.MyPictures
        Directory.CreateDirectory(Pictures & "/Trip")
        File.WriteAllBytes(Pictures & "/Trip/p.jpg", New Byte() {&HFF, &HD8, &HFF, &HE0, 0, 16, &H4A, &H46, &H49, &H46, 0, 1, 1, 0, 0, 1, 0, 1, 0, 0, &HFF, &HC2, 0, 17, 8, 1, &HE0, 2, &H80, 3})
        Using Tree As New TreeView
            LoadFoldersFromFS(Tree, MusicType.Pictures)
            TickNodes(True, Tree.Nodes.Find(Pictures & "/Trip", True)(0))
            SaveFoldersToXML(Tree, MyApp.AppDirectory & "/Interactive/PhotoFolders.xml")
        End Using
        ' The one photo is listed, and the checks below show its size is read from its header.
        Assert.Equal(1, SaveItemsToXML(MyApp.AppDirectory & "/Interactive/PhotoFolders.xml", MyApp.AppDirectory & "/Interactive/Photos.xml", MusicType.Pictures))
        Assert.Contains("width=""640"" height=""480""", File.ReadAllText(MyApp.AppDirectory & "/Interactive/Photos.xml"))
    End Sub

    <Fact>
    Public Sub KidsIconsAreTheMasterListMinusTheQuotedBlockedTitles()
        ' The master Collection is keyed by title, and Contains on the result uses those keys.
        Dim Master As New Collection
        For Each Title As String In {"Paint", "Paint Shop", "Chess"}
            Master.Add(New cGames With {.Title = Title}, Title)
        Next
        ' Blocked titles are matched whole, quotes included, so "Paint" removes Paint but not
        ' "Paint Shop".
        Dim Allowed As Collection = AllowedItems(Master, """Paint"", ""Chess""")
        Assert.Equal(1, Allowed.Count)
        Assert.True(Allowed.Contains("Paint Shop"))
        ' An empty blocked list keeps all three items.
        Assert.Equal(3, AllowedItems(Master, "").Count)
    End Sub

    <Fact>
    Public Sub SimpleEncryptionRoundTripsAndRejectsForeignValues()
        ' The key "123.abc" is the one the trial dates in the registry are stored with.
        Dim Hidden As String = EncryptSimpleString("12/16/2026 10:00:00", "123.abc")
        ' Same text with a different key gives a different result.
        Assert.NotEqual(EncryptSimpleString("12/16/2026 10:00:00", "other"), Hidden)
        Assert.Equal("12/16/2026 10:00:00", DecryptSimpleString(Hidden, "123.abc"))
        ' Nothing, the number 0 and text never made by EncryptSimpleString each decrypt to ""
        ' rather than throwing.
        Assert.Equal("", DecryptSimpleString(Nothing, "123.abc"))
        Assert.Equal("", DecryptSimpleString(0, "123.abc"))
        Assert.Equal("", DecryptSimpleString("plain text", "123.abc"))
    End Sub
End Class
