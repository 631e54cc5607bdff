Option Strict Off
Option Explicit On

''' <summary>
''' A notice that the licence expires; Help > Purchase uses it as the owner of the purchase page.
''' </summary>
Friend Class frmExpirationWarning
    Inherits System.Windows.Forms.Form

    Public WithEvents lblWarning As New Label
    Public WithEvents cmdOK As New Button

    Public Sub New()
        MyBase.New()
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New Size(420, 150)
        Me.Text = "License Expiration"
        lblWarning.SetBounds(12, 12, 396, 90)
        cmdOK.SetBounds(313, 110, 95, 30)
        cmdOK.Text = "OK"
        cmdOK.DialogResult = DialogResult.OK
        Me.Controls.AddRange(New Control() {lblWarning, cmdOK})
        ' Enter and Esc both press OK.
        Me.AcceptButton = cmdOK
        Me.CancelButton = cmdOK
    End Sub

    ''' <summary>
    ''' The text is rebuilt on every Load from the current gsExpirationDate.
    ''' </summary>
    Private Sub frmExpirationWarning_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Only a value IsDate accepts is shown as a date, formatted as abbreviated month,
        ' two-digit day and four-digit year. Any other value gets the general year-end wording.
        If IsDate(gsExpirationDate) Then
            lblWarning.Text = "Your license of the " & Get_sFullVersionName("") & " expires on " & Format(CDate(gsExpirationDate), "MMM-dd-yyyy") & "."
        Else
            lblWarning.Text = "Your license of the " & Get_sFullVersionName("") & " expires at the end of its year."
        End If
        ' The purchase sentence follows either wording after a blank line.
        lblWarning.Text = lblWarning.Text & vbCrLf & vbCrLf & "To keep using the program, purchase a license at alvotrasoftware.com/purchase2025.asp."
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub
End Class
