Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class FrmMainWin99
	Inherits System.Windows.Forms.Form

	Private Sub USEOPTIONALAMT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles USEOPTIONALAMT.SelectedIndexChanged

        ' Index 0, 1 and 2 store "N", "Y" and "O". Only "O" shows Command1. Any other index, such
        ' as -1 with nothing selected, changes nothing.
        If USEOPTIONALAMT.SelectedIndex = 0 Then
            'UPGRADE_WARNING: Couldn't resolve default property of object CSC_Utilities.ResetFieldInF1Book().
            CSC_Utilities.ResetFieldInF1Book(USEOPTIONALAMT.Name, "N", False)
            Command1.Visible = False
        ElseIf USEOPTIONALAMT.SelectedIndex = 1 Then
            'UPGRADE_WARNING: Couldn't resolve default property of object CSC_Utilities.ResetFieldInF1Book().
            CSC_Utilities.ResetFieldInF1Book(USEOPTIONALAMT.Name, "Y", False)
            Command1.Visible = False
        ElseIf USEOPTIONALAMT.SelectedIndex = 2 Then
            'UPGRADE_WARNING: Couldn't resolve default property of object CSC_Utilities.ResetFieldInF1Book().
            CSC_Utilities.ResetFieldInF1Book(USEOPTIONALAMT.Name, "O", False)
            Command1.Visible = True
        End If
	End Sub
	Private Sub USEOPTIONALAMT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles USEOPTIONALAMT.Enter
		' Enter sets a highlight color and Leave restores the normal one. Keep the two values
		' paired.
		USEOPTIONALAMT.BackColor = System.Drawing.ColorTranslator.FromOle(12648447)
	End Sub
	Private Sub USEOPTIONALAMT_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles USEOPTIONALAMT.Leave
		USEOPTIONALAMT.BackColor = System.Drawing.ColorTranslator.FromOle(16777215)
	End Sub
	Private Sub USETODAY_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles USETODAY.SelectedIndexChanged

        ' Index 0 means "use today". The sheet gets "Y" plus today's date, and the date box is
        ' hidden.
        If USETODAY.SelectedIndex = 0 Then
            ASOFDATE.Visible = False

            'UPGRADE_WARNING: Couldn't resolve default property of object CSC_Utilities.ResetFieldInF1Book().
            CSC_Utilities.ResetFieldInF1Book(USETODAY.Name, "Y", False)

            'UPGRADE_WARNING: Couldn't resolve default property of object CSC_Utilities.ResetFieldInF1Book().
            CSC_Utilities.ResetFieldInF1Book(ASOFDATE.Name, VB6.Format(Today, "MM/DD/YYYY"), False)

            ' Keeps the hidden control's text equal to the date just written to the sheet.
            ASOFDATE.Text = VB6.Format(Today, "MM/DD/YYYY")
        Else
            ' A custom date starts from today when the box does not already hold a valid date.
            If Not IsDate(ASOFDATE.Text) Then
                ASOFDATE.Text = VB6.Format(Today, "MM/DD/YYYY")
            End If
            ASOFDATE.Visible = True
            'UPGRADE_WARNING: Couldn't resolve default property of object CSC_Utilities.ResetFieldInF1Book().
            CSC_Utilities.ResetFieldInF1Book(USETODAY.Name, "N", False)

            ' Focus moves to the newly shown date box so the user can enter the date right away.
            ASOFDATE.Focus()
        End If
	End Sub

	Private Sub USETODAY_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles USETODAY.Enter
		USETODAY.BackColor = System.Drawing.ColorTranslator.FromOle(12648447)
	End Sub
	Private Sub USETODAY_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles USETODAY.Leave

		' Repeats the SelectedIndexChanged writes on Leave, so the sheet matches the combo's final
		' selection even if that event did not fire.
		If USETODAY.SelectedIndex = 0 Then
			ASOFDATE.Visible = False
			'UPGRADE_WARNING: Couldn't resolve default property of object CSC_Utilities.ResetFieldInF1Book().
            CSC_Utilities.ResetFieldInF1Book(USETODAY.Name, "Y", False)

            'UPGRADE_WARNING: Couldn't resolve default property of object CSC_Utilities.ResetFieldInF1Book().
            CSC_Utilities.ResetFieldInF1Book(ASOFDATE.Name, VB6.Format(Today, "MM/DD/YYYY"), False)
        Else
            If Not IsDate(ASOFDATE.Text) Then
                ASOFDATE.Text = VB6.Format(Today, "MM/DD/YYYY")
            End If
            ASOFDATE.Visible = True
            'UPGRADE_WARNING: Couldn't resolve default property of object CSC_Utilities.ResetFieldInF1Book().
            CSC_Utilities.ResetFieldInF1Book(USETODAY.Name, "N", False)
        End If
		USETODAY.BackColor = System.Drawing.ColorTranslator.FromOle(16777215)
	End Sub


	Private Sub ASOFDATE_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent) Handles ASOFDATE.KeyPressEvent
        ' Enter validates the date. Other keys pass through to the masked control
        ' unchanged.
        If eventArgs.keyAscii = Keys.Return Then
            Select Case ASOFDATE.Text
                Case "" ' This section added 1/24/2005
                    CSC_Utilities.ResetFieldInF1Book(ASOFDATE.Name, "", False)
                Case Else
                    If IsDate(ASOFDATE.Text) Then
                        ' An earlier date raises the warning and is still written to the sheet.
                        If CDate(ASOFDATE.Text) < "11 / 4 / 2021" Then
                            Dim s
                            s = "Warning" & vbCrLf & "A May 1, 2021 MO Supreme Court order was effective beginning on November 4, 2021." & vbCrLf & "Using an effective date prior to November 4, 2021 may not be a correct application of this order."
                            s = MsgBox(s, vbExclamation, "Invalid Date?")
                            ' The message box may need to be different for just blanking out certain data...
                            CSC_Utilities.ResetFieldInF1Book(ASOFDATE.Name, CStr(CDate(ASOFDATE.Text)), False)
                        Else
                            'UPGRADE_WARNING: Couldn't resolve default property of object CSC_Utilities.ResetFieldInF1Book().
                            CSC_Utilities.ResetFieldInF1Book(ASOFDATE.Name, CStr(CDate(ASOFDATE.Text)), False)
                        End If
                    Else
                        Dim s
                        s = MsgBox("Invalid Date. Use format MM/DD/YYYY.", vbExclamation, "Invalid Date")
                        ' Zeroing keyAscii consumes the Enter press, so the invalid text stays in
                        ' place for correction.
                        eventArgs.keyAscii = 0
                    End If
            End Select
        End If
    End Sub

    Private Sub ASOFDATE_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ASOFDATE.Leave
        Select Case ASOFDATE.Text
            Case "" ' This section added 1/24/2005
                CSC_Utilities.ResetFieldInF1Book(ASOFDATE.Name, "", False)
            Case Else
                If IsDate(ASOFDATE.Text) Then
                    ' Same rule as the Enter-key handler: an earlier date warns and is still
                    ' written.
                    If CDate(ASOFDATE.Text) < "11 / 4 / 2021" Then
                        Dim s
                        s = "Warning" & vbCrLf & "A May 1, 2021 MO Supreme Court order was effective beginning on November 4, 2021." &
                            vbCrLf & "Using an effective date prior to November 4, 2021 may not be a correct application of this order."
                        s = MsgBox(s, vbExclamation, "Invalid Date?")
                        ' The message box may need to be different for just blanking out certain data...
                        CSC_Utilities.ResetFieldInF1Book(ASOFDATE.Name, CStr(CDate(ASOFDATE.Text)), False)
                    Else
                        'UPGRADE_WARNING: Couldn't resolve default property of object CSC_Utilities.ResetFieldInF1Book().
                        CSC_Utilities.ResetFieldInF1Book(ASOFDATE.Name, CStr(CDate(ASOFDATE.Text)), False)
                    End If
                Else
                    Dim s
                    s = MsgBox("Invalid Date. Use format MM/DD/YYYY.", vbExclamation, "Invalid Date")
                    ASOFDATE.Focus()
                End If
        End Select
        ASOFDATE.CtlBackColor = System.Drawing.ColorTranslator.FromOle(16777215)
    End Sub

    ''' <summary>
    ''' Non-numeric counts leave the fields' enabled state untouched. A zero count disables the
    ''' pair, zeroes the support amount and writes that 0 to the sheet. A nonzero count re-enables
    ''' the pair but does not restore an earlier amount.
    ''' </summary>
    Public Function UpDateChildrenNotOnWS() As Boolean

        If IsNumeric(MOMMFAKIDS.Text) Then
            If CInt(MOMMFAKIDS.Text) = 0 Then
                MOMMFA.Enabled = False
                MFASUPPORTMOM.Enabled = False
                ' Zeroing before the sheet write means a disabled field never leaves a stale
                ' amount in the sheet.
                MFASUPPORTMOM.Text = 0
                'UPGRADE_WARNING: Couldn't resolve default property of object CSC_Utilities.ResetFieldInF1Book().
                CSC_Utilities.ResetFieldInF1Book(MFASUPPORTMOM.Name, MFASUPPORTMOM.Text, False)
            Else
                MOMMFA.Enabled = True
                MFASUPPORTMOM.Enabled = True
            End If
        End If
        If IsNumeric(DADMFAKIDS.Text) Then
            If CInt(DADMFAKIDS.Text) = 0 Then
                DADMFA.Enabled = False
                MFASUPPORTDAD.Enabled = False
                MFASUPPORTDAD.Text = 0
                'UPGRADE_WARNING: Couldn't resolve default property of object CSC_Utilities.ResetFieldInF1Book().
                CSC_Utilities.ResetFieldInF1Book(MFASUPPORTDAD.Name, MFASUPPORTDAD.Text, False)
            Else
                DADMFA.Enabled = True
                MFASUPPORTDAD.Enabled = True
            End If
        End If
    End Function

    Public Sub mnuSaveCST_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSaveCST.Click
        ' Any runtime error is reported, then jumps to get_out, which only resets the cursor and
        ' exits. SetCSTCaseNumVisibility is skipped.
        On Error GoTo mnuSaveCST_Click_Error
        Dim iUserOK As Object
        Dim pID As Object
        Dim rfam As Object
        Dim ssave_version As Object
        Dim isuccess As Boolean
        Dim serror As String
        Dim nCSTcase As Integer
        Dim derror As String

        iUserOK = 1
        ssave_version = Get_sVersion()
        Dim AssociatedKeycode As Object
        Dim MSG As Integer

        AssociatedKeycode = GetBSSetting(ssave_version, "Preferences", "KEYCODE", "nohit")
        ' A missing KEYCODE, or the literal values "overrride" or "network", falls back to the
        ' ASSOCIATEDKEYCODE setting. Any other KEYCODE is used as it is.
        If AssociatedKeycode = "nohit" Or LCase(AssociatedKeycode) = "overrride" Or LCase(AssociatedKeycode) = "network" Then
            AssociatedKeycode = GetBSSetting(ssave_version, "Preferences", "ASSOCIATEDKEYCODE", "nohit")
            ' The associated key must be "CSTID" followed by digits. For "CSTID123", Len is 8 and
            ' Right(…, 3) is "123", so it passes. A bare "CSTID" gives Right(…, 0) = "", which is
            ' not numeric, so the credentials dialog opens.
            If AssociatedKeycode = "nohit" Or (VB.Left(AssociatedKeycode, 5) <> "CSTID" OrElse Not IsNumeric(VB.Right(AssociatedKeycode, Len(AssociatedKeycode) - 5))) Then
                Dim myCST As New frmCSTSettings
                myCST.txtLogin.Text = "" 'prelim set
                myCST.txtPass.Text = "" 'preclear...none required
                myCST.Check1.Visible = False
                myCST.Check1.CheckState = 0
                myCST.Label5.Text = "Credentials for Saving TO Fabrikam Cloud" & vbCrLf & "You can only set this ONCE!"
                myCST.ShowDialog()
                ' Tag = 1 marks accepted credentials. rfam and serror are reused to carry the
                ' dialog's values into GetCSTAssociation.
                If myCST.Tag = 1 Then
                    rfam = myCST.Text2.Text
                    serror = myCST.txtLogin.Text
                    iUserOK = 2 'we force this because we have only 5 verbs enabled: gelevate sets rights to everything else (convert  manual rights to login rights)
                Else
                    myCST.Close()
                    MsgBox("Cancel Save to Fabrikam Cloud.", MsgBoxStyle.Information, "Save To Fabrikam Cloud")
                    GoTo get_out
                End If
            End If
        End If
        'AssociatedKeycode should be set by now regardless of path to here
        derror = ""
        ' Everything below depends on pID, nCSTcase, rfam and serror as they stand after this
        ' call. A False result skips them all and reports code 1008.
        If Not GetCSTAssociation(iUserOK, pID, AssociatedKeycode, rfam, nCSTcase, serror) Then
            derror = "Error Code = 1008"
            isuccess = False
        Else
            ' Each failing branch sets a distinct derror code (1001 to 1007). That code is the
            ' only detail the final error box at the bottom shows.
            Select Case nCSTcase
                Case "1" '0 = "eror"
                    If IsNumeric(pID) Then
                        isuccess = True
                    Else
                        derror = "Error Code = 1001"
                        isuccess = False
                    End If
                Case "2" ' 1 or more
                    iUserOK = 2 'so the next fnctn knows
                    If Not SetCSTAssociation(pID, AssociatedKeycode, rfam, serror) Then 'this sends back a legit pID, AssociatedKeycode
                        derror = "Error Code = 1004"
                        isuccess = False
                    Else
                        If IsNumeric(rfam) Then
                            If rfam > 0 Then
                                isuccess = True
                            Else
                                derror = "Error Code = 1002"
                                isuccess = False
                            End If
                        Else
                            derror = "Error Code = 1003"
                            isuccess = False
                        End If
                    End If
                Case "3", "4" '3=more, 4 = none
                    If AssociatedKeycode <> "" Then
                        SaveBSSetting(ssave_version, "Preferences", "ASSOCIATEDKEYCODE", AssociatedKeycode)
                        isuccess = True
                    Else
                        derror = "Error Code = 1005"
                        isuccess = False
                    End If
                Case "5" 'cannot find user
                    derror = "Error Code = 1006"
                    isuccess = False
                Case Else
                    derror = "Error Code = 1007"
                    isuccess = False
            End Select
        End If
        ' Saving needs a successful association, a numeric pID and a non-blank serror other than
        ' the literal "-nada-". serror carries the account name shown later.
        If isuccess And IsNumeric(pID) And Trim(serror) <> "" And Trim(serror) <> "-nada-" Then
            ' its scary but we try
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            ' A nonzero current case number means this file was saved before, so the user is
            ' offered an overwrite. Zero takes the new-case path.
            nCSTcase = GetCurrentCSTCaseNum
            If nCSTcase Then ' new case created and cannot be overwrten
                If ISCSTCaseValid(pID, nCSTcase) Then
                    ' we get a case number
                    'save here

                    MSG = MsgBox("This Case File has been previously saved on Fabrikam Cloud. Save Over Existing case?", vbYesNoCancel + vbQuestion, "Overwrite?")
                    Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                    ' Yes overwrites the existing case, No offers a new one, and Cancel falls to the
                    ' last Else.
                    If MSG = MsgBoxResult.Yes Then
                        If Not SaveToCST(pID, nCSTcase, derror) Then 'this upddates teh CST(nCSTCase).case data
                            MsgBox("Unable to save to Fabrikam Cloud! Error Code:" & derror & vbNewLine & "Contact Fabrikam Cloud", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Save Error")
                        Else
                            'save as MO8
                            Dim sfile As String
                            sfile = GetSetting(ssave_version, "FILELIST", "Currentfile", "")
                            If sfile <> "" Then
                                ' The local file is rewritten only when a current file name is
                                ' recorded. Only then is the sheet's Modified flag cleared.
                                savefile(True, 0) 'needed for lDCSTEnablePartialSave (local settting only)

                                CSC_Utilities.F1Book1.Modified = False
                            End If
                            MsgBox("Save to Fabrikam Cloud Complete!")
                        End If
                    ElseIf MSG = MsgBoxResult.No Then
                        MSG = MsgBox("Do you want to save this as a NEW case on Fabrikam Cloud?", vbQuestion + vbYesNo, "Save NEW case?")
                        If MSG = MsgBoxResult.Yes Then
                            ' this is create new case
                            derror = ""
                            Dim sverprefix As String
                            Dim dexpirationdate As Date
                            Dim sCurrentDEfFile As String

                            ' The first two characters of the version string are passed as the
                            ' case prefix.
                            sverprefix = VB.Left(Get_sVersion(), 2)
                            ' If gsExpirationDate is Nothing, dexpirationdate keeps Date's default
                            ' value when it is passed to CreateNewCSTCase.
                            If gsExpirationDate IsNot Nothing Then
                                dexpirationdate = CDate(gsExpirationDate)
                            End If
ProcessAgain:


                            'other than for an already saved file, we do NOT want the sfile.mo8 name
                            'also take out the .MO8 extension if its one, if we can find it!
                            sCurrentDEfFile = GetSetting(ssave_version, "FILELIST", "Currentfile")

                            ' The default case name comes from the current file path. If that file
                            ' is not on disk, it becomes a name stamped with today's date.
                            If Not System.IO.File.Exists(sCurrentDEfFile) Then
                                sCurrentDEfFile = "Created From Pro-Version @ " & VB6.Format(Today, "SHORT DATE")
                            End If
                            ' Only the ".mo8" and ".MO8" spellings are stripped, and the folder
                            ' part stays. For example, "C:\cases\a.mo8" becomes "C:\cases\a".
                            sCurrentDEfFile = Replace(sCurrentDEfFile, ".mo8", "") 'replacing
                            sCurrentDEfFile = Replace(sCurrentDEfFile, ".MO8", "") 'replacing

                            sCurrentDEfFile = InputBox("Enter name of case:", "Enter Case Name", sCurrentDEfFile)
                            ' InputBox also returns "" when the user presses Cancel. No at the
                            ' next prompt loops back to ask again; Yes leaves through get_out and
                            ' skips SetCSTCaseNumVisibility.
                            If sCurrentDEfFile = "" Then
                                MSG = MsgBox("Cancel Save?", vbYesNo, "Cancel Save Case to Fabrikam Cloud?")
                                If MSG = MsgBoxResult.No Then
                                    GoTo ProcessAgain
                                Else
                                    MsgBox("Save Cancelled. If you need to change the Account to save to, please contact support@fabrikam.example.", vbInformation, "Cancel Save")
                                    GoTo get_out
                                End If
                            End If
                            'If the user says NO to saving as NEW case, they really are canceling, I think old code was a bit diff, but go with it!
                            'if yes save it
                            'This is saved INTACT, NOT as a 'snapshot' (not yet!)
                            nCSTcase = CreateNewCSTCase(sverprefix, AssociatedKeycode, pID, dexpirationdate, derror, sCurrentDEfFile)


                            ' A zero case number means CreateNewCSTCase failed, and derror holds
                            ' its code. SaveToCST is only tried for a nonzero number.
                            If nCSTcase = 0 Then
                                MsgBox("Unable to save to Fabrikam Cloud! Error Code:" & derror & vbNewLine & "Contact Fabrikam Cloud", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Save Error")
                            'save to u case here
                            ElseIf Not SaveToCST(pID, nCSTcase, derror) Then
                                MsgBox("Unable to save to Fabrikam Cloud! Error Code:" & derror & vbNewLine & "Contact Fabrikam Cloud", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Save Error")
                            Else
                                'save as MO8
                                Dim sfile As String
                                sfile = GetSetting(ssave_version, "FILELIST", "Currentfile", "")
                                If sfile <> "" Then
                                    savefile(True, 0) 'needed for lDCSTEnablePartialSave (local settting only)

                                    CSC_Utilities.F1Book1.Modified = False
                                End If
                                MsgBox("Save to Fabrikam Cloud Complete!")

                            End If
                        Else ' MSG is 7 and they answer NO for saving a new case on the CST
                        End If

                    Else
                        ' MSG is neither YES or NO for Overwriting Save (2=cancel)
                        MsgBox("Save Cancelled. If you need to change the Account to save to, please contact support@fabrikam.example.", vbInformation, "Cancel Save")
                    End If


                Else
                    ' An existing case number that ISCSTCaseValid rejects ends the save without
                    ' writing anything.
                    MsgBox("Unable to save - invalid case file - please contact support@fabrikam.example with error code E-999-876", MsgBoxStyle.Information, "Save Error")
                End If
            Else
                ' create a new case
                MSG = MsgBox("Saving to Fabrikam Cloud account name: " & vbNewLine & Trim(serror), MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Save to Fabrikam Cloud")
                ' Cancel ends the save without creating a case.
                If MSG = MsgBoxResult.Ok Then

                    Dim sverprefix As String
                    Dim dexpirationdate As Date
                    Dim sCurrentDEfFile As String

                    sverprefix = VB.Left(Get_sVersion(), 2)
                    If gsExpirationDate IsNot Nothing Then
                        dexpirationdate = CDate(gsExpirationDate)
                    End If
ReProcessAgain:

                    sCurrentDEfFile = GetSetting(ssave_version, "FILELIST", "Currentfile")

                    'other than for an already saved file, we do NOT want the sfile.mo8 name
                    'also take out the .MO8 extension if its one, if we can find it!

                    If sCurrentDEfFile = "" Then
                        sCurrentDEfFile = "Created From Pro-Version @ " & VB6.Format(Today, "SHORT DATE")
                    Else
                        If Not System.IO.File.Exists(sCurrentDEfFile) Then
                            sCurrentDEfFile = "Created From Pro-Version @ " & VB6.Format(Today, "SHORT DATE")
                        End If
                    End If
                    sCurrentDEfFile = Replace(sCurrentDEfFile, ".mo8", "") 'replacing
                    sCurrentDEfFile = Replace(sCurrentDEfFile, ".MO8", "") 'replacing

                    sCurrentDEfFile = InputBox("Enter name of case:", "Enter Case Name", sCurrentDEfFile)
                    ' Same empty-name handling as the overwrite path: No asks again, Yes cancels
                    ' through get_out.
                    If sCurrentDEfFile = "" Then
                        MSG = MsgBox("Cancel Save?", vbYesNo, "Cancel Save Case to Fabrikam Cloud?")
                        If MSG = MsgBoxResult.No Then
                            GoTo ReProcessAgain
                        Else
                            MsgBox("Save Cancelled. If you need to change the Account to save to, please contact support@fabrikam.example.", vbInformation, "Cancel Save")
                            GoTo get_out
                        End If
                    End If
                    nCSTcase = CreateNewCSTCase(sverprefix, AssociatedKeycode, pID, dexpirationdate, derror, sCurrentDEfFile)


                    If nCSTcase = 0 Then
                        MsgBox("Unable to save to Fabrikam Cloud! Error Code:" & derror & vbNewLine & "Contact Fabrikam Cloud", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Save Error")
                    ElseIf Not SaveToCST(pID, nCSTcase, derror) Then
                        MsgBox("Unable to save to Fabrikam Cloud! Error Code:" & derror & vbNewLine & "Contact Fabrikam Cloud", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Save Error")
                    Else
                        'save as MO8
                        Dim sfile As String
                        sfile = GetSetting(ssave_version, "FILELIST", "Currentfile", "")
                        If sfile <> "" Then
                            savefile(True, 0) 'needed for lDCSTEnablePartialSave (local settting only)

                            CSC_Utilities.F1Book1.Modified = False
                        End If
                        MsgBox("Save to Fabrikam Cloud Complete!")

                    End If


                Else
                    MsgBox("Save Cancelled. If you need to change the Account to save to, please contact support@fabrikam.example.", _
                            vbInformation, "Cancel Save")
                End If
            End If
        Else
            MsgBox("Unable to save to Fabrikam Cloud!  Error Code:" & derror & vbNewLine & "Contact Fabrikam Cloud", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Save Error")

        End If
        ' Reached only when no path jumped to get_out.
        SetCSTCaseNumVisibility()
get_out:
        Cursor.Current = System.Windows.Forms.Cursors.Default
        ' Exit Sub keeps normal flow from falling into the error label.
        Exit Sub
mnuSaveCST_Click_Error:
        MsgBox("Error while saving to Fabrikam Cloud: " & Err.Description, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Save Error")
        ' Resume clears the error state before the cursor is reset at get_out.
        Resume get_out
    End Sub

    ''' <summary>
    ''' Any error while showing the help form is ignored and the handler just exits.
    ''' </summary>
    Public Sub mnuCSTHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCSTHelp.Click

        On Error GoTo mnuCSTHelp_Click_Error
        frmCSTHelp.Show()

        Exit Sub
mnuCSTHelp_Click_Error:

    End Sub
End Class
