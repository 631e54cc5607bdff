' Pushes edits from the caption fields and the per-child daycare controls into the workbook
' through CSC_Utilities.ResetFieldInF1Book, keyed by each control's Name. Text fields write when
' Enter is pressed and again on Leave. Child lists write when their selection changes and enable
' that child's two daycare amount fields. Entering a child control first runs
' CSC_MO_UTILITIES.validateMOChildData for that child number; on error, focus goes to
' SetMOChildErrorFocus, and otherwise the control is highlighted and SSTab1.Tag records the child.
' The birth-date key handler validates the date, writes it, then recomputes which child fields are
' disabled.
Partial Friend Class FrmMainWin99
	Inherits System.Windows.Forms.Form

	Private WithEvents _Line1_5 As Microsoft.VisualBasic.PowerPacks.LineShape
	Private WithEvents _Line1_6 As Microsoft.VisualBasic.PowerPacks.LineShape
	Private WithEvents _Line1_7 As Microsoft.VisualBasic.PowerPacks.LineShape
	Private WithEvents _Line1_8 As Microsoft.VisualBasic.PowerPacks.LineShape
	Private WithEvents _Line1_9 As Microsoft.VisualBasic.PowerPacks.LineShape
	Private WithEvents _Line1_1 As Microsoft.VisualBasic.PowerPacks.LineShape
	Private WithEvents _Line1_0 As Microsoft.VisualBasic.PowerPacks.LineShape
	Private WithEvents _Line1_4 As Microsoft.VisualBasic.PowerPacks.LineShape
	Private WithEvents _Line1_2 As Microsoft.VisualBasic.PowerPacks.LineShape
	Private WithEvents _Line1_3 As Microsoft.VisualBasic.PowerPacks.LineShape
	Private WithEvents Line2 As Microsoft.VisualBasic.PowerPacks.LineShape
	Private WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
	Private WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
	Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
	Public WithEvents F1BookMO As AxVCF150.AxF1Book
	Public WithEvents _label1_55 As System.Windows.Forms.Label
	Public WithEvents mnuCST As System.Windows.Forms.ToolStripMenuItem

	''' <summary>
	''' Repaint is off while the bounds are set to rows 1–600 and columns 1–150 and the active cell
	''' moves to (1,1), so the control redraws once when Repaint returns to True. The tab strip and
	''' edit bar are switched on only after repainting resumes.
	''' </summary>
	Public Sub all_Click()
		DisplayF1Book.Repaint = False
		DisplayF1Book.MinCol = 1
		DisplayF1Book.MinRow = 1
		DisplayF1Book.MaxRow = 600
		DisplayF1Book.MaxCol = 150

		DisplayF1Book.SetActiveCell(1, 1)
		DisplayF1Book.ShowActiveCell()
		DisplayF1Book.Repaint = True
		DisplayF1Book.ShowTabs = VCF150.F1ShowTabsConstants.F1TabsBottom
		DisplayF1Book.ShowEditBar = True
	End Sub
	''' <summary>
	''' Only recolours the control on entry; unlike the text fields below, its text is not selected.
	''' </summary>
	Private Sub ASOFDATE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ASOFDATE.Enter
		ASOFDATE.CtlBackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
		
	End Sub
	''' <summary>
	''' Typing does not reach the workbook; values are committed only by the Enter key or by Leave.
	''' </summary>
	Public Sub ATTORNEYFOR_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ATTORNEYFOR.Change
		
	End Sub
	''' <summary>
	''' The whole text is selected so that typing replaces it; an empty field gives a zero-length
	''' selection at position 0.
	''' </summary>
	Public Sub ATTORNEYFOR_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ATTORNEYFOR.Enter
		ATTORNEYFOR.SelStart = 0
		ATTORNEYFOR.SelLength = Len(ATTORNEYFOR.Text)
	End Sub
	Public Sub ATTORNEYFOR_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles ATTORNEYFOR.KeyPressEvent
		' Enter commits the value to the workbook without leaving the field.
		' Leave commits it again, so both paths must write the same thing.
		If eventArgs.keyAscii = Keys.Return Then
			CSC_Utilities.ResetFieldInF1Book(ATTORNEYFOR.Name, (ATTORNEYFOR.Text), False)
		End If
		
	End Sub
	''' <summary>
	''' Writes unconditionally, so an emptied field sends an empty string. The third argument is
	''' False for every text and list field here and True only for the birth-date writes.
	''' </summary>
	Public Sub ATTORNEYFOR_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ATTORNEYFOR.Leave
		CSC_Utilities.ResetFieldInF1Book(ATTORNEYFOR.Name, (ATTORNEYFOR.Text), False)
	End Sub
	''' <summary>
	''' All four next-page buttons make the same call, so the button pressed has no bearing on which
	''' tab comes next; SetNextTab alone decides.
	''' </summary>
	Public Sub bNextPage1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bNextPage1.Click
		CSC_Utilities.SetNextTab()
	End Sub
	Public Sub bNextPage2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bNextPage2.Click
		CSC_Utilities.SetNextTab()
	End Sub
	Public Sub bNextPage3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bNextPage3.Click
		CSC_Utilities.SetNextTab()
	End Sub
	Public Sub bNextPage4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bNextPage4.Click
		CSC_Utilities.SetNextTab()
	End Sub
	Public Sub CAPTIONLINE1_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CAPTIONLINE1.Change
		
	End Sub
	Public Sub CAPTIONLINE1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CAPTIONLINE1.Enter
		CAPTIONLINE1.SelStart = 0
		CAPTIONLINE1.SelLength = Len(CAPTIONLINE1.Text)
	End Sub
	''' <summary>
	''' Same double commit as ATTORNEYFOR: pressing Enter and then tabbing away writes the same text
	''' twice.
	''' </summary>
	Public Sub CAPTIONLINE1_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles CAPTIONLINE1.KeyPressEvent
		If eventArgs.keyAscii = Keys.Return Then
			CSC_Utilities.ResetFieldInF1Book(CAPTIONLINE1.Name, (CAPTIONLINE1.Text), False)
		End If
		
	End Sub
	Public Sub CAPTIONLINE1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CAPTIONLINE1.Leave
		CSC_Utilities.ResetFieldInF1Book(CAPTIONLINE1.Name, (CAPTIONLINE1.Text), False)
	End Sub
	Public Sub CASENO_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CASENO.Enter
		CASENO.SelStart = 0
		CASENO.SelLength = Len(CASENO.Text)
	End Sub
	''' <summary>
	''' Other keys pass through untouched; only Return (keyAscii 13) triggers a write.
	''' </summary>
	Public Sub CASENO_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles CASENO.KeyPressEvent
		If eventArgs.keyAscii = Keys.Return Then
			CSC_Utilities.ResetFieldInF1Book(CASENO.Name, (CASENO.Text), False)
		End If
		
	End Sub
	Public Sub CASENO_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CASENO.Leave
		CSC_Utilities.ResetFieldInF1Book(CASENO.Name, (CASENO.Text), False)
	End Sub
	''' <summary>
	''' This also fires when the Enter handler sets SelectedIndex to 2 on an empty list, so that
	''' default is written at once. The amount fields are enabled for any selection, and the totals
	''' labels refresh after each write.
	''' </summary>
	Public Sub CHILD1APPDE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD1APPDE.SelectedIndexChanged
		CSC_Utilities.ResetFieldInF1Book((CHILD1APPDE.Name), (CHILD1APPDE.Text), False)
		CHILD1DAYCAREMOMAMT.Enabled = True
		CHILD1DAYCAREDADAMT.Enabled = True
		CSC_MO_UTILITIES.UpdateTotalChildCareCostLabels()
	End Sub
	''' <summary>
	''' These locals receive the validation result; they start at False and 0, so if the call leaves
	''' them unchanged, the no-error branch runs.
	''' </summary>
	Private Sub CHILD1APPDE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD1APPDE.Enter
		Dim fldIndex As Short = 0
		Dim errorValid As Boolean = False
		Dim rangeIndex As Short = 0
		
		' With a selection already made, the child's two amount fields are enabled here. With none
		' (index -1), item 2 is selected, which raises SelectedIndexChanged and enables them
		' there, for example on a first visit to an untouched list.
		If CHILD1APPDE.SelectedIndex >= 0 Then
			CHILD1DAYCAREMOMAMT.Enabled = True
			CHILD1DAYCAREDADAMT.Enabled = True
		Else
			CHILD1APPDE.SelectedIndex = 2
		End If
		
		' The child number is passed as a string ("1" to "6" across the six handlers) with a final
		' True; the outcome decides whether focus is redirected.
		CSC_MO_UTILITIES.validateMOChildData("1", errorValid, fldIndex, rangeIndex, True)
		
		' On error, the highlight and the tab tag are skipped and focus is handed to the field and
		' range that validation reported. On success, SSTab1.Tag holds this child's number.
		If errorValid Then
			CSC_MO_UTILITIES.SetMOChildErrorFocus(fldIndex, rangeIndex)
		Else
			CHILD1APPDE.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			SSTab1.Tag = 1
		End If
		
	End Sub
	''' <summary>
	''' Writes only when SelectedIndex is above 0, so item 0 or no selection leaves the workbook as
	''' the last SelectedIndexChanged wrote it. The background returns to &amp;HFFFFFF either way.
	''' </summary>
	Private Sub CHILD1APPDE_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD1APPDE.Leave
		If CHILD1APPDE.SelectedIndex > 0 Then
			CSC_Utilities.ResetFieldInF1Book((CHILD1APPDE.Name), (CHILD1APPDE.Text), False)
		End If
		CHILD1APPDE.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
	End Sub
	''' <summary>
	''' Children 2 to 6 repeat child 1's three handlers with only the control names and child number
	''' changed; a change to one needs the same change in all six.
	''' </summary>
	Public Sub CHILD2APPDE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD2APPDE.SelectedIndexChanged
		CSC_Utilities.ResetFieldInF1Book((CHILD2APPDE.Name), (CHILD2APPDE.Text), False)
		CHILD2DAYCAREMOMAMT.Enabled = True
		CHILD2DAYCAREDADAMT.Enabled = True
		CSC_MO_UTILITIES.UpdateTotalChildCareCostLabels()
	End Sub
	Private Sub CHILD2APPDE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD2APPDE.Enter
		Dim fldIndex As Short = 0
		Dim errorValid As Boolean = False
		Dim rangeIndex As Short = 0
		
		If CHILD2APPDE.SelectedIndex >= 0 Then
			CHILD2DAYCAREMOMAMT.Enabled = True
			CHILD2DAYCAREDADAMT.Enabled = True
		Else
			CHILD2APPDE.SelectedIndex = 2
		End If
		
		CSC_MO_UTILITIES.validateMOChildData("2", errorValid, fldIndex, rangeIndex, True)
		
		If errorValid Then
			CSC_MO_UTILITIES.SetMOChildErrorFocus(fldIndex, rangeIndex)
		Else
			CHILD2APPDE.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			SSTab1.Tag = 2
		End If
		
	End Sub
	Private Sub CHILD2APPDE_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD2APPDE.Leave
		If CHILD2APPDE.SelectedIndex > 0 Then
			CSC_Utilities.ResetFieldInF1Book((CHILD2APPDE.Name), (CHILD2APPDE.Text), False)
		End If
		CHILD2APPDE.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
	End Sub
	Public Sub CHILD3APPDE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD3APPDE.SelectedIndexChanged
		CSC_Utilities.ResetFieldInF1Book((CHILD3APPDE.Name), (CHILD3APPDE.Text), False)
		CHILD3DAYCAREMOMAMT.Enabled = True
		CHILD3DAYCAREDADAMT.Enabled = True
		CSC_MO_UTILITIES.UpdateTotalChildCareCostLabels()
	End Sub
	Private Sub CHILD3APPDE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD3APPDE.Enter
		Dim fldIndex As Short = 0
		Dim errorValid As Boolean = False
		Dim rangeIndex As Short = 0
		
		If CHILD3APPDE.SelectedIndex >= 0 Then
			CHILD3DAYCAREMOMAMT.Enabled = True
			CHILD3DAYCAREDADAMT.Enabled = True
		Else
			CHILD3APPDE.SelectedIndex = 2
		End If
		
		CSC_MO_UTILITIES.validateMOChildData("3", errorValid, fldIndex, rangeIndex, True)
		
		If errorValid Then
			CSC_MO_UTILITIES.SetMOChildErrorFocus(fldIndex, rangeIndex)
		Else
			CHILD3APPDE.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			SSTab1.Tag = 3
		End If
		
	End Sub
	Private Sub CHILD3APPDE_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD3APPDE.Leave
		If CHILD3APPDE.SelectedIndex > 0 Then
			CSC_Utilities.ResetFieldInF1Book((CHILD3APPDE.Name), (CHILD3APPDE.Text), False)
		End If
		CHILD3APPDE.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
	End Sub
	Public Sub CHILD4APPDE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD4APPDE.SelectedIndexChanged
		CSC_Utilities.ResetFieldInF1Book((CHILD4APPDE.Name), (CHILD4APPDE.Text), False)
		CHILD4DAYCAREMOMAMT.Enabled = True
		CHILD4DAYCAREDADAMT.Enabled = True
		CSC_MO_UTILITIES.UpdateTotalChildCareCostLabels()
	End Sub
	Private Sub CHILD4APPDE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD4APPDE.Enter
		Dim fldIndex As Short = 0
		Dim errorValid As Boolean = False
		Dim rangeIndex As Short = 0
		
		If CHILD4APPDE.SelectedIndex >= 0 Then
			CHILD4DAYCAREMOMAMT.Enabled = True
			CHILD4DAYCAREDADAMT.Enabled = True
		Else
			CHILD4APPDE.SelectedIndex = 2
		End If
		
		CSC_MO_UTILITIES.validateMOChildData("4", errorValid, fldIndex, rangeIndex, True)
		
		If errorValid Then
			CSC_MO_UTILITIES.SetMOChildErrorFocus(fldIndex, rangeIndex)
		Else
			CHILD4APPDE.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			SSTab1.Tag = 4
		End If
		
	End Sub
	Private Sub CHILD4APPDE_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD4APPDE.Leave
		If CHILD4APPDE.SelectedIndex > 0 Then
			CSC_Utilities.ResetFieldInF1Book((CHILD4APPDE.Name), (CHILD4APPDE.Text), False)
		End If
		CHILD4APPDE.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
	End Sub
	Public Sub CHILD5APPDE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD5APPDE.SelectedIndexChanged
		CSC_Utilities.ResetFieldInF1Book((CHILD5APPDE.Name), (CHILD5APPDE.Text), False)
		CHILD5DAYCAREMOMAMT.Enabled = True
		CHILD5DAYCAREDADAMT.Enabled = True
		CSC_MO_UTILITIES.UpdateTotalChildCareCostLabels()
	End Sub
	Private Sub CHILD5APPDE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD5APPDE.Enter
		Dim fldIndex As Short = 0
		Dim errorValid As Boolean = False
		Dim rangeIndex As Short = 0
		
		If CHILD5APPDE.SelectedIndex >= 0 Then
			CHILD5DAYCAREMOMAMT.Enabled = True
			CHILD5DAYCAREDADAMT.Enabled = True
		Else
			CHILD5APPDE.SelectedIndex = 2
		End If
		
		CSC_MO_UTILITIES.validateMOChildData("5", errorValid, fldIndex, rangeIndex, True)
		
		If errorValid Then
			CSC_MO_UTILITIES.SetMOChildErrorFocus(fldIndex, rangeIndex)
		Else
			CHILD5APPDE.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			SSTab1.Tag = 5
		End If
		
	End Sub
	Private Sub CHILD5APPDE_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD5APPDE.Leave
		If CHILD5APPDE.SelectedIndex > 0 Then
			CSC_Utilities.ResetFieldInF1Book((CHILD5APPDE.Name), (CHILD5APPDE.Text), False)
		End If
		CHILD5APPDE.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
	End Sub
	Public Sub CHILD6APPDE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD6APPDE.SelectedIndexChanged
		CSC_Utilities.ResetFieldInF1Book((CHILD6APPDE.Name), (CHILD6APPDE.Text), False)
		CHILD6DAYCAREMOMAMT.Enabled = True
		CHILD6DAYCAREDADAMT.Enabled = True
		CSC_MO_UTILITIES.UpdateTotalChildCareCostLabels()
	End Sub
	Private Sub CHILD6APPDE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD6APPDE.Enter
		Dim fldIndex As Short = 0
		Dim errorValid As Boolean = False
		Dim rangeIndex As Short = 0
		
		If CHILD6APPDE.SelectedIndex >= 0 Then
			CHILD6DAYCAREMOMAMT.Enabled = True
			CHILD6DAYCAREDADAMT.Enabled = True
		Else
			CHILD6APPDE.SelectedIndex = 2
		End If
		
		CSC_MO_UTILITIES.validateMOChildData("6", errorValid, fldIndex, rangeIndex, True)
		
		If errorValid Then
			CSC_MO_UTILITIES.SetMOChildErrorFocus(fldIndex, rangeIndex)
		Else
			CHILD6APPDE.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			SSTab1.Tag = 6
		End If
		
	End Sub
	Private Sub CHILD6APPDE_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD6APPDE.Leave
		If CHILD6APPDE.SelectedIndex > 0 Then
			CSC_Utilities.ResetFieldInF1Book((CHILD6APPDE.Name), (CHILD6APPDE.Text), False)
		End If
		CHILD6APPDE.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
	End Sub
	''' <summary>
	''' Any text that is not a date, including an empty field, is replaced by yesterday's date
	''' before validation (entering on the 10th fills in the 9th). Nothing is written to the
	''' workbook here; that waits for the Enter key.
	''' </summary>
	Public Sub CHILD1BIRTHDATE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD1BIRTHDATE.Enter
		Dim fldIndex As Short = 0
		Dim errorValid As Boolean = False
		Dim rangeIndex As Short = 0
		
		
		If Not IsDate(CHILD1BIRTHDATE.Text) Then
			CHILD1BIRTHDATE.Text = CStr(DateAdd(Microsoft.VisualBasic.DateInterval.Day, -1, Today))
		End If
		
		CSC_MO_UTILITIES.validateMOChildData("1", errorValid, fldIndex, rangeIndex, True)
		
		If errorValid Then
			CSC_MO_UTILITIES.SetMOChildErrorFocus(fldIndex, rangeIndex)
		Else
			CHILD1BIRTHDATE.CtlBackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			SSTab1.Tag = 1
			CHILD1BIRTHDATE.Focus()
		End If
		
	End Sub
	''' <summary>
	''' Return has three outcomes: blank text writes an empty string and recomputes the disabled
	''' state, a past date is written and the state recomputed, and anything else shows a message
	''' and clears the field without writing.
	''' </summary>
	Public Sub CHILD1BIRTHDATE_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles CHILD1BIRTHDATE.KeyPressEvent
		Dim holdanswer As Object
		Dim disableStatus As Boolean
		If eventArgs.keyAscii = Keys.Return Then
			If Trim(CHILD1BIRTHDATE.Text) <> "" Then
				If (IsDate(CHILD1BIRTHDATE.Text)) Then
					' The text is converted to a Date for this comparison, so today's date becomes
					' midnight and is accepted, while tomorrow's is rejected.
					If CHILD1BIRTHDATE.Text < Now Then
						' CDate then CStr writes the date in the current culture's standard form
						' rather than exactly as typed.
						CSC_Utilities.ResetFieldInF1Book(CHILD1BIRTHDATE.Name, CStr(CDate(CHILD1BIRTHDATE.Text)), True)
						' Each DoEvents lets queued window messages run between steps, so other
						' handlers on this form can run at these points before the next status
						' call.
						System.Windows.Forms.Application.DoEvents()
						' Child 1's disabled status drives the list contents, the field states and
						' the focus move; focus jumps to the list only when the status is True and
						' the list is still enabled.
						disableStatus = CSC_MO_UTILITIES.getDisableStatus(1)
						System.Windows.Forms.Application.DoEvents()
						CSC_MO_UTILITIES.SetDisabledListContents(disableStatus, CHILD1APPDE)
						System.Windows.Forms.Application.DoEvents()
						CSC_MO_UTILITIES.SetDisabledFieldStatus(1, disableStatus)
						System.Windows.Forms.Application.DoEvents()
						If disableStatus And CHILD1APPDE.Enabled Then
							CHILD1APPDE.Focus()
						End If
					Else
						' The workbook keeps its previous value because nothing is written; the
						' field is emptied and refocused for a new entry.
						holdanswer = MsgBox("Invalid Date. Date must be before " & Microsoft.VisualBasic.Compatibility.VB6.Format(Now, "MM - DD - YYYY"), MsgBoxStyle.Exclamation, "Child1Birthdate")
						CHILD1BIRTHDATE.Text = ""
						CHILD1BIRTHDATE.Focus()
					End If
				Else
					holdanswer = MsgBox("Invalid Date. Use format MM-DD-YYYY.", MsgBoxStyle.Exclamation, "Child1Birthdate")
					CHILD1BIRTHDATE.Text = ""
					CHILD1BIRTHDATE.Focus()
				End If
			Else
				' The blank branch recomputes field status but does not call
				' SetDisabledListContents, so the list items stay as the last valid date left
				' them.
				CSC_Utilities.ResetFieldInF1Book(CHILD1BIRTHDATE.Name, "", True)
				disableStatus = CSC_MO_UTILITIES.getDisableStatus(1)
				System.Windows.Forms.Application.DoEvents()
				CSC_MO_UTILITIES.SetDisabledFieldStatus(1, disableStatus)
				System.Windows.Forms.Application.DoEvents()
				If disableStatus And CHILD1APPDE.Enabled Then
					CHILD1APPDE.Focus()
				End If
			End If
		End If
		
	End Sub
End Class
