Option Strict On
Option Explicit On

Public Class TrapPasteTextBox
    Inherits TextBox

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Paste is never handed to the base class, so the default insert at the caret never
        ' happens and the field text is replaced instead.
        If m.Msg <> &H302 Then
            MyBase.WndProc(m)
            Exit Sub
        End If  'begin processing with the WM_PASTE message (0x302 hexadecimal)

        Dim CBoard As IDataObject
        Dim strClipBoard As String

        CBoard = Clipboard.GetDataObject  'actually get the clipboard object into a iDataObject variable

        strClipBoard = CType(CBoard.GetData(DataFormats.Text), String)
        If strClipBoard Is Nothing Then Exit Sub 'No text on the clipboard (an image or files): nothing to paste

        strClipBoard = UCase(strClipBoard)      'If there are any lowercase letters, make them uppercase
        strClipBoard = strClipBoard.Replace(" ", "")           'strip out any remaining spaces

        Dim aSN As String()
        'If there are dashes in the string, parse them out. Else  count the characters.
        If InStr(strClipBoard, "-") > 0 And strClipBoard.Length > 25 Then
            ' Reached only when longer than 25 characters, e.g. a 29-character key in five groups
            ' of 5 joined by dashes.
            aSN = Split(strClipBoard, "-")      'String is 5 numbers/letters followed by dash 4 times
            Me.Text = Microsoft.VisualBasic.Left(Trim(aSN(0)), 5)
            ' The other fields are set only when the split gives exactly five parts; otherwise
            ' only this field changes.
            If UBound(aSN) = 4 Then        'Basic error checking in case of bad string
                ' Sibling boxes must be named tboxSN2 to tboxSN5 on the same parent, or Item
                ' returns Nothing.
                Parent.Controls.Item("tboxSN2").Text = Trim(aSN(1))
                Parent.Controls.Item("tboxSN3").Text = Trim(aSN(2))
                Parent.Controls.Item("tboxSN4").Text = Trim(aSN(3))
                Parent.Controls.Item("tboxSN5").Text = Trim(aSN(4))
            End If
        ElseIf strClipBoard.Length >= 25 Then       'No dashes, just 25 characters
            ' Characters past 25 are dropped.
            Me.Text = Microsoft.VisualBasic.Left(strClipBoard, 5)
            Parent.Controls.Item("tboxSN2").Text = Mid(strClipBoard, 6, 5)
            Parent.Controls.Item("tboxSN3").Text = Mid(strClipBoard, 11, 5)
            Parent.Controls.Item("tboxSN4").Text = Mid(strClipBoard, 16, 5)
            Parent.Controls.Item("tboxSN5").Text = Mid(strClipBoard, 21, 5)
        Else         'Too short a string, so must just parse the first five characters into the first field
            Me.Text = Microsoft.VisualBasic.Left(strClipBoard, 5)
        End If

    End Sub

    Private Sub TrapPasteTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.TextChanged
        'Pressing Enter immediately after setting the Textbox to the clipboard value should set the
        'next button to enabled
        If Not IsNothing(Parent) Then
            Dim f As frmActivation
            ' This control only works on frmActivation; any other form makes CType throw.
            f = CType(Parent.FindForm(), frmActivation)
            f.SN_Panel_NextBtnState()
        End If
    End Sub

End Class
