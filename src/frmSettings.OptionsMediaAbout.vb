' Handles the settings form's options, media and about pages. It copies the chosen control values
' into the shared MyApp settings, manages the photo, music and video folder trees, fetches Flash
' videos from YouTube pages and checks for a newer release. Folder trees fill when their tab is
' first entered, either from saved folder XML on a background worker or straight from the file
' system, and SaveControlPanelValuesTo_MyApp later writes each loaded tree back to XML. A video
' download runs as a chain: convertYouTubeURL normalises the typed address, getContent fetches the
' page, youtubecatch parses it into a direct file address, and the web client downloads it while
' its progress and completion events update the form. DownloadFile and DownloadStartTime carry
' state from the click handler to those later events.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.IO
Imports System.Xml
Imports System.Net

Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

#Region "General Settings"
    ''' <summary>
    ''' Copies every option control into MyApp, so it must run before MyApp is saved or read
    ''' elsewhere. Each radio group is read with separate If tests, so when no button of a group is
    ''' checked the earlier MyApp value is kept.
    ''' </summary>
    Private Sub SaveControlPanelValuesTo_MyApp()
        'Passsword protect "Priamry User" settings
        If radioPasswordOn.Checked Then
            ' The password is stored lowercased with LCase, so 'Secret' and 'SECRET' both become
            ' 'secret'.
            MyApp.Password = LCase(tbPassword.Text)
        Else
            ' Turning protection off clears both the stored password and the box, so switching it
            ' back on starts from an empty password.
            MyApp.Password = ""
            tbPassword.Text = ""
        End If

        ' Primary user codes are 0 for the kid radio, 1 for adult and 2 for advanced.
        If radioPrimarilyKid.Checked Then MyApp.PrimaryUser = 0
        If radioPrimarilyAdult.Checked Then MyApp.PrimaryUser = 1
        If radioAdvanced.Checked Then MyApp.PrimaryUser = 2

        If radioBoot.Checked Then MyApp.StartUpMode = 0
        If radioManual.Checked Then MyApp.StartUpMode = 1
        MyApp.DisableRun = checkDisableRun.Checked

        ' The Windows password box is tinted yellow while auto logon is on, the same cue used for
        ' the program password box, and its text is stored either way.
        MyApp.AutoLogon = checkAutoLogin.Checked
        If checkAutoLogin.Checked Then
            tboxWinPassword.BackColor = Color.LightYellow
        Else
            tboxWinPassword.BackColor = Color.WhiteSmoke
        End If
        MyApp.WinPwd = tboxWinPassword.Text


        ' Shut down codes run 0 to 3 in the order hibernate, exit to Windows, no exit, shut down.
        If RadioHibernate.Checked Then MyApp.ShutDownMode = 0
        If radioExit2Win.Checked Then MyApp.ShutDownMode = 1
        If radioNoExit.Checked Then MyApp.ShutDownMode = 2
        If radioShutDown.Checked Then MyApp.ShutDownMode = 3


        If radioFlashMode.Checked Then MyApp.UseFlash = True
        If radioClassicMode.Checked Then MyApp.UseFlash = False


        ' Only a changed icon size rebuilds the app and site master lists, because their stored
        ' layout properties were computed for the old size; an unchanged size skips that slow
        ' reload.
        If MyApp.FlashIconSize <> TrackBar.Value Then
            MyApp.FlashIconSize = TrackBar.Value

            'When the size of the icons have changed, the master list of 
            'application/website array's become invalid since several properties
            'contained within those arrays primarily corresponded to the images
            'on layout home screen

            GoHourGlass(True)   'show hourglass
            LoadMasterListofApps()
            LoadMasterListofSites()
            GoHourGlass(False)

        Else
            MyApp.FlashIconSize = TrackBar.Value
        End If



        ' A tree is saved only when it has nodes, which happens after its tab was visited or
        ' refreshed; otherwise its XML files and stored count stay as they are. The folder XML
        ' must be written first because SaveItemsToXML reads that same file to build the item
        ' list, and it returns the item count.
        If treePhotoFolders.Nodes.Count > 0 Then
            SaveFoldersToXML(treePhotoFolders, MyApp.AppDirectory & "\Interactive\PhotoFolders.xml")
            MyApp.JPGCount = SaveItemsToXML(MyApp.AppDirectory & "\Interactive\PhotoFolders.xml", MyApp.AppDirectory & "\Interactive\Photos.xml", MusicType.Pictures)
        End If

        If treeMusicFolders.Nodes.Count > 0 Then
            SaveFoldersToXML(treeMusicFolders, MyApp.AppDirectory & "\Interactive\MusicFolders.xml")
            MyApp.MP3Count = SaveItemsToXML(MyApp.AppDirectory & "\Interactive\MusicFolders.xml", MyApp.AppDirectory & "\Interactive\Music.xml", MusicType.Music)
        End If

        If treeVideoFolders.Nodes.Count > 0 Then
            SaveFoldersToXML(treeVideoFolders, MyApp.AppDirectory & "\Interactive\VideoFolders.xml")
            MyApp.FLVCount = SaveItemsToXML(MyApp.AppDirectory & "\Interactive\VideoFolders.xml", MyApp.AppDirectory & "\Interactive\Videos.xml", MusicType.Videos)
        End If


        MyApp.IsTouchScreen = chkTouchScreen.Checked
    End Sub

    ''' <summary>
    ''' A left click on the tray icon brings the form back: it shows the form, restores it if
    ''' minimised and hides the tray icon. Other mouse buttons do nothing.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
    Handles NotifyIcon1.MouseDown
        If e.Button = MouseButtons.Left Then
            Me.Visible = True
            If Me.WindowState = FormWindowState.Minimized Then Me.WindowState = FormWindowState.Normal
            NotifyIcon1.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Shows a preview for the chosen icon size; only values 1 through 4 have a preview, and any
    ''' other value leaves the previous image in place.
    ''' </summary>
    Private Sub TrackBar_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar.Scroll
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
    End Sub


    ''' <summary>
    ''' Radio buttons in one group raise CheckedChanged on both the newly checked and the unchecked
    ''' button, so this handler and radioFlashMode_CheckedChanged both run on each switch. This one
    ''' only sets the Flash group and the three picker panels.
    ''' </summary>
    Private Sub radioClassicMode_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles radioClassicMode.CheckedChanged
        grpFlash.Enabled = Not (radioClassicMode.Checked)

        pnlPhotoPicker.Visible = grpFlash.Enabled
        pnlMusicPicker.Visible = grpFlash.Enabled
        pnlVideoPicker.Visible = grpFlash.Enabled
    End Sub

    ''' <summary>
    ''' This handler also shows or hides the select-all and unselect-all buttons of each tree. It
    ''' writes MyApp.UseFlash at once instead of waiting for SaveControlPanelValuesTo_MyApp.
    ''' </summary>
    Private Sub radioFlashMode_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioFlashMode.CheckedChanged
        grpFlash.Enabled = radioFlashMode.Checked

        pnlPhotoPicker.Visible = grpFlash.Enabled
        pnlMusicPicker.Visible = grpFlash.Enabled
        pnlVideoPicker.Visible = grpFlash.Enabled

        btnVideoEnableAll.Visible = grpFlash.Enabled
        btnVideoDisableAll.Visible = grpFlash.Enabled

        btnMusicEnableAll.Visible = grpFlash.Enabled
        btnMusicDisableAll.Visible = grpFlash.Enabled

        btnPhotoEnableAll.Visible = grpFlash.Enabled
        btnPhotosDisableAll.Visible = grpFlash.Enabled

        MyApp.UseFlash = grpFlash.Enabled
    End Sub


    ''' <summary>
    ''' Ticks every node of the photo tree after confirmation, while Cancel leaves the tree
    ''' untouched. IgnoreNodeCheck is True only while the loop runs, so code that reads it can tell
    ''' bulk ticking from single clicks. The music and video handlers below repeat this pattern on
    ''' their own trees.
    ''' </summary>
    Private Sub btnPhotoEnableAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPhotoEnableAll.Click
        If MsgBox("Are you sure you want to select all folders?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "Confirm Action") = MsgBoxResult.Ok Then
            Me.IgnoreNodeCheck = True
            For Each node As TreeNode In treePhotoFolders.Nodes
                TickNodes(True, node)
            Next
            Me.IgnoreNodeCheck = False
        End If
    End Sub

    ''' <summary>
    ''' Works like the select-all handler, but passes False to TickNodes to clear the ticks.
    ''' </summary>
    Private Sub btnPhotosDisableAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPhotosDisableAll.Click
        If MsgBox("Are you sure you want to unselect all folders?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "Confirm Action") = MsgBoxResult.Ok Then
            Me.IgnoreNodeCheck = True
            For Each node As TreeNode In treePhotoFolders.Nodes
                TickNodes(False, node)
            Next
            Me.IgnoreNodeCheck = False
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the photo tree through RefreshFolders with the saved photo folder XML, while the
    ''' music and video refresh buttons rebuild from the file system with LoadFoldersFromFS.
    ''' </summary>
    Private Sub btnPhotosRefreshFolders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPhotosRefreshFolders.Click
        picLoading.Visible = True
        RefreshFolders(MyApp.AppDirectory & "\Interactive\PhotoFolders.xml", MusicType.Pictures, treePhotoFolders)
        picLoading.Visible = False
    End Sub

    Private Sub btnMusicEnableAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMusicEnableAll.Click
        If MsgBox("Are you sure you want to select all folders?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "Confirm Action") = MsgBoxResult.Ok Then
            Me.IgnoreNodeCheck = True
            For Each node As TreeNode In treeMusicFolders.Nodes
                TickNodes(True, node)
            Next
            Me.IgnoreNodeCheck = False
        End If
    End Sub

    Private Sub btnMusicDisableAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMusicDisableAll.Click
        If MsgBox("Are you sure you want to unselect all folders?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "Confirm Action") = MsgBoxResult.Ok Then
            Me.IgnoreNodeCheck = True
            For Each node As TreeNode In treeMusicFolders.Nodes
                TickNodes(False, node)
            Next
            Me.IgnoreNodeCheck = False
        End If
    End Sub

    ''' <summary>
    ''' Reloads the music tree straight from the file system, with the loading picture shown only
    ''' for the length of the call.
    ''' </summary>
    Private Sub btnMusicRefeshFolders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMusicRefeshFolders.Click
        picLoading.Visible = True
        LoadFoldersFromFS(treeMusicFolders, MusicType.Music)
        picLoading.Visible = False
    End Sub

    Private Sub btnVideoEnableAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVideoEnableAll.Click
        If MsgBox("Are you sure you want to select all folders?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "Confirm Action") = MsgBoxResult.Ok Then
            Me.IgnoreNodeCheck = True
            For Each node As TreeNode In treeVideoFolders.Nodes
                TickNodes(True, node)
            Next
            Me.IgnoreNodeCheck = False
        End If
    End Sub

    Private Sub btnVideoDisableAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVideoDisableAll.Click
        If MsgBox("Are you sure you want to unselect all folders?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "Confirm Action") = MsgBoxResult.Ok Then
            Me.IgnoreNodeCheck = True
            For Each node As TreeNode In treeVideoFolders.Nodes
                TickNodes(False, node)
            Next
            Me.IgnoreNodeCheck = False
        End If
    End Sub

    Private Sub btnVideoRefeshFolders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVideoRefeshFolders.Click
        picLoading.Visible = True
        LoadFoldersFromFS(treeVideoFolders, MusicType.Videos)
        picLoading.Visible = False
    End Sub
    ''' <summary>
    ''' Yellow marks the password box as in use and grey as unused; the text itself is cleared only
    ''' when the settings are saved with protection off.
    ''' </summary>
    Private Sub radioPasswordOn_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioPasswordOn.CheckedChanged
        tbPassword.BackColor = Color.LightYellow
    End Sub
    Private Sub radioPasswordOff_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioPasswordOff.CheckedChanged
        tbPassword.BackColor = Color.WhiteSmoke
    End Sub

    ''' <summary>
    ''' Each enable-Flash link only checks the Flash radio, and that radio's CheckedChanged handlers
    ''' do the rest.
    ''' </summary>
    Private Sub LinkLabelEnableFlash1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelEnableFlash1.LinkClicked
        radioFlashMode.Checked = True
    End Sub

    Private Sub LinkLabelEnableFlash2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelEnableFlash2.LinkClicked
        radioFlashMode.Checked = True
    End Sub

    Private Sub LinkLabelEnableFlash3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelEnableFlash3.LinkClicked
        radioFlashMode.Checked = True
    End Sub

#End Region


#Region "Flash Animated Video Download"

    ''' <summary>
    ''' Turns the typed page address into a direct video address, asks where to save the file, then
    ''' starts an asynchronous download whose progress and end arrive in OnDownloadProgressChanged
    ''' and OnDownloadComplete.
    ''' </summary>
    Private Sub btnDownloadFLV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownloadFLV.Click

        GoHourGlass(True)
        lblDownloadStatus.Text = "Locating video (this may take several seconds)..."
        txtFLVurl.Enabled = False
        ' Update repaints the label now, since the page fetch below blocks the UI thread and the
        ' message would otherwise not appear until it ends.
        lblDownloadStatus.Update()
        btnDownloadFLV.Enabled = False

        'Convert Youtube url to special format
        If txtFLVurl.Text.Trim.Length > 0 Then
            ' Whitespace around the pasted address is trimmed before conversion.
            Dim strURL As String = txtFLVurl.Text.Trim
            strURL = convertYouTubeURL(strURL)

            'Call youtubecatch function and return direct FLV URL.
            If strURL.Length > 0 Then
                ' youtubecatch shows its own message on failure and returns an empty string, so
                ' this branch only resets the controls and exits.
                DownloadFile = youtubecatch(strURL)

                If DownloadFile.Length = 0 Then
                    txtFLVurl.Enabled = True
                    txtFLVurl.Text = ""
                    lblDownloadStatus.Text = ""
                    btnDownloadFLV.Enabled = False
                    GoHourGlass(False)
                    Exit Sub
                End If
            Else
                ' An empty result from convertYouTubeURL means the address matched none of the
                ' supported watch forms.
                txtFLVurl.Enabled = True
                txtFLVurl.Text = ""
                lblDownloadStatus.Text = ""
                MsgBox("The webpage address was not valid.  Please make sure you use the address of the page showing the Flash Video.", MsgBoxStyle.OkOnly, "Invalid URL")
                btnDownloadFLV.Enabled = False
                GoHourGlass(False)
                Exit Sub
            End If
        End If

        lblDownloadStatus.Text = "Ready to download..."

        'Save file to specific directory
        Dim strDownloadFolder As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\My Flash Videos"
        If Not IO.Directory.Exists(strDownloadFolder) Then
            IO.Directory.CreateDirectory(strDownloadFolder)
        End If

        Dim sfd As New SaveFileDialog
        sfd.InitialDirectory = strDownloadFolder
        sfd.Filter = "Flash Video|*.flv"

        If sfd.ShowDialog = DialogResult.OK Then
            ' The cancel button shown here calls CancelAsync on the same web client.
            ProgressBarFlvDownload.Visible = True
            btnCancelDownload.Visible = True
            btnDownloadFLV.Enabled = False

            'download file
            DownloadStartTime = Date.Now
            ' DownloadFileAsync returns at once; the start time recorded just above lets
            ' UpdateProgressBar estimate the time left.
            web.DownloadFileAsync(New Uri(DownloadFile), sfd.FileName)

        Else
            ' Cancelling the save dialog restores the controls and leaves the download button
            ' enabled, so the same address can be tried again.
            txtFLVurl.Enabled = True
            ProgressBarFlvDownload.Visible = False
            ProgressBarFlvDownload.Value = 0
            btnCancelDownload.Visible = False
            btnDownloadFLV.Enabled = True
            lblDownloadStatus.Text = "Download cancelled"
            MsgBox("Download cancelled", MsgBoxStyle.OkOnly, "Flash Video Download")
        End If


        'Check the node which corresponds to this file location
        Dim nodes() As TreeNode = treeVideoFolders.Nodes.Find(strDownloadFolder, True)
        ' Runs whether or not the dialog was accepted. Nodes.Find searches every level for a node
        ' whose key equals the download folder path, and the first match is ticked so that folder
        ' is included in the video list.
        If nodes.Length > 0 Then
            nodes(0).Checked = True
        End If

        GoHourGlass(False)
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles LinkLabel3.LinkClicked
        ' Opens the page in the default browser through the shell.
        System.Diagnostics.Process.Start("http://www.totlol.com")
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles LinkLabel2.LinkClicked
        System.Diagnostics.Process.Start("Http://online.movavi.com")
    End Sub

    ''' <summary>
    ''' Scrapes the watch page for the fullscreen player parameters and builds a direct get_video
    ''' address. Any exception jumps to NotFound, including a missing marker that makes IndexOf
    ''' return -1 so the next Substring or IndexOf throws. For example, a segment
    ''' 'video_id=V&amp;l=L&amp;t=T&amp;title=N;' yields 'video_id=V', '&amp;l=L' and '&amp;t=T',
    ''' which are joined after 'get_video?'.
    ''' </summary>
    Private Function youtubecatch(ByVal url As String) As String
        ' A page without the start marker, the ";" or one of the parameters goes to NotFound.
        On Error GoTo NotFound
        'calls getContent function and passing YouTube Video URL as parameter.
        Dim strHTML As String = getContent(url)

        ' getContent reports failures as text starting 'Error:', so any page that contains that
        ' text anywhere is treated as a failure and its whole text is shown to the user.
        If strHTML.IndexOf("Error:") < 0 Then
            Dim nStartPos As Integer = 0, nEndPos As Integer = 0

            Dim sStrtText As String = "/watch_fullscreen?"
            'crosscheck the end of the string which we are looking for.
            Dim sEndText As String = ";"

            ' The page must contain the start marker followed later by a ";".
            nStartPos = strHTML.IndexOf(sStrtText, StringComparison.CurrentCultureIgnoreCase)
            ' The search for ';' starts at the start marker, so the end found is the first one
            ' after it.
            nEndPos = strHTML.IndexOf(sEndText, nStartPos, StringComparison.CurrentCultureIgnoreCase)

            'Store substring in theString object
            Dim theString As String = strHTML.Substring((nStartPos + sStrtText.Length), (nEndPos) - (nStartPos + sStrtText.Length))
            Dim sVideoID, sAlsoLike, sVideoT, sTitle As String

            ' Each parameter runs from its name up to the next '&'. The l and t pieces keep their
            ' leading '&', so the three pieces join straight into a query string.
            sVideoID = theString.Substring(theString.IndexOf("video_id"), theString.IndexOf("&", theString.IndexOf("video_id")) - theString.IndexOf("video_id"))
            sAlsoLike = theString.Substring(theString.IndexOf("&l"), theString.IndexOf("&", theString.IndexOf("&l") + 1) - theString.IndexOf("&l"))
            sVideoT = theString.Substring(theString.IndexOf("&t"), theString.IndexOf("&", theString.IndexOf("&t") + 1) - theString.IndexOf("&t"))
            ' The title is taken from after '&title=' (7 characters) with its last character
            ' dropped; it is not part of the returned address.
            sTitle = theString.Substring(theString.IndexOf("&title=") + 7)
            sTitle = sTitle.Substring(0, sTitle.Length - 1)

            Return "http://youtube.com/get_video?" & sVideoID & sAlsoLike & sVideoT
        Else
            MsgBox(strHTML, MsgBoxStyle.Critical, "Flash Video Download")
            Return ""
        End If

NotFound:
        MsgBox("No Flash Video was found on that page.", MsgBoxStyle.Critical, "Flash Video Download")
        Return ""
    End Function

    ''' <summary>
    ''' Sends a form-encoded POST with a fixed body to the page and returns the response text.
    ''' Failures never throw: any exception becomes the string 'Error: ' plus its message, which
    ''' youtubecatch checks for.
    ''' </summary>
    Private Function getContent(ByVal url As String) As String
        'HttpWebRequest for making request to the YouTube video URL where the .FLV file is present in HTML format

        Try
            Dim strPostData As String = "where=46038"

            'create request
            Dim request As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)

            request.Method = "POST"
            ' ContentLength must be set before GetRequestStream, and the character count equals
            ' the byte count because the body is plain ASCII.
            request.ContentLength = strPostData.Length
            request.ContentType = "application/x-www-form-urlencoded"

            'post data
            Dim stOut As New System.IO.StreamWriter(request.GetRequestStream())
            stOut.Write(strPostData)
            ' Closing the writer flushes the body and closes the request stream, which must happen
            ' before GetResponse.
            stOut.Close()

            'get response
            Dim response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)
            Dim sr As New System.IO.StreamReader(response.GetResponseStream())
            Dim strHTML As String = sr.ReadToEnd()
            sr.Close()

            'return HTML
            Return strHTML
        Catch ex As Exception
            Return "Error: " & ex.Message
        End Try
    End Function


    ''' <summary>
    ''' Normalises an address to the YouTube watch?v= form, or returns an empty string when it
    ''' cannot. For the other supported site, a path like watch/ID/name is cut at the slash after ID
    ''' and becomes watch?v=ID, and player addresses using /v/ID also become watch?v=ID. The host
    ''' test uses &gt; 0, so a match at position 0 is not converted.
    ''' </summary>
    Private Function convertYouTubeURL(ByVal url As String) As String

        If url.IndexOf("totlol.com") > 0 Then
            url = url.Replace("totlol.com", "youtube.com")
            Dim startPos As Integer = url.IndexOf("watch/")
            ' The search for the next slash starts 6 characters on, just past 'watch/'.
            Dim endPos As Integer = url.IndexOf("/", startPos + 6)
            If endPos < 0 Then endPos = url.Length 'no slash after the video id
            url = Microsoft.VisualBasic.Left(url, endPos)
            url = url.Replace("watch/", "watch?v=")
        End If

        url = url.Replace("www.youtube.com", "youtube.com")

        If url.IndexOf("http://youtube.com/v/") >= 0 Then
            url = url.Replace("http://youtube.com/v/", "http://youtube.com/watch?v=")
        Else
            'not a youtube video
        End If

        ' Only addresses that contain this exact http prefix pass; any other form ends up as an
        ' empty string.
        If url.IndexOf("http://youtube.com/watch?v=") < 0 Then
            'Return empty string as there is no video present
            url = ""
        Else
            'OK, found valid youtube video
        End If

        Return url  'url needs to be in this format: http://www.youtube.com/watch?v=xxxxxxxxxx
    End Function

    ''' <summary>
    ''' Stops the running download and resets the controls here, because OnDownloadComplete skips
    ''' cancelled downloads.
    ''' </summary>
    Private Sub btnCancelDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelDownload.Click
        web.CancelAsync()
        txtFLVurl.Enabled = True
        ProgressBarFlvDownload.Visible = False
        ProgressBarFlvDownload.Value = 0
        btnCancelDownload.Visible = False
        btnDownloadFLV.Enabled = True
        lblDownloadStatus.Text = "Download cancelled"
        MsgBox("Download cancelled", MsgBoxStyle.OkOnly, "Flash Video Download")
    End Sub

    ''' <summary>
    ''' Finished and failed downloads go through the same path: the controls reset and the address
    ''' box is cleared, then either a success message or the error is shown. Cancelled downloads are
    ''' skipped, since btnCancelDownload_Click already reset the form.
    ''' </summary>
    Private Sub OnDownloadComplete(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles web.DownloadFileCompleted
        If Not e.Cancelled Then
            txtFLVurl.Enabled = True
            txtFLVurl.Text = ""
            lblDownloadStatus.Text = "Download complete"
            btnCancelDownload.Visible = False
            ProgressBarFlvDownload.Visible = False
            ProgressBarFlvDownload.Value = 0
            ' The download button stays disabled until new text is typed, which makes
            ' txtFLVurl_TextChanged enable it.
            btnDownloadFLV.Enabled = False
            If e.Error Is Nothing Then
                MsgBox("Download successful", MsgBoxStyle.OkOnly, "Flash Video Download")
            Else
                lblDownloadStatus.Text = "Download failed"
                MsgBox("Download failed: " & e.Error.Message, MsgBoxStyle.Exclamation, "Flash Video Download")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Me.Invoke runs UpdateProgressBar on the thread that owns the form's controls and waits for
    ''' it to finish.
    ''' </summary>
    Private Sub OnDownloadProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles web.DownloadProgressChanged
        Dim updateProgress As New DelegateUpdateProgressBar(AddressOf UpdateProgressBar)
        Me.Invoke(updateProgress, e.BytesReceived, e.TotalBytesToReceive)
    End Sub

    ''' <summary>
    ''' Sets the bar and writes an estimate of the time left: elapsed seconds divided by bytes
    ''' received, times bytes still to come. For example, 10 seconds for 250,000 of 1,000,000 bytes
    ''' gives 10 / 250000 * 750000 = 30, shown as 'Time remaining: 30 sec (25% complete)'.
    ''' </summary>
    Public Sub UpdateProgressBar(ByVal amount As Double, ByVal maximum As Double)
        ' A total of -1 means the server sent no length: the bar then follows the bytes received.
        If maximum < 0 Then maximum = amount
        ' Maximum is set before Value, so a growing Value never exceeds an old Maximum.
        ProgressBarFlvDownload.Maximum = maximum
        ProgressBarFlvDownload.Value = amount
        ' Nothing received yet gives no time estimate.
        If amount = 0 Then Exit Sub

        ' Estimated seconds remaining
        Dim secondsRemaining As Integer = CInt((Date.Now - DownloadStartTime).TotalSeconds / ProgressBarFlvDownload.Value * (ProgressBarFlvDownload.Maximum - ProgressBarFlvDownload.Value))

        ' Time span and text
        Dim timeRemainingSpan As TimeSpan = New TimeSpan(0, 0, secondsRemaining)

        ' Zero parts are left out, so 3,725 seconds reads '1 hr 2 min 5 sec' and 120 seconds reads
        ' '2 min '; zero seconds gives an empty time.
        Dim timeRemaining As String = ""
        ' Get a time remaining
        If timeRemainingSpan.Hours > 0 Then
            timeRemaining = timeRemainingSpan.Hours & " hr "
        End If
        If timeRemainingSpan.Minutes > 0 Then
            timeRemaining &= timeRemainingSpan.Minutes & " min "
        End If
        If timeRemainingSpan.Seconds > 0 Then
            timeRemaining &= timeRemainingSpan.Seconds & " sec"
        End If

        'Show file downloading information
        lblDownloadStatus.Text = "Time remaining: " & timeRemaining & " (" & Format(amount / maximum, "0%") & " complete)"
    End Sub
#End Region


#Region "Links"
    ''' <summary>
    ''' Keeps the download button disabled while the address box is empty.
    ''' </summary>
    Private Sub txtFLVurl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles txtFLVurl.TextChanged
        btnDownloadFLV.Enabled = txtFLVurl.Text.Length > 0
    End Sub

    ''' <summary>
    ''' Each of these links opens its page in the default browser through the shell.
    ''' </summary>
    Private Sub LinkShareware_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkShareware.LinkClicked
        System.Diagnostics.Process.Start("Http://www.BribeBex.example/SharewareSites.aspx")
    End Sub

    Private Sub LinkRetailSoftware_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkRetailSoftware.LinkClicked
        System.Diagnostics.Process.Start("Http://www.BribeBex.example/RetailSoftware.htm")
    End Sub

    Private Sub LinkWebSiteDirectory_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkWebSiteDirectory.LinkClicked
        System.Diagnostics.Process.Start("Http://www.BribeBex.example/Child-FriendlyWebSites.aspx")
    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        System.Diagnostics.Process.Start("Http://www.BribeBex.example/Child-FriendlyImages.aspx")
    End Sub

    Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        System.Diagnostics.Process.Start("Http://www.BribeBex.example/Child-FriendlyMusic.aspx")
    End Sub

#End Region


    ''' <summary>
    ''' Click fires after the check box has toggled, so Checked already holds the new state. Ticking
    ''' asks for confirmation and a No answer unticks the box again, while unticking needs no
    ''' confirmation. Setting Checked in code does not raise Click again.
    ''' </summary>
    Private Sub chkTouchScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTouchScreen.Click
        If chkTouchScreen.Checked = True Then
            If MsgBox("This option will hide the mouse cursor in the Backyard.  Only choose this feature if you have a touch screen monitor." & vbNewLine & vbNewLine & _
                    "Do you have a touch screen monitor?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Do You Have a Touch Screen Monitor?") = MsgBoxResult.Yes Then
                chkTouchScreen.Checked = True
            Else
                chkTouchScreen.Checked = False
            End If
        End If
    End Sub


    ''' <summary>
    ''' Waits for the connection check thread to finish before trusting MyApp.IsConnected, calling
    ''' DoEvents in the loop so the form keeps processing messages.
    ''' </summary>
    Private Sub btnCheckForUpdates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckForUpdates.Click
        GoHourGlass(True)

        'First see if we are connected
        Do While threadCheckConnection.IsAlive
            Application.DoEvents()
        Loop

        If MyApp.IsConnected = True Then
            Dim currVersion As String = ""
            Try
                Dim updateService As New com.bribebex.www.BELNEFEN()
                ' Concatenating with an empty string turns a Nothing result into an empty string.
                ' New Version then throws on it or on any badly formed text, and the outer Catch
                ' reports that as a connection failure.
                currVersion = updateService.GetCurrentVersion(1) & ""

                'Compare the most current SELRIVEL version with the version we are running now, part by part
                If My.Application.Info.Version < New Version(currVersion) Then
                    MsgBox("A newer version is available (Version " & currVersion & ").  To update your software, please visit www.BribeBex.example/Support.aspx", MsgBoxStyle.Information, "Update Available")
                    Try
                        ' A failure to launch the browser is ignored, since the message box has
                        ' already given the address.
                        System.Diagnostics.Process.Start("www.BribeBex.example/Support.aspx") 'Launch url
                    Catch ex As Exception
                    End Try

                Else
                    MsgBox("You have the latest version of Fernbrook PC (Version " & Application.ProductVersion & ").", MsgBoxStyle.Information, "No Updates Available")
                End If

            Catch ex As Exception
                MsgBox("We are currently unable to connect to the Fernbrook Labs web site.  Please try again later.", MsgBoxStyle.Exclamation, "Unable To Check For Updates")
            End Try
        Else
            MsgBox("This feature requires an Internet connection", MsgBoxStyle.Exclamation, "No Internet Connection")
        End If

        GoHourGlass(False)
    End Sub

    ''' <summary>
    ''' Entering a non-media page hides the loading picture that a media tab may have left showing
    ''' while its worker runs; the About, Games and Options tabs do the same.
    ''' </summary>
    Private Sub chkTouchScreen_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTouchScreen.Enter
        picLoading.Visible = False
    End Sub

    Private Sub TabPageAbout_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageAbout.Enter
        picLoading.Visible = False
    End Sub

    Private Sub TabPageGames_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageGames.Enter
        picLoading.Visible = False
    End Sub

    Private Sub TabPageOptions_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageOptions.Enter
        picLoading.Visible = False
    End Sub


    ''' <summary>
    ''' Fills the photo tree the first time the tab is entered. If the worker is already loading,
    ''' only the loading picture is shown; if saved folder XML exists, the panel is disabled and the
    ''' worker loads it in the background; otherwise the tree is built at once from the file system.
    ''' The music and video handlers below follow the same steps.
    ''' </summary>
    Private Sub TabPagePhotos_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPagePhotos.Enter
        If treePhotoFolders.Nodes.Count = 0 Then
            If Photos_BackgroundWorker.IsBusy Then
                picLoading.Visible = True
            Else
                'Load from XML doc if one exists already
                'otherwise load data from IO subfolders
                If IO.File.Exists(MyApp.AppDirectory & "\Interactive\PhotoFolders.xml") Then
                    ' Disabling the panel keeps the user from working with the photo settings
                    ' while the worker fills the tree.
                    pnlPhotos.Enabled = False
                    picLoading.Visible = True
                    Photos_BackgroundWorker.RunWorkerAsync()
                Else
                    picLoading.Visible = False
                    LoadFoldersFromFS(treePhotoFolders, MusicType.Pictures)
                End If
            End If
        Else
            picLoading.Visible = False
        End If
    End Sub

    Private Sub TabPageMusic_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageMusic.Enter
        If treeMusicFolders.Nodes.Count = 0 Then
            If Music_BackgroundWorker.IsBusy Then
                picLoading.Visible = True
            Else
                'Load from XML doc if one exists already
                'otherwise load data from IO subfolders

                If IO.File.Exists(MyApp.AppDirectory & "\Interactive\MusicFolders.xml") Then
                    pnlMusic.Enabled = False
                    picLoading.Visible = True
                    Music_BackgroundWorker.RunWorkerAsync()
                Else
                    picLoading.Visible = False
                    LoadFoldersFromFS(treeMusicFolders, MusicType.Music)
                End If
            End If
        Else
            picLoading.Visible = False
        End If
    End Sub

    Private Sub TabPageVideo_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageVideo.Enter
        If treeVideoFolders.Nodes.Count = 0 Then
            If Videos_BackgroundWorker.IsBusy Then
                picLoading.Visible = True
            Else
                'Load from XML doc if one exists already
                'otherwise load data from IO subfolders
                If IO.File.Exists(MyApp.AppDirectory & "\Interactive\VideoFolders.xml") Then
                    pnlVideos.Enabled = False
                    picLoading.Visible = True
                    Videos_BackgroundWorker.RunWorkerAsync()
                Else
                    picLoading.Visible = False
                    LoadFoldersFromFS(treeVideoFolders, MusicType.Videos)
                End If
            End If
        Else
            picLoading.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Runs on a worker thread, so it fills TempPhotosTreeForThread rather than treePhotoFolders,
    ''' because Windows Forms controls may be touched only from the thread that created them.
    ''' </summary>
    Private Sub Photos_BackgroundWorker_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Photos_BackgroundWorker.DoWork
        RefreshFolders(MyApp.AppDirectory & "\Interactive\PhotoFolders.xml", MusicType.Pictures, TempPhotosTreeForThread)
    End Sub

    ''' <summary>
    ''' Same as the photo worker, filling TempMusicTreeForThread from the saved music folder XML.
    ''' </summary>
    Private Sub Music_BackgroundWorker_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Music_BackgroundWorker.DoWork
        RefreshFolders(MyApp.AppDirectory & "\Interactive\MusicFolders.xml", MusicType.Music, TempMusicTreeForThread)
    End Sub

End Class
