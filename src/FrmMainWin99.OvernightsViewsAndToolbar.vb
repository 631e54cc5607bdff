' Handles edits on the main form's input controls and sends each committed value to
' ResetFieldInF1Book, keyed by the control's Name. Most fields commit both on the Enter key and on
' Leave, so a value reaches the book whichever way the user moves on. The overnight handlers
' range-check the count and use the CUSTODIAL field from GetSpecificField to decide whether an
' optional-amount combo is shown. When the worksheet tab (index 4) opens,
' SSTab1_SelectedIndexChanged drives oViewName_CheckedChanged, which turns the checked view button
' into a page-view name for SetPageviewGeneric. That tab also adds the two zoom buttons that
' Toolbar1_ButtonClick routes by index.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class FrmMainWin99
	Inherits System.Windows.Forms.Form
	
	Public Sub MOMWAGES_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles MOMWAGES.KeyPressEvent
		
		' The KeyPress handlers throughout compare keyAscii with Keys.Enter, so only the Enter key
		' commits the value; every other key falls through untouched.
		If eventArgs.keyAscii = System.Windows.Forms.Keys.Enter Then
			' VB's And evaluates both sides. The cap runs before ResetFieldInF1Book reads
			' TextDisplay: in an evaluation install, typing 2500 shows the message and sets the
			' text to 1000 first.
			If gsInstallType = "EVALUATION" And MOMWAGES.TextDisplay > 1000 Then
				MsgBox("Sorry...in this Trial version the petitioners wages are limited to a maximum of $1000", MsgBoxStyle.Exclamation, "Feature Limited in Trial Version")
				MOMWAGES.Text = "1000"
			End If
			Call ResetFieldInF1Book(MOMWAGES.Name, MOMWAGES.TextDisplay, False)
			' Re-evaluated after the new wage is written, so the label reflects the stored value
			' rather than the previous one.
			Label25(13).Visible = LowIncomeLimitsApply
		End If
	End Sub
	
	''' <summary>
	''' Repeats the Enter-key logic so that tabbing or clicking away applies the same trial cap and
	''' write.
	''' </summary>
	Public Sub MOMWAGES_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOMWAGES.Leave
		If gsInstallType = "EVALUATION" And MOMWAGES.TextDisplay > 1000 Then
			MsgBox("Sorry...in this Trial version the petitioners wages are limited to a maximum of $1000", MsgBoxStyle.Exclamation, "Feature Limited in Trial Version")
			MOMWAGES.Text = "1000"
		End If
		Call ResetFieldInF1Book(MOMWAGES.Name, MOMWAGES.TextDisplay, False)
		Label25(13).Visible = LowIncomeLimitsApply
	End Sub
	
	''' <summary>
	''' Maps list positions to stored codes: 0 to N, 1 to Y, 2 to O. Only O shows Command1. Any
	''' other index, such as -1 when nothing is selected, writes nothing and leaves Command1 as it
	''' was.
	''' </summary>
	Private Sub DADUSEOPTIONALAMT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DADUSEOPTIONALAMT.SelectedIndexChanged
		
		If DADUSEOPTIONALAMT.SelectedIndex = 0 Then
			Call ResetFieldInF1Book(DADUSEOPTIONALAMT.Name, "N", False)
			
			Command1.Visible = False
		ElseIf DADUSEOPTIONALAMT.SelectedIndex = 1 Then 
			Call ResetFieldInF1Book(DADUSEOPTIONALAMT.Name, "Y", False)
			
			Command1.Visible = False
		ElseIf DADUSEOPTIONALAMT.SelectedIndex = 2 Then 
			Call ResetFieldInF1Book(DADUSEOPTIONALAMT.Name, "O", False)
			
			Command1.Visible = True
		End If
	End Sub
	
	Private Sub DADUSEOPTIONALAMT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DADUSEOPTIONALAMT.Enter
		' Gives the focused combo the same pale highlight that PERIOD_Enter uses.
		DADUSEOPTIONALAMT.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
	End Sub
	
	
	Public Sub oSummary_Click()
 
	End Sub
	
	Public Sub oTaxAdj_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles oTaxAdj.CheckedChanged
		
		' eventSender is late bound under Option Strict Off. Only the button becoming checked
		' rebuilds the view, so the companion button's unchecking does not trigger a second
		' rebuild.
		If eventSender.Checked Then
			Set_TaxAdj_view()
			
		End If
	End Sub
	
	Public Sub OTHERFORWHO_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles OTHERFORWHO.KeyPressEvent
		
		If eventArgs.keyAscii = System.Windows.Forms.Keys.Enter Then
			Call ResetFieldInF1Book(OTHERFORWHO.Name, OTHERFORWHO.Text, False)
			
		End If
	End Sub
	
	Public Sub OTHERFORWHO_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OTHERFORWHO.Leave
		Call ResetFieldInF1Book(OTHERFORWHO.Name, OTHERFORWHO.Text, False)
		
	End Sub
	
	Public Sub MOMOVERNIGHTS_change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOMOVERNIGHTS.Change
		Dim iAns As Object
		' Any error, including a failed CShort conversion, jumps to the Change label, which exits
		' quietly without showing a message.
		On Error GoTo Change
		' Overnights must be 0 to 183. An out of range value has its whole text selected, then
		' replaced with 0. Text that CShort cannot convert, such as an empty box, ends the routine.
		If CShort(MOMOVERNIGHTS.TextDisplay) > 183 Or CShort(MOMOVERNIGHTS.TextDisplay) < 0 Then
			' Selecting the whole text first lets the SelText assignment below replace it entirely
			' with 0, rather than inserting at the caret.
			MOMOVERNIGHTS.SelStart = 0
			MOMOVERNIGHTS.SelLength = Len(MOMOVERNIGHTS.TextDisplay)
			iAns = MsgBox("WARNING! Non-custodian has more than 50% of child's time! Check designation of custodian.", MsgBoxStyle.Exclamation, "Invalid Entry")
			MOMOVERNIGHTS.SelText = CStr(0)
			Exit Sub
		End If
		
		' When the custodial code is anything but F, the mom's optional-amount combo is shown. On
		' first use, when nothing is selected (-1), it defaults to index 1 and the overnights
		' value is written. After that, writing is left to the Enter and Leave handlers.
		If GetSpecificField("CUSTODIAL") <> "F" Then
			MOMUSEOPTIONALAMT.Visible = True
			If MOMUSEOPTIONALAMT.SelectedIndex = -1 Then
				MOMUSEOPTIONALAMT.SelectedIndex = 1
				Call ResetFieldInF1Book(MOMOVERNIGHTS.Name, MOMOVERNIGHTS.TextDisplay, False)
			End If
		End If
		
Change: 
		Exit Sub

	End Sub
	
	Public Sub MOMOVERNIGHTS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOMOVERNIGHTS.Enter
		
	End Sub
	
	Public Sub MOMOVERNIGHTS_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles MOMOVERNIGHTS.KeyPressEvent
		
		If eventArgs.keyAscii = System.Windows.Forms.Keys.Enter Then
			' Unlike the dad's OVERNIGHTS handlers, these pass True as the third argument.
			Call ResetFieldInF1Book(MOMOVERNIGHTS.Name, MOMOVERNIGHTS.TextDisplay, True)
		End If
	End Sub

	Public Sub MOMOVERNIGHTS_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOMOVERNIGHTS.Leave
		Call ResetFieldInF1Book(MOMOVERNIGHTS.Name, MOMOVERNIGHTS.TextDisplay, True)

	End Sub
	
	
	
	Public Sub oTaxDetail_Click()

	End Sub
	
	''' <summary>
	''' This routine has no Handles clause and no event arguments, so it runs only when called
	''' directly.
	''' </summary>
	Public Sub OTHERMAINTMOM_Click()
        Dim iKeyCode As Object

        If iKeyCode = Keys.Return Then
			Call ResetFieldInF1Book(OTHERMAINTMOM.Name, OTHERMAINTMOM.Text, False)
			
		End If
	End Sub
	
	Public Sub OTHERMAINTDAD_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles OTHERMAINTDAD.KeyPressEvent

		' The maintenance fields store TextDisplay here, while the Click routines use Text.
		If eventArgs.keyAscii = System.Windows.Forms.Keys.Enter Then
			Call ResetFieldInF1Book(OTHERMAINTDAD.Name, OTHERMAINTDAD.TextDisplay, False)
			
		End If
	End Sub
	
	Public Sub OTHERMAINTDAD_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OTHERMAINTDAD.Leave
		Call ResetFieldInF1Book(OTHERMAINTDAD.Name, OTHERMAINTDAD.TextDisplay, False)
		
	End Sub
	
	Private Sub OTHERMAINTMOM_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles OTHERMAINTMOM.KeyPressEvent

		If eventArgs.keyAscii = System.Windows.Forms.Keys.Enter Then
			Call ResetFieldInF1Book(OTHERMAINTMOM.Name, OTHERMAINTMOM.TextDisplay, False)

		End If
	End Sub
	
	Public Sub OTHERMAINTMOM_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OTHERMAINTMOM.Leave
		Call ResetFieldInF1Book(OTHERMAINTMOM.Name, OTHERMAINTMOM.TextDisplay, False)

	End Sub
	
	Public Sub OTHERMAINTDAD_Click()
        Dim iKeyCode As Object

		If iKeyCode = Keys.Return Then
			Call ResetFieldInF1Book(OTHERMAINTDAD.Name, OTHERMAINTDAD.Text, False)
			
		End If
		
	End Sub
	
	
	''' <summary>
	''' Not wired to any event. The upper bound here is 182, where the Change handler uses 183. Any
	''' conversion error goes to GoTo0 and ends silently.
	''' </summary>
	Public Sub OVERNIGHTS_Click()
		
		On Error GoTo GoTo0
		Dim iAns As Object
		
		If CShort(OVERNIGHTS.Text) > 182 Or CShort(OVERNIGHTS.Text) < 0 Then
			OVERNIGHTS.SelStart = 0
			OVERNIGHTS.SelLength = Len(OVERNIGHTS.Text)
			iAns = MsgBox("WARNING! Non-custodian has more than 50% of child's time! Check designation of custodian.", MsgBoxStyle.Exclamation, "Invalid Entry")
			OVERNIGHTS.SelText = CStr(0)
			Exit Sub
		End If
		
		' Example: with custodial not M, 120 shows USEOPTIONALAMT and 100 hides it. Whatever the
		' custodial value, a count of 109 or less resets the selection to index 0.
		If CShort(OVERNIGHTS.Text) > 109 Then
			If GetSpecificField("CUSTODIAL") <> "M" Then
				USEOPTIONALAMT.Visible = True
			End If
		Else
			USEOPTIONALAMT.SelectedIndex = 0
			If GetSpecificField("CUSTODIAL") <> "M" Then
				USEOPTIONALAMT.Visible = False
			End If
		End If

        Exit Sub
GoTo0: 
		
	End Sub
	
	Public Sub OVERNIGHTS_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OVERNIGHTS.Change
		Dim iAns As Object
		On Error GoTo Change
		
		If CShort(OVERNIGHTS.TextDisplay) > 183 Or CShort(OVERNIGHTS.TextDisplay) < 0 Then
			OVERNIGHTS.SelStart = 0
			OVERNIGHTS.SelLength = Len(OVERNIGHTS.TextDisplay)
			iAns = MsgBox("WARNING! Non-custodian has more than 50% of child's time! Check designation of custodian.", MsgBoxStyle.Exclamation, "Invalid Entry")
			OVERNIGHTS.SelText = CStr(0)
			Exit Sub
		End If
		
		' Mirrors the mom handler with the roles swapped: the dad's combo appears whenever
		' custodial is not M, and it defaults to index 1 the first time.
		If GetSpecificField("CUSTODIAL") <> "M" Then
			USEOPTIONALAMT.Visible = True
			If USEOPTIONALAMT.SelectedIndex = -1 Then
				USEOPTIONALAMT.SelectedIndex = 1
				Call ResetFieldInF1Book(OVERNIGHTS.Name, OVERNIGHTS.TextDisplay, False)
				
			End If
		End If
		
Change: 
		Exit Sub
	End Sub
	
	Public Sub OVERNIGHTS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OVERNIGHTS.Enter
	End Sub
	
	Public Sub OVERNIGHTS_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles OVERNIGHTS.KeyPressEvent
		
		If eventArgs.keyAscii = System.Windows.Forms.Keys.Enter Then
			Call ResetFieldInF1Book(OVERNIGHTS.Name, OVERNIGHTS.TextDisplay, False)
		End If
	End Sub
	
	Public Sub OVERNIGHTS_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OVERNIGHTS.Leave
		Call ResetFieldInF1Book(OVERNIGHTS.Name, OVERNIGHTS.TextDisplay, False)
		
        ' Only the dad's Leave refreshes labels after writing; the mom's does not.
        Call ReFreshLabels
    End Sub
	
	Public Sub oViewName_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles oViewName.CheckedChanged
		' The control array reports which button raised the event, and every button in the array
		' shares this handler.
		Dim Index As Short = oViewName.GetIndex(eventSender)
		
		Dim i, lSelected_Color, lOther_Color As Object
		
		' All buttons get the "other" color, then the chosen one is recolored, so exactly one
		' shows the selected color.
		If eventSender.Checked Then
			
			lSelected_Color = &HC0
			lOther_Color = &HC0C0
			
			' Errors while recoloring the array are ignored. On Error GoTo 0 restores normal error
			' raising before the view switch.
			On Error Resume Next
			
			For i = 0 To oViewName.UBound
				oViewName(i).ForeColor = System.Drawing.ColorTranslator.FromOle(lOther_Color)
			Next i
			
			oViewName(Index).ForeColor = System.Drawing.ColorTranslator.FromOle(lSelected_Color)
			On Error GoTo 0
			
            Dim sPageView As String
            ' Index 2 gives the mom page, 1 the dad page and 0 VIEWPAGE1. Both branches of case 0
            ' give the same name, so LOWINCOMEAPPLIES does not change the result. For 3 and 4,
            ' split custody (S) picks the split or divided sheet. Any unlisted index exits without
            ' changing the view.
            Select Case Index

            Case 2
                sPageView = "VIEWMOMPAGE1"
            Case 1
                sPageView = "VIEWDADPAGE1"
                
            Case 0
                If GetSpecificField("LOWINCOMEAPPLIES") = "0" Then
                    sPageView = "VIEWPAGE1"
                Else
                    sPageView = "VIEWPAGE1"
                End If
            Case 4
                If GetSpecificField("CUSTODIAL") = "S" Then
                    sPageView = "VIEWCRITERIADIVIDED"
                Else
                    sPageView = "VIEWCRITERIA"
                End If
            Case 3
                If GetSpecificField("CUSTODIAL") = "S" Then
                    sPageView = "VIEWCCTCWKSHTSplit"
                Else
                    sPageView = "VIEWCCTCWKSHT"
                End If

            Case 20


                ' Repaint stays off while the sheet is resized to 600 rows by 150 columns and the
                ' cursor is put at A1. The designer then opens with tabs and edit bar visible. The
                ' tab-change handler later turns both off again and unchecks view 20.
                DisplayF1Book.Repaint = False
                DisplayF1Book.ShowTabs = VCF150.F1ShowTabsConstants.F1TabsBottom
                DisplayF1Book.ShowEditBar = True
                DisplayF1Book.MinCol = 1
                DisplayF1Book.MinRow = 1
                DisplayF1Book.MaxRow = 600
                DisplayF1Book.MaxCol = 150
                DisplayF1Book.SetActiveCell(1, 1)
                DisplayF1Book.ShowActiveCell()
                DisplayF1Book.Repaint = True
                DisplayF1Book.AllowDesigner = True

                DisplayF1Book.LaunchDesigner()

                Exit Sub
            Case Else
                Exit Sub
            End Select
            SetPageviewGeneric(sPageView)
            DisplayF1Book.Focus()
		End If
		
	End Sub
	
	Public Sub PERIOD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PERIOD.SelectedIndexChanged
		
		' Index 0 stores A and annual labels, index 1 stores M and monthly labels. Any other index
		' changes nothing.
		If PERIOD.SelectedIndex = 0 Then
			Call ResetFieldInF1Book(PERIOD.Name, "A", False)
			Label25(9).Text = "Total Annual Income"
			Label32(26).Text = "ANNUAL Parental Expenses for Other Persons"
		ElseIf PERIOD.SelectedIndex = 1 Then 
			Call ResetFieldInF1Book(PERIOD.Name, "M", False)
			Label25(9).Text = "Total Monthly Income"
			Label32(26).Text = "MONTHLY Parental Expenses for Other Persons"
		End If
		
	End Sub
	
	Public Sub PERIOD_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PERIOD.Enter
		PERIOD.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
		' Moving focus here also switches the tab strip to tab 2, which runs
		' SSTab1_SelectedIndexChanged when the tab actually changes.
		SSTab1.SelectedIndex = 2
	End Sub
	
	Private Sub PERIOD_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PERIOD.Leave
		PERIOD.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
	End Sub
	
	Public Sub PETITIONER_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PETITIONER.Enter
		' Selecting all the text on entry means typing replaces the name instead of appending to
		' it.
		PETITIONER.SelStart = 0
		PETITIONER.SelLength = Len(PETITIONER.Text)
	End Sub
	
	Public Sub PETITIONER_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles PETITIONER.KeyPressEvent
		
		If eventArgs.keyAscii = System.Windows.Forms.Keys.Enter Then
			Call ResetFieldInF1Book(PETITIONER.Name, PETITIONER.Text, False)
		End If
	End Sub
	
	Public Sub PETITIONER_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PETITIONER.Leave
		Call ResetFieldInF1Book(PETITIONER.Name, PETITIONER.Text, False)
	End Sub
	
	Public Sub RESPONDENT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RESPONDENT.Enter
		RESPONDENT.SelStart = 0
		RESPONDENT.SelLength = Len(RESPONDENT.Text)
	End Sub
	
	Public Sub RESPONDENT_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles RESPONDENT.KeyPressEvent
		
		If eventArgs.keyAscii = System.Windows.Forms.Keys.Enter Then
			Call ResetFieldInF1Book(RESPONDENT.Name, RESPONDENT.Text, False)
		End If
	End Sub
	
	Public Sub RESPONDENT_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RESPONDENT.Leave
		Call ResetFieldInF1Book(RESPONDENT.Name, RESPONDENT.Text, False)
	End Sub
	
	Private Sub SNEAKPEEK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SNEAKPEEK.Click
		
	End Sub
	
	Public Sub SSTab1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SSTab1.SelectedIndexChanged
		Dim sCurPackage As Object
		' Keeps its value between calls. It is seeded with tab 0, the one Main shows first, and
		' updated at the end of every call, so on entry it holds the tab being left. The check
		' below therefore validates child data only when leaving tab 1.
		Static iPage As Short = 0
        Dim ZoomOutButton, ZoomInButton As ComctlLib.Button

		' Tab 4 shows the worksheet. Split custody exposes the mom and dad views (2 and 1) and
		' hides the combined view 0; other custody does the reverse.
		If SSTab1.SelectedIndex = 4 Then
            If GetSpecificField("CUSTODIAL") = "S" Then
                oViewName(2).Visible = True
                oViewName(1).Visible = True
                oViewName(0).Visible = False
                ' With split custody the mom page opens unless the dad's or the mom's was chosen.
                If Not (oViewName(2).Checked Or oViewName(1).Checked) Then oViewName(2).Checked = True
            Else
                oViewName(2).Visible = False
                oViewName(1).Visible = False
                oViewName(0).Visible = True
            End If

            Dim ViewIndex As Short

            ' With split custody, view 1 or 2 is always found checked here.
            For ViewIndex = 0 To 4 '  make sure there's a checked view!
                If oViewName(ViewIndex).Checked Then Exit For
            Next ViewIndex
            ' If no view from 0 to 4 is checked, the loop ends at 5, which is clamped to 4.
            ' Example: nothing checked, so ViewIndex becomes 5 and then 4.
            If ViewIndex > 4 Then ViewIndex = 4
            ' A hidden choice falls back to view 1 when view 0 is hidden (split custody),
            ' otherwise to view 0.
            If Not oViewName(ViewIndex).Visible Then
                Select Case oViewName(0).Visible
                    Case False
                        ViewIndex = 1
                        oViewName(ViewIndex).Checked = True
                    Case True
                        ViewIndex = 0
                        oViewName(ViewIndex).Checked = True
                End Select
            End If
			' Calling the handler directly shows the page even when no Checked value changed and
			' so no CheckedChanged event was raised.
			oViewName_CheckedChanged(oViewName(ViewIndex), New System.EventArgs())
			
			Call SetMODisplayViewScaleTag(DisplayF1Book.ViewScale)

			If sCurPackage <> "E" Then
				mnuPrintThisPage.Enabled = True
			End If

			' The two zoom buttons are appended after the existing buttons. Toolbar1_ButtonClick
			' expects them at indexes 9 and 10, so eight buttons must precede them.
			ZoomOutButton = Toolbar1.Buttons.Add(, , , , 12)
			ZoomInButton = Toolbar1.Buttons.Add(, , , , 11)
			ZoomOutButton.ToolTipText = "Zoom out"
			ZoomInButton.ToolTipText = "Zoom in"
			
			If oViewName(20).Visible Then
				oViewName(20).Checked = False
			End If

            DisplayF1Book.Focus()
            DisplayF1Book.Selection = "$a$1"

        Else

            Call SetOvernightVisOff()
			mnuPrintThisPage.Enabled = False
			' Button 10 is removed before button 9 so that index 9 still points at the zoom-out
			' button when its turn comes. Errors from a missing button are ignored.
			If Toolbar1.Buttons.Count > 8 Then
                On Error Resume Next
                Toolbar1.Buttons.Remove(10) 'Zoom In button
                Toolbar1.Buttons.Remove(9)  'Zoom Out button
                
            End If
		End If
		
		If SSTab1.SelectedIndex = 1 Then
			Call UpdateTotalChildCareCostLabels()
			Label56.Visible = True
		Else
			Label56.Visible = False
		End If
		
		' Child data is checked only when leaving tab 1. A Page_Num above 0 signals a problem. The
		' user is sent back to tab 1 with Label13.Tag holding the page, validation runs again with
		' True, and focus goes to the faulty control.
		If iPage = 1 Then
			Dim ErrorFound As Boolean = False
			Dim Control_error As Short = 0
			Dim Page_Num As Short = 0

            Call validateMOChildData("SSTAB", ErrorFound, Page_Num, Control_error, False)

            System.Windows.Forms.Application.DoEvents()

            If Page_Num > 0 Then

                If SSTab1.SelectedIndex <> 1 Then

                    Label13.Tag = CStr(Page_Num)
                    ' If this assignment raises this handler again, the nested call still sees
                    ' iPage as 1, because iPage is only updated at the end.
                    SSTab1.SelectedIndex = 1
                    System.Windows.Forms.Application.DoEvents()

                    Call validateMOChildData("SSTAB", ErrorFound, Page_Num, Control_error, True)
                End If

                Call SetMOChildErrorFocus(Page_Num, Control_error)

                ' The jump skips the rest of the tab setup. The form is still resized and iPage is
                ' recorded.
                GoTo ResizeAndExit
            End If

            System.Windows.Forms.Application.DoEvents()
		End If
		
		' On tab 3, the change handler of whichever optional-amount combo is visible is replayed,
		' so the stored choice is applied to the current data.
		If SSTab1.SelectedIndex = 3 Then
			If MOMUSEOPTIONALAMT.Visible Then
				Call MOMUSEOPTIONALAMT_SelectedIndexChanged(MOMUSEOPTIONALAMT, New System.EventArgs())
			Else
				Call USEOPTIONALAMT_SelectedIndexChanged(USEOPTIONALAMT, New System.EventArgs())
			End If
		End If
		
		If SSTab1.SelectedIndex = 1 Then
			Call UpDateChildrenNotOnWS()
		End If

        Call SetTab()


        ' Every tab change hides the book's sheet tabs and edit bar, undoing the designer setup
        ' from view 20.
        DisplayF1Book.ShowTabs = VCF150.F1ShowTabsConstants.F1TabsOff
        DisplayF1Book.ShowEditBar = False
		
		' Tabs 0 to 3 each show only their own Next button; tab 4 and above show none.
		If SSTab1.SelectedIndex = 0 Then
			bNextPage1.Visible = True
			bNextPage4.Visible = False
			bNextPage2.Visible = False
			bNextPage3.Visible = False
		ElseIf SSTab1.SelectedIndex = 1 Then 
			bNextPage2.Visible = True
			bNextPage1.Visible = False
			bNextPage4.Visible = False
			bNextPage3.Visible = False
		ElseIf SSTab1.SelectedIndex = 2 Then 
			bNextPage3.Visible = True
			bNextPage1.Visible = False
			bNextPage2.Visible = False
			bNextPage4.Visible = False
		ElseIf SSTab1.SelectedIndex = 3 Then 
			bNextPage4.Visible = True
			bNextPage1.Visible = False
			bNextPage2.Visible = False
			bNextPage3.Visible = False
		Else
			bNextPage1.Visible = False
			bNextPage2.Visible = False
			bNextPage3.Visible = False
			bNextPage4.Visible = False
		End If

        If SSTab1.SelectedIndex = 2 Then
            Label25(13).Visible = LowIncomeLimitsApply

        End If
		
		Call ShowFeatureWarning()
		
ResizeAndExit:
		' Reached both normally and from the validation jump. iPage is saved last so that the next
		' call knows which tab was left.
		Call FrmMainWin99_Resize(Me, New System.EventArgs())
		iPage = SSTab1.SelectedIndex
    End Sub
	
	Private Sub SSTab1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SSTab1.DoubleClick
		
	End Sub
	
	Public Sub SSTab1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SSTab1.Enter

        Call SetTab()

    End Sub
	
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick

        ' Any error from the autosave is swallowed. Execution reaches the label and exits either
        ' way, so a failed save never interrupts the user.
        On Error GoTo GoTo_MSG
		Call DoAutoSave(Get_sVersion())

GoTo_MSG: 
        Exit Sub
    End Sub
	
	Public Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxComctlLib.IToolbarEvents_ButtonClickEvent) Handles Toolbar1.ButtonClick
		
		' Buttons 1 to 8 reach menu handlers or setViewObligation. Buttons 9 and 10 exist only
		' while tab 4 has added them; any other index does nothing.
		Select Case eventArgs.button.Index
			Case 1 'New file
				Call mnuNewFile_Click(mnuNewFile, New System.EventArgs())
			Case 2 'Open File
				Call mnuFileOpen_Click(mnuFileOpen, New System.EventArgs())
			Case 3 'Save File
				Call mnuFileSave_Click(mnuFileSave, New System.EventArgs())
			Case 4 'Save As File
				Call mnuSaveAs_Click(mnuSaveAs, New System.EventArgs())
			Case 5
				Call mnuFilePrintPreview_Click(mnuFilePrintPreview, New System.EventArgs())
			Case 6 'Print
				Call mnuPrtWorksheet_Click(mnuPrtWorksheet(0), New System.EventArgs())
			Case 7
				setViewObligation(7)
			Case 8 ' printer setup
				Call mnuPageSetupDlg_Click(mnuPageSetupDlg, New System.EventArgs())
			Case 9 ' zoom out
				Call MinusMagnifyDisplayF1Book()
			Case 10 ' zoom in
				Call PlusMagnifyDisplayF1Book()
		End Select
	End Sub
End Class
