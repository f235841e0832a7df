''' <summary>
''' One allowed web site: its .PB_URL file, icon image and on-screen rectangle.
''' </summary>
Public NotInheritable Class cWebsites
    Public Property Title As String
    Public Property FileNameWithPath As String
    Public Property Image As Image
    Public Property Rect As Rectangle
    Public Property SkyStyle As Boolean
End Class
