<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWizard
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
        Me.grpUser = New System.Windows.Forms.GroupBox()
        Me.radioKid = New System.Windows.Forms.RadioButton()
        Me.radioParent = New System.Windows.Forms.RadioButton()
        Me.grpInterface = New System.Windows.Forms.GroupBox()
        Me.radioClassic = New System.Windows.Forms.RadioButton()
        Me.radioInteractive = New System.Windows.Forms.RadioButton()
        Me.btnAddKid = New System.Windows.Forms.Button()
        Me.btnAddPrograms = New System.Windows.Forms.Button()
        Me.btnAddSites = New System.Windows.Forms.Button()
        Me.btnFinish = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grpUser.SuspendLayout()
        Me.grpInterface.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpUser
        '
        Me.grpUser.Controls.Add(Me.radioKid)
        Me.grpUser.Controls.Add(Me.radioParent)
        Me.grpUser.Location = New System.Drawing.Point(12, 12)
        Me.grpUser.Name = "grpUser"
        Me.grpUser.Size = New System.Drawing.Size(360, 72)
        Me.grpUser.TabIndex = 0
        Me.grpUser.TabStop = False
        Me.grpUser.Text = "Who mainly uses this computer?"
        '
        'radioKid
        '
        Me.radioKid.AutoSize = True
        Me.radioKid.Location = New System.Drawing.Point(16, 20)
        Me.radioKid.Name = "radioKid"
        Me.radioKid.Size = New System.Drawing.Size(180, 17)
        Me.radioKid.TabIndex = 0
        Me.radioKid.Text = "Mainly my kids"
        Me.radioKid.UseVisualStyleBackColor = True
        '
        'radioParent
        '
        Me.radioParent.AutoSize = True
        Me.radioParent.Location = New System.Drawing.Point(16, 44)
        Me.radioParent.Name = "radioParent"
        Me.radioParent.Size = New System.Drawing.Size(180, 17)
        Me.radioParent.TabIndex = 1
        Me.radioParent.Text = "Mainly me, the parent"
        Me.radioParent.UseVisualStyleBackColor = True
        '
        'grpInterface
        '
        Me.grpInterface.Controls.Add(Me.radioClassic)
        Me.grpInterface.Controls.Add(Me.radioInteractive)
        Me.grpInterface.Location = New System.Drawing.Point(12, 92)
        Me.grpInterface.Name = "grpInterface"
        Me.grpInterface.Size = New System.Drawing.Size(360, 72)
        Me.grpInterface.TabIndex = 1
        Me.grpInterface.TabStop = False
        Me.grpInterface.Text = "Which Backyard?"
        '
        'radioClassic
        '
        Me.radioClassic.AutoSize = True
        Me.radioClassic.Location = New System.Drawing.Point(16, 20)
        Me.radioClassic.Name = "radioClassic"
        Me.radioClassic.Size = New System.Drawing.Size(180, 17)
        Me.radioClassic.TabIndex = 0
        Me.radioClassic.Text = "Classic"
        Me.radioClassic.UseVisualStyleBackColor = True
        '
        'radioInteractive
        '
        Me.radioInteractive.AutoSize = True
        Me.radioInteractive.Location = New System.Drawing.Point(16, 44)
        Me.radioInteractive.Name = "radioInteractive"
        Me.radioInteractive.Size = New System.Drawing.Size(180, 17)
        Me.radioInteractive.TabIndex = 1
        Me.radioInteractive.Text = "Interactive (photos, music and videos)"
        Me.radioInteractive.UseVisualStyleBackColor = True
        '
        'btnAddKid
        '
        Me.btnAddKid.Location = New System.Drawing.Point(12, 176)
        Me.btnAddKid.Name = "btnAddKid"
        Me.btnAddKid.Size = New System.Drawing.Size(112, 28)
        Me.btnAddKid.TabIndex = 2
        Me.btnAddKid.Text = "Add Kid..."
        Me.btnAddKid.UseVisualStyleBackColor = True
        '
        'btnAddPrograms
        '
        Me.btnAddPrograms.Location = New System.Drawing.Point(136, 176)
        Me.btnAddPrograms.Name = "btnAddPrograms"
        Me.btnAddPrograms.Size = New System.Drawing.Size(112, 28)
        Me.btnAddPrograms.TabIndex = 3
        Me.btnAddPrograms.Text = "Add Programs..."
        Me.btnAddPrograms.UseVisualStyleBackColor = True
        '
        'btnAddSites
        '
        Me.btnAddSites.Location = New System.Drawing.Point(260, 176)
        Me.btnAddSites.Name = "btnAddSites"
        Me.btnAddSites.Size = New System.Drawing.Size(112, 28)
        Me.btnAddSites.TabIndex = 4
        Me.btnAddSites.Text = "Add Sites..."
        Me.btnAddSites.UseVisualStyleBackColor = True
        '
        'btnFinish
        '
        Me.btnFinish.Location = New System.Drawing.Point(216, 220)
        Me.btnFinish.Name = "btnFinish"
        Me.btnFinish.Size = New System.Drawing.Size(75, 23)
        Me.btnFinish.TabIndex = 5
        Me.btnFinish.Text = "Finish"
        Me.btnFinish.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(297, 220)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmWizard
        '
        Me.AcceptButton = Me.btnFinish
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(384, 255)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnFinish)
        Me.Controls.Add(Me.btnAddSites)
        Me.Controls.Add(Me.btnAddPrograms)
        Me.Controls.Add(Me.btnAddKid)
        Me.Controls.Add(Me.grpInterface)
        Me.Controls.Add(Me.grpUser)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWizard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Setup Wizard"
        Me.grpUser.ResumeLayout(False)
        Me.grpUser.PerformLayout()
        Me.grpInterface.ResumeLayout(False)
        Me.grpInterface.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpUser As System.Windows.Forms.GroupBox
    Friend WithEvents radioKid As System.Windows.Forms.RadioButton
    Friend WithEvents radioParent As System.Windows.Forms.RadioButton
    Friend WithEvents grpInterface As System.Windows.Forms.GroupBox
    Friend WithEvents radioClassic As System.Windows.Forms.RadioButton
    Friend WithEvents radioInteractive As System.Windows.Forms.RadioButton
    Friend WithEvents btnAddKid As System.Windows.Forms.Button
    Friend WithEvents btnAddPrograms As System.Windows.Forms.Button
    Friend WithEvents btnAddSites As System.Windows.Forms.Button
    Friend WithEvents btnFinish As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
