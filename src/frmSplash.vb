Option Strict Off
Option Explicit On

''' <summary>
''' The start-up screen; label1 shows the seconds left (see TimeCountDown).
''' </summary>
Friend Class frmSplash
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' label1 is public so that other code can write the countdown into it. lblTitle is private.
    ''' </summary>
    Public WithEvents label1 As New Label
    Private lblTitle As New Label

    Public Sub New()
        MyBase.New()
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        ' Without a control box the screen has no close button and is closed only by code.
        Me.ControlBox = False
        Me.ShowInTaskbar = False
        Me.ClientSize = New Size(420, 160)
        Me.Text = Get_sFullVersionName("")
        lblTitle.SetBounds(10, 20, 400, 60)
        lblTitle.TextAlign = ContentAlignment.MiddleCenter
        lblTitle.Font = New Font("Tahoma", 14.0!, FontStyle.Bold)
        lblTitle.Text = Get_sFullVersionName("")
        label1.SetBounds(10, 100, 400, 30)
        label1.TextAlign = ContentAlignment.MiddleCenter
        label1.Font = New Font("Tahoma", 12.0!)
        ' Both labels are 400 pixels wide with centred text, so they sit centred in the 420-pixel
        ' client area.
        Me.Controls.Add(lblTitle)
        Me.Controls.Add(label1)
    End Sub
End Class
