<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStartMenu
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
        Me.btnLogon = New System.Windows.Forms.Button()
        Me.btnOpenApp = New System.Windows.Forms.Button()
        Me.btnLogoff = New System.Windows.Forms.Button()
        Me.btnExtractMetadata = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWindowsUser = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnLogonV2 = New System.Windows.Forms.Button()
        Me.btnExtractMetadataV2 = New System.Windows.Forms.Button()
        Me.btnOpenAppV2 = New System.Windows.Forms.Button()
        Me.btnLogoffV2 = New System.Windows.Forms.Button()
        Me.sstripBottom = New System.Windows.Forms.StatusStrip()
        Me.tsLabelUserName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnServerInfo = New System.Windows.Forms.Button()
        Me.btnDataMultiExtract = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.sstripBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnLogon
        '
        Me.btnLogon.Location = New System.Drawing.Point(29, 27)
        Me.btnLogon.Name = "btnLogon"
        Me.btnLogon.Size = New System.Drawing.Size(136, 50)
        Me.btnLogon.TabIndex = 0
        Me.btnLogon.Text = "Log On"
        Me.btnLogon.UseVisualStyleBackColor = True
        '
        'btnOpenApp
        '
        Me.btnOpenApp.Location = New System.Drawing.Point(29, 86)
        Me.btnOpenApp.Name = "btnOpenApp"
        Me.btnOpenApp.Size = New System.Drawing.Size(136, 50)
        Me.btnOpenApp.TabIndex = 1
        Me.btnOpenApp.Text = "Open App"
        Me.btnOpenApp.UseVisualStyleBackColor = True
        '
        'btnLogoff
        '
        Me.btnLogoff.Location = New System.Drawing.Point(29, 204)
        Me.btnLogoff.Name = "btnLogoff"
        Me.btnLogoff.Size = New System.Drawing.Size(136, 50)
        Me.btnLogoff.TabIndex = 2
        Me.btnLogoff.Text = "Logoff / Close App"
        Me.btnLogoff.UseVisualStyleBackColor = True
        '
        'btnExtractMetadata
        '
        Me.btnExtractMetadata.Location = New System.Drawing.Point(29, 145)
        Me.btnExtractMetadata.Name = "btnExtractMetadata"
        Me.btnExtractMetadata.Size = New System.Drawing.Size(136, 50)
        Me.btnExtractMetadata.TabIndex = 3
        Me.btnExtractMetadata.Text = "Extract Metadata"
        Me.btnExtractMetadata.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnLogon)
        Me.GroupBox1.Controls.Add(Me.btnExtractMetadata)
        Me.GroupBox1.Controls.Add(Me.btnOpenApp)
        Me.GroupBox1.Controls.Add(Me.btnLogoff)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 28)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(191, 277)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Original Recipe"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(552, 24)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuWindowsUser})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.OptionsToolStripMenuItem.Text = "&Options"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'mnuWindowsUser
        '
        Me.mnuWindowsUser.CheckOnClick = True
        Me.mnuWindowsUser.Name = "mnuWindowsUser"
        Me.mnuWindowsUser.Size = New System.Drawing.Size(163, 22)
        Me.mnuWindowsUser.Text = "Use &Windows User"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnDataMultiExtract)
        Me.GroupBox2.Controls.Add(Me.btnServerInfo)
        Me.GroupBox2.Controls.Add(Me.btnLogonV2)
        Me.GroupBox2.Controls.Add(Me.btnExtractMetadataV2)
        Me.GroupBox2.Controls.Add(Me.btnOpenAppV2)
        Me.GroupBox2.Controls.Add(Me.btnLogoffV2)
        Me.GroupBox2.Location = New System.Drawing.Point(226, 28)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(314, 277)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Extra Crispy"
        '
        'btnLogonV2
        '
        Me.btnLogonV2.Location = New System.Drawing.Point(29, 27)
        Me.btnLogonV2.Name = "btnLogonV2"
        Me.btnLogonV2.Size = New System.Drawing.Size(136, 50)
        Me.btnLogonV2.TabIndex = 0
        Me.btnLogonV2.Text = "Log On"
        Me.btnLogonV2.UseVisualStyleBackColor = True
        '
        'btnExtractMetadataV2
        '
        Me.btnExtractMetadataV2.Location = New System.Drawing.Point(29, 145)
        Me.btnExtractMetadataV2.Name = "btnExtractMetadataV2"
        Me.btnExtractMetadataV2.Size = New System.Drawing.Size(136, 50)
        Me.btnExtractMetadataV2.TabIndex = 3
        Me.btnExtractMetadataV2.Text = "Extract Metadata"
        Me.btnExtractMetadataV2.UseVisualStyleBackColor = True
        '
        'btnOpenAppV2
        '
        Me.btnOpenAppV2.Location = New System.Drawing.Point(29, 86)
        Me.btnOpenAppV2.Name = "btnOpenAppV2"
        Me.btnOpenAppV2.Size = New System.Drawing.Size(136, 50)
        Me.btnOpenAppV2.TabIndex = 1
        Me.btnOpenAppV2.Text = "Open App"
        Me.btnOpenAppV2.UseVisualStyleBackColor = True
        '
        'btnLogoffV2
        '
        Me.btnLogoffV2.Location = New System.Drawing.Point(29, 204)
        Me.btnLogoffV2.Name = "btnLogoffV2"
        Me.btnLogoffV2.Size = New System.Drawing.Size(136, 50)
        Me.btnLogoffV2.TabIndex = 2
        Me.btnLogoffV2.Text = "Logoff / Close App"
        Me.btnLogoffV2.UseVisualStyleBackColor = True
        '
        'sstripBottom
        '
        Me.sstripBottom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsLabelUserName})
        Me.sstripBottom.Location = New System.Drawing.Point(0, 323)
        Me.sstripBottom.Name = "sstripBottom"
        Me.sstripBottom.Size = New System.Drawing.Size(552, 22)
        Me.sstripBottom.TabIndex = 6
        Me.sstripBottom.Text = "StatusStrip1"
        '
        'tsLabelUserName
        '
        Me.tsLabelUserName.Name = "tsLabelUserName"
        Me.tsLabelUserName.Size = New System.Drawing.Size(71, 17)
        Me.tsLabelUserName.Text = "Disconnected"
        '
        'btnServerInfo
        '
        Me.btnServerInfo.Location = New System.Drawing.Point(171, 145)
        Me.btnServerInfo.Name = "btnServerInfo"
        Me.btnServerInfo.Size = New System.Drawing.Size(136, 50)
        Me.btnServerInfo.TabIndex = 4
        Me.btnServerInfo.Text = "Server Info"
        Me.btnServerInfo.UseVisualStyleBackColor = True
        Me.btnServerInfo.Visible = False
        '
        'btnDataMultiExtract
        '
        Me.btnDataMultiExtract.Location = New System.Drawing.Point(171, 86)
        Me.btnDataMultiExtract.Name = "btnDataMultiExtract"
        Me.btnDataMultiExtract.Size = New System.Drawing.Size(136, 50)
        Me.btnDataMultiExtract.TabIndex = 5
        Me.btnDataMultiExtract.Text = "Data Multi Extract"
        Me.btnDataMultiExtract.UseVisualStyleBackColor = True
        Me.btnDataMultiExtract.Visible = False
        '
        'frmStartMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(552, 345)
        Me.Controls.Add(Me.sstripBottom)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmStartMenu"
        Me.Text = "Oracle Hyperion Financial Management, Fission Edition"
        Me.GroupBox1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.sstripBottom.ResumeLayout(False)
        Me.sstripBottom.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnLogon As System.Windows.Forms.Button
    Friend WithEvents btnOpenApp As System.Windows.Forms.Button
    Friend WithEvents btnLogoff As System.Windows.Forms.Button
    Friend WithEvents btnExtractMetadata As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWindowsUser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnLogonV2 As System.Windows.Forms.Button
    Friend WithEvents btnExtractMetadataV2 As System.Windows.Forms.Button
    Friend WithEvents btnOpenAppV2 As System.Windows.Forms.Button
    Friend WithEvents btnLogoffV2 As System.Windows.Forms.Button
    Friend WithEvents sstripBottom As System.Windows.Forms.StatusStrip
    Friend WithEvents tsLabelUserName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnServerInfo As System.Windows.Forms.Button
    Friend WithEvents btnDataMultiExtract As System.Windows.Forms.Button

End Class
