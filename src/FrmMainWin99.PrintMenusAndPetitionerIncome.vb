' Handles the main form's File, Print and Help menu commands and the entry controls named MOM… and
' DADAGI. The save and new-file commands read the registry value FILELIST\Currentfile to choose
' the flag passed to savefile. They clear F1Book1.Modified only when gbSaveCancelled is not set
' after the save. The print commands follow one sequence: switch to a temporary printer with
' SetTempDefPrinter, point the F1Book1 print area at one or more defined names, fix the scale to
' one page across and one down, print, then restore the printer stored in the registry. Each
' amount control writes its value into the book through ResetFieldInF1Book both when Enter is
' pressed and when focus leaves, and three of them then refresh Label25(13) from
' LowIncomeLimitsApply.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VCF150

Partial Friend Class FrmMainWin99
	Inherits System.Windows.Forms.Form

    Public Sub mnuFileSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSave.Click
        Dim sSavedVerName As String = Get_sVersion()
        Dim sCurrentFileName As Object, Sversionname As String
        Dim newfile As Boolean

        Sversionname = Get_sFullVersionName("")


        ' The flag passed to savefile comes from the FILELIST\Currentfile registry value for this
        ' version. An empty or missing value, which GetSetting returns as the default "", gives
        ' False, and any stored name gives True.
        sCurrentFileName = GetSetting(sSavedVerName, "FILELIST", "Currentfile", "")
        If sCurrentFileName = "" Then
            newfile = False
        Else
            newfile = True
        End If

        Call savefile(newfile, 0)

        ' Clearing Modified here stops mnuNewFile from offering to save the same changes again.
        ' A cancelled save (gbSaveCancelled) leaves the changes marked.
        If Not gbSaveCancelled Then F1Book1.Modified = False
    End Sub

    Public Sub mnuFilePrintPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFilePrintPreview.Click
        ' Any error jumps to the label at the end, where nothing is done. A failure in reading the
        ' view name, setting the scale or opening the preview therefore ends the method with no
        ' message.
        On Error GoTo cmdViewKeyPreview_Err
        Dim CurView As String

        'UPGRADE_WARNING: Couldn't resolve default property of object CurView. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        CurView = F1Book1.DefinedName("ViewPage1")
        ' The print area is set to the ViewPage1 range before the scale is set, so the preview
        ' shows only that range.
        F1Book1.PrintArea = CurView

        Dim dblScale As Double
        Dim iVPages As Short
        Dim iHPages As Short
        Dim fFitToPage As Boolean

        iVPages = 1
        iHPages = 1
        fFitToPage = True
        ' 4 * 100 = 400 is passed as the scale, with fit to page on for one page down and one
        ' page across.
        dblScale = 4 * 100
        Call F1Book1.SetPrintScale(dblScale, fFitToPage, iVPages, iHPages)
        F1Book1.FilePrintPreview()

cmdViewKeyPreview_Err:
    End Sub

    Public Sub mnuHelpAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Click
        ' GetIndex gives the position of the clicked item in the mnuHelpAbout control array. Index
        ' 1 opens frmAbout without waiting. Index 0 opens a new frmEvaluation modally after
        ' replacing its greeting text. Any other index does nothing.
        Select Case mnuHelpAbout.GetIndex(eventSender)
            Case 1
                frmAbout.Show()
            Case 0
                Dim thisForm As New frmEvaluation

                thisForm.lblGreeting.Text = "Contact information:"
                thisForm.ShowDialog()
        End Select
    End Sub

    Public Sub mnuHelpTopics_Click(eventSender As Object, eventArgs As EventArgs) Handles mnuHelpTopics.Click
        ' The help index is taken from whatever file HelpProvider1's HelpNamespace names, with
        ' this form as the parent window.
        Help.ShowHelpIndex(Me, HelpProvider1.HelpNamespace)
    End Sub

    Public Sub mnuNewFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewFile.Click
        Dim sSavedVerName As String = Get_sVersion()
        Dim sFilesFolder, msVerName As String
        Dim newfile As Boolean
        msVerName = Get_sFullVersionName("")
        ' The files folder comes from the Preferences\Def_file_locs setting, with a fixed fallback
        ' folder when none is stored. It is created if missing because the default case file is
        ' opened from this folder further down.
        sFilesFolder = GetSetting(sSavedVerName, "Preferences", "Def_file_locs", "C:\Alvotra\support\")
        If Not System.IO.Directory.Exists(sFilesFolder) Then
            My.Computer.FileSystem.CreateDirectory(sFilesFolder)
        End If

        If F1Book1.Modified Then
            ' Only the Yes, Cancel and No results are handled. Any other result falls through to
            ' loading the default file without saving, just as No does.
            Select Case MsgBox("Do you want to save your changes?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore, msVerName & "-File Modified")
                Case MsgBoxResult.Yes

                    Dim sCurrentFilename As String
                    ' The same rule as mnuFileSave applies: an empty Currentfile value gives False
                    ' and a stored name gives True.
                    sCurrentFilename = GetSetting(sSavedVerName, "FILELIST", "Currentfile", "")
                    If sCurrentFilename = "" Then
                        newfile = False
                    Else
                        newfile = True
                    End If

                    Call savefile(newfile, 0)

                    ' When gbSaveCancelled is True the method leaves before clearing Modified and before
                    ' loading the default file, so the current case stays open and still counts as
                    ' changed.
                    If gbSaveCancelled = True Then Exit Sub

                    F1Book1.Modified = False

                Case MsgBoxResult.Cancel ' Cancel
                    Exit Sub
                Case MsgBoxResult.No ' Don't save
            End Select
        End If

        ' The wait cursor stays up through the open and all the refresh calls, and is put back
        ' only after Modified has been cleared.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim sDefaultFile As String
        ' The default file name is the folder, "default.", gsVersion and the character 8 joined
        ' directly. For example, a folder "D:\cases\" with gsVersion "X" gives
        ' D:\cases\default.X8.
        sDefaultFile = sFilesFolder & "default." & gsVersion & "8"
        Call openfile(sDefaultFile, 0)
        ' The visibility, child care label, children and field refresh calls are made only after
        ' openfile returns, so they act on the case just opened.
        Call SetCSTCaseNumVisibility()
        Call UpdateTotalChildCareCostLabels()
        Call UpDateChildrenNotOnWS()

        Call RefreshAllfieldsFromF1Book()

        ' Modified is cleared after the refresh calls, so the freshly loaded default counts as
        ' unchanged. A later New File then does not ask to save it.
        F1Book1.Modified = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Public Sub mnuPageSetupDlg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPageSetupDlg.Click
        Dim vModal As Object

        ' frmPageSetup is shown through the VB6 compatibility helper with this form as its owner.
        ' vModal is passed without being assigned here.
        Microsoft.VisualBasic.Compatibility.VB6.Support.ShowForm(frmPageSetup, vModal, Me)
    End Sub

    Public Sub mnuPreferences_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPreferences.Click
        ' The preferences dialog is modal over this form, so this handler does not return until
        ' the dialog is closed.
        frmOptions.ShowDialog(Me)
    End Sub

    Public Sub mnuPrinterSetup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrinterSetup.Click
        ' Printer setup opens without blocking, and this handler returns at once.
        frmPRINTERSETUP.Show()
    End Sub

    Public Sub mnuprintTax_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuprintTax.Click
        ' Errors jump to the label at the end. The printer stored in the registry is therefore put
        ' back after a failed print as well as after a normal one.
        On Error GoTo cmdVTSPrint_Err

        Dim sVer As String
        sVer = Get_sVersion()
        ' The temporary printer is selected before any print area is set.
        ' SetDefaultPrinterFromRegistry at the end restores the registry printer for the same
        ' version string.
        Call SetTempDefPrinter(sVer, "")

        ' The tax page is printed from the PageTax range, with the same one-by-one fit-to-page
        ' scale used for the preview.
        F1Book1.PrintArea = F1Book1.DefinedName("PageTax")

        Dim dblScale As Double
        Dim iVPages As Short
        Dim iHPages As Short
        Dim fFitToPage As Boolean

        iVPages = 1
        iHPages = 1
        fFitToPage = True
        dblScale = 4 * 100
        Call F1Book1.SetPrintScale(dblScale, fFitToPage, iVPages, iHPages)

        F1Book1.FilePrint(False)

cmdVTSPrint_Err:
        sVer = Get_sVersion()
        Call SetDefaultPrinterFromRegistry(sVer)
    End Sub

    Public Sub mnuPrintThisPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrintThisPage.Click
        Dim sVer As String
        sVer = Get_sVersion()
        Call SetTempDefPrinter(sVer, "")

        'UPGRADE_WARNING: Couldn't resolve default property of object GetSpecificField(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If GetSpecificField("CUSTODIAL") = "S" Then
            ' The mother's view (option 2) prints her page with code 2. Any other choice prints
            ' the father's page with code 1.
            If oViewName(2).Checked = True Then
                Call PrintVTSPage("PRINTMOMPAGE1", 2)
            Else
                Call PrintVTSPage("PRINTDADPAGE1", 1)
            End If

        Else
            Call PrintVTSPage("PRINTPAGE1", 0)
        End If

        sVer = Get_sVersion()
        Call SetDefaultPrinterFromRegistry(sVer)

    End Sub

    Public Sub mnuPrtCoverPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrtCoverPage.Click
        Dim sVer As String
        sVer = Get_sVersion()
        Call SetTempDefPrinter(sVer, "")

        ' Unlike the other print handlers, the cover page sets Selection to the PageCover range
        ' and copies it into the print area. The sheet's selection is still on that range after
        ' printing.
        F1Book1.Selection = F1Book1.DefinedName("PageCover")
        'UPGRADE_WARNING: Define a constant for row value 0 for the method call SetPrintAreaFromSelection of the child F1Book. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
        F1Book1.SetPrintAreaFromSelection()

        Dim dblScale As Double
        Dim iVPages As Short
        Dim iHPages As Short
        Dim fFitToPage As Boolean

        iVPages = 1
        iHPages = 1
        fFitToPage = True
        dblScale = 4 * 100
        Call F1Book1.SetPrintScale(dblScale, fFitToPage, iVPages, iHPages)
        ' DoEvents lets pending window messages run between setting up the area and scale and
        ' starting the print job.
        System.Windows.Forms.Application.DoEvents()
        F1Book1.FilePrint(False)

        sVer = Get_sVersion()
        Call SetDefaultPrinterFromRegistry(sVer)
    End Sub

    Public Sub mnuPrtDefSet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrtDefSet.Click
        ' get_Print_Prefs fills these four strings. Each is compared with the literal "True", so
        ' any other text, including an empty string, leaves its page out.
        Dim sDefPrint1and2, sDefprintTax, sDefPrintCriteria, sDefPrintCover As String
        Dim asPages As String


        ' Errors from the preference read, the scale or the print all jump to the label that
        ' restores the registry printer.
        On Error GoTo cmdPrintByDefault_Err

        Dim sVer As String
        sVer = Get_sVersion()
        Call SetTempDefPrinter(sVer, "")

        Call get_Print_Prefs(sDefPrint1and2, sDefprintTax, sDefPrintCriteria, sDefPrintCover)

        Dim dblScale As Double
        Dim iVPages As Short
        Dim iHPages As Short
        Dim fFitToPage As Boolean

        iVPages = 1
        iHPages = 1
        fFitToPage = True
        dblScale = 4 * 100
        Call F1Book1.SetPrintScale(dblScale, fFitToPage, iVPages, iHPages)

        ' asPages collects the chosen ranges as one comma-separated list, always in the order
        ' pages one and two, tax, criteria, cover. A comma is added only when the list already
        ' holds something. For example, with only the tax and cover preferences set to "True", the
        ' list is the PageTax range, a comma, then the PageCover range.
        asPages = ""
        If sDefPrint1and2 = "True" Then
            asPages = F1Book1.DefinedName("PageOne") & "," & F1Book1.DefinedName("PageTwo")
        End If

        If sDefprintTax = "True" Then
            If asPages = "" Then
                asPages = F1Book1.DefinedName("PageTax")
            Else
                asPages = asPages & "," & F1Book1.DefinedName("PageTax")
            End If
        End If

        If sDefPrintCriteria = "True" Then
            If asPages = "" Then
                asPages = F1Book1.DefinedName("PageCriteria")
            Else
                asPages = asPages & "," & F1Book1.DefinedName("PageCriteria")
            End If
        End If

        If sDefPrintCover = "True" Then
            If asPages = "" Then
                asPages = F1Book1.DefinedName("PageCover")
            Else
                asPages = asPages & "," & F1Book1.DefinedName("PageCover")
            End If
        End If

        ' When no preference is "True", asPages is still empty, and that empty string is assigned
        ' as the print area before FilePrint runs.
        F1Book1.PrintArea = asPages
        F1Book1.FilePrint(False)

cmdPrintByDefault_Err:
        sVer = Get_sVersion()
        Call SetDefaultPrinterFromRegistry(sVer)
    End Sub

    Public Sub mnuPrtInput_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrtInput.Click
        On Error GoTo cmdViewkeyPrintWK_Err

        Dim sVer As String
        sVer = Get_sVersion()
        Call SetTempDefPrinter(sVer, "")

        F1Book1.PrintArea = F1Book1.DefinedName("PageCriteria")

        Dim dblScale As Double
        Dim iVPages As Short
        Dim iHPages As Short
        Dim fFitToPage As Boolean

        iVPages = 1
        iHPages = 1
        fFitToPage = True
        dblScale = 4 * 100
        Call F1Book1.SetPrintScale(dblScale, fFitToPage, iVPages, iHPages)

        F1Book1.FilePrint(False)
cmdViewkeyPrintWK_Err:
        sVer = Get_sVersion()
        Call SetDefaultPrinterFromRegistry(sVer)
    End Sub

    Public Sub mnuPrtPage1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrtPage1.Click
        On Error GoTo cmdViewkeyPrintWK_Err

        Dim sVer As String
        sVer = Get_sVersion()
        Call SetTempDefPrinter(sVer, "")

        F1Book1.PrintArea = F1Book1.DefinedName("PageOne")

        Dim dblScale As Double
        Dim iVPages As Short
        Dim iHPages As Short
        Dim fFitToPage As Boolean

        iVPages = 1
        iHPages = 1
        fFitToPage = True
        dblScale = 4 * 100
        Call F1Book1.SetPrintScale(dblScale, fFitToPage, iVPages, iHPages)

        F1Book1.FilePrint(False)
cmdViewkeyPrintWK_Err:
        sVer = Get_sVersion()
        Call SetDefaultPrinterFromRegistry(sVer)
    End Sub

    Public Sub mnuPrtPage2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrtPage2.Click
        On Error GoTo cmdViewkeyPrintWK_Err

        Dim sVer As String
        sVer = Get_sVersion()
        Call SetTempDefPrinter(sVer, "")

        F1Book1.PrintArea = F1Book1.DefinedName("PageTwo")

        Dim dblScale As Double
        Dim iVPages As Short
        Dim iHPages As Short
        Dim fFitToPage As Boolean

        iVPages = 1
        iHPages = 1
        fFitToPage = True
        dblScale = 4 * 100
        Call F1Book1.SetPrintScale(dblScale, fFitToPage, iVPages, iHPages)

        F1Book1.FilePrint(False)
cmdViewkeyPrintWK_Err:
        sVer = Get_sVersion()
        Call SetDefaultPrinterFromRegistry(sVer)
    End Sub

    Public Sub mnuPrtWorksheet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrtWorksheet.Click
        Dim Index As Short = mnuPrtWorksheet.GetIndex(eventSender)
        On Error GoTo cmdViewkeyPrintWK_Err
        Dim sVer As String
        sVer = Get_sVersion()
        Call SetTempDefPrinter(sVer, "")

        ' Index comes from the mnuPrtWorksheet control array. Indices with no matching Case print
        ' nothing, but the printer is still switched for them and back.
        Select Case Index
            ' Case 0 prints the full set. When CUSTODIAL is "S", it prints the PRINTDADPAGE1 page
            ' with code 1 and then PRINTMOMPAGE1 with code 2 as two separate jobs, after a notice
            ' that each page prints on its own. Otherwise it prints PRINTPAGE1 with code 0 on both
            ' LOWINCOMEAPPLIES branches.
            Case 0
                'UPGRADE_WARNING: Couldn't resolve default property of object GetSpecificField(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                If GetSpecificField("CUSTODIAL") = "S" Then
                    MsgBox("Note: Each page will print as an individual file." & vbCrLf & "         If you are printing to a PDF file, you will be asked for " & vbCrLf & "         the file name for EACH form.", MsgBoxStyle.Information, "Printing Information")
                    Call PrintVTSPage("PRINTDADPAGE1", 1)
                    ' DoEvents runs between the two print jobs, so messages queued by the first
                    ' job are handled before the second starts.
                    System.Windows.Forms.Application.DoEvents()
                    Call PrintVTSPage("PRINTMOMPAGE1", 2)
                Else
                    'UPGRADE_WARNING: Couldn't resolve default property of object GetSpecificField(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    If GetSpecificField("LOWINCOMEAPPLIES") = "0" Then
                        Call PrintVTSPage("PRINTPAGE1", 0)
                    Else
                        Call PrintVTSPage("PRINTPAGE1", 0)
                    End If

                End If

            Case 1
                Call PrintVTSPage("PRINTDADPAGE1", 1)
            Case 2
                Call PrintVTSPage("PRINTMOMPAGE1", 2)
            ' Cases 3 and 4 pick the split variant of their sheet when CUSTODIAL is "S". Case 3
            ' passes code 2 for both variants. Case 4 passes 2 for the divided criteria and 0 for
            ' the plain criteria.
            Case 3
                'UPGRADE_WARNING: Couldn't resolve default property of object GetSpecificField(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                If GetSpecificField("CUSTODIAL") = "S" Then
                    Call PrintVTSPage("VIEWCCTCWKSHTSplit", 2)
                Else
                    Call PrintVTSPage("VIEWCCTCWKSHT", 2)
                End If

            Case 4
                'UPGRADE_WARNING: Couldn't resolve default property of object GetSpecificField(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                If GetSpecificField("CUSTODIAL") = "S" Then
                    Call PrintVTSPage("VIEWCRITERIADIVIDED", 2)
                Else
                    Call PrintVTSPage("VIEWCRITERIA", 0)
                End If

        End Select
cmdViewkeyPrintWK_Err:
        sVer = Get_sVersion()
        Call SetDefaultPrinterFromRegistry(sVer)
    End Sub

    Public Sub mnuSaveAs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSaveAs.Click
        ' Save As always passes False, the same value mnuFileSave passes when no current file is
        ' recorded. Like mnuFileSave, it clears Modified only when the save was not cancelled.
        Call savefile(False, 0)

        If Not gbSaveCancelled Then F1Book1.Modified = False
    End Sub

    Public Sub mnuUpdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuUpdate.Click
        ' With Resume Next, a failed formatting call is skipped silently and the remaining lines
        ' still run; a failed read is reported.
        On Error Resume Next

        ' Cancelling the file dialog leaves before either book is touched.
        Dim result As DialogResult = CommonDialog1Open.ShowDialog(Me)

        If result = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        Dim reason As Short

        ' Read fills reason through its second argument. A nonzero reason is handled like a raised
        ' error in the check below.
        F1BookMO.Read(CommonDialog1Open.FileName, reason)
        ' A file that cannot be read is reported, and the rest is not done.
        If Err.Number <> 0 Or reason <> 0 Then
            MsgBox("The update file could not be read: " & CommonDialog1Open.FileName, MsgBoxStyle.Exclamation, Get_sFullVersionName(""))
            Exit Sub
        End If
        System.Windows.Forms.Application.DoEvents()
        ' After a successful read, DisplayF1Book is set to a plain protected view: no grid lines,
        ' headings, sheet tabs or edit bar.
        DisplayF1Book.ShowGridLines = False
        DisplayF1Book.ShowColHeading = False
        DisplayF1Book.ShowRowHeading = False
        DisplayF1Book.ShowTabs = F1ShowTabsConstants.F1TabsOff
        DisplayF1Book.ShowEditBar = False
        DisplayF1Book.EnableProtection = True
    End Sub

    Public Sub MOMBUSEXP_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles MOMBUSEXP.KeyPressEvent
        ' Each field writes to the book on Enter and again on Leave, so an
        ' edit is stored however the user leaves the field.
        If eventArgs.keyAscii = Keys.Return Then
            ' The third argument is True only for MOMBUSEXP and MOMSSEGROSS among the field
            ' handlers in this file. Every other field passes False.
            Call ResetFieldInF1Book(MOMBUSEXP.Name, MOMBUSEXP.TextDisplay, True)

            ' Label25(13) is recomputed from LowIncomeLimitsApply after the value is written. The
            ' same recompute follows MOMOTHINCOME and MOMSSEGROSS, but no other field here.
            Label25(13).Visible = LowIncomeLimitsApply()

        End If
    End Sub

    Public Sub MOMBUSEXP_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOMBUSEXP.Leave
        ' Leave repeats the Enter-key write and the label recompute, so the result is the same
        ' whichever way focus moves on.
        Call ResetFieldInF1Book(MOMBUSEXP.Name, MOMBUSEXP.TextDisplay, True)
        Label25(13).Visible = LowIncomeLimitsApply()

    End Sub

    Public Sub MOMAGI_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles MOMAGI.KeyPressEvent
        If eventArgs.keyAscii = Keys.Return Then
            ' MOMAGI and DADAGI only store their value. They pass False and refresh no label.
            Call ResetFieldInF1Book(MOMAGI.Name, MOMAGI.TextDisplay, False)
        End If
    End Sub

    Public Sub MOMAGI_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOMAGI.Leave
        Call ResetFieldInF1Book(MOMAGI.Name, MOMAGI.TextDisplay, False)

    End Sub

    Public Sub DADAGI_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles DADAGI.KeyPressEvent
        If eventArgs.keyAscii = Keys.Return Then
            Call ResetFieldInF1Book(DADAGI.Name, DADAGI.TextDisplay, False)
        End If
    End Sub

    Public Sub DADAGI_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DADAGI.Leave
        Call ResetFieldInF1Book(DADAGI.Name, DADAGI.TextDisplay, False)
    End Sub

    Public Sub MOMDAYCARE_GotFocus()

    End Sub

    Public Sub MOMDAYCARE_KeyPress(ByRef KeyAscii As Short)

    End Sub

    Public Sub MOMDAYCARE_LostFocus()

    End Sub

    Public Sub MOMDAYCARE_OnValidate(ByVal text_Renamed As String, ByRef Valid As Boolean)

    End Sub

    Public Sub MOMDAYCOSTS_KeyPress(ByRef KeyAscii As Short)

    End Sub

    Public Sub MOMDAYCOSTS_LostFocus()

    End Sub

    Public Sub MOMEXMEDICAL_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles MOMEXMEDICAL.KeyPressEvent
        If eventArgs.keyAscii = Keys.Return Then
            Call ResetFieldInF1Book(MOMEXMEDICAL.Name, MOMEXMEDICAL.TextDisplay, False)
        End If
    End Sub

    Public Sub MOMEXMEDICAL_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOMEXMEDICAL.Leave
        Call ResetFieldInF1Book(MOMEXMEDICAL.Name, MOMEXMEDICAL.TextDisplay, False)

    End Sub

    Public Sub MOMMEDINS_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles MOMMEDINS.KeyPressEvent
        If eventArgs.keyAscii = Keys.Return Then
            Call ResetFieldInF1Book(MOMMEDINS.Name, MOMMEDINS.TextDisplay, False)
        End If
    End Sub

    Public Sub MOMMEDINS_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOMMEDINS.Leave
        Call ResetFieldInF1Book(MOMMEDINS.Name, MOMMEDINS.TextDisplay, False)

    End Sub

    Public Sub MOMOTHCS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOMOTHCS.Enter

    End Sub

    Public Sub MOMOTHCS_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles MOMOTHCS.KeyPressEvent
        If eventArgs.keyAscii = Keys.Return Then
            ' A positive entry is made negative before it is stored. For example, typing 150 sets
            ' the field text to "-150" before ResetFieldInF1Book reads TextDisplay. Zero and
            ' negative values are left as they are, so a value already negative is never flipped
            ' back.
            If MOMOTHCS.TextDisplay > 0 Then
                MOMOTHCS.Text = CStr(MOMOTHCS.TextDisplay * -1)
            End If
            Call ResetFieldInF1Book(MOMOTHCS.Name, MOMOTHCS.TextDisplay, False)

        End If
    End Sub

    Public Sub MOMOTHCS_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOMOTHCS.Leave
        ' Leave applies the same sign rule as the Enter key, so the amount is negated whichever
        ' way the field is left.
        If MOMOTHCS.TextDisplay > 0 Then
            MOMOTHCS.Text = CStr(MOMOTHCS.TextDisplay * -1)
        End If
        Call ResetFieldInF1Book(MOMOTHCS.Name, MOMOTHCS.TextDisplay, False)

    End Sub

    Private Sub MOMOTHINCOME_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOMOTHINCOME.Enter
        ' Entering MOMOTHINCOME passes MOMWAGES, not MOMOTHINCOME itself, to checkcolors.
        Call checkcolors(MOMWAGES)

    End Sub

    Public Sub MOMOTHINCOME_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles MOMOTHINCOME.KeyPressEvent
        If eventArgs.keyAscii = Keys.Return Then
            Call ResetFieldInF1Book(MOMOTHINCOME.Name, MOMOTHINCOME.TextDisplay, False)

            ' Other income is one of the three fields that recompute Label25(13) after storing.
            Label25(13).Visible = LowIncomeLimitsApply()

        End If
    End Sub

    Public Sub MOMOTHINCOME_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOMOTHINCOME.Leave
        Call ResetFieldInF1Book(MOMOTHINCOME.Name, MOMOTHINCOME.TextDisplay, False)
        Label25(13).Visible = LowIncomeLimitsApply()
    End Sub

    Public Sub MOMSPNEEDS_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles MOMSPNEEDS.KeyPressEvent
        If eventArgs.keyAscii = Keys.Return Then
            Call ResetFieldInF1Book(MOMSPNEEDS.Name, MOMSPNEEDS.TextDisplay, False)
        End If
    End Sub

    Public Sub MOMSPNEEDS_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOMSPNEEDS.Leave
        Call ResetFieldInF1Book(MOMSPNEEDS.Name, MOMSPNEEDS.TextDisplay, False)
    End Sub

    Private Sub MOMSPNEEDSDK_KeyPressEvent(ByVal eventSender As Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles MOMSPNEEDSDK.KeyPressEvent
        If eventArgs.keyAscii = Keys.Return Then
            ' MOMSPNEEDS, MOMSPNEEDSDK and MOMSPNEEDSMK each store their own value under their own
            ' control name, with False as the third argument.
            Call ResetFieldInF1Book(MOMSPNEEDSDK.Name, MOMSPNEEDSDK.TextDisplay, False)
        End If
    End Sub

    Private Sub MOMSPNEEDSDK_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MOMSPNEEDSDK.Leave
        Call ResetFieldInF1Book(MOMSPNEEDSDK.Name, MOMSPNEEDSDK.TextDisplay, False)
    End Sub

    Private Sub MOMSPNEEDSMK_KeyPressEvent(ByVal eventSender As Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles MOMSPNEEDSMK.KeyPressEvent
        If eventArgs.keyAscii = Keys.Return Then
            Call ResetFieldInF1Book(MOMSPNEEDSMK.Name, MOMSPNEEDSMK.TextDisplay, False)
        End If
    End Sub

    Private Sub MOMSPNEEDSMK_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MOMSPNEEDSMK.Leave
        Call ResetFieldInF1Book(MOMSPNEEDSMK.Name, MOMSPNEEDSMK.TextDisplay, False)
    End Sub


    Public Sub MOMSSEGROSS_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles MOMSSEGROSS.KeyPressEvent
        If eventArgs.keyAscii = Keys.Return Then
            ' Self-employment gross passes True, like MOMBUSEXP, and then recomputes Label25(13).
            Call ResetFieldInF1Book(MOMSSEGROSS.Name, MOMSSEGROSS.TextDisplay, True)

            Label25(13).Visible = LowIncomeLimitsApply()

        End If
    End Sub

    Public Sub MOMSSEGROSS_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOMSSEGROSS.Leave
        Call ResetFieldInF1Book(MOMSSEGROSS.Name, MOMSSEGROSS.TextDisplay, True)
        Label25(13).Visible = LowIncomeLimitsApply()
    End Sub

    Private Sub MOMUSEOPTIONALAMT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOMUSEOPTIONALAMT.SelectedIndexChanged
        ' Each list position stores a one-letter code: position 0 stores "N", 1 stores "Y" and 2
        ' stores "O". Command1 is shown only for position 2. Any other SelectedIndex, such as -1
        ' when nothing is selected, stores nothing and leaves Command1 unchanged.
        If MOMUSEOPTIONALAMT.SelectedIndex = 0 Then
            Call ResetFieldInF1Book(MOMUSEOPTIONALAMT.Name, "N", False)
            Command1.Visible = False
        ElseIf MOMUSEOPTIONALAMT.SelectedIndex = 1 Then
            Call ResetFieldInF1Book(MOMUSEOPTIONALAMT.Name, "Y", False)
            Command1.Visible = False
        ElseIf MOMUSEOPTIONALAMT.SelectedIndex = 2 Then
            Call ResetFieldInF1Book(MOMUSEOPTIONALAMT.Name, "O", False)
            Command1.Visible = True
        End If

    End Sub

    Private Sub MOMUSEOPTIONALAMT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOMUSEOPTIONALAMT.Enter
        ' The list gets a highlight colour when it gains focus, and MOMUSEOPTIONALAMT_Leave sets
        ' it back to &HFFFFFF. The list therefore stands out only while it has focus.
        MOMUSEOPTIONALAMT.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
    End Sub

    Private Sub MOMUSEOPTIONALAMT_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOMUSEOPTIONALAMT.Leave
        MOMUSEOPTIONALAMT.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
    End Sub
End Class
