Partial Class FrmMainWin99
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMainWin99))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me._Frame1_0 = New System.Windows.Forms.GroupBox()
        Me.MOMBUSEXP = New AxSftMaskLib70.AxSftMask()
        Me.MOMSSEGROSS = New AxSftMaskLib70.AxSftMask()
        Me.MOMOTHINCOME = New AxSftMaskLib70.AxSftMask()
        Me.MOMWAGES = New AxSftMaskLib70.AxSftMask()
        Me.MOMTOTINC = New System.Windows.Forms.Label()
        Me.MOMTOTSE = New System.Windows.Forms.Label()
        Me.MOMNETSEI = New System.Windows.Forms.Label()
        Me.MOMHALFSE = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnufile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNewFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuseparator_2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCST = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveCST = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCSTHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnufile1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnufile2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnufile3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnufile4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnufile5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnufile6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnufile7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnufile8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCaseNotes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFilePrint = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuPrtWorksheet_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuPrtWorksheet_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuPrtWorksheet_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuPrtWorksheet_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuPrtWorksheet_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrtDefSet = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintThisPage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuseparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPrtCoverPage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrtPage1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrtPage2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuprintTax = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrtInput = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuseparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFilePrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPageSetupDlg = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrinterSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPreferences = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpTopics = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCheckUpdates = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCheckInternet = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWebUpdates = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPurchase = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuPurchaseMethod_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuPurchaseMethod_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTransferLicense = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuHelpAbout_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuHelpAbout_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog()
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me._label1_55 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me._label1_0 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me._Label2_0 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me._label1_8 = New System.Windows.Forms.Label()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me._label1_11 = New System.Windows.Forms.Label()
        Me._label1_54 = New System.Windows.Forms.Label()
        Me.Image2 = New System.Windows.Forms.PictureBox()
        Me.FORWHO = New System.Windows.Forms.ComboBox()
        Me.bNextPage1 = New System.Windows.Forms.Button()
        Me.USETODAY = New System.Windows.Forms.ComboBox()
        Me.Inet1 = New AxInetCtlsObjects.AxInet()
        Me.cmbefile = New System.Windows.Forms.ComboBox()
        Me.ASOFDATE = New AxSftMaskLib70.AxSftMask()
        Me.CASENO = New AxSftMaskLib70.AxSftMask()
        Me.COURTNO = New AxSftMaskLib70.AxSftMask()
        Me.COURTNAME = New AxSftMaskLib70.AxSftMask()
        Me.COURTLINE2 = New AxSftMaskLib70.AxSftMask()
        Me.CAPTIONLINE1 = New AxSftMaskLib70.AxSftMask()
        Me.PETITIONER = New AxSftMaskLib70.AxSftMask()
        Me.RESPONDENT = New AxSftMaskLib70.AxSftMask()
        Me.OTHERFORWHO = New AxSftMaskLib70.AxSftMask()
        Me.ATTORNEYFOR = New AxSftMaskLib70.AxSftMask()
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CHILD2Xold = New System.Windows.Forms.Label()
        Me._CHILDAGE_6 = New System.Windows.Forms.Label()
        Me._CHILDAGE_5 = New System.Windows.Forms.Label()
        Me._CHILDAGE_4 = New System.Windows.Forms.Label()
        Me._CHILDAGE_3 = New System.Windows.Forms.Label()
        Me._CHILDAGE_2 = New System.Windows.Forms.Label()
        Me._CHILDAGE_1 = New System.Windows.Forms.Label()
        Me.CHILD1Xold = New System.Windows.Forms.Label()
        Me.CHILD3Xold = New System.Windows.Forms.Label()
        Me.CHILD4Xold = New System.Windows.Forms.Label()
        Me.CHILD5Xold = New System.Windows.Forms.Label()
        Me.CHILD6Xold = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.NONRESMFALABEL = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me._Label36_0 = New System.Windows.Forms.Label()
        Me._Label36_1 = New System.Windows.Forms.Label()
        Me._Label36_2 = New System.Windows.Forms.Label()
        Me._Label36_3 = New System.Windows.Forms.Label()
        Me._Label36_4 = New System.Windows.Forms.Label()
        Me._Label36_5 = New System.Windows.Forms.Label()
        Me._Label36_6 = New System.Windows.Forms.Label()
        Me._Label36_7 = New System.Windows.Forms.Label()
        Me.MOMMFA = New System.Windows.Forms.ComboBox()
        Me.bNextPage2 = New System.Windows.Forms.Button()
        Me.CUSTODIAL_old = New System.Windows.Forms.ComboBox()
        Me.CHILD6CUSTODIAN = New System.Windows.Forms.ComboBox()
        Me.CHILD5CUSTODIAN = New System.Windows.Forms.ComboBox()
        Me.CHILD4CUSTODIAN = New System.Windows.Forms.ComboBox()
        Me.CHILD3CUSTODIAN = New System.Windows.Forms.ComboBox()
        Me.CHILD2CUSTODIAN = New System.Windows.Forms.ComboBox()
        Me.CHILD1CUSTODIAN = New System.Windows.Forms.ComboBox()
        Me.DADMFA = New System.Windows.Forms.ComboBox()
        Me.CHILD1APPDE = New System.Windows.Forms.ComboBox()
        Me.CHILD2APPDE = New System.Windows.Forms.ComboBox()
        Me.CHILD3APPDE = New System.Windows.Forms.ComboBox()
        Me.CHILD4APPDE = New System.Windows.Forms.ComboBox()
        Me.CHILD5APPDE = New System.Windows.Forms.ComboBox()
        Me.CHILD6APPDE = New System.Windows.Forms.ComboBox()
        Me.CHILD6BIRTHDATE = New AxSftMaskLib70.AxSftMask()
        Me.CHILD5BIRTHDATE = New AxSftMaskLib70.AxSftMask()
        Me.CHILD4BIRTHDATE = New AxSftMaskLib70.AxSftMask()
        Me.CHILD3BIRTHDATE = New AxSftMaskLib70.AxSftMask()
        Me.CHILD2BIRTHDATE = New AxSftMaskLib70.AxSftMask()
        Me.CHILD1BIRTHDATE = New AxSftMaskLib70.AxSftMask()
        Me.MOMMFAKIDS = New AxSftMaskLib70.AxSftMask()
        Me.DADMFAKIDS = New AxSftMaskLib70.AxSftMask()
        Me.CHILD1DAYCAREMOMAMT = New AxSftMaskLib70.AxSftMask()
        Me.CHILD2DAYCAREMOMAMT = New AxSftMaskLib70.AxSftMask()
        Me.CHILD3DAYCAREMOMAMT = New AxSftMaskLib70.AxSftMask()
        Me.CHILD4DAYCAREMOMAMT = New AxSftMaskLib70.AxSftMask()
        Me.CHILD5DAYCAREMOMAMT = New AxSftMaskLib70.AxSftMask()
        Me.CHILD6DAYCAREMOMAMT = New AxSftMaskLib70.AxSftMask()
        Me.CHILD1DAYCAREDADAMT = New AxSftMaskLib70.AxSftMask()
        Me.CHILD2DAYCAREDADAMT = New AxSftMaskLib70.AxSftMask()
        Me.CHILD3DAYCAREDADAMT = New AxSftMaskLib70.AxSftMask()
        Me.CHILD4DAYCAREDADAMT = New AxSftMaskLib70.AxSftMask()
        Me.CHILD5DAYCAREDADAMT = New AxSftMaskLib70.AxSftMask()
        Me.CHILD6DAYCAREDADAMT = New AxSftMaskLib70.AxSftMask()
        Me._CHILDNAME_5 = New AxSftMaskLib70.AxSftMask()
        Me._CHILDNAME_4 = New AxSftMaskLib70.AxSftMask()
        Me._CHILDNAME_3 = New AxSftMaskLib70.AxSftMask()
        Me._CHILDNAME_6 = New AxSftMaskLib70.AxSftMask()
        Me._CHILDNAME_2 = New AxSftMaskLib70.AxSftMask()
        Me._CHILDNAME_1 = New AxSftMaskLib70.AxSftMask()
        Me.MFASUPPORTMOM = New AxSftMaskLib70.AxSftMask()
        Me.MFASUPPORTDAD = New AxSftMaskLib70.AxSftMask()
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
        Me.MOMAGI = New AxSftMaskLib70.AxSftMask()
        Me.DADAGI = New AxSftMaskLib70.AxSftMask()
        Me.bNextPage3 = New System.Windows.Forms.Button()
        Me._Frame1_1 = New System.Windows.Forms.GroupBox()
        Me.DADBUSEXP = New AxSftMaskLib70.AxSftMask()
        Me.DADSSEGROSS = New AxSftMaskLib70.AxSftMask()
        Me.DADOTHINCOME = New AxSftMaskLib70.AxSftMask()
        Me.DADWAGES = New AxSftMaskLib70.AxSftMask()
        Me.DADTOTINC = New System.Windows.Forms.Label()
        Me.DADNETSEI = New System.Windows.Forms.Label()
        Me.DADTOTSE = New System.Windows.Forms.Label()
        Me.DADHALFSE = New System.Windows.Forms.Label()
        Me._Label55_0 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.EXTENDEDINC = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.PERIOD = New System.Windows.Forms.ComboBox()
        Me._Label25_13 = New System.Windows.Forms.Label()
        Me._Label25_12 = New System.Windows.Forms.Label()
        Me._Label25_10 = New System.Windows.Forms.Label()
        Me._Label25_0 = New System.Windows.Forms.Label()
        Me._Label25_1 = New System.Windows.Forms.Label()
        Me._Label25_2 = New System.Windows.Forms.Label()
        Me._Label25_3 = New System.Windows.Forms.Label()
        Me._Label25_4 = New System.Windows.Forms.Label()
        Me._Label25_5 = New System.Windows.Forms.Label()
        Me._Label25_6 = New System.Windows.Forms.Label()
        Me._Label25_7 = New System.Windows.Forms.Label()
        Me._Label25_8 = New System.Windows.Forms.Label()
        Me._Label25_9 = New System.Windows.Forms.Label()
        Me._Label25_11 = New System.Windows.Forms.Label()
        Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage()
        Me._ChildMom_0 = New System.Windows.Forms.GroupBox()
        Me.DADSPNEEDSMK = New AxSftMaskLib70.AxSftMask()
        Me.DADEXMEDICALMK = New AxSftMaskLib70.AxSftMask()
        Me.DADMEDINSMK = New AxSftMaskLib70.AxSftMask()
        Me.MOMSPNEEDSMK = New AxSftMaskLib70.AxSftMask()
        Me.MOMEXMEDICALMK = New AxSftMaskLib70.AxSftMask()
        Me.MOMMEDINSMK = New AxSftMaskLib70.AxSftMask()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me._Frame3_1 = New System.Windows.Forms.GroupBox()
        Me.MAINTDAD = New AxSftMaskLib70.AxSftMask()
        Me.DADSPNEEDS = New AxSftMaskLib70.AxSftMask()
        Me.DADEXMEDICAL = New AxSftMaskLib70.AxSftMask()
        Me.DADMEDINS = New AxSftMaskLib70.AxSftMask()
        Me.OTHERMAINTDAD = New AxSftMaskLib70.AxSftMask()
        Me.DADOTHCS = New AxSftMaskLib70.AxSftMask()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.OVERNIGHTS = New AxSftMaskLib70.AxSftMask()
        Me.DADOVERNIGHTS = New AxSftMaskLib70.AxSftMask()
        Me.MOMOVERNIGHTS = New AxSftMaskLib70.AxSftMask()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.MOMCOHABIT = New System.Windows.Forms.ComboBox()
        Me.DADCOHABIT = New System.Windows.Forms.ComboBox()
        Me.COHABIT = New System.Windows.Forms.ComboBox()
        Me._ChildDAD_0 = New System.Windows.Forms.GroupBox()
        Me.DADSPNEEDSDK = New AxSftMaskLib70.AxSftMask()
        Me.DADEXMEDICALDK = New AxSftMaskLib70.AxSftMask()
        Me.DADMEDINSDK = New AxSftMaskLib70.AxSftMask()
        Me.MOMSPNEEDSDK = New AxSftMaskLib70.AxSftMask()
        Me.MOMEXMEDICALDK = New AxSftMaskLib70.AxSftMask()
        Me.MOMMEDINSDK = New AxSftMaskLib70.AxSftMask()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.USEOPTIONALAMT = New System.Windows.Forms.ComboBox()
        Me.DADUSEOPTIONALAMT = New System.Windows.Forms.ComboBox()
        Me.MOMUSEOPTIONALAMT = New System.Windows.Forms.ComboBox()
        Me.bNextPage4 = New System.Windows.Forms.Button()
        Me._Frame3_0 = New System.Windows.Forms.GroupBox()
        Me.MOMSPNEEDS = New AxSftMaskLib70.AxSftMask()
        Me.MOMEXMEDICAL = New AxSftMaskLib70.AxSftMask()
        Me.MOMMEDINS = New AxSftMaskLib70.AxSftMask()
        Me.OTHERMAINTMOM = New AxSftMaskLib70.AxSftMask()
        Me.MAINTMOM = New AxSftMaskLib70.AxSftMask()
        Me.MOMOTHCS = New AxSftMaskLib70.AxSftMask()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lblCohabit = New System.Windows.Forms.Label()
        Me.VISITPERCENT = New System.Windows.Forms.Label()
        Me.VISITADJUST = New System.Windows.Forms.Label()
        Me.DADVISITADJUST = New System.Windows.Forms.Label()
        Me.DADVISITPERCENT = New System.Windows.Forms.Label()
        Me._Label32_13 = New System.Windows.Forms.Label()
        Me._Label32_12 = New System.Windows.Forms.Label()
        Me._Label32_0 = New System.Windows.Forms.Label()
        Me._Label32_1 = New System.Windows.Forms.Label()
        Me._Label32_2 = New System.Windows.Forms.Label()
        Me._Label32_3 = New System.Windows.Forms.Label()
        Me._Label32_5 = New System.Windows.Forms.Label()
        Me._Label32_6 = New System.Windows.Forms.Label()
        Me._Label32_7 = New System.Windows.Forms.Label()
        Me._Label32_8 = New System.Windows.Forms.Label()
        Me._Label32_9 = New System.Windows.Forms.Label()
        Me._Label32_10 = New System.Windows.Forms.Label()
        Me._Label32_11 = New System.Windows.Forms.Label()
        Me.MOMVISITPERCENT = New System.Windows.Forms.Label()
        Me.MOMVISITADJUST = New System.Windows.Forms.Label()
        Me._Label32_26 = New System.Windows.Forms.Label()
        Me._SSTab1_TabPage4 = New System.Windows.Forms.TabPage()
        Me.TBeVALUATION = New System.Windows.Forms.Panel()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Frame6 = New System.Windows.Forms.Panel()
        Me._oViewName_20 = New System.Windows.Forms.RadioButton()
        Me._oViewName_2 = New System.Windows.Forms.RadioButton()
        Me._oViewName_4 = New System.Windows.Forms.RadioButton()
        Me.oTaxAdj = New System.Windows.Forms.RadioButton()
        Me._oViewName_3 = New System.Windows.Forms.RadioButton()
        Me._oViewName_1 = New System.Windows.Forms.RadioButton()
        Me._oViewName_0 = New System.Windows.Forms.RadioButton()
        Me.DisplayF1Book = New AxVCF150.AxF1Book()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SNEAKPEEK = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.CHILDAGE = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.CHILDNAME = New AxSftMaskArray(Me.components)
        Me.ChildDAD = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.ChildMom = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.Frame1 = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.Frame3 = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.Label2 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label25 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label32 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label36 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label55 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.mnuHelpAbout = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.mnuPrtWorksheet = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.mnuPurchaseMethod = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.mnuseparator = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.oViewName = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ActiveResizerDotNet1 = New ActiveResizerDotNet.ActiveResizerDotNet()
        Me.Toolbar1 = New AxComctlLib.AxToolbar()
        Me.ImageList2 = New AxComctlLib.AxImageList()
        Me.ImageListOLD = New AxComctlLib.AxImageList()
        Me.SNEAKPEEKold = New AxComctlLib.AxStatusBar()
        Me.F1BookMO = New AxVCF150.AxF1Book()
        Me._Frame1_0.SuspendLayout()
        CType(Me.MOMBUSEXP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MOMSSEGROSS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MOMOTHINCOME, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MOMWAGES, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Inet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ASOFDATE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CASENO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COURTNO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COURTNAME, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COURTLINE2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CAPTIONLINE1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PETITIONER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RESPONDENT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OTHERFORWHO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ATTORNEYFOR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage1.SuspendLayout()
        CType(Me.CHILD6BIRTHDATE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHILD5BIRTHDATE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHILD4BIRTHDATE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHILD3BIRTHDATE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHILD2BIRTHDATE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHILD1BIRTHDATE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MOMMFAKIDS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DADMFAKIDS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHILD1DAYCAREMOMAMT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHILD2DAYCAREMOMAMT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHILD3DAYCAREMOMAMT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHILD4DAYCAREMOMAMT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHILD5DAYCAREMOMAMT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHILD6DAYCAREMOMAMT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHILD1DAYCAREDADAMT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHILD2DAYCAREDADAMT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHILD3DAYCAREDADAMT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHILD4DAYCAREDADAMT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHILD5DAYCAREDADAMT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHILD6DAYCAREDADAMT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._CHILDNAME_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._CHILDNAME_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._CHILDNAME_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._CHILDNAME_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._CHILDNAME_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._CHILDNAME_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MFASUPPORTMOM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MFASUPPORTDAD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage2.SuspendLayout()
        CType(Me.MOMAGI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DADAGI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._Frame1_1.SuspendLayout()
        CType(Me.DADBUSEXP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DADSSEGROSS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DADOTHINCOME, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DADWAGES, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me._SSTab1_TabPage3.SuspendLayout()
        Me._ChildMom_0.SuspendLayout()
        CType(Me.DADSPNEEDSMK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DADEXMEDICALMK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DADMEDINSMK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MOMSPNEEDSMK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MOMEXMEDICALMK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MOMMEDINSMK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._Frame3_1.SuspendLayout()
        CType(Me.MAINTDAD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DADSPNEEDS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DADEXMEDICAL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DADMEDINS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OTHERMAINTDAD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DADOTHCS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OVERNIGHTS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DADOVERNIGHTS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MOMOVERNIGHTS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._ChildDAD_0.SuspendLayout()
        CType(Me.DADSPNEEDSDK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DADEXMEDICALDK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DADMEDINSDK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MOMSPNEEDSDK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MOMEXMEDICALDK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MOMMEDINSDK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._Frame3_0.SuspendLayout()
        CType(Me.MOMSPNEEDS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MOMEXMEDICAL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MOMMEDINS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OTHERMAINTMOM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MAINTMOM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MOMOTHCS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage4.SuspendLayout()
        Me.TBeVALUATION.SuspendLayout()
        Me.Frame6.SuspendLayout()
        CType(Me.DisplayF1Book, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHILDAGE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHILDNAME, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChildDAD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChildMom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mnuHelpAbout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mnuPrtWorksheet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mnuPurchaseMethod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mnuseparator, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.oViewName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Toolbar1.SuspendLayout()
        CType(Me.ImageList2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageListOLD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SNEAKPEEKold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F1BookMO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_Frame1_0
        '
        Me._Frame1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_0.Controls.Add(Me.MOMBUSEXP)
        Me._Frame1_0.Controls.Add(Me.MOMSSEGROSS)
        Me._Frame1_0.Controls.Add(Me.MOMOTHINCOME)
        Me._Frame1_0.Controls.Add(Me.MOMWAGES)
        Me._Frame1_0.Controls.Add(Me.MOMTOTINC)
        Me._Frame1_0.Controls.Add(Me.MOMTOTSE)
        Me._Frame1_0.Controls.Add(Me.MOMNETSEI)
        Me._Frame1_0.Controls.Add(Me.MOMHALFSE)
        Me._Frame1_0.Controls.Add(Me.Label28)
        Me._Frame1_0.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Frame1.SetIndex(Me._Frame1_0, CType(0, Short))
        Me._Frame1_0.Location = New System.Drawing.Point(366, 56)
        Me._Frame1_0.Name = "_Frame1_0"
        Me._Frame1_0.Padding = New System.Windows.Forms.Padding(0)
        Me._Frame1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_0.Size = New System.Drawing.Size(285, 321)
        Me._Frame1_0.TabIndex = 115
        Me._Frame1_0.TabStop = False
        Me._Frame1_0.Text = "Petitioner"
        ToolTip1.SetToolTip(Me._Frame1_0, "Information regarding Mother's monthly income.")
        '
        'MOMBUSEXP
        '
        MOMBUSEXP.DataSource = Nothing
        Me.MOMBUSEXP.Location = New System.Drawing.Point(8, 138)
        Me.MOMBUSEXP.Name = "MOMBUSEXP"
        Me.MOMBUSEXP.OcxState = CType(resources.GetObject("MOMBUSEXP.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MOMBUSEXP.Size = New System.Drawing.Size(97, 24)
        Me.MOMBUSEXP.TabIndex = 62
        '
        'MOMSSEGROSS
        '
        MOMSSEGROSS.DataSource = Nothing
        Me.MOMSSEGROSS.Location = New System.Drawing.Point(102, 104)
        Me.MOMSSEGROSS.Name = "MOMSSEGROSS"
        Me.MOMSSEGROSS.OcxState = CType(resources.GetObject("MOMSSEGROSS.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MOMSSEGROSS.Size = New System.Drawing.Size(97, 24)
        Me.MOMSSEGROSS.TabIndex = 61
        '
        'MOMOTHINCOME
        '
        MOMOTHINCOME.DataSource = Nothing
        Me.MOMOTHINCOME.Location = New System.Drawing.Point(184, 68)
        Me.MOMOTHINCOME.Name = "MOMOTHINCOME"
        Me.MOMOTHINCOME.OcxState = CType(resources.GetObject("MOMOTHINCOME.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MOMOTHINCOME.Size = New System.Drawing.Size(95, 24)
        Me.MOMOTHINCOME.TabIndex = 60
        '
        'MOMWAGES
        '
        MOMWAGES.DataSource = Nothing
        Me.MOMWAGES.Location = New System.Drawing.Point(184, 40)
        Me.MOMWAGES.Name = "MOMWAGES"
        Me.MOMWAGES.OcxState = CType(resources.GetObject("MOMWAGES.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MOMWAGES.Size = New System.Drawing.Size(95, 24)
        Me.MOMWAGES.TabIndex = 59
        '
        'MOMTOTINC
        '
        Me.MOMTOTINC.BackColor = System.Drawing.SystemColors.Control
        Me.MOMTOTINC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MOMTOTINC.Cursor = System.Windows.Forms.Cursors.Default
        Me.MOMTOTINC.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MOMTOTINC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MOMTOTINC.Location = New System.Drawing.Point(184, 280)
        Me.MOMTOTINC.Name = "MOMTOTINC"
        Me.MOMTOTINC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MOMTOTINC.Size = New System.Drawing.Size(95, 22)
        Me.MOMTOTINC.TabIndex = 120
        Me.MOMTOTINC.Text = "MOMTOTINC"
        Me.MOMTOTINC.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MOMTOTSE
        '
        Me.MOMTOTSE.BackColor = System.Drawing.SystemColors.Control
        Me.MOMTOTSE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MOMTOTSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.MOMTOTSE.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MOMTOTSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MOMTOTSE.Location = New System.Drawing.Point(102, 210)
        Me.MOMTOTSE.Name = "MOMTOTSE"
        Me.MOMTOTSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MOMTOTSE.Size = New System.Drawing.Size(97, 22)
        Me.MOMTOTSE.TabIndex = 119
        Me.MOMTOTSE.Text = "MOMTOTSE"
        Me.MOMTOTSE.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MOMNETSEI
        '
        Me.MOMNETSEI.BackColor = System.Drawing.SystemColors.Control
        Me.MOMNETSEI.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MOMNETSEI.Cursor = System.Windows.Forms.Cursors.Default
        Me.MOMNETSEI.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MOMNETSEI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MOMNETSEI.Location = New System.Drawing.Point(184, 246)
        Me.MOMNETSEI.Name = "MOMNETSEI"
        Me.MOMNETSEI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MOMNETSEI.Size = New System.Drawing.Size(95, 22)
        Me.MOMNETSEI.TabIndex = 118
        Me.MOMNETSEI.Text = "MOMNETSEI"
        Me.MOMNETSEI.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MOMHALFSE
        '
        Me.MOMHALFSE.BackColor = System.Drawing.SystemColors.Control
        Me.MOMHALFSE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MOMHALFSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.MOMHALFSE.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MOMHALFSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MOMHALFSE.Location = New System.Drawing.Point(8, 176)
        Me.MOMHALFSE.Name = "MOMHALFSE"
        Me.MOMHALFSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MOMHALFSE.Size = New System.Drawing.Size(97, 22)
        Me.MOMHALFSE.TabIndex = 117
        Me.MOMHALFSE.Text = "MOMHALFSE"
        Me.MOMHALFSE.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Green
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(10, 20)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(271, 5)
        Me.Label28.TabIndex = 116
        '
        'MainMenu1
        '
        Me.MainMenu1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnufile, Me.mnuView, Me.mnuFilePrint, Me.mnuPreferences, Me.mnuHelp, Me.mnuUpdate})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(990, 24)
        Me.MainMenu1.TabIndex = 232
        '
        'mnufile
        '
        Me.mnufile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewFile, Me.mnuFileOpen, Me.mnuFileSave, Me.mnuSaveAs, Me._mnuseparator_2, Me.mnuCST, Me.mnufile1, Me.mnufile2, Me.mnufile3, Me.mnufile4, Me.mnufile5, Me.mnufile6, Me.mnufile7, Me.mnufile8, Me.mnuSeparator2, Me.mnuFileExit})
        Me.mnufile.Name = "mnufile"
        Me.mnufile.Size = New System.Drawing.Size(37, 20)
        Me.mnufile.Text = "&File"
        '
        'mnuNewFile
        '
        Me.mnuNewFile.Name = "mnuNewFile"
        Me.mnuNewFile.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuNewFile.Size = New System.Drawing.Size(151, 22)
        Me.mnuNewFile.Text = "&New"
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Name = "mnuFileOpen"
        Me.mnuFileOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuFileOpen.Size = New System.Drawing.Size(151, 22)
        Me.mnuFileOpen.Text = "&Open"
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Name = "mnuFileSave"
        Me.mnuFileSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuFileSave.Size = New System.Drawing.Size(151, 22)
        Me.mnuFileSave.Text = "&Save"
        '
        'mnuSaveAs
        '
        Me.mnuSaveAs.Name = "mnuSaveAs"
        Me.mnuSaveAs.Size = New System.Drawing.Size(151, 22)
        Me.mnuSaveAs.Text = "Save &As"
        '
        '_mnuseparator_2
        '
        Me._mnuseparator_2.Name = "_mnuseparator_2"
        Me._mnuseparator_2.Size = New System.Drawing.Size(148, 6)
        '
        'mnuCST
        '
        Me.mnuCST.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSaveCST, Me.mnuCSTHelp})
        Me.mnuCST.Name = "mnuCST"
        Me.mnuCST.Size = New System.Drawing.Size(151, 22)
        Me.mnuCST.Text = "Alvotra Online"
        '
        'mnuSaveCST
        '
        Me.mnuSaveCST.Name = "mnuSaveCST"
        Me.mnuSaveCST.Size = New System.Drawing.Size(193, 22)
        Me.mnuSaveCST.Text = "Save To Alvotra Online"
        '
        'mnuCSTHelp
        '
        Me.mnuCSTHelp.Name = "mnuCSTHelp"
        Me.mnuCSTHelp.Size = New System.Drawing.Size(193, 22)
        Me.mnuCSTHelp.Text = "Help"
        '
        'mnufile1
        '
        Me.mnufile1.Name = "mnufile1"
        Me.mnufile1.Size = New System.Drawing.Size(151, 22)
        Me.mnufile1.Text = "&1"
        Me.mnufile1.Visible = False
        '
        'mnufile2
        '
        Me.mnufile2.Name = "mnufile2"
        Me.mnufile2.Size = New System.Drawing.Size(151, 22)
        Me.mnufile2.Text = "&2"
        Me.mnufile2.Visible = False
        '
        'mnufile3
        '
        Me.mnufile3.Name = "mnufile3"
        Me.mnufile3.Size = New System.Drawing.Size(151, 22)
        Me.mnufile3.Text = "&3"
        Me.mnufile3.Visible = False
        '
        'mnufile4
        '
        Me.mnufile4.Name = "mnufile4"
        Me.mnufile4.Size = New System.Drawing.Size(151, 22)
        Me.mnufile4.Text = "&4"
        Me.mnufile4.Visible = False
        '
        'mnufile5
        '
        Me.mnufile5.Name = "mnufile5"
        Me.mnufile5.Size = New System.Drawing.Size(151, 22)
        Me.mnufile5.Text = "&5"
        Me.mnufile5.Visible = False
        '
        'mnufile6
        '
        Me.mnufile6.Name = "mnufile6"
        Me.mnufile6.Size = New System.Drawing.Size(151, 22)
        Me.mnufile6.Text = "&6"
        Me.mnufile6.Visible = False
        '
        'mnufile7
        '
        Me.mnufile7.Name = "mnufile7"
        Me.mnufile7.Size = New System.Drawing.Size(151, 22)
        Me.mnufile7.Text = "&7"
        Me.mnufile7.Visible = False
        '
        'mnufile8
        '
        Me.mnufile8.Name = "mnufile8"
        Me.mnufile8.Size = New System.Drawing.Size(151, 22)
        Me.mnufile8.Text = "&8"
        Me.mnufile8.Visible = False
        '
        'mnuSeparator2
        '
        Me.mnuSeparator2.Name = "mnuSeparator2"
        Me.mnuSeparator2.Size = New System.Drawing.Size(148, 6)
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.mnuFileExit.Size = New System.Drawing.Size(151, 22)
        Me.mnuFileExit.Text = "&Exit"
        '
        'mnuView
        '
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCaseNotes})
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Size = New System.Drawing.Size(44, 20)
        Me.mnuView.Text = "&View"
        '
        'mnuCaseNotes
        '
        Me.mnuCaseNotes.Name = "mnuCaseNotes"
        Me.mnuCaseNotes.Size = New System.Drawing.Size(133, 22)
        Me.mnuCaseNotes.Text = "Case Notes"
        '
        'mnuFilePrint
        '
        Me.mnuFilePrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuPrtWorksheet_0, Me._mnuPrtWorksheet_1, Me._mnuPrtWorksheet_2, Me._mnuPrtWorksheet_3, Me._mnuPrtWorksheet_4, Me.mnuPrtDefSet, Me.mnuPrintThisPage, Me.mnuseparator8, Me.mnuPrtCoverPage, Me.mnuPrtPage1, Me.mnuPrtPage2, Me.mnuprintTax, Me.mnuPrtInput, Me.mnuseparator3, Me.mnuFilePrintPreview, Me.mnuSeparator4, Me.mnuPageSetupDlg, Me.mnuPrinterSetup})
        Me.mnuFilePrint.Name = "mnuFilePrint"
        Me.mnuFilePrint.Size = New System.Drawing.Size(44, 20)
        Me.mnuFilePrint.Text = "&Print"
        '
        '_mnuPrtWorksheet_0
        '
        Me.mnuPrtWorksheet.SetIndex(Me._mnuPrtWorksheet_0, CType(0, Short))
        Me._mnuPrtWorksheet_0.Name = "_mnuPrtWorksheet_0"
        Me._mnuPrtWorksheet_0.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me._mnuPrtWorksheet_0.Size = New System.Drawing.Size(249, 22)
        Me._mnuPrtWorksheet_0.Text = "Print Worksheet for Filing"
        '
        '_mnuPrtWorksheet_1
        '
        Me.mnuPrtWorksheet.SetIndex(Me._mnuPrtWorksheet_1, CType(1, Short))
        Me._mnuPrtWorksheet_1.Name = "_mnuPrtWorksheet_1"
        Me._mnuPrtWorksheet_1.Size = New System.Drawing.Size(249, 22)
        Me._mnuPrtWorksheet_1.Text = "Print Dad Worksheet only"
        Me._mnuPrtWorksheet_1.Visible = False
        '
        '_mnuPrtWorksheet_2
        '
        Me.mnuPrtWorksheet.SetIndex(Me._mnuPrtWorksheet_2, CType(2, Short))
        Me._mnuPrtWorksheet_2.Name = "_mnuPrtWorksheet_2"
        Me._mnuPrtWorksheet_2.Size = New System.Drawing.Size(249, 22)
        Me._mnuPrtWorksheet_2.Text = "Print Mom Worksheet only"
        Me._mnuPrtWorksheet_2.Visible = False
        '
        '_mnuPrtWorksheet_3
        '
        Me.mnuPrtWorksheet.SetIndex(Me._mnuPrtWorksheet_3, CType(3, Short))
        Me._mnuPrtWorksheet_3.Name = "_mnuPrtWorksheet_3"
        Me._mnuPrtWorksheet_3.Size = New System.Drawing.Size(249, 22)
        Me._mnuPrtWorksheet_3.Text = "Print Child Tax Credit Worksheet"
        '
        '_mnuPrtWorksheet_4
        '
        Me.mnuPrtWorksheet.SetIndex(Me._mnuPrtWorksheet_4, CType(4, Short))
        Me._mnuPrtWorksheet_4.Name = "_mnuPrtWorksheet_4"
        Me._mnuPrtWorksheet_4.Size = New System.Drawing.Size(249, 22)
        Me._mnuPrtWorksheet_4.Text = "Print Client Data "
        '
        'mnuPrtDefSet
        '
        Me.mnuPrtDefSet.Name = "mnuPrtDefSet"
        Me.mnuPrtDefSet.Size = New System.Drawing.Size(249, 22)
        Me.mnuPrtDefSet.Text = "Print Default Set"
        Me.mnuPrtDefSet.Visible = False
        '
        'mnuPrintThisPage
        '
        Me.mnuPrintThisPage.Enabled = False
        Me.mnuPrintThisPage.Name = "mnuPrintThisPage"
        Me.mnuPrintThisPage.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.mnuPrintThisPage.Size = New System.Drawing.Size(249, 22)
        Me.mnuPrintThisPage.Text = "Print &This Page"
        Me.mnuPrintThisPage.Visible = False
        '
        'mnuseparator8
        '
        Me.mnuseparator8.Name = "mnuseparator8"
        Me.mnuseparator8.Size = New System.Drawing.Size(246, 6)
        Me.mnuseparator8.Visible = False
        '
        'mnuPrtCoverPage
        '
        Me.mnuPrtCoverPage.Name = "mnuPrtCoverPage"
        Me.mnuPrtCoverPage.Size = New System.Drawing.Size(249, 22)
        Me.mnuPrtCoverPage.Text = "Cover Page"
        Me.mnuPrtCoverPage.Visible = False
        '
        'mnuPrtPage1
        '
        Me.mnuPrtPage1.Name = "mnuPrtPage1"
        Me.mnuPrtPage1.Size = New System.Drawing.Size(249, 22)
        Me.mnuPrtPage1.Text = "Page 1 only"
        Me.mnuPrtPage1.Visible = False
        '
        'mnuPrtPage2
        '
        Me.mnuPrtPage2.Name = "mnuPrtPage2"
        Me.mnuPrtPage2.Size = New System.Drawing.Size(249, 22)
        Me.mnuPrtPage2.Text = "Page 2 only"
        Me.mnuPrtPage2.Visible = False
        '
        'mnuprintTax
        '
        Me.mnuprintTax.Name = "mnuprintTax"
        Me.mnuprintTax.Size = New System.Drawing.Size(249, 22)
        Me.mnuprintTax.Text = "Tax Adj Detail Page"
        Me.mnuprintTax.Visible = False
        '
        'mnuPrtInput
        '
        Me.mnuPrtInput.Name = "mnuPrtInput"
        Me.mnuPrtInput.Size = New System.Drawing.Size(249, 22)
        Me.mnuPrtInput.Text = "Client Data Page"
        Me.mnuPrtInput.Visible = False
        '
        'mnuseparator3
        '
        Me.mnuseparator3.Name = "mnuseparator3"
        Me.mnuseparator3.Size = New System.Drawing.Size(246, 6)
        Me.mnuseparator3.Visible = False
        '
        'mnuFilePrintPreview
        '
        Me.mnuFilePrintPreview.Name = "mnuFilePrintPreview"
        Me.mnuFilePrintPreview.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.mnuFilePrintPreview.Size = New System.Drawing.Size(249, 22)
        Me.mnuFilePrintPreview.Text = "Print Pre&view"
        Me.mnuFilePrintPreview.Visible = False
        '
        'mnuSeparator4
        '
        Me.mnuSeparator4.Name = "mnuSeparator4"
        Me.mnuSeparator4.Size = New System.Drawing.Size(246, 6)
        '
        'mnuPageSetupDlg
        '
        Me.mnuPageSetupDlg.Name = "mnuPageSetupDlg"
        Me.mnuPageSetupDlg.Size = New System.Drawing.Size(249, 22)
        Me.mnuPageSetupDlg.Text = "He&ader - Footer Setup"
        '
        'mnuPrinterSetup
        '
        Me.mnuPrinterSetup.Name = "mnuPrinterSetup"
        Me.mnuPrinterSetup.Size = New System.Drawing.Size(249, 22)
        Me.mnuPrinterSetup.Text = "Printer Setup"
        '
        'mnuPreferences
        '
        Me.mnuPreferences.Name = "mnuPreferences"
        Me.mnuPreferences.Size = New System.Drawing.Size(61, 20)
        Me.mnuPreferences.Text = "Options"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpTopics, Me.mnuCheckUpdates, Me.mnuPurchase, Me.mnuTransferLicense, Me._mnuHelpAbout_0, Me._mnuHelpAbout_1})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Help"
        '
        'mnuHelpTopics
        '
        Me.mnuHelpTopics.Name = "mnuHelpTopics"
        Me.mnuHelpTopics.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuHelpTopics.Size = New System.Drawing.Size(226, 22)
        Me.mnuHelpTopics.Text = "Help Topics"
        '
        'mnuCheckUpdates
        '
        Me.mnuCheckUpdates.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCheckInternet, Me.mnuWebUpdates})
        Me.mnuCheckUpdates.Name = "mnuCheckUpdates"
        Me.mnuCheckUpdates.Size = New System.Drawing.Size(226, 22)
        Me.mnuCheckUpdates.Text = "&Updates"
        '
        'mnuCheckInternet
        '
        Me.mnuCheckInternet.Name = "mnuCheckInternet"
        Me.mnuCheckInternet.Size = New System.Drawing.Size(265, 22)
        Me.mnuCheckInternet.Text = "Check for Program Updates"
        '
        'mnuWebUpdates
        '
        Me.mnuWebUpdates.Name = "mnuWebUpdates"
        Me.mnuWebUpdates.Size = New System.Drawing.Size(265, 22)
        Me.mnuWebUpdates.Text = "Check Website for Program Updates"
        '
        'mnuPurchase
        '
        Me.mnuPurchase.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuPurchaseMethod_1, Me._mnuPurchaseMethod_2})
        Me.mnuPurchase.Name = "mnuPurchase"
        Me.mnuPurchase.Size = New System.Drawing.Size(226, 22)
        Me.mnuPurchase.Text = "&Purchase a license"
        '
        '_mnuPurchaseMethod_1
        '
        Me.mnuPurchaseMethod.SetIndex(Me._mnuPurchaseMethod_1, CType(1, Short))
        Me._mnuPurchaseMethod_1.Name = "_mnuPurchaseMethod_1"
        Me._mnuPurchaseMethod_1.Size = New System.Drawing.Size(208, 22)
        Me._mnuPurchaseMethod_1.Text = "Purchase via &FAX/US Mail"
        Me._mnuPurchaseMethod_1.Visible = False
        '
        '_mnuPurchaseMethod_2
        '
        Me.mnuPurchaseMethod.SetIndex(Me._mnuPurchaseMethod_2, CType(2, Short))
        Me._mnuPurchaseMethod_2.Name = "_mnuPurchaseMethod_2"
        Me._mnuPurchaseMethod_2.Size = New System.Drawing.Size(208, 22)
        Me._mnuPurchaseMethod_2.Text = "Purchase via the &Internet"
        '
        'mnuTransferLicense
        '
        Me.mnuTransferLicense.Name = "mnuTransferLicense"
        Me.mnuTransferLicense.Size = New System.Drawing.Size(226, 22)
        Me.mnuTransferLicense.Text = "&Transfer License"
        '
        '_mnuHelpAbout_0
        '
        Me.mnuHelpAbout.SetIndex(Me._mnuHelpAbout_0, CType(0, Short))
        Me._mnuHelpAbout_0.Name = "_mnuHelpAbout_0"
        Me._mnuHelpAbout_0.Size = New System.Drawing.Size(226, 22)
        Me._mnuHelpAbout_0.Text = "C&ontact Alvotra Software"
        '
        '_mnuHelpAbout_1
        '
        Me.mnuHelpAbout.SetIndex(Me._mnuHelpAbout_1, CType(1, Short))
        Me._mnuHelpAbout_1.Name = "_mnuHelpAbout_1"
        Me._mnuHelpAbout_1.Size = New System.Drawing.Size(226, 22)
        Me._mnuHelpAbout_1.Text = "&About the Alvotra Calculator"
        '
        'mnuUpdate
        '
        Me.mnuUpdate.Name = "mnuUpdate"
        Me.mnuUpdate.Size = New System.Drawing.Size(57, 20)
        Me.mnuUpdate.Text = "Update"
        Me.mnuUpdate.Visible = False
        '
        'SSTab1
        '
        Me.SSTab1.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage4)
        Me.SSTab1.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.SSTab1.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.SSTab1.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpNavigator(Me.SSTab1, System.Windows.Forms.HelpNavigator.TopicId)
        Me.SSTab1.ItemSize = New System.Drawing.Size(140, 36)
        Me.SSTab1.Location = New System.Drawing.Point(0, 49)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.SSTab1, True)
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(985, 563)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.SSTab1.TabIndex = 0
        Me.SSTab1.TabStop = False
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage0.Controls.Add(Me._label1_55)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label40)
        Me._SSTab1_TabPage0.Controls.Add(Me._label1_0)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label5)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label11)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label9)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label8)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label7)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label6)
        Me._SSTab1_TabPage0.Controls.Add(Me._Label2_0)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label21)
        Me._SSTab1_TabPage0.Controls.Add(Me._label1_8)
        Me._SSTab1_TabPage0.Controls.Add(Me.Image1)
        Me._SSTab1_TabPage0.Controls.Add(Me._label1_11)
        Me._SSTab1_TabPage0.Controls.Add(Me._label1_54)
        Me._SSTab1_TabPage0.Controls.Add(Me.Image2)
        Me._SSTab1_TabPage0.Controls.Add(Me.FORWHO)
        Me._SSTab1_TabPage0.Controls.Add(Me.bNextPage1)
        Me._SSTab1_TabPage0.Controls.Add(Me.USETODAY)
        Me._SSTab1_TabPage0.Controls.Add(Me.Inet1)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmbefile)
        Me._SSTab1_TabPage0.Controls.Add(Me.ASOFDATE)
        Me._SSTab1_TabPage0.Controls.Add(Me.CASENO)
        Me._SSTab1_TabPage0.Controls.Add(Me.COURTNO)
        Me._SSTab1_TabPage0.Controls.Add(Me.COURTNAME)
        Me._SSTab1_TabPage0.Controls.Add(Me.COURTLINE2)
        Me._SSTab1_TabPage0.Controls.Add(Me.CAPTIONLINE1)
        Me._SSTab1_TabPage0.Controls.Add(Me.PETITIONER)
        Me._SSTab1_TabPage0.Controls.Add(Me.RESPONDENT)
        Me._SSTab1_TabPage0.Controls.Add(Me.OTHERFORWHO)
        Me._SSTab1_TabPage0.Controls.Add(Me.ATTORNEYFOR)
        Me._SSTab1_TabPage0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 4)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me.HelpProvider1.SetShowHelp(Me._SSTab1_TabPage0, True)
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(977, 519)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "Court and Parties"
        Me._SSTab1_TabPage0.UseVisualStyleBackColor = True
        '
        '_label1_55
        '
        Me._label1_55.BackColor = System.Drawing.SystemColors.Control
        Me._label1_55.Cursor = System.Windows.Forms.Cursors.Default
        Me._label1_55.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label1_55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.label1.SetIndex(Me._label1_55, CType(55, Short))
        Me._label1_55.Location = New System.Drawing.Point(577, 488)
        Me._label1_55.Name = "_label1_55"
        Me._label1_55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._label1_55.Size = New System.Drawing.Size(281, 25)
        Me._label1_55.TabIndex = 388
        Me._label1_55.Text = "Alvotra Online Case Number: "
        Me._label1_55.Visible = False
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(150, 246)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(187, 20)
        Me.Label40.TabIndex = 155
        Me.Label40.Text = "Caption Line 1"
        '
        '_label1_0
        '
        Me._label1_0.BackColor = System.Drawing.Color.Transparent
        Me._label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._label1_0.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._label1_0.ForeColor = System.Drawing.Color.Black
        Me.label1.SetIndex(Me._label1_0, CType(0, Short))
        Me._label1_0.Location = New System.Drawing.Point(150, 394)
        Me._label1_0.Name = "_label1_0"
        Me._label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._label1_0.Size = New System.Drawing.Size(207, 20)
        Me._label1_0.TabIndex = 189
        Me._label1_0.Text = "Worksheet to be filed by"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(150, 190)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(187, 20)
        Me.Label5.TabIndex = 190
        Me.Label5.Text = "Courtname (Required)"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(150, 304)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(188, 20)
        Me.Label11.TabIndex = 191
        Me.Label11.Text = "Respondent Name"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
#End Region
End Class
