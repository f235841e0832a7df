Imports System.IO

''' <summary>
''' Add From Favorites: the Internet shortcuts (*.url) in the user's Favorites folder, with check
''' boxes. OK writes a SitesAllowed\title.PB_URL for each checked one.
''' </summary>
Public Class frmFavorites

    Private Sub frmFavorites_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListView1.Items.Clear()
        Dim Folder As String = Environment.GetFolderPath(Environment.SpecialFolder.Favorites)
        ' Where the system names no Favorites folder, it is the one in the user's profile.
        If Folder.Length = 0 Then Folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Favorites")
        If Not Directory.Exists(Folder) Then Exit Sub
        For Each fi As FileInfo In New DirectoryInfo(Folder).GetFiles("*.url", SearchOption.AllDirectories)
            Dim URL As String = New cIniFile(fi.FullName).GetString("InternetShortcut", "URL")
            If Len(URL) > 0 Then ListView1.Items.Add(Path.GetFileNameWithoutExtension(fi.Name)).SubItems.Add(URL)
        Next
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Directory.CreateDirectory(MyApp.AppDirectory & "\SitesAllowed")
        For Each Item As ListViewItem In ListView1.CheckedItems
            CreatePB_URLFile(Item.Text, Item.SubItems(1).Text, False, False)
        Next
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
