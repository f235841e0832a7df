Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    Friend WithEvents pnlWebsites As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnBrowseSites As System.Windows.Forms.Button
    Friend WithEvents ListViewSites As System.Windows.Forms.ListView
    Friend WithEvents btnAddFromFavorites As System.Windows.Forms.Button
    Friend WithEvents btnRemoveSite As System.Windows.Forms.Button
    Friend WithEvents btnSiteOptions As System.Windows.Forms.Button
    Friend WithEvents btnRenameApp As System.Windows.Forms.Button
    Friend WithEvents ToolTip_About As System.Windows.Forms.ToolTip
    Friend WithEvents checkDisableRun As System.Windows.Forms.CheckBox
End Class
