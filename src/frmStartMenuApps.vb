Imports System.Runtime.InteropServices
Imports System.Security
Imports IWshRuntimeLibrary
Imports System.IO


Public Class frmStartMenuApps
	Private Structure SHFILEINFO
		Public hIcon As IntPtr
		Public iIcon As Integer
		Public dwAttributes As Integer
		<MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)> Public szDisplayName As String
		<MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)> Public szTypeName As String
	End Structure


	' shgfiFlags constants for SHGetFileInfo
	Private Const SHGFI_ICON As Integer = 256
	Private Const SHGFI_USEFILEATTRIBUTES As Integer = 16
	Private Const SHGFI_SYSICONINDEX As Integer = 16384
	Private Const SHGFI_SMALLICON As Integer = 1
	Private Const SHGFI_LARGEICON As Integer = 0

	Private arrDirs As String()
	Private colStartMenuApps As New Collection


	Private Sub LoadApps()
		Dim intImgIndex As Integer = 0
		Dim iPercentToMove As Integer
		Dim StartMenuApp As cGames
		Dim mShFileInfo As New SHFILEINFO

		ImageListSmall.Images.Clear()
		ImageListLarge.Images.Clear()
		ListView1.Items.Clear()
		ProgressBar1.Value = 0
		GetAllPrograms()		' Get all the programs from the Start Menu
		ImageListSmall.ImageSize = New Size(16, 16)
		mShFileInfo.szDisplayName = New String(Chr(0), 260)
		mShFileInfo.szTypeName = New String(Chr(0), 80)
		'  Get the image for each cGames object and add it to the images collection
		If colStartMenuApps.Count > 0 Then iPercentToMove = CInt(20 / colStartMenuApps.Count)
		For Each StartMenuApp In colStartMenuApps
			ImageListSmall.Images.Add(StartMenuApp.Image)
			' The image index is the position in ImageListSmall, which matches the add order even
			' though the list view sorts its items.
			ListView1.Items.Add(StartMenuApp.Title, intImgIndex)
			intImgIndex += 1
			ProgressBar1.Value = Math.Min(ProgressBar1.Value + iPercentToMove, 100)
			ProgressBar1.Update()
		Next

		ListView1.View = View.Details

		Call RemovePreviouslySelectedApps()

	End Sub

	Sub GetAllPrograms()
		ReDim arrDirs(1)
		Dim strStartMenu As String = ""
		Select Case Strings.Left(MyApp.OS, 1)
			Case "5"
				strStartMenu = My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData
				strStartMenu = Strings.Left(strStartMenu, InStr(strStartMenu, "Application Data") - 1)
				strStartMenu = strStartMenu & "Start Menu"
			Case "6"
				strStartMenu = Environment.GetFolderPath(Environment.SpecialFolder.CommonStartMenu)
		End Select
		' Any other OS value leaves the path empty, so only the user Programs folder is scanned,
		' with the full 80 share.
		If Directory.Exists(strStartMenu) Then arrDirs(0) = strStartMenu
		arrDirs(1) = My.Computer.FileSystem.SpecialDirectories.Programs
		If arrDirs(0) IsNot Nothing Then
			'arrDirs(0) is More than likely Start Menu folder for All Users
			'arrDirs(1) is More than likely Start Menu folder for current user
			EnumFolders(arrDirs(0), 0, 40)
			' EnumFolders only covers subfolders, so files in the root need their own call.
			EnumFiles(arrDirs(0))

			EnumFolders(arrDirs(1), 0, 40)
			EnumFiles(arrDirs(1))
		Else
			EnumFolders(arrDirs(1), 0, 80)
			EnumFiles(arrDirs(1))
		End If
	End Sub

	Private Sub EnumFolders(ByVal strFolderPath As String, ByVal intDepth As Integer, ByVal PctOfWhole As Integer)
		Dim objWork As DirectoryInfo
		Dim objSubfolder As DirectoryInfo
		Dim arrWork As DirectoryInfo()


		objWork = New DirectoryInfo(strFolderPath)
		arrWork = objWork.GetDirectories
		' The share is split among subfolders. For example, 40 with 5 subfolders gives 8 each.
		' The bar is capped at 80 to leave room for LoadApps.
		If arrWork.Length > 0 Then PctOfWhole = CInt(PctOfWhole / arrWork.Length)
		For Each objSubfolder In arrWork
			Call EnumFolders(objSubfolder.FullName, intDepth + 1, PctOfWhole)
			Call EnumFiles(objSubfolder.FullName)
			ProgressBar1.Value = Math.Min(ProgressBar1.Value + PctOfWhole, 80)
			ProgressBar1.Update()
			lblTimeRemaining.Update()
		Next

	End Sub

	Private Sub EnumFiles(ByVal strFolderPath As String)
		Dim objWork As New DirectoryInfo(strFolderPath)
		Dim fiFile As FileInfo
		Dim arrFiles As FileInfo()
		Dim oShell As New IWshShell_Class
		Dim sShortcut As IWshShortcut_Class
		Dim strTarget As String
		Dim StartMenuApp As cGames

		arrFiles = objWork.GetFiles("*.lnk")

		For Each fiFile In arrFiles
			sShortcut = CType(oShell.CreateShortcut(fiFile.FullName), IWshShortcut_Class)
			' When arguments are present, they are checked for an exe instead of the target path.
			If Trim(sShortcut.Arguments).Length = 0 Then
				strTarget = sShortcut.TargetPath
			Else
				strTarget = sShortcut.Arguments
			End If

			If LCase(Strings.Right(strTarget, 3)) = "exe" AndAlso InStr(LCase(fiFile.Name), "uninstall") = 0 Then
				StartMenuApp = ExtractInfoFromAppShortcut(fiFile, False)
				If Not IsNothing(StartMenuApp.Image) Then
					Try
						' The collection is keyed by title, so a second shortcut with the same
						' title throws and is silently dropped; the first one found wins. This
						' program's own shortcut is also left out.
						If LCase(fiFile.Name) <> "peanut butter pc.lnk" And LCase(fiFile.Name) <> "selrivel.exe" Then colStartMenuApps.Add(StartMenuApp, StartMenuApp.Title)
					Catch ex As Exception
					End Try
				End If
			End If
		Next

	End Sub
	Private Sub frmStartMenuApps_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		GoHourGlass(True)
		lblTimeRemaining.Visible = False
		lblProgressBar.Visible = True
		ProgressBar1.Visible = True
		btnOK.Enabled = False
		btnCancel.Enabled = False
		ListView1.Visible = False
		' Show and repaint before loading, because the scan runs on the UI thread inside Load and
		' the progress bar would otherwise never appear.
		Me.Show()
		Me.Update()
		Call LoadApps()
		lblProgressBar.Visible = False
		ProgressBar1.Visible = False
		ListView1.Visible = True
		btnOK.Enabled = True
		btnCancel.Enabled = True
		GoHourGlass(False)
	End Sub

	Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
		GoHourGlass(True)
		'We want to copy selected start menu shortcuts into the AppsAllowed folder.
		Dim sAppsAllowed As String = MyApp.AppDirectory & "\AppsAllowed"
		If Not Directory.Exists(sAppsAllowed) Then
			Directory.CreateDirectory(sAppsAllowed)
		End If
		For Each item As ListViewItem In ListView1.CheckedItems
			' This lookup relies on the list item text being exactly the title used as the
			' collection key.
			Dim StartMenuApp As cGames = CType(colStartMenuApps(item.Text), cGames)
			Dim sSourcePath As String = StartMenuApp.StartMenuShortcut
			Dim sDestinationPath As String = sAppsAllowed & "\" & Path.GetFileName(sSourcePath)
			' An existing file is never overwritten; File.Copy would throw on it.
			If File.Exists(sDestinationPath) Then
				'If a file has the same exact name as another shortcut(we realized this happens) do not copy it.
			Else
				File.Copy(sSourcePath, sDestinationPath)
			End If
		Next
		GoHourGlass(False)
		Close()
	End Sub

	Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
		Close()
	End Sub

	'Prevent the ability to add a program that has previously been added to the start menu list
	Private Sub RemovePreviouslySelectedApps()
		'Be sure masterlist has been created
		If MyApp.MasterListofApps Is Nothing Then Exit Sub
		'Go thru the master list of games and remove any found from the list seeing as how
		'these have been added and do not need to be added again.
		For Each game As cGames In MyApp.MasterListofApps
			For i As Integer = 0 To ListView1.Items.Count - 1
				If ListView1.Items(i).Text = game.Title Then
					ListView1.Items(i).Remove()
					' Stop after the first match, since removing an item shifts the later indices.
					Exit For
				End If
			Next
		Next
	End Sub
End Class
