Imports SELRIVEL

''' <summary>Shared set-up for the tests: a clean program folder and answers to dialogs.</summary>
Module TestHelpers
    Public Const RegistryKey As String = "Software\BribeBex Co.\Peanut Butter PC"

    ''' <summary>Empties the program's folder, registry and state as on a first start.</summary>
    Public Sub FreshProgram()
        MyApp.AppDirectory = Application.StartupPath
        For Each Folder As String In {"AppsAllowed", "SitesAllowed", "Interactive", "KidPictures"}
            If Directory.Exists(Path.Combine(MyApp.AppDirectory, Folder)) Then Directory.Delete(Path.Combine(MyApp.AppDirectory, Folder), True)
        Next
        File.Delete(Path.Combine(MyApp.AppDirectory, "Settings.xml"))
        File.Delete(Path.Combine(MyApp.AppDirectory, "KidPictures")) ' a file left in its place
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(RegistryKey, False)
        MyApp.Kids = New Collection
        MyApp.MasterListofApps = New Collection
        MyApp.MasterListofSites = New Collection
        MyApp.Password = ""
        MyApp.UseFlash = False
        MyApp.ShutDownMode = 0
        MyApp.ScreenW = 1024
        MyApp.ScreenH = 768
        GameOpen = False
    End Sub

    ''' <summary>Runs Reply on the next modal dialog (a message box included) once it shows.</summary>
    Public Function WhenDialogShows(ByVal Reply As Action(Of Form)) As Timer
        Dim Watch As New Timer With {.Interval = 100}
        AddHandler Watch.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If f.Modal AndAlso f.Visible Then
                                           Watch.Stop()
                                           Reply(f)
                                           Exit For
                                       End If
                                   Next
                               End Sub
        Watch.Start()
        Return Watch
    End Function

    ''' <summary>Clicks the button whose text starts with Text on the form.</summary>
    Public Sub ClickButton(ByVal f As Form, ByVal Text As String)
        For Each b As Button In Controls(Of Button)(f)
            If b.Text.Replace("&", "").StartsWith(Text) Then
                b.PerformClick()
                Exit Sub
            End If
        Next
        Throw New InvalidOperationException("No button " & Text & " on " & f.Text)
    End Sub

    Public Function Controls(Of T As Control)(ByVal Parent As Control) As List(Of T)
        Dim Found As New List(Of T)
        For Each c As Control In Parent.Controls
            If TypeOf c Is T Then Found.Add(CType(c, T))
            Found.AddRange(Controls(Of T)(c))
        Next
        Return Found
    End Function

    ''' <summary>Pumps the message loop until Done or the timeout.</summary>
    Public Sub WaitFor(ByVal Done As Func(Of Boolean), Optional ByVal Seconds As Integer = 10)
        Dim Until As Date = Now.AddSeconds(Seconds)
        While Not Done() AndAlso Now < Until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ''' <summary>Calls a form's private handler, as a click on it would, and gives its result.</summary>
    Public Function Invoke(ByVal Target As Object, ByVal Method As String, ParamArray Args() As Object) As Object
        Return Target.GetType().GetMethod(Method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public).Invoke(Target, Args)
    End Function

    ''' <summary>A port on 127.0.0.1 that nothing listens on.</summary>
    Public Function FreePort() As Integer
        Dim Probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Probe.Start()
        FreePort = CType(Probe.LocalEndpoint, Net.IPEndPoint).Port
        Probe.Stop()
    End Function

    ''' <summary>A program shortcut in AppsAllowed for an executable script that notes its arguments.</summary>
    Public Function MakeProgram(ByVal Title As String) As String
        Dim Script As String = Path.Combine(Path.GetTempPath(), Title & ".sh")
        File.WriteAllText(Script, "#!/bin/sh" & vbLf & "echo ""$@"" > """ & Script & ".ran""" & vbLf)
        Process.Start("chmod", "+x """ & Script & """").WaitForExit()
        File.Delete(Script & ".ran")
        CreateShortCutFile(Title & ".sh", Script)
        Return Script
    End Function
End Module
