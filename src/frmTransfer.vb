Option Strict Off
Option Explicit On

''' <summary>
''' Help > Transfer License: asks the vendor's licence service to move the licence off this
''' computer, and says what it answered.
''' </summary>
Friend Class frmTransfer
    Inherits System.Windows.Forms.Form

    Public WithEvents lblIntro As New Label
    Public WithEvents lblKeycode As New Label
    Public WithEvents txtKeycode As New TextBox
    Public WithEvents lblOrderNumber As New Label
    Public WithEvents txtOrderNumber As New TextBox
    Public WithEvents lblResult As New Label
    Public WithEvents cmdTransfer As New Button
    Public WithEvents cmdClose As New Button

    Public Sub New()
        MyBase.New()
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New Size(420, 250)
        Me.Text = "Transfer License"
        lblIntro.SetBounds(12, 12, 396, 40)
        lblIntro.Text = "Transferring the license removes it from this computer, so that it can be installed on another one."
        lblKeycode.SetBounds(12, 62, 110, 20)
        lblKeycode.Text = "Keycode:"
        txtKeycode.SetBounds(130, 60, 278, 22)
        lblOrderNumber.SetBounds(12, 92, 110, 20)
        lblOrderNumber.Text = "Order number:"
        txtOrderNumber.SetBounds(130, 90, 278, 22)
        lblResult.SetBounds(12, 124, 396, 76)
        cmdTransfer.SetBounds(213, 210, 95, 30)
        cmdTransfer.Text = "&Transfer"
        cmdClose.SetBounds(313, 210, 95, 30)
        cmdClose.Text = "&Close"
        Me.Controls.AddRange(New Control() {lblIntro, lblKeycode, txtKeycode, lblOrderNumber, txtOrderNumber, lblResult, cmdTransfer, cmdClose})
        Me.AcceptButton = cmdTransfer
        Me.CancelButton = cmdClose
    End Sub

    Private Sub frmTransfer_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Both boxes start from the global master keycode and order number, and the result line
        ' starts empty.
        txtKeycode.Text = gsMasterKeycode
        txtOrderNumber.Text = gsMasterOrderNumber
        lblResult.Text = ""
    End Sub

    Private Sub cmdTransfer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdTransfer.Click
        Dim sMessage As String = ""
        ' Both values are required. Or evaluates both tests, and either blank entry stops the
        ' request with a prompt.
        If Trim(txtKeycode.Text) = "" Or Trim(txtOrderNumber.Text) = "" Then
            lblResult.Text = "Enter the keycode and the order number of the license."
            Exit Sub
        End If
        ' Shows the wait cursor while TransferLicense runs on the UI thread.
        Cursor.Current = Cursors.WaitCursor
        ' The trimmed entries are sent. The text sMessage holds after the call is shown only on
        ' failure.
        If TransferLicense(Trim(txtKeycode.Text), Trim(txtOrderNumber.Text), sMessage) Then
            ' On success the stored keycode and order number are blanked.
            SaveBSSetting(Get_sVersion(), "Preferences", "KEYCODE", "")
            SaveBSSetting(Get_sVersion(), "Preferences", "ORDERNUMBER", "")
            lblResult.Text = "The license has been transferred. This computer runs the evaluation version from the next start."
            ' Disabling Transfer keeps the request from being sent again from this dialog.
            cmdTransfer.Enabled = False
        Else
            lblResult.Text = "The license was not transferred." & vbCrLf & sMessage
        End If
        ' Restores the normal cursor after either outcome.
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
