Option Strict Off
Option Explicit On

''' <summary>
''' Printer Setup: lists the installed printers and keeps the one chosen for printing in the
''' settings, where SetTempDefPrinter reads it before each print job.
''' </summary>
Friend Class frmPRINTERSETUP
    Inherits System.Windows.Forms.Form

    Public WithEvents lblPrinters As New Label
    Public WithEvents lstPrinters As New ListBox
    Public WithEvents cmdOK As New Button
    Public WithEvents cmdCancel As New Button

    Public Sub New()
        MyBase.New()
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.ClientSize = New Size(360, 250)
        Me.Text = "Printer Setup"
        lblPrinters.SetBounds(12, 12, 336, 20)
        lblPrinters.Text = "Print on:"
        lstPrinters.SetBounds(12, 36, 336, 160)
        ' Without integral height the list keeps exactly 160 pixels instead of shrinking to a
        ' whole number of items.
        lstPrinters.IntegralHeight = False
        cmdOK.SetBounds(152, 208, 95, 30)
        cmdOK.Text = "OK"
        cmdCancel.SetBounds(253, 208, 95, 30)
        cmdCancel.Text = "Cancel"
        Me.Controls.AddRange(New Control() {lblPrinters, lstPrinters, cmdOK, cmdCancel})
        ' Enter presses OK and Esc presses Cancel.
        Me.AcceptButton = cmdOK
        Me.CancelButton = cmdCancel
    End Sub

    ''' <summary>
    ''' Lists the printers and selects the one kept for printing, else the device's default.
    ''' </summary>
    Private Sub frmPRINTERSETUP_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim sChosen As String
        Dim i As Integer
        ' Clearing first keeps a second Load from listing each printer twice.
        lstPrinters.Items.Clear()
        lstPrinters.Items.AddRange(MOPrinter.PrinterDevice.InstalledPrinters())
        ' The stored printer is preferred; when none is stored, the device's default printer is
        ' used instead.
        sChosen = GetSetting(Get_sVersion(), "Preferences", PREF_PRINTER_FOR_PRINTING, "")
        If sChosen = "" Then sChosen = MOPrinter.PrinterDevice.DefaultPrinter
        For i = 0 To lstPrinters.Items.Count - 1
            ' Names are compared ignoring case, and the first match is selected.
            If String.Equals(CStr(lstPrinters.Items(i)), sChosen, StringComparison.OrdinalIgnoreCase) Then
                lstPrinters.SelectedIndex = i
                Exit For
            End If
        Next i
        ' When the wanted printer is not installed, the first listed printer is selected. With no
        ' printers at all, nothing is selected.
        If lstPrinters.SelectedIndex < 0 And lstPrinters.Items.Count > 0 Then lstPrinters.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Keeps the selected printer as the printer for printing.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        ' With no printer selected, nothing is stored and the dialog just closes.
        If lstPrinters.SelectedIndex >= 0 Then
            SaveSetting(Get_sVersion(), "Preferences", PREF_PRINTER_FOR_PRINTING, CStr(lstPrinters.SelectedItem))
            ' The choice is also written to the log.
            writeLogItem("Printer for printing: " & CStr(lstPrinters.SelectedItem), False)
        End If
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' Cancel leaves the stored printer unchanged.
        Me.Close()
    End Sub
End Class
