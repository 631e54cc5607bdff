Option Compare Text
Option Strict Off
Option Explicit On

''' <summary>
''' The worksheets tab (page views, zoom, the obligation line) and printing: printing a page
''' with its worksheet's header and footer, the printer used for printing and the default
''' print set kept in the settings.
''' </summary>
Partial Module CSC_Utilities

    ' The settings of this file, under Get_sVersion(), section "Preferences".
    ' The printer chosen in Printer Setup for printing; "" prints on the device's default.
    Public Const PREF_PRINTER_FOR_PRINTING As String = "PrinterForPrinting"
    ' The device's default printer, remembered while the printer for printing stands in for it.
    Public Const PREF_SAVED_DEFAULT_PRINTER As String = "SavedDefaultPrinter"
    ' The default print set (Print > Default Set), "True" or "False" each: pages one and two,
    ' the tax adjustment detail, the client data (criteria) page and the cover page.
    ' getOtherMOPrefs reads the same keys but the criteria one.
    Public Const PREF_PRINT_WORKSHEET As String = "printwks"
    Public Const PREF_PRINT_TAX_DETAIL As String = "printdetails"
    Public Const PREF_PRINT_CRITERIA As String = "printcriteria"
    Public Const PREF_PRINT_COVER As String = "printcover"
    ' The zoom of the worksheets tab, in percent.
    Public Const PREF_DISPLAY_VIEW_SCALE As String = "DisplayViewScale"

    ' Zoom: the worksheets tab changes its scale by ZOOM_STEP percent between these bounds.
    Public Const ZOOM_MIN As Short = 40
    Public Const ZOOM_MAX As Short = 200
    Public Const ZOOM_STEP As Short = 10
    Public Const ZOOM_DEFAULT As Short = 100

    Private Const PREFS_SECTION As String = "Preferences"

#Region "Page views"

    ''' <summary>
    ''' The rows and columns of a reference such as "$A$1:$D$105", "B7" or "Sheet!$A$1:$D$40".
    ''' </summary>
    Private Function PrtRangeBounds(ByVal sRef As String, ByRef lRow1 As Integer, ByRef lCol1 As Integer, ByRef lRow2 As Integer, ByRef lCol2 As Integer) As Boolean
        Dim asEnds() As String
        Dim iBang As Integer
        iBang = InStrRev(sRef, "!")
        If iBang > 0 Then sRef = Mid(sRef, iBang + 1)
        asEnds = Split(Replace(Trim(sRef), "$", ""), ":")
        If UBound(asEnds) > 1 Then Return False
        If Not PrtCellPosition(asEnds(0), lRow1, lCol1) Then Return False
        If Not PrtCellPosition(asEnds(UBound(asEnds)), lRow2, lCol2) Then Return False
        If lRow2 < lRow1 Then
            Dim lSwap As Integer = lRow1 : lRow1 = lRow2 : lRow2 = lSwap
        End If
        If lCol2 < lCol1 Then
            Dim lSwap As Integer = lCol1 : lCol1 = lCol2 : lCol2 = lSwap
        End If
        Return True
    End Function

    ''' <summary>
    ''' "D105" gives row 105, column 4.
    ''' </summary>
    Private Function PrtCellPosition(ByVal sCell As String, ByRef lRow As Integer, ByRef lCol As Integer) As Boolean
        Dim i As Integer
        Dim sChar As String
        sCell = UCase(Trim(sCell))
        lCol = 0
        i = 1
        Do While i <= Len(sCell)
            sChar = Mid(sCell, i, 1)
            If sChar < "A" Or sChar > "Z" Then Exit Do
            lCol = lCol * 26 + (Asc(sChar) - Asc("A") + 1)
            i = i + 1
        Loop
        If lCol = 0 Or i > Len(sCell) Then Return False
        If Not IsNumeric(Mid(sCell, i)) Then Return False
        lRow = CInt(Mid(sCell, i))
        Return lRow >= 1
    End Function

    Private Function PrtText(ByVal vValue As Object) As String
        If vValue Is Nothing OrElse IsDBNull(vValue) Then
            PrtText = ""
        Else
            PrtText = CStr(vValue)
        End If
    End Function

    ''' <summary>
    ''' Shows the range of the defined name sPageName, and only that, in the worksheets tab's
    ''' display, at the kept zoom, with the active cell at its top left.
    ''' </summary>
    Public Sub SetPageviewGeneric(ByVal sPageName As String)
        Dim sRef As String
        Dim lRow1, lCol1, lRow2, lCol2 As Integer
        On Error GoTo ErrorHandler

        With FrmMainWin99.DisplayF1Book
            sRef = .DefinedName(sPageName)
            If Not PrtRangeBounds(sRef, lRow1, lCol1, lRow2, lCol2) Then
                writeLogItem("SetPageviewGeneric " & sPageName & " - not a range: " & sRef, False)
                Exit Sub
            End If
            .Repaint = False
            ' Selecting the range brings its sheet to the front.
            .Selection = sRef
            .MinRow = lRow1
            .MaxRow = lRow2
            .MinCol = lCol1
            .MaxCol = lCol2
            If IsNumeric(.Tag) Then .ViewScale = ZoomBounded(CInt(.Tag))
            .SetActiveCell(lRow1, lCol1)
            .ShowActiveCell()
            .Repaint = True
        End With
        Exit Sub

ErrorHandler:
        writeLogItem("SetPageviewGeneric " & sPageName & " - " & Err.Description, False)
        FrmMainWin99.DisplayF1Book.Repaint = True
    End Sub

    ''' <summary>
    ''' The tax adjustment view: the shared custody page for split custody, else the one page.
    ''' </summary>
    Public Sub Set_TaxAdj_view()
        If PrtText(GetSpecificField("CUSTODIAL")) = "S" Then
            SetPageviewGeneric("VIEWTAXADJUSTSHARED")
        Else
            SetPageviewGeneric("VIEWTAXADJUST")
        End If
    End Sub

    ''' <summary>
    ''' Toolbar button 7: the worksheets tab with the worksheet (the dad's for split custody),
    ''' scrolled to the support obligation line, the row of the cell OBLIGATION. When that row is
    ''' not on the page, the page is shown from its top.
    ''' </summary>
    Public Sub setViewObligation(ByVal index As Short)
        Dim sPageName As String
        Dim iView As Short
        Dim lRow1, lCol1, lRow2, lCol2 As Integer
        Dim lObRow, lObCol, lDummyRow, lDummyCol As Integer
        On Error GoTo ErrorHandler

        If PrtText(GetSpecificField("CUSTODIAL")) = "S" Then
            sPageName = "VIEWDADPAGE1"
            iView = 1
        Else
            sPageName = "VIEWPAGE1"
            iView = 0
        End If

        With FrmMainWin99
            If .SSTab1.SelectedIndex <> 4 Then .SSTab1.SelectedIndex = 4
            ' Checking the view shows its page; an already checked view raises no event, so the
            ' page is shown here as well.
            .oViewName(iView).Checked = True
            SetPageviewGeneric(sPageName)

            If Not PrtRangeBounds(.DisplayF1Book.DefinedName(sPageName), lRow1, lCol1, lRow2, lCol2) Then Exit Sub
            If Not PrtRangeBounds(.DisplayF1Book.DefinedName("OBLIGATION"), lObRow, lObCol, lDummyRow, lDummyCol) Then Exit Sub
            If lObRow >= lRow1 And lObRow <= lRow2 Then
                .DisplayF1Book.SetActiveCell(lObRow, lCol1)
                .DisplayF1Book.ShowActiveCell()
            End If
            .DisplayF1Book.Focus()
        End With
        Exit Sub

ErrorHandler:
        writeLogItem("setViewObligation - " & Err.Description, False)
    End Sub

#End Region

#Region "Zoom"

    Private Function ZoomBounded(ByVal lScale As Integer) As Short
        If lScale < ZOOM_MIN Then lScale = ZOOM_MIN
        If lScale > ZOOM_MAX Then lScale = ZOOM_MAX
        ZoomBounded = CShort(lScale)
    End Function

    ''' <summary>
    ''' Sets the display's zoom, bounded, and keeps it. Returns False at a bound.
    ''' </summary>
    Private Function ZoomDisplayF1Book(ByVal lStep As Integer) As Boolean
        Dim iOld, iNew As Short
        With FrmMainWin99.DisplayF1Book
            iOld = .ViewScale
            iNew = ZoomBounded(iOld + lStep)
            If iNew = iOld Then Return False
            .ViewScale = iNew
            .ShowActiveCell()
        End With
        SetMODisplayViewScaleTag(iNew)
        Return True
    End Function

    ''' <summary>
    ''' Zoom in by ZOOM_STEP percent, up to ZOOM_MAX.
    ''' </summary>
    Public Sub PlusMagnifyDisplayF1Book()
        ZoomDisplayF1Book(ZOOM_STEP)
    End Sub

    ''' <summary>
    ''' Zoom out by ZOOM_STEP percent, down to ZOOM_MIN.
    ''' </summary>
    Public Sub MinusMagnifyDisplayF1Book()
        ZoomDisplayF1Book(-ZOOM_STEP)
    End Sub

    ''' <summary>
    ''' Keeps the display's zoom in its Tag and in the settings, from which MOsetdefPrintSettings
    ''' restores it at start.
    ''' </summary>
    Public Sub SetMODisplayViewScaleTag(ByVal viewScale As Short)
        viewScale = ZoomBounded(viewScale)
        FrmMainWin99.DisplayF1Book.Tag = CStr(viewScale)
        SaveSetting(Get_sVersion(), PREFS_SECTION, PREF_DISPLAY_VIEW_SCALE, CStr(viewScale))
    End Sub

#End Region

#Region "Printing"

    ''' <summary>
    ''' Prints the range of the defined name sPageName as one job, headed and footed with the
    ''' texts of its worksheet: iWho 0 the worksheet's (HEADERTEXT, FOOTERTEXT), and in a split
    ''' custody case 1 the dad's (HEADERTEXTDK, FOOTERTEXTDK), 2 the mom's (HEADERTEXTMK, FOOTERTEXTMK).
    ''' </summary>
    Public Sub PrintVTSPage(ByVal sPageName As String, ByVal iWho As Short)
        Dim sHeaderName, sFooterName As String
        Dim sHeader, sFooter As String
        Dim sOldHeader As String = F1Book1.PrintHeader
        Dim sOldFooter As String = F1Book1.PrintFooter
        On Error GoTo ErrorHandler

        If PrtText(GetSpecificField("CUSTODIAL")) <> "S" Then iWho = 0
        Select Case iWho
            Case 1
                sHeaderName = "HEADERTEXTDK"
                sFooterName = "FOOTERTEXTDK"
            Case 2
                sHeaderName = "HEADERTEXTMK"
                sFooterName = "FOOTERTEXTMK"
            Case Else
                sHeaderName = "HEADERTEXT"
                sFooterName = "FOOTERTEXT"
        End Select
        sHeader = PrtText(GetSpecificField(sHeaderName))
        sFooter = PrtText(GetSpecificField(sFooterName))

        writeLogItem("Printing " & sPageName & " on " & MOPrinter.PrinterDevice.DefaultPrinter, False)
        F1Book1.PrintHeader = sHeader
        F1Book1.PrintFooter = sFooter
        F1Book1.PrintArea = F1Book1.DefinedName(sPageName)
        F1Book1.FilePrint(False)
        ' The other print items print without this worksheet's header and footer.
        F1Book1.PrintHeader = sOldHeader
        F1Book1.PrintFooter = sOldFooter
        Exit Sub

ErrorHandler:
        writeLogItem("PrintVTSPage " & sPageName & " - " & Err.Description, False)
        F1Book1.PrintHeader = sOldHeader
        F1Book1.PrintFooter = sOldFooter
    End Sub

    ''' <summary>
    ''' Before a print job: remembers the device's default printer in the settings and makes
    ''' sPrinter, or when it is "" the printer chosen in Printer Setup, the default for the job.
    ''' With no printer chosen the default stays as it is. SetDefaultPrinterFromRegistry puts the
    ''' remembered one back.
    ''' </summary>
    Public Sub SetTempDefPrinter(ByVal sVer As String, ByVal sPrinter As String)
        Dim sPresent, sRemembered As String
        On Error GoTo ErrorHandler

        If sPrinter = "" Then sPrinter = GetSetting(sVer, PREFS_SECTION, PREF_PRINTER_FOR_PRINTING, "")
        sPresent = MOPrinter.PrinterDevice.DefaultPrinter
        sRemembered = GetSetting(sVer, PREFS_SECTION, PREF_SAVED_DEFAULT_PRINTER, "")
        ' A job that was not followed by a restore leaves the printer for printing as the default;
        ' the default remembered before it is kept then.
        If Not (sPresent = sPrinter And sRemembered <> "") Then
            SaveSetting(sVer, PREFS_SECTION, PREF_SAVED_DEFAULT_PRINTER, sPresent)
        End If
        If sPrinter <> "" And sPrinter <> sPresent Then
            MOPrinter.PrinterDevice.DefaultPrinter = sPrinter
        End If
        Exit Sub

ErrorHandler:
        ' A kept printer that is no longer installed: the job goes to the default printer.
        writeLogItem("SetTempDefPrinter " & sPrinter & " - " & Err.Description, False)
    End Sub

    ''' <summary>
    ''' After a print job: makes the default printer remembered in the settings the device's
    ''' default again.
    ''' </summary>
    Public Sub SetDefaultPrinterFromRegistry(ByVal sVer As String)
        Dim sPrinter As String
        On Error GoTo ErrorHandler

        sPrinter = GetSetting(sVer, PREFS_SECTION, PREF_SAVED_DEFAULT_PRINTER, "")
        If sPrinter <> "" And sPrinter <> MOPrinter.PrinterDevice.DefaultPrinter Then
            MOPrinter.PrinterDevice.DefaultPrinter = sPrinter
        End If
        Exit Sub

ErrorHandler:
        writeLogItem("SetDefaultPrinterFromRegistry " & sPrinter & " - " & Err.Description, False)
    End Sub

    ''' <summary>
    ''' At start: records the device's default printer in the settings. With no printer, ""
    ''' is recorded and nothing else is done.
    ''' </summary>
    Public Sub SaveDefaultPrinterInRegistry(ByVal sVer As String)
        Dim sPrinter As String = ""
        On Error Resume Next
        sPrinter = MOPrinter.PrinterDevice.DefaultPrinter
        On Error GoTo 0
        SaveSetting(sVer, PREFS_SECTION, PREF_SAVED_DEFAULT_PRINTER, sPrinter)
        If sPrinter = "" Then
            writeLogItem("No default printer", False)
            Exit Sub
        End If
        writeLogItem("Default printer: " & sPrinter, False)
    End Sub

    ''' <summary>
    ''' The print settings at start: the default print set (pages one and two, not the tax
    ''' detail, not the cover page) where the settings hold none, one page at full scale, no
    ''' header or footer outside the worksheets, and the kept zoom of the worksheets tab.
    ''' </summary>
    Public Sub MOsetdefPrintSettings()
        Dim sApp As String = Get_sVersion()
        Dim sScale As String

        If GetSetting(sApp, PREFS_SECTION, PREF_PRINT_WORKSHEET, "") = "" Then SaveSetting(sApp, PREFS_SECTION, PREF_PRINT_WORKSHEET, "True")
        If GetSetting(sApp, PREFS_SECTION, PREF_PRINT_TAX_DETAIL, "") = "" Then SaveSetting(sApp, PREFS_SECTION, PREF_PRINT_TAX_DETAIL, "False")
        If GetSetting(sApp, PREFS_SECTION, PREF_PRINT_COVER, "") = "" Then SaveSetting(sApp, PREFS_SECTION, PREF_PRINT_COVER, "False")

        F1Book1.SetPrintScale(100, True, 1, 1)
        F1Book1.PrintHeader = ""
        F1Book1.PrintFooter = ""

        sScale = GetSetting(sApp, PREFS_SECTION, PREF_DISPLAY_VIEW_SCALE, CStr(ZOOM_DEFAULT))
        If Not IsNumeric(sScale) Then sScale = CStr(ZOOM_DEFAULT)
        FrmMainWin99.DisplayF1Book.ViewScale = ZoomBounded(CInt(Val(sScale)))
        FrmMainWin99.DisplayF1Book.Tag = CStr(FrmMainWin99.DisplayF1Book.ViewScale)
    End Sub

    ''' <summary>
    ''' The default print set kept in the settings, "True" or "False" each: pages one and two,
    ''' the tax adjustment detail, the criteria page, the cover page.
    ''' </summary>
    Public Sub get_Print_Prefs(ByRef sDefPrint1and2 As String, ByRef sDefprintTax As String, ByRef sDefPrintCriteria As String, ByRef sDefPrintCover As String)
        Dim sApp As String = Get_sVersion()
        sDefPrint1and2 = IIf(GetSetting(sApp, PREFS_SECTION, PREF_PRINT_WORKSHEET, "True") = "True", "True", "False")
        sDefprintTax = IIf(GetSetting(sApp, PREFS_SECTION, PREF_PRINT_TAX_DETAIL, "False") = "True", "True", "False")
        sDefPrintCriteria = IIf(GetSetting(sApp, PREFS_SECTION, PREF_PRINT_CRITERIA, "False") = "True", "True", "False")
        sDefPrintCover = IIf(GetSetting(sApp, PREFS_SECTION, PREF_PRINT_COVER, "False") = "True", "True", "False")
    End Sub

    ''' <summary>
    ''' Writes a page header or footer text into the cell of its defined name (HEADERTEXT…,
    ''' FOOTERTEXT…), where it is kept with the case.
    ''' </summary>
    Public Sub SetValInDefName(ByVal sName As String, ByVal sText As String)
        ResetFieldInF1Book(sName, sText, False)
    End Sub

#End Region

End Module
