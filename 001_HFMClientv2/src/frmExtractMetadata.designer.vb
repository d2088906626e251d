<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExtractMetadata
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExtractMetadata))
        Me.grpFileOptions = New System.Windows.Forms.GroupBox
        Me.lblMetadataFileName = New System.Windows.Forms.Label
        Me.txtMetadataFileName = New System.Windows.Forms.TextBox
        Me.btnMetadataFilePicker = New System.Windows.Forms.Button
        Me.btnViewMetadata = New System.Windows.Forms.Button
        Me.btnViewLogFile = New System.Windows.Forms.Button
        Me.btnLogFilePicker = New System.Windows.Forms.Button
        Me.txtLogFilename = New System.Windows.Forms.TextBox
        Me.lblLogFilename = New System.Windows.Forms.Label
        Me.txtDelimiterCharacter = New System.Windows.Forms.TextBox
        Me.lblDelimiter = New System.Windows.Forms.Label
        Me.grpMetadataOptions = New System.Windows.Forms.GroupBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.btnSelectAll = New System.Windows.Forms.Button
        Me.btnDeselectAll = New System.Windows.Forms.Button
        Me.btnExtract = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.grpFileOptions.SuspendLayout()
        Me.grpMetadataOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpFileOptions
        '
        Me.grpFileOptions.Controls.Add(Me.txtDelimiterCharacter)
        Me.grpFileOptions.Controls.Add(Me.lblDelimiter)
        Me.grpFileOptions.Controls.Add(Me.btnViewLogFile)
        Me.grpFileOptions.Controls.Add(Me.btnLogFilePicker)
        Me.grpFileOptions.Controls.Add(Me.txtLogFilename)
        Me.grpFileOptions.Controls.Add(Me.lblLogFilename)
        Me.grpFileOptions.Controls.Add(Me.btnViewMetadata)
        Me.grpFileOptions.Controls.Add(Me.btnMetadataFilePicker)
        Me.grpFileOptions.Controls.Add(Me.txtMetadataFileName)
        Me.grpFileOptions.Controls.Add(Me.lblMetadataFileName)
        Me.grpFileOptions.Location = New System.Drawing.Point(12, 12)
        Me.grpFileOptions.Name = "grpFileOptions"
        Me.grpFileOptions.Size = New System.Drawing.Size(480, 142)
        Me.grpFileOptions.TabIndex = 0
        Me.grpFileOptions.TabStop = False
        Me.grpFileOptions.Text = "File Options"
        '
        'lblMetadataFileName
        '
        Me.lblMetadataFileName.AutoSize = True
        Me.lblMetadataFileName.Location = New System.Drawing.Point(15, 20)
        Me.lblMetadataFileName.Name = "lblMetadataFileName"
        Me.lblMetadataFileName.Size = New System.Drawing.Size(97, 13)
        Me.lblMetadataFileName.TabIndex = 0
        Me.lblMetadataFileName.Text = "Metadata Filename"
        '
        'txtMetadataFileName
        '
        Me.txtMetadataFileName.Location = New System.Drawing.Point(18, 36)
        Me.txtMetadataFileName.Name = "txtMetadataFileName"
        Me.txtMetadataFileName.Size = New System.Drawing.Size(334, 20)
        Me.txtMetadataFileName.TabIndex = 1
        '
        'btnMetadataFilePicker
        '
        Me.btnMetadataFilePicker.BackgroundImage = CType(resources.GetObject("btnMetadataFilePicker.BackgroundImage"), System.Drawing.Image)
        Me.btnMetadataFilePicker.Location = New System.Drawing.Point(356, 36)
        Me.btnMetadataFilePicker.Name = "btnMetadataFilePicker"
        Me.btnMetadataFilePicker.Size = New System.Drawing.Size(23, 21)
        Me.btnMetadataFilePicker.TabIndex = 2
        Me.btnMetadataFilePicker.UseVisualStyleBackColor = True
        '
        'btnViewMetadata
        '
        Me.btnViewMetadata.Location = New System.Drawing.Point(385, 36)
        Me.btnViewMetadata.Name = "btnViewMetadata"
        Me.btnViewMetadata.Size = New System.Drawing.Size(83, 23)
        Me.btnViewMetadata.TabIndex = 3
        Me.btnViewMetadata.Text = "&View..."
        Me.btnViewMetadata.UseVisualStyleBackColor = True
        '
        'btnViewLogFile
        '
        Me.btnViewLogFile.Location = New System.Drawing.Point(384, 83)
        Me.btnViewLogFile.Name = "btnViewLogFile"
        Me.btnViewLogFile.Size = New System.Drawing.Size(83, 23)
        Me.btnViewLogFile.TabIndex = 7
        Me.btnViewLogFile.Text = "Vie&w..."
        Me.btnViewLogFile.UseVisualStyleBackColor = True
        '
        'btnLogFilePicker
        '
        Me.btnLogFilePicker.BackgroundImage = CType(resources.GetObject("btnLogFilePicker.BackgroundImage"), System.Drawing.Image)
        Me.btnLogFilePicker.Location = New System.Drawing.Point(355, 83)
        Me.btnLogFilePicker.Name = "btnLogFilePicker"
        Me.btnLogFilePicker.Size = New System.Drawing.Size(23, 21)
        Me.btnLogFilePicker.TabIndex = 6
        Me.btnLogFilePicker.UseVisualStyleBackColor = True
        '
        'txtLogFilename
        '
        Me.txtLogFilename.Location = New System.Drawing.Point(17, 83)
        Me.txtLogFilename.Name = "txtLogFilename"
        Me.txtLogFilename.Size = New System.Drawing.Size(334, 20)
        Me.txtLogFilename.TabIndex = 5
        '
        'lblLogFilename
        '
        Me.lblLogFilename.AutoSize = True
        Me.lblLogFilename.Location = New System.Drawing.Point(14, 67)
        Me.lblLogFilename.Name = "lblLogFilename"
        Me.lblLogFilename.Size = New System.Drawing.Size(70, 13)
        Me.lblLogFilename.TabIndex = 4
        Me.lblLogFilename.Text = "Log Filename"
        '
        'txtDelimiterCharacter
        '
        Me.txtDelimiterCharacter.Location = New System.Drawing.Point(117, 113)
        Me.txtDelimiterCharacter.Name = "txtDelimiterCharacter"
        Me.txtDelimiterCharacter.Size = New System.Drawing.Size(18, 20)
        Me.txtDelimiterCharacter.TabIndex = 9
        Me.txtDelimiterCharacter.Text = ";"
        Me.txtDelimiterCharacter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDelimiter
        '
        Me.lblDelimiter.AutoSize = True
        Me.lblDelimiter.Location = New System.Drawing.Point(15, 116)
        Me.lblDelimiter.Name = "lblDelimiter"
        Me.lblDelimiter.Size = New System.Drawing.Size(96, 13)
        Me.lblDelimiter.TabIndex = 8
        Me.lblDelimiter.Text = "Delimiter Character"
        '
        'grpMetadataOptions
        '
        Me.grpMetadataOptions.Controls.Add(Me.btnDeselectAll)
        Me.grpMetadataOptions.Controls.Add(Me.btnSelectAll)
        Me.grpMetadataOptions.Controls.Add(Me.CheckBox13)
        Me.grpMetadataOptions.Controls.Add(Me.CheckBox12)
        Me.grpMetadataOptions.Controls.Add(Me.CheckBox11)
        Me.grpMetadataOptions.Controls.Add(Me.CheckBox10)
        Me.grpMetadataOptions.Controls.Add(Me.CheckBox9)
        Me.grpMetadataOptions.Controls.Add(Me.CheckBox8)
        Me.grpMetadataOptions.Controls.Add(Me.CheckBox7)
        Me.grpMetadataOptions.Controls.Add(Me.CheckBox6)
        Me.grpMetadataOptions.Controls.Add(Me.CheckBox5)
        Me.grpMetadataOptions.Controls.Add(Me.CheckBox4)
        Me.grpMetadataOptions.Controls.Add(Me.CheckBox3)
        Me.grpMetadataOptions.Controls.Add(Me.CheckBox2)
        Me.grpMetadataOptions.Controls.Add(Me.CheckBox1)
        Me.grpMetadataOptions.Location = New System.Drawing.Point(12, 160)
        Me.grpMetadataOptions.Name = "grpMetadataOptions"
        Me.grpMetadataOptions.Size = New System.Drawing.Size(480, 186)
        Me.grpMetadataOptions.TabIndex = 10
        Me.grpMetadataOptions.TabStop = False
        Me.grpMetadataOptions.Text = "Metadata Options"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(18, 25)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(76, 17)
        Me.CheckBox1.TabIndex = 1
        Me.CheckBox1.Text = "Currencies"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Location = New System.Drawing.Point(18, 50)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(73, 17)
        Me.CheckBox2.TabIndex = 2
        Me.CheckBox2.Text = "Scenarios"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.Location = New System.Drawing.Point(18, 75)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox3.TabIndex = 3
        Me.CheckBox3.Text = "Entities"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Checked = True
        Me.CheckBox4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox4.Location = New System.Drawing.Point(18, 100)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox4.TabIndex = 4
        Me.CheckBox4.Text = "Accounts"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Checked = True
        Me.CheckBox5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox5.Location = New System.Drawing.Point(176, 25)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(70, 17)
        Me.CheckBox5.TabIndex = 5
        Me.CheckBox5.Text = "Custom 1"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Checked = True
        Me.CheckBox6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox6.Location = New System.Drawing.Point(176, 50)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(70, 17)
        Me.CheckBox6.TabIndex = 6
        Me.CheckBox6.Text = "Custom 2"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Checked = True
        Me.CheckBox7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox7.Location = New System.Drawing.Point(176, 75)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(67, 17)
        Me.CheckBox7.TabIndex = 7
        Me.CheckBox7.Text = "Custom3"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Checked = True
        Me.CheckBox8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox8.Location = New System.Drawing.Point(176, 100)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(70, 17)
        Me.CheckBox8.TabIndex = 8
        Me.CheckBox8.Text = "Custom 4"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Checked = True
        Me.CheckBox9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox9.Location = New System.Drawing.Point(318, 25)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(133, 17)
        Me.CheckBox9.TabIndex = 9
        Me.CheckBox9.Text = "Consolidation Methods"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Checked = True
        Me.CheckBox10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox10.Location = New System.Drawing.Point(318, 50)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(119, 17)
        Me.CheckBox10.TabIndex = 10
        Me.CheckBox10.Text = "Application Settings"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Location = New System.Drawing.Point(318, 75)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(108, 17)
        Me.CheckBox11.TabIndex = 11
        Me.CheckBox11.Text = "System Accounts"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Location = New System.Drawing.Point(318, 100)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(48, 17)
        Me.CheckBox12.TabIndex = 12
        Me.CheckBox12.Text = "ICPs"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Location = New System.Drawing.Point(318, 125)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(58, 17)
        Me.CheckBox13.TabIndex = 13
        Me.CheckBox13.Text = "Values"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Location = New System.Drawing.Point(17, 141)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(95, 23)
        Me.btnSelectAll.TabIndex = 14
        Me.btnSelectAll.Text = "Select All"
        Me.btnSelectAll.UseVisualStyleBackColor = True
        '
        'btnDeselectAll
        '
        Me.btnDeselectAll.Location = New System.Drawing.Point(129, 141)
        Me.btnDeselectAll.Name = "btnDeselectAll"
        Me.btnDeselectAll.Size = New System.Drawing.Size(95, 23)
        Me.btnDeselectAll.TabIndex = 15
        Me.btnDeselectAll.Text = "De-select All"
        Me.btnDeselectAll.UseVisualStyleBackColor = True
        '
        'btnExtract
        '
        Me.btnExtract.Location = New System.Drawing.Point(6, 358)
        Me.btnExtract.Name = "btnExtract"
        Me.btnExtract.Size = New System.Drawing.Size(95, 23)
        Me.btnExtract.TabIndex = 16
        Me.btnExtract.Text = "Extract"
        Me.btnExtract.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmExtractMetadata
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(512, 397)
        Me.Controls.Add(Me.btnExtract)
        Me.Controls.Add(Me.grpMetadataOptions)
        Me.Controls.Add(Me.grpFileOptions)
        Me.Name = "frmExtractMetadata"
        Me.Text = "Metadata Extract"
        Me.grpFileOptions.ResumeLayout(False)
        Me.grpFileOptions.PerformLayout()
        Me.grpMetadataOptions.ResumeLayout(False)
        Me.grpMetadataOptions.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpFileOptions As System.Windows.Forms.GroupBox
    Friend WithEvents txtDelimiterCharacter As System.Windows.Forms.TextBox
    Friend WithEvents lblDelimiter As System.Windows.Forms.Label
    Friend WithEvents btnViewLogFile As System.Windows.Forms.Button
    Friend WithEvents btnLogFilePicker As System.Windows.Forms.Button
    Friend WithEvents txtLogFilename As System.Windows.Forms.TextBox
    Friend WithEvents lblLogFilename As System.Windows.Forms.Label
    Friend WithEvents btnViewMetadata As System.Windows.Forms.Button
    Friend WithEvents btnMetadataFilePicker As System.Windows.Forms.Button
    Friend WithEvents txtMetadataFileName As System.Windows.Forms.TextBox
    Friend WithEvents lblMetadataFileName As System.Windows.Forms.Label
    Friend WithEvents grpMetadataOptions As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents btnSelectAll As System.Windows.Forms.Button
    Friend WithEvents btnDeselectAll As System.Windows.Forms.Button
    Friend WithEvents btnExtract As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
