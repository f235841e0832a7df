' Installs a low-level keyboard hook for the whole desktop that swallows task-switching and shell
' shortcuts and some special keys, and logs each one when logging is on. HookKeyboard registers
' KeyboardCallback with SetWindowsHookEx. Every key event then passes through KeyboardCallback,
' which asks IsBlockedKey and either drops the key or forwards it along the hook chain.
' KeyboardHandle is the shared state: CheckHooked reports on it and UnhookKeyboard releases it and
' sets it back to zero. Ctrl+Alt+P is also trapped, and it can raise CtrlAltPDetected for other
' code to read.
Imports System.Runtime.InteropServices

Module Keyboard
    ''' <summary>
    ''' The field order follows the record Windows passes to a low-level keyboard hook, so lParam
    ''' can be marshalled ByRef into it. The flags field carries the LLKHF_ bits.
    ''' </summary>
    Structure KBDLLHOOKSTRUCT
        Dim vkCode As Integer
        Dim scanCode As Integer
        Dim flags As Integer
        Dim time As Integer
        Dim dwExtraInfo As Integer
    End Structure

    Public Delegate Function KeyboardHookDelegate(ByVal Code As Integer, ByVal wParam As Integer, ByRef lParam As KBDLLHOOKSTRUCT) As Integer

    ''' <summary>
    ''' The delegate passed to SetWindowsHookEx is kept in a module field so it stays referenced. If
    ''' only a local held it, the garbage collector could reclaim it while Windows still calls it.
    ''' </summary>
    <MarshalAs(UnmanagedType.FunctionPtr)> _
    Private Callback As KeyboardHookDelegate

    ''' <summary>
    ''' Only calls with this code carry a key event to inspect. Other codes are passed straight on.
    ''' </summary>
    Private Const HC_ACTION As Integer = 0

    ''' <summary>
    ''' Of these bits, only LLKHF_ALTDOWN is tested, by the Alt combinations in IsBlockedKey.
    ''' </summary>
    Private Const LLKHF_EXTENDED As Integer = &H1
    Private Const LLKHF_INJECTED As Integer = &H10
    Private Const LLKHF_ALTDOWN As Integer = &H20
    Private Const LLKHF_UP As Integer = &H80

    Public Const VK_TAB As Integer = &H9
    Public Const VK_CONTROL As Integer = &H11
    Public Const VK_ESCAPE As Integer = &H1B
    Public Const VK_DELETE As Integer = &H2E
    Public Const VK_MENU As Integer = &H12
    Public Const VK_LWIN As Integer = &H5B
    Public Const VK_RWIN As Integer = &H5C
    Public Const VK_APPS As Integer = &H5D
    Public Const VK_P As Integer = &H50
    Public Const VK_F4 As Integer = &H73
    Public Const VK_LAUNCH_MAIL As Integer = &HB4
    Public Const VK_LAUNCH_MEDIA_SELECT As Integer = &HB5
    Public Const VK_LAUNCH_APP1 As Integer = &HB6
    Public Const VK_LAUNCH_APP2 As Integer = &HB7
    Public Const VK_BROWSER_SEARCH As Integer = &HAA
    Public Const VK_BROWSER_HOME As Integer = &HAC
    Public Const VK_SLEEP As Integer = &H5F
    Public Const VK_FIND As Integer = &HFFD0

    ''' <summary>
    ''' HookKeyboard passes thread id 0 with this hook type, so the hook sees keys for every thread
    ''' on the desktop.
    ''' </summary>
    Private Const WH_KEYBOARD_LL As Integer = 13
    ''' <summary>
    ''' Zero means not hooked. HookKeyboard stores the value returned by SetWindowsHookEx here,
    ''' which is zero when the call fails.
    ''' </summary>
    Public KeyboardHandle As Integer
    ''' <summary>
    ''' Set only by the Ctrl+Alt+P branch of IsBlockedKey and never cleared in this module.
    ''' </summary>
    Public CtrlAltPDetected As Boolean

    ''' <summary>
    ''' Writes only when MyApp.LogEvents is set. Otherwise a blocked key is dropped without a
    ''' record.
    ''' </summary>
    Private Sub LogBlockedKey(ByVal Text As String)
        If MyApp.LogEvents Then
            My.Application.Log.WriteEntry(Text)
        End If
    End Sub

    Private Function Hooked() As Boolean
        Return KeyboardHandle <> 0
    End Function

    Public Declare Function UnhookWindowsHookEx Lib "user32" (ByVal hHook As Integer) As Integer
    'This function installs an application-defined hook procedure
    'into a hook chain. You would install a hook procedure to
    'monitor the system for certain types of events.
    'These events are associated either with a specific thread
    'or with all threads in the same desktop as the calling thread.

    Public Declare Function SetWindowsHookEx _
        Lib "user32" Alias "SetWindowsHookExA" _
        (ByVal idHook As Integer, _
        ByVal lpfn As KeyboardHookDelegate, _
        ByVal hmod As Integer, _
        ByVal dwThreadId As Integer) As Integer

    Private Declare Function GetAsyncKeyState Lib "user32" (ByVal vKey As Integer) As Integer
    Private Declare Function CallNextHookEx Lib "user32" (ByVal hHook As Integer, ByVal nCode As Integer, ByVal wParam As Integer, ByRef lParam As KBDLLHOOKSTRUCT) As Integer

    ''' <summary>
    ''' The checks run in order and the first match returns True. wParam is never consulted, so
    ''' key-down and key-up events are judged alike. Ctrl is read from the live key state, while Alt
    ''' for Tab, F4 and Esc comes from the event's own LLKHF_ALTDOWN flag.
    ''' </summary>
    Public Function IsBlockedKey(ByRef Hookstruct As KBDLLHOOKSTRUCT) As Boolean
        ' &H8000 is the high bit of GetAsyncKeyState's result, which is set while the key is down.
        ' For example, Esc (&H1B) pressed while Ctrl is held gives a match, and the event is
        ' dropped.
        If Hookstruct.vkCode = VK_ESCAPE And (GetAsyncKeyState(VK_CONTROL) And &H8000) <> 0 Then
            LogBlockedKey("Ctrl + Esc blocked")
            Return True
        End If
        If Hookstruct.vkCode = VK_TAB And (Hookstruct.flags And LLKHF_ALTDOWN) <> 0 Then
            LogBlockedKey("Alt + Tab blockd")
            Return True
        End If
        If Hookstruct.vkCode = VK_F4 And (Hookstruct.flags And LLKHF_ALTDOWN) <> 0 Then
            LogBlockedKey("Alt + F4 blockd")
            Return True
        End If

        If Hookstruct.vkCode = VK_ESCAPE And (Hookstruct.flags And LLKHF_ALTDOWN) <> 0 Then
            LogBlockedKey("Alt + Escape blocked")
            Return True
        End If
        'disable the windows keys
        If Hookstruct.vkCode = VK_LWIN Or Hookstruct.vkCode = VK_RWIN Then
            LogBlockedKey("WINDOWS KEY blocked")
            Return True
        End If
        ' Each of these keys is blocked on its own, with no modifier needed.
        Select Case Hookstruct.vkCode
            Case VK_LAUNCH_MAIL
                LogBlockedKey("MultiMedia LAUNCH MAIL KEY blocked")
                Return True
            Case VK_LAUNCH_MEDIA_SELECT
                LogBlockedKey("MultiMedia LAUNCH MEDIA SELECT KEY blocked")
                Return True
            Case VK_LAUNCH_APP1
                LogBlockedKey("MultiMedia LAUNCH APP1 KEY blocked")
                Return True
            Case VK_LAUNCH_APP2
                LogBlockedKey("MultiMedia LAUNCH APP2 KEY blocked")
                Return True
            Case VK_SLEEP
                LogBlockedKey("MultiMedia SLEEP KEY blocked")
                Return True
            Case VK_FIND
                LogBlockedKey("MultiMedia FIND KEY blocked")
                Return True
            Case VK_APPS
                LogBlockedKey("Applications KEY (Natural keyboard) blocked")
                Return True
            Case VK_BROWSER_HOME
                LogBlockedKey("MultiMedia BROSWER HOME KEY blocked")
                Return True
            Case VK_BROWSER_SEARCH
                LogBlockedKey("MultiMedia BROSWER SEARCH KEY blocked")
                Return True
        End Select
        ' The match accepts any nonzero state for Ctrl and Alt, but the flag is raised only when
        ' Ctrl's high bit is set. So the key can be swallowed without CtrlAltPDetected changing.
        If Hookstruct.vkCode = VK_P And GetAsyncKeyState(VK_CONTROL) <> 0 And GetAsyncKeyState(VK_MENU) <> 0 Then
            LogBlockedKey("*************************  Ctrl + Alt + P  Trapped **************")
            If (GetAsyncKeyState(VK_CONTROL) And &H8000) <> 0 Then
                CtrlAltPDetected = True
            End If
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Returning 1 without calling CallNextHookEx keeps the event from later hooks and from the
    ''' focused window. Any other code, or an allowed key, is forwarded with the stored handle.
    ''' </summary>
    Public Function KeyboardCallback(ByVal Code As Integer, ByVal wParam As Integer, ByRef lParam As KBDLLHOOKSTRUCT) As Integer
        If Code = HC_ACTION Then
            If IsBlockedKey(lParam) Then
                Return 1
            End If
        End If
        Return CallNextHookEx(KeyboardHandle, Code, wParam, lParam)
    End Function
    Public Sub HookKeyboard()
        Callback = New KeyboardHookDelegate(AddressOf KeyboardCallback)
        ' The module handle of this assembly's first module is passed as hmod. The result goes
        ' into KeyboardHandle for CheckHooked to test.
        KeyboardHandle = SetWindowsHookEx(WH_KEYBOARD_LL, Callback, Marshal.GetHINSTANCE(Reflection.Assembly.GetExecutingAssembly.GetModules()(0)).ToInt32, 0)
        Keyboard.CheckHooked()
    End Sub
    Public Sub CheckHooked()
        If Hooked() Then
            If MyApp.LogEvents Then My.Application.Log.WriteEntry("Keyboard hooked")
        Else
            ' Err.LastDllError holds the Win32 error from the most recent Declare call, which is
            ' SetWindowsHookEx when HookKeyboard calls this method.
            If MyApp.LogEvents Then My.Application.Log.WriteEntry("Keyboard hook failed: " & Err.LastDllError)
        End If
    End Sub
    ''' <summary>
    ''' When already unhooked, this skips UnhookWindowsHookEx.
    ''' </summary>
    Public Sub UnhookKeyboard()
        ' KeyboardHandle is cleared, so Hooked() returns False afterwards.
        If Hooked() Then UnhookWindowsHookEx(KeyboardHandle)
        KeyboardHandle = 0
    End Sub
End Module
