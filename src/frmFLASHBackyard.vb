Imports System.Xml

''' <summary>
''' The interactive backyard: the PARADE movie in a Flash player. The movie is handed the kid's
''' name, allowed programs and sites and media, and calls back to launch an item or to leave.
''' </summary>
Public Class frmFLASHBackyard

    Private Sub frmFLASHBackyard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The player loads movies from files, so the PARADE resource is written out first.
        Dim MovieFile As String = MyApp.AppDirectory & "\Interactive\PARADE.swf"
        IO.File.WriteAllBytes(MovieFile, My.Resources.PARADE)
        FlashPlayer.Movie = MovieFile
    End Sub

    ''' <summary>Passes one command to the movie's FlashPush function.</summary>
    Public Sub FlashPush(ByVal Command As String)
        FlashPlayer.CallFunction("<invoke name=""FlashPush"" returntype=""xml""><arguments><string>" & Security.SecurityElement.Escape(Command) & "</string></arguments></invoke>")
    End Sub

    ''' <summary>
    ''' Hands the movie the current kid's name, the allowed programs and sites with their PNG icons at
    ''' FlashIconSize, and the media lists the kid may see.
    ''' </summary>
    Public Sub PushKidToMovie()
        Dim Kid As cKids = MyApp.Kids(MyApp.CurrentKidIndex)
        Dim Size As String = If(MyApp.FlashIconSize <= 1, "32", If(MyApp.FlashIconSize = 2, "48", "256"))
        FlashPush("Kid|" & Kid.FName)
        For Each Game As cGames In MyApp.CurrentGames
            FlashPush("App|" & Game.Title & "|" & MyApp.AppDirectory & "\AppsAllowed\" & Game.Title & Size & ".png")
        Next
        For Each Site As cWebsites In MyApp.CurrentSites
            FlashPush("Site|" & Site.Title & "|" & MyApp.AppDirectory & "\SitesAllowed\" & Site.Title & Size & ".png")
        Next
        If Kid.ShowPhotos And MyApp.JPGCount > 0 Then FlashPush("Photos|" & MyApp.AppDirectory & "\Interactive\Photos.xml")
        If Kid.ShowMusic And MyApp.MP3Count > 0 Then FlashPush("Music|" & MyApp.AppDirectory & "\Interactive\Music.xml")
        If Kid.ShowVideos And MyApp.FLVCount > 0 Then FlashPush("Videos|" & MyApp.AppDirectory & "\Interactive\Videos.xml")
        FlashPush("Start|" & Kid.ShowIntro)
    End Sub

    ''' <summary>
    ''' The movie's calls: Launch with a title starts that allowed program or site; Exit goes back
    ''' to the welcome screen.
    ''' </summary>
    Private Sub FlashPlayer_FlashCall(ByVal sender As Object, ByVal e As AxShockwaveFlashObjects._IShockwaveFlashEvents_FlashCallEvent) Handles FlashPlayer.FlashCall
        Dim Request As New XmlDocument
        Request.LoadXml(e.request)
        Select Case Request.DocumentElement.GetAttribute("name")
            Case "Launch"
                ' As in the classic backyard, nothing else starts while a program runs.
                If GameOpen Then Exit Sub
                Dim Title As String = Request.SelectSingleNode("/invoke/arguments/string").InnerText
                If MyApp.CurrentGames.Contains(Title) Then
                    Dim Game As cGames = MyApp.CurrentGames(Title)
                    LaunchGameOrSite(Game.FilePath, Game.WorkingDir, Game.Arguments, Game.Title)
                ElseIf MyApp.CurrentSites.Contains(Title) Then
                    Dim Kid As cKids = MyApp.Kids(MyApp.CurrentKidIndex)
                    LaunchGameOrSite(MyApp.CurrentSites(Title).FileNameWithPath, "", If(Kid.CanPrintWebPages, "/P", ""), Title)
                End If
            Case "Exit"
                SwitchToWelcomeScreen()
        End Select
    End Sub

    Private Sub FlashPlayer_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FlashPlayer.MouseClick
        ' As in the classic backyard: with -s a click stands for Ctrl+Alt+P.
        If My.Application.CommandLineArgs.Contains("-s") Then Keyboard.CtrlAltPDetected = True
    End Sub
End Class
