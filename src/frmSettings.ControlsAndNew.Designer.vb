Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip_totlol As System.Windows.Forms.ToolTip
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents ToolTip_Movavi As System.Windows.Forms.ToolTip
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents lblCallout As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents LinkWebSiteDirectory As System.Windows.Forms.LinkLabel
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents chkTouchScreen As System.Windows.Forms.CheckBox
    Friend WithEvents btnPhotosRefreshFolders As System.Windows.Forms.Button
    Friend WithEvents btnMusicRefeshFolders As System.Windows.Forms.Button
    Friend WithEvents btnVideoRefeshFolders As System.Windows.Forms.Button
    Friend WithEvents picLoading As System.Windows.Forms.PictureBox
    Friend WithEvents Photos_BackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents Music_BackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents Videos_BackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolTip_Music As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip_Photos As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip_Sites As System.Windows.Forms.ToolTip

    Public Sub New()
        web = New System.Net.WebClient()
        DownloadFile = ""
        SelectingBranch = False
        IgnoreNodeCheck = False
        TempPhotosTreeForThread = New System.Windows.Forms.TreeView()
        TempMusicTreeForThread = New System.Windows.Forms.TreeView()
        TempVideosTreeForThread = New System.Windows.Forms.TreeView()
        myfont = New System.Drawing.Text.PrivateFontCollection()
        FontLen = My.Resources.ProFontWindows.Length
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents LargeImageListApps As System.Windows.Forms.ImageList
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnReturn2KidDesktop As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnWizard As System.Windows.Forms.Button
    Friend WithEvents LargeImageListKids As System.Windows.Forms.ImageList
    Friend WithEvents ilsIcons32 As System.Windows.Forms.ImageList
    Friend WithEvents pnlKids As System.Windows.Forms.Panel
    Friend WithEvents btnEditKid As System.Windows.Forms.Button
    Friend WithEvents btnRemoveKid As System.Windows.Forms.Button
    Friend WithEvents btnAddKid As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnlApps As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnBrowseApps As System.Windows.Forms.Button
    Friend WithEvents btnRemoveApp As System.Windows.Forms.Button
    Friend WithEvents ListViewApps As System.Windows.Forms.ListView
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents pnlStartUpShutDown As System.Windows.Forms.Panel
    Friend WithEvents grpShutDown As System.Windows.Forms.GroupBox
    Friend WithEvents radioNoExit As System.Windows.Forms.RadioButton
    Friend WithEvents radioExit2Win As System.Windows.Forms.RadioButton
    Friend WithEvents radioShutDown As System.Windows.Forms.RadioButton
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents radioAdvanced As System.Windows.Forms.RadioButton
    Friend WithEvents radioPrimarilyAdult As System.Windows.Forms.RadioButton
    Friend WithEvents radioPrimarilyKid As System.Windows.Forms.RadioButton
    Friend WithEvents grpStartUp As System.Windows.Forms.GroupBox
    Friend WithEvents tboxWinPassword As System.Windows.Forms.TextBox
    Friend WithEvents checkAutoLogin As System.Windows.Forms.CheckBox
    Friend WithEvents radioBoot As System.Windows.Forms.RadioButton
    Friend WithEvents radioManual As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip_BackyardBtn As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip_Wizardbtn As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTipWindowsBtn As System.Windows.Forms.ToolTip
    Friend WithEvents RadioHibernate As System.Windows.Forms.RadioButton
    Friend WithEvents btnChangeIcon As System.Windows.Forms.Button
    Friend WithEvents LargeImageListSites As System.Windows.Forms.ImageList

End Class
