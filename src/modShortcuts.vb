Imports System.IO
Imports IWshRuntimeLibrary

''' <summary>
''' Reads and writes the shortcuts behind the allowed programs (.lnk in AppsAllowed) and sites
''' (.PB_URL in SitesAllowed).
''' </summary>
Public Module modShortcuts

    ''' <summary>
    ''' A game from a program shortcut, with its icon at 32x32; Nothing when the shortcut can't be
    ''' read. With CreatePNG, the 32, 48 and 256 pixel PNGs are written into AppsAllowed.
    ''' </summary>
    Public Function ExtractInfoFromAppShortcut(ByVal fi As FileInfo, ByVal CreatePNG As Boolean) As cGames
        Dim Game As New cGames
        Dim Shortcut As IWshShortcut_Class
        Try
            Shortcut = CType(New IWshShell_Class().CreateShortcut(fi.FullName), IWshShortcut_Class)
        Catch ex As Exception
            If MyApp.LogEvents Then My.Application.Log.WriteEntry("Unreadable shortcut " & fi.FullName & ": " & ex.Message)
            Return Nothing
        End Try

        Game.Title = Path.GetFileNameWithoutExtension(fi.Name)
        Game.FilePath = Shortcut.TargetPath
        Game.WorkingDir = Shortcut.WorkingDirectory
        Game.Arguments = Shortcut.Arguments
        Game.StartMenuShortcut = fi.FullName

        ' The icon comes from the icon location, else from the target itself.
        Dim IconLocation As String = Shortcut.IconLocation
        Dim IconFile As String = Strings.Left(IconLocation, InStrRev(IconLocation, ",") - 1)
        Dim IconIndex As Integer = CInt(Mid(IconLocation, InStrRev(IconLocation, ",") + 1))
        If IconFile.Length = 0 Then IconFile = Shortcut.TargetPath
        Dim Icon As Bitmap = ImageFromIco(Environment.ExpandEnvironmentVariables(IconFile), IconIndex)
        ' Without an icon the program gets a blank one.
        If Icon Is Nothing Then Icon = New Bitmap(32, 32)
        Game.Image = ShrinkImage(Icon, 32, 32, True)

        If CreatePNG Then
            Dim PNGs As New clsPNGsFromIcon
            PNGs.Init("AppsAllowed", Game.Title, IconFile, IconIndex, Game.Image)
            PNGs.CreateAllPNGfiles()
        End If
        Return Game
    End Function

    ''' <summary>
    ''' A site from its shortcut file; the image comes from Title.ico beside it, else it is the
    ''' browser icon.
    ''' With CreatePNGs, the 32, 48 and 256 pixel PNGs are written into SitesAllowed.
    ''' </summary>
    Public Function ExtractInfoFromSiteShortcut(ByVal fi As FileInfo, ByVal Extension As String, ByVal CreatePNGs As Boolean) As cWebsites
        Dim Site As New cWebsites
        Site.Title = Strings.Left(fi.Name, fi.Name.Length - Extension.Length)
        Site.FileNameWithPath = fi.FullName
        Dim IconFile As String = Path.Combine(fi.DirectoryName, Site.Title & ".ico")
        Dim Icon As Bitmap = Nothing
        If File.Exists(IconFile) Then Icon = ImageFromIco(IconFile, 0)
        If Icon Is Nothing Then Icon = My.Resources.PBBrowser32x32
        Site.Image = ShrinkImage(Icon, 32, 32, True)

        If CreatePNGs Then
            Dim PNGs As New clsPNGsFromIcon
            PNGs.Init("SitesAllowed", Site.Title, IconFile, 0, Site.Image)
            PNGs.CreateAllPNGfiles()
        End If
        Return Site
    End Function

    ''' <summary>Writes AppsAllowed\Name.lnk (Name without its extension) pointing at TargetPath.</summary>
    Public Sub CreateShortCutFile(ByVal Name As String, ByVal TargetPath As String)
        Dim Folder As String = MyApp.AppDirectory & "\AppsAllowed"
        If Not Directory.Exists(Folder) Then Directory.CreateDirectory(Folder)
        Dim Shortcut As IWshShortcut_Class = CType(New IWshShell_Class().CreateShortcut(Folder & "\" & Path.GetFileNameWithoutExtension(Name) & ".lnk"), IWshShortcut_Class)
        Shortcut.TargetPath = TargetPath
        Shortcut.WorkingDirectory = Path.GetDirectoryName(TargetPath)
        Shortcut.IconLocation = TargetPath & ",0"
        Shortcut.Save()
    End Sub

    ''' <summary>
    ''' Writes SitesAllowed\SiteName.PB_URL for URL and returns the name used, without the characters
    ''' Windows forbids in file names ("News: Today?" becomes "News Today"). An existing shortcut
    ''' file is kept as is, with its first URL and settings.
    ''' </summary>
    Public Function CreatePB_URLFile(ByVal SiteName As String, ByVal URL As String, ByVal BlockPopUps As Boolean, ByVal MaintainDomain As Boolean) As String
        For Each BadChar As String In New String() {">", "<", "/", """", "\", "|", ":", "?", "*"}
            SiteName = SiteName.Replace(BadChar, "")
        Next
        Dim FileName As String = MyApp.AppDirectory & "\SitesAllowed\" & SiteName & ".PB_URL"
        If Not File.Exists(FileName) Then
            Using sw As New StreamWriter(FileName)
                sw.WriteLine("[DEFAULT]")
                sw.WriteLine("BASEURL=" & URL)
                sw.WriteLine("[InternetShortcut]")
                sw.WriteLine("URL=" & URL)
                sw.WriteLine("[Settings]")
                ' Booleans concatenate as True or False.
                sw.WriteLine("BlockPopUps=" & BlockPopUps)
                sw.WriteLine("MaintainDomain=" & MaintainDomain)
            End Using
        End If
        Return SiteName
    End Function

    ''' <summary>
    ''' Points the shortcut Folder\ShortcutFileName at a new icon and deletes its PNGs, so that they
    ''' are made again from the new icon.
    ''' </summary>
    Public Sub ChangeShortcutIcon(ByVal TargetFileName As String, ByVal TargetPath As String, ByVal ShortcutFileName As String, ByVal Folder As String, ByVal IconFile As String, ByVal IconIndex As Integer)
        Dim Shortcut As IWshShortcut_Class = CType(New IWshShell_Class().CreateShortcut(Folder & ShortcutFileName), IWshShortcut_Class)
        Shortcut.IconLocation = IconFile & "," & IconIndex
        Shortcut.Save()
        Dim Title As String = Path.GetFileNameWithoutExtension(ShortcutFileName)
        For Each Size As String In New String() {"32", "48", "256"}
            If File.Exists(Folder & Title & Size & ".png") Then File.Delete(Folder & Title & Size & ".png")
        Next
    End Sub

    ''' <summary>"scheme://host" of a URL, e.g. http://www.example.com for http://www.example.com/a/b.</summary>
    Public Function GetRootURL(ByVal URL As String) As String
        Dim u As New Uri(URL)
        Return u.Scheme & "://" & u.Host
    End Function

    ''' <summary>The image of an .ico file (or of a bitmap saved under that name); Nothing when unreadable.</summary>
    Public Function ImageFromIco(ByVal FileName As String, ByVal Index As Integer) As Bitmap
        Try
            Dim Data As Byte() = File.ReadAllBytes(FileName)
            If Data.Length > 4 AndAlso Data(0) = 0 AndAlso Data(1) = 0 AndAlso Data(2) = 1 AndAlso Data(3) = 0 Then
                Using ico As New Icon(New MemoryStream(Data))
                    Return New Bitmap(ico.ToBitmap)
                End Using
            End If
            If Data.Length > 2 AndAlso Data(0) = AscW("B"c) AndAlso Data(1) = AscW("M"c) Then Return New Bitmap(New MemoryStream(Data))
            Return Nothing
        Catch
            Return Nothing
        End Try
    End Function

End Module
