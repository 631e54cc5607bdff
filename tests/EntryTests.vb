Option Strict Off
Imports System.Linq

''' <summary>
''' Entering a case on tabs 0 to 3: every field reaches its cell, and the rules on the way.
''' </summary>
Public Class EntryTests

    ''' <summary>
    ''' Both Enter and EnterKey are used, so each route to a cell is covered. MAINTMOM is checked
    ''' after each: 150, then 200, which replaces the first value.
    ''' </summary>
    <Fact>
    Public Sub TypedFieldsReachTheirCellsOnLeaveAndOnEnter()
        Prog.Start(bLicensed:=True)
        Try
            Enter(Ui(Function() Form.PETITIONER), "Jane Roe")
            EnterKey(Ui(Function() Form.CASENO), "24-DR-1")
            Ui(Sub() Form.SSTab1.SelectedIndex = 2)
            Enter(Ui(Function() Form.MOMWAGES), "2500")
            Ui(Sub() Form.SSTab1.SelectedIndex = 3)
            Enter(Ui(Function() Form.MOMOTHCS), "250")
            Enter(Ui(Function() Form.MAINTMOM), "150")
            Assert.Equal("150", Field("MAINTMOM"))
            EnterKey(Ui(Function() Form.MAINTMOM), "200")
            Assert.Equal("Jane Roe", Field("PETITIONER"))
            Assert.Equal("24-DR-1", Field("CASENO"))
            Assert.Equal("2500", Field("MOMWAGES"))
            ' Other child support paid is kept as a negative amount.
            Assert.Equal("-250", Field("MOMOTHCS"))
            Assert.Equal("200", Field("MAINTMOM"))
            ' Any typed field sets the book's Modified flag.
            Assert.True(Ui(Function() F1Book1.Modified))
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub PeriodAndNextPageButtons()
        Prog.Start(bLicensed:=True)
        Try
            Ui(Sub() Form.SSTab1.SelectedIndex = 2)
            ' PERIOD index 0 stores "A" and index 1 stores "M", and the income total's label
            ' follows the choice.
            Ui(Sub() Form.PERIOD.SelectedIndex = 0)
            Assert.Equal("A", Field("PERIOD"))
            Assert.Equal("Total Annual Income", Ui(Function() Form.Label25(9).Text))
            Ui(Sub() Form.PERIOD.SelectedIndex = 1)
            Assert.Equal("M", Field("PERIOD"))
            Assert.Equal("Total Monthly Income", Ui(Function() Form.Label25(9).Text))
            Ui(Sub() Form.bNextPage3.PerformClick())
            Assert.Equal(3, Ui(Function() Form.SSTab1.SelectedIndex))
        Finally
            Prog.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' Fills one child row: name, birth date, disability choice index 2, the mother's child care
    ''' cost, and custodian index 1. The other controls are found by their built names; for example,
    ''' i = 3 gives CHILD3BIRTHDATE, and Find with True searches nested containers. The custodian is
    ''' focused and set, then Enter is called with its own text so it is left as if typed.
    ''' </summary>
    Private Sub EnterChild(ByVal i As Integer, ByVal sName As String, ByVal sBirth As String, ByVal sMomCare As String)
        Enter(Ui(Function() Form.CHILDNAME(i)), sName)
        Enter(Ui(Function() CType(Form.Controls.Find("CHILD" & i & "BIRTHDATE", True)(0), Control)), sBirth)
        Ui(Sub() CType(Form.Controls.Find("CHILD" & i & "APPDE", True)(0), ComboBox).SelectedIndex = 2)
        Enter(Ui(Function() CType(Form.Controls.Find("CHILD" & i & "DAYCAREMOMAMT", True)(0), Control)), sMomCare)
        Dim custodian As ComboBox = Ui(Function() CType(Form.Controls.Find("CHILD" & i & "CUSTODIAN", True)(0), ComboBox))
        Ui(Sub()
               custodian.Focus()
               custodian.SelectedIndex = 1
           End Sub)
        Enter(custodian, custodian.Text)
    End Sub

    <Fact>
    Public Sub ChildRowsGrowTotalUpAndMoveUpWhenOneIsRemoved()
        Prog.Start(bLicensed:=True)
        Try
            Ui(Sub() Form.SSTab1.SelectedIndex = 1)
            Assert.False(Ui(Function() Form.CHILDNAME(2).Visible))
            EnterChild(1, "Ann", "01/02/2015", "100")
            Assert.True(Ui(Function() Form.CHILDNAME(2).Visible))
            EnterChild(2, "Bob", "03/04/2017", "50")
            Assert.True(Ui(Function() Form.CHILDNAME(3).Visible))
            ' Label36(5) holds the total of the mothers' child care costs: 100 + 50 = 150.00.
            Assert.Equal("150.00", Ui(Function() Form.Label36(5).Text))
            Assert.Equal("Bob", Field("CHILD2NAME"))

            ' The name box's ellipsis button removes that child; the rows below move up.
            Ui(Sub() AllOf(Of Button)(Form.CHILDNAME(1)).First().PerformClick())
            ' After child 1 is removed, Bob's name and cost have moved into row 1, and row 2's
            ' name is empty.
            Assert.Equal("Bob", Ui(Function() Form.CHILDNAME(1).Text))
            Assert.Equal("Bob", Field("CHILD1NAME"))
            Assert.Equal("50", Field("CHILD1DAYCAREMOMAMT"))
            Assert.Equal("", Field("CHILD2NAME"))
            ' With all six rows in use, a removal leaves the totals of the rows left (20 to 60).
            For i As Integer = 2 To 6
                EnterChild(i, "Child " & i, "03/04/2017", CStr(10 * i))
            Next
            Ui(Sub() AllOf(Of Button)(Form.CHILDNAME(1)).First().PerformClick())
            Assert.Equal("200.00", Ui(Function() Form.Label36(5).Text))
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub AChildLeftHalfFilledIsReported()
        Prog.Start(bLicensed:=True)
        Try
            Ui(Sub() Form.SSTab1.SelectedIndex = 1)
            Enter(Ui(Function() Form.CHILDNAME(1)), "Ann")
            ' Leaving tab 1 with a named child who has no custodian keeps tab 1 selected and
            ' reports what is missing, but not the name.
            Ui(Sub() Form.SSTab1.SelectedIndex = 2)
            Assert.Equal(1, Ui(Function() Form.SSTab1.SelectedIndex))
            Assert.Contains(Seen, Function(s) s.Contains("The following data is not complete for child number 1") AndAlso
                                              s.Contains("Child's Custodian not entered") AndAlso Not s.Contains("Child's name not entered"))
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub OvernightsOverHalfTheYearAreRefused()
        Prog.Start(bLicensed:=True)
        Try
            Ui(Sub() Form.SSTab1.SelectedIndex = 3)
            ' 200 overnights is more than half of a 365-day year (182.5), so the entry is refused
            ' and the box is reset to 0.
            Enter(Ui(Function() Form.OVERNIGHTS), "200")
            Assert.Contains(Seen, Function(s) s.Contains("Non-custodian has more than 50% of child's time"))
            Assert.Equal("0", Ui(Function() Form.OVERNIGHTS.Text))
            ' A split custody box that is cleared is no error.
            For Each box As AxSftMaskLib70.AxSftMask In {Form.MOMOVERNIGHTS, Form.DADOVERNIGHTS}
                Ui(Sub() box.Text = "40")
                Ui(Sub() box.Text = "")
                Assert.Equal("", Ui(Function() box.Text))
            Next
            ' Only one warning in all shows that setting and clearing the split custody boxes
            ' raised none.
            Assert.Equal(1, Seen.Where(Function(s) s.Contains("Non-custodian has more than 50% of child's time")).Count())
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub AnAsOfDateBeforeTheOrderIsWarnedAboutAndStillKept()
        Prog.Start(bLicensed:=True)
        Try
            ' USETODAY index 1 lets a date be typed into ASOFDATE.
            Ui(Sub() Form.USETODAY.SelectedIndex = 1)
            Answer("Invalid Date?", "OK")
            EnterKey(Ui(Function() Form.ASOFDATE), "01/15/2020")
            Assert.Equal(CStr(CDate("01/15/2020")), Field("ASOFDATE"))
            Answer("Invalid Date?", "OK")
            Enter(Ui(Function() Form.ASOFDATE), "02/03/2019")
            ' Both dates raise the warning and both are kept. They are compared as
            ' CStr(CDate(...)), so the expected text follows the current culture.
            Assert.Equal(CStr(CDate("02/03/2019")), Field("ASOFDATE"))
            Assert.Equal(2, Seen.Where(Function(s) s.Contains("may not be a correct application")).Count())
        Finally
            Prog.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub TheDisabilityListGainsAndLosesItsNAEntryAndKeepsItWhenAChildMovesToRow6()
        Prog.Start(bLicensed:=True)
        Try
            Dim items = Function(box As ComboBox) Ui(Function() box.Items.Cast(Of Object)().Select(Function(o) CStr(o)).ToArray())
            ' False appends "N/A" as the last item, while True leaves three items and no N/A.
            Ui(Sub() CSC_MO_UTILITIES.SetDisabledListContents(False, Form.CHILD5APPDE))
            Assert.Equal("N/A", items(Form.CHILD5APPDE).Last())
            Ui(Sub() CSC_MO_UTILITIES.SetDisabledListContents(True, Form.CHILD6APPDE))
            Assert.Equal(3, items(Form.CHILD6APPDE).Length)
            Ui(Sub()
                   Form.CHILD5APPDE.SelectedIndex = 3
                   CSC_MO_UTILITIES.movechild(5, 6)
               End Sub)
            ' Row 6's list had only three items (indexes 0 to 2), so index 3 can be selected there
            ' only because movechild brought the N/A entry along with the selection.
            Assert.Equal(3, Ui(Function() Form.CHILD6APPDE.SelectedIndex))
            Ui(Sub() CSC_MO_UTILITIES.SetDisabledListContents(True, Form.CHILD5APPDE))
            Assert.DoesNotContain("N/A", items(Form.CHILD5APPDE))
            Assert.True(Ui(Function() Form.CHILD5APPDE.Enabled))
        Finally
            Prog.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' An evaluation copy shows two child rows and caps the respondent's wages: 1500 entered brings
    ''' a message and stores 1000.
    ''' </summary>
    <Fact>
    Public Sub AnEvaluationCopyCapsWagesAndShowsTwoChildRows()
        Prog.Start()
        Try
            Ui(Sub() Form.SSTab1.SelectedIndex = 1)
            Assert.True(Ui(Function() Form.CHILDNAME(2).Visible))
            Assert.False(Ui(Function() Form.CHILDNAME(3).Visible))
            Ui(Sub() Form.SSTab1.SelectedIndex = 2)
            Enter(Ui(Function() Form.DADWAGES), "1500")
            Assert.Contains(Seen, Function(s) s.Contains("Trial version the Respondent wages are limited"))
            Assert.Equal("1000", Field("DADWAGES"))
        Finally
            Prog.Stop()
        End Try
    End Sub
End Class
