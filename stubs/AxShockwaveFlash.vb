' Stand-in for the Flash player ActiveX control (AxShockwaveFlashObjects.AxShockwaveFlash). There is
' no Flash engine here and no movie runs: this plain control keeps the movie's file name and the
' calls handed to the movie, so that the program's own code around the player runs.
Imports System.Collections.Generic
Imports System.Windows.Forms

Namespace AxShockwaveFlashObjects
    Public Class AxShockwaveFlash
        Inherits Control

        Private _ContainingControl As ContainerControl

        ''' <summary>Raised when the movie calls out to its host.</summary>
        Public Event FlashCall As _IShockwaveFlashEvents_FlashCallEventHandler

        ''' <summary>The movie file the player shows.</summary>
        Public Property Movie As String = ""

        ''' <summary>The calls the program has made into the movie, oldest first.</summary>
        Public ReadOnly Property CallsToMovie As New List(Of String)

        ''' <summary>The form that holds the player, as the ActiveX host reports it.</summary>
        Public Property ContainingControl As ContainerControl
            Get
                If _ContainingControl Is Nothing Then Return Me.FindForm()
                Return _ContainingControl
            End Get
            Set(value As ContainerControl)
                _ContainingControl = value
            End Set
        End Property

        ''' <summary>Calls a movie function (an ExternalInterface invoke request); no movie answers here.</summary>
        Public Function CallFunction(ByVal request As String) As String
            CallsToMovie.Add(request)
            Return "<undefined/>"
        End Function
    End Class

    Public Delegate Sub _IShockwaveFlashEvents_FlashCallEventHandler(ByVal sender As Object, ByVal e As _IShockwaveFlashEvents_FlashCallEvent)

    Public Class _IShockwaveFlashEvents_FlashCallEvent
        Public request As String

        Public Sub New(ByVal request As String)
            Me.request = request
        End Sub
    End Class
End Namespace
