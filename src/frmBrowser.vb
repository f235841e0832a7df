' Lets the user load a web page and save it as a site entry with an icon, made from a .PB_URL file
' plus icon and PNG files in the SitesAllowed folder. NavToSite starts a load, and
' DocumentCompleted then runs once per new URL: it fills the title, enables the option groups,
' tries the site's favicon.ico and screenshots the browser into the bmp fields at several sizes.
' An optional crop mode lays a square over the grab that the mouse moves and resizes, and
' capturing it rebuilds the bmp fields from that square. The Scrn, Fav and Stnd radios and the
' trackbar choose what the preview shows and what CreatePB_URL writes when Add is clicked.
Imports System.IO
Imports System.Drawing.Imaging
Imports SELRIVEL.modGeneral

Public Class frmBrowser

    ' Construct a Bitmap object to use as an icon and save the icon as a file.
    Dim bmp32x32 As Bitmap
    Dim bmp48x48 As Bitmap
    Dim bmp64x64 As Bitmap
    Dim bmp96x96 As Bitmap
    Dim bmp256x256 As Bitmap
    ''' <summary>
    ''' Only GetFavicon assigns this, and a failed download leaves whatever it held before.
    ''' </summary>
    Dim Fav32x32 As Bitmap
    ''' <summary>
    ''' URL of the last page that DocumentCompleted set up. If a page raises DocumentCompleted more
    ''' than once, it is set up only once.
    ''' </summary>
    Private curURL As String = ""

    'Cropping variables
    Private Enum EdgeType
        Interior
        Exterior
        TopLeft
        Top
        TopRight
        Right
        BottomRight
        Bottom
        BottomLeft
        Left
    End Enum
    ''' <summary>
    ''' Hit-test result from SetModeAndCursor. A new Mode starts as Exterior with the default
    ''' cursor.
    ''' </summary>
    Private Class Mode
        Public Edge As EdgeType = EdgeType.Exterior
        Public SizingCursor As Cursor = Cursors.Default
    End Class
    ''' <summary>
    ''' Last pointer position in screen coordinates during a drag. Each MouseMove applies the
    ''' difference from it and then stores the new position.
    ''' </summary>
    Private lastX, lastY As Integer
    ''' <summary>
    ''' Cursor clip in effect before a drag, put back on MouseUp.
    ''' </summary>
    Private prevClip As Rectangle
    ''' <summary>
    ''' Crop square in pboxScreenGrab client coordinates. The Adjust methods add the same delta to
    ''' width and height, so it stays square apart from their boundary clamps.
    ''' </summary>
    Private CropBox As Rectangle
    Private adjusting As Boolean = False
    ''' <summary>
    ''' True while the crop panel is open. Every pboxScreenGrab mouse and paint handler exits at
    ''' once while it is False.
    ''' </summary>
    Private Cropping As Boolean = False
    ''' <summary>
    ''' Hit-test from the last button-less MouseMove, which MouseDown and a left-button MouseMove
    ''' use to pick the drag action. It is Nothing until SetCropBox first runs, and the handlers
    ''' that read it exit while Cropping is False.
    ''' </summary>
    Private CurMode As Mode

    Private Sub frmBrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Initialize
        WebBrowser1.DocumentText = ""
        ' Left empty so that the DocumentCompleted raised by the blank DocumentText above fails
        ' the length check there.
        txtAddress.Text = ""
        tboxSiteName.Text = ""
        btnAddSite.Enabled = False
        ProgressBar1.Visible = False
        grpTitle.Enabled = False
        grpOptions.Enabled = False
        grpIcons.Enabled = False

        'Initialize the Cropping
        pboxScreenGrab.Visible = False
        picPreviewIcon.Image = Nothing
        pnlCaptureThumbnail.Visible = False

        'Initialize the Favicon/Thumbnail trackbar
        TrackBar.Value = 4

        'Initialize memory
        bmp32x32 = Nothing
        bmp48x48 = Nothing
        bmp64x64 = Nothing
        bmp96x96 = Nothing
        bmp256x256 = Nothing
    End Sub
    ''' <summary>
    ''' The browser fills the space left of pnlOptions and above btnAddSite, with a 7-pixel gap and
    ''' a right margin equal to its left one. The progress bar takes the address box's place, and
    ''' the screen grab covers the browser exactly, so the crop overlay sits over the captured area.
    ''' </summary>
    Private Sub frmBrowser_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        WebBrowser1.Height = btnAddSite.Top - 7 - WebBrowser1.Top
        WebBrowser1.Width = pnlOptions.Left - WebBrowser1.Left * 2
        btnGo.Left = WebBrowser1.Right - btnGo.Width
        txtAddress.Width = btnGo.Left - txtAddress.Left - 10
        ProgressBar1.Location = txtAddress.Location
        ProgressBar1.Size = txtAddress.Size
        pboxScreenGrab.Location = WebBrowser1.Location
        pboxScreenGrab.Size = WebBrowser1.Size
    End Sub

    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        NavToSite()
    End Sub
    Private Sub btnAddSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddSite.Click
        ' The title becomes the base of the saved file names. A blank or spaces-only title stops
        ' here and leaves the form open.
        If Trim(tboxSiteName.Text).Length = 0 Then
            MsgBox("Please give this site a title.", MsgBoxStyle.Exclamation, "Site Name Missing")
            Exit Sub
        End If
        CreatePB_URL()
        Me.Close()
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub WebBrowser1_NewWindow(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles WebBrowser1.NewWindow
        ' Cancelling keeps links that would open a new window from leaving this form.
        e.Cancel = True
    End Sub
    Private Sub WebBrowser1_ProgressChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserProgressChangedEventArgs) Handles WebBrowser1.ProgressChanged
        ' Maximum is set before Value so Value is not checked against the old range.
        ' CurrentProgress is -1 when the download ends, and may pass a MaximumProgress of 0.
        ProgressBar1.Maximum = CInt(Math.Max(e.MaximumProgress, 0))
        ' For example, CurrentProgress 150 against MaximumProgress 100 shows 100, and
        ' CurrentProgress -1 shows 0.
        ProgressBar1.Value = CInt(Math.Min(Math.Max(e.CurrentProgress, 0), ProgressBar1.Maximum))
    End Sub
    ''' <summary>
    ''' The ReadyState check skips completions raised while the top document is still loading. The
    ''' curURL check keeps a repeat completion of the same URL from downloading the favicon and
    ''' taking the screenshot again.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        If txtAddress.Text.Length > 0 And WebBrowser1.ReadyState = WebBrowserReadyState.Complete Then
            If Not WebBrowser1.Url.ToString = curURL Then
                ProgressBar1.Visible = False
                tboxSiteName.Text = WebBrowser1.DocumentTitle
                curURL = WebBrowser1.Url.ToString
                grpTitle.Enabled = True
                grpOptions.Enabled = True
                grpIcons.Enabled = True
                ' A page with no HTML text cannot be added.
                btnAddSite.Enabled = WebBrowser1.DocumentText.Length > 0
                ' GetFavicon may set the trackbar to 1 and preview the favicon. The reset to 4
                ' below then overrides that, so the preview after loading is the 96-pixel size.
                GetFavicon()
                GrabScreenShot()

                ''Initialize the Favicon/Thumbnail trackbar
                TrackBar.Value = 4 '4 = 96x96
                ' When radioScrn is checked, this shows the bmp96x96 that GrabScreenShot has just
                ' built.
                RefreshPreviewIcon(TrackBar.Value)
            End If
        End If
    End Sub

    Private Sub txtAddress_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAddress.KeyPress
        ' Enter in the address box navigates, the same as Go.
        If e.KeyChar = ControlChars.Cr Then NavToSite()
    End Sub
    Private Sub txtAddress_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddress.TextChanged
        ' After any edit, Add is re-enabled only by DocumentCompleted for a URL different from
        ' curURL, or by the two thumbnail buttons.
        btnAddSite.Enabled = False
    End Sub

    Private Sub radioScrn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioScrn.CheckedChanged
        ' RefreshPreviewIcon picks its image from whichever radio is checked when it runs.
        If radioScrn.Checked = True Then
            RefreshPreviewIcon(TrackBar.Value)
        End If
    End Sub
    Private Sub radioStnd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioStnd.CheckedChanged
        RefreshPreviewIcon(TrackBar.Value)
    End Sub
    Private Sub radioFav_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioFav.CheckedChanged
        RefreshPreviewIcon(TrackBar.Value)
    End Sub

    ''' <summary>
    ''' Leaves crop mode and restores the controls that LinkCaptureThumbnail_LinkClicked disabled.
    ''' The link already ran GrabScreenShot, so after cancelling, the icons are the ones scaled from
    ''' the whole grab.
    ''' </summary>
    Private Sub btnCancelThumbnail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelThumbnail.Click
        Cropping = False
        pboxScreenGrab.Visible = False
        Me.BackColor = Color.DarkGray
        pnlCaptureThumbnail.Visible = False
        LinkCaptureThumbnail.Enabled = True
        grpTitle.Enabled = True
        grpOptions.Enabled = True
        grpIcons.Enabled = True
        btnCancel.Enabled = True
        btnAddSite.Enabled = True
    End Sub

    ''' <summary>
    ''' Navigation runs asynchronously, and results arrive through ProgressChanged and
    ''' DocumentCompleted. The screenshot option is selected and the favicon option disabled until
    ''' GetFavicon decodes an icon for the new page.
    ''' </summary>
    Private Sub NavToSite()
        WebBrowser1.Focus()
        WebBrowser1.Navigate(txtAddress.Text)
        ProgressBar1.Visible = True
        radioScrn.Checked = True
        radioFav.Enabled = False
    End Sub
    ''' <summary>
    ''' Tries only the path /favicon.ico at the site root given by modShortcuts.GetRootURL, not any
    ''' icon the page itself links. The file is downloaded to a temp file and decoded from there.
    ''' </summary>
    Private Sub GetFavicon()
        'Start the file download.
        Dim LocalFile As String
        ' The loaded document's URL is used, so a page reached after a redirect or a clicked link
        ' is the one probed.
        Dim siteURL As String = WebBrowser1.Document.Url.ToString
        Dim rootURL As String = modShortcuts.GetRootURL(siteURL)
        Dim icoURL As String = rootURL & "/favicon.ico"
        LocalFile = IO.Path.GetTempFileName()

        'Grab the favicon
        If DownloadFile(icoURL, LocalFile) Then
            'Get the Favicon ico file
            Fav32x32 = modShortcuts.ImageFromIco(LocalFile, 0)
            ' Only a decoded image enables the favicon option. It previews at trackbar position 1,
            ' which is 32 pixels.
            If Not Fav32x32 Is Nothing Then
                radioFav.Enabled = True
                TrackBar.Value = 1
                RefreshPreviewIcon(TrackBar.Value)
            End If
        End If
        'Delete the local file download, or the empty file a failed one leaves
        File.Delete(LocalFile)
    End Sub

    ''' <summary>
    ''' Writes the site entry for the URL actually loaded, which can differ from the typed text.
    ''' With Fav checked, the favicon is downloaded straight to the .ico. With Scrn checked, PNGs
    ''' and an .ico from bmp32x32 are written. With Stnd checked, no icon file is written.
    ''' </summary>
    Private Sub CreatePB_URL()
        'From the URL entered in the textbox, we will create a .PB_URL file and a .ico file in the SitesAllowed Folder
        Dim rootURL, icoFile As String
        Dim RootDir, icoURL As String
        Dim sSiteName As String = tboxSiteName.Text
        Dim siteURL As String

        siteURL = WebBrowser1.Document.Url.ToString
        RootDir = MyApp.AppDirectory & "\SitesAllowed"
        'Create the PB_URL file; the name loses the characters that are not allowed in a file name
        sSiteName = CreatePB_URLFile(sSiteName, siteURL, chkBlockPopUps.Checked, chkBlockDomainChange.Checked)

        'Create the site icon
        rootURL = modShortcuts.GetRootURL(siteURL)
        icoURL = rootURL & "/favicon.ico"
        ' The .ico uses the site name that CreatePB_URLFile returned, so it matches the .PB_URL
        ' file's name.
        icoFile = RootDir & "\" & sSiteName & ".ico"
        ' Deleting first means a Stnd save leaves no icon from an earlier save of the same name.
        If File.Exists(icoFile) Then File.Delete(icoFile)
        If radioFav.Checked Then
            DownloadFile(icoURL, icoFile)
        ElseIf radioScrn.Checked Then
            ' SaveImage2Ico disposes the bitmap it is given, so the PNGs, which also read
            ' bmp32x32, must be written first.
            SaveImage2PNGs(sSiteName)
            SaveImage2Ico(bmp32x32, icoFile)
        End If
    End Sub

    ''' <summary>
    ''' Writes basefilename plus 32.png, 48.png and 256.png into SitesAllowed, replacing existing
    ''' files. In Scrn mode it uses the stored bmp fields. In Fav mode it scales Fav32x32 to each
    ''' size on the spot.
    ''' </summary>
    Private Sub SaveImage2PNGs(ByVal basefilename As String)
        'Create up to three images for the Site Icon in the SitesAllowed folder
        Dim img As Image
        Dim FilePath As String = ""
        Dim folderPath As String = MyApp.AppDirectory & "\SitesAllowed\"
        Dim i As Integer

        If radioScrn.Checked Then
            For i = 1 To 3
                Select Case i
                    Case 1
                        img = bmp32x32
                        FilePath = folderPath & basefilename & "32.png"
                    Case 2
                        img = bmp48x48
                        FilePath = folderPath & basefilename & "48.png"
                    Case 3
                        img = bmp256x256
                        FilePath = folderPath & basefilename & "256.png"
                    Case Else
                        img = bmp256x256
                        FilePath = folderPath & basefilename & "256.png"
                End Select
                ' A size not built yet, such as before any screenshot, is skipped without writing
                ' a file.
                If Not IsNothing(img) Then
                    If File.Exists(FilePath) Then File.Delete(FilePath)
                    img.Save(FilePath, ImageFormat.Png)
                End If
            Next i
        ElseIf radioFav.Checked Then
            For i = 1 To 4
                Select Case i
                    Case 1
                        'Shrink the image
                        img = modGeneral.ShrinkBitmap(Fav32x32, 32, 32, True)
                        FilePath = folderPath & basefilename & "32.png"
                    Case 2
                        'Shrink the image
                        img = modGeneral.ShrinkBitmap(Fav32x32, 48, 48, True)
                        FilePath = folderPath & basefilename & "48.png"
                    Case 3
                        'Shrink the image
                        img = modGeneral.ShrinkBitmap(Fav32x32, 256, 256, True)
                        FilePath = folderPath & basefilename & "256.png"
                    Case Else
                        'Shrink the image
                        img = modGeneral.ShrinkBitmap(Fav32x32, 256, 256, True)
                        FilePath = folderPath & basefilename & "256.png"
                End Select
                If Not IsNothing(img) Then
                    If File.Exists(FilePath) Then File.Delete(FilePath)
                    img.Save(FilePath, ImageFormat.Png)
                End If
            Next i
        End If
    End Sub
    ''' <summary>
    ''' Picks the image format from the file's extension and falls back to Bmp. CreatePB_URL passes
    ''' a .ico path, which matches none of the listed endings, so it is saved with ImageFormat.Bmp.
    ''' The method takes ownership of favbmp and disposes it at the end, so callers must not use it
    ''' afterwards.
    ''' </summary>
    Private Sub SaveImage2Ico(ByVal favbmp As Bitmap, ByVal sFile As String)
        'Saves the PictureBox Image to a .ico file in the application folder
        Dim format As ImageFormat
        Dim g As Graphics = Graphics.FromImage(favbmp)
        Dim sLowerFile As String

        ' Lower-casing makes the match case-insensitive; for example, X.PNG is saved as PNG.
        sLowerFile = sFile.ToLower()
        If sLowerFile.EndsWith(".emf") Then
            format = ImageFormat.Emf
        ElseIf sLowerFile.EndsWith(".exif") Then
            format = ImageFormat.Exif
        ElseIf sLowerFile.EndsWith(".gif") Then
            format = ImageFormat.Gif
        ElseIf sLowerFile.EndsWith(".jpg") OrElse sLowerFile.EndsWith(".jpeg") Then
            format = ImageFormat.Jpeg
        ElseIf sLowerFile.EndsWith(".png") Then
            format = ImageFormat.Png
        ElseIf sLowerFile.EndsWith(".tiff") OrElse sLowerFile.EndsWith(".tif") Then
            format = ImageFormat.Tiff
        ElseIf sLowerFile.EndsWith(".wmf") Then
            format = ImageFormat.Wmf
        Else
            format = ImageFormat.Bmp
        End If

        favbmp.Save(sFile, format)

        'dispose of objects
        g.Dispose()
        favbmp.Dispose()
    End Sub

    ''' <summary>
    ''' dx is positive when the pointer moves left. For example, lastX 100 and p.X 90 give dx 10, so
    ''' X drops by 10 and width and height grow by 10 while the top stays fixed. If X goes below 0,
    ''' it is pinned to 0 and the height change is undone. If the bottom passes the picture, the
    ''' height is cut to fit and the width change is undone.
    ''' </summary>
    Private Sub AdjustLeft(ByVal p As Point)
        Dim dx As Integer = lastX - p.X
        CropBox.X -= dx
        CropBox.Width += dx
        CropBox.Height += dx
        'Validation (keep it within boundaries)
        If CropBox.X < 0 Then
            CropBox.X = 0
            CropBox.Height -= dx
        End If
        If CropBox.Bottom > pboxScreenGrab.ClientRectangle.Bottom Then
            CropBox.Height = pboxScreenGrab.ClientRectangle.Height - CropBox.Top + 1
            CropBox.Width -= dx
        End If
    End Sub
    ''' <summary>
    ''' The vertical counterpart of AdjustLeft: dy is positive when the pointer moves up, and both
    ''' sides grow by dy while the left edge stays fixed. If the right edge passes the picture, the
    ''' width is cut to fit, and the height and top are put back.
    ''' </summary>
    Private Sub AdjustTop(ByVal p As Point)
        Dim dy As Integer = lastY - p.Y
        CropBox.Y -= dy
        CropBox.Height += dy
        CropBox.Width += dy

        'Validation (keep it within boundaries)
        If CropBox.Y < 0 Then
            CropBox.Y = 0
            CropBox.Width -= dy
        End If
        If CropBox.Right > pboxScreenGrab.ClientRectangle.Right Then
            'Too wide; adjust size and location
            CropBox.Width = pboxScreenGrab.ClientRectangle.Right - CropBox.Left + 1
            CropBox.Height -= dy
            CropBox.Y += dy
        End If
    End Sub
    ''' <summary>
    ''' dx is positive when the pointer moves left, which shrinks the box. For example, lastX 200
    ''' and p.X 210 give dx -10, so width and height grow by 10 with the left and top edges fixed.
    ''' Only one overflow is corrected: the right edge first, otherwise the bottom.
    ''' </summary>
    Private Sub AdjustRight(ByVal p As Point)
        Dim dx As Integer = lastX - p.X
        CropBox.Width -= dx
        CropBox.Height -= dx
        'Validation (keep it within boundaries)
        If CropBox.X <= 0 Then
            CropBox.X = 0
        End If
        If CropBox.Right > pboxScreenGrab.ClientRectangle.Right Then
            CropBox.Width = pboxScreenGrab.ClientRectangle.Right - CropBox.Left + 1
            CropBox.Height += dx
        ElseIf CropBox.Bottom > pboxScreenGrab.ClientRectangle.Bottom Then
            CropBox.Height = pboxScreenGrab.ClientRectangle.Height - CropBox.Top + 1
            CropBox.Width += dx
        End If
    End Sub
    ''' <summary>
    ''' dy is positive when the pointer moves up, which shrinks the box. Moving down 5 grows both
    ''' sides by 5. The bottom and right overflows are each checked and corrected in turn.
    ''' </summary>
    Private Sub AdjustBottom(ByVal p As Point)
        Dim dy As Integer = lastY - p.Y
        CropBox.Height -= dy
        CropBox.Width -= dy
        'Validation (keep it within boundaries)
        If CropBox.Y <= 0 Then
            CropBox.Y = 0
        End If
        If CropBox.Bottom > pboxScreenGrab.ClientRectangle.Bottom Then
            CropBox.Height = pboxScreenGrab.ClientRectangle.Height - CropBox.Top + 1
            CropBox.Width += dy
        End If
        If CropBox.Right > pboxScreenGrab.ClientRectangle.Right Then
            CropBox.Width = pboxScreenGrab.ClientRectangle.Right - CropBox.Left + 1
            CropBox.Height += dy
        End If
    End Sub
    ''' <summary>
    ''' Hit-tests the pointer against CropBox with a 3-pixel band around each edge. Contains is
    ''' checked first, so any point just inside an edge counts as Interior; edges are grabbed from
    ''' the band outside or on the right and bottom lines. For a box at (10,10) sized 50x50, (8,9)
    ''' gives TopLeft, (35,62) gives Bottom, and (70,30) leaves Exterior with the default cursor.
    ''' </summary>
    Private Function SetModeAndCursor(ByVal X As Integer, ByVal Y As Integer) As Mode
        Dim result As New Mode()
        Dim nearTop, nearBottom, nearLeft, nearRight, nearV, nearH As Boolean
        Static Threshold As Integer = 3 '3 pixels
        nearTop = Math.Abs(Y - CropBox.Top) <= Threshold
        nearBottom = Math.Abs(Y - CropBox.Bottom) <= Threshold
        nearLeft = Math.Abs(X - CropBox.Left) <= Threshold
        nearRight = Math.Abs(X - CropBox.Right) <= Threshold
        nearV = X >= CropBox.Left AndAlso X <= CropBox.Right
        nearH = Y >= CropBox.Top AndAlso Y <= CropBox.Bottom
        If CropBox.Contains(X, Y) Then

            result.SizingCursor = Cursors.SizeAll
            result.Edge = EdgeType.Interior
        ElseIf nearLeft AndAlso nearTop OrElse nearRight AndAlso nearBottom Then
            result.SizingCursor = Cursors.SizeNWSE
            result.Edge = CType(IIf(nearTop, EdgeType.TopLeft, EdgeType.BottomRight), EdgeType)
        ElseIf nearTop AndAlso nearRight OrElse nearLeft AndAlso nearBottom Then
            result.SizingCursor = Cursors.SizeNESW
            result.Edge = CType(IIf(nearTop, EdgeType.TopRight, EdgeType.BottomLeft), EdgeType)
        ElseIf nearV AndAlso (nearTop OrElse nearBottom) Then
            result.SizingCursor = Cursors.SizeNS
            result.Edge = CType(IIf(nearTop, EdgeType.Top, EdgeType.Bottom), EdgeType)
        ElseIf nearH AndAlso (nearLeft OrElse nearRight) Then
            result.SizingCursor = Cursors.SizeWE
            result.Edge = CType(IIf(nearLeft, EdgeType.Left, EdgeType.Right), EdgeType)
        Else
            result.SizingCursor = Cursors.Default
        End If
        Return result
    End Function
    ''' <summary>
    ''' Returns the same area with non-negative sides. For example, X 50 with Width -20 becomes X 30
    ''' with Width 20.
    ''' </summary>
    Private Function NormalizeRectangle(ByVal R As Rectangle) As Rectangle
        Return New Rectangle() With {.X = Math.Min(R.Left, R.Right), .Y = Math.Min(R.Top, R.Bottom), .Width = Math.Abs(R.Width), .Height = Math.Abs(R.Height)}
    End Function

    ''' <summary>
    ''' Starts a drag when the left button goes down over the box or near an edge, using the mode
    ''' from the last hover. The pointer is moved onto the grabbed edge or corner so that lastX and
    ''' lastY, which are screen values, start at the edge itself and later deltas move that edge
    ''' exactly with the pointer.
    ''' </summary>
    Private Sub pboxScreenGrab_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pboxScreenGrab.MouseDown
        If Not Cropping Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso CurMode.Edge <> EdgeType.Exterior Then
            Dim mousePos As Point
            If CurMode.Edge = EdgeType.Interior Then
                mousePos = pboxScreenGrab.PointToScreen(New Point(e.X, e.Y))
            Else
                Select Case CurMode.Edge
                    Case EdgeType.Left
                        mousePos = pboxScreenGrab.PointToScreen(New Point(CropBox.Left, e.Y))
                    Case EdgeType.Top
                        mousePos = pboxScreenGrab.PointToScreen(New Point(e.X, CropBox.Top))
                    Case EdgeType.Right
                        mousePos = pboxScreenGrab.PointToScreen(New Point(CropBox.Right, e.Y))
                    Case EdgeType.Bottom
                        mousePos = pboxScreenGrab.PointToScreen(New Point(e.X, CropBox.Bottom))
                    Case EdgeType.TopLeft
                        mousePos = pboxScreenGrab.PointToScreen(New Point(CropBox.Left, CropBox.Top))
                    Case EdgeType.TopRight
                        mousePos = pboxScreenGrab.PointToScreen(New Point(CropBox.Right, CropBox.Top))
                    Case EdgeType.BottomLeft
                        mousePos = pboxScreenGrab.PointToScreen(New Point(CropBox.Left, CropBox.Bottom))
                    Case EdgeType.BottomRight
                        mousePos = pboxScreenGrab.PointToScreen(New Point(CropBox.Right, CropBox.Bottom))
                End Select
            End If
            Cursor.Position = mousePos
            lastX = mousePos.X
            lastY = mousePos.Y
            ' The dashed frame drawn at the end is reversible: drawing the same rectangle again
            ' erases it, which MouseMove and MouseUp rely on.
            adjusting = True
            'Pre-drag refresh
            pboxScreenGrab.Refresh()

            'Starting a drag. Disable the cursor and confine it to the PictureBox.
            Cursor.Hide()
            prevClip = Cursor.Clip
            ' A screen rectangle one pixel inside the picture box keeps the pointer over the grab
            ' for the whole drag.
            Cursor.Clip = pboxScreenGrab.RectangleToScreen(New Rectangle(0, 0, pboxScreenGrab.Width - 1, pboxScreenGrab.Height - 1))
            'Invalidate the cached Cursor location
            Application.DoEvents()
            'Draw the cropping rectangle
            ControlPaint.DrawReversibleFrame(pboxScreenGrab.RectangleToScreen(CropBox), Color.White, FrameStyle.Dashed)
        End If
    End Sub
    ''' <summary>
    ''' With no button pressed, it only updates the hit-test and cursor. With the left button held,
    ''' it erases the old frame using CropBox before the change, applies the delta from lastX and
    ''' lastY, draws the new frame and stores the position.
    ''' </summary>
    Private Sub pboxScreenGrab_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pboxScreenGrab.MouseMove
        Dim p As Point
        If Not Cropping Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.None Then
            CurMode = SetModeAndCursor(e.X, e.Y)
            pboxScreenGrab.Cursor = CurMode.SizingCursor
        ElseIf e.Button = Windows.Forms.MouseButtons.Left AndAlso CurMode.Edge <> EdgeType.Exterior Then
            ControlPaint.DrawReversibleFrame(pboxScreenGrab.RectangleToScreen(CropBox), Color.White, FrameStyle.Dashed)
            ' Converted to screen coordinates because lastX and lastY were stored as screen
            ' values.
            p = pboxScreenGrab.PointToScreen(New Point(e.X, e.Y))
            Select Case CurMode.Edge
                Case EdgeType.Interior
                    ' A move keeps the size; for example, lastX 300 and p.X 310 shift the box 10
                    ' to the right.
                    CropBox.Location = New Point(CropBox.X - (lastX - p.X), CropBox.Y - (lastY - p.Y))
                    'Validation (keep it within boundaries)
                    If CropBox.X < 0 Then CropBox.X = 0
                    If CropBox.Y < 0 Then CropBox.Y = 0
                    ' Overflow on the right or bottom slides the box back rather than shrinking
                    ' it.
                    If CropBox.Right > pboxScreenGrab.ClientRectangle.Right Then CropBox.X = pboxScreenGrab.ClientRectangle.Right - CropBox.Width
                    If CropBox.Bottom > pboxScreenGrab.ClientRectangle.Bottom Then CropBox.Y = pboxScreenGrab.ClientRectangle.Bottom - CropBox.Height
                Case EdgeType.Left
                    AdjustLeft(p)
                Case EdgeType.Right
                    AdjustRight(p)
                Case EdgeType.Top
                    AdjustTop(p)
                Case EdgeType.Bottom
                    AdjustBottom(p)
                ' Each Adjust call also changes the other side, so a corner changes both sides by
                ' dx plus dy. For example, dragging BottomRight 10 right and 5 down gives dx -10
                ' and dy -5, which grows both sides by 15.
                Case EdgeType.TopLeft
                    AdjustLeft(p)
                    AdjustTop(p)
                Case EdgeType.TopRight
                    AdjustRight(p)
                    AdjustTop(p)
                Case EdgeType.BottomLeft
                    AdjustLeft(p)
                    AdjustBottom(p)
                Case EdgeType.BottomRight
                    AdjustRight(p)
                    AdjustBottom(p)
            End Select
            ControlPaint.DrawReversibleFrame(pboxScreenGrab.RectangleToScreen(CropBox), Color.White, FrameStyle.Dashed)
            lastX = p.X
            lastY = p.Y
        End If
    End Sub
    ''' <summary>
    ''' Ends the drag: it restores the cursor and clip, erases the last frame, makes CropBox's sides
    ''' non-negative and repaints so Paint draws the final box.
    ''' </summary>
    Private Sub pboxScreenGrab_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pboxScreenGrab.MouseUp
        If Not Cropping Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso CurMode.Edge <> EdgeType.Exterior Then
            'Restore the cursor after a drag
            Cursor.Show()
            Cursor.Clip = prevClip
            ControlPaint.DrawReversibleFrame(pboxScreenGrab.RectangleToScreen(CropBox), Color.White, FrameStyle.Dashed)
            CropBox = NormalizeRectangle(CropBox)
            adjusting = False
            pboxScreenGrab.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' The border is drawn first. Then the box is excluded from the clip, so the fill with alpha 80
    ''' in the panel's colour shades only the area outside the box.
    ''' </summary>
    Private Sub pboxScreenGrab_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pboxScreenGrab.Paint
        If Not Cropping Then Exit Sub
        Dim p As New Pen(Color.Black, 3)
        e.Graphics.DrawRectangle(p, CropBox)
        e.Graphics.ExcludeClip(CropBox)

        Dim rect As Rectangle
        Dim br As New SolidBrush(Color.FromArgb(80, pnlCaptureThumbnail.BackColor))
        rect = New Rectangle(0, 0, pboxScreenGrab.Width, pboxScreenGrab.Height)
        e.Graphics.FillRectangle(br, rect)
        br.Dispose()
        p.Dispose()
    End Sub

    ''' <summary>
    ''' Enters crop mode with a fresh screenshot covering the browser and the other controls
    ''' disabled. Cropping is set before SetCropBox so that SetCropBox's repaint gets past Paint's
    ''' check and draws the box.
    ''' </summary>
    Private Sub LinkCaptureThumbnail_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCaptureThumbnail.LinkClicked
        If Cropping Then Exit Sub
        radioScrn.Checked = True
        GrabScreenShot()
        grpTitle.Enabled = False
        grpOptions.Enabled = False
        grpIcons.Enabled = False
        Me.BackColor = pnlCaptureThumbnail.BackColor
        pboxScreenGrab.Visible = True
        pnlCaptureThumbnail.Visible = True
        LinkCaptureThumbnail.Enabled = False
        btnCancel.Enabled = False
        btnAddSite.Enabled = False

        'Create a thumbnail using the pboxScreenGrab image
        Cropping = True
        SetCropBox()
    End Sub
    ''' <summary>
    ''' Places the starting crop square in the middle of the screen grab, half as wide as its shorter
    ''' side, and repaints.
    ''' </summary>
    Private Sub SetCropBox()
        ' A 600x400 client area gives Side 200, which places the box at (200,100) with a size of
        ' 200x200.
        Dim Side As Integer = Math.Min(pboxScreenGrab.ClientSize.Width, pboxScreenGrab.ClientSize.Height) \ 2
        CropBox = New Rectangle((pboxScreenGrab.ClientSize.Width - Side) \ 2, (pboxScreenGrab.ClientSize.Height - Side) \ 2, Side, Side)
        ' A new Mode is Exterior, so no drag can start until a MouseMove has hit-tested the
        ' pointer.
        CurMode = New Mode()
        pboxScreenGrab.Refresh()
    End Sub
    Private Sub btnCaptureThumbnail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCaptureThumbnail.Click
        'Finish Cropping an Thumbnail
        Cropping = False
        pboxScreenGrab.Refresh()

        'Crop the thumbnail
        Dim bmpSource As New Bitmap(pboxScreenGrab.Image)
        Dim bmpCrop As New Bitmap(CropBox.Width, CropBox.Height, bmpSource.PixelFormat)
        Dim gCrop As Graphics = Graphics.FromImage(bmpCrop)

        ' Copies the CropBox region of the source to the origin of bmpCrop at the same pixel size.
        gCrop.DrawImage(bmpSource, 0, 0, CropBox, GraphicsUnit.Pixel)
        gCrop.Dispose()
        ' Every size is scaled from the crop, replacing the versions GrabScreenShot scaled from
        ' the whole grab.
        bmp32x32 = modGeneral.ShrinkBitmap(bmpCrop, 32, 32, True)
        bmp48x48 = modGeneral.ShrinkBitmap(bmpCrop, 48, 48, True)
        bmp96x96 = modGeneral.ShrinkBitmap(bmpCrop, 96, 96, True)
        bmp64x64 = modGeneral.ShrinkBitmap(bmpCrop, 64, 64, True)
        bmp256x256 = modGeneral.ShrinkBitmap(bmpCrop, 256, 256, True)

        pboxScreenGrab.Visible = False
        Me.BackColor = Color.DarkGray
        RefreshPreviewIcon(TrackBar.Value)

        pnlCaptureThumbnail.Visible = False
        LinkCaptureThumbnail.Enabled = True
        grpTitle.Enabled = True
        grpOptions.Enabled = True
        grpIcons.Enabled = True
        btnCancel.Enabled = True
        btnAddSite.Enabled = True
    End Sub

    Private Sub TrackBar_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar.Scroll
        RefreshPreviewIcon(TrackBar.Value)
    End Sub
    ''' <summary>
    ''' Trackbar positions 1 to 4 map to 32, 48, 64 and 96 pixels. Scrn shows the stored bitmaps,
    ''' which can be Nothing before a screenshot. Fav scales Fav32x32 on each call. Stnd shows the
    ''' same 32x32 resource at every position. Any other value leaves the preview unchanged.
    ''' </summary>
    Private Sub RefreshPreviewIcon(ByVal Size As Integer)
        If radioScrn.Checked = True Then
            Select Case Size
                Case 1
                    'Show user the existing image Icon
                    picPreviewIcon.Image = bmp32x32
                Case 2
                    'Show user the existing image Icon
                    picPreviewIcon.Image = bmp48x48
                Case 3
                    'Show user the existing image Icon
                    picPreviewIcon.Image = bmp64x64
                Case 4
                    'Show user the existing image Icon
                    picPreviewIcon.Image = bmp96x96
            End Select

        ElseIf radioFav.Checked = True Then
            Select Case Size
                Case 1
                    'Show user the Favorite Icon after grabbing it from the webpage
                    picPreviewIcon.Image = modGeneral.ShrinkBitmap(Fav32x32, 32, 32, True)
                Case 2
                    'Show user the Favorite Icon after grabbing it from the webpage
                    picPreviewIcon.Image = modGeneral.ShrinkBitmap(Fav32x32, 48, 48, True)
                Case 3
                    'Show user the Favorite Icon after grabbing it from the webpage
                    picPreviewIcon.Image = modGeneral.ShrinkBitmap(Fav32x32, 64, 64, True)
                Case 4
                    'Show user the Favorite Icon after grabbing it from the webpage
                    picPreviewIcon.Image = modGeneral.ShrinkBitmap(Fav32x32, 96, 96, True)
            End Select

        Else
            Select Case Size
                Case 1
                    picPreviewIcon.Image = My.Resources.PBBrowser32x32
                Case 2
                    picPreviewIcon.Image = My.Resources.PBBrowser32x32
                Case 3
                    picPreviewIcon.Image = My.Resources.PBBrowser32x32
                Case 4
                    picPreviewIcon.Image = My.Resources.PBBrowser32x32
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The rectangle passed to clsBitBlit.ScreenCapture is the browser control's area in screen
    ''' coordinates. The result becomes pboxScreenGrab.Image and the source of all five icon sizes.
    ''' Scroll bars are switched off for the capture and back on afterwards.
    ''' </summary>
    Private Sub GrabScreenShot()
        'Prepare to capture a full window screenshot.
        'It's critical for an accurate full web page image that the Webbrowser scrollbars
        'are disabled.  Otherwise the webbrowser only captures the visible part of the screen, not the
        'whole page.
        Dim ScreenCapture1 As Bitmap
        With WebBrowser1
            'disable the scroll bars
            .ScrollBarsEnabled = False

            'Screen capture the webbrowser document image
            Dim r As Rectangle = WebBrowser1.RectangleToScreen(New Rectangle(0, 0, .Width, .Height))
            ScreenCapture1 = clsBitBlit.ScreenCapture(r)

            'set the picturebox to display the site image
            pboxScreenGrab.Image = ScreenCapture1

            'Save the thumbnail icons
            bmp32x32 = modGeneral.ShrinkBitmap(pboxScreenGrab.Image, 32, 32, True)
            bmp48x48 = modGeneral.ShrinkBitmap(pboxScreenGrab.Image, 48, 48, True)
            bmp96x96 = modGeneral.ShrinkBitmap(pboxScreenGrab.Image, 96, 96, True)
            bmp64x64 = modGeneral.ShrinkBitmap(pboxScreenGrab.Image, 64, 64, True)
            bmp256x256 = modGeneral.ShrinkBitmap(pboxScreenGrab.Image, 256, 256, True)

            .ScrollBarsEnabled = True
        End With
    End Sub

End Class
