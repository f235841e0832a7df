' Declares the fields of a partial Windows Forms form, with no logic of its own: a web client
' whose events can be handled, download timing values, two tree-selection flags, three spare tree
' views, private font state, and tab, image list and tray-icon controls.
Imports System.IO.Path
Imports Microsoft.VisualBasic
Imports System.Web
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.drawing
Imports System.drawing.drawing2d
Imports System.ComponentModel

Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Being WithEvents, its events can be handled by Handles clauses in any part of this partial
    ''' class.
    ''' </summary>
    Private WithEvents web As Net.WebClient

    Private DownloadStartTime As DateTime
    Private DownloadFile As String

    Private SelectingBranch As Boolean
    Private IgnoreNodeCheck As Boolean

    Private TempPhotosTreeForThread As TreeView
    Private TempMusicTreeForThread As TreeView
    Private TempVideosTreeForThread As TreeView

    ''' <summary>
    ''' A PrivateFontCollection holds fonts added from files or memory without installing them on
    ''' the system.
    ''' </summary>
    Private myfont As Drawing.Text.PrivateFontCollection
    Private fnthdl As GCHandle
    Private FontLen As Int32
    Private cnt As Integer

    ''' <summary>
    ''' Friend makes these controls reachable from other types in the assembly, and WithEvents lets
    ''' Handles clauses bind to their events.
    ''' </summary>
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ilsIcons48 As System.Windows.Forms.ImageList
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPageSites As System.Windows.Forms.TabPage
    Friend WithEvents TabPageAbout As System.Windows.Forms.TabPage
    Friend WithEvents TabPageGames As System.Windows.Forms.TabPage
    Friend WithEvents TabPageKids As System.Windows.Forms.TabPage
    Friend WithEvents TabPageOptions As System.Windows.Forms.TabPage
    Friend WithEvents TabPagePhotos As System.Windows.Forms.TabPage
    Friend WithEvents TabPageMusic As System.Windows.Forms.TabPage
    Friend WithEvents TabPageVideo As System.Windows.Forms.TabPage

    Private SlashedZeroFont As Drawing.Font
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
