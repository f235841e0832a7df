''' <summary>
''' Data-only records: a caption-and-command list pair, and a file type that bundles extension,
''' names, content type, icon, flags and commands.
''' </summary>
Friend Structure CommandList
    Dim Captions As ArrayList
    Dim Commands As ArrayList
End Structure

Friend Structure FileType
    Dim Commands As CommandList

    Dim Extension As String

    Dim ProperName As String
    Dim FullName As String

    Dim ContentType As String

    Dim IconPath As String
    Dim IconIndex As Int16

    Dim IsShortcut As Boolean

    Dim NeverShowExt As Boolean
End Structure
