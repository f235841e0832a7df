''' <summary>
''' Setup Wizard: who mainly uses the computer, which backyard, and the first kid, programs and sites.
''' Finish keeps the choices in MyApp and returns OK; Cancel returns Cancel.
''' </summary>
Public Class frmWizard

    Private Sub frmWizard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        radioParent.Checked = (MyApp.PrimaryUser = 1)
        radioKid.Checked = Not radioParent.Checked
        radioInteractive.Checked = MyApp.UseFlash
        radioClassic.Checked = Not MyApp.UseFlash
    End Sub

    Private Sub btnAddKid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddKid.Click
        frmKid.Init(True, False, MyApp.Kids)
        frmKid.ShowDialog(Me)
    End Sub

    Private Sub btnAddPrograms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPrograms.Click
        frmStartMenuApps.ShowDialog(Me)
    End Sub

    Private Sub btnAddSites_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddSites.Click
        frmFavorites.ShowDialog(Me)
    End Sub

    Private Sub btnFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinish.Click
        MyApp.PrimaryUser = If(radioParent.Checked, 1, 0)
        MyApp.UseFlash = radioInteractive.Checked
        If MyApp.UseFlash Then frmMultiMediaReminder.ShowDialog(Me)
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
