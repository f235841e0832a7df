Imports System.Drawing.IconLib
Imports SELRIVEL.modShortcuts

''' <summary>
''' Writes PNG files named Name plus size (e.g. Game32.png) into a folder under the application
''' directory. Call Init first.
''' </summary>
Public NotInheritable Class clsPNGsFromIcon
    Private _DestinationDirectory As String
    Private _Name As String
    Private _IconFile As String
    Private _IconIndex As Integer
    Private _Image As Image

    Public Sub Init(DestinationDirectory As String, Name As String, IconFile As String, IconIndex As Integer, Image As Image)
        _DestinationDirectory = DestinationDirectory
        _Name = Name
        _IconFile = IconFile
        _IconIndex = IconIndex
        _Image = Image
    End Sub

    Public Sub CreateAllPNGfiles()

        Dim arraySizes(2) As String ' ** 16 and 128 do not exist directly in the icon file themnselves.
        arraySizes(0) = "32"
        arraySizes(1) = "48"
        arraySizes(2) = "256"
        ' Environment variables in the icon path are expanded before checking, so paths like
        ' %SystemRoot%\... work.
        If IO.File.Exists(Environment.ExpandEnvironmentVariables(_IconFile)) Then
            For Each itm As String In arraySizes
                ' ** We are going to create the smallest, most common size, 32x32 as that is our baseline
                ' ** If we are unable to get it from the icon, we will default to the logo image we sent in.
                Try
                    ' Existing PNGs are kept; only missing sizes are written.
                    If Not IO.File.Exists(MyApp.AppDirectory & "\" & _DestinationDirectory & "\" & _Name & itm & ".png") Then
                        ' The size string is implicitly converted to Integer here, e.g. "48"
                        ' becomes 48.
                        Dim BigImg As Image = GetBestImageFromIcon(Environment.ExpandEnvironmentVariables(_IconFile), _IconIndex, itm)
                        If Not IsNothing(BigImg) Then
                            BigImg.Save(MyApp.AppDirectory & "\" & _DestinationDirectory & "\" & _Name & itm & ".png", System.Drawing.Imaging.ImageFormat.Png)
                            BigImg.Dispose()
                        Else
                            _Image.Save(MyApp.AppDirectory & "\" & _DestinationDirectory & "\" & _Name & itm & ".png", System.Drawing.Imaging.ImageFormat.Png)
                        End If
                    End If
                Catch ex As Exception
                    ' ** If we land here, there could have been an issue getting the icon, so lets try an alternative way to get the image, if it exists.

                    Dim SmallImg As Image = ImageFromIco(_IconFile, _IconIndex)

                    If Not IsNothing(SmallImg) Then
                        SmallImg.Save(MyApp.AppDirectory & "\" & _DestinationDirectory & "\" & _Name & itm & ".png", System.Drawing.Imaging.ImageFormat.Png)
                    Else
                        ' ** If we land here, give up, is game is gonna be ugly.
                        _Image.Save(MyApp.AppDirectory & "\" & _DestinationDirectory & "\" & _Name & itm & ".png", System.Drawing.Imaging.ImageFormat.Png)
                    End If
                End Try
            Next
        Else
            ' ** Icon(File path) does not exist, so we can only make default size icon 32x32 from logo image we received.

            _Image.Save(MyApp.AppDirectory & "\" & _DestinationDirectory & "\" & _Name & "32" & ".png", System.Drawing.Imaging.ImageFormat.Png)
            ' All three files get the same unscaled logo image, replacing any that already exist.
            _Image.Save(MyApp.AppDirectory & "\" & _DestinationDirectory & "\" & _Name & "48" & ".png", System.Drawing.Imaging.ImageFormat.Png)
            _Image.Save(MyApp.AppDirectory & "\" & _DestinationDirectory & "\" & _Name & "256" & ".png", System.Drawing.Imaging.ImageFormat.Png)

        End If

    End Sub


    ' ** Found on the web, seems to work well
    Private Function GetBestImageFromIcon(IconfileWithPath As String, IconIndex As Integer, DesiredSize As Integer, Optional GetBest As Boolean = False) As Image
        Dim bestIndex As Integer
        Dim best As IconImage
        Dim multiIcon As MultiIcon
        Dim index As Integer = 0
        Dim sizeKey As String = ""

        multiIcon = New MultiIcon()
        multiIcon.Load(IconfileWithPath)
        Dim iconImage As IconImage
        ' Keys are the three-digit width plus the bit depth, e.g. a 48-pixel 32-bit image gives
        ' "04832", so sorting groups images by width.
        Dim sizeList As SortedList = New SortedList()
        For Each iconImage In multiIcon(IconIndex)
            sizeKey = Format(iconImage.Size.Width, "000") & GetFriendlyBitDepth(iconImage.PixelFormat)
            ' Add throws if two images share a width and depth; the caller's Catch handles that.
            sizeList.Add(sizeKey, index)
            index += 1
        Next iconImage
        bestIndex = -1
        If GetBest Then
            bestIndex = sizeList.GetByIndex(sizeList.Count - 1)
        Else
            Dim sDesiredSize As String = Format(DesiredSize, "000")
            ' Searching backwards picks the highest-sorting key for the wanted width.
            For index = sizeList.Count - 1 To 0 Step -1
                If Left(sizeList.GetKey(index), 3) = sDesiredSize Then
                    bestIndex = sizeList.GetByIndex(index)
                    Exit For
                End If
            Next
            If bestIndex = -1 Then
                ' With no image of the wanted width, the last-sorting image is used. An icon with
                ' no images makes GetByIndex(-1) throw.
                bestIndex = sizeList.GetByIndex(sizeList.Count - 1)
            End If
        End If
        best = multiIcon(IconIndex).Item(bestIndex)
        ' The bitmap keeps its own size, so a fallback image may not match the size in the file
        ' name.
        Return best.Icon.ToBitmap

    End Function

    Private Function GetFriendlyBitDepth(pixelFormat As System.Drawing.Imaging.PixelFormat) As String
        ' Two-character codes keep keys aligned for sorting. Other formats give "Unknown".
        Select Case pixelFormat
            Case System.Drawing.Imaging.PixelFormat.Format1bppIndexed
                Return "01"
            Case System.Drawing.Imaging.PixelFormat.Format4bppIndexed
                Return "04"
            Case System.Drawing.Imaging.PixelFormat.Format8bppIndexed
                Return "08"
            Case System.Drawing.Imaging.PixelFormat.Format24bppRgb
                Return "24"
            Case System.Drawing.Imaging.PixelFormat.Format32bppArgb, System.Drawing.Imaging.PixelFormat.Format32bppRgb
                Return "32"
            Case Else
                Return "Unknown"
        End Select
    End Function


End Class
