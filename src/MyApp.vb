''' <summary>
''' The program's shared state: paths and machine facts, the options kept in Settings.xml, the kids,
''' the allowed programs and sites, and what the kid desktop is doing now.
''' </summary>
Module MyApp
    Public AppDirectory As String = Application.StartupPath  ' no trailing slash
    Public OS As String = ""                 ' Windows version, e.g. "6.1.7601"; the code tests its first character
    Public SN As String = ""                 ' serial number from SN.txt
    Public ScreenW As Integer
    Public ScreenH As Integer
    Public LogEvents As Boolean
    Public ShowingDialog As Boolean
    Public IsConnected As Boolean

    '** Options (Settings.xml, Main row)
    Public Password As String = ""
    Public PrimaryUser As Integer            ' 0 kid, 1 parent, 2 advanced
    Public StartUpMode As Integer            ' 0 start with Windows, 1 manual
    Public ShutDownMode As Integer           ' 0 hibernate, 1 exit to Windows, 2 no exit, 3 shut down
    Public DisableRun As Boolean
    Public AutoLogon As Boolean
    Public WinPwd As String = ""
    Public HideReminder As Boolean
    Public UseFlash As Boolean
    Public FlashIconSize As Integer = 1
    Public IsTouchScreen As Boolean

    '** Media found for the interactive backyard
    Public JPGCount As Integer
    Public MP3Count As Integer
    Public FLVCount As Integer

    ''' <summary>cKids keyed LName &amp; FName, in DisplayOrder.</summary>
    Public Kids As New Collection
    ''' <summary>1-based index into Kids of the kid in the backyard.</summary>
    Public CurrentKidIndex As Integer
    ''' <summary>cGames keyed by Title, from the shortcuts in AppsAllowed.</summary>
    Public MasterListofApps As New Collection
    ''' <summary>cWebsites keyed by Title, from the .PB_URL files in SitesAllowed.</summary>
    Public MasterListofSites As New Collection
    ''' <summary>The current kid's allowed programs and sites.</summary>
    Public CurrentGames As New Collection
    Public CurrentSites As New Collection

    Public RunningGame As Process
    Public AniCursor As Cursor = Cursors.Hand
End Module

Public Enum MusicType
    Pictures = 1
    Music = 2
    Videos = 3
End Enum
