Imports Microsoft.VisualBasic.Compatibility
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
	Public WithEvents MnuSaveExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelpTopics As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Frame2 As System.Windows.Forms.Panel
    Public WithEvents _ckShowSplash_1 As System.Windows.Forms.CheckBox
    Public WithEvents _ckShowSplash_0 As System.Windows.Forms.CheckBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Frame6 As System.Windows.Forms.Panel
	Public CommonDialog2Open As System.Windows.Forms.OpenFileDialog
	Public CommonDialog2Save As System.Windows.Forms.SaveFileDialog
	Public CommonDialog2Font As System.Windows.Forms.FontDialog
	Public CommonDialog2Color As System.Windows.Forms.ColorDialog
	Public CommonDialog2Print As System.Windows.Forms.PrintDialog
    Public WithEvents Def_directory As System.Windows.Forms.TextBox
    Public WithEvents Reset_Renamed As System.Windows.Forms.Button
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents DefDirFrame As System.Windows.Forms.Panel
    Public WithEvents PhoneNo As AxSftMaskLib70.AxSftMask
    Public WithEvents ATTORNEYNAME As System.Windows.Forms.TextBox
    Public WithEvents ADDRESS2 As System.Windows.Forms.TextBox
    Public WithEvents CityState As System.Windows.Forms.TextBox
    Public WithEvents StAddress As System.Windows.Forms.TextBox
    Public WithEvents Attorney As System.Windows.Forms.TextBox
    Public WithEvents lblAttorneyName As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents FirmName As System.Windows.Forms.Label
    Public WithEvents StreetAddress As System.Windows.Forms.Label
    Public WithEvents CityStateZip As System.Windows.Forms.Label
    Public WithEvents Telephone As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.Panel
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents Court As System.Windows.Forms.RadioButton
    Public WithEvents Trustee As System.Windows.Forms.RadioButton
    Public WithEvents Father As System.Windows.Forms.RadioButton
    Public WithEvents Mother As System.Windows.Forms.RadioButton
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.Panel
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents ckShowSplash As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Def_directory = New System.Windows.Forms.TextBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Line1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.MnuSaveExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpTopics = New System.Windows.Forms.ToolStripMenuItem()
        Me.Frame2 = New System.Windows.Forms.Panel()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Frame6 = New System.Windows.Forms.Panel()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me._Label17_1 = New System.Windows.Forms.Label()
        Me._Label17_0 = New System.Windows.Forms.Label()
        Me._ckShowSplash_1 = New System.Windows.Forms.CheckBox()
        Me._ckShowSplash_0 = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CommonDialog2Open = New System.Windows.Forms.OpenFileDialog()
        Me.CommonDialog2Save = New System.Windows.Forms.SaveFileDialog()
        Me.CommonDialog2Font = New System.Windows.Forms.FontDialog()
        Me.CommonDialog2Color = New System.Windows.Forms.ColorDialog()
        Me.CommonDialog2Print = New System.Windows.Forms.PrintDialog()
        Me.DefDirFrame = New System.Windows.Forms.Panel()
        Me.Reset_Renamed = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.Panel()
        Me.PhoneNo = New AxSftMaskLib70.AxSftMask()
        Me.ATTORNEYNAME = New System.Windows.Forms.TextBox()
        Me.ADDRESS2 = New System.Windows.Forms.TextBox()
        Me.CityState = New System.Windows.Forms.TextBox()
        Me.StAddress = New System.Windows.Forms.TextBox()
        Me.Attorney = New System.Windows.Forms.TextBox()
        Me.lblAttorneyName = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FirmName = New System.Windows.Forms.Label()
        Me.StreetAddress = New System.Windows.Forms.Label()
        Me.CityStateZip = New System.Windows.Forms.Label()
        Me.Telephone = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.Panel()
        Me.Court = New System.Windows.Forms.RadioButton()
        Me.Trustee = New System.Windows.Forms.RadioButton()
        Me.Father = New System.Windows.Forms.RadioButton()
        Me.Mother = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ckShowSplash = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.MainMenu1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.DefDirFrame.SuspendLayout()
        Me.Frame3.SuspendLayout()
        CType(Me.PhoneNo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.ckShowSplash, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Def_directory
        '
        Me.Def_directory.AcceptsReturn = True
        Me.Def_directory.BackColor = System.Drawing.SystemColors.Window
        Me.Def_directory.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Def_directory.Enabled = False
        Me.Def_directory.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Def_directory.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Def_directory.Location = New System.Drawing.Point(8, 16)
        Me.Def_directory.MaxLength = 0
        Me.Def_directory.Name = "Def_directory"
        Me.Def_directory.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Def_directory.Size = New System.Drawing.Size(373, 20)
        Me.Def_directory.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.Def_directory, "Location of the .KS8 files")
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 24)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.Line1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(550, 482)
        Me.ShapeContainer1.TabIndex = 34
        Me.ShapeContainer1.TabStop = False
        '
        'Line1
        '
        Me.Line1.BorderColor = System.Drawing.Color.Yellow
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 16
        Me.Line1.X2 = 536
        Me.Line1.Y1 = 208
        Me.Line1.Y2 = 208
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuSaveExit, Me.mnuExit, Me.mnuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(550, 24)
        Me.MainMenu1.TabIndex = 35
        '
        'MnuSaveExit
        '
        Me.MnuSaveExit.Name = "MnuSaveExit"
        Me.MnuSaveExit.Size = New System.Drawing.Size(62, 20)
        Me.MnuSaveExit.Text = "Save&Exit"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(38, 20)
        Me.mnuExit.Text = "Exit"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpTopics})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "Help"
        '
        'mnuHelpTopics
        '
        Me.mnuHelpTopics.Name = "mnuHelpTopics"
        Me.mnuHelpTopics.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuHelpTopics.Size = New System.Drawing.Size(154, 22)
        Me.mnuHelpTopics.Text = "Help Topics"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Frame2.Controls.Add(Me.Command1)
        Me.Frame2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(360, 320)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(169, 33)
        Me.Frame2.TabIndex = 31
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(24, 4)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(121, 25)
        Me.Command1.TabIndex = 32
        Me.Command1.Text = "AutoSave - OFF"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Frame6.Controls.Add(Me.CheckBox1)
        Me.Frame6.Controls.Add(Me.Button1)
        Me.Frame6.Controls.Add(Me._Label17_1)
        Me.Frame6.Controls.Add(Me._Label17_0)
        Me.Frame6.Controls.Add(Me._ckShowSplash_1)
        Me.Frame6.Controls.Add(Me._ckShowSplash_0)
        Me.Frame6.Controls.Add(Me.Label11)
        Me.Frame6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frame6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(16, 320)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(349, 174)
        Me.Frame6.TabIndex = 27
        Me.Frame6.Text = "Default File locations"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.ForeColor = System.Drawing.Color.White
        Me.CheckBox1.Location = New System.Drawing.Point(170, 77)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(134, 18)
        Me.CheckBox1.TabIndex = 84
        Me.CheckBox1.Text = "Use Display Resizer"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.CausesValidation = False
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(24, 70)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(113, 25)
        Me.Button1.TabIndex = 83
        Me.Button1.Text = "Reset Display"
        Me.Button1.UseVisualStyleBackColor = False
        '
        '_Label17_1
        '
        Me._Label17_1.BackColor = System.Drawing.Color.Transparent
        Me._Label17_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label17_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label17_1.ForeColor = System.Drawing.Color.White
        Me._Label17_1.Location = New System.Drawing.Point(8, 125)
        Me._Label17_1.Name = "_Label17_1"
        Me._Label17_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label17_1.Size = New System.Drawing.Size(329, 49)
        Me._Label17_1.TabIndex = 82
        Me._Label17_1.Text = "To set these settings for ALL NEW worksheets, first start a new worksheet, then o" & _
            "pen OPTIONS and SAVE this window. Then click FILE and click SAVE DEFAULT SETTING" & _
            "S. "
        '
        '_Label17_0
        '
        Me._Label17_0.BackColor = System.Drawing.Color.Transparent
        Me._Label17_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label17_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label17_0.ForeColor = System.Drawing.Color.White
        Me._Label17_0.Location = New System.Drawing.Point(8, 108)
        Me._Label17_0.Name = "_Label17_0"
        Me._Label17_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label17_0.Size = New System.Drawing.Size(129, 17)
        Me._Label17_0.TabIndex = 81
        Me._Label17_0.Text = "Note:"
        '
        '_ckShowSplash_1
        '
        Me._ckShowSplash_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ckShowSplash_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._ckShowSplash_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ckShowSplash_1.ForeColor = System.Drawing.Color.White
        Me.ckShowSplash.SetIndex(Me._ckShowSplash_1, CType(1, Short))
        Me._ckShowSplash_1.Location = New System.Drawing.Point(8, 40)
        Me._ckShowSplash_1.Name = "_ckShowSplash_1"
        Me._ckShowSplash_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ckShowSplash_1.Size = New System.Drawing.Size(377, 17)
        Me._ckShowSplash_1.TabIndex = 30
        Me._ckShowSplash_1.Text = "Apply settings to previous worksheets when opened"
        Me._ckShowSplash_1.UseVisualStyleBackColor = False
        '
        '_ckShowSplash_0
        '
        Me._ckShowSplash_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ckShowSplash_0.Checked = True
        Me._ckShowSplash_0.CheckState = System.Windows.Forms.CheckState.Checked
        Me._ckShowSplash_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._ckShowSplash_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ckShowSplash_0.ForeColor = System.Drawing.Color.White
        Me.ckShowSplash.SetIndex(Me._ckShowSplash_0, CType(0, Short))
        Me._ckShowSplash_0.Location = New System.Drawing.Point(8, 20)
        Me._ckShowSplash_0.Name = "_ckShowSplash_0"
        Me._ckShowSplash_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ckShowSplash_0.Size = New System.Drawing.Size(273, 17)
        Me._ckShowSplash_0.TabIndex = 14
        Me._ckShowSplash_0.Text = "Show Splash Screen at Startup"
        Me._ckShowSplash_0.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(14, 2)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(203, 17)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "Other Settings"
        '
        'DefDirFrame
        '
        Me.DefDirFrame.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DefDirFrame.Controls.Add(Me.Def_directory)
        Me.DefDirFrame.Controls.Add(Me.Reset_Renamed)
        Me.DefDirFrame.Controls.Add(Me.Label3)
        Me.DefDirFrame.Cursor = System.Windows.Forms.Cursors.Default
        Me.DefDirFrame.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DefDirFrame.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DefDirFrame.Location = New System.Drawing.Point(16, 264)
        Me.DefDirFrame.Name = "DefDirFrame"
        Me.DefDirFrame.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DefDirFrame.Size = New System.Drawing.Size(509, 47)
        Me.DefDirFrame.TabIndex = 17
        Me.DefDirFrame.Text = "Default File locations"
        '
        'Reset_Renamed
        '
        Me.Reset_Renamed.BackColor = System.Drawing.SystemColors.Control
        Me.Reset_Renamed.Cursor = System.Windows.Forms.Cursors.Default
        Me.Reset_Renamed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Reset_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Reset_Renamed.Location = New System.Drawing.Point(392, 16)
        Me.Reset_Renamed.Name = "Reset_Renamed"
        Me.Reset_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Reset_Renamed.Size = New System.Drawing.Size(57, 19)
        Me.Reset_Renamed.TabIndex = 13
        Me.Reset_Renamed.Text = "Change"
        Me.Reset_Renamed.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(203, 17)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Default File Location"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Frame3.Controls.Add(Me.PhoneNo)
        Me.Frame3.Controls.Add(Me.ATTORNEYNAME)
        Me.Frame3.Controls.Add(Me.ADDRESS2)
        Me.Frame3.Controls.Add(Me.CityState)
        Me.Frame3.Controls.Add(Me.StAddress)
        Me.Frame3.Controls.Add(Me.Attorney)
        Me.Frame3.Controls.Add(Me.lblAttorneyName)
        Me.Frame3.Controls.Add(Me.Label1)
        Me.Frame3.Controls.Add(Me.FirmName)
        Me.Frame3.Controls.Add(Me.StreetAddress)
        Me.Frame3.Controls.Add(Me.CityStateZip)
        Me.Frame3.Controls.Add(Me.Telephone)
        Me.Frame3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(18, 64)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(513, 157)
        Me.Frame3.TabIndex = 15
        '
        'PhoneNo
        '
        Me.PhoneNo.DataSource = Nothing
        Me.PhoneNo.Location = New System.Drawing.Point(136, 128)
        Me.PhoneNo.Name = "PhoneNo"
        Me.PhoneNo.OcxState = CType(resources.GetObject("PhoneNo.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PhoneNo.Size = New System.Drawing.Size(153, 20)
        Me.PhoneNo.TabIndex = 12
        '
        'ATTORNEYNAME
        '
        Me.ATTORNEYNAME.AcceptsReturn = True
        Me.ATTORNEYNAME.BackColor = System.Drawing.SystemColors.Window
        Me.ATTORNEYNAME.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ATTORNEYNAME.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ATTORNEYNAME.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ATTORNEYNAME.Location = New System.Drawing.Point(136, 8)
        Me.ATTORNEYNAME.MaxLength = 0
        Me.ATTORNEYNAME.Name = "ATTORNEYNAME"
        Me.ATTORNEYNAME.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ATTORNEYNAME.Size = New System.Drawing.Size(353, 20)
        Me.ATTORNEYNAME.TabIndex = 3
        Me.ATTORNEYNAME.Visible = False
        '
        'ADDRESS2
        '
        Me.ADDRESS2.AcceptsReturn = True
        Me.ADDRESS2.BackColor = System.Drawing.SystemColors.Window
        Me.ADDRESS2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ADDRESS2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ADDRESS2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ADDRESS2.Location = New System.Drawing.Point(136, 80)
        Me.ADDRESS2.MaxLength = 0
        Me.ADDRESS2.Name = "ADDRESS2"
        Me.ADDRESS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ADDRESS2.Size = New System.Drawing.Size(353, 20)
        Me.ADDRESS2.TabIndex = 10
        '
        'CityState
        '
        Me.CityState.AcceptsReturn = True
        Me.CityState.BackColor = System.Drawing.SystemColors.Window
        Me.CityState.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CityState.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CityState.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CityState.Location = New System.Drawing.Point(136, 104)
        Me.CityState.MaxLength = 0
        Me.CityState.Name = "CityState"
        Me.CityState.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CityState.Size = New System.Drawing.Size(353, 20)
        Me.CityState.TabIndex = 11
        '
        'StAddress
        '
        Me.StAddress.AcceptsReturn = True
        Me.StAddress.BackColor = System.Drawing.SystemColors.Window
        Me.StAddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.StAddress.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StAddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.StAddress.Location = New System.Drawing.Point(136, 56)
        Me.StAddress.MaxLength = 0
        Me.StAddress.Name = "StAddress"
        Me.StAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StAddress.Size = New System.Drawing.Size(353, 20)
        Me.StAddress.TabIndex = 9
        '
        'Attorney
        '
        Me.Attorney.AcceptsReturn = True
        Me.Attorney.BackColor = System.Drawing.SystemColors.Window
        Me.Attorney.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Attorney.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Attorney.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Attorney.Location = New System.Drawing.Point(136, 32)
        Me.Attorney.MaxLength = 0
        Me.Attorney.Name = "Attorney"
        Me.Attorney.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Attorney.Size = New System.Drawing.Size(353, 20)
        Me.Attorney.TabIndex = 8
        '
        'lblAttorneyName
        '
        Me.lblAttorneyName.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblAttorneyName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAttorneyName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttorneyName.ForeColor = System.Drawing.Color.White
        Me.lblAttorneyName.Location = New System.Drawing.Point(8, 8)
        Me.lblAttorneyName.Name = "lblAttorneyName"
        Me.lblAttorneyName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAttorneyName.Size = New System.Drawing.Size(121, 17)
        Me.lblAttorneyName.TabIndex = 29
        Me.lblAttorneyName.Text = " Attorney or Firm"
        Me.lblAttorneyName.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(8, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(121, 17)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = " Address Line 2"
        '
        'FirmName
        '
        Me.FirmName.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FirmName.Cursor = System.Windows.Forms.Cursors.Default
        Me.FirmName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirmName.ForeColor = System.Drawing.Color.White
        Me.FirmName.Location = New System.Drawing.Point(8, 32)
        Me.FirmName.Name = "FirmName"
        Me.FirmName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirmName.Size = New System.Drawing.Size(121, 17)
        Me.FirmName.TabIndex = 23
        Me.FirmName.Text = " Attorney or Firm"
        '
        'StreetAddress
        '
        Me.StreetAddress.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.StreetAddress.Cursor = System.Windows.Forms.Cursors.Default
        Me.StreetAddress.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StreetAddress.ForeColor = System.Drawing.Color.White
        Me.StreetAddress.Location = New System.Drawing.Point(8, 56)
        Me.StreetAddress.Name = "StreetAddress"
        Me.StreetAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StreetAddress.Size = New System.Drawing.Size(121, 17)
        Me.StreetAddress.TabIndex = 22
        Me.StreetAddress.Text = " Street Address"
        '
        'CityStateZip
        '
        Me.CityStateZip.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CityStateZip.Cursor = System.Windows.Forms.Cursors.Default
        Me.CityStateZip.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CityStateZip.ForeColor = System.Drawing.Color.White
        Me.CityStateZip.Location = New System.Drawing.Point(8, 106)
        Me.CityStateZip.Name = "CityStateZip"
        Me.CityStateZip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CityStateZip.Size = New System.Drawing.Size(121, 17)
        Me.CityStateZip.TabIndex = 21
        Me.CityStateZip.Text = " City, State, Zip"
        '
        'Telephone
        '
        Me.Telephone.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Telephone.Cursor = System.Windows.Forms.Cursors.Default
        Me.Telephone.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Telephone.ForeColor = System.Drawing.Color.White
        Me.Telephone.Location = New System.Drawing.Point(8, 130)
        Me.Telephone.Name = "Telephone"
        Me.Telephone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Telephone.Size = New System.Drawing.Size(121, 17)
        Me.Telephone.TabIndex = 20
        Me.Telephone.Text = " Telephone"
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(463, 469)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(73, 25)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Tag = "Cancel"
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(375, 469)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(73, 25)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Tag = "OK"
        Me.cmdOK.Text = "Save"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Frame1.Controls.Add(Me.Court)
        Me.Frame1.Controls.Add(Me.Trustee)
        Me.Frame1.Controls.Add(Me.Father)
        Me.Frame1.Controls.Add(Me.Mother)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(440, 224)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(513, 67)
        Me.Frame1.TabIndex = 2
        Me.Frame1.Visible = False
        '
        'Court
        '
        Me.Court.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Court.Cursor = System.Windows.Forms.Cursors.Default
        Me.Court.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Court.ForeColor = System.Drawing.Color.White
        Me.Court.Location = New System.Drawing.Point(318, 38)
        Me.Court.Name = "Court"
        Me.Court.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Court.Size = New System.Drawing.Size(73, 17)
        Me.Court.TabIndex = 7
        Me.Court.TabStop = True
        Me.Court.Text = "Court"
        Me.Court.UseVisualStyleBackColor = False
        '
        'Trustee
        '
        Me.Trustee.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Trustee.Cursor = System.Windows.Forms.Cursors.Default
        Me.Trustee.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Trustee.ForeColor = System.Drawing.Color.White
        Me.Trustee.Location = New System.Drawing.Point(400, 16)
        Me.Trustee.Name = "Trustee"
        Me.Trustee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Trustee.Size = New System.Drawing.Size(81, 17)
        Me.Trustee.TabIndex = 6
        Me.Trustee.TabStop = True
        Me.Trustee.Text = "Trustee"
        Me.Trustee.UseVisualStyleBackColor = False
        Me.Trustee.Visible = False
        '
        'Father
        '
        Me.Father.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Father.Cursor = System.Windows.Forms.Cursors.Default
        Me.Father.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Father.ForeColor = System.Drawing.Color.White
        Me.Father.Location = New System.Drawing.Point(166, 38)
        Me.Father.Name = "Father"
        Me.Father.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Father.Size = New System.Drawing.Size(73, 17)
        Me.Father.TabIndex = 5
        Me.Father.TabStop = True
        Me.Father.Text = "Father"
        Me.Father.UseVisualStyleBackColor = False
        '
        'Mother
        '
        Me.Mother.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Mother.Checked = True
        Me.Mother.Cursor = System.Windows.Forms.Cursors.Default
        Me.Mother.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mother.ForeColor = System.Drawing.Color.White
        Me.Mother.Location = New System.Drawing.Point(36, 38)
        Me.Mother.Name = "Mother"
        Me.Mother.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mother.Size = New System.Drawing.Size(77, 17)
        Me.Mother.TabIndex = 4
        Me.Mother.TabStop = True
        Me.Mother.Text = "Mother"
        Me.Mother.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(16, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(101, 17)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Prepare For:"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(16, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(329, 17)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Values for Current Worksheet Only"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(16, 240)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(329, 17)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Values for ALL Worksheets"
        '
        'frmOptions
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(550, 506)
        Me.ControlBox = False
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.DefDirFrame)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(112, 49)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "Options"
        Me.Text = "Missouri Child Support Calculator"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.DefDirFrame.ResumeLayout(False)
        Me.DefDirFrame.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        CType(Me.PhoneNo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        CType(Me.ckShowSplash, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Private WithEvents Line1 As Microsoft.VisualBasic.PowerPacks.LineShape
	Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents _Label17_1 As System.Windows.Forms.Label
    Public WithEvents _Label17_0 As System.Windows.Forms.Label
#End Region 
End Class
