' Loads a cursor from a file through user32's LoadCursorFromFileW and wraps the handle in a
' WinForms Cursor, falling back to the stock hand cursor on failure.
Namespace MyCursors
Public NotInheritable Class clsCursors

    Private Declare Unicode Function LoadCursorFromFile Lib "user32.dll" Alias "LoadCursorFromFileW" ( _
            ByVal filename As String) As System.IntPtr

    ' Creates a cursor from a file.
    Public Shared Function Create(ByVal FileName As String) As System.Windows.Forms.Cursor
        Dim cur As IntPtr
        Dim cursor As System.Windows.Forms.Cursor = Nothing
        Try
            cur = LoadCursorFromFile(FileName)
            If Not System.IntPtr.Zero.Equals(cur) Then
                cursor = New System.Windows.Forms.Cursor(cur)
            Else
                Throw New ApplicationException( _
                    "Could not create cursor from file " + FileName)
            End If
        Catch e As Exception
            ' Every exception, including the one thrown above for a zero handle, lands here, so
            ' Create never returns Nothing.
            cursor = Cursors.Hand
        End Try
        Return cursor
    End Function 'Create
End Class
End Namespace
