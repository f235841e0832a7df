' Copies pixel rectangles between GDI device contexts with BitBlt, using BLITMODE raster-operation
' codes. ScreenCapture copies part of the screen into a new Bitmap. The Blit overloads form a
' chain: the Control version creates Graphics objects, the Graphics version takes their HDCs, and
' the Point/Rectangle version unpacks coordinates for BitBlt. Each step releases what it acquired
' after the inner call returns.
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

''' <summary>
''' Class implementing the bitblt functionality and other functions.
''' </summary>
Public NotInheritable Class clsBitBlit
    ''' <summary>
    ''' Blit mode
    ''' </summary>
    Public Enum BLITMODE
        DestInvert = &H550009
        MergeCopy = &HC000CA
        MergePaint = &HBB0226
        NotSrcCopy = &H330008
        NotSrcErase = &H1100A6
        SrcAnd = &H8800C6
        SrcCopy = &HCC0020
        SrcErase = &H440328
        SrcInvert = &H660046
        SrcPaint = &HEE0086
    End Enum
    '*******************************************************
    '* Note: I just use some of these blit modes. A list
    '* with the most used of this modes can be found here:
    '* http://www.vbarchiv.net/tipps/tipp_1480-Grafiken-schneller-kopieren.html
    '*******************************************************

    Public Shared Function ScreenCapture(ByVal grabRect As Rectangle) As Bitmap

        Dim outputBmp As New Bitmap(grabRect.Width, grabRect.Height)
        Dim g As Graphics = Graphics.FromImage(outputBmp)
        Dim destHdc As System.IntPtr = g.GetHdc

        Dim screenHdc As Integer = GetDC(0)
        ' For a grabRect at (100, 50) sized 200x80, the bitmap is 200x80 and receives the screen
        ' pixels from x 100–299 and y 50–129.
        BitBlt(destHdc.ToInt32, 0, 0, grabRect.Width, grabRect.Height, screenHdc, _
                                grabRect.Left, grabRect.Top, BLITMODE.SrcCopy)
        ReleaseDC(0, screenHdc)

        ' The bitmap's HDC is released before the Graphics is disposed and the bitmap is returned,
        ' so GDI hands the drawing back first.
        g.ReleaseHdc(destHdc)
        g.Dispose()

        Return outputBmp
    End Function
    Public Shared Sub Blit(ByVal destHdc As IntPtr, ByVal destX As Integer, ByVal destY As Integer, ByVal width As Integer, ByVal height As Integer, ByVal srcHDC As IntPtr, ByVal xSrc As Integer, ByVal ySrc As Integer, ByVal mode As BLITMODE)
        BitBlt(destHdc.ToInt32, destX, destY, width, height, srcHDC.ToInt32, xSrc, ySrc, mode)
    End Sub
    Public Shared Sub Blit(ByVal destHdc As IntPtr, ByVal destPoint As Point, ByVal srcHdc As IntPtr, ByVal srcRect As Rectangle, ByVal mode As BLITMODE)
        ' The source rectangle gives both the copy size and the source origin, while the
        ' destination gets only a point, so the copied area is not scaled.
        BitBlt(destHdc.ToInt32, destPoint.X, destPoint.Y, srcRect.Width, srcRect.Height, srcHdc.ToInt32, srcRect.Left, srcRect.Top, mode)
    End Sub
    Public Shared Sub Blit(ByVal destSurface As Graphics, ByVal destPoint As Point, ByVal srcSurface As Graphics, ByVal srcRect As Rectangle, ByVal mode As BLITMODE)
        Dim destHdc As IntPtr = destSurface.GetHdc
        Dim srcHdc As IntPtr = srcSurface.GetHdc

        Blit(destHdc, destPoint, srcHdc, srcRect, mode)

        destSurface.ReleaseHdc(destHdc)
        srcSurface.ReleaseHdc(srcHdc)
    End Sub
    Public Shared Sub Blit(ByVal destControl As Control, ByVal destPoint As Point, ByVal srcControl As Control, ByVal srcRect As Rectangle, ByVal mode As BLITMODE)
        ' These are temporary surfaces, disposed below, and anything drawn this way is lost when
        ' the control next repaints.
        Dim destSurface As Graphics = destControl.CreateGraphics
        Dim srcSurface As Graphics = srcControl.CreateGraphics

        Blit(destSurface, destPoint, srcSurface, srcRect, mode)

        destSurface.Dispose()
        srcSurface.Dispose()
    End Sub
End Class 'clsBitBlit
