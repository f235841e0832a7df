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

        Dim testFname As String
        Dim oldFname As String
        Dim s1 As cWebsites
        Dim i As Integer
        Dim k As cKids
        Dim newFullFileName, oldFullFileName, oldIconName, newIconName As String
        Dim ini As cIniFile

        _Title = Trim(tboxSiteName.Text) ' need for unknown chars check
        s1 = CType(MyApp.MasterListofSites(_SiteIndex), cWebsites)
        oldFname = s1.Title
        testFname = tboxSiteName.Text
        ' The title becomes a file name, so characters Windows forbids in file names are removed.
        For i = 0 To s.GetUpperBound(0)
            testFname = Trim(testFname.Replace(s(i), ""))
        Next i

        ' When every character was stripped, the old name stands: no file or kid list is touched,
        ' and only the settings are written.
        If testFname.Length = 0 Then ' just use the old name
            testFname = oldFname
            ini = New cIniFile(MyApp.AppDirectory & "\SitesAllowed\" & oldFname & ".PB_URL")
            ini.WriteBoolean("Settings", "BlockPopUps", chkBlockPopUps.Checked)
            ini.WriteBoolean("Settings", "MaintainDomain", chkBlockDomainChange.Checked)
        Else
            ' Holds the SitesAllowed folder path for now.
            newIconName = MyApp.AppDirectory & "\SitesAllowed"
            oldIconName = newIconName & "\" & oldFname & ".PB_URL"
            newFullFileName = newIconName & "\" & testFname & ".PB_URL"

            If testFname <> oldFname Then
                ' A change of case alone finds the site's own file, which is no clash.
                Do While File.Exists(newFullFileName) = True And UCase(newFullFileName) <> UCase(oldIconName)
                    ' Drops the 7-character ".PB_URL" and appends "(copy)" until the name is free,
                    ' e.g. "Zoo.PB_URL" taken gives "Zoo(copy).PB_URL", then
                    ' "Zoo(copy)(copy).PB_URL".
                    newFullFileName = Strings.Left(newFullFileName, newFullFileName.Length - 7) & "(copy).PB_URL"
                    testFname = testFname & "(copy)"
                Loop
                If File.Exists(oldIconName) Then
                    File.Move(oldIconName, newFullFileName)
                End If
            End If
            '  Move the Icon file if need be....
            oldFullFileName = Strings.Left(oldIconName, oldIconName.Length - 7) & ".ico"
            newIconName = Strings.Left(newFullFileName, newFullFileName.Length - 7) & ".ico"
            ' The paths are equal, case aside, when only the title's case changed; File.Move fails
            ' if the target exists, so any icon already there is deleted first.
            If UCase(oldFullFileName) <> UCase(newIconName) Then
                If File.Exists(oldFullFileName) Then
                    If File.Exists(newIconName) Then
                        File.Delete(newIconName)
                    End If
                    File.Move(oldFullFileName, newIconName)
                End If
            End If

            ' This comes after the move, so the settings land in the renamed file.
            ini = New cIniFile(newFullFileName)
            ini.WriteBoolean("Settings", "BlockPopUps", chkBlockPopUps.Checked)
            ini.WriteBoolean("Settings", "MaintainDomain", chkBlockDomainChange.Checked)

            '  Update the renamed site in each Kid's list of blocked sites...
            For Each k In MyApp.Kids
                ' The quotes around the name keep "Zoo" from matching inside "Zoo Kids".
                If InStr(k.BlockedSites, ControlChars.Quote & oldFname & ControlChars.Quote) > 0 Then
                    k.BlockedSites = Replace(k.BlockedSites, ControlChars.Quote & oldFname & ControlChars.Quote, ControlChars.Quote & testFname & ControlChars.Quote)
                End If
            Next k


        End If

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub tboxFName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tboxSiteName.TextChanged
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
