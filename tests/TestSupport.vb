Option Strict Off
Imports System.IO
Imports System.Linq
Imports System.Threading

' The tests share one program and one set of settings, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helpers: starts the program in this process as Main starts it, on a UI thread of its
''' own, runs test code on that thread, and answers the dialogs the program shows.
''' </summary>
Friend Module Prog
    Public Const App As String = "MO25"
    Public Form As FrmMainWin99
    ' Title and text of each dialog shown, in order.
    Public ReadOnly Seen As New List(Of String)
    ' Title of each window shown besides the main one, modal or not, in order.
    Public ReadOnly Shown As New List(Of String)
    Private ReadOnly answers As New List(Of String())
    Private ReadOnly fills As New Dictionary(Of String(), Action(Of Form))
    ' Test code that acts on a dialog in place of a button click (see the second Answer).
    Private ReadOnly acts As New Dictionary(Of String(), Action(Of Form))
    Private uiThread As Thread
    Private watcher As Thread
    Private ReadOnly handled As New HashSet(Of Form)
    Private ReadOnly firstSeen As New Dictionary(Of Form, DateTime)

    Public Function BinDir() As String
        Return AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c) & "/"
    End Function

    ''' <summary>
    ''' Settings as the installer and an earlier start leave them: the default file folder, no
    ''' splash screen, no update check at start, an attorney name, services on a closed port.
    ''' </summary>
    Public Sub ResetSettings()
        Try
            DeleteSetting(App)
        Catch
        End Try
        SaveSetting(App, "Preferences", "Def_file_locs", BinDir())
        SaveSetting(App, "Preferences", "ShowSplash", "False")
        SaveSetting(App, "Preferences", "AskForUpdate", "1")
        SaveSetting(App, "Preferences", "AtrnyName", "Test Attorney")
        SaveSetting(App, "Preferences", "ServiceURL", "http://127.0.0.1:9")
    End Sub

    ''' <summary>
    ''' Answers the next dialog whose title or text holds sMatch by clicking sButton (after typing
    ''' sInput into its text box, for an input box). Unanswered modal dialogs get OK.
    ''' </summary>
    Public Sub Answer(ByVal sMatch As String, ByVal sButton As String, Optional ByVal sInput As String = Nothing)
        SyncLock answers
            answers.Add(New String() {sMatch, sButton, sInput})
        End SyncLock
    End Sub

    ''' <summary>
    ''' Answers the next dialog whose title or text holds sMatch by running fill on it (on the UI
    ''' thread, to fill its fields or press its buttons first), then clicking sButton.
    ''' </summary>
    Public Sub Answer(ByVal sMatch As String, ByVal sButton As String, ByVal fill As Action(Of Form))
        Dim answer() As String = {sMatch, sButton, Nothing}
        SyncLock answers
            fills(answer) = fill
            answers.Add(answer)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Acts on the next dialog whose title or text holds sMatch: runs act on it on the UI thread
    ''' (to type into it and press its buttons), then closes it if act left it open.
    ''' </summary>
    Public Sub Answer(ByVal sMatch As String, ByVal act As Action(Of Form))
        SyncLock answers
            Dim a() As String = {sMatch, Nothing, Nothing}
            acts(a) = act
            answers.Add(a)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Runs Main on its own thread and waits until it has shown the main window with the
    ''' default case. bLicensed then does what Main does for a licensed copy (the licence type,
    ''' its menus and its child rows).
    ''' </summary>
    Public Sub Start(Optional ByVal bLicensed As Boolean = False, Optional ByVal bReset As Boolean = True)
        If bReset Then ResetSettings()
        Seen.Clear()
        Shown.Clear()
        giAppTab = 0
        ' A new process starts with Exit_The_System's guard (a Static local) down.
        For Each fld As Reflection.FieldInfo In GetType(CSC_Utilities).GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
            If fld.Name.StartsWith("$STATIC$Exit_The_System$") Then fld.SetValue(Nothing, False)
        Next
        Form = Nothing
        StartWatcher()
        uiThread = New Thread(Sub() CSC_MO_UTILITIES.Main())
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.IsBackground = True
        uiThread.Start()
        WaitUntil(Function()
                      Form = Application.OpenForms.OfType(Of FrmMainWin99)().FirstOrDefault()
                      Return Form IsNot Nothing AndAlso giAppTab = 1 AndAlso CBool(Form.Invoke(Function() Form.Enabled))
                  End Function, "the main window")
        If bLicensed Then
            Ui(Sub()
                   gsInstallType = "NODEMOLOCK"
                   SetEvaluationVersion(False)
                   SetControlVisibility()
                   F1Book1.Modified = False
               End Sub)
        End If
    End Sub

    ''' <summary>
    ''' Closes the main window without saving, which ends Main's message loop.
    ''' </summary>
    Public Sub [Stop]()
        If Form Is Nothing Then Exit Sub
        Try
            Ui(Sub()
                   F1Book1.Modified = False
                   Form.Close()
               End Sub)
        Catch
        End Try
        uiThread.Join(10000)
        Form = Nothing
        SyncLock answers
            answers.Clear()
        End SyncLock
    End Sub

    ''' <summary>
    ''' Runs test code on the program's UI thread; its exceptions come back to the test.
    ''' </summary>
    Public Sub Ui(ByVal body As Action)
        Dim err As Exception = Nothing
        Form.Invoke(Sub()
                        Try
                            body()
                        Catch ex As Exception
                            err = ex
                        End Try
                    End Sub)
        If err IsNot Nothing Then Throw New Exception(err.Message, err)
    End Sub

    Public Function Ui(Of T)(ByVal body As Func(Of T)) As T
        Dim result As T
        Ui(Sub() result = body())
        Return result
    End Function

    ''' <summary>
    ''' Types into an entry control and leaves it, as a user does.
    ''' </summary>
    Public Sub Enter(ByVal ctl As Control, ByVal sText As String)
        Ui(Sub()
               ctl.Focus()
               Application.DoEvents()
               ctl.Text = sText
               Form.SelectNextControl(ctl, True, True, True, True)
               Application.DoEvents()
           End Sub)
    End Sub

    ''' <summary>
    ''' Clicks a control as the mouse does (a label, a button, a picture).
    ''' </summary>
    Public Sub Click(ByVal ctl As Control)
        Ui(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ctl, New Object() {EventArgs.Empty}))
    End Sub

    ''' <summary>
    ''' Types into a field and ends it with Enter, without leaving it.
    ''' </summary>
    Public Sub EnterKey(ByVal ctl As Control, ByVal sText As String)
        Ui(Sub()
               ctl.Focus()
               ctl.Text = sText
               GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ctl, New Object() {New KeyPressEventArgs(ChrW(13))})
           End Sub)
    End Sub

    Public Function Field(ByVal sName As String) As String
        Return Ui(Function() CStr(GetSpecificField(sName)))
    End Function

    Public Sub WaitUntil(ByVal cond As Func(Of Boolean), ByVal sWhat As String, Optional ByVal iSeconds As Integer = 60)
        Dim until As DateTime = DateTime.Now.AddSeconds(iSeconds)
        Do
            Try
                If cond() Then Exit Sub
            Catch
            End Try
            If DateTime.Now > until Then Throw New TimeoutException("Waited in vain for " & sWhat & ". Dialogs seen: " & String.Join(" | ", Seen))
            Thread.Sleep(100)
        Loop
    End Sub

    Private Sub StartWatcher()
        If watcher IsNot Nothing Then Exit Sub
        watcher = New Thread(AddressOf Watch)
        watcher.IsBackground = True
        watcher.Start()
    End Sub

    ''' <summary>
    ''' Looks at the open windows ten times a second and answers the modal dialogs.
    ''' </summary>
    Private Sub Watch()
        Do
            Thread.Sleep(100)
            Dim forms() As Form
            Try
                forms = Application.OpenForms.Cast(Of Form)().ToArray()
            Catch
                Continue Do
            End Try
            For Each f As Form In forms
                Dim bNew As Boolean
                SyncLock handled
                    If TypeOf f Is FrmMainWin99 OrElse handled.Contains(f) OrElse Not f.Visible Then Continue For
                    bNew = Not firstSeen.ContainsKey(f)
                    If bNew Then firstSeen(f) = DateTime.Now
                End SyncLock
                If bNew Then
                    Try
                        f.BeginInvoke(Sub()
                                          SyncLock Shown
                                              Shown.Add(f.Text)
                                          End SyncLock
                                      End Sub)
                    Catch
                    End Try
                End If
                Dim bLate As Boolean
                SyncLock handled
                    bLate = firstSeen.ContainsKey(f) AndAlso DateTime.Now > firstSeen(f).AddSeconds(1.5)
                End SyncLock
                Try
                    f.BeginInvoke(Sub()
                                      Try
                                          TryAnswer(f, bLate)
                                      Catch
                                      End Try
                                  End Sub)
                Catch
                End Try
            Next
        Loop
    End Sub

    Private Sub TryAnswer(ByVal f As Form, ByVal bLate As Boolean)
        SyncLock handled
            If handled.Contains(f) OrElse Not f.Visible Then Exit Sub
        End SyncLock
        Dim sText As String = f.Text & ": " & DialogText(f)
        Dim answer() As String = Nothing
        Dim act As Action(Of Form) = Nothing
        SyncLock answers
            answer = answers.FirstOrDefault(Function(a) sText.Contains(a(0)))
            If answer IsNot Nothing Then answers.Remove(answer)
            If answer IsNot Nothing AndAlso acts.TryGetValue(answer, act) Then acts.Remove(answer)
        End SyncLock
        If answer Is Nothing Then
            If Not (bLate AndAlso f.Modal) Then Exit Sub
            answer = New String() {"", "OK", Nothing}
        End If
        SyncLock handled
            handled.Add(f)
        End SyncLock
        ' A dialog that is shown again (a file dialog, a form's default instance) is answered again.
        Dim forget As EventHandler = Nothing
        forget = Sub(s, e)
                     RemoveHandler f.VisibleChanged, forget
                     SyncLock handled
                         handled.Remove(f)
                         firstSeen.Remove(f)
                     End SyncLock
                 End Sub
        AddHandler f.VisibleChanged, forget
        SyncLock Seen
            Seen.Add(sText)
        End SyncLock
        Dim fill As Action(Of Form) = Nothing
        SyncLock answers
            If fills.TryGetValue(answer, fill) Then fills.Remove(answer)
        End SyncLock
        If fill IsNot Nothing Then fill(f)
        If act IsNot Nothing Then
            Try
                act(f)
            Finally
                If f.Visible Then f.Close()
            End Try
            Exit Sub
        End If
        If answer(2) IsNot Nothing Then
            ' An input box has a text box; a file dialog, a combo box for the file name.
            Dim box As Control = AllOf(Of TextBox)(f).FirstOrDefault()
            If box Is Nothing Then box = AllOf(Of ComboBox)(f).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
            If box IsNot Nothing Then box.Text = answer(2)
        End If
        Dim button As Button = AllOf(Of Button)(f).FirstOrDefault(Function(b) b.Text.Replace("&", "") = answer(1))
        ' Unanswered, a dialog without OK is cancelled where it can be (a file dialog, Yes/No/Cancel).
        If button Is Nothing AndAlso answer(0) = "" Then button = AllOf(Of Button)(f).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Cancel")
        If button Is Nothing Then button = TryCast(f.AcceptButton, Button)
        If button Is Nothing Then button = AllOf(Of Button)(f).FirstOrDefault()
        If button IsNot Nothing Then button.PerformClick() Else f.Close()
    End Sub

    ''' <summary>
    ''' The text a dialog shows: a message box's message, or the text of its controls.
    ''' </summary>
    Private Function DialogText(ByVal f As Form) As String
        Dim fld = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If fld IsNot Nothing Then Return CStr(fld.GetValue(f))
        Return String.Join(" ", AllOf(Of Control)(f).Select(Function(c) c.Text))
    End Function

    Public Function AllOf(Of T As Control)(ByVal parent As Control) As List(Of T)
        Dim lst As New List(Of T)
        For Each c As Control In parent.Controls
            If TypeOf c Is T Then lst.Add(CType(c, T))
            lst.AddRange(AllOf(Of T)(c))
        Next
        Return lst
    End Function

    ''' <summary>
    ''' A fresh folder for a test's files.
    ''' </summary>
    Public Function TempFolder() As String
        Dim s As String = Path.Combine(Path.GetTempPath(), "motest-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(s)
        Return s & "/"
    End Function

    ''' <summary>
    ''' Runs MO.exe in its own process, as the README's start command does, with its settings
    ''' (the Mono registry under sHome) and its log (in the temp folder sHome) kept apart.
    ''' </summary>
    Public Function RunProgram(ByVal sHome As String, ByVal sExeDir As String, ByVal sArgs As String) As Process
        Dim psi As New ProcessStartInfo("mono", """" & sExeDir & "MO.exe"" " & sArgs)
        psi.UseShellExecute = False
        psi.EnvironmentVariables("HOME") = sHome
        psi.EnvironmentVariables("TMPDIR") = sHome
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(psi)
    End Function

    ''' <summary>
    ''' Writes preferences into the Mono registry of a home folder.
    ''' </summary>
    Public Sub WriteSettings(ByVal sHome As String, ByVal ParamArray nameValues() As String)
        Dim sDir As String = Path.Combine(sHome, ".mono/registry/CurrentUser/software/vb and vba program settings/mo25/preferences")
        Directory.CreateDirectory(sDir)
        Dim sb As New Text.StringBuilder("<values>" & vbLf)
        For i As Integer = 0 To nameValues.Length - 1 Step 2
            sb.Append("<value name=""" & nameValues(i) & """ type=""string"">" & Security.SecurityElement.Escape(nameValues(i + 1)) & "</value>" & vbLf)
        Next
        sb.Append("</values>")
        File.WriteAllText(Path.Combine(sDir, "values.xml"), sb.ToString())
    End Sub

    ''' <summary>
    ''' Waits for a window with this title and clicks its button, as a user would.
    ''' </summary>
    Public Sub PressButton(ByVal sTitle As String, ByVal sButton As String)
        Xdotool("search --sync --onlyvisible --name """ & sTitle & """")
        For iTry As Integer = 1 To 5
            Xdotool("sleep 0.5 search --sync --onlyvisible --name ""^" & sButton & "$"" mousemove --window %1 5 5 click 1 sleep 1")
            If Xdotool("search --onlyvisible --name """ & sTitle & """") = "" Then Exit Sub
        Next
    End Sub

    Private Function Xdotool(ByVal sArgs As String) As String
        Dim psi As New ProcessStartInfo("xdotool", sArgs)
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        psi.RedirectStandardError = True
        Using p As Process = Process.Start(psi)
            p.StandardError.ReadToEndAsync()
            Dim output = p.StandardOutput.ReadToEndAsync()
            If Not p.WaitForExit(60000) Then p.Kill()
            Return output.Result.Trim()
        End Using
    End Function

    Public Function LogOf(ByVal sHome As String) As String
        Dim sFile As String = Path.Combine(sHome, App & "log.txt")
        Return If(File.Exists(sFile), File.ReadAllText(sFile), "")
    End Function
End Module
