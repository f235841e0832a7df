' Stand-in for the IconLib library (System.Drawing.IconLib), which is not served here. It parses real
' .ico files into their images, with only the members the program calls.
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO

Namespace System.Drawing.IconLib
    ''' <summary>The icons of one file; an .ico file holds one.</summary>
    Public Class MultiIcon
        Private ReadOnly _Icons As New List(Of SingleIcon)

        Default Public ReadOnly Property Item(ByVal Index As Integer) As SingleIcon
            Get
                Return _Icons(Index)
            End Get
        End Property

        ''' <summary>
        ''' This stub reads only .ico files, while IconLib's MultiIcon.Load also takes icons from
        ''' .dll and .exe files.
        ''' </summary>
        Public Sub Load(ByVal FileName As String)
            Dim Data As Byte() = File.ReadAllBytes(FileName)
            _Icons.Clear()
            Using r As New BinaryReader(New MemoryStream(Data))
                If r.ReadUInt16() <> 0 OrElse r.ReadUInt16() <> 1 Then Throw New InvalidDataException("Not an icon file: " & FileName)
                Dim Icon As New SingleIcon
                Dim Count As Integer = r.ReadUInt16()
                For i As Integer = 0 To Count - 1
                    Dim Entry As Byte() = r.ReadBytes(16)
                    Dim Size As Integer = BitConverter.ToInt32(Entry, 8)
                    Dim Offset As Integer = BitConverter.ToInt32(Entry, 12)
                    If Offset + Size > Data.Length Then Throw New InvalidDataException("Truncated icon file: " & FileName)
                    Icon.Add(New IconImage(Entry, Data, Offset, Size))
                Next
                _Icons.Add(Icon)
            End Using
        End Sub
    End Class

    Public Class SingleIcon
        Inherits List(Of IconImage)
    End Class

    Public Class IconImage
        Private ReadOnly _Ico As Byte()

        Public ReadOnly Property Size As Size
        Public ReadOnly Property PixelFormat As PixelFormat

        Friend Sub New(ByVal Entry As Byte(), ByVal Data As Byte(), ByVal Offset As Integer, ByVal Length As Integer)
            Dim Width As Integer = If(Entry(0) = 0, 256, CInt(Entry(0)))
            Dim Height As Integer = If(Entry(1) = 0, 256, CInt(Entry(1)))
            Size = New Size(Width, Height)
            Dim IsPng As Boolean = Length > 4 AndAlso Data(Offset) = &H89 AndAlso Data(Offset + 1) = &H50
            Dim BitCount As Integer = If(IsPng, 32, BitConverter.ToUInt16(Data, Offset + 14))
            Select Case BitCount
                Case 1 : PixelFormat = PixelFormat.Format1bppIndexed
                Case 4 : PixelFormat = PixelFormat.Format4bppIndexed
                Case 8 : PixelFormat = PixelFormat.Format8bppIndexed
                Case 24 : PixelFormat = PixelFormat.Format24bppRgb
                Case 32 : PixelFormat = PixelFormat.Format32bppArgb
                Case Else : PixelFormat = PixelFormat.Undefined
            End Select
            ' A one-image .ico file of its own, so that System.Drawing.Icon can open it.
            _Ico = New Byte(6 + 16 + Length - 1) {}
            _Ico(2) = 1
            _Ico(4) = 1
            Array.Copy(Entry, 0, _Ico, 6, 12)
            BitConverter.GetBytes(22).CopyTo(_Ico, 18)
            Array.Copy(Data, Offset, _Ico, 22, Length)
        End Sub

        Public ReadOnly Property Icon As Icon
            Get
                Return New Icon(New MemoryStream(_Ico))
            End Get
        End Property
    End Class
End Namespace
