Option Strict Off
Option Explicit On

''' <summary>
''' Help > About: the program's name and version.
''' </summary>
Friend Class frmAbout
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only lblVendor gets fixed text here. The title, version and licence labels are filled in
    ''' frmAbout_Load.
    ''' </summary>
    Public WithEvents lblTitle As New Label
    Public WithEvents lblVersion As New Label
    Public WithEvents lblLicense As New Label
    Public WithEvents lblVendor As New Label
    Public WithEvents cmdOK As New Button

    Public Sub New()
        MyBase.New()
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        ' The dialog has a fixed client size. Every control is placed in absolute pixels with
        ' SetBounds inside this 420 by 190 area.
        Me.ClientSize = New Size(420, 190)
        Me.Text = "About the Alvotra Calculator"
        lblTitle.SetBounds(12, 12, 396, 40)
        lblTitle.Font = New Font("Tahoma", 10.0!, FontStyle.Bold)
        lblVersion.SetBounds(12, 58, 396, 20)
        lblLicense.SetBounds(12, 82, 396, 20)
        lblVendor.SetBounds(12, 106, 396, 36)
        lblVendor.Text = "Alvotra Software" & vbCrLf & "www.alvotrasoftware.com"
        cmdOK.SetBounds(313, 150, 95, 30)
        cmdOK.Text = "OK"
        ' With DialogResult set, a dialog shown with ShowDialog closes on this click and returns
        ' OK, even without cmdOK_Click.
        cmdOK.DialogResult = DialogResult.OK
        Me.Controls.AddRange(New Control() {lblTitle, lblVersion, lblLicense, lblVendor, cmdOK})
        Me.AcceptButton = cmdOK
        ' Both Enter and Esc press cmdOK, so either key closes the dialog.
        Me.CancelButton = cmdOK
    End Sub

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        lblTitle.Text = Get_sFullVersionName("")
        ' The maintenance release comes from GetBSSetting under Preferences/CurMaintRel. When that
        ' value is missing the line ends in "MRUnknown".
        lblVersion.Text = "Version " & ProgramVersionText() & " - MR" & GetBSSetting(Get_sVersion(), "Preferences", "CurMaintRel", "Unknown")
        ' Only one licence line is shown. An evaluation install wins, then a non-empty master
        ' keycode; otherwise the label is blank.
        If gsInstallType = "EVALUATION" Then
            lblLicense.Text = "Evaluation Version"
        ElseIf gsMasterKeycode <> "" Then
            lblLicense.Text = "Keycode: " & gsMasterKeycode
        Else
            lblLicense.Text = ""
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub
End Class
