' Each test runs Form1 in a fresh game folder, which is the working folder for the whole process:
' the tests of this one class run one at a time.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so every test gets its own randomly
    ''' named folder under the temp path and never sees files left by another test.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private form As Form1

    Public Sub New()
        ' One call creates both cleo and cleo\cleo_saves, because CreateDirectory also creates any
        ' missing parent folders.
        Directory.CreateDirectory(Path.Combine(folder, "cleo", "cleo_saves"))
        ' The copies come from the test output folder; a test that needs the folder not to look
        ' like a game folder deletes one of them, as the other-folder test does with
        ' vorbisFile.dll.
        For Each name In {"gta_sa.exe", "vorbisFile.dll", "Ativar.dll", "Desativar.dll", "Backup.dll", "Restaurar.dll"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name), Path.Combine(folder, name))
        Next
        ' Form1 works with relative paths, so making the new folder current points all of its file
        ' jobs at it.
        Environment.CurrentDirectory = folder
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' form is set only by Start, so the null check covers a test that fails before reaching
        ' it.
        form?.Dispose()
        ' The working folder is moved away first, because Windows will not delete a folder that is
        ' a process's current directory.
        Environment.CurrentDirectory = Path.GetTempPath()
        Directory.Delete(folder, True)
    End Sub

    ' Runs the action, closes the message box it shows and returns its text ("" when none shows).
    Private Shared Function Message(action As Action) As String
        Dim text = ""
        ' Show and PerformClick do not return while a modal box is open, but its message loop
        ' still raises the timer's Tick on the UI thread every 100 ms; if the action shows no box,
        ' no Tick fires and text stays "".
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    For Each open As Form In Application.OpenForms
                        ' The box is found as any open form with a private instance field
                        ' msgbox_text. The timer keeps running after closing one, so if an action
                        ' shows two boxes, both close and the later text is returned.
                        Dim field = open.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        If field IsNot Nothing Then
                            text = field.GetValue(open)
                            open.Close()
                            Exit For
                        End If
                    Next
                End Sub
            timer.Start()
            action()
        End Using
        Return text
    End Function

    Private Function Start() As String
        form = New Form1()
        Return Message(AddressOf form.Show)
    End Function

    Private Sub Connect()
        Start()
        ' The click is not wrapped in Message, so a successful connect must show no box, or this
        ' call would wait for someone to close it.
        form.ConnectButton.PerformClick()
    End Sub

    Private Function Click(button As Button) As String
        Return Message(AddressOf button.PerformClick)
    End Function

    Private Sub Write(name As String, Optional text As String = "x")
        ' Names use backslashes, and the parent folder, such as cleo or CLEOTool, is created when
        ' missing.
        Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(folder, name)))
        File.WriteAllText(Path.Combine(folder, name), text)
    End Sub

    ''' <summary>
    ''' Callers pass forward slashes, which Windows accepts as well as backslashes.
    ''' </summary>
    Private Function Exists(name As String) As Boolean
        Return File.Exists(Path.Combine(folder, name))
    End Function

    ''' <summary>
    ''' Each line of opened.log is one entry; tests compare the whole array, so both order and count
    ''' matter.
    ''' </summary>
    Private Function Opened() As String()
        Return File.ReadAllLines(Path.Combine(folder, "opened.log"))
    End Function

    ' Every button but Connect.
    Private Function OtherButtons() As Button()
        Return {form.StartGameButton, form.EnableScriptsButton, form.DisableScriptsButton, form.BackupButton, form.DeleteModsButton, form.DisconnectButton, form.RestoreButton, form.DeleteSavesButton}
    End Function

    Private Sub AssertNotConnected()
        Assert.Equal("GTA San Andreas not connected", form.StatusLabel.Text)
        Assert.Equal(Drawing.Color.Red, form.StatusLabel.ForeColor)
        Assert.True(form.ConnectButton.Enabled)
        For Each button In OtherButtons()
            Assert.False(button.Enabled)
            ' Each of these eight buttons must show a caption that does not contain the word
            ' Button, even while disabled.
            Assert.DoesNotContain("Button", button.Text)
        Next
    End Sub

    <Fact>
    Public Sub Start_FromGameFolder_OpensNotConnected()
        Assert.Equal("", Start())
        AssertNotConnected()
    End Sub

    <Fact>
    Public Sub Start_FromOtherFolder_WarnsAndCloses()
        File.Delete(Path.Combine(folder, "vorbisFile.dll"))
        Assert.Equal("Verifique o diretorio do seu jogo", Start())
        ' After the warning, the form counts as closed when it is either disposed or no longer
        ' visible.
        Assert.True(form.IsDisposed OrElse Not form.Visible)
    End Sub

    <Fact>
    Public Sub Connect_EnablesEveryJob()
        Connect()
        Assert.Equal("GTA San Andreas conected successfull", form.StatusLabel.Text)
        Assert.Equal(Drawing.Color.Green, form.StatusLabel.ForeColor)
        Assert.False(form.ConnectButton.Enabled)
        For Each button In OtherButtons()
            Assert.True(button.Enabled)
        Next
    End Sub

    <Fact>
    Public Sub Connect_WhenGameFileGone_FailsAndStaysClickable()
        Start()
        ' The file is removed after Start, so the startup check passes and only the connect
        ' attempt fails.
        File.Delete(Path.Combine(folder, "gta_sa.exe"))
        Assert.Equal("Nao foi possivel fazer a conexão", Click(form.ConnectButton))
        Assert.True(form.ConnectButton.Enabled)
    End Sub

    <Fact>
    Public Sub Disconnect_ReturnsToStartState()
        Connect()
        Assert.Equal("", Click(form.DisconnectButton))
        AssertNotConnected()
    End Sub

    <Fact>
    Public Sub DeleteAllMods_DeletesEveryFileInCleo()
        Connect()
        Assert.Equal("Nao existem mods no seu jogo", Click(form.DeleteModsButton))
        Write("cleo\a.cs")
        Write("cleo\readme.txt")
        Write("cleo\cleo_saves\1.sav")
        Assert.Equal("Todos mods foram removidos", Click(form.DeleteModsButton))
        ' GetFiles lists only the top level of cleo, so the save in the subfolder must survive, as
        ' the next line checks.
        Assert.Empty(Directory.GetFiles(Path.Combine(folder, "cleo")))
        Assert.True(Exists("cleo/cleo_saves/1.sav"))
    End Sub

    <Fact>
    Public Sub DeleteTempSaves_DeletesOnlySaves()
        Connect()
        ' A non-.sav file in cleo_saves does not count as a save, so the first click still reports
        ' none.
        Write("cleo\cleo_saves\notes.txt")
        Assert.Equal("Nao existem saves temporarios no seu jogo", Click(form.DeleteSavesButton))
        Write("cleo\cleo_saves\1.sav")
        Assert.Equal("Todos saves temporarios foram removidos", Click(form.DeleteSavesButton))
        Assert.False(Exists("cleo/cleo_saves/1.sav"))
        Assert.True(Exists("cleo/cleo_saves/notes.txt"))
    End Sub

    <Fact>
    Public Sub StartGame_OpensTheGame()
        Connect()
        Click(form.StartGameButton)
        Assert.Equal({"gta_sa.exe"}, Opened())
    End Sub

    <Fact>
    Public Sub DownloadPicture_OpensSetupLink()
        Start()
        ' PictureBox has no PerformClick, so the protected OnClick is invoked through reflection
        ' to raise its Click event.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.DownloadPictureBox, {EventArgs.Empty})
        Assert.Equal({"http://cleo.li/cleo4/CLEO4_setup.exe"}, Opened())
    End Sub

    <Fact>
    Public Sub AuthorLink_OpensBothLinks()
        Start()
        Dim args As New LinkLabelLinkClickedEventArgs(form.AuthorLinkLabel.Links(0))
        ' The protected OnLinkClicked is invoked with the first link to raise LinkClicked; two
        ' entries must be logged, in this order.
        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.AuthorLinkLabel, {args})
        Assert.Equal({"http://forum.example/user/tomvale/", "http://tomvale-mods.example/"}, Opened())
    End Sub

    <Fact>
    Public Sub Disable_MovesLibraryToCleoTool()
        ' cleo.asi exists before Connect, so it is in place when the disable job runs.
        Write("cleo.asi")
        Connect()
        Assert.Equal("Livraria CLEO está desativada", Click(form.DisableScriptsButton))
        Assert.True(Exists("CLEOTool/cleo.asi"))
        Assert.False(Exists("cleo.asi"))
        Assert.True(Exists("Desativar.dll"))
    End Sub

    <Fact>
    Public Sub Enable_MovesLibraryBack()
        Write("CLEOTool\cleo.asi")
        Connect()
        Assert.Equal("Livraria CLEO está ativada", Click(form.EnableScriptsButton))
        Assert.True(Exists("cleo.asi"))
        Assert.False(Exists("CLEOTool/cleo.asi"))
    End Sub

    <Fact>
    Public Sub Backup_SavesScriptsAsBak()
        Connect()
        Assert.Equal("Nao existem mods no seu jogo", Click(form.BackupButton))
        Write("cleo\a.cs", "A")
        Write("cleo\b.cs", "B")
        Assert.Equal("Todos mods foram salvos com sucesso", Click(form.BackupButton))
        ' GetFiles gives no fixed order, so names are sorted before comparing; each .cs script
        ' comes back as a .bak with the same base name.
        Assert.Equal({"a.bak", "b.bak"}, Directory.GetFiles(Path.Combine(folder, "CLEOTool")).Select(AddressOf Path.GetFileName).OrderBy(Function(name) name))
        Assert.Equal("B", File.ReadAllText(Path.Combine(folder, "CLEOTool", "b.bak")))
        ' The backup must also leave a copy of vorbisFile.dll with the same text at the GtaTool
        ' path built here.
        Assert.Equal(File.ReadAllText(Path.Combine(folder, "vorbisFile.dll")), File.ReadAllText(Path.Combine(folder, "c:", "GtaTool", "vorbisFile.dll")))
    End Sub

    <Fact>
    Public Sub Restore_BringsBackupBackAsScripts()
        Connect()
        ' Before any backup exists, restore reports that there is nothing to restore.
        Assert.Equal("Nao existem backups de scripts", Click(form.RestoreButton))
        Write("cleo\a.cs", "A")
        Write("cleo\b.cs", "B")
        Click(form.BackupButton)
        ' The delete empties the top level of cleo, so a.cs and b.cs can only come back from the
        ' .bak files.
        Click(form.DeleteModsButton)
        Assert.Equal("Todos mods foram restaurados com sucesso", Click(form.RestoreButton))
        Assert.Equal("A", File.ReadAllText(Path.Combine(folder, "cleo", "a.cs")))
        Assert.Equal("B", File.ReadAllText(Path.Combine(folder, "cleo", "b.cs")))
    End Sub
End Class
