<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmAdvExport
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As ToolTip
    Public WithEvents oFormPOV As AxHSVPOVSELECTIONLib.AxHsvPOVSelection
    Public WithEvents cmdGo As System.Windows.Forms.Button
    Public WithEvents lblStatus As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdvExport))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.oFormPOV = New AxHSVPOVSELECTIONLib.AxHsvPOVSelection
        Me.cmdGo = New System.Windows.Forms.Button
        Me.lblStatus = New System.Windows.Forms.Label
        Me.gbDataSubset = New System.Windows.Forms.GroupBox
        Me.lblMemberCount = New System.Windows.Forms.Label
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.grpFileNames = New System.Windows.Forms.GroupBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.btnViewFileFolder = New System.Windows.Forms.Button
        Me.txtFileFolder = New System.Windows.Forms.TextBox
        Me.btnSelectFileFolder = New System.Windows.Forms.Button
        Me.txtFileNameTemplate = New System.Windows.Forms.TextBox
        Me.lblFileNameTemplate = New System.Windows.Forms.Label
        Me.lblFileFolder = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        CType(Me.oFormPOV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbDataSubset.SuspendLayout()
        Me.grpFileNames.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'oFormPOV
        '
        Me.oFormPOV.Enabled = True
        Me.oFormPOV.Location = New System.Drawing.Point(18, 189)
        Me.oFormPOV.Name = "oFormPOV"
        Me.oFormPOV.OcxState = CType(resources.GetObject("oFormPOV.OcxState"), System.Windows.Forms.AxHost.State)
        Me.oFormPOV.Size = New System.Drawing.Size(353, 297)
        Me.oFormPOV.TabIndex = 2
        '
        'cmdGo
        '
        Me.cmdGo.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGo.Location = New System.Drawing.Point(673, 483)
        Me.cmdGo.Name = "cmdGo"
        Me.cmdGo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGo.Size = New System.Drawing.Size(81, 33)
        Me.cmdGo.TabIndex = 0
        Me.cmdGo.Text = "&Export"
        Me.cmdGo.UseVisualStyleBackColor = False
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.SystemColors.Control
        Me.lblStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatus.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatus.Location = New System.Drawing.Point(-1, 518)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatus.Size = New System.Drawing.Size(465, 17)
        Me.lblStatus.TabIndex = 1
        Me.lblStatus.Text = "Ready"
        '
        'gbDataSubset
        '
        Me.gbDataSubset.Controls.Add(Me.lblMemberCount)
        Me.gbDataSubset.Controls.Add(Me.CheckBox2)
        Me.gbDataSubset.Location = New System.Drawing.Point(5, 170)
        Me.gbDataSubset.Name = "gbDataSubset"
        Me.gbDataSubset.Size = New System.Drawing.Size(749, 307)
        Me.gbDataSubset.TabIndex = 8
        Me.gbDataSubset.TabStop = False
        Me.gbDataSubset.Text = "Data Subset"
        '
        'lblMemberCount
        '
        Me.lblMemberCount.AutoSize = True
        Me.lblMemberCount.Location = New System.Drawing.Point(630, 140)
        Me.lblMemberCount.Name = "lblMemberCount"
        Me.lblMemberCount.Size = New System.Drawing.Size(112, 14)
        Me.lblMemberCount.TabIndex = 1
        Me.lblMemberCount.Text = "Selected Members of "
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(635, 46)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(76, 18)
        Me.CheckBox2.TabIndex = 0
        Me.CheckBox2.Text = "&Calculated"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'grpFileNames
        '
        Me.grpFileNames.Controls.Add(Me.CheckBox1)
        Me.grpFileNames.Controls.Add(Me.btnViewFileFolder)
        Me.grpFileNames.Controls.Add(Me.txtFileFolder)
        Me.grpFileNames.Controls.Add(Me.btnSelectFileFolder)
        Me.grpFileNames.Controls.Add(Me.txtFileNameTemplate)
        Me.grpFileNames.Controls.Add(Me.lblFileNameTemplate)
        Me.grpFileNames.Controls.Add(Me.lblFileFolder)
        Me.grpFileNames.Location = New System.Drawing.Point(5, 0)
        Me.grpFileNames.Name = "grpFileNames"
        Me.grpFileNames.Size = New System.Drawing.Size(749, 112)
        Me.grpFileNames.TabIndex = 9
        Me.grpFileNames.TabStop = False
        Me.grpFileNames.Text = "File Names"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Enabled = False
        Me.CheckBox1.Location = New System.Drawing.Point(471, 82)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(129, 18)
        Me.CheckBox1.TabIndex = 10
        Me.CheckBox1.Text = "&Auto Name Multi-Files"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'btnViewFileFolder
        '
        Me.btnViewFileFolder.Enabled = False
        Me.btnViewFileFolder.Location = New System.Drawing.Point(645, 20)
        Me.btnViewFileFolder.Name = "btnViewFileFolder"
        Me.btnViewFileFolder.Size = New System.Drawing.Size(86, 23)
        Me.btnViewFileFolder.TabIndex = 8
        Me.btnViewFileFolder.Text = "&View..."
        Me.btnViewFileFolder.UseVisualStyleBackColor = True
        '
        'txtFileFolder
        '
        Me.txtFileFolder.Location = New System.Drawing.Point(112, 19)
        Me.txtFileFolder.Multiline = True
        Me.txtFileFolder.Name = "txtFileFolder"
        Me.txtFileFolder.Size = New System.Drawing.Size(489, 24)
        Me.txtFileFolder.TabIndex = 6
        '
        'btnSelectFileFolder
        '
        Me.btnSelectFileFolder.Image = CType(resources.GetObject("btnSelectFileFolder.Image"), System.Drawing.Image)
        Me.btnSelectFileFolder.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnSelectFileFolder.Location = New System.Drawing.Point(609, 20)
        Me.btnSelectFileFolder.Name = "btnSelectFileFolder"
        Me.btnSelectFileFolder.Size = New System.Drawing.Size(27, 24)
        Me.btnSelectFileFolder.TabIndex = 5
        Me.btnSelectFileFolder.UseVisualStyleBackColor = True
        '
        'txtFileNameTemplate
        '
        Me.txtFileNameTemplate.Location = New System.Drawing.Point(112, 52)
        Me.txtFileNameTemplate.Multiline = True
        Me.txtFileNameTemplate.Name = "txtFileNameTemplate"
        Me.txtFileNameTemplate.Size = New System.Drawing.Size(489, 24)
        Me.txtFileNameTemplate.TabIndex = 3
        Me.txtFileNameTemplate.Text = "#App#_#Scenario#_#Year#_DataExtract_#DateTime#.dat"
        '
        'lblFileNameTemplate
        '
        Me.lblFileNameTemplate.AutoSize = True
        Me.lblFileNameTemplate.Location = New System.Drawing.Point(10, 55)
        Me.lblFileNameTemplate.Name = "lblFileNameTemplate"
        Me.lblFileNameTemplate.Size = New System.Drawing.Size(98, 14)
        Me.lblFileNameTemplate.TabIndex = 1
        Me.lblFileNameTemplate.Text = "File Name Template"
        '
        'lblFileFolder
        '
        Me.lblFileFolder.AutoSize = True
        Me.lblFileFolder.Location = New System.Drawing.Point(10, 20)
        Me.lblFileFolder.Name = "lblFileFolder"
        Me.lblFileFolder.Size = New System.Drawing.Size(97, 14)
        Me.lblFileFolder.TabIndex = 0
        Me.lblFileFolder.Text = "Data Output Folder"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(542, 120)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(210, 41)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Data Format"
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(146, 15)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(53, 20)
        Me.TextBox3.TabIndex = 1
        Me.TextBox3.Text = ";"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(18, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 14)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Delimiter Character"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton3)
        Me.GroupBox2.Controls.Add(Me.RadioButton2)
        Me.GroupBox2.Controls.Add(Me.RadioButton1)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 120)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(531, 41)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Data View"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Location = New System.Drawing.Point(351, 14)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(105, 18)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "&Scenario Default"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(213, 14)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(63, 18)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "&Periodic"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(49, 14)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(87, 18)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "&Year To Date"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmAdvExport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(766, 547)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpFileNames)
        Me.Controls.Add(Me.oFormPOV)
        Me.Controls.Add(Me.cmdGo)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.gbDataSubset)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "frmAdvExport"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "HFM Advanced Data Export [Incomplete]"
        CType(Me.oFormPOV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbDataSubset.ResumeLayout(False)
        Me.gbDataSubset.PerformLayout()
        Me.grpFileNames.ResumeLayout(False)
        Me.grpFileNames.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbDataSubset As System.Windows.Forms.GroupBox
    Friend WithEvents grpFileNames As System.Windows.Forms.GroupBox
    Friend WithEvents txtFileNameTemplate As System.Windows.Forms.TextBox
    Friend WithEvents lblFileNameTemplate As System.Windows.Forms.Label
    Friend WithEvents lblFileFolder As System.Windows.Forms.Label
    Friend WithEvents txtFileFolder As System.Windows.Forms.TextBox
    Friend WithEvents btnSelectFileFolder As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents btnViewFileFolder As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents lblMemberCount As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
#End Region
End Class
