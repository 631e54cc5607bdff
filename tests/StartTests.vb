Option Strict Off
Imports System.Threading

Public Class StartTests

    <Fact>
    Public Sub MainWindowHasItsFiveTabsAndEightToolbarButtons()
        Dim iTabs, iButtons As Integer
        Dim t As New Thread(Sub()
                                Using f As New FrmMainWin99
                                    iTabs = f.SSTab1.TabPages.Count
                                    iButtons = f.Toolbar1.Buttons.Count
                                End Using
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        t.Join()
        Assert.Equal(5, iTabs)
        Assert.Equal(8, iButtons)
    End Sub

    <Fact>
    Public Sub StartShowsTheDefaultCaseAsAnEvaluationCopy()
        Answer("Evaluation Version", "Continue")
        Prog.Start()
        Try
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
        Finally
            Prog.Stop()
        End Try
    End Sub
End Class
