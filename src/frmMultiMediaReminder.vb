' Adds a drop-shadow class style to the reminder form on NT-family systems at version 5.1 or
' later, and paints its client area with a horizontal gradient from light steel blue to white.
Option Explicit On

Public Class frmMultiMediaReminder

#Region " Method to Paint Background"
    Public Shared Function DropShadowSupported() As Boolean
        Dim os As OperatingSystem = Environment.OSVersion
        ' CompareTo gives zero or more when the running version is at least 5.1, so exactly 5.1
        ' and anything newer both qualify.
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

End Class
