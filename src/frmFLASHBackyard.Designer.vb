<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFLASHBackyard
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FlashPlayer = New SELRIVEL.clsFlashPlayer()
        Me.SuspendLayout()
        '
        'FlashPlayer
        '
        Me.FlashPlayer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlashPlayer.Location = New System.Drawing.Point(0, 0)
        Me.FlashPlayer.Name = "FlashPlayer"
        Me.FlashPlayer.Size = New System.Drawing.Size(744, 462)
        Me.FlashPlayer.TabIndex = 0
        '
        'frmFLASHBackyard
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(744, 462)
        Me.ControlBox = False
        Me.Controls.Add(Me.FlashPlayer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFLASHBackyard"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FlashPlayer As SELRIVEL.clsFlashPlayer
End Class
