Option Strict Off
Option Explicit On

''' <summary>
''' Chooses the default file folder (Options > Change): the folder that Main and File > New read
''' the default case from. OK stores it as the Def_file_locs preference, ending with a separator,
''' and shows it in the Options dialog.
''' </summary>
Friend Class frmDef_Dir
    Inherits System.Windows.Forms.Form

    Public WithEvents lblFolder As New Label
    Public WithEvents txtFolder As New TextBox
    Public WithEvents cmdBrowse As New Button
    Public WithEvents cmdOK As New Button
    Public WithEvents cmdCancel As New Button

    Public Sub New()
        MyBase.New()
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        ' The form is a dialog of the Options window and gets no taskbar button.
        Me.ShowInTaskbar = False
        Me.ClientSize = New Size(460, 110)
        Me.Text = "Default File Folder"
        lblFolder.SetBounds(12, 12, 436, 18)
        lblFolder.Text = "Folder of the case files (the default case is read from it):"
        txtFolder.SetBounds(12, 34, 340, 22)
        cmdBrowse.SetBounds(358, 32, 90, 26)
        cmdBrowse.Text = "Browse..."
        cmdOK.SetBounds(258, 72, 90, 28)
        cmdOK.Text = "OK"
        cmdCancel.SetBounds(358, 72, 90, 28)
        cmdCancel.Text = "Cancel"
        ' Esc, through CancelButton, or a click closes a modal show with Cancel.
        cmdCancel.DialogResult = DialogResult.Cancel
        Me.Controls.AddRange(New Control() {lblFolder, txtFolder, cmdBrowse, cmdOK, cmdCancel})
        ' cmdOK has no DialogResult, so Enter runs the checks in cmdOK_Click instead of closing
        ' the dialog at once.
        Me.AcceptButton = cmdOK
        Me.CancelButton = cmdCancel
    End Sub

    ''' <summary>
    ''' Each time the form is shown it starts from the folder the Options dialog shows, or the
    ''' stored one when the dialog shows none.
    ''' </summary>
    Private Sub frmDef_Dir_VisibleChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.VisibleChanged
        ' VisibleChanged also fires when the form hides, and only the showing case reloads the
        ' text.
        If Not Me.Visible Then Exit Sub
        ' The folder shown in the Options dialog comes first, so a value set there but not yet
        ' stored wins over the stored Def_file_locs.
        Dim sFolder As String = frmOptions.Def_directory.Text
        ' A text of only spaces counts as empty, so the stored setting is used.
        If Trim(sFolder) = "" Then
            sFolder = GetSetting(Get_sVersion(), "Preferences", "Def_file_locs", "")
        End If
        txtFolder.Text = sFolder
    End Sub

    Private Sub cmdBrowse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBrowse.Click
        Using dlg As New FolderBrowserDialog
            dlg.Description = "Choose the default file folder"
            ' The folder browser starts at the typed folder only when that folder exists.
            If Trim(txtFolder.Text) <> "" AndAlso IO.Directory.Exists(Trim(txtFolder.Text)) Then
                dlg.SelectedPath = Trim(txtFolder.Text)
            End If
            ' The text changes only on OK, so cancelling the browser keeps what was typed.
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                txtFolder.Text = dlg.SelectedPath
            End If
        End Using
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Dim sFolder As String = Trim(txtFolder.Text)
        ' An empty or blank entry keeps the dialog open with a warning.
        If sFolder = "" Then
            MsgBox("Choose a folder.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        ' A folder that does not exist is refused, and nothing is stored.
        If Not IO.Directory.Exists(sFolder) Then
            MsgBox("The folder " & sFolder & " does not exist.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        ' The value gets a trailing separator before it is stored. For example, C:\Cases becomes
        ' C:\Cases\.
        sFolder = FolderWithSeparator(sFolder)
        SaveSetting(Get_sVersion(), "Preferences", "Def_file_locs", sFolder)
        ' The Options dialog then shows exactly the stored value.
        frmOptions.Def_directory.Text = sFolder

        ' Setting DialogResult before Close lets a ShowDialog caller see OK.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
