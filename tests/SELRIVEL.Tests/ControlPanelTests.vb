Imports SELRIVEL

''' <summary>The parents' control panel.</summary>
Public Class ControlPanelTests
    ''' <summary>
    ''' xUnit builds a new instance of this class for every test, so FreshProgram runs ahead of each
    ''' Fact.
    ''' </summary>
    Public Sub New()
        FreshProgram()
    End Sub

    ''' <summary>
    ''' Fills the Add Kid dialog (Init's first argument True), sets the name and the avatar's list
    ''' index, then saves. It returns whether the dialog ended with DialogResult OK, and the
    ''' duplicate test reads that as saved or refused.
    ''' </summary>
    Private Function AddKid(ByVal FName As String, Optional ByVal Avatar As Integer = 3) As Boolean
        Dim Dialog As New frmKid
        Dialog.Init(True, True, MyApp.Kids, 0, "", "", "", "", False, False, False, True, True, True, True)
        Dialog.Show()
        Dialog.tboxFName.Text = FName
        Dialog.ListBox1.SelectedIndex = Avatar
        ' The answer is set up before the click, because a modal message box opened by the click
        ' holds PerformClick until it is closed.
        Dim Answer As Timer = WhenDialogShows(Sub(f) ClickButton(f, "OK"))
        Dialog.btnSave.PerformClick()
        Answer.Dispose()
        ' Read before Dispose, while the dialog still holds its result.
        Dim Saved As Boolean = Dialog.DialogResult = DialogResult.OK
        Dialog.Dispose()
        Return Saved
    End Function

    <Fact>
    Public Sub KidsAreAddedCheckedForDuplicatesAndKept()
        Assert.True(AddKid("Ann"))
        ' "ANN" is refused after "Ann", so the duplicate check ignores case.
        Assert.False(AddKid("ANN"))
        Dim Dialog As New frmKid
        Dialog.Init(True, True, MyApp.Kids)
        Dialog.tboxFName.Text = "Ann!"
        ' Save turns off as soon as the text holds "!", without a click, so the check follows each
        ' text change.
        Assert.False(Dialog.btnSave.Enabled)
        Dialog.Dispose()

        ' Kids is a one-based Collection. The count of 1 shows that neither "ANN" nor "Ann!" was
        ' added. Avatar index 3 gives the image path "Avatar03".
        Assert.Equal(1, MyApp.Kids.Count)
        Assert.Equal("Avatar03", MyApp.Kids(1).ImagePath)
        SaveSettingsToXML()
        ' Kids is emptied between save and load, so the kid found afterwards can only have come
        ' from the XML file.
        MyApp.Kids = New Collection
        LoadSettingsFromXML()
        Assert.Equal("Ann", MyApp.Kids(1).FName)
        Assert.NotNull(MyApp.Kids(1).Image)

        ' A picture that can't be copied into KidPictures (a file stands in its place) is left out.
        Directory.Delete(MyApp.AppDirectory & "/KidPictures", True)
        ' A plain file with the folder's name makes copying the picture into KidPictures fail.
        File.WriteAllText(MyApp.AppDirectory & "/KidPictures", "")
        Dim Picture As String = Path.Combine(Path.GetTempPath(), "Cy.png")
        Using Bmp As New Bitmap(8, 8)
            Bmp.Save(Picture)
        End Using
        Using PictureDialog As New frmKid
            PictureDialog.Init(True, True, MyApp.Kids)
            PictureDialog.Show()
            PictureDialog.tboxFName.Text = "Cy"
            ' The chosen picture's path is a private field, so it is set through reflection.
            PictureDialog.GetType().GetField("_ImagePath", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(PictureDialog, Picture)
            PictureDialog.btnSave.PerformClick()
        End Using
        ' The kid is still added as the second entry, but with an empty image path.
        Assert.Equal("Cy", MyApp.Kids(2).FName)
        Assert.Equal("", MyApp.Kids(2).ImagePath)
    End Sub

    <Fact>
    Public Sub KidOptionsRefuseAnotherKidsNameAndAddKidThenStartsBlank()
        Assert.True(AddKid("Ann"))
        Assert.True(AddKid("Ben"))
        ' One dialog serves Kid Options and Add Kid..., as the control panel's does.
        Dim Dialog As New frmKid
        ' Init with False edits the existing kid at index 2, Ben, in the same dialog that later
        ' serves Add Kid.
        Dialog.Init(False, True, MyApp.Kids, 2, "Ben", "", "Avatar03", "Pw", False, False, False, False, False, False, True)
        Dialog.Show()
        ' Renaming Ben to "ANN" clashes with Ann regardless of case, and the message box titled
        ' "Name Already Exits" is answered.
        Dialog.tboxFName.Text = "ANN"
        Dim Shown As String = ""
        Dim Answer As Timer = WhenDialogShows(Sub(f)
                                                  Shown = f.Text
                                                  ClickButton(f, "OK")
                                              End Sub)
        Dialog.btnSave.PerformClick()
        Answer.Dispose()
        Assert.Equal("Name Already Exits", Shown)
        Assert.Equal("Ben", MyApp.Kids(2).FName)

        ' Calling Init again on the same dialog must clear the earlier password and tick photos,
        ' music and videos from its True arguments.
        Dialog.Init(True, True, MyApp.Kids, 0, "", "", "", "", False, False, False, True, True, True, True)
        Assert.Equal("", Dialog.tboxPassword.Text)
        Assert.True(Dialog.chkPhotos.Checked And Dialog.chkMusic.Checked And Dialog.chkVideos.Checked)
        Dialog.Dispose()
    End Sub

    <Fact>
    Public Sub RenamingAProgramRenamesItsShortcutAndTheKidsBlockedLists()
        MakeProgram("Paint")
        ' BlockedApps holds program names in double quotes, here the one name "Paint".
        Dim Kid As New cKids With {.FName = "Bo", .LName = "", .BlockedApps = """Paint"""}
        MyApp.Kids.Add(Kid, "Bo")
        ' A control panel is never disposed here: closing it ends the program.
        Dim Panel As New frmSettings
        Panel.Show()
        If True Then
            Assert.Equal(1, MyApp.MasterListofApps.Count)
            Panel.TabControl.SelectedTab = Panel.TabPageGames
            Panel.ListViewApps.Items(0).Selected = True
            Dim Answer As Timer = WhenDialogShows(Sub(f)
                                                      ' The rename dialog's first TextBox takes the new
                                                      ' name before OK.
                                                      Controls(Of TextBox)(f)(0).Text = "Drawing"
                                                      ClickButton(f, "OK")
                                                  End Sub)
            Panel.btnRenameApp.PerformClick()
            Answer.Dispose()
            Panel.Hide()
        End If
        ' The rename reaches both the shortcut in AppsAllowed and the kid's quoted blocked list.
        Assert.True(File.Exists(MyApp.AppDirectory & "/AppsAllowed/Drawing.lnk"))
        Assert.Equal("""Drawing""", Kid.BlockedApps)
    End Sub

    <Fact>
    Public Sub SitesComeFromFavoritesAndTheirOptionsAndRenamesAreKept()
        Dim Favorites As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Favorites")
        Directory.CreateDirectory(Favorites)
        ' A Favorites .url file is an INI file whose [InternetShortcut] section holds the URL.
        File.WriteAllText(Path.Combine(Favorites, "Zoo.url"), "[InternetShortcut]" & vbCrLf & "URL=http://zoo.example/" & vbCrLf)
        Using Dialog As New frmFavorites
            Dialog.Show()
            Assert.Equal(1, Dialog.ListView1.Items.Count)
            Dialog.ListView1.Items(0).Checked = True
            Dialog.btnOK.PerformClick()
        End Using
        ' The ticked favourite is copied into SitesAllowed as a .PB_URL file that keeps the same
        ' INI section.
        Dim Site As String = MyApp.AppDirectory & "/SitesAllowed/Zoo.PB_URL"
        Assert.Equal("http://zoo.example/", New cIniFile(Site).GetString("InternetShortcut", "URL"))

        Dim Kid As New cKids With {.FName = "Bo", .LName = "", .BlockedSites = """Zoo"""}
        MyApp.Kids.Add(Kid, "Bo")
        ' The master list is reloaded so that the kid's options see the new site.
        LoadMasterListofSites()
        ' The kid's options list the site, without an icon of its own, unticked.
        Using KidOptions As New frmKid
            KidOptions.Init(False, True, MyApp.Kids, 1, "Bo", "", "", "", False, False, False, True, True, True, True)
            Assert.False(KidOptions.LViewSites.Items(0).Checked)
        End Using
        Using Options As New frmWebSite
            ' Init(1) opens the options of the first site, Zoo.
            Options.Init(1)
            Options.Show()
            Options.tboxSiteName.Text = "Zoo Animals"
            Options.chkBlockPopUps.Checked = True
            Options.btnSave.PerformClick()
        End Using
        Dim Renamed As String = MyApp.AppDirectory & "/SitesAllowed/Zoo Animals.PB_URL"
        Assert.False(File.Exists(Site))
        Assert.True(New cIniFile(Renamed).GetBoolean("Settings", "BlockPopUps", False))
        ' True is passed as the default, so only a written False value can make this pass.
        Assert.False(New cIniFile(Renamed).GetBoolean("Settings", "MaintainDomain", True))
        Assert.Equal("""Zoo Animals""", Kid.BlockedSites)

        ' The Add Site browser's progress at a download's end (-1 of 0) keeps its bar in range.
        Using Browser As New frmBrowser
            ' Invoke calls the private handler by name, with progress -1 against a maximum of 0.
            Invoke(Browser, "WebBrowser1_ProgressChanged", Browser.WebBrowser1, New WebBrowserProgressChangedEventArgs(-1, 0))
            Assert.Equal(0, Browser.ProgressBar1.Value)
        End Using
    End Sub

    <Fact>
    Public Sub PrimaryUserPresetsSetStartUpAndShutDown()
        ' With PrimaryUser 1 the panel loads manual start-up and no exit, with the shut-down group
        ' off. Switching to a mainly-kid computer must move to start at boot, disable Run and
        ' choose hibernate.
        MyApp.PrimaryUser = 1
        Dim Panel As New frmSettings
        If True Then
            Panel.LoadControlPanelValuesFrom_MyApp()
            Assert.Equal("*"c, Panel.tboxWinPassword.PasswordChar)
            Assert.True(Panel.radioManual.Checked)
            Assert.True(Panel.radioNoExit.Checked)
            Assert.False(Panel.grpShutDown.Enabled)
            Panel.radioPrimarilyKid.Checked = True
            Assert.True(Panel.radioBoot.Checked)
            Assert.True(Panel.checkDisableRun.Checked)
            Assert.True(Panel.RadioHibernate.Checked)
        End If
    End Sub

    <Fact>
    Public Sub PhotoChoicesAreSavedOnAFirstRun()
        StartApp()
        frmGlobalSettings.TabControl.SelectedTab = frmGlobalSettings.TabPagePhotos
        Assert.NotEqual(0, frmGlobalSettings.treePhotoFolders.Nodes.Count)
        ' On a first run, saving the panel must write Interactive/Photos.xml from the photo folder
        ' tree.
        Invoke(frmGlobalSettings, "SaveControlPanelValuesTo_MyApp")
        Assert.True(File.Exists(MyApp.AppDirectory & "/Interactive/Photos.xml"))
        frmGlobalSettings.Hide()
    End Sub

    <Fact>
    Public Sub AnInvalidVideoAddressIsReported()
        Dim Panel As New frmSettings
        If True Then
            Panel.Show()
            Panel.TabControl.SelectedTab = Panel.TabPageVideo
            Panel.txtFLVurl.Text = "http://example.com/not-a-video"
            Dim Shown As String = ""
            Dim Answer As Timer = WhenDialogShows(Sub(f)
                                                      ' Only the form's type name is kept, so any dialog
                                                      ' shown satisfies the check that a report was made.
                                                      Shown = f.GetType().Name
                                                      ClickButton(f, "OK")
                                                  End Sub)
            Panel.btnDownloadFLV.PerformClick()
            Answer.Dispose()
            Assert.NotEqual("", Shown)
            Assert.Equal("", Panel.txtFLVurl.Text)

            ' The other site's link is taken without a slash after the video id.
            Assert.Equal("http://youtube.com/watch?v=abc123", Invoke(Panel, "convertYouTubeURL", "http://www.totlol.com/watch/abc123"))
            ' A page without the video's parameters is reported, not a crash.
            Dim Page As New Net.HttpListener
            ' A local page without the video's parameters: youtubecatch must return an empty
            ' string and show "Flash Video Download".
            Page.Prefixes.Add("http://127.0.0.1:" & FreePort() & "/")
            Page.Start()
            Page.BeginGetContext(Sub(r)
                                     Dim Context As Net.HttpListenerContext = Page.EndGetContext(r)
                                     Dim Body As Byte() = Text.Encoding.UTF8.GetBytes("<html>No video here</html>")
                                     Context.Response.OutputStream.Write(Body, 0, Body.Length)
                                     Context.Response.Close()
                                 End Sub, Nothing)
            Answer = WhenDialogShows(Sub(f)
                                         Shown = f.Text
                                         ClickButton(f, "OK")
                                     End Sub)
            Assert.Equal("", Invoke(Panel, "youtubecatch", Page.Prefixes(0)))
            Answer.Dispose()
            Page.Close()
            Assert.Equal("Flash Video Download", Shown)

            ' Progress before any byte, and a download of unknown length, keep the bar in range.
            Panel.UpdateProgressBar(0, 1000)
            ' After progress 0 of 1000, progress 500 with -1 as the second value still leaves the
            ' bar at 500.
            Panel.UpdateProgressBar(500, -1)
            Assert.Equal(500, Panel.ProgressBarFlvDownload.Value)
            ' A failed download is reported as failed.
            Dim Web As Net.WebClient = Panel.GetType().GetProperty("web", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Panel)
            Shown = ""
            Answer = WhenDialogShows(Sub(f)
                                         Shown = f.Text & ": " & Panel.lblDownloadStatus.Text
                                         ClickButton(f, "OK")
                                     End Sub)
            ' FreePort gives a port nothing listens on, so the download fails. WaitFor holds the
            ' test until the completion's message has been answered.
            Web.DownloadFileAsync(New Uri("http://127.0.0.1:" & FreePort() & "/video.flv"), Path.GetTempFileName())
            WaitFor(Function() Shown <> "")
            Answer.Dispose()
            Assert.Equal("Flash Video Download: Download failed", Shown)
            Panel.Hide()
        End If
    End Sub

    <Fact>
    Public Sub AboutShowsVersionAndSerial()
        ' The spaces around the dash are dropped in the label: "ABCDE - FGHIJ" shows as
        ' "ABCDE-FGHIJ".
        MyApp.SN = "ABCDE - FGHIJ"
        Dim Panel As New frmSettings
        If True Then
            Panel.Show()
            Assert.StartsWith("Version: ", Panel.lblVersion.Text)
            Assert.Equal("S/N: ABCDE-FGHIJ", Panel.lblSerialNumber.Text)

            ' Versions are compared part by part: 10.0.0 is newer than 2.0.0.
            Dim Url As String = Global.SELRIVEL.My.MySettings.Default("SELRIVEL_com_bribebex_www_BELNEFEN")
            Dim Port As Integer = FreePort()
            Dim Server As Net.HttpListener = LicenceServer.Start(Port, "10.0.0")
            Global.SELRIVEL.My.MySettings.Default("SELRIVEL_com_bribebex_www_BELNEFEN") = "http://127.0.0.1:" & Port & "/RMA/BELNEFEN.asmx"
            ' IsConnected is set so that the update check contacts the service at all.
            MyApp.IsConnected = True
            Panel.TabControl.SelectedTab = Panel.TabPageAbout
            Dim Shown As String = ""
            Dim Answer As Timer = WhenDialogShows(Sub(f)
                                                      Shown = f.Text
                                                      ClickButton(f, "OK")
                                                  End Sub)
            Panel.btnCheckForUpdates.PerformClick()
            Answer.Dispose()
            Server.Close()
            Global.SELRIVEL.My.MySettings.Default("SELRIVEL_com_bribebex_www_BELNEFEN") = Url
            Assert.Equal("Update Available", Shown)
            Panel.Hide()
        End If
    End Sub

    <Fact>
    Public Sub SetupWizardKeepsTheChoices()
        Using Wizard As New frmWizard
            Wizard.Show()
            Wizard.radioParent.Checked = True
            Wizard.radioInteractive.Checked = True
            Dim Answer As Timer = WhenDialogShows(Sub(f) ClickButton(f, "OK"))
            Wizard.btnFinish.PerformClick()
            Answer.Dispose()
            Assert.Equal(DialogResult.OK, Wizard.DialogResult)
        End Using
        ' radioParent gives PrimaryUser 1, and radioInteractive turns UseFlash on.
        Assert.Equal(1, MyApp.PrimaryUser)
        Assert.True(MyApp.UseFlash)
    End Sub

    <Fact>
    Public Sub QuittingSavesSettingsAndRegistry()
        StartApp()
        MyApp.StartUpMode = 0
        MyApp.Kids.Add(New cKids With {.FName = "Cy", .LName = ""}, "Cy")
        ' With StartUpMode 0, SaveRegistryChanges writes the quoted executable path under the
        ' current user's Run key.
        SaveRegistryChanges()
        PrepareToExit()
        Assert.True(File.Exists(MyApp.AppDirectory & "/Settings.xml"))
        Dim Run As Object = Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run", "SELRIVEL", Nothing)
        Assert.Equal(Chr(34) & Application.ExecutablePath & Chr(34), Run)
        ' Undoing removes the Run value again, which also leaves the registry as it was before the
        ' test.
        UndoRegistryChangesAtTrialExpiration()
        Assert.Null(Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run", "SELRIVEL", Nothing))
    End Sub

    <Fact>
    Public Sub EnteringTheBackyardNeedsAKid()
        Dim Panel As New frmSettings
        If True Then
            Panel.Show()
            Panel.TabControl.SelectedTab = Panel.TabPageOptions
            Dim Shown As String = ""
            Dim Answer As Timer = WhenDialogShows(Sub(f)
                                                      Shown = f.Text
                                                      ClickButton(f, "OK")
                                                  End Sub)
            ' With no kids defined, the panel shows "No Kids Defined", stays visible and switches
            ' to the Kids tab.
            Panel.btnReturn2KidDesktop.PerformClick()
            Answer.Dispose()
            Assert.Equal("No Kids Defined", Shown)
            Assert.True(Panel.Visible)
            Assert.Same(Panel.TabPageKids, Panel.TabControl.SelectedTab)
            Panel.Hide()
        End If
    End Sub
End Class
