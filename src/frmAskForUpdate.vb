' Asks whether to check for updates. Each button sets gbUpdateCheck and closes the form. Closing
' by any route saves the Check1 state and may show a reminder.
Imports VB = Microsoft.VisualBasic


Partial Friend Class frmAskForUpdate
    Inherits System.Windows.Forms.Form

    Private Sub Command1_Click(eventSender As Object, eventArgs As EventArgs) Handles Command1.Click

        ' Command1 means yes to the check.
        gbUpdateCheck = True
        Me.Close()

    End Sub

    Private Sub Command2_Click(eventSender As Object, eventArgs As EventArgs) Handles Command2.Click

        ' Command2 means no.
        gbUpdateCheck = False
        Me.Close()

    End Sub

    Private Sub frmAskForUpdate_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load

        ' nothing happens here

    End Sub

    Private Sub frmAskForUpdate_FormClosed(eventSender As Object, eventArgs As FormClosedEventArgs) Handles Me.FormClosed

        ' Runs on every close, including the title-bar close box, which leaves gbUpdateCheck
        ' unchanged. CStr stores the enum's number, so Checked is saved as "1" under this
        ' version's Preferences key.
        SaveSetting(Get_sVersion(), "Preferences", "AskForUpdate", CStr(Check1.CheckState))
        If Check1.CheckState = CheckState.Checked Then
            ' warn user that they will never check for updates unless they do it manually.
            MsgBox("Reminder: You chose to NOT be notified if updates are available.", MsgBoxStyle.Question, "Updates")
        End If

    End Sub
End Class
