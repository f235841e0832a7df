''' <summary>
''' One launchable game: executable path, optional working directory and arguments, icon image and
''' its on-screen rectangle.
''' </summary>
Public NotInheritable Class cGames
    Public Property Title As String
    Public Property FilePath As String

    '** Needed for running a classic game
    Public Property WorkingDir As String
    Public Property Arguments As String
    Public Property Image As Image
    Public Property StartMenuShortcut As String
    Public Property Rect As Rectangle

    '** Not used but intended to store that this game needs to be ran in Sky Style Mode
    Public Property SkyStyle As Boolean
    Public Property RunInCompatabilityMode As Boolean
End Class
