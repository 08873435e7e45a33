<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ConnectButton = New System.Windows.Forms.Button()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.StartGameButton = New System.Windows.Forms.Button()
        Me.EnableScriptsButton = New System.Windows.Forms.Button()
        Me.DisableScriptsButton = New System.Windows.Forms.Button()
        Me.BackupButton = New System.Windows.Forms.Button()
        Me.DeleteModsButton = New System.Windows.Forms.Button()
        Me.BackgroundPictureBox = New System.Windows.Forms.PictureBox()
        Me.DisconnectButton = New System.Windows.Forms.Button()
        Me.DownloadPictureBox = New System.Windows.Forms.PictureBox()
        Me.RestoreButton = New System.Windows.Forms.Button()
        Me.AuthorLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.DeleteSavesButton = New System.Windows.Forms.Button()
        CType(Me.BackgroundPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DownloadPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ConnectButton
        '
        Me.ConnectButton.Location = New System.Drawing.Point(12, 206)
        Me.ConnectButton.Name = "ConnectButton"
        Me.ConnectButton.Size = New System.Drawing.Size(75, 23)
        Me.ConnectButton.TabIndex = 0
        Me.ConnectButton.Text = "Button1"
        Me.ConnectButton.UseVisualStyleBackColor = True
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Location = New System.Drawing.Point(12, 238)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(39, 13)
        Me.StatusLabel.TabIndex = 1
        Me.StatusLabel.Text = "Label1"
        '
        'StartGameButton
        '
        Me.StartGameButton.Location = New System.Drawing.Point(259, 225)
        Me.StartGameButton.Name = "StartGameButton"
        Me.StartGameButton.Size = New System.Drawing.Size(147, 25)
        Me.StartGameButton.TabIndex = 2
        Me.StartGameButton.Text = "Button2"
        Me.StartGameButton.UseVisualStyleBackColor = True
        '
        'EnableScriptsButton
        '
        Me.EnableScriptsButton.Location = New System.Drawing.Point(259, 194)
        Me.EnableScriptsButton.Name = "EnableScriptsButton"
        Me.EnableScriptsButton.Size = New System.Drawing.Size(147, 25)
        Me.EnableScriptsButton.TabIndex = 3
        Me.EnableScriptsButton.Text = "Button3"
        Me.EnableScriptsButton.UseVisualStyleBackColor = True
        '
        'DisableScriptsButton
        '
        Me.DisableScriptsButton.Location = New System.Drawing.Point(259, 163)
        Me.DisableScriptsButton.Name = "DisableScriptsButton"
        Me.DisableScriptsButton.Size = New System.Drawing.Size(147, 25)
        Me.DisableScriptsButton.TabIndex = 4
        Me.DisableScriptsButton.Text = "Button4"
        Me.DisableScriptsButton.UseVisualStyleBackColor = True
        '
        'BackupButton
        '
        Me.BackupButton.Location = New System.Drawing.Point(259, 101)
        Me.BackupButton.Name = "BackupButton"
        Me.BackupButton.Size = New System.Drawing.Size(147, 25)
        Me.BackupButton.TabIndex = 5
        Me.BackupButton.Text = "Button5"
        Me.BackupButton.UseVisualStyleBackColor = True
        '
        'DeleteModsButton
        '
        Me.DeleteModsButton.Location = New System.Drawing.Point(259, 70)
        Me.DeleteModsButton.Name = "DeleteModsButton"
        Me.DeleteModsButton.Size = New System.Drawing.Size(147, 25)
        Me.DeleteModsButton.TabIndex = 6
        Me.DeleteModsButton.Text = "Button6"
        Me.DeleteModsButton.UseVisualStyleBackColor = True
        '
        'BackgroundPictureBox
        '
        Me.BackgroundPictureBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.BackgroundPictureBox.Image = CType(resources.GetObject("BackgroundPictureBox.Image"), System.Drawing.Image)
        Me.BackgroundPictureBox.Location = New System.Drawing.Point(-2, -5)
        Me.BackgroundPictureBox.Name = "BackgroundPictureBox"
        Me.BackgroundPictureBox.Size = New System.Drawing.Size(425, 287)
        Me.BackgroundPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.BackgroundPictureBox.TabIndex = 7
        Me.BackgroundPictureBox.TabStop = False
        '
        'DisconnectButton
        '
        Me.DisconnectButton.Location = New System.Drawing.Point(93, 206)
        Me.DisconnectButton.Name = "DisconnectButton"
        Me.DisconnectButton.Size = New System.Drawing.Size(75, 23)
        Me.DisconnectButton.TabIndex = 8
        Me.DisconnectButton.Text = "Button7"
        Me.DisconnectButton.UseVisualStyleBackColor = True
        '
        'DownloadPictureBox
        '
        Me.DownloadPictureBox.Image = CType(resources.GetObject("DownloadPictureBox.Image"), System.Drawing.Image)
        Me.DownloadPictureBox.Location = New System.Drawing.Point(12, 92)
        Me.DownloadPictureBox.Name = "DownloadPictureBox"
        Me.DownloadPictureBox.Size = New System.Drawing.Size(156, 34)
        Me.DownloadPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.DownloadPictureBox.TabIndex = 9
        Me.DownloadPictureBox.TabStop = False
        '
        'RestoreButton
        '
        Me.RestoreButton.Location = New System.Drawing.Point(259, 132)
        Me.RestoreButton.Name = "RestoreButton"
        Me.RestoreButton.Size = New System.Drawing.Size(147, 25)
        Me.RestoreButton.TabIndex = 10
        Me.RestoreButton.Text = "Button8"
        Me.RestoreButton.UseVisualStyleBackColor = True
        '
        'AuthorLinkLabel
        '
        Me.AuthorLinkLabel.AutoSize = True
        Me.AuthorLinkLabel.LinkArea = New System.Windows.Forms.LinkArea(16, 7)
        Me.AuthorLinkLabel.Location = New System.Drawing.Point(271, 258)
        Me.AuthorLinkLabel.Name = "AuthorLinkLabel"
        Me.AuthorLinkLabel.Size = New System.Drawing.Size(141, 17)
        Me.AuthorLinkLabel.TabIndex = 12
        Me.AuthorLinkLabel.TabStop = True
        Me.AuthorLinkLabel.Text = "Copyrights 2015 TomVale"
        Me.AuthorLinkLabel.UseCompatibleTextRendering = True
        '
        'DeleteSavesButton
        '
        Me.DeleteSavesButton.Location = New System.Drawing.Point(12, 175)
        Me.DeleteSavesButton.Name = "DeleteSavesButton"
        Me.DeleteSavesButton.Size = New System.Drawing.Size(156, 25)
        Me.DeleteSavesButton.TabIndex = 13
        Me.DeleteSavesButton.Text = "Button9"
        Me.DeleteSavesButton.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(418, 280)
        Me.Controls.Add(Me.DeleteSavesButton)
        Me.Controls.Add(Me.AuthorLinkLabel)
        Me.Controls.Add(Me.RestoreButton)
        Me.Controls.Add(Me.DownloadPictureBox)
        Me.Controls.Add(Me.DisconnectButton)
        Me.Controls.Add(Me.DeleteModsButton)
        Me.Controls.Add(Me.BackupButton)
        Me.Controls.Add(Me.DisableScriptsButton)
        Me.Controls.Add(Me.EnableScriptsButton)
        Me.Controls.Add(Me.StartGameButton)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.ConnectButton)
        Me.Controls.Add(Me.BackgroundPictureBox)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(434, 318)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(434, 318)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CLEO Tool by TomVale"
        CType(Me.BackgroundPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DownloadPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ConnectButton As System.Windows.Forms.Button
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents StartGameButton As System.Windows.Forms.Button
    Friend WithEvents EnableScriptsButton As System.Windows.Forms.Button
    Friend WithEvents DisableScriptsButton As System.Windows.Forms.Button
    Friend WithEvents BackupButton As System.Windows.Forms.Button
    Friend WithEvents DeleteModsButton As System.Windows.Forms.Button
    Friend WithEvents BackgroundPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents DisconnectButton As System.Windows.Forms.Button
    Friend WithEvents DownloadPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents RestoreButton As System.Windows.Forms.Button
    Friend WithEvents AuthorLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents DeleteSavesButton As System.Windows.Forms.Button

End Class
