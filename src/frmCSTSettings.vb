Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmCSTSettings
	Inherits System.Windows.Forms.Form
	
	
    Private Sub cmdQuit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdQuit.Click
        Me.Tag = 0
        Me.Close()
        txtLogin.Text = ""
        txtPass.Text = ""
    End Sub
	
    ''' <summary>
    ''' Validates the typed login through GetCSTData and closes the form only when the response is
    ''' "1". Tag stays 0 unless validation succeeds. Any runtime error in the handler jumps to
    ''' ErrorHandler, which reports Err.Description. Tag may already be 1 by then if the error came
    ''' after validation.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        On Error GoTo ErrorHandler
        Dim DataDisplayName As String, x As Object
        Dim alogin As String, apwd As String
        Dim rData(,) As String
        Dim TheResponse As String

        Dim Arguments(0) As String
        Dim ArgumentVals(0) As String

        Dim DisplayName As String
        Dim APIKEY As Object, EntityID As Object, iResult As Object, flgSuc As Boolean, flgSet As Boolean, aResult As Object, Msg As String
        Dim ansa As Object
        Dim ans As Integer

        Me.Tag = 0

        ' Only the login is trimmed for the emptiness check. A login of spaces is rejected, while
        ' a password of spaces is accepted and sent unchanged.
        If Trim(txtLogin.Text) <> "" And txtPass.Text <> "" Then

            alogin = txtLogin.Text
            apwd = txtPass.Text

            ' Row and column 0 are left empty. Row 1 carries the password as a name-value pair for
            ' GetCSTData.
            ReDim rData(1, 2)
            rData(1, 1) = "cstpassword"
            rData(1, 2) = apwd

            TheResponse = 0

            ' Both checks must pass for a valid login: the call returns True, and TheResponse
            ' comes back as "1". If either fails, the same invalid-login message is shown with
            ' whatever DataDisplayName holds.
            If GetCSTData("https://tools.test.example/BS/getcstauth.aspx?username=" & Uri.EscapeDataString(alogin), alogin, rData, Arguments, ArgumentVals, TheResponse, DataDisplayName) Then
                If TheResponse = "1" Then
                    Me.Tag = 1
                    MsgBox("Your login has been validated!", MsgBoxStyle.Information, "Validate")

                    ' Starts at 1, so element 0 of Arguments is never examined. CSTID fills Text2,
                    ' which later serves as APIKEY.
                    For x = 1 To UBound(Arguments)
                        If Arguments(x) = "CSTID" Then
                            Text2.Text = ArgumentVals(x)
                        End If
                        If Arguments(x) = "USERNAME" Then
                            DisplayName = ArgumentVals(x)
                        End If
                    Next

                    ' Credentials are stored and the account association is checked only when
                    ' Check1 is ticked. Otherwise a valid login just closes the form.
                    If Me.Check1.CheckState = System.Windows.Forms.CheckState.Checked Then 'same as completing form for saving
                        SaveSetting(Get_sVersion(), "Preferences", "CSTLogin", alogin)
                        ' The password is stored through Encrypt with True. frmCSTSettings_Load
                        ' reads it back by passing False with the same key.
                        SaveSetting(Get_sVersion(), "Preferences", "CSTPWD", Encrypt(apwd, "ENCRYPTION_KEY_PLACEHOLDER", True))

                        flgSuc = False
                        ' ansa stays 1 when KEYCODE holds some other value, or when a valid
                        ' associated code exists; aResult then keeps that stored value. It becomes
                        ' 2 only when no usable "CSTID"-plus-number code is stored, and APIKEY
                        ' then comes from Text2.
                        ansa = 1
                        aResult = BSREgSettings.GetBSSetting(Get_sVersion(), "Preferences", "KEYCODE", "nohit")
                        If aResult = "nohit" Or LCase(aResult) = "overrride" Or LCase(aResult) = "network" Then
                            aResult = BSREgSettings.GetBSSetting(Get_sVersion(), "Preferences", "ASSOCIATEDKEYCODE", "nohit")
                            ' OrElse protects the Right call. For example, "abc" fails the Left
                            ' test, so Len - 5 = -2 is never evaluated. "CSTID42" passes because
                            ' "42" is numeric. "CSTIDx" falls through to the Text2 key.
                            If aResult = "nohit" Or (VB.Left(aResult, 5) <> "CSTID" OrElse Not IsNumeric(VB.Right(aResult, Len(aResult) - 5))) Then
                                APIKEY = Me.Text2.Text
                                ansa = 2
                            End If
                        End If

                        Msg = ""
                        If GetCSTAssociation(ansa, APIKEY, aResult, EntityID, iResult, DisplayName) Then
                            flgSet = False
                            ' Only case "3" or "4" with a non-empty aResult sets flgSuc to True.
                            ' Every other branch leaves it False. A branch that fills Msg is later
                            ' logged through writeLogItem instead of prompting.
                            Select Case iResult
                                Case "1"
                                    If IsNumeric(APIKEY) Then
                                        flgSuc = False


                                    Else
                                        Msg = "Error Code = 1001"
                                        flgSuc = False
                                    End If

                                Case "2"
                                    APIKEY = Me.Text2.Text
                                    ' EntityID must come back numeric and above zero. Otherwise a
                                    ' distinct error code records which check failed.
                                    If SetCSTAssociation(APIKEY, aResult, EntityID, DisplayName) Then
                                        If IsNumeric(EntityID) Then
                                            If CInt(EntityID) > 0 Then
                                                flgSuc = False


                                            Else
                                                Msg = "Error Code = 1002"
                                                flgSuc = False
                                            End If
                                        Else
                                            Msg = "Error Code = 1003"
                                            flgSuc = False
                                        End If
                                    Else
                                        Msg = "Error Code = 1004"
                                        flgSuc = False
                                    End If
                                Case "3", "4"
                                    If aResult <> "" Then
                                        'associated user can use any entites associated with myapikey if the apis linked, otherwise they are a solo user
                                        flgSuc = True

                                    Else
                                        Msg = "Error Code = 1005"
                                        flgSuc = False
                                    End If
                                Case "5"
                                    Msg = "Error Code = 1006"
                                    flgSuc = False
                                Case Else
                                    Msg = "Error Code = 1007"
                                    flgSuc = False
                            End Select
                        Else
                            Msg = "Error Code = 1008"
                            flgSuc = False
                        End If
                        If flgSuc = True Then
                            ans = MsgBox("Would you also like to use this account for Saving cases to CaseVault?" & vbCrLf & "If you do this then you will never have to set it up again.", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Set Account for Save to CaseVault?")
                            If ans = MsgBoxResult.Yes Then
                                SaveBSSetting(Get_sVersion(), "Preferences", "ASSOCIATEDKEYCODE", aResult)
                            End If
                        Else
                            If Msg <> "" Then
                                writeLogItem(Msg, False)
                            End If
                        End If
                    End If
                    ' Reached after any validated login, whatever the association outcome. Invalid
                    ' logins leave the form open for another try.
                    Me.Close()
                Else
                    MsgBox("Invalid username or password" & vbCrLf & DataDisplayName, MsgBoxStyle.Exclamation, "Invalid Login")
                End If
            Else
                MsgBox("Invalid username or password" & vbCrLf & DataDisplayName, MsgBoxStyle.Exclamation, "Invalid Login")
            End If

        Else
            MsgBox("Both a username and password are required.", MsgBoxStyle.Information, "Invalid entry")
        End If
        Exit Sub
ErrorHandler:
        MsgBox("Unable to validate the login. " & Err.Description, MsgBoxStyle.Exclamation, "Validate")
    End Sub
	
	''' <summary>
	''' Forgets the stored login by writing empty strings. frmCSTSettings_Load treats an empty
	''' password or login as nothing saved and leaves Check1 unticked.
	''' </summary>
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Me.Tag = 0
		txtPass.Text = ""
		txtLogin.Text = ""
        SaveSetting(Get_sVersion(), "Preferences", "CSTLogin", "")
        SaveSetting(Get_sVersion(), "Preferences", "CSTPWD", "")

        Me.Close()
	End Sub
	
	''' <summary>
	''' Check1 is ticked only when both a stored login and a stored password exist, mirroring the
	''' way cmdSave_Click saves both together when it is ticked. Errors here are swallowed, leaving
	''' whatever fields were already filled.
	''' </summary>
	Private Sub frmCSTSettings_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		On Error GoTo ErrorHandler
        Dim rstr As String

        Me.Check1.CheckState = System.Windows.Forms.CheckState.Unchecked
        txtLogin.Text = GetSetting(Get_sVersion(), "Preferences", "CSTLogin", "")
        rstr = GetSetting(Get_sVersion(), "Preferences", "CSTPWD", "")
        If rstr <> "" And txtLogin.Text <> "" Then
            txtPass.Text = Encrypt(rstr, "ENCRYPTION_KEY_PLACEHOLDER", False)
            Me.Check1.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            txtPass.Text = ""
        End If
        Me.Tag = 0

        Exit Sub
ErrorHandler:

	End Sub
	
	Private Sub Image2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image2.MouseDown
		' Chr(0) removes the masking character, so the password shows while the mouse button is
		' held. MouseUp restores the asterisk.
		txtPass.PasswordChar = Chr(0)
	End Sub
	
	Private Sub Image2_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image2.MouseUp

		txtPass.PasswordChar = "*"c
	End Sub
	
    Private Sub Label3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label3.Click
        ' Opens the web login page, passing this form's window handle to ShellEx.
        ShellEx("https://tools.example/login/", 10, "", "", "open", Me.Handle.ToInt32())
    End Sub

    Private Sub Label4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label4.Click
        On Error GoTo ErrorHandler
        ' Errors raised while showing the help dialog are ignored.
        frmCSTHelp.ShowDialog()
        Exit Sub
ErrorHandler:

    End Sub

    Private Sub txtLogin_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLogin.Enter
        ' Selecting the whole text on entry lets typing replace the existing login instead of
        ' appending to it.
        txtLogin.SelectionStart = 0
        txtLogin.SelectionLength = Len(txtLogin.Text)
    End Sub

    Private Sub txtPass_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPass.Enter
        txtPass.SelectionStart = 0
        txtPass.SelectionLength = Len(txtPass.Text)
    End Sub

    Private Sub txtPass_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtPass.KeyUp
        If eventArgs.KeyCode = Keys.Return Then
            ' Pressing Enter in the password box runs the same validation and saving path as
            ' clicking cmdSave.
            Call cmdSave_Click(cmdSave, New System.EventArgs())
        End If
    End Sub
End Class
