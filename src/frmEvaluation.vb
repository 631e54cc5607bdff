Option Strict Off
Option Explicit On

''' <summary>
''' The evaluation greeting with the vendor's contact information; Help > Contact shows it too.
''' </summary>
Friend Class frmEvaluation
    Inherits System.Windows.Forms.Form

    Public WithEvents lblGreeting As New Label
    Public WithEvents lblContact As New Label
    Public WithEvents cmdOK As New Button

    Public Sub New()
        MyBase.New()
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New Size(420, 220)
        ' The caption and the greeting both use the full version name, read once when the form is
        ' constructed.
        Me.Text = Get_sFullVersionName("")
        lblGreeting.SetBounds(12, 12, 396, 40)
        lblGreeting.Font = New Font("Tahoma", 10.0!, FontStyle.Bold)
        lblGreeting.Text = "Thank you for evaluating the " & Get_sFullVersionName("") & "."
        ' The label is tall enough for the four lines of contact text.
        lblContact.SetBounds(12, 60, 396, 110)
        lblContact.Text = "Alvotra Software" & vbCrLf &
            "Web: www.calcvendor.example" & vbCrLf &
            "Purchase: alvotrasoftware.com/purchase2025.asp" & vbCrLf &
            "Technical support: help@calcvendor.example"
        cmdOK.SetBounds(313, 180, 95, 30)
        cmdOK.Text = "OK"
        ' This is the only way out besides the title bar: there is no Click handler and no
        ' CancelButton, so Esc does nothing.
        cmdOK.DialogResult = DialogResult.OK
        Me.Controls.AddRange(New Control() {lblGreeting, lblContact, cmdOK})
        Me.AcceptButton = cmdOK
    End Sub
End Class
