Option Strict Off
Option Explicit On

''' <summary>
''' File > Alvotra Online > Help: how Save to Alvotra Online works.
''' </summary>
Friend Class frmCSTHelp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A read-only multiline box lets the long help text scroll vertically and still be selected
    ''' and copied.
    ''' </summary>
    Public WithEvents txtHelp As New TextBox
    Public WithEvents cmdOK As New Button

    Public Sub New()
        MyBase.New()
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New Size(480, 340)
        Me.Text = "Save to Alvotra Online - Help"
        ' The box fills the dialog above the OK button.
        txtHelp.SetBounds(12, 12, 456, 278)
        txtHelp.Multiline = True
        txtHelp.ReadOnly = True
        txtHelp.ScrollBars = ScrollBars.Vertical
        ' Pairs of vbCrLf leave a blank line between the paragraphs and the numbered steps.
        ' Doubled quotes put literal quote marks around the quoted names.
        txtHelp.Text = "Save to Alvotra Online keeps a copy of the open case in your Alvotra Online (CaseVault) account." & vbCrLf & vbCrLf &
            "1. Choose File > Alvotra Online > Save To Alvotra Online." & vbCrLf & vbCrLf &
            "2. The first time, enter the username and password of your Alvotra Online account. " &
            "The calculator checks them with Alvotra Online and links this copy of the program to the account. " &
            "The link is made once; to save to another account, contact support." & vbCrLf & vbCrLf &
            "3. A case that has never been saved online gets a name (the case file's name is offered) " &
            "and a new Alvotra Online case number. The number is kept with the case, is saved in its case file, " &
            "and is shown on the main window as ""Alvotra Online Case Number""." & vbCrLf & vbCrLf &
            "4. Saving the same case again offers to overwrite the case saved before, or to save it as a new case." & vbCrLf & vbCrLf &
            "Every entry of the case is sent. When the case has a file, the file is saved too." & vbCrLf & vbCrLf &
            "With ""Save login info"" checked, the username and the password (encrypted) are kept on this computer " &
            "and filled in the next time."
        ' Puts the caret at the start of the text.
        txtHelp.SelectionStart = 0
        cmdOK.SetBounds(373, 300, 95, 30)
        cmdOK.Text = "OK"
        ' When the dialog is shown modally, this click closes it with OK even without the Click
        ' handler.
        cmdOK.DialogResult = DialogResult.OK
        Me.Controls.AddRange(New Control() {txtHelp, cmdOK})
        Me.AcceptButton = cmdOK
        ' Enter and Esc both press OK.
        Me.CancelButton = cmdOK
    End Sub

    ''' <summary>
    ''' Closes the form also when it is shown modeless, where DialogResult alone does not close it.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub
End Class
