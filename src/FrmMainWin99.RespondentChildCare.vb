' Handles the per-child child care cost fields and the birthdate fields for children 2 and 3 on
' tab 1 of SSTab1. Entering a cost field runs validateMOChildData for that child. On failure,
' focus goes to the failing field through SetMOChildErrorFocus; on success, the child number is
' recorded in SSTab1.Tag. Committing a cost (on Leave, and on Return for children 2 to 6) turns
' blank into 0 and zeroes any positive cost for a child without a name or birthdate. It then
' stores the value with ResetFieldInF1Book and refreshes the totals. Committing a child 2
' birthdate stores a past date and then recomputes that child's disabled-related fields.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class FrmMainWin99
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Commits child 1's cost when focus leaves the field, following the same blank-to-zero,
    ''' name/birthdate check, store and total-refresh sequence as the other children.
    ''' </summary>
    Private Sub CHILD1DAYCAREDADAMT_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD1DAYCAREDADAMT.Leave
        ' TextDisplay is tested for blank and Text is written, so an empty field is stored as the
        ' literal "0" rather than an empty string.
        If CHILD1DAYCAREDADAMT.TextDisplay = "" Then
            CHILD1DAYCAREDADAMT.Text = "0"
        End If
        'If child has been entered but does not have birthdate or name:
        'Edit Child Data now
        On Error Resume Next
        ' Or and And do not short-circuit here, so CDbl always runs. For example, a name entered,
        ' a blank birthdate and an amount of 125.50 make the test true, and the cost is forced
        ' back to 0. A missing name with an amount of 0 passes untouched.
        If (CHILDNAME(1).TextDisplay = "" Or CHILD1BIRTHDATE.Text = "") And CDbl(CHILD1DAYCAREDADAMT.TextDisplay) > 0 Then
            ' The message is shown before the reset, so the user sees why the amount they typed
            ' disappeared.
            MsgBox("A name and birthdate must be entered in order to enter child care costs", MsgBoxStyle.Critical, "Child Care Entry")
            CHILD1DAYCAREDADAMT.Text = "0"
        End If
        ' The control's own Name is passed as the key, so the stored entry always matches the
        ' field being committed.
        With CHILD1DAYCAREDADAMT
            ' Whatever ends up in Text after the checks is what gets stored, including the forced
            ' "0".
            ResetFieldInF1Book(.Name, CHILD1DAYCAREDADAMT.Text, True)
        End With
        ' Totals are refreshed after every commit, so the labels also reflect amounts that were
        ' just zeroed.
        Call UpdateTotalChildCareCostLabels()
    End Sub
    ''' <summary>
    ''' Runs when the child 2 cost field gains focus. It checks child 2's data before any amount can
    ''' be typed.
    ''' </summary>
    Private Sub CHILD2DAYCAREDADAMT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD2DAYCAREDADAMT.Enter
        Dim bValidationFails As Boolean
        Dim intErrorIndex As Short
        Dim intErrorChild As Short = 0

        ' Tab 1 is selected before validation so that SetMOChildErrorFocus can reach controls on
        ' that tab.
        SSTab1.SelectedIndex = 1
        ' The failure flag and the error index are cleared before each call and read after it. The
        ' outcome of this validation alone therefore decides where focus goes.
        bValidationFails = False
        intErrorIndex = 0
        ' The child number is passed as a string. The trailing True is passed the same way by
        ' every Enter handler in this file.
        validateMOChildData("2", bValidationFails, intErrorChild, intErrorIndex, True)
        If bValidationFails Then
            ' On failure, SSTab1.Tag keeps its previous value; only a passing validation records
            ' the child number.
            SetMOChildErrorFocus(intErrorChild, intErrorIndex)
        Else
            SSTab1.Tag = 2
        End If
        ' Tab 1 is selected again after either branch, so the handler always ends on that tab even
        ' if focus was moved during the error path.
        SSTab1.SelectedIndex = 1
    End Sub
    ''' <summary>
    ''' Return commits the child 2 cost without leaving the field. The steps match the Leave handler
    ''' so both paths store the same value.
    ''' </summary>
    Private Sub CHILD2DAYCAREDADAMT_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles CHILD2DAYCAREDADAMT.KeyPressEvent
        ' With On Error Resume Next, a display text that CDbl cannot convert does not raise out of
        ' this handler.
        On Error Resume Next
        ' As for children 3 to 6, a blank amount becomes 0 on Enter.
        If eventArgs.keyAscii = Keys.Return And CHILD2DAYCAREDADAMT.TextDisplay = "" Then
            CHILD2DAYCAREDADAMT.Text = "0"
        End If


        ' Enter commits the cost the same way Leave does, so the value is
        ' stored without leaving the field.
        If eventArgs.keyAscii = Keys.Return Then

            'If child has been entered but does not have birthdate or name:
            'Edit Child Data now
            If (CHILDNAME(2).TextDisplay = "" Or CHILD2BIRTHDATE.Text = "") And CDbl(CHILD2DAYCAREDADAMT.TextDisplay) > 0 Then
                MsgBox("A name and birthdate must be entered in order to enter child care costs", MsgBoxStyle.Critical, "Child Care Entry")
                CHILD2DAYCAREDADAMT.Text = "0"
            End If
            With CHILD2DAYCAREDADAMT
                ResetFieldInF1Book(.Name, CHILD2DAYCAREDADAMT.Text, True)
            End With
            ' Totals are refreshed here too, so pressing Return updates the labels just as leaving
            ' the field would.
            Call UpdateTotalChildCareCostLabels()
        End If
    End Sub
    ''' <summary>
    ''' Commits child 2's cost on Leave, with the same order as child 1: blank to zero, the
    ''' name/birthdate check, store, then totals.
    ''' </summary>
    Private Sub CHILD2DAYCAREDADAMT_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD2DAYCAREDADAMT.Leave
        On Error Resume Next
        If CHILD2DAYCAREDADAMT.TextDisplay = "" Then
            CHILD2DAYCAREDADAMT.Text = "0"
        End If

        'If child has been entered but does not have birthdate or name:
        'Edit Child Data now
        If (CHILDNAME(2).TextDisplay = "" Or CHILD2BIRTHDATE.Text = "") And CDbl(CHILD2DAYCAREDADAMT.TextDisplay) > 0 Then
            MsgBox("A name and birthdate must be entered in order to enter child care costs", MsgBoxStyle.Critical, "Child Care Entry")
            CHILD2DAYCAREDADAMT.Text = "0"
        End If
        With CHILD2DAYCAREDADAMT
            ResetFieldInF1Book(.Name, CHILD2DAYCAREDADAMT.Text, True)
        End With
        Call UpdateTotalChildCareCostLabels()
    End Sub
    ''' <summary>
    ''' Validates child 3 on entry to its cost field and records 3 in SSTab1.Tag only when
    ''' validation passes.
    ''' </summary>
    Private Sub CHILD3DAYCAREDADAMT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD3DAYCAREDADAMT.Enter
        Dim bValidationFails As Boolean
        Dim intErrorIndex As Short
        Dim intErrorChild As Short = 0

        SSTab1.SelectedIndex = 1
        bValidationFails = False
        intErrorIndex = 0
        validateMOChildData("3", bValidationFails, intErrorChild, intErrorIndex, True)
        If bValidationFails Then
            SetMOChildErrorFocus(intErrorChild, intErrorIndex)
        Else
            SSTab1.Tag = 3
        End If
        SSTab1.SelectedIndex = 1

    End Sub
    ''' <summary>
    ''' Only the Return key does anything here; every other key leaves the field unchanged.
    ''' </summary>
    Private Sub CHILD3DAYCAREDADAMT_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles CHILD3DAYCAREDADAMT.KeyPressEvent
        If eventArgs.keyAscii = Keys.Return Then

            ' Error trapping is enabled only inside the Return branch, which is the only place
            ' CDbl runs in this handler.
            On Error Resume Next
            If CHILD3DAYCAREDADAMT.TextDisplay = "" Then
                CHILD3DAYCAREDADAMT.Text = "0"
            End If

            'If child has been entered but does not have birthdate or name:
            'Edit Child Data now
            If (CHILDNAME(3).TextDisplay = "" Or CHILD3BIRTHDATE.Text = "") And CDbl(CHILD3DAYCAREDADAMT.TextDisplay) > 0 Then
                MsgBox("A name and birthdate must be entered in order to enter child care costs", MsgBoxStyle.Critical, "Child Care Entry")
                CHILD3DAYCAREDADAMT.Text = "0"
            End If
            With CHILD3DAYCAREDADAMT
                ResetFieldInF1Book(.Name, CHILD3DAYCAREDADAMT.Text, True)
            End With
            Call UpdateTotalChildCareCostLabels()
        End If

    End Sub
    ''' <summary>
    ''' Commits child 3's cost on Leave, in the same order as the other Leave handlers.
    ''' </summary>
    Private Sub CHILD3DAYCAREDADAMT_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD3DAYCAREDADAMT.Leave
        On Error Resume Next
        If CHILD3DAYCAREDADAMT.TextDisplay = "" Then
            CHILD3DAYCAREDADAMT.Text = "0"
        End If

        'If child has been entered but does not have birthdate or name:
        'Edit Child Data now
        If (CHILDNAME(3).TextDisplay = "" Or CHILD3BIRTHDATE.Text = "") And CDbl(CHILD3DAYCAREDADAMT.TextDisplay) > 0 Then
            MsgBox("A name and birthdate must be entered in order to enter child care costs", MsgBoxStyle.Critical, "Child Care Entry")
            CHILD3DAYCAREDADAMT.Text = "0"
        End If
        With CHILD3DAYCAREDADAMT
            ResetFieldInF1Book(.Name, CHILD3DAYCAREDADAMT.Text, True)
        End With
        Call UpdateTotalChildCareCostLabels()
    End Sub
    ''' <summary>
    ''' Validates child 4 on entry to its cost field and records 4 in SSTab1.Tag on success.
    ''' </summary>
    Private Sub CHILD4DAYCAREDADAMT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD4DAYCAREDADAMT.Enter
        Dim bValidationFails As Boolean
        Dim intErrorIndex As Short
        Dim intErrorChild As Short = 0

        SSTab1.SelectedIndex = 1
        bValidationFails = False
        intErrorIndex = 0
        validateMOChildData("4", bValidationFails, intErrorChild, intErrorIndex, True)
        If bValidationFails Then
            SetMOChildErrorFocus(intErrorChild, intErrorIndex)
        Else
            SSTab1.Tag = 4
        End If
        SSTab1.SelectedIndex = 1
    End Sub
    ''' <summary>
    ''' Return commits child 4's cost in the same steps as its Leave handler.
    ''' </summary>
    Private Sub CHILD4DAYCAREDADAMT_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles CHILD4DAYCAREDADAMT.KeyPressEvent
        If eventArgs.keyAscii = Keys.Return Then

            On Error Resume Next
            If CHILD4DAYCAREDADAMT.TextDisplay = "" Then
                CHILD4DAYCAREDADAMT.Text = "0"
            End If

            'If child has been entered but does not have birthdate or name:
            'Edit Child Data now
            If (CHILDNAME(4).TextDisplay = "" Or CHILD4BIRTHDATE.Text = "") And CDbl(CHILD4DAYCAREDADAMT.TextDisplay) > 0 Then
                MsgBox("A name and birthdate must be entered in order to enter child care costs", MsgBoxStyle.Critical, "Child Care Entry")
                CHILD4DAYCAREDADAMT.Text = "0"
            End If
            With CHILD4DAYCAREDADAMT
                ResetFieldInF1Book(.Name, CHILD4DAYCAREDADAMT.Text, True)
            End With
            Call UpdateTotalChildCareCostLabels()
        End If

    End Sub
    ''' <summary>
    ''' Commits child 4's cost on Leave: blank to zero, the name/birthdate check, store, totals.
    ''' </summary>
    Private Sub CHILD4DAYCAREDADAMT_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD4DAYCAREDADAMT.Leave
        On Error Resume Next
        If CHILD4DAYCAREDADAMT.TextDisplay = "" Then
            CHILD4DAYCAREDADAMT.Text = "0"
        End If

        'If child has been entered but does not have birthdate or name:
        'Edit Child Data now
        If (CHILDNAME(4).TextDisplay = "" Or CHILD4BIRTHDATE.Text = "") And CDbl(CHILD4DAYCAREDADAMT.TextDisplay) > 0 Then
            MsgBox("A name and birthdate must be entered in order to enter child care costs", MsgBoxStyle.Critical, "Child Care Entry")
            CHILD4DAYCAREDADAMT.Text = "0"
        End If
        With CHILD4DAYCAREDADAMT
            ResetFieldInF1Book(.Name, CHILD4DAYCAREDADAMT.Text, True)
        End With
        Call UpdateTotalChildCareCostLabels()
    End Sub
    ''' <summary>
    ''' Validates child 5 on entry to its cost field and records 5 in SSTab1.Tag on success.
    ''' </summary>
    Private Sub CHILD5DAYCAREDADAMT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD5DAYCAREDADAMT.Enter
        Dim bValidationFails As Boolean
        Dim intErrorIndex As Short
        Dim intErrorChild As Short = 0

        SSTab1.SelectedIndex = 1
        bValidationFails = False
        intErrorIndex = 0
        validateMOChildData("5", bValidationFails, intErrorChild, intErrorIndex, True)
        If bValidationFails Then
            SetMOChildErrorFocus(intErrorChild, intErrorIndex)
        Else
            SSTab1.Tag = 5
        End If
        SSTab1.SelectedIndex = 1

    End Sub
    ''' <summary>
    ''' Return commits child 5's cost in the same steps as its Leave handler.
    ''' </summary>
    Private Sub CHILD5DAYCAREDADAMT_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles CHILD5DAYCAREDADAMT.KeyPressEvent
        If eventArgs.keyAscii = Keys.Return Then

            On Error Resume Next
            If CHILD5DAYCAREDADAMT.TextDisplay = "" Then
                CHILD5DAYCAREDADAMT.Text = "0"
            End If

            'If child has been entered but does not have birthdate or name:
            'Edit Child Data now
            If (CHILDNAME(5).TextDisplay = "" Or CHILD5BIRTHDATE.Text = "") And CDbl(CHILD5DAYCAREDADAMT.TextDisplay) > 0 Then
                MsgBox("A name and birthdate must be entered in order to enter child care costs", MsgBoxStyle.Critical, "Child Care Entry")
                CHILD5DAYCAREDADAMT.Text = "0"
            End If
            With CHILD5DAYCAREDADAMT
                ResetFieldInF1Book(.Name, CHILD5DAYCAREDADAMT.Text, True)
            End With
            Call UpdateTotalChildCareCostLabels()
        End If
    End Sub
    ''' <summary>
    ''' Commits child 5's cost on Leave: blank to zero, the name/birthdate check, store, totals.
    ''' </summary>
    Private Sub CHILD5DAYCAREDADAMT_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD5DAYCAREDADAMT.Leave
        On Error Resume Next
        If CHILD5DAYCAREDADAMT.TextDisplay = "" Then
            CHILD5DAYCAREDADAMT.Text = "0"
        End If

        'If child has been entered but does not have birthdate or name:
        'Edit Child Data now
        If (CHILDNAME(5).TextDisplay = "" Or CHILD5BIRTHDATE.Text = "") And CDbl(CHILD5DAYCAREDADAMT.TextDisplay) > 0 Then
            MsgBox("A name and birthdate must be entered in order to enter child care costs", MsgBoxStyle.Critical, "Child Care Entry")
            CHILD5DAYCAREDADAMT.Text = "0"
        End If
        With CHILD5DAYCAREDADAMT
            ResetFieldInF1Book(.Name, CHILD5DAYCAREDADAMT.Text, True)
        End With
        Call UpdateTotalChildCareCostLabels()
    End Sub
    ''' <summary>
    ''' Validates child 6 on entry to its cost field and records 6 in SSTab1.Tag on success.
    ''' </summary>
    Private Sub CHILD6DAYCAREDADAMT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD6DAYCAREDADAMT.Enter
        Dim bValidationFails As Boolean
        Dim intErrorIndex As Short
        Dim intErrorChild As Short = 0
        SSTab1.SelectedIndex = 1
        bValidationFails = False
        intErrorIndex = 0
        validateMOChildData("6", bValidationFails, intErrorChild, intErrorIndex, True)
        If bValidationFails Then
            SetMOChildErrorFocus(intErrorChild, intErrorIndex)
        Else
            SSTab1.Tag = 6
        End If
        SSTab1.SelectedIndex = 1
    End Sub
    ''' <summary>
    ''' Return commits child 6's cost in the same steps as its Leave handler.
    ''' </summary>
    Private Sub CHILD6DAYCAREDADAMT_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles CHILD6DAYCAREDADAMT.KeyPressEvent
        If eventArgs.keyAscii = Keys.Return Then

            On Error Resume Next
            If CHILD6DAYCAREDADAMT.TextDisplay = "" Then
                CHILD6DAYCAREDADAMT.Text = "0"
            End If

            'If child has been entered but does not have birthdate or name:
            'Edit Child Data now
            If (CHILDNAME(6).TextDisplay = "" Or CHILD6BIRTHDATE.Text = "") And CDbl(CHILD6DAYCAREDADAMT.TextDisplay) > 0 Then
                MsgBox("A name and birthdate must be entered in order to enter child care costs", MsgBoxStyle.Critical, "Child Care Entry")
                CHILD6DAYCAREDADAMT.Text = "0"
            End If
            With CHILD6DAYCAREDADAMT
                ResetFieldInF1Book(.Name, CHILD6DAYCAREDADAMT.Text, True)
            End With
            Call UpdateTotalChildCareCostLabels()
        End If
    End Sub
    ''' <summary>
    ''' Commits child 6's cost on Leave: blank to zero, the name/birthdate check, store, totals.
    ''' </summary>
    Private Sub CHILD6DAYCAREDADAMT_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD6DAYCAREDADAMT.Leave
        On Error Resume Next
        If CHILD6DAYCAREDADAMT.TextDisplay = "" Then
            CHILD6DAYCAREDADAMT.Text = "0"
        End If

        'If child has been entered but does not have birthdate or name:
        'Edit Child Data now
        If (CHILDNAME(6).TextDisplay = "" Or CHILD6BIRTHDATE.Text = "") And CDbl(CHILD6DAYCAREDADAMT.TextDisplay) > 0 Then
            MsgBox("A name and birthdate must be entered in order to enter child care costs", MsgBoxStyle.Critical, "Child Care Entry")
            CHILD6DAYCAREDADAMT.Text = "0"
        End If
        With CHILD6DAYCAREDADAMT
            ResetFieldInF1Book(.Name, CHILD6DAYCAREDADAMT.Text, True)
        End With
        Call UpdateTotalChildCareCostLabels()
    End Sub



    ''' <summary>
    ''' Runs when child 2's birthdate field gains focus. It prefills a usable date and validates
    ''' child 2 before editing.
    ''' </summary>
    Public Sub CHILD2BIRTHDATE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD2BIRTHDATE.Enter

        Dim bValidationFails As Boolean
        Dim intErrorChild As Short = 0
        SSTab1.SelectedIndex = 1
        ' Text that is not a date, including a blank field, is replaced with the day before today.
        ' The prefill always satisfies the later "before now" check.
        If Not IsDate(CHILD2BIRTHDATE.Text) Then
            CHILD2BIRTHDATE.Text = CStr(DateAdd(Microsoft.VisualBasic.DateInterval.Day, -1, Microsoft.VisualBasic.DateAndTime.Today))
        End If
        bValidationFails = False
        Dim intErrorIndex As Short
        intErrorIndex = 0
        ' Validation runs after the prefill, so it sees the defaulted birthdate rather than an
        ' empty one.
        validateMOChildData("2", bValidationFails, intErrorChild, intErrorIndex, True)
        If bValidationFails Then
            SetMOChildErrorFocus(intErrorChild, intErrorIndex)
        Else
            ' The highlight colour is set only on success. The Leave handler restores the plain
            ' background whatever happened.
            CHILD2BIRTHDATE.CtlBackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
            SSTab1.Tag = 2
            ' Focus is set explicitly only on the success path; on failure, SetMOChildErrorFocus
            ' decides where focus goes.
            CHILD2BIRTHDATE.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Return commits child 2's birthdate: a past date is stored and the disabled-related controls
    ''' are recomputed, an invalid or future date is cleared, and a blank is stored as empty.
    ''' </summary>
    Public Sub CHILD2BIRTHDATE_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles CHILD2BIRTHDATE.KeyPressEvent
        If eventArgs.keyAscii = Keys.Return Then
            ' Both variables are Object, so the flag from getDisableStatus is used in the later
            ' And test with late binding under Option Strict Off.
            Dim DisabledFlag, Ans As Object
            ' A display holding only spaces counts as empty and is cleared below.
            If Trim(CHILD2BIRTHDATE.TextDisplay) <> "" Then
                If IsDate(CHILD2BIRTHDATE.TextDisplay) Then
                    ' CDate of a date without a time gives midnight, so today's date is accepted;
                    ' for example, today at midnight is earlier than Now at any later moment of
                    ' the day. A date after today is rejected.
                    If CDate(CHILD2BIRTHDATE.TextDisplay) < Microsoft.VisualBasic.DateAndTime.Now Then
                        With CHILD2BIRTHDATE
                            ' The date is passed as a Date value parsed from the display text, not
                            ' as the raw text.
                            ResetFieldInF1Book(.Name, CDate(CHILD2BIRTHDATE.TextDisplay), True)
                        End With
                        ' DoEvents between steps lets pending window messages, such as those
                        ' caused by the store, run before the next step reads or changes state.
                        System.Windows.Forms.Application.DoEvents()
                        ' The status is read only after the birthdate has been stored, so it is
                        ' based on the new value.
                        DisabledFlag = getDisableStatus(2)
                        System.Windows.Forms.Application.DoEvents()
                        ' The list contents of CHILD2APPDE are set from the flag before the field
                        ' status is applied.
                        SetDisabledListContents(DisabledFlag, CHILD2APPDE)
                        System.Windows.Forms.Application.DoEvents()
                        SetDisabledFieldStatus(2, DisabledFlag)
                        System.Windows.Forms.Application.DoEvents()
                        ' Focus moves to CHILD2APPDE only when the flag is set and that control is
                        ' enabled after SetDisabledFieldStatus.
                        If DisabledFlag And CHILD2APPDE.Enabled = True Then CHILD2APPDE.Focus()
                    Else
                        Ans = MsgBox("Invalid Date. Date must be before " & VB6.Format(Microsoft.VisualBasic.DateAndTime.Now, "MM - DD - YYYY"), MsgBoxStyle.Exclamation, "CHILD2BIRTHDATE")
                        ' After either error message, the field is cleared and focus is returned
                        ' so the user can enter the date again.
                        CHILD2BIRTHDATE.Text = ""
                        CHILD2BIRTHDATE.Focus()
                    End If
                Else
                    Ans = MsgBox("Invalid Date. Use format MM-DD-YYYY.", MsgBoxStyle.Exclamation, "CHILD2BIRTHDATE")
                    CHILD2BIRTHDATE.Text = ""
                    CHILD2BIRTHDATE.Focus()
                End If
            Else
                ' A blank birthdate is stored as an empty string, and the disabled status is
                ' recomputed without refilling CHILD2APPDE's list.
                With CHILD2BIRTHDATE
                    ResetFieldInF1Book(.Name, "", True)
                End With
                DisabledFlag = getDisableStatus(2)
                System.Windows.Forms.Application.DoEvents()
                SetDisabledFieldStatus(2, DisabledFlag)
                System.Windows.Forms.Application.DoEvents()
                If DisabledFlag And CHILD2APPDE.Enabled = True Then CHILD2APPDE.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs when focus leaves child 2's birthdate. It applies the same checks as Return, but it
    ''' also requires a name before any date is kept.
    ''' </summary>
    Public Sub CHILD2BIRTHDATE_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD2BIRTHDATE.Leave
        ' The Tag is set to 2 at the start, whatever the outcome of the checks below.
        SSTab1.Tag = 2
        Dim Ans, DisabledFlag As Object
        ' Unlike the Return handler, the display text is not trimmed here, so a display holding
        ' only spaces goes to the date test rather than the blank branch.
        If CHILD2BIRTHDATE.TextDisplay <> "" Then
            If IsDate(CHILD2BIRTHDATE.TextDisplay) Then
                ' A valid date entered for a child with no name is cleared silently. Nothing is
                ' stored, and the disabled status is not recomputed.
                If Trim(CHILDNAME(2).Text) = "" Then
                    CHILD2BIRTHDATE.Text = ""
                Else
                    ' The same rule as on Return applies: a date of today or earlier is stored,
                    ' and a later date is rejected and cleared.
                    If CDate(CHILD2BIRTHDATE.TextDisplay) < Microsoft.VisualBasic.DateAndTime.Now Then
                        With CHILD2BIRTHDATE
                            ResetFieldInF1Book(.Name, CDate(CHILD2BIRTHDATE.TextDisplay), True)
                        End With
                        System.Windows.Forms.Application.DoEvents()
                        DisabledFlag = getDisableStatus(2)
                        System.Windows.Forms.Application.DoEvents()
                        SetDisabledListContents(DisabledFlag, CHILD2APPDE)
                        System.Windows.Forms.Application.DoEvents()
                        SetDisabledFieldStatus(2, DisabledFlag)
                        System.Windows.Forms.Application.DoEvents()
                        If DisabledFlag And CHILD2APPDE.Enabled = True Then CHILD2APPDE.Focus()
                    Else
                        Ans = MsgBox("Invalid Date. Date must be before " & VB6.Format(Microsoft.VisualBasic.DateAndTime.Now, "MM - DD - YYYY"), MsgBoxStyle.Exclamation, "CHILD2BIRTHDATE")
                        CHILD2BIRTHDATE.Text = ""
                        ' Focus is sent back to the field that is losing it, so the user stays in
                        ' it until a valid date is given.
                        CHILD2BIRTHDATE.Focus()
                    End If
                End If
            Else
                Ans = MsgBox("Invalid Date. Use format MM-DD-YYYY.", MsgBoxStyle.Exclamation, "CHILD2BIRTHDATE")
                CHILD2BIRTHDATE.Text = ""
                CHILD2BIRTHDATE.Focus()
            End If
        Else
            ' Clearing the birthdate stores an empty value and recomputes the disabled status,
            ' just as a blank does on Return.
            With CHILD2BIRTHDATE
                ResetFieldInF1Book(.Name, "", True)
            End With
            DisabledFlag = getDisableStatus(2)
            System.Windows.Forms.Application.DoEvents()
            SetDisabledFieldStatus(2, DisabledFlag)
            System.Windows.Forms.Application.DoEvents()
            If DisabledFlag And CHILD2APPDE.Enabled = True Then CHILD2APPDE.Focus()
        End If
        ' The plain background is restored on every path, including after an error that sends
        ' focus back to the field.
        CHILD2BIRTHDATE.CtlBackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
    End Sub


    ''' <summary>
    ''' Dispatches removal of one child by its position, 1 to 6. Any other value falls through the
    ''' Select and does nothing.
    ''' </summary>
    Public Sub RemoveAChild(ByRef Index As Short)


        ' Index is only read, so the caller's variable is unchanged even though it is passed
        ' ByRef.
        Select Case Index
            Case 1
                RemoveNo1Child()
            Case 2
                RemoveNo2Child()
            Case 3
                RemoveNo3Child()
            Case 4
                RemoveNo4Child()
            Case 5
                RemoveNo5Child()
            Case 6
                RemoveNo6Child()
        End Select
    End Sub

    ''' <summary>
    ''' Runs when child 3's birthdate field gains focus, with the same steps as child 2. It prefills
    ''' the day before today when the text is not a date, then validates child 3.
    ''' </summary>
    Public Sub CHILD3BIRTHDATE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHILD3BIRTHDATE.Enter
        Dim bValidationFails As Boolean
        Dim intErrorChild As Short = 0

        SSTab1.SelectedIndex = 1
        ' Text is tested rather than TextDisplay, so a field whose text does not parse as a date
        ' is overwritten with the default.
        If Not IsDate(CHILD3BIRTHDATE.Text) Then
            CHILD3BIRTHDATE.Text = CStr(DateAdd(Microsoft.VisualBasic.DateInterval.Day, -1, Microsoft.VisualBasic.DateAndTime.Today))
        End If
        bValidationFails = False
        Dim intErrorIndex As Short
        intErrorIndex = 0
        ' Validation sees the prefilled date, so a missing birthdate alone does not fail it here.
        validateMOChildData("3", bValidationFails, intErrorChild, intErrorIndex, True)
        If bValidationFails Then
            SetMOChildErrorFocus(intErrorChild, intErrorIndex)
        Else
            ' The highlight colour and a Tag of 3 are applied only when validation passes; on
            ' failure, focus goes to the reported error field instead.
            CHILD3BIRTHDATE.CtlBackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
            SSTab1.Tag = 3
            CHILD3BIRTHDATE.Focus()
        End If

    End Sub

End Class
