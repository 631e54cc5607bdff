Option Strict Off
Option Explicit On

''' <summary>
''' The evaluation notice shown at start: Continue goes on, Exit sets gbCloseTheAPP.
''' </summary>
Friend Class frmTIMEBASED
    Inherits System.Windows.Forms.Form

    Public WithEvents lblNotice As New Label
    Public WithEvents cmdContinue As New Button
    Public WithEvents cmdExit As New Button

    Public Sub New()
        MyBase.New()
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New Size(460, 170)
        Me.Text = Get_sFullVersionName("") & " - Evaluation Version"
        lblNotice.SetBounds(12, 12, 436, 100)
        lblNotice.Text = "This is an evaluation copy of the " & Get_sFullVersionName("") & "." & vbCrLf & vbCrLf &
            "Opening, saving and printing cases are disabled and wages are limited to $1000." & vbCrLf &
            "Purchase a license to use every feature."
        cmdContinue.SetBounds(250, 125, 95, 30)
        cmdContinue.Text = "&Continue"
        cmdExit.SetBounds(353, 125, 95, 30)
        cmdExit.Text = "E&xit"
        Me.Controls.AddRange(New Control() {lblNotice, cmdContinue, cmdExit})
        ' Enter presses Continue and Esc presses Exit.
        Me.AcceptButton = cmdContinue
        Me.CancelButton = cmdExit
    End Sub

    Private Sub cmdContinue_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdContinue.Click
        ' Sets the flag to False explicitly, so an earlier True does not carry over.
        gbCloseTheAPP = False
        Me.Close()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdExit.Click
        ' The form only closes. Acting on gbCloseTheAPP is left to the caller, and closing by the
        ' title bar leaves the flag as it was.
        gbCloseTheAPP = True
        Me.Close()
    End Sub
End Class
