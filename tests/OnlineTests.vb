Option Strict Off
Imports System.Linq
Imports System.Net

''' <summary>
''' File > Alvotra Online: Save To Alvotra Online against the services stand-in, and its Help.
''' </summary>
Public Class OnlineTests

    ''' <summary>
    ''' f must be a frmCSTSettings or the DirectCast throws, so Login is only called from Answer
    ''' handlers that are queued for the settings dialog's title.
    ''' </summary>
    Private Shared Sub Login(ByVal f As Form, ByVal sUser As String, ByVal sPass As String)
        DirectCast(f, frmCSTSettings).txtLogin.Text = sUser
        DirectCast(f, frmCSTSettings).txtPass.Text = sPass
    End Sub

    ''' <summary>
    ''' The click runs on the UI thread, and Ui returns only when the click handler ends. Any modal
    ''' dialogs it opens are answered by the watcher in the meantime, so their Answer calls must be
    ''' queued before this call.
    ''' </summary>
    Private Shared Sub SaveOnline()
        Ui(Sub() Form.mnuSaveCST.PerformClick())
    End Sub

    <Fact>
    Public Sub AWrongPasswordIsRefusedAndTheFirstSaveCreatesTheNamedCase()
        ' The account argument is passed to Services.exe on its command line, after the chosen
        ' port.
        Using svc As New ServicesStandIn("--account alice:secret:101")
            ResetSettings()
            svc.StartProgram()
            Try
                ' The fill runs before Validate is clicked. It types a wrong password and presses
                ' Save itself, which brings up the refusal that the next queued Answer dismisses.
                ' Then it types the right password, so the Validate click that follows succeeds.
                Answer("CaseVault Settings", "Validate", Sub(f)
                                                             Login(f, "alice", "wrong")
                                                             DirectCast(f, frmCSTSettings).cmdSave.PerformClick()
                                                             Login(f, "alice", "secret")
                                                         End Sub)
                Answer("Invalid username or password", "OK")
                Answer("account name", "OK")
                ' The third argument is typed into the input box's text box before OK is clicked.
                Answer("Enter name of case", "OK", "Roe v Roe")
                SaveOnline()
                Assert.Contains(Seen, Function(s) s.Contains("Invalid username or password"))
                Assert.Contains(Seen, Function(s) s.Contains("Your login has been validated!"))
                Assert.Contains(Seen, Function(s) s.Contains("account name: " & vbNewLine & "alice"))
                Assert.Contains(Seen, Function(s) s.Contains("Save to Fabrikam Cloud Complete!"))
                ' CaseValue reads case 1 back from the Services process over HTTP, so this checks
                ' what the save sent, not what the window shows.
                Assert.Equal("Roe v Roe", svc.CaseValue(1, "#CASENAME"))
                Assert.Equal("Alvotra Online Case Number: 1", Ui(Function() Form.label1(55).Text))
                ' The login dialog gone, the main window takes input again.
                Assert.True(Ui(Function() Form.Enabled))
            Finally
                ' Stop runs inside the Using, so the program closes while its service process is
                ' still running.
                Prog.Stop()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub SavingAgainOverwritesThatCaseWithTheChangedValues()
        ' The stored ASSOCIATEDKEYCODE lets the save skip the settings dialog, so only the
        ' account-name and case-name prompts are queued.
        Using svc As New ServicesStandIn("--account alice:secret:101")
            ResetSettings()
            ' The account that a first save linked to this copy.
            SaveSetting(App, "Preferences", "ASSOCIATEDKEYCODE", "CSTID101")
            svc.StartProgram()
            Try
                Answer("account name", "OK")
                Answer("Enter name of case", "OK", "Roe v Roe")
                SaveOnline()
                ' Enter leaves the field the way Tab would, so the program takes the new value
                ' before the second save.
                Enter(Ui(Function() Form.PETITIONER), "Jane Roe")
                ' The second save finds the linked case and asks first; Yes overwrites case 1
                ' instead of creating a new case, as the unchanged case number shows.
                Answer("Save Over Existing case?", "Yes")
                SaveOnline()
                Assert.Equal(2, Seen.Where(Function(s) s.Contains("Save to Fabrikam Cloud Complete!")).Count())
                Assert.Equal("Jane Roe", svc.CaseValue(1, "PETITIONER"))
                Assert.Equal("Alvotra Online Case Number: 1", Ui(Function() Form.label1(55).Text))
            Finally
                Prog.Stop()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub WithSaveLoginInfoTheSettingsHoldThePasswordEncryptedAndTheDialogShowsItNextTime()
        Using svc As New ServicesStandIn("--account alice:secret:101")
            ResetSettings()
            svc.StartProgram()
            Try
                ' The handler hides the "Save login info" box; its state is what counts.
                Answer("CaseVault Settings", "Validate", Sub(f)
                                                             Login(f, "alice", "secret")
                                                             DirectCast(f, frmCSTSettings).Check1.Checked = True
                                                         End Sub)
                ' No and Cancel end the save before anything is sent; the test only needs what the
                ' settings dialog wrote.
                Answer("use this account for Saving cases", "No")
                Answer("account name", "Cancel")
                SaveOnline()
                ' The empty default makes a missing CSTPWD fail the NotEqual check.
                Dim sStored As String = GetSetting(App, "Preferences", "CSTPWD", "")
                Assert.NotEqual("", sStored)
                Assert.DoesNotContain("secret", sStored)
                ' Next time the dialog shows (the link to the account cleared), it holds the login.
                DeleteSetting(App, "Preferences", "ASSOCIATEDKEYCODE")
                Dim sShown As String = Nothing
                ' The handler copies both boxes as shown and then Close dismisses the dialog.
                ' SaveOnline returns only after that, so sShown is set by the assert.
                Answer("CaseVault Settings", "Close", Sub(f) sShown = DirectCast(f, frmCSTSettings).txtLogin.Text & "/" & DirectCast(f, frmCSTSettings).txtPass.Text)
                Answer("Cancel Save", "OK")
                SaveOnline()
                Assert.Equal("alice/secret", sShown)
            Finally
                Prog.Stop()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AnErrorDuringTheSaveIsReported()
        Using svc As New ServicesStandIn("--account alice:secret:101")
            ResetSettings()
            SaveSetting(App, "Preferences", "ASSOCIATEDKEYCODE", "CSTID101")
            svc.StartProgram()
            Try
                ' The case file's folder is gone (a drive removed), so its copy cannot be written.
                SaveSetting(App, "FILELIST", "Currentfile", TempFolder() & "gone/case.MO8")
                Answer("account name", "OK")
                Answer("Enter name of case", "OK", "Roe v Roe")
                SaveOnline()
                ' Each Seen entry is the dialog's title, ": ", then its text, so this requires a
                ' title of Save Error and a message that begins as shown.
                Assert.Contains(Seen, Function(s) s.StartsWith("Save Error: Error while saving to Fabrikam Cloud:"))
            Finally
                Prog.Stop()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub HelpTellsHowTheFeatureWorks()
        Prog.Start()
        Try
            Ui(Sub() Form.mnuCSTHelp.PerformClick())
            ' The help window is still open when the click returns, so it is looked up in
            ' OpenForms; First throws if none is open, which fails the test.
            Dim help As Form = Ui(Function() Application.OpenForms.OfType(Of frmCSTHelp)().First())
            Assert.Contains("Save login info", Ui(Function() help.Controls(0).Text))
            Ui(Sub() help.Close())
        Finally
            Prog.Stop()
        End Try
    End Sub
End Class

''' <summary>
''' The services stand-in (stubs/Services), run on a free port of this machine while a test uses it.
''' </summary>
Friend Class ServicesStandIn
    Implements IDisposable

    Public ReadOnly URL As String
    Private ReadOnly proc As Process

    Public Sub New(ByVal sArgs As String)
        ' Port 0 lets the system choose a free port. The listener is stopped at once so that
        ' Services.exe can bind the same port.
        Dim l As New Sockets.TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim iPort As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        URL = "http://127.0.0.1:" & iPort
        ' The executable is quoted because BinDir may contain spaces; --port comes before the
        ' caller's arguments.
        Dim psi As New ProcessStartInfo("mono", """" & BinDir() & "Services.exe"" --port " & iPort & " " & sArgs)
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        proc = Process.Start(psi)
        ' The constructor blocks until this first line arrives, so requests are only made once the
        ' process is listening.
        proc.StandardOutput.ReadLine()   ' "Services listening on ..."
        ' The rest of the output is read in the background and never awaited, so the child process
        ' does not stall on a full pipe.
        proc.StandardOutput.ReadToEndAsync()
    End Sub

    ''' <summary>
    ''' Starts the program with its ServiceURL pointing here (the other settings as they stand).
    ''' </summary>
    Public Sub StartProgram(Optional ByVal bLicensed As Boolean = False)
        ' bReset:=False keeps the settings the test prepared; only ServiceURL is overwritten.
        SaveSetting(App, "Preferences", "ServiceURL", URL)
        Prog.Start(bLicensed, bReset:=False)
    End Sub

    ''' <summary>
    ''' The value that the stand-in holds for a name of case n ("#CASENAME" for its name).
    ''' </summary>
    Public Function CaseValue(ByVal n As Integer, ByVal sName As String) As String
        ' The reply is split into lines at each LF, and the text after the first "name=" prefix is
        ' returned. For example, the line PETITIONER=X with sName PETITIONER gives Substring(11),
        ' which is X. If no line matches, the result is Nothing.
        Using client As New WebClient()
            For Each sLine As String In client.DownloadString(URL & "/BS/cstcase.aspx?casenumber=" & n).Split(ControlChars.Lf)
                If sLine.StartsWith(sName & "=") Then Return sLine.Substring(sName.Length + 1)
            Next
        End Using
        Return Nothing
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Kill only runs if the process is still running; WaitForExit then lets it end fully
        ' before Dispose.
        If Not proc.HasExited Then proc.Kill()
        proc.WaitForExit()
        proc.Dispose()
    End Sub
End Class
