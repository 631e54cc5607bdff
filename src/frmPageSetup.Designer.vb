<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPageSetup
	Inherits System.Windows.Forms.Form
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
	Public WithEvents cmdApplyToAll As System.Windows.Forms.Button
	Public WithEvents _Option1_1 As System.Windows.Forms.RadioButton
	Public WithEvents _Option1_2 As System.Windows.Forms.RadioButton
	Public WithEvents _PageHeader_2 As System.Windows.Forms.TextBox
	Public WithEvents _PageFooter_2 As System.Windows.Forms.TextBox
	Public WithEvents _PageHeader_1 As System.Windows.Forms.TextBox
	Public WithEvents _PageFooter_1 As System.Windows.Forms.TextBox
	Public WithEvents bCancel As System.Windows.Forms.Button
	Public WithEvents bOK As System.Windows.Forms.Button
	Public WithEvents _PageFooter_0 As System.Windows.Forms.TextBox
	Public WithEvents _PageHeader_0 As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Option1 As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents PageFooter As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents PageHeader As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager
		resources = New System.Resources.ResourceManager(GetType(frmPageSetup))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdApplyToAll = New System.Windows.Forms.Button
		Me._Option1_1 = New System.Windows.Forms.RadioButton
		Me._Option1_2 = New System.Windows.Forms.RadioButton
		Me._PageHeader_2 = New System.Windows.Forms.TextBox
		Me._PageFooter_2 = New System.Windows.Forms.TextBox
		Me._PageHeader_1 = New System.Windows.Forms.TextBox
		Me._PageFooter_1 = New System.Windows.Forms.TextBox
		Me.bCancel = New System.Windows.Forms.Button
		Me.bOK = New System.Windows.Forms.Button
		Me._PageFooter_0 = New System.Windows.Forms.TextBox
		Me._PageHeader_0 = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.Option1 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(components)
		Me.PageFooter = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.PageHeader = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.SuspendLayout()
		Me.ToolTip1.Active = True
		CType(Me.Option1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PageFooter, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PageHeader, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Text = "Header-Footer Setup"
		Me.ClientSize = New System.Drawing.Size(436, 277)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.Icon = CType(resources.GetObject("frmPageSetup.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ControlBox = True
		Me.Enabled = True
		Me.KeyPreview = False
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "frmPageSetup"
		Me.cmdApplyToAll.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdApplyToAll.Text = "Apply to Mom and Dad"
		Me.cmdApplyToAll.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdApplyToAll.Size = New System.Drawing.Size(153, 25)
		Me.cmdApplyToAll.Location = New System.Drawing.Point(8, 232)
		Me.cmdApplyToAll.TabIndex = 10
		Me.cmdApplyToAll.BackColor = System.Drawing.SystemColors.Control
		Me.cmdApplyToAll.CausesValidation = True
		Me.cmdApplyToAll.Enabled = True
		Me.cmdApplyToAll.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdApplyToAll.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdApplyToAll.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdApplyToAll.TabStop = True
		Me.cmdApplyToAll.Name = "cmdApplyToAll"
		Me._Option1_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me._Option1_1.Text = "Dad "
		Me._Option1_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Option1_1.Size = New System.Drawing.Size(67, 17)
		Me._Option1_1.Location = New System.Drawing.Point(262, 8)
		Me._Option1_1.TabIndex = 1
		Me._Option1_1.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me._Option1_1.BackColor = System.Drawing.SystemColors.Control
		Me._Option1_1.CausesValidation = True
		Me._Option1_1.Enabled = True
		Me._Option1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Option1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Option1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Option1_1.Appearance = System.Windows.Forms.Appearance.Normal
		Me._Option1_1.TabStop = True
		Me._Option1_1.Checked = False
		Me._Option1_1.Visible = True
		Me._Option1_1.Name = "_Option1_1"
		Me._Option1_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me._Option1_2.Text = "Mom "
		Me._Option1_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Option1_2.Size = New System.Drawing.Size(67, 17)
		Me._Option1_2.Location = New System.Drawing.Point(108, 8)
		Me._Option1_2.TabIndex = 0
		Me._Option1_2.Checked = True
		Me._Option1_2.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me._Option1_2.BackColor = System.Drawing.SystemColors.Control
		Me._Option1_2.CausesValidation = True
		Me._Option1_2.Enabled = True
		Me._Option1_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Option1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Option1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Option1_2.Appearance = System.Windows.Forms.Appearance.Normal
		Me._Option1_2.TabStop = True
		Me._Option1_2.Visible = True
		Me._Option1_2.Name = "_Option1_2"
		Me._PageHeader_2.AutoSize = False
		Me._PageHeader_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me._PageHeader_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._PageHeader_2.Size = New System.Drawing.Size(401, 65)
		Me._PageHeader_2.Location = New System.Drawing.Point(16, 56)
		Me._PageHeader_2.Multiline = True
		Me._PageHeader_2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me._PageHeader_2.TabIndex = 4
		Me._PageHeader_2.Visible = False
		Me._PageHeader_2.AcceptsReturn = True
		Me._PageHeader_2.BackColor = System.Drawing.SystemColors.Window
		Me._PageHeader_2.CausesValidation = True
		Me._PageHeader_2.Enabled = True
		Me._PageHeader_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._PageHeader_2.HideSelection = True
		Me._PageHeader_2.ReadOnly = False
		Me._PageHeader_2.MaxLength = 0
		Me._PageHeader_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._PageHeader_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._PageHeader_2.TabStop = True
		Me._PageHeader_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._PageHeader_2.Name = "_PageHeader_2"
		Me._PageFooter_2.AutoSize = False
		Me._PageFooter_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me._PageFooter_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._PageFooter_2.Size = New System.Drawing.Size(401, 65)
		Me._PageFooter_2.Location = New System.Drawing.Point(16, 152)
		Me._PageFooter_2.Multiline = True
		Me._PageFooter_2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me._PageFooter_2.TabIndex = 7
		Me._PageFooter_2.Visible = False
		Me._PageFooter_2.AcceptsReturn = True
		Me._PageFooter_2.BackColor = System.Drawing.SystemColors.Window
		Me._PageFooter_2.CausesValidation = True
		Me._PageFooter_2.Enabled = True
		Me._PageFooter_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._PageFooter_2.HideSelection = True
		Me._PageFooter_2.ReadOnly = False
		Me._PageFooter_2.MaxLength = 0
		Me._PageFooter_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._PageFooter_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._PageFooter_2.TabStop = True
		Me._PageFooter_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._PageFooter_2.Name = "_PageFooter_2"
		Me._PageHeader_1.AutoSize = False
		Me._PageHeader_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me._PageHeader_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._PageHeader_1.Size = New System.Drawing.Size(401, 65)
		Me._PageHeader_1.Location = New System.Drawing.Point(16, 56)
		Me._PageHeader_1.Multiline = True
		Me._PageHeader_1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me._PageHeader_1.TabIndex = 3
		Me._PageHeader_1.Visible = False
		Me._PageHeader_1.AcceptsReturn = True
		Me._PageHeader_1.BackColor = System.Drawing.SystemColors.Window
		Me._PageHeader_1.CausesValidation = True
		Me._PageHeader_1.Enabled = True
		Me._PageHeader_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._PageHeader_1.HideSelection = True
		Me._PageHeader_1.ReadOnly = False
		Me._PageHeader_1.MaxLength = 0
		Me._PageHeader_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._PageHeader_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._PageHeader_1.TabStop = True
		Me._PageHeader_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._PageHeader_1.Name = "_PageHeader_1"
		Me._PageFooter_1.AutoSize = False
		Me._PageFooter_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me._PageFooter_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._PageFooter_1.Size = New System.Drawing.Size(401, 65)
		Me._PageFooter_1.Location = New System.Drawing.Point(16, 152)
		Me._PageFooter_1.Multiline = True
		Me._PageFooter_1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me._PageFooter_1.TabIndex = 6
		Me._PageFooter_1.Visible = False
		Me._PageFooter_1.AcceptsReturn = True
		Me._PageFooter_1.BackColor = System.Drawing.SystemColors.Window
		Me._PageFooter_1.CausesValidation = True
		Me._PageFooter_1.Enabled = True
		Me._PageFooter_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._PageFooter_1.HideSelection = True
		Me._PageFooter_1.ReadOnly = False
		Me._PageFooter_1.MaxLength = 0
		Me._PageFooter_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._PageFooter_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._PageFooter_1.TabStop = True
		Me._PageFooter_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._PageFooter_1.Name = "_PageFooter_1"
		Me.bCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.bCancel.Text = "Cancel"
		Me.bCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.bCancel.Size = New System.Drawing.Size(105, 25)
		Me.bCancel.Location = New System.Drawing.Point(320, 232)
		Me.bCancel.TabIndex = 9
		Me.bCancel.BackColor = System.Drawing.SystemColors.Control
		Me.bCancel.CausesValidation = True
		Me.bCancel.Enabled = True
		Me.bCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.bCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.bCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.bCancel.TabStop = True
		Me.bCancel.Name = "bCancel"
		Me.bOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.bOK.Text = "OK"
		Me.bOK.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.bOK.Size = New System.Drawing.Size(113, 25)
		Me.bOK.Location = New System.Drawing.Point(184, 232)
		Me.bOK.TabIndex = 8
		Me.bOK.BackColor = System.Drawing.SystemColors.Control
		Me.bOK.CausesValidation = True
		Me.bOK.Enabled = True
		Me.bOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.bOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.bOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.bOK.TabStop = True
		Me.bOK.Name = "bOK"
		Me._PageFooter_0.AutoSize = False
		Me._PageFooter_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me._PageFooter_0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._PageFooter_0.Size = New System.Drawing.Size(401, 65)
		Me._PageFooter_0.Location = New System.Drawing.Point(16, 152)
		Me._PageFooter_0.Multiline = True
		Me._PageFooter_0.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me._PageFooter_0.TabIndex = 5
		Me._PageFooter_0.Visible = False
		Me._PageFooter_0.AcceptsReturn = True
		Me._PageFooter_0.BackColor = System.Drawing.SystemColors.Window
		Me._PageFooter_0.CausesValidation = True
		Me._PageFooter_0.Enabled = True
		Me._PageFooter_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._PageFooter_0.HideSelection = True
		Me._PageFooter_0.ReadOnly = False
		Me._PageFooter_0.MaxLength = 0
		Me._PageFooter_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._PageFooter_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._PageFooter_0.TabStop = True
		Me._PageFooter_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._PageFooter_0.Name = "_PageFooter_0"
		Me._PageHeader_0.AutoSize = False
		Me._PageHeader_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me._PageHeader_0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._PageHeader_0.Size = New System.Drawing.Size(401, 65)
		Me._PageHeader_0.Location = New System.Drawing.Point(16, 56)
		Me._PageHeader_0.Multiline = True
		Me._PageHeader_0.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me._PageHeader_0.TabIndex = 2
		Me._PageHeader_0.Visible = False
		Me._PageHeader_0.AcceptsReturn = True
		Me._PageHeader_0.BackColor = System.Drawing.SystemColors.Window
		Me._PageHeader_0.CausesValidation = True
		Me._PageHeader_0.Enabled = True
		Me._PageHeader_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._PageHeader_0.HideSelection = True
		Me._PageHeader_0.ReadOnly = False
		Me._PageHeader_0.MaxLength = 0
		Me._PageHeader_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._PageHeader_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._PageHeader_0.TabStop = True
		Me._PageHeader_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._PageHeader_0.Name = "_PageHeader_0"
		Me.Label2.Text = "Page Footer Text"
		Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.Size = New System.Drawing.Size(201, 17)
		Me.Label2.Location = New System.Drawing.Point(16, 136)
		Me.Label2.TabIndex = 12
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
		Me.Label1.Text = "Page Header Text"
		Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.Size = New System.Drawing.Size(201, 17)
		Me.Label1.Location = New System.Drawing.Point(16, 40)
		Me.Label1.TabIndex = 11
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
		Me.Controls.Add(cmdApplyToAll)
		Me.Controls.Add(_Option1_1)
		Me.Controls.Add(_Option1_2)
		Me.Controls.Add(_PageHeader_2)
		Me.Controls.Add(_PageFooter_2)
		Me.Controls.Add(_PageHeader_1)
		Me.Controls.Add(_PageFooter_1)
		Me.Controls.Add(bCancel)
		Me.Controls.Add(bOK)
		Me.Controls.Add(_PageFooter_0)
		Me.Controls.Add(_PageHeader_0)
		Me.Controls.Add(Label2)
		Me.Controls.Add(Label1)
		Me.Option1.SetIndex(_Option1_1, CType(1, Short))
		Me.Option1.SetIndex(_Option1_2, CType(2, Short))
		Me.PageFooter.SetIndex(_PageFooter_2, CType(2, Short))
		Me.PageFooter.SetIndex(_PageFooter_1, CType(1, Short))
		Me.PageFooter.SetIndex(_PageFooter_0, CType(0, Short))
		Me.PageHeader.SetIndex(_PageHeader_2, CType(2, Short))
		Me.PageHeader.SetIndex(_PageHeader_1, CType(1, Short))
		Me.PageHeader.SetIndex(_PageHeader_0, CType(0, Short))
		CType(Me.PageHeader, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PageFooter, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Option1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
