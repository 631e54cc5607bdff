Option Strict Off
Option Explicit On

''' <summary>
''' Options > AutoSave: turns autosave on or off and sets its interval in minutes.
''' </summary>
Friend Class frmAutosave
    Inherits System.Windows.Forms.Form

    Public WithEvents chkAutoSave As New CheckBox
    Public WithEvents lblMinutes As New Label
    Public WithEvents txtMinutes As New NumericUpDown
    Public WithEvents cmdOK As New Button
    Public WithEvents cmdCancel As New Button

    Public Sub New()
        MyBase.New()
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New Size(300, 120)
        Me.Text = "AutoSave"
        chkAutoSave.SetBounds(12, 12, 270, 24)
        chkAutoSave.Text = "Save the current case automatically"
        lblMinutes.SetBounds(12, 48, 120, 24)
        lblMinutes.Text = "Every (minutes):"
        txtMinutes.SetBounds(140, 45, 60, 24)
        ' The interval is limited to 1 through 120 minutes.
        txtMinutes.Minimum = 1
        txtMinutes.Maximum = 120
        cmdOK.SetBounds(98, 82, 95, 30)
        cmdOK.Text = "OK"
        cmdCancel.SetBounds(198, 82, 95, 30)
        cmdCancel.Text = "Cancel"
        Me.Controls.AddRange(New Control() {chkAutoSave, lblMinutes, txtMinutes, cmdOK, cmdCancel})
        Me.AcceptButton = cmdOK
        Me.CancelButton = cmdCancel
    End Sub

    Private Sub frmAutosave_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The check box starts from the global gbAUTOSAVE, not from the stored AutoSave setting.
        chkAutoSave.Checked = gbAUTOSAVE
        ' Val reads the leading number of the stored text, with "10" when the setting is absent.
        ' Math.Max lifts anything below 1 to 1. For example, a stored "0" or "abc" gives Val 0,
        ' which becomes 1.
        txtMinutes.Value = Math.Max(1, CInt(Val(GetSetting(Get_sVersion(), "Preferences", "AutoSaveMinutes", "10"))))
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        ' CStr of a Boolean stores "True" or "False".
        SaveSetting(Get_sVersion(), "Preferences", "AutoSave", CStr(chkAutoSave.Checked))
        SaveSetting(Get_sVersion(), "Preferences", "AutoSaveMinutes", CStr(txtMinutes.Value))
        ' Called only after both settings are written, with the same settings key.
        SetGlobalAutoSaveVars(Get_sVersion())
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel, or Esc, closes without writing any setting.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
