' Handles entry, the Enter key and exit for the birth-date mask fields of children 3 through 6 on
' the main form, each handler repeating one pattern keyed by the child number. Entering a field
' selects SSTab1 page index 1, fills in yesterday's date when the field lacks one, and runs
' validateMOChildData for that child; it then either moves focus to the reported error or
' highlights the field. Pressing Enter or leaving the field checks that the text is a date earlier
' than the current moment. The date, or an empty string when the field is blank, goes to
' ResetFieldInF1Book, and getDisableStatus for that child then drives SetDisabledListContents,
' SetDisabledFieldStatus and a move to the matching CHILDnAPPDE control. SSTab1.Tag holds the
' number of the child whose field was last entered or left.
Imports System.Resources
Imports MO.Utilities.ErrorHandling
Imports CSC
Imports MoTypes
Imports MO.Utilities
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class FrmMainWin99
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the Enter key does any work here; every other key is ignored by this handler.
    ''' </summary>
    Public Sub CHILD3BIRTHDATE_KeyPressEvent(ByVal eventSender As Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles CHILD3BIRTHDATE.KeyPressEvent
        If eventArgs.keyAscii = System.Windows.Forms.Keys.Enter Then
            ' This branch is taken whenever TextDisplay holds more than spaces; the empty branch
            ' below runs for a blank display.
            If Trim(CHILD3BIRTHDATE.TextDisplay) <> "" Then
                ' IsDate must accept the mask's display text as a date; otherwise the format
                ' message is shown and the field is cleared and refocused.
                If IsDate(CHILD3BIRTHDATE.TextDisplay) Then
                    ' The test is against the current moment, not today's midnight. A typed date
                    ' parses to midnight, so today's date passes at any later time of day, while
                    ' tomorrow's date always fails.
                    If CDate(CHILD3BIRTHDATE.TextDisplay) < Now() Then
                        ' The parsed Date, not the raw text, is passed on with True as the third
                        ' argument; the blank branch passes True as well, with an empty string.
                        ResetFieldInF1Book(CHILD3BIRTHDATE.Name, CDate(CHILD3BIRTHDATE.TextDisplay), True)
                        ' DoEvents lets pending window messages, including repaints and other
                        ' queued events, run between steps, so other handlers may run before the
                        ' next call.
                        Application.DoEvents()

                        ' The status is fetched after ResetFieldInF1Book has run, and this one
                        ' value drives the list contents, the field status and the focus decision
                        ' below.
                        Dim iDisableStatus As Object = getDisableStatus(3)
                        Application.DoEvents()

                        ' Only valid-date paths call SetDisabledListContents; the blank branch
                        ' updates the field status alone.
                        SetDisabledListContents(iDisableStatus, CHILD3APPDE)
                        Application.DoEvents()

                        SetDisabledFieldStatus(3, iDisableStatus)

                        Application.DoEvents()

                        ' This is a late-bound And of an Object and a Boolean. Focus moves to
                        ' CHILD3APPDE only when the result is true, so while that control is
                        ' disabled, focus stays where it is.
                        If iDisableStatus And CHILD3APPDE.Enabled Then
                            CHILD3APPDE.Focus()
                        End If
                    Else
                        ' A date at or after the current moment is rejected. The message quotes
                        ' today's date, and the text is cleared and the field refocused so the
                        ' user stays on it.
                        Call MsgBox("Invalid Date. Date must be before " & VB6.Format(Now(), "MM - DD - YYYY"), MsgBoxStyle.Exclamation, "CHILD3BIRTHDATE")
                        CHILD3BIRTHDATE.Text = ""
                        CHILD3BIRTHDATE.Focus()
                    End If
                Else
                    Call MsgBox("Invalid Date. Use format MM-DD-YYYY.", MsgBoxStyle.Exclamation, "CHILD3BIRTHDATE")
                    CHILD3BIRTHDATE.Text = ""
                    CHILD3BIRTHDATE.Focus()
                End If
            Else
                ' A blank field stores an empty string instead of a date and still recomputes the
                ' disable status.
                ResetFieldInF1Book(CHILD3BIRTHDATE.Name, "", True)
                Dim iDisableStatus As Object = getDisableStatus(3)
                Application.DoEvents()

                SetDisabledFieldStatus(3, iDisableStatus)

                Application.DoEvents()
                If iDisableStatus And CHILD3APPDE.Enabled Then
                    CHILD3APPDE.Focus()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Tag is set before any check, so it names child 3 even when a check below fails.
    ''' </summary>
    Public Sub CHILD3BIRTHDATE_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles CHILD3BIRTHDATE.Leave
        SSTab1.Tag = 3

        ' This test compares the untrimmed TextDisplay. A display of only spaces therefore goes to
        ' IsDate, fails, and gets the format message instead of taking the blank branch.
        If CHILD3BIRTHDATE.TextDisplay <> "" Then
            If IsDate(CHILD3BIRTHDATE.TextDisplay) Then
                ' When child 3 has no name (CHILDNAME(3) blank after trimming), a valid date is
                ' simply wiped; no ResetFieldInF1Book call or status update happens on this path.
                If Trim(CHILDNAME(3).Text) = "" Then
                    CHILD3BIRTHDATE.Text = ""
                Else
                    If CDate(CHILD3BIRTHDATE.TextDisplay) < Now() Then
                        ResetFieldInF1Book(CHILD3BIRTHDATE.Name, CDate(CHILD3BIRTHDATE.TextDisplay), True)
                        Application.DoEvents()

                        Dim iDisableStatus As Object = getDisableStatus(3)
                        Application.DoEvents()

                        SetDisabledListContents(iDisableStatus, CHILD3APPDE)
                        Application.DoEvents()

                        SetDisabledFieldStatus(3, iDisableStatus)

                        Application.DoEvents()

                        If iDisableStatus And CHILD3APPDE.Enabled Then
                            CHILD3APPDE.Focus()
                        End If
                    Else
                        Call MsgBox("Invalid Date. Date must be before " & VB6.Format(Now(), "MM - DD - YYYY"), MsgBoxStyle.Exclamation, "CHILD3BIRTHDATE")
                        CHILD3BIRTHDATE.Text = ""
                        CHILD3BIRTHDATE.Focus()
                    End If
                End If
            Else
                Call MsgBox("Invalid Date. Use format MM-DD-YYYY.", MsgBoxStyle.Exclamation, "CHILD3BIRTHDATE")
                CHILD3BIRTHDATE.Text = ""
                CHILD3BIRTHDATE.Focus()
            End If
        Else
            ResetFieldInF1Book(CHILD3BIRTHDATE.Name, "", True)
            Dim iDisableStatus As Object = getDisableStatus(3)
            Application.DoEvents()

            SetDisabledFieldStatus(3, iDisableStatus)

            Application.DoEvents()

            If iDisableStatus And CHILD3APPDE.Enabled Then
                CHILD3APPDE.Focus()
            End If
        End If
        ' Every path ends here, including the error paths that just refocused the field. The
        ' background returns to white, OLE &HFFFFFF, replacing the &HC0FFFF highlight that the
        ' Enter handlers in this file apply.
        CHILD3BIRTHDATE.CtlBackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
    End Sub
    ''' <summary>
    ''' Selecting SSTab1 page index 1 comes first, before any prefill or validation.
    ''' </summary>
    Public Sub CHILD4BIRTHDATE_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles CHILD4BIRTHDATE.Enter
        Dim iErrorField As Short
        Dim vErrvalue As Boolean
        Dim iErrorChild As Short
        iErrorChild = 0
        SSTab1.SelectedIndex = 1
        ' Any text that is not a date, an empty field included, becomes yesterday: DateAdd of
        ' minus one day on Today. On the first of a month this gives the last day of the previous
        ' month.
        If Not IsDate(CHILD4BIRTHDATE.Text) Then
            CHILD4BIRTHDATE.Text = DateAdd(Microsoft.VisualBasic.DateInterval.Day, -1, Today)
        End If
        'Check for valid date
        vErrvalue = False
        iErrorField = 0
        ' The error flag and both indexes are set to known values before this call and read after
        ' it. The child is named by the string "4", and True is passed as the last argument.
        validateMOChildData("4", vErrvalue, iErrorChild, iErrorField, True)
        If vErrvalue Then
            ' On an error, focus goes to the child and field indexes that the validation reported,
            ' and the method returns before the highlight or Tag is set.
            SetMOChildErrorFocus(iErrorChild, iErrorField)
            Exit Sub
        End If

        ' The highlight marks the active field until the Leave handler resets it to white.
        CHILD4BIRTHDATE.CtlBackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)

        SSTab1.Tag = 4

        CHILD4BIRTHDATE.Focus()
    End Sub
    ''' <summary>
    ''' Same Enter-key flow as for child 3, using child index 4 and CHILD4APPDE as the focus target.
    ''' </summary>
    Public Sub CHILD4BIRTHDATE_KeyPressEvent(ByVal eventSender As Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles CHILD4BIRTHDATE.KeyPressEvent
        If eventArgs.keyAscii = System.Windows.Forms.Keys.Enter Then
            If Trim(CHILD4BIRTHDATE.TextDisplay) <> "" Then
                If IsDate(CHILD4BIRTHDATE.TextDisplay) Then
                    If CDate(CHILD4BIRTHDATE.TextDisplay) < Now() Then
                        ResetFieldInF1Book(CHILD4BIRTHDATE.Name, CDate(CHILD4BIRTHDATE.TextDisplay), True)
                        Application.DoEvents()

                        Dim iDisableStatus As Object = getDisableStatus(4)
                        Application.DoEvents()

                        SetDisabledListContents(iDisableStatus, CHILD4APPDE)
                        Application.DoEvents()

                        SetDisabledFieldStatus(4, iDisableStatus)

                        Application.DoEvents()

                        If iDisableStatus And CHILD4APPDE.Enabled Then
                            CHILD4APPDE.Focus()
                        End If
                    Else
                        Call MsgBox("Invalid Date. Date must be before " & VB6.Format(Now(), "MM - DD - YYYY"), MsgBoxStyle.Exclamation, "CHILD4BIRTHDATE")
                        CHILD4BIRTHDATE.Text = ""
                        CHILD4BIRTHDATE.Focus()
                    End If
                Else
                    Call MsgBox("Invalid Date. Use format MM-DD-YYYY.", MsgBoxStyle.Exclamation, "CHILD4BIRTHDATE")
                    CHILD4BIRTHDATE.Text = ""
                    CHILD4BIRTHDATE.Focus()
                End If
            Else
                ResetFieldInF1Book(CHILD4BIRTHDATE.Name, "", True)
                Dim iDisableStatus As Object = getDisableStatus(4)
                Application.DoEvents()

                SetDisabledFieldStatus(4, iDisableStatus)

                Application.DoEvents()
                If iDisableStatus And CHILD4APPDE.Enabled Then
                    CHILD4APPDE.Focus()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Tag is set to 4 before any check, as in the child 3 handler.
    ''' </summary>
    Public Sub CHILD4BIRTHDATE_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles CHILD4BIRTHDATE.Leave
        SSTab1.Tag = 4

        ' Here the emptiness test reads Text, while date parsing and the stored value both come
        ' from TextDisplay.
        If CHILD4BIRTHDATE.Text <> "" Then
            If IsDate(CHILD4BIRTHDATE.TextDisplay) Then
                ' A date without a child 4 name is cleared silently, and nothing is stored or
                ' recomputed.
                If Trim(CHILDNAME(4).Text) = "" Then
                    CHILD4BIRTHDATE.Text = ""
                Else
                    If CDate(CHILD4BIRTHDATE.TextDisplay) < Now() Then
                        ResetFieldInF1Book(CHILD4BIRTHDATE.Name, CDate(CHILD4BIRTHDATE.TextDisplay), True)
                        Application.DoEvents()

                        Dim iDisableStatus As Object = getDisableStatus(4)
                        Application.DoEvents()

                        SetDisabledListContents(iDisableStatus, CHILD4APPDE)
                        Application.DoEvents()

                        SetDisabledFieldStatus(4, iDisableStatus)

                        Application.DoEvents()

                        ' Focus moves to CHILD4APPDE only when the status and the control's
                        ' Enabled both evaluate true.
                        If iDisableStatus And CHILD4APPDE.Enabled Then
                            CHILD4APPDE.Focus()
                        End If
                    Else
                        Call MsgBox("Invalid Date. Date must be before " & VB6.Format(Now(), "MM - DD - YYYY"), MsgBoxStyle.Exclamation, "CHILD4BIRTHDATE")
                        CHILD4BIRTHDATE.Text = ""
                        CHILD4BIRTHDATE.Focus()
                    End If
                End If
            Else
                Call MsgBox("Invalid Date. Use format MM-DD-YYYY.", MsgBoxStyle.Exclamation, "CHILD4BIRTHDATE")
                CHILD4BIRTHDATE.Text = ""
                CHILD4BIRTHDATE.Focus()
            End If
        Else
            ResetFieldInF1Book(CHILD4BIRTHDATE.Name, "", True)
            Dim iDisableStatus As Object = getDisableStatus(4)
            Application.DoEvents()

            SetDisabledFieldStatus(4, iDisableStatus)

            Application.DoEvents()

            If iDisableStatus And CHILD4APPDE.Enabled Then
                CHILD4APPDE.Focus()
            End If
        End If
        ' Runs on every path, error paths included, so the field always leaves with a white
        ' background.
        CHILD4BIRTHDATE.CtlBackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
    End Sub
    ''' <summary>
    ''' Same entry flow as child 4, with "5" passed to validation and 5 stored in Tag.
    ''' </summary>
    Public Sub CHILD5BIRTHDATE_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles CHILD5BIRTHDATE.Enter
        Dim iErrorField As Short
        Dim vErrvalue As Boolean
        Dim iErrorChild As Short
        iErrorChild = 0
        SSTab1.SelectedIndex = 1
        ' Non-date text, an empty field included, is replaced with yesterday's date before
        ' validation runs.
        If Not IsDate(CHILD5BIRTHDATE.Text) Then
            CHILD5BIRTHDATE.Text = DateAdd(Microsoft.VisualBasic.DateInterval.Day, -1, Today)
        End If
        'Check for valid date
        vErrvalue = False
        iErrorField = 0
        ' A True error flag after this call sends focus to the reported child and field and skips
        ' the highlight.
        validateMOChildData("5", vErrvalue, iErrorChild, iErrorField, True)
        If vErrvalue Then
            SetMOChildErrorFocus(iErrorChild, iErrorField)
            Exit Sub
        End If

        CHILD5BIRTHDATE.CtlBackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
        SSTab1.Tag = 5
        CHILD5BIRTHDATE.Focus()
    End Sub
    ''' <summary>
    ''' Same Enter-key flow with child index 5 and CHILD5APPDE.
    ''' </summary>
    Public Sub CHILD5BIRTHDATE_KeyPressEvent(ByVal eventSender As Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles CHILD5BIRTHDATE.KeyPressEvent
        If eventArgs.keyAscii = System.Windows.Forms.Keys.Enter Then
            If Trim(CHILD5BIRTHDATE.TextDisplay) <> "" Then
                If IsDate(CHILD5BIRTHDATE.TextDisplay) Then
                    If CDate(CHILD5BIRTHDATE.TextDisplay) < Now() Then
                        ResetFieldInF1Book(CHILD5BIRTHDATE.Name, CDate(CHILD5BIRTHDATE.TextDisplay), True)
                        Application.DoEvents()

                        Dim iDisableStatus As Object = getDisableStatus(5)
                        Application.DoEvents()

                        SetDisabledListContents(iDisableStatus, CHILD5APPDE)
                        Application.DoEvents()

                        SetDisabledFieldStatus(5, iDisableStatus)

                        Application.DoEvents()

                        If iDisableStatus And CHILD5APPDE.Enabled Then
                            CHILD5APPDE.Focus()
                        End If
                    Else
                        Call MsgBox("Invalid Date. Date must be before " & VB6.Format(Now(), "MM - DD - YYYY"), MsgBoxStyle.Exclamation, "CHILD5BIRTHDATE")
                        CHILD5BIRTHDATE.Text = ""
                        CHILD5BIRTHDATE.Focus()
                    End If
                Else
                    Call MsgBox("Invalid Date. Use format MM-DD-YYYY.", MsgBoxStyle.Exclamation, "CHILD5BIRTHDATE")
                    CHILD5BIRTHDATE.Text = ""
                    CHILD5BIRTHDATE.Focus()
                End If
            Else
                ResetFieldInF1Book(CHILD5BIRTHDATE.Name, "", True)
                Dim iDisableStatus As Object = getDisableStatus(5)
                Application.DoEvents()

                SetDisabledFieldStatus(5, iDisableStatus)

                Application.DoEvents()

                If iDisableStatus And CHILD5APPDE.Enabled Then
                    CHILD5APPDE.Focus()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Tag is set to 5 before any check so it reflects this field on every path.
    ''' </summary>
    Public Sub CHILD5BIRTHDATE_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles CHILD5BIRTHDATE.Leave
        SSTab1.Tag = 5

        If CHILD5BIRTHDATE.Text <> "" Then
            ' For child 5, the IsDate test and the comparison with Now both read Text, while the
            ' value handed to ResetFieldInF1Book is parsed from TextDisplay.
            If IsDate(CHILD5BIRTHDATE.Text) Then
                ' A blank child 5 name clears the date without storing anything.
                If Trim(CHILDNAME(5).Text) = "" Then
                    CHILD5BIRTHDATE.Text = ""
                Else
                    If CDate(CHILD5BIRTHDATE.Text) < Now() Then
                        ResetFieldInF1Book(CHILD5BIRTHDATE.Name, CDate(CHILD5BIRTHDATE.TextDisplay), True)
                        Application.DoEvents()

                        Dim iDisableStatus As Object = getDisableStatus(5)
                        Application.DoEvents()

                        SetDisabledListContents(iDisableStatus, CHILD5APPDE)
                        Application.DoEvents()

                        SetDisabledFieldStatus(5, iDisableStatus)

                        Application.DoEvents()
                        If iDisableStatus And CHILD5APPDE.Enabled Then
                            CHILD5APPDE.Focus()
                        End If
                    Else
                        Call MsgBox("Invalid Date. Date must be before " & VB6.Format(Now(), "MM - DD - YYYY"), MsgBoxStyle.Exclamation, "CHILD5BIRTHDATE")
                        CHILD5BIRTHDATE.Text = ""
                        CHILD5BIRTHDATE.Focus()
                    End If
                End If
            Else
                Call MsgBox("Invalid Date. Use format MM-DD-YYYY.", MsgBoxStyle.Exclamation, "CHILD5BIRTHDATE")
                CHILD5BIRTHDATE.Text = ""
                CHILD5BIRTHDATE.Focus()
            End If
        Else
            ' The blank branch stores an empty string and updates only the field status, not the
            ' CHILD5APPDE list.
            ResetFieldInF1Book(CHILD5BIRTHDATE.Name, "", True)
            Dim iDisableStatus As Object = getDisableStatus(5)
            Application.DoEvents()

            SetDisabledFieldStatus(5, iDisableStatus)

            Application.DoEvents()

            If iDisableStatus And CHILD5APPDE.Enabled Then
                CHILD5APPDE.Focus()
            End If
        End If
        ' The white background is restored after every path, including the ones that refocused the
        ' field.
        CHILD5BIRTHDATE.CtlBackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
    End Sub

    ''' <summary>
    ''' Entry for child 6 follows the same sequence: tab selection, prefill, validation with "6",
    ''' then the highlight and Tag.
    ''' </summary>
    Public Sub CHILD6BIRTHDATE_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles CHILD6BIRTHDATE.Enter
        Dim iErrorField As Short
        Dim vErrvalue As Boolean
        Dim iErrorChild As Short
        iErrorChild = 0
        SSTab1.SelectedIndex = 1
        ' Child 6 is prefilled only when Text is exactly empty; text that is not a date stays in
        ' place and goes to validateMOChildData unchanged.
        If CHILD6BIRTHDATE.Text = "" Then
            CHILD6BIRTHDATE.Text = DateAdd(Microsoft.VisualBasic.DateInterval.Day, -1, Today)
        End If
        'Check for valid date
        vErrvalue = False
        iErrorField = 0
        ' On an error, the indexes returned here choose the control that gets focus, and the
        ' highlight and Tag update are skipped.
        validateMOChildData("6", vErrvalue, iErrorChild, iErrorField, True)
        If vErrvalue Then
            SetMOChildErrorFocus(iErrorChild, iErrorField)
            Exit Sub
        End If

        CHILD6BIRTHDATE.CtlBackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
        SSTab1.Tag = 6
        CHILD6BIRTHDATE.Focus()
    End Sub
End Class
