' Stand-in for the Windows Script Host object library (IWshRuntimeLibrary), which is COM and not to
' be had here. It reads and writes real shortcut (.lnk) files in the published Shell Link binary
' format: the target as the link's local base path, plus working directory, arguments and icon.
Imports System.IO
Imports System.Text

Namespace IWshRuntimeLibrary
    Public Class IWshShell_Class
        ''' <summary>Opens the shortcut at PathLink, or a new empty one when there is no such file.</summary>
        Public Function CreateShortcut(ByVal PathLink As String) As Object
            ' In this stub any path is accepted and only the .lnk format is read or written,
            ' whereas Windows Script Host's CreateShortcut refuses a path that does not end in
            ' .lnk or .url.
            Return New IWshShortcut_Class(PathLink)
        End Function
    End Class

    Public Class IWshShortcut_Class
        Private Const HasLinkTargetIDList As Integer = &H1
        Private Const HasLinkInfo As Integer = &H2
        Private Const HasName As Integer = &H4
        Private Const HasRelativePath As Integer = &H8
        Private Const HasWorkingDir As Integer = &H10
        Private Const HasArguments As Integer = &H20
        Private Const HasIconLocation As Integer = &H40
        Private Const IsUnicode As Integer = &H80
        Private Shared ReadOnly LinkCLSID As New Guid("00021401-0000-0000-C000-000000000046")

        Private ReadOnly _FullName As String
        Private _IconPath As String = ""
        Private _IconIndex As Integer

        Public Property TargetPath As String = ""
        Public Property Arguments As String = ""
        Public Property WorkingDirectory As String = ""

        Friend Sub New(ByVal PathLink As String)
            _FullName = PathLink
            If File.Exists(PathLink) Then Load(File.ReadAllBytes(PathLink))
        End Sub

        ''' <summary>"path,index"</summary>
        Public Property IconLocation As String
            Get
                Return _IconPath & "," & _IconIndex
            End Get
            Set(value As String)
                Dim Comma As Integer = value.LastIndexOf(","c)
                Dim Index As Integer = 0
                If Comma >= 0 AndAlso Integer.TryParse(value.Substring(Comma + 1).Trim, Index) Then
                    _IconPath = value.Substring(0, Comma)
                Else
                    _IconPath = value
                End If
                _IconIndex = Index
            End Set
        End Property

        Private Sub Load(ByVal Data As Byte())
            Using r As New BinaryReader(New MemoryStream(Data))
                If r.ReadInt32() <> &H4C OrElse New Guid(r.ReadBytes(16)) <> LinkCLSID Then Throw New InvalidDataException("Not a shortcut file: " & _FullName)
                Dim Flags As Integer = r.ReadInt32()
                r.BaseStream.Position = &H38
                _IconIndex = r.ReadInt32()
                r.BaseStream.Position = &H4C
                If (Flags And HasLinkTargetIDList) <> 0 Then r.BaseStream.Position += r.ReadUInt16()
                If (Flags And HasLinkInfo) <> 0 Then
                    Dim Start As Long = r.BaseStream.Position
                    Dim Size As Integer = r.ReadInt32()
                    r.ReadInt32() ' header size
                    Dim InfoFlags As Integer = r.ReadInt32()
                    r.ReadInt32() ' volume ID offset
                    Dim BasePathOffset As Integer = r.ReadInt32()
                    r.ReadInt32() ' network link offset
                    Dim SuffixOffset As Integer = r.ReadInt32()
                    If (InfoFlags And 1) <> 0 Then TargetPath = AnsiString(Data, CInt(Start) + BasePathOffset) & AnsiString(Data, CInt(Start) + SuffixOffset)
                    r.BaseStream.Position = Start + Size
                End If
                Dim Unicode As Boolean = (Flags And IsUnicode) <> 0
                ' The link's description is read here only to be skipped, so it is lost, while the
                ' Windows Script Host shortcut offers it as its Description property.
                If (Flags And HasName) <> 0 Then StringData(r, Unicode)
                If (Flags And HasRelativePath) <> 0 Then
                    Dim Relative As String = StringData(r, Unicode)
                    If TargetPath.Length = 0 Then TargetPath = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(_FullName), Relative))
                End If
                If (Flags And HasWorkingDir) <> 0 Then WorkingDirectory = StringData(r, Unicode)
                If (Flags And HasArguments) <> 0 Then Arguments = StringData(r, Unicode)
                If (Flags And HasIconLocation) <> 0 Then _IconPath = StringData(r, Unicode)
            End Using
        End Sub

        Private Shared Function AnsiString(ByVal Data As Byte(), ByVal Offset As Integer) As String
            Dim Last As Integer = Array.IndexOf(Data, CByte(0), Offset)
            Return Encoding.Default.GetString(Data, Offset, Last - Offset)
        End Function

        Private Shared Function StringData(ByVal r As BinaryReader, ByVal Unicode As Boolean) As String
            Dim Count As Integer = r.ReadUInt16()
            If Unicode Then Return Encoding.Unicode.GetString(r.ReadBytes(Count * 2))
            Return Encoding.Default.GetString(r.ReadBytes(Count))
        End Function

        ''' <summary>Writes the shortcut file.</summary>
        Public Sub Save()
            ' Save here writes no LinkTargetIDList, only a LinkInfo with the local base path,
            ' whereas a shortcut saved through Windows Script Host also stores an ID list for its
            ' target.
            Dim Flags As Integer = HasLinkInfo Or IsUnicode
            If WorkingDirectory.Length > 0 Then Flags = Flags Or HasWorkingDir
            If Arguments.Length > 0 Then Flags = Flags Or HasArguments
            If _IconPath.Length > 0 Then Flags = Flags Or HasIconLocation
            Using ms As New MemoryStream, w As New BinaryWriter(ms)
                ' ShellLinkHeader
                w.Write(&H4C)
                w.Write(LinkCLSID.ToByteArray())
                w.Write(Flags)
                w.Write(&H20)               ' FILE_ATTRIBUTE_ARCHIVE
                For i As Integer = 1 To 3
                    w.Write(DateTime.Now.ToFileTime())
                Next
                w.Write(0)                  ' file size
                w.Write(_IconIndex)
                w.Write(1)                  ' SW_SHOWNORMAL
                w.Write(New Byte(11) {})    ' hot key and reserved
                ' LinkInfo: a VolumeID with an empty label, then the local base path
                Dim BasePath As Byte() = Encoding.Default.GetBytes(TargetPath & ChrW(0))
                Dim VolumeID As Byte() = {&H11, 0, 0, 0, 3, 0, 0, 0, 0, 0, 0, 0, &H10, 0, 0, 0, 0}
                w.Write(&H1C + VolumeID.Length + BasePath.Length + 1)
                w.Write(&H1C)
                w.Write(1)                  ' VolumeIDAndLocalBasePath
                w.Write(&H1C)
                w.Write(&H1C + VolumeID.Length)
                w.Write(0)
                w.Write(&H1C + VolumeID.Length + BasePath.Length)
                w.Write(VolumeID)
                w.Write(BasePath)
                w.Write(CByte(0))           ' empty common path suffix
                For Each Text As String In New String() {WorkingDirectory, Arguments, _IconPath}
                    If Text.Length > 0 Then
                        w.Write(CUShort(Text.Length))
                        w.Write(Encoding.Unicode.GetBytes(Text))
                    End If
                Next
                w.Write(0)                  ' terminal block
                File.WriteAllBytes(_FullName, ms.ToArray())
            End Using
        End Sub
    End Class
End Namespace
