Option Compare Text
Option Strict Off
Option Explicit On

''' <summary>
''' Start-up, licence state, the rules workbook and the fields of the case held in it.
''' </summary>
Module CSC_Utilities

    ' The rules workbook: FrmMainWin99.F1BookMO, attached by Main.
    Public F1Book1 As AxVCF150.AxF1Book

    ' The two-digit rules year of this version (it expires at the end of 2025, see Main).
    Private Const RULES_YEAR As String = "25"

    ''' <summary>
    ''' The application name the settings are kept under, such as "MO25".
    ''' </summary>
    Public Function Get_sVersion() As String
        Get_sVersion = gsVersion & RULES_YEAR
    End Function

    Public Function Get_sFullVersionName(ByRef sVersionArea As String) As String
        Get_sFullVersionName = "Missouri Child Support Calculator 20" & RULES_YEAR
        If sVersionArea <> "" Then
            Get_sFullVersionName = Get_sFullVersionName & " - " & sVersionArea
        End If
    End Function

    ''' <summary>
    ''' The folder of MO.exe, ending with a separator.
    ''' </summary>
    Public Function GetAppPath() As String
        GetAppPath = IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location) & IO.Path.DirectorySeparatorChar
    End Function

    ''' <summary>
    ''' Appends a line to the log file while glGenLogFile is set; bNewLog starts a new file.
    ''' </summary>
    Public Sub writeLogItem(ByVal sMessage As String, ByVal bNewLog As Boolean)
        If Not glGenLogFile Then Exit Sub
        On Error Resume Next
        Dim sLine As String = Format(Now, "yyyy-MM-dd HH:mm:ss") & " " & sMessage & vbCrLf
        If bNewLog Then
            IO.File.WriteAllText(LogFileName(), sLine)
        Else
            IO.File.AppendAllText(LogFileName(), sLine)
        End If
    End Sub

    Public Function LogFileName() As String
        LogFileName = IO.Path.Combine(IO.Path.GetTempPath(), Get_sVersion() & "log.txt")
    End Function

    ''' <summary>
    ''' Writes the preferences kept in the settings to the log.
    ''' </summary>
    Public Sub WriteRegistrytoLog()
        Dim aSettings(,) As String
        Dim i As Integer
        On Error Resume Next
        aSettings = GetAllSettings(Get_sVersion(), "Preferences")
        If aSettings Is Nothing Then Exit Sub
        For i = LBound(aSettings, 1) To UBound(aSettings, 1)
            writeLogItem("Registry: " & aSettings(i, 0) & " = " & aSettings(i, 1), False)
        Next i
    End Sub

    ''' <summary>
    ''' Reads the recorded keycode and order number. A copy without a keycode, or whose keycode
    ''' the licence service does not confirm, is an evaluation copy.
    ''' </summary>
    Public Sub DetermineRegistrationStatus()
        Dim sApp As String = Get_sVersion()
        gsMasterKeycode = GetBSSetting(sApp, "Preferences", "KEYCODE", "")
        gsMasterOrderNumber = GetBSSetting(sApp, "Preferences", "ORDERNUMBER", "")
        If gsMasterKeycode <> "" AndAlso ConfirmLicense(gsMasterKeycode, gsMasterOrderNumber) Then
            gsInstallType = "NODEMOLOCK"
        Else
            gsInstallType = "EVALUATION"
        End If
        writeLogItem("Install type: " & gsInstallType, False)
    End Sub

    ''' <summary>
    ''' Asks the vendor's licence service to confirm a keycode; any answer other than a
    ''' confirmation, or no answer, is a refusal.
    ''' </summary>
    Public Function ConfirmLicense(ByVal sKeycode As String, ByVal sOrderNumber As String) As Boolean
        Dim rData(2, 2) As String
        Dim Arguments(0) As String, ArgumentVals(0) As String
        Dim sResponse As String = "", sMessage As String = ""
        rData(1, 1) = "keycode" : rData(1, 2) = sKeycode
        rData(2, 1) = "ordernumber" : rData(2, 2) = sOrderNumber
        ConfirmLicense = GetCSTData(VENDOR_SERVICE & "/BS/validatelicense.aspx", sKeycode, rData, Arguments, ArgumentVals, sResponse, sMessage) AndAlso sResponse = "1"
    End Function

    ''' <summary>
    ''' lRetVal 2 for an evaluation copy, 0 for a licensed one; False with -1 when the rules
    ''' workbook is missing, as after a damaged installation.
    ''' </summary>
    Public Function chkInstallCert(ByRef lRetVal As Integer, ByRef SecretLastDate As Date) As Boolean
        If LatestRulesWorkbook() = "" Then
            lRetVal = -1
            Return False
        End If
        If gsInstallType = "EVALUATION" Then
            lRetVal = 2
        Else
            lRetVal = 0
        End If
        Return True
    End Function

    ''' <summary>
    ''' The evaluation notice in the title of the main window.
    ''' </summary>
    Public Sub ShowFeatureWarning()
        If gsInstallType = "EVALUATION" Then
            FrmMainWin99.Text = Get_sFullVersionName("") & " - Evaluation Version: opening, saving and printing cases are disabled"
        Else
            FrmMainWin99.Text = Get_sFullVersionName("")
        End If
    End Sub

    ''' <summary>
    ''' Shows the help file's page on program updates after the out-of-date warning.
    ''' </summary>
    Public Sub ShowVersionWarningHelp()
        On Error Resume Next
        Dim sHelp As String = GetBSSetting(Get_sVersion(), "Preferences", "HELP_File_Loc", GetAppPath())
        If Right(sHelp, 1) <> "/" And Right(sHelp, 1) <> "\" Then sHelp = sHelp & "\"
        Help.ShowHelp(FrmMainWin99, sHelp & Get_sVersion() & "w.chm", HelpNavigator.KeywordIndex, "update")
    End Sub

    ''' <summary>
    ''' The case file named on the command line, if there is one and it exists.
    ''' </summary>
    Public Sub getCommandLine(ByRef sCommandLine As String, ByRef bApplicationLoaded As Boolean)
        Dim args() As String = Environment.GetCommandLineArgs()
        If args.Length > 1 Then
            sCommandLine = Trim(Replace(args(1), """", ""))
        Else
            sCommandLine = ""
        End If
        bApplicationLoaded = (sCommandLine <> "" AndAlso IO.File.Exists(sCommandLine))
    End Sub

    ''' <summary>
    ''' The newest rules workbook (*.vts) shipped beside MO.exe, or "" when there is none.
    ''' </summary>
    Public Function LatestRulesWorkbook() As String
        Dim sNewest As String = ""
        For Each sFile As String In IO.Directory.GetFiles(GetAppPath(), "*.vts")
            If sNewest = "" OrElse IO.File.GetLastWriteTime(sFile) > IO.File.GetLastWriteTime(sNewest) Then
                sNewest = sFile
            End If
        Next
        LatestRulesWorkbook = sNewest
    End Function

    ''' <summary>
    ''' Reads the newest rules workbook into the main window's book.
    ''' </summary>
    Public Sub get_latest_VTS()
        Dim reason As Short
        Dim sFile As String = LatestRulesWorkbook()
        writeLogItem("Reading rules workbook " & sFile, False)
        FrmMainWin99.F1BookMO.Read(sFile, reason)
        FrmMainWin99.DisplayF1Book.ShowGridLines = False
        FrmMainWin99.DisplayF1Book.ShowColHeading = False
        FrmMainWin99.DisplayF1Book.ShowRowHeading = False
        FrmMainWin99.DisplayF1Book.EnableProtection = True
    End Sub

#Region "Fields of the book"

    ''' <summary>
    ''' Writes a value into the cell of a defined name and marks the book modified. bRefresh
    ''' also refreshes the display-only labels that depend on it.
    ''' </summary>
    Public Sub ResetFieldInF1Book(ByVal sFieldName As String, ByVal vValue As Object, ByVal bRefresh As Boolean)
        On Error GoTo ErrorHandler
        F1Book1.Selection = F1Book1.get_DefinedName(sFieldName)
        F1Book1.CtlText = CStr(vValue)
        F1Book1.Modified = True
        If bRefresh Then ReFreshLabels()
        Exit Sub
ErrorHandler:
        writeLogItem("ResetFieldInF1Book " & sFieldName & " - " & Err.Description, False)
    End Sub

    ''' <summary>
    ''' The display-only labels named after cells take their cells' text.
    ''' </summary>
    Public Sub ReFreshLabels()
        For Each ctl As Control In AllControls(FrmMainWin99)
            If TypeOf ctl Is Label AndAlso IsFieldName(ctl.Name) Then
                ctl.Text = GetSpecificField(ctl.Name)
            End If
        Next
    End Sub

    Public Sub RefreshAllfieldsFromF1Book()
        ReFreshLabels()
        FrmMainWin99.Label25(13).Visible = LowIncomeLimitsApply()
    End Sub

    ''' <summary>
    ''' True when the book defines sName.
    ''' </summary>
    Public Function IsFieldName(ByVal sName As String) As Boolean
        On Error GoTo NotDefined
        IsFieldName = (F1Book1.get_DefinedName(sName) <> "")
        Exit Function
NotDefined:
        IsFieldName = False
    End Function

    ''' <summary>
    ''' Every control on a form or container, nested ones included.
    ''' </summary>
    Public Function AllControls(ByVal oParent As Control) As List(Of Control)
        Dim lst As New List(Of Control)
        For Each ctl As Control In oParent.Controls
            lst.Add(ctl)
            lst.AddRange(AllControls(ctl))
        Next
        AllControls = lst
    End Function

    ''' <summary>
    ''' The code that a list's item stands for in the book, as the list handlers write it.
    ''' </summary>
    Private Function ListCode(ByVal sItem As String) As String
        Select Case sItem
            Case "" : ListCode = " "
            Case "Petitioner" : ListCode = "M"
            Case "Respondent" : ListCode = "F"
            Case "Use Today" : ListCode = "Y"
            Case "Alternate date" : ListCode = "N"
            Case Else : ListCode = Left(sItem, 1)
        End Select
    End Function

    ''' <summary>
    ''' Sets each entry control named after a cell to that cell's value.
    ''' </summary>
    Public Sub RefreshControlsFromF1Book()
        Dim sValue As String
        Dim i As Integer
        ' The masked boxes first: a list's change handler may read them (DADOVERNIGHTS_Change).
        For Each ctl As Control In Linq.Enumerable.OrderBy(AllControls(FrmMainWin99), Function(c) TypeOf c Is ComboBox)
            If TypeOf ctl Is AxSftMaskLib70.AxSftMask Then
                If IsFieldName(ctl.Name) Then ctl.Text = GetSpecificField(ctl.Name)
            ElseIf TypeOf ctl Is ComboBox AndAlso IsFieldName(ctl.Name) Then
                sValue = GetSpecificField(ctl.Name)
                Dim lst As ComboBox = ctl
                For i = 0 To lst.Items.Count - 1
                    If CStr(lst.Items(i)) = sValue Or ListCode(CStr(lst.Items(i))) = IIf(sValue = "", " ", sValue) Then
                        lst.SelectedIndex = i
                        Exit For
                    End If
                Next i
            End If
        Next
        For i = 1 To 6
            FrmMainWin99.CHILDNAME(i).Text = GetSpecificField("CHILD" & CStr(i) & "NAME")
        Next i
    End Sub

    ''' <summary>
    ''' Shows the child rows in use and the controls that depend on the custody.
    ''' </summary>
    Public Sub SetControlVisibility()
        set_child_field_visibility()
        SetMoSplitcustodyLabelVisibility()
        SetOvernightAdjustmentVisibility()
        SetCohabitAdjustmentVisibility()
    End Sub

    ''' <summary>
    ''' The tab stops of the tab shown.
    ''' </summary>
    Public Sub SetTab()
        Select Case FrmMainWin99.SSTab1.SelectedIndex
            Case 0 : Set0Tabs()
            Case 1 : Set1Tabs()
            Case 2 : Set2Tabs()
            Case 3 : Set3Tabs()
            Case 4 : Set4Tabs()
            Case 5 : Set5Tabs()
        End Select
    End Sub

    Public Sub SetNextTab()
        With FrmMainWin99.SSTab1
            If .SelectedIndex < .TabCount - 1 Then .SelectedIndex = .SelectedIndex + 1
        End With
    End Sub

    ''' <summary>
    ''' Clears a highlight left on a field that no longer has the focus.
    ''' </summary>
    Public Sub checkcolors(ByVal oControl As Control)
        If Not oControl.Focused Then oControl.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
    End Sub

#End Region

    ''' <summary>
    ''' Opens a file or an address with the desktop's handler. Like ShellExecute it returns a
    ''' value above 32 when something opened it, and 0 when nothing did.
    ''' </summary>
    Public Enum EShellShowConstants
        essSW_HIDE = 0
        essSW_SHOWNORMAL = 1
        essSW_SHOWMINIMIZED = 2
        essSW_SHOWMAXIMIZED = 3
        essSW_SHOWDEFAULT = 10
    End Enum

    Public Function ShellEx(ByVal sFile As String, ByVal eShow As EShellShowConstants, ByVal sParameters As String, ByVal sDefaultDir As String, ByVal sOperation As String, ByVal hWnd As Integer) As Integer
        Try
            Dim psi As New ProcessStartInfo(sFile, sParameters)
            psi.UseShellExecute = True
            psi.Verb = sOperation
            If sDefaultDir <> "" Then psi.WorkingDirectory = sDefaultDir
            Process.Start(psi)
            ShellEx = 33
        Catch ex As Exception
            writeLogItem("ShellEx " & sFile & " - " & ex.Message, False)
            ShellEx = 0
        End Try
    End Function

    Public Sub ShowEvaluationWarning()
        MsgBox("This feature is not available in the evaluation version." & vbCrLf & "Purchase a license to enable it.", MsgBoxStyle.Information, "Trial Version Limitation")
    End Sub

End Module
