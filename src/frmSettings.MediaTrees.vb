' Loads the music, photo and video folder trees on background workers, then lets the user tick
' folders in them. Each worker fills a temporary tree away from the UI thread. Its completion
' handler then moves those nodes into the visible tree, re-enables the matching panel and hides
' the shared loading picture. The check handlers share the SelectingBranch and IgnoreNodeCheck
' flags. These keep TickNodes from being re-entered.
Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    Private Sub Videos_BackgroundWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Videos_BackgroundWorker.DoWork
        ' DoWork runs on a worker thread, so the folders are built into the temporary tree rather
        ' than the visible control.
        modMediaFolders.RefreshFolders(MyApp.AppDirectory & "\Interactive\VideoFolders.xml", MusicType.Videos, TempVideosTreeForThread)
    End Sub

    Private Sub Photos_BackgroundWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles Photos_BackgroundWorker.RunWorkerCompleted
        ' With no nodes the bound is -1, which gives an empty array, so AddRange adds nothing.
        Dim nodes(TempPhotosTreeForThread.Nodes.Count - 1) As TreeNode
        TempPhotosTreeForThread.Nodes.CopyTo(nodes, 0)
        ' The temporary tree is cleared before AddRange because a TreeNode can belong to only one
        ' tree at a time.
        TempPhotosTreeForThread.Nodes.Clear()
        treePhotoFolders.Nodes.AddRange(nodes)
        pnlPhotos.Enabled = True
        ' The loading picture is shared, so whichever worker finishes first hides it.
        picLoading.Visible = False
    End Sub

    Private Sub Music_BackgroundWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles Music_BackgroundWorker.RunWorkerCompleted
        Dim nodes(TempMusicTreeForThread.Nodes.Count - 1) As TreeNode
        TempMusicTreeForThread.Nodes.CopyTo(nodes, 0)
        TempMusicTreeForThread.Nodes.Clear()
        treeMusicFolders.Nodes.AddRange(nodes)
        pnlMusic.Enabled = True
        picLoading.Visible = False
    End Sub

    Private Sub Videos_BackgroundWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles Videos_BackgroundWorker.RunWorkerCompleted
        Dim nodes(TempVideosTreeForThread.Nodes.Count - 1) As TreeNode
        TempVideosTreeForThread.Nodes.CopyTo(nodes, 0)
        TempVideosTreeForThread.Nodes.Clear()
        treeVideoFolders.Nodes.AddRange(nodes)
        pnlVideos.Enabled = True
        picLoading.Visible = False
    End Sub

    Private Sub treeMusicFolders_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeMusicFolders.AfterCheck
        If Not SelectingBranch And Not IgnoreNodeCheck Then
            ' Any AfterCheck raised while TickNodes changes nodes sees this flag set and returns,
            ' so only the user's own tick propagates.
            SelectingBranch = True
            modMediaFolders.TickNodes(e.Node.Checked, e.Node)
            SelectingBranch = False
        End If
    End Sub

    Private Sub treePhotoFolders_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treePhotoFolders.AfterCheck
        If Not SelectingBranch And Not IgnoreNodeCheck Then
            SelectingBranch = True
            modMediaFolders.TickNodes(e.Node.Checked, e.Node)
            SelectingBranch = False
        End If
    End Sub

    Private Sub treeVideoFolders_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeVideoFolders.AfterCheck
        If Not SelectingBranch And Not IgnoreNodeCheck Then
            SelectingBranch = True
            modMediaFolders.TickNodes(e.Node.Checked, e.Node)
            SelectingBranch = False
        End If
    End Sub

    Private Delegate Sub DelegateUpdateProgressBar(ByVal amount As Double, ByVal maximum As Double)
End Class
