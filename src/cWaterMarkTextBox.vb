''' <summary>
''' A TextBox that shows WaterMarkText in WaterMarkColor while it is empty and unfocused. The hint
''' is only painted, so Text stays "".
''' </summary>
Public Class cWaterMarkTextBox
    Inherits TextBox

    Private Const WM_PAINT As Integer = &HF

    Public Property WaterMarkText As String = ""
    Public Property WaterMarkColor As Color = Color.Gray

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        MyBase.WndProc(m)
        If m.Msg = WM_PAINT AndAlso Me.Text.Length = 0 AndAlso Not Me.Focused Then
            Using g As Graphics = Me.CreateGraphics()
                TextRenderer.DrawText(g, WaterMarkText, Me.Font, Me.ClientRectangle, WaterMarkColor, Me.BackColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
            End Using
        End If
    End Sub

    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        MyBase.OnGotFocus(e)
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
        MyBase.OnLostFocus(e)
        Me.Invalidate()
    End Sub
End Class
