' Builds and runs a full-screen desktop launcher that shows the configured games and websites as
' icons over a tree-house picture and launches them on click. PositionBackyardIcons must run
' before PaintBackgroundImage and the mouse handlers, because it writes the Rect and SkyStyle of
' every item in MyApp.CurrentGames and MyApp.CurrentSites, and those handlers only read them.
' PaintBackgroundImage also sets StreetSignRect, which the hover and click hit tests share. Timer1
' polls Keyboard.CtrlAltPDetected and opens the password dialog, which can lead to exit or
' settings. FlyPlane draws the current kid's first name into the top 70-pixel strip, and
' PaintBackgroundImage can carry that strip over when it repaints.
Imports System.Drawing
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports system.Environment

Public Class frmBackyard
    ''' <summary>
    ''' Hit area of the return sign. PaintBackgroundImage sets it, and MouseMove and MouseClick test
    ''' it. Until the first paint it is an empty rectangle, so Contains is false.
    ''' </summary>
    Dim StreetSignRect As Rectangle
    ''' <summary>
    ''' Set while the street-sign click runs SwitchToWelcomeScreen, so mouse moves pumped by
    ''' DoEvents don't change the cursor.
    ''' </summary>
    Public IgnoreMouseMove As Boolean

    ''' <summary>
    ''' Composes a new bitmap and makes it the form background. It draws the scaled picture, the
    ''' return sign, and for each game and then each site a 72x72 plate, the icon, a circle overlay
    ''' and a label. Items drawn later sit on top. When PaintBelowCloudsOnly is True,
    ''' Me.BackgroundImage must already exist, because its top strip is copied.
    ''' </summary>
    Sub PaintBackgroundImage(ByVal ShowIconsTranslucent As Boolean, ByVal PaintBelowCloudsOnly As Boolean)
        ' Sign is 84x84 at x=8, sitting 100 px above the bottom. With ScreenH=768 it spans y 668
        ' to 752, leaving a 16 px margin.
        StreetSignRect.X = 8
        StreetSignRect.Y = MyApp.ScreenH - 100
        StreetSignRect.Width = 84
        StreetSignRect.Height = 84

        'start with a background image (.png file will be transparent areas)
        Dim bm As New Bitmap(My.Resources.tree_house_2000x1500_256)
        ' Only an exact 2000x1500 screen uses the picture unscaled; every other size goes through
        ' ShrinkImage.
        If MyApp.ScreenW = 2000 And MyApp.ScreenH = 1500 Then
            'we are ok
        Else
            'shrink the background image to the correct size 
            Using Unshrunk As Bitmap = bm
                ' Using disposes the full-size bitmap after the resized result has been assigned
                ' to bm.
                bm = ShrinkImage(Unshrunk, MyApp.ScreenW, MyApp.ScreenH, True)
            End Using
        End If

        Using g As Graphics = Graphics.FromImage(bm)
            g.DrawImage(My.Resources.RETURN_small, StreetSignRect)
            Dim font As New Font("Verdana", 8)
            Dim format = New StringFormat()
            Dim blackBrush = New SolidBrush(Color.Black)
            Dim whiteBrush = New SolidBrush(Color.White)
            ' Label is 76 wide and placed at Rect.X-22, so its centre is Rect.X+16, the centre of
            ' the 32-wide icon. For Rect.X=273 the label spans 251 to 327.
            Dim LabelRect As New RectangleF(0, 0, 76, 40)
            format.Alignment = StringAlignment.Center 'centers the letters on the point
            Dim attr1 As New ImageAttributes
            ' A new ColorMatrix is the identity, and Matrix33 scales alpha. So 0.2 draws every
            ' plate, icon and overlay at 20% opacity, while labels stay opaque.
            Dim matrix As New ColorMatrix
            If ShowIconsTranslucent Then
                matrix.Matrix33 = 0.2
            Else
                matrix.Matrix33 = 1 'full opaque
            End If
            attr1.SetColorMatrix(matrix)
            ' Games are painted before sites, matching the order PositionBackyardIcons uses.
            For Each game As cGames In MyApp.CurrentGames
                If game.SkyStyle Then
                    ' The plate starts 20 px up and left of the 32x32 Rect, so its centre
                    ' (-20+36=+16) matches the icon centre. The mouse handlers use this same 72x72
                    ' square as the hit area.
                    g.DrawImage(My.Resources.SkyBackground, New Rectangle(game.Rect.X - 20, game.Rect.Y - 20, 72, 72), 0, 0, 72, 72, GraphicsUnit.Pixel, attr1)
                    If Not game.Image Is Nothing Then
                        ' The source rectangle is Rect-sized from the image's top-left corner, so
                        ' the icon is drawn 1:1 and a larger image is cropped to its top-left
                        ' 32x32.
                        g.DrawImage(game.Image, game.Rect, 0, 0, game.Rect.Width, game.Rect.Height, GraphicsUnit.Pixel, attr1)
                    Else
                        ' With no image, the plate, overlay and label are still drawn. The gap is
                        ' only logged when LogEvents is on.
                        If MyApp.LogEvents Then My.Application.Log.WriteEntry("No image to draw for app:" & game.Title & ", " & game.FilePath)
                    End If
                    ' The whole overlay resource is scaled into the same 72x72 square as the
                    ' plate.
                    g.DrawImage(My.Resources.Circle_Effect_8, New Rectangle(game.Rect.X - 20, game.Rect.Y - 20, 72, 72), 0, 0, My.Resources.Circle_Effect_8.Width, My.Resources.Circle_Effect_8.Height, GraphicsUnit.Pixel, attr1)

                Else
                    g.DrawImage(My.Resources.LandBackground, New Rectangle(game.Rect.X - 20, game.Rect.Y - 20, 72, 72), 0, 0, 72, 72, GraphicsUnit.Pixel, attr1)
                    If Not game.Image Is Nothing Then
                        g.DrawImage(game.Image, game.Rect, 0, 0, game.Rect.Width, game.Rect.Height, GraphicsUnit.Pixel, attr1)
                    Else
                        If MyApp.LogEvents Then My.Application.Log.WriteEntry("No image to draw for app:" & game.Title & ", " & game.FilePath)
                    End If
                    g.DrawImage(My.Resources.Circle_Effect_8, New Rectangle(game.Rect.X - 20, game.Rect.Y - 20, 72, 72), 0, 0, My.Resources.Circle_Effect_8.Width, My.Resources.Circle_Effect_8.Height, GraphicsUnit.Pixel, attr1)
                End If
                ' Rect.Y+50 puts the label just above the plate's bottom edge, at Rect.Y+52.
                LabelRect.X = game.Rect.X - 22
                LabelRect.Y = game.Rect.Y + 50
                g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                g.DrawString(game.Title, font, blackBrush, LabelRect, format)
                ' Land labels are drawn a second time in white, 1 px up and left of the black
                ' pass, so the black shows as an edge around the lettering. Sky labels keep only
                ' the black pass.
                If Not game.SkyStyle Then
                    'give the letters a bit "glow"
                    LabelRect.X = LabelRect.X - 1
                    LabelRect.Y = LabelRect.Y - 1
                    g.DrawString(game.Title, font, whiteBrush, LabelRect, format)
                End If
            Next
            ' Same drawing as for games. Sites log FileNameWithPath instead of FilePath.
            For Each site As cWebsites In MyApp.CurrentSites
                If site.SkyStyle Then
                    g.DrawImage(My.Resources.SkyBackground, New Rectangle(site.Rect.X - 20, site.Rect.Y - 20, 72, 72), 0, 0, 72, 72, GraphicsUnit.Pixel, attr1)
                    If Not site.Image Is Nothing Then
                        g.DrawImage(site.Image, site.Rect, 0, 0, site.Rect.Width, site.Rect.Height, GraphicsUnit.Pixel, attr1)
                    Else
                        If MyApp.LogEvents Then My.Application.Log.WriteEntry("No image to draw for app:" & site.Title & ", " & site.FileNameWithPath)
                    End If
                    g.DrawImage(My.Resources.Circle_Effect_8, New Rectangle(site.Rect.X - 20, site.Rect.Y - 20, 72, 72), 0, 0, My.Resources.Circle_Effect_8.Width, My.Resources.Circle_Effect_8.Height, GraphicsUnit.Pixel, attr1)
                Else
                    g.DrawImage(My.Resources.LandBackground, New Rectangle(site.Rect.X - 20, site.Rect.Y - 20, 72, 72), 0, 0, 72, 72, GraphicsUnit.Pixel, attr1)
                    If Not site.Image Is Nothing Then
                        g.DrawImage(site.Image, site.Rect, 0, 0, site.Rect.Width, site.Rect.Height, GraphicsUnit.Pixel, attr1)
                    Else
                        If MyApp.LogEvents Then My.Application.Log.WriteEntry("No image to draw for site:" & site.Title & ", " & site.FileNameWithPath)
                    End If
                    g.DrawImage(My.Resources.Circle_Effect_8, New Rectangle(site.Rect.X - 20, site.Rect.Y - 20, 72, 72), 0, 0, My.Resources.Circle_Effect_8.Width, My.Resources.Circle_Effect_8.Height, GraphicsUnit.Pixel, attr1)
                End If
                LabelRect.X = site.Rect.X - 22
                LabelRect.Y = site.Rect.Y + 50
                g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                g.DrawString(site.Title, font, blackBrush, LabelRect, format)
                If Not site.SkyStyle Then
                    LabelRect.X = LabelRect.X - 1
                    LabelRect.Y = LabelRect.Y - 1
                    g.DrawString(site.Title, font, whiteBrush, LabelRect, format)
                End If
            Next
            ' Copies the top 70-pixel strip (where FlyPlane writes the name) from the old
            ' background into the new bitmap, so the name survives the repaint.
            If PaintBelowCloudsOnly Then
                Dim r As New Rectangle(0, 0, MyApp.ScreenW, 70)
                g.DrawImage(Me.BackgroundImage, r, r, GraphicsUnit.Pixel)
            End If
            ' From here the form shows the new bitmap, and FlyPlane draws onto this object.
            Me.BackgroundImage = bm

        End Using

    End Sub

    ''' <summary>
    ''' Lays out games and then sites in one sequence, counted by Row. The first GroundRowMax items
    ''' go in a row across the ground at 75% of screen height. The rest alternate between a left sky
    ''' block (left 30% of the width) and a right block (right 28%), each filling rows of SkyColMax
    ''' icons that stack upward. Each Rect is 32x32, and the pitch is IW=72+IconPadding.
    ''' </summary>
    Sub PositionBackyardIcons(Optional ByVal IconPadding As Integer = 16)
        Dim SH, SW As Integer
        SH = MyApp.ScreenH
        SW = MyApp.ScreenW
        Dim GameCount As Integer = MyApp.CurrentGames.Count
        Dim SiteCount As Integer = MyApp.CurrentSites.Count

        ' With the default padding, IW=IH=88.
        Dim IW As Integer = 72 + IconPadding 'icon width
        Dim IH As Integer = 72 + IconPadding 'icon Height

        Dim Row As Integer
        Row = 0

        Dim IsFirst As Boolean = True
        Dim LandCol As Integer
        Dim SkyCol As Integer


        Dim r As New Rectangle
        r.Width = 32
        r.height = 32

        ' Counts how many icons fit in half the screen width. With SW=1024: CInt(512)=512, then
        ' CInt(528/88)=6. CInt rounds halves to even.
        Dim GroundRowMax As Integer = CInt(SW / 2)
        GroundRowMax = CInt((GroundRowMax + 16) / IW) 'in icons indexes
        Dim GroundTop As Integer = CInt(SH * 0.75)
        ' Centres the ground row on the actual item count, capped at GroundRowMax. With 10 items
        ' on a 1024-wide screen: (1024-6*88)/2=248, plus 25 gives Gx=273. With no items, Gx is
        ' SW/2+25 and is never used.
        Dim Gx As Integer = CInt((SW - (Math.Min(GroundRowMax, GameCount + SiteCount) * IW)) / 2)
        Gx += 25 'account for inside tree

        ' With SW=1024: CInt(307.2)=307, CInt(323/88)=CInt(3.67)=4 icons per sky row. SkyTop on a
        ' 768-high screen is CInt(514.56)-88=427.
        Dim SkyColMax As Integer = CInt(SW * 0.3)
        SkyColMax = CInt((SkyColMax + 16) / IW)
        Dim SkyTop As Integer = CInt(SH * 0.67) - IH
        ' Left block start: CInt((307-3*88)/2)=CInt(21.5)=22, since banker's rounding goes to the
        ' even value.
        Dim Sx As Integer = CInt(((CInt(SW * 0.3)) - ((SkyColMax - 1) * IW)) / 2)
        Dim Sx1 As Integer = Sx
        Dim Sy1 As Integer = SkyTop

        ' Right block start: 737+(287-4*88)/2=737-32.5=704.5, and CInt gives 704. Every
        ' right-block row restarts here.
        Dim Sx2Start As Integer = CInt(CInt(SW * 0.72) + ((CInt(SW * 0.28)) - ((SkyColMax - 0) * IW)) / 2)
        Dim Sy2 As Integer = SkyTop
        Dim Sx2 As Integer = Sx2Start


        ' Row keeps counting into the sites loop, so sites fill whatever ground slots the games
        ' left.
        For Each game As cGames In MyApp.CurrentGames
            Row += 1
            ' Items past the ground row become sky items. With GroundRowMax=6, the 7th item goes
            ' to the left block and the 8th to the right.
            If Row <= GroundRowMax Then
                'land row - goes across ground
                game.SkyStyle = False
                r.X = Gx
                r.Y = GroundTop
                game.Rect = r
                Gx += IW
            Else
                'sky time!
                game.SkyStyle = True
                ' IsFirst picks the block. LandCol counts icons in the current left-block row, and
                ' SkyCol counts them in the right block.
                If IsFirst Then
                    LandCol += 1
                    ' A full row (SkyColMax icons) makes the next one start again at the block's
                    ' left edge, one IH higher. With 4 per row, the 5th left-block icon goes to
                    ' y=427-88=339. Rows keep moving up with no lower limit.
                    If LandCol > SkyColMax Then
                        Sx1 = Sx
                        LandCol = 1
                        Sy1 -= IH
                        r.X = Sx1
                        r.Y = Sy1
                        Sx1 += IW
                    Else
                        r.X = Sx1
                        r.Y = Sy1
                        Sx1 += IW
                    End If
                Else
                    SkyCol += 1
                    If SkyCol > SkyColMax Then
                        Sx2 = Sx2Start
                        SkyCol = 1
                        Sy2 -= IH
                        r.X = Sx2
                        r.Y = Sy2
                        Sx2 += IW
                    Else
                        r.X = Sx2
                        r.Y = Sy2
                        Sx2 += IW
                    End If

                End If
                game.Rect = r
                ' Toggled only for sky items, so the blocks alternate strictly: left, right, left.
                IsFirst = Not IsFirst
            End If
        Next

        ' Identical placement rules, continuing the same Row, IsFirst and column counters left by
        ' the games loop.
        For Each site As cWebsites In MyApp.CurrentSites
            Row += 1
            If Row <= GroundRowMax Then
                'land row - goes across ground
                site.SkyStyle = False
                r.X = Gx
                r.Y = GroundTop
                site.Rect = r
                Gx += IW
            Else
                'sky time!
                site.SkyStyle = True
                If IsFirst Then
                    LandCol += 1
                    If LandCol > SkyColMax Then
                        Sx1 = Sx
                        LandCol = 1
                        Sy1 -= IH
                        r.X = Sx1
                        r.Y = Sy1
                        Sx1 += IW
                    Else
                        r.X = Sx1
                        r.Y = Sy1
                        Sx1 += IW
                    End If
                Else
                    SkyCol += 1
                    If SkyCol > SkyColMax Then
                        Sx2 = Sx2Start
                        SkyCol = 1
                        Sy2 -= IH
                        r.X = Sx2
                        r.Y = Sy2
                        Sx2 += IW
                    Else
                        r.X = Sx2
                        r.Y = Sy2
                        Sx2 += IW
                    End If

                End If
                site.Rect = r
                IsFirst = Not IsFirst
            End If
        Next

    End Sub


    ''' <summary>
    ''' Polls the flag set by the key hook and by a click in "-s" mode, and turns it into the
    ''' exit/settings prompt.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Keyboard.CtrlAltPDetected = True Then
            ' The flag is cleared before the ShowingDialog check, so a press that arrives while a
            ' dialog is up is dropped rather than queued.
            Keyboard.CtrlAltPDetected = False
            ' Timer ticks keep firing during a modal dialog. ShowingDialog, set around each
            ' ShowDialog below, stops a second dialog from opening.
            If MyApp.ShowingDialog Then Exit Sub
            If GameOpen Then
                If MyApp.LogEvents Then My.Application.Log.WriteEntry("Cancelled Switch to Control Panel (Game Open)")
                Try
                    If (MyApp.RunningGame.MainWindowTitle.Length = 0) Then
                        frmDialog.Message = MyApp.RunningGame.ProcessName & " will be closed. Are sure you want to leave?"
                    Else
                        frmDialog.Message = MyApp.RunningGame.MainWindowTitle & " will be closed. Are sure you want to leave?"
                    End If
                    ' A running game must be confirmed and killed before the password dialog.
                    ' Answering No leaves everything as it was.
                    MyApp.ShowingDialog = True
                    frmDialog.ShowDialog()
                    MyApp.ShowingDialog = False
                    If (frmDialog.DialogResult = DialogResult.No) Then
                        Exit Sub
                    Else
                        MyApp.RunningGame.Kill()
                    End If
                Catch
                    ' Any exception while reading or killing the process is treated as the game
                    ' already being gone. The open state is cleared, and Flash is told when it is
                    ' in use.
                    GameOpen = False
                    If MyApp.UseFlash Then frmGlobalFLASHBackyard.FlashPush("GameClosed")
                End Try
            End If
            If MyApp.LogEvents Then My.Application.Log.WriteEntry("Leave Backyard")
            MyApp.ShowingDialog = True
            frmPassword.ShowDialog()
            MyApp.ShowingDialog = False
            ' Only Yes (exit) and No (settings) act. Every other result keeps the backyard
            ' showing.
            Select Case frmPassword.DialogResult
                Case DialogResult.Abort, DialogResult.Cancel, DialogResult.Ignore, DialogResult.Retry
                    'do nothing
                Case DialogResult.Yes
                    ExitAppFromBackyard()
                Case DialogResult.No
                    SwitchToSettings()
                Case Else
                    'do nothing
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Whenever the backyard is activated while a game runs, it tries to bring the game's window
    ''' back instead.
    ''' </summary>
    Private Sub frmBackyard_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If GameOpen Then
            ' Errors are ignored for the rest of the handler. For example, WaitForInputIdle throws
            ' for a process that has no message loop.
            On Error Resume Next
            Dim GameWindow As IntPtr = IntPtr.Zero
            MyApp.RunningGame.WaitForInputIdle() 'For some reason not working with TS.
            GameWindow = MyApp.RunningGame.MainWindowHandle
            ' A zero handle is not iconic, so a game with no main window falls through to the
            ' ElseIf.
            If IsIconic(GameWindow) Then
                'restore a mimimized window
                ShowWindow(GameWindow, SW_RESTORE)
                RemoveMinimize(GameWindow)
                On Error GoTo 0
                Exit Sub
            ElseIf (GameWindow = IntPtr.Zero And Not My.Application.CommandLineArgs.Contains("-s")) Then
                ' Used only when the game has no main window handle and the program was not
                ' started with "-s".
                RestoreMinWindowWithTopZOrder(True)
            End If
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Shows the animated cursor over any icon plate (the same 72x72 square that is painted) or
    ''' over the street sign, and the arrow elsewhere.
    ''' </summary>
    Private Sub frmBackyard_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If IgnoreMouseMove Then Exit Sub
        ' Leaves a wait cursor alone, for example while FlyPlane runs between GoHourGlass calls.
        If Cursor.Current = Cursors.WaitCursor Then Exit Sub
        ' Icons only react while no game is open. The street sign is checked in every case.
        If Not GameOpen Then
            Dim r As New Rectangle
            r.Width = 72
            r.Height = 72
            For Each game As cGames In MyApp.CurrentGames
                r.X = game.Rect.X - 20
                r.Y = game.Rect.Y - 20
                If r.Contains(e.X, e.Y) Then
                    Me.Cursor = MyApp.AniCursor
                    Exit Sub
                End If
            Next
            For Each site As cWebsites In MyApp.CurrentSites
                r.X = site.Rect.X - 20
                r.Y = site.Rect.Y - 20
                If r.Contains(e.X, e.Y) Then
                    Me.Cursor = MyApp.AniCursor
                    Exit Sub
                End If
            Next
        End If
        ' Also reached when no icon matched, so it decides between the sign cursor and the arrow.
        If StreetSignRect.Contains(e.X, e.Y) Then
            Me.Cursor = MyApp.AniCursor
        Else
            Me.Cursor = Cursors.Arrow
        End If

    End Sub

    ''' <summary>
    ''' Hit-tests the same plates as MouseMove. The first match wins, and games are tested before
    ''' sites, so a game takes any spot where a game plate and a site plate overlap.
    ''' </summary>
    Private Sub frmBackyard_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        If Not GameOpen Then
            Dim r As New Rectangle
            r.Width = 72
            r.Height = 72
            For Each game As cGames In MyApp.CurrentGames
                r.X = game.Rect.X - 20
                r.Y = game.Rect.Y - 20
                If r.Contains(e.X, e.Y) Then
                    ' The launching picture is placed 10 px up and left of the plate.
                    picLaunching.Location = New Point(r.X - 10, r.Y - 10)
                    picLaunching.Visible = True
                    ' The click sound plays on the worker thread, so waiting for it to finish
                    ' doesn't hold up the launch.
                    BackgroundWorker1.RunWorkerAsync()
                    ' Forces the launching picture to paint now, because LaunchGameOrSite runs on
                    ' the UI thread before the form can repaint.
                    picLaunching.Update()
                    Me.Cursor = Cursors.Arrow
                    LaunchGameOrSite(game.FilePath, game.WorkingDir, game.Arguments, game.Title)
                    Exit Sub
                End If
            Next
            For Each site As cWebsites In MyApp.CurrentSites
                r.X = site.Rect.X - 20
                r.Y = site.Rect.Y - 20
                If r.Contains(e.X, e.Y) Then
                    ' The site is opened with "/P" as its argument only when the current kid is
                    ' allowed to print web pages, and with an empty working directory.
                    Dim Param As String = ""
                    Dim Kid As cKids = MyApp.Kids(MyApp.CurrentKidIndex)
                    If Kid.CanPrintWebPages Then Param = "/P"
                    picLaunching.Location = New Point(r.X - 10, r.Y - 10)
                    picLaunching.Visible = True
                    BackgroundWorker1.RunWorkerAsync()
                    picLaunching.Update()
                    Me.Cursor = Cursors.Arrow
                    LaunchGameOrSite(site.FileNameWithPath, "", Param, site.Title)
                    Exit Sub
                End If
            Next
        End If
        ' The street sign works even while a game is open.
        If StreetSignRect.Contains(e.X, e.Y) Then
            IgnoreMouseMove = True
            Me.Cursor = Cursors.Arrow
            ' Lets the arrow cursor show before the switch to the welcome screen.
            Application.DoEvents()
            SwitchToWelcomeScreen()
            IgnoreMouseMove = False
            Exit Sub
        End If
        ' In "-s" mode, a click that hit no icon or sign (or any click outside the sign while a
        ' game is open) raises the same flag as Ctrl+Alt+P. The next timer tick then shows the
        ' password dialog.
        If My.Application.CommandLineArgs.Contains("-s") Then
            Keyboard.CtrlAltPDetected = True
        End If
    End Sub

    ''' <summary>
    ''' Double-clicks go through the same hit tests and launch path as single clicks.
    ''' </summary>
    Private Sub frmBackyard_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDoubleClick
        frmBackyard_MouseClick(sender, e)
    End Sub

    ''' <summary>
    ''' Animates a biplane across the top 70-pixel strip from x=-72 to ScreenW+72, one pixel per
    ''' step, leaving the current kid's first name behind it. bm collects the letters (through g1),
    ''' and each step g2 copies the strip from bm onto BackgroundImage and draws the plane on top.
    ''' This erases the previous plane frame and leaves the letters permanently in the background.
    ''' </summary>
    Public Sub FlyPlane()
        Dim Nm As String
        Dim K As Integer
        Dim x As Integer
        Dim kd As cKids = MyApp.Kids(MyApp.CurrentKidIndex)
        Dim Name As String = kd.FName
        Dim L As Integer = Len(Name)

        GoHourGlass(True)
        'Repaint BackgroundImage with text in place. Repaint over first repaint result breaking movement
        Dim bm As New Bitmap(Me.BackgroundImage)
        ' Requires a BackgroundImage. g2 draws into it directly, so the name stays after the
        ' flight.
        Using g1 As Graphics = Graphics.FromImage(bm)
            Using g2 As Graphics = Graphics.FromImage(Me.BackgroundImage)
                'copy bm to the backgroundimage so we can repeatedly rewrite over it to avoid duplicating the bm image

                Dim r As New Rectangle(0, 0, MyApp.ScreenW, 70)
                Dim c As Integer = 0
                Dim cc As Integer = 0
                ' c and cc shift every later letter: c moves them left and cc moves them right.
                For x = -72 To MyApp.ScreenW + 72
                    ' Letter slots fall at x=8, 58, 108 and so on, one slot per character. Slot K
                    ' is at 8+50*(K-1), and characters beyond the screen width never get a slot.
                    If (x - 8) Mod 50 = 0 And x > 0 Then
                        'print next letter
                        K = K + 1
                        If K <= L Then
                            Nm = Mid(Name, K, 1)
                            ' A space still uses a slot but draws nothing. So do characters with
                            ' no Case below, because the Select has no Case Else.
                            If Nm <> " " Then
                                Try
                                    ' LCase makes matching case-insensitive, so "L" and "l" use
                                    ' the same image.
                                    Select Case LCase(Nm)
                                        Case "-"
                                            g1.DrawImage(My.Resources.__, x - c + cc, 5)
                                            ' After a "-", later letters move 13 px right.
                                            cc += 13
                                        Case "0"
                                            g1.DrawImage(My.Resources._0, x - c + cc, 5)
                                        Case "1"
                                            g1.DrawImage(My.Resources._1, x - c + cc, 5)
                                        Case "2"
                                            g1.DrawImage(My.Resources._2, x - c + cc, 5)
                                        Case "3"
                                            g1.DrawImage(My.Resources._3, x - c + cc, 5)
                                        Case "4"
                                            g1.DrawImage(My.Resources._4, x - c + cc, 5)
                                        Case "5"
                                            g1.DrawImage(My.Resources._5, x - c + cc, 5)
                                        Case "6"
                                            g1.DrawImage(My.Resources._6, x - c + cc, 5)
                                        Case "7"
                                            g1.DrawImage(My.Resources._7, x - c + cc, 5)
                                        Case "8"
                                            g1.DrawImage(My.Resources._8, x - c + cc, 5)
                                        Case "9"
                                            g1.DrawImage(My.Resources._9, x - c + cc, 5)
                                        Case "a"
                                            g1.DrawImage(My.Resources.A, x - c + cc, 5)
                                        Case "b"
                                            g1.DrawImage(My.Resources.B, x - c + cc, 5)
                                        Case "c"
                                            g1.DrawImage(My.Resources.C, x - c + cc, 5)
                                        Case "d"
                                            g1.DrawImage(My.Resources.D, x - c + cc, 5)
                                        Case "e"
                                            g1.DrawImage(My.Resources.E, x - c + cc, 5)
                                        Case "f"
                                            g1.DrawImage(My.Resources.F, x - c + cc, 5)
                                        Case "g"
                                            g1.DrawImage(My.Resources.G, x - c + cc, 5)
                                        Case "h"
                                            g1.DrawImage(My.Resources.H, x - c + cc, 5)
                                        Case "i"
                                            g1.DrawImage(My.Resources.I, x - c + cc, 5)
                                            ' After an "i", later letters move 26 px left. For
                                            ' "Lia": L at 8, i at 58, a at 108-26=82.
                                            c += 26
                                        Case "j"
                                            g1.DrawImage(My.Resources.J, x - c + cc, 5)
                                        Case "k"
                                            g1.DrawImage(My.Resources.K, x - c + cc, 5)
                                        Case "l"
                                            g1.DrawImage(My.Resources.L, x - c + cc, 5)
                                        Case "m"
                                            g1.DrawImage(My.Resources.M, x - c + cc, 5)
                                        Case "n"
                                            g1.DrawImage(My.Resources.n, x - c + cc, 5)
                                        Case "o"
                                            g1.DrawImage(My.Resources.o, x - c + cc, 5)
                                        Case "p"
                                            g1.DrawImage(My.Resources.p, x - c + cc, 5)
                                        Case "q"
                                            g1.DrawImage(My.Resources.q, x - c + cc, 5)
                                        Case "r"
                                            g1.DrawImage(My.Resources.r, x - c + cc, 5)
                                        Case "s"
                                            g1.DrawImage(My.Resources.S, x - c + cc, 5)
                                        Case "t"
                                            g1.DrawImage(My.Resources.t, x - c + cc, 5)
                                        Case "u"
                                            g1.DrawImage(My.Resources.u, x - c + cc, 5)
                                        Case "v"
                                            g1.DrawImage(My.Resources.v, x - c + cc, 5)
                                        Case "w"
                                            g1.DrawImage(My.Resources.w, x - c + cc, 5)
                                        Case "x"
                                            g1.DrawImage(My.Resources.x, x - c + cc, 5)
                                        Case "y"
                                            g1.DrawImage(My.Resources.y, x - c + cc, 5)
                                        Case "z"
                                            g1.DrawImage(My.Resources.z, x - c + cc, 5)
                                    End Select
                                Catch
                                'do nothing
                                End Try
                            End If
                        End If
                    End If
                    'Following line copies bm to backgroundimage so we can repaint it again
                    g2.DrawImage(bm, r, r, GraphicsUnit.Pixel)
                    ' The plane is drawn 75 px ahead of x, so each letter appears behind it as it
                    ' passes.
                    g2.DrawImage(My.Resources.BiPlane_Fat, x + 75, 5)
                    ' Only the strip is invalidated and painted. DoEvents keeps input and painting
                    ' going during the loop.
                    Me.Invalidate(r)
                    Me.Update()
                    System.Windows.Forms.Application.DoEvents()
                Next
            End Using
        End Using
        GoHourGlass(False)
    End Sub

    ''' <summary>
    ''' Plays the click sound on the worker thread and returns only when it has finished.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        My.Computer.Audio.Play(My.Resources.click1, AudioPlayMode.WaitToComplete)
    End Sub

    ''' <summary>
    ''' Embeds the form in the desktop's icon list window (Progman, then its shell view, then the
    ''' list view) so it sits as the desktop layer. If a lookup finds nothing, the zero handle is
    ''' passed on to the next call.
    ''' </summary>
    Private Sub frmBackyard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ParentWindowHandle As IntPtr = FindWindow("Progman", Nothing)
        ParentWindowHandle = FindWindowEx(ParentWindowHandle, IntPtr.Zero, "SHELLDLL_DefVIew", Nothing)
        ParentWindowHandle = FindWindowEx(ParentWindowHandle, IntPtr.Zero, "SysListView32", Nothing)

        Dim MyWindowHandle = Me.Handle
        SetParent(MyWindowHandle, ParentWindowHandle)
        ' 3 is the Win32 maximize command.
        ShowWindow(MyWindowHandle, 3)


        'set window position to fit the screen
        Dim w As Integer = Screen.PrimaryScreen.Bounds.Width
        Dim h As Integer = Screen.PrimaryScreen.Bounds.Height
        ' Sizes the form to the primary screen, whatever its earlier size was.
        SetWindowPos(MyWindowHandle, HWND_BOTTOM, 0, 0, w, h, 0) 'use HWND_BOTTOM to place it way at the bottom of the stack of windows.
    End Sub

    ''' <summary>
    ''' Reverses any minimize at once, so the backyard always covers the screen.
    ''' </summary>
    Private Sub frmBackyard_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Minimized Then Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' When another window takes focus (not in "-s" mode), walks the window list from the top of
    ''' the welcome form's z-order level. It passes RemoveMinimize the first task window that isn't
    ''' one of the three app forms, then stops. Exceptions end the walk silently.
    ''' </summary>
    Private Sub frmBackyard_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        If My.Application.CommandLineArgs.Contains("-s") Then Exit Sub
        Try
            Dim window As IntPtr = GetWindow(frmGlobalWelcome.Handle, 0)
            While window <> IntPtr.Zero
                ' Skips the welcome, backyard and settings forms so only outside windows are
                ' changed.
                If window <> frmGlobalWelcome.Handle And window <> frmGlobalBackyard.Handle And window <> frmGlobalSettings.Handle Then
                    If IsTaskWindow(window) Then
                        RemoveMinimize(window)
                        Exit Sub
                    End If
                End If
                window = GetWindow(window, GW_HWNDNEXT)
            End While
        Catch
        End Try
    End Sub
End Class
