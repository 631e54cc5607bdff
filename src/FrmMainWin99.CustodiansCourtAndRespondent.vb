' Event handlers for one tab of the main form: the sixth child's birth date, the custodian lists
' for children two to six, the child name control array, the cohabitation lists, the override
' button, the court fields and some of the respondent's expense fields. Each edit is written with
' ResetFieldInF1Book, keyed by the control's name or by a name built from its index, and dependent
' labels or field states are then recomputed. SSTab1.Tag records which child is being worked on,
' and Label13.Tag is a flag read by the name handlers. Entering a custodian list first validates
' the child data. Leaving it can reveal and clear the next child's row.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class FrmMainWin99
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Runs on Enter only. Input must be a date earlier than Now. If it is, the date is written and
	''' getDisableStatus(6) drives the CHILD6APPDE list, the field states and the focus. If it is
	''' not, a message is shown and the field is cleared and refocused. Example: "02-30-2010" fails
	''' IsDate and gets the format message.
	''' </summary>
	Public Sub CHILD6BIRTHDATE_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles CHILD6BIRTHDATE.KeyPressEvent
		If eventArgs.keyAscii = System.Windows.Forms.Keys.Return Then
			
			If Trim(CHILD6BIRTHDATE.TextDisplay) <> "" Then
				If IsDate(CHILD6BIRTHDATE.TextDisplay) Then
					' CDate of a date without a time gives midnight, so today's date passes this
					' test and tomorrow's date fails it.
					If CDate(CHILD6BIRTHDATE.TextDisplay) < Now Then
						' CStr(CDate(...)) writes the date in the system's date form rather than
						' the raw typed text.
						CSC_Utilities.ResetFieldInF1Book(CHILD6BIRTHDATE.Name, CStr(CDate(CHILD6BIRTHDATE.TextDisplay)), True)
						' DoEvents between the steps lets queued window messages run before the
						' next call is made.
						System.Windows.Forms.Application.DoEvents()
						Dim CHILDDisableStatus As Object = CSC_MO_UTILITIES.getDisableStatus(6)
						System.Windows.Forms.Application.DoEvents()
						' The status comes back as Object, and CBool turns it into the Boolean
						' these calls take.
						Call CSC_MO_UTILITIES.SetDisabledListContents(CBool(CHILDDisableStatus), CHILD6APPDE)
						System.Windows.Forms.Application.DoEvents()
						Call CSC_MO_UTILITIES.SetDisabledFieldStatus(6, CBool(CHILDDisableStatus))
						System.Windows.Forms.Application.DoEvents()
						' Focus moves only when the status is true and the list is also enabled.
						If CHILDDisableStatus And CHILD6APPDE.Enabled = True Then CHILD6APPDE.Focus()
					Else
						Dim x As Object = MsgBox("Invalid Date. Date must be before " & VB6.Format(Now, "MM - DD - YYYY"), MsgBoxStyle.Exclamation, "CHILD6BIRTHDATE")
						CHILD6BIRTHDATE.Text = ""
						CHILD6BIRTHDATE.Focus()
					End If
				Else
					Dim x As Object = MsgBox("Invalid Date. Use format MM-DD-YYYY.", MsgBoxStyle.Exclamation, "CHILD6BIRTHDATE")
					CHILD6BIRTHDATE.Text = ""
					CHILD6BIRTHDATE.Focus()
				End If
			Else
				' When the date is cleared, an empty value is written and the field status is
				' refreshed, but SetDisabledListContents is not called, so the list keeps its
				' current contents.
				CSC_Utilities.ResetFieldInF1Book(CHILD6BIRTHDATE.Name, "", True)
				Dim CHILDDisableStatus As Object = CSC_MO_UTILITIES.getDisableStatus(6)
				System.Windows.Forms.Application.DoEvents()
				Call CSC_MO_UTILITIES.SetDisabledFieldStatus(6, CBool(CHILDDisableStatus))
				System.Windows.Forms.Application.DoEvents()
				If CHILDDisableStatus And CHILD6APPDE.Enabled = True Then CHILD6APPDE.Focus()
			End If
		End If
	End Sub
	
	''' <summary>
	''' Applies the same date checks as the Enter key, but on .Text, and first sets SSTab1.Tag to 6.
	''' A valid date with a blank sixth child name is cleared silently and nothing is written. An
	''' empty field writes "" without refreshing the field status.
	''' </summary>
	Public Sub CHILD6BIRTHDATE_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD6BIRTHDATE.Leave
		SSTab1.Tag = 6
		
		If CHILD6BIRTHDATE.Text <> "" Then
			If IsDate(CHILD6BIRTHDATE.Text) Then
				' A blank name means the date has no child to belong to, so it is dropped with no
				' message.
				If Trim(CHILDNAME(6).Text) = "" Then
					CHILD6BIRTHDATE.Text = ""
				Else
					If CDate(CHILD6BIRTHDATE.Text) < Now Then
						CSC_Utilities.ResetFieldInF1Book(CHILD6BIRTHDATE.Name, CStr(CDate(CHILD6BIRTHDATE.Text)), True)
						System.Windows.Forms.Application.DoEvents()
						Dim CHILDDisableStatus As Object = CSC_MO_UTILITIES.getDisableStatus(6)
						System.Windows.Forms.Application.DoEvents()
						Call CSC_MO_UTILITIES.SetDisabledListContents(CBool(CHILDDisableStatus), CHILD6APPDE)
						System.Windows.Forms.Application.DoEvents()
						Call CSC_MO_UTILITIES.SetDisabledFieldStatus(6, CBool(CHILDDisableStatus))
						System.Windows.Forms.Application.DoEvents()
						If CHILDDisableStatus And CHILD6APPDE.Enabled = True Then CHILD6APPDE.Focus()
					Else
						Dim x As Object = MsgBox("Invalid Date. Date must be before " & VB6.Format(Now, "MM - DD - YYYY"), MsgBoxStyle.Exclamation, "CHILD6BIRTHDATE")
						CHILD6BIRTHDATE.Text = ""
						CHILD6BIRTHDATE.Focus()
					End If
				End If
			Else
				Dim x As Object = MsgBox("Invalid Date. Use format MM-DD-YYYY.", MsgBoxStyle.Exclamation, "CHILD6BIRTHDATE")
				CHILD6BIRTHDATE.Text = ""
				CHILD6BIRTHDATE.Focus()
			End If
		Else
			CSC_Utilities.ResetFieldInF1Book(CHILD6BIRTHDATE.Name, "", True)
		End If
		' Restores the white background on every exit path, including after an error message.
		CHILD6BIRTHDATE.CtlBackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
	End Sub
	
	''' <summary>
	''' Maps the list position to a code: 0 gives a single space, 1 gives "M" and 2 gives "F". Any
	''' other index, such as -1 after a clear, writes nothing, but the two visibility refreshes
	''' below still run. Children three to six use the same mapping.
	''' </summary>
	Public Sub CHILD2CUSTODIAN_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD2CUSTODIAN.SelectedIndexChanged
		
		If CHILD2CUSTODIAN.SelectedIndex = 0 Then
			CSC_Utilities.ResetFieldInF1Book(CHILD2CUSTODIAN.Name, " ", False)
		ElseIf CHILD2CUSTODIAN.SelectedIndex = 1 Then 
			CSC_Utilities.ResetFieldInF1Book(CHILD2CUSTODIAN.Name, "M", False)
		ElseIf CHILD2CUSTODIAN.SelectedIndex = 2 Then 
			CSC_Utilities.ResetFieldInF1Book(CHILD2CUSTODIAN.Name, "F", False)
		End If
		' Both visibility updates run after the write, so they see the new custodian value.
		CSC_MO_UTILITIES.SetMoSplitcustodyLabelVisibility()
		Call CSC_MO_UTILITIES.SetOvernightAdjustmentVisibility()
	End Sub
	
	''' <summary>
	''' Before a custodian can be picked for child 2, the child data is checked for index "2". On an
	''' error, SetMOChildErrorFocus moves focus to the field named by ErrorChild and ErrorIndex.
	''' Otherwise the list is highlighted and SSTab1.Tag is set to 2.
	''' </summary>
	Private Sub CHILD2CUSTODIAN_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD2CUSTODIAN.Enter
		Dim index As String
		Dim Errorfound As Boolean
		Dim ErrorChild As Short
		Dim ErrorIndex As Short
		
		index = "2"
		ErrorChild = 0
		Errorfound = False
		ErrorIndex = 0
		
		Call CSC_MO_UTILITIES.validateMOChildData(index, Errorfound, ErrorChild, ErrorIndex, True)
		If Errorfound = True Then
			Call CSC_MO_UTILITIES.SetMOChildErrorFocus(ErrorChild, ErrorIndex)
		Else
			CHILD2CUSTODIAN.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			SSTab1.Tag = 2
		End If
	End Sub
	
	
	''' <summary>
	''' Reveals the next child's row, child 3, when that row is hidden and child 2 has a non-blank
	''' name and a valid birth date. A visible child 3 row is left alone, so typed data is never
	''' wiped here.
	''' </summary>
	Private Sub CHILD2CUSTODIAN_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD2CUSTODIAN.Leave
		
		SSTab1.Tag = 2
		
		' 9/12/2011 only reset visibility of CHILDNAME(3) if it is NOT visible
		If CHILDNAME(3).Visible = False And Trim(CHILDNAME(2).Text) <> "" And IsDate(CHILD2BIRTHDATE.Text) Then
			Dim DeleteitemData As Object
			DeleteitemData = False
			' Keep this order: the call with False comes before the child 3 fields are cleared and
			' the row is shown, and the call with True comes after.
			Call CSC_MO_UTILITIES.add_removechild3FromSpread(DeleteitemData)
			CHILDNAME(3).Text = ""
			CHILD3BIRTHDATE.Text = ""
			Call CSC_MO_UTILITIES.child3visibility(True)

			DeleteitemData = True
			Call CSC_MO_UTILITIES.add_removechild3FromSpread(DeleteitemData)
			SSTab1.Tag = 2
			' Focus moves to the new name field only while the tab control is enabled.
			If SSTab1.Enabled = True Then CHILDNAME(3).Focus()
			System.Windows.Forms.Application.DoEvents()
		End If
		
		CHILD2CUSTODIAN.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
	End Sub
	
	Public Sub CHILD3CUSTODIAN_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD3CUSTODIAN.SelectedIndexChanged
		
		If CHILD3CUSTODIAN.SelectedIndex = 0 Then
			CSC_Utilities.ResetFieldInF1Book(CHILD3CUSTODIAN.Name, " ", False)
		ElseIf CHILD3CUSTODIAN.SelectedIndex = 1 Then 
			CSC_Utilities.ResetFieldInF1Book(CHILD3CUSTODIAN.Name, "M", False)
		ElseIf CHILD3CUSTODIAN.SelectedIndex = 2 Then 
			CSC_Utilities.ResetFieldInF1Book(CHILD3CUSTODIAN.Name, "F", False)
		End If
		CSC_MO_UTILITIES.SetMoSplitcustodyLabelVisibility()
		Call CSC_MO_UTILITIES.SetOvernightAdjustmentVisibility()
	End Sub
	
	''' <summary>
	''' Same validation as for child 2, using index "3". On success SSTab1.Tag becomes 3.
	''' </summary>
	Private Sub CHILD3CUSTODIAN_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD3CUSTODIAN.Enter
		Dim index As String
		Dim Errorfound As Boolean
		Dim ErrorChild As Short
		Dim ErrorIndex As Short
		
		index = "3"
		ErrorChild = 0
		Errorfound = False
		ErrorIndex = 0
		
		Call CSC_MO_UTILITIES.validateMOChildData(index, Errorfound, ErrorChild, ErrorIndex, True)
		If Errorfound = True Then
			Call CSC_MO_UTILITIES.SetMOChildErrorFocus(ErrorChild, ErrorIndex)
		Else
			CHILD3CUSTODIAN.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			SSTab1.Tag = 3
		End If
	End Sub
	
	
	''' <summary>
	''' Same reveal chain as child 2, one step on: child 3's name and date open the hidden child 4
	''' row.
	''' </summary>
	Private Sub CHILD3CUSTODIAN_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD3CUSTODIAN.Leave
		
		SSTab1.Tag = 3
		
		' 9/12/2011 only reset visibility of CHILDNAME(4) if it is NOT visible
		
		If CHILDNAME(4).Visible = False And Trim(CHILDNAME(3).Text) <> "" And IsDate(CHILD3BIRTHDATE.Text) Then
			Dim DeleteitemData As Object
			DeleteitemData = False
			' The False call, the clearing, the visibility change and the True call keep the same
			' order as in the child 2 handler.
			Call CSC_MO_UTILITIES.add_removechild4FromSpread(DeleteitemData)
			CHILDNAME(4).Text = ""
			CHILD4BIRTHDATE.Text = ""
			Call CSC_MO_UTILITIES.child4visibility(True)
			DeleteitemData = True
			Call CSC_MO_UTILITIES.add_removechild4FromSpread(DeleteitemData)
			SSTab1.Tag = 3
			If SSTab1.Enabled = True Then CHILDNAME(4).Focus()
			System.Windows.Forms.Application.DoEvents()
		End If
		CHILD3CUSTODIAN.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
	End Sub
	
	Public Sub CHILD4CUSTODIAN_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD4CUSTODIAN.SelectedIndexChanged
		
		If CHILD4CUSTODIAN.SelectedIndex = 0 Then
			CSC_Utilities.ResetFieldInF1Book(CHILD4CUSTODIAN.Name, " ", False)
		ElseIf CHILD4CUSTODIAN.SelectedIndex = 1 Then 
			CSC_Utilities.ResetFieldInF1Book(CHILD4CUSTODIAN.Name, "M", False)
		ElseIf CHILD4CUSTODIAN.SelectedIndex = 2 Then 
			CSC_Utilities.ResetFieldInF1Book(CHILD4CUSTODIAN.Name, "F", False)
		End If
		CSC_MO_UTILITIES.SetMoSplitcustodyLabelVisibility()
		Call CSC_MO_UTILITIES.SetOvernightAdjustmentVisibility()
	End Sub
	
	''' <summary>
	''' Validates child "4" before the custodian is chosen. On success the list is highlighted and
	''' SSTab1.Tag becomes 4.
	''' </summary>
	Private Sub CHILD4CUSTODIAN_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD4CUSTODIAN.Enter
		Dim index As String
		Dim Errorfound As Boolean
		Dim ErrorChild As Short
		Dim ErrorIndex As Short
		
		index = "4"
		ErrorChild = 0
		Errorfound = False
		ErrorIndex = 0
		
		Call CSC_MO_UTILITIES.validateMOChildData(index, Errorfound, ErrorChild, ErrorIndex, True)
		If Errorfound = True Then
			Call CSC_MO_UTILITIES.SetMOChildErrorFocus(ErrorChild, ErrorIndex)
		Else
			CHILD4CUSTODIAN.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			SSTab1.Tag = 4
		End If
	End Sub
	
	
	''' <summary>
	''' Child 4's name and valid date reveal the hidden child 5 row and clear it, using the same
	''' call order.
	''' </summary>
	Private Sub CHILD4CUSTODIAN_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD4CUSTODIAN.Leave
		
		SSTab1.Tag = 4
		
		' 9/12/2011 only reset visibility of CHILDNAME(5) if it is NOT visible
		
		If CHILDNAME(5).Visible = False And Trim(CHILDNAME(4).Text) <> "" And IsDate(CHILD4BIRTHDATE.Text) Then
			Dim DeleteitemData As Object
			DeleteitemData = False
			Call CSC_MO_UTILITIES.add_removechild5FromSpread(DeleteitemData)
			CHILDNAME(5).Text = ""
			CHILD5BIRTHDATE.Text = ""
			Call CSC_MO_UTILITIES.child5visibility(True)

			DeleteitemData = True
			Call CSC_MO_UTILITIES.add_removechild5FromSpread(DeleteitemData)
			SSTab1.Tag = 4
			If SSTab1.Enabled = True Then CHILDNAME(5).Focus()
			System.Windows.Forms.Application.DoEvents()
		End If
		
		CHILD4CUSTODIAN.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
	End Sub
	
	Public Sub CHILD5CUSTODIAN_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD5CUSTODIAN.SelectedIndexChanged
		
		If CHILD5CUSTODIAN.SelectedIndex = 0 Then
			CSC_Utilities.ResetFieldInF1Book(CHILD5CUSTODIAN.Name, " ", False)
		ElseIf CHILD5CUSTODIAN.SelectedIndex = 1 Then 
			CSC_Utilities.ResetFieldInF1Book(CHILD5CUSTODIAN.Name, "M", False)
		ElseIf CHILD5CUSTODIAN.SelectedIndex = 2 Then 
			CSC_Utilities.ResetFieldInF1Book(CHILD5CUSTODIAN.Name, "F", False)
		End If
		CSC_MO_UTILITIES.SetMoSplitcustodyLabelVisibility()
		Call CSC_MO_UTILITIES.SetOvernightAdjustmentVisibility()
	End Sub
	
	''' <summary>
	''' Validates child "5". On success SSTab1.Tag becomes 5.
	''' </summary>
	Private Sub CHILD5CUSTODIAN_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD5CUSTODIAN.Enter
		Dim index As String
		Dim Errorfound As Boolean
		Dim ErrorChild As Short
		Dim ErrorIndex As Short
		
		index = "5"
		ErrorChild = 0
		Errorfound = False
		ErrorIndex = 0
		
		Call CSC_MO_UTILITIES.validateMOChildData(index, Errorfound, ErrorChild, ErrorIndex, True)
		If Errorfound = True Then
			Call CSC_MO_UTILITIES.SetMOChildErrorFocus(ErrorChild, ErrorIndex)
		Else
			CHILD5CUSTODIAN.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			SSTab1.Tag = 5
		End If
	End Sub
	
	
	''' <summary>
	''' Child 5's name and valid date reveal the hidden child 6 row and clear it. Child 6's own
	''' Leave handler has no further row to open.
	''' </summary>
	Private Sub CHILD5CUSTODIAN_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD5CUSTODIAN.Leave
		
		SSTab1.Tag = 5
		
		' 9/12/2011 only reset visibility of CHILDNAME(6) if it is NOT visible
		
		If CHILDNAME(6).Visible = False And Trim(CHILDNAME(5).Text) <> "" And IsDate(CHILD5BIRTHDATE.Text) Then
			Dim DeleteitemData As Object
			DeleteitemData = False
			Call CSC_MO_UTILITIES.add_removechild6FromSpread(DeleteitemData)
			CHILDNAME(6).Text = ""
			CHILD6BIRTHDATE.Text = ""
			Call CSC_MO_UTILITIES.child6visibility(True)

			DeleteitemData = True
			Call CSC_MO_UTILITIES.add_removechild6FromSpread(DeleteitemData)
			SSTab1.Tag = 5
			If SSTab1.Enabled = True Then CHILDNAME(6).Focus()
			System.Windows.Forms.Application.DoEvents()
		End If
		
		CHILD5CUSTODIAN.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
	End Sub
	
	Public Sub CHILD6CUSTODIAN_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD6CUSTODIAN.SelectedIndexChanged
		
		If CHILD6CUSTODIAN.SelectedIndex = 0 Then
			CSC_Utilities.ResetFieldInF1Book(CHILD6CUSTODIAN.Name, " ", False)
		ElseIf CHILD6CUSTODIAN.SelectedIndex = 1 Then 
			CSC_Utilities.ResetFieldInF1Book(CHILD6CUSTODIAN.Name, "M", False)
		ElseIf CHILD6CUSTODIAN.SelectedIndex = 2 Then 
			CSC_Utilities.ResetFieldInF1Book(CHILD6CUSTODIAN.Name, "F", False)
		End If
		CSC_MO_UTILITIES.SetMoSplitcustodyLabelVisibility()
		Call CSC_MO_UTILITIES.SetOvernightAdjustmentVisibility()
	End Sub
	
	''' <summary>
	''' Validates child "6" before the custodian list takes input.
	''' </summary>
	Private Sub CHILD6CUSTODIAN_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD6CUSTODIAN.Enter
		Dim index As String
		Dim Errorfound As Boolean
		Dim ErrorChild As Short
		Dim ErrorIndex As Short
		
		index = "6"
		ErrorChild = 0
		Errorfound = False
		ErrorIndex = 0
		
		Call CSC_MO_UTILITIES.validateMOChildData(index, Errorfound, ErrorChild, ErrorIndex, True)
		If Errorfound = True Then
			Call CSC_MO_UTILITIES.SetMOChildErrorFocus(ErrorChild, ErrorIndex)
		Else
			CHILD6CUSTODIAN.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			SSTab1.Tag = 6
		End If
	End Sub
	
	
	''' <summary>
	''' Only resets the color and the tag. No reveal step follows the sixth child.
	''' </summary>
	Private Sub CHILD6CUSTODIAN_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD6CUSTODIAN.Leave
		CHILD6CUSTODIAN.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
		SSTab1.Tag = 6
	End Sub
	
	''' <summary>
	''' The control's index picks the child to remove. After removal the total child care cost
	''' labels are recomputed, so they reflect the smaller set.
	''' </summary>
	Private Sub CHILDNAME_EllipseClicked(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILDNAME.EllipseClicked
		Dim Index As Short = CHILDNAME.GetIndex(eventSender)
		
		RemoveAChild(Index)
		UpdateTotalChildCareCostLabels()
		
		CSC_MO_UTILITIES.Printdebugchildren()
	End Sub
	
	''' <summary>
	''' Switches SSTab1 to page 1 and validates the child at this index. The last argument is True
	''' only when Label13.Tag is "0", unlike the constant True passed by the custodian handlers. On
	''' success the name is selected and SSTab1.Tag is set to the index.
	''' </summary>
	Private Sub CHILDNAME_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILDNAME.Enter
		Dim Index As Short = CHILDNAME.GetIndex(eventSender)
		
		Dim ErrorIndex As Short
		Dim Errorfound As Boolean
		Dim ErrorChild As Short
		
		SSTab1.SelectedIndex = 1
		Errorfound = False
		ErrorIndex = 0
		Dim chk As Boolean
		If Label13.Tag <> "0" Then
			chk = False
		Else 
			chk = True
		End If
		
		Call CSC_MO_UTILITIES.validateMOChildData(CStr(Index), Errorfound, ErrorChild, ErrorIndex, chk)
		If Errorfound = True Then
			Call CSC_MO_UTILITIES.SetMOChildErrorFocus(ErrorChild, ErrorIndex)
		Else
			CHILDNAME(Index).SelStart = 0
			' The selection length uses the trimmed text, so for "Ann  " three characters are
			' selected.
			CHILDNAME(Index).SelLength = Len(Trim(CHILDNAME(Index).TextDisplay))
			SSTab1.Tag = Index
		End If
	End Sub
	
	Private Sub CHILDNAME_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles CHILDNAME.KeyPressEvent
		Dim Index As Short = CHILDNAME.GetIndex(eventSender)
		If eventArgs.keyAscii = System.Windows.Forms.Keys.Return Then
			' The field name is built from the index, so index 4 writes "CHILD4NAME", matching the
			' Leave handler.
			CSC_Utilities.ResetFieldInF1Book("CHILD" & CStr(Index) & "NAME", CHILDNAME(Index).Text, False)
		End If
	End Sub
	
	Private Sub CHILDNAME_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILDNAME.Leave
		Dim Index As Short = CHILDNAME.GetIndex(eventSender)
		
		' The worksheet field name is built from the index, so index 3 writes to "CHILD3NAME". The
		' KeyPress handler builds the same name, and both must stay in step.
		CSC_Utilities.ResetFieldInF1Book("CHILD" & CStr(Index) & "NAME", CHILDNAME(Index).Text, False)
		' A non-"0" Label13.Tag makes the tab tag come from Label3.Tag instead of the index.
		' Resetting Label13.Tag to "0" afterwards limits that to one exit, and it also makes the
		' next Enter validate with True.
		If Label13.Tag <> "0" Then
			SSTab1.Tag = Label3.Tag
		Else 
			SSTab1.Tag = Index
		End If
		Label13.Tag = "0"
	End Sub
	
	''' <summary>
	''' Index 0 writes "N" and index 1 writes "Y". Any other index writes nothing.
	''' </summary>
	Public Sub COHABIT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles COHABIT.SelectedIndexChanged
		
		If COHABIT.SelectedIndex = 0 Then
			CSC_Utilities.ResetFieldInF1Book(COHABIT.Name, "N", False)
		ElseIf COHABIT.SelectedIndex = 1 Then 
			CSC_Utilities.ResetFieldInF1Book(COHABIT.Name, "Y", False)
		End If
	End Sub
	
	Private Sub COHABIT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles COHABIT.Enter
		
		COHABIT.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
	End Sub
	
	
	Private Sub COHABIT_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles COHABIT.Leave
		
		COHABIT.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
	End Sub
	
	''' <summary>
	''' Picks whose override to set. If USEOPTIONALAMT is visible, 0 is passed. If both parents'
	''' lists are at index 2, the user is asked: Yes gives 1 and any other answer gives 2. If only
	''' the mother's list is at index 2, 1 is passed; if only the father's is, 2. If neither is, the
	''' Short keeps its default of 0.
	''' </summary>
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Dim UseOptional As String
		Dim UseOptionalIndex As Short
		
		If USEOPTIONALAMT.Visible = False Then
			If MOMUSEOPTIONALAMT.SelectedIndex = 2 Then
				If DADUSEOPTIONALAMT.SelectedIndex = 2 Then
					UseOptional = CStr(MsgBox("Click YES to enter Override for PETITIONER" & vbCrLf & vbCrLf & "Click NO to enter Override for RESPONDENT", MsgBoxStyle.Question + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel, "Select Override"))
					' Both sides pass through CStr in the same way, so they are equal only when
					' the Yes button was chosen.
					If UseOptional = CStr(MsgBoxResult.Yes) Then
						UseOptionalIndex = 1
					Else
						UseOptionalIndex = 2
					End If
					' Cancel first leaves the index at 2, but the early exit means
					' SetOverrideOptionalPercent is never called.
					If UseOptional = CStr(MsgBoxResult.Cancel) Then
						Exit Sub
					End If
				Else
					UseOptionalIndex = 1
				End If
			Else
				If DADUSEOPTIONALAMT.SelectedIndex = 2 Then
					UseOptionalIndex = 2
				End If
			End If
		Else
			UseOptionalIndex = 0
		End If
		CSC_MO_UTILITIES.SetOverrideOptionalPercent(UseOptionalIndex)
	End Sub
	
	''' <summary>
	''' Selects all the text on entry, so typing replaces the whole value.
	''' </summary>
	Public Sub COURTLINE2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles COURTLINE2.Enter
		
		COURTLINE2.SelStart = 0
		COURTLINE2.SelLength = Len(COURTLINE2.Text)
	End Sub
	
	''' <summary>
	''' Enter and Leave both write the same value, so the field is saved whichever way the user
	''' moves on.
	''' </summary>
	Public Sub COURTLINE2_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles COURTLINE2.KeyPressEvent
		If eventArgs.keyAscii = System.Windows.Forms.Keys.Return Then
			CSC_Utilities.ResetFieldInF1Book(COURTLINE2.Name, COURTLINE2.Text, False)
		End If
	End Sub
	
	
	Public Sub COURTLINE2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles COURTLINE2.Leave
		
		CSC_Utilities.ResetFieldInF1Book(COURTLINE2.Name, COURTLINE2.Text, False)
	End Sub
	
	Public Sub COURTNAME_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles COURTNAME.Enter
		COURTNAME.SelStart = 0
		COURTNAME.SelLength = Len(COURTNAME.Text)
	End Sub
	
	Public Sub COURTNAME_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles COURTNAME.KeyPressEvent
		If eventArgs.keyAscii = System.Windows.Forms.Keys.Return Then
			CSC_Utilities.ResetFieldInF1Book(COURTNAME.Name, COURTNAME.Text, False)
		End If
	End Sub
	
	
	Public Sub COURTNAME_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles COURTNAME.Leave
		CSC_Utilities.ResetFieldInF1Book(COURTNAME.Name, COURTNAME.Text, False)
	End Sub
	
	''' <summary>
	''' Unlike the other court fields, this puts the caret at the end of the number instead of
	''' selecting all of it.
	''' </summary>
	Public Sub COURTNO_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles COURTNO.Enter
		
		COURTNO.SelStart = Len(COURTNO.Text)
		COURTNO.SelLength = Len(COURTNO.Text)
	End Sub
	
	Public Sub COURTNO_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles COURTNO.KeyPressEvent
		If eventArgs.keyAscii = System.Windows.Forms.Keys.Return Then
			CSC_Utilities.ResetFieldInF1Book(COURTNO.Name, COURTNO.Text, False)
		End If
	End Sub
	
	
	Public Sub COURTNO_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles COURTNO.Leave
		CSC_Utilities.ResetFieldInF1Book(COURTNO.Name, COURTNO.Text, False)
	End Sub
	
	Public Sub CUSTODIAL_Click()
	End Sub
	''' <summary>
	''' Writes the display text with the True flag, then recomputes the Label25(13) visibility from
	''' LowIncomeLimitsApply, after the write so the new amount counts.
	''' </summary>
	Public Sub DADBUSEXP_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles DADBUSEXP.KeyPressEvent
		If eventArgs.keyAscii = System.Windows.Forms.Keys.Return Then
			CSC_Utilities.ResetFieldInF1Book(DADBUSEXP.Name, DADBUSEXP.TextDisplay, True)
			
			Label25(13).Visible = CSC_MO_UTILITIES.LowIncomeLimitsApply()
		End If
	End Sub
	
	''' <summary>
	''' Repeats the Enter-key write and the label refresh, so leaving the field gives the same
	''' result.
	''' </summary>
	Public Sub DADBUSEXP_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DADBUSEXP.Leave
		CSC_Utilities.ResetFieldInF1Book(DADBUSEXP.Name, DADBUSEXP.TextDisplay, True)
		
		Label25(13).Visible = CSC_MO_UTILITIES.LowIncomeLimitsApply()
	End Sub
	
	''' <summary>
	''' Same mapping as COHABIT: index 0 gives "N", index 1 gives "Y".
	''' </summary>
	Public Sub DADCOHABIT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DADCOHABIT.SelectedIndexChanged
		
		If DADCOHABIT.SelectedIndex = 0 Then
			CSC_Utilities.ResetFieldInF1Book(DADCOHABIT.Name, "N", False)
		ElseIf DADCOHABIT.SelectedIndex = 1 Then 
			CSC_Utilities.ResetFieldInF1Book(DADCOHABIT.Name, "Y", False)
		End If
		
	End Sub
	
	Public Sub DADDAYCOSTS_KeyPress(ByRef KeyAscii As Short)
	End Sub
	
	Public Sub DADDAYCOSTS_LostFocus()
	End Sub
	
	
	Private Sub DADDAYCOSTSDK_KeyPress(ByRef KeyAscii As Short)
	End Sub
	Private Sub DADDAYCOSTSDK_LostFocus()
	End Sub
	
	Private Sub DADDAYCOSTSMK_KeyPress(ByRef KeyAscii As Short)
	End Sub
	
	''' <summary>
	''' Writes the display text with the False flag when Enter is pressed.
	''' </summary>
	Public Sub DADEXMEDICAL_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles DADEXMEDICAL.KeyPressEvent
		If eventArgs.keyAscii = System.Windows.Forms.Keys.Return Then
			CSC_Utilities.ResetFieldInF1Book(DADEXMEDICAL.Name, DADEXMEDICAL.TextDisplay, False)
			
		End If
	End Sub
	
End Class
