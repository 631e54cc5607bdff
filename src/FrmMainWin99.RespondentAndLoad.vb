' Handles the respondent's entry controls on the main form and restores the window's saved
' placement when the form loads. Most handlers pass a control's Name and displayed text to
' ResetFieldInF1Book, both on Return and on Leave, so a value reaches the worksheet whether the
' user confirms it or tabs away. Yes/No lists turn index 0 into "Y" and index 1 into "N". Enter
' handlers may validate through validateMOChildData, switch SSTab1 to the field's tab, highlight
' the control and record the active field name in SSTab1.Tag. Leave handlers set the tag back to
' "None" and restore a white background. The income handlers refresh Label25(13) after each write.
Imports AxVCF150
Imports System.Drawing.ColorTranslator
Partial Friend Class FrmMainWin99
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This field has only a Leave handler, so its value is written only when focus moves away.
    ''' </summary>
    Public Sub DADEXMEDICAL_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles DADEXMEDICAL.Leave
        ResetFieldInF1Book(DADEXMEDICAL.Name, DADEXMEDICAL.TextDisplay, False)
    End Sub
    ''' <summary>
    ''' Keys.Return has the value 13, the same code DADWAGES tests as a literal. Writing on Return
    ''' stores the value without leaving the control.
    ''' </summary>
    Private Sub DADEXMEDICALDK_KeyPressEvent(eventSender As System.Object, eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles DADEXMEDICALDK.KeyPressEvent
        If eventArgs.keyAscii = Keys.Return Then ResetFieldInF1Book(DADEXMEDICALDK.Name, DADEXMEDICALDK.TextDisplay, False)
    End Sub
    Private Sub DADEXMEDICALDK_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles DADEXMEDICALDK.Leave
        ResetFieldInF1Book(DADEXMEDICALDK.Name, DADEXMEDICALDK.TextDisplay, False)
    End Sub
    Private Sub DADEXMEDICALMK_KeyPressEvent(eventSender As System.Object, eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles DADEXMEDICALMK.KeyPressEvent
        If eventArgs.keyAscii = Keys.Return Then ResetFieldInF1Book(DADEXMEDICALMK.Name, DADEXMEDICALMK.TextDisplay, False)
    End Sub
    Private Sub DADEXMEDICALMK_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles DADEXMEDICALMK.Leave
        ResetFieldInF1Book(DADEXMEDICALMK.Name, DADEXMEDICALMK.TextDisplay, False)
    End Sub
    Public Sub DADMEDINS_KeyPressEvent(eventSender As System.Object, eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles DADMEDINS.KeyPressEvent
        If eventArgs.keyAscii = Keys.Return Then ResetFieldInF1Book(DADMEDINS.Name, DADMEDINS.TextDisplay, False)
    End Sub
    Public Sub DADMEDINS_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles DADMEDINS.Leave
        ResetFieldInF1Book(DADMEDINS.Name, DADMEDINS.TextDisplay, False)
    End Sub
    Private Sub DADMEDINSDK_KeyPressEvent(eventSender As System.Object, eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles DADMEDINSDK.KeyPressEvent
        If eventArgs.keyAscii = Keys.Return Then ResetFieldInF1Book(DADMEDINSDK.Name, DADMEDINSDK.TextDisplay, False)
    End Sub
    Private Sub DADMEDINSDK_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles DADMEDINSDK.Leave
        ResetFieldInF1Book(DADMEDINSDK.Name, DADMEDINSDK.TextDisplay, False)
    End Sub
    Private Sub DADMEDINSMK_KeyPressEvent(eventSender As System.Object, eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles DADMEDINSMK.KeyPressEvent
        If eventArgs.keyAscii = Keys.Return Then ResetFieldInF1Book(DADMEDINSMK.Name, DADMEDINSMK.TextDisplay, False)
    End Sub
    Private Sub DADMEDINSMK_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles DADMEDINSMK.Leave
        ResetFieldInF1Book(DADMEDINSMK.Name, DADMEDINSMK.TextDisplay, False)
    End Sub
    ''' <summary>
    ''' Index 0 writes "Y" and index 1 writes "N". Any other index, including -1 for a cleared
    ''' selection, writes nothing, so the worksheet keeps its earlier value.
    ''' </summary>
    Public Sub DADMFA_SelectedIndexChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles DADMFA.SelectedIndexChanged

        If (DADMFA.SelectedIndex = 0) Then
            ResetFieldInF1Book(DADMFA.Name, "Y", False)
        Else
            If (DADMFA.SelectedIndex = 1) Then ResetFieldInF1Book(DADMFA.Name, "N", False)
        End If

    End Sub
    Public Sub DADMFA_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles DADMFA.Enter
        ' These start at zero and False and are read back after validateMOChildData, so the check
        ' reports its result through them.
        Dim lErrorCol As Short
        Dim bCancel As Boolean
        Dim iListIndex As Short
        lErrorCol = 0
        bCancel = False
        iListIndex = 0
        Call validateMOChildData("DADMFA", bCancel, lErrorCol, iListIndex, True)
        ' On failure, focus goes to the reported error and the routine exits before the highlight
        ' and tag are set.
        If bCancel Then
            Call SetMOChildErrorFocus(lErrorCol, iListIndex)
            Exit Sub
        End If
        ' OLE colours are stored in BGR order, so &HC0FFFF means red FF, green FF, blue C0, a pale
        ' yellow. The Leave handler restores &HFFFFFF, which is white.
        DADMFA.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
        ' SSTab1.Tag holds the name of the field being edited. Leave handlers set it back to
        ' "None".
        SSTab1.Tag = "DADMFA"

    End Sub
    Public Sub DADMFA_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles DADMFA.Leave
        DADMFA.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        SSTab1.Tag = "None"

    End Sub
    Public Sub DADMFAKIDS_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles DADMFAKIDS.Enter
        Dim lErrorCol As Short
        Dim bCancel As Boolean
        Dim iListIndex As Short
        lErrorCol = 0
        ' Tab 1 is selected before validation runs, so the page holding this field is showing when
        ' the check runs or moves focus.
        SSTab1.SelectedIndex = 1
        bCancel = False
        iListIndex = 0
        Call validateMOChildData("DADMFAKIDS", bCancel, lErrorCol, iListIndex, True)
        If bCancel Then
            Call SetMOChildErrorFocus(lErrorCol, iListIndex)
            Exit Sub
        End If
        SSTab1.Tag = "DADMFAKIDS"

    End Sub
    Public Sub DADMFAKIDS_KeyPressEvent(eventSender As System.Object, eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles DADMFAKIDS.KeyPressEvent
        If eventArgs.keyAscii = Keys.Return Then

            ResetFieldInF1Book(DADMFAKIDS.Name, DADMFAKIDS.TextDisplay, False)
            ' Text that is not numeric, such as an empty box, skips the block, and both dependent
            ' controls keep their current enabled state.
            If IsNumeric(DADMFAKIDS.TextDisplay) Then

                ' CInt rounds, so "0.4" counts as zero children and disables the dependent
                ' controls, while "2.6" becomes 3 and enables them.
                If CInt(DADMFAKIDS.TextDisplay) = 0 Then
                    DADMFA.Enabled = False
                    MFASUPPORTDAD.Enabled = False
                    ' The support amount is forced to 0 and that 0 is also written to the
                    ' worksheet, so no amount is left stored for zero children.
                    MFASUPPORTDAD.Text = 0
                    ResetFieldInF1Book(MFASUPPORTDAD.Name, MFASUPPORTDAD.TextDisplay, False)
                Else
                    DADMFA.Enabled = True
                    MFASUPPORTDAD.Enabled = True
                End If

            End If
        End If
    End Sub
    Public Sub DADMFAKIDS_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles DADMFAKIDS.Leave

        ' Same logic as the Return path. The children count itself is written before the dependent
        ' controls change, and the tag is cleared at the end.
        ResetFieldInF1Book(DADMFAKIDS.Name, DADMFAKIDS.TextDisplay, False)
        If IsNumeric(DADMFAKIDS.TextDisplay) Then

            If CInt(DADMFAKIDS.TextDisplay) = 0 Then
                DADMFA.Enabled = False
                MFASUPPORTDAD.Enabled = False
                MFASUPPORTDAD.Text = 0
                ResetFieldInF1Book(MFASUPPORTDAD.Name, MFASUPPORTDAD.TextDisplay, False)
            Else
                DADMFA.Enabled = True
                MFASUPPORTDAD.Enabled = True
            End If

        End If
        SSTab1.Tag = "None"

    End Sub
    ''' <summary>
    ''' Overnights must be 0 to 183. A value outside that range raises the custody warning and is
    ''' replaced with 0. Text that CShort cannot convert, such as an empty box, ends the routine.
    ''' </summary>
    Public Sub DADOVERNIGHTS_Change(eventSender As System.Object, eventArgs As System.EventArgs) Handles DADOVERNIGHTS.Change
        On Error GoTo Change

        ' CShort runs twice. For 200 the first test is true, so all text is selected and SelText
        ' replaces the selection with 0. For 184 the result is the same.
        If CShort(DADOVERNIGHTS.TextDisplay) > 183 Or CShort(DADOVERNIGHTS.TextDisplay) < 0 Then

            DADOVERNIGHTS.SelStart = 0
            DADOVERNIGHTS.SelLength = Len(DADOVERNIGHTS.TextDisplay)
            MsgBox("WARNING! Non-custodian has more than 50% of child's time! Check designation of custodian.", MsgBoxStyle.Exclamation, "Invalid Entry")
            DADOVERNIGHTS.SelText = 0

        Else
            ' Only when CUSTODIAL is not "M" is the optional-amount list shown. If it has no
            ' selection, index 1 is chosen and only then is the overnights value written here.
            If GetSpecificField("CUSTODIAL") <> "M" Then
                DADUSEOPTIONALAMT.Visible = True
                'Bug #837 If Not Enabled is true, the SelectedIndex will be -1.
                If DADUSEOPTIONALAMT.SelectedIndex = -1 Then
                    DADUSEOPTIONALAMT.SelectedIndex = 1
                    ResetFieldInF1Book(DADOVERNIGHTS.Name, DADOVERNIGHTS.TextDisplay, False)
                End If
            End If

        End If
Change:
    End Sub
    ''' <summary>
    ''' No Handles clause and no event arguments, so this runs only when called directly. It reads
    ''' Text rather than TextDisplay and accepts 0 to 182.
    ''' </summary>
    Public Sub DADOVERNIGHTS_Click()

        If CShort(DADOVERNIGHTS.Text) > 182 Or CShort(DADOVERNIGHTS.Text) < 0 Then

            DADOVERNIGHTS.SelStart = 0
            DADOVERNIGHTS.SelLength = Len(DADOVERNIGHTS.Text)
            MsgBox("WARNING! Non-custodian has more than 50% of child's time! Check designation of custodian.", MsgBoxStyle.Exclamation, "Invalid Entry")
            DADOVERNIGHTS.SelText = 0

        Else

            ' Example: 110 shows the optional-amount list when CUSTODIAL is not "M". 109 or fewer
            ' resets the list to index 0 and, under the same custodial test, hides it.
            If CShort(DADOVERNIGHTS.Text) > 109 Then

                If GetSpecificField("CUSTODIAL") <> "M" Then
                    DADUSEOPTIONALAMT.Visible = True
                End If

            Else
                DADUSEOPTIONALAMT.SelectedIndex = 0
                If GetSpecificField("CUSTODIAL") <> "M" Then
                    DADUSEOPTIONALAMT.Visible = False
                End If

            End If

        End If

    End Sub
    ''' <summary>
    ''' Empty. Entering this field changes neither the highlight nor SSTab1.Tag.
    ''' </summary>
    Public Sub DADOVERNIGHTS_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles DADOVERNIGHTS.Enter

    End Sub
    Public Sub DADOVERNIGHTS_KeyPressEvent(eventSender As System.Object, eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles DADOVERNIGHTS.KeyPressEvent
        If eventArgs.keyAscii = Keys.Return Then
            ' True is passed as the third argument here and for DADSSEGROSS. The other fields pass
            ' False.
            ResetFieldInF1Book(DADOVERNIGHTS.Name, DADOVERNIGHTS.TextDisplay, True)
        End If
    End Sub
    Public Sub DADOVERNIGHTS_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles DADOVERNIGHTS.Leave
        ResetFieldInF1Book(DADOVERNIGHTS.Name, DADOVERNIGHTS.TextDisplay, True)
    End Sub
    Private Sub DADSPNEEDSDK_KeyPressEvent(eventSender As System.Object, eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles DADSPNEEDSDK.KeyPressEvent
        If eventArgs.keyAscii = Keys.Return Then ResetFieldInF1Book(DADSPNEEDSDK.Name, DADSPNEEDSDK.TextDisplay, False)
    End Sub
    Private Sub DADSPNEEDSDK_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles DADSPNEEDSDK.Leave
        ResetFieldInF1Book(DADSPNEEDSDK.Name, DADSPNEEDSDK.TextDisplay, False)
    End Sub
    Private Sub DADSPNEEDSMK_KeyPressEvent(eventSender As System.Object, eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles DADSPNEEDSMK.KeyPressEvent
        If eventArgs.keyAscii = Keys.Return Then ResetFieldInF1Book(DADSPNEEDSMK.Name, DADSPNEEDSMK.TextDisplay, False)
    End Sub
    Private Sub DADSPNEEDSMK_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles DADSPNEEDSMK.Leave
        ResetFieldInF1Book(DADSPNEEDSMK.Name, DADSPNEEDSMK.TextDisplay, False)
    End Sub
    Private Sub DADUSEOPTIONALAMT_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles DADUSEOPTIONALAMT.Leave
        ' Restores the white background. Only EXTENDEDINC's Enter handler in this code sets the
        ' yellow highlight.
        DADUSEOPTIONALAMT.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
    End Sub
    Private Sub EXTENDEDINC_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles EXTENDEDINC.Leave
        EXTENDEDINC.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
    End Sub
    Private Sub FORWHO_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles FORWHO.Leave
        FORWHO.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
    End Sub
    ''' <summary>
    ''' These handlers have empty bodies and no Handles clauses, so no event reaches them.
    ''' </summary>
    Private Sub Frame1_DblClick(ByRef Index As Short)
    End Sub
    Private Sub Frame2_DblClick()
    End Sub
    Private Sub Frame3_DblClick(ByRef Index As Short)
    End Sub
    Private Sub Frame6_DragDrop(ByRef Source As System.Windows.Forms.Control, ByRef x As Single, ByRef y As Single)
    End Sub
    Private Sub label1_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles label1.Click
        ' label1 is a control array, and GetIndex maps the sender to its position in that array.
        Dim Index As Short = label1.GetIndex(eventSender)

        On Error GoTo L1
        ' Only the label at index 54 reacts, showing the master order number and keycode.
        If Index = 54 Then
            MsgBox("Order: " & gsMasterOrderNumber & vbCrLf & "Keycode= " & gsMasterKeycode)

        End If
L0:
        Exit Sub
' Any error in building or showing the message resumes at L0 and exits quietly.
L1:
        Resume L0
    End Sub
    Private Sub Label36_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Label36.Click
        Dim Index As Short = Label36.GetIndex(eventSender)
        'Turn off label specific help
        If Index = 8 Then
        End If

    End Sub
    Public Sub MFASUPPORTDAD_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles MFASUPPORTDAD.Enter
        ' Entering the support amount switches to tab 1, the same page DADMFAKIDS selects.
        SSTab1.SelectedIndex = 1

    End Sub
    Public Sub MFASUPPORTDAD_KeyPressEvent(eventSender As System.Object, eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles MFASUPPORTDAD.KeyPressEvent
        ' Uses Text rather than TextDisplay, unlike most fields here.
        If eventArgs.keyAscii = Keys.Return Then ResetFieldInF1Book(MFASUPPORTDAD.Name, MFASUPPORTDAD.Text, False)
    End Sub
    Public Sub MFASUPPORTDAD_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles MFASUPPORTDAD.Leave
        ResetFieldInF1Book(MFASUPPORTDAD.Name, MFASUPPORTDAD.Text, False)
    End Sub

    Public Sub DADOTHCS_KeyPressEvent(eventSender As System.Object, eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles DADOTHCS.KeyPressEvent
        If eventArgs.keyAscii = Keys.Return Then
            ' Other child support is stored as a negative number. An entry of 150 becomes -150
            ' before the write, while 0 and values already negative are written unchanged.
            If CDbl(DADOTHCS.TextDisplay) > 0 Then DADOTHCS.Text = CDbl(DADOTHCS.TextDisplay) * -1
            ResetFieldInF1Book(DADOTHCS.Name, DADOTHCS.TextDisplay, False)
        End If

    End Sub

    Public Sub DADOTHCS_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles DADOTHCS.Leave
        ' Same sign rule as the Return path, so tabbing away cannot store a positive amount.
        If CDbl(DADOTHCS.TextDisplay) > 0 Then DADOTHCS.Text = CDbl(DADOTHCS.TextDisplay) * -1
        ResetFieldInF1Book(DADOTHCS.Name, DADOTHCS.TextDisplay, False)

    End Sub

    Public Sub DADOTHINCOME_KeyPressEvent(eventSender As System.Object, eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles DADOTHINCOME.KeyPressEvent
        If eventArgs.keyAscii = Keys.Return Then
            ResetFieldInF1Book(DADOTHINCOME.Name, DADOTHINCOME.TextDisplay, False)
            ' The write comes first, then Label25(13) is shown or hidden according to
            ' LowIncomeLimitsApply.
            Label25(13).Visible = CSC_MO_UTILITIES.LowIncomeLimitsApply()
        End If

    End Sub

    Public Sub DADOTHINCOME_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles DADOTHINCOME.Leave
        ResetFieldInF1Book(DADOTHINCOME.Name, DADOTHINCOME.TextDisplay, False)
        Label25(13).Visible = CSC_MO_UTILITIES.LowIncomeLimitsApply()

    End Sub

    Public Sub DADSPNEEDS_KeyPressEvent(eventSender As System.Object, eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles DADSPNEEDS.KeyPressEvent
        If eventArgs.keyAscii = Keys.Return Then
            ResetFieldInF1Book(DADSPNEEDS.Name, DADSPNEEDS.TextDisplay, False)
        End If

    End Sub

    Public Sub DADSPNEEDS_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles DADSPNEEDS.Leave
        ResetFieldInF1Book(DADSPNEEDS.Name, DADSPNEEDS.TextDisplay, False)

    End Sub

    ''' <summary>
    ''' Passes True like DADOVERNIGHTS, then refreshes Label25(13) after the write.
    ''' </summary>
    Public Sub DADSSEGROSS_KeyPressEvent(eventSender As System.Object, eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles DADSSEGROSS.KeyPressEvent
        If eventArgs.keyAscii = Keys.Return Then
            ResetFieldInF1Book(DADSSEGROSS.Name, DADSSEGROSS.TextDisplay, True)
            Label25(13).Visible = CSC_MO_UTILITIES.LowIncomeLimitsApply()
        End If

    End Sub

    Public Sub DADSSEGROSS_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles DADSSEGROSS.Leave
        ResetFieldInF1Book(DADSSEGROSS.Name, DADSSEGROSS.TextDisplay, True)
        Label25(13).Visible = CSC_MO_UTILITIES.LowIncomeLimitsApply()
    End Sub

    Public Sub DADWAGES_KeyPressEvent(eventSender As System.Object, eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles DADWAGES.KeyPressEvent

        ' Uses the literal 13, the value of Keys.Return tested by the other handlers.
        If eventArgs.keyAscii = 13 Then
            'MO1817
            If gsInstallType = "EVALUATION" And CDbl(DADWAGES.TextDisplay) > 1000 Then
                MsgBox("Sorry...in the Trial version the Respondent wages are limited to a maximum of $1000", MsgBoxStyle.Exclamation, "Feature Limited in Trial Version")
                ' In an EVALUATION install, 2500 is replaced by 1000 before the write, and exactly
                ' 1000 passes unchanged. And evaluates both sides, so CDbl runs on every install
                ' type.
                DADWAGES.Text = "1000"
            End If

            ResetFieldInF1Book(DADWAGES.Name, DADWAGES.TextDisplay, False)
            Label25(13).Visible = CSC_MO_UTILITIES.LowIncomeLimitsApply()
        End If

    End Sub

    Public Sub DADWAGES_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles DADWAGES.Leave
        'MO1817
        If gsInstallType = "EVALUATION" And CDbl(DADWAGES.TextDisplay) > 1000 Then
            MsgBox("Sorry...in the Trial version the Respondent wages are limited to a maximum of $1000", MsgBoxStyle.Exclamation, "Feature Limited in Trial Version")
            DADWAGES.Text = "1000"
        End If

        ResetFieldInF1Book(DADWAGES.Name, DADWAGES.TextDisplay, False)
        Label25(13).Visible = CSC_MO_UTILITIES.LowIncomeLimitsApply()

    End Sub

    Public Sub DisplayF1Book_ClickEvent(eventSender As System.Object, eventArgs As AxVCF150.DF1Events_ClickEvent) Handles DisplayF1Book.ClickEvent
        ' Left click zooms the worksheet display in, and right click zooms it out.
        PlusMagnifyDisplayF1Book()
    End Sub
    Public Sub DisplayF1Book_RClick(eventSender As System.Object, eventArgs As DF1Events_RClickEvent) Handles DisplayF1Book.RClick
        MinusMagnifyDisplayF1Book()
    End Sub

    Public Sub EXTENDEDINC_SelectedIndexChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles EXTENDEDINC.SelectedIndexChanged
        ' Same Y/N mapping as DADMFA. Index -1 writes nothing.
        If (EXTENDEDINC.SelectedIndex = 0) Then
            ResetFieldInF1Book(EXTENDEDINC.Name, "Y", False)
        Else
            If (EXTENDEDINC.SelectedIndex = 1) Then
                ResetFieldInF1Book(EXTENDEDINC.Name, "N", False)
            End If
        End If

    End Sub
    Public Sub EXTENDEDINC_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles EXTENDEDINC.Enter

        ' Highlights in pale yellow and switches to tab 2. The Leave handler restores white.
        EXTENDEDINC.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
        SSTab1.SelectedIndex = 2
    End Sub

    Public Sub FrmMainWin99_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
        ' Set before any layout work runs.
        m_Loaded = True
        Dim lValue As Long
        Dim blnShowDefault As Boolean

        blnShowDefault = False
        ' For Mono's drawing: a label draws nothing of a line that does not fit its height in full
        ' (Windows clips it), so each label with text gets at least the height its font needs.
        For Each lbl As Control In AllControls(Me)
            If TypeOf lbl Is Label AndAlso lbl.Text <> "" Then lbl.Height = Math.Max(lbl.Height, DirectCast(lbl, Label).PreferredHeight)
        Next
        ' GetSetting returns a string, which is compared numerically here. ResizerSet 0
        ' initialises the resizer control, 99 uses rs.FindAllControls, and any other value sets up
        ' neither.
        If GetSetting(Get_sVersion, "Preferences", "ResizerSet", 0) = 0 Then
            ActiveResizerDotNet1.Initialize(Me)
        ElseIf GetSetting(Get_sVersion, "Preferences", "ResizerSet", 0) = 99 Then

            rs.FindAllControls(Me)
        End If
        ' A saved WindowState of 2 matches FormWindowState.Maximized, so the form opens maximised
        ' and no centring is requested.
        If GetSetting(Get_sVersion, "Preferences", "WindowState", CStr(0)) = 2 Then
            Me.WindowState = FormWindowState.Maximized
            blnShowDefault = False
        Else
            Me.WindowState = FormWindowState.Normal

            Me.Width = Me.Width

            Me.Height = Me.Height

            writeLogItem("INITIAL = Width = " & Me.Width & " - Height = " & Me.Height, False)
            ' A saved Left of 0, or a negative value clamped to 0 such as -1200, is treated as no
            ' saved placement. The form keeps its designed size and blnShowDefault asks for
            ' centring, so a window really saved at the left edge is handled the same way.
            lValue = GetSetting(Get_sVersion, "Preferences", "Left", 0)
            If lValue < 0 Then lValue = 0 'Bug #770   randomly the app which is off screen opens with these negative settings

            If lValue = 0 Then
                Me.Width = Me.Width
                Me.Height = Me.Height
                writeLogItem("NO PREF - Width=" & Me.Width & " - height=" & Me.Height, False)
                blnShowDefault = True
            Else
                blnShowDefault = False
                ' Mono centres a CenterScreen form after Load; Manual keeps the saved place.
                Me.StartPosition = FormStartPosition.Manual
                ' Each saved position is applied as soon as it is read. A negative Top is clamped
                ' to 0 just as Left is.
                Me.Left = lValue
                lValue = GetSetting(Get_sVersion, "Preferences", "Top", 0)
                'Bug #770 randomly the app which is off screen opens with these negative settings
                If lValue < 0 Then lValue = 0 'Bug #770
                Me.Top = lValue
                ' A missing Width or Height falls back to 977 by 494.
                lValue = GetSetting(Get_sVersion, "Preferences", "Width", 977)
                Me.Width = lValue

                lValue = GetSetting(Get_sVersion, "Preferences", "Height", 494)
                Me.Height = lValue
            End If

        End If
        ' The final size is logged whatever path was taken.
        writeLogItem("FINAL = Width = " & Me.Width & " - Height = " & Me.Height, False)
        If blnShowDefault Then

            ' Centring happens only with ResizerSet 0. The 99 branch is empty, so with that
            ' setting the form keeps whatever position it has.
            If GetSetting(Get_sVersion, "Preferences", "ResizerSet", CStr(0)) = 0 Then
                ActiveResizerDotNet1.AutoCenterForm()

            ElseIf GetSetting(Get_sVersion, "Preferences", "ResizerSet", CStr(0)) = 99 Then

            End If
        End If

    End Sub
End Class
