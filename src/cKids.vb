''' <summary>
''' One child's profile: identity, password, picture, blocked apps and sites, printing and media
''' switches, and video settings.
''' </summary>
Public Class cKids
    Private _BlockedApps As String
    Private _BlockedSites As String

    Public Property FName As String
    Public Property LName As String
    Public Property Password As String
    Public Property Image As Image
    Public Property ImagePath As String

    Public Property BlockedApps As String
        Get
            Return _BlockedApps
        End Get
        Set(value As String)
            ' Appending an empty string turns Nothing into an empty string, so after any
            ' assignment the getter never returns Nothing.
            _BlockedApps = value & ""
        End Set
    End Property

    Public Property BlockedSites As String
        Get
            Return _BlockedSites
        End Get
        Set(value As String)
            ' Same rule as BlockedApps: assigning Nothing stores an empty string.
            _BlockedSites = value & ""
        End Set
    End Property

    Public Property Page As Integer
    Public Property DisplayOrder As Integer
    Public Property Rect As Rectangle

    ' ** Do we want to hide all the printers from his installed or really just ones designated as 'Fax' printers
    Public Property HidePrinters As Boolean

    '** New to Beta4, we will have an option to allow this child to print web pages
    Public Property CanPrintWebPages As Boolean
    Public Property LockDriveDoors As Boolean '** Kid level lock drive disable option
    '** New to Beta4 user playback levels for this user. All user accounts will have 'switches' on if there configured in the registry
    '** This will enable/disable those choices.
    Public Property ShowPhotos As Boolean
    Public Property ShowMusic As Boolean
    Public Property ShowVideos As Boolean
    Public Property ShowIntro As Boolean
    Public Property LastState As Integer
    Public Property VideoX As Integer
    Public Property VideoY As Integer
    Public Property VideoScale As Integer

End Class
