' Holds the main form's construction, teardown and the fields for its menu strip and two ActiveX
' image lists. The constructor runs the base form setup, then InitializeComponent; every control
' field below stays Nothing until it is assigned, so nothing may touch these fields before that
' call. Because they are declared WithEvents, any Handles clauses elsewhere in the class attach as
' each field is assigned. Dispose frees the components container only on an explicit dispose, then
' always hands off to the base form.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic

Partial Friend Class FrmMainWin99
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Starts False on every new instance; VB runs this initializer right after MyBase.New and
	''' before InitializeComponent.
	''' </summary>
	Dim m_Loaded As Boolean = False
	''' <summary>
	''' Created once per form instance at the same point as the flag above, so it already exists
	''' when InitializeComponent runs.
	''' </summary>
	Dim rs As New Resizer
	
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		' Base form setup must come first, because field initializers such as the Resizer run
		' immediately after it.
		MyBase.New()
		
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is True only for an explicit Dispose call; on the finalizer path managed
		' objects such as the components container are left untouched.
		If Disposing Then
			' components stays Nothing when no container-hosted components were added, so this
			' check avoids a null reference.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' Runs on both paths so the base form still releases its window resources.
		MyBase.Dispose(Disposing)
	End Sub
	
	''' <summary>
	''' WithEvents lets methods with Handles clauses bind to these menu items, and assigning a new
	''' object to a field moves those handlers onto it.
	''' </summary>
	Public WithEvents mnuNewFile As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSaveAs As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuseparator_2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnufile1 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnufile2 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnufile3 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnufile4 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnufile5 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnufile6 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnufile7 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnufile8 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSeparator2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnufile As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuCaseNotes As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuView As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuPrtWorksheet_0 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuPrtWorksheet_1 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuPrtWorksheet_2 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuPrtWorksheet_3 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuPrtWorksheet_4 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrtDefSet As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrintThisPage As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuseparator8 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuPrtCoverPage As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrtPage1 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrtPage2 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuprintTax As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrtInput As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuseparator3 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuFilePrintPreview As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSeparator4 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuPageSetupDlg As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrinterSetup As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFilePrint As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPreferences As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelpTopics As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuCheckInternet As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuWebUpdates As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuCheckUpdates As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuPurchaseMethod_1 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuPurchaseMethod_2 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPurchase As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuTransferLicense As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuHelpAbout_0 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuHelpAbout_1 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuUpdate As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	''' <summary>
	''' ActiveX-hosted image lists; as WithEvents fields they can also carry Handles-bound event
	''' handlers.
	''' </summary>
	Public WithEvents ImageList2 As AxComctlLib.AxImageList
	Public WithEvents ImageListOLD As AxComctlLib.AxImageList
	
End Class
