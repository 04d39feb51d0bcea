' Backs up the application's install directory into a dated subfolder of a destination folder the
' user picks, listing each copied path in the log list. On load the last destination is read from
' config. The start handler checks the destination, saves it back to config, creates the dated
' folder and then calls the recursive CopyDirectory. The form closes only when the copy succeeds.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.FileIO
Friend Class frmBackup
	Inherits System.Windows.Forms.Form

    Private Structure BrowseInfo
        Dim hWndOwner As Integer
        Dim pIDLRoot As Integer
        Dim pszDisplayName As Integer
        Dim lpszTitle As Integer
        Dim ulFlags As Integer
        Dim lpfnCallback As Integer
        Dim lParam As Integer
        Dim iImage As Integer
    End Structure

    ''' <summary>
    ''' Mirrors SourceDir into DestDir and returns False on the first exception. An inner call has
    ''' already shown its message box by then, and each enclosing level just passes the False up.
    ''' </summary>
    Private Function CopyDirectory(ByRef SourceDir As String, ByRef DestDir As String) As Boolean

        Dim SourceDirectory As System.IO.DirectoryInfo
        Dim DestinationDirectory As System.IO.DirectoryInfo

        Dim Directory As System.IO.DirectoryInfo
        Dim File As System.IO.FileInfo

        SourceDirectory = New System.IO.DirectoryInfo(SourceDir)
        DestinationDirectory = New System.IO.DirectoryInfo(DestDir)
        Try
            'EZ TORLI HA VAN FÁJL A CELKÖNYVTÁRBAN
            If My.Computer.FileSystem.GetDirectoryInfo(DestDir).GetFiles.Count > 0 Or My.Computer.FileSystem.GetDirectoryInfo(DestDir).GetDirectories.Count > 0 Then
                My.Computer.FileSystem.DeleteDirectory(DestDir, DeleteDirectoryOption.DeleteAllContents)
                My.Computer.FileSystem.CreateDirectory(DestinationDirectory.FullName)
            End If


            For Each Directory In SourceDirectory.GetDirectories()

                ' Every subdirectory is created, even an empty one, before the code decides
                ' whether to recurse into it.
                DestinationDirectory.CreateSubdirectory(Directory.Name)
                tLog.Items.Add(Directory.FullName)
                ' CInt(True) is -1, so the Or is non-zero whenever the subdirectory has files or
                ' subdirectories. Only then does the method recurse.
                If Directory.GetDirectories.Count Or CInt(Directory.GetFiles.Count > 0) Then
                    If Not CopyDirectory(Directory.FullName, DestinationDirectory.FullName & "/" & Directory.Name) Then
                        Return False
                    End If
                End If
            Next

            For Each File In SourceDirectory.GetFiles("*.*", System.IO.SearchOption.TopDirectoryOnly)
                ' Overwrite is True, so an existing file with the same name does not stop the
                ' copy.
                System.IO.File.Copy(File.FullName, DestinationDirectory.FullName & "/" & File.Name, True)
                tLog.Items.Add(File.FullName)
            Next
        Catch e As Exception
            MsgBox("Biztonsági másolat létrehozása sikertelen" & vbCrLf & e.Message)
            tLog.Items.Add("Biztonság mentés vissza vonása...")
            Return (False)
        End Try
        Return (True)
    End Function

	Private Sub btnClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClose.Click
		
		Close()
	End Sub

	Private Sub btnSelectDir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSelectDir.Click
		
		If FolderBrowserDialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
			tDestDir.Text = FolderBrowserDialog.SelectedPath
		End If
		
	End Sub

	Private Sub btnStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnStart.Click
		
        tDestDir.Text = Trim(tDestDir.Text)

		If String.IsNullOrEmpty(tDestDir.Text) Then
			MsgBox("A célkönyvtár nincs megadva!", MsgBoxStyle.Exclamation, "Biztonsági másolat")
		ElseIf UCase(tDestDir.Text).StartsWith(UCase(My.Application.Info.DirectoryPath)) Then 
            MsgBox("A célkönyvtár nem lehet a telepítési könyvtár alatt!", MsgBoxStyle.Critical, "Biztonsági másolat")
		Else
			If IO.Directory.Exists(tDestDir.Text) = False Then
                If MsgBox("A célkönyvtár nem létezik!" & ControlChars.CrLf & "Létre kivánja hozni?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Biztonsági másolat") = MsgBoxResult.Yes Then
                    Try
                        System.IO.Directory.CreateDirectory(tDestDir.Text)
                    Catch ex As Exception
                        MsgBox("Biztonsági másolat létrehozása sikertelen" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Biztonsági másolat")
                        Exit Sub
                    End Try
                Else
                    Exit Sub
                End If
			End If
			' The destination is saved before copying starts, so the load handler shows it next
			' time even if the copy fails.
			AppManager.SetConfigData("BACKUP_DIR", tDestDir.Text, False)
			tLog.Items.Add("A másolás elindult. Kérem várjon...")
			' ToShortDateString follows the current culture, so the folder name's format depends
			' on the machine's settings. All runs on one day use the same folder.
			Dim NewFolder As String = tDestDir.Text & "/" & "MIDABEX_" & System.DateTime.Now.ToShortDateString
			If IO.Directory.Exists(NewFolder) = False Then
				System.IO.Directory.CreateDirectory(NewFolder)
			End If
			If CopyDirectory(My.Application.Info.DirectoryPath, NewFolder) Then
				MsgBox("A biztonsági másolat a " & Chr(34) & My.Application.Info.DirectoryPath & Chr(34) & " könyvtárról sikeresen elkészült!", MsgBoxStyle.Information)
				' The close handler is called directly and only on success. After a failure the
				' form stays open with the log visible.
				btnClose_Click(btnClose, New System.EventArgs())
			End If
			
		End If
		
	End Sub

    Private Sub frmBackup_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
	
		If tLog.Items.Count > 0 Then
			tLog.Items.Clear()
		End If
		' Fills in the destination saved by an earlier backup.
		tDestDir.Text = AppManager.GetConfigData("BACKUP_DIR", False)
		
	End Sub

End Class
