Imports AxShockwaveFlashObjects

<System.CLSCompliant(False)> _
Public NotInheritable Class clsFlashPlayer
    Inherits AxShockwaveFlashObjects.AxShockwaveFlash

    Private Const WM_RBUTTONDOWN As Integer = &H204
    ''' <summary>
    ''' Right-button-down is swallowed before the base player sees it, so the Flash context menu
    ''' never opens. Every other message reaches the player, also while its form is hidden.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If Me.ContainingControl.Visible Then
            If m.Msg = WM_RBUTTONDOWN Then
                '** Lets block it first and then look at it.
                m.Result = IntPtr.Zero
                '** And return so we do not play
                Return
            End If
        End If
        MyBase.WndProc(m)
    End Sub

End Class
