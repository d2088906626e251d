Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents txtPrefix As System.Windows.Forms.TextBox
	Public WithEvents cboDSNs As System.Windows.Forms.ComboBox
	Public WithEvents cmdEnd As System.Windows.Forms.Button
	Public WithEvents oFormPOV As AxHSVPOVSELECTIONLib.AxHsvPOVSelection
	Public WithEvents cmdGo As System.Windows.Forms.Button
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblStatus As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.txtPrefix = New System.Windows.Forms.TextBox
		Me.cboDSNs = New System.Windows.Forms.ComboBox
		Me.cmdEnd = New System.Windows.Forms.Button
		Me.oFormPOV = New AxHSVPOVSELECTIONLib.AxHsvPOVSelection
		Me.cmdGo = New System.Windows.Forms.Button
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.lblStatus = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.ToolTip1.Active = True
		CType(Me.oFormPOV, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Text = "HFM Extended Analytics Sample Client"
		Me.ClientSize = New System.Drawing.Size(552, 342)
		Me.Location = New System.Drawing.Point(4, 23)
		Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
		Me.ControlBox = True
		Me.Enabled = True
		Me.KeyPreview = False
		Me.MaximizeBox = True
		Me.MinimizeBox = True
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = True
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "frmMain"
		Me.txtPrefix.AutoSize = False
		Me.txtPrefix.Size = New System.Drawing.Size(145, 19)
		Me.txtPrefix.Location = New System.Drawing.Point(392, 152)
		Me.txtPrefix.TabIndex = 5
		Me.txtPrefix.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPrefix.AcceptsReturn = True
		Me.txtPrefix.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtPrefix.BackColor = System.Drawing.SystemColors.Window
		Me.txtPrefix.CausesValidation = True
		Me.txtPrefix.Enabled = True
		Me.txtPrefix.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPrefix.HideSelection = True
		Me.txtPrefix.ReadOnly = False
		Me.txtPrefix.Maxlength = 0
		Me.txtPrefix.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPrefix.MultiLine = False
		Me.txtPrefix.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPrefix.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtPrefix.TabStop = True
		Me.txtPrefix.Visible = True
		Me.txtPrefix.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtPrefix.Name = "txtPrefix"
		Me.cboDSNs.Size = New System.Drawing.Size(145, 21)
		Me.cboDSNs.Location = New System.Drawing.Point(392, 80)
		Me.cboDSNs.TabIndex = 4
		Me.cboDSNs.Text = "Combo1"
		Me.cboDSNs.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboDSNs.BackColor = System.Drawing.SystemColors.Window
		Me.cboDSNs.CausesValidation = True
		Me.cboDSNs.Enabled = True
		Me.cboDSNs.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboDSNs.IntegralHeight = True
		Me.cboDSNs.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboDSNs.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboDSNs.Sorted = False
		Me.cboDSNs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
		Me.cboDSNs.TabStop = True
		Me.cboDSNs.Visible = True
		Me.cboDSNs.Name = "cboDSNs"
		Me.cmdEnd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdEnd.Text = "End"
		Me.cmdEnd.Size = New System.Drawing.Size(81, 33)
		Me.cmdEnd.Location = New System.Drawing.Point(448, 232)
		Me.cmdEnd.TabIndex = 3
		Me.cmdEnd.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdEnd.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnd.CausesValidation = True
		Me.cmdEnd.Enabled = True
		Me.cmdEnd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnd.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnd.TabStop = True
		Me.cmdEnd.Name = "cmdEnd"
		Me.oFormPOV.OcxState = CType(resources.GetObject("oFormPOV.OcxState"), System.Windows.Forms.AxHost.State)
		Me.oFormPOV.Size = New System.Drawing.Size(353, 297)
		Me.oFormPOV.Location = New System.Drawing.Point(16, 16)
		Me.oFormPOV.TabIndex = 2
		Me.oFormPOV.Name = "oFormPOV"
		Me.cmdGo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdGo.Text = "Go"
		Me.cmdGo.Size = New System.Drawing.Size(81, 33)
		Me.cmdGo.Location = New System.Drawing.Point(448, 272)
		Me.cmdGo.TabIndex = 0
		Me.cmdGo.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdGo.BackColor = System.Drawing.SystemColors.Control
		Me.cmdGo.CausesValidation = True
		Me.cmdGo.Enabled = True
		Me.cmdGo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGo.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdGo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdGo.TabStop = True
		Me.cmdGo.Name = "cmdGo"
		Me.Label2.Text = "Enter the Prefix to use:"
		Me.Label2.Size = New System.Drawing.Size(145, 17)
		Me.Label2.Location = New System.Drawing.Point(392, 136)
		Me.Label2.TabIndex = 7
		Me.Label2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Enabled = True
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.UseMnemonic = True
		Me.Label2.Visible = True
		Me.Label2.AutoSize = False
		Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label2.Name = "Label2"
		Me.Label1.Text = "Select the DSN to store the Star Schema in:"
		Me.Label1.Size = New System.Drawing.Size(145, 25)
		Me.Label1.Location = New System.Drawing.Point(392, 48)
		Me.Label1.TabIndex = 6
		Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Enabled = True
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.UseMnemonic = True
		Me.Label1.Visible = True
		Me.Label1.AutoSize = False
		Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label1.Name = "Label1"
		Me.lblStatus.Text = "Ready"
		Me.lblStatus.Size = New System.Drawing.Size(465, 17)
		Me.lblStatus.Location = New System.Drawing.Point(0, 320)
		Me.lblStatus.TabIndex = 1
		Me.lblStatus.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblStatus.BackColor = System.Drawing.SystemColors.Control
		Me.lblStatus.Enabled = True
		Me.lblStatus.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblStatus.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblStatus.UseMnemonic = True
		Me.lblStatus.Visible = True
		Me.lblStatus.AutoSize = False
		Me.lblStatus.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lblStatus.Name = "lblStatus"
		Me.Controls.Add(txtPrefix)
		Me.Controls.Add(cboDSNs)
		Me.Controls.Add(cmdEnd)
		Me.Controls.Add(oFormPOV)
		Me.Controls.Add(cmdGo)
		Me.Controls.Add(Label2)
		Me.Controls.Add(Label1)
		Me.Controls.Add(lblStatus)
		CType(Me.oFormPOV, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
