' Manages the six child slots on the main form, switches the form between evaluation and full
' mode, and moves preference values between the registry, the F1Book spreadsheet and the options
' form. Each slot is a set of controls: name, birthdate, custodian, APPDE and two daycare amounts.
' A slot's name control being visible is the sign that the slot is in use. Removing a child clears
' its controls and removes it from the spread, then moves each later visible child down one slot
' with movechild, and finally removes the last shifted slot from the spread. Preferences are read
' by GetPrefs and written by SvPrefs. The firm and address block is read from the registry only
' once the "SettingsInReg" flag is set, and from the F1Book otherwise.
Option Compare Text
Option Strict Off
Option Explicit On

Partial Module CSC_MO_UTILITIES

    ''' <summary>
    ''' Shows or hides all seven controls of slot 3 together, so the slot's fields never end up half
    ''' visible.
    ''' </summary>
    Sub child3visibility(ByVal bOn As Boolean)
        If bOn = True Then
            FrmMainWin99.CHILDAGE(3).Visible = True
            FrmMainWin99.CHILD3BIRTHDATE.Visible = True
            FrmMainWin99.CHILDNAME(3).Visible = True
            FrmMainWin99.CHILD3CUSTODIAN.Visible = True
            FrmMainWin99.CHILD3APPDE.Visible = True
            FrmMainWin99.CHILD3DAYCAREMOMAMT.Visible = True
            FrmMainWin99.CHILD3DAYCAREDADAMT.Visible = True
        Else
            FrmMainWin99.CHILDAGE(3).Visible = False
            FrmMainWin99.CHILD3BIRTHDATE.Visible = False
            FrmMainWin99.CHILDNAME(3).Visible = False
            FrmMainWin99.CHILD3CUSTODIAN.Visible = False
            FrmMainWin99.CHILD3APPDE.Visible = False
            FrmMainWin99.CHILD3DAYCAREMOMAMT.Visible = False
            FrmMainWin99.CHILD3DAYCAREDADAMT.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Same as child3visibility, but for the controls of slot 4.
    ''' </summary>
    Sub child4visibility(ByVal bOn As Boolean)
        If bOn = True Then
            FrmMainWin99.CHILDAGE(4).Visible = True
            FrmMainWin99.CHILD4BIRTHDATE.Visible = True
            FrmMainWin99.CHILDNAME(4).Visible = True
            FrmMainWin99.CHILD4CUSTODIAN.Visible = True
            FrmMainWin99.CHILD4APPDE.Visible = True
            FrmMainWin99.CHILD4DAYCAREMOMAMT.Visible = True
            FrmMainWin99.CHILD4DAYCAREDADAMT.Visible = True
        Else
            FrmMainWin99.CHILDAGE(4).Visible = False
            FrmMainWin99.CHILD4BIRTHDATE.Visible = False
            FrmMainWin99.CHILDNAME(4).Visible = False
            FrmMainWin99.CHILD4CUSTODIAN.Visible = False
            FrmMainWin99.CHILD4APPDE.Visible = False
            FrmMainWin99.CHILD4DAYCAREMOMAMT.Visible = False
            FrmMainWin99.CHILD4DAYCAREDADAMT.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Same as child3visibility, but for slot 5. The order of the assignments differs, but it sets
    ''' the same seven controls.
    ''' </summary>
    Sub child5visibility(ByVal bOn As Boolean)
        If bOn = True Then
            FrmMainWin99.CHILDAGE(5).Visible = True
            FrmMainWin99.CHILD5BIRTHDATE.Visible = True
            FrmMainWin99.CHILDNAME(5).Visible = True
            FrmMainWin99.CHILD5CUSTODIAN.Visible = True
            FrmMainWin99.CHILD5APPDE.Visible = True
            FrmMainWin99.CHILD5DAYCAREMOMAMT.Visible = True
            FrmMainWin99.CHILD5DAYCAREDADAMT.Visible = True
        Else
            FrmMainWin99.CHILDAGE(5).Visible = False
            FrmMainWin99.CHILD5BIRTHDATE.Visible = False
            FrmMainWin99.CHILDNAME(5).Visible = False
            FrmMainWin99.CHILD5CUSTODIAN.Visible = False
            FrmMainWin99.CHILD5DAYCAREMOMAMT.Visible = False
            FrmMainWin99.CHILD5APPDE.Visible = False
            FrmMainWin99.CHILD5DAYCAREDADAMT.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Same as child3visibility, but for slot 6.
    ''' </summary>
    Sub child6visibility(ByVal bOn As Boolean)
        If bOn = True Then
            FrmMainWin99.CHILDAGE(6).Visible = True
            FrmMainWin99.CHILD6BIRTHDATE.Visible = True
            FrmMainWin99.CHILDNAME(6).Visible = True
            FrmMainWin99.CHILD6CUSTODIAN.Visible = True
            FrmMainWin99.CHILD6DAYCAREMOMAMT.Visible = True
            FrmMainWin99.CHILD6APPDE.Visible = True
            FrmMainWin99.CHILD6DAYCAREDADAMT.Visible = True
        Else
            FrmMainWin99.CHILDAGE(6).Visible = False
            FrmMainWin99.CHILD6BIRTHDATE.Visible = False
            FrmMainWin99.CHILDNAME(6).Visible = False
            FrmMainWin99.CHILD6CUSTODIAN.Visible = False
            FrmMainWin99.CHILD6APPDE.Visible = False
            FrmMainWin99.CHILD6DAYCAREMOMAMT.Visible = False
            FrmMainWin99.CHILD6DAYCAREDADAMT.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Switches the form into evaluation mode when bSetEval is True and back to full mode when it
    ''' is False. The argument is passed ByRef but is never changed.
    ''' </summary>
    Sub SetEvaluationVersion(ByRef bSetEval As Boolean)
        Dim bEval As Boolean
        Dim b As Boolean

        ' b is always the opposite of bSetEval. For example, True leaves the file and print
        ' commands disabled, shows TBeVALUATION and hides the transfer-license menu.
        If bSetEval = True Then
            bEval = bSetEval
            b = False
        Else
            bEval = bSetEval
            b = True
        End If

        FrmMainWin99.mnuNewFile.Enabled = b
        FrmMainWin99.mnuFileOpen.Enabled = b
        FrmMainWin99.mnuFileSave.Enabled = b
        FrmMainWin99.mnuSaveAs.Enabled = b
        FrmMainWin99.mnuFilePrint.Enabled = b

        FrmMainWin99.mnuPrtWorksheet(0).Enabled = b
        FrmMainWin99.mnuPrtWorksheet(1).Enabled = b
        FrmMainWin99.mnuPrtWorksheet(2).Enabled = b
        FrmMainWin99.mnuPrinterSetup.Enabled = b
        FrmMainWin99.mnuPageSetupDlg.Enabled = b

        ' Only toolbar buttons 1–4, 6 and 8 are switched. Any other buttons keep whatever state
        ' they already have.
        FrmMainWin99.Toolbar1.Buttons.ControlDefault(1).Enabled = b
        FrmMainWin99.Toolbar1.Buttons.ControlDefault(2).Enabled = b
        FrmMainWin99.Toolbar1.Buttons.ControlDefault(3).Enabled = b
        FrmMainWin99.Toolbar1.Buttons.ControlDefault(4).Enabled = b

        FrmMainWin99.Toolbar1.Buttons.ControlDefault(6).Enabled = b
        FrmMainWin99.Toolbar1.Buttons.ControlDefault(8).Enabled = b
        FrmMainWin99.TBeVALUATION.Visible = bEval

        FrmMainWin99.mnuTransferLicense.Visible = b

    End Sub

    ''' <summary>
    ''' Counts the slots whose name text is not blank after trimming, so the result is 0 to 6, boxed
    ''' as an Object. Slots do not need to be contiguous: names in slots 1 and 3 give 2. A name made
    ''' only of spaces is not counted.
    ''' </summary>
    Function GetNumberOfChildren() As Object
        GetNumberOfChildren = 0
        If Trim(FrmMainWin99.CHILDNAME(1).Text) <> "" Then
            GetNumberOfChildren = GetNumberOfChildren + 1
        End If
        If Trim(FrmMainWin99.CHILDNAME(2).Text) <> "" Then
            GetNumberOfChildren = GetNumberOfChildren + 1
        End If
        If Trim(FrmMainWin99.CHILDNAME(3).Text) <> "" Then
            GetNumberOfChildren = GetNumberOfChildren + 1
        End If
        If Trim(FrmMainWin99.CHILDNAME(4).Text) <> "" Then
            GetNumberOfChildren = GetNumberOfChildren + 1
        End If
        If Trim(FrmMainWin99.CHILDNAME(5).Text) <> "" Then
            GetNumberOfChildren = GetNumberOfChildren + 1
        End If
        If Trim(FrmMainWin99.CHILDNAME(6).Text) <> "" Then
            GetNumberOfChildren = GetNumberOfChildren + 1
        End If
    End Function

    ''' <summary>
    ''' Fills the options form from stored preferences. On Error Resume Next means that any failing
    ''' read or assignment is skipped, and the control keeps its previous value.
    ''' </summary>
    Public Sub GetPrefs()
        On Error Resume Next


        Dim sPrintWks, sPrintDetails, sPrintCover As String
        Dim sFirm, sStAddress, sAddressLn2, sCityState, sPhone As String
        Dim sDefFileLocs, sSplash, sApply, sAuto, sOneFile As String

        ' getMOPrefs decides for itself whether the firm block comes from the registry or from the
        ' F1Book, so the values arriving here may come from either source.
        Call getprefFromReg(get_sVersion, sPrintWks, sPrintDetails, sPrintCover, sDefFileLocs, sSplash, sApply, sAuto, sOneFile)
        Call getMOPrefs(get_sVersion, sFirm, sStAddress, sAddressLn2, sCityState, sPhone)

        'get prefs from registry or F1 book


        frmOptions.Attorney.Text = F1Book1.CtlText

        'if settings are from registry, use firm name from reg, otheriwse use f1book value
        frmOptions.Attorney.Text = sFirm
        ' Attorney.Text was first set from the F1Book's current cell and then overwritten with
        ' sFirm. The value that sticks is always the one from getMOPrefs.
        frmOptions.StAddress.Text = sStAddress
        frmOptions.ADDRESS2.Text = sAddressLn2
        frmOptions.CityState.Text = sCityState
        frmOptions.PhoneNo.Text = sPhone

        'use registry from here
        frmOptions.Def_directory.Text = sDefFileLocs
        ' Option Compare Text makes this comparison case-insensitive, so "true" or "TRUE" also
        ' checks the box. Any other value, including an empty one, leaves it unchecked.
        If sSplash = "True" Then
            frmOptions.ckShowSplash(0).CheckState = System.Windows.Forms.CheckState.Checked
        Else
            frmOptions.ckShowSplash(0).CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        ' The second ckShowSplash element holds the apply-settings flag, not a splash setting.
        If sApply = "True" Then
            frmOptions.ckShowSplash(1).CheckState = System.Windows.Forms.CheckState.Checked
        Else
            frmOptions.ckShowSplash(1).CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

    End Sub
    ''' <summary>
    ''' Has an empty body, so calling it leaves every ByRef argument unchanged.
    ''' </summary>
    Public Sub getKSprefs(ByRef sVersion As String, ByRef FORWHO As Object, ByRef firm As Object, ByRef StAddress As Object, ByRef AddressLn2 As Object, ByRef CityState As Object, ByRef phone As Object, ByRef dollar As Object, ByRef MAXFEE As Object, ByRef Percent As Object, ByRef MomPrtyLbl As Object, ByRef DadPrtyLbl As Object, ByRef sATTORNEYNAME As Object, ByRef MAINTPERCENT As Object, ByRef APPLYENFORCEMENT As Object, ByRef nApplyNLTZ As Object, ByRef sEmailaddress As Object)

    End Sub

    ''' <summary>
    ''' Fills the five firm and address arguments. It reads the F1Book when the "SettingsInReg" flag
    ''' is missing or equal to "False", and reads the registry otherwise.
    ''' </summary>
    Public Sub getMOPrefs(ByRef sVersion As String, ByRef firm As String, ByRef StAddress As String, ByRef AddressLn2 As String, ByRef CityState As String, ByRef phone As String)
        'get information from the F1Book unless the settings are in the registry
        If GetSetting(sVersion, "Preferences", "SettingsInReg", "False") = "False" Then
            ' Each value is read by first selecting the named range and then reading CtlText, so
            ' this order must be kept. As a side effect, the F1Book's selection is left on the
            ' PHONE range.
            F1Book1.Selection = F1Book1.DefinedName("FIRM")
            firm = F1Book1.CtlText
            F1Book1.Selection = F1Book1.DefinedName("STREET")
            StAddress = F1Book1.CtlText
            F1Book1.Selection = F1Book1.DefinedName("ADDRESS2")
            AddressLn2 = F1Book1.CtlText
            F1Book1.Selection = F1Book1.DefinedName("CITY")
            CityState = F1Book1.CtlText
            F1Book1.Selection = F1Book1.DefinedName("PHONE")
            phone = F1Book1.CtlText

        Else
            ' Registry keys that are missing come back as empty strings, so a partly saved block
            ' yields blanks rather than F1Book values.
            firm = GetSetting(sVersion, "Preferences", "firm", "")
            StAddress = GetSetting(sVersion, "Preferences", "StAddress", "")
            AddressLn2 = GetSetting(sVersion, "Preferences", "AddressLn2", "")
            CityState = GetSetting(sVersion, "Preferences", "CityState", "")
            phone = GetSetting(sVersion, "Preferences", "phone", "")

        End If
    End Sub
    ''' <summary>
    ''' Reads the remaining preferences straight from the registry. GetSetting called without a
    ''' default returns an empty string for a missing key, so only PrintOneFile falls back to
    ''' "False".
    ''' </summary>
    Public Sub getOtherMOPrefs(ByRef sVersion As String, ByRef printwks As String, ByRef printdetails As String, ByRef printcover As String, ByRef Def_file_locs As String, ByRef ShowSplash As String, ByRef ApplySettings As String, ByRef PrintOneFile As String)
        printwks = GetSetting(sVersion, "Preferences", "printwks")
        printdetails = GetSetting(sVersion, "Preferences", "printdetails")
        printcover = GetSetting(sVersion, "Preferences", "printcover")
        Def_file_locs = GetSetting(sVersion, "Preferences", "Def_file_locs")
        ShowSplash = GetSetting(sVersion, "Preferences", "ShowSplash")
        ApplySettings = GetSetting(sVersion, "Preferences", "ApplySettings")
        PrintOneFile = GetSetting(sVersion, "Preferences", "PrintOneFile", "False")
    End Sub

    ''' <summary>
    ''' Collects the values from the options form and writes them out. The firm and address block
    ''' goes to both the F1Book and the registry, and the other flags go to the registry.
    ''' </summary>
    Public Sub SvPrefs() ' writes prefs to registry and F1book as appropriate
        Dim sPrintDetails As String
        Dim sPrintCover As String
        Dim sPrintWks As String
        Dim sDefFileLoc As String
        Dim sShowSplas As String
        Dim sApplySetting As String
        Dim sAutoFilenameP As String
        Dim sJurisTypePref As String

        'default mo info to atty, add's etc. all the info that ks seems to want to keep in the registry, not the f1book

        Dim sFirm As String
        Dim sStAddress As String
        Dim sAddressLn2 As String
        Dim sCityState As String
        Dim sPhone As String

        sFirm = frmOptions.Attorney.Text
        sStAddress = frmOptions.StAddress.Text
        sAddressLn2 = frmOptions.ADDRESS2.Text
        sCityState = frmOptions.CityState.Text
        ' A non-empty phone is stored from the control's TextDisplay rather than its Text. An
        ' empty phone is stored as "".
        If Not frmOptions.PhoneNo.Text = "" Then
            sPhone = frmOptions.PhoneNo.TextDisplay
        Else
            sPhone = ""
        End If

        sDefFileLoc = frmOptions.Def_directory.Text

        'save preferences from preferences form
        sPrintWks = ""
        sPrintDetails = ""
        sPrintCover = ""

        ' Checkbox states are turned into the strings "True" and "False". These are the same
        ' strings GetPrefs compares against when it loads them.
        If frmOptions.ckShowSplash(0).CheckState = System.Windows.Forms.CheckState.Checked Then
            sShowSplas = "True"
        Else
            sShowSplas = "False"
        End If

        If frmOptions.ckShowSplash(1).CheckState = System.Windows.Forms.CheckState.Checked Then
            sApplySetting = "True"
        Else
            sApplySetting = "False"
        End If


        ' The auto-filename preference is always saved as "False".
        sAutoFilenameP = "False"

        'save user's prefs
        SaveMOPrefToF1Book(sFirm, sStAddress, sAddressLn2, sCityState, sPhone)

        'save most to registry
        SaveMOPrefToReg(sFirm, sStAddress, sAddressLn2, sCityState, sPhone)
        Call SavePrefToReg(sPrintWks, sPrintDetails, sPrintCover, sDefFileLoc, sShowSplas, sApplySetting, sAutoFilenameP, sJurisTypePref)


    End Sub


    ''' <summary>
    ''' For each spreadsheet slot 1–6 where the name is blank and the birthdate does not parse as a
    ''' date, it resets the slot's dependent fields: custodian to "2", APPDE to empty, and both
    ''' daycare amounts to "0".
    ''' </summary>
    Public Sub CheckInvalidChildDataInSpread()
        Dim nIdx As Integer
        Dim sBuffer As String
        Dim bNoName, bNoBirthdate As Boolean

        On Error GoTo errorH


        For nIdx = 1 To 6
            sBuffer = "CHILD" & CStr(nIdx) & "NAME"
            bNoName = Trim(GetSpecificField(sBuffer)) = ""
            sBuffer = "CHILD" & CStr(nIdx) & "BIRTHDATE"
            bNoBirthdate = Not IsDate(GetSpecificField(sBuffer))

            ' Both conditions must hold before anything is reset. A name of "   " with a birthdate
            ' of "n/a" is reset. A name of "Ann" with no birthdate is kept, and so is a blank name
            ' with a valid date.
            If bNoName And bNoBirthdate Then
                sBuffer = "CHILD" & CStr(nIdx) & "CUSTODIAN"
                ResetFieldInF1Book(sBuffer, "2", False)
                sBuffer = "CHILD" & CStr(nIdx) & "APPDE"
                ResetFieldInF1Book(sBuffer, "", False)
                sBuffer = "CHILD" & CStr(nIdx) & "DAYCAREMOMAMT"
                ResetFieldInF1Book(sBuffer, "0", False)
                sBuffer = "CHILD" & CStr(nIdx) & "DAYCAREDADAMT"
                ResetFieldInF1Book(sBuffer, "0", False)
            End If
        Next nIdx
        Exit Sub

' Resume Next continues with the statement after the one that failed. A field that cannot be read
' or reset therefore does not stop the loop over the other slots.
errorH:
        Resume Next
    End Sub

    ''' <summary>
    ''' Adds slots 1 through 6 to the spread, in ascending order.
    ''' </summary>
    Public Sub AddEveryChildToSpread()
        add_removeChild1FromSpread(True)
        add_removeChild2FromSpread(True)
        add_removechild3FromSpread(True)
        add_removechild4FromSpread(True)
        add_removechild5FromSpread(True)
        add_removechild6FromSpread(True)
    End Sub

    ''' <summary>
    ''' Removes from the highest slot to the lowest. By the time a lower slot is removed, the higher
    ''' slots have already been cleared, so any shifting only moves cleared data.
    ''' </summary>
    Public Sub RemoveAllChildren()
        RemoveNo6Child()
        RemoveNo5Child()
        RemoveNo4Child()
        RemoveNo3Child()
        RemoveNo2Child()
        RemoveNo1Child()
    End Sub

    ''' <summary>
    ''' Clears slot 1 and removes it from the spread. It then moves each following visible child
    ''' down one slot, stopping at the first hidden slot.
    ''' </summary>
    Public Sub RemoveNo1Child()
        writeLogItem("StartRemovechild1", False)
        'move child 2 to one
        FrmMainWin99.CHILDNAME(1).Text = ""
        FrmMainWin99.CHILD1BIRTHDATE.Text = ""
        FrmMainWin99.CHILD1CUSTODIAN.SelectedIndex = 0
        FrmMainWin99.CHILD1APPDE.SelectedIndex = 0

        ' With Option Strict Off, the integer 0 is converted to the text "0".
        FrmMainWin99.CHILD1DAYCAREMOMAMT.Text = 0
        FrmMainWin99.CHILD1DAYCAREDADAMT.Text = 0
        writeLogItem("call add_removechild1", False)
        add_removeChild1FromSpread(False)
        writeLogItem("returned from add_removeChild1fromspread", False)
        ' If slot 2 is hidden, there is no later child to shift, and only slot 1 is cleared.
        If FrmMainWin99.CHILDNAME(2).Visible Then
            writeLogItem("calling movechild2,1", False)
            ' Example: slots 1–3 are visible and slot 4 is hidden. Removing child 1 moves 2 to 1
            ' and 3 to 2, then removes slot 3 from the spread.
            movechild(2, 1)
            writeLogItem("returning from movechild2,1 to removechild1", False)
            If FrmMainWin99.CHILDNAME(3).Visible Then
                writeLogItem("movechild3,2", False)
                movechild(3, 2)
                If FrmMainWin99.CHILDNAME(4).Visible Then
                    writeLogItem("movechild4,3", False)
                    movechild(4, 3)
                    If FrmMainWin99.CHILDNAME(5).Visible Then
                        movechild(5, 4)
                        If FrmMainWin99.CHILDNAME(6).Visible Then
                            movechild(6, 5)
                            add_removechild6FromSpread(False)
                            child6visibility(True)

                        Else
                            add_removechild5FromSpread(False)
                            child5visibility(True)
                        End If
                    Else
                        add_removechild4FromSpread(False)
                        child4visibility(True)
                    End If
                Else
                    add_removechild3FromSpread(False)
                    child3visibility(True)

                End If
            Else
                writeLogItem("calling child2visibility", False)
                add_removeChild2FromSpread(False)
                child2visibility(True)
                writeLogItem("return from Child2visibility to removechild1", False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works like RemoveNo1Child, starting at slot 2. It clears slot 2, removes it from the spread,
    ''' and shifts slots 3–6 down while they are visible.
    ''' </summary>
    Public Sub RemoveNo2Child()
        'move child 3 to child 2
        FrmMainWin99.CHILDNAME(2).Text = ""
        FrmMainWin99.CHILD2BIRTHDATE.Text = ""
        FrmMainWin99.CHILD2CUSTODIAN.SelectedIndex = 0
        FrmMainWin99.CHILD2APPDE.SelectedIndex = 0
        FrmMainWin99.CHILD2DAYCAREMOMAMT.Text = 0
        FrmMainWin99.CHILD2DAYCAREDADAMT.Text = 0
        add_removeChild2FromSpread(False)

        ' If slot 3 is hidden, nothing is shifted and slot 2 simply stays cleared.
        If FrmMainWin99.CHILDNAME(3).Visible Then
            movechild(3, 2)
            If FrmMainWin99.CHILDNAME(4).Visible Then
                movechild(4, 3)
                If FrmMainWin99.CHILDNAME(5).Visible Then
                    movechild(5, 4)
                    If FrmMainWin99.CHILDNAME(6).Visible Then
                        movechild(6, 5)
                        add_removechild6FromSpread(False)
                        child6visibility(True)
                    Else
                        add_removechild5FromSpread(False)
                        child5visibility(True)
                    End If
                Else
                    add_removechild4FromSpread(False)
                    child4visibility(True)
                End If
            Else
                add_removechild3FromSpread(False)
                child3visibility(True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears slot 3 and removes it from the spread, then shifts visible slots 4–6 down one place.
    ''' </summary>
    Public Sub RemoveNo3Child()
        FrmMainWin99.CHILDNAME(3).Text = ""
        FrmMainWin99.CHILD3BIRTHDATE.Text = ""
        FrmMainWin99.CHILD3CUSTODIAN.SelectedIndex = 0
        FrmMainWin99.CHILD3APPDE.SelectedIndex = 0
        FrmMainWin99.CHILD3DAYCAREMOMAMT.Text = 0
        FrmMainWin99.CHILD3DAYCAREDADAMT.Text = 0

        add_removechild3FromSpread(False)

        ' Example: slots 4 and 5 are visible and slot 6 is hidden. The code moves 4 to 3 and 5 to
        ' 4, then removes slot 5 from the spread.
        If FrmMainWin99.CHILDNAME(4).Visible Then
            movechild(4, 3)
            If FrmMainWin99.CHILDNAME(5).Visible Then
                movechild(5, 4)
                If FrmMainWin99.CHILDNAME(6).Visible Then
                    movechild(6, 5)
                    add_removechild6FromSpread(False)
                    child6visibility(True)
                Else
                    add_removechild5FromSpread(False)
                    child5visibility(True)
                End If
            Else
                add_removechild4FromSpread(False)
                child4visibility(True)
            End If
        Else
            add_removechild3FromSpread(False)
            child3visibility(True)
        End If
    End Sub

    ''' <summary>
    ''' Clears slot 4 and removes it from the spread, then shifts slots 5 and 6 down if they are
    ''' visible.
    ''' </summary>
    Public Sub RemoveNo4Child()
        FrmMainWin99.CHILDNAME(4).Text = ""
        FrmMainWin99.CHILD4BIRTHDATE.Text = ""
        FrmMainWin99.CHILD4CUSTODIAN.SelectedIndex = 0
        FrmMainWin99.CHILD4APPDE.SelectedIndex = 0
        FrmMainWin99.CHILD4DAYCAREMOMAMT.Text = 0
        FrmMainWin99.CHILD4DAYCAREDADAMT.Text = 0
        add_removechild4FromSpread(False)

        ' When slot 5 is hidden, the branch below runs the spread removal for slot 4 again.
        If FrmMainWin99.CHILDNAME(5).Visible Then
            movechild(5, 4)
            If FrmMainWin99.CHILDNAME(6).Visible Then
                movechild(6, 5)
                add_removechild6FromSpread(False)
                child6visibility(True)
            Else
                add_removechild5FromSpread(False)
                child5visibility(True)
            End If
        Else
            add_removechild4FromSpread(False)
            child4visibility(True)
        End If
    End Sub

End Module
