' Event handlers for the main form's resize and close, its File, case-notes and update menus, and
' a group of input fields whose values are pushed into F1Book1 through ResetFieldInF1Book, keyed
' by the control's Name. Masked fields write their display text when Enter is pressed or when
' focus leaves, and combo boxes turn their selected index into a one-letter code. SSTab1.Tag
' records which validated field has focus: it is set on Enter and reset to "None" on Leave.
' File-opening paths keep a fixed order: optionally save, load, refresh dependent labels and
' visibility, then move from tab index 4 back to tab 0. Settings such as the current file name are
' read through GetSetting under the section key returned by Get_sVersion.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class FrmMainWin99
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Resizes every control with whichever resizer the ResizerSet preference selects, then widens
	''' the tab headers to fit, showing a wait cursor the whole time.
	''' </summary>
	Public Sub FrmMainWin99_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
		Cursor = System.Windows.Forms.Cursors.WaitCursor
		System.Windows.Forms.Application.DoEvents()
		' ResizerSet 0 uses ActiveResizerDotNet1, and 0 is also the default when the setting is
		' absent. A value of 99 uses rs. Any other value skips control resizing, but the tab
		' headers below are still resized.
		If GetSetting(Get_sVersion, "Preferences", "ResizerSet", 0) = 0 Then
			ActiveResizerDotNet1.ResizeControls(Me)
		ElseIf GetSetting(Get_sVersion, "Preferences", "ResizerSet", 0) = 99 Then
			rs.ResizeAllControls(Me)
		End If
		System.Windows.Forms.Application.DoEvents()
		System.Windows.Forms.Application.DoEvents()

		On Error GoTo 0

		' Each tab header is the tab control's width divided by 6.5, so about six and a half
		' headers fit across. For example, a width of 650 gives headers 100 wide. The header
		' height is kept.
		SSTab1.ItemSize = New Size(SSTab1.Width / 6.5, SSTab1.ItemSize.Height)
		Cursor = System.Windows.Forms.Cursors.Default
	End Sub

	''' <summary>
	''' Closing the window runs the same shutdown routine as the Exit menu, but with a zero argument
	''' instead of 1.
	''' </summary>
	Public Sub FrmMainWin99_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		Dim Cancel As Short
		Exit_The_System(Cancel)
	End Sub

	''' <summary>
	''' Maps the four choices to the codes M, F, C and O in F1Book1. For the first three, the
	''' free-text box is hidden and given a fixed label. For the fourth, the box is shown again for
	''' the user to type into.
	''' </summary>
	Public Sub FORWHO_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FORWHO.SelectedIndexChanged
		If FORWHO.SelectedIndex = 0 Then
			' The typed text is stashed in Tag only while the box is still visible, before it is
			' hidden below, so that switching back to the fourth choice can restore it.
			If OTHERFORWHO.Visible Then
				OTHERFORWHO.Tag = OTHERFORWHO.Text
			End If
			OTHERFORWHO.Visible = False
			ResetFieldInF1Book((FORWHO.Name), "M", False)
			OTHERFORWHO.Text = "Petitioner"
			' Focus never passes through the hidden box, so its Leave handler is called here to
			' process the fixed text.
			OTHERFORWHO_Leave(OTHERFORWHO, New System.EventArgs())
		ElseIf FORWHO.SelectedIndex = 1 Then
			If OTHERFORWHO.Visible Then
				OTHERFORWHO.Tag = OTHERFORWHO.Text
			End If
			OTHERFORWHO.Visible = False
			ResetFieldInF1Book((FORWHO.Name), "F", False)
			OTHERFORWHO.Text = "Respondent"
			OTHERFORWHO_Leave(OTHERFORWHO, New System.EventArgs())
		ElseIf FORWHO.SelectedIndex = 2 Then
			If OTHERFORWHO.Visible Then
				OTHERFORWHO.Tag = OTHERFORWHO.Text
			End If
			OTHERFORWHO.Visible = False
			ResetFieldInF1Book((FORWHO.Name), "C", False)
			OTHERFORWHO.Text = "Court"
			OTHERFORWHO_Leave(OTHERFORWHO, New System.EventArgs())
		ElseIf FORWHO.SelectedIndex = 3 Then
			' Restoring from Tag only when the box was hidden keeps whatever the user is typing if
			' the fourth choice is picked again while the box is already visible.
			If OTHERFORWHO.Visible = False Then
				OTHERFORWHO.Text = CStr(OTHERFORWHO.Tag)
			End If
			OTHERFORWHO.Visible = True
			ResetFieldInF1Book((FORWHO.Name), "O", False)
			OTHERFORWHO.Focus()
		End If

	End Sub

	''' <summary>
	''' Highlights the combo with the same focus colour that MOMCOHABIT and MOMMFA use, and brings
	''' the first tab forward so the field is on view.
	''' </summary>
	Public Sub FORWHO_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FORWHO.Enter
		FORWHO.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
		SSTab1.SelectedIndex = 0
	End Sub

	Public Sub MAINTDAD_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles MAINTDAD.KeyPressEvent
		' Enter sends the value to the book without leaving the field.
		If eventArgs.keyAscii = Keys.Return Then
			ResetFieldInF1Book(MAINTDAD.Name, MAINTDAD.TextDisplay(), False)
		End If
	End Sub

	''' <summary>
	''' Unlike the Enter-key path, leaving the field also refreshes the labels that depend on the
	''' stored value.
	''' </summary>
	Public Sub MAINTDAD_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MAINTDAD.Leave
		ResetFieldInF1Book(MAINTDAD.Name, MAINTDAD.TextDisplay(), False)
		ReFreshLabels()
	End Sub

	Public Sub MAINTMOM_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles MAINTMOM.KeyPressEvent
		If eventArgs.keyAscii = Keys.Return Then
			ResetFieldInF1Book(MAINTMOM.Name, MAINTMOM.TextDisplay(), False)
		End If
	End Sub

	''' <summary>
	''' Same write-then-refresh as MAINTDAD_Leave.
	''' </summary>
	Public Sub MAINTMOM_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MAINTMOM.Leave
		ResetFieldInF1Book(MAINTMOM.Name, MAINTMOM.TextDisplay(), False)
		ReFreshLabels()
	End Sub

	''' <summary>
	''' Opens the case-notes text file that sits beside the current data file. Its name comes from
	''' replacing the last three characters of the current file name with TXT, so case01.abc becomes
	''' case01.TXT. Evaluation installs only see a warning.
	''' </summary>
	Public Sub mnuCaseNotes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCaseNotes.Click
		Dim strfileName As String
		Dim lngReturn As Integer
		Dim strToLoad As String

		On Error GoTo ErrorHandler

		If gsInstallType = "EVALUATION" Then
			ShowEvaluationWarning()
		Else


			strfileName = GetSetting(Get_sVersion, "FILELIST", "Currentfile", "")

			'if the file name is null the prompt to save the file first...
			If strfileName = "" Then
				Dim x As Short
				x = MsgBox("Current data must be saved first before viewing case notes." & Chr(13) & "Do you want to save the current data?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Save data first?")
				If x = MsgBoxResult.Yes Then
					savefile(False, 0)
					' gbSaveCancelled tells whether the save went through, and the modified flag
					' is cleared only when it did.
					If Not gbSaveCancelled Then F1Book1.Modified = False
					' The name is read again because the save is what records the new current
					' file.
					strfileName = GetSetting(Get_sVersion, "FILELIST", "Currentfile", "")
					strfileName = Strings.Left(strfileName, Len(strfileName) - 3) & "TXT"

					' In this branch the TXT file is not checked for, so loadCaseNotes always runs
					' before the shell opens it.
					loadCaseNotes(strfileName)
					' ShellEx opens the file with the "open" verb, so the program associated with
					' TXT files shows it. A zero return is treated as failure and reported.
					lngReturn = ShellEx(strfileName, EShellShowConstants.essSW_SHOWDEFAULT, "", "", "open", Me.Handle.ToInt32)
					If lngReturn = 0 Then
						MsgBox("Couldn't open NOTEPAD in order to view Case Notes", vbCritical, "Error Opening Case Notes")
					End If

				Else
					Exit Sub
				End If
			Else
				strToLoad = Strings.Left(strfileName, Len(strfileName) - 3) & "TXT"

				' A notes file that already exists is opened as it is; only a missing file goes
				' through loadCaseNotes first.
				If System.IO.File.Exists(strToLoad) = True Then
					lngReturn = ShellEx(strToLoad, EShellShowConstants.essSW_SHOWDEFAULT, "", "", "open", Me.Handle.ToInt32)
					If lngReturn = 0 Then
						MsgBox("Couldn't open NOTEPAD in order to view Case Notes", vbCritical, "Error Opening Case Notes")
					End If
				Else
					loadCaseNotes(strToLoad)
					lngReturn = ShellEx(strToLoad, EShellShowConstants.essSW_SHOWDEFAULT, "", "", "open", Me.Handle.ToInt32)
					If lngReturn = 0 Then
						MsgBox("Couldn't open NOTEPAD in order to view Case Notes", vbCritical, "Error Opening Case Notes")
					End If
				End If
			End If

		End If

		Exit Sub

' A runtime error in any branch above is logged rather than shown, and the handler then ends.
ErrorHandler:
		writeLogItem("MnuCaseNotes - error occurred - number = " & Err.Number & " -Description=> " & Err.Description, False)

	End Sub

	Private Sub mnucheck_Click()
	End Sub


	''' <summary>
	''' Offers to save unsaved work, then runs the update check; evaluation installs only get an
	''' explanatory message. On Error Resume Next means errors in this handler are ignored.
	''' </summary>
	Public Sub mnuCheckInternet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCheckInternet.Click
		On Error Resume Next

		If gsInstallType = "EVALUATION" Then
			Dim x As Object
			x = "This is a Trial version of the program and"
			x = x & vbCrLf & "therefore you are not able to check for updates from within the program."
			x = x & vbCrLf & "You must purchase a license to enable full update capability."
			MsgBox(x, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Trial Version Limitation")
		Else

			If F1Book1.Modified = True Then
				Dim y As Object
				y = MsgBox("Do you want to save your changes?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, Get_sFullVersionName(""))
				' No carries on with the unsaved changes still in the book, while Cancel skips the
				' check entirely.
				Select Case y
					Case MsgBoxResult.Yes
						mnuFileSave_Click(mnuFileSave, New System.EventArgs())
						' When the save leaves gbSaveCancelled set, the update check is skipped.
						If gbSaveCancelled = True Then GoTo ResetCursor
					Case MsgBoxResult.No
						'DO NOTHING
					Case MsgBoxResult.Cancel
						GoTo ResetCursor
				End Select
			End If

			'call routine to determine the last time updates were gotten from the internet...
			DetermineLastUpdate(True, Me, True)
		End If

' Every path, including both early exits, ends here, so the cursor always goes back to the
' default.
ResetCursor:
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub

	Private Sub mnuEvaluation_Click()
		VB6.ShowForm(frmEvaluation, 1, Me)

	End Sub

	''' <summary>
	''' Menu items share one handler and are told apart by their control-array index; only index 2
	''' does anything.
	''' </summary>
	Public Sub mnuPurchaseMethod_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPurchaseMethod.Click
		Dim Index As Short = mnuPurchaseMethod.GetIndex(eventSender)
		Dim X As Object
		Select Case Index
			Case 1
			Case 2

				' The purchase page opens only after the user confirms with OK.
				' frmExpirationWarning's window handle is passed as the owner.
				X = MsgBox("To purchase a Velrira Software product, first connect to the Internet and then click OK. Otherwise click Cancel.", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Check for Program Updates")
				If X = MsgBoxResult.Ok Then
					Call ShellEx("https://alvotrasoftware.com/purchase2025.asp", EShellShowConstants.essSW_SHOWDEFAULT, "", "", "open", frmExpirationWarning.Handle.ToInt32)
				End If
		End Select
	End Sub

	Private Sub mnuRegister_Click()
	End Sub

	''' <summary>
	''' Shows frmTransfer modally, with this form as its owner.
	''' </summary>
	Public Sub mnuTransferLicense_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTransferLicense.Click
		VB6.ShowForm(frmTransfer, 1, Me)
	End Sub

	Private Sub mnuRegistrationDashboard_Click()
		OpenRegDashboard()

	End Sub

	''' <summary>
	''' Opens the updates web page in the default handler, and any error from the shell call is
	''' ignored.
	''' </summary>
	Public Sub mnuWebUpdates_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuWebUpdates.Click
		On Error Resume Next

		Call ShellEx("https://www.alvotrasoftware.com/software-updates.asp", EShellShowConstants.essSW_SHOWDEFAULT, "", "", "open", Me.Handle.ToInt32)

	End Sub

	''' <summary>
	''' Index 0 is stored as N and index 1 as Y. Any other index, such as -1 when nothing is
	''' selected, writes nothing.
	''' </summary>
	Public Sub MOMCOHABIT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOMCOHABIT.SelectedIndexChanged
		If MOMCOHABIT.SelectedIndex = 0 Then
			ResetFieldInF1Book((MOMCOHABIT.Name), "N", False)
		ElseIf MOMCOHABIT.SelectedIndex = 1 Then
			ResetFieldInF1Book((MOMCOHABIT.Name), "Y", False)
		End If
	End Sub

	Private Sub MOMDAYCOSTSDK_KeyPress(ByRef KeyAscii As Short)
	End Sub

	Private Sub MOMDAYCOSTSDK_LostFocus()
	End Sub

	Private Sub MOMDAYCOSTSMK_KeyPress(ByRef KeyAscii As Short)
	End Sub

	Private Sub MOMDAYCOSTSMK_LostFocus()
	End Sub

	Private Sub MOMCOHABIT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOMCOHABIT.Enter
		MOMCOHABIT.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
	End Sub

	Private Sub MOMCOHABIT_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOMCOHABIT.Leave
		MOMCOHABIT.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
	End Sub

	Private Sub MOMEXMEDICALDK_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles MOMEXMEDICALDK.KeyPressEvent
		If eventArgs.keyAscii = Keys.Return Then
			ResetFieldInF1Book(MOMEXMEDICALDK.Name, MOMEXMEDICALDK.TextDisplay(), False)
		End If
	End Sub

	Private Sub MOMEXMEDICALDK_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOMEXMEDICALDK.Leave
		ResetFieldInF1Book(MOMEXMEDICALDK.Name, MOMEXMEDICALDK.TextDisplay(), False)
	End Sub

	Private Sub MOMEXMEDICALMK_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles MOMEXMEDICALMK.KeyPressEvent
		If eventArgs.keyAscii = Keys.Return Then
			ResetFieldInF1Book(MOMEXMEDICALMK.Name, MOMEXMEDICALMK.TextDisplay(), False)
		End If
	End Sub

	Private Sub MOMEXMEDICALMK_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOMEXMEDICALMK.Leave
		ResetFieldInF1Book(MOMEXMEDICALMK.Name, MOMEXMEDICALMK.TextDisplay(), False)
	End Sub

	Private Sub MOMMEDINSDK_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles MOMMEDINSDK.KeyPressEvent
		If eventArgs.keyAscii = Keys.Return Then
			ResetFieldInF1Book(MOMMEDINSDK.Name, MOMMEDINSDK.TextDisplay(), False)
		End If
	End Sub

	Private Sub MOMMEDINSDK_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOMMEDINSDK.Leave
		ResetFieldInF1Book(MOMMEDINSDK.Name, MOMMEDINSDK.TextDisplay(), False)
	End Sub

	Private Sub MOMMEDINSMK_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles MOMMEDINSMK.KeyPressEvent
		If eventArgs.keyAscii = Keys.Return Then
			ResetFieldInF1Book(MOMMEDINSMK.Name, MOMMEDINSMK.TextDisplay(), False)
		End If
	End Sub

	Private Sub MOMMEDINSMK_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOMMEDINSMK.Leave
		ResetFieldInF1Book(MOMMEDINSMK.Name, MOMMEDINSMK.TextDisplay(), False)
	End Sub

	''' <summary>
	''' The order is the reverse of MOMCOHABIT: index 0 is stored as Y and index 1 as N.
	''' </summary>
	Public Sub MOMMFA_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOMMFA.SelectedIndexChanged
		If MOMMFA.SelectedIndex = 0 Then
			ResetFieldInF1Book((MOMMFA.Name), "Y", False)
		ElseIf MOMMFA.SelectedIndex = 1 Then
			ResetFieldInF1Book((MOMMFA.Name), "N", False)
		End If
	End Sub

	''' <summary>
	''' Validates the child data before this field can be used. On success, it highlights the field
	''' and records it in SSTab1.Tag as the current field.
	''' </summary>
	Public Sub MOMMFA_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOMMFA.Enter
		Dim iTab As Short
		Dim selCol As Short
		Dim errorFound As Boolean

		iTab = 0
		errorFound = False
		selCol = 0
		' validateMOChildData returns its results through errorFound, iTab and selCol. When
		' errorFound is set, focus goes to the reported tab and column, and the field is
		' not marked as current.
		validateMOChildData("MOMMFA", errorFound, iTab, selCol, True)
		If errorFound Then
			SetMOChildErrorFocus(iTab, selCol)
		Else
			MOMMFA.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			SSTab1.Tag = "MOMMFA"
		End If
	End Sub

	''' <summary>
	''' Setting the tag to "None" marks that no validated field is current.
	''' </summary>
	Public Sub MOMMFA_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOMMFA.Leave
		MOMMFA.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
		SSTab1.Tag = "None"
	End Sub

	''' <summary>
	''' Brings tab 1 forward before validating, so the field and any reported error are on the
	''' visible tab.
	''' </summary>
	Public Sub MOMMFAKIDS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOMMFAKIDS.Enter
		Dim iTab As Short
		Dim selCol As Short
		Dim errorFound As Boolean
		iTab = 0

		SSTab1.SelectedIndex = 1
		errorFound = False
		selCol = 0
		validateMOChildData("MOMMFAKIDS", errorFound, iTab, selCol, True)
		' Label13.Tag receives SSTab1.Tag as it stands, before this field's name can overwrite it
		' below.
		Label13.Tag = SSTab1.Tag
		If errorFound Then
			SetMOChildErrorFocus(iTab, selCol)
		Else
			SSTab1.Tag = "MOMMFAKIDS"
		End If
	End Sub

	Public Sub MOMMFAKIDS_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles MOMMFAKIDS.KeyPressEvent
		If eventArgs.keyAscii = Keys.Return Then
			ResetFieldInF1Book(MOMMFAKIDS.Name, MOMMFAKIDS.TextDisplay(), False)

			' A count of zero disables MOMMFA and MFASUPPORTMOM and stores a zero support amount,
			' so support cannot be entered with no children. Any other number enables both
			' controls. Non-numeric text leaves them as they are. CInt rounds, so 0.4 counts as
			' zero.
			If IsNumeric(MOMMFAKIDS.TextDisplay) Then
				If CInt(MOMMFAKIDS.TextDisplay) = 0 Then
					MOMMFA.Enabled = False
					MFASUPPORTMOM.Enabled = False
					MFASUPPORTMOM.Text = 0
					ResetFieldInF1Book(MFASUPPORTMOM.Name, MFASUPPORTMOM.TextDisplay, False)
				Else
					MOMMFA.Enabled = True
					MFASUPPORTMOM.Enabled = True
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Repeats the Enter-key logic when focus leaves, then clears the current-field tag.
	''' </summary>
	Public Sub MOMMFAKIDS_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOMMFAKIDS.Leave
		ResetFieldInF1Book(MOMMFAKIDS.Name, MOMMFAKIDS.TextDisplay(), False)
		If IsNumeric(MOMMFAKIDS.TextDisplay) Then
			If CInt(MOMMFAKIDS.TextDisplay) = 0 Then
				MOMMFA.Enabled = False
				MFASUPPORTMOM.Enabled = False
				MFASUPPORTMOM.Text = 0
				ResetFieldInF1Book(MFASUPPORTMOM.Name, MFASUPPORTMOM.TextDisplay, False)
			Else
				MOMMFA.Enabled = True
				MFASUPPORTMOM.Enabled = True
			End If
		End If
		SSTab1.Tag = "None"
	End Sub

	''' <summary>
	''' Entering the support field brings tab 1 forward, the same tab that MOMMFAKIDS selects.
	''' </summary>
	Public Sub MFASUPPORTMOM_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MFASUPPORTMOM.Enter
		SSTab1.SelectedIndex = 1
	End Sub

	''' <summary>
	''' This field sends Text, not TextDisplay as the other masked fields do, both here and on
	''' Leave.
	''' </summary>
	Public Sub MFASUPPORTMOM_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles MFASUPPORTMOM.KeyPressEvent
		If eventArgs.keyAscii = Keys.Return Then
			ResetFieldInF1Book(MFASUPPORTMOM.Name, MFASUPPORTMOM.Text, False)
		End If
	End Sub

	Public Sub MFASUPPORTMOM_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MFASUPPORTMOM.Leave
		ResetFieldInF1Book(MFASUPPORTMOM.Name, MFASUPPORTMOM.Text, False)
	End Sub

	''' <summary>
	''' Loads the first recent file. SetClickTags(True) before the load and SetClickTags(False)
	''' after the refresh steps bracket the whole sequence.
	''' </summary>
	Public Sub mnufile1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnufile1.Click
		SetClickTags(True)
		recallrecentfile((1))
		SetCSTCaseNumVisibility()
		UpdateTotalChildCareCostLabels()
		UpDateChildrenNotOnWS()
		SetClickTags(False)

		'Have to switch to the child care tab if we're currently looking at the TANF tab
		If SSTab1.SelectedIndex = 4 Then
			SSTab1.SelectedIndex = 0
			' The change handler is called directly after setting the index, so the tab-0 setup
			' runs.
			SSTab1_SelectedIndexChanged(SSTab1, New System.EventArgs())
		End If

	End Sub

	''' <summary>
	''' Same load-and-refresh sequence for the second recent file, without the SetClickTags
	''' bracketing that mnufile1_Click uses.
	''' </summary>
	Public Sub mnufile2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnufile2.Click
		recallrecentfile((2))
		SetCSTCaseNumVisibility()
		UpdateTotalChildCareCostLabels()
		UpDateChildrenNotOnWS()

		'Have to switch to the child care tab if we're currently looking at the TANF tab
		If SSTab1.SelectedIndex = 4 Then
			SSTab1.SelectedIndex = 0
			SSTab1_SelectedIndexChanged(SSTab1, New System.EventArgs())
		End If
	End Sub

	''' <summary>
	''' Same sequence as mnufile2_Click, for recent file 3.
	''' </summary>
	Public Sub mnufile3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnufile3.Click
		recallrecentfile((3))
		SetCSTCaseNumVisibility()
		UpdateTotalChildCareCostLabels()
		UpDateChildrenNotOnWS()

		'Have to switch to the child care tab if we're currently looking at the TANF tab
		If SSTab1.SelectedIndex = 4 Then
			SSTab1.SelectedIndex = 0
			SSTab1_SelectedIndexChanged(SSTab1, New System.EventArgs())
		End If
	End Sub

	''' <summary>
	''' Same sequence as mnufile2_Click, for recent file 4.
	''' </summary>
	Public Sub mnufile4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnufile4.Click
		recallrecentfile((4))
		SetCSTCaseNumVisibility()
		UpdateTotalChildCareCostLabels()
		UpDateChildrenNotOnWS()

		'Have to switch to the child care tab if we're currently looking at the TANF tab
		If SSTab1.SelectedIndex = 4 Then
			SSTab1.SelectedIndex = 0
			SSTab1_SelectedIndexChanged(SSTab1, New System.EventArgs())
		End If
	End Sub

	''' <summary>
	''' Same sequence as mnufile2_Click, for recent file 5.
	''' </summary>
	Public Sub mnufile5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnufile5.Click
		recallrecentfile((5))
		SetCSTCaseNumVisibility()
		UpdateTotalChildCareCostLabels()
		UpDateChildrenNotOnWS()

		'Have to switch to the child care tab if we're currently looking at the TANF tab
		If SSTab1.SelectedIndex = 4 Then
			SSTab1.SelectedIndex = 0
			SSTab1_SelectedIndexChanged(SSTab1, New System.EventArgs())
		End If
	End Sub

	''' <summary>
	''' Same sequence as mnufile2_Click, for recent file 6.
	''' </summary>
	Public Sub mnufile6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnufile6.Click
		recallrecentfile((6))
		SetCSTCaseNumVisibility()
		UpdateTotalChildCareCostLabels()
		UpDateChildrenNotOnWS()

		'Have to switch to the child care tab if we're currently looking at the TANF tab
		If SSTab1.SelectedIndex = 4 Then
			SSTab1.SelectedIndex = 0
			SSTab1_SelectedIndexChanged(SSTab1, New System.EventArgs())
		End If
	End Sub

	''' <summary>
	''' Same sequence as mnufile2_Click, for recent file 7.
	''' </summary>
	Public Sub mnufile7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnufile7.Click
		recallrecentfile((7))
		SetCSTCaseNumVisibility()
		UpdateTotalChildCareCostLabels()
		UpDateChildrenNotOnWS()

		'Have to switch to the child care tab if we're currently looking at the TANF tab
		If SSTab1.SelectedIndex = 4 Then
			SSTab1.SelectedIndex = 0
			SSTab1_SelectedIndexChanged(SSTab1, New System.EventArgs())
		End If
	End Sub

	''' <summary>
	''' Same sequence as mnufile2_Click, for recent file 8.
	''' </summary>
	Public Sub mnufile8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnufile8.Click
		recallrecentfile((8))
		SetCSTCaseNumVisibility()
		UpdateTotalChildCareCostLabels()
		UpDateChildrenNotOnWS()

		'Have to switch to the child care tab if we're currently looking at the TANF tab
		If SSTab1.SelectedIndex = 4 Then
			SSTab1.SelectedIndex = 0
			SSTab1_SelectedIndexChanged(SSTab1, New System.EventArgs())
		End If
	End Sub

	''' <summary>
	''' Passes 1 to the shutdown routine, whereas the FormClosed handler passes 0.
	''' </summary>
	Public Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
		Exit_The_System((1))
	End Sub

	''' <summary>
	''' Opens a data file after offering to save unsaved changes, then refreshes every field, label
	''' and tab from F1Book1.
	''' </summary>
	Public Sub mnuFileOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileOpen.Click
		Dim SrcWarning As Short
		Dim FyiFile As Boolean
		Dim strfileName As String
		Dim strVersion As String
		Dim strMessage As String

		strVersion = Get_sVersion()
		strMessage = Get_sFullVersionName("")

		If F1Book1.Modified Then
			SrcWarning = MsgBox("Do you want to save your changes?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, strMessage & "-File Modified")

			Select Case SrcWarning
				Case MsgBoxResult.Yes
					strfileName = GetSetting(strVersion, "FILELIST", "Currentfile", "")
					' With no current file name, savefile is called with False; otherwise it gets
					' True, telling it whether a current file already exists.
					If strfileName = "" Then
						FyiFile = False
					Else
						FyiFile = True
					End If
					savefile((FyiFile), 0)
					' When the save leaves gbSaveCancelled set, the open is abandoned and the book stays
					' marked as modified.
					If gbSaveCancelled Then
						Exit Sub
					Else
						F1Book1.Modified = False
					End If
				Case MsgBoxResult.No
					'Do nothing
				Case MsgBoxResult.Cancel
					Exit Sub
			End Select
		End If
		' SetClickTags brackets the open and the label updates, and RefreshAllfieldsFromF1Book
		' runs only after it has been turned off.
		SetClickTags(True)
		openfile("", 0)

		SetCSTCaseNumVisibility()
		UpdateTotalChildCareCostLabels()
		UpDateChildrenNotOnWS()

		SetClickTags(False)
		RefreshAllfieldsFromF1Book()
		gRepaintOff = False
		If SSTab1.SelectedIndex = 4 Then
			SSTab1.SelectedIndex = 0
			SSTab1_SelectedIndexChanged(SSTab1, New System.EventArgs())
		End If

		' The modified flag is cleared last, after every refresh step, so the newly opened file
		' starts out unmodified.
		F1Book1.Modified = False

	End Sub
End Class
