<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStartMenuApps
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ImageListSmall As System.Windows.Forms.ImageList
    Friend WithEvents ImageListLarge As System.Windows.Forms.ImageList
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblProgressBar As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblTimeRemaining As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ImageListSmall = New System.Windows.Forms.ImageList(Me.components)
		Me.ImageListLarge = New System.Windows.Forms.ImageList(Me.components)
		Me.ListView1 = New System.Windows.Forms.ListView
		Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
		Me.btnOK = New System.Windows.Forms.Button
		Me.btnCancel = New System.Windows.Forms.Button
		Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
		Me.lblProgressBar = New System.Windows.Forms.Label
		Me.lblTimeRemaining = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'ImageListSmall
		'
		Me.ImageListSmall.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
		Me.ImageListSmall.ImageSize = New System.Drawing.Size(16, 16)
		Me.ImageListSmall.TransparentColor = System.Drawing.Color.Transparent
		'
		'ImageListLarge
		'
		Me.ImageListLarge.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
		Me.ImageListLarge.ImageSize = New System.Drawing.Size(32, 32)
		Me.ImageListLarge.TransparentColor = System.Drawing.Color.Transparent
		'
		'ListView1
		'
		Me.ListView1.Alignment = System.Windows.Forms.ListViewAlignment.Left
		Me.ListView1.CheckBoxes = True
		Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
		Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
		Me.ListView1.LabelWrap = False
		Me.ListView1.LargeImageList = Me.ImageListLarge
		Me.ListView1.Location = New System.Drawing.Point(18, 12)
		Me.ListView1.Name = "ListView1"
		Me.ListView1.ShowItemToolTips = True
		Me.ListView1.Size = New System.Drawing.Size(292, 302)
		Me.ListView1.SmallImageList = Me.ImageListSmall
		Me.ListView1.Sorting = System.Windows.Forms.SortOrder.Ascending
		Me.ListView1.TabIndex = 1
		Me.ListView1.UseCompatibleStateImageBehavior = False
		Me.ListView1.View = System.Windows.Forms.View.Details
		Me.ListView1.Visible = False
		'
		'ColumnHeader1
		'
		Me.ColumnHeader1.Text = "Name"
		Me.ColumnHeader1.Width = 271
		'
		'btnOK
		'
		Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.btnOK.Enabled = False
		Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnOK.Location = New System.Drawing.Point(153, 320)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.Size = New System.Drawing.Size(75, 23)
		Me.btnOK.TabIndex = 2
		Me.btnOK.Text = "OK"
		'
		'btnCancel
		'
		Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCancel.Enabled = False
		Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnCancel.Location = New System.Drawing.Point(241, 320)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(75, 23)
		Me.btnCancel.TabIndex = 3
		Me.btnCancel.Text = "Cancel"
		'
		'ProgressBar1
		'
		Me.ProgressBar1.Location = New System.Drawing.Point(18, 69)
		Me.ProgressBar1.Name = "ProgressBar1"
		Me.ProgressBar1.Size = New System.Drawing.Size(292, 23)
		Me.ProgressBar1.TabIndex = 4
		'
		'lblProgressBar
		'
		Me.lblProgressBar.AutoSize = True
		Me.lblProgressBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblProgressBar.Location = New System.Drawing.Point(19, 50)
		Me.lblProgressBar.Name = "lblProgressBar"
		Me.lblProgressBar.Size = New System.Drawing.Size(284, 16)
		Me.lblProgressBar.TabIndex = 5
		Me.lblProgressBar.Text = "Searching the Start Menu for programs..."
		'
		'lblTimeRemaining
		'
		Me.lblTimeRemaining.AutoSize = True
		Me.lblTimeRemaining.Location = New System.Drawing.Point(18, 99)
		Me.lblTimeRemaining.Name = "lblTimeRemaining"
		Me.lblTimeRemaining.Size = New System.Drawing.Size(83, 13)
		Me.lblTimeRemaining.TabIndex = 6
		Me.lblTimeRemaining.Text = "Time Remaining"
		Me.lblTimeRemaining.Visible = False
		'
		'frmStartMenuApps
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(328, 352)
		Me.ControlBox = False
		Me.Controls.Add(Me.lblTimeRemaining)
		Me.Controls.Add(Me.lblProgressBar)
		Me.Controls.Add(Me.ProgressBar1)
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.btnOK)
		Me.Controls.Add(Me.ListView1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmStartMenuApps"
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Select Kid Programs"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

End Class
