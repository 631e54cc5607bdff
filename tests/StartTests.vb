Option Strict Off
Imports System.IO
Imports System.Linq
Imports System.Threading

Public Class StartTests

    <Fact>
    Public Sub MainWindowHasItsFiveTabsAndEightToolbarButtons()
        Dim iTabs, iButtons As Integer
        ' The form is built on an STA thread of its own, with no program start, settings or
        ' message loop; Using disposes it there.
        Dim t As New Thread(Sub()
                                Using f As New FrmMainWin99
                                    iTabs = f.SSTab1.TabPages.Count
                                    iButtons = f.Toolbar1.Buttons.Count
                                End Using
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        ' Join waits for the thread to finish before the counts it wrote are read.
        t.Join()
        Assert.Equal(5, iTabs)
        Assert.Equal(8, iButtons)
    End Sub

    <Fact>
    Public Sub StartShowsTheDefaultCaseAsAnEvaluationCopy()
        ' The answer is queued before Start, so the watcher dismisses the notice during start-up.
        Answer("Evaluation Version", "Continue")
        Prog.Start()
        Try
            ' No Answer was queued for the out-of-date warning; the watcher clicks OK on any
            ' unanswered modal dialog after 1.5 seconds, which still records it in Seen.
            Assert.Contains(Seen, Function(s) s.Contains("out of date"))
            Assert.Contains(Seen, Function(s) s.Contains("Thank you for evaluating"))
            Assert.Equal("PETITIONER", Ui(Function() Form.PETITIONER.Text))
            Assert.Equal("RESPONDENT", Ui(Function() Form.RESPONDENT.Text))
            Assert.Equal("Attorneys For Petitioner", Ui(Function() Form.ATTORNEYFOR.Text))
            Assert.Equal("Monthly", Ui(Function() Form.PERIOD.Text))
            Assert.Equal("Evaluation Version", Ui(Function() Form.label1(54).Text))
            Assert.False(Ui(Function() Form.mnuNewFile.Enabled))
            Assert.False(Ui(Function() Form.mnuFilePrint.Enabled))
            Assert.Equal("Prepared with an unlicensed copy of the Alvotra Calculator.", Field("FIRM"))
            ' The licence label tells the recorded order number and keycode: none here.
            Click(Ui(Function() Form.label1(54)))
            Assert.Contains(Seen, Function(s) s.Contains("Order: " & vbCrLf & "Keycode= "))
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub EveryLabelOfTheMainWindowHasRoomForALineOfItsFont()
        Prog.Start()
        Try
            ' Under Mono a label draws nothing of a line that does not fit its height in full.
            Assert.Empty(Ui(Function() AllOf(Of Label)(Form).Where(Function(l) l.Text <> "" AndAlso l.Height < l.PreferredHeight).Select(Function(l) l.Name).ToList()))
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub ASavedKeycodeThatTheLicenceServiceRefusesStaysAnEvaluationCopy()
        ResetSettings()
        SaveSetting(App, "Preferences", "KEYCODE", "K-123")
        SaveSetting(App, "Preferences", "ORDERNUMBER", "O-9")
        ' bReset:=False keeps the keycode and order number, while the service URL stays as
        ' ResetSettings wrote it.
        Prog.Start(bReset:=False)
        Try
            Assert.Equal("EVALUATION", gsInstallType)
            Click(Ui(Function() Form.label1(54)))
            Assert.Contains(Seen, Function(s) s.Contains("Order: O-9" & vbCrLf & "Keycode= K-123"))
        Finally
            Prog.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' Home is used as both HOME and TMPDIR, so each run's registry and log stay in a folder of
    ''' their own.
    ''' </summary>
    Private Function Home() As String
        Dim sHome As String = TempFolder()
        WriteSettings(sHome, "Def_file_locs", BinDir(), "ShowSplash", "False", "AskForUpdate", "1", "ServiceURL", "http://127.0.0.1:9")
        Return sHome
    End Function

    <Fact>
    Public Sub ExitOnTheEvaluationNoticeEndsTheProgram()
        Dim sHome As String = Home()
        Using p As Process = RunProgram(sHome, BinDir(), "")
            PressButton("2025 - Evaluation Version$", "E&xit")
            Assert.True(p.WaitForExit(30000))
        End Using
        ' The log shows that the program started but never reached the main form.
        Assert.Contains("Program initiated.", LogOf(sHome))
        Assert.DoesNotContain("Loading the main form", LogOf(sHome))
    End Sub

    <Fact>
    Public Sub WithoutTheRulesWorkbookTheDamagedInstallationIsReportedAndTheProgramEnds()
        Dim sHome As String = Home()
        Dim sDir As String = TempFolder()
        ' Every file needed for start-up is copied except the rules workbook.
        For Each sFile As String In {"MO.exe", "MO.exe.config", "MOStubs.dll", "RestSharp.dll", "Default.MO8"}
            File.Copy(BinDir() & sFile, sDir & sFile)
        Next
        Using p As Process = RunProgram(sHome, sDir, "")
            PressButton("Installation Problem$", "OK")
            Assert.True(p.WaitForExit(30000))
        End Using
        Assert.Contains("Program initiated.", LogOf(sHome))
        Assert.DoesNotContain("Loading the main form", LogOf(sHome))
    End Sub

    <Fact>
    Public Sub StartedWithASplitCustodyCaseFileTheProgramOpensIt()
        Dim sHome As String = Home()
        Dim sCase As String = sHome & "case.MO8"
        ' A split-custody case: its lists are filled after the overnight boxes that they read.
        File.WriteAllText(sCase, File.ReadAllText(BinDir() & "Default.MO8").Replace("""PETITIONER"",""PETITIONER""", """PETITIONER"",""Jane Roe""").Replace("""CUSTODIAL"",""M""", """CUSTODIAL"",""S"""))
        Using p As Process = RunProgram(sHome, BinDir(), """" & sCase & """")
            Try
                PressButton("2025 - Evaluation Version$", "&Continue")
                PressButton("^WARNING - Outdated Version$", "OK")
                PressButton("^Missouri Child Support Calculator 2025$", "OK")
                ' The program keeps running after Main returns, so the test waits for the log line
                ' and then kills the process in Finally.
                WaitUntil(Function() LogOf(sHome).Contains("Program Main Complete"), "the end of Main")
            Finally
                p.Kill()
            End Try
        End Using
        Assert.Contains("Opening case file " & sCase, LogOf(sHome))
        ' The file named on the command line is opened instead of the default case.
        Assert.DoesNotContain("Finished Opening Default File", LogOf(sHome))
    End Sub
End Class
