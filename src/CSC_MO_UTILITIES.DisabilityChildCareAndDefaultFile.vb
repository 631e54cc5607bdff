' Keeps the six per-child APPDE lists on the main form in step with stored answers and birthdates,
' totals the day care amounts for each parent into two labels, and rewrites an older default data
' file. When a child's birthdate field loses focus, the birthdate is stored. The child's stored
' flag is then read through getDisableStatus, and SetDisabledListContents and then
' SetDisabledFieldStatus add or remove the fourth list entry, select it and set the list's enabled
' state. That fourth entry is either an "N/A" item or a blank placed by SetMOBlankOptionOnCSCTab.
' updateDefaultFile runs only while a saved preference flag is set, and it clears the flag once it
' reaches its normal end.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Module CSC_MO_UTILITIES
	''' <summary>
	''' Changes only children 1 to 6; any other number falls through and nothing happens. Disabling
	''' first moves the selection to index 3, which needs a list of at least four items, so callers
	''' add that entry beforehand. Enabling leaves the current selection alone. A runtime error
	''' jumps to ErrHandle and the sub ends with no further action.
	''' </summary>
	Public Sub SetDisabledFieldStatus(ByVal iChildNum As Short, ByVal bDisabVisible As Boolean)
		On Error GoTo ErrHandle
        If iChildNum > 0 And iChildNum < 7 Then
            Select Case iChildNum
                Case 1
                    If bDisabVisible = False Then
                        ' Index 3 is the fourth entry. That is the "N/A" added by
                        ' SetDisabledListContents or the blank added by SetMOBlankOptionOnCSCTab.
                        ' It is selected before the list is disabled, so a disabled list never
                        ' shows a real choice.
                        FrmMainWin99.CHILD1APPDE.SelectedIndex = 3
                    End If
                    FrmMainWin99.CHILD1APPDE.Enabled = bDisabVisible
                Case 2
                    If bDisabVisible = False Then
                        FrmMainWin99.CHILD2APPDE.SelectedIndex = 3
                    End If
                    FrmMainWin99.CHILD2APPDE.Enabled = bDisabVisible
                Case 3
                    If bDisabVisible = False Then
                        FrmMainWin99.CHILD3APPDE.SelectedIndex = 3
                    End If
                    FrmMainWin99.CHILD3APPDE.Enabled = bDisabVisible
                Case 4
                    If bDisabVisible = False Then
                        FrmMainWin99.CHILD4APPDE.SelectedIndex = 3
                    End If
                    FrmMainWin99.CHILD4APPDE.Enabled = bDisabVisible
                Case 5
                    If bDisabVisible = False Then
                        FrmMainWin99.CHILD5APPDE.SelectedIndex = 3
                    End If
                    FrmMainWin99.CHILD5APPDE.Enabled = bDisabVisible
                Case 6
                    If bDisabVisible = False Then
                        FrmMainWin99.CHILD6APPDE.SelectedIndex = 3
                    End If
                    FrmMainWin99.CHILD6APPDE.Enabled = bDisabVisible
            End Select

        End If
		Exit Sub
ErrHandle: 

	End Sub
	
	''' <summary>
	''' Adds or removes the fourth entry to match bDisabVisible, and sets Enabled only when it
	''' changes the list. With True and four or more items, index 3 is removed and the list is
	''' enabled. With False and fewer than four items, "N/A" is appended and the list is disabled.
	''' Example: with three items and False, "N/A" lands at index 3, ready for
	''' SetDisabledFieldStatus to select. A second call with the same value changes nothing.
	''' </summary>
	Public Sub SetDisabledListContents(ByVal bDisabVisible As Boolean, ByRef ChildAPPDElistbox As System.Windows.Forms.ComboBox)

		If bDisabVisible = True And ChildAPPDElistbox.Items.Count > 3 Then
			ChildAPPDElistbox.Items.RemoveAt(3)
			ChildAPPDElistbox.Enabled = True
		End If

		If bDisabVisible = False And ChildAPPDElistbox.Items.Count < 4 Then
			ChildAPPDElistbox.Items.Add("N/A")
			ChildAPPDElistbox.Enabled = False
		End If
		' Lets the form process pending messages so the changed list repaints before the caller
		' goes on.
		System.Windows.Forms.Application.DoEvents()
	End Sub
	
	''' <summary>
	''' Reads the stored field for the child, named "CH" plus the number plus "ASKDE"; child 2 reads
	''' "CH2ASKDE". Returns True only when the value is "0". Any other value, empty included, gives
	''' False, and callers pass the result on as the enable flag.
	''' </summary>
	Public Function getDisableStatus(ByVal iChildNum As Short) As Boolean
		Dim sTemp As String
			sTemp = GetSpecificField("CH" & CStr(iChildNum) & "ASKDE")

			If sTemp = "0" Then
				getDisableStatus = True
			Else
				getDisableStatus = False
			End If
	End Function
	
	''' <summary>
	''' Totals the day care amounts over the six children, one sum for the DAD fields and one for
	''' the MOM fields, and writes them to Label36(6) and Label36(5).
	''' </summary>
	Public Sub UpdateTotalChildCareCostLabels()
		Dim DadSum, MomSum As Double


        Dim Child1Sum As Double
        Dim Child2Sum As Double
        Dim Child3Sum As Double
        Dim Child4Sum As Double
        Dim Child5Sum As Double
        Dim Child6Sum As Double

        Dim Child1SumMOM As Double
        Dim Child2SumMOM As Double
        Dim Child3SumMOM As Double
        Dim Child4SumMOM As Double
        Dim Child5SumMOM As Double
        Dim Child6SumMOM As Double
        Child1Sum = 0
        Child2Sum = 0
        Child3Sum = 0
        Child4Sum = 0
        Child5Sum = 0
        Child6Sum = 0
        Child1SumMOM = 0
        Child2SumMOM = 0
        Child3SumMOM = 0
        Child4SumMOM = 0
        Child5SumMOM = 0
        Child6SumMOM = 0

        ' Text that IsNumeric rejects, empty text included, counts as 0.
        If IsNumeric(FrmMainWin99.CHILD1DAYCAREDADAMT.TextDisplay) Then
            Child1Sum = CDbl(FrmMainWin99.CHILD1DAYCAREDADAMT.TextDisplay)
        End If

        If IsNumeric(FrmMainWin99.CHILD2DAYCAREDADAMT.TextDisplay) Then
            Child2Sum = CDbl(FrmMainWin99.CHILD2DAYCAREDADAMT.TextDisplay)
        End If
        If IsNumeric(FrmMainWin99.CHILD3DAYCAREDADAMT.TextDisplay) Then
            Child3Sum = CDbl(FrmMainWin99.CHILD3DAYCAREDADAMT.TextDisplay)
        End If
        If IsNumeric(FrmMainWin99.CHILD4DAYCAREDADAMT.TextDisplay) Then
            Child4Sum = CDbl(FrmMainWin99.CHILD4DAYCAREDADAMT.TextDisplay)
        End If
        If IsNumeric(FrmMainWin99.CHILD5DAYCAREDADAMT.TextDisplay) Then
            Child5Sum = CDbl(FrmMainWin99.CHILD5DAYCAREDADAMT.TextDisplay)
        End If
        If IsNumeric(FrmMainWin99.CHILD6DAYCAREDADAMT.TextDisplay) Then
            Child6Sum = CDbl(FrmMainWin99.CHILD6DAYCAREDADAMT.TextDisplay)
        End If
        If IsNumeric(FrmMainWin99.CHILD1DAYCAREMOMAMT.TextDisplay) Then
            Child1SumMOM = CDbl(FrmMainWin99.CHILD1DAYCAREMOMAMT.TextDisplay)
        End If
        If IsNumeric(FrmMainWin99.CHILD2DAYCAREMOMAMT.TextDisplay) Then
            Child2SumMOM = CDbl(FrmMainWin99.CHILD2DAYCAREMOMAMT.TextDisplay)
        End If
        If IsNumeric(FrmMainWin99.CHILD3DAYCAREMOMAMT.TextDisplay) Then
            Child3SumMOM = CDbl(FrmMainWin99.CHILD3DAYCAREMOMAMT.TextDisplay)
        End If
        If IsNumeric(FrmMainWin99.CHILD4DAYCAREMOMAMT.TextDisplay) Then
            Child4SumMOM = CDbl(FrmMainWin99.CHILD4DAYCAREMOMAMT.TextDisplay)
        End If
        If IsNumeric(FrmMainWin99.CHILD5DAYCAREMOMAMT.TextDisplay) Then
            Child5SumMOM = CDbl(FrmMainWin99.CHILD5DAYCAREMOMAMT.TextDisplay)
        End If
        If IsNumeric(FrmMainWin99.CHILD6DAYCAREMOMAMT.TextDisplay) Then
            Child6SumMOM = CDbl(FrmMainWin99.CHILD6DAYCAREMOMAMT.TextDisplay)
        End If

        ' An amount counts only when its field is both enabled and visible, so hidden or disabled
        ' children drop out of the totals. Example: child 1 shows 125.5, child 2 shows abc, and
        ' child 3 shows 40 but is hidden. DadSum is then 125.5 + 0 = 125.5.
        DadSum = 0
        MomSum = 0
        If FrmMainWin99.CHILD1DAYCAREDADAMT.Enabled And FrmMainWin99.CHILD1DAYCAREDADAMT.Visible Then
            DadSum = Child1Sum
        End If
        If FrmMainWin99.CHILD2DAYCAREDADAMT.Enabled And FrmMainWin99.CHILD2DAYCAREDADAMT.Visible Then
            DadSum = DadSum + Child2Sum
        End If
        If FrmMainWin99.CHILD3DAYCAREDADAMT.Enabled And FrmMainWin99.CHILD3DAYCAREDADAMT.Visible Then
            DadSum = DadSum + Child3Sum
        End If
        If FrmMainWin99.CHILD4DAYCAREDADAMT.Enabled And FrmMainWin99.CHILD4DAYCAREDADAMT.Visible Then
            DadSum = DadSum + Child4Sum
        End If
        If FrmMainWin99.CHILD5DAYCAREDADAMT.Enabled And FrmMainWin99.CHILD5DAYCAREDADAMT.Visible Then
            DadSum = DadSum + Child5Sum
        End If
        If FrmMainWin99.CHILD6DAYCAREDADAMT.Enabled And FrmMainWin99.CHILD6DAYCAREDADAMT.Visible Then
            DadSum = DadSum + Child6Sum
        End If
        If FrmMainWin99.CHILD1DAYCAREMOMAMT.Enabled And FrmMainWin99.CHILD1DAYCAREMOMAMT.Visible Then
            MomSum = Child1SumMOM
        End If
        If FrmMainWin99.CHILD2DAYCAREMOMAMT.Enabled And FrmMainWin99.CHILD2DAYCAREMOMAMT.Visible Then
            MomSum = MomSum + Child2SumMOM
        End If
        If FrmMainWin99.CHILD3DAYCAREMOMAMT.Enabled And FrmMainWin99.CHILD3DAYCAREMOMAMT.Visible Then
            MomSum = MomSum + Child3SumMOM
        End If
        If FrmMainWin99.CHILD4DAYCAREMOMAMT.Enabled And FrmMainWin99.CHILD4DAYCAREMOMAMT.Visible Then
            MomSum = MomSum + Child4SumMOM
        End If
        If FrmMainWin99.CHILD5DAYCAREMOMAMT.Enabled And FrmMainWin99.CHILD5DAYCAREMOMAMT.Visible Then
            MomSum = MomSum + Child5SumMOM
        End If
        If FrmMainWin99.CHILD6DAYCAREMOMAMT.Enabled And FrmMainWin99.CHILD6DAYCAREMOMAMT.Visible Then
            MomSum = MomSum + Child6SumMOM
        End If

        ' "#0.00" always shows two decimals and at least one digit before the point, so 125.5
        ' shows as 125.50 and 0 shows as 0.00.
        FrmMainWin99.Label36(6).Text = VB6.Format(DadSum, "#0.00")
        FrmMainWin99.Label36(5).Text = VB6.Format(MomSum, "#0.00")
    End Sub

    ''' <summary>
    ''' Rewrites the default data file when a saved preference asks for it. The current file is
    ''' first copied aside, and the copy is read back pair by pair. A new file is then written under
    ''' the original name, with a new version stamp and normalized party entries.
    ''' </summary>
    Public Sub updateDefaultFile()

        Dim sTemp As Object
        Dim sTemp2 As Object

        writeLogItem("Begin Update Default File", False)

        Dim sAppName As String = Get_sVersion()

        Dim sLocs As Object
        Dim sDefaultFileName As String
        Dim sDefaultFileNameOld As String
        Dim hDefaultFileOld As Object
        Dim hDefaultFileNew As Object
        Dim iIndex As Object
        Dim sMR As Object
        ' A flag of "0" still passes through endit, which logs completion and saves "0" again.
        If GetSetting(sAppName, "Preferences", "UpdateDefaultFile", "0") = "0" Then
            writeLogItem("No Update required for Default File", False)
            GoTo endit
        End If

        'check file version and then update if required    
        On Error GoTo ErrHandler

        ' This is the folder that holds the file. The file name is appended directly, so the
        ' stored value must end with a path separator.
        sLocs = GetSetting(sAppName, "Preferences", "Def_file_locs", "C:\program files\alvotra\Support\")

        sDefaultFileName = sLocs & "Default.Mo8"
        sDefaultFileNameOld = sLocs & "Default_old_v34.Mo8"

        ' The copy is what gets read. If no current file exists and no earlier copy is present,
        ' FileOpen below raises an error and control goes to ErrHandler.
        If IO.File.Exists(sDefaultFileName) Then
            FileCopy(sDefaultFileName, sDefaultFileNameOld)
        End If

        hDefaultFileOld = FreeFile()
        FileOpen(hDefaultFileOld, sDefaultFileNameOld, OpenMode.Input)

        'get file stamp
        Input(hDefaultFileOld, sTemp)
        ' Input reads comma-separated fields, so the first two fields are the stamp key and its
        ' value, for example VERSION and "3.4.0 - MR3".
        Input(hDefaultFileOld, sTemp2)

        ' Option Compare Text makes this match case-insensitive. The number is everything to the
        ' right of "MR": for "3.4.0 - MR3", InStr gives 9 and the length is 11, so Right takes 11
        ' - 10 = 1 character, "3". A missing stamp, a missing MR or a non-numeric remainder ends
        ' the run and clears the flag without rewriting the file.
        If sTemp = "VERSION" Then
            iIndex = InStr(1, sTemp2, "MR", CompareMethod.Text)
            If iIndex > 0 Then
                sMR = Right(sTemp2, Len(sTemp2) - (iIndex + 1))
                If Not IsNumeric(sMR) Then
                    FileClose(hDefaultFileOld)
                    GoTo endit
                End If
            Else
                FileClose(hDefaultFileOld)
                GoTo endit
            End If
        Else
            FileClose(hDefaultFileOld)
            GoTo endit
        End If

        ' Only files stamped below MR4 are rewritten. Any other number closes the file and falls
        ' through to endit, which clears the update flag.
        Select Case CInt(sMR)
            Case Is < 4
                writeLogItem("Update to Default File is required - beginning update", False)
                ' create new file
                hDefaultFileNew = FreeFile()
                ' Output mode replaces the current file, so its old contents survive only in the
                ' copy made above.
                FileOpen(hDefaultFileNew, sDefaultFileName, OpenMode.Output, OpenAccess.Write)
                ' sTemp still holds VERSION from the stamp read, so the key is kept. Only the
                ' value is renewed, with this program's version and the maintenance release from
                ' GetBSSetting, or "Unknown" when that setting is absent.
                WriteLine(hDefaultFileNew, sTemp, My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision & " - MR" & GetBSSetting(Get_sVersion(), "Preferences", "CurMaintRel", "Unknown"))

                Dim PetitionerPresent As Boolean = False
                Dim RespondentPresent As Boolean = False
                Dim AttorneyForPresent As Boolean = False
                ' Fields are read two at a time as key and value and written back with WriteLine,
                ' which quotes strings and separates them with commas, so Input can read the new
                ' file the same way. PETITIONER and RESPONDENT values are replaced by the key
                ' itself. An ATTORNEYFOR value containing "mother" becomes Attorneys For
                ' Petitioner; failing that, one containing "father" becomes Attorneys For
                ' Respondent. Any other value is kept as it is.
                Do Until EOF(hDefaultFileOld)
                    Input(hDefaultFileOld, sTemp)
                    Input(hDefaultFileOld, sTemp2)
                    If sTemp = "PETITIONER" Then
                        PetitionerPresent = True
                        sTemp2 = "PETITIONER"
                    End If
                    If sTemp = "RESPONDENT" Then
                        RespondentPresent = True
                        sTemp2 = "RESPONDENT"
                    End If
                    If sTemp = "ATTORNEYFOR" Then
                        AttorneyForPresent = True
                        If InStr(1, LCase(sTemp2), "mother") Then
                            sTemp2 = "Attorneys For Petitioner"
                        Else
                            If InStr(1, LCase(sTemp2), "father") Then
                                sTemp2 = "Attorneys For Respondent"
                            End If
                        End If
                    End If
                    WriteLine(hDefaultFileNew, sTemp, sTemp2)

                Loop
                FileClose(hDefaultFileOld)
                ' Each of the three keys that the old file lacked is appended with its default
                ' value, so the new file holds all three.
                If Not PetitionerPresent Then
                    WriteLine(hDefaultFileNew, "PETITIONER", "PETITIONER")
                End If
                If Not RespondentPresent Then
                    WriteLine(hDefaultFileNew, "RESPONDENT", "RESPONDENT")
                End If
                If Not AttorneyForPresent Then
                    WriteLine(hDefaultFileNew, "ATTORNEYFOR", "Attorneys For Petitioner")
                End If


                FileClose(hDefaultFileNew)

            Case Else
                FileClose(hDefaultFileOld)
        End Select


endit:

        writeLogItem("Update Default File complete", False)
        SaveSetting(sAppName, "Preferences", "UpdateDefaultFile", "0")
        Exit Sub

' Logs and shows the error, then closes both handles. It ends without passing endit, so the flag
' stays set and the next call tries the update again.
ErrHandler:
        Dim sMessage As Object
        sMessage = "Error updating Default file - err num=-" & Err.Number & "-" & Err.Description
        writeLogItem(sMessage, False)
        MsgBox(sMessage, vbInformation + vbOKOnly, "Default file update")
        FileClose(hDefaultFileNew)
        FileClose(hDefaultFileOld)


    End Sub

	''' <summary>
	''' Handles a child's birthdate field losing focus, without touching the settings tab tag. An
	''' empty birthdate is cleared in the store, and the list is disabled with index 3 selected,
	''' since bDisableOn is still False at that point. A valid date is kept only when the child has
	''' a name; without a name, the birthdate text is cleared. A date that is not earlier than Now,
	''' or text that is not a date, changes nothing.
	''' </summary>
	Public Sub LoseFocusForChildBirthdate_withoutsettingsstabtag(ByRef conChildBirthdateControl As System.Windows.Forms.Control, ByRef conChildAppdeControl As System.Windows.Forms.Control, ByRef conChildNameControl As System.Windows.Forms.Control, ByRef nChildNum As Integer)
		Dim bDisableOn As Boolean
		
		If conChildBirthdateControl.Text = "" Then
			
			ResetFieldInF1Book(conChildBirthdateControl.Name, "", False)
			System.Windows.Forms.Application.DoEvents()
			SetDisabledFieldStatus(CShort(nChildNum), bDisableOn)
			System.Windows.Forms.Application.DoEvents()
			If bDisableOn And conChildAppdeControl.Enabled Then conChildAppdeControl.Focus()
			
		Else 
			If IsDate(conChildBirthdateControl.Text) Then
				If Trim(conChildNameControl.Text) = "" Then
					conChildBirthdateControl.Text = ""
				Else
					If CDate(conChildBirthdateControl.Text) < Now Then
						' CStr(CDate(...)) stores the date in the standard date form rather than
						' as it was typed.
						ResetFieldInF1Book(conChildBirthdateControl.Name, CStr(CDate(conChildBirthdateControl.Text)), False)
						System.Windows.Forms.Application.DoEvents()
						bDisableOn = getDisableStatus(CShort(nChildNum))
						System.Windows.Forms.Application.DoEvents()
						' The list contents are fixed before the enabled state. When disabling,
						' this puts the "N/A" entry at index 3 before SetDisabledFieldStatus
						' selects it.
						SetDisabledListContents(bDisableOn, conChildAppdeControl)
						System.Windows.Forms.Application.DoEvents()
						SetDisabledFieldStatus(CShort(nChildNum), bDisableOn)
						System.Windows.Forms.Application.DoEvents()
						If bDisableOn And conChildAppdeControl.Enabled Then conChildAppdeControl.Focus()
					End If
				End If
			End If
		End If
		
	End Sub
	
	Public Sub getTXPrefs(ByVal sVersion As String, ByRef FORWHO As String, ByRef firm As String, ByRef StAddress As String, ByRef AddressLn2 As String, ByRef CityState As String, ByRef phone As String, ByRef dollar As Object, ByRef MAXFEE As Object, ByRef Percent As Object, ByRef MomPrtyLbl As String, ByRef DadPrtyLbl As String, ByRef AtrnyName As String)

	End Sub

	Public Sub SaveCurrentFile(ByRef bResave As Boolean)
		Call savefile(bResave, 0)
	End Sub
	
	
	''' <summary>
	''' Starts or stops Timer1 to match the current gbAUTOSAVE value, so it must be called again
	''' after that value changes.
	''' </summary>
	Public Sub SetautoSaveTimer()
		FrmMainWin99.Timer1.Enabled = gbAUTOSAVE
    End Sub
	
	Public Sub SetPDFPrintIcon()
    End Sub
	Public Sub SetParentingTimeSuggestion()
    End Sub
    ''' <summary>
    ''' Adds a blank entry as the fourth item of each APPDE list and as the third item of each
    ''' CUSTODIAN list. Each insert happens only at the exact base count, so a second call adds
    ''' nothing. SetDisabledListContents later removes a blank at index 3 when that child is
    ''' enabled, and SetDisabledFieldStatus selects it when the child is disabled.
    ''' </summary>
    Public Sub SetMOBlankOptionOnCSCTab()
        If FrmMainWin99.CHILD1APPDE.Items.Count = 3 Then
            FrmMainWin99.CHILD1APPDE.Items.Insert(3, " ")
        End If
        If FrmMainWin99.CHILD2APPDE.Items.Count = 3 Then
            FrmMainWin99.CHILD2APPDE.Items.Insert(3, " ")
        End If
        If FrmMainWin99.CHILD3APPDE.Items.Count = 3 Then
            FrmMainWin99.CHILD3APPDE.Items.Insert(3, " ")
        End If
        If FrmMainWin99.CHILD4APPDE.Items.Count = 3 Then
            FrmMainWin99.CHILD4APPDE.Items.Insert(3, " ")
        End If
        If FrmMainWin99.CHILD5APPDE.Items.Count = 3 Then
            FrmMainWin99.CHILD5APPDE.Items.Insert(3, " ")
        End If
        If FrmMainWin99.CHILD6APPDE.Items.Count = 3 Then
            FrmMainWin99.CHILD6APPDE.Items.Insert(3, " ")
        End If

        If FrmMainWin99.CHILD1CUSTODIAN.Items.Count = 2 Then
            FrmMainWin99.CHILD1CUSTODIAN.Items.Insert(2, " ")
        End If
        If FrmMainWin99.CHILD2CUSTODIAN.Items.Count = 2 Then
            FrmMainWin99.CHILD2CUSTODIAN.Items.Insert(2, " ")
        End If
        If FrmMainWin99.CHILD3CUSTODIAN.Items.Count = 2 Then
            FrmMainWin99.CHILD3CUSTODIAN.Items.Insert(2, " ")
        End If
        If FrmMainWin99.CHILD4CUSTODIAN.Items.Count = 2 Then
            FrmMainWin99.CHILD4CUSTODIAN.Items.Insert(2, " ")
        End If
        If FrmMainWin99.CHILD5CUSTODIAN.Items.Count = 2 Then
            FrmMainWin99.CHILD5CUSTODIAN.Items.Insert(2, " ")
        End If
        If FrmMainWin99.CHILD6CUSTODIAN.Items.Count = 2 Then
            FrmMainWin99.CHILD6CUSTODIAN.Items.Insert(2, " ")
        End If
    End Sub
    Public Function Set6Tabs()
	End Function
End Module
