' Handles focus, key and selection events for per-child fields on the main form: birthdates, the
' first child's CHILD1CUSTODIAN and CHILD1APPDE combos, and the day care amount masks for children
' one to six. Each accepted value is written through ResetFieldInF1Book under the control's name.
' Dependent state is then refreshed: disabled-field status, custody and overnight adjustment label
' visibility, or the child care cost totals. Enter handlers run validateMOChildData for the
' field's child and pass any failure to SetMOChildErrorFocus; on success they store that child's
' number in SSTab1.Tag. Amount fields are written on leave and when Return is pressed, and a
' positive amount is reset to zero while the child lacks a name or birthdate.
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class FrmMainWin99
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Custodian selection for the first child; its index maps to a one-letter code written by the
    ''' SelectedIndexChanged handler.
    ''' </summary>
    Public WithEvents CHILD1CUSTODIAN As System.Windows.Forms.ComboBox
    Public WithEvents CHILD1APPDE As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Birthdate masks for children six down to one; only the first child's Leave handler is here,
    ''' but every amount handler reads the matching birthdate to decide whether a cost may be kept.
    ''' </summary>
    Public WithEvents CHILD6BIRTHDATE As AxSftMaskLib70.AxSftMask
    Public WithEvents CHILD5BIRTHDATE As AxSftMaskLib70.AxSftMask
    Public WithEvents CHILD4BIRTHDATE As AxSftMaskLib70.AxSftMask
    Public WithEvents CHILD3BIRTHDATE As AxSftMaskLib70.AxSftMask
    Public WithEvents CHILD2BIRTHDATE As AxSftMaskLib70.AxSftMask
    Public WithEvents CHILD1BIRTHDATE As AxSftMaskLib70.AxSftMask
    ''' <summary>
    ''' Per-child amount masks; each has Enter, Leave and Return-key handlers that differ only in
    ''' the child number.
    ''' </summary>
    Public WithEvents CHILD1DAYCAREMOMAMT As AxSftMaskLib70.AxSftMask
    Public WithEvents CHILD2DAYCAREMOMAMT As AxSftMaskLib70.AxSftMask
    Public WithEvents CHILD3DAYCAREMOMAMT As AxSftMaskLib70.AxSftMask
    Public WithEvents CHILD4DAYCAREMOMAMT As AxSftMaskLib70.AxSftMask
    Public WithEvents CHILD5DAYCAREMOMAMT As AxSftMaskLib70.AxSftMask
    Public WithEvents CHILD6DAYCAREMOMAMT As AxSftMaskLib70.AxSftMask
    Public WithEvents CHILD1DAYCAREDADAMT As AxSftMaskLib70.AxSftMask
    ''' <summary>
    ''' Its Tag holds the number of the child last validated or edited, and the Enter handlers force
    ''' SelectedIndex to 1.
    ''' </summary>
    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	
	''' <summary>
	''' Validates the first child's birthdate when focus leaves. A valid past date is written and
	''' the CHILD1APPDE combo is refreshed; an invalid or non-past date is cleared with a message
	''' and focus is returned; an empty mask writes an empty value.
	''' </summary>
	Public Sub CHILD1BIRTHDATE_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD1BIRTHDATE.Leave
		SSTab1.Tag = 1
		Dim Resp As Object
		Dim ctlIgnore As Boolean
		Dim strControlName As String
		Dim strControlSettings As String
		' This branch runs whenever the mask holds more than spaces.
		If Trim(CHILD1BIRTHDATE.Text) <> "" Then
			If IsDate(CHILD1BIRTHDATE.Text) = True Then
                ' A date typed before the child has a name is dropped silently, with no message.
                If Trim(CHILDNAME(1).Text) = "" Then
                    CHILD1BIRTHDATE.Text = ""
                ElseIf DateTime.Compare(CHILD1BIRTHDATE.Text, Now) < 0 Then
                    strControlName = CHILD1BIRTHDATE.Name
					' CDate yields a Date that is assigned to a String, so the stored setting is
					' the date re-rendered in the current culture's date format rather than the
					' raw mask text.
					strControlSettings = CDate(CHILD1BIRTHDATE.TextDisplay)
					' The name goes through a local variable and is written back to the control
					' after the call, as every write in this file does.
					Call ResetFieldInF1Book(strControlName, strControlSettings, True)
					CHILD1BIRTHDATE.Name = strControlName
					' Each DoEvents lets pending window messages be handled before the next step
					' reads or changes field state.
					System.Windows.Forms.Application.DoEvents()
					ctlIgnore = getDisableStatus(1)
					System.Windows.Forms.Application.DoEvents()
					' The extra parentheses pass ctlIgnore by value, so SetDisabledListContents
					' cannot change the flag used by the steps below.
					SetDisabledListContents((ctlIgnore), CHILD1APPDE)
					System.Windows.Forms.Application.DoEvents()
					SetDisabledFieldStatus(1, ctlIgnore)
					System.Windows.Forms.Application.DoEvents()
                    ' Focus moves to CHILD1APPDE only when getDisableStatus returned True and the
                    ' combo is enabled; otherwise focus goes wherever the user sent it.
                    If ctlIgnore And CHILD1APPDE.Enabled Then
                        CHILD1APPDE.Focus()
                    End If
                Else
                    ' The date is neither empty nor in the past, so it is cleared and focus is
                    ' pulled back to the mask.
                    Resp = MsgBox("Invalid Date. Date must be before " & VB6.Format(Now, "MM - DD - YYYY"), MsgBoxStyle.Exclamation, "Child1Birthdate")
                    CHILD1BIRTHDATE.Text = ""
                    CHILD1BIRTHDATE.Focus()
                End If
			Else
				Resp = MsgBox("Invalid Date. Use format MM-DD-YYYY.", MsgBoxStyle.Exclamation, "Child1Birthdate")
				CHILD1BIRTHDATE.Text = ""
				CHILD1BIRTHDATE.Focus()
			End If
		Else
			' An empty mask clears the stored value; ctlIgnore has not been assigned on this path
			' and keeps its default.
			strControlName = CHILD1BIRTHDATE.Name
			Call ResetFieldInF1Book(strControlName, "", True)
			CHILD1BIRTHDATE.Name = strControlName
			System.Windows.Forms.Application.DoEvents()
			Call SetDisabledFieldStatus(1, ctlIgnore)
			System.Windows.Forms.Application.DoEvents()
            If ctlIgnore And CHILD1APPDE.Enabled = True Then
                CHILD1APPDE.Focus()
            End If
        End If
		' Runs on every path, restoring the mask's background to white.
		CHILD1BIRTHDATE.CtlBackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
    End Sub
	
	
	''' <summary>
	''' Maps the selection to a code: index 0 writes a single space, 1 writes "M", 2 writes "F". Any
	''' other index, such as -1 when nothing is selected, writes nothing, but both visibility
	''' refreshes still run.
	''' </summary>
	Public Sub CHILD1CUSTODIAN_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD1CUSTODIAN.SelectedIndexChanged
        If CHILD1CUSTODIAN.SelectedIndex = 0 Then
            Call ResetFieldInF1Book(CHILD1CUSTODIAN.Name, " ", False)
        ElseIf CHILD1CUSTODIAN.SelectedIndex = 1 Then
            Call ResetFieldInF1Book(CHILD1CUSTODIAN.Name, "M", False)
        ElseIf CHILD1CUSTODIAN.SelectedIndex = 2 Then
            Call ResetFieldInF1Book(CHILD1CUSTODIAN.Name, "F", False)
		End If
		SetMoSplitcustodyLabelVisibility()
		SetOvernightAdjustmentVisibility()
    End Sub
	
	''' <summary>
	''' Validates the first child's data as the custodian combo gains focus; on success it
	''' highlights the combo and records child 1 in SSTab1.Tag.
	''' </summary>
	Private Sub CHILD1CUSTODIAN_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD1CUSTODIAN.Enter
		Dim intErrorChild As Short
		Dim bValidationFails As Boolean
		Dim intErrorIndex As Short
		
		' The three locals are reset before each call; after validateMOChildData returns,
		' bValidationFails decides whether focus goes to the child and index held in the other
		' two.
		intErrorChild = 0
		bValidationFails = False
		intErrorIndex = 0
		
		validateMOChildData("1", bValidationFails, intErrorChild, intErrorIndex, True)
		
		If bValidationFails Then
			SetMOChildErrorFocus(intErrorChild, intErrorIndex)
		Else
			' The highlight lasts until the Leave handler restores white.
			CHILD1CUSTODIAN.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
			SSTab1.Tag = 1
		End If
    End Sub
	
	''' <summary>
	''' On leaving the custodian combo, shows the second child's row once the first child is
	''' complete.
	''' </summary>
	Private Sub CHILD1CUSTODIAN_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD1CUSTODIAN.Leave
		SSTab1.Tag = 1
		' The double negation reduces to IsDate, so the block runs only when child 2's name field
		' is hidden, child 1 has a non-blank name and child 1's birthdate text is a valid date.
		If Not (CHILDNAME(2).Visible) And Not (Trim(CHILDNAME(1).Text) = "") And Not (Not IsDate(CHILD1BIRTHDATE.Text)) Then
			Dim blnAddChildCares As Object
			blnAddChildCares = False
			' add_removeChild2FromSpread is called with False before child 2's fields are cleared
			' and shown, then again with True afterwards.
			Call add_removeChild2FromSpread(blnAddChildCares)
			CHILDNAME(2).Text = ""
			CHILD2BIRTHDATE.Text = ""
			child2visibility((True))
			blnAddChildCares = True
			Call add_removeChild2FromSpread(blnAddChildCares)
			SSTab1.Tag = 1
			' Focus is moved to child 2's name only while the tab control is enabled, since
			' focusing a control inside a disabled container does not work.
			If SSTab1.Enabled Then
				CHILDNAME(2).Focus()
			End If
			System.Windows.Forms.Application.DoEvents()
		End If
		' Runs whether or not child 2 was added, undoing the Enter highlight.
		CHILD1CUSTODIAN.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
    End Sub
	
	''' <summary>
	''' Validates the first child before its amount is edited. SelectedIndex is set both before and
	''' after validation, so tab index 1 is selected on return even if the error focus step changed
	''' it.
	''' </summary>
	Private Sub CHILD1DAYCAREMOMAMT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD1DAYCAREMOMAMT.Enter
		Dim intErrorChild As Short
		Dim bValidationFails As Boolean
		Dim intErrorIndex As Short
		intErrorChild = 0
		SSTab1.SelectedIndex = 1
		bValidationFails = False
		intErrorIndex = 0
		validateMOChildData("1", bValidationFails, intErrorChild, intErrorIndex, True)
		
		If bValidationFails = True Then
			SetMOChildErrorFocus(intErrorChild, intErrorIndex)
		Else
			' Tag changes only when validation passes; on failure it keeps the previous child's
			' number.
			SSTab1.Tag = 1
		End If
		SSTab1.SelectedIndex = 1
    End Sub
	
	''' <summary>
	''' Pressing Enter checks and writes the amount straight away, without waiting for
	''' focus to leave.
	''' </summary>
	Private Sub CHILD1DAYCAREMOMAMT_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles CHILD1DAYCAREMOMAMT.KeyPressEvent
		' Keys other than Return fall through with no effect, so the value is otherwise written
		' only when focus leaves.
		If eventArgs.keyAscii = Keys.Return Then
			' With Resume Next, a CDate error on an empty or unparseable birthdate continues with
			' the first statement inside that If, so the positive-amount check still runs.
			On Error Resume Next
			' An empty display becomes "0" so that CDbl below always has a number to convert.
			If CHILD1DAYCAREMOMAMT.TextDisplay = "" Then
				CHILD1DAYCAREMOMAMT.Text = "0"
			End If
			' The amount is refused when the name is blank or the birthdate converts to the
			' time-only value 00:00:00. Example: no name and 25 entered shows the message and
			' resets the amount to 0; no name and 0 entered passes silently.
			If CHILDNAME(1).TextDisplay = "" Or CDate(CHILD1BIRTHDATE.Text) = CDate("00:00:00") Then
				If CDbl(CHILD1DAYCAREMOMAMT.TextDisplay) > 0 Then
					Dim Resp As Object
					Resp = MsgBox("A name and birthdate must be entered in order to enter child care costs", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Child Care Entry")
					CHILD1DAYCAREMOMAMT.Text = "0"
				End If
			End If
			Dim strControlName As String
			strControlName = CHILD1DAYCAREMOMAMT.Name
			' The display text, already reset to "0" if refused, is written, and the totals are
			' recomputed from the stored values.
			Call ResetFieldInF1Book(strControlName, CHILD1DAYCAREMOMAMT.TextDisplay, True)
			CHILD1DAYCAREMOMAMT.Name = strControlName
			UpdateTotalChildCareCostLabels()
		End If
    End Sub
	
	''' <summary>
	''' Same checks and write as the Return-key path, run each time focus leaves the first child's
	''' amount.
	''' </summary>
	Private Sub CHILD1DAYCAREMOMAMT_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD1DAYCAREMOMAMT.Leave
        On Error Resume Next
		If CHILD1DAYCAREMOMAMT.TextDisplay = "" Then
			CHILD1DAYCAREMOMAMT.Text = "0"
		End If
		If CHILDNAME(1).TextDisplay = "" Or CDate(CHILD1BIRTHDATE.Text) = CDate("00:00:00") Then
			If CDbl(CHILD1DAYCAREMOMAMT.TextDisplay) > 0 Then
				Dim Resp As Object
				Resp = MsgBox("A name and birthdate must be entered in order to enter child care costs", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Child Care Entry")
				CHILD1DAYCAREMOMAMT.Text = "0"
			End If
		End If
		Dim strControlName As String
		strControlName = CHILD1DAYCAREMOMAMT.Name
		Call ResetFieldInF1Book(strControlName, CHILD1DAYCAREMOMAMT.TextDisplay, True)
		CHILD1DAYCAREMOMAMT.Name = strControlName
		UpdateTotalChildCareCostLabels()
    End Sub
	
	''' <summary>
	''' Same validation and tab handling as the first child's amount field, for child 2.
	''' </summary>
	Private Sub CHILD2DAYCAREMOMAMT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD2DAYCAREMOMAMT.Enter
		Dim intErrorChild As Short
		Dim bValidationFails As Boolean
		Dim intErrorIndex As Short
		intErrorChild = 0
		SSTab1.SelectedIndex = 1
		bValidationFails = False
		intErrorIndex = 0
		validateMOChildData("2", bValidationFails, intErrorChild, intErrorIndex, True)
		
		If bValidationFails = True Then
			SetMOChildErrorFocus(intErrorChild, intErrorIndex)
		Else
			SSTab1.Tag = 2
		End If
		SSTab1.SelectedIndex = 1
    End Sub
	
	''' <summary>
	''' Return-key write of child 2's amount, checked against child 2's name and birthdate.
	''' </summary>
	Private Sub CHILD2DAYCAREMOMAMT_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles CHILD2DAYCAREMOMAMT.KeyPressEvent
		If eventArgs.keyAscii = Keys.Return Then
			On Error Resume Next
			If CHILD2DAYCAREMOMAMT.TextDisplay = "" Then
				CHILD2DAYCAREMOMAMT.Text = "0"
			End If
			If CHILDNAME(2).TextDisplay = "" Or CDate(CHILD2BIRTHDATE.Text) = CDate("00:00:00") Then
				If CDbl(CHILD2DAYCAREMOMAMT.TextDisplay) > 0 Then
					Dim Resp As Object
					Resp = MsgBox("A name and birthdate must be entered in order to enter child care costs", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Child Care Entry")
					CHILD2DAYCAREMOMAMT.Text = "0"
				End If
			End If
			Dim strControlName As String
			strControlName = CHILD2DAYCAREMOMAMT.Name
			Call ResetFieldInF1Book(strControlName, CHILD2DAYCAREMOMAMT.TextDisplay, True)
			CHILD2DAYCAREMOMAMT.Name = strControlName
			UpdateTotalChildCareCostLabels()
		End If
    End Sub
	
	''' <summary>
	''' Leave-time write of child 2's amount, with the same zeroing rule.
	''' </summary>
	Private Sub CHILD2DAYCAREMOMAMT_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD2DAYCAREMOMAMT.Leave
        On Error Resume Next
		If CHILD2DAYCAREMOMAMT.TextDisplay = "" Then
			CHILD2DAYCAREMOMAMT.Text = "0"
		End If
		If CHILDNAME(2).TextDisplay = "" Or CDate(CHILD2BIRTHDATE.Text) = CDate("00:00:00") Then
			If CDbl(CHILD2DAYCAREMOMAMT.TextDisplay) > 0 Then
				Dim Resp As Object
				Resp = MsgBox("A name and birthdate must be entered in order to enter child care costs", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Child Care Entry")
				CHILD2DAYCAREMOMAMT.Text = "0"
			End If
		End If
		Dim strControlName As String
		strControlName = CHILD2DAYCAREMOMAMT.Name
		Call ResetFieldInF1Book(strControlName, CHILD2DAYCAREMOMAMT.TextDisplay, True)
		CHILD2DAYCAREMOMAMT.Name = strControlName
		UpdateTotalChildCareCostLabels()
    End Sub
	
	''' <summary>
	''' Validates child 3 before its amount is edited and records 3 in the tab Tag on success.
	''' </summary>
	Private Sub CHILD3DAYCAREMOMAMT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD3DAYCAREMOMAMT.Enter
		Dim intErrorChild As Short
		Dim bValidationFails As Boolean
		Dim intErrorIndex As Short
		intErrorChild = 0
		SSTab1.SelectedIndex = 1
		bValidationFails = False
		intErrorIndex = 0
		validateMOChildData("3", bValidationFails, intErrorChild, intErrorIndex, True)
		
		If bValidationFails = True Then
			SetMOChildErrorFocus(intErrorChild, intErrorIndex)
		Else
			SSTab1.Tag = 3
		End If
		SSTab1.SelectedIndex = 1
    End Sub
	
	''' <summary>
	''' Return-key write of child 3's amount.
	''' </summary>
	Private Sub CHILD3DAYCAREMOMAMT_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles CHILD3DAYCAREMOMAMT.KeyPressEvent
		If eventArgs.keyAscii = Keys.Return Then
			On Error Resume Next
			If CHILD3DAYCAREMOMAMT.TextDisplay = "" Then
				CHILD3DAYCAREMOMAMT.Text = "0"
			End If
			If CHILDNAME(3).TextDisplay = "" Or CDate(CHILD3BIRTHDATE.Text) = CDate("00:00:00") Then
				If CDbl(CHILD3DAYCAREMOMAMT.TextDisplay) > 0 Then
					Dim Resp As Object
					Resp = MsgBox("A name and birthdate must be entered in order to enter child care costs", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Child Care Entry")
					CHILD3DAYCAREMOMAMT.Text = "0"
				End If
			End If
			Dim strControlName As String
			strControlName = CHILD3DAYCAREMOMAMT.Name
			Call ResetFieldInF1Book(strControlName, CHILD3DAYCAREMOMAMT.TextDisplay, True)
			CHILD3DAYCAREMOMAMT.Name = strControlName
			UpdateTotalChildCareCostLabels()
		End If
    End Sub
	
	''' <summary>
	''' Leave-time write of child 3's amount.
	''' </summary>
	Private Sub CHILD3DAYCAREMOMAMT_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD3DAYCAREMOMAMT.Leave
        On Error Resume Next
		If CHILD3DAYCAREMOMAMT.TextDisplay = "" Then
			CHILD3DAYCAREMOMAMT.Text = "0"
		End If
		If CHILDNAME(3).TextDisplay = "" Or CDate(CHILD3BIRTHDATE.Text) = CDate("00:00:00") Then
			If CDbl(CHILD3DAYCAREMOMAMT.TextDisplay) > 0 Then
				Dim Resp As Object
				Resp = MsgBox("A name and birthdate must be entered in order to enter child care costs", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Child Care Entry")
				CHILD3DAYCAREMOMAMT.Text = "0"
			End If
		End If
		Dim strControlName As String
		strControlName = CHILD3DAYCAREMOMAMT.Name
		Call ResetFieldInF1Book(strControlName, CHILD3DAYCAREMOMAMT.TextDisplay, True)
		CHILD3DAYCAREMOMAMT.Name = strControlName
		UpdateTotalChildCareCostLabels()
    End Sub
	
	''' <summary>
	''' Validates child 4 before its amount is edited and records 4 in the tab Tag on success.
	''' </summary>
	Private Sub CHILD4DAYCAREMOMAMT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD4DAYCAREMOMAMT.Enter
		Dim intErrorChild As Short
		Dim bValidationFails As Boolean
		Dim intErrorIndex As Short
		intErrorChild = 0
		SSTab1.SelectedIndex = 1
		bValidationFails = False
		intErrorIndex = 0
		validateMOChildData("4", bValidationFails, intErrorChild, intErrorIndex, True)
		
		If bValidationFails = True Then
			SetMOChildErrorFocus(intErrorChild, intErrorIndex)
		Else
			SSTab1.Tag = 4
		End If
		SSTab1.SelectedIndex = 1
    End Sub
	
	''' <summary>
	''' Return-key write of child 4's amount.
	''' </summary>
	Private Sub CHILD4DAYCAREMOMAMT_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles CHILD4DAYCAREMOMAMT.KeyPressEvent
		If eventArgs.keyAscii = Keys.Return Then
			On Error Resume Next
			If CHILD4DAYCAREMOMAMT.TextDisplay = "" Then
				CHILD4DAYCAREMOMAMT.Text = "0"
			End If
			If CHILDNAME(4).TextDisplay = "" Or CDate(CHILD4BIRTHDATE.Text) = CDate("00:00:00") Then
				If CDbl(CHILD4DAYCAREMOMAMT.TextDisplay) > 0 Then
					Dim Resp As Object
					Resp = MsgBox("A name and birthdate must be entered in order to enter child care costs", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Child Care Entry")
					CHILD4DAYCAREMOMAMT.Text = "0"
				End If
			End If
			Dim strControlName As String
			strControlName = CHILD4DAYCAREMOMAMT.Name
			Call ResetFieldInF1Book(strControlName, CHILD4DAYCAREMOMAMT.TextDisplay, True)
			CHILD4DAYCAREMOMAMT.Name = strControlName
			UpdateTotalChildCareCostLabels()
		End If
    End Sub
	
	''' <summary>
	''' Leave-time write of child 4's amount.
	''' </summary>
	Private Sub CHILD4DAYCAREMOMAMT_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD4DAYCAREMOMAMT.Leave
        On Error Resume Next
		If CHILD4DAYCAREMOMAMT.TextDisplay = "" Then
			CHILD4DAYCAREMOMAMT.Text = "0"
		End If
		If CHILDNAME(4).TextDisplay = "" Or CDate(CHILD4BIRTHDATE.Text) = CDate("00:00:00") Then
			If CDbl(CHILD4DAYCAREMOMAMT.TextDisplay) > 0 Then
				Dim Resp As Object
				Resp = MsgBox("A name and birthdate must be entered in order to enter child care costs", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Child Care Entry")
				CHILD4DAYCAREMOMAMT.Text = "0"
			End If
		End If
		Dim strControlName As String
		strControlName = CHILD4DAYCAREMOMAMT.Name
		Call ResetFieldInF1Book(strControlName, CHILD4DAYCAREMOMAMT.TextDisplay, True)
		CHILD4DAYCAREMOMAMT.Name = strControlName
		UpdateTotalChildCareCostLabels()
    End Sub
	
	''' <summary>
	''' Validates child 5 before its amount is edited and records 5 in the tab Tag on success.
	''' </summary>
	Private Sub CHILD5DAYCAREMOMAMT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD5DAYCAREMOMAMT.Enter
		Dim intErrorChild As Short
		Dim bValidationFails As Boolean
		Dim intErrorIndex As Short
		intErrorChild = 0
		SSTab1.SelectedIndex = 1
		bValidationFails = False
		intErrorIndex = 0
		validateMOChildData("5", bValidationFails, intErrorChild, intErrorIndex, True)
		
		If bValidationFails = True Then
			SetMOChildErrorFocus(intErrorChild, intErrorIndex)
		Else
			SSTab1.Tag = 5
		End If
		SSTab1.SelectedIndex = 1
    End Sub
	
	''' <summary>
	''' Return-key write of child 5's amount.
	''' </summary>
	Private Sub CHILD5DAYCAREMOMAMT_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles CHILD5DAYCAREMOMAMT.KeyPressEvent
		If eventArgs.keyAscii = Keys.Return Then
			On Error Resume Next
			If CHILD5DAYCAREMOMAMT.TextDisplay = "" Then
				CHILD5DAYCAREMOMAMT.Text = "0"
			End If
			If CHILDNAME(5).TextDisplay = "" Or CDate(CHILD5BIRTHDATE.Text) = CDate("00:00:00") Then
				If CDbl(CHILD5DAYCAREMOMAMT.TextDisplay) > 0 Then
					Dim Resp As Object
					Resp = MsgBox("A name and birthdate must be entered in order to enter child care costs", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Child Care Entry")
					CHILD5DAYCAREMOMAMT.Text = "0"
				End If
			End If
			Dim strControlName As String
			strControlName = CHILD5DAYCAREMOMAMT.Name
			Call ResetFieldInF1Book(strControlName, CHILD5DAYCAREMOMAMT.TextDisplay, True)
			CHILD5DAYCAREMOMAMT.Name = strControlName
			UpdateTotalChildCareCostLabels()
		End If
    End Sub
	
	''' <summary>
	''' Leave-time write of child 5's amount.
	''' </summary>
	Private Sub CHILD5DAYCAREMOMAMT_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD5DAYCAREMOMAMT.Leave
        On Error Resume Next
		If CHILD5DAYCAREMOMAMT.TextDisplay = "" Then
			CHILD5DAYCAREMOMAMT.Text = "0"
		End If
		If CHILDNAME(5).TextDisplay = "" Or CDate(CHILD5BIRTHDATE.Text) = CDate("00:00:00") Then
			If CDbl(CHILD5DAYCAREMOMAMT.TextDisplay) > 0 Then
				Dim Resp As Object
				Resp = MsgBox("A name and birthdate must be entered in order to enter child care costs", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Child Care Entry")
				CHILD5DAYCAREMOMAMT.Text = "0"
			End If
		End If
		Dim strControlName As String
		strControlName = CHILD5DAYCAREMOMAMT.Name
		Call ResetFieldInF1Book(strControlName, CHILD5DAYCAREMOMAMT.TextDisplay, True)
		CHILD5DAYCAREMOMAMT.Name = strControlName
		UpdateTotalChildCareCostLabels()
    End Sub
	
	''' <summary>
	''' Validates child 6 before its amount is edited and records 6 in the tab Tag on success.
	''' </summary>
	Private Sub CHILD6DAYCAREMOMAMT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD6DAYCAREMOMAMT.Enter
		Dim intErrorChild As Short
		Dim bValidationFails As Boolean
		Dim intErrorIndex As Short
		intErrorChild = 0
		SSTab1.SelectedIndex = 1
		bValidationFails = False
		intErrorIndex = 0
		validateMOChildData("6", bValidationFails, intErrorChild, intErrorIndex, True)
		
		If bValidationFails = True Then
			SetMOChildErrorFocus(intErrorChild, intErrorIndex)
		Else
			SSTab1.Tag = 6
		End If
		SSTab1.SelectedIndex = 1
    End Sub
	
	''' <summary>
	''' Return-key write of child 6's amount.
	''' </summary>
	Private Sub CHILD6DAYCAREMOMAMT_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles CHILD6DAYCAREMOMAMT.KeyPressEvent
		If eventArgs.keyAscii = Keys.Return Then
			On Error Resume Next
			If CHILD6DAYCAREMOMAMT.TextDisplay = "" Then
				CHILD6DAYCAREMOMAMT.Text = "0"
			End If
			If CHILDNAME(6).TextDisplay = "" Or CDate(CHILD6BIRTHDATE.Text) = CDate("00:00:00") Then
				If CDbl(CHILD6DAYCAREMOMAMT.TextDisplay) > 0 Then
					Dim Resp As Object
					Resp = MsgBox("A name and birthdate must be entered in order to enter child care costs", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Child Care Entry")
					CHILD6DAYCAREMOMAMT.Text = "0"
				End If
			End If
			Dim strControlName As String
			strControlName = CHILD6DAYCAREMOMAMT.Name
			Call ResetFieldInF1Book(strControlName, CHILD6DAYCAREMOMAMT.TextDisplay, True)
			CHILD6DAYCAREMOMAMT.Name = strControlName
			UpdateTotalChildCareCostLabels()
		End If
    End Sub
	
	''' <summary>
	''' Leave-time write of child 6's amount.
	''' </summary>
	Private Sub CHILD6DAYCAREMOMAMT_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD6DAYCAREMOMAMT.Leave
        On Error Resume Next
		If CHILD6DAYCAREMOMAMT.TextDisplay = "" Then
			CHILD6DAYCAREMOMAMT.Text = "0"
		End If
		If CHILDNAME(6).TextDisplay = "" Or CDate(CHILD6BIRTHDATE.Text) = CDate("00:00:00") Then
			If CDbl(CHILD6DAYCAREMOMAMT.TextDisplay) > 0 Then
				Dim Resp As Object
				Resp = MsgBox("A name and birthdate must be entered in order to enter child care costs", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Child Care Entry")
				CHILD6DAYCAREMOMAMT.Text = "0"
			End If
		End If
		Dim strControlName As String
		strControlName = CHILD6DAYCAREMOMAMT.Name
		Call ResetFieldInF1Book(strControlName, CHILD6DAYCAREMOMAMT.TextDisplay, True)
		CHILD6DAYCAREMOMAMT.Name = strControlName
		UpdateTotalChildCareCostLabels()
    End Sub
	
	''' <summary>
	''' Validates child 1 as the CHILD1DAYCAREDADAMT field gains focus; it shares child 1's Tag
	''' value with the other child 1 amount field.
	''' </summary>
	Private Sub CHILD1DAYCAREDADAMT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD1DAYCAREDADAMT.Enter
		Dim intErrorChild As Short
		Dim bValidationFails As Boolean
		Dim intErrorIndex As Short
		intErrorChild = 0
		SSTab1.SelectedIndex = 1
		bValidationFails = False
		intErrorIndex = 0
		validateMOChildData("1", bValidationFails, intErrorChild, intErrorIndex, True)
		
		If bValidationFails = True Then
			SetMOChildErrorFocus(intErrorChild, intErrorIndex)
		Else
			SSTab1.Tag = 1
		End If
		SSTab1.SelectedIndex = 1
    End Sub
	
	''' <summary>
	''' Writes CHILD1DAYCAREDADAMT on Return, checked against child 1's name and birthdate; no Leave
	''' handler for this field appears here.
	''' </summary>
	Private Sub CHILD1DAYCAREDADAMT_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles CHILD1DAYCAREDADAMT.KeyPressEvent
		' Error trapping starts before the key test here, whereas the other key handlers start it
		' inside the Return branch; the visible behaviour is the same.
		On Error Resume Next
		If eventArgs.keyAscii = Keys.Return Then
			If CHILD1DAYCAREDADAMT.TextDisplay = "" Then
				CHILD1DAYCAREDADAMT.Text = "0"
			End If
			' Uses the same name and birthdate rule as the first child's other amount, so a
			' positive value without both is reset to 0.
			If CHILDNAME(1).TextDisplay = "" Or CDate(CHILD1BIRTHDATE.Text) = CDate("00:00:00") Then
				If CDbl(CHILD1DAYCAREDADAMT.TextDisplay) > 0 Then
					Dim Resp As Object
					Resp = MsgBox("A name and birthdate must be entered in order to enter child care costs", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Child Care Entry")
					CHILD1DAYCAREDADAMT.Text = "0"
				End If
			End If
			Dim strControlName As String
			strControlName = CHILD1DAYCAREDADAMT.Name
			Call ResetFieldInF1Book(strControlName, CHILD1DAYCAREDADAMT.TextDisplay, True)
			CHILD1DAYCAREDADAMT.Name = strControlName
			' Totals are refreshed after the write, so they include this value.
			UpdateTotalChildCareCostLabels()
		End If
    End Sub
End Class
