<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDuplicate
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
	Public WithEvents cmdSkip As System.Windows.Forms.Button
	Public WithEvents cmdRename As System.Windows.Forms.Button
	Public WithEvents cmdReplace As System.Windows.Forms.Button
	Public WithEvents lblDir1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDuplicate))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdSkip = New System.Windows.Forms.Button
		Me.cmdRename = New System.Windows.Forms.Button
		Me.cmdReplace = New System.Windows.Forms.Button
		Me.lblDir1 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.ToolTip1.Active = True
		Me.BackColor = System.Drawing.Color.FromArgb(192, 192, 255)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Text = "Dpulicate category -- replace, rename or skip?"
		Me.ClientSize = New System.Drawing.Size(502, 395)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.ControlBox = False
		Me.Font = New System.Drawing.Font("Comic Sans MS", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Enabled = True
		Me.KeyPreview = False
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "frmDuplicate"
		Me.cmdSkip.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdSkip.BackColor = System.Drawing.Color.FromArgb(192, 192, 255)
		Me.cmdSkip.Text = "Skip"
		Me.cmdSkip.Size = New System.Drawing.Size(105, 49)
		Me.cmdSkip.Location = New System.Drawing.Point(368, 320)
		Me.cmdSkip.TabIndex = 3
		Me.cmdSkip.Font = New System.Drawing.Font("Trebuchet MS", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSkip.CausesValidation = True
		Me.cmdSkip.Enabled = True
		Me.cmdSkip.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSkip.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSkip.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSkip.TabStop = True
		Me.cmdSkip.Name = "cmdSkip"
		Me.cmdRename.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdRename.BackColor = System.Drawing.Color.FromArgb(192, 192, 255)
		Me.cmdRename.Text = "Rename"
		Me.cmdRename.Size = New System.Drawing.Size(105, 49)
		Me.cmdRename.Location = New System.Drawing.Point(200, 320)
		Me.cmdRename.TabIndex = 2
		Me.cmdRename.Font = New System.Drawing.Font("Trebuchet MS", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdRename.CausesValidation = True
		Me.cmdRename.Enabled = True
		Me.cmdRename.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRename.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRename.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRename.TabStop = True
		Me.cmdRename.Name = "cmdRename"
		Me.cmdReplace.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdReplace.BackColor = System.Drawing.Color.FromArgb(192, 192, 255)
		Me.cmdReplace.Text = "Replace"
		Me.cmdReplace.Size = New System.Drawing.Size(105, 49)
		Me.cmdReplace.Location = New System.Drawing.Point(32, 320)
		Me.cmdReplace.TabIndex = 1
		Me.cmdReplace.Font = New System.Drawing.Font("Trebuchet MS", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdReplace.CausesValidation = True
		Me.cmdReplace.Enabled = True
		Me.cmdReplace.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdReplace.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdReplace.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdReplace.TabStop = True
		Me.cmdReplace.Name = "cmdReplace"
		Me.lblDir1.BackColor = System.Drawing.Color.FromArgb(192, 192, 255)
		Me.lblDir1.Text = "Unfortunately  'whatever' is  already a category.  What would you like to do --"
		Me.lblDir1.Size = New System.Drawing.Size(433, 249)
		Me.lblDir1.Location = New System.Drawing.Point(32, 40)
		Me.lblDir1.TabIndex = 0
		Me.lblDir1.Font = New System.Drawing.Font("Trebuchet MS", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDir1.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblDir1.Enabled = True
		Me.lblDir1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDir1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDir1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDir1.UseMnemonic = True
		Me.lblDir1.Visible = True
		Me.lblDir1.AutoSize = False
		Me.lblDir1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lblDir1.Name = "lblDir1"
		Me.Controls.Add(cmdSkip)
		Me.Controls.Add(cmdRename)
		Me.Controls.Add(cmdReplace)
		Me.Controls.Add(lblDir1)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
