''' <summary>
''' Paints a left-to-right gradient behind the reminder, asks Windows for a drop shadow where
''' supported, and copies the "don't show again" checkbox into MyApp.HideReminder on every change.
''' </summary>
Public Class frmReminder

    Private Const CS_DROPSHADOW = &H20000
    Shared Function DropShadowSupported() As Boolean
        Dim os As OperatingSystem = Environment.OSVersion

        Return ((os.Platform = PlatformID.Win32NT) And _
            (os.Version.CompareTo(New Version(5, 1, 0, 0)) >= 0))
    End Function

    Protected Overrides ReadOnly Property CreateParams() As Windows.Forms.CreateParams
        Get
            Dim result As CreateParams = MyBase.CreateParams
            If DropShadowSupported() Then
                ' Or keeps the base style bits while adding the shadow flag.
                result.ClassStyle = result.ClassStyle Or CS_DROPSHADOW
            End If
            Return result
        End Get
    End Property

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Drawing2D.LinearGradientBrush
        g = New Drawing2D.LinearGradientBrush(New Point(0, 0), New Point(ClientSize.Width, 0), Color.LightSteelBlue, Color.White)

        e.Graphics.FillRectangle(g, ClientRectangle)
        ' Each paint builds a new brush, so it is released here.
        g.Dispose()
    End Sub


    Private Sub CheckBoxDontShowAgain_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxDontShowAgain.CheckedChanged

        MyApp.HideReminder = CheckBoxDontShowAgain.Checked

    End Sub
End Class
