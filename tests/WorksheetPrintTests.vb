Option Strict Off
Imports System.IO
Imports System.Linq
Imports System.Text.RegularExpressions

''' <summary>
''' The worksheets tab (its views, zoom, the obligation line) and printing (every print item,
''' the split custody worksheets, the header and footer, preview, printer setup).
''' </summary>
Public Class WorksheetPrintTests

    ' The first line of each page of the shipped rules workbook.
    Const WORKSHEET As String = "FORM 14 CHILD SUPPORT AMOUNT CALCULATION WORKSHEET"
    Const PAGE2 As String = "FORM 14 WORKSHEET, PAGE 2"
    ''' <summary>
    ''' PagesIn joins the titles of one job with " + ", so a job that holds page 1 and then page 2
    ''' reads exactly as this constant.
    ''' </summary>
    Const BOTH_PAGES As String = WORKSHEET & " + " & PAGE2
    Const DADS As String = "RESPONDENT'S WORKSHEET (children with the respondent)"
    Const MOMS As String = "PETITIONER'S WORKSHEET (children with the petitioner)"
    Const CLIENT As String = "CLIENT DATA"
    Const CLIENT_SPLIT As String = "CLIENT DATA (split custody)"
    Const CCTC As String = "CHILD TAX CREDIT WORKSHEET"
    Const CCTC_SPLIT As String = "CHILD TAX CREDIT WORKSHEET (split custody)"
    Const TAX As String = "TAX ADJUSTMENT DETAIL"
    Const TAX_SPLIT As String = "TAX ADJUSTMENT DETAIL (split custody)"
    Const COVER As String = "COVER PAGE"
    ''' <summary>
    ''' PagesIn keeps only the lines of a job that equal one of these titles exactly, so a title
    ''' that appears inside a longer line is not counted as a page.
    ''' </summary>
    Private ReadOnly Titles() As String = {WORKSHEET, PAGE2, DADS, MOMS, CLIENT, CLIENT_SPLIT, CCTC, CCTC_SPLIT, TAX, TAX_SPLIT, COVER}

    Private Sub ShowTab(ByVal i As Integer)
        Ui(Sub() Form.SSTab1.SelectedIndex = i)
    End Sub

    ' The region the worksheets tab shows, as a reference like "$A$1:$D$105".
    Private Function Region() As String
        ' Chr(64 + n) turns a 1-based column number into its letter, so column 3 gives Chr(67),
        ' "C"; this holds only for columns 1 to 26.
        Return Ui(Function() String.Format("${0}${1}:${2}${3}", Chr(64 + Form.DisplayF1Book.MinCol), Form.DisplayF1Book.MinRow, Chr(64 + Form.DisplayF1Book.MaxCol), Form.DisplayF1Book.MaxRow))
    End Function

    ''' <summary>
    ''' A view is judged by comparing this reference with Region(), so the two strings must be
    ''' written in the same "$A$1:$D$105" form.
    ''' </summary>
    Private Function RangeOf(ByVal sName As String) As String
        Return Ui(Function() Form.DisplayF1Book.DefinedName(sName))
    End Function

    ' The text the worksheets tab shows in the cell of sName, if that cell is on the page shown.
    Private Function Shows(ByVal sName As String) As String
        Return Ui(Function()
                      With Form.DisplayF1Book
                          ' The defined name must be a single cell in a one-letter column, such as
                          ' "$C$12", which gives c = 3 and r = 12; for any other reference the
                          ' match fails and CInt of its empty group throws.
                          Dim m As Match = Regex.Match(.DefinedName(sName), "^\$([A-Z])\$(\d+)$")
                          Dim r As Integer = CInt(m.Groups(2).Value), c As Integer = Asc(m.Groups(1).Value) - 64
                          ' The bounds check comes first so that a cell outside the shown region
                          ' is reported as a marker and the selection is left where it was.
                          If r < .MinRow OrElse r > .MaxRow OrElse c < .MinCol OrElse c > .MaxCol Then Return "(not on the page)"
                          ' Reading CtlText needs the cell to be selected first, so this moves the
                          ' book's selection as a side effect; the tests that check Selection do
                          ' so after their last call here.
                          .Selection = .DefinedName(sName)
                          Return .CtlText
                      End With
                  End Function)
    End Function

    Private Sub Press(ByVal iButton As Integer)
        ' iButton counts from 1, so Press(10) clicks Items(9) of the first ToolStrip that AllOf
        ' gives for Toolbar1.
        Ui(Sub() AllOf(Of ToolStrip)(Form.Toolbar1)(0).Items(iButton - 1).PerformClick())
    End Sub

    Private Sub MouseOnPage(ByVal button As MouseButtons)
        ' OnMouseClick is protected, so it is reached through reflection; this raises the page's
        ' mouse click once at point (100, 100) without moving the real mouse.
        Ui(Sub() GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form.DisplayF1Book, New Object() {New MouseEventArgs(button, 1, 100, 100, 0)}))
    End Sub

    Private Function Scale() As Short
        ' ViewScale is a Short, which is why the tests compare it with literals such as 100S.
        Return Ui(Function() Form.DisplayF1Book.ViewScale)
    End Function

    ' The jobs that an action prints, in order, each as its lines.
    Private Function Printed(ByVal act As Action) As List(Of String())
        ' Each call gets a new folder, so the files found afterwards can only be the jobs written
        ' by this one action.
        Dim sDir As String = TempFolder()
        Environment.SetEnvironmentVariable("MO_PRINT_DIR", sDir)
        act()
        ' The files are sorted by the number after the last "-" in their names, so "-2" comes
        ' before "-10", which a plain string sort would put the other way round; a name without a
        ' trailing number makes CInt throw.
        Return Directory.GetFiles(sDir).OrderBy(Function(f) CInt(Path.GetFileNameWithoutExtension(f).Split("-"c).Last())).
            Select(Function(f) File.ReadAllLines(f)).ToList()
    End Function

    ' The pages a print job holds, by their first lines.
    Private Function PagesIn(ByVal job() As String) As String
        ' A job with no title lines gives "", and a page printed twice shows up twice.
        Return String.Join(" + ", job.Where(Function(l) Titles.Contains(l)))
    End Function

    Private Function PrintItem(ByVal item As ToolStripMenuItem) As String
        Dim jobs = Printed(Sub() Ui(Sub() item.PerformClick()))
        ' Jobs are joined with " | ", so an expected single title also proves that exactly one job
        ' was written, while two jobs would read as "A | B".
        Return String.Join(" | ", jobs.Select(AddressOf PagesIn))
    End Function

    ' Opens, by File > Open, a case file of split custody (its CUSTODIAL record is S).
    Private Sub OpenSplitCase()
        Dim sCase As String = TempFolder() & "split.MO8"
        ' The copy differs from Default.MO8 only in the CUSTODIAL record; if that exact text is
        ' absent, Replace changes nothing and the assertion on CUSTODIAL fails.
        File.WriteAllText(sCase, File.ReadAllText(BinDir() & "Default.MO8").Replace("""CUSTODIAL"",""M""", """CUSTODIAL"",""S"""))
        ' The answer is set up before the click, because the click raises the Open dialog.
        Answer("Open", "Open", sCase)
        Ui(Sub() Form.mnuFileOpen.PerformClick())
        Assert.Equal("S", Field("CUSTODIAL"))
    End Sub

    Private Function OpenForm(Of T As Form)() As T
        ' The type name labels the wait; if several forms of type T are open, the first one is
        ' returned.
        WaitUntil(Function() Application.OpenForms.OfType(Of T)().Any(), GetType(T).Name)
        Return Application.OpenForms.OfType(Of T)().First()
    End Function

    <Fact>
    Public Sub ViewChoicesShowTheirPagesWithTheValuesEnteredOnTabs0To3()
        Prog.Start()
        Try
            ' The values are entered on tabs 0 to 3 before tab 4 is shown, so the assertions below
            ' check that the worksheet takes them up.
            Enter(Ui(Function() Form.PETITIONER), "Jane Roe")
            ShowTab(1)
            Enter(Ui(Function() Form.MOMMFAKIDS), "2")
            ShowTab(2)
            Enter(Ui(Function() Form.MOMWAGES), "900")
            ShowTab(3)
            Enter(Ui(Function() Form.MOMMEDINS), "75")
            ShowTab(4)
            Assert.True(Ui(Function() Form.oViewName(0).Checked))
            Assert.Equal(RangeOf("VIEWPAGE1"), Region())
            Assert.Equal("Jane Roe", Shows("PETITIONER"))
            Assert.Equal("2", Shows("MOMMFAKIDS"))
            Assert.Equal("900", Shows("MOMWAGES"))
            Assert.Equal("75", Shows("MOMMEDINS"))
            ' The list ends on view 0, so switching back to page 1 is checked as well.
            For Each view In {New With {.i = 3, .page = "VIEWCCTCWKSHT"}, New With {.i = 4, .page = "VIEWCRITERIA"}, New With {.i = 0, .page = "VIEWPAGE1"}}
                Ui(Sub() Form.oViewName(view.i).Checked = True)
                Assert.Equal(RangeOf(view.page), Region())
            Next
            ' oTaxAdj is not part of oViewName, but it switches the shown region in the same way.
            Ui(Sub() Form.oTaxAdj.Checked = True)
            Assert.Equal(RangeOf("VIEWTAXADJUST"), Region())
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub ASplitCustodyCaseShowsTheDadsAndTheMomsWorksheets()
        Prog.Start(bLicensed:=True)
        Try
            OpenSplitCase()
            ShowTab(3)
            Enter(Ui(Function() Form.DADMEDINSDK), "40")
            Enter(Ui(Function() Form.MOMMEDINSMK), "60")
            ShowTab(4)
            ' In a split custody case view 0 is hidden and the tab opens on the mom's worksheet.
            Assert.False(Ui(Function() Form.oViewName(0).Visible))
            Assert.Equal(RangeOf("VIEWMOMPAGE1"), Region())
            Assert.Equal("60", Shows("MOMMEDINSMK"))
            Ui(Sub() Form.oViewName(1).Checked = True)
            Assert.Equal(RangeOf("VIEWDADPAGE1"), Region())
            Assert.Equal("40", Shows("DADMEDINSDK"))
            Ui(Sub() Form.oViewName(3).Checked = True)
            Assert.Equal(RangeOf("VIEWCCTCWKSHTSplit"), Region())
            Ui(Sub() Form.oViewName(4).Checked = True)
            Assert.Equal(RangeOf("VIEWCRITERIADIVIDED"), Region())
            Ui(Sub() Form.oTaxAdj.Checked = True)
            Assert.Equal(RangeOf("VIEWTAXADJUSTSHARED"), Region())
            ' View obligation shows the dad's worksheet from its top: the line is not on it.
            Press(7)
            Assert.True(Ui(Function() Form.oViewName(1).Checked))
            Assert.Equal(RangeOf("VIEWDADPAGE1"), Region())
            ' The expected selection is the top-left cell of the view, the part of its reference
            ' before ":".
            Assert.Equal(RangeOf("VIEWDADPAGE1").Split(":"c)(0), Ui(Function() Form.DisplayF1Book.Selection))
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub ZoomChangesTheScaleInStepsAndStopsAtItsBounds()
        Prog.Start()
        Try
            ' The toolbar has 8 buttons away from tab 4 and 10 on it, so Press(9) and Press(10)
            ' only exist while tab 4 is shown.
            Assert.Equal(8, Ui(Function() Form.Toolbar1.Buttons.Count))
            ShowTab(4)
            Assert.Equal(10, Ui(Function() Form.Toolbar1.Buttons.Count))
            Assert.Equal(100S, Scale())
            Press(10)
            ' One step is 10 percent: 100 goes to 110 by the button and to 120 by a left click.
            Assert.Equal(110S, Scale())
            MouseOnPage(MouseButtons.Left)
            Assert.Equal(120S, Scale())
            MouseOnPage(MouseButtons.Right)
            ' The right click and this button together take 120 back to 100.
            Press(9)
            Assert.Equal(100S, Scale())
            ' At 10 a step, twelve presses from 100 would reach -20; the scale stops at 40
            ' instead.
            For i As Integer = 1 To 12
                Press(9)
            Next
            Assert.Equal(40S, Scale())
            ' Twenty steps from 40 would reach 240; the scale stops at 200.
            For i As Integer = 1 To 20
                MouseOnPage(MouseButtons.Left)
            Next
            Assert.Equal(200S, Scale())
            ' The zoom is kept when another view is shown; the zoom buttons go with the tab.
            Ui(Sub() Form.oViewName(4).Checked = True)
            Assert.Equal(200S, Scale())
            ShowTab(0)
            Assert.Equal(8, Ui(Function() Form.Toolbar1.Buttons.Count))
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub ViewObligationShowsTheWorksheetAtTheObligationLine()
        Prog.Start()
        Try
            ' Pressing button 7 from the starting tab moves to tab 4 by itself.
            Press(7)
            Assert.Equal(4, Ui(Function() Form.SSTab1.SelectedIndex))
            Assert.True(Ui(Function() Form.oViewName(0).Checked))
            Assert.Equal(RangeOf("VIEWPAGE1"), Region())
            ' The row is the trailing number of OBLIGATION's reference, so a reference ending in
            ' $57 gives "57", and the expected selection is column A of that row.
            Dim sRow As String = Regex.Match(RangeOf("OBLIGATION"), "\d+$").Value
            Assert.Equal("$A$" & sRow, Ui(Function() Form.DisplayF1Book.Selection))
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub EveryPrintItemWritesAJobHoldingItsPageAndTheWorksheetHasItsHeaderAndFooter()
        Prog.Start(bLicensed:=True)
        Try
            ' Header and footer index 0 belong to the worksheet of a case that is not split.
            Ui(Sub() Form.mnuPageSetupDlg.PerformClick())
            Dim dlg As frmPageSetup = OpenForm(Of frmPageSetup)()
            Ui(Sub()
                   dlg.PageHeader(0).Text = "Roe v. Roe"
                   dlg.PageFooter(0).Text = "Filed by Test Attorney"
                   dlg.bOK.PerformClick()
               End Sub)
            Dim jobs = Printed(Sub() Ui(Sub() Form.mnuPrtWorksheet(0).PerformClick()))
            Assert.Equal(1, jobs.Count)
            Assert.Equal(BOTH_PAGES, PagesIn(jobs(0)))
            ' The header is expected on the job's second line and the footer on its last; the
            ' first line names the printer.
            Assert.Equal("Roe v. Roe", jobs(0)(1))
            Assert.Equal("Filed by Test Attorney", jobs(0).Last())
            Assert.Equal(CCTC, PrintItem(Ui(Function() Form.mnuPrtWorksheet(3))))
            Assert.Equal(CLIENT, PrintItem(Ui(Function() Form.mnuPrtWorksheet(4))))
            Assert.Equal(BOTH_PAGES, PrintItem(Ui(Function() Form.mnuPrtDefSet)))
            ' With printcriteria on, the default set also prints the client data in the same job,
            ' hence " + " rather than " | ".
            SaveSetting(App, "Preferences", "printcriteria", "True")
            Assert.Equal(BOTH_PAGES & " + " & CLIENT, PrintItem(Ui(Function() Form.mnuPrtDefSet)))
            ShowTab(4)
            ' Tab 4 opens on view 0, so Print this page prints both worksheet pages.
            Assert.Equal(BOTH_PAGES, PrintItem(Ui(Function() Form.mnuPrintThisPage)))
            Assert.Equal(COVER, PrintItem(Ui(Function() Form.mnuPrtCoverPage)))
            Assert.Equal(WORKSHEET, PrintItem(Ui(Function() Form.mnuPrtPage1)))
            Assert.Equal(PAGE2, PrintItem(Ui(Function() Form.mnuPrtPage2)))
            Assert.Equal(TAX, PrintItem(Ui(Function() Form.mnuprintTax)))
            Assert.Equal(CLIENT, PrintItem(Ui(Function() Form.mnuPrtInput)))
            ' The print button of the toolbar prints the worksheet for filing.
            Assert.Equal(BOTH_PAGES, String.Join(" | ", Printed(Sub() Press(6)).Select(AddressOf PagesIn)))
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub ASplitCustodyCasePrintsTheDadsAndTheMomsWorksheetsWithTheirHeadersAndFooters()
        Prog.Start(bLicensed:=True)
        Try
            OpenSplitCase()
            Ui(Sub() Form.mnuPageSetupDlg.PerformClick())
            Dim dlg As frmPageSetup = OpenForm(Of frmPageSetup)()
            Ui(Sub()
                   ' Each Option1 choice selects the header and footer fields of the same index, 1
                   ' for the dad's worksheet and 2 for the mom's.
                   dlg.Option1(1).Checked = True
                   dlg.PageHeader(1).Text = "Dad header"
                   dlg.PageFooter(1).Text = "Dad footer"
                   dlg.Option1(2).Checked = True
                   dlg.PageHeader(2).Text = "Mom header"
                   dlg.PageFooter(2).Text = "Mom footer"
                   dlg.bOK.PerformClick()
               End Sub)
            ' The answer is set up before printing, because printing the worksheet of a split case
            ' raises this message.
            Answer("Printing Information", "OK")
            Dim jobs = Printed(Sub() Ui(Sub() Form.mnuPrtWorksheet(0).PerformClick()))
            ' The dad's worksheet is written first and the mom's second, each as its own job with
            ' its own header and footer.
            Assert.Equal(2, jobs.Count)
            Assert.Equal({DADS, "Dad header", "Dad footer"}, {PagesIn(jobs(0)), jobs(0)(1), jobs(0).Last()})
            Assert.Equal({MOMS, "Mom header", "Mom footer"}, {PagesIn(jobs(1)), jobs(1)(1), jobs(1).Last()})
            Assert.Equal(DADS, PrintItem(Ui(Function() Form.mnuPrtWorksheet(1))))
            Assert.Equal(MOMS, PrintItem(Ui(Function() Form.mnuPrtWorksheet(2))))
            Assert.Equal(CCTC_SPLIT, PrintItem(Ui(Function() Form.mnuPrtWorksheet(3))))
            Assert.Equal(CLIENT_SPLIT, PrintItem(Ui(Function() Form.mnuPrtWorksheet(4))))
            ' Print this page prints the worksheet shown: the mom's when the tab opens, then the dad's.
            ShowTab(4)
            Assert.Equal(MOMS, PrintItem(Ui(Function() Form.mnuPrintThisPage)))
            Ui(Sub() Form.oViewName(1).Checked = True)
            Assert.Equal(DADS, PrintItem(Ui(Function() Form.mnuPrintThisPage)))
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub PrintPreviewOpensWithTheWorksheet()
        Prog.Start()
        Try
            Press(5)
            Dim preview As Form = Nothing
            WaitUntil(Function()
                          ' The form's Text is read through Invoke on the form's own thread, and
                          ' the wait repeats until a form with that title is open.
                          preview = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) CStr(f.Invoke(Function() f.Text)) = "Print Preview")
                          Return preview IsNot Nothing
                      End Function, "the print preview")
            Assert.Contains(WORKSHEET, CStr(preview.Invoke(Function() AllOf(Of TextBox)(preview)(0).Text)))
            ' The preview is closed before Prog.Stop runs.
            preview.Invoke(Sub() preview.Close())
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub PrinterSetupKeepsThePrinterChosen()
        ' The default printer is read before the program starts, so it can be checked after each
        ' job.
        Dim sDefault As String = MOPrinter.PrinterDevice.DefaultPrinter
        ' MO_PRINTERS lists the printers, separated by ";", that the program offers here: the real
        ' default plus one extra.
        Environment.SetEnvironmentVariable("MO_PRINTERS", sDefault & ";Lab Printer")
        Prog.Start(bLicensed:=True)
        Try
            Ui(Sub() Form.mnuPrinterSetup.PerformClick())
            Dim dlg As frmPRINTERSETUP = OpenForm(Of frmPRINTERSETUP)()
            Ui(Sub()
                   dlg.lstPrinters.SelectedItem = "Lab Printer"
                   dlg.cmdOK.PerformClick()
               End Sub)
            Dim jobs = Printed(Sub() Ui(Sub() Form.mnuPrtPage1.PerformClick()))
            ' The first line of a job names the printer it went to.
            Assert.Equal("Printer: Lab Printer", jobs.Single()(0))
            ' The device's default printer is put back after the job, a worksheet's too.
            Assert.Equal(sDefault, MOPrinter.PrinterDevice.DefaultPrinter)
            Assert.Equal("Printer: Lab Printer", Printed(Sub() Ui(Sub() Form.mnuPrtWorksheet(0).PerformClick())).Single()(0))
            Assert.Equal(sDefault, MOPrinter.PrinterDevice.DefaultPrinter)
            Ui(Sub() Form.mnuPrinterSetup.PerformClick())
            dlg = OpenForm(Of frmPRINTERSETUP)()
            ' Reopening the dialog shows that the choice was kept; Cancel then leaves it
            ' unchanged.
            Assert.Equal("Lab Printer", Ui(Function() CStr(dlg.lstPrinters.SelectedItem)))
            Ui(Sub() dlg.cmdCancel.PerformClick())
            ' When the printer chosen is gone, the job goes to the default printer.
            Environment.SetEnvironmentVariable("MO_PRINTERS", sDefault)
            jobs = Printed(Sub() Ui(Sub() Form.mnuPrtPage1.PerformClick()))
            Assert.Equal("Printer: " & sDefault, jobs.Single()(0))
        Finally
            Prog.Stop()
            ' MO_PRINTERS is cleared so that later tests see the device's own printer list again.
            Environment.SetEnvironmentVariable("MO_PRINTERS", Nothing)
        End Try
    End Sub
End Class
