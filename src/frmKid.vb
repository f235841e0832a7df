' Runs an add-or-edit dialog for one kid profile: Init fills the controls from its arguments, the
' user edits them, and btnSave_Click writes them back into the caller's kid collection. The same
' collection object passed to Init is changed in place, by adding a new cKids or updating the one
' at KidIndex. The app and site lists come from MyApp's master lists, and each kid's blocked
' entries are stored as one string of quoted titles, which LoadApps/LoadSites read and
' BuildBlockedAppsList/BuildBlockedSitesList write. Nearly every control event calls SetBtnStatus,
' which decides whether Save is enabled. Init must run before the form is used, because it sets
' _Adding, _LocalKids and _KidIndex.
Option Strict On
Option Explicit On

Public Class frmKid

    Private _FName As String
    Private _LName As String
    Private _Password As String
    Private _OrgName As String
    Private _ImagePath As String
    ''' <summary>
    ''' True for a new kid and False for an edit; btnSave_Click uses it to choose between adding a
    ''' cKids and updating the existing one.
    ''' </summary>
    Private _Adding As Boolean = True
    ''' <summary>
    ''' Key into _LocalKids for the kid being edited; it stays 0 when adding, and LoadApps/LoadSites
    ''' then check every entry.
    ''' </summary>
    Private _KidIndex As Integer
    Private _NewImage As Boolean
    Private _CanPrintWebPages As Boolean
    Private _HidePrinters As Boolean
    Private _LockDriveDoors As Boolean
    Private _ShowPhotos As Boolean = True
    Private _ShowMusic As Boolean = True
    Private _ShowVideos As Boolean = True
    Private _ShowIntro As Boolean = True
    ''' <summary>
    ''' The caller's collection itself, not a copy, so btnSave_Click's Add and field updates show up
    ''' in the caller.
    ''' </summary>
    Private _LocalKids As Collection
    ''' <summary>
    ''' True while Init sets control values, so the Changed events those assignments raise do not
    ''' enable Save through SetBtnStatus.
    ''' </summary>
    Private _InitializingForm As Boolean
    ''' <summary>
    ''' Sticky flag: the setter ORs the new value in, so once it is True it stays True. For example,
    ''' setting True and then False leaves True.
    ''' </summary>
    Private Property NewImage() As Boolean
        Set(ByVal value As Boolean)
            _NewImage = value Or _NewImage
        End Set
        Get
            Return _NewImage
        End Get
    End Property
    ''' <summary>
    ''' Sets the form's layout, mode and controls from the arguments; in add mode the name,
    ''' printing, drive-door and intro arguments are ignored and fixed defaults are used instead.
    ''' </summary>
    Public Sub Init(Adding As Boolean, ShowAppsAndSites As Boolean, ByRef KidCollection As Collection, Optional KidIndex As Integer = 0, Optional FName As String = "", Optional LName As String = "", Optional ImagePath As String = "", Optional Password As String = "", Optional HidePrinters As Boolean = False, Optional CanPrintWebPages As Boolean = False, Optional LockDriveDoors As Boolean = False, Optional ShowPhotos As Boolean = True, Optional ShowMusic As Boolean = True, Optional ShowVideos As Boolean = True, Optional ShowIntro As Boolean = True)
        ' Set first and cleared last, so every event fired while the controls are filled is
        ' ignored by SetBtnStatus.
        _InitializingForm = True
        _Adding = Adding
        _LocalKids = KidCollection
        lblApps.Visible = ShowAppsAndSites
        LViewApps.Visible = ShowAppsAndSites
        lblSites.Visible = ShowAppsAndSites
        LViewSites.Visible = ShowAppsAndSites
        Me.Height = 426
        ' The wide 700-pixel layout shows the app/site lists and the password; the narrow
        ' 328-pixel one hides the password but leaves the printing group and drive-door box as
        ' they are.
        If ShowAppsAndSites Then
            Me.Width = 700
            lblPassword.Visible = True
            tboxPassword.Visible = True
            grpPrinting.Visible = True
            chkLockDriveDoors.Visible = True
        Else
            Me.Width = 328
            lblPassword.Visible = False
            tboxPassword.Visible = False
        End If

        ' A new kid starts with blank names, apps-only printing and unlocked drive doors, while
        ' the photo/music/video boxes still take the passed arguments.
        If Adding Then
            Me.Text = "Add a Kid..."

            _FName = ""
            _LName = ""
            _CanPrintWebPages = False
            _HidePrinters = False
            _LockDriveDoors = False
            _ShowIntro = True
            _Password = Password
            tboxFName.Text = _FName
            tboxPassword.Text = _Password
            tboxLName.Text = _LName

            'set printing restrictions
            If _HidePrinters Then
                radioNoPrinting.Checked = True
            Else
                If _CanPrintWebPages Then
                    radioPrintAppsAndWeb.Checked = True
                Else
                    radioPrintAppsOnly.Checked = True
                End If
            End If

            chkLockDriveDoors.Checked = _LockDriveDoors
            chkPhotos.Checked = ShowPhotos
            chkMusic.Checked = ShowMusic
            chkVideos.Checked = ShowVideos
            chkShowIntro.Checked = _ShowIntro

            ' Choosing list entry 0 fires ListBox1_SelectedIndexChanged, which also shows the
            ' silhouette and blanks _ImagePath.
            pBoxKid.Image = My.Resources.Silhouette
            radioFromFile.Checked = False
            radioResources.Checked = True
            ListBox1.SelectedIndex = 0
            _ImagePath = ""
            NewImage = False
            ' Save starts disabled and is enabled only by a later user change through
            ' SetBtnStatus.
            btnSave.Enabled = False
        Else
            Me.Text = "Edit " & FName & " " & LName & "..."
            _FName = FName
            _LName = LName
            _Password = Password
            _CanPrintWebPages = CanPrintWebPages
            _HidePrinters = HidePrinters
            _ShowIntro = ShowIntro
            _LockDriveDoors = LockDriveDoors
            chkPhotos.Checked = ShowPhotos
            chkMusic.Checked = ShowMusic
            chkVideos.Checked = ShowVideos
            chkShowIntro.Checked = ShowIntro

            'set printing restrictions
            If _HidePrinters Then
                radioNoPrinting.Checked = True
            Else
                If _CanPrintWebPages Then
                    radioPrintAppsAndWeb.Checked = True
                Else
                    radioPrintAppsOnly.Checked = True
                End If
            End If

            chkLockDriveDoors.Checked = _LockDriveDoors

            tboxFName.Text = _FName
            tboxLName.Text = _LName
            tboxPassword.Text = _Password
            ' Original "Last, First" name, used by btnSave_Click to skip the duplicate check when
            ' an edit leaves the name unchanged.
            _OrgName = _LName & ", " & _FName

            _ImagePath = ImagePath
            _KidIndex = KidIndex
            ' An existing file means a user picture; otherwise a name starting with "avatar" is a
            ' built-in resource, and anything else falls back to the silhouette.
            If System.IO.File.Exists(_ImagePath) Then
                pBoxKid.ImageLocation = _ImagePath
                ListBox1.SelectedIndex = -1
                radioResources.Checked = False
                radioFromFile.Checked = True
            Else
                If Strings.Left(_ImagePath, 6).ToLower = "avatar" Then
                    pBoxKid.Image = CType(My.Resources.ResourceManager.GetObject(_ImagePath), Image)

                    ' The avatar's list position is taken from its last character only, so
                    ' "Avatar03" selects entry 3.
                    ListBox1.SelectedIndex = CInt(Strings.Right(_ImagePath, 1))
                    radioFromFile.Checked = False
                    radioResources.Checked = True
                Else
                    pBoxKid.Image = My.Resources.Silhouette
                    ListBox1.SelectedIndex = 0
                    radioFromFile.Checked = False
                    radioResources.Checked = True
                End If
            End If
            btnSave.Enabled = False
        End If

        If ShowAppsAndSites Then
            LoadApps()
            LoadSites()
        End If

        ' The photo, music, video and intro boxes can be changed only when MyApp.UseFlash is set.
        If MyApp.UseFlash Then
            chkPhotos.Enabled = True
            chkMusic.Enabled = True
            chkVideos.Enabled = True
            chkShowIntro.Enabled = True
        Else
            chkPhotos.Enabled = False
            chkMusic.Enabled = False
            chkVideos.Enabled = False
            chkShowIntro.Enabled = False
        End If
        tboxFName.Focus()
        _InitializingForm = False
    End Sub

    ''' <summary>
    ''' Clears the lists and both image lists, so a later LoadApps/LoadSites starts again from image
    ''' index 0.
    ''' </summary>
    Private Sub frmKid_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        LViewApps.Items.Clear()
        LViewSites.Items.Clear()
        ImageListAppsSmall.Images.Clear()
        ImageListSitesSmall.Images.Clear()
    End Sub

    ''' <summary>
    ''' Adds one row per master app, in master-list order, and checks it unless the kid's
    ''' BlockedApps string holds that title.
    ''' </summary>
    Private Sub LoadApps()
        Dim Item As cGames
        Dim I As Integer
        Dim kid As cKids

        ' The size is set before any image is added; each row's image index is I, which matches
        ' because images and rows are added in step.
        ImageListAppsSmall.ImageSize = New Size(16, 16)
        For Each Item In MyApp.MasterListofApps
            ImageListAppsSmall.Images.Add(Item.Image)
            LViewApps.Items.Add(Item.Title, I)
            ' Key 0 is not used for a stored kid (VB Collection keys start at 1), so a new kid
            ' gets every app allowed.
            If _KidIndex = 0 Then
                LViewApps.Items(I).Checked = True
            Else
                kid = CType(_LocalKids.Item(_KidIndex), cKids)
                ' The title is matched with its surrounding quotes, so a blocked "Chess" does not
                ' match the entry "Chess Pro" inside the stored string.
                If InStr(kid.BlockedApps, """" & Item.Title & """") > 0 Then
                    LViewApps.Items(I).Checked = False
                Else
                    LViewApps.Items(I).Checked = True
                End If
            End If
            I += 1
        Next
        LViewApps.View = View.Details
    End Sub

    ''' <summary>
    ''' Same steps as LoadApps, but over MyApp.MasterListofSites and the kid's BlockedSites string.
    ''' </summary>
    Private Sub LoadSites()
        Dim Item As cWebsites
        Dim I As Integer
        Dim kid As cKids

        ImageListSitesSmall.ImageSize = New Size(16, 16)
        For Each Item In MyApp.MasterListofSites
            ImageListSitesSmall.Images.Add(Item.Image)
            LViewSites.Items.Add(Item.Title, I)
            If _KidIndex = 0 Then
                LViewSites.Items(I).Checked = True
            Else
                kid = CType(_LocalKids.Item(_KidIndex), cKids)
                If InStr(kid.BlockedSites, """" & Item.Title & """") > 0 Then
                    LViewSites.Items(I).Checked = False
                Else
                    LViewSites.Items(I).Checked = True
                End If
            End If
            I += 1
        Next
        LViewSites.View = View.Details
    End Sub

    ''' <summary>
    ''' Lets the user pick a picture file; choosing it marks the file source even when the dialog is
    ''' cancelled.
    ''' </summary>
    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click
        'Display File Open  Dialog
        radioResources.Checked = False
        radioFromFile.Checked = True
        ' With no current path the dialog opens in My Pictures, or in the app folder if My
        ' Pictures is missing; otherwise the current path is preselected.
        If Len(_ImagePath) = 0 Then
            If IO.Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyPictures) Then
                Me.OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyPictures
            Else
                Me.OpenFileDialog1.InitialDirectory = MyApp.AppDirectory
            End If
        Else
            OpenFileDialog1.FileName = _ImagePath
        End If
        ' MyApp.ShowingDialog is True only while the file dialog is open.
        MyApp.ShowingDialog = True
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Flags a new image only when a different file is picked; picking the same file leaves
            ' NewImage as it was.
            NewImage = _ImagePath <> OpenFileDialog1.FileName
            _ImagePath = OpenFileDialog1.FileName
            pBoxKid.Image = System.Drawing.Image.FromFile(_ImagePath)
        End If
        MyApp.ShowingDialog = False
        SetBtnStatus()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Reads the controls into the fields, rejects a duplicate name, copies any picked file into
    ''' KidPictures, and then adds or updates the kid in _LocalKids.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'Gather information from the form itself
        _FName = Trim(tboxFName.Text)
        _LName = Trim(tboxLName.Text)
        _Password = Trim(tboxPassword.Text)
        ' The three printing options map to two flags: none gives HidePrinters True, apps-and-web
        ' gives CanPrintWebPages True, and apps-only leaves both False.
        If radioNoPrinting.Checked Then
            _HidePrinters = True
            _CanPrintWebPages = False
        Else
            If radioPrintAppsAndWeb.Checked Then
                _HidePrinters = False
                _CanPrintWebPages = True
            Else
                _HidePrinters = False
                _CanPrintWebPages = False
            End If
        End If
        _LockDriveDoors = chkLockDriveDoors.Checked
        _ShowPhotos = chkPhotos.Checked
        _ShowMusic = chkMusic.Checked
        _ShowVideos = chkVideos.Checked
        _ShowIntro = chkShowIntro.Checked

        'Check to make sure that we aren't duplicating anything
        If _Adding = False And UCase(_OrgName) = UCase(_LName & ", " & _FName) Then
            'this case is editing and nobody changed the firstname and lastname
        Else
            'check for a duplication
            For Each ExistingKid As cKids In MyApp.Kids
                ' The comparison is case-insensitive and checks MyApp.Kids; an edit that keeps
                ' "Smith, Ann" but types "SMITH, ann" skips this loop entirely.
                If UCase(ExistingKid.FName) = UCase(_FName) And UCase(ExistingKid.LName) = UCase(_LName) Then
                    MsgBox("You have entered a duplicate kid name.  Please change either the first or last name to make unique.", MsgBoxStyle.Exclamation, "Name Already Exits")
                    ' Clearing DialogResult keeps the form open, and Save stays off until the next
                    ' change calls SetBtnStatus.
                    Me.DialogResult = Windows.Forms.DialogResult.None
                    btnSave.Enabled = False
                    Exit Sub
                End If
            Next
        End If

        'Check to see if we have a Kid Picture directory
        Dim KidDir As String = MyApp.AppDirectory & "\KidPictures"
        ' Failure to create the folder is ignored; the existence checks further down decide
        ' whether the copied picture is used.
        If Not (System.IO.Directory.Exists(KidDir)) Then
            Try
                System.IO.Directory.CreateDirectory(KidDir)
            Catch ex As Exception
            End Try
        End If

        'Save the settings
        Dim K As cKids
        Dim Kid As cKids
        If _Adding Then
            ' The copy is skipped when a file with the same name is already in KidPictures, and
            ' copy errors are ignored.
            If Not (System.IO.File.Exists(KidDir & "\" & System.IO.Path.GetFileName(_ImagePath))) Then
                Try
                    System.IO.File.Copy(_ImagePath, KidDir & "\" & System.IO.Path.GetFileName(_ImagePath))
                Catch ex As Exception
                End Try
            End If
            K = New cKids
            With K
                .FName = _FName
                .LName = _LName
                ' A new kid starts at scale 100 with position -1, -1.
                .VideoScale = 100
                .VideoX = -1
                .VideoY = -1
                ' The copy is loaded, so a picture that could not be copied into KidPictures is left out.
                If System.IO.File.Exists(_ImagePath) AndAlso System.IO.File.Exists(KidDir & "\" & System.IO.Path.GetFileName(_ImagePath)) Then
                    .ImagePath = KidDir & "\" & System.IO.Path.GetFileName(_ImagePath)
                    .Image = System.Drawing.Image.FromFile(.ImagePath)
                    .Image = ShrinkImage(.Image, 100, 108, True)
                Else
                    If Strings.Left(_ImagePath, 6).ToLower = "avatar" Then
                        .ImagePath = _ImagePath
                        .Image = CType(My.Resources.ResourceManager.GetObject(_ImagePath), Image)
                    Else
                        .ImagePath = ""
                        .Image = Nothing
                    End If
                End If
                .BlockedApps = BuildBlockedAppsList()
                .BlockedSites = BuildBlockedSitesList()
                .Password = _Password
                .CanPrintWebPages = _CanPrintWebPages
                .HidePrinters = _HidePrinters
                .LockDriveDoors = _LockDriveDoors
                .ShowPhotos = _ShowPhotos
                .ShowMusic = _ShowMusic
                .ShowVideos = _ShowVideos
                .ShowIntro = _ShowIntro
                ' Places the new kid after the existing ones: with 3 kids already present it gets
                ' 4.
                .DisplayOrder = _LocalKids.Count + 1
            End With
            ' The key is last name followed by first name; VB's Collection.Add throws if that key
            ' is already present.
            _LocalKids.Add(K, K.LName & K.FName)
        Else
            ' When editing, the file is copied only if NewImage was set by btnChange_Click.
            If NewImage Then
                If Not (System.IO.File.Exists(KidDir & "\" & System.IO.Path.GetFileName(_ImagePath))) Then
                    Try
                        System.IO.File.Copy(_ImagePath, KidDir & "\" & System.IO.Path.GetFileName(_ImagePath))
                    Catch ex As Exception
                    End Try
                End If
            End If
            ' Updates the stored cKids object in place; VideoScale, VideoX, VideoY and
            ' DisplayOrder are left unchanged.
            Kid = CType(_LocalKids.Item(_KidIndex), cKids)
            With Kid
                .FName = _FName
                .LName = _LName
                .Password = _Password
                .HidePrinters = _HidePrinters
                .CanPrintWebPages = _CanPrintWebPages
                .LockDriveDoors = _LockDriveDoors
                .ShowPhotos = _ShowPhotos
                .ShowMusic = _ShowMusic
                .ShowVideos = _ShowVideos
                .ShowIntro = _ShowIntro
                ' The copy is loaded, so a picture that could not be copied into KidPictures is left out.
                If System.IO.File.Exists(_ImagePath) AndAlso System.IO.File.Exists(KidDir & "\" & System.IO.Path.GetFileName(_ImagePath)) Then
                    .ImagePath = KidDir & "\" & System.IO.Path.GetFileName(_ImagePath)
                    .Image = System.Drawing.Image.FromFile(.ImagePath)
                    .Image = ShrinkImage(.Image, 100, 108, True)
                Else
                    If Strings.Left(_ImagePath, 6).ToLower = "avatar" Then
                        .ImagePath = _ImagePath
                        .Image = CType(My.Resources.ResourceManager.GetObject(_ImagePath), Image)
                    Else
                        .ImagePath = ""
                        .Image = Nothing
                    End If
                End If
                .BlockedApps = BuildBlockedAppsList()
                .BlockedSites = BuildBlockedSitesList()
            End With
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Joins the titles of all unchecked app rows as quoted text separated by ", ": unchecked Paint
    ''' and Chess give "Paint", "Chess" with the quotes, and no unchecked rows give an empty string.
    ''' </summary>
    Private Function BuildBlockedAppsList() As String
        Dim Result As String = ""
        Dim I As Integer
        Dim item As ListViewItem

        For I = 0 To LViewApps.Items.Count - 1
            item = LViewApps.Items(I)
            If item.Checked = False Then
                ' The separator is added only before the second and later titles, so there is no
                ' leading or trailing comma.
                If Len(Result) > 0 Then Result &= ", "
                Result &= """" & item.Text & """"
            End If
        Next

        Return Result
    End Function

    ''' <summary>
    ''' Same format as BuildBlockedAppsList, built from the site rows.
    ''' </summary>
    Private Function BuildBlockedSitesList() As String
        Dim Result As String = ""
        Dim I As Integer
        Dim item As ListViewItem

        For I = 0 To LViewSites.Items.Count - 1
            item = LViewSites.Items(I)
            If item.Checked = False Then
                If Len(Result) > 0 Then Result &= ", "
                Result &= """" & item.Text & """"
            End If
        Next

        Return Result
    End Function


    ''' <summary>
    ''' Shows or clears the error and tooltip on the first-name box; SetBtnStatus reads that error
    ''' text back.
    ''' </summary>
    Private Sub tboxFName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tboxFName.TextChanged
        If Not ValidName(tboxFName.Text) Then
            ErrorProvider1.SetError(tboxFName, "Names may only contain numbers, letters and dashes")
            ToolTip1.SetToolTip(tboxFName, "Names may only contain numbers, letters and dashes")
            SetBtnStatus()
        Else
            ErrorProvider1.SetError(tboxFName, "")
            ToolTip1.SetToolTip(tboxFName, "")
            SetBtnStatus()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same ValidName rule as the first name, shown through ErrorProvider1 and ToolTip2.
    ''' </summary>
    Private Sub tboxLName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tboxLName.TextChanged
        If Not ValidName(tboxLName.Text) Then
            ErrorProvider1.SetError(tboxLName, "Names may only contain letters")
            ToolTip2.SetToolTip(tboxLName, "Names may only contain letters")
            SetBtnStatus()
        Else
            ErrorProvider1.SetError(tboxLName, "")
            ToolTip2.SetToolTip(tboxLName, "")
            SetBtnStatus()
        End If
    End Sub

    Private Sub tboxPassword_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tboxPassword.TextChanged
        SetBtnStatus()
    End Sub
    ''' <summary>
    ''' Save is enabled only when neither name box has error text and the trimmed first name is not
    ''' empty; the last name and password may be empty.
    ''' </summary>
    Private Sub SetBtnStatus()
        Dim NoErrors As Boolean = False

        ' Ignored during Init, so only user changes can enable Save.
        If _InitializingForm Then Exit Sub

        NoErrors = (ErrorProvider1.GetError(tboxFName) = "" And ErrorProvider1.GetError(tboxLName) = "")

        btnSave.Enabled = (NoErrors And (Len(Trim(tboxFName.Text)) > 0))
    End Sub

    ''' <summary>
    ''' Allows letters, digits, dash and space; the pattern matches any other character, so a match
    ''' means invalid, and an empty string is valid.
    ''' </summary>
    Private Function ValidName(ByVal input As String) As Boolean
        ' Characters that are not valid.
        Dim pattern As String = "[^A-Za-z0-9- ]"
        Return Not System.Text.RegularExpressions.Regex.IsMatch(input, pattern)
    End Function

    Private Sub LViewApps_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LViewApps.MouseClick
        SetBtnStatus()
    End Sub

    Private Sub LViewSites_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LViewSites.MouseClick
        SetBtnStatus()
    End Sub

    
    Private Sub chkLockDriveDoors_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLockDriveDoors.CheckedChanged
        SetBtnStatus()
    End Sub

    Private Sub radioPrintAppsAndWeb_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioPrintAppsAndWeb.CheckedChanged
        SetBtnStatus()
    End Sub

    Private Sub radioPrintAppsOnly_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioPrintAppsOnly.CheckedChanged
        SetBtnStatus()
    End Sub

    Private Sub radioNoPrinting_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioNoPrinting.CheckedChanged
        SetBtnStatus()
    End Sub

    ''' <summary>
    ''' Entry 0 is the silhouette with an empty path; entry n shows resource "Avatar0" &amp; n and
    ''' stores that name as _ImagePath, so entry 3 gives "Avatar03".
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        radioFromFile.Checked = False
        radioResources.Checked = True
        If ListBox1.SelectedIndex = 0 Then
            pBoxKid.Image = My.Resources.Silhouette
            _ImagePath = ""
        Else
            pBoxKid.Image = CType(My.Resources.ResourceManager.GetObject("Avatar0" & ListBox1.SelectedIndex.ToString), Image)
            _ImagePath = "Avatar0" & ListBox1.SelectedIndex.ToString
        End If
        SetBtnStatus()
    End Sub

    ''' <summary>
    ''' When _ImagePath names an avatar, the picture is loaded again from the current list entry,
    ''' for example "Avatar02" for entry 2.
    ''' </summary>
    Private Sub frmKid_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Strings.Left(_ImagePath, 6).ToLower = "avatar" Then
            pBoxKid.Image = CType(My.Resources.ResourceManager.GetObject("Avatar0" & ListBox1.SelectedIndex.ToString), Image)
        End If
    End Sub

    ''' <summary>
    ''' This and the other checkbox, radio and list-click handlers only call SetBtnStatus, so any
    ''' such change can enable Save once the names are valid.
    ''' </summary>
    Private Sub chkPhotos_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPhotos.CheckedChanged
        SetBtnStatus()
    End Sub

    Private Sub chkMusic_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMusic.CheckedChanged
        SetBtnStatus()
    End Sub

    Private Sub chkVideos_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkVideos.CheckedChanged
        SetBtnStatus()
    End Sub

    Private Sub chkShowIntro_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShowIntro.CheckedChanged
        SetBtnStatus()
    End Sub
End Class
