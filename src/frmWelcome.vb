''' <summary>
''' The kids' start screen: each kid's picture in a frame with the name, in DisplayOrder, a page at a
''' time. A click on a kid (after the kid's password, if any) enters that kid's backyard.
''' </summary>
Public Class frmWelcome
    ''' <summary>
    ''' FrameW and FrameH are the size in pixels of one kid's frame. PaintPage centres the
    ''' 100-pixel-wide picture in it, so each side has a margin of (140 - 100) \ 2 = 20.
    ''' </summary>
    Private Const FrameW As Integer = 140
    Private Const FrameH As Integer = 170
    ''' <summary>
    ''' The same gap is used between columns and between rows, so it enters both the Left and the
    ''' Top centring sums in ShowKids.
    ''' </summary>
    Private Const Gap As Integer = 40

    ''' <summary>
    ''' CurrentPage is 1-based. ShowKids clamps it to PageCount, so the page stays valid after kids
    ''' are removed.
    ''' </summary>
    Private CurrentPage As Integer = 1
    Private PageCount As Integer = 1
    ''' <summary>
    ''' These are the click areas of the More, Back and power buttons, set by PaintPage. A button
    ''' that is not drawn gets Rectangle.Empty, whose Contains is false for every point, so
    ''' MouseClick passes over it.
    ''' </summary>
    Private MoreRect As Rectangle
    Private BackRect As Rectangle
    Private PowerRect As Rectangle

    ''' <summary>Sets each kid's Page and Rect for 3, 4 or 6 kids a page and paints the current page.</summary>
    Public Sub ShowKids()
        ' Examples: 1 to 3 kids give 3 a page, exactly 4 give 4, and 5 or more give 6. With 7 kids
        ' that is 6 on page 1 and 1 on page 2.
        Dim KidsPerPage As Integer = If(MyApp.Kids.Count <= 3, 3, If(MyApp.Kids.Count = 4, 4, 6))
        ' Four a page are laid out 2 by 2. Three and six use 3 columns, so RowsPerPage is 1 or 2.
        Dim Columns As Integer = If(KidsPerPage = 4, 2, 3)
        Dim RowsPerPage As Integer = KidsPerPage \ Columns
        Dim i As Integer = 0
        For Each Kid As cKids In MyApp.Kids
            ' Slot is the kid's position on its page. (i - Slot) is the index of the first kid on
            ' that page.
            Dim Slot As Integer = i Mod KidsPerPage
            ' OnThisPage counts the kids on this kid's page. For 7 kids at 6 a page, kid i = 6 has
            ' Slot 0 and gets Min(6, 7 - 6) = 1.
            Dim OnThisPage As Integer = Math.Min(KidsPerPage, MyApp.Kids.Count - (i - Slot))
            ' InThisRow counts the kids in this kid's row, so a short last row is centred on its
            ' own. For 5 kids at 6 a page, kid i = 4 is in row 1 and gets Min(3, 5 - 3) = 2.
            Dim InThisRow As Integer = Math.Min(Columns, OnThisPage - (Slot \ Columns) * Columns)
            ' Rows is the number of rows this page actually uses. A page holding 2 of 6 kids
            ' therefore centres one row vertically, not two.
            Dim Rows As Integer = Math.Min(RowsPerPage, CInt(Math.Ceiling(OnThisPage / Columns)))
            ' This centres the row horizontally. On a 1024-wide screen, 2 frames give (1024 -
            ' 2*140 - 40) \ 2 = 352.
            Dim Left As Integer = (MyApp.ScreenW - InThisRow * FrameW - (InThisRow - 1) * Gap) \ 2
            ' This centres the rows vertically. On a 768-high screen with 1 row, (768 - 170) \ 2 =
            ' 299.
            Dim Top As Integer = (MyApp.ScreenH - Rows * FrameH - (Rows - 1) * Gap) \ 2
            Kid.Page = i \ KidsPerPage + 1
            ' The same Rect is used for painting and for the hit test in MouseClick, so a kid is
            ' clicked exactly where it is drawn.
            Kid.Rect = New Rectangle(Left + (Slot Mod Columns) * (FrameW + Gap), Top + (Slot \ Columns) * (FrameH + Gap), FrameW, FrameH)
            i += 1
        Next
        ' Max(1, ...) gives an empty kid list one page. That keeps CurrentPage at 1 or more after
        ' the clamp below.
        PageCount = Math.Max(1, CInt(Math.Ceiling(MyApp.Kids.Count / KidsPerPage)))
        CurrentPage = Math.Min(CurrentPage, PageCount)
        PaintPage(KidsPerPage)
    End Sub

    Private Sub PaintPage(ByVal KidsPerPage As Integer)
        ' Math.Max(1, ...) keeps the Bitmap constructor from getting a zero size, which it
        ' rejects, before MyApp.ScreenW and ScreenH are set.
        Dim bm As New Bitmap(Math.Max(1, MyApp.ScreenW), Math.Max(1, MyApp.ScreenH))
        Using g As Graphics = Graphics.FromImage(bm)
            Select Case KidsPerPage
                Case 3
                    g.DrawImage(My.Resources.WelcomeFrame_3Max, 0, 0, bm.Width, bm.Height)
                Case 4
                    g.DrawImage(My.Resources.WelcomeFrame_4Max, 0, 0, bm.Width, bm.Height)
                Case Else
                    g.DrawImage(My.Resources.WelcomeFrame_6Max, 0, 0, bm.Width, bm.Height)
            End Select
            Dim NameFont As New Font("Verdana", 12, FontStyle.Bold)
            Dim Centered As New StringFormat With {.Alignment = StringAlignment.Center}
            For Each Kid As cKids In MyApp.Kids
                If Kid.Page = CurrentPage Then
                    g.DrawImage(My.Resources.FrameTan, Kid.Rect)
                    ' The picture is drawn 100x108 (the size LoadSettingsFromXML shrinks file
                    ' pictures to), centred across the frame and 12 pixels from its top.
                    ' Silhouette stands in when Kid.Image is Nothing.
                    g.DrawImage(If(Kid.Image, My.Resources.Silhouette), Kid.Rect.X + (FrameW - 100) \ 2, Kid.Rect.Y + 12, 100, 108)
                    ' The name sits in a 36-pixel band starting at 128, which is 8 pixels below
                    ' the picture's bottom edge (12 + 108).
                    g.DrawString(Kid.FName, NameFont, Brushes.Black, New RectangleF(Kid.Rect.X, Kid.Rect.Y + 128, FrameW, 36), Centered)
                End If
            Next
            ' More appears only while a later page exists, and Back only after page 1. Otherwise
            ' the rectangle is left Empty, so a click there does nothing.
            MoreRect = If(CurrentPage < PageCount, New Rectangle(bm.Width - 120, bm.Height - 100, 96, 64), Rectangle.Empty)
            BackRect = If(CurrentPage > 1, New Rectangle(24, bm.Height - 100, 96, 64), Rectangle.Empty)
            If Not MoreRect.IsEmpty Then g.DrawImage(My.Resources.More, MoreRect)
            If Not BackRect.IsEmpty Then g.DrawImage(My.Resources.Back, BackRect)
            ' Modes 0, 1 and 3 each draw their own icon, matching the cases that PowerButton
            ' handles. Any other mode leaves PowerRect Empty, so no power button shows or reacts.
            PowerRect = New Rectangle(bm.Width - 88, 24, 64, 64)
            Select Case MyApp.ShutDownMode
                Case 0
                    g.DrawImage(My.Resources.SLEEP_small, PowerRect)
                Case 1
                    g.DrawImage(My.Resources.WINDOWS_small, PowerRect)
                Case 3
                    g.DrawImage(My.Resources.SHUTDOWN_small, PowerRect)
                Case Else
                    PowerRect = Rectangle.Empty
            End Select
        End Using
        Me.BackgroundImage = bm
    End Sub

    Private Sub frmWelcome_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        ' Index counts every kid, not only those on this page, so it is the kid's 1-based position
        ' in the MyApp.Kids Collection.
        Dim Index As Integer = 1
        For Each Kid As cKids In MyApp.Kids
            ' Only the current page's kids are tested, because the rectangles on other pages
            ' occupy the same spots.
            If Kid.Page = CurrentPage AndAlso Kid.Rect.Contains(e.Location) Then
                KidClicked(Index)
                Exit Sub
            End If
            Index += 1
        Next
        ' Paging re-runs ShowKids, which lays out all kids again, clamps CurrentPage and repaints.
        If MoreRect.Contains(e.Location) Then
            CurrentPage += 1
            ShowKids()
        ElseIf BackRect.Contains(e.Location) Then
            CurrentPage -= 1
            ShowKids()
        ElseIf PowerRect.Contains(e.Location) Then
            PowerButton()
        ElseIf My.Application.CommandLineArgs.Contains("-s") Then
            ' As in the backyard: with -s a click on empty space stands for Ctrl+Alt+P.
            Keyboard.CtrlAltPDetected = True
        End If
    End Sub

    ''' <summary>The kid at Index (1-based) enters the backyard, after the kid's password if one is set.</summary>
    Private Sub KidClicked(ByVal Index As Integer)
        Dim Kid As cKids = MyApp.Kids(Index)
        ' Len of Nothing or "" is 0, so a kid without a password goes straight in. If AskPassword
        ' returns False, the welcome screen stays as it is.
        If Len(Kid.Password) > 0 AndAlso Not AskPassword(Kid) Then Exit Sub
        EnterBackyard(Index)
    End Sub

    ''' <summary>Asks for the kid's password; the comparison ignores case, as frmPassword's does.</summary>
    Private Function AskPassword(ByVal Kid As cKids) As Boolean
        ' The dialog is built in code, and Using disposes the form and both controls once the
        ' answer is read.
        Using Dialog As New Form, Box As New TextBox, OK As New Button
            Dialog.Text = "Password for " & Kid.FName
            Dialog.FormBorderStyle = FormBorderStyle.FixedDialog
            Dialog.StartPosition = FormStartPosition.CenterScreen
            Dialog.ClientSize = New Size(240, 72)
            Dialog.ControlBox = False
            ' TopMost keeps the dialog above the maximised welcome screen.
            Dialog.TopMost = True
            Box.UseSystemPasswordChar = True
            Box.SetBounds(12, 12, 216, 20)
            OK.Text = "OK"
            OK.DialogResult = DialogResult.OK
            OK.SetBounds(153, 40, 75, 23)
            Dialog.Controls.AddRange(New Control() {Box, OK})
            Dialog.AcceptButton = OK
            ' ShowingDialog is True only while the modal dialog is open.
            MyApp.ShowingDialog = True
            Dim Result As DialogResult = Dialog.ShowDialog(Me)
            MyApp.ShowingDialog = False
            ' Result must be OK and the texts must match ignoring case, so "abc" accepts a stored
            ' "ABC".
            Return Result = DialogResult.OK AndAlso LCase(Box.Text) = LCase(Kid.Password)
        End Using
    End Function
End Class
