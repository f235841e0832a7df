Public Class frmSplash

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmSplash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'check to make sure we have admin rights if using vista
        Status(5, "Checking for Admin Rights...")
        ' Load runs on the UI thread, so the label is repainted now; otherwise the first message
        ' would not show before the checks below.
        Me.Update()

        Cursor.Current = Cursors.WaitCursor
        ' The major version (the OSVersion text before its first dot) is compared with 6. Without
        ' administrator rights the form closes before the logo is loaded or the chime worker
        ' starts.
        If CInt(Split(My.Computer.Info.OSVersion, ".")(0)) >= 6 And Not New System.Security.Principal.WindowsPrincipal(System.Security.Principal.WindowsIdentity.GetCurrent()).IsInRole(System.Security.Principal.WindowsBuiltInRole.Administrator) Then
            Me.Close()
            Exit Sub
        End If
        Status(8, "Initializing...")
        LoadAndSizeLogos(True)

        Status(15)

        ' RunWorkerAsync throws if the worker is already running.
        If Not BackgroundWorker1.IsBusy Then
            BackgroundWorker1.RunWorkerAsync()
        End If
        Cursor.Show()

    End Sub

    Private Sub LoadAndSizeLogos(Optional ByVal ShowStatus As Boolean = False)
        Dim CustomerPicture As String = MyApp.AppDirectory & "\Customer.jpg"
        If System.IO.File.Exists(CustomerPicture) Then
            Dim pic As Bitmap = New Bitmap(My.Resources.PB_Logo)
            Dim CustPic As New Bitmap(CustomerPicture)
            Dim LogoArea As Integer = (pic.Width * pic.Height)
            Dim CustPicArea As Integer = (CustPic.Width * CustPic.Height)
            Dim newH As Integer = 0
            Dim newW As Integer = 0
            Dim DesiredSize As Rectangle
            Dim CustDesiredSize As Rectangle
            Dim percent As Double = 0

            'check to see if the custpic is bigger in area than our logo
            'scale it to X%
            If CustPicArea > LogoArea * 0.8 Then
                percent = System.Math.Sqrt(LogoArea / CustPicArea)
                percent = percent * 0.8
                newW = CustPic.Width * percent
                newH = CustPic.Height * percent
                CustPic = ShrinkImage(CustPic, newW, newH, True)
            End If
            If ShowStatus Then Status(10)

            'if the combined images size is taller than window, then rescale
            If CustPic.Height + pic.Height > Screen.GetBounds(Me).Height Then
                ' Both images are scaled by the same factor so their relative sizes are kept.
                percent = Screen.GetBounds(Me).Height / (CustPic.Height + pic.Height)
                newW = CustPic.Width * percent
                newH = CustPic.Height * percent
                CustPic = ShrinkImage(CustPic, newW, newH, True)
                newW = pic.Width * percent
                newH = pic.Height * percent
                pic = ShrinkImage(pic, newW, newH, True)
            End If

            'if the combined images size is wider than window, then rescale
            If CustPic.Width + pic.Width > Screen.GetBounds(Me).Width Then
                percent = Screen.GetBounds(Me).Width / (CustPic.Width + pic.Width)
                newW = CustPic.Width * percent
                newH = CustPic.Height * percent
                CustPic = ShrinkImage(CustPic, newW, newH, True)
                newW = pic.Width * percent
                newH = pic.Height * percent
                pic = ShrinkImage(pic, newW, newH, True)
            End If

            ' The two images are centred vertically as one block, customer picture on top. The
            ' logo starts CustPic.Height below it, and each image is centred horizontally on its
            ' own.
            CustDesiredSize = New Rectangle(Screen.GetBounds(Me).Width / 2 - CustPic.Width / 2, _
                            (Screen.GetBounds(Me).Height / 2) - ((CustPic.Height + pic.Height) / 2), CustPic.Width, CustPic.Height)

            DesiredSize = New Rectangle(Screen.GetBounds(Me).Width / 2 - pic.Width / 2, _
                            (Screen.GetBounds(Me).Height / 2) - ((CustPic.Height + pic.Height) / 2) + CustPic.Height, pic.Width, pic.Height)

            Dim picDrawing As New Bitmap(SystemInformation.PrimaryMonitorSize.Width, SystemInformation.PrimaryMonitorSize.Height)
            Dim gr2 As Graphics = Graphics.FromImage(picDrawing)

            gr2.DrawImage(CustPic, CustDesiredSize)
            gr2.DrawImage(pic, DesiredSize)
            Me.pnlLogo.BackgroundImage = picDrawing
            gr2.Dispose()
            CustPic.Dispose()
            pic.Dispose()
        Else
            Me.pnlLogo.BackgroundImage = My.Resources.PB_Logo
            If ShowStatus Then Status(10)
        End If
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' WaitToComplete blocks the worker thread, not the form, so the log entry is written only
        ' after the chime ends.
        My.Computer.Audio.Play(My.Resources.PBChime, AudioPlayMode.WaitToComplete)
        If MyApp.LogEvents Then My.Application.Log.WriteEntry("Play Wave")
    End Sub

    ''' <summary>
    ''' Show the user the specified progress and (optionally) update the status window
    ''' </summary>
    Public Sub Status(ByVal Pct As Integer, Optional ByVal text As String = "")
        If text.Length > 0 Then
            ' A long blank string is painted first so that leftovers of a longer earlier message
            ' are covered.
            lblStatus.Text = "                                                                                            "
            lblStatus.Update()
            lblStatus.Text = text
            lblStatus.Update()
        End If
        ' Pct must lie within the bar's Minimum and Maximum or setting Value throws. text must not
        ' be Nothing.
        ProgressBar1.Value = Pct
        ProgressBar1.Update()
    End Sub

End Class
