' Drives the settings form, which loads and saves the parental-control configuration. On load it
' pins an embedded font in memory and registers it. It then fills three list views: kids from
' MyApp.Kids, and allowed programs and sites from the .lnk and .PB_URL files in the AppsAllowed
' and SitesAllowed folders under MyApp.AppDirectory. The app and site loaders rebuild
' MyApp.MasterListofApps and MasterListofSites, 1-based VB Collections whose positions line up
' with list view row index plus one, and the button handlers rely on that to map a selection to an
' object. Handlers that open a modal dialog set MyApp.ShowingDialog around it and reload the
' affected list afterwards, and the exit paths copy control values into MyApp before writing
' registry changes.
Imports System.IO

Partial Public Class frmSettings 'ControlPanel
    Inherits System.Windows.Forms.Form

#Region "Load"

    ''' <summary>
    ''' Pins the font resource so its bytes cannot move, because both the private font collection
    ''' and AddFontMemResourceEx receive only a raw address into the array; the handle is kept in
    ''' the fnthdl field rather than freed here.
    ''' </summary>
    Private Sub frmSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        fnthdl = System.Runtime.InteropServices.GCHandle.Alloc(My.Resources.ProFontWindows, System.Runtime.InteropServices.GCHandleType.Pinned)
        myfont.AddMemoryFont(fnthdl.AddrOfPinnedObject, FontLen)
        AddFontMemResourceEx(fnthdl.AddrOfPinnedObject, FontLen, IntPtr.Zero, cnt)

        ' Families(0) is the first family in myfont, which is the memory font just added unless
        ' the collection already held one; the font is applied only to the serial number label
        ' below.
        SlashedZeroFont = New System.Drawing.Font(myfont.Families(0), 12.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)

        lblVersion.Text = "Version: " & Application.ProductVersion
        lblSerialNumber.Font = SlashedZeroFont
        ' Collapses spaced separators in the serial number, e.g. "AB - CD - EF" is shown as
        ' "AB-CD-EF".
        lblSerialNumber.Text = "S/N: " & MyApp.SN.Replace(" - ", "-")
        lblCopyright.Text = "Jellybean PC (Parental Control)" & ControlChars.NewLine & "© " & "2005-" & Year(Now) & " " & _
                             "Jellybean Labs. All Rights Reserved."

        ' Passes False for the shortcut loaders on startup; the button handlers pass True after
        ' they change the folders, and the flag is only forwarded to the extract functions.
        LoadAppListView(False)
        LoadSiteListView(False)
        LoadKids()

    End Sub

    Private Sub frmSettings_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Closing is not cancelled here, so closing the window always hands off to
        ' ExitAppFromSettings.
        ExitAppFromSettings()
    End Sub
#End Region

#Region "LoadKids"

    ''' <summary>
    ''' Rebuilds the kid list from MyApp.Kids in collection order. Row i uses image index i, so
    ''' every branch below must add exactly one image per kid or later rows would show the wrong
    ''' picture. The remove and edit buttons are disabled because clearing the list also drops any
    ''' selection.
    ''' </summary>
    Public Sub LoadKids()
        Dim MyKid As cKids
        Dim i As Integer = 0

        LargeImageListKids.Images.Clear()
        ListViewKids.Clear()

        btnRemoveKid.Enabled = False
        btnEditKid.Enabled = False

        For Each MyKid In MyApp.Kids
            ' An ImagePath whose first six characters are "avatar" in any case is treated as a
            ' resource name and looked up in the resource manager; any other value is read through
            ' MyKid.Image.
            If Strings.Left(MyKid.ImagePath, 6).ToLower = "avatar" Then
                LargeImageListKids.Images.Add(My.Resources.ResourceManager.GetObject(MyKid.ImagePath))
            Else
                ' Any failure while reading the kid's image falls back to the silhouette resource,
                ' which keeps the image count equal to the row count.
                Try
                    LargeImageListKids.Images.Add(MyKid.Image)
                Catch ex As Exception
                    LargeImageListKids.Images.Add(My.Resources.Silhouette)
                End Try
            End If

            ' Shows "Last, First" when a last name exists, e.g. "Smith, Ann"; otherwise only the
            ' first name.
            If MyKid.LName.Length > 0 Then
                ListViewKids.Items.Add(MyKid.LName & ", " & MyKid.FName, i)
            Else
                ListViewKids.Items.Add(MyKid.FName, i)
            End If

            i = i + 1
        Next

    End Sub
#End Region

#Region "Settings"

    ''' <summary>
    ''' Copies stored settings into the controls. PrimaryUser 0 and 1 check a preset radio, and that
    ''' radio's CheckedChanged handler then overwrites the advanced controls with fixed defaults;
    ''' any other value selects Advanced and loads the stored start-up, Run, auto-logon and shutdown
    ''' values.
    ''' </summary>
    Public Sub LoadControlPanelValuesFrom_MyApp()

        Select Case MyApp.PrimaryUser
            'Chose an intended user for this computer
            Case 0
                radioPrimarilyKid.Checked = True
            Case 1
                radioPrimarilyAdult.Checked = True
            Case Else
                radioAdvanced.Checked = True

                'Loads Advanced settings
                If MyApp.StartUpMode = 0 Then
                    radioBoot.Checked = True
                Else
                    radioManual.Checked = True
                End If

                checkDisableRun.Checked = MyApp.DisableRun
                checkAutoLogin.Checked = MyApp.AutoLogon
                ' The yellow background marks the Windows password box as active, matching the
                ' colours that checkAutoLogin_CheckedChanged uses.
                If checkAutoLogin.Checked = True Then
                    tboxWinPassword.BackColor = Color.LightYellow
                Else
                    tboxWinPassword.BackColor = Color.WhiteSmoke
                End If

                tboxWinPassword.Text = MyApp.WinPwd

                ' A ShutDownMode outside 0 to 3 matches no case and leaves the shutdown radios as
                ' they were.
                Select Case MyApp.ShutDownMode
                    Case 0
                        RadioHibernate.Checked = True
                    Case 1
                        radioExit2Win.Checked = True
                    Case 2
                        radioNoExit.Checked = True
                    Case 3
                        radioShutDown.Checked = True
                End Select
        End Select

        ' Len returns 0 for both Nothing and "", so either one counts as having no password; the
        ' stored password is copied into the box only when one exists.
        If Len(MyApp.Password) = 0 Then
            radioPasswordOn.Checked = False
            radioPasswordOff.Checked = True
            tbPassword.BackColor = Color.WhiteSmoke
        Else
            radioPasswordOff.Checked = False
            radioPasswordOn.Checked = True
            tbPassword.BackColor = Color.LightYellow
            tbPassword.Text = MyApp.Password
        End If

        ' Flash mode shows the photo, music and video pickers along with their enable-all and
        ' disable-all buttons; classic mode hides all of them.
        radioFlashMode.Checked = MyApp.UseFlash
        radioClassicMode.Checked = Not radioFlashMode.Checked
        pnlPhotoPicker.Visible = MyApp.UseFlash
        pnlMusicPicker.Visible = MyApp.UseFlash
        pnlVideoPicker.Visible = MyApp.UseFlash
        btnVideoEnableAll.Visible = MyApp.UseFlash
        btnVideoDisableAll.Visible = MyApp.UseFlash
        btnMusicEnableAll.Visible = MyApp.UseFlash
        btnMusicDisableAll.Visible = MyApp.UseFlash
        btnPhotoEnableAll.Visible = MyApp.UseFlash
        btnPhotosDisableAll.Visible = MyApp.UseFlash


        'FlashIconSize
        TrackBar.Value = Math.Max(1, MyApp.FlashIconSize)
        ' The stored icon size is raised to at least 1, so 0 or a negative value shows as size 1;
        ' a value above 4 sets the slider but matches no case, so the preview image is left as it
        ' was.
        Select Case TrackBar.Value
            Case 1
                picPreviewFlashIcon.Image = My.Resources.Preview1
            Case 2
                picPreviewFlashIcon.Image = My.Resources.Preview2
            Case 3
                picPreviewFlashIcon.Image = My.Resources.Preview3
            Case 4
                picPreviewFlashIcon.Image = My.Resources.Preview4
        End Select


        chkTouchScreen.Checked = MyApp.IsTouchScreen

    End Sub

#End Region

#Region "Buttons"

    ''' <summary>
    ''' The app list is reloaded after the dialog closes whatever result it returns, since that
    ''' dialog may already have written shortcut files.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        MyApp.ShowingDialog = True
        frmStartMenuApps.ShowDialog()
        MyApp.ShowingDialog = False
        LoadAppListView(True)
    End Sub

    Private Sub btnAddKid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddKid.Click
        ' Opens the kid dialog in add mode with blank names and paths. The list is rebuilt only on
        ' OK, so a cancelled dialog leaves it untouched.
        frmKid.Init(True, True, MyApp.Kids, 0, "", "", "", "", False, False, False, True, True, True, True)
        MyApp.ShowingDialog = True
        If frmKid.ShowDialog() = Windows.Forms.DialogResult.OK Then
            LoadKids()
        End If
        MyApp.ShowingDialog = False
    End Sub

    Private Sub btnBrowseApps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseApps.Click

        Try
            With OpenFileDialog1
                .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.ProgramFiles
                .Filter = "Programs (*.exe)|*.exe|All files|*.*"

                MyApp.ShowingDialog = True
                If .ShowDialog() = DialogResult.OK Then

                    ' Refuses one fixed executable name, compared without regard to case. For any
                    ' other file, a shortcut named after the file is created and the list is
                    ' reloaded with PNG creation on.
                    If UCase(Path.GetFileName(OpenFileDialog1.FileName)) = "SELRIVEL.EXE" Then
                        MsgBox("Jellybean PC cannot launch itself.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "Jellybean PC")
                    Else
                        CreateShortCutFile(Path.GetFileName(OpenFileDialog1.FileName), OpenFileDialog1.FileName)

                        LoadAppListView(True)
                    End If

                End If
                MyApp.ShowingDialog = False
            End With
        Catch ex As Exception
            ' Any exception from the dialog or from creating the shortcut is shown as a message
            ' box rather than left unhandled.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub btnEditKid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditKid.Click
        ' List rows are 0-based and MyApp.Kids is a 1-based Collection, so the focused row index
        ' is raised by one before the lookup. This depends on the edit button being enabled only
        ' while a focused item exists.
        Dim ItemIndex As Integer = ListViewKids.FocusedItem.Index() + 1
        Dim CurKid As cKids = MyApp.Kids.Item(ItemIndex)
        frmKid.Init(False, True, MyApp.Kids, ItemIndex, CurKid.FName, CurKid.LName, CurKid.ImagePath, CurKid.Password, CurKid.HidePrinters, CurKid.CanPrintWebPages, CurKid.LockDriveDoors, CurKid.ShowPhotos, CurKid.ShowMusic, CurKid.ShowVideos, CurKid.ShowIntro)
        MyApp.ShowingDialog = True
        If frmKid.ShowDialog() = Windows.Forms.DialogResult.OK Then
            LoadKids()
        End If
        MyApp.ShowingDialog = False
    End Sub

    Private Sub btnChangeIcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeIcon.Click
        Dim ItemIndex As Integer
        Dim Filepath As String
        Dim nIconIndex As Int32

        ' With nothing selected, the buttons are turned off and nothing else happens; the same
        ' guard appears in the other app and site handlers because SelectedIndexChanged enables
        ' them on deselection too.
        If (ListViewApps.SelectedIndices.Count = 0) Then
            btnRemoveApp.Enabled = False
            btnChangeIcon.Enabled = False
            Exit Sub
        End If

        ItemIndex = ListViewApps.SelectedIndices(0)
        Dim CurGame As cGames = MyApp.MasterListofApps.Item(ItemIndex + 1)
        ' Pads the path with null characters up to 260, the buffer length passed to the dialog, so
        ' the dialog has room to write a chosen icon file back into the same string.
        Filepath = CurGame.FilePath + StrDup(260 - Len(CurGame.FilePath), vbNullChar)

        nIconIndex = 116

        Dim hResult As Integer
        ' NT-family systems call the wide-character entry point, and others call the ANSI one.
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then
            hResult = SHChangeIconDialogW(Me.Handle, Filepath, 260, nIconIndex)
        Else
            hResult = SHChangeIconDialogA(Me.Handle, Filepath, 260, nIconIndex)
        End If

        ' A nonzero result means the user confirmed a choice. The chosen path is cut at the first
        ' null, e.g. an 8-character path padded to 260 has its first null at position 9, so Left
        ' keeps the first 8 characters.
        If hResult <> 0 Then
            Filepath = Strings.Left(Filepath, InStr(1, Filepath, vbNullChar) - 1)

            ChangeShortcutIcon(Path.GetFileName(CurGame.FilePath), Path.GetFullPath(CurGame.FilePath), Path.GetFileName(CurGame.StartMenuShortcut), MyApp.AppDirectory & "\AppsAllowed\", Filepath, nIconIndex)

            btnChangeIcon.Enabled = False

            LoadAppListView(True)
        End If

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        ' The hourglass is switched off while the reminder is up so the user sees a normal cursor,
        ' then switched back on for the save.
        GoHourGlass(True)

        If MyApp.HideReminder = False Then
            GoHourGlass(False)
            MyApp.ShowingDialog = True
            frmReminder.ShowDialog(Me)
            MyApp.ShowingDialog = False
            GoHourGlass(True)
        End If

        ' Control values must reach MyApp before SaveRegistryChanges runs, so that the registry
        ' reflects what is on screen rather than the values loaded earlier.
        SaveControlPanelValuesTo_MyApp()

        SaveRegistryChanges()

        Call PrepareToExit()
        Application.Exit()

    End Sub

    Private Sub btnRemoveApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveApp.Click

        Dim ItemIndex As Integer


        If (ListViewApps.SelectedIndices.Count = 0) Then
            btnRemoveApp.Enabled = False
            btnRenameApp.Enabled = False
            btnChangeIcon.Enabled = False
            Exit Sub
        End If

        ItemIndex = ListViewApps.SelectedIndices(0)
        Dim CurGame As cGames = MyApp.MasterListofApps.Item(ItemIndex + 1)

        If MsgBox("Are you sure you want to remove " & CurGame.Title.ToUpper & "?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Remove Program") = MsgBoxResult.No Then
            Exit Sub
        End If


        ' Removal only deletes the shortcut file. The reload that follows rebuilds
        ' MasterListofApps from disk, and that is what drops the entry from the collection;
        ' File.Delete does not throw when the file is already gone.
        File.Delete(MyApp.AppDirectory & "\AppsAllowed\" & Path.GetFileName(CurGame.StartMenuShortcut))

        btnRemoveApp.Enabled = False
        btnChangeIcon.Enabled = False
        btnRenameApp.Enabled = False
        LoadAppListView(False)

    End Sub

    Private Sub btnRemoveSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveSite.Click

        Dim ItemIndex As Integer

        If (ListViewSites.SelectedIndices.Count = 0) Then

            btnRemoveSite.Enabled = False
            btnSiteOptions.Enabled = False

            Exit Sub
        End If


        ItemIndex = ListViewSites.SelectedIndices(0)
        Dim CurSite As cWebsites = MyApp.MasterListofSites.Item(ItemIndex + 1)

        If MsgBox("Are you sure you want to remove " & UCase(CurSite.Title) & "?", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, "Remove Site") = MsgBoxResult.No Then
            Exit Sub
        End If


        ' Resume Next turns a failed delete into a message box instead of an exception, and the
        ' Err check reports it; the list is reloaded either way.
        On Error Resume Next

        File.Delete(MyApp.AppDirectory & "\SitesAllowed\" & Path.GetFileName(CurSite.FileNameWithPath))

        If Err.Number > 0 Then
            MsgBox(Err.Description, MsgBoxStyle.Information, "We could not remove this site...")
        End If

        On Error GoTo 0


        btnRemoveSite.Enabled = False
        btnSiteOptions.Enabled = False
        LoadSiteListView(False)

    End Sub

    ''' <summary>
    ''' Unlike apps and sites, kids are removed from MyApp.Kids in memory and the row is removed
    ''' directly, with no reload from disk. The collection index is the row index plus one because
    ''' Collection positions start at 1.
    ''' </summary>
    Private Sub btnRemoveKid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemoveKid.Click

        Dim ItemIndex As Integer
        ItemIndex = ListViewKids.FocusedItem.Index()


        Dim CurKid As cKids = MyApp.Kids.Item(ItemIndex + 1)


        If MsgBox("Are you sure you want to delete " & (CurKid.FName & " " & CurKid.LName).Trim.ToUpper & "?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Remove Kid") = MsgBoxResult.No Then
            Exit Sub
        End If

        MyApp.Kids.Remove(ItemIndex + 1)
        ListViewKids.Items.Item(ItemIndex).Remove()

        LargeImageListKids.Images.Item(ItemIndex).Dispose()

        If ListViewKids.Items.Count = 0 Then
            btnRemoveKid.Enabled = False
            btnEditKid.Enabled = False
        End If

    End Sub

    Private Sub btnReturn2KidDesktop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturn2KidDesktop.Click

        ' Returning to the kid desktop needs at least one kid, so with none the form switches to
        ' the first tab, tells the user, and stops before anything is saved.
        If MyApp.Kids.Count = 0 Then
            TabControl.SelectTab(0)
            MsgBox("You must first add a child.  Click on the [Add] button.", MsgBoxStyle.Exclamation, "No Kids Defined")
            Exit Sub
        End If

        GoHourGlass(True)

        SaveControlPanelValuesTo_MyApp()        'Sets MyApp Values

        If MyApp.UseFlash Then

            Dim Kid As cKids
            Dim EnabledMedia As String = ""
            Dim GoToPageIfUserWants As Integer = 0

            ' For each media type with a count of zero, a line is added when any kid has that
            ' feature on, and the first such type picks the tab to open: 3 for photos, 4 for
            ' music, 5 for videos. For example, JPGCount 0 and MP3Count 0 with one kid who has
            ' only ShowMusic set gives just the MP3 line and tab 4. Exit For keeps each line from
            ' being added once per kid.
            If MyApp.JPGCount = 0 Then

                For Each Kid In MyApp.Kids
                    If (Kid.ShowPhotos) Then
                        'This isn't 100% accurate, because the flash may be disabling the photos feature, however if the media does not exist for the kids - the flash will also disable it.
                        EnabledMedia = "- JPG files (for displaying photos)" & ControlChars.NewLine
                        If GoToPageIfUserWants = 0 Then
                            GoToPageIfUserWants = 3
                        End If
                        Exit For
                    End If
                Next

            End If

            If MyApp.MP3Count = 0 Then

                For Each Kid In MyApp.Kids
                    If (Kid.ShowMusic) Then
                        'This isn't 100% accurate, because the flash may be disabling the music feature, however if the media does not exist for the kids - the flash will also disable it.
                        EnabledMedia = EnabledMedia & "- MP3 files (for listening to music)" & ControlChars.NewLine
                        If GoToPageIfUserWants = 0 Then
                            GoToPageIfUserWants = 4
                        End If
                        Exit For
                    End If
                Next

            End If

            If MyApp.FLVCount = 0 Then

                For Each Kid In MyApp.Kids
                    If (Kid.ShowVideos) Then
                        'This isn't 100% accurate, because the flash may be disabling the videos feature, however if the media does not exist for the kids - the flash will also disable it.
                        EnabledMedia = EnabledMedia & "- FLV files (for watching videos)" & ControlChars.NewLine
                        If GoToPageIfUserWants = 0 Then
                            GoToPageIfUserWants = 5
                        End If
                        Exit For
                    End If
                Next

            End If

            If EnabledMedia.Length > 0 Then
                EnabledMedia = "Jellybean PC could not locate the following media:" & ControlChars.NewLine & ControlChars.NewLine & EnabledMedia & ControlChars.NewLine & "As a result, the associated feature(s) will not be available." & ControlChars.NewLine & "Do you wish to adjust your mutlimedia settings before continuing?"
                ' Yes opens the recorded tab and abandons the return, leaving the values already
                ' copied into MyApp; No carries on without the missing media.
                If MsgBox(EnabledMedia, MsgBoxStyle.Information Or MsgBoxStyle.YesNo, "Multimedia Features") = MsgBoxResult.Yes Then
                    GoHourGlass(False)
                    TabControl.SelectTab(GoToPageIfUserWants)
                    Exit Sub
                End If
            End If

        End If

        If MyApp.HideReminder = False Then
            GoHourGlass(False)
            MyApp.ShowingDialog = True
            frmReminder.ShowDialog(Me)
            MyApp.ShowingDialog = False
            GoHourGlass(True)
        End If

        ' The registry and XML settings are written only after the checks and the reminder, so
        ' abandoning at the media prompt persists nothing. The form is hidden, not closed, after
        ' switching to the welcome screen.
        SaveRegistryChanges()   'This sub contains Shell Replacement modification. 
        SaveSettingsToXML()

        SettingsToWelcome(True)
        GoHourGlass(False)
        Me.Visible = False

    End Sub

    Private Sub btnWizard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWizard.Click
        ' Hides the settings form while the wizard is modal. The result is read from
        ' frmWizard.DialogResult after ShowDialog returns, and on OK every control and list is
        ' reloaded from MyApp so it reflects what the wizard set.
        Me.Visible = False
        MyApp.ShowingDialog = True
        frmWizard.ShowDialog()
        MyApp.ShowingDialog = False

        If frmWizard.DialogResult = DialogResult.OK Then
            LoadControlPanelValuesFrom_MyApp()

            LoadKids()
            LoadAppListView(True)
            LoadSiteListView(True)
        End If

        ' Disposing the default instance means the next use of frmWizard gets a fresh form rather
        ' than one holding the previous run's state.
        frmWizard.Dispose()
        Me.Visible = True
    End Sub

    Private Sub btnAddFromFavorites_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFromFavorites.Click
        MyApp.ShowingDialog = True
        ' The site list is reloaded after the favorites dialog whatever it returns, while the
        ' browser dialog below triggers a reload only on OK.
        frmFavorites.ShowDialog()
        MyApp.ShowingDialog = False
        LoadSiteListView(True)
    End Sub

    Private Sub btnBrowseSites_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseSites.Click
        MyApp.ShowingDialog = True
        If frmBrowser.ShowDialog() = Windows.Forms.DialogResult.OK Then
            LoadSiteListView(True)
        End If
        MyApp.ShowingDialog = False
    End Sub

    Private Sub btnSiteOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSiteOptions.Click

        If (ListViewSites.SelectedIndices.Count = 0) Then
            btnRemoveSite.Enabled = False
            btnSiteOptions.Enabled = False
            Exit Sub
        End If

        Dim ItemIndex As Integer
        ' Converts the focused row to a 1-based position in MasterListofSites for the options
        ' dialog. Both buttons are turned off afterwards because the reload clears the selection.
        ItemIndex = ListViewSites.FocusedItem.Index() + 1
        frmWebSite.Init(ItemIndex)
        MyApp.ShowingDialog = True
        If frmWebSite.ShowDialog() = DialogResult.OK Then
            LoadSiteListView(True)
        End If
        MyApp.ShowingDialog = False

        btnRemoveSite.Enabled = False
        btnSiteOptions.Enabled = False
    End Sub

    Private Sub btnRenameApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRenameApp.Click

        ' Strips the characters that Windows forbids in file names, since the title becomes the
        ' shortcut's file name. Each pass also trims spaces, so an input made only of such
        ' characters and spaces ends up empty.
        Dim Filter() As String = New String(8) {">", "<", "/", """", "\", "|", ":", "?", "*"}
        If (ListViewApps.SelectedIndices.Count = 0) Then
            btnRemoveApp.Enabled = False
            btnRenameApp.Enabled = False
            Exit Sub
        End If

        Dim CurGame As cGames = MyApp.MasterListofApps.Item(ListViewApps.SelectedIndices(0) + 1)
        Dim OldTitle As String = CurGame.Title
        Dim NewTitle As String = InputBox("Please enter a new for this application.", "Rename Application", OldTitle)
        Dim i As Integer

        For i = 0 To Filter.GetUpperBound(0)
            NewTitle = Trim(NewTitle.Replace(Filter(i), ""))
        Next

        ' An empty result, including a cancelled InputBox, keeps the old title and touches no
        ' files; the list is still reloaded.
        If NewTitle.Length = 0 Then
            NewTitle = OldTitle
        Else

            Dim AppsAllowed As String = MyApp.AppDirectory & "\AppsAllowed"
            Dim OldFilePath As String = AppsAllowed & "\" & OldTitle & ".lnk"
            Dim NewFilePath As String = AppsAllowed & "\" & NewTitle & ".lnk"

            ' Appends "(copy)" to both the path and the title until the name is free, e.g.
            ' renaming to "Paint" when Paint.lnk exists gives "Paint(copy).lnk", and if that
            ' exists too, "Paint(copy)(copy).lnk".
            While File.Exists(NewFilePath)
                NewFilePath = Strings.Left(NewFilePath, NewFilePath.Length - 4) & "(copy).lnk"
                NewTitle = NewTitle & "(copy)"
            End While

            ' The old path is built from the title, so the move happens only when the shortcut is
            ' actually named after its title.
            If File.Exists(OldFilePath) Then
                File.Move(OldFilePath, NewFilePath)
            End If

            'Change the blockedapps list for each kid!!!
            Dim kid As cKids
            For Each kid In MyApp.Kids
                ' BlockedApps stores titles in double quotes, so matching the quoted title
                ' replaces "Paint" without touching "Paint Shop". A count of -1 replaces every
                ' occurrence.
                If InStr(kid.BlockedApps, """" & OldTitle & """") > 0 Then
                    kid.BlockedApps = Replace(kid.BlockedApps, """" & OldTitle & """", """" & NewTitle & """", 1, -1, CompareMethod.Binary)
                End If
            Next

        End If

        btnRemoveApp.Enabled = False
        btnRenameApp.Enabled = False
        LoadAppListView(False)

    End Sub

#End Region

#Region "ListViews"
#Region "Apps"
    ''' <summary>
    ''' Rebuilds MasterListofApps from the .lnk files, creating the folder first if it is missing.
    ''' Each title is both the collection key and the image key, and Collection.Add raises an error
    ''' if two shortcuts give the same title. Shortcuts whose extraction returns Nothing add neither
    ''' a collection entry nor a row.
    ''' </summary>
    Public Sub LoadAppListView(ByVal CreatePNG As Boolean)

        Dim di As New IO.DirectoryInfo(MyApp.AppDirectory & "\AppsAllowed")
        Dim aryFi As IO.FileInfo()
        Dim OneGame As cGames


        LargeImageListApps.Images.Clear()
        ListViewApps.Clear()
        MyApp.MasterListofApps = New Microsoft.VisualBasic.Collection

        If Not Directory.Exists(MyApp.AppDirectory & "\AppsAllowed") Then
            Directory.CreateDirectory(MyApp.AppDirectory & "\AppsAllowed")
        End If

        aryFi = di.GetFiles("*.lnk")

        'Pull out all of the LNK files, and create a Game object to store the data in.
        For Each fi As IO.FileInfo In aryFi

            'This is the value (or, "item") in the pair.
            ' Shortcuts that yield no data are skipped, so rows and collection positions stay in
            ' step.
            OneGame = ExtractInfoFromAppShortcut(fi, CreatePNG)

            If Not OneGame Is Nothing Then
                'OK, now lets create a List item to represent it...
                MyApp.MasterListofApps.Add(OneGame, OneGame.Title, Nothing, Nothing)

                If OneGame.Image IsNot Nothing Then
                    'Lets put that icon into the image list...
                    LargeImageListApps.Images.Add(OneGame.Title, OneGame.Image)
                Else
                    'Problem
                    If MyApp.LogEvents Then
                        My.Application.Log.WriteEntry("No image put in control panel LargeImageList:" & OneGame.Title & ", " & OneGame.FilePath)
                    End If
                End If

                '(text, imagekey): a title with no image in the list shows none
                ListViewApps.Items.Add(OneGame.Title, OneGame.Title)
            End If
        Next

        ' Clearing the list drops any selection, so the selection-dependent buttons are turned off
        ' to match.
        btnRemoveApp.Enabled = False
        btnChangeIcon.Enabled = False

    End Sub
#End Region
#Region "Sites"
    ''' <summary>
    ''' Same rebuild as the app list, but rows use a numeric image index. That works only because
    ''' every kept site adds exactly one image, its own or the built-in browser icon, so i stays
    ''' equal to the image count.
    ''' </summary>
    Public Sub LoadSiteListView(ByVal CreatePNGs As Boolean)

        Dim di As New IO.DirectoryInfo(MyApp.AppDirectory & "\SitesAllowed")
        Dim aryFi As IO.FileInfo()
        Dim i As Integer
        Dim OneSite As cWebsites


        LargeImageListSites.Images.Clear()
        ListViewSites.Clear()
        MyApp.MasterListofSites = New Microsoft.VisualBasic.Collection


        If Not Directory.Exists(MyApp.AppDirectory & "\SitesAllowed") Then
            Directory.CreateDirectory(MyApp.AppDirectory & "\SitesAllowed")
        End If

        i = 0

        ' Only files with this extension are listed, and the same extension is passed to the
        ' extractor.
        aryFi = di.GetFiles("*.PB_URL")

        For Each fi As IO.FileInfo In aryFi

            OneSite = ExtractInfoFromSiteShortcut(fi, ".PB_URL", CreatePNGs)

            If Not OneSite Is Nothing Then
                MyApp.MasterListofSites.Add(OneSite, OneSite.Title, Nothing, Nothing)

                If OneSite.Image IsNot Nothing Then
                    LargeImageListSites.Images.Add(OneSite.Title, OneSite.Image)
                Else
                    LargeImageListSites.Images.Add(OneSite.Title, My.Resources.PBBrowser32x32)
                End If

                ListViewSites.Items.Add(OneSite.Title, i)
                i += 1

            End If

        Next

    End Sub
#End Region


    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Opens the link through the shell, which hands it to the default browser.
        System.Diagnostics.Process.Start("http://www.brightnookapps.example")
    End Sub


#End Region

#Region "OptionControls"

    'Called when the user selects an app in the app list
    Private Sub ListViewApps_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListViewApps.SelectedIndexChanged

        ' Fires on deselection as well, so the buttons can be enabled with nothing selected; each
        ' click handler checks SelectedIndices again before it uses the selection.
        btnRemoveApp.Enabled = True
        btnChangeIcon.Enabled = True
        btnRenameApp.Enabled = True

    End Sub

    Private Sub ListViewSites_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListViewSites.SelectedIndexChanged
        btnRemoveSite.Enabled = True
        btnSiteOptions.Enabled = True
    End Sub

    Private Sub ListViewKids_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListViewKids.SelectedIndexChanged
        ' The kid buttons follow whether a focused item exists, since edit and remove both read
        ' FocusedItem.
        If ListViewKids.FocusedItem Is Nothing Then
            btnRemoveKid.Enabled = False
            btnEditKid.Enabled = False
        ElseIf Not ListViewKids.FocusedItem Is Nothing Then
            btnRemoveKid.Enabled = True
            btnEditKid.Enabled = True
        Else
            btnRemoveKid.Enabled = False
            btnEditKid.Enabled = False
        End If
    End Sub

    Private Sub radioPasswordOff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Turning the password off also clears the box, so no stale password remains in the
        ' control.
        If radioPasswordOff.Checked = True Then
            tbPassword.Enabled = False
            tbPassword.Text = String.Empty
        End If
    End Sub

    Private Sub radioPasswordOn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If radioPasswordOn.Checked = True Then
            tbPassword.Enabled = True
        End If
    End Sub

    Private Sub radioAdvanced_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioAdvanced.CheckedChanged
        ' Advanced unlocks the start-up and shutdown groups, which the two preset handlers below
        ' lock.
        grpStartUp.Enabled = True
        grpShutDown.Enabled = True
    End Sub

    Private Sub radioBoot_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioBoot.CheckedChanged
    End Sub

    Private Sub radioManual_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioManual.CheckedChanged
    End Sub

    Private Sub checkAutoLogin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkAutoLogin.CheckedChanged
        ' Keeps the password box enabled and coloured in step with the auto-logon checkbox; the
        ' same colours are set when values are loaded.
        If checkAutoLogin.Checked Then
            tboxWinPassword.Enabled = True
            tboxWinPassword.BackColor = Color.LightYellow
        Else
            tboxWinPassword.Enabled = False
            tboxWinPassword.BackColor = Color.WhiteSmoke
        End If


    End Sub
#End Region

#Region "Presets"
    ''' <summary>
    ''' CheckedChanged fires when this radio is checked and also when it is cleared, so these
    ''' defaults are applied in both cases, including when LoadControlPanelValuesFrom_MyApp checks
    ''' the radio.
    ''' </summary>
    Private Sub radioPrimarilyKid_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioPrimarilyKid.CheckedChanged
#Region "Picks Safe, but Allowing, Defaults"
        radioBoot.Checked = True
        checkDisableRun.Checked = True
        checkAutoLogin.Checked = False
        tboxWinPassword.BackColor = Color.WhiteSmoke
        RadioHibernate.Checked = True
        grpStartUp.Enabled = False
        grpShutDown.Enabled = False

#End Region
    End Sub

    ''' <summary>
    ''' Like the kid preset, this fires on both check and uncheck. It sets manual start-up, leaves
    ''' Run enabled, turns off auto-logon, selects the no-exit shutdown option and locks both
    ''' groups.
    ''' </summary>
    Private Sub radioPrimarilyAdult_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioPrimarilyAdult.CheckedChanged

#Region "Picks Easy-To-Use Defaults"
        radioManual.Checked = True
        checkDisableRun.Checked = False
        checkAutoLogin.Checked = False
        tboxWinPassword.BackColor = Color.WhiteSmoke
        radioNoExit.Checked = True
        grpStartUp.Enabled = False
        grpShutDown.Enabled = False
#End Region

    End Sub
#End Region

End Class
