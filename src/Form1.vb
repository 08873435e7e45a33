' Windows form that manages a game installation in the process's current working directory, since
' every path here except one copy target is relative. On load and on each connect it checks that
' the game executable and vorbisFile.dll are there; a successful connect unlocks the action
' buttons and disconnect locks them again. Most actions either delete files under the cleo folder
' or run a helper script. Each helper script is kept with a .dll extension, renamed to .bat just
' long enough for Process.Start to launch it, then renamed back.
Imports System.Threading
Public Class Form1
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Dir returns an empty string when nothing matches, so the form closes unless both files
        ' exist in the current directory.
        If Dir("gta_sa.exe") <> "" Then
            If Dir("vorbisFile.dll") <> "" Then
                ' The starting state matches what Button7 sets, except that Button1 keeps its
                ' designer-set enabled state here.
                Button2.Text = "Start Game"
                Button2.Enabled = False
                Button1.Text = "Connect"
                Label1.Text = "GTA San Andreas not connected"
                Label1.ForeColor = Color.Red
                Button3.Text = "Enable Scripts CLEO"
                Button3.Enabled = False
                Button4.Text = "Disable Scripts CLEO"
                Button4.Enabled = False
                Button5.Text = "Make CLEO Mods backup"
                Button5.Enabled = False
                Button6.Text = "Delete all mods"
                Button6.Enabled = False
                Button7.Text = "Disconect"
                Button7.Enabled = False
                Button8.Text = "Restore Scripts Backup"
                Button8.Enabled = False
                Button9.Text = "Delete CLEO temp saves"
                Button9.Enabled = False
            Else
                MsgBox("Verifique o diretorio do seu jogo")
                Me.Close()
            End If
        Else
            MsgBox("Verifique o diretorio do seu jogo")
            Me.Close()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Button1 is disabled before the checks, and it is enabled again only on the failure
        ' paths, so it stays off after a successful connect.
        Button1.Enabled = False
        If Dir("gta_sa.exe") <> "" Then
            If Dir("vorbisFile.dll") <> "" Then
                ' There is a three-second pause before the action buttons are enabled.
                Thread.Sleep(3000)
                Button2.Text = "Start Game"
                Button2.Enabled = True
                Button1.Enabled = False
                Label1.Text = "GTA San Andreas conected successfull"
                Label1.ForeColor = Color.Green
                Button3.Text = "Enable Scripts CLEO"
                Button3.Enabled = True
                Button4.Text = "Disable Scripts CLEO"
                Button4.Enabled = True
                Button5.Text = "Make CLEO Mods backup"
                Button5.Enabled = True
                Button6.Text = "Delete all mods"
                Button6.Enabled = True
                Button7.Text = "Disconect"
                Button7.Enabled = True
                Button8.Text = "Restore Scripts Backup"
                Button8.Enabled = True
                Button9.Text = "Delete CLEO temp saves"
                Button9.Enabled = True
            Else

                MsgBox("Nao foi possivel fazer a conexão")
                ' Enabling Button1 again lets the user retry after a failed check.
                Button1.Enabled = True
            End If
        Else
            MsgBox("Nao foi possivel fazer a conexão")
            Button1.Enabled = True
        End If
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        ' Process.Start with a URL opens it through the shell, normally in the default browser.
        Process.Start("http://cleo.li/cleo4/CLEO4_setup.exe")
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' This returns the form to the locked state, with Connect enabled again so the cycle can
        ' repeat.
        Button2.Text = "Start Game"
        Button2.Enabled = False
        Button1.Text = "Connect"
        Button1.Enabled = True
        Label1.Text = "GTA San Andreas not connected"
        Label1.ForeColor = Color.Red
        Button3.Text = "Enable Scripts CLEO"
        Button3.Enabled = False
        Button4.Text = "Disable Scripts CLEO"
        Button4.Enabled = False
        Button5.Text = "Make CLEO Mods backup"
        Button5.Enabled = False
        Button6.Text = "Delete all mods"
        Button6.Enabled = False
        Button7.Text = "Disconect"
        Button7.Enabled = False
        Button8.Text = "Restore Scripts Backup"
        Button8.Enabled = False
        Button9.Text = "Delete CLEO temp saves"
        Button9.Enabled = False
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' The check looks only for .cs files, but Kill then deletes every file in the cleo folder;
        ' subfolders are left alone.
        If Dir("cleo\*.cs") <> "" Then
            Kill("cleo\*.*")
            If Dir("cleo\*.*") <> "" Then
            Else
                ' The confirmation appears only when Dir finds no file left in the cleo folder
                ' after the Kill.
                MsgBox("Todos mods foram removidos")
            End If
        Else
            MsgBox("Nao existem mods no seu jogo")
        End If
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The copy goes to a fixed absolute folder. OnlyErrorDialogs shows UI only on an error,
        ' and DoNothing ignores a user cancel.
        My.Computer.FileSystem.CopyFile("vorbisFile.dll", "c:\GtaTool\vorbisFile.dll", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
        ' RenameFile takes only the new name, not a path, and throws if the source is missing or
        ' the target name already exists.
        My.Computer.FileSystem.RenameFile("Backup.dll", "Backup.bat")
        Thread.Sleep(500)
        ' Process.Start returns without waiting for the script to finish, so the half-second
        ' sleeps are all that separate launching it from renaming it back.
        Process.Start("Backup.bat")
        Thread.Sleep(500)
        My.Computer.FileSystem.RenameFile("Backup.bat", "Backup.dll")
        ' When .cs files exist, the script runs a second time, with a pause before the rename back.
        If Dir("cleo\*.cs") <> "" Then
            ' Both conditions have to hold for the success message; either miss gives the same "no
            ' mods" message.
            If Dir("cleo\*.*") <> "" Then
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
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' There is no existence check, so if Desativar.dll is missing, RenameFile throws before
        ' anything runs.
        My.Computer.FileSystem.RenameFile("Desativar.dll", "Desativar.bat")
        Thread.Sleep(500)
        Process.Start("Desativar.bat")
        Thread.Sleep(500)
        My.Computer.FileSystem.RenameFile("Desativar.bat", "Desativar.dll")
        ' The message is shown right after launch and rename, without waiting for the script's
        ' result.
        MsgBox("Livraria CLEO está desativada")
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' This uses the same rename-run-rename sequence as Button4, with the Ativar script.
        My.Computer.FileSystem.RenameFile("Ativar.dll", "Ativar.bat")
        Thread.Sleep(500)
        Process.Start("Ativar.bat")
        Thread.Sleep(500)
        My.Computer.FileSystem.RenameFile("Ativar.bat", "Ativar.dll")
        MsgBox("Livraria CLEO está ativada")
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' This launches the game from the working directory that the load and connect checks
        ' looked in.
        Process.Start("gta_sa.exe")
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' The restore script runs only when at least one .bak file exists in the CLEOTool folder.
        If Dir("CLEOTool\*.bak") <> "" Then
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

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' Two pages open, one per Process.Start call, each through the shell.
        Process.Start("http://forum.example/user/tomvale/")
        Process.Start("http://tomvale-mods.example/")
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' The Dir check guarantees at least one .sav match before Kill deletes every file matching
        ' the pattern.
        If Dir("cleo\cleo_saves\*.sav") <> "" Then
            Kill("cleo\cleo_saves\*.sav")
            MsgBox("Todos saves temporarios foram removidos")
        Else
            MsgBox("Nao existem saves temporarios no seu jogo")
        End If
    End Sub
End Class
