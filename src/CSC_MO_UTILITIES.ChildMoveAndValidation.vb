' Copies one child's entries between the six numbered child slots on FrmMainWin99 and checks
' whether the child in the slot named by SSTab1.Tag is only partly filled in. Its other routines
' carry preferences forward from the previous version's key, prompt for an override visit
' percentage, and set a flag on three optional-amount controls. movechild reads every value from
' the source slot into locals before it writes any of them, then calls the target slot's
' add_removeChildNFromSpread routine so that the copied data is picked up. validateMOChildData
' returns its findings through ByRef parameters, including which field to focus first. Option
' Compare Text makes every string comparison with = in this module case-insensitive, so a tag of
' "none" also matches "NONE".
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility.VB6
Partial Module CSC_MO_UTILITIES

    ''' <summary>
    ''' Copies the birthdate, name, custodian choice, APPDE choice and both daycare amounts from
    ''' slot iFrom to slot iTo. The source slot is read but not cleared. If iTo is outside 1 to 6,
    ''' no Case matches and no slot is written. Because every source value is gathered before any
    ''' write, the order of writes to the target cannot disturb them, even when iFrom equals iTo.
    ''' </summary>
    Public Sub movechild(ByVal iFrom As Short, ByVal iTo As Short)
        ' List positions are kept as strings and turned back with CInt when written, so the
        ' custodian and APPDE choices are copied by index, not by item text; an index of -1 stays
        ' -1.
        Dim sFBirth, sFname As String
        Dim sFcustodian, sFAppDE As String
        Dim sFDayCareMom, sFdayCareDad As String

        writeLogItem("     starting movechild2,1", False)
        Select Case iFrom
            Case 1
                writeLogItem("     from case 1", False)
                ' Birthdate text that IsDate rejects is copied as an empty string, so the target
                ' gets a blank birthdate rather than the rejected text.
                If IsDate(FrmMainWin99.CHILD1BIRTHDATE.Text) Then
                    sFBirth = FrmMainWin99.CHILD1BIRTHDATE.Text
                Else
                    sFBirth = ""
                End If
                sFname = FrmMainWin99.CHILDNAME(1).Text
                sFcustodian = CStr(FrmMainWin99.CHILD1CUSTODIAN.SelectedIndex)
                sFAppDE = CStr(FrmMainWin99.CHILD1APPDE.SelectedIndex)
                ' Daycare amounts are read through TextDisplay but written to the target's Text
                ' property.
                sFDayCareMom = FrmMainWin99.CHILD1DAYCAREMOMAMT.TextDisplay
                sFdayCareDad = FrmMainWin99.CHILD1DAYCAREDADAMT.TextDisplay
            Case 2
                writeLogItem("     from case 2", False)
                If IsDate(FrmMainWin99.CHILD2BIRTHDATE.Text) Then
                    sFBirth = FrmMainWin99.CHILD2BIRTHDATE.Text
                Else
                    sFBirth = ""
                End If
                sFname = FrmMainWin99.CHILDNAME(2).Text
                sFcustodian = CStr(FrmMainWin99.CHILD2CUSTODIAN.SelectedIndex)
                sFAppDE = CStr(FrmMainWin99.CHILD2APPDE.SelectedIndex)
                sFDayCareMom = FrmMainWin99.CHILD2DAYCAREMOMAMT.TextDisplay
                sFdayCareDad = FrmMainWin99.CHILD2DAYCAREDADAMT.TextDisplay
            Case 3
                writeLogItem("     from case 3", False)
                If IsDate(FrmMainWin99.CHILD3BIRTHDATE.Text) Then
                    sFBirth = FrmMainWin99.CHILD3BIRTHDATE.Text
                Else
                    sFBirth = ""
                End If
                sFname = FrmMainWin99.CHILDNAME(3).Text
                sFcustodian = CStr(FrmMainWin99.CHILD3CUSTODIAN.SelectedIndex)
                sFAppDE = CStr(FrmMainWin99.CHILD3APPDE.SelectedIndex)
                sFDayCareMom = FrmMainWin99.CHILD3DAYCAREMOMAMT.TextDisplay
                sFdayCareDad = FrmMainWin99.CHILD3DAYCAREDADAMT.TextDisplay
            Case 4
                writeLogItem("     from case 4", False)
                If IsDate(FrmMainWin99.CHILD4BIRTHDATE.Text) Then
                    sFBirth = FrmMainWin99.CHILD4BIRTHDATE.Text
                Else
                    sFBirth = ""
                End If
                sFname = FrmMainWin99.CHILDNAME(4).Text
                sFcustodian = CStr(FrmMainWin99.CHILD4CUSTODIAN.SelectedIndex)
                sFAppDE = CStr(FrmMainWin99.CHILD4APPDE.SelectedIndex)
                sFDayCareMom = FrmMainWin99.CHILD4DAYCAREMOMAMT.TextDisplay
                sFdayCareDad = FrmMainWin99.CHILD4DAYCAREDADAMT.TextDisplay
            Case 5
                writeLogItem("     from case 5", False)
                If IsDate(FrmMainWin99.CHILD5BIRTHDATE.Text) Then
                    sFBirth = FrmMainWin99.CHILD5BIRTHDATE.Text
                Else
                    sFBirth = ""
                End If
                sFname = FrmMainWin99.CHILDNAME(5).Text
                sFcustodian = CStr(FrmMainWin99.CHILD5CUSTODIAN.SelectedIndex)
                sFAppDE = CStr(FrmMainWin99.CHILD5APPDE.SelectedIndex)
                sFDayCareMom = FrmMainWin99.CHILD5DAYCAREMOMAMT.TextDisplay
                sFdayCareDad = FrmMainWin99.CHILD5DAYCAREDADAMT.TextDisplay
            Case 6
                writeLogItem("     from case 6", False)
                If IsDate(FrmMainWin99.CHILD6BIRTHDATE.Text) Then
                    sFBirth = FrmMainWin99.CHILD6BIRTHDATE.Text
                Else
                    sFBirth = ""
                End If
                sFname = FrmMainWin99.CHILDNAME(6).Text
                sFcustodian = CStr(FrmMainWin99.CHILD6CUSTODIAN.SelectedIndex)
                sFAppDE = CStr(FrmMainWin99.CHILD6APPDE.SelectedIndex)
                sFDayCareMom = FrmMainWin99.CHILD6DAYCAREMOMAMT.TextDisplay
                sFdayCareDad = FrmMainWin99.CHILD6DAYCAREDADAMT.TextDisplay
        End Select
        Select Case iTo
            Case 1
                writeLogItem("     to case 1", False)
                writeLogItem("cFcbirth = " & sFBirth & "; cFcname = " & sFname, False)
                writeLogItem("     changing birthdate", False)
                FrmMainWin99.CHILD1BIRTHDATE.Text = sFBirth
                writeLogItem("     changing name", False)
                FrmMainWin99.CHILDNAME(1).Text = sFname
                writeLogItem("     calling add_removechild1fromspread", False)
                FrmMainWin99.CHILD1CUSTODIAN.SelectedIndex = CInt(sFcustodian)
                ' With Option Strict Off the string sFAppDE is converted for this numeric
                ' comparison, so "3" equals 3. Index 3 exists only when the list holds at least
                ' four entries. SetDisabledListContents therefore runs first, given whether the
                ' next slot's APPDE list is enabled, so the list can be filled before
                ' SelectedIndex is set to 3.
                If FrmMainWin99.CHILD1APPDE.Items.Count < 4 And sFAppDE = 3 Then
                    SetDisabledListContents(FrmMainWin99.CHILD2APPDE.Enabled, (FrmMainWin99.CHILD1APPDE))
                End If
                FrmMainWin99.CHILD1APPDE.SelectedIndex = CInt(sFAppDE)
                FrmMainWin99.CHILD1DAYCAREMOMAMT.Text = sFDayCareMom
                FrmMainWin99.CHILD1DAYCAREDADAMT.Text = sFdayCareDad
                ' Called after every field is written, so it sees the slot already holding the
                ' copied values.
                add_removeChild1FromSpread(True)
            Case 2
                writeLogItem("     to case 2", False)
                FrmMainWin99.CHILD2BIRTHDATE.Text = sFBirth
                FrmMainWin99.CHILDNAME(2).Text = sFname
                writeLogItem("     calling add_removechild2fromspread", False)
                FrmMainWin99.CHILD2CUSTODIAN.SelectedIndex = CInt(sFcustodian)
                If FrmMainWin99.CHILD2APPDE.Items.Count < 4 And sFAppDE = 3 Then
                    SetDisabledListContents(FrmMainWin99.CHILD3APPDE.Enabled, (FrmMainWin99.CHILD2APPDE))
                End If
                FrmMainWin99.CHILD2APPDE.SelectedIndex = CInt(sFAppDE)
                FrmMainWin99.CHILD2DAYCAREMOMAMT.Text = sFDayCareMom
                FrmMainWin99.CHILD2DAYCAREDADAMT.Text = sFdayCareDad
                add_removeChild2FromSpread((True))
            Case 3
                writeLogItem("     to case 3", False)
                FrmMainWin99.CHILD3BIRTHDATE.Text = sFBirth
                FrmMainWin99.CHILDNAME(3).Text = sFname
                writeLogItem("     calling add_removechild3fromspread", False)
                FrmMainWin99.CHILD3CUSTODIAN.SelectedIndex = CInt(sFcustodian)
                If FrmMainWin99.CHILD3APPDE.Items.Count < 4 And sFAppDE = 3 Then
                    SetDisabledListContents(FrmMainWin99.CHILD4APPDE.Enabled, (FrmMainWin99.CHILD3APPDE))
                End If
                FrmMainWin99.CHILD3APPDE.SelectedIndex = CInt(sFAppDE)
                FrmMainWin99.CHILD3DAYCAREMOMAMT.Text = sFDayCareMom
                FrmMainWin99.CHILD3DAYCAREDADAMT.Text = sFdayCareDad
                add_removechild3FromSpread((True))
            Case 4
                writeLogItem("     to case 4", False)
                FrmMainWin99.CHILD4BIRTHDATE.Text = sFBirth
                FrmMainWin99.CHILDNAME(4).Text = sFname
                writeLogItem("     calling add_removechild4fromspread", False)
                FrmMainWin99.CHILD4CUSTODIAN.SelectedIndex = CInt(sFcustodian)
                If FrmMainWin99.CHILD4APPDE.Items.Count < 4 And sFAppDE = 3 Then
                    SetDisabledListContents(FrmMainWin99.CHILD5APPDE.Enabled, (FrmMainWin99.CHILD4APPDE))
                End If
                FrmMainWin99.CHILD4APPDE.SelectedIndex = CInt(sFAppDE)
                FrmMainWin99.CHILD4DAYCAREMOMAMT.Text = sFDayCareMom
                FrmMainWin99.CHILD4DAYCAREDADAMT.Text = sFdayCareDad
                add_removechild4FromSpread(True)
            Case 5
                writeLogItem("     to case 5", False)
                FrmMainWin99.CHILD5BIRTHDATE.Text = sFBirth
                FrmMainWin99.CHILDNAME(5).Text = sFname
                FrmMainWin99.CHILD5CUSTODIAN.SelectedIndex = CInt(sFcustodian)
                If FrmMainWin99.CHILD5APPDE.Items.Count < 4 And sFAppDE = 3 Then
                    SetDisabledListContents(FrmMainWin99.CHILD6APPDE.Enabled, (FrmMainWin99.CHILD5APPDE))
                End If
                FrmMainWin99.CHILD5APPDE.SelectedIndex = CInt(sFAppDE)
                writeLogItem("     calling add_removechild5fromspread", False)
                FrmMainWin99.CHILD5DAYCAREMOMAMT.Text = sFDayCareMom
                FrmMainWin99.CHILD5DAYCAREDADAMT.Text = sFdayCareDad
                add_removechild5FromSpread((True))
            Case 6
                writeLogItem("     to case 6", False)
                FrmMainWin99.CHILD6BIRTHDATE.Text = sFBirth
                FrmMainWin99.CHILDNAME(6).Text = sFname
                writeLogItem("     calling add_removechild6fromspread", False)
                ' Slot 6 has no slot after it, so a short list is given its "N/A" entry.
                If FrmMainWin99.CHILD6APPDE.Items.Count < 4 And sFAppDE = 3 Then
                    SetDisabledListContents(False, (FrmMainWin99.CHILD6APPDE))
                End If
                ' Slot 6 sets its APPDE choice before its custodian, the reverse of the order used
                ' by the other slots.
                FrmMainWin99.CHILD6APPDE.SelectedIndex = CInt(sFAppDE)
                FrmMainWin99.CHILD6CUSTODIAN.SelectedIndex = CInt(sFcustodian)
                FrmMainWin99.CHILD6DAYCAREMOMAMT.Text = sFDayCareMom
                FrmMainWin99.CHILD6DAYCAREDADAMT.Text = sFdayCareDad
                add_removechild6FromSpread((True))
        End Select
        writeLogItem("     Ending movechild", False)

    End Sub

    Public Sub Printdebugchildren()
    End Sub

    Public Sub TurnONPTSuggestion()

    End Sub
    Public Sub TurnOffPTSuggestion()
    End Sub

    ''' <summary>
    ''' Checks the child whose slot number is in SSTab1.Tag, unless that tag equals scurrentName.
    ''' Results come back through ByRef parameters. bIssueValidation becomes True only for a partly
    ''' filled child. iInvalidChild ends as that slot number or 0. iLeftMostFieldError names the
    ''' first missing field: 1 for name, 2 for birthdate, 3 for disabled, 4 for custodian. If the
    ''' tag is "NONE" or equals scurrentName, the routine leaves iInvalidChild and
    ''' iLeftMostFieldError as the caller passed them.
    ''' </summary>
    Public Sub validateMOChildData(ByRef scurrentName As String, ByRef bIssueValidation As Boolean, ByRef iInvalidChild As Short, ByRef iLeftMostFieldError As Short, ByVal bShowWarning As Boolean)
        Dim sMOchildName As String
        Dim sMOchildDOB As String
        Dim bChildNameEntered As Boolean
        Dim bChildDOBEntered As Boolean
        Dim bChildCustodianEntered As Boolean
        Dim bChildDisabledEntered As Boolean
        Dim sProductVersion As String

        ' Each flag starts True and is cleared only by a matching check, so a tag that is not 1 to
        ' 6 leaves all four True and the child counts as complete.
        bChildNameEntered = True
        bChildCustodianEntered = True
        bChildDOBEntered = True

        bIssueValidation = False
        bChildDisabledEntered = True
        'Turn error trapping on to trap for invalid dates
        On Error GoTo ErrHand
        If CStr(FrmMainWin99.SSTab1.Tag) = "NONE" Then
            Exit Sub
        End If
        sProductVersion = Get_sFullVersionName("")
        ' Check if current tab child is form fCollapseName
        ' if it is, nothing needs to be done (don't check child data for another tab)
        If scurrentName <> CStr(FrmMainWin99.SSTab1.Tag) Then
            ' Tag is compared with the numbers 1 to 6 under Option Strict Off, so a tag holding
            ' the text "3" selects slot 3.
            If FrmMainWin99.SSTab1.Tag = 1 Then
                sMOchildName = Trim(FrmMainWin99.CHILDNAME(1).Text)
                sMOchildDOB = Trim(FrmMainWin99.CHILD1BIRTHDATE.TextDisplayNoLiterals)
                If sMOchildName = "" Then
                    bChildNameEntered = False
                End If
                ' The birthdate counts as missing when its text without mask literals is blank, or
                ' when its raw text is nothing but the separators "/  /".
                If sMOchildDOB = "" Or Trim(FrmMainWin99.CHILD1BIRTHDATE.Text) = "/  /" Then
                    bChildDOBEntered = False
                End If
                ' Index 0 of the custodian list is treated as no choice made.
                If FrmMainWin99.CHILD1CUSTODIAN.SelectedIndex = 0 Then
                    bChildCustodianEntered = False
                End If
                ' And binds tighter than Or, so this reads as index 0, or index 3 with name,
                ' birthdate and custodian all missing. Index 0 always counts as not entered. Index
                ' 3 counts only on an otherwise empty child, which lets that child reach the
                ' all-missing case below and pass.
                If FrmMainWin99.CHILD1APPDE.SelectedIndex = 0 Or FrmMainWin99.CHILD1APPDE.SelectedIndex = 3 And bChildNameEntered = False And bChildDOBEntered = False And bChildCustodianEntered = False Then
                    bChildDisabledEntered = False
                End If
                ' Set before the overall verdict; it keeps the slot number only if the child fails
                ' the test below.
                iInvalidChild = 1
            ElseIf FrmMainWin99.SSTab1.Tag = 2 Then
                sMOchildName = Trim(FrmMainWin99.CHILDNAME(2).Text)
                sMOchildDOB = Trim(FrmMainWin99.CHILD2BIRTHDATE.TextDisplayNoLiterals)
                If sMOchildName = "" Then
                    bChildNameEntered = False
                End If
                If sMOchildDOB = "" Or Trim(FrmMainWin99.CHILD2BIRTHDATE.Text) = "/  /" Then
                    bChildDOBEntered = False
                End If
                If FrmMainWin99.CHILD2CUSTODIAN.SelectedIndex = 0 Then
                    bChildCustodianEntered = False
                End If
                If FrmMainWin99.CHILD2APPDE.SelectedIndex = 0 Or FrmMainWin99.CHILD2APPDE.SelectedIndex = 3 And bChildNameEntered = False And bChildDOBEntered = False And bChildCustodianEntered = False Then
                    bChildDisabledEntered = False
                End If
                iInvalidChild = 2
            ElseIf FrmMainWin99.SSTab1.Tag = 3 Then
                sMOchildName = Trim(FrmMainWin99.CHILDNAME(3).Text)
                sMOchildDOB = Trim(FrmMainWin99.CHILD3BIRTHDATE.TextDisplayNoLiterals)
                If sMOchildName = "" Then
                    bChildNameEntered = False
                End If
                If sMOchildDOB = "" Or Trim(FrmMainWin99.CHILD3BIRTHDATE.Text) = "/  /" Then
                    bChildDOBEntered = False
                End If
                If FrmMainWin99.CHILD3CUSTODIAN.SelectedIndex = 0 Then
                    bChildCustodianEntered = False
                End If
                If FrmMainWin99.CHILD3APPDE.SelectedIndex = 0 Or FrmMainWin99.CHILD3APPDE.SelectedIndex = 3 And bChildNameEntered = False And bChildDOBEntered = False And bChildCustodianEntered = False Then
                    bChildDisabledEntered = False
                End If
                iInvalidChild = 3
            ElseIf FrmMainWin99.SSTab1.Tag = 4 Then
                sMOchildName = Trim(FrmMainWin99.CHILDNAME(4).Text)
                sMOchildDOB = Trim(FrmMainWin99.CHILD4BIRTHDATE.TextDisplayNoLiterals)
                If sMOchildName = "" Then
                    bChildNameEntered = False
                End If
                If sMOchildDOB = "" Or Trim(FrmMainWin99.CHILD4BIRTHDATE.Text) = "/  /" Then
                    bChildDOBEntered = False
                End If
                If FrmMainWin99.CHILD4CUSTODIAN.SelectedIndex = 0 Then
                    bChildCustodianEntered = False
                End If
                If FrmMainWin99.CHILD4APPDE.SelectedIndex = 0 Or FrmMainWin99.CHILD4APPDE.SelectedIndex = 3 And bChildNameEntered = False And bChildDOBEntered = False And bChildCustodianEntered = False Then
                    bChildDisabledEntered = False
                End If
                iInvalidChild = 4
            ElseIf FrmMainWin99.SSTab1.Tag = 5 Then
                sMOchildName = Trim(FrmMainWin99.CHILDNAME(5).Text)
                sMOchildDOB = Trim(FrmMainWin99.CHILD5BIRTHDATE.TextDisplayNoLiterals)
                If sMOchildName = "" Then
                    bChildNameEntered = False
                End If
                If sMOchildDOB = "" Or Trim(FrmMainWin99.CHILD5BIRTHDATE.Text) = "/  /" Then
                    bChildDOBEntered = False
                End If
                If FrmMainWin99.CHILD5CUSTODIAN.SelectedIndex = 0 Then
                    bChildCustodianEntered = False
                End If
                If FrmMainWin99.CHILD5APPDE.SelectedIndex = 0 Or FrmMainWin99.CHILD5APPDE.SelectedIndex = 3 And bChildNameEntered = False And bChildDOBEntered = False And bChildCustodianEntered = False Then
                    bChildDisabledEntered = False
                End If
                iInvalidChild = 5
            ElseIf FrmMainWin99.SSTab1.Tag = 6 Then
                sMOchildName = Trim(FrmMainWin99.CHILDNAME(6).Text)
                sMOchildDOB = Trim(FrmMainWin99.CHILD6BIRTHDATE.TextDisplayNoLiterals)
                If sMOchildName = "" Then
                    bChildNameEntered = False
                End If
                If sMOchildDOB = "" Or Trim(FrmMainWin99.CHILD6BIRTHDATE.Text) = "/  /" Then
                    bChildDOBEntered = False
                End If
                If FrmMainWin99.CHILD6CUSTODIAN.SelectedIndex = 0 Then
                    bChildCustodianEntered = False
                End If
                If FrmMainWin99.CHILD6APPDE.SelectedIndex = 0 Or FrmMainWin99.CHILD6APPDE.SelectedIndex = 3 And bChildNameEntered = False And bChildDOBEntered = False And bChildCustodianEntered = False Then
                    bChildDisabledEntered = False
                End If
                iInvalidChild = 6
            End If
        Else
            Exit Sub
        End If
        ' Example: name and birthdate filled, custodian index 0 and APPDE index 2 give a mixed
        ' result. The warning then lists only the custodian, and iLeftMostFieldError ends as 4.
        If bChildNameEntered = True And bChildDOBEntered = True And bChildCustodianEntered = True And bChildDisabledEntered = True Then
            iInvalidChild = 0
        ElseIf bChildNameEntered = False And bChildDOBEntered = False And bChildCustodianEntered = False And bChildDisabledEntered = False Then
            iInvalidChild = 0
        Else
            ' This is not a default child, so give it validation
            ' default child would be one that the user actually has collapsed and not used and not entered data for
            ' (but did at one time).
            sMOchildName = "WARNING: The following data is not complete for child number "
            ' The tag's value is appended as the child number shown in the message.
            sMOchildName = sMOchildName & FrmMainWin99.SSTab1.Tag & vbCr & vbCr
            ' use this variable to set focus to left most field with error
            iLeftMostFieldError = 0
            ' Each later check sets iLeftMostFieldError only while it is still 0, so the
            ' lowest-numbered missing field wins. For example, a missing name and custodian give
            ' 1. Disabled is tested before custodian, matching their numbers 3 and 4.
            If bChildNameEntered = False Then
                sMOchildName = sMOchildName & "     Child's name not entered" & vbCr
                iLeftMostFieldError = 1
            End If
            If bChildDOBEntered = False Then
                sMOchildName = sMOchildName & "     Child's Birthdate not entered" & vbCr
                If iLeftMostFieldError = 0 Then
                    iLeftMostFieldError = 2
                End If
            End If
            If bChildDisabledEntered = False Then
                sMOchildName = sMOchildName & "     Child Disabled not entered" & vbCr
                If iLeftMostFieldError = 0 Then
                    iLeftMostFieldError = 3
                End If
            End If
            If bChildCustodianEntered = False Then
                sMOchildName = sMOchildName & "     Child's Custodian not entered" & vbCr
                If iLeftMostFieldError = 0 Then
                    iLeftMostFieldError = 4
                End If
            End If
            sMOchildName = sMOchildName & vbCr & "The calculated support obligation and printed output" & vbCr
            sMOchildName = sMOchildName & "will NOT be correct until these fields are entered correctly."
            ' bShowWarning controls only the message box. bIssueValidation is set either way, so a
            ' caller that suppresses the box still learns that the child is incomplete.
            If bShowWarning = True Then
                MsgBox(sMOchildName, MsgBoxStyle.Exclamation, sProductVersion)
            End If
            bIssueValidation = True

        End If

        Exit Sub
' Any runtime error after the handler is armed ends the routine here with no message, leaving the
' ByRef results as far as they had been set.
ErrHand:
    End Sub

    ''' <summary>
    ''' Reads the firm and address prefs, and a set of print and display prefs, stored under the
    ''' previous month's version key, then saves them to the F1 book and the registry for the
    ''' current version.
    ''' </summary>
    Public Sub SetPrefsFromOlderVersion(ByVal sCurrentVersion As String)
        ' Use this to set the new version preferences
        ' to options that were set in a prior version of the program.
        ' Use only when you need to keep user from re-setting all prefs
        ' when they upgrade to a newer version

        Dim sAddressLn2 As String
        Dim sCityState As String
        Dim sFirm As String
        Dim sPhone As String
        Dim sStAddress As String
        Dim sPrintWks As String
        Dim sPrintDetails As String
        Dim sDefFileLocs As String
        Dim sPrintCover As String
        Dim sShowSplash As String
        Dim sApplySettings As String
        Dim sPrintOneFile As String
        Dim sJurisTypePref As String

        Dim sCurrentYear As String
        Dim sCurrentMonth As String
        Dim sPrevMonth As String

        ' Version text is read as a two-digit year followed by a two-digit month. For example,
        ' "1107" loads prefs saved under "1106", and "1201" those saved under "1112". A
        ' non-numeric month makes CInt raise, and this routine has no handler.
        sCurrentYear = Left(sCurrentVersion, 2)
        sCurrentMonth = Right(sCurrentVersion, 2)
        sPrevMonth = CStr(CInt(sCurrentMonth) - 1)
        ' A month of "01" becomes "0" after subtracting 1, which wraps to "12" of the year before;
        ' the year is kept to its last two digits.
        If sPrevMonth = "0" Then
            sPrevMonth = "12"
            sCurrentYear = Right("0" & CStr(CInt(sCurrentYear) - 1), 2)
        End If
        ' CStr gives months 1 to 9 as one digit, so they are padded; for example, "1110" reads
        ' prefs stored under "1109".
        If 1 = Len(sPrevMonth) Then
            sPrevMonth = "0" & sPrevMonth
        End If

        ' Both reads use the same previous-version key, built from the adjusted year and month.
        Call getMOPrefs(sCurrentYear & sPrevMonth, sFirm, sStAddress, sAddressLn2, sCityState, sPhone)

        ' For these reg settings, we want to make sure only select prefs are passed on to new version
        Call getOtherMOPrefs(sCurrentYear & sPrevMonth, sPrintWks, sPrintDetails, sPrintCover, sDefFileLocs, sShowSplash, sApplySettings, sPrintOneFile)


        ' This call passes the variables directly, while the two registry calls wrap each one in
        ' parentheses, which in VB passes a copy so those routines cannot change the locals.
        Call SaveMOPrefToF1Book(sFirm, sStAddress, sAddressLn2, sCityState, sPhone)
        Call SaveMOPrefToReg((sFirm), (sStAddress), (sAddressLn2), (sCityState), (sPhone))
        Call SavePrefToReg((sPrintWks), (sPrintDetails), (sPrintCover), (sDefFileLocs), (sShowSplash), (sApplySettings), (sPrintOneFile), (sJurisTypePref))

        Exit Sub

    End Sub

    ''' <summary>
    ''' Asks for a percentage from 0 to 50 and writes it as a fraction into one override field of
    ''' the F1 book, chosen by iTypeOption. An empty reply, which is also what InputBox returns on
    ''' Cancel, leaves without writing anything.
    ''' </summary>
    Public Sub SetOverrideOptionalPercent(ByRef iTypeOption As Short)
        Dim sPercent As String
        Dim sCaption As String
        Const conOption As Short = 0
        Const conMomOption As Short = 1
        Const conDadOption As Short = 2
        Dim sField As String
        ' The numbered labels form a retry loop: after a non-numeric or out-of-range entry, GoTo
        ' 100 shows the prompt again. Both bounds are inclusive. An entry of 25 is divided by 100
        ' and stored as the string form of 0.25.
        On Error GoTo err_Handler
100:    sCaption = InputBox("Enter the Percentage (between 0 and 50: ", "Override Percentage")

105:    If sCaption = "" Then
110:        Exit Sub
        End If
120:    If Not IsNumeric(sCaption) Then
130:        MsgBox("Invalid Percentage, enter a percentage between 0 and 50", MsgBoxStyle.Exclamation, "Invalid Input")
140:        GoTo 100
150:    ElseIf CDbl(sCaption) < 0 Or CDbl(sCaption) > 50 Then
160:        MsgBox("Invalid Percentage, enter a percentage between 0 and 50", MsgBoxStyle.Exclamation, "Invalid Input")
170:        GoTo 100
        End If
180:    sPercent = CStr(CDbl(sCaption) / 100)

190:    Select Case iTypeOption
            ' 0 writes ORVISITPERCENT, 1 the mom field and 2 the dad field; any other iTypeOption
            ' writes nothing, even after a valid entry.
            Case conOption
200:            sField = "ORVISITPERCENT"
210:            Call ResetFieldInF1Book(sField, sPercent, False)
220:        Case conMomOption
230:            sField = "ORMOMVISITPERCENT"
240:            Call ResetFieldInF1Book(sField, sPercent, False)
250:        Case conDadOption
260:            sField = "ORDADVISITPERCENT"
270:            Call ResetFieldInF1Book(sField, sPercent, False)
        End Select

280:    Exit Sub
' Errors end the routine here silently; if the failure came before ResetFieldInF1Book, no field is
' written.
err_Handler:

    End Sub

    ''' <summary>
    ''' Stores the same Boolean in the Tag of all three optional-amount controls; bOn is ByRef but
    ''' only read.
    ''' </summary>
    Public Sub SetClickTags(ByRef bOn As Boolean)
        FrmMainWin99.DADUSEOPTIONALAMT.Tag = bOn
        FrmMainWin99.MOMUSEOPTIONALAMT.Tag = bOn
        FrmMainWin99.USEOPTIONALAMT.Tag = bOn
    End Sub

End Module
