' Locks the exit and settings buttons behind the application password each time the form is
' activated and a password is set. The user types into the text box and submits by button or
' Enter. A case-insensitive match unlocks the buttons and brings back the message label. A
' mismatch flags the box through the error provider. Drop shadow and gradient background work as
' in the reminder form.
Option Explicit On

Public Class frmPassword

#Region " Method to Paint Background"
    Public Shared Function DropShadowSupported() As Boolean
        Dim os As OperatingSystem = Environment.OSVersion
        Return (os.Platform = PlatformID.Win32NT) And (os.Version.CompareTo(New Version(5, 1, 0, 0)) >= 0)
    End Function

    Private Const CS_DROPSHADOW As Integer = 131072

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            If DropShadowSupported() Then
                cp.ClassStyle = cp.ClassStyle Or CS_DROPSHADOW
            End If
            Return cp
        End Get
    End Property

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        Dim lgbMyBrush As New Drawing2D.LinearGradientBrush(New Point(0, 0), New Point(ClientSize.Width, 0), Color.LightSteelBlue, Color.White)
        e.Graphics.FillRectangle(lgbMyBrush, Me.ClientRectangle)
        lgbMyBrush.Dispose()
    End Sub

#End Region

    Private Sub frmPassword_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' reset error provider
        Me.ErrorProvider1.Clear()

        ' When the password is empty nothing is hidden or disabled, so the buttons stay usable and
        ' the form keeps its current layout.
        If Len(MyApp.Password) > 0 Then
            ' disable buttons
            Me.btnExit.Enabled = False
            Me.btnSettings.Enabled = False
            ' show password
            Me.lblPassword.Visible = True
            Me.tboxPassword.Visible = True
            ' Clearing the box on every activation forces the password to be typed again after the
            ' form loses and regains focus.
            Me.tboxPassword.Text = ""
            Me.btnSubmit.Visible = True
            ' hide message label
            Me.lblMsg.Visible = False
            ' set focus to password textbox
            Me.tboxPassword.Focus()
        End If
    End Sub

    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        ' LCase on both sides makes the match case-insensitive, so a typed "SECRET" matches a
        ' stored "secret".
        If LCase(Me.tboxPassword.Text) = LCase(MyApp.Password) Then
            ' enable buttons
            Me.btnExit.Enabled = True
            Me.btnSettings.Enabled = True
            ' hide password
            Me.lblPassword.Visible = False
            Me.tboxPassword.Visible = False
            Me.btnSubmit.Visible = False
            ' show message label
            Me.lblMsg.Visible = True
        Else
            Me.ErrorProvider1.SetError(Me.tboxPassword, "Incorrect Password")
        End If
    End Sub

    Private Sub tboxPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tboxPassword.KeyPress
        ' Enter calls the submit handler directly and passes the key event args on as its
        ' EventArgs.
        If e.KeyChar = ControlChars.Cr Then
            btnSubmit_Click(sender, e)
        End If
    End Sub
End Class
