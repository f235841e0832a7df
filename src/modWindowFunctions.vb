' Switches the desktop between a kiosk-like mode and the normal shell, and back again.
' HideWindowsInterface drives the switch: it hides or shows the taskbar, the Start button, the
' wallpaper, the sidebar and msnmsgr processes, the desktop icons and the desktop. It then hides
' the titled task windows that sit beside its start form and reshows the set hidden on the
' opposite pass. Module-level flags and the saved wallpaper path are written by a hide call and
' read by a later show call, so a show restores only what an earlier hide found.
Option Strict Off
Option Explicit On
Imports Microsoft.Win32
Module modWindowFunctions
    ''' <summary>
    ''' Each of these flags is set by a hide pass when the item was found running or locked. None of
    ''' them is cleared afterwards.
    ''' </summary>
    Private SideBarOnAtStart As Boolean
    Private MSNMsgrOnAtStart As Boolean
    Private TaskBarLockedAtStart As Boolean

    Private Structure WINDOWPOS
        Dim hWnd As Long
        Dim hWndInsertAfter As Long
        Dim x As Long
        Dim y As Long
        Dim cx As Long
        Dim cy As Long
        Dim FLAGS As Long
    End Structure

    ''' <summary>
    ''' Holds the wallpaper path read by HideWallpaper(True), so that HideWallpaper(False) can put
    ''' the same file back.
    ''' </summary>
    Dim DesktopWallpaper As String = ""

    ''' <summary>
    ''' Row 1 holds the windows hidden by a hide pass and row 0 those hidden by a show pass.
    ''' openWindowsCount holds the number of used entries in each row.
    ''' </summary>
    Public openWindows(1, 1023) As Integer
    Public openWindowsCount(1) As Integer
    Public IsTask As Integer

    Public Sub HideWindowsInterface(ByVal Hide As Boolean)
        ' With the -s argument the whole switch is skipped, including the taskbar and desktop
        ' changes.
        If My.Application.CommandLineArgs.Contains("-s") Then Return

        Dim hWndCurr As IntPtr
        Dim openIndex, showIndex As Integer
        Dim count As Integer = 0
        Dim WndText As String = ""
        Dim i As Short
        Dim hWndStart As IntPtr

        ShowTaskbar(Not Hide)
        ShowStartButton(Not Hide)

        HideWallpaper(Hide)
        HideSidebar(Hide)
        HideMSNMsgr(Hide)
        If Hide Then TurnOffDesktopItemLock()
        ShowDesktopIcons(Not Hide)
        ShowDesktop(Not Hide)


        ' The two passes mirror each other. A hide pass fills row 1 and reshows row 0, and a show
        ' pass fills row 0 and reshows row 1. For example, hiding with three titled task windows
        ' open stores them in row 1 with count 3, and the next show pass brings those three back.
        If Hide Then
            openIndex = 1
            showIndex = 0
            If MyApp.LogEvents Then My.Application.Log.WriteEntry("Hide Windows")
            hWndStart = frmGlobalWelcome.Handle
        Else
            openIndex = 0
            showIndex = 1
            If MyApp.LogEvents Then My.Application.Log.WriteEntry("Show Windows")
            hWndStart = frmGlobalSettings.Handle
        End If

        i = 0

        ' Pumps pending window messages before the z-order walk starts.
        System.Windows.Forms.Application.DoEvents()

        ' GetWindow 0 is the first window in z-order and GW_HWNDNEXT the next one, so this walks
        ' every sibling of the start form.
        hWndCurr = GetWindow(hWndStart, 0)

        While hWndCurr <> System.IntPtr.Zero
            ' Skips the program's own forms, so they are never hidden or recorded. A window only
            ' counts if it passes IsTaskWindow.
            If hWndCurr <> hWndStart And hWndCurr <> frmGlobalWelcome.Handle And hWndCurr <> frmGlobalBackyard.Handle And hWndCurr <> frmGlobalFLASHBackyard.Handle And hWndCurr <> frmSplash.Handle AndAlso IsTaskWindow(hWndCurr) Then

                count = GetWindowTextLength(hWndCurr) + 1
                WndText = Space(count)
                count = GetWindowText(hWndCurr, WndText, count)


                ' GetWindowText returns the number of characters copied, so windows with an empty
                ' title are left alone.
                If count > 0 Then
                    Call ShowWindow(hWndCurr, 0)
                    openWindows(openIndex, i) = hWndCurr
                    i = i + 1
                End If
            End If

            hWndCurr = GetWindow(hWndCurr, GW_HWNDNEXT)
        End While

        openWindowsCount(openIndex) = i

        i = 0
        While i < openWindowsCount(showIndex)
            Call ShowWindow(openWindows(showIndex, i), 5)
            i = i + 1

        End While
    End Sub

    Public Sub RecoverHiddenWindows()
        ' This walk has no style or title filter. It shows every sibling of the splash form except
        ' the welcome form.
        IsTask = &H10000000 Or &H800000
        Dim ch As Integer

        ch = GetWindow(frmSplash.Handle, 0)

        ' Handles are held as Integer here, and the loop ends when GetWindow returns 0.
        While ch > 0
            If ch <> frmGlobalWelcome.Handle.ToInt32 Then
                Call ShowWindow(ch, 5)
            End If
            ch = GetWindow(ch, GW_HWNDNEXT)
        End While

        ShowStartButton(True)
        ShowTaskbar(True)

    End Sub

    Function IsTaskWindow(ByRef hwCurr As IntPtr) As Boolean
        ' Style bits 0x10000000 and 0x800000. The window matches only when both are set; one bit
        ' alone gives False.
        IsTask = &H10000000 Or &H800000
        IsTaskWindow = (GetWindowLong(hwCurr, GWL_STYLE) And IsTask) = IsTask
    End Function

    Public Sub ShowStartButton(ByRef show As Boolean)
        Dim hStartButton, hTaskBar As Integer


        ' Branches on the first character of MyApp.OS. Any other value leaves the button
        ' untouched.
        Select Case Left(MyApp.OS, 1)
            Case "5"
                hTaskBar = FindWindow("Shell_TrayWnd", "")
                hStartButton = FindWindowEx(hTaskBar, 0, "Button", vbNullString)
                If show = True Then
                    If MyApp.LogEvents Then My.Application.Log.WriteEntry("Show Start Button")
                    Call ShowWindow(hStartButton, 5)
                Else
                    If MyApp.LogEvents Then My.Application.Log.WriteEntry("Hide Start Button")
                    Call ShowWindow(hStartButton, 0)
                End If
            Case "6"
                ' Searches the top-level windows for the first one of class Button, rather than
                ' looking inside the tray window as the "5" branch does.
                hStartButton = FindWindowEx(0, 0, "Button", vbNullString)
                If show = True Then
                    If MyApp.LogEvents Then My.Application.Log.WriteEntry("*****************Show Start Button")

                    SetWindowPos(hStartButton, 0, 0, 0, 40, 40, 64)
                Else
                    If MyApp.LogEvents Then My.Application.Log.WriteEntry("Hide Start Button")

                    Call ShowWindow(hStartButton, 0)
                    SetWindowPos(hStartButton, HWND_BOTTOM, -500, -500, 0, 0, 154)
                End If
        End Select
    End Sub
    Public Sub TurnOffDesktopItemLock()

        ' Writes GeneralFlags = 0 under the desktop components key. Only a hide pass calls this,
        ' and nothing restores the old value.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\Desktop\Components", "GeneralFlags", 0)
    End Sub
    Public Sub ShowTaskbar(ByRef show As Boolean)
        'Hide the Taskbar
        Dim tbar As RECT
        Dim WorkArea As RECT
        Dim Taskbar As Integer
        Dim screen_width, screen_height As Integer 'The screen's size.

        screen_width = Screen.PrimaryScreen.Bounds.Width
        screen_height = Screen.PrimaryScreen.Bounds.Height

        Taskbar = FindWindow("Shell_traywnd", "")

        If show = True Then
            ' Hiding sets TaskbarSizeMove to 1 (unlocked). Here it is set back to 0 only when a hide
            ' pass found it 0, so a taskbar the user left unlocked stays unlocked.
            If TaskBarLockedAtStart = True Then
                Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "TaskbarSizeMove", 0)
            End If

            If MyApp.LogEvents Then My.Application.Log.WriteEntry("Show TaskBar")
            SetWindowPos(Taskbar, 0, 0, 0, 0, 0, &H40)

            ' The work area becomes the screen minus the taskbar's edge. Example: on a 1920x1080
            ' screen with the taskbar at the bottom and tbar.top = 1040, WorkArea is (0, 0, 1920,
            ' 1040).
            GetWindowRect(Taskbar, tbar)
            ' A taskbar spanning the full width is taken as top or bottom; otherwise it is treated
            ' as docked left or right. Example: a left taskbar with right = 60 on a 1920x1080
            ' screen gives a work area of (60, 0, 1920, 1080).
            If tbar.left = 0 And tbar.right = screen_width Then
                WorkArea.left = 0
                WorkArea.right = screen_width
                If tbar.top = 0 Then
                    WorkArea.top = tbar.bottom
                    WorkArea.bottom = screen_height
                Else
                    WorkArea.top = 0
                    WorkArea.bottom = tbar.top
                End If
            Else
                WorkArea.top = 0
                WorkArea.bottom = screen_height
                If tbar.left = 0 Then
                    WorkArea.left = tbar.right
                    WorkArea.right = screen_width
                Else
                    WorkArea.left = 0
                    WorkArea.right = tbar.left
                End If
            End If

            ' Action 47 sets the desktop work area, and the flag 2 broadcasts the change to other
            ' windows.
            SystemParametersInfo(47, 0, WorkArea, 2)

        Else
            ' A missing TaskbarSizeMove value defaults to 1, so only an explicit 0 counts as
            ' locked and gets recorded.
            If Not CBool(Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "TaskbarSizeMove", 1)) Then
                Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "TaskbarSizeMove", 1)
                TaskBarLockedAtStart = True
            End If


            If MyApp.LogEvents Then My.Application.Log.WriteEntry("Hide TaskBar")
            ' Insert-after -2 with flags &H91 hides the tray window without resizing it.
            SetWindowPos(Taskbar, -2, 0, 0, 0, 0, &H91)

            ' The hidden taskbar reserves no space. On a 1920x1080 screen the work area becomes
            ' (0, 0, 1920, 1080).
            WorkArea.top = 0
            WorkArea.left = 0
            WorkArea.bottom = screen_height
            WorkArea.right = screen_width

            SystemParametersInfo(47, 0, WorkArea, 2)
        End If

    End Sub
    Public Sub ShowDesktopIcons(ByVal show As Boolean)
        If show Then
            Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "HideIcons", 0)
        Else
            Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "HideIcons", 1)
        End If
    End Sub
    Public Sub ShowDesktop(ByVal show As Boolean)
        If show Then
            Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoDesktop", 0)
        Else
            Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoDesktop", 1)
        End If
    End Sub

    Public Sub RemoveMinimize(ByVal app_hwnd As IntPtr)
        ' Failures from any of the Win32 calls below are ignored, so the method never raises.
        On Error Resume Next


        Dim style As Integer
        Dim hMenu As IntPtr
        Dim nPosition As Integer

        ' Remove the WS_MINIMIZEBOX style.
        style = GetWindowLong(app_hwnd, GWL_STYLE)
        style = style And Not (WS_MINIMIZEBOX)
        SetWindowLong(app_hwnd, GWL_STYLE, style)

        hMenu = GetSystemMenu(app_hwnd, False)

        Dim uIDNewItem As Int64 = SC_MINIMIZE

        ' nPosition is never assigned, so it is 0 (MF_BYCOMMAND). SC_MINIMIZE is therefore treated
        ' as a command ID rather than a menu position.
        DeleteMenu(hMenu, uIDNewItem, nPosition)
        Call DrawMenuBar(app_hwnd)
        On Error GoTo 0
    End Sub

    Public Function IsAutoHideOn() As Boolean
        Dim Taskbar As APPBARDATA

        'Initalize the APPBARDATA structure.
        Taskbar.cbSize = Len(Taskbar)

        ' Message 4 asks for the appbar state. Results 1 and 3 carry the auto-hide bit, while 2
        ' and 0 do not.
        Select Case SHAppBarMessage(4, Taskbar)
            Case 3
                IsAutoHideOn = True
            Case 1
                IsAutoHideOn = True
            Case Else
                IsAutoHideOn = False
        End Select
    End Function

    Public Sub HideSidebar(ByVal Hide As Boolean)
        If Hide Then
            If Process.GetProcessesByName("sidebar").Length > 0 Then

                SideBarOnAtStart = True

                On Error Resume Next
                ' Kills at most the first two sidebar processes. When only one exists, the error
                ' from index 1 is swallowed by Resume Next.
                Process.GetProcessesByName("sidebar")(0).Kill()

                Process.GetProcessesByName("sidebar")(1).Kill()

                On Error GoTo 0
            End If
        Else
            ' Relaunches from the Program Files folder only if a hide pass found the process
            ' running.
            If SideBarOnAtStart Then

                On Error Resume Next



                Dim CmdString As String
                CmdString = My.Computer.FileSystem.SpecialDirectories.ProgramFiles

                Shell(CmdString & "\windows sidebar\sidebar.exe", vbNormalNoFocus)

                On Error GoTo 0


            End If

        End If
    End Sub

    Public Sub HideMSNMsgr(ByVal Hide As Boolean)
        If My.Application.CommandLineArgs.Contains("-s") Then Return


        If Hide Then


            If Process.GetProcessesByName("msnmsgr").Length > 0 Then

                MSNMsgrOnAtStart = True


                On Error Resume Next
                ' Only the first msnmsgr process is killed, even when several are running.
                Process.GetProcessesByName("msnmsgr")(0).Kill()

                On Error GoTo 0


            End If
        Else
            If MSNMsgrOnAtStart Then

                On Error Resume Next


                Dim CmdString As String

                CmdString = My.Computer.FileSystem.SpecialDirectories.ProgramFiles


                ' Relaunched without focus, so the program's own window stays in front.
                Shell(CmdString & "\Windows Live\Messenger\msnmsgr.exe", vbNormalNoFocus)


                On Error GoTo 0


            End If

        End If
    End Sub

    Public Sub HideWallpaper(ByVal hide As Boolean)
        If hide Then
            DesktopWallpaper = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\Desktop\", "WallPaper", "")

            ' Action 20 sets the wallpaper. An empty path clears it, and flag 2 broadcasts the
            ' change.
            SystemParametersInfo(20, 0, "", 2)
        Else
            SystemParametersInfo(20, 0, DesktopWallpaper, 2)
        End If

    End Sub

    Public Sub RestoreMinWindowWithTopZOrder(ByVal PreventFutureMin As Boolean)
        Dim ch As IntPtr

        ' Walks from the top of the z-order, so the first match is the topmost minimized task
        ' window. At most one window is restored per call.
        ch = GetWindow(frmGlobalWelcome.Handle, 0)

        While ch <> System.IntPtr.Zero
            If ch <> frmGlobalWelcome.Handle And ch <> frmGlobalBackyard.Handle And ch <> frmGlobalSettings.Handle Then
                If IsTaskWindow(ch) = True Then
                    If IsIconic(ch) Then
                        ShowWindow(ch, SW_RESTORE)
                        ' When PreventFutureMin is False the method leaves right after the
                        ' restore. When True it also strips the window's minimize box and
                        ' system-menu entry through RemoveMinimize.
                        If Not PreventFutureMin Then Exit Sub
                        RemoveMinimize(ch)
                        Exit While
                    End If
                End If
            End If

            ch = GetWindow(ch, GW_HWNDNEXT)
        End While
    End Sub

End Module
