Option Compare Text
Option Strict Off
Option Explicit On

Imports F1Utilities
Imports VertelAutomation
Imports System.Configuration
Imports System.IO
Imports Microsoft.Win32
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6


Partial Module CSC_MO_UTILITIES
    Public Sub Main()

        Dim siInstallChk, sFullVersionName As String
        Dim bLoadFile As Boolean
        Dim sLoadInfo As Object
        Dim sBOverdate As Object
        Dim SecretLastDate As Date
        Dim bShowFirstTimeDialog As Boolean
        Dim sInstallType As Object
        Dim sPrintOverdate As Object
        Dim dExpires As Object
        Dim EvalengVersion As String
        Dim iRetry As Short
        Dim sShowSplash As String
        Dim sCommandLine As String
        Dim bApplicationLoaded As Boolean

        Cursor.Current = Cursors.WaitCursor

        gsVersion = "MO"

        '--------------------------------------------------------------------
        'get Bcal info from registry
        '--------------------------------------------------------------------
        Dim ssection, sentry, acSetInfo, NumberString As String
        Dim lRetVal As Integer
        acSetInfo = CStr(CSC_Utilities.Get_sVersion())
        sFullVersionName = CStr(Get_sFullVersionName(""))
        bLoadFile = True

        'Get the desired log messages from the registry (normal use or developer use)
        If GetSetting(acSetInfo, "Preferences", "GenLogFile", "1") = "1" Then
            glGenLogFile = True
        Else
            glGenLogFile = False
        End If
        writeLogItem("Program initiated.", True)
        WriteRegistrytoLog()

        '-----------------------------------------------------------------
        ' Check to see if this is the first time the program started
        ' if it is this variable will go to true, otherwise it is false
        '-----------------------------------------------------------------
        If GetBSSetting(acSetInfo, "Preferences", "NoOneTime", "1") = "1" Then
            ' "99gt" is returned only when AtrnyName is absent. The first-time dialog therefore
            ' appears only when no attorney name was ever saved and NoOneTime is "1" or missing.
            If (GetSetting(acSetInfo, "Preferences", "AtrnyName", "99gt") = "99gt") Then
                bShowFirstTimeDialog = True
            Else
                bShowFirstTimeDialog = False
            End If
        Else
            bShowFirstTimeDialog = False
        End If


        '''''''' Register MO
        Do
            DetermineRegistrationStatus()

            'Installtype is TIMEBASED, EVALUATION, NODEMOLOCK, NODEMOPROTECTED
            'get the Secret Last Date from the BSMOD.REG file.  If the date is not
            '"" Then the program was once fully installed.  If this is an upgrade
            'then use this date to set as the date to print to the form, not the date
            'the program expires (the installtype info read just before)

            lRetVal = -1
            sInstallType = ""

            ' lRetVal is preset to -1, so a check that fails without setting it is reported as a
            ' damaged installation. When the check fails, every code ends the program. Codes 0 and
            ' 2 end it without a message.
            If Not chkInstallCert(lRetVal, SecretLastDate) Then
                Select Case lRetVal
                    Case -1
                        siInstallChk = "This installation was incorrectly installed or the installation was somehow damaged." & vbCr
                        siInstallChk = siInstallChk & "Reinstall the software from our website www.calcvendor.example to fix the problem." & vbCr & vbCr
                        siInstallChk = siInstallChk & "If you have reinstalled the software and still get this message" & vbCr
                        siInstallChk = siInstallChk & "contact technical support at help@calcvendor.example."
                        iRetry = MsgBox(siInstallChk, MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxHelp, sFullVersionName & " - Installation Problem")
                        End
                    Case 0
                        End
                    Case 2
                        End 'is being used on a non-authorized Windows XP AND is a 30 day evaluation version
                    Case Else
                        siInstallChk = "This installation was incorrectly installed or the installation was somehow damaged." & vbCr
                        siInstallChk = siInstallChk & "Reinstall the software from our website www.calcvendor.example to fix the problem." & vbCr & vbCr
                        siInstallChk = siInstallChk & "If you have reinstalled the software and still get this message" & vbCr
                        siInstallChk = siInstallChk & "contact technical support at help@calcvendor.example."
                        iRetry = MsgBox(siInstallChk, MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxHelp, sFullVersionName & " - Installation Problem")
                        End
                End Select
            Else
                ' When the check passes, only codes 0 through 6 let startup continue. Any other
                ' value shows the installation message and ends the program.
                Select Case lRetVal
                    Case 0
                        'licensed user or demo mode
                    Case 1
                        'licensed user or demo mode
                    Case 2
                        'licensed user with CPU changes or Evaluation Mode
                    Case 3
                        'to check if user exist on database
                    Case 4
                        'to overwrite oa on entry of debug mode 301010602
                    Case 5
                        'Network Software
                    Case 6
                        'in retry process of reading or writing the lan.bra file if not available
                    Case Else
                        siInstallChk = "This installation was incorrectly installed or the installation was somehow damaged." & vbCr
                        siInstallChk = siInstallChk & "Reinstall the software from our website www.calcvendor.example to fix the problem." & vbCr & vbCr
                        siInstallChk = siInstallChk & "If you have reinstalled the software and still get this message" & vbCr
                        siInstallChk = siInstallChk & "contact technical support at help@calcvendor.example."
                        iRetry = MsgBox(siInstallChk, MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxHelp, sFullVersionName & " - Installation Problem")
                        End
                End Select
            End If

            ' The last access date is rewritten on every pass of the loop.
            SaveSetting(acSetInfo, "Preferences", "LastAccess", Today)

            sBOverdate = "#12/31/2025#"  'So MO expires at the end of the year
            ' The year text is incremented before it goes back into the string, so "25" becomes
            ' 26. The warning therefore applies from the first day of the following year.
            sPrintOverdate = "#1/1/20" & CStr(CLng("25") + 1) & "#"

            ' This flag stays set through the file load and the field refresh, and is cleared only
            ' after RefreshAllfieldsFromF1Book.
            gRepaintOff = True

            getCommandLine(sCommandLine, bApplicationLoaded)
            writeLogItem("Parsed Command line= " & sCommandLine, False)

            'if the splash screen is set in the registry to be FALSE we do not show it, 
            'if there is to setting then setting  it is set last time opening the program
            'since SPLASH is the first object created in the program the variable can
            'be read in the ,general settings changed sections
            sShowSplash = GetSetting(acSetInfo, "Preferences", "ShowSplash", "True")
            If sShowSplash = "True" Then
                writeLogItem("Loading the Splash Screen", False)
                frmSplash.Show()
                ' DoEvents lets the splash screen paint before the countdown starts.
                System.Windows.Forms.Application.DoEvents()
                TimeCountDown(3)
                frmSplash.Close()
                System.Windows.Forms.Application.DoEvents()
            Else
                writeLogItem("Splash Screen Not Loaded", False)
            End If


            ' The time-based form is shown modally over the main window. gbCloseTheAPP is reset
            ' first, so only a choice made in that form can end the program here.
            If (gsInstallType = "TIMEBASED" Or gsInstallType = "EVALUATION") And bLoadFile = True Then
                gbCloseTheAPP = False
                ' The normal cursor is restored while the modal form waits for input. The wait
                ' cursor is set again only when the loop exits with the install type unchanged.
                Cursor.Current = Cursors.Default
                VB6.ShowForm(frmTIMEBASED, 1, FrmMainWin99)
                If gbCloseTheAPP = True Then
                    End
                End If
                If gsInstallType <> "TIMEBASED" And gsInstallType <> "EVALUATION" Then
                    bLoadFile = False
                Else
                    Cursor.Current = Cursors.WaitCursor
                    Exit Do
                End If
            Else
                Exit Do
            End If
        Loop

        System.Windows.Forms.Application.DoEvents()

        ShowFeatureWarning()

        writeLogItem("Loading the main form", False)
        System.Windows.Forms.Application.DoEvents()


        ' The error state is cleared so the before and after log lines show only errors raised
        ' between them.
        Err.Clear()

        writeLogItem("before attach f1book error: " & Err.Number & " - " & Err.Description, False)
        Try
            F1Book1 = FrmMainWin99.F1BookMO
        Catch ex As Exception
            'nothing we just need to create an alert so we know where we took the last message befor crashing
        End Try
        writeLogItem("after Updated rules error: " & Err.Number & " - " & Err.Description, False)

        '-----------------------------------------------------------------
        ' Figure out if this is an Evaluation version
        '-----------------------------------------------------------------
        If gsInstallType = "EVALUATION" Then
            writeLogItem("Loading the Evaluation settings", False)
            Call SetEvaluationVersion(True)
            FrmMainWin99.label1(54).Text = "Evaluation Version"
        Else
            writeLogItem("Loading the non-Evaluation settings", False)
            Call SetEvaluationVersion(False)
            If IsDate(SecretLastDate) Then
                ' An expiry label appears only for a future date. A past date leaves the label
                ' blank.
                If SecretLastDate > Now Then
                    FrmMainWin99.label1(54).Text = "License Expires on: " & VB6.Format(SecretLastDate, "mmm-dd-yyyy")
                Else
                    FrmMainWin99.label1(54).Text = ""
                End If
            Else
                FrmMainWin99.label1(54).Text = ""
            End If
        End If

        'make the changes in the Registry so the program starts faster next time
        writeLogItem("Running DetermineLastUpdate", False)
        DetermineLastUpdate(False, [FrmMainWin99], False)

        '''''' which multi vts to use to find the pet line and id *bs file
        writeLogItem("Display book is being attached", False)

        FrmMainWin99.DisplayF1Book.Attach(F1Book1.Title)

        writeLogItem("Beginning to search for latest *BS file", False)
        get_latest_VTS()
        SetControlVisibility()

        FrmMainWin99.SSTab1.SelectedIndex = 0

        setToolTipTextFRMMAINWIN()

        System.Windows.Forms.Application.DoEvents()

        dExpires = Today
        ' This is a warning only. After OK and the help display, startup continues normally.
        If dExpires > sPrintOverdate Then
            siInstallChk = "This version of the program is out of date." + vbCr + vbCr
            siInstallChk = siInstallChk & "A program UPDATE is needed." & vbCr
            siInstallChk = siInstallChk & "Click OK to continue" & vbCr
            iRetry = MsgBox(siInstallChk, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "WARNING - Outdated Version")
            ShowVersionWarningHelp()
        End If


        'allow form to be visible if not evaluation version
        'write to the FrmMainWin99.f1bookMO sOVERVersion the version and days
        'view form
        Err.Clear()

        writeLogItem("before load form error: " & Err.Number & " - " & Err.Description, False)
        FrmMainWin99.Show()
        writeLogItem("after load form error: " & Err.Number & " - " & Err.Description, False)
        ' The main window stays disabled from here until the last line of Main, so it takes no
        ' input while the case file loads.
        FrmMainWin99.Enabled = False


        writeLogItem("Showing main form", False)
        FrmMainWin99.SSTab1.SelectedIndex = 0

        System.Windows.Forms.Application.DoEvents()

        writeLogItem("Showing main form", False)
        FrmMainWin99.Show()
        FrmMainWin99.SSTab1.SelectedIndex = 0

        System.Windows.Forms.Application.DoEvents()

        updateDefaultFile() 'force default file if need be

        ' if no child care costs then need to disable some buttons
        If bApplicationLoaded Then
            ' The click tags are set only while the command-line file opens. The default-file
            ' branch never sets them.
            Call SetClickTags(True)
            System.Windows.Forms.Application.DoEvents()
            Call CSC_Utilities.openfile(sCommandLine, 0)
            SetCSTCaseNumVisibility()
            UpdateTotalChildCareCostLabels()
            Call SetClickTags(False)
        Else
            'When the utility is just opening the MAIN form
            'open the defalut file
            sCommandLine = GetSetting(acSetInfo, "Preferences", "Def_file_locs", "C:\program files\alvotra\support\")
            ' No separator is added here, so the Def_file_locs value must end with a backslash.
            ' With the default folder, the name becomes "Default.MO8".
            sCommandLine = sCommandLine & "Default." & gsVersion & "8"
            'open the defalut file
            Call CSC_Utilities.openfile(sCommandLine, 0)  ' show the default file 124
            writeLogItem("Finished Opening Default File", False)
            SetCSTCaseNumVisibility()
            UpdateTotalChildCareCostLabels()
            writeLogItem("Finished with UpdateTotalChildCareCostLabels", False)
        End If

        System.Windows.Forms.Application.DoEvents()

        writeLogItem("Updated GIF - Setting ssTab1 to 0", False)
        FrmMainWin99.SSTab1.SelectedIndex = 0

        writeLogItem("Refreshing all display-only fields", False)
        RefreshAllfieldsFromF1Book()
        gRepaintOff = False

        'this sets the destination that the Help button will point to.  The actual info
        'is setting in the MOAPP name at install time only, not changed by the user

        ' help source path setting
        'default value if the Key does not exist in the registry 
        sLoadInfo = GetBSSetting(acSetInfo, "Preferences", "HELP_File_Loc", "C:\program files\alvotra\" & acSetInfo & "\")
        ' Either slash style counts as a trailing separator. For example, "C:\help" becomes
        ' "C:\help\" before the file name is added.
        If Right(sLoadInfo, 1) <> "/" And Right(sLoadInfo, 1) <> "\" Then
            sLoadInfo = sLoadInfo & "\"
        End If

        ' The help file name is the version string followed by "w.chm".
        FrmMainWin99.HelpProvider1.HelpNamespace = sLoadInfo & acSetInfo & "w.chm"

        'sets up defult printing

        writeLogItem("Setting the Mo Print default settings", False)

        MOsetdefPrintSettings()
        'Sets the disaplay file tabs to page 1

        FrmMainWin99.SSTab1.SelectedIndex = 0
        SetTab()


        System.Windows.Forms.Application.DoEvents()

        writeLogItem("BuildNumber: " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision, False)
        ' CtlText reads the current selection, so the ENGVERSION named cell must be selected
        ' first.
        FrmMainWin99.F1BookMO.Selection = FrmMainWin99.F1BookMO.DefinedName("ENGVERSION")

        EvalengVersion = FrmMainWin99.F1BookMO.CtlText
        writeLogItem("EngineVersion: " & EvalengVersion, False)
        giAppTab = 1

        ' show Eval version form if needed
        If gsInstallType = "EVALUATION" Then
            ' For evaluation copies, the firm name is overwritten and the address and phone fields
            ' are blanked after the evaluation form closes. The first-time dialog is never shown
            ' to evaluation copies.
            VB6.ShowForm(frmEvaluation, 1, FrmMainWin99)
            Call ResetFieldInF1Book("FIRM", "Prepared with an unlicensed copy of the Alvotra Calculator.", False)
            Call ResetFieldInF1Book("STREET", " ", False)
            Call ResetFieldInF1Book("ADDRESS2", " ", False)
            Call ResetFieldInF1Book("CITY", " ", False)
            Call ResetFieldInF1Book("PHONE", " ", False)
        Else
            If bShowFirstTimeDialog Then
                frmFirstTime.ShowDialog()
            End If
        End If

        '''''''''''''''''''' TRANSFER LICENSE MOVING PART
        If gsInstallType = "TIMEBASED" Then
            ' Time-based licences cannot be transferred, so the menu item is hidden.
            FrmMainWin99.mnuTransferLicense.Visible = False
        End If

        'Checks to see if there is a default printer.
        'If there is not a default printer, this function saves the registry and exits.
        SaveDefaultPrinterInRegistry(acSetInfo)

        SetGlobalAutoSaveVars(acSetInfo)


        'Assume that after search (and FOUND something) then always saving in tempsave only inputs used to calculate results
        'when ever user does a save then full save 
        '--------------------------------------------------------------------
        ' Set the focus for the Wizard
        '--------------------------------------------------------------------
        Cursor.Current = Cursors.Default

        Call FrmMainWin99.PETITIONER.Focus()
        ' The Enter handler is called directly with a Nothing sender, so that handler must not
        ' rely on its sender.
        Call FrmMainWin99.PETITIONER_Enter(Nothing, New System.EventArgs())

        System.Windows.Forms.Application.DoEvents()

        writeLogItem("Program Main Complete", False)

        ' This is reset after every startup write, including the evaluation field resets, so the
        ' freshly loaded book does not count as modified.
        F1Book1.Modified = False

        FrmMainWin99.Enabled = True

        System.Windows.Forms.Application.Run(FrmMainWin99)
    End Sub

    ''' <summary>
    ''' This waits iNumber seconds while keeping the UI responsive, and shows the remaining seconds
    ''' on the splash label. Timer counts seconds since midnight.
    ''' </summary>
    Public Sub TimeCountDown(ByRef iNumber As Object)
        Dim xtime As Object
        frmSplash.label1.Text = CStr(iNumber)
        xtime = DateAndTime.Timer
        Do While DateAndTime.Timer < xtime + iNumber
            'Now the time is count down
            System.Windows.Forms.Application.DoEvents()
            ' Past midnight the seconds start again from 0, so the start moves back a day.
            If DateAndTime.Timer < xtime Then xtime = xtime - 86400
            ' For example, with iNumber 3 and xtime 100.0, at Timer 101.2 the remainder is 1.8 and
            ' the label shows 2.
            frmSplash.label1.Text = CStr(CShort(iNumber + xtime - DateAndTime.Timer))
        Loop
    End Sub

End Module
