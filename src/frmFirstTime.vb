Option Strict Off
Option Explicit On

''' <summary>
''' Shown at start while no attorney name is saved; OK saves the name entered (AtrnyName).
''' </summary>
Friend Class frmFirstTime
    Inherits System.Windows.Forms.Form

    Public WithEvents lblPrompt As New Label
    Public WithEvents txtAttorney As New TextBox
    Public WithEvents cmdOK As New Button

    Public Sub New()
        MyBase.New()
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New Size(400, 130)
        Me.Text = "Welcome to the " & Get_sFullVersionName("")
        lblPrompt.SetBounds(12, 12, 376, 36)
        lblPrompt.Text = "Enter the attorney or firm name to show on the worksheets." & vbCrLf & "You can change it later under Options."
        txtAttorney.SetBounds(12, 55, 376, 24)
        cmdOK.SetBounds(293, 90, 95, 30)
        cmdOK.Text = "OK"
        ' There is no Cancel button or CancelButton, so OK or the title bar are the only ways to
        ' close.
        Me.Controls.AddRange(New Control() {lblPrompt, txtAttorney, cmdOK})
        Me.AcceptButton = cmdOK
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        ' The name is saved as typed, untrimmed, and an empty entry is saved too.
        SaveSetting(Get_sVersion(), "Preferences", "AtrnyName", txtAttorney.Text)
        Me.Close()
    End Sub
End Class
