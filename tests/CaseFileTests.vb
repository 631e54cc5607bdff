Option Strict Off
Imports System.IO
Imports System.Linq

''' <summary>
''' Issue 5: case files — New, Open, Save, Save As, the recent files, Exit, AutoSave, Case Notes —
''' tried from behind the licence check, and as an evaluation copy.
''' </summary>
Public Class CaseFileTests

    ''' <summary>
    ''' The save prompt that New, Open, Exit and closing the window raise on a changed case; the
    ''' tests answer it by this text and count how many messages contained it.
    ''' </summary>
    Private Const ASK As String = "Do you want to save your changes?"

    ''' <summary>
    ''' Clicks go through Ui, like every other touch of the form in these tests; PerformClick runs
    ''' the item's Click handler with no mouse involved.
    ''' </summary>
    Private Sub Menu(ByVal item As ToolStripMenuItem)
        Ui(Sub() item.PerformClick())
    End Sub

    ''' <summary>
    ''' The tab is selected before the text is entered, as a user would have to do, so the control
    ''' is on the visible page when Enter types into it.
    ''' </summary>
    Private Sub EnterOnTab(ByVal iTab As Integer, ByVal ctl As Control, ByVal sText As String)
        Ui(Sub() Form.SSTab1.SelectedIndex = iTab)
        Enter(ctl, sText)
    End Sub

    ''' <summary>A case file: the default case with another petitioner.</summary>
    Private Function CaseFile(ByVal sPath As String, ByVal sPetitioner As String) As String
        ' Builds a full case from Default.MO8 by replacing only the petitioner record, whose
        ' default value repeats its own name, so Open still reads every other record. For example,
        ' "PETITIONER","PETITIONER" becomes "PETITIONER","Ann". If the default held no such
        ' record, Replace would change nothing and the file would keep the default petitioner.
        File.WriteAllText(sPath, File.ReadAllText(BinDir() & "Default.MO8").Replace("""PETITIONER"",""PETITIONER""", """PETITIONER"",""" & sPetitioner & """"))
        Return sPath
    End Function

    ' Timer1's tick, raised as the timer raises it when its minute is up.
    Private ReadOnly tick As Action = Sub() GetType(Timer).GetMethod("OnTick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form.Timer1, New Object() {EventArgs.Empty})

    ''' <summary>
    ''' Reads F1Book1.Modified through Ui; these tests take true to mean the case has unsaved
    ''' changes.
    ''' </summary>
    Private Function Modified() As Boolean
        Return Ui(Function() F1Book1.Modified)
    End Function

    ''' <summary>
    ''' Enters one field on each of tabs 0 to 3, saves, restarts with bReset False, opens the file
    ''' and compares the four controls, and then every record after the first, with the book.
    ''' </summary>
    <Fact>
    Public Sub ASavedCaseReopensWithTheSameValuesOnEveryTabAndInTheBook()
        Dim sCase As String = TempFolder() & "case.MO8"
        Prog.Start(bLicensed:=True)
        Try
            EnterOnTab(0, Form.PETITIONER, "Jane Roe")
            EnterOnTab(1, Form.MOMMFAKIDS, "2")
            EnterOnTab(2, Form.MOMWAGES, "2500")
            EnterOnTab(3, Form.MAINTDAD, "100")
            ' With no current file, Save shows the Save As dialog, and this answer supplies the
            ' file name.
            Answer("Save As:", "Save", sCase)
            Menu(Form.mnuFileSave)
            Assert.False(Modified())
        Finally
            Prog.Stop()
        End Try
        ' The file is read after Prog.Stop. Record 0 is the version header and each later record
        ' is a name and value pair.
        Dim records() As String = File.ReadAllLines(sCase)
        Assert.StartsWith("""VERSION"",", records(0))
        Prog.Start(bLicensed:=True, bReset:=False)
        Try
            Answer("Open:", "Open", sCase)
            Menu(Form.mnuFileOpen)
            Assert.Equal("Jane Roe", Ui(Function() Form.PETITIONER.Text))
            Assert.Equal("2", Ui(Function() Form.MOMMFAKIDS.Text))
            Assert.Equal("2500", Ui(Function() Form.MOMWAGES.Text))
            Assert.Equal("100", Ui(Function() Form.MAINTDAD.Text))
            ' Every record of the file is back in the book.
            For Each sRecord As String In records.Skip(1)
                ' A record looks like "MOMWAGES","2500", so splitting on quotes puts the name at
                ' index 1. The record is rebuilt from that name and the book's value and must
                ' match the saved line exactly.
                Dim sName As String = sRecord.Split(""""c)(1)
                Assert.Equal(sRecord, """" & sName & """,""" & Field(sName) & """")
            Next
            Assert.False(Modified())
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub SaveAsWritesASecondFileAndMakesItCurrent()
        Dim sDir As String = TempFolder()
        Prog.Start(bLicensed:=True)
        Try
            Enter(Form.PETITIONER, "Jane Roe")
            Answer("Save As:", "Save", sDir & "a.MO8")
            Menu(Form.mnuFileSave)
            Enter(Form.PETITIONER, "Jane Doe")
            Answer("Save As:", "Save", sDir & "b.MO8")
            ' Save As asks for a name even though a current file exists, and b.MO8 becomes the
            ' current file.
            Menu(Form.mnuSaveAs)
            Assert.Contains("""PETITIONER"",""Jane Roe""", File.ReadAllText(sDir & "a.MO8"))
            Assert.Contains("""PETITIONER"",""Jane Doe""", File.ReadAllText(sDir & "b.MO8"))
            ' Save now writes to the second file without asking.
            Enter(Form.PETITIONER, "Jane Poe")
            Menu(Form.mnuFileSave)
            Assert.Contains("""PETITIONER"",""Jane Poe""", File.ReadAllText(sDir & "b.MO8"))
            Assert.Contains("""PETITIONER"",""Jane Roe""", File.ReadAllText(sDir & "a.MO8"))
            ' There are two Save As prompts: one from the first Save and one from Save As. The
            ' last Save added none.
            Assert.Equal(2, Shown.Where(Function(s) s = "Save As").Count())
        Finally
            Prog.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' Opens two files, then restarts and checks the recent items. The newest comes first, and each
    ''' item's text is "&amp;", its position, a space and the full path, so "&amp;1" makes 1 its
    ''' access key.
    ''' </summary>
    <Fact>
    Public Sub TheRecentItemsNameTheCaseFilesAndOpenThem()
        Dim sDir As String = TempFolder()
        Dim sA As String = CaseFile(sDir & "a.MO8", "Ann")
        Dim sB As String = CaseFile(sDir & "b.MO8", "Bob")
        Prog.Start(bLicensed:=True)
        Try
            Answer("Open:", "Open", sA)
            Menu(Form.mnuFileOpen)
            Answer("Open:", "Open", sB)
            Menu(Form.mnuFileOpen)
        Finally
            Prog.Stop()
        End Try
        ' The list outlasts the program.
        Prog.Start(bLicensed:=True, bReset:=False)
        Try
            Assert.Equal("&1 " & sB, Ui(Function() Form.mnufile1.Text))
            Assert.Equal("&2 " & sA, Ui(Function() Form.mnufile2.Text))
            Assert.True(Ui(Function() Form.mnufile2.Available))
            ' Only two files were opened, so the third slot is hidden.
            Assert.False(Ui(Function() Form.mnufile3.Available))
            ' Opening a recent item moves it to the top, so Ann's file becomes item 1 and Bob's
            ' drops to item 2.
            Menu(Form.mnufile2)
            Assert.Equal("Ann", Ui(Function() Form.PETITIONER.Text))
            Assert.Equal("&1 " & sA, Ui(Function() Form.mnufile1.Text))
            ' A recent file that is gone is reported and the case stays.
            File.Delete(sB)
            ' Item 2 now points at Bob's deleted file. The click reports that the file was not
            ' found, and the open case keeps Ann's values.
            Menu(Form.mnufile2)
            Assert.Contains(Seen, Function(s) s.Contains("The file " & sB & " was not found."))
            Assert.Equal("Ann", Field("PETITIONER"))
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub NewOnAChangedCaseAsksSavesAndShowsTheDefaultCase()
        Dim sCase As String = TempFolder() & "case.MO8"
        Prog.Start(bLicensed:=True)
        Try
            Answer("Save As:", "Save", sCase)
            Menu(Form.mnuFileSave)
            Enter(Form.PETITIONER, "Jane Roe")
            ' Yes saves to the current file before the default case replaces the form. The file
            ' therefore holds Jane Roe, while the form shows the default petitioner, which is the
            ' word PETITIONER itself.
            Answer(ASK, "Yes")
            Menu(Form.mnuNewFile)
            Assert.Contains(Seen, Function(s) s.Contains(ASK))
            Assert.Contains("""PETITIONER"",""Jane Roe""", File.ReadAllText(sCase))
            Assert.Equal("PETITIONER", Ui(Function() Form.PETITIONER.Text))
            Assert.Equal("PETITIONER", Field("PETITIONER"))
            Assert.False(Modified())
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub CancelOrACancelledSaveKeepsTheChangedCase()
        Prog.Start(bLicensed:=True)
        Try
            Enter(Form.PETITIONER, "Jane Roe")
            ' Each of New, Open and Exit is tried twice: once cancelling the save prompt, and once
            ' saying Yes and then cancelling Save As. Neither path may change the case or clear
            ' Modified, and together they make the six prompts counted below.
            For Each item As ToolStripMenuItem In {Form.mnuNewFile, Form.mnuFileOpen, Form.mnuFileExit}
                Answer(ASK, "Cancel")
                Menu(item)
                Answer(ASK, "Yes")
                Answer("Save As:", "Cancel")
                Menu(item)
                Assert.Equal("Jane Roe", Field("PETITIONER"))
                Assert.True(Modified())
            Next
            Assert.Equal(6, Seen.Where(Function(s) s.Contains(ASK)).Count())
            ' No Open dialog appeared, so Open stopped before asking for a file, and Exit left the
            ' window up.
            Assert.DoesNotContain("Open", Shown)
            Assert.True(Ui(Function() Form.Visible))
            ' Save, Save As and the save before the case notes, each cancelled, leave it changed.
            For Each item As ToolStripMenuItem In {Form.mnuFileSave, Form.mnuSaveAs, Form.mnuCaseNotes}
                ' The same answers are queued for each of the three items. Each one reaches a Save
                ' As dialog that is cancelled, and Modified must stay true.
                Answer("Save data first?", "Yes")
                Answer("Save As:", "Cancel")
                Menu(item)
                Assert.True(Modified())
            Next
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub AnOpenedCaseKeepsNothingOfAChildRowItDoesNotShow()
        ' Child 2's name was cleared, its child care cost left: the row is not shown, nor counted.
        Dim sCase As String = TempFolder() & "case.MO8"
        ' Starting from the default case, child 1 gets a name and child 2, which has no name, gets
        ' a child care cost of 50. After the open, row 2 must stay hidden and its cost cell must
        ' be empty rather than 50.
        File.WriteAllText(sCase, File.ReadAllText(BinDir() & "Default.MO8").Replace("""CHILD1NAME"",""""", """CHILD1NAME"",""Ann""").Replace("""CHILD2DAYCAREMOMAMT"",""0""", """CHILD2DAYCAREMOMAMT"",""50"""))
        Prog.Start(bLicensed:=True)
        Try
            Answer("Open:", "Open", sCase)
            Menu(Form.mnuFileOpen)
            Assert.Equal("Ann", Field("CHILD1NAME"))
            Assert.False(Ui(Function() Form.CHILDNAME(2).Visible))
            Assert.Equal("", Field("CHILD2DAYCAREMOMAMT"))
            ' The tab control stays enabled after the open.
            Assert.True(Ui(Function() Form.SSTab1.Enabled))
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub ExitOnAChangedCaseAsksCancelKeepsTheWindowAndYesSavesAndEnds()
        Dim sCase As String = TempFolder() & "case.MO8"
        Prog.Start(bLicensed:=True)
        Try
            Answer("Save As:", "Save", sCase)
            Menu(Form.mnuFileSave)
            Enter(Form.PETITIONER, "Jane Roe")
            ' Cancel on the save prompt keeps the program running with its window visible.
            Answer(ASK, "Cancel")
            Menu(Form.mnuFileExit)
            Assert.True(Ui(Function() Form.Visible))
            Answer(ASK, "Yes")
            Dim f As Form = Form
            ' The second Exit ends the program. The click is therefore posted with BeginInvoke, so
            ' the test thread does not wait on it, and the form's disposal marks the end.
            f.BeginInvoke(Sub() Form.mnuFileExit.PerformClick())
            WaitUntil(Function() f.IsDisposed, "the end of the program")
            Assert.Equal(2, Seen.Where(Function(s) s.Contains(ASK)).Count())
            Assert.Contains("""PETITIONER"",""Jane Roe""", File.ReadAllText(sCase))
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub ClosingTheWindowAsksAndRemembersItsPlace()
        Prog.Start(bLicensed:=True)
        Try
            ' A known position and size are set so the next start can be compared against them.
            Ui(Sub() Form.Bounds = New Drawing.Rectangle(40, 30, 900, 600))
            Enter(Form.PETITIONER, "Jane Roe")
            Answer(ASK, "Cancel")
            ' Close raises the same save prompt as Exit, and Cancel keeps the window.
            Ui(Sub() Form.Close())
            Assert.True(Ui(Function() Form.Visible))
            ' No closes without saving. The second run then finds the window at (40, 30), which
            ' shows its place was stored when it closed.
            Answer(ASK, "No")
            Dim f As Form = Form
            f.BeginInvoke(Sub() f.Close())
            WaitUntil(Function() f.IsDisposed, "the end of the program")
            Assert.Equal(2, Seen.Where(Function(s) s.Contains(ASK)).Count())
        Finally
            Prog.Stop()
        End Try
        Prog.Start(bLicensed:=True, bReset:=False)
        Try
            Assert.Equal(New Drawing.Point(40, 30), Ui(Function() Form.Location))
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub AutoSaveTurnedOnInOptionsSavesTheChangedCaseWhenTheTimerTicks()
        Dim sCase As String = TempFolder() & "case.MO8"
        Prog.Start(bLicensed:=True)
        Try
            ' Options > Preferences > the AutoSave button, then the AutoSave dialog: on, every minute.
            Answer("AutoSave is OFF", "AutoSave is OFF")
            ' The click is posted rather than run through Ui, because the options dialog stays
            ' open until its OK is pressed. The test then waits for the AutoSave dialog and drives
            ' both dialogs with Invoke.
            Form.BeginInvoke(Sub() Form.mnuPreferences.PerformClick())
            Dim dlg As frmAutosave = Nothing
            WaitUntil(Function()
                          dlg = Application.OpenForms.OfType(Of frmAutosave)().FirstOrDefault()
                          Return dlg IsNot Nothing AndAlso dlg.Visible
                      End Function, "the AutoSave dialog")
            dlg.Invoke(Sub()
                           dlg.chkAutoSave.Checked = True
                           ' One minute gives the 60000 ms interval checked below: 1 × 60 × 1000.
                           dlg.txtMinutes.Value = 1
                           dlg.cmdOK.PerformClick()
                       End Sub)
            Dim opts As frmOptions = Application.OpenForms.OfType(Of frmOptions)().First()
            opts.Invoke(Sub() opts.cmdOK.PerformClick())
            Assert.True(Ui(Function() Form.Timer1.Enabled))
            Assert.Equal(60000, Ui(Function() Form.Timer1.Interval))
            ' Without a current file the timer saves nothing and asks nothing.
            Enter(Form.PETITIONER, "Jane Roe")
            Ui(tick)
            Assert.DoesNotContain("Save As", Shown)
            Assert.True(Modified())
            Answer("Save As:", "Save", sCase)
            Menu(Form.mnuFileSave)
            Enter(Form.PETITIONER, "Jane Doe")
            ' With a current file, a tick writes the changed case to that file and clears
            ' Modified.
            Ui(tick)
            Assert.Contains("""PETITIONER"",""Jane Doe""", File.ReadAllText(sCase))
            Assert.False(Modified())
        Finally
            Prog.Stop()
        End Try
        ' After the stop, both preferences are read back from the stored settings: the flag as
        ' "True" and the minutes as "1".
        Assert.Equal("True", GetSetting(App, "Preferences", "AutoSave"))
        Assert.Equal("1", GetSetting(App, "Preferences", "AutoSaveMinutes"))
    End Sub

    <Fact>
    Public Sub CaseNotesMakesTheNotesFileBesideTheCaseAndSaysWhenNothingOpenedIt()
        Dim sDir As String = TempFolder()
        Prog.Start(bLicensed:=True)
        Try
            Enter(Form.PETITIONER, "Jane Roe")
            ' An unsaved case is saved first.
            Answer("Save data first?", "Yes")
            Answer("Save As:", "Save", sDir & "case.MO8")
            Menu(Form.mnuCaseNotes)
            ' The notes file sits beside the case, with the same name and a TXT extension, and it
            ' holds the petitioner line. Notepad cannot be opened here, so its failure message is
            ' expected.
            Assert.Contains("Petitioner: Jane Roe", File.ReadAllText(sDir & "case.TXT"))
            Assert.Contains(Seen, Function(s) s.Contains("Couldn't open NOTEPAD"))
            ' Notes already written are kept.
            File.AppendAllText(sDir & "case.TXT", "Hearing on Monday")
            ' The second click finds case.TXT and leaves its content alone, so the appended line
            ' is still last, and the Notepad message appears a second time.
            Menu(Form.mnuCaseNotes)
            Assert.EndsWith("Hearing on Monday", File.ReadAllText(sDir & "case.TXT"))
            Assert.Equal(2, Seen.Where(Function(s) s.Contains("Couldn't open NOTEPAD")).Count())
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub AnEvaluationCopyNeitherAutoSavesNorOffersToSaveOnExit()
        Dim sCase As String = CaseFile(TempFolder() & "case.MO8", "Jane Roe")
        ResetSettings()
        ' AutoSave is stored as on before the start, so the evaluation copy has the setting and
        ' must still not save.
        SaveSetting(App, "Preferences", "AutoSave", "True")
        Prog.Start(bReset:=False)
        Try
            ' A case named on the command line is opened so, and becomes the current file.
            Ui(Sub() openfile(sCase, 0))
            Enter(Form.PETITIONER, "Jane Doe")
            Ui(tick)
            ' The tick left the file holding Jane Roe, so nothing was saved.
            Assert.Contains("""PETITIONER"",""Jane Roe""", File.ReadAllText(sCase))
            ' Yes is queued in case the prompt appears; the assertion below checks that it never
            ' did.
            Answer(ASK, "Yes")
            Dim f As Form = Form
            f.BeginInvoke(Sub() Form.mnuFileExit.PerformClick())
            WaitUntil(Function() f.IsDisposed, "the end of the program")
            Assert.DoesNotContain(Seen, Function(s) s.Contains(ASK))
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub AnEvaluationCopyKeepsTheFileMenusDisabledAndCaseNotesWarns()
        Prog.Start()
        Try
            Assert.False(Ui(Function() Form.mnuFileOpen.Enabled))
            Assert.False(Ui(Function() Form.mnuFileSave.Enabled))
            Assert.False(Ui(Function() Form.mnuSaveAs.Enabled))
            Menu(Form.mnuCaseNotes)
            Assert.Contains(Seen, Function(s) s.Contains("not available in the evaluation version"))
            ' Case Notes warns without ever reaching the save-first prompt.
            Assert.DoesNotContain(Seen, Function(s) s.Contains("Save data first?"))
        Finally
            Prog.Stop()
        End Try
    End Sub
End Class
