Imports System.IO
Public Class frmWebSite
    Private _Title As String
    Private _SiteIndex As Integer    ' Location in MasterListofSites()
    Private _InitializingForm As Boolean  ' Trap char events during form setup!

    Public Sub Init(ByVal siteIndex As Integer)
        Dim s As cWebsites
        Dim ini As cIniFile

        _InitializingForm = True

        _SiteIndex = siteIndex
        s = CType(MyApp.MasterListofSites(_SiteIndex), cWebsites)
        ini = New cIniFile(s.FileNameWithPath)

        Me.chkBlockPopUps.Checked = ini.GetBoolean("Settings", "BlockPopUps", False)
        Me.chkBlockDomainChange.Checked = ini.GetBoolean("Settings", "MaintainDomain", False)

        _Title = s.Title
        Me.Text = "Edit " & _Title & "..."
        tboxSiteName.Text = _Title
        btnSave.Enabled = False
        tboxSiteName.Focus()
        _InitializingForm = False
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim s() As String = {">", "<", "/", """", "\", "|", ":", "?", "*"}

        Dim NewTitle As String
        Dim OldTitle As String
        Dim s1 As cWebsites
        Dim i As Integer
        Dim k As cKids
        Dim newFullFileName, oldFullFileName, oldIconName, newIconName As String
        Dim ini As cIniFile

        _Title = Trim(tboxSiteName.Text) ' need for unknown chars check
        s1 = CType(MyApp.MasterListofSites(_SiteIndex), cWebsites)
        OldTitle = s1.Title
        NewTitle = tboxSiteName.Text
        ' The title becomes a file name, so characters Windows forbids in file names are removed.
        For i = 0 To s.GetUpperBound(0)
            NewTitle = Trim(NewTitle.Replace(s(i), ""))
        Next i

        ' When every character was stripped, the old name stands: no file or kid list is touched,
        ' and only the settings are written.
        If NewTitle.Length = 0 Then ' just use the old name
            NewTitle = OldTitle
            ini = New cIniFile(MyApp.AppDirectory & "\SitesAllowed\" & OldTitle & ".PB_URL")
            ini.WriteBoolean("Settings", "BlockPopUps", chkBlockPopUps.Checked)
            ini.WriteBoolean("Settings", "MaintainDomain", chkBlockDomainChange.Checked)
        Else
            Dim SitesAllowed As String = MyApp.AppDirectory & "\SitesAllowed"
            oldFullFileName = SitesAllowed & "\" & OldTitle & ".PB_URL"
            newFullFileName = SitesAllowed & "\" & NewTitle & ".PB_URL"

            If NewTitle <> OldTitle Then
                ' A change of case alone finds the site's own file, which is no clash.
                Do While File.Exists(newFullFileName) = True And UCase(newFullFileName) <> UCase(oldFullFileName)
                    ' Drops the 7-character ".PB_URL" and appends "(copy)" until the name is free,
                    ' e.g. "Zoo.PB_URL" taken gives "Zoo(copy).PB_URL", then
                    ' "Zoo(copy)(copy).PB_URL".
                    newFullFileName = Strings.Left(newFullFileName, newFullFileName.Length - 7) & "(copy).PB_URL"
                    NewTitle = NewTitle & "(copy)"
                Loop
                If File.Exists(oldFullFileName) Then
                    File.Move(oldFullFileName, newFullFileName)
                End If
            End If
            '  Move the Icon file if need be....
            oldIconName = Strings.Left(oldFullFileName, oldFullFileName.Length - 7) & ".ico"
            newIconName = Strings.Left(newFullFileName, newFullFileName.Length - 7) & ".ico"
            ' The paths are equal, case aside, when only the title's case changed; File.Move fails
            ' if the target exists, so any icon already there is deleted first.
            If UCase(oldIconName) <> UCase(newIconName) Then
                If File.Exists(oldIconName) Then
                    If File.Exists(newIconName) Then
                        File.Delete(newIconName)
                    End If
                    File.Move(oldIconName, newIconName)
                End If
            End If

            ' This comes after the move, so the settings land in the renamed file.
            ini = New cIniFile(newFullFileName)
            ini.WriteBoolean("Settings", "BlockPopUps", chkBlockPopUps.Checked)
            ini.WriteBoolean("Settings", "MaintainDomain", chkBlockDomainChange.Checked)

            '  Update the renamed site in each Kid's list of blocked sites...
            For Each k In MyApp.Kids
                ' The quotes around the name keep "Zoo" from matching inside "Zoo Kids".
                If InStr(k.BlockedSites, """" & OldTitle & """") > 0 Then
                    k.BlockedSites = Replace(k.BlockedSites, """" & OldTitle & """", """" & NewTitle & """")
                End If
            Next k


        End If

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub tboxSiteName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tboxSiteName.TextChanged
        SetBtnStatus()
    End Sub
    Private Sub SetBtnStatus()
        ' Skipped while Init fills the controls, so OK stays disabled until the user changes
        ' something.
        If _InitializingForm Then
            Exit Sub
        End If
        btnSave.Enabled = Len(Trim(tboxSiteName.Text)) > 0
    End Sub

    Private Sub chkBlockPopUps_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBlockPopUps.CheckedChanged
        SetBtnStatus()
    End Sub

    Private Sub chkBlockDomainChange_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBlockDomainChange.CheckedChanged
        SetBtnStatus()
    End Sub
End Class
