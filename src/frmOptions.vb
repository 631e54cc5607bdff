' Options dialog that loads stored preferences into its controls, lets the user edit contact
' details and display settings, and writes them back. Load calls GetPrefs to fill the form; for an
' evaluation install it then blanks and disables the address, attorney and splash controls. OK
' clears the same address fields again before SvPrefs, so blanks are what get saved. The Exit and
' Save-and-Exit menu items reuse the Cancel and OK handlers, so the menu and the buttons share one
' path. Display choices bypass SvPrefs and go straight to the SaveSetting store, under the version
' name's Preferences section.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.Win32

Partial Friend Class frmOptions
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Selecting the whole text on entry means the first keystroke replaces the old value instead
    ''' of adding to it; the other Enter handlers below follow the same pattern.
    ''' </summary>
    Private Sub ADDRESS2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ADDRESS2.Enter
        With ADDRESS2
            .SelectionStart = 0
            .SelectionLength = Len(.Text)
        End With
    End Sub
    Private Sub Attorney_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Attorney.Enter
        With Attorney
            .SelectionStart = 0
            .SelectionLength = Len(.Text)
        End With
    End Sub
    Private Sub CityState_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CityState.Enter
        With CityState
            .SelectionStart = 0
            .SelectionLength = Len(.Text)
        End With
    End Sub
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        'Cancel Form
        If gsInstallType = "EVALUATION" Then
            ' In an evaluation install, cancelling still saves, so the blanks set at load are
            ' written over any stored address.
            SvPrefs()
        End If

        Me.Close()
    End Sub
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        If gsInstallType = "EVALUATION" Then
            ' Clears the fields again before SvPrefs, so an evaluation install always saves empty
            ' address and phone values, even if they were typed in by some other route.
            StAddress.Text = ""
            ADDRESS2.Text = ""
            CityState.Text = ""
            PhoneNo.Text = ""
        End If
        'OK Save form
        SvPrefs()
        Me.Close()
        ' Lets pending window messages run after the close, before the repaint flag is set and
        ' cleared.
        System.Windows.Forms.Application.DoEvents()
        gRepaintOff = True
        gRepaintOff = False
    End Sub
    Private Sub DollarAmount_GotFocus()

    End Sub
    Private Sub DollarAmount_KeyPress(ByRef KeyAscii As Short)

        ' Accepts the digits 0 to 9 (codes 48 to 57) and the period (46). Backspace (8) passes
        ' through, and any other key is set to 0 so the box discards it.
        Select Case KeyAscii
            Case 48 To 57, 46
            Case 8
            Case Else
                KeyAscii = 0
        End Select

    End Sub
    Private Sub DollarAmount_LostFocus()

    End Sub
    Private Sub DollarFee_Click()

    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        ' Style 1 opens the autosave form modally, owned by this form, so this handler waits until
        ' it closes.
        VB6.ShowForm(frmAutosave, 1, Me)
    End Sub
    Private Sub frmOptions_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        'version date name etc****************************************************
        Dim FullVerName As String    ' container for Version
        Dim RoundVerName As String
        Dim VersionArea As String = ""   'container for version area(OK Department, etc)

        RoundVerName = Get_sVersion()

        FullVerName = Get_sFullVersionName(VersionArea) ' Full Name of Version

        ' GetPrefs runs before the autosave caption is chosen, because gbAUTOSAVE is read right
        ' after it.
        GetPrefs()

        'turn on/off Autosave function
        If gbAUTOSAVE = True Then
            Command1.Text = "AutoSave is ON"
        Else
            Command1.Text = "AutoSave is OFF"
        End If

        ' Only the last two characters of the version name are used; for example, a name ending in
        ' "24" gives a title ending in "2024".
        Me.Text = "Missouri Child Support Calculator 20" & Microsoft.VisualBasic.Right(RoundVerName, 2) ' Set Message window title

        'Reset these prefs if Evaluation
        If gsInstallType = "EVALUATION" Then
            StAddress.Text = ""
            ADDRESS2.Text = ""
            CityState.Text = ""
            PhoneNo.Text = ""
            ATTORNEYNAME.Text = ""

            StAddress.Enabled = False
            ADDRESS2.Enabled = False
            CityState.Enabled = False
            PhoneNo.Enabled = False
            Reset_Renamed.Enabled = False
            Attorney.Enabled = False
            ATTORNEYNAME.Enabled = False
            Attorney.Text = "Prepared with an unlicensed copy of the Alvotra Calculator"
            ckShowSplash(0).Enabled = False
            ckShowSplash(1).Enabled = False

        End If

        ' Processes pending messages so the form has its real size before it is measured against
        ' the screen.
        System.Windows.Forms.Application.DoEvents()
        ' make sure the window is fully displayed by comparing it
        ' with the screen size and maximize it if necessary
        If VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) < VB6.PixelsToTwipsX((Me.Width)) Or VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) < VB6.PixelsToTwipsY((Me.Height)) Then
            MsgBox("Screen width or height is less than window. Resetting the display.",, "maxing it out")
            Me.WindowState = FormWindowState.Maximized
        End If

        ' No separator is added, so GetAppPath's result must already end with one.
        Me.HelpProvider1.HelpNamespace = GetAppPath() & RoundVerName & "w.chm"

        frmOptions_Resize(Me, New System.EventArgs())


    End Sub
    Private Sub Option1_Click()

    End Sub
    Private Sub frmOptions_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

    End Sub
    Private Sub GTMaskNum1_Click()

    End Sub
    Private Sub MaxFee_GotFocus()

    End Sub
    Private Sub MaxFee_KeyPress(ByRef KeyAscii As Short)

        Select Case KeyAscii
            Case 48 To 57, 46
            Case 8
            Case Else
                KeyAscii = 0
        End Select

    End Sub
    Private Sub MaxFee_LostFocus()

    End Sub
    Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
        ' Routing through the Cancel handler keeps the evaluation-mode save in one place.
        Call cmdCancel_Click(cmdCancel, New System.EventArgs())
    End Sub
    Public Sub mnuHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelp.Click

    End Sub
    Public Sub MnuSaveExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuSaveExit.Click
        ' Reuses the OK handler so the menu item clears the evaluation fields and saves in exactly
        ' the same way.
        Call cmdOK_Click(cmdOK, New System.EventArgs())
    End Sub
    Private Sub NoTrustFee_Click()

    End Sub
    Private Sub Percentage_GOTFOCUS()

    End Sub
    Private Sub Percentage_KeyPress(ByRef KeyAscii As Short)

        Select Case KeyAscii
            Case 48 To 57, 46
            Case 8
            Case Else
                KeyAscii = 0
        End Select

    End Sub
    Private Sub Percentage_LostFocus()

    End Sub
    Private Sub PercFee_Click()

    End Sub
    Private Sub PhoneNo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PhoneNo.Enter
        With PhoneNo
            .SelStart = 0
            .SelLength = Len(.Text)
        End With
    End Sub
    Private Sub Reset_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Reset_Renamed.Click
        VB6.ShowForm(frmDef_Dir, 1, Me)
    End Sub
    Private Sub StAddress_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StAddress.Enter
        With StAddress
            .SelectionStart = 0
            .SelectionLength = Len(.Text)
        End With
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' The prompt warns the user first, because the program exits once the settings are
        ' deleted.
        Dim response = MsgBox("The program will close if you continue. Continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Continue?")

        If response = MsgBoxResult.Yes Then ' reset display
            Dim ver As String = Get_sVersion()
            ' DeleteSetting raises an error when a key is absent, so resuming lets the remaining
            ' deletions run even if some window values were never saved.
            On Error Resume Next
            DeleteSetting(ver, "Preferences", "Left")
            DeleteSetting(ver, "Preferences", "Top")
            DeleteSetting(ver, "Preferences", "Width")
            DeleteSetting(ver, "Preferences", "Height")
            DeleteSetting(ver, "Preferences", "WindowState")
            DeleteSetting(ver, "Preferences", "ResizerSet")

            ' Called only after all six window keys are removed, so the next start has no saved
            ' window position, size, state or resizer flag.
            Exit_The_System(0)
        End If

    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        ' This branch runs when the user clears the box.
        If CheckBox1.CheckState = CheckState.Unchecked Then ' turning off display resizer
            Dim intAnswer = MsgBox("Are you CERTAIN you want to turn off resizing?", vbQuestion + vbYesNo, "Resizer")
            If intAnswer = vbYes Then
                ' A ResizerSet of 1 records that resizing is off, and 0 records that it is on.
                SaveSetting(Get_sVersion, "Preferences", "ResizerSet", 1)
            Else
                SaveSetting(Get_sVersion, "Preferences", "ResizerSet", 0)
                ' Re-checking the box raises CheckedChanged again, which enters the Else branch
                ' and writes 0 a second time.
                CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
            End If

        Else ' turning on display resizer
            SaveSetting(Get_sVersion, "Preferences", "ResizerSet", 0)
        End If

    End Sub

    Private Sub mnuHelpTopics_Click(sender As Object, e As EventArgs) Handles mnuHelpTopics.Click
        ' Opens the index of the same help file that Load assigned to the help provider.
        Help.ShowHelpIndex(Me, HelpProvider1.HelpNamespace)
    End Sub
End Class
