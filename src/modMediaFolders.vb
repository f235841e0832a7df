Imports System.IO
Imports System.Xml

Module modMediaFolders
    ''' <summary>
    ''' Shared by SaveFoldersToXML, parseNode and SaveItemsToXML, so only one file can be written at
    ''' a time.
    ''' </summary>
    Dim sr As StreamWriter
    ''' <summary>
    ''' Only 1 (pictures), 2 (music) and 3 (videos) are handled. With any other value no root node
    ''' is added, and tv.Nodes(0) below has nothing to refer to.
    ''' </summary>
    Public Sub LoadFoldersFromFS(ByRef tv As TreeView, ByVal SpecialFolder As Integer)
        tv.Nodes.Clear()
        Dim st As String = ""
        Dim root As String = ""

        Select Case SpecialFolder
            Case MusicType.Pictures
                root = My.Computer.FileSystem.SpecialDirectories.MyPictures
                ' The node key is the real folder path and the label is the display name.
                ' RefreshFolders finds nodes by this key, and GetSelectedFolders maps the label
                ' back to the path.
                tv.Nodes.Add(root, "My Pictures")
                st = "*.jpg"
            Case MusicType.Music
                root = My.Computer.FileSystem.SpecialDirectories.MyMusic
                tv.Nodes.Add(root, "My Music")
                st = "*.mp3"
            Case MusicType.Videos
                root = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                If Not System.IO.Directory.Exists(root & "\My Flash Videos") Then
                    ' Created up front so the folder always appears in the tree, even before any
                    ' video is copied there.
                    System.IO.Directory.CreateDirectory(root & "\My Flash Videos")
                End If
                tv.Nodes.Add(root, "My Documents")
                st = "*.flv"
        End Select
        AddDirectory(tv.Nodes(0), root, st)
        tv.Nodes(0).Expand()
    End Sub
    ''' <summary>
    ''' Adds only folders; no files are listed. Each node's Name is set to the full path for lookup
    ''' by RefreshFolders.
    ''' </summary>
    Private Sub AddDirectory(ByVal rootNode As TreeNode, ByVal dir As String, ByVal fileFilter As String)
        Try
            Dim dirInfo As New DirectoryInfo(dir)
            Dim childNode As TreeNode
            For Each subDir As DirectoryInfo In dirInfo.GetDirectories
                childNode = New TreeNode(subDir.Name)
                childNode.Name = subDir.FullName

                rootNode.Nodes.Add(childNode)
                ' A subfolder that can't be read keeps its node, and its siblings are still added.
                Try
                    If subDir.GetDirectories.Length > 0 Then
                        AddDirectory(childNode, subDir.FullName, fileFilter)
                    End If
                Catch
                End Try
            Next subDir

        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Writes only the first root node and its descendants. The attribute order text, checked,
    ''' fullpath must not change, because the readers take the attributes by index 0, 1 and 2.
    ''' </summary>
    Public Sub SaveFoldersToXML(ByVal tv As TreeView, ByVal filename As String)
        sr = New StreamWriter(filename, False, System.Text.Encoding.UTF8)
        sr.WriteLine("<?xml version=""1.0"" encoding=""utf-8"" ?>")
        Dim t As TreeNode
        For Each t In tv.Nodes
            ' FullPath begins with the root's label, for example "My Pictures\Holiday", not with
            ' the disk path.
            sr.WriteLine("<NODE text=""" & Replace(t.Text, "&", "&amp;") & """ " & "checked=""" & CStr(t.Checked) & """ " & "fullpath=""" & Replace(t.FullPath, "&", "&amp;") & """ " & ">")
            'recurse the child nodes
            parseNode(t)
            Exit For
        Next t
        sr.Close()
    End Sub
    ''' <summary>
    ''' Leaves are written self-closed. A node with children is written open, and the recursive call
    ''' writes its closing tag after the last child. The closing tag here belongs to tn.
    ''' </summary>
    Private Sub parseNode(ByVal tn As TreeNode)
        Dim t As TreeNode
        For Each t In tn.Nodes
            If t.GetNodeCount(True) = 0 Then
                sr.Write("<NODE text=""" & Replace(t.Text, "&", "&amp;") & """ " & "checked=""" & CStr(t.Checked) & """ " & "fullpath=""" & Replace(t.FullPath, "&", "&amp;") & """/>" & vbCrLf)
            Else
                sr.Write("<NODE text=""" & Replace(t.Text, "&", "&amp;") & """ " & "checked=""" & CStr(t.Checked) & """ " & "fullpath=""" & Replace(t.FullPath, "&", "&amp;") & """>" & vbCrLf)
            End If
            If t.GetNodeCount(True) > 0 Then
                parseNode(t) 'recurse back thru

            End If
        Next t
        sr.Write("</NODE>")
        sr.WriteLine("")

    End Sub
    ''' <summary>
    ''' Rebuilds tree nodes from a saved file, depth first. Text and CDATA nodes add nothing.
    ''' </summary>
    Private Sub FillTree(ByVal node As XmlNode, ByVal parentnode As TreeNodeCollection, ByVal fileFilter As String)
        'create the new parentnode and add the current node to the tree
        Dim parentOfParentnode As TreeNodeCollection
        If node Is Nothing Or node.NodeType = XmlNodeType.Text Or node.NodeType = XmlNodeType.CDATA Then
            Exit Sub 'skip
        End If
        parentOfParentnode = AddNodeToTree(node, parentnode) 'node changing here
        Dim xNode As XmlNode
        For Each xNode In node.ChildNodes
            FillTree(xNode, parentOfParentnode, fileFilter)
        Next

    End Sub

    ''' <summary>
    ''' Returns the collection that the XML node's children go into. With no parent collection, the
    ''' new node stays detached but still collects its children.
    ''' </summary>
    Private Function AddNodeToTree(ByVal node As XmlNode, ByVal parentnode As TreeNodeCollection) As TreeNodeCollection
        'add new node with the name attribute value as label
        Dim newTreeNode As TreeNode = CreateTreeNodeFromXmlNode(node)
        If newTreeNode Is Nothing Then
            Return parentnode 'skip
        End If
        If Not parentnode Is Nothing Then
            parentnode.Add(newTreeNode)
        End If

        'return the parentnode of the new Treenode

        Return newTreeNode.Nodes

    End Function

    ''' <summary>
    ''' Each element must carry at least two attributes: the label first and "True" or "False"
    ''' second. Fewer makes Item(1) fail.
    ''' </summary>
    Private Function CreateTreeNodeFromXmlNode(ByVal node As XmlNode) As TreeNode
        Dim tn As New TreeNode
        If node.HasChildNodes And Not node.FirstChild Is Nothing Then
            tn = New TreeNode(node.Attributes.Item(0).InnerText)
            tn.Checked = CBool(node.Attributes.Item(1).InnerText)

        Else
            If Not node.NodeType = XmlNodeType.CDATA Then
                tn = New TreeNode(node.Attributes.Item(0).InnerText)
                tn.Checked = CBool(node.Attributes.Item(1).InnerText)

            End If

        End If
        Return tn
    End Function


    ''' <summary>
    ''' Returns the disk paths of every ticked folder, at any depth.
    ''' </summary>
    Public Function GetSelectedFolders(ByVal filename As String, ByVal SpecialFolder As Integer) As ArrayList
        Dim RootNode As XmlNode
        Dim root As String = ""
        Dim actRoot As String = ""
        Dim sel As ArrayList = New ArrayList
        Dim XDoc As XmlDocument = New XmlDocument
        ' With no resolver, the file is parsed without fetching any external DTD or entity.
        XDoc.XmlResolver = Nothing
        XDoc.Load(filename)
        RootNode = XDoc.DocumentElement.ParentNode
        ' Matches the exact text "True", which is what CStr writes for a checked node.
        Dim nodeList As XmlNodeList = RootNode.SelectNodes("descendant::NODE[@checked=""True""]")
        Dim curnode As XmlNode
        Select Case SpecialFolder
            Case MusicType.Pictures
                root = My.Computer.FileSystem.SpecialDirectories.MyPictures
                actRoot = "My Pictures"
            Case MusicType.Music
                root = My.Computer.FileSystem.SpecialDirectories.MyMusic
                actRoot = "My Music"
            Case MusicType.Videos
                root = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                actRoot = "My Documents"
        End Select
        For Each curnode In nodeList
            ' Swaps the root label for the disk path, for example "My Music\Live" becomes MyMusic
            ' & "\Live".
            sel.Add(Replace(curnode.Attributes.Item(2).InnerText, actRoot, root, 1, 1))
        Next
        Return sel
    End Function
    ''' <summary>
    ''' Sets the node and all its descendants to the same state.
    ''' </summary>
    Public Sub TickNodes(ByVal tick As Boolean, ByRef node As TreeNode)
        Dim subnode As TreeNode
        node.Checked = tick
        For Each subnode In node.Nodes
            If Not subnode.Nodes Is Nothing Then TickNodes(tick, subnode)
        Next
    End Sub
    ''' <summary>
    ''' Returns the number of entries written. For pictures this can be fewer than the files found,
    ''' since images whose size reads as zero are left out.
    ''' </summary>
    Public Function SaveItemsToXML(ByVal FileToRead As String, ByVal FileToWrite As String, ByVal SpecialFolder As Integer) As Integer
        Dim cnt As Integer = 0
        Dim s() As String
        Dim ttlItems As Integer = 0
        s = GetAllFileNames(FileToRead, SpecialFolder)
        sr = New StreamWriter(FileToWrite, False, System.Text.Encoding.UTF8)
        sr.WriteLine("<?xml version=""1.0"" encoding=""utf-8"" ?>")
        ' A single Nothing element is the "no files" sentinel from GetAllFileNames. Only the
        ' declaration is written, and the function returns 0.
        If (s.Length = 1 And s(0) Is Nothing) Then
            sr.Close()
            Exit Function
        End If
        Select Case SpecialFolder
            Case MusicType.Pictures
                sr.WriteLine("<images>")

                For cnt = 0 To s.Length - 1
                    Dim addSize As Size = JpgSize(s(cnt))
                    If addSize.Width > 0 And addSize.Height > 0 Then
                        sr.WriteLine("<img src=""" & Replace(s(cnt), "&", "&amp;") & """ width=""" & addSize.Width & """ height=""" & addSize.Height & """ />")
                        ttlItems = ttlItems + 1
                    End If

                Next
                sr.WriteLine("</images>")

            Case MusicType.Music
                sr.WriteLine("<songs>")
                For cnt = 0 To s.Length - 1
                    sr.WriteLine(vbTab & "<songinfo>")
                    sr.WriteLine(vbTab & vbTab & "<url>" & Replace(s(cnt), "&", "&amp;") & "</url>")
                    sr.WriteLine(vbTab & vbTab & "<name></name>")
                    sr.WriteLine(vbTab & "</songinfo>")
                    ttlItems = ttlItems + 1

                Next
                sr.WriteLine("</songs>")
            Case MusicType.Videos
                sr.WriteLine("<movies>")
                For cnt = 0 To s.Length - 1
                    ' moviename is just the item's index in the list.
                    sr.WriteLine("<movie url=""" & Replace(s(cnt), "&", "&amp;") & """ moviename=""" & CStr(cnt) & """ />")

                    ttlItems = ttlItems + 1
                Next
                sr.WriteLine("</movies>")
        End Select
        sr.Close()
        Return ttlItems
    End Function

    ''' <summary>
    ''' Only files directly inside each ticked folder are listed; a subfolder counts only if it is
    ''' ticked itself.
    ''' </summary>
    Public Function GetAllFileNames(ByVal filename As String, ByVal SpecialFolder As Integer) As String()
        Dim s() As String
        Dim allFileNames() As String
        Dim sels As ArrayList
        Dim cnt As Integer = 0

        ' The one-element array holding Nothing stands for "empty" until AddArrays replaces it
        ' with the first batch.
        ReDim allFileNames(0)
        sels = GetSelectedFolders(filename, SpecialFolder)

        Select Case SpecialFolder
            Case MusicType.Pictures
                For cnt = 0 To sels.Count - 1
                    s = Directory.GetFiles(sels(cnt).ToString, "*.jpg")
                    If s.Length > 0 Then
                        allFileNames = AddArrays(allFileNames, s)
                    End If
                Next
            Case MusicType.Music
                For cnt = 0 To sels.Count - 1
                    s = Directory.GetFiles(sels(cnt).ToString, "*.mp3")
                    If s.Length > 0 Then
                        allFileNames = AddArrays(allFileNames, s)
                    End If
                Next

            Case MusicType.Videos
                For cnt = 0 To sels.Count - 1
                    s = Directory.GetFiles(sels(cnt).ToString, "*.flv")
                    If s.Length > 0 Then
                        allFileNames = AddArrays(allFileNames, s)
                    End If
                Next

        End Select
        Return allFileNames
    End Function
    Private Function AddArrays(ByVal first() As String, ByVal second() As String) As String()
        If first.Length = 1 AndAlso first(0) Is Nothing Then Return second

        ' Example: 2 existing and 3 new names give indexes 0 to 4, with the new ones starting at
        ' index 2.
        Dim combined(first.Length + second.Length - 1) As String
        first.CopyTo(combined, 0)
        second.CopyTo(combined, first.Length)
        Return combined
    End Function

    ''' <summary>
    ''' Returns Size(0, 0) for anything it cannot read, including a missing or locked file, through
    ''' err_end.
    ''' </summary>
    Private Function JpgSize(ByVal filename As String) As Size
        'Get the width and height of a jpeg file.
        'Create a buffer to read the start of the file.
        Dim buff As Byte() = New Byte(10) {}

        'Open the file to read the buffer.
        On Error GoTo err_end
        Using s As FileStream = New FileStream(filename, FileMode.Open)
            'Read the buffer from the file.
            s.Read(buff, 0, 11)

            'Ensure that the file is a proper jpeg image by checking for the
            'presence of certain values in the buffer.
            If buff(0) <> &HFF _
            OrElse buff(1) <> &HD8 _
            OrElse buff(2) <> &HFF _
            OrElse buff(3) <> &HE0 _
            OrElse buff(6) <> &H4A _
            OrElse buff(7) <> &H46 _
            OrElse buff(8) <> &H49 _
            OrElse buff(9) <> &H46 _
            OrElse buff(10) <> 0 Then
                'Shouldn't ever get here as "filename" should always point to a
                'jpeg image file, but I put this here to ensure that it does not
                'try to read "invalid" jpeg files and throw spurious exceptions.
                If buff(0) <> &HFF _
                OrElse buff(1) <> &HD8 _
                OrElse buff(2) <> &HFF _
                OrElse buff(3) <> &HE1 _
                OrElse buff(6) <> &H45 _
                OrElse buff(7) <> &H78 _
                OrElse buff(8) <> &H69 _
                OrElse buff(9) <> &H66 _
                OrElse buff(10) <> 0 Then
                    Return New Size(0, 0)
                End If
            End If

            'Set the stream position back to the start of the stream so that the entire file
            's length can be read.  This is important because Jpeg files store their height
            'and widths in different places.
            s.Position = 2

            'Seek to the start of the Start Of Frame marker.
            Do
                ' Every exit path inside the loop leaves it either at a frame segment or with a
                ' zero size.
                Dim seglen As Integer

                'Read 2 bytes from the file, starting at the current stream position, i.e. "2".
                'This is the size of the current segment.
                s.Read(buff, 0, 2)

                'Check that this is the start of a segment.
                If buff(0) <> &HFF Then
                    Return New Size(0, 0)
                End If

                'Check whether this segment is a Start Of Frame marker (C0 to CF, bar C4, C8
                'and CC: baseline, extended, progressive, lossless...).  Exit the loop if so.
                If buff(1) >= &HC0 And buff(1) <= &HCF And buff(1) <> &HC4 And buff(1) <> &HC8 And buff(1) <> &HCC Then
                    Exit Do
                End If

                'Read the next 2 bytes from the stream.  This is now the current segment's
                'length.
                s.Read(buff, 0, 2)

                'Calculate the current segment's length.  In jpeg format, the two-byte
                'length value is stored with the MSB first, so to convert to an integer
                'the MSB is shifted to the high end of the integer variable.
                seglen = buff(0) * 256 + buff(1)

                'Check for completely "empty" segments, which can be ignored.
                If seglen = 0 Then
                    Return New Size(0, 0)
                End If

                'Move the stream on to the next segment.
                s.Position += seglen - 2
            Loop

            'Skip past the SOF marker and the 2 bytes for that segment's length.  The
            'next byte is the Bits Per Pixel.  The two bytes after that are the image's
            'height, and the two bytes after that are the widghth.  Skip this one byte and
            'read 4 bytes into the buffer.
            s.Seek(3, SeekOrigin.Current)
            ' Height is stored before width. Example: bytes 01 E0 02 80 give h = 480 and w = 640.
            s.Read(buff, 0, 4)

            'To convert the two bytes from the buffer to an integer, the "high" byte, i.e.
            'the first one, must be shifted to the high end of the integer variable.  The
            'low byte is then simply added to it.
            Dim h As Integer = buff(0) * 256 + buff(1)
            Dim w As Integer = buff(2) * 256 + buff(3)

            'Return a new size object with the height and width of the jpeg image.
            Return New Size(w, h)
        End Using
err_end:
        Return New Size(0, 0)
    End Function


    ''' <summary>
    ''' Gives 0 when the file is missing or fails to parse. A MediaType other than 1 to 3 leaves
    ''' filename as the folder path, so File.Exists is False.
    ''' </summary>
    Public Function XMLFileNodeCount(ByVal MediaType As Integer) As Integer
        'returns the number of nodes in a particular xml file
        'depending on the type of media
        Dim filename As String = MyApp.AppDirectory & "\Interactive\"
        Dim xmlNodeName As String = ""
        Dim xDoc As New XmlDocument
        xDoc.XmlResolver = Nothing
        Select Case MediaType
            Case MusicType.Pictures
                filename = filename & "Photos.xml"
                xmlNodeName = "img"
            Case MusicType.Music
                filename = filename & "Music.xml"
                xmlNodeName = "songinfo"
            Case MusicType.Videos
                filename = filename & "Videos.xml"
                xmlNodeName = "movie"
        End Select
        If System.IO.File.Exists(filename) Then
            Try

                xDoc.Load(filename)
                Return xDoc.GetElementsByTagName(xmlNodeName).Count
            Catch
                Return 0
            End Try
        Else
            Return 0
        End If
    End Function

    Public Sub RefreshFolders(ByVal filename As String, ByVal SpecialFolder As Integer, ByRef tree As TreeView)
        'Load the folders from the filesystem, check the appropriate ones based on the xml data
        Dim collection As TreeNodeCollection
        Dim result() As TreeNode
        Dim sel As ArrayList
        Dim cnt As Integer = 0
        Dim subcnt As Integer = 0
        ' The selection is read before the tree is rebuilt, because LoadFoldersFromFS clears every
        ' node.
        sel = GetSelectedFolders(filename, SpecialFolder)
        LoadFoldersFromFS(tree, SpecialFolder)

        collection = tree.Nodes
        For cnt = 0 To sel.Count - 1
            ' Searches all levels by node key, which is the full path. A saved folder that no
            ' longer exists finds nothing and is dropped.
            result = collection.Find(sel.Item(cnt).ToString, True)
            For subcnt = 0 To result.Length - 1
                result(subcnt).Checked = True
            Next
        Next
    End Sub

End Module
