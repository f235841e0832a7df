' Stand-in for the vendor's licence web service (BELNEFEN.asmx), which can't be reached from here. It
' answers the SOAP calls the program makes, on 127.0.0.1, and always refuses: no serial number is
' blacklisted, none exists, none is activated. GetCurrentVersion answers the version it was started
' with. Usage: LicenceServer.exe <port> <version>
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml

Public Module LicenceServer
    Private Const ServiceNamespace As String = "https://www.BribeBex.com"

    Sub Main(ByVal args As String())
        Dim Listener As HttpListener = Start(CInt(args(0)), args(1))
        Console.WriteLine("Licence stand-in on http://127.0.0.1:" & args(0) & "/RMA/BELNEFEN.asmx")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>Starts answering on http://127.0.0.1:Port/ in the background.</summary>
    Public Function Start(ByVal Port As Integer, ByVal Version As String) As HttpListener
        Dim Listener As New HttpListener
        Listener.Prefixes.Add("http://127.0.0.1:" & Port & "/")
        Listener.Start()
        Dim Worker As New Threading.Thread(Sub()
                                               While Listener.IsListening
                                                   Try
                                                       Answer(Listener.GetContext(), Version)
                                                   Catch ex As HttpListenerException
                                                   Catch ex As ObjectDisposedException
                                                   End Try
                                               End While
                                           End Sub)
        Worker.IsBackground = True
        Worker.Start()
        Return Listener
    End Function

    Private Sub Answer(ByVal Context As HttpListenerContext, ByVal Version As String)
        Dim Request As New XmlDocument
        Dim Status As Integer = 200
        Dim Body As String
        Try
            Request.Load(Context.Request.InputStream)
            Dim Names As New XmlNamespaceManager(Request.NameTable)
            Names.AddNamespace("soap", "http://schemas.xmlsoap.org/soap/envelope/")
            Dim Operation As XmlElement = CType(Request.SelectSingleNode("/soap:Envelope/soap:Body/*", Names), XmlElement)
            ' The answer depends only on the operation's name: none of the request's arguments,
            ' such as a serial number, is read. Any operation but these four gets a SOAP fault
            ' with status 500.
            Select Case Operation.LocalName
                Case "IsBlackListed", "DoesExist"
                    Body = Result(Operation.LocalName, "false")
                Case "IsValidZipCode"
                    ' errCode 2: the serial number could not be looked up.
                    Body = Result(Operation.LocalName, "false", "<errCode>2</errCode>")
                Case "GetCurrentVersion"
                    Body = Result(Operation.LocalName, System.Security.SecurityElement.Escape(Version))
                Case Else
                    Status = 500
                    Body = Fault("Not served by the stand-in: " & Operation.LocalName)
            End Select
        Catch ex As Exception
            Status = 500
            Body = Fault(ex.Message)
        End Try
        Dim Bytes As Byte() = Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body>" & Body & "</soap:Body></soap:Envelope>")
        Context.Response.StatusCode = Status
        Context.Response.ContentType = "text/xml; charset=utf-8"
        Context.Response.ContentLength64 = Bytes.Length
        Context.Response.OutputStream.Write(Bytes, 0, Bytes.Length)
        Context.Response.Close()
    End Sub

    Private Function Result(ByVal Operation As String, ByVal Value As String, Optional ByVal Extra As String = "") As String
        Return "<" & Operation & "Response xmlns=""" & ServiceNamespace & """><" & Operation & "Result>" & Value & "</" & Operation & "Result>" & Extra & "</" & Operation & "Response>"
    End Function

    Private Function Fault(ByVal Message As String) As String
        Return "<soap:Fault><faultcode>soap:Server</faultcode><faultstring>" & System.Security.SecurityElement.Escape(Message) & "</faultstring></soap:Fault>"
    End Function
End Module
