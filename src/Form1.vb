' A Windows Forms panel that checks the current directory for gta_sa.exe and vorbisFile.dll, then
' keeps its file actions locked behind a "connect" step that only repeats that check. Load leaves
' every action button disabled; ConnectButton_Click enables them after a three-second pause, and
' DisconnectButton_Click puts them back in the load state. The script actions rename a stored .dll
' helper to .bat, start it, and rename it back, so each helper must exist under its .dll name
' before the click. Every path except the backup target is relative, so the program depends on
' being started from the game folder.
Imports System.Threading
Public Class Form1
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Dir returns an empty string when nothing matches, so if either file is missing from the
        ' current directory the form shows the message and closes.
        If Dir("gta_sa.exe") <> "" Then
            If Dir("vorbisFile.dll") <> "" Then
                StartGameButton.Text = "Start Game"
                ' DisconnectButton_Click sets the same disabled state, so adding or removing a
                ' button means editing this handler, Connect and Disconnect together.
                StartGameButton.Enabled = False
                ConnectButton.Text = "Connect"
                StatusLabel.Text = "GTA San Andreas not connected"
                StatusLabel.ForeColor = Color.Red
                EnableScriptsButton.Text = "Enable Scripts CLEO"
                EnableScriptsButton.Enabled = False
                DisableScriptsButton.Text = "Disable Scripts CLEO"
                DisableScriptsButton.Enabled = False
                BackupButton.Text = "Make CLEO Mods backup"
                BackupButton.Enabled = False
                DeleteModsButton.Text = "Delete all mods"
                DeleteModsButton.Enabled = False
                DisconnectButton.Text = "Disconect"
                DisconnectButton.Enabled = False
                RestoreButton.Text = "Restore Scripts Backup"
                RestoreButton.Enabled = False
                DeleteSavesButton.Text = "Delete CLEO temp saves"
                DeleteSavesButton.Enabled = False
            Else
                MsgBox("Verifique o diretorio do seu jogo")
                Me.Close()
            End If
        Else
            MsgBox("Verifique o diretorio do seu jogo")
            Me.Close()
        End If
    End Sub

    Private Sub ConnectButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectButton.Click
        ' Disabled before the check so the button can't be used again while the sleep below
        ' blocks; each failure branch turns it back on.
        ConnectButton.Enabled = False
        If Dir("gta_sa.exe") <> "" Then
            If Dir("vorbisFile.dll") <> "" Then
                ' Thread.Sleep runs on the UI thread, so the window freezes for these three
                ' seconds.
                Thread.Sleep(3000)
                StartGameButton.Text = "Start Game"
                StartGameButton.Enabled = True
                ' After a successful connect this button stays off until Disconnect re-enables it.
                ConnectButton.Enabled = False
                StatusLabel.Text = "GTA San Andreas conected successfull"
                StatusLabel.ForeColor = Color.Green
                EnableScriptsButton.Text = "Enable Scripts CLEO"
                EnableScriptsButton.Enabled = True
                DisableScriptsButton.Text = "Disable Scripts CLEO"
                DisableScriptsButton.Enabled = True
                BackupButton.Text = "Make CLEO Mods backup"
                BackupButton.Enabled = True
                DeleteModsButton.Text = "Delete all mods"
                DeleteModsButton.Enabled = True
                DisconnectButton.Text = "Disconect"
                DisconnectButton.Enabled = True
                RestoreButton.Text = "Restore Scripts Backup"
                RestoreButton.Enabled = True
                DeleteSavesButton.Text = "Delete CLEO temp saves"
                DeleteSavesButton.Enabled = True
            Else

                MsgBox("Nao foi possivel fazer a conexão")
                ConnectButton.Enabled = True
            End If
        Else
            MsgBox("Nao foi possivel fazer a conexão")
            ConnectButton.Enabled = True
        End If
    End Sub

    Private Sub DownloadPictureBox_Click(sender As Object, e As EventArgs) Handles DownloadPictureBox.Click
        Process.Start("http://cleo.li/cleo4/CLEO4_setup.exe")
    End Sub
    Private Sub DisconnectButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisconnectButton.Click
        StartGameButton.Text = "Start Game"
        StartGameButton.Enabled = False
        ConnectButton.Text = "Connect"
        ' Unlike Load, Connect is enabled here so the user can connect again.
        ConnectButton.Enabled = True
        StatusLabel.Text = "GTA San Andreas not connected"
        StatusLabel.ForeColor = Color.Red
        EnableScriptsButton.Text = "Enable Scripts CLEO"
        EnableScriptsButton.Enabled = False
        DisableScriptsButton.Text = "Disable Scripts CLEO"
        DisableScriptsButton.Enabled = False
        BackupButton.Text = "Make CLEO Mods backup"
        BackupButton.Enabled = False
        DeleteModsButton.Text = "Delete all mods"
        DeleteModsButton.Enabled = False
        DisconnectButton.Text = "Disconect"
        DisconnectButton.Enabled = False
        RestoreButton.Text = "Restore Scripts Backup"
        RestoreButton.Enabled = False
        DeleteSavesButton.Text = "Delete CLEO temp saves"
        DeleteSavesButton.Enabled = False
    End Sub
    Private Sub DeleteModsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteModsButton.Click
        ' The test needs only one .cs file in cleo, but Kill then removes every file in that
        ' folder, whatever its extension.
        If Dir("cleo\*.cs") <> "" Then
            Kill("cleo\*.*")
            ' The success message appears only when nothing matches after the delete; if files
            ' remain, the handler shows nothing.
            If Dir("cleo\*.*") <> "" Then
            Else
                MsgBox("Todos mods foram removidos")
            End If
        Else
            MsgBox("Nao existem mods no seu jogo")
        End If
    End Sub
    Private Sub BackupButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupButton.Click
        ' UICancelOption.DoNothing means a cancel from the error dialog is ignored and the handler
        ' goes on.
        My.Computer.FileSystem.CopyFile("vorbisFile.dll", "c:\GtaTool\vorbisFile.dll", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
        ' RenameFile throws if Backup.dll is missing or if Backup.bat already exists, so a helper
        ' left under its .bat name blocks every later click.
        My.Computer.FileSystem.RenameFile("Backup.dll", "Backup.bat")
        Thread.Sleep(500)
        ' Process.Start does not wait for the script to finish, so the 500 ms sleep is the only
        ' gap before the file is renamed back.
        Process.Start("Backup.bat")
        Thread.Sleep(500)
        My.Computer.FileSystem.RenameFile("Backup.bat", "Backup.dll")
        ' When .cs files exist, the script runs a second time, with a pause before the rename back.
        If Dir("cleo\*.cs") <> "" Then
            ' Any .cs match also matches *.*, so this branch is taken whenever the outer test
            ' passes.
            If Dir("cleo\*.*") <> "" Then
                ' Unlike the first run above, there is no pause between the rename and the start.
                My.Computer.FileSystem.RenameFile("Backup.dll", "Backup.bat")
                Process.Start("Backup.bat")
                Thread.Sleep(500)
                My.Computer.FileSystem.RenameFile("Backup.bat", "Backup.dll")
                MsgBox("Todos mods foram salvos com sucesso")
            Else
                MsgBox("Nao existem mods no seu jogo")
            End If
        Else
            MsgBox("Nao existem mods no seu jogo")
        End If
    End Sub
    Private Sub DisableScriptsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisableScriptsButton.Click
        ' Same rename, start, rename sequence as BackupButton_Click, with no check that the helper
        ' exists; a missing Desativar.dll throws before the message.
        My.Computer.FileSystem.RenameFile("Desativar.dll", "Desativar.bat")
        Thread.Sleep(500)
        Process.Start("Desativar.bat")
        Thread.Sleep(500)
        My.Computer.FileSystem.RenameFile("Desativar.bat", "Desativar.dll")
        MsgBox("Livraria CLEO está desativada")
    End Sub
    Private Sub EnableScriptsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnableScriptsButton.Click
        ' Mirror of DisableScriptsButton_Click, using the Ativar helper instead.
        My.Computer.FileSystem.RenameFile("Ativar.dll", "Ativar.bat")
        Thread.Sleep(500)
        Process.Start("Ativar.bat")
        Thread.Sleep(500)
        My.Computer.FileSystem.RenameFile("Ativar.bat", "Ativar.dll")
        MsgBox("Livraria CLEO está ativada")
    End Sub
    Private Sub StartGameButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartGameButton.Click
        ' Started by a relative name, so the executable is found only through the current
        ' directory.
        Process.Start("gta_sa.exe")
    End Sub

    Private Sub RestoreButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestoreButton.Click
        If Dir("CLEOTool\*.bak") <> "" Then
            ' This repeats the outer test, so only the outer Else can ever show the no-backup
            ' message.
            If Dir("CLEOTool\*.bak") <> "" Then
                Thread.Sleep(500)
                My.Computer.FileSystem.RenameFile("Restaurar.dll", "Restaurar.bat")
                Thread.Sleep(500)
                Process.Start("Restaurar.bat")
                Thread.Sleep(500)
                My.Computer.FileSystem.RenameFile("Restaurar.bat", "Restaurar.dll")
                Thread.Sleep(500)
                MsgBox("Todos mods foram restaurados com sucesso")
            Else
                MsgBox("Nao existem backups de scripts")
            End If
        Else
            MsgBox("Nao existem backups de scripts")
        End If
    End Sub

    Private Sub AuthorLinkLabel_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles AuthorLinkLabel.LinkClicked
        ' Both pages open one after the other through the shell's default handler for the
        ' addresses.
        Process.Start("http://forum.example/user/tomvale/")
        Process.Start("http://tomvale-mods.example/")
    End Sub

    Private Sub DeleteSavesButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteSavesButton.Click
        ' Only .sav files in cleo\cleo_saves are matched; the Dir guard means Kill runs only when
        ' at least one such file exists.
        If Dir("cleo\cleo_saves\*.sav") <> "" Then
            Kill("cleo\cleo_saves\*.sav")
            MsgBox("Todos saves temporarios foram removidos")
        Else
            MsgBox("Nao existem saves temporarios no seu jogo")
        End If
    End Sub
End Class
