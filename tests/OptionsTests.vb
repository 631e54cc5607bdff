Option Strict Off
Imports System.Drawing
Imports System.IO
Imports System.Linq

Public Class OptionsTests

    ''' <summary>
    ''' The case's FIRM field holds this text followed by a period, while the dialog's Attorney box
    ''' holds it without one.
    ''' </summary>
    Private Const UNLICENSED As String = "Prepared with an unlicensed copy of the Alvotra Calculator"

    ''' <summary>
    ''' Opens Options from its menu; act runs on the dialog while it is shown and leaves it with
    ''' one of its buttons.
    ''' </summary>
    Private Sub Options(ByVal act As Action(Of frmOptions))
        ' The dialog is matched by "Reset Display" because DialogText joins the text of all its
        ' controls, and one of its buttons carries that text. The Answer is queued before the
        ' click because the dialog is modal.
        Answer("Reset Display", Sub(f) act(DirectCast(f, frmOptions)))
        Ui(Sub() Form.mnuPreferences.PerformClick())
    End Sub

    ''' <summary>
    ''' The order matches Firm and FirmKeys, so the arrays can be compared element by element.
    ''' </summary>
    Private Function FirmFields(ByVal f As frmOptions) As String()
        Return {f.Attorney.Text, f.StAddress.Text, f.ADDRESS2.Text, f.CityState.Text, f.PhoneNo.Text}
    End Function

    ''' <summary>
    ''' The "(none)" default tells a missing key apart from a key that holds an empty string.
    ''' </summary>
    Private Function Pref(ByVal sKey As String) As String
        Return GetSetting(App, "Preferences", sKey, "(none)")
    End Function

    ''' <summary>
    ''' Firm and FirmKeys are parallel arrays: Firm(i) is stored under FirmKeys(i). SaveFirm and
    ''' FirmPrefs both depend on this order.
    ''' </summary>
    ReadOnly Firm() As String = {"Roe Law", "1 Main St", "Suite 2", "Jefferson City, MO 65101", "(573) 555-0100"}
    ReadOnly FirmKeys() As String = {"firm", "StAddress", "AddressLn2", "CityState", "phone"}

    Private Function FirmPrefs() As String()
        Return FirmKeys.Select(AddressOf Pref).ToArray()
    End Function

    ' The firm details as an earlier Save leaves them in the settings.
    Private Sub SaveFirm()
        SaveSetting(App, "Preferences", "SettingsInReg", "True")
        For i As Integer = 0 To 4
            SaveSetting(App, "Preferences", FirmKeys(i), Firm(i))
        Next
    End Sub

    <Fact>
    Public Sub OptionsShowsWhatWasSavedBeforeAndCancelKeepsIt()
        ResetSettings()
        SaveFirm()
        SaveSetting(App, "Preferences", "ApplySettings", "True")
        ' bReset:=False keeps the firm details and ApplySettings that were just written.
        Prog.Start(bLicensed:=True, bReset:=False)
        Try
            Dim shown() As String = Nothing
            Dim sFolder As String = Nothing
            Dim bSplash, bApply As Boolean
            ' The act reads every field before it edits anything. Cancel must then discard the
            ' edited Attorney, which the check on Pref("firm") confirms.
            Options(Sub(f)
                        shown = FirmFields(f)
                        sFolder = f.Def_directory.Text
                        ' Index 0 of ckShowSplash reflects ShowSplash, which ResetSettings stored
                        ' as False. Index 1 reflects ApplySettings, stored as True.
                        bSplash = f.ckShowSplash(0).Checked
                        bApply = f.ckShowSplash(1).Checked
                        f.Attorney.Text = "Someone Else"
                        f.cmdCancel.PerformClick()
                    End Sub)
            Assert.Equal(Firm, shown)
            Assert.Equal(BinDir(), sFolder)
            Assert.False(bSplash)
            Assert.True(bApply)
            Assert.Equal("Roe Law", Pref("firm"))
            ' The open case still shows the unlicensed notice, so Cancel wrote nothing into the
            ' case either.
            Assert.Equal(UNLICENSED & ".", Field("FIRM"))
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub SaveStoresTheFirmDetailsInTheSettingsAndTheCaseAndTheNextOptionsShowsThem()
        Prog.Start(bLicensed:=True)
        Try
            Dim sFirst As String = Nothing
            Options(Sub(f)
                        sFirst = f.Attorney.Text
                        f.Attorney.Text = Firm(0)
                        f.StAddress.Text = Firm(1)
                        f.ADDRESS2.Text = Firm(2)
                        f.CityState.Text = Firm(3)
                        f.PhoneNo.Text = Firm(4)
                        ' Index 1 is the box whose state ends up in ApplySettings, as the check
                        ' below shows.
                        f.ckShowSplash(1).Checked = True
                        f.cmdOK.PerformClick()
                    End Sub)
            ' Before any Save the firm comes from the open case.
            Assert.Equal(UNLICENSED & ".", sFirst)
            Assert.Equal(Firm, FirmPrefs())
            ' OK also writes the details into the open case; the case's field names differ from
            ' the settings keys, for example CITY against CityState.
            Assert.Equal(Firm, {Field("FIRM"), Field("STREET"), Field("ADDRESS2"), Field("CITY"), Field("PHONE")})
            Assert.Equal("True", Pref("ApplySettings"))
        Finally
            Prog.Stop()
        End Try
        ' The next start reads the default case again, with the unlicensed notice as its firm.
        Prog.Start(bLicensed:=True, bReset:=False)
        Try
            Dim shown() As String = Nothing
            Dim bApply As Boolean
            Options(Sub(f)
                        shown = FirmFields(f)
                        bApply = f.ckShowSplash(1).Checked
                        f.cmdCancel.PerformClick()
                    End Sub)
            ' The case now shows the notice again, yet the dialog shows the saved details, so once
            ' a save has happened the dialog reads the settings.
            Assert.Equal(Firm, shown)
            Assert.True(bApply)
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub ApplySettingsGivesAnOpenedCaseTheFirmDetailsOfTheSettings()
        Dim sCase As String = TempFolder() & "case.MO8"
        ' The Replace matches the FIRM entry exactly as it is quoted in the file. If Default.MO8
        ' wrote it differently, nothing would change and the second check would fail.
        File.WriteAllText(sCase, File.ReadAllText(BinDir() & "Default.MO8").Replace("""FIRM"",""""", """FIRM"",""Other Firm"""))
        ResetSettings()
        SaveFirm()
        SaveSetting(App, "Preferences", "ApplySettings", "True")
        Prog.Start(bLicensed:=True, bReset:=False)
        Try
            ' The path is typed into the file dialog's text box, or into its drop-down combo box,
            ' before Open is clicked.
            Answer("Open:", "Open", sCase)
            Ui(Sub() Form.mnuFileOpen.PerformClick())
            Assert.Equal(Firm, {Field("FIRM"), Field("STREET"), Field("ADDRESS2"), Field("CITY"), Field("PHONE")})
            ' With the setting off, the case keeps its own firm.
            SaveSetting(App, "Preferences", "ApplySettings", "False")
            Answer("Open:", "Open", sCase)
            Ui(Sub() Form.mnuFileOpen.PerformClick())
            Assert.Equal("Other Firm", Field("FIRM"))
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub AJanuaryVersionTakesTheFirmDetailsKeptByTheDecemberOneBefore()
        Prog.Start()
        Try
            ' These writes go under a different application name than App, and the call below is
            ' expected to copy them into App's settings.
            SaveSetting("2512", "Preferences", "SettingsInReg", "True")
            SaveSetting("2512", "Preferences", "firm", "December Firm")
            Ui(Sub() CSC_MO_UTILITIES.SetPrefsFromOlderVersion("2601"))
            Assert.Equal("December Firm", GetSetting(App, "Preferences", "firm"))
            Assert.Equal("December Firm", Field("FIRM"))
        Finally
            Prog.Stop()
            ' This cleanup is in Finally so that the extra settings key is removed even when an
            ' assertion fails.
            DeleteSetting("2512")
        End Try
    End Sub

    ' The windows that the start shows before its evaluation notice: the splash screen, if any.
    Private Function BeforeTheEvaluationNotice() As String()
        ' Shown is in the order windows first appeared. TakeWhile stops at the first title that
        ' ends in Evaluation Version, and returns all of Shown if there is none.
        Return Shown.TakeWhile(Function(s) Not s.EndsWith("Evaluation Version")).ToArray()
    End Function

    <Fact>
    Public Sub UncheckingShowSplashScreenMeansTheNextStartShowsNone()
        ResetSettings()
        SaveSetting(App, "Preferences", "ShowSplash", "True")
        Prog.Start(bLicensed:=True, bReset:=False)
        Try
            ' With ShowSplash True, exactly one window comes before the notice, and its title is
            ' the full version name.
            Assert.Equal({Get_sFullVersionName("")}, BeforeTheEvaluationNotice())
            Dim bChecked As Boolean
            Options(Sub(f)
                        bChecked = f.ckShowSplash(0).Checked
                        f.ckShowSplash(0).Checked = False
                        f.cmdOK.PerformClick()
                    End Sub)
            Assert.True(bChecked)
        Finally
            Prog.Stop()
        End Try
        ' This start is unlicensed and keeps settings, so it reads the ShowSplash value that OK
        ' just stored.
        Prog.Start(bReset:=False)
        Try
            Assert.Empty(BeforeTheEvaluationNotice())
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub AFolderChosenWithChangeIsTheOneFileNewReadsTheDefaultCaseFrom()
        Dim sDir As String = TempFolder()
        File.WriteAllText(sDir & "default.MO8", File.ReadAllText(BinDir() & "Default.MO8").Replace("""PETITIONER"",""PETITIONER""", """PETITIONER"",""Jane Roe"""))
        Prog.Start(bLicensed:=True)
        Try
            Dim sShown As String = Nothing
            ' The folder is typed without its trailing slash; the Def_file_locs check expects the
            ' slash added back.
            Answer("Default File Folder", "OK", sDir.TrimEnd("/"c))
            Options(Sub(f)
                        ' Reset_Renamed opens the folder prompt that was queued above, and the act
                        ' then reads the folder the dialog shows.
                        f.Reset_Renamed.PerformClick()
                        sShown = f.Def_directory.Text
                        f.cmdOK.PerformClick()
                    End Sub)
            Assert.Equal(sDir, sShown)
            Assert.Equal(sDir, Pref("Def_file_locs"))
            ' New File asks whether to save the current case; No discards it before the default
            ' case is read from the new folder.
            Answer("Do you want to save", "No")
            Ui(Sub() Form.mnuNewFile.PerformClick())
            Assert.Equal("Jane Roe", Ui(Function() Form.PETITIONER.Text))
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub AnEvaluationCopyLocksAndBlanksTheFirmFieldsAndEvenCancelStoresThemSo()
        ResetSettings()
        SaveFirm()
        Prog.Start(bReset:=False)
        Try
            Dim shown() As String = Nothing
            ' bAnyEnabled starts as True, so the assertion also fails if the act never runs.
            Dim bAnyEnabled As Boolean = True
            Options(Sub(f)
                        shown = FirmFields(f)
                        bAnyEnabled = New Control() {f.Attorney, f.ATTORNEYNAME, f.StAddress, f.ADDRESS2, f.CityState, f.PhoneNo, f.Reset_Renamed, f.ckShowSplash(0), f.ckShowSplash(1)}.Any(Function(c) c.Enabled)
                        f.cmdCancel.PerformClick()
                    End Sub)
            ' An evaluation copy shows the notice and four blanks instead of the saved firm.
            Assert.Equal({UNLICENSED, "", "", "", ""}, shown)
            Assert.False(bAnyEnabled)
            ' Even after Cancel, the settings now hold what the dialog showed, overwriting what
            ' SaveFirm wrote.
            Assert.Equal({UNLICENSED, "", "", "", ""}, FirmPrefs())
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub TheAutoSaveButtonTurnsAutoSaveOnAndTheNextOptionsSaysSo()
        Prog.Start(bLicensed:=True)
        Try
            Dim sBefore As String = Nothing, sAfter As String = Nothing
            ' Command1 opens the AutoSave dialog while Options is still open; this act ticks its
            ' box and presses OK.
            Answer("Save the current case automatically", Sub(a)
                                                              DirectCast(a, frmAutosave).chkAutoSave.Checked = True
                                                              DirectCast(a, frmAutosave).cmdOK.PerformClick()
                                                          End Sub)
            Options(Sub(f)
                        ' The text is read before the click, so sBefore shows the state the dialog
                        ' opened with.
                        sBefore = f.Command1.Text
                        f.Command1.PerformClick()
                        f.cmdCancel.PerformClick()
                    End Sub)
            Options(Sub(f)
                        sAfter = f.Command1.Text
                        f.cmdCancel.PerformClick()
                    End Sub)
            Assert.Equal("AutoSave is OFF", sBefore)
            Assert.Equal("True", Pref("AutoSave"))
            Assert.True(gbAUTOSAVE)
            Assert.Equal("AutoSave is ON", sAfter)
        Finally
            Prog.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' Widens and heightens the main window; gives the tabs' size and the client size, before and
    ''' after.
    ''' </summary>
    Private Function GrowMainWindow() As Size()
        ' Both measurements happen in one UI call, and DoEvents lets the resize handlers run
        ' before the new sizes are read. The result is tabs before, client before, tabs after,
        ' client after.
        Return Ui(Function()
                      Dim before() As Size = {Form.SSTab1.Size, Form.ClientSize}
                      Form.Size = New Size(Form.Width + 200, Form.Height + 100)
                      Application.DoEvents()
                      Return {before(0), before(1), Form.SSTab1.Size, Form.ClientSize}
                  End Function)
    End Function

    <Fact>
    Public Sub ResizingTheMainWindowRescalesItsControlsWithEitherResizer()
        For Each sResizer As String In {"0", "99"}
            ResetSettings()
            SaveSetting(App, "Preferences", "ResizerSet", sResizer)
            Prog.Start(bReset:=False)
            Try
                Dim sz() As Size = GrowMainWindow()
                Assert.True(sz(3).Width > sz(1).Width)
                ' The tabs should grow in proportion to the client area, within 2 pixels of
                ' rounding. For example, tabs 600 wide and a client going from 800 to 1000 give
                ' 600*1000\800 = 750, so 748 to 752 is accepted.
                Assert.InRange(sz(2).Width, sz(0).Width * sz(3).Width \ sz(1).Width - 2, sz(0).Width * sz(3).Width \ sz(1).Width + 2)
                Assert.InRange(sz(2).Height, sz(0).Height * sz(3).Height \ sz(1).Height - 2, sz(0).Height * sz(3).Height \ sz(1).Height + 2)
            Finally
                Prog.Stop()
            End Try
        Next
    End Sub

    <Fact>
    Public Sub TurningOffTheDisplayResizerAsksAndThenTheMainWindowNoLongerRescales()
        Prog.Start(bLicensed:=True)
        Try
            Dim bKept As Boolean
            ' Each uncheck asks CERTAIN. The first is answered No and leaves the box checked; the
            ' second is answered Yes and lets it clear.
            Answer("CERTAIN", "No")
            Answer("CERTAIN", "Yes")
            Options(Sub(f)
                        f.CheckBox1.Checked = True
                        f.CheckBox1.Checked = False
                        bKept = f.CheckBox1.Checked
                        f.CheckBox1.Checked = False
                        f.cmdOK.PerformClick()
                    End Sub)
            Assert.True(bKept)
            Assert.Equal("1", Pref("ResizerSet"))
            Dim sz() As Size = GrowMainWindow()
            ' The tab control keeps its size when the window grows.
            Assert.Equal(sz(0), sz(2))
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub ResetDisplayAsksThenForgetsTheWindowLayoutAndEndsTheProgram()
        ResetSettings()
        SaveSetting(App, "Preferences", "ResizerSet", "0")
        Prog.Start(bReset:=False)
        Try
            ' No is matched on the text of the first prompt; that prompt's title, Continue?, shows
            ' up in Seen.
            Answer("The program will close", "No")
            Options(Sub(f) f.Button1.PerformClick())
            Assert.Contains(Seen, Function(s) s.StartsWith("Continue?: "))
            Assert.Equal("0", Pref("ResizerSet"))
            Assert.True(Ui(Function() Form.Visible))
        Finally
            Prog.Stop()
        End Try
        ' Yes ends the program, so it runs in a process of its own.
        Dim sHome As String = TempFolder()
        ' The window layout keys are written here so the end of the test can check that they were
        ' removed.
        WriteSettings(sHome, "Def_file_locs", BinDir(), "ShowSplash", "False", "AskForUpdate", "1", "ServiceURL", "http://127.0.0.1:9",
                      "Left", "100", "Top", "80", "Width", "900", "Height", "600", "WindowState", "0", "ResizerSet", "99")
        Using p As Process = RunProgram(sHome, BinDir(), "")
            Try
                ' The start dialogs must be pressed in the order they appear, because each
                ' PressButton waits for its window.
                PressButton("2025 - Evaluation Version$", "&Continue")
                PressButton("^WARNING - Outdated Version$", "OK")
                PressButton("^Missouri Child Support Calculator 2025$", "OK")
                ' Options, the fourth item of the main window's menu bar.
                Dim psi As New ProcessStartInfo("xdotool", "search --sync --onlyvisible --name ""^Missouri Child Support Calculator 2025 - Evaluation Version: "" sleep 0.5 mousemove --window %1 202 11 click 1")
                psi.UseShellExecute = False
                ' The exit code is not checked; the next PressButton waits for the Options window
                ' itself.
                Process.Start(psi).WaitForExit(30000)
                PressButton("^Missouri Child Support Calculator 2025$", "Reset Display")
                PressButton("^Continue\?$", "Yes")
                ' The process ending within 30 seconds shows that Yes ended the program.
                Assert.True(p.WaitForExit(30000))
            Finally
                ' The kill only happens if a wait above failed, so the Using never disposes a
                ' process that is still running.
                If Not p.HasExited Then p.Kill()
            End Try
        End Using
        ' The keys are looked for as quoted attribute values, so a key name that appears inside
        ' some other value does not count.
        Dim sPrefs As String = File.ReadAllText(Path.Combine(sHome, ".mono/registry/CurrentUser/software/vb and vba program settings/mo25/preferences/values.xml"))
        For Each sKey As String In {"Left", "Top", "Width", "Height", "WindowState", "ResizerSet"}
            Assert.DoesNotContain("""" & sKey & """", sPrefs)
        Next
        ' Only the layout keys are removed; the default folder stays.
        Assert.Contains("""Def_file_locs""", sPrefs)
    End Sub

End Class
