''' <summary>
''' A Panel that turns on double buffering at construction, so repainting flickers less.
''' </summary>
Friend Class MyDoubleBufferPanel
    Inherits System.Windows.Forms.Panel
    Sub New()
        Me.DoubleBuffered = True
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

End Class
